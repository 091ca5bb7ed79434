' Declares, for the main form, a Win32 shell-execute structure, callback delegate signatures, the
' panel kinds, and the alarm list row with its sort order. RegAlarmaItem turns one alarm record
' (m_Alarma, from server m_MtqSrv) into four text cells, an icon index and a colour pair. SetItem
' builds the date, server, source and state text, using EstadoToString for the state and Unidades
' with GetExactitud for the measured value. SetImage and SetColor pick the icon and colours from
' the record's type and state. RegAlarmaSorter orders rows by alarm date with the newest first.
Option Strict On
Option Explicit On

Imports Dalnolix.MTQOnLine
Imports Dalnolix.MTQOnLine.MTQService
Imports Dalnolix.MTQOnLine.Entity


Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    ''' <summary>
    ''' Mirrors the Win32 SHELLEXECUTEINFO layout field for field, so member order must not change;
    ''' strings are marshalled as ANSI pointers and handles are held as 32-bit integers, and the
    ''' Win32 call expects cbSize to hold the structure size before use.
    ''' </summary>
    Public Structure SHELLEXECUTEINFO
        Public cbSize As Integer
        Public fMask As Integer
        Public hwnd As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> Public lpVerb As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> Public lpFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> Public lpParameters As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> Public lpDirectory As String
        Public nShow As Integer
        Public hInstApp As Integer
        Public lpIDList As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> Public lpClass As String
        Public hkeyClass As Integer
        Public dwHotKey As Integer
        Public hIcon As Integer
        Public hProcess As Integer
    End Structure


    ''' <summary>
    ''' The sender MTQServidor comes first in each signature, then in most of them a request Id and
    ''' the payload: alarm or event collections, a set result, permissions, or an image chunk with
    ''' its Offset.
    ''' </summary>
    Public Delegate Sub DErrorMsg()
    Private Delegate Sub DOnActualizar(ByVal Sender As MTQServidor)
    Private Delegate Sub DOnLoadFinish(ByVal Sender As MTQServidor)
    Private Delegate Sub DOnAlarmasList(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Alarmas As ColeccionDeAlarmas)
    Private Delegate Sub DOnEventoNuevo(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Resultado As Boolean, ByVal Fecha As Date)
    Private Delegate Sub DOnEventoDesc(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Fecha As Date, ByVal Descripcion As String)
    Private Delegate Sub DOnHistorialEventos(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Eventos As ColeccionDeEventos)
    Private Delegate Sub DOnSetAlarmas(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Resultado As SetResult)
    Private Delegate Sub DOnAckAlarma(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Resultado As Boolean)
    Private Delegate Sub DOnUsrPermisos(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Permisos As UserPermisos)
    Private Delegate Sub DOnEventoUpdate(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Resultado As Boolean)
    Private Delegate Sub DOnGetImagen(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Fuente As ImgFuente, ByVal Imagen() As Byte, ByVal Offset As Integer)

