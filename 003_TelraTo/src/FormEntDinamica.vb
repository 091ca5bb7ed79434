Imports System.Collections.Generic

''' <summary>
''' Edits the range and the alarm limits of one dynamic variable of a point, in the unit given.
''' Aceptar checks them as FormEntAnalogica does: the maximum above the minimum, each enabled limit
''' inside the range and the enabled limits in the order LowLow &lt; Low &lt; High &lt; HighHigh.
''' </summary>
Public Class FormEntDinamica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read-only, so the name given through Nombre can be seen here but not edited.
    ''' </summary>
    Private TB_Nombre As New TextBox
    Private NB_RangoMax As New NumericBox
    Private NB_RangoMin As New NumericBox
    ' HighHigh, High, Low, LowLow: the order of the checks.
    Private NB_Alr() As NumericBox = {New NumericBox, New NumericBox, New NumericBox, New NumericBox}
    ''' <summary>
    ''' Index i of ChB_Alr pairs with index i of NB_Alr. ChB_Alr_CheckedChanged and each
    ''' Alr...Enable property depend on this pairing.
    ''' </summary>
    Private ChB_Alr() As CheckBox = {New CheckBox, New CheckBox, New CheckBox, New CheckBox}
    ''' <summary>
    ''' Holds one unit label per row, six in all, filled by the constructor loop. Unidad writes to
    ''' all of them and reads only the first.
    ''' </summary>
    Private L_Unidad As New List(Of Label)
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on B_Aceptar_Click can bind to it. The button has
    ''' no DialogResult, so it closes the dialog only when that handler sets one after the checks
    ''' pass.
    ''' </summary>
    Private WithEvents B_Aceptar As New Button
    Private B_Cancelar As New Button

    Public Sub New()
        MyBase.New()
        Me.Text = MsgService.GetMsg("Propiedades")
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(300, 268)
        TB_Nombre.ReadOnly = True
        TB_Nombre.SetBounds(12, 12, 276, 20)
        Me.Controls.Add(TB_Nombre)
        ' Row tops start at 44 and advance 28 per row, but 36 after RangoMin to leave a gap. That
        ' gives rows at 44, 72, 108, 136, 164 and 192, above the buttons at 234.
        Dim Fila As Integer = 44
        Dim Textos() As String = {"RangoMax", "RangoMin", "HighHigh", "High", "Low", "LowLow"}
        ' Cajas lists the boxes in the same order as Textos, so index i ties together a message
        ' key, its title control and its box.
        Dim Cajas() As NumericBox = {NB_RangoMax, NB_RangoMin, NB_Alr(0), NB_Alr(1), NB_Alr(2), NB_Alr(3)}
        For i As Integer = 0 To 5
            Dim Titulo As Control
            ' The two range rows get plain labels. The four limit rows use their check box as the
            ' title, so ticking it is how a limit is turned on.
            If i < 2 Then
                Titulo = New Label
                CType(Titulo, Label).TextAlign = ContentAlignment.MiddleLeft
            Else
                ' Subtracting 2 maps rows 2 to 5 onto alarm indexes 0 to 3 (HighHigh to LowLow).
                Titulo = ChB_Alr(i - 2)
                AddHandler ChB_Alr(i - 2).CheckedChanged, AddressOf ChB_Alr_CheckedChanged
            End If
            Titulo.Text = MsgService.GetMsg(Textos(i))
            Titulo.SetBounds(12, Fila, 100, 20)
            Cajas(i).SetBounds(115, Fila, 110, 20)
            ' NumericBox clamps only values set in code. A property such as RangoMax set to
            ' 200000000 shows 100000000, while typed text is kept as typed and left to
            ' CheckEntradaDinamica.
            Cajas(i).Minimum = -100000000
            Cajas(i).Maximum = 100000000
            ' Values are shown rounded to two decimals, so a value of 5 reads "5.00".
            Cajas(i).DecimalPlaces = 2
            Dim LU As New Label
            LU.TextAlign = ContentAlignment.MiddleLeft
            LU.SetBounds(230, Fila, 60, 20)
            L_Unidad.Add(LU)
            Me.Controls.AddRange(New Control() {Titulo, Cajas(i), LU})
            Fila += If(i = 1, 36, 28)
        Next
        B_Aceptar.Text = MsgService.GetMsg("Aceptar")
        B_Aceptar.SetBounds(132, 234, 75, 24)
        B_Cancelar.Text = MsgService.GetMsg("Cancelar")
        ' Cancel closes the dialog through its DialogResult without running any check, unlike
        ' Aceptar.
        B_Cancelar.DialogResult = DialogResult.Cancel
        B_Cancelar.SetBounds(213, 234, 75, 24)
        Me.Controls.AddRange(New Control() {B_Aceptar, B_Cancelar})
        Me.AcceptButton = B_Aceptar
        Me.CancelButton = B_Cancelar
    End Sub

    ' A limit's box is enabled while its check box is ticked.
    Private Sub ChB_Alr_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The handler is attached only to the four ChB_Alr boxes, so IndexOf finds the sender's
        ' position, and that position is the index of the matching box in NB_Alr.
        NB_Alr(Array.IndexOf(ChB_Alr, sender)).Enabled = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Throws on the first rule broken, with the same message keys as FormEntAnalogica:
    ''' CheckEntrada_Exception1 for the range, then for each enabled limit from HighHigh down its
    ''' order against each enabled lower limit, its maximum and its minimum.
    ''' </summary>
    Private Sub CheckEntradaDinamica()
        ' Equal values fail as well, so the range must have a width greater than zero.
        If NB_RangoMax.Value <= NB_RangoMin.Value Then Throw New Exception("CheckEntrada_Exception1")
        ' n numbers the message keys 1 to 15 in the order the checks run. For HighHigh, the pair
        ' checks use keys 2 to 4 and the max and min checks use 5 and 6. High then uses 7 to 10,
        ' Low 11 to 13, and LowLow 14 and 15.
        Dim n As Integer = 1
        For i As Integer = 0 To 3
            For j As Integer = i + 1 To 3
                n += 1
                ' A pair is compared only when both limits are ticked, so a disabled limit never
                ' blocks the others. Equal values fail, which keeps the order strict.
                If ChB_Alr(i).Checked AndAlso ChB_Alr(j).Checked AndAlso NB_Alr(i).Value <= NB_Alr(j).Value Then Throw New Exception("CheckEntrada_Exception" & n)
            Next
            ' A limit equal to RangoMax passes. Only a value strictly above it is refused.
            If ChB_Alr(i).Checked AndAlso NB_Alr(i).Value > NB_RangoMax.Value Then Throw New Exception("CheckEntrada_Exception" & (n + 1))
            If ChB_Alr(i).Checked AndAlso NB_Alr(i).Value < NB_RangoMin.Value Then Throw New Exception("CheckEntrada_Exception" & (n + 2))
            ' This skips past the two keys just used for the max and min checks, so the next
            ' limit's pair keys follow on from them.
            n += 2
        Next
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_Aceptar.Click
        Try
            CheckEntradaDinamica()
            ' Setting DialogResult closes the modal dialog with OK. On an error it stays None
            ' unless the user answers No.
            Me.DialogResult = DialogResult.OK
        Catch excep As Exception
            ' Yes keeps the dialog open for correction; No cancels and closes it.
            If MsgService.ShowMsg(excep.Message, vbCrLf & vbCrLf, "MsgBox_CntEdtQuestion", vbCritical + vbYesNo) <> vbYes Then
                Me.DialogResult = DialogResult.Cancel
            End If
        End Try
    End Sub

    Public Property Nombre() As String
        Get
            Return TB_Nombre.Text
        End Get
        Set(ByVal Value As String)
            TB_Nombre.Text = Value
        End Set
    End Property

    Public Property Unidad() As String
        Get
            ' Only the first label is read. Because the setter writes every label, all six hold
            ' the same text.
            Return L_Unidad(0).Text
        End Get
        Set(ByVal Value As String)
            For Each L As Label In L_Unidad
                L.Text = Value
            Next
        End Set
    End Property

    Public Property RangoMax() As Single
        Get
            ' Decimal to Single keeps about seven significant digits, so a value with more digits
            ' comes back rounded.
            Return CSng(NB_RangoMax.Value)
        End Get
        Set(ByVal Value As Single)
            ' The Value setter clamps the number to plus or minus 100000000 and redraws it with
            ' two decimals.
            NB_RangoMax.Value = CDec(Value)
        End Set
    End Property

    Public Property RangoMin() As Single
        Get
            Return CSng(NB_RangoMin.Value)
        End Get
        Set(ByVal Value As Single)
            NB_RangoMin.Value = CDec(Value)
        End Set
    End Property

    Public Property AlrHighHigh() As Single
        Get
            Return CSng(NB_Alr(0).Value)
        End Get
        Set(ByVal Value As Single)
            NB_Alr(0).Value = CDec(Value)
        End Set
    End Property

    Public Property AlrHigh() As Single
        Get
            Return CSng(NB_Alr(1).Value)
        End Get
        Set(ByVal Value As Single)
            NB_Alr(1).Value = CDec(Value)
        End Set
    End Property

    Public Property AlrLow() As Single
        Get
            Return CSng(NB_Alr(2).Value)
        End Get
        Set(ByVal Value As Single)
            NB_Alr(2).Value = CDec(Value)
        End Set
    End Property

    Public Property AlrLowLow() As Single
        Get
            Return CSng(NB_Alr(3).Value)
        End Get
        Set(ByVal Value As Single)
            NB_Alr(3).Value = CDec(Value)
        End Set
    End Property

    Public Property AlrHighHighEnable() As Boolean
        Get
            Return ChB_Alr(0).Checked
        End Get
        Set(ByVal Value As Boolean)
            ChB_Alr(0).Checked = Value
            ' Setting Checked raises CheckedChanged only when the state actually changes. Boxes
            ' start enabled while their check boxes start clear, so setting False at first would
            ' leave the box enabled without this line.
            NB_Alr(0).Enabled = Value
        End Set
    End Property

    Public Property AlrHighEnable() As Boolean
        Get
            Return ChB_Alr(1).Checked
        End Get
        Set(ByVal Value As Boolean)
            ChB_Alr(1).Checked = Value
            NB_Alr(1).Enabled = Value
        End Set
    End Property

    Public Property AlrLowEnable() As Boolean
        Get
            Return ChB_Alr(2).Checked
        End Get
        Set(ByVal Value As Boolean)
            ChB_Alr(2).Checked = Value
            NB_Alr(2).Enabled = Value
        End Set
    End Property

    Public Property AlrLowLowEnable() As Boolean
        Get
            Return ChB_Alr(3).Checked
        End Get
        Set(ByVal Value As Boolean)
            ChB_Alr(3).Checked = Value
            NB_Alr(3).Enabled = Value
        End Set
    End Property

End Class
