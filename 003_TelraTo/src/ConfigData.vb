''' <summary>
''' Each option is one key in the PREFERENCIAS section of TelraTo.ini. The getter and setter of an
''' option must use the same key string, or saved values are never read back.
''' </summary>
Public Class ConfigData

    ''' <summary>
    ''' Every getter and setter in this class reads or writes through this single IniData, built
    ''' with the file name and the section name; ConfigService keeps one Shared ConfigData, so the
    ''' whole program shares this one object.
    ''' </summary>
    Private Ini As New IniData("TelraTo.ini", "PREFERENCIAS")

    'Opciones de Alertas
    Public Function GetAlrBeepEnable() As Boolean
        ' The second argument is False for every Boolean option in this class except
        ' TrendVarSelectEnable, which passes True; FormConfig puts the result straight into a
        ' checkbox.
        GetAlrBeepEnable = Ini.GetBoolValue("AlrBeepEnable", False)
    End Function
    Public Sub SetAlrBeepEnable(ByVal Value As Boolean)
        ' The same SaveProp call is used for Boolean and Integer options alike; only the getter's
        ' choice of GetBoolValue or GetIntValue decides how the value is read back.
        Ini.SaveProp("AlrBeepEnable", Value)
    End Sub
    Public Function GetAlrSoundEnable() As Boolean
        GetAlrSoundEnable = Ini.GetBoolValue("AlrSoundEnable", False)
    End Function
    Public Sub SetAlrSoundEnable(ByVal Value As Boolean)
        Ini.SaveProp("AlrSoundEnable", Value)
    End Sub
    Public Function GetAlrSilenciar() As Integer
        ' Holds whatever FormConfig.SilenciarIdxToTime returns, which is only 0, 3600 or 86400; 0
        ' here and any other unlisted number both reload as list index 0.
        GetAlrSilenciar = Ini.GetIntValue("AlrSilenciar", 0)
    End Function
    Public Sub SetAlrSilenciar(ByVal Value As Integer)
        Ini.SaveProp("AlrSilenciar", Value)
    End Sub

    'Opciones de Tendencia
    Public Function GetTrendInitialScreen() As Boolean
        GetTrendInitialScreen = Ini.GetBoolValue("TrendInitialScreen", False)
    End Function
    Public Sub SetTrendInitialScreen(ByVal Value As Boolean)
        Ini.SaveProp("TrendInitialScreen", Value)
    End Sub
    Public Function GetTrendVarSelectEnable() As Boolean
        GetTrendVarSelectEnable = Ini.GetBoolValue("TrendVarSelectEnable", True)
    End Function
    Public Sub SetTrendVarSelectEnable(ByVal Value As Boolean)
        Ini.SaveProp("TrendVarSelectEnable", Value)
    End Sub
    Public Function GetTrendTime() As Integer
        ' 600 is also the fallback of FormConfig.TrendIdxToTime, and TrendTimeToIdx maps both 600
        ' and any number outside its table to index 3, so this default and an unknown stored value
        ' show the same entry.
        GetTrendTime = Ini.GetIntValue("TrendTime", 600)
    End Function
    Public Sub SetTrendTime(ByVal Value As Integer)
        Ini.SaveProp("TrendTime", Value)
    End Sub

    'Seguridad
    Public Function GetServerConfigLock() As Boolean
        GetServerConfigLock = Ini.GetBoolValue("ServerConfigLock", False)
    End Function
    Public Sub SetServerConfigLock(ByVal Value As Boolean)
        Ini.SaveProp("ServerConfigLock", Value)
    End Sub

    'Opciones de la ventana
    Public Function GetZoomLock() As Boolean
        GetZoomLock = Ini.GetBoolValue("ZoomLock", False)
    End Function
    Public Sub SetZoomLock(ByVal Value As Boolean)
        Ini.SaveProp("ZoomLock", Value)
    End Sub
    Public Function GetCloseLock() As Boolean
        GetCloseLock = Ini.GetBoolValue("CloseLock", False)
    End Function
    Public Sub SetCloseLock(ByVal Value As Boolean)
        Ini.SaveProp("CloseLock", Value)
    End Sub
    Public Function GetMinimizarLock() As Boolean
        GetMinimizarLock = Ini.GetBoolValue("MinimizarLock", False)
    End Function
    Public Sub SetMinimizarLock(ByVal Value As Boolean)
        Ini.SaveProp("MinimizarLock", Value)
    End Sub
    Public Function GetTopMost() As Boolean
        GetTopMost = Ini.GetBoolValue("TopMost", False)
    End Function
    Public Sub SetTopMost(ByVal Value As Boolean)
        Ini.SaveProp("TopMost", Value)
    End Sub
    Public Function GetPanelAlarmasVisible() As Boolean
        GetPanelAlarmasVisible = Ini.GetBoolValue("PanelAlarmasVisible", False)
    End Function
    Public Sub SetPanelAlarmasVisible(ByVal Value As Boolean)
        Ini.SaveProp("PanelAlarmasVisible", Value)
    End Sub
    Public Function GetCantidadAlarmas() As Integer
        ' Nothing here limits the range; FormConfig.ConfigCheck requires 1 up to the count box's
        ' Maximum before saving, and ConfigSave writes this key only while the alarm panel option
        ' is checked.
        GetCantidadAlarmas = Ini.GetIntValue("CantidadAlarmas", 3)
    End Function
    Public Sub SetCantidadAlarmas(ByVal Value As Integer)
        Ini.SaveProp("CantidadAlarmas", Value)
    End Sub

    'Sistema de Unidades
    Public Function GetUnidadAceleracion() As Integer
        ' The Unidad keys hold indexes, not measured values: FormConfig copies them unchanged into
        ' and out of the Unidades index fields, so every unit option starts from index 0.
        GetUnidadAceleracion = Ini.GetIntValue("UnidadAceleracion", 0)
    End Function
    Public Sub SetUnidadAceleracion(ByVal Value As Integer)
        Ini.SaveProp("UnidadAceleracion", Value)
    End Sub
    Public Function GetUnidadVelocidad() As Integer
        GetUnidadVelocidad = Ini.GetIntValue("UnidadVelocidad", 0)
    End Function
    Public Sub SetUnidadVelocidad(ByVal Value As Integer)
        Ini.SaveProp("UnidadVelocidad", Value)
    End Sub
    Public Function GetUnidadEnvolvente() As Integer
        GetUnidadEnvolvente = Ini.GetIntValue("UnidadEnvolvente", 0)
    End Function
    Public Sub SetUnidadEnvolvente(ByVal Value As Integer)
        Ini.SaveProp("UnidadEnvolvente", Value)
    End Sub
    Public Function GetUnidadDesplazamiento() As Integer
        GetUnidadDesplazamiento = Ini.GetIntValue("UnidadDesplazamiento", 0)
    End Function
    Public Sub SetUnidadDesplazamiento(ByVal Value As Integer)
        Ini.SaveProp("UnidadDesplazamiento", Value)
    End Sub
    Public Function GetUnidadPosicion() As Integer
        GetUnidadPosicion = Ini.GetIntValue("UnidadPosicion", 0)
    End Function
    Public Sub SetUnidadPosicion(ByVal Value As Integer)
        Ini.SaveProp("UnidadPosicion", Value)
    End Sub
End Class
