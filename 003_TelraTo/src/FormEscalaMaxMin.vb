''' <summary>
''' Asks for the top and bottom of a chart's scale, in the unit shown beside both boxes. Aceptar is
''' enabled only while the maximum is above the minimum.
''' </summary>
Public Class FormEscalaMaxMin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Protected so that a derived dialog such as FormEscalaFase can narrow the limits after this
    ''' constructor has run.
    ''' </summary>
    Protected NB_Maximo As New NumericBox
    Protected NB_Minimo As New NumericBox
    Private B_Aceptar As New Button
    Private B_Cancelar As New Button

    Public Sub New(ByVal Unidad As String)
        MyBase.New()
        Me.Text = MsgService.GetMsg("Escala")
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(250, 110)
        Dim Fila As Integer = 12
        ' Both rows are built the same way. The test against NB_Maximo only picks which label text
        ' to use.
        For Each NB As NumericBox In New NumericBox() {NB_Maximo, NB_Minimo}
            Dim L As New Label
            L.Text = MsgService.GetMsg(If(NB Is NB_Maximo, "Maximo", "Minimo"))
            L.TextAlign = ContentAlignment.MiddleLeft
            L.SetBounds(12, Fila, 70, 20)
            NB.SetBounds(85, Fila, 100, 20)
            ' Values set through EscMaximo or EscMinimo are clamped to plus or minus 1000000000.
            NB.Minimum = -1000000000
            NB.Maximum = 1000000000
            ' Six significant digits: 1234.5678 has a floor of log10 equal to 3, giving 6 - 1 - 3
            ' = 2 decimals, so it shows "1234.57".
            NB.DigitosSigEnable = True
            NB.DigitosSig = 6
            ' Both boxes share one handler, so a change to either one re-evaluates whether Aceptar
            ' is enabled.
            AddHandler NB.ValueChanged, AddressOf NB_ValueChanged
            Dim LU As New Label
            LU.Text = Unidad
            LU.TextAlign = ContentAlignment.MiddleLeft
            LU.SetBounds(190, Fila, 55, 20)
            Me.Controls.AddRange(New Control() {L, NB, LU})
            Fila += 28
        Next
        B_Aceptar.Text = MsgService.GetMsg("Aceptar")
        ' Aceptar closes the dialog with OK directly. The only guard is its Enabled state, which
        ' NB_ValueChanged maintains.
        B_Aceptar.DialogResult = DialogResult.OK
        B_Aceptar.SetBounds(80, 76, 75, 24)
        B_Cancelar.Text = MsgService.GetMsg("Cancelar")
        B_Cancelar.DialogResult = DialogResult.Cancel
        B_Cancelar.SetBounds(163, 76, 75, 24)
        Me.Controls.AddRange(New Control() {B_Aceptar, B_Cancelar})
        Me.AcceptButton = B_Aceptar
        Me.CancelButton = B_Cancelar
    End Sub

    Public Property EscMaximo() As Single
        Get
            Return CSng(NB_Maximo.Value)
        End Get
        Set(ByVal Value As Single)
            NB_Maximo.Value = CDec(Value)
        End Set
    End Property

    Public Property EscMinimo() As Single
        Get
            Return CSng(NB_Minimo.Value)
        End Get
        Set(ByVal Value As Single)
            NB_Minimo.Value = CDec(Value)
        End Set
    End Property

    Private Sub NB_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Equal values disable the button too. For example, a maximum of 10 and a minimum of 10
        ' cannot be accepted.
        B_Aceptar.Enabled = NB_Maximo.Value > NB_Minimo.Value
    End Sub

End Class
