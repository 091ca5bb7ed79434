' Edits one Servidor object in a dialog, either an instance the caller passes in or a new one with
' defaults and a generated unique name. The Load handler copies the object's fields into the
' controls. Accept trims and validates the input through CheckServidor, writes it back to the same
' object and closes with OK. Name uniqueness is checked against ServidorService.Servidores,
' skipping the edited instance by reference. After the dialog closes, the caller reads the result
' through the Servidor property.
Imports NORREREXOnLine.Entity

Partial Public Class FormServidorPropiedades

    ''' <summary>
    ''' Keeps the caller's instance itself, so accepted edits change that object in place rather
    ''' than a copy.
    ''' </summary>
    Public Sub New(ByVal Value As Servidor)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_Servidor = Value
    End Sub
    ''' <summary>
    ''' GetNuevoServidor runs while m_Servidor is still Nothing, so NombreEnUso compares the
    ''' candidate name against every listed server.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_Servidor = GetNuevoServidor()
    End Sub

    ''' <summary>
    ''' Set by both constructors and read by Load, NombreEnUso and the Accept handler.
    ''' </summary>
    Private m_Servidor As Servidor
    Private resources As New System.Resources.ResourceManager(GetType(FormServidorPropiedades))
    Public ReadOnly Property Servidor() As Servidor
        Get
            Return m_Servidor
        End Get
    End Property
    ''' <summary>
    ''' Tries names "&lt;NuevoServidor text&gt; 1", "… 2" and so on, and stops at the first one not
    ''' in use. For example, if "X 1" and "X 2" exist in any letter case, it picks "X 3". If all
    ''' 10000 are taken, Nombre keeps the last candidate tried.
    ''' </summary>
    Private Function GetNuevoServidor() As Servidor
        '------------------------------------------------------------------------
        ' Crea un nombre de Servidor nuevo 
        '------------------------------------------------------------------------
        '
        Dim Nombre As String
        For Ind As Integer = 1 To 10000
            Nombre = MsgService.GetMsg("NuevoServidor") & " " & Ind.ToString
            If Not NombreEnUso(Nombre) Then
                Exit For
            End If
        Next
        '
        Dim Servidor As New Servidor
        Servidor.Usuario = ""
        Servidor.Password = ""
        Servidor.Nombre = Nombre
        Servidor.Detalle = ""
        Servidor.HostName = "LocalHost"
        Servidor.HostPort = 2500
        Servidor.GrupoInicialEnable = False
        Servidor.GrupoInicialNombre = ""
        Servidor.MaquinaInicialEnable = False
        Servidor.MaquinaInicialNombre = ""
        Return Servidor
        '
    End Function
    ''' <summary>
    ''' The comparison ignores case. The server being edited is skipped by reference, so keeping its
    ''' own name, or only changing its case, is not reported as a clash.
    ''' </summary>
    Private Function NombreEnUso(ByVal Nombre As String) As Boolean
        '------------------------------------------------------------------------
        ' Verifica si el Nombre de Servidor ya existe
        '------------------------------------------------------------------------
        '
        For Each Servidor As Servidor In ServidorService.Servidores
            If Not m_Servidor Is Servidor Then
                If String.Compare(Servidor.Nombre, Nombre, True) = 0 Then
                    Return True
                End If
            End If
        Next
        Return False
        '
    End Function
    ''' <summary>
    ''' Only trailing spaces are removed, and the trimmed text is written back into the boxes so the
    ''' saved values match what was checked. Checks run in order and the first failure throws, so
    ''' only one error is reported at a time. Detalle is never checked and may stay empty.
    ''' </summary>
    Private Sub CheckServidor()
        '------------------------------------------------------------------------
        ' Verifica que los valores sean válidos. Levante excepción si hay error
        '------------------------------------------------------------------------
        '
        TB_Nombre.Text = TB_Nombre.Text.TrimEnd(" ")
        TB_Host.Text = TB_Host.Text.TrimEnd(" ")
        TB_Usuario.Text = TB_Usuario.Text.TrimEnd(" ")
        TB_Password.Text = TB_Password.Text.TrimEnd(" ")
        TB_Maquina.Text = TB_Maquina.Text.TrimEnd(" ")
        TB_Grupo.Text = TB_Grupo.Text.TrimEnd(" ")
        '
        If Not TextoValido(TB_Nombre.Text) Then
            'Nombre debe ser distinto de vacio
            Throw New Exception("Msg_ServidorPropiedadesB1")
        End If
        ' Runs after the empty check, so an empty name reports B1 rather than a clash.
        If NombreEnUso(TB_Nombre.Text) Then
            Throw New Exception("Msg_ServidorPropiedadesB2")
        End If
        If Not TextoValido(TB_Host.Text) Then
            'WebService debe ser distinto de vacio
            Throw New Exception("Msg_ServidorPropiedadesB3")
        End If
        If Not TextoValido(TB_Usuario.Text) Then
            'Usuario debe ser distinto de vacio
            Throw New Exception("Msg_ServidorPropiedadesB4")
        End If
        If Not TextoValido(TB_Password.Text) Then
            'Password debe ser distinto de vacio
            Throw New Exception("Msg_ServidorPropiedadesB5")
        End If
        '
        If RB_Grupo.Checked Then
            ' The group name is required only when that option is selected. The machine name
            ' follows the same rule below.
            If Not TextoValido(TB_Grupo.Text) Then
                Throw New Exception("Msg_Config5")
            End If
        End If
        If RB_Maquina.Checked Then
            If Not TextoValido(TB_Maquina.Text) Then
                Throw New Exception("Msg_Config6")
            End If
        End If
        '
    End Sub

    ''' <summary>
    ''' Maquina wins if both enable flags are set. Both name boxes are filled whatever option is
    ''' chosen, so switching options shows the stored names.
    ''' </summary>
    Private Sub FormServidorPropiedades_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With m_Servidor
            '
            TB_Nombre.Text = .Nombre
            TB_Detalle.Text = .Detalle
            '
            TB_Host.Text = .HostName
            ' A port outside the control's Minimum..Maximum range is not copied, and the control
            ' keeps its current value.
            If .HostPort >= NB_Puerto.Minimum And .HostPort <= NB_Puerto.Maximum Then
                NB_Puerto.Value = .HostPort
            End If
            '
            TB_Usuario.Text = .Usuario
            TB_Password.Text = .Password
            '
            If .MaquinaInicialEnable Then
                RB_Total.Checked = False
                RB_Grupo.Checked = False
                RB_Maquina.Checked = True
            ElseIf .GrupoInicialEnable Then
                RB_Total.Checked = False
                RB_Grupo.Checked = True
                RB_Maquina.Checked = False
            Else
                RB_Total.Checked = True
                RB_Grupo.Checked = False
                RB_Maquina.Checked = False
            End If
            TB_Grupo.Text = .GrupoInicialNombre
            TB_Maquina.Text = .MaquinaInicialNombre
            '
        End With
        TT_Red.SetToolTip(Me.B_CambiarHost, MsgService.GetMsg("Red"))
        '
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        '------------------------------------------------------------------------
        ' Verifica que los valores sean válidos y los setea 
        '------------------------------------------------------------------------
        '
        Try
            ' Nothing is written to m_Servidor unless every check passes, so a rejected edit
            ' leaves the object unchanged.
            CheckServidor()
            '
            'Está OK
            With m_Servidor
                .Nombre = TB_Nombre.Text
                .Detalle = TB_Detalle.Text
                '
                .HostName = TB_Host.Text
                .HostPort = NB_Puerto.Value
                '
                .Usuario = TB_Usuario.Text
                .Password = TB_Password.Text
                '
                .GrupoInicialEnable = RB_Grupo.Checked
                .GrupoInicialNombre = TB_Grupo.Text
                .MaquinaInicialEnable = RB_Maquina.Checked
                .MaquinaInicialNombre = TB_Maquina.Text
                '
            End With
            '
            Me.DialogResult = DialogResult.OK
            '
        Catch ex As Exception
            ' The exception text is shown between the message keys. Yes sets DialogResult.None so
            ' the form stays open for correction; No closes it with Cancel and no changes applied.
            If MsgService.ShowMsg("Msg_ServidorPropiedadesA", vbCrLf, ex.Message, vbCrLf & vbCrLf, "Msg_ServidorPropiedadesC", vbYesNo Or vbQuestion) = MsgBoxResult.Yes Then
                Me.DialogResult = DialogResult.None
            Else
                Me.DialogResult = DialogResult.Cancel
            End If
        End Try
        '
    End Sub

    ''' <summary>
    ''' Reassigning the current Value makes the control commit any typed text before focus leaves,
    ''' limited to its range.
    ''' </summary>
    Private Sub NB_Puerto_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NB_Puerto.LostFocus
        '------------------------------------------------------------------------
        ' To force to validate edge values 
        '------------------------------------------------------------------------
        '
        NB_Puerto.Value = NB_Puerto.Value
        '
    End Sub

    ''' <summary>
    ''' The network picker starts from the current host text, and its choice replaces the text only
    ''' when it closes with OK. The picker is disposed explicitly because a form shown with
    ''' ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub B_CambiarHost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CambiarHost.Click
        '------------------------------------------------------------------------
        ' Opens a window to chose an avaliable network
        '------------------------------------------------------------------------
        '
        Dim FormGraficos As New FormNetworks
        FormGraficos.Nombre = TB_Host.Text
        TopMostService.SetTopMost(FormGraficos)
        If FormGraficos.ShowDialog = DialogResult.OK Then
            TB_Host.Text = FormGraficos.Nombre
        End If
        FormGraficos.Dispose()
        '
    End Sub

    ''' <summary>
    ''' All three radio buttons share this handler. It also runs when Load sets them, so each box is
    ''' enabled only while its own option is selected.
    ''' </summary>
    Private Sub RB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_Total.CheckedChanged, RB_Grupo.CheckedChanged, RB_Maquina.CheckedChanged
        '------------------------------------------------------------------------
        ' Según el tipo de acceso disabilito los campos
        '------------------------------------------------------------------------
        '
        TB_Grupo.Enabled = RB_Grupo.Checked
        TB_Maquina.Enabled = RB_Maquina.Checked
        '
    End Sub
    ''' <summary>
    ''' Whitespace-only input fails here only because CheckServidor trims first. For example, "   "
    ''' becomes "" and returns False.
    ''' </summary>
    Private Function TextoValido(ByVal Value As String) As Boolean
        '------------------------------------------------------------------------
        ' Chequea si un texto para un tag es aceptable
        '------------------------------------------------------------------------
        '
        If Value Is Nothing Then
            Return False
        ElseIf Value.Length = 0 Then
            Return False
        ElseIf Value = "" Then
            Return False
        Else
            Return True
        End If
        '
    End Function

End Class
