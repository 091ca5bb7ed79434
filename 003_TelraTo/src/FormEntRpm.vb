' Edits the alarm thresholds and measuring range held in the AlrCfg of the MEntradaRpm passed to
' the constructor. Load copies AlrCfg into the check boxes and number boxes and leaves the accept
' button off until a value changes. On accept, the values are validated, permission is asked
' through OnGetPermiso, and only then are they written back into AlrCfg. After that the groups are
' locked and OnConfigurarAlarmas is raised. Terminar closes the form with OK; an error from any of
' these steps is caught and lets the user retry or cancel.
Partial Public Class FormEntRpm

#Region " Properties "

    Private m_MTQSrv As MTQServidor
    Private m_M As Dalnolix.MTQOnLine.Entity.Maquina
    Private m_ER As Dalnolix.MTQOnLine.Entity.MEntradaRpm
    Private m_Id As Integer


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

    Public ReadOnly Property EntradaRpm() As Dalnolix.MTQOnLine.Entity.MEntradaRpm
        Get
            Return m_ER
        End Get
    End Property

    Public ReadOnly Property Id() As Integer
        Get
            Return m_Id
        End Get
    End Property

#End Region

#Region " Constructor "

    Public Sub New(ByVal MTQSrv As MTQServidor, ByVal ER As Dalnolix.MTQOnLine.Entity.MEntradaRpm, ByVal M As Dalnolix.MTQOnLine.Entity.Maquina)
        MyBase.New()

        'Llamada necesaria para el diseñador.
        InitializeComponent()

        m_MTQSrv = MTQSrv
        m_M = M
        m_ER = ER

        ' Id is taken once, after the controls exist, and never changes for the life of the form.
        m_Id = QuestionId.Next

    End Sub

#End Region

