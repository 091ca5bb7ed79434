' Drives the preferences dialog: on load it fills each control from ConfigService, copies unit
' indexes into Unidades and loads colours through PrefService, and on accept it validates with
' ConfigCheck and writes everything back the same way. Each wired change handler calls ChangeSet
' to raise m_Change, and ChangeClr lowers it after loading and after a successful save, so the
' flag means edits made since then. Closing with m_Change raised asks whether to save, discard or
' stay. The silence and trend-time lists are stored as numbers and turned into list indexes and
' back by paired mapping functions that must stay inverse.
Imports System.ComponentModel

Partial Public Class FormConfig
    Inherits System.Windows.Forms.Form

    Private Sub FormConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
     
        ConfigLoad()
        ' Setting the controls in ConfigLoad fires their change handlers, each of which calls
        ' ChangeSet; clearing the flag afterwards keeps a freshly opened form from counting as
        ' edited.
        ChangeClr()

    End Sub

    Private Sub FormConfig_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Without edits since load or the last save there is no prompt and the close simply
        ' proceeds.
        If m_Change Then
            Select Case MsgService.ShowMsg("Msg_Config8A", vbNewLine & vbNewLine, "Msg_Config8B", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
                Case MsgBoxResult.Yes
                    ' Yes saves only after ConfigCheck passes; a failed check cancels the close
                    ' and leaves focus on the control it rejected.
                    If ConfigCheck() = True Then
                        ConfigSave()
                        ChangeClr()
                        ' ChangeClr has already run, so if Closing is raised again m_Change is
                        ' False and the prompt is not repeated.
                        Me.Close()
                    Else
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    ' No discards the edits: nothing is written and the form closes.
                    e.Cancel = False
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If

    End Sub
    
    Private Sub B_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
     
        ' Close raises Closing, so cancelling with unsaved edits still goes through the save,
        ' discard or stay prompt.
        Me.Close()

    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        If ConfigCheck() = False Then Exit Sub
        ConfigSave()
        ' Clearing the flag before Close makes the Closing handler skip its prompt after a
        ' successful save.
        ChangeClr()
        Me.Close()

    End Sub

    Private Sub B_ServerCfg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_ServerCfg.Click

        'Configuración de servidores
        ServCfg()

    End Sub

    Private Sub CB_Servidores_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Actualización de opciones
        ChangeSet()

    End Sub

    Private Sub ChB_Beep_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_Beep.CheckedChanged

        ' The silence list matters only when beep or sound is on; both checkbox handlers compute
        ' the same expression, so the result does not depend on which box was clicked last.
        CB_Silenciar.Enabled = ChB_Beep.Checked Or ChB_Sonido.Checked
        ChangeSet()

    End Sub

    Private Sub ChB_Sonido_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_Sonido.CheckedChanged

        CB_Silenciar.Enabled = ChB_Beep.Checked Or ChB_Sonido.Checked
        ChangeSet()

    End Sub

    Private Sub CB_Silenciar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Silenciar.SelectedIndexChanged

        ChangeSet()

    End Sub

    Private Sub ChB_TrendInit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_TrendInit.CheckedChanged

        ChangeSet()

    End Sub

    Private Sub ChB_TrendVar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_TrendVar.CheckedChanged

        ChangeSet()

    End Sub

    Private Sub CB_TrendTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_TrendTime.SelectedIndexChanged

        ChangeSet()

    End Sub

    Private Sub ChB_ServerConfigLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_ServerConfigLock.CheckedChanged

        ChangeSet()

    End Sub

    Private Sub ChB_NavegarLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ChangeSet()

    End Sub


    Private Sub ChB_ZoomLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_ZoomLock.CheckedChanged

        ChangeSet()

    End Sub

    Private Sub ChB_CloseLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_CloseLock.CheckedChanged

        ChangeSet()

    End Sub

    Private Sub ChB_MinLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ChangeSet()

    End Sub

    Private Sub ChB_TopMost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_TopMost.CheckedChanged

        ChangeSet()

    End Sub

    Private Sub ChB_PanelAlarmasVisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_PanelAlarmasVisible.CheckedChanged

        ' ConfigSave writes the count only while this box is checked, so the count control is
        ' enabled only then.
        NB_CantidadAlarmas.Enabled = ChB_PanelAlarmasVisible.Checked
        ChangeSet()

    End Sub

    Private Sub NB_CantidadAlarmas_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NB_CantidadAlarmas.ValueChanged

        ChangeSet()

    End Sub

    Private Sub B_CfgUnidades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CfgUnidades.Click

        Dim Ventana As New FormUnidadesConfig
        If Ventana.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only an OK result that also reports Cambios marks this form changed; ConfigSave
            ' later writes whatever the Unidades index fields hold at that moment.
            If Ventana.Cambios Then ChangeSet()
        End If
        ' A form shown with ShowDialog is hidden rather than disposed when it closes, so it is
        ' released here.
        Ventana.Dispose()

    End Sub

    Private Sub B_CfgColores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CfgColores.Click

        Dim Ventana As New FormPreferencias
        If Ventana.ShowDialog = Windows.Forms.DialogResult.OK Then
             ' Any OK marks a change without checking what was edited; the colours themselves are
             ' written by PrefService.Save inside ConfigSave.
             ChangeSet()
        End If
        Ventana.Dispose()

    End Sub

    Private Sub ChangeSet()

        m_Change = True

    End Sub

    Private Sub ChangeClr()

        m_Change = False

    End Sub

    Private Sub ConfigLoad()

        m_Loading = True

        'Alertas
        ChB_Beep.Checked = ConfigService.GetAlrBeepEnable
        ChB_Sonido.Checked = ConfigService.GetAlrSoundEnable
        ' A stored number outside 3600 and 86400 selects index 0, the same entry as 0.
        CB_Silenciar.SelectedIndex = SilenciarTimeToIdx(ConfigService.GetAlrSilenciar)

        'Tendencia
        ChB_TrendInit.Checked = ConfigService.GetTrendInitialScreen
        ChB_TrendVar.Checked = ConfigService.GetTrendVarSelectEnable
        ' A stored number not in TrendTimeToIdx's table selects index 3, the same entry as 600.
        CB_TrendTime.SelectedIndex = TrendTimeToIdx(ConfigService.GetTrendTime)

        'Seguridad
        ChB_ServerConfigLock.Checked = ConfigService.GetServerConfigLock

        'Ventana
        ChB_ZoomLock.Checked = ConfigService.GetZoomLock
        ChB_CloseLock.Checked = ConfigService.GetCloseLock
        ChB_TopMost.Checked = ConfigService.GetTopMost
        ChB_PanelAlarmasVisible.Checked = ConfigService.GetPanelAlarmasVisible
        NB_CantidadAlarmas.Value = ConfigService.GetCantidadAlarmas
        ' Set explicitly because CheckedChanged fires only when Checked actually changes, so the
        ' panel handler may not have run during loading.
        NB_CantidadAlarmas.Enabled = ChB_PanelAlarmasVisible.Checked

        'Unidades
        Unidades.UndAclIdx = ConfigService.GetUnidadAceleracion
        Unidades.UndVelIdx = ConfigService.GetUnidadVelocidad
        Unidades.UndEnvIdx = ConfigService.GetUnidadEnvolvente
        Unidades.UndDesIdx = ConfigService.GetUnidadDesplazamiento
        Unidades.UndPosIdx = ConfigService.GetUnidadPosicion

        'Colores
        PrefService.Load()

        m_Loading = False

    End Sub

    Private Sub ConfigSave()

        'Alertas
        ConfigService.SetAlrBeepEnable(ChB_Beep.Checked)
        ConfigService.SetAlrSoundEnable(ChB_Sonido.Checked)
        ' With beep and sound both off ConfigCheck does not test this index, so even -1 gets here
        ' and is stored as 0.
        ConfigService.SetAlrSilenciar(SilenciarIdxToTime(CB_Silenciar.SelectedIndex))

        'Tendencia
        ConfigService.SetTrendInitialScreen(ChB_TrendInit.Checked)
        ConfigService.SetTrendVarSelectEnable(ChB_TrendVar.Checked)
        ' ConfigCheck has already limited the index to 0..11, so one of the twelve explicit cases
        ' always matches.
        ConfigService.SetTrendTime(TrendIdxToTime(CB_TrendTime.SelectedIndex))

        'Seguridad
        ConfigService.SetServerConfigLock(ChB_ServerConfigLock.Checked)

        'Ventana
        ConfigService.SetZoomLock(ChB_ZoomLock.Checked)
        ConfigService.SetCloseLock(ChB_CloseLock.Checked)
        ConfigService.SetTopMost(ChB_TopMost.Checked)
        ConfigService.SetPanelAlarmasVisible(ChB_PanelAlarmasVisible.Checked)
        ' With the panel hidden the count key keeps its earlier value, which ConfigLoad shows
        ' again the next time.
        If ChB_PanelAlarmasVisible.Checked Then ConfigService.SetCantidadAlarmas(CInt(NB_CantidadAlarmas.Value))

        'Unidades
        ConfigService.SetUnidadAceleracion(Unidades.UndAclIdx)
        ConfigService.SetUnidadVelocidad(Unidades.UndVelIdx)
        ConfigService.SetUnidadEnvolvente(Unidades.UndEnvIdx)
        ConfigService.SetUnidadDesplazamiento(Unidades.UndDesIdx)
        ConfigService.SetUnidadPosicion(Unidades.UndPosIdx)

        'Colores
        PrefService.Save()

    End Sub

    Private Function ConfigCheck() As Boolean

        'Alertas
        If ChB_Beep.Checked OrElse ChB_Sonido.Checked Then
            ' The silence choice is validated only when an alert is enabled; 0, 1 and 2 are the
            ' only indexes SilenciarIdxToTime distinguishes.
            If CB_Silenciar.SelectedIndex < 0 OrElse CB_Silenciar.SelectedIndex > 2 Then
                CB_Silenciar.Focus()
                MsgService.ShowMsg("Msg_Config7", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        'Tendencia
        If CB_TrendTime.SelectedIndex < 0 OrElse CB_TrendTime.SelectedIndex > 11 Then
            CB_TrendTime.Focus()
            MsgService.ShowMsg("Msg_Config9", MsgBoxStyle.Critical)
            Return False
        End If

        'Ventana
        If NB_CantidadAlarmas.Value < 1 OrElse NB_CantidadAlarmas.Value > NB_CantidadAlarmas.Maximum Then
            NB_CantidadAlarmas.Focus()
            MsgService.ShowMsg("Msg_Config15", MsgBoxStyle.Critical)
            Return False
        End If

        Return True

    End Function

    Private Sub ServCfg()

        Dim Ventana As New FormServidoresConfigurar

        TopMostService.SetTopMost(Ventana)
        Ventana.ShowDialog()
        Ventana.Dispose()

    End Sub

    ''' <summary>
    ''' Index 1 gives 3600 and 2 gives 86400; every other index, including 0 and -1, gives 0, which
    ''' SilenciarTimeToIdx turns back into index 0.
    ''' </summary>
    Private Function SilenciarIdxToTime(ByVal Value As Integer) As Integer

        Select Case Value
            Case 1
                Return 3600
            Case 2
                Return 86400
            Case Else
                Return 0
        End Select

    End Function

    Private Function SilenciarTimeToIdx(ByVal Value As Integer) As Integer

        Select Case Value
            Case 3600
                Return 1
            Case 86400
                Return 2
            Case Else
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Twelve-entry table for CB_TrendTime whose fallback 600 equals index 3's value; for example
    ''' index -1 would store 600 and reload as index 3.
    ''' </summary>
    Private Function TrendIdxToTime(ByVal Value As Integer) As Integer

        Select Case Value
            Case 0
                Return 60
            Case 1
                Return 120
            Case 2
                Return 300
            Case 3
                Return 600
            Case 4
                Return 1200
            Case 5
                Return 1800
            Case 6
                Return 3600
            Case 7
                Return 7200
            Case 8
                Return 14400
            Case 9
                Return 21600
            Case 10
                Return 43200
            Case 11
                Return 86400
            Case Else
                Return 600
        End Select

    End Function

    ''' <summary>
    ''' Must stay the exact inverse of TrendIdxToTime; a stored number such as 900 that is not in
    ''' the table reloads as index 3 and is rewritten as 600 on the next save.
    ''' </summary>
    Private Function TrendTimeToIdx(ByVal Value As Integer) As Integer

        Select Case Value
            Case 60
                Return 0
            Case 120
                Return 1
            Case 300
                Return 2
            Case 600
                Return 3
            Case 1200
                Return 4
            Case 1800
                Return 5
            Case 3600
                Return 6
            Case 7200
                Return 7
            Case 14400
                Return 8
            Case 21600
                Return 9
            Case 43200
                Return 10
            Case 86400
                Return 11
            Case Else
                Return 3
        End Select

    End Function

End Class
