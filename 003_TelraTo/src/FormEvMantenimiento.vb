''' <summary>
''' Modal dialog that labels itself with the machine name passed to the constructor and collects a
''' title and description through two properties; the caller reads them back after accepting, and
''' acceptance requires a non-blank title.
''' </summary>
Public Class FormEvMantenimiento
	Inherits System.Windows.Forms.Form

    Public Sub New(ByVal Maquina As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        L_Nombre.Text = Maquina

    End Sub

    Public Property Titulo() As String
        Get
            Titulo = TB_Titulo.Text
        End Get
        Set(ByVal Tit As String)
            TB_Titulo.Text = Tit
        End Set
    End Property

    Public Property Descripcion() As String
        Get
            Descripcion = TB_Descripcion.Text
        End Get
        Set(ByVal Desc As String)
            TB_Descripcion.Text = Desc
        End Set
    End Property

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_Aceptar.Click
        ' Only trailing spaces are trimmed, so "   " becomes empty and is rejected, while "  x" is
        ' kept as is.
        TB_Titulo.Text = TB_Titulo.Text.TrimEnd(" "c)
        If TB_Titulo.Text.Length() = 0 Then
            Me.Activate()
            MsgService.ShowMsg("Msg_EvMantenimiento1", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns OK to
        ' the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
