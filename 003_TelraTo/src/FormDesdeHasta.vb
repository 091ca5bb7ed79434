' Dialog for editing a start/end range where each end is split across a day picker and a time
' picker. The constructor loads both ends into the pickers and the stored fields. On accept, each
' end is rebuilt from its two pickers and the span is checked. A change is reported as OK with
' Desde and Hasta updated, and no change as Cancel. Callers read both properties after the dialog
' closes.
Option Explicit On

Public Class FormDesdeHasta

    Public Sub New(ByVal Desde As Date, ByVal Hasta As Date)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Configuro los controles
        Me.DTP_HastaDia.Value = Hasta
        Me.DTP_HastaHora.Value = Hasta

        Me.DTP_DesdeDia.Value = Desde
        Me.DTP_DesdeHora.Value = Desde

        'Guardo los valores
        Me.m_Desde = Desde
        Me.m_Hasta = Hasta

    End Sub

    Private resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormDesdeHasta))

    ''' <summary>
    ''' These hold the range given to the constructor and are replaced only when accepted values
    ''' differ from it.
    ''' </summary>
    Private m_Desde As Date
    Private m_Hasta As Date

    Public ReadOnly Property Desde() As Date
        Get
            Return Me.m_Desde
        End Get
    End Property

    Public ReadOnly Property Hasta() As Date
        Get
            Return Me.m_Hasta
        End Get
    End Property

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_Aceptar.Click

        Me.DTP_DesdeDia.Focus()
        Me.DTP_DesdeHora.Focus()
        Me.DTP_HastaDia.Focus()
        Me.DTP_HastaHora.Focus()

        'Obtengo los valores seleccionados
        Dim aInicio As DateTime = New Date(Me.DTP_DesdeDia.Value.Year, _
                                           Me.DTP_DesdeDia.Value.Month, _
                                           Me.DTP_DesdeDia.Value.Day, _
                                           Me.DTP_DesdeHora.Value.Hour, _
                                           Me.DTP_DesdeHora.Value.Minute, _
                                           Me.DTP_DesdeHora.Value.Second)
        ' Each end takes its date from the day picker and its time from the hour picker;
        ' milliseconds are dropped.
        Dim aFin As DateTime = New Date(Me.DTP_HastaDia.Value.Year, _
                                        Me.DTP_HastaDia.Value.Month, _
                                        Me.DTP_HastaDia.Value.Day, _
                                        Me.DTP_HastaHora.Value.Hour, _
                                        Me.DTP_HastaHora.Value.Minute, _
                                        Me.DTP_HastaHora.Value.Second)

        'Calculo el rango
        Dim aRango As TimeSpan = aFin.Subtract(aInicio)
        ' For example, 10:00:00 to 10:00:45 on the same day gives 45 seconds, so the first check
        ' passes and the under-a-minute message is shown.
        Dim aRangoEnSegundos As Double = aRango.TotalSeconds

        'Verifico que el valor sea valido
        If aRangoEnSegundos <= 0 Then
            'Si es menor o igual a 0 segundos, es erroneo
            MsgService.ShowMsg("Msg_DesdeHasta1", MsgBoxStyle.Critical)
            ' Setting None keeps the dialog open so the user can correct the range.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        ElseIf aRangoEnSegundos < 60 Then
            'Si es menor a un minuto, es erroneo
            MsgService.ShowMsg("Msg_DesdeHasta2", MsgBoxStyle.Critical)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        'Armo el nuevo rango de fecha
        Dim aFechaInicio As Date = New Date(Me.m_Desde.Year, Me.m_Desde.Month, Me.m_Desde.Day, Me.m_Desde.Hour, Me.m_Desde.Minute, Me.m_Desde.Second)
        Dim aFechaFin As Date = New Date(Me.m_Hasta.Year, Me.m_Hasta.Month, Me.m_Hasta.Day, Me.m_Hasta.Hour, Me.m_Hasta.Minute, Me.m_Hasta.Second)

        'Verifico si hubo cambios entre el rango viejo y el nuevo.
        Dim aHuboError As Boolean = False

        ' The flag is set when either end differs from the original.
        If aFin <> aFechaFin Then aHuboError = True
        If aInicio <> aFechaInicio Then aHuboError = True

        If aHuboError = True Then

            'Actualizo las propiedades relacionadas con el rango
            Me.m_Desde = aInicio
            Me.m_Hasta = aFin

            Me.DialogResult = Windows.Forms.DialogResult.OK

        Else

            ' An unchanged range closes as Cancel, the same as the cancel button.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        End If

    End Sub

    Private Sub B_Cancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_Cancelar.Click
        ' The properties keep the values given to the constructor.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
