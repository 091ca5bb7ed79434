''' <summary>
''' Dialog that shows a machine name and collects a title and description, which callers read or
''' preset through its properties. Accept closes it with OK only when the title is not blank;
''' otherwise it shows an error message and stays open.
''' </summary>
Public Class FormEvDiagnostico

    Private resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEvDiagnostico))

    Public Sub New(ByVal Maquina As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent call
        L_Nombre.Text = Maquina
    End Sub

#Region " Propiedades "


    Public Property Titulo() As String

        Get
            Return TB_Titulo.Text
        End Get

        Set(ByVal Value As String)
            TB_Titulo.Text = Value
        End Set

    End Property

    Public Property Descripcion() As String

        Get
            Return TB_Descripcion.Text
        End Get

        Set(ByVal Value As String)
            TB_Descripcion.Text = Value
        End Set

    End Property

#End Region

#Region " Captura de eventos "

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        ' Only trailing spaces are removed, so "  " becomes empty and is rejected, while " a " is
        ' kept as " a".
        Me.TB_Titulo.Text = Me.TB_Titulo.Text.TrimEnd(" "c)

        If Me.TB_Titulo.Text.Length = 0 Then
            Me.Activate()
            MsgService.ShowMsg("Msg_EvDiagnostico1", MsgBoxStyle.Critical)
        Else
            ' Setting DialogResult closes a modally shown form and returns OK to the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

#End Region


End Class
