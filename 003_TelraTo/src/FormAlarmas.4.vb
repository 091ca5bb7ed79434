' Shows alarm records as rows of a ListView, one row per alarm. RegAlarmaItem wraps a RegAlarma,
' which may be an instrument alarm or a machine alarm. Its constructor fills the row's text,
' timestamp, state, colours and image from that record. User-facing text comes from
' MsgService.GetMsg, and colours come from Preferencias. The file also declares the image-index
' enum the rows use, and two delegate signatures.
Imports System.Net.Sockets

Imports Dalnolix.MTQCliente
Imports Dalnolix.MTQOnLine.Entity

Partial Public Class FormAlarmas
    Inherits System.Windows.Forms.Form

#Region "RegAlarmaItem"

    ''' <summary>
    ''' One ListView row per alarm: Text holds the source path, sub-item 1 the date and time, and
    ''' sub-item 2 the localized state.
    ''' </summary>
    Private Class RegAlarmaItem
        Inherits ListViewItem

#Region "Constructor"

        ''' <summary>
        ''' A new ListViewItem has only sub-item 0 (its Text), so the two empty sub-items are added
        ''' first; SetItem writes to SubItems(1) and SubItems(2) and would fail on indexing without
        ''' them.
        ''' </summary>
        Public Sub New(ByVal Alarma As RegAlarma)
            m_Alarma = Alarma

            Me.SubItems.Add("")
            Me.SubItems.Add("")

            Me.SetItem()
            Me.SetColor()
            Me.SetImage()
        End Sub

#End Region

#Region "Members"

        Private m_Alarma As RegAlarma

#End Region

#Region "Private Methods"

        Private Sub SetItem()
            ' The row's checkbox mirrors whether the alarm has been acknowledged (Reconocida).
            Me.Checked = m_Alarma.Reconocida

            Me.SubItems(1).Text = m_Alarma.Fecha.ToShortDateString + " " + m_Alarma.Fecha.ToLongTimeString

            If TypeOf m_Alarma Is RegAlarmaInstrumento Then
                Dim Alarma As RegAlarmaInstrumento = CType(m_Alarma, RegAlarmaInstrumento)
                ' An empty Sensor gives just the instrument name; otherwise the path joins them,
                ' e.g. Instrumento "I1" and Sensor "S2" give "I1\S2".
                If Alarma.Sensor <> "" Then
                    Me.Text = Alarma.Instrumento & "\" & Alarma.Sensor
                Else
                    Me.Text = Alarma.Instrumento
                End If
                Me.SubItems(2).Text = EstadoToString(Alarma.Estado)
            ElseIf TypeOf m_Alarma Is RegAlarmaMaquina Then
                Dim Alarma As RegAlarmaMaquina = CType(m_Alarma, RegAlarmaMaquina)
                ' For Espectro or Variable alarms, Variable is split on backslashes. Exactly two
                ' parts, e.g. "P1\Vel", gives Maquina\P1\GetMsg("Vel"). Any other count shows
                ' Variable unchanged.
                If (Alarma.Tipo = RegAlarmaMaquina.ETipoAlrMaq.Espectro) Or (Alarma.Tipo = RegAlarmaMaquina.ETipoAlrMaq.Variable) Then
                    Dim Temp() As String = Alarma.Variable.Split(CChar("\"))

                    If Temp.Length = 2 Then
                        Me.Text = Alarma.Maquina & "\" & Temp(0) & "\" & MsgService.GetMsg(Temp(1))
                    Else
                        Me.Text = Alarma.Maquina & "\" & Alarma.Variable
                    End If

                    ' Espectro alarms also get a localized "Espectro" segment appended after the
                    ' variable path.
                    If Alarma.Tipo = RegAlarmaMaquina.ETipoAlrMaq.Espectro Then Me.Text &= "\" & MsgService.GetMsg("Espectro")
                Else
                    Me.Text = Alarma.Maquina & "\" & Alarma.Variable
                End If
                Me.SubItems(2).Text = EstadoToString(Alarma.Estado)
            End If
        End Sub

        ''' <summary>
        ''' Any record that is not an instrument alarm gets the machine image.
        ''' </summary>
        Private Sub SetImage()
            If TypeOf m_Alarma Is RegAlarmaInstrumento Then
                Me.ImageIndex = EImgIndex.Instrumento
            Else
                Me.ImageIndex = EImgIndex.Maquina
            End If
        End Sub

        ''' <summary>
        ''' Instrument alarms use alarm colours only for AlimentacionBaja and ProblemasDeRed, and
        ''' danger colours for every other state. Machine states not listed keep the item's default
        ''' colours, as does a record of neither type.
        ''' </summary>
        Private Sub SetColor()
            If TypeOf m_Alarma Is RegAlarmaInstrumento Then
                With CType(m_Alarma, RegAlarmaInstrumento)
                    Select Case .Estado
                        Case RegAlarmaInstrumento.EEstadoAlrIst.AlimentacionBaja, RegAlarmaInstrumento.EEstadoAlrIst.ProblemasDeRed
                            Me.BackColor = Preferencias.ColorFondoAlarma
                            Me.ForeColor = Preferencias.ColorFuenteAlarma
                        Case Else
                            Me.BackColor = Preferencias.ColorFondoPeligro
                            Me.ForeColor = Preferencias.ColorFuentePeligro
                    End Select
                End With
            ElseIf TypeOf m_Alarma Is RegAlarmaMaquina Then
                With CType(m_Alarma, RegAlarmaMaquina)
                    Select Case .Estado
                        Case RegAlarmaMaquina.EEstadoAlrMaq.High, RegAlarmaMaquina.EEstadoAlrMaq.Low, RegAlarmaMaquina.EEstadoAlrMaq.InstAlr
                            Me.BackColor = Preferencias.ColorFondoAlarma
                            Me.ForeColor = Preferencias.ColorFuenteAlarma
                        Case RegAlarmaMaquina.EEstadoAlrMaq.HighHigh, RegAlarmaMaquina.EEstadoAlrMaq.LowLow, RegAlarmaMaquina.EEstadoAlrMaq.InstTrp
                            Me.BackColor = Preferencias.ColorFondoPeligro
                            Me.ForeColor = Preferencias.ColorFuentePeligro
                        Case RegAlarmaMaquina.EEstadoAlrMaq.Normal
                            Me.BackColor = Preferencias.ColorFondoNormal
                            Me.ForeColor = Preferencias.ColorFuenteNormal
                    End Select
                End With
            End If
        End Sub

        ''' <summary>
        ''' Maps each instrument state to a message key; Hardware and FallaDeSensor share the
        ''' "FallaDeSensor" text. A value with no case reaches End Function and returns Nothing.
        ''' </summary>
        Private Overloads Function EstadoToString(ByVal Value As Dalnolix.MTQOnLine.Entity.RegAlarmaInstrumento.EEstadoAlrIst) As String
            Select Case Value
                Case RegAlarmaInstrumento.EEstadoAlrIst.AlimentacionBaja
                    Return MsgService.GetMsg("AlimentacionBaja")
                Case RegAlarmaInstrumento.EEstadoAlrIst.AlimentacionMuyBaja
                    Return MsgService.GetMsg("AlimentacionMuybaja")
                Case RegAlarmaInstrumento.EEstadoAlrIst.ErrorDeChecksum
                    Return MsgService.GetMsg("ErrorDeCheckSum")
                Case RegAlarmaInstrumento.EEstadoAlrIst.Desconexion
                    Return MsgService.GetMsg("Desconexion")
                Case RegAlarmaInstrumento.EEstadoAlrIst.ValorFueraDeRango
                    Return MsgService.GetMsg("ValorFueraDeRango")
                Case RegAlarmaInstrumento.EEstadoAlrIst.ProblemasDeRed
                    Return MsgService.GetMsg("ProblemasDeRed")
                Case RegAlarmaInstrumento.EEstadoAlrIst.Hardware
                    Return MsgService.GetMsg("FallaDeSensor")
                Case RegAlarmaInstrumento.EEstadoAlrIst.FallaDeSensor
                    Return MsgService.GetMsg("FallaDeSensor")
                Case RegAlarmaInstrumento.EEstadoAlrIst.ProblemasDeTimeOut
                    Return MsgService.GetMsg("ProblemasDeTimeOut")
                Case RegAlarmaInstrumento.EEstadoAlrIst.SensorMalCofigurado
                    Return MsgService.GetMsg("SensorMalConfigurado")
            End Select
        End Function

        ''' <summary>
        ''' Maps each machine state to its message key. A value with no case returns Nothing,
        ''' leaving sub-item 2 without text.
        ''' </summary>
        Private Overloads Function EstadoToString(ByVal Value As Dalnolix.MTQOnLine.Entity.RegAlarmaMaquina.EEstadoAlrMaq) As String
            Select Case Value
                Case RegAlarmaMaquina.EEstadoAlrMaq.High
                    Return MsgService.GetMsg("High")
                Case RegAlarmaMaquina.EEstadoAlrMaq.HighHigh
                    Return MsgService.GetMsg("HighHigh")
                Case RegAlarmaMaquina.EEstadoAlrMaq.Low
                    Return MsgService.GetMsg("Low")
                Case RegAlarmaMaquina.EEstadoAlrMaq.LowLow
                    Return MsgService.GetMsg("LowLow")
                Case RegAlarmaMaquina.EEstadoAlrMaq.Normal
                    Return MsgService.GetMsg("Normal")
                Case RegAlarmaMaquina.EEstadoAlrMaq.InstAlr
                    Return MsgService.GetMsg("InstAlr")
                Case RegAlarmaMaquina.EEstadoAlrMaq.InstTrp
                    Return MsgService.GetMsg("InstTrp")
            End Select
        End Function

#End Region

#Region "Properties"

        ''' <summary>
        ''' Gives callers the record this row was built from.
        ''' </summary>
        Public ReadOnly Property Alarma() As RegAlarma
            Get
                Return m_Alarma
            End Get
        End Property

#End Region

    End Class

#End Region

#Region "Enum"
    ''' <summary>
    ''' Values are positions in the ListView's image list: 0 is the machine icon and 1 the
    ''' instrument icon.
    ''' </summary>
    Private Enum EImgIndex As Integer
        Maquina = 0
        Instrumento = 1
    End Enum
#End Region


#Region "Delegate"
    Public Delegate Sub DErrorMsg()

    ''' <summary>
    ''' Permiso is ByRef, so the handler's assignment is what the raiser reads back after the call.
    ''' </summary>
    Public Delegate Sub OnGetPermisoEventHandler(ByVal MTQSrv As MTQServidor, ByRef Permiso As Boolean)
#End Region

End Class
