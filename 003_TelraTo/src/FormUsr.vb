Option Strict On

Public Class FormUsr

    Public Sub New(MTQSrv As MTQServidor)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        m_MTQSrv = MTQSrv
        ' The id is taken once per dialog and sent with every request so SetPermisos can recognise
        ' the reply.
        m_Id = QuestionId.Next()

    End Sub

    Private m_MTQSrv As MTQServidor
    Private m_Id As Integer
    Private m_Permisos As Dalnolix.MTQOnLine.MTQService.UserPermisos

    Public ReadOnly Property Permisos() As Dalnolix.MTQOnLine.MTQService.UserPermisos
        Get
            Return m_Permisos
        End Get
    End Property

    Public Property UserEnable() As Boolean
        Get
            Return TB_Usuario.Enabled
        End Get
        Set(ByVal Value As Boolean)
            TB_Usuario.Enabled = Value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return TB_Usuario.Text
        End Get
        Set(ByVal Value As String)
            TB_Usuario.Text = Value
        End Set
    End Property

    Public ReadOnly Property PassWord() As String
        Get
            Return TB_Contraseña.Text
        End Get
    End Property

    ' --------------------------------------
    ' CONTROL DEL FORMULARIO
    ' --------------------------------------
    Private Sub FormLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Posiciona el foco en el control adecuado
        If (TB_Usuario.Text = "") Then
            TB_Usuario.Focus()
        Else
            ' When the user name is preset through UserName, the password box gets the focus.
            TB_Contraseña.Focus()
        End If
    End Sub

    Private Sub TB_Usuario_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_Usuario.TextChanged
        ' Verifica que los datos entrados son válidos para 
        ' liberar el botón de aceptar
        B_Aceptar.Enabled = UsuarioValido()
    End Sub

    Private Sub TB_Contraseña_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_Contraseña.TextChanged
        ' Verifica que los datos entrados son válidos para 
        ' liberar el botón de aceptar
        B_Aceptar.Enabled = UsuarioValido()
    End Sub

    Private Function UsuarioValido() As Boolean
        ' Es necesario informar los dos campos
        If Not TextoValido(TB_Usuario.Text) Then Return False
        If Not TextoValido(TB_Contraseña.Text) Then Return False
        Return True
    End Function

    Private Function TextoValido(ByVal Value As String) As Boolean
        ' Control primario del texto
        If (Value Is Nothing) Then Return False
        ' Only empty text is rejected, so a single space counts as filled in.
        If (Value.Length = 0) Then Return False
        Return True
    End Function

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        Cursor = Cursors.WaitCursor
        ' Deshabilita los objetos para impedir que se accione
        ' más de una vez el botón aceptar
        B_Aceptar.Enabled = False
        TB_Usuario.Enabled = False
        TB_Contraseña.Enabled = False

        ' Solicita los permisos al servidor
        m_MTQSrv.GetPermisos(m_Id, TB_Usuario.Text, TB_Contraseña.Text)
    End Sub

    Public Sub SetPermisos(ByVal MTQSrv As MTQServidor, ByVal Id As Integer, ByVal Permisos As Dalnolix.MTQOnLine.MTQService.UserPermisos)
        ' Only a reply from this dialog's own server object and request id is accepted. Replies
        ' meant for other dialogs or requests are ignored and leave this one open.
        If MTQSrv Is m_MTQSrv AndAlso Id = m_Id Then
            ' The permissions are stored before closing, so a caller reading Permisos after
            ' ShowDialog returns sees them.
            m_Permisos = Permisos
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

End Class
