''' <summary>
''' Collects a title and description for the named machine, and returns OK only when the title holds
''' more than trailing spaces.
''' </summary>
Public Class FormEvComentario

    Public Sub New(ByVal Maquina As String)
        MyBase.New()

        'Llamada necesaria para el diseñador.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        L_Nombre.Text = Maquina

    End Sub


    Property Titulo() As String
        Get
            Return TB_Titulo.Text
        End Get
        Set(ByVal Value As String)
            TB_Titulo.Text = Value
        End Set
    End Property

    Property Descripcion() As String
        Get
            Return TB_Descripcion.Text
        End Get
        Set(ByVal Value As String)
            TB_Descripcion.Text = Value
        End Set
    End Property


    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        ' Trimming writes back to the box, so Titulo later returns the trimmed text; leading
        ' spaces stay.
        TB_Titulo.Text = TB_Titulo.Text.TrimEnd(" ")
        ' An empty title shows a message and returns before DialogResult is set to OK.
        If TB_Titulo.Text.Length = 0 Then
            Me.Activate()
            MsgService.ShowMsg("Msg_EvComentario1", MsgBoxStyle.Critical)

            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
