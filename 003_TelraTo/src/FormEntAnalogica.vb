' Edits the alarm thresholds (HighHigh, High, Low, LowLow) and the measuring range of one analog
' input of a machine. On load, the values in the input's AlrCfg are copied into the controls, and
' the accept button is disabled until the user changes something. Accepting runs three steps in
' order: validate the controls, ask permission through OnGetPermiso, then copy the values back
' into AlrCfg. After that the form locks its inputs and raises OnConfigurarAlarmas, and the owner
' closes it with Terminar. Any exception along this path lets the user choose between editing
' again and cancelling the dialog.
Partial Public Class FormEntAnalogica

#Region "Variables"

  Private Resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEntAnalogica))

  Private m_MTQSrv As MTQServidor
  Private m_M As Dalnolix.MTQOnLine.Entity.Maquina
  Private m_EA As Dalnolix.MTQOnLine.Entity.MEntradaAnalogica
  Private m_Id As Integer

#End Region

#Region "Eventos"

  ''' <summary>
  ''' Resultado arrives False, and a handler must set it True for the edits to be applied. With no
  ''' handler attached, accepting leaves AlrCfg untouched.
  ''' </summary>
  Public Event OnGetPermiso(ByRef Resultado As Boolean)
  ''' <summary>
  ''' Raised once AlrCfg holds the new values and the groups are disabled. Closing the dialog is
  ''' left to Terminar.
  ''' </summary>
  Public Event OnConfigurarAlarmas()

#End Region

#Region "Construcción y destrucción"

  Public Sub New(ByVal MTQSrv As MTQServidor, ByVal EA As Dalnolix.MTQOnLine.Entity.MEntradaAnalogica, ByVal M As Dalnolix.MTQOnLine.Entity.Maquina)
    MyBase.New()

    InitializeComponent()

    m_MTQSrv = MTQSrv
    m_M = M
    m_EA = EA

    ' Taken once per form instance, and Id returns this same value for the form's whole lifetime.
    m_Id = QuestionId.Next()

  End Sub

#End Region