#Region " Aceptar Formularios "

    ''' <summary>
    ''' Throws on the first broken rule, and the message names that rule. RangoMin must be strictly
    ''' below RangoMax. Each enabled threshold must lie within the range, bounds included. Enabled
    ''' thresholds must strictly descend HighHigh &gt; High &gt; Low &gt; LowLow, and any pair with
    ''' a disabled side is skipped. Example with range 0–3000: HighHigh 2800, High off at 2900, Low
    ''' 2600 passes; turning High on fails the check behind CheckEntrada_Exception2.
    ''' </summary>
    Private Sub CheckEntradaRPM()

        ' Equal bounds are rejected as well, so the range always has width.
        If NB_RangoMax.Value <= NB_RangoMin.Value Then
            Throw New Exception("CheckEntrada_Exception1")
        End If

        '*****************************************************

        If ChB_HighHigh.Checked = True Then

            If ChB_High.Checked And NB_HighHigh.Value <= NB_High.Value Then
                Throw New Exception("CheckEntrada_Exception2")
            End If

            If ChB_Low.Checked And NB_HighHigh.Value <= NB_Low.Value Then
                Throw New Exception("CheckEntrada_Exception3")
            End If

            If ChB_LowLow.Checked And NB_HighHigh.Value <= NB_LowLow.Value Then
                Throw New Exception("CheckEntrada_Exception4")
            End If

            ' The range bounds are inclusive: a threshold equal to RangoMax passes.
            If NB_HighHigh.Value > NB_RangoMax.Value Then
                Throw New Exception("CheckEntrada_Exception5")
            End If

            If NB_HighHigh.Value < NB_RangoMin.Value Then
                Throw New Exception("CheckEntrada_Exception6")
            End If

        End If

        '*****************************************************

        If ChB_High.Checked = True Then

            If ChB_Low.Checked And NB_High.Value <= NB_Low.Value Then
                Throw New Exception("CheckEntrada_Exception7")
            End If

            If ChB_LowLow.Checked And NB_High.Value <= NB_LowLow.Value Then
                Throw New Exception("CheckEntrada_Exception8")
            End If

            If NB_High.Value > NB_RangoMax.Value Then
                Throw New Exception("CheckEntrada_Exception9")
            End If

            If NB_High.Value < NB_RangoMin.Value Then
                Throw New Exception("CheckEntrada_Exception10")
            End If

        End If

        '*****************************************************

        If ChB_Low.Checked = True Then

            If ChB_LowLow.Checked And NB_Low.Value <= NB_LowLow.Value Then
                Throw New Exception("CheckEntrada_Exception11")
            End If

            If NB_Low.Value > NB_RangoMax.Value Then
                Throw New Exception("CheckEntrada_Exception12")
            End If

            If NB_Low.Value < NB_RangoMin.Value Then
                Throw New Exception("CheckEntrada_Exception13")
            End If

        End If

        '*****************************************************

        If ChB_LowLow.Checked = True Then

            If NB_LowLow.Value > NB_RangoMax.Value Then
                Throw New Exception("CheckEntrada_Exception14")
            End If

            If NB_LowLow.Value < NB_RangoMin.Value Then
                Throw New Exception("CheckEntrada_Exception15")
            End If

        End If


    End Sub

#End Region

#Region " Form Events "

    Private Sub FormRpm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each assignment below can raise CheckedChanged or ValueChanged. Those handlers switch on
        ' B_Aceptar and set which number boxes are enabled.
        With m_ER

            TB_Nombre.Text = .Nombre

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

        ' This must come after all the assignments above, because they turn the button on through
        ' the change handlers.
        B_Aceptar.Enabled = False

    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        Try
            CheckEntradaRPM()

            ' It starts False, so if no handler is attached the click returns here without saving
            ' anything.
            Dim Resultado As Boolean = False

            RaiseEvent OnGetPermiso(Resultado)

            ' On refusal, AlrCfg is left untouched and no message is shown.
            If Not Resultado Then Exit Sub
            ' Disabled thresholds still have their number box value written back, so only the
            ' Enable flag turns them off.
            With m_ER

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

            ' Any exception raised by an OnConfigurarAlarmas handler also lands in the Catch
            ' below.
            Aceptar()

        Catch ex As Exception
            ' The Catch covers validation failures and exceptions from either event's handlers.
            Me.Activate()

            ' Yes keeps the form open with DialogResult None and undoes the locking and wait
            ' cursor set by Aceptar, so the user can edit and retry. No sets Cancel, which closes
            ' a modal dialog.
            If MsgService.ShowMsg(ex.Message, vbNewLine & vbNewLine, "MsgBox_CntEdtQuestion", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                Me.DialogResult = DialogResult.None
                GB_Alarmas.Enabled = True
                GB_Rango.Enabled = True
                Me.Cursor = Cursors.Default
            Else
                Me.DialogResult = DialogResult.Cancel
            End If
        End Try
    End Sub

#End Region

#Region " ChB Events "

    ''' <summary>
    ''' This runs together with ChB_CheckedChanged on the same event, so a toggle both enables the
    ''' box and enables accepting.
    ''' </summary>
    Private Sub ChB_HighHigh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_HighHigh.CheckedChanged
        NB_HighHigh.Enabled = ChB_HighHigh.Checked
    End Sub

    Private Sub ChB_High_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_High.CheckedChanged
        NB_High.Enabled = ChB_High.Checked
    End Sub

    Private Sub ChB_Low_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_Low.CheckedChanged
        NB_Low.Enabled = ChB_Low.Checked
    End Sub

    Private Sub ChB_LowLow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_LowLow.CheckedChanged
        NB_LowLow.Enabled = ChB_LowLow.Checked
    End Sub

#End Region

#Region " NB Events "

    Private Sub NB_HighHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_HighHigh.LostFocus
        Me.NB_HighHigh.Value = Me.NB_HighHigh.Value
    End Sub

    Private Sub NB_High_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_High.LostFocus
        Me.NB_High.Value = Me.NB_High.Value
    End Sub

    Private Sub NB_Low_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_Low.LostFocus
        Me.NB_Low.Value = Me.NB_Low.Value
    End Sub

    Private Sub NB_LowLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_LowLow.LostFocus
        Me.NB_LowLow.Value = Me.NB_LowLow.Value
    End Sub

    Private Sub NB_RangoMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_RangoMax.LostFocus
        Me.NB_RangoMax.Value = Me.NB_RangoMax.Value
    End Sub

    Private Sub NB_RangoMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_RangoMin.LostFocus
        Me.NB_RangoMin.Value = Me.NB_RangoMin.Value
    End Sub

    Private Sub ChB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChB_HighHigh.CheckedChanged, ChB_High.CheckedChanged, ChB_Low.CheckedChanged, ChB_LowLow.CheckedChanged
        B_Aceptar.Enabled = True
    End Sub

    Private Sub NB_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_HighHigh.ValueChanged, NB_High.ValueChanged, NB_Low.ValueChanged, NB_LowLow.ValueChanged, NB_RangoMin.ValueChanged, NB_RangoMax.ValueChanged
        B_Aceptar.Enabled = True
    End Sub
#End Region

#Region " Aceptar "

    ''' <summary>
    ''' The groups stay disabled and the cursor stays busy until Terminar closes the form or the
    ''' Catch in B_Aceptar_Click restores them.
    ''' </summary>
    Private Sub Aceptar()

        GB_Alarmas.Enabled = False
        GB_Rango.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        RaiseEvent OnConfigurarAlarmas()

    End Sub

    ''' <summary>
    ''' Setting OK before Close makes a ShowDialog caller receive OK rather than Cancel.
    ''' </summary>
    Public Sub Terminar()
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

#End Region

#Region " Events "

    ''' <summary>
    ''' Handlers run in turn on the same ByRef variable, so each one sees what the previous one
    ''' left, and the last value decides.
    ''' </summary>
    Public Event OnGetPermiso(ByRef Resultado As Boolean)

    Public Event OnConfigurarAlarmas()

#End Region

End Class
