''' <summary>
''' Gives the rest of the program Shared access to the preferences, so no caller has to create or
''' keep an instance. Every Get and Set forwards unchanged to one ConfigData kept in a Shared field,
''' which reads or writes a key through IniData; this class caches, checks and converts nothing. The
''' field is created once, when the class is first used, so every caller works on the same
''' ConfigData and IniData object. A new option needs a matching Get and Set pair here and in
''' ConfigData under the same name, and FormConfig uses every pair here to fill and save its
''' controls.
''' </summary>
Public Class ConfigService

    ''' <summary>
    ''' Shared and initialised in its declaration, so the first call to any method here creates it;
    ''' nothing in this class replaces it afterwards.
    ''' </summary>
    Private Shared m_ConfigData As New ConfigData

    'Opciones de alertas
    Public Shared Function GetAlrBeepEnable() As Boolean
        GetAlrBeepEnable = m_ConfigData.GetAlrBeepEnable
    End Function
    Public Shared Sub SetAlrBeepEnable(ByVal Value As Boolean)
        m_ConfigData.SetAlrBeepEnable(Value)
    End Sub
    Public Shared Function GetAlrSoundEnable() As Boolean
        GetAlrSoundEnable = m_ConfigData.GetAlrSoundEnable
    End Function
    Public Shared Sub SetAlrSoundEnable(ByVal Value As Boolean)
        m_ConfigData.SetAlrSoundEnable(Value)
    End Sub
    Public Shared Function GetAlrSilenciar() As Integer
        ' Returns the stored number, not a list position; FormConfig maps it with
        ' SilenciarTimeToIdx.
        GetAlrSilenciar = m_ConfigData.GetAlrSilenciar
    End Function
    Public Shared Sub SetAlrSilenciar(ByVal Value As Integer)
        m_ConfigData.SetAlrSilenciar(Value)
    End Sub

    'Opciones de Tendencia
    Public Shared Function GetTrendInitialScreen() As Boolean
        GetTrendInitialScreen = m_ConfigData.GetTrendInitialScreen
    End Function
    Public Shared Sub SetTrendInitialScreen(ByVal Value As Boolean)
        m_ConfigData.SetTrendInitialScreen(Value)
    End Sub
    Public Shared Function GetTrendVarSelectEnable() As Boolean
        GetTrendVarSelectEnable = m_ConfigData.GetTrendVarSelectEnable
    End Function
    Public Shared Sub SetTrendVarSelectEnable(ByVal Value As Boolean)
        m_ConfigData.SetTrendVarSelectEnable(Value)
    End Sub
    Public Shared Function GetTrendTime() As Integer
        ' Same split as the silence option: a stored number here, turned into a list position by
        ' FormConfig.TrendTimeToIdx.
        GetTrendTime = m_ConfigData.GetTrendTime
    End Function
    Public Shared Sub SetTrendTime(ByVal Value As Integer)
        m_ConfigData.SetTrendTime(Value)
    End Sub

    'Seguridad
    Public Shared Function GetServerConfigLock() As Boolean
        GetServerConfigLock = m_ConfigData.GetServerConfigLock
    End Function
    Public Shared Sub SetServerConfigLock(ByVal Value As Boolean)
        m_ConfigData.SetServerConfigLock(Value)
    End Sub

    'Opciones de la ventana
    Public Shared Function GetZoomLock() As Boolean
        GetZoomLock = m_ConfigData.GetZoomLock
    End Function
    Public Shared Sub SetZoomLock(ByVal Value As Boolean)
        m_ConfigData.SetZoomLock(Value)
    End Sub
    Public Shared Function GetCloseLock() As Boolean
        GetCloseLock = m_ConfigData.GetCloseLock
    End Function
    Public Shared Sub SetCloseLock(ByVal Value As Boolean)
        m_ConfigData.SetCloseLock(Value)
    End Sub
    Public Shared Function GetTopMost() As Boolean
        GetTopMost = m_ConfigData.GetTopMost
    End Function
    Public Shared Sub SetTopMost(ByVal Value As Boolean)
        m_ConfigData.SetTopMost(Value)
    End Sub
    Public Shared Function GetPanelAlarmasVisible() As Boolean
        GetPanelAlarmasVisible = m_ConfigData.GetPanelAlarmasVisible
    End Function
    Public Shared Sub SetPanelAlarmasVisible(ByVal Value As Boolean)
        m_ConfigData.SetPanelAlarmasVisible(Value)
    End Sub
    Public Shared Function GetCantidadAlarmas() As Integer
        ' No range check happens at this layer; whoever writes through SetCantidadAlarmas must
        ' keep the value valid, as FormConfig does in ConfigCheck.
        GetCantidadAlarmas = m_ConfigData.GetCantidadAlarmas
    End Function
    Public Shared Sub SetCantidadAlarmas(ByVal Value As Integer)
        m_ConfigData.SetCantidadAlarmas(Value)
    End Sub

    'Sistema de Unidades
    Public Shared Function GetUnidadAceleracion() As Integer
        ' The five Unidad methods pass index numbers that FormConfig keeps in the Unidades fields.
        GetUnidadAceleracion = m_ConfigData.GetUnidadAceleracion
    End Function
    Public Shared Sub SetUnidadAceleracion(ByVal Value As Integer)
        m_ConfigData.SetUnidadAceleracion(Value)
    End Sub
    Public Shared Function GetUnidadVelocidad() As Integer
        GetUnidadVelocidad = m_ConfigData.GetUnidadVelocidad
    End Function
    Public Shared Sub SetUnidadVelocidad(ByVal Value As Integer)
        m_ConfigData.SetUnidadVelocidad(Value)
    End Sub
    Public Shared Function GetUnidadEnvolvente() As Integer
        GetUnidadEnvolvente = m_ConfigData.GetUnidadEnvolvente
    End Function
    Public Shared Sub SetUnidadEnvolvente(ByVal Value As Integer)
        m_ConfigData.SetUnidadEnvolvente(Value)
    End Sub
    Public Shared Function GetUnidadDesplazamiento() As Integer
        GetUnidadDesplazamiento = m_ConfigData.GetUnidadDesplazamiento
    End Function
    Public Shared Sub SetUnidadDesplazamiento(ByVal Value As Integer)
        m_ConfigData.SetUnidadDesplazamiento(Value)
    End Sub
    Public Shared Function GetUnidadPosicion() As Integer
        GetUnidadPosicion = m_ConfigData.GetUnidadPosicion
    End Function
    Public Shared Sub SetUnidadPosicion(ByVal Value As Integer)
        m_ConfigData.SetUnidadPosicion(Value)
    End Sub
End Class