#Region "Funciones FormPlantObj"

  Public ReadOnly Property Servidor() As MTQServidor
    Get
      Return m_MTQSrv
    End Get
  End Property

  Public ReadOnly Property Maquina() As Dalnolix.MTQOnLine.Entity.Maquina
    Get
      Return m_M
    End Get
  End Property

  Public ReadOnly Property EntradaAnalogica() As Dalnolix.MTQOnLine.Entity.MEntradaAnalogica
    Get
      Return m_EA
    End Get
  End Property

  Public ReadOnly Property Id() As Integer
    Get
      Return m_Id
    End Get
  End Property

  ''' <summary>
  ''' Throws if RangoMin is not strictly below RangoMax. It also throws if any enabled level lies
  ''' outside RangoMin..RangoMax inclusive, or if enabled levels are not strictly ordered HighHigh
  ''' &gt; High &gt; Low &gt; LowLow. Disabled levels are skipped in every comparison. For example,
  ''' with range 0..100, HighHigh 90 and High 90 both enabled give Exception2. Disabling High skips
  ''' that check, so HighHigh 90 is next compared with Low. The exception text is a key that
  ''' B_Aceptar_Click passes to MsgService.ShowMsg.
  ''' </summary>
  Private Sub CheckEntradaAnalogica()
    If NB_RangoMax.Value <= NB_RangoMin.Value Then
      Throw New Exception("CheckEntrada_Exception1")
    End If

    If (ChB_HighHigh.Checked = True) Then
      If ((ChB_High.Checked = True) And (NB_HighHigh.Value <= NB_High.Value)) Then
        Throw New Exception("CheckEntrada_Exception2")
      End If
      If ((ChB_Low.Checked = True) And (NB_HighHigh.Value <= NB_Low.Value)) Then
        Throw New Exception("CheckEntrada_Exception3")
      End If
      If ((ChB_LowLow.Checked = True) And (NB_HighHigh.Value <= NB_LowLow.Value)) Then
        Throw New Exception("CheckEntrada_Exception4")
      End If
      If NB_HighHigh.Value > NB_RangoMax.Value Then
        Throw New Exception("CheckEntrada_Exception5")
      End If
      If NB_HighHigh.Value < NB_RangoMin.Value Then
        Throw New Exception("CheckEntrada_Exception6")
      End If
    End If

    If (ChB_High.Checked = True) Then
      If ((ChB_Low.Checked = True) And (NB_High.Value <= NB_Low.Value)) Then
        Throw New Exception("CheckEntrada_Exception7")
      End If
      If ((ChB_LowLow.Checked = True) And (NB_High.Value <= NB_LowLow.Value)) Then
        Throw New Exception("CheckEntrada_Exception8")
      End If
      If NB_High.Value > NB_RangoMax.Value Then
        Throw New Exception("CheckEntrada_Exception9")
      End If
      If NB_High.Value < NB_RangoMin.Value Then
        Throw New Exception("CheckEntrada_Exception10")
      End If
    End If

    If (ChB_Low.Checked = True) Then
      If ((ChB_LowLow.Checked = True) And (NB_Low.Value <= NB_LowLow.Value)) Then
        Throw New Exception("CheckEntrada_Exception11")
      End If
      If NB_Low.Value > NB_RangoMax.Value Then
        Throw New Exception("CheckEntrada_Exception12")
      End If
      If NB_Low.Value < NB_RangoMin.Value Then
        Throw New Exception("CheckEntrada_Exception13")
      End If
    End If

    If (ChB_LowLow.Checked = True) Then
      If NB_LowLow.Value > NB_RangoMax.Value Then
        Throw New Exception("CheckEntrada_Exception14")
      End If
      If NB_LowLow.Value < NB_RangoMin.Value Then
        Throw New Exception("CheckEntrada_Exception15")
      End If
    End If

  End Sub

  Private Sub FormEntAnalogica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    With m_EA

      TB_Nombre.Text = .Nombre
      L_UnidadHH.Text = .Unidad
      L_UnidadH.Text = .Unidad
      L_UnidadL.Text = .Unidad
      L_UnidadLL.Text = .Unidad
      L_UnidadRangoMax.Text = .Unidad
      L_UnidadRangoMin.Text = .Unidad

      ChB_HighHigh.Checked = .AlrCfg.HighHighEnable
      NB_HighHigh.Value = .AlrCfg.HighHigh
      ChB_High.Checked = .AlrCfg.HighEnable
      NB_High.Value = .AlrCfg.High
      ChB_Low.Checked = .AlrCfg.LowEnable
      NB_Low.Value = .AlrCfg.Low
      ChB_LowLow.Checked = .AlrCfg.LowLowEnable
      NB_LowLow.Value = .AlrCfg.LowLow

      NB_RangoMax.Value = .AlrCfg.RangoMax
      NB_RangoMin.Value = .AlrCfg.RangoMin

    End With

    ' Filling the controls above fires ValueChanged and CheckedChanged, which enable B_Aceptar. It
    ' must therefore be disabled after all the assignments, or the button would start out enabled.
    B_Aceptar.Enabled = False

  End Sub

  Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
    Try

      ' Runs before anything is written, so input that fails validation leaves AlrCfg unchanged.
      CheckEntradaAnalogica()

      Dim Res As Boolean = False
      RaiseEvent OnGetPermiso(Res)
      If Res = False Then
        Exit Sub
      End If

      ' Reached only when validation passed and permission was granted.
      With m_EA
        .AlrCfg.HighHighEnable = ChB_HighHigh.Checked
        .AlrCfg.HighHigh = NB_HighHigh.Value
        .AlrCfg.HighEnable = ChB_High.Checked
        .AlrCfg.High = NB_High.Value
        .AlrCfg.LowEnable = ChB_Low.Checked
        .AlrCfg.Low = NB_Low.Value
        .AlrCfg.LowLowEnable = ChB_LowLow.Checked
        .AlrCfg.LowLow = NB_LowLow.Value

        .AlrCfg.RangoMax = NB_RangoMax.Value
        .AlrCfg.RangoMin = NB_RangoMin.Value

      End With

      Aceptar()

    Catch excep As Exception
      Activate()
      ' Yes keeps the dialog open and undoes the lock and wait cursor that Aceptar may have set.
      ' No sets Cancel, which closes a modal dialog.
      If MsgService.ShowMsg(excep.Message, vbCrLf & vbCrLf, "MsgBox_CntEdtQuestion", vbCritical + vbYesNo) = vbYes Then
        DialogResult = Windows.Forms.DialogResult.None
        GB_Alarmas.Enabled = True
        GB_Rango.Enabled = True
        Cursor = Cursors.Default
      Else
        DialogResult = Windows.Forms.DialogResult.Cancel
      End If
    End Try
  End Sub

  ''' <summary>
  ''' Each level's value box is editable only while its checkbox is ticked. This handler and
  ''' ChB_CheckedChanged both respond to the same event.
  ''' </summary>
  Private Sub ChB_HighHigh_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_HighHigh.CheckedChanged

    NB_HighHigh.Enabled = ChB_HighHigh.Checked

  End Sub

  Private Sub ChB_High_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_High.CheckedChanged

    NB_High.Enabled = ChB_High.Checked

  End Sub

  Private Sub ChB_Low_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_Low.CheckedChanged

    NB_Low.Enabled = ChB_Low.Checked

  End Sub

  Private Sub ChB_LowLow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_LowLow.CheckedChanged

    NB_LowLow.Enabled = ChB_LowLow.Checked

  End Sub

  Private Sub NB_HighHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_HighHigh.LostFocus
    NB_HighHigh.Value = NB_HighHigh.Value
  End Sub

  Private Sub NB_High_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_High.LostFocus
    NB_High.Value = NB_High.Value
  End Sub

  Private Sub NB_Low_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_Low.LostFocus
    NB_Low.Value = NB_Low.Value
  End Sub

  Private Sub NB_LowLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_LowLow.LostFocus
    NB_LowLow.Value = NB_LowLow.Value
  End Sub

  Private Sub NB_RangoMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_RangoMax.LostFocus
    NB_RangoMax.Value = NB_RangoMax.Value
  End Sub

  Private Sub NB_RangoMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_RangoMin.LostFocus
    NB_RangoMin.Value = NB_RangoMin.Value
  End Sub

  ''' <summary>
  ''' Any tick change, including those made during Load, enables accepting.
  ''' </summary>
  Private Sub ChB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_LowLow.CheckedChanged, ChB_Low.CheckedChanged, ChB_High.CheckedChanged, ChB_HighHigh.CheckedChanged
    B_Aceptar.Enabled = True
  End Sub

  ''' <summary>
  ''' Any value change, including those made during Load, enables accepting.
  ''' </summary>
  Private Sub NB_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_RangoMax.ValueChanged, NB_RangoMin.ValueChanged, _
                                                                                           NB_LowLow.ValueChanged, NB_Low.ValueChanged, _
                                                                                           NB_High.ValueChanged, NB_HighHigh.ValueChanged
    B_Aceptar.Enabled = True
  End Sub

  Private Sub Aceptar()

    ' Inputs stay locked and the wait cursor stays on until the dialog closes, or until the user
    ' keeps it open after a failure.
    GB_Alarmas.Enabled = False
    GB_Rango.Enabled = False
    Cursor = Cursors.WaitCursor

    ' Exceptions from the handler reach the catch in B_Aceptar_Click, where the user can retry or
    ' cancel.
    RaiseEvent OnConfigurarAlarmas()

  End Sub

  ''' <summary>
  ''' Public so the OnConfigurarAlarmas handler can close the dialog with OK once the configuration
  ''' is done. Until then the inputs stay locked.
  ''' </summary>
  Public Sub Terminar()
    DialogResult = Windows.Forms.DialogResult.OK
    Close()
  End Sub

#End Region

End Class