#End Region

    'Tipos de panel visible
    Private Enum EPanelVisible
        ''' <summary>
        ''' None stands for no panel shown.
        ''' </summary>
        None
        Servidores
        Planta
        Grupo
        Maquina
    End Enum

#Region "Item de alarma"

    Partial Private Class RegAlarmaItem
        Inherits DLista.ListaItem

        ''' <summary>
        ''' These values are assigned straight to ImageIndex, so they must match the order of the
        ''' images the row draws from.
        ''' </summary>
        Private Enum EImgIndex
            Maquina = 0
            Instrumento = 1
        End Enum

        'Actualizacion de item
        Private Sub SetItem()
            Dim s() As String
            Dim i As Integer
            Dim ist As Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento
            Dim maq As Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina

            ' Cell 0 joins the short date and long time of the alarm and cell 1 the server name;
            ' cells 2 and 3 take the source path and the state text below.
            Celdas(0).Texto = m_Alarma.Fecha.ToShortDateString & " " & m_Alarma.Fecha.ToLongTimeString
            Celdas(1).Texto = m_MtqSrv.Nombre

            ' Instrument alarms show Instrumento, and add a backslash and Sensor only when a
            ' sensor name is present.
            If TypeOf m_Alarma Is Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento Then
                ist = CType(m_Alarma, Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento)
                If ist.Sensor <> "" Then
                    Celdas(2).Texto = ist.Instrumento & "\" & ist.Sensor
                Else
                    Celdas(2).Texto = ist.Instrumento
                End If
                Celdas(3).Texto = EstadoToString(ist.Estado)
            ElseIf TypeOf m_Alarma Is Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina Then
                maq = CType(m_Alarma, Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina)
                ' For spectrum and point alarms, Variable is split at the backslash and the second
                ' part is translated through GetMsg. With Variable "P1\Vel" the cell reads
                ' Maquina\P1\ followed by the text for "Vel", then a backslash and the text for
                ' "Espectro" for a spectrum alarm, or the "Punto" text in brackets for a point
                ' alarm. A Variable without exactly one backslash is shown untranslated.
                If maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnEspectro Or maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnPunto Then
                    s = maq.Variable.Split("\"c)
                    If s.Length = 2 Then
                        Celdas(2).Texto = maq.Maquina & "\" & s(0) & "\" & MsgService.GetMsg(s(1))
                    Else
                        Celdas(2).Texto = maq.Maquina & "\" & maq.Variable
                    End If
                    If maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnEspectro Then
                        Celdas(2).Texto &= "\" & MsgService.GetMsg("Espectro")
                    ElseIf maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnPunto Then
                        Celdas(2).Texto &= " (" & MsgService.GetMsg("Punto") & ")"
                    End If
                Else
                    ' Other machine alarm types show Maquina\Variable as is, with a translated tag
                    ' only for parameter, analog, digital and RPM alarms; any other type gets no
                    ' tag.
                    Celdas(2).Texto = maq.Maquina & "\" & maq.Variable
                    If maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnParametro Then
                        Celdas(2).Texto &= " (" & MsgService.GetMsg("Parametro") & ")"
                    ElseIf maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnAnalogica Then
                        Celdas(2).Texto &= " (" & MsgService.GetMsg("Analogica") & ")"
                    ElseIf maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnDigital Then
                        Celdas(2).Texto &= " (" & MsgService.GetMsg("Digital") & ")"
                    ElseIf maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnRPM Then
                        Celdas(2).Texto &= " (" & MsgService.GetMsg("Rpm") & ")"
                    End If
                End If
                ' The EstadoToString overload is chosen by the enum type of Estado, so instrument
                ' and machine states use separate message sets.
                Celdas(3).Texto = EstadoToString(maq.Estado)

                ' Only point, parameter and RPM alarms append the measured value, and not when the
                ' state is InstAlr or InstTrp.
                If maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnPunto OrElse maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnParametro OrElse maq.Tipo = Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.ETipoAlrMaq.AlarmaEnRPM Then
                    If maq.Estado <> Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.InstAlr AndAlso maq.Estado <> Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.InstTrp Then
                        ' The value is scaled by the display-unit factor and rounded by
                        ' GetExactitud. For example, Valor 2.5 in "mm/s" with UndVelIdx 1 gives
                        ' 2.5 × 0.03937008 ≈ 0.0984; that is under 0.1, so it keeps 4 decimals and
                        ' shows as "(0.0984 ips)". While the unit index is still unset, the label
                        ' is empty and only the number shows.
                        Celdas(3).Texto &= " (" & System.Math.Round(maq.Valor * Unidades.GetKUnidad(maq.Unidad), GetExactitud(maq.Valor * Unidades.GetKUnidad(maq.Unidad))).ToString & " " & MsgService.GetMsg(Unidades.GetStrUnidad(maq.Unidad)) & ")"
                    End If
                End If
            End If
        End Sub
        ''' <summary>
        ''' Picks decimal places so that small values keep about three significant digits: 100 and
        ''' above get 0, 12.3 gets 1 and 0.0456 gets 4. Anything under 0.01, including zero and
        ''' every negative value, gets 5.
        ''' </summary>
        Private Function GetExactitud(ByVal Value As Single) As Integer
            If Value >= 100 Then
                Return 0
            ElseIf Value >= 10 Then
                Return 1
            ElseIf Value >= 1 Then
                Return 2
            ElseIf Value >= 0.1 Then
                Return 3
            ElseIf Value >= 0.01 Then
                Return 4
            Else
                Return 5
            End If
        End Function
        ''' <summary>
        ''' Any record that is not an instrument alarm gets the machine icon.
        ''' </summary>
        Private Sub SetImage()
            If TypeOf m_Alarma Is Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento Then
                ImageIndex = EImgIndex.Instrumento
            Else
                ImageIndex = EImgIndex.Maquina
            End If
        End Sub

        'Actualizacion de color
        Private Sub SetColor()
            Dim ist As Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento
            Dim maq As Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina

            ' Instrument alarms use the alarm colours only for AlimentacionBaja and
            ' ProblemasDeRed; every other instrument state falls to Case Else and gets the danger
            ' colours.
            If TypeOf m_Alarma Is Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento Then
                ist = CType(m_Alarma, Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento)
                Select Case ist.Estado
                    Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.AlimentacionBaja, Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.ProblemasDeRed
                        BackColor = Preferencias.ColorFondoAlarma
                        ForeColor = Preferencias.ColorFuenteAlarma
                    Case Else
                        BackColor = Preferencias.ColorFondoPeligro
                        ForeColor = Preferencias.ColorFuentePeligro
                End Select
            ElseIf TypeOf m_Alarma Is Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina Then
                maq = CType(m_Alarma, Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina)
                ' High, Low and InstAlr take the alarm colours, HighHigh, LowLow and InstTrp the
                ' danger colours, and Normal the normal colours; any other state leaves the
                ' current colours unchanged. The colours are read from Preferencias each time this
                ' runs.
                Select Case maq.Estado
                    Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.High
                        BackColor = Preferencias.ColorFondoAlarma
                        ForeColor = Preferencias.ColorFuenteAlarma
                    Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.HighHigh
                        BackColor = Preferencias.ColorFondoPeligro
                        ForeColor = Preferencias.ColorFuentePeligro
                    Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.Low
                        BackColor = Preferencias.ColorFondoAlarma
                        ForeColor = Preferencias.ColorFuenteAlarma
                    Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.LowLow
                        BackColor = Preferencias.ColorFondoPeligro
                        ForeColor = Preferencias.ColorFuentePeligro
                    Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.Normal
                        BackColor = Preferencias.ColorFondoNormal
                        ForeColor = Preferencias.ColorFuenteNormal
                    Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.InstAlr
                        BackColor = Preferencias.ColorFondoAlarma
                        ForeColor = Preferencias.ColorFuenteAlarma
                    Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.InstTrp
                        BackColor = Preferencias.ColorFondoPeligro
                        ForeColor = Preferencias.ColorFuentePeligro
                End Select
            End If
        End Sub

        'Estado de alarma a string
        Private Function EstadoToString(ByVal Value As Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst) As String
            ' Shutdown and Warning share one message. A state not listed falls out of the Select,
            ' so the function returns Nothing, which concatenates as an empty string.
            Select Case Value
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.AlimentacionBaja : Return MsgService.GetMsg("AlimentacionBaja")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.AlimentacionMuybaja : Return MsgService.GetMsg("AlimentacionMuybaja")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.ErrorDeCheckSum : Return MsgService.GetMsg("ErrorDeCheckSum")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.Desconexion : Return MsgService.GetMsg("Desconexion")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.FueraDeRango : Return MsgService.GetMsg("ValorFueraDeRango")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.ProblemasDeRed : Return MsgService.GetMsg("ProblemasDeRed")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.Shutdown : Return MsgService.GetMsg("FallaDeSensor")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.Warning : Return MsgService.GetMsg("FallaDeSensor")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.TimeOut : Return MsgService.GetMsg("ProblemasDeTimeOut")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst.SensorMalConfigurado : Return MsgService.GetMsg("SensorMalConfigurado")
            End Select
        End Function
        ''' <summary>
        ''' Each machine state uses a message id equal to its name; an unlisted state returns
        ''' Nothing.
        ''' </summary>
        Private Function EstadoToString(ByVal Value As Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq) As String
            Select Case Value
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.High : Return MsgService.GetMsg("High")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.HighHigh : Return MsgService.GetMsg("HighHigh")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.Low : Return MsgService.GetMsg("Low")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.LowLow : Return MsgService.GetMsg("LowLow")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.Normal : Return MsgService.GetMsg("Normal")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.InstAlr : Return MsgService.GetMsg("InstAlr")
                Case Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq.InstTrp : Return MsgService.GetMsg("InstTrp")
            End Select
        End Function

    End Class

#End Region

#Region "Alarmas sorter"

    ''' <summary>
    ''' Sorts newest first because y's date is compared against x's; rows with equal dates compare
    ''' as 0.
    ''' </summary>
    Private Class RegAlarmaSorter
        Implements System.Collections.IComparer

        'Implementacion de iComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim xG As RegAlarmaItem
            Dim yG As RegAlarmaItem

            ' Both arguments must be RegAlarmaItem rows, otherwise CType throws
            ' InvalidCastException.
            xG = CType(x, RegAlarmaItem)
            yG = CType(y, RegAlarmaItem)

            'La vemos por fecha
            Return Date.Compare(yG.Alarma.Fecha, xG.Alarma.Fecha)
        End Function

    End Class

#End Region

End Class
