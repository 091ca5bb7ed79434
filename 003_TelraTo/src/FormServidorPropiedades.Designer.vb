Partial Public Class FormServidorPropiedades
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents IL_Arbol As System.Windows.Forms.ImageList
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents TT_Red As System.Windows.Forms.ToolTip
    Private WithEvents B_CambiarHost As System.Windows.Forms.Button
    Private WithEvents TB_Host As System.Windows.Forms.TextBox
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents L_HostName As System.Windows.Forms.Label
    Private WithEvents L_HostPort As System.Windows.Forms.Label
    Private WithEvents NB_Puerto As TelraTo.NumericBox
    Private WithEvents L_Detalle As System.Windows.Forms.Label
    Private WithEvents TB_Detalle As System.Windows.Forms.TextBox
    Private WithEvents P_Gris As System.Windows.Forms.Panel
    Private WithEvents P_Blanco As System.Windows.Forms.Panel
    Private WithEvents L_Usuario As System.Windows.Forms.Label
    Private WithEvents L_Password As System.Windows.Forms.Label
    Private WithEvents TB_Password As System.Windows.Forms.TextBox
    Private WithEvents TB_Usuario As System.Windows.Forms.TextBox
    Private WithEvents GB_Sesion As System.Windows.Forms.GroupBox
    Private WithEvents GB_Servidor As System.Windows.Forms.GroupBox
    Private WithEvents B_Verificar As System.Windows.Forms.Button
    Private WithEvents GB_Acceso As System.Windows.Forms.GroupBox
    Private WithEvents L_Todo As System.Windows.Forms.Label
    Private WithEvents RB_Total As System.Windows.Forms.RadioButton
    Private WithEvents TB_Maquina As System.Windows.Forms.TextBox
    Private WithEvents L_Grupo As System.Windows.Forms.Label
    Private WithEvents L_Maquina As System.Windows.Forms.Label
    Private WithEvents TB_Grupo As System.Windows.Forms.TextBox
    Private WithEvents RB_Grupo As System.Windows.Forms.RadioButton
    Private WithEvents RB_Maquina As System.Windows.Forms.RadioButton

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormServidorPropiedades))
        Me.IL_Arbol = New System.Windows.Forms.ImageList(Me.components)
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.TT_Red = New System.Windows.Forms.ToolTip(Me.components)
        Me.B_CambiarHost = New System.Windows.Forms.Button
        Me.TB_Host = New System.Windows.Forms.TextBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.L_HostName = New System.Windows.Forms.Label
        Me.L_HostPort = New System.Windows.Forms.Label
        Me.NB_Puerto = New TelraTo.NumericBox
        Me.L_Detalle = New System.Windows.Forms.Label
        Me.TB_Detalle = New System.Windows.Forms.TextBox
        Me.P_Gris = New System.Windows.Forms.Panel
        Me.P_Blanco = New System.Windows.Forms.Panel
        Me.L_Usuario = New System.Windows.Forms.Label
        Me.L_Password = New System.Windows.Forms.Label
        Me.TB_Password = New System.Windows.Forms.TextBox
        Me.TB_Usuario = New System.Windows.Forms.TextBox
        Me.GB_Sesion = New System.Windows.Forms.GroupBox
        Me.GB_Servidor = New System.Windows.Forms.GroupBox
        Me.B_Verificar = New System.Windows.Forms.Button
        Me.GB_Acceso = New System.Windows.Forms.GroupBox
        Me.RB_Maquina = New System.Windows.Forms.RadioButton
        Me.RB_Grupo = New System.Windows.Forms.RadioButton
        Me.RB_Total = New System.Windows.Forms.RadioButton
        Me.L_Todo = New System.Windows.Forms.Label
        Me.TB_Maquina = New System.Windows.Forms.TextBox
        Me.L_Grupo = New System.Windows.Forms.Label
        Me.L_Maquina = New System.Windows.Forms.Label
        Me.TB_Grupo = New System.Windows.Forms.TextBox
        Me.GB_Sesion.SuspendLayout()
        Me.GB_Servidor.SuspendLayout()
        Me.GB_Acceso.SuspendLayout()
        Me.SuspendLayout()
        '
        'IL_Arbol
        '
        Me.IL_Arbol.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_Arbol.ImageSize = CType(resources.GetObject("IL_Arbol.ImageSize"), System.Drawing.Size)
        Me.IL_Arbol.ImageStream = CType(resources.GetObject("IL_Arbol.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Arbol.TransparentColor = System.Drawing.Color.Transparent
        '
        'B_Cancelar
        '
        Me.B_Cancelar.AccessibleDescription = resources.GetString("B_Cancelar.AccessibleDescription")
        Me.B_Cancelar.AccessibleName = resources.GetString("B_Cancelar.AccessibleName")
        Me.B_Cancelar.Anchor = CType(resources.GetObject("B_Cancelar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cancelar.BackgroundImage = CType(resources.GetObject("B_Cancelar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancelar.Dock = CType(resources.GetObject("B_Cancelar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Cancelar.Enabled = CType(resources.GetObject("B_Cancelar.Enabled"), Boolean)
        Me.B_Cancelar.FlatStyle = CType(resources.GetObject("B_Cancelar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cancelar.Font = CType(resources.GetObject("B_Cancelar.Font"), System.Drawing.Font)
        Me.B_Cancelar.Image = CType(resources.GetObject("B_Cancelar.Image"), System.Drawing.Image)
        Me.B_Cancelar.ImageAlign = CType(resources.GetObject("B_Cancelar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Cancelar.ImageIndex = CType(resources.GetObject("B_Cancelar.ImageIndex"), Integer)
        Me.B_Cancelar.ImeMode = CType(resources.GetObject("B_Cancelar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Cancelar.Location = CType(resources.GetObject("B_Cancelar.Location"), System.Drawing.Point)
        Me.B_Cancelar.Name = "B_Cancelar"
        Me.B_Cancelar.RightToLeft = CType(resources.GetObject("B_Cancelar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Cancelar.Size = CType(resources.GetObject("B_Cancelar.Size"), System.Drawing.Size)
        Me.B_Cancelar.TabIndex = CType(resources.GetObject("B_Cancelar.TabIndex"), Integer)
        Me.B_Cancelar.Text = resources.GetString("B_Cancelar.Text")
        Me.B_Cancelar.TextAlign = CType(resources.GetObject("B_Cancelar.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.B_Cancelar, resources.GetString("B_Cancelar.ToolTip"))
        Me.B_Cancelar.Visible = CType(resources.GetObject("B_Cancelar.Visible"), Boolean)
        '
        'B_Aceptar
        '
        Me.B_Aceptar.AccessibleDescription = resources.GetString("B_Aceptar.AccessibleDescription")
        Me.B_Aceptar.AccessibleName = resources.GetString("B_Aceptar.AccessibleName")
        Me.B_Aceptar.Anchor = CType(resources.GetObject("B_Aceptar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Aceptar.BackgroundImage = CType(resources.GetObject("B_Aceptar.BackgroundImage"), System.Drawing.Image)
        Me.B_Aceptar.Dock = CType(resources.GetObject("B_Aceptar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Aceptar.Enabled = CType(resources.GetObject("B_Aceptar.Enabled"), Boolean)
        Me.B_Aceptar.FlatStyle = CType(resources.GetObject("B_Aceptar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Aceptar.Font = CType(resources.GetObject("B_Aceptar.Font"), System.Drawing.Font)
        Me.B_Aceptar.Image = CType(resources.GetObject("B_Aceptar.Image"), System.Drawing.Image)
        Me.B_Aceptar.ImageAlign = CType(resources.GetObject("B_Aceptar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Aceptar.ImageIndex = CType(resources.GetObject("B_Aceptar.ImageIndex"), Integer)
        Me.B_Aceptar.ImeMode = CType(resources.GetObject("B_Aceptar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Aceptar.Location = CType(resources.GetObject("B_Aceptar.Location"), System.Drawing.Point)
        Me.B_Aceptar.Name = "B_Aceptar"
        Me.B_Aceptar.RightToLeft = CType(resources.GetObject("B_Aceptar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Aceptar.Size = CType(resources.GetObject("B_Aceptar.Size"), System.Drawing.Size)
        Me.B_Aceptar.TabIndex = CType(resources.GetObject("B_Aceptar.TabIndex"), Integer)
        Me.B_Aceptar.Text = resources.GetString("B_Aceptar.Text")
        Me.B_Aceptar.TextAlign = CType(resources.GetObject("B_Aceptar.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.B_Aceptar, resources.GetString("B_Aceptar.ToolTip"))
        Me.B_Aceptar.Visible = CType(resources.GetObject("B_Aceptar.Visible"), Boolean)
        '
        'B_CambiarHost
        '
        Me.B_CambiarHost.AccessibleDescription = resources.GetString("B_CambiarHost.AccessibleDescription")
        Me.B_CambiarHost.AccessibleName = resources.GetString("B_CambiarHost.AccessibleName")
        Me.B_CambiarHost.Anchor = CType(resources.GetObject("B_CambiarHost.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_CambiarHost.BackgroundImage = CType(resources.GetObject("B_CambiarHost.BackgroundImage"), System.Drawing.Image)
        Me.B_CambiarHost.Dock = CType(resources.GetObject("B_CambiarHost.Dock"), System.Windows.Forms.DockStyle)
        Me.B_CambiarHost.Enabled = CType(resources.GetObject("B_CambiarHost.Enabled"), Boolean)
        Me.B_CambiarHost.FlatStyle = CType(resources.GetObject("B_CambiarHost.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_CambiarHost.Font = CType(resources.GetObject("B_CambiarHost.Font"), System.Drawing.Font)
        Me.B_CambiarHost.Image = CType(resources.GetObject("B_CambiarHost.Image"), System.Drawing.Image)
        Me.B_CambiarHost.ImageAlign = CType(resources.GetObject("B_CambiarHost.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_CambiarHost.ImageIndex = CType(resources.GetObject("B_CambiarHost.ImageIndex"), Integer)
        Me.B_CambiarHost.ImeMode = CType(resources.GetObject("B_CambiarHost.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_CambiarHost.Location = CType(resources.GetObject("B_CambiarHost.Location"), System.Drawing.Point)
        Me.B_CambiarHost.Name = "B_CambiarHost"
        Me.B_CambiarHost.RightToLeft = CType(resources.GetObject("B_CambiarHost.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_CambiarHost.Size = CType(resources.GetObject("B_CambiarHost.Size"), System.Drawing.Size)
        Me.B_CambiarHost.TabIndex = CType(resources.GetObject("B_CambiarHost.TabIndex"), Integer)
        Me.B_CambiarHost.Text = resources.GetString("B_CambiarHost.Text")
        Me.B_CambiarHost.TextAlign = CType(resources.GetObject("B_CambiarHost.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.B_CambiarHost, resources.GetString("B_CambiarHost.ToolTip"))
        Me.B_CambiarHost.Visible = CType(resources.GetObject("B_CambiarHost.Visible"), Boolean)
        '
        'TB_Host
        '
        Me.TB_Host.AccessibleDescription = resources.GetString("TB_Host.AccessibleDescription")
        Me.TB_Host.AccessibleName = resources.GetString("TB_Host.AccessibleName")
        Me.TB_Host.Anchor = CType(resources.GetObject("TB_Host.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Host.AutoSize = CType(resources.GetObject("TB_Host.AutoSize"), Boolean)
        Me.TB_Host.BackgroundImage = CType(resources.GetObject("TB_Host.BackgroundImage"), System.Drawing.Image)
        Me.TB_Host.Dock = CType(resources.GetObject("TB_Host.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Host.Enabled = CType(resources.GetObject("TB_Host.Enabled"), Boolean)
        Me.TB_Host.Font = CType(resources.GetObject("TB_Host.Font"), System.Drawing.Font)
        Me.TB_Host.ImeMode = CType(resources.GetObject("TB_Host.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Host.Location = CType(resources.GetObject("TB_Host.Location"), System.Drawing.Point)
        Me.TB_Host.MaxLength = CType(resources.GetObject("TB_Host.MaxLength"), Integer)
        Me.TB_Host.Multiline = CType(resources.GetObject("TB_Host.Multiline"), Boolean)
        Me.TB_Host.Name = "TB_Host"
        Me.TB_Host.PasswordChar = CType(resources.GetObject("TB_Host.PasswordChar"), Char)
        Me.TB_Host.RightToLeft = CType(resources.GetObject("TB_Host.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Host.ScrollBars = CType(resources.GetObject("TB_Host.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Host.Size = CType(resources.GetObject("TB_Host.Size"), System.Drawing.Size)
        Me.TB_Host.TabIndex = CType(resources.GetObject("TB_Host.TabIndex"), Integer)
        Me.TB_Host.Text = resources.GetString("TB_Host.Text")
        Me.TB_Host.TextAlign = CType(resources.GetObject("TB_Host.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TT_Red.SetToolTip(Me.TB_Host, resources.GetString("TB_Host.ToolTip"))
        Me.TB_Host.Visible = CType(resources.GetObject("TB_Host.Visible"), Boolean)
        Me.TB_Host.WordWrap = CType(resources.GetObject("TB_Host.WordWrap"), Boolean)
        '
        'L_Nombre
        '
        Me.L_Nombre.AccessibleDescription = resources.GetString("L_Nombre.AccessibleDescription")
        Me.L_Nombre.AccessibleName = resources.GetString("L_Nombre.AccessibleName")
        Me.L_Nombre.Anchor = CType(resources.GetObject("L_Nombre.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Nombre.AutoSize = CType(resources.GetObject("L_Nombre.AutoSize"), Boolean)
        Me.L_Nombre.Dock = CType(resources.GetObject("L_Nombre.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Nombre.Enabled = CType(resources.GetObject("L_Nombre.Enabled"), Boolean)
        Me.L_Nombre.Font = CType(resources.GetObject("L_Nombre.Font"), System.Drawing.Font)
        Me.L_Nombre.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Nombre.Image = CType(resources.GetObject("L_Nombre.Image"), System.Drawing.Image)
        Me.L_Nombre.ImageAlign = CType(resources.GetObject("L_Nombre.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Nombre.ImageIndex = CType(resources.GetObject("L_Nombre.ImageIndex"), Integer)
        Me.L_Nombre.ImeMode = CType(resources.GetObject("L_Nombre.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Nombre.Location = CType(resources.GetObject("L_Nombre.Location"), System.Drawing.Point)
        Me.L_Nombre.Name = "L_Nombre"
        Me.L_Nombre.RightToLeft = CType(resources.GetObject("L_Nombre.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Nombre.Size = CType(resources.GetObject("L_Nombre.Size"), System.Drawing.Size)
        Me.L_Nombre.TabIndex = CType(resources.GetObject("L_Nombre.TabIndex"), Integer)
        Me.L_Nombre.Text = resources.GetString("L_Nombre.Text")
        Me.L_Nombre.TextAlign = CType(resources.GetObject("L_Nombre.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.L_Nombre, resources.GetString("L_Nombre.ToolTip"))
        Me.L_Nombre.Visible = CType(resources.GetObject("L_Nombre.Visible"), Boolean)
        '
        'TB_Nombre
        '
        Me.TB_Nombre.AccessibleDescription = resources.GetString("TB_Nombre.AccessibleDescription")
        Me.TB_Nombre.AccessibleName = resources.GetString("TB_Nombre.AccessibleName")
        Me.TB_Nombre.Anchor = CType(resources.GetObject("TB_Nombre.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Nombre.AutoSize = CType(resources.GetObject("TB_Nombre.AutoSize"), Boolean)
        Me.TB_Nombre.BackgroundImage = CType(resources.GetObject("TB_Nombre.BackgroundImage"), System.Drawing.Image)
        Me.TB_Nombre.Dock = CType(resources.GetObject("TB_Nombre.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Nombre.Enabled = CType(resources.GetObject("TB_Nombre.Enabled"), Boolean)
        Me.TB_Nombre.Font = CType(resources.GetObject("TB_Nombre.Font"), System.Drawing.Font)
        Me.TB_Nombre.ImeMode = CType(resources.GetObject("TB_Nombre.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Nombre.Location = CType(resources.GetObject("TB_Nombre.Location"), System.Drawing.Point)
        Me.TB_Nombre.MaxLength = CType(resources.GetObject("TB_Nombre.MaxLength"), Integer)
        Me.TB_Nombre.Multiline = CType(resources.GetObject("TB_Nombre.Multiline"), Boolean)
        Me.TB_Nombre.Name = "TB_Nombre"
        Me.TB_Nombre.PasswordChar = CType(resources.GetObject("TB_Nombre.PasswordChar"), Char)
        Me.TB_Nombre.RightToLeft = CType(resources.GetObject("TB_Nombre.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Nombre.ScrollBars = CType(resources.GetObject("TB_Nombre.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Nombre.Size = CType(resources.GetObject("TB_Nombre.Size"), System.Drawing.Size)
        Me.TB_Nombre.TabIndex = CType(resources.GetObject("TB_Nombre.TabIndex"), Integer)
        Me.TB_Nombre.Text = resources.GetString("TB_Nombre.Text")
        Me.TB_Nombre.TextAlign = CType(resources.GetObject("TB_Nombre.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TT_Red.SetToolTip(Me.TB_Nombre, resources.GetString("TB_Nombre.ToolTip"))
        Me.TB_Nombre.Visible = CType(resources.GetObject("TB_Nombre.Visible"), Boolean)
        Me.TB_Nombre.WordWrap = CType(resources.GetObject("TB_Nombre.WordWrap"), Boolean)
        '
        'L_HostName
        '
        Me.L_HostName.AccessibleDescription = resources.GetString("L_HostName.AccessibleDescription")
        Me.L_HostName.AccessibleName = resources.GetString("L_HostName.AccessibleName")
        Me.L_HostName.Anchor = CType(resources.GetObject("L_HostName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_HostName.AutoSize = CType(resources.GetObject("L_HostName.AutoSize"), Boolean)
        Me.L_HostName.Dock = CType(resources.GetObject("L_HostName.Dock"), System.Windows.Forms.DockStyle)
        Me.L_HostName.Enabled = CType(resources.GetObject("L_HostName.Enabled"), Boolean)
        Me.L_HostName.Font = CType(resources.GetObject("L_HostName.Font"), System.Drawing.Font)
        Me.L_HostName.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_HostName.Image = CType(resources.GetObject("L_HostName.Image"), System.Drawing.Image)
        Me.L_HostName.ImageAlign = CType(resources.GetObject("L_HostName.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_HostName.ImageIndex = CType(resources.GetObject("L_HostName.ImageIndex"), Integer)
        Me.L_HostName.ImeMode = CType(resources.GetObject("L_HostName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_HostName.Location = CType(resources.GetObject("L_HostName.Location"), System.Drawing.Point)
        Me.L_HostName.Name = "L_HostName"
        Me.L_HostName.RightToLeft = CType(resources.GetObject("L_HostName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_HostName.Size = CType(resources.GetObject("L_HostName.Size"), System.Drawing.Size)
        Me.L_HostName.TabIndex = CType(resources.GetObject("L_HostName.TabIndex"), Integer)
        Me.L_HostName.Text = resources.GetString("L_HostName.Text")
        Me.L_HostName.TextAlign = CType(resources.GetObject("L_HostName.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.L_HostName, resources.GetString("L_HostName.ToolTip"))
        Me.L_HostName.Visible = CType(resources.GetObject("L_HostName.Visible"), Boolean)
        '
        'L_HostPort
        '
        Me.L_HostPort.AccessibleDescription = resources.GetString("L_HostPort.AccessibleDescription")
        Me.L_HostPort.AccessibleName = resources.GetString("L_HostPort.AccessibleName")
        Me.L_HostPort.Anchor = CType(resources.GetObject("L_HostPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_HostPort.AutoSize = CType(resources.GetObject("L_HostPort.AutoSize"), Boolean)
        Me.L_HostPort.Dock = CType(resources.GetObject("L_HostPort.Dock"), System.Windows.Forms.DockStyle)
        Me.L_HostPort.Enabled = CType(resources.GetObject("L_HostPort.Enabled"), Boolean)
        Me.L_HostPort.Font = CType(resources.GetObject("L_HostPort.Font"), System.Drawing.Font)
        Me.L_HostPort.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_HostPort.Image = CType(resources.GetObject("L_HostPort.Image"), System.Drawing.Image)
        Me.L_HostPort.ImageAlign = CType(resources.GetObject("L_HostPort.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_HostPort.ImageIndex = CType(resources.GetObject("L_HostPort.ImageIndex"), Integer)
        Me.L_HostPort.ImeMode = CType(resources.GetObject("L_HostPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_HostPort.Location = CType(resources.GetObject("L_HostPort.Location"), System.Drawing.Point)
        Me.L_HostPort.Name = "L_HostPort"
        Me.L_HostPort.RightToLeft = CType(resources.GetObject("L_HostPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_HostPort.Size = CType(resources.GetObject("L_HostPort.Size"), System.Drawing.Size)
        Me.L_HostPort.TabIndex = CType(resources.GetObject("L_HostPort.TabIndex"), Integer)
        Me.L_HostPort.Text = resources.GetString("L_HostPort.Text")
        Me.L_HostPort.TextAlign = CType(resources.GetObject("L_HostPort.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.L_HostPort, resources.GetString("L_HostPort.ToolTip"))
        Me.L_HostPort.Visible = CType(resources.GetObject("L_HostPort.Visible"), Boolean)
        '
        'NB_Puerto
        '
        Me.NB_Puerto.AccessibleDescription = resources.GetString("NB_Puerto.AccessibleDescription")
        Me.NB_Puerto.AccessibleName = resources.GetString("NB_Puerto.AccessibleName")
        Me.NB_Puerto.Anchor = CType(resources.GetObject("NB_Puerto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Puerto.AutoSize = CType(resources.GetObject("NB_Puerto.AutoSize"), Boolean)
        Me.NB_Puerto.BackgroundImage = CType(resources.GetObject("NB_Puerto.BackgroundImage"), System.Drawing.Image)
        Me.NB_Puerto.DecimalPlaces = 0
        Me.NB_Puerto.DigitosSig = 5
        Me.NB_Puerto.DigitosSigEnable = False
        Me.NB_Puerto.Dock = CType(resources.GetObject("NB_Puerto.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Puerto.Enabled = CType(resources.GetObject("NB_Puerto.Enabled"), Boolean)
        Me.NB_Puerto.Font = CType(resources.GetObject("NB_Puerto.Font"), System.Drawing.Font)
        Me.NB_Puerto.ImeMode = CType(resources.GetObject("NB_Puerto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Puerto.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Puerto.Location = CType(resources.GetObject("NB_Puerto.Location"), System.Drawing.Point)
        Me.NB_Puerto.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NB_Puerto.MaxLength = CType(resources.GetObject("NB_Puerto.MaxLength"), Integer)
        Me.NB_Puerto.Minimum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NB_Puerto.Multiline = CType(resources.GetObject("NB_Puerto.Multiline"), Boolean)
        Me.NB_Puerto.Name = "NB_Puerto"
        Me.NB_Puerto.NullEnable = False
        Me.NB_Puerto.NullText = resources.GetString("NB_Puerto.NullText")
        Me.NB_Puerto.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Puerto.PasswordChar = CType(resources.GetObject("NB_Puerto.PasswordChar"), Char)
        Me.NB_Puerto.RightToLeft = CType(resources.GetObject("NB_Puerto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Puerto.ScrollBars = CType(resources.GetObject("NB_Puerto.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_Puerto.Size = CType(resources.GetObject("NB_Puerto.Size"), System.Drawing.Size)
        Me.NB_Puerto.TabIndex = CType(resources.GetObject("NB_Puerto.TabIndex"), Integer)
        Me.NB_Puerto.Text = resources.GetString("NB_Puerto.Text")
        Me.NB_Puerto.TextAlign = CType(resources.GetObject("NB_Puerto.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TT_Red.SetToolTip(Me.NB_Puerto, resources.GetString("NB_Puerto.ToolTip"))
        Me.NB_Puerto.UpDownEnable = True
        Me.NB_Puerto.Value = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.NB_Puerto.Visible = CType(resources.GetObject("NB_Puerto.Visible"), Boolean)
        Me.NB_Puerto.WordWrap = CType(resources.GetObject("NB_Puerto.WordWrap"), Boolean)
        '
        'L_Detalle
        '
        Me.L_Detalle.AccessibleDescription = resources.GetString("L_Detalle.AccessibleDescription")
        Me.L_Detalle.AccessibleName = resources.GetString("L_Detalle.AccessibleName")
        Me.L_Detalle.Anchor = CType(resources.GetObject("L_Detalle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Detalle.AutoSize = CType(resources.GetObject("L_Detalle.AutoSize"), Boolean)
        Me.L_Detalle.Dock = CType(resources.GetObject("L_Detalle.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Detalle.Enabled = CType(resources.GetObject("L_Detalle.Enabled"), Boolean)
        Me.L_Detalle.Font = CType(resources.GetObject("L_Detalle.Font"), System.Drawing.Font)
        Me.L_Detalle.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Detalle.Image = CType(resources.GetObject("L_Detalle.Image"), System.Drawing.Image)
        Me.L_Detalle.ImageAlign = CType(resources.GetObject("L_Detalle.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Detalle.ImageIndex = CType(resources.GetObject("L_Detalle.ImageIndex"), Integer)
        Me.L_Detalle.ImeMode = CType(resources.GetObject("L_Detalle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Detalle.Location = CType(resources.GetObject("L_Detalle.Location"), System.Drawing.Point)
        Me.L_Detalle.Name = "L_Detalle"
        Me.L_Detalle.RightToLeft = CType(resources.GetObject("L_Detalle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Detalle.Size = CType(resources.GetObject("L_Detalle.Size"), System.Drawing.Size)
        Me.L_Detalle.TabIndex = CType(resources.GetObject("L_Detalle.TabIndex"), Integer)
        Me.L_Detalle.Text = resources.GetString("L_Detalle.Text")
        Me.L_Detalle.TextAlign = CType(resources.GetObject("L_Detalle.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.L_Detalle, resources.GetString("L_Detalle.ToolTip"))
        Me.L_Detalle.Visible = CType(resources.GetObject("L_Detalle.Visible"), Boolean)
        '
        'TB_Detalle
        '
        Me.TB_Detalle.AccessibleDescription = resources.GetString("TB_Detalle.AccessibleDescription")
        Me.TB_Detalle.AccessibleName = resources.GetString("TB_Detalle.AccessibleName")
        Me.TB_Detalle.Anchor = CType(resources.GetObject("TB_Detalle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Detalle.AutoSize = CType(resources.GetObject("TB_Detalle.AutoSize"), Boolean)
        Me.TB_Detalle.BackgroundImage = CType(resources.GetObject("TB_Detalle.BackgroundImage"), System.Drawing.Image)
        Me.TB_Detalle.Dock = CType(resources.GetObject("TB_Detalle.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Detalle.Enabled = CType(resources.GetObject("TB_Detalle.Enabled"), Boolean)
        Me.TB_Detalle.Font = CType(resources.GetObject("TB_Detalle.Font"), System.Drawing.Font)
        Me.TB_Detalle.ImeMode = CType(resources.GetObject("TB_Detalle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Detalle.Location = CType(resources.GetObject("TB_Detalle.Location"), System.Drawing.Point)
        Me.TB_Detalle.MaxLength = CType(resources.GetObject("TB_Detalle.MaxLength"), Integer)
        Me.TB_Detalle.Multiline = CType(resources.GetObject("TB_Detalle.Multiline"), Boolean)
        Me.TB_Detalle.Name = "TB_Detalle"
        Me.TB_Detalle.PasswordChar = CType(resources.GetObject("TB_Detalle.PasswordChar"), Char)
        Me.TB_Detalle.RightToLeft = CType(resources.GetObject("TB_Detalle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Detalle.ScrollBars = CType(resources.GetObject("TB_Detalle.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Detalle.Size = CType(resources.GetObject("TB_Detalle.Size"), System.Drawing.Size)
        Me.TB_Detalle.TabIndex = CType(resources.GetObject("TB_Detalle.TabIndex"), Integer)
        Me.TB_Detalle.Text = resources.GetString("TB_Detalle.Text")
        Me.TB_Detalle.TextAlign = CType(resources.GetObject("TB_Detalle.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TT_Red.SetToolTip(Me.TB_Detalle, resources.GetString("TB_Detalle.ToolTip"))
        Me.TB_Detalle.Visible = CType(resources.GetObject("TB_Detalle.Visible"), Boolean)
        Me.TB_Detalle.WordWrap = CType(resources.GetObject("TB_Detalle.WordWrap"), Boolean)
        '
        'P_Gris
        '
        Me.P_Gris.AccessibleDescription = resources.GetString("P_Gris.AccessibleDescription")
        Me.P_Gris.AccessibleName = resources.GetString("P_Gris.AccessibleName")
        Me.P_Gris.Anchor = CType(resources.GetObject("P_Gris.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Gris.AutoScroll = CType(resources.GetObject("P_Gris.AutoScroll"), Boolean)
        Me.P_Gris.AutoScrollMargin = CType(resources.GetObject("P_Gris.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Gris.AutoScrollMinSize = CType(resources.GetObject("P_Gris.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Gris.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Gris.BackgroundImage = CType(resources.GetObject("P_Gris.BackgroundImage"), System.Drawing.Image)
        Me.P_Gris.Dock = CType(resources.GetObject("P_Gris.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Gris.Enabled = CType(resources.GetObject("P_Gris.Enabled"), Boolean)
        Me.P_Gris.Font = CType(resources.GetObject("P_Gris.Font"), System.Drawing.Font)
        Me.P_Gris.ImeMode = CType(resources.GetObject("P_Gris.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Gris.Location = CType(resources.GetObject("P_Gris.Location"), System.Drawing.Point)
        Me.P_Gris.Name = "P_Gris"
        Me.P_Gris.RightToLeft = CType(resources.GetObject("P_Gris.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Gris.Size = CType(resources.GetObject("P_Gris.Size"), System.Drawing.Size)
        Me.P_Gris.TabIndex = CType(resources.GetObject("P_Gris.TabIndex"), Integer)
        Me.P_Gris.Text = resources.GetString("P_Gris.Text")
        Me.TT_Red.SetToolTip(Me.P_Gris, resources.GetString("P_Gris.ToolTip"))
        Me.P_Gris.Visible = CType(resources.GetObject("P_Gris.Visible"), Boolean)
        '
        'P_Blanco
        '
        Me.P_Blanco.AccessibleDescription = resources.GetString("P_Blanco.AccessibleDescription")
        Me.P_Blanco.AccessibleName = resources.GetString("P_Blanco.AccessibleName")
        Me.P_Blanco.Anchor = CType(resources.GetObject("P_Blanco.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Blanco.AutoScroll = CType(resources.GetObject("P_Blanco.AutoScroll"), Boolean)
        Me.P_Blanco.AutoScrollMargin = CType(resources.GetObject("P_Blanco.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Blanco.AutoScrollMinSize = CType(resources.GetObject("P_Blanco.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Blanco.BackColor = System.Drawing.SystemColors.Window
        Me.P_Blanco.BackgroundImage = CType(resources.GetObject("P_Blanco.BackgroundImage"), System.Drawing.Image)
        Me.P_Blanco.Dock = CType(resources.GetObject("P_Blanco.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Blanco.Enabled = CType(resources.GetObject("P_Blanco.Enabled"), Boolean)
        Me.P_Blanco.Font = CType(resources.GetObject("P_Blanco.Font"), System.Drawing.Font)
        Me.P_Blanco.ImeMode = CType(resources.GetObject("P_Blanco.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Blanco.Location = CType(resources.GetObject("P_Blanco.Location"), System.Drawing.Point)
        Me.P_Blanco.Name = "P_Blanco"
        Me.P_Blanco.RightToLeft = CType(resources.GetObject("P_Blanco.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Blanco.Size = CType(resources.GetObject("P_Blanco.Size"), System.Drawing.Size)
        Me.P_Blanco.TabIndex = CType(resources.GetObject("P_Blanco.TabIndex"), Integer)
        Me.P_Blanco.Text = resources.GetString("P_Blanco.Text")
        Me.TT_Red.SetToolTip(Me.P_Blanco, resources.GetString("P_Blanco.ToolTip"))
        Me.P_Blanco.Visible = CType(resources.GetObject("P_Blanco.Visible"), Boolean)
        '
        'L_Usuario
        '
        Me.L_Usuario.AccessibleDescription = resources.GetString("L_Usuario.AccessibleDescription")
        Me.L_Usuario.AccessibleName = resources.GetString("L_Usuario.AccessibleName")
        Me.L_Usuario.Anchor = CType(resources.GetObject("L_Usuario.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Usuario.AutoSize = CType(resources.GetObject("L_Usuario.AutoSize"), Boolean)
        Me.L_Usuario.BackColor = System.Drawing.Color.Transparent
        Me.L_Usuario.Dock = CType(resources.GetObject("L_Usuario.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Usuario.Enabled = CType(resources.GetObject("L_Usuario.Enabled"), Boolean)
        Me.L_Usuario.Font = CType(resources.GetObject("L_Usuario.Font"), System.Drawing.Font)
        Me.L_Usuario.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Usuario.Image = CType(resources.GetObject("L_Usuario.Image"), System.Drawing.Image)
        Me.L_Usuario.ImageAlign = CType(resources.GetObject("L_Usuario.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Usuario.ImageIndex = CType(resources.GetObject("L_Usuario.ImageIndex"), Integer)
        Me.L_Usuario.ImeMode = CType(resources.GetObject("L_Usuario.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Usuario.Location = CType(resources.GetObject("L_Usuario.Location"), System.Drawing.Point)
        Me.L_Usuario.Name = "L_Usuario"
        Me.L_Usuario.RightToLeft = CType(resources.GetObject("L_Usuario.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Usuario.Size = CType(resources.GetObject("L_Usuario.Size"), System.Drawing.Size)
        Me.L_Usuario.TabIndex = CType(resources.GetObject("L_Usuario.TabIndex"), Integer)
        Me.L_Usuario.Text = resources.GetString("L_Usuario.Text")
        Me.L_Usuario.TextAlign = CType(resources.GetObject("L_Usuario.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.L_Usuario, resources.GetString("L_Usuario.ToolTip"))
        Me.L_Usuario.Visible = CType(resources.GetObject("L_Usuario.Visible"), Boolean)
        '
        'L_Password
        '
        Me.L_Password.AccessibleDescription = resources.GetString("L_Password.AccessibleDescription")
        Me.L_Password.AccessibleName = resources.GetString("L_Password.AccessibleName")
        Me.L_Password.Anchor = CType(resources.GetObject("L_Password.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Password.AutoSize = CType(resources.GetObject("L_Password.AutoSize"), Boolean)
        Me.L_Password.BackColor = System.Drawing.Color.Transparent
        Me.L_Password.Dock = CType(resources.GetObject("L_Password.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Password.Enabled = CType(resources.GetObject("L_Password.Enabled"), Boolean)
        Me.L_Password.Font = CType(resources.GetObject("L_Password.Font"), System.Drawing.Font)
        Me.L_Password.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Password.Image = CType(resources.GetObject("L_Password.Image"), System.Drawing.Image)
        Me.L_Password.ImageAlign = CType(resources.GetObject("L_Password.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Password.ImageIndex = CType(resources.GetObject("L_Password.ImageIndex"), Integer)
        Me.L_Password.ImeMode = CType(resources.GetObject("L_Password.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Password.Location = CType(resources.GetObject("L_Password.Location"), System.Drawing.Point)
        Me.L_Password.Name = "L_Password"
        Me.L_Password.RightToLeft = CType(resources.GetObject("L_Password.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Password.Size = CType(resources.GetObject("L_Password.Size"), System.Drawing.Size)
        Me.L_Password.TabIndex = CType(resources.GetObject("L_Password.TabIndex"), Integer)
        Me.L_Password.Text = resources.GetString("L_Password.Text")
        Me.L_Password.TextAlign = CType(resources.GetObject("L_Password.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.L_Password, resources.GetString("L_Password.ToolTip"))
        Me.L_Password.Visible = CType(resources.GetObject("L_Password.Visible"), Boolean)
        '
        'TB_Password
        '
        Me.TB_Password.AccessibleDescription = resources.GetString("TB_Password.AccessibleDescription")
        Me.TB_Password.AccessibleName = resources.GetString("TB_Password.AccessibleName")
        Me.TB_Password.Anchor = CType(resources.GetObject("TB_Password.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Password.AutoSize = CType(resources.GetObject("TB_Password.AutoSize"), Boolean)
        Me.TB_Password.BackColor = System.Drawing.Color.White
        Me.TB_Password.BackgroundImage = CType(resources.GetObject("TB_Password.BackgroundImage"), System.Drawing.Image)
        Me.TB_Password.Dock = CType(resources.GetObject("TB_Password.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Password.Enabled = CType(resources.GetObject("TB_Password.Enabled"), Boolean)
        Me.TB_Password.Font = CType(resources.GetObject("TB_Password.Font"), System.Drawing.Font)
        Me.TB_Password.ImeMode = CType(resources.GetObject("TB_Password.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Password.Location = CType(resources.GetObject("TB_Password.Location"), System.Drawing.Point)
        Me.TB_Password.MaxLength = CType(resources.GetObject("TB_Password.MaxLength"), Integer)
        Me.TB_Password.Multiline = CType(resources.GetObject("TB_Password.Multiline"), Boolean)
        Me.TB_Password.Name = "TB_Password"
        Me.TB_Password.PasswordChar = CType(resources.GetObject("TB_Password.PasswordChar"), Char)
        Me.TB_Password.RightToLeft = CType(resources.GetObject("TB_Password.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Password.ScrollBars = CType(resources.GetObject("TB_Password.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Password.Size = CType(resources.GetObject("TB_Password.Size"), System.Drawing.Size)
        Me.TB_Password.TabIndex = CType(resources.GetObject("TB_Password.TabIndex"), Integer)
        Me.TB_Password.Text = resources.GetString("TB_Password.Text")
        Me.TB_Password.TextAlign = CType(resources.GetObject("TB_Password.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TT_Red.SetToolTip(Me.TB_Password, resources.GetString("TB_Password.ToolTip"))
        Me.TB_Password.Visible = CType(resources.GetObject("TB_Password.Visible"), Boolean)
        Me.TB_Password.WordWrap = CType(resources.GetObject("TB_Password.WordWrap"), Boolean)
        '
        'TB_Usuario
        '
        Me.TB_Usuario.AccessibleDescription = resources.GetString("TB_Usuario.AccessibleDescription")
        Me.TB_Usuario.AccessibleName = resources.GetString("TB_Usuario.AccessibleName")
        Me.TB_Usuario.Anchor = CType(resources.GetObject("TB_Usuario.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Usuario.AutoSize = CType(resources.GetObject("TB_Usuario.AutoSize"), Boolean)
        Me.TB_Usuario.BackColor = System.Drawing.Color.White
        Me.TB_Usuario.BackgroundImage = CType(resources.GetObject("TB_Usuario.BackgroundImage"), System.Drawing.Image)
        Me.TB_Usuario.Dock = CType(resources.GetObject("TB_Usuario.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Usuario.Enabled = CType(resources.GetObject("TB_Usuario.Enabled"), Boolean)
        Me.TB_Usuario.Font = CType(resources.GetObject("TB_Usuario.Font"), System.Drawing.Font)
        Me.TB_Usuario.ImeMode = CType(resources.GetObject("TB_Usuario.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Usuario.Location = CType(resources.GetObject("TB_Usuario.Location"), System.Drawing.Point)
        Me.TB_Usuario.MaxLength = CType(resources.GetObject("TB_Usuario.MaxLength"), Integer)
        Me.TB_Usuario.Multiline = CType(resources.GetObject("TB_Usuario.Multiline"), Boolean)
        Me.TB_Usuario.Name = "TB_Usuario"
        Me.TB_Usuario.PasswordChar = CType(resources.GetObject("TB_Usuario.PasswordChar"), Char)
        Me.TB_Usuario.RightToLeft = CType(resources.GetObject("TB_Usuario.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Usuario.ScrollBars = CType(resources.GetObject("TB_Usuario.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Usuario.Size = CType(resources.GetObject("TB_Usuario.Size"), System.Drawing.Size)
        Me.TB_Usuario.TabIndex = CType(resources.GetObject("TB_Usuario.TabIndex"), Integer)
        Me.TB_Usuario.Text = resources.GetString("TB_Usuario.Text")
        Me.TB_Usuario.TextAlign = CType(resources.GetObject("TB_Usuario.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TT_Red.SetToolTip(Me.TB_Usuario, resources.GetString("TB_Usuario.ToolTip"))
        Me.TB_Usuario.Visible = CType(resources.GetObject("TB_Usuario.Visible"), Boolean)
        Me.TB_Usuario.WordWrap = CType(resources.GetObject("TB_Usuario.WordWrap"), Boolean)
        '
        'GB_Sesion
        '
        Me.GB_Sesion.AccessibleDescription = resources.GetString("GB_Sesion.AccessibleDescription")
        Me.GB_Sesion.AccessibleName = resources.GetString("GB_Sesion.AccessibleName")
        Me.GB_Sesion.Anchor = CType(resources.GetObject("GB_Sesion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Sesion.BackgroundImage = CType(resources.GetObject("GB_Sesion.BackgroundImage"), System.Drawing.Image)
        Me.GB_Sesion.Controls.Add(Me.L_Usuario)
        Me.GB_Sesion.Controls.Add(Me.L_Password)
        Me.GB_Sesion.Controls.Add(Me.TB_Password)
        Me.GB_Sesion.Controls.Add(Me.TB_Usuario)
        Me.GB_Sesion.Dock = CType(resources.GetObject("GB_Sesion.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Sesion.Enabled = CType(resources.GetObject("GB_Sesion.Enabled"), Boolean)
        Me.GB_Sesion.Font = CType(resources.GetObject("GB_Sesion.Font"), System.Drawing.Font)
        Me.GB_Sesion.ImeMode = CType(resources.GetObject("GB_Sesion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Sesion.Location = CType(resources.GetObject("GB_Sesion.Location"), System.Drawing.Point)
        Me.GB_Sesion.Name = "GB_Sesion"
        Me.GB_Sesion.RightToLeft = CType(resources.GetObject("GB_Sesion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Sesion.Size = CType(resources.GetObject("GB_Sesion.Size"), System.Drawing.Size)
        Me.GB_Sesion.TabIndex = CType(resources.GetObject("GB_Sesion.TabIndex"), Integer)
        Me.GB_Sesion.TabStop = False
        Me.GB_Sesion.Text = resources.GetString("GB_Sesion.Text")
        Me.TT_Red.SetToolTip(Me.GB_Sesion, resources.GetString("GB_Sesion.ToolTip"))
        Me.GB_Sesion.Visible = CType(resources.GetObject("GB_Sesion.Visible"), Boolean)
        '
        'GB_Servidor
        '
        Me.GB_Servidor.AccessibleDescription = resources.GetString("GB_Servidor.AccessibleDescription")
        Me.GB_Servidor.AccessibleName = resources.GetString("GB_Servidor.AccessibleName")
        Me.GB_Servidor.Anchor = CType(resources.GetObject("GB_Servidor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Servidor.BackgroundImage = CType(resources.GetObject("GB_Servidor.BackgroundImage"), System.Drawing.Image)
        Me.GB_Servidor.Controls.Add(Me.TB_Host)
        Me.GB_Servidor.Controls.Add(Me.B_CambiarHost)
        Me.GB_Servidor.Controls.Add(Me.L_HostPort)
        Me.GB_Servidor.Controls.Add(Me.NB_Puerto)
        Me.GB_Servidor.Controls.Add(Me.L_HostName)
        Me.GB_Servidor.Controls.Add(Me.L_Detalle)
        Me.GB_Servidor.Controls.Add(Me.TB_Detalle)
        Me.GB_Servidor.Controls.Add(Me.L_Nombre)
        Me.GB_Servidor.Controls.Add(Me.TB_Nombre)
        Me.GB_Servidor.Dock = CType(resources.GetObject("GB_Servidor.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Servidor.Enabled = CType(resources.GetObject("GB_Servidor.Enabled"), Boolean)
        Me.GB_Servidor.Font = CType(resources.GetObject("GB_Servidor.Font"), System.Drawing.Font)
        Me.GB_Servidor.ImeMode = CType(resources.GetObject("GB_Servidor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Servidor.Location = CType(resources.GetObject("GB_Servidor.Location"), System.Drawing.Point)
        Me.GB_Servidor.Name = "GB_Servidor"
        Me.GB_Servidor.RightToLeft = CType(resources.GetObject("GB_Servidor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Servidor.Size = CType(resources.GetObject("GB_Servidor.Size"), System.Drawing.Size)
        Me.GB_Servidor.TabIndex = CType(resources.GetObject("GB_Servidor.TabIndex"), Integer)
        Me.GB_Servidor.TabStop = False
        Me.GB_Servidor.Text = resources.GetString("GB_Servidor.Text")
        Me.TT_Red.SetToolTip(Me.GB_Servidor, resources.GetString("GB_Servidor.ToolTip"))
        Me.GB_Servidor.Visible = CType(resources.GetObject("GB_Servidor.Visible"), Boolean)
        '
        'B_Verificar
        '
        Me.B_Verificar.AccessibleDescription = resources.GetString("B_Verificar.AccessibleDescription")
        Me.B_Verificar.AccessibleName = resources.GetString("B_Verificar.AccessibleName")
        Me.B_Verificar.Anchor = CType(resources.GetObject("B_Verificar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Verificar.BackgroundImage = CType(resources.GetObject("B_Verificar.BackgroundImage"), System.Drawing.Image)
        Me.B_Verificar.Dock = CType(resources.GetObject("B_Verificar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Verificar.Enabled = CType(resources.GetObject("B_Verificar.Enabled"), Boolean)
        Me.B_Verificar.FlatStyle = CType(resources.GetObject("B_Verificar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Verificar.Font = CType(resources.GetObject("B_Verificar.Font"), System.Drawing.Font)
        Me.B_Verificar.Image = CType(resources.GetObject("B_Verificar.Image"), System.Drawing.Image)
        Me.B_Verificar.ImageAlign = CType(resources.GetObject("B_Verificar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Verificar.ImageIndex = CType(resources.GetObject("B_Verificar.ImageIndex"), Integer)
        Me.B_Verificar.ImeMode = CType(resources.GetObject("B_Verificar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Verificar.Location = CType(resources.GetObject("B_Verificar.Location"), System.Drawing.Point)
        Me.B_Verificar.Name = "B_Verificar"
        Me.B_Verificar.RightToLeft = CType(resources.GetObject("B_Verificar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Verificar.Size = CType(resources.GetObject("B_Verificar.Size"), System.Drawing.Size)
        Me.B_Verificar.TabIndex = CType(resources.GetObject("B_Verificar.TabIndex"), Integer)
        Me.B_Verificar.Text = resources.GetString("B_Verificar.Text")
        Me.B_Verificar.TextAlign = CType(resources.GetObject("B_Verificar.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.B_Verificar, resources.GetString("B_Verificar.ToolTip"))
        Me.B_Verificar.Visible = CType(resources.GetObject("B_Verificar.Visible"), Boolean)
        '
        'GB_Acceso
        '
        Me.GB_Acceso.AccessibleDescription = resources.GetString("GB_Acceso.AccessibleDescription")
        Me.GB_Acceso.AccessibleName = resources.GetString("GB_Acceso.AccessibleName")
        Me.GB_Acceso.Anchor = CType(resources.GetObject("GB_Acceso.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Acceso.BackgroundImage = CType(resources.GetObject("GB_Acceso.BackgroundImage"), System.Drawing.Image)
        Me.GB_Acceso.Controls.Add(Me.RB_Maquina)
        Me.GB_Acceso.Controls.Add(Me.RB_Grupo)
        Me.GB_Acceso.Controls.Add(Me.RB_Total)
        Me.GB_Acceso.Controls.Add(Me.L_Todo)
        Me.GB_Acceso.Controls.Add(Me.TB_Maquina)
        Me.GB_Acceso.Controls.Add(Me.L_Grupo)
        Me.GB_Acceso.Controls.Add(Me.L_Maquina)
        Me.GB_Acceso.Controls.Add(Me.TB_Grupo)
        Me.GB_Acceso.Dock = CType(resources.GetObject("GB_Acceso.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Acceso.Enabled = CType(resources.GetObject("GB_Acceso.Enabled"), Boolean)
        Me.GB_Acceso.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Acceso.Font = CType(resources.GetObject("GB_Acceso.Font"), System.Drawing.Font)
        Me.GB_Acceso.ImeMode = CType(resources.GetObject("GB_Acceso.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Acceso.Location = CType(resources.GetObject("GB_Acceso.Location"), System.Drawing.Point)
        Me.GB_Acceso.Name = "GB_Acceso"
        Me.GB_Acceso.RightToLeft = CType(resources.GetObject("GB_Acceso.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Acceso.Size = CType(resources.GetObject("GB_Acceso.Size"), System.Drawing.Size)
        Me.GB_Acceso.TabIndex = CType(resources.GetObject("GB_Acceso.TabIndex"), Integer)
        Me.GB_Acceso.TabStop = False
        Me.GB_Acceso.Text = resources.GetString("GB_Acceso.Text")
        Me.TT_Red.SetToolTip(Me.GB_Acceso, resources.GetString("GB_Acceso.ToolTip"))
        Me.GB_Acceso.Visible = CType(resources.GetObject("GB_Acceso.Visible"), Boolean)
        '
        'RB_Maquina
        '
        Me.RB_Maquina.AccessibleDescription = resources.GetString("RB_Maquina.AccessibleDescription")
        Me.RB_Maquina.AccessibleName = resources.GetString("RB_Maquina.AccessibleName")
        Me.RB_Maquina.Anchor = CType(resources.GetObject("RB_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Maquina.Appearance = CType(resources.GetObject("RB_Maquina.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Maquina.BackgroundImage = CType(resources.GetObject("RB_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.RB_Maquina.CheckAlign = CType(resources.GetObject("RB_Maquina.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Maquina.Dock = CType(resources.GetObject("RB_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Maquina.Enabled = CType(resources.GetObject("RB_Maquina.Enabled"), Boolean)
        Me.RB_Maquina.FlatStyle = CType(resources.GetObject("RB_Maquina.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Maquina.Font = CType(resources.GetObject("RB_Maquina.Font"), System.Drawing.Font)
        Me.RB_Maquina.Image = CType(resources.GetObject("RB_Maquina.Image"), System.Drawing.Image)
        Me.RB_Maquina.ImageAlign = CType(resources.GetObject("RB_Maquina.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Maquina.ImageIndex = CType(resources.GetObject("RB_Maquina.ImageIndex"), Integer)
        Me.RB_Maquina.ImeMode = CType(resources.GetObject("RB_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Maquina.Location = CType(resources.GetObject("RB_Maquina.Location"), System.Drawing.Point)
        Me.RB_Maquina.Name = "RB_Maquina"
        Me.RB_Maquina.RightToLeft = CType(resources.GetObject("RB_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Maquina.Size = CType(resources.GetObject("RB_Maquina.Size"), System.Drawing.Size)
        Me.RB_Maquina.TabIndex = CType(resources.GetObject("RB_Maquina.TabIndex"), Integer)
        Me.RB_Maquina.Text = resources.GetString("RB_Maquina.Text")
        Me.RB_Maquina.TextAlign = CType(resources.GetObject("RB_Maquina.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.RB_Maquina, resources.GetString("RB_Maquina.ToolTip"))
        Me.RB_Maquina.Visible = CType(resources.GetObject("RB_Maquina.Visible"), Boolean)
        '
        'RB_Grupo
        '
        Me.RB_Grupo.AccessibleDescription = resources.GetString("RB_Grupo.AccessibleDescription")
        Me.RB_Grupo.AccessibleName = resources.GetString("RB_Grupo.AccessibleName")
        Me.RB_Grupo.Anchor = CType(resources.GetObject("RB_Grupo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Grupo.Appearance = CType(resources.GetObject("RB_Grupo.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Grupo.BackgroundImage = CType(resources.GetObject("RB_Grupo.BackgroundImage"), System.Drawing.Image)
        Me.RB_Grupo.CheckAlign = CType(resources.GetObject("RB_Grupo.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Grupo.Dock = CType(resources.GetObject("RB_Grupo.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Grupo.Enabled = CType(resources.GetObject("RB_Grupo.Enabled"), Boolean)
        Me.RB_Grupo.FlatStyle = CType(resources.GetObject("RB_Grupo.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Grupo.Font = CType(resources.GetObject("RB_Grupo.Font"), System.Drawing.Font)
        Me.RB_Grupo.Image = CType(resources.GetObject("RB_Grupo.Image"), System.Drawing.Image)
        Me.RB_Grupo.ImageAlign = CType(resources.GetObject("RB_Grupo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Grupo.ImageIndex = CType(resources.GetObject("RB_Grupo.ImageIndex"), Integer)
        Me.RB_Grupo.ImeMode = CType(resources.GetObject("RB_Grupo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Grupo.Location = CType(resources.GetObject("RB_Grupo.Location"), System.Drawing.Point)
        Me.RB_Grupo.Name = "RB_Grupo"
        Me.RB_Grupo.RightToLeft = CType(resources.GetObject("RB_Grupo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Grupo.Size = CType(resources.GetObject("RB_Grupo.Size"), System.Drawing.Size)
        Me.RB_Grupo.TabIndex = CType(resources.GetObject("RB_Grupo.TabIndex"), Integer)
        Me.RB_Grupo.Text = resources.GetString("RB_Grupo.Text")
        Me.RB_Grupo.TextAlign = CType(resources.GetObject("RB_Grupo.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.RB_Grupo, resources.GetString("RB_Grupo.ToolTip"))
        Me.RB_Grupo.Visible = CType(resources.GetObject("RB_Grupo.Visible"), Boolean)
        '
        'RB_Total
        '
        Me.RB_Total.AccessibleDescription = resources.GetString("RB_Total.AccessibleDescription")
        Me.RB_Total.AccessibleName = resources.GetString("RB_Total.AccessibleName")
        Me.RB_Total.Anchor = CType(resources.GetObject("RB_Total.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Total.Appearance = CType(resources.GetObject("RB_Total.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Total.BackgroundImage = CType(resources.GetObject("RB_Total.BackgroundImage"), System.Drawing.Image)
        Me.RB_Total.CheckAlign = CType(resources.GetObject("RB_Total.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Total.Checked = True
        Me.RB_Total.Dock = CType(resources.GetObject("RB_Total.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Total.Enabled = CType(resources.GetObject("RB_Total.Enabled"), Boolean)
        Me.RB_Total.FlatStyle = CType(resources.GetObject("RB_Total.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Total.Font = CType(resources.GetObject("RB_Total.Font"), System.Drawing.Font)
        Me.RB_Total.Image = CType(resources.GetObject("RB_Total.Image"), System.Drawing.Image)
        Me.RB_Total.ImageAlign = CType(resources.GetObject("RB_Total.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Total.ImageIndex = CType(resources.GetObject("RB_Total.ImageIndex"), Integer)
        Me.RB_Total.ImeMode = CType(resources.GetObject("RB_Total.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Total.Location = CType(resources.GetObject("RB_Total.Location"), System.Drawing.Point)
        Me.RB_Total.Name = "RB_Total"
        Me.RB_Total.RightToLeft = CType(resources.GetObject("RB_Total.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Total.Size = CType(resources.GetObject("RB_Total.Size"), System.Drawing.Size)
        Me.RB_Total.TabIndex = CType(resources.GetObject("RB_Total.TabIndex"), Integer)
        Me.RB_Total.TabStop = True
        Me.RB_Total.Text = resources.GetString("RB_Total.Text")
        Me.RB_Total.TextAlign = CType(resources.GetObject("RB_Total.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.RB_Total, resources.GetString("RB_Total.ToolTip"))
        Me.RB_Total.Visible = CType(resources.GetObject("RB_Total.Visible"), Boolean)
        '
        'L_Todo
        '
        Me.L_Todo.AccessibleDescription = resources.GetString("L_Todo.AccessibleDescription")
        Me.L_Todo.AccessibleName = resources.GetString("L_Todo.AccessibleName")
        Me.L_Todo.Anchor = CType(resources.GetObject("L_Todo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Todo.AutoSize = CType(resources.GetObject("L_Todo.AutoSize"), Boolean)
        Me.L_Todo.BackColor = System.Drawing.Color.Transparent
        Me.L_Todo.Dock = CType(resources.GetObject("L_Todo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Todo.Enabled = CType(resources.GetObject("L_Todo.Enabled"), Boolean)
        Me.L_Todo.Font = CType(resources.GetObject("L_Todo.Font"), System.Drawing.Font)
        Me.L_Todo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Todo.Image = CType(resources.GetObject("L_Todo.Image"), System.Drawing.Image)
        Me.L_Todo.ImageAlign = CType(resources.GetObject("L_Todo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Todo.ImageIndex = CType(resources.GetObject("L_Todo.ImageIndex"), Integer)
        Me.L_Todo.ImeMode = CType(resources.GetObject("L_Todo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Todo.Location = CType(resources.GetObject("L_Todo.Location"), System.Drawing.Point)
        Me.L_Todo.Name = "L_Todo"
        Me.L_Todo.RightToLeft = CType(resources.GetObject("L_Todo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Todo.Size = CType(resources.GetObject("L_Todo.Size"), System.Drawing.Size)
        Me.L_Todo.TabIndex = CType(resources.GetObject("L_Todo.TabIndex"), Integer)
        Me.L_Todo.Text = resources.GetString("L_Todo.Text")
        Me.L_Todo.TextAlign = CType(resources.GetObject("L_Todo.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.L_Todo, resources.GetString("L_Todo.ToolTip"))
        Me.L_Todo.Visible = CType(resources.GetObject("L_Todo.Visible"), Boolean)
        '
        'TB_Maquina
        '
        Me.TB_Maquina.AccessibleDescription = resources.GetString("TB_Maquina.AccessibleDescription")
        Me.TB_Maquina.AccessibleName = resources.GetString("TB_Maquina.AccessibleName")
        Me.TB_Maquina.Anchor = CType(resources.GetObject("TB_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Maquina.AutoSize = CType(resources.GetObject("TB_Maquina.AutoSize"), Boolean)
        Me.TB_Maquina.BackgroundImage = CType(resources.GetObject("TB_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.TB_Maquina.Dock = CType(resources.GetObject("TB_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Maquina.Enabled = CType(resources.GetObject("TB_Maquina.Enabled"), Boolean)
        Me.TB_Maquina.Font = CType(resources.GetObject("TB_Maquina.Font"), System.Drawing.Font)
        Me.TB_Maquina.ImeMode = CType(resources.GetObject("TB_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Maquina.Location = CType(resources.GetObject("TB_Maquina.Location"), System.Drawing.Point)
        Me.TB_Maquina.MaxLength = CType(resources.GetObject("TB_Maquina.MaxLength"), Integer)
        Me.TB_Maquina.Multiline = CType(resources.GetObject("TB_Maquina.Multiline"), Boolean)
        Me.TB_Maquina.Name = "TB_Maquina"
        Me.TB_Maquina.PasswordChar = CType(resources.GetObject("TB_Maquina.PasswordChar"), Char)
        Me.TB_Maquina.RightToLeft = CType(resources.GetObject("TB_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Maquina.ScrollBars = CType(resources.GetObject("TB_Maquina.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Maquina.Size = CType(resources.GetObject("TB_Maquina.Size"), System.Drawing.Size)
        Me.TB_Maquina.TabIndex = CType(resources.GetObject("TB_Maquina.TabIndex"), Integer)
        Me.TB_Maquina.Text = resources.GetString("TB_Maquina.Text")
        Me.TB_Maquina.TextAlign = CType(resources.GetObject("TB_Maquina.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TT_Red.SetToolTip(Me.TB_Maquina, resources.GetString("TB_Maquina.ToolTip"))
        Me.TB_Maquina.Visible = CType(resources.GetObject("TB_Maquina.Visible"), Boolean)
        Me.TB_Maquina.WordWrap = CType(resources.GetObject("TB_Maquina.WordWrap"), Boolean)
        '
        'L_Grupo
        '
        Me.L_Grupo.AccessibleDescription = resources.GetString("L_Grupo.AccessibleDescription")
        Me.L_Grupo.AccessibleName = resources.GetString("L_Grupo.AccessibleName")
        Me.L_Grupo.Anchor = CType(resources.GetObject("L_Grupo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Grupo.AutoSize = CType(resources.GetObject("L_Grupo.AutoSize"), Boolean)
        Me.L_Grupo.BackColor = System.Drawing.Color.Transparent
        Me.L_Grupo.Dock = CType(resources.GetObject("L_Grupo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Grupo.Enabled = CType(resources.GetObject("L_Grupo.Enabled"), Boolean)
        Me.L_Grupo.Font = CType(resources.GetObject("L_Grupo.Font"), System.Drawing.Font)
        Me.L_Grupo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Grupo.Image = CType(resources.GetObject("L_Grupo.Image"), System.Drawing.Image)
        Me.L_Grupo.ImageAlign = CType(resources.GetObject("L_Grupo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Grupo.ImageIndex = CType(resources.GetObject("L_Grupo.ImageIndex"), Integer)
        Me.L_Grupo.ImeMode = CType(resources.GetObject("L_Grupo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Grupo.Location = CType(resources.GetObject("L_Grupo.Location"), System.Drawing.Point)
        Me.L_Grupo.Name = "L_Grupo"
        Me.L_Grupo.RightToLeft = CType(resources.GetObject("L_Grupo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Grupo.Size = CType(resources.GetObject("L_Grupo.Size"), System.Drawing.Size)
        Me.L_Grupo.TabIndex = CType(resources.GetObject("L_Grupo.TabIndex"), Integer)
        Me.L_Grupo.Text = resources.GetString("L_Grupo.Text")
        Me.L_Grupo.TextAlign = CType(resources.GetObject("L_Grupo.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.L_Grupo, resources.GetString("L_Grupo.ToolTip"))
        Me.L_Grupo.Visible = CType(resources.GetObject("L_Grupo.Visible"), Boolean)
        '
        'L_Maquina
        '
        Me.L_Maquina.AccessibleDescription = resources.GetString("L_Maquina.AccessibleDescription")
        Me.L_Maquina.AccessibleName = resources.GetString("L_Maquina.AccessibleName")
        Me.L_Maquina.Anchor = CType(resources.GetObject("L_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Maquina.AutoSize = CType(resources.GetObject("L_Maquina.AutoSize"), Boolean)
        Me.L_Maquina.BackColor = System.Drawing.Color.Transparent
        Me.L_Maquina.Dock = CType(resources.GetObject("L_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Maquina.Enabled = CType(resources.GetObject("L_Maquina.Enabled"), Boolean)
        Me.L_Maquina.Font = CType(resources.GetObject("L_Maquina.Font"), System.Drawing.Font)
        Me.L_Maquina.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Maquina.Image = CType(resources.GetObject("L_Maquina.Image"), System.Drawing.Image)
        Me.L_Maquina.ImageAlign = CType(resources.GetObject("L_Maquina.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Maquina.ImageIndex = CType(resources.GetObject("L_Maquina.ImageIndex"), Integer)
        Me.L_Maquina.ImeMode = CType(resources.GetObject("L_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Maquina.Location = CType(resources.GetObject("L_Maquina.Location"), System.Drawing.Point)
        Me.L_Maquina.Name = "L_Maquina"
        Me.L_Maquina.RightToLeft = CType(resources.GetObject("L_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Maquina.Size = CType(resources.GetObject("L_Maquina.Size"), System.Drawing.Size)
        Me.L_Maquina.TabIndex = CType(resources.GetObject("L_Maquina.TabIndex"), Integer)
        Me.L_Maquina.Text = resources.GetString("L_Maquina.Text")
        Me.L_Maquina.TextAlign = CType(resources.GetObject("L_Maquina.TextAlign"), System.Drawing.ContentAlignment)
        Me.TT_Red.SetToolTip(Me.L_Maquina, resources.GetString("L_Maquina.ToolTip"))
        Me.L_Maquina.Visible = CType(resources.GetObject("L_Maquina.Visible"), Boolean)
        '
        'TB_Grupo
        '
        Me.TB_Grupo.AccessibleDescription = resources.GetString("TB_Grupo.AccessibleDescription")
        Me.TB_Grupo.AccessibleName = resources.GetString("TB_Grupo.AccessibleName")
        Me.TB_Grupo.Anchor = CType(resources.GetObject("TB_Grupo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Grupo.AutoSize = CType(resources.GetObject("TB_Grupo.AutoSize"), Boolean)
        Me.TB_Grupo.BackgroundImage = CType(resources.GetObject("TB_Grupo.BackgroundImage"), System.Drawing.Image)
        Me.TB_Grupo.Dock = CType(resources.GetObject("TB_Grupo.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Grupo.Enabled = CType(resources.GetObject("TB_Grupo.Enabled"), Boolean)
        Me.TB_Grupo.Font = CType(resources.GetObject("TB_Grupo.Font"), System.Drawing.Font)
        Me.TB_Grupo.ImeMode = CType(resources.GetObject("TB_Grupo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Grupo.Location = CType(resources.GetObject("TB_Grupo.Location"), System.Drawing.Point)
        Me.TB_Grupo.MaxLength = CType(resources.GetObject("TB_Grupo.MaxLength"), Integer)
        Me.TB_Grupo.Multiline = CType(resources.GetObject("TB_Grupo.Multiline"), Boolean)
        Me.TB_Grupo.Name = "TB_Grupo"
        Me.TB_Grupo.PasswordChar = CType(resources.GetObject("TB_Grupo.PasswordChar"), Char)
        Me.TB_Grupo.RightToLeft = CType(resources.GetObject("TB_Grupo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Grupo.ScrollBars = CType(resources.GetObject("TB_Grupo.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Grupo.Size = CType(resources.GetObject("TB_Grupo.Size"), System.Drawing.Size)
        Me.TB_Grupo.TabIndex = CType(resources.GetObject("TB_Grupo.TabIndex"), Integer)
        Me.TB_Grupo.Text = resources.GetString("TB_Grupo.Text")
        Me.TB_Grupo.TextAlign = CType(resources.GetObject("TB_Grupo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TT_Red.SetToolTip(Me.TB_Grupo, resources.GetString("TB_Grupo.ToolTip"))
        Me.TB_Grupo.Visible = CType(resources.GetObject("TB_Grupo.Visible"), Boolean)
        Me.TB_Grupo.WordWrap = CType(resources.GetObject("TB_Grupo.WordWrap"), Boolean)
        '
        'FormServidorPropiedades
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.GB_Acceso)
        Me.Controls.Add(Me.B_Verificar)
        Me.Controls.Add(Me.GB_Servidor)
        Me.Controls.Add(Me.GB_Sesion)
        Me.Controls.Add(Me.P_Gris)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.P_Blanco)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormServidorPropiedades"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TT_Red.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GB_Sesion.ResumeLayout(False)
        Me.GB_Servidor.ResumeLayout(False)
        Me.GB_Acceso.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
