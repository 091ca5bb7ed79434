Partial Class FormEventos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Private resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEventos))

    Private WithEvents ToolBar As System.Windows.Forms.ToolBar
    Private WithEvents CH_Fecha As System.Windows.Forms.ColumnHeader
    Private WithEvents P_ToolBar As System.Windows.Forms.Panel
    Private WithEvents IL_ToolBar As System.Windows.Forms.ImageList
    Private WithEvents L_Tipo As System.Windows.Forms.Label
    Private WithEvents L_Maquina As System.Windows.Forms.Label
    Private WithEvents L_Fecha As System.Windows.Forms.Label
    Private WithEvents TBB_FiltrarEventos As System.Windows.Forms.ToolBarButton
    Private WithEvents CH_Titulo As System.Windows.Forms.ColumnHeader
    Private WithEvents GB_DetalleEvento As System.Windows.Forms.GroupBox
    Private WithEvents L_TextoUsuario As System.Windows.Forms.Label
    Private WithEvents L_TextoFecha As System.Windows.Forms.Label
    Private WithEvents L_TextoMaquina As System.Windows.Forms.Label
    Private WithEvents L_TextoTitulo As System.Windows.Forms.Label
    Private WithEvents L_TextoDescripcion As System.Windows.Forms.Label
    Private WithEvents LV_Eventos As System.Windows.Forms.ListView
    Private WithEvents P_Eventos As System.Windows.Forms.Panel
    Private WithEvents P_Detalle As System.Windows.Forms.Panel
    Private WithEvents TB_DUsuario As System.Windows.Forms.TextBox
    Private WithEvents TB_DMaquina As System.Windows.Forms.TextBox
    Private WithEvents TB_DTitulo As System.Windows.Forms.TextBox
    Friend WithEvents TB_DFecha As System.Windows.Forms.TextBox
    Private WithEvents TB_DDescripcion As System.Windows.Forms.TextBox
    Private WithEvents TB_DTipo As System.Windows.Forms.TextBox
    Private WithEvents L_TextoTipo As System.Windows.Forms.Label
    Private WithEvents B_Modificar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents CH_Tipo As System.Windows.Forms.ColumnHeader
    Private WithEvents IL_Eventos As System.Windows.Forms.ImageList
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolBar = New System.Windows.Forms.ToolBar
        Me.TBB_FiltrarEventos = New System.Windows.Forms.ToolBarButton
        Me.IL_ToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.LV_Eventos = New System.Windows.Forms.ListView
        Me.CH_Fecha = New System.Windows.Forms.ColumnHeader
        Me.CH_Tipo = New System.Windows.Forms.ColumnHeader
        Me.CH_Titulo = New System.Windows.Forms.ColumnHeader
        Me.IL_Eventos = New System.Windows.Forms.ImageList(Me.components)
        Me.L_Maquina = New System.Windows.Forms.Label
        Me.L_Tipo = New System.Windows.Forms.Label
        Me.P_Eventos = New System.Windows.Forms.Panel
        Me.P_ToolBar = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.L_Fecha = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.P_Detalle = New System.Windows.Forms.Panel
        Me.GB_DetalleEvento = New System.Windows.Forms.GroupBox
        Me.B_Modificar = New System.Windows.Forms.Button
        Me.TB_DTipo = New System.Windows.Forms.TextBox
        Me.L_TextoTipo = New System.Windows.Forms.Label
        Me.TB_DUsuario = New System.Windows.Forms.TextBox
        Me.TB_DMaquina = New System.Windows.Forms.TextBox
        Me.TB_DTitulo = New System.Windows.Forms.TextBox
        Me.TB_DFecha = New System.Windows.Forms.TextBox
        Me.L_TextoDescripcion = New System.Windows.Forms.Label
        Me.TB_DDescripcion = New System.Windows.Forms.TextBox
        Me.L_TextoUsuario = New System.Windows.Forms.Label
        Me.L_TextoFecha = New System.Windows.Forms.Label
        Me.L_TextoMaquina = New System.Windows.Forms.Label
        Me.L_TextoTitulo = New System.Windows.Forms.Label
        Me.P_Eventos.SuspendLayout()
        Me.P_ToolBar.SuspendLayout()
        Me.P_Detalle.SuspendLayout()
        Me.GB_DetalleEvento.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.AccessibleDescription = resources.GetString("ToolBar.AccessibleDescription")
        Me.ToolBar.AccessibleName = resources.GetString("ToolBar.AccessibleName")
        Me.ToolBar.Anchor = CType(resources.GetObject("ToolBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBar.Appearance = CType(resources.GetObject("ToolBar.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBar.AutoSize = CType(resources.GetObject("ToolBar.AutoSize"), Boolean)
        Me.ToolBar.BackgroundImage = CType(resources.GetObject("ToolBar.BackgroundImage"), System.Drawing.Image)
        Me.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_FiltrarEventos})
        Me.ToolBar.ButtonSize = CType(resources.GetObject("ToolBar.ButtonSize"), System.Drawing.Size)
        Me.ToolBar.Divider = False
        Me.ToolBar.Dock = CType(resources.GetObject("ToolBar.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBar.DropDownArrows = CType(resources.GetObject("ToolBar.DropDownArrows"), Boolean)
        Me.ToolBar.Enabled = CType(resources.GetObject("ToolBar.Enabled"), Boolean)
        Me.ToolBar.Font = CType(resources.GetObject("ToolBar.Font"), System.Drawing.Font)
        Me.ToolBar.ImageList = Me.IL_ToolBar
        Me.ToolBar.ImeMode = CType(resources.GetObject("ToolBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBar.Location = CType(resources.GetObject("ToolBar.Location"), System.Drawing.Point)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RightToLeft = CType(resources.GetObject("ToolBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ToolBar.ShowToolTips = CType(resources.GetObject("ToolBar.ShowToolTips"), Boolean)
        Me.ToolBar.Size = CType(resources.GetObject("ToolBar.Size"), System.Drawing.Size)
        Me.ToolBar.TabIndex = CType(resources.GetObject("ToolBar.TabIndex"), Integer)
        Me.ToolBar.TextAlign = CType(resources.GetObject("ToolBar.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolBar.Visible = CType(resources.GetObject("ToolBar.Visible"), Boolean)
        Me.ToolBar.Wrappable = CType(resources.GetObject("ToolBar.Wrappable"), Boolean)
        '
        'TBB_FiltrarEventos
        '
        Me.TBB_FiltrarEventos.Enabled = CType(resources.GetObject("TBB_FiltrarEventos.Enabled"), Boolean)
        Me.TBB_FiltrarEventos.ImageIndex = CType(resources.GetObject("TBB_FiltrarEventos.ImageIndex"), Integer)
        Me.TBB_FiltrarEventos.Text = resources.GetString("TBB_FiltrarEventos.Text")
        Me.TBB_FiltrarEventos.ToolTipText = resources.GetString("TBB_FiltrarEventos.ToolTipText")
        Me.TBB_FiltrarEventos.Visible = CType(resources.GetObject("TBB_FiltrarEventos.Visible"), Boolean)
        '
        'IL_ToolBar
        '
        Me.IL_ToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_ToolBar.ImageSize = CType(resources.GetObject("IL_ToolBar.ImageSize"), System.Drawing.Size)
        Me.IL_ToolBar.ImageStream = CType(resources.GetObject("IL_ToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_ToolBar.TransparentColor = System.Drawing.Color.White
        '
        'LV_Eventos
        '
        Me.LV_Eventos.AccessibleDescription = resources.GetString("LV_Eventos.AccessibleDescription")
        Me.LV_Eventos.AccessibleName = resources.GetString("LV_Eventos.AccessibleName")
        Me.LV_Eventos.Alignment = CType(resources.GetObject("LV_Eventos.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Eventos.Anchor = CType(resources.GetObject("LV_Eventos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Eventos.BackgroundImage = CType(resources.GetObject("LV_Eventos.BackgroundImage"), System.Drawing.Image)
        Me.LV_Eventos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Fecha, Me.CH_Tipo, Me.CH_Titulo})
        Me.LV_Eventos.Dock = CType(resources.GetObject("LV_Eventos.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Eventos.Enabled = CType(resources.GetObject("LV_Eventos.Enabled"), Boolean)
        Me.LV_Eventos.Font = CType(resources.GetObject("LV_Eventos.Font"), System.Drawing.Font)
        Me.LV_Eventos.FullRowSelect = True
        Me.LV_Eventos.GridLines = True
        Me.LV_Eventos.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_Eventos.HideSelection = False
        Me.LV_Eventos.ImeMode = CType(resources.GetObject("LV_Eventos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Eventos.LabelWrap = CType(resources.GetObject("LV_Eventos.LabelWrap"), Boolean)
        Me.LV_Eventos.Location = CType(resources.GetObject("LV_Eventos.Location"), System.Drawing.Point)
        Me.LV_Eventos.MultiSelect = False
        Me.LV_Eventos.Name = "LV_Eventos"
        Me.LV_Eventos.RightToLeft = CType(resources.GetObject("LV_Eventos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Eventos.Size = CType(resources.GetObject("LV_Eventos.Size"), System.Drawing.Size)
        Me.LV_Eventos.SmallImageList = Me.IL_Eventos
        Me.LV_Eventos.TabIndex = CType(resources.GetObject("LV_Eventos.TabIndex"), Integer)
        Me.LV_Eventos.Text = resources.GetString("LV_Eventos.Text")
        Me.LV_Eventos.View = System.Windows.Forms.View.Details
        Me.LV_Eventos.Visible = CType(resources.GetObject("LV_Eventos.Visible"), Boolean)
        '
        'CH_Fecha
        '
        Me.CH_Fecha.Text = resources.GetString("CH_Fecha.Text")
        Me.CH_Fecha.TextAlign = CType(resources.GetObject("CH_Fecha.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Fecha.Width = CType(resources.GetObject("CH_Fecha.Width"), Integer)
        '
        'CH_Tipo
        '
        Me.CH_Tipo.Text = resources.GetString("CH_Tipo.Text")
        Me.CH_Tipo.TextAlign = CType(resources.GetObject("CH_Tipo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Tipo.Width = CType(resources.GetObject("CH_Tipo.Width"), Integer)
        '
        'CH_Titulo
        '
        Me.CH_Titulo.Text = resources.GetString("CH_Titulo.Text")
        Me.CH_Titulo.TextAlign = CType(resources.GetObject("CH_Titulo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Titulo.Width = CType(resources.GetObject("CH_Titulo.Width"), Integer)
        '
        'IL_Eventos
        '
        Me.IL_Eventos.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Eventos.ImageSize = CType(resources.GetObject("IL_Eventos.ImageSize"), System.Drawing.Size)
        Me.IL_Eventos.ImageStream = CType(resources.GetObject("IL_Eventos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Eventos.TransparentColor = System.Drawing.Color.Transparent
        '
        'L_Maquina
        '
        Me.L_Maquina.AccessibleDescription = resources.GetString("L_Maquina.AccessibleDescription")
        Me.L_Maquina.AccessibleName = resources.GetString("L_Maquina.AccessibleName")
        Me.L_Maquina.Anchor = CType(resources.GetObject("L_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Maquina.AutoSize = CType(resources.GetObject("L_Maquina.AutoSize"), Boolean)
        Me.L_Maquina.BackColor = System.Drawing.SystemColors.Window
        Me.L_Maquina.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Maquina.Dock = CType(resources.GetObject("L_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Maquina.Enabled = CType(resources.GetObject("L_Maquina.Enabled"), Boolean)
        Me.L_Maquina.Font = CType(resources.GetObject("L_Maquina.Font"), System.Drawing.Font)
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
        Me.L_Maquina.Visible = CType(resources.GetObject("L_Maquina.Visible"), Boolean)
        '
        'L_Tipo
        '
        Me.L_Tipo.AccessibleDescription = resources.GetString("L_Tipo.AccessibleDescription")
        Me.L_Tipo.AccessibleName = resources.GetString("L_Tipo.AccessibleName")
        Me.L_Tipo.Anchor = CType(resources.GetObject("L_Tipo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Tipo.AutoSize = CType(resources.GetObject("L_Tipo.AutoSize"), Boolean)
        Me.L_Tipo.BackColor = System.Drawing.SystemColors.Window
        Me.L_Tipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Tipo.Dock = CType(resources.GetObject("L_Tipo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Tipo.Enabled = CType(resources.GetObject("L_Tipo.Enabled"), Boolean)
        Me.L_Tipo.Font = CType(resources.GetObject("L_Tipo.Font"), System.Drawing.Font)
        Me.L_Tipo.Image = CType(resources.GetObject("L_Tipo.Image"), System.Drawing.Image)
        Me.L_Tipo.ImageAlign = CType(resources.GetObject("L_Tipo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Tipo.ImageIndex = CType(resources.GetObject("L_Tipo.ImageIndex"), Integer)
        Me.L_Tipo.ImeMode = CType(resources.GetObject("L_Tipo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Tipo.Location = CType(resources.GetObject("L_Tipo.Location"), System.Drawing.Point)
        Me.L_Tipo.Name = "L_Tipo"
        Me.L_Tipo.RightToLeft = CType(resources.GetObject("L_Tipo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Tipo.Size = CType(resources.GetObject("L_Tipo.Size"), System.Drawing.Size)
        Me.L_Tipo.TabIndex = CType(resources.GetObject("L_Tipo.TabIndex"), Integer)
        Me.L_Tipo.Text = resources.GetString("L_Tipo.Text")
        Me.L_Tipo.TextAlign = CType(resources.GetObject("L_Tipo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Tipo.Visible = CType(resources.GetObject("L_Tipo.Visible"), Boolean)
        '
        'P_Eventos
        '
        Me.P_Eventos.AccessibleDescription = resources.GetString("P_Eventos.AccessibleDescription")
        Me.P_Eventos.AccessibleName = resources.GetString("P_Eventos.AccessibleName")
        Me.P_Eventos.Anchor = CType(resources.GetObject("P_Eventos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Eventos.AutoScroll = CType(resources.GetObject("P_Eventos.AutoScroll"), Boolean)
        Me.P_Eventos.AutoScrollMargin = CType(resources.GetObject("P_Eventos.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Eventos.AutoScrollMinSize = CType(resources.GetObject("P_Eventos.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Eventos.BackColor = System.Drawing.Color.Silver
        Me.P_Eventos.BackgroundImage = CType(resources.GetObject("P_Eventos.BackgroundImage"), System.Drawing.Image)
        Me.P_Eventos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Eventos.Controls.Add(Me.LV_Eventos)
        Me.P_Eventos.Dock = CType(resources.GetObject("P_Eventos.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Eventos.Enabled = CType(resources.GetObject("P_Eventos.Enabled"), Boolean)
        Me.P_Eventos.Font = CType(resources.GetObject("P_Eventos.Font"), System.Drawing.Font)
        Me.P_Eventos.ImeMode = CType(resources.GetObject("P_Eventos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Eventos.Location = CType(resources.GetObject("P_Eventos.Location"), System.Drawing.Point)
        Me.P_Eventos.Name = "P_Eventos"
        Me.P_Eventos.RightToLeft = CType(resources.GetObject("P_Eventos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Eventos.Size = CType(resources.GetObject("P_Eventos.Size"), System.Drawing.Size)
        Me.P_Eventos.TabIndex = CType(resources.GetObject("P_Eventos.TabIndex"), Integer)
        Me.P_Eventos.Text = resources.GetString("P_Eventos.Text")
        Me.P_Eventos.Visible = CType(resources.GetObject("P_Eventos.Visible"), Boolean)
        '
        'P_ToolBar
        '
        Me.P_ToolBar.AccessibleDescription = resources.GetString("P_ToolBar.AccessibleDescription")
        Me.P_ToolBar.AccessibleName = resources.GetString("P_ToolBar.AccessibleName")
        Me.P_ToolBar.Anchor = CType(resources.GetObject("P_ToolBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_ToolBar.AutoScroll = CType(resources.GetObject("P_ToolBar.AutoScroll"), Boolean)
        Me.P_ToolBar.AutoScrollMargin = CType(resources.GetObject("P_ToolBar.AutoScrollMargin"), System.Drawing.Size)
        Me.P_ToolBar.AutoScrollMinSize = CType(resources.GetObject("P_ToolBar.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_ToolBar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_ToolBar.BackgroundImage = CType(resources.GetObject("P_ToolBar.BackgroundImage"), System.Drawing.Image)
        Me.P_ToolBar.Controls.Add(Me.L_Maquina)
        Me.P_ToolBar.Controls.Add(Me.L_Tipo)
        Me.P_ToolBar.Controls.Add(Me.ToolBar)
        Me.P_ToolBar.Controls.Add(Me.Label1)
        Me.P_ToolBar.Controls.Add(Me.L_Fecha)
        Me.P_ToolBar.Controls.Add(Me.Label2)
        Me.P_ToolBar.Controls.Add(Me.Label3)
        Me.P_ToolBar.Dock = CType(resources.GetObject("P_ToolBar.Dock"), System.Windows.Forms.DockStyle)
        Me.P_ToolBar.Enabled = CType(resources.GetObject("P_ToolBar.Enabled"), Boolean)
        Me.P_ToolBar.Font = CType(resources.GetObject("P_ToolBar.Font"), System.Drawing.Font)
        Me.P_ToolBar.ImeMode = CType(resources.GetObject("P_ToolBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_ToolBar.Location = CType(resources.GetObject("P_ToolBar.Location"), System.Drawing.Point)
        Me.P_ToolBar.Name = "P_ToolBar"
        Me.P_ToolBar.RightToLeft = CType(resources.GetObject("P_ToolBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_ToolBar.Size = CType(resources.GetObject("P_ToolBar.Size"), System.Drawing.Size)
        Me.P_ToolBar.TabIndex = CType(resources.GetObject("P_ToolBar.TabIndex"), Integer)
        Me.P_ToolBar.Text = resources.GetString("P_ToolBar.Text")
        Me.P_ToolBar.Visible = CType(resources.GetObject("P_ToolBar.Visible"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'L_Fecha
        '
        Me.L_Fecha.AccessibleDescription = resources.GetString("L_Fecha.AccessibleDescription")
        Me.L_Fecha.AccessibleName = resources.GetString("L_Fecha.AccessibleName")
        Me.L_Fecha.Anchor = CType(resources.GetObject("L_Fecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fecha.AutoSize = CType(resources.GetObject("L_Fecha.AutoSize"), Boolean)
        Me.L_Fecha.BackColor = System.Drawing.SystemColors.Window
        Me.L_Fecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Fecha.Dock = CType(resources.GetObject("L_Fecha.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fecha.Enabled = CType(resources.GetObject("L_Fecha.Enabled"), Boolean)
        Me.L_Fecha.Font = CType(resources.GetObject("L_Fecha.Font"), System.Drawing.Font)
        Me.L_Fecha.Image = CType(resources.GetObject("L_Fecha.Image"), System.Drawing.Image)
        Me.L_Fecha.ImageAlign = CType(resources.GetObject("L_Fecha.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Fecha.ImageIndex = CType(resources.GetObject("L_Fecha.ImageIndex"), Integer)
        Me.L_Fecha.ImeMode = CType(resources.GetObject("L_Fecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Fecha.Location = CType(resources.GetObject("L_Fecha.Location"), System.Drawing.Point)
        Me.L_Fecha.Name = "L_Fecha"
        Me.L_Fecha.RightToLeft = CType(resources.GetObject("L_Fecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Fecha.Size = CType(resources.GetObject("L_Fecha.Size"), System.Drawing.Size)
        Me.L_Fecha.TabIndex = CType(resources.GetObject("L_Fecha.TabIndex"), Integer)
        Me.L_Fecha.Text = resources.GetString("L_Fecha.Text")
        Me.L_Fecha.TextAlign = CType(resources.GetObject("L_Fecha.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Fecha.Visible = CType(resources.GetObject("L_Fecha.Visible"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = resources.GetString("Label3.AccessibleDescription")
        Me.Label3.AccessibleName = resources.GetString("Label3.AccessibleName")
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = CType(resources.GetObject("Label3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label3.ImageIndex = CType(resources.GetObject("Label3.ImageIndex"), Integer)
        Me.Label3.ImeMode = CType(resources.GetObject("Label3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.Point)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = CType(resources.GetObject("Label3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label3.Size = CType(resources.GetObject("Label3.Size"), System.Drawing.Size)
        Me.Label3.TabIndex = CType(resources.GetObject("Label3.TabIndex"), Integer)
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = CType(resources.GetObject("Label3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label3.Visible = CType(resources.GetObject("Label3.Visible"), Boolean)
        '
        'P_Detalle
        '
        Me.P_Detalle.AccessibleDescription = resources.GetString("P_Detalle.AccessibleDescription")
        Me.P_Detalle.AccessibleName = resources.GetString("P_Detalle.AccessibleName")
        Me.P_Detalle.Anchor = CType(resources.GetObject("P_Detalle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Detalle.AutoScroll = CType(resources.GetObject("P_Detalle.AutoScroll"), Boolean)
        Me.P_Detalle.AutoScrollMargin = CType(resources.GetObject("P_Detalle.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Detalle.AutoScrollMinSize = CType(resources.GetObject("P_Detalle.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Detalle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Detalle.BackgroundImage = CType(resources.GetObject("P_Detalle.BackgroundImage"), System.Drawing.Image)
        Me.P_Detalle.Controls.Add(Me.GB_DetalleEvento)
        Me.P_Detalle.Dock = CType(resources.GetObject("P_Detalle.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Detalle.Enabled = CType(resources.GetObject("P_Detalle.Enabled"), Boolean)
        Me.P_Detalle.Font = CType(resources.GetObject("P_Detalle.Font"), System.Drawing.Font)
        Me.P_Detalle.ImeMode = CType(resources.GetObject("P_Detalle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Detalle.Location = CType(resources.GetObject("P_Detalle.Location"), System.Drawing.Point)
        Me.P_Detalle.Name = "P_Detalle"
        Me.P_Detalle.RightToLeft = CType(resources.GetObject("P_Detalle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Detalle.Size = CType(resources.GetObject("P_Detalle.Size"), System.Drawing.Size)
        Me.P_Detalle.TabIndex = CType(resources.GetObject("P_Detalle.TabIndex"), Integer)
        Me.P_Detalle.Text = resources.GetString("P_Detalle.Text")
        Me.P_Detalle.Visible = CType(resources.GetObject("P_Detalle.Visible"), Boolean)
        '
        'GB_DetalleEvento
        '
        Me.GB_DetalleEvento.AccessibleDescription = resources.GetString("GB_DetalleEvento.AccessibleDescription")
        Me.GB_DetalleEvento.AccessibleName = resources.GetString("GB_DetalleEvento.AccessibleName")
        Me.GB_DetalleEvento.Anchor = CType(resources.GetObject("GB_DetalleEvento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_DetalleEvento.BackgroundImage = CType(resources.GetObject("GB_DetalleEvento.BackgroundImage"), System.Drawing.Image)
        Me.GB_DetalleEvento.Controls.Add(Me.B_Modificar)
        Me.GB_DetalleEvento.Controls.Add(Me.TB_DTipo)
        Me.GB_DetalleEvento.Controls.Add(Me.L_TextoTipo)
        Me.GB_DetalleEvento.Controls.Add(Me.TB_DUsuario)
        Me.GB_DetalleEvento.Controls.Add(Me.TB_DMaquina)
        Me.GB_DetalleEvento.Controls.Add(Me.TB_DTitulo)
        Me.GB_DetalleEvento.Controls.Add(Me.TB_DFecha)
        Me.GB_DetalleEvento.Controls.Add(Me.L_TextoDescripcion)
        Me.GB_DetalleEvento.Controls.Add(Me.TB_DDescripcion)
        Me.GB_DetalleEvento.Controls.Add(Me.L_TextoUsuario)
        Me.GB_DetalleEvento.Controls.Add(Me.L_TextoFecha)
        Me.GB_DetalleEvento.Controls.Add(Me.L_TextoMaquina)
        Me.GB_DetalleEvento.Controls.Add(Me.L_TextoTitulo)
        Me.GB_DetalleEvento.Dock = CType(resources.GetObject("GB_DetalleEvento.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_DetalleEvento.Enabled = CType(resources.GetObject("GB_DetalleEvento.Enabled"), Boolean)
        Me.GB_DetalleEvento.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_DetalleEvento.Font = CType(resources.GetObject("GB_DetalleEvento.Font"), System.Drawing.Font)
        Me.GB_DetalleEvento.ImeMode = CType(resources.GetObject("GB_DetalleEvento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_DetalleEvento.Location = CType(resources.GetObject("GB_DetalleEvento.Location"), System.Drawing.Point)
        Me.GB_DetalleEvento.Name = "GB_DetalleEvento"
        Me.GB_DetalleEvento.RightToLeft = CType(resources.GetObject("GB_DetalleEvento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_DetalleEvento.Size = CType(resources.GetObject("GB_DetalleEvento.Size"), System.Drawing.Size)
        Me.GB_DetalleEvento.TabIndex = CType(resources.GetObject("GB_DetalleEvento.TabIndex"), Integer)
        Me.GB_DetalleEvento.TabStop = False
        Me.GB_DetalleEvento.Text = resources.GetString("GB_DetalleEvento.Text")
        Me.GB_DetalleEvento.Visible = CType(resources.GetObject("GB_DetalleEvento.Visible"), Boolean)
        '
        'B_Modificar
        '
        Me.B_Modificar.AccessibleDescription = resources.GetString("B_Modificar.AccessibleDescription")
        Me.B_Modificar.AccessibleName = resources.GetString("B_Modificar.AccessibleName")
        Me.B_Modificar.Anchor = CType(resources.GetObject("B_Modificar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Modificar.BackColor = System.Drawing.SystemColors.Control
        Me.B_Modificar.BackgroundImage = CType(resources.GetObject("B_Modificar.BackgroundImage"), System.Drawing.Image)
        Me.B_Modificar.Dock = CType(resources.GetObject("B_Modificar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Modificar.Enabled = CType(resources.GetObject("B_Modificar.Enabled"), Boolean)
        Me.B_Modificar.FlatStyle = CType(resources.GetObject("B_Modificar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Modificar.Font = CType(resources.GetObject("B_Modificar.Font"), System.Drawing.Font)
        Me.B_Modificar.Image = CType(resources.GetObject("B_Modificar.Image"), System.Drawing.Image)
        Me.B_Modificar.ImageAlign = CType(resources.GetObject("B_Modificar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Modificar.ImageIndex = CType(resources.GetObject("B_Modificar.ImageIndex"), Integer)
        Me.B_Modificar.ImeMode = CType(resources.GetObject("B_Modificar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Modificar.Location = CType(resources.GetObject("B_Modificar.Location"), System.Drawing.Point)
        Me.B_Modificar.Name = "B_Modificar"
        Me.B_Modificar.RightToLeft = CType(resources.GetObject("B_Modificar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Modificar.Size = CType(resources.GetObject("B_Modificar.Size"), System.Drawing.Size)
        Me.B_Modificar.TabIndex = CType(resources.GetObject("B_Modificar.TabIndex"), Integer)
        Me.B_Modificar.Text = resources.GetString("B_Modificar.Text")
        Me.B_Modificar.TextAlign = CType(resources.GetObject("B_Modificar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Modificar.Visible = CType(resources.GetObject("B_Modificar.Visible"), Boolean)
        '
        'TB_DTipo
        '
        Me.TB_DTipo.AccessibleDescription = resources.GetString("TB_DTipo.AccessibleDescription")
        Me.TB_DTipo.AccessibleName = resources.GetString("TB_DTipo.AccessibleName")
        Me.TB_DTipo.Anchor = CType(resources.GetObject("TB_DTipo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_DTipo.AutoSize = CType(resources.GetObject("TB_DTipo.AutoSize"), Boolean)
        Me.TB_DTipo.BackgroundImage = CType(resources.GetObject("TB_DTipo.BackgroundImage"), System.Drawing.Image)
        Me.TB_DTipo.Dock = CType(resources.GetObject("TB_DTipo.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_DTipo.Enabled = CType(resources.GetObject("TB_DTipo.Enabled"), Boolean)
        Me.TB_DTipo.Font = CType(resources.GetObject("TB_DTipo.Font"), System.Drawing.Font)
        Me.TB_DTipo.ImeMode = CType(resources.GetObject("TB_DTipo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_DTipo.Location = CType(resources.GetObject("TB_DTipo.Location"), System.Drawing.Point)
        Me.TB_DTipo.MaxLength = CType(resources.GetObject("TB_DTipo.MaxLength"), Integer)
        Me.TB_DTipo.Multiline = CType(resources.GetObject("TB_DTipo.Multiline"), Boolean)
        Me.TB_DTipo.Name = "TB_DTipo"
        Me.TB_DTipo.PasswordChar = CType(resources.GetObject("TB_DTipo.PasswordChar"), Char)
        Me.TB_DTipo.ReadOnly = True
        Me.TB_DTipo.RightToLeft = CType(resources.GetObject("TB_DTipo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_DTipo.ScrollBars = CType(resources.GetObject("TB_DTipo.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_DTipo.Size = CType(resources.GetObject("TB_DTipo.Size"), System.Drawing.Size)
        Me.TB_DTipo.TabIndex = CType(resources.GetObject("TB_DTipo.TabIndex"), Integer)
        Me.TB_DTipo.Text = resources.GetString("TB_DTipo.Text")
        Me.TB_DTipo.TextAlign = CType(resources.GetObject("TB_DTipo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_DTipo.Visible = CType(resources.GetObject("TB_DTipo.Visible"), Boolean)
        Me.TB_DTipo.WordWrap = CType(resources.GetObject("TB_DTipo.WordWrap"), Boolean)
        '
        'L_TextoTipo
        '
        Me.L_TextoTipo.AccessibleDescription = resources.GetString("L_TextoTipo.AccessibleDescription")
        Me.L_TextoTipo.AccessibleName = resources.GetString("L_TextoTipo.AccessibleName")
        Me.L_TextoTipo.Anchor = CType(resources.GetObject("L_TextoTipo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoTipo.AutoSize = CType(resources.GetObject("L_TextoTipo.AutoSize"), Boolean)
        Me.L_TextoTipo.Dock = CType(resources.GetObject("L_TextoTipo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoTipo.Enabled = CType(resources.GetObject("L_TextoTipo.Enabled"), Boolean)
        Me.L_TextoTipo.Font = CType(resources.GetObject("L_TextoTipo.Font"), System.Drawing.Font)
        Me.L_TextoTipo.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TextoTipo.Image = CType(resources.GetObject("L_TextoTipo.Image"), System.Drawing.Image)
        Me.L_TextoTipo.ImageAlign = CType(resources.GetObject("L_TextoTipo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoTipo.ImageIndex = CType(resources.GetObject("L_TextoTipo.ImageIndex"), Integer)
        Me.L_TextoTipo.ImeMode = CType(resources.GetObject("L_TextoTipo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoTipo.Location = CType(resources.GetObject("L_TextoTipo.Location"), System.Drawing.Point)
        Me.L_TextoTipo.Name = "L_TextoTipo"
        Me.L_TextoTipo.RightToLeft = CType(resources.GetObject("L_TextoTipo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoTipo.Size = CType(resources.GetObject("L_TextoTipo.Size"), System.Drawing.Size)
        Me.L_TextoTipo.TabIndex = CType(resources.GetObject("L_TextoTipo.TabIndex"), Integer)
        Me.L_TextoTipo.Text = resources.GetString("L_TextoTipo.Text")
        Me.L_TextoTipo.TextAlign = CType(resources.GetObject("L_TextoTipo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoTipo.Visible = CType(resources.GetObject("L_TextoTipo.Visible"), Boolean)
        '
        'TB_DUsuario
        '
        Me.TB_DUsuario.AccessibleDescription = resources.GetString("TB_DUsuario.AccessibleDescription")
        Me.TB_DUsuario.AccessibleName = resources.GetString("TB_DUsuario.AccessibleName")
        Me.TB_DUsuario.Anchor = CType(resources.GetObject("TB_DUsuario.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_DUsuario.AutoSize = CType(resources.GetObject("TB_DUsuario.AutoSize"), Boolean)
        Me.TB_DUsuario.BackgroundImage = CType(resources.GetObject("TB_DUsuario.BackgroundImage"), System.Drawing.Image)
        Me.TB_DUsuario.Dock = CType(resources.GetObject("TB_DUsuario.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_DUsuario.Enabled = CType(resources.GetObject("TB_DUsuario.Enabled"), Boolean)
        Me.TB_DUsuario.Font = CType(resources.GetObject("TB_DUsuario.Font"), System.Drawing.Font)
        Me.TB_DUsuario.ImeMode = CType(resources.GetObject("TB_DUsuario.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_DUsuario.Location = CType(resources.GetObject("TB_DUsuario.Location"), System.Drawing.Point)
        Me.TB_DUsuario.MaxLength = CType(resources.GetObject("TB_DUsuario.MaxLength"), Integer)
        Me.TB_DUsuario.Multiline = CType(resources.GetObject("TB_DUsuario.Multiline"), Boolean)
        Me.TB_DUsuario.Name = "TB_DUsuario"
        Me.TB_DUsuario.PasswordChar = CType(resources.GetObject("TB_DUsuario.PasswordChar"), Char)
        Me.TB_DUsuario.ReadOnly = True
        Me.TB_DUsuario.RightToLeft = CType(resources.GetObject("TB_DUsuario.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_DUsuario.ScrollBars = CType(resources.GetObject("TB_DUsuario.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_DUsuario.Size = CType(resources.GetObject("TB_DUsuario.Size"), System.Drawing.Size)
        Me.TB_DUsuario.TabIndex = CType(resources.GetObject("TB_DUsuario.TabIndex"), Integer)
        Me.TB_DUsuario.Text = resources.GetString("TB_DUsuario.Text")
        Me.TB_DUsuario.TextAlign = CType(resources.GetObject("TB_DUsuario.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_DUsuario.Visible = CType(resources.GetObject("TB_DUsuario.Visible"), Boolean)
        Me.TB_DUsuario.WordWrap = CType(resources.GetObject("TB_DUsuario.WordWrap"), Boolean)
        '
        'TB_DMaquina
        '
        Me.TB_DMaquina.AccessibleDescription = resources.GetString("TB_DMaquina.AccessibleDescription")
        Me.TB_DMaquina.AccessibleName = resources.GetString("TB_DMaquina.AccessibleName")
        Me.TB_DMaquina.Anchor = CType(resources.GetObject("TB_DMaquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_DMaquina.AutoSize = CType(resources.GetObject("TB_DMaquina.AutoSize"), Boolean)
        Me.TB_DMaquina.BackgroundImage = CType(resources.GetObject("TB_DMaquina.BackgroundImage"), System.Drawing.Image)
        Me.TB_DMaquina.Dock = CType(resources.GetObject("TB_DMaquina.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_DMaquina.Enabled = CType(resources.GetObject("TB_DMaquina.Enabled"), Boolean)
        Me.TB_DMaquina.Font = CType(resources.GetObject("TB_DMaquina.Font"), System.Drawing.Font)
        Me.TB_DMaquina.ImeMode = CType(resources.GetObject("TB_DMaquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_DMaquina.Location = CType(resources.GetObject("TB_DMaquina.Location"), System.Drawing.Point)
        Me.TB_DMaquina.MaxLength = CType(resources.GetObject("TB_DMaquina.MaxLength"), Integer)
        Me.TB_DMaquina.Multiline = CType(resources.GetObject("TB_DMaquina.Multiline"), Boolean)
        Me.TB_DMaquina.Name = "TB_DMaquina"
        Me.TB_DMaquina.PasswordChar = CType(resources.GetObject("TB_DMaquina.PasswordChar"), Char)
        Me.TB_DMaquina.ReadOnly = True
        Me.TB_DMaquina.RightToLeft = CType(resources.GetObject("TB_DMaquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_DMaquina.ScrollBars = CType(resources.GetObject("TB_DMaquina.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_DMaquina.Size = CType(resources.GetObject("TB_DMaquina.Size"), System.Drawing.Size)
        Me.TB_DMaquina.TabIndex = CType(resources.GetObject("TB_DMaquina.TabIndex"), Integer)
        Me.TB_DMaquina.Text = resources.GetString("TB_DMaquina.Text")
        Me.TB_DMaquina.TextAlign = CType(resources.GetObject("TB_DMaquina.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_DMaquina.Visible = CType(resources.GetObject("TB_DMaquina.Visible"), Boolean)
        Me.TB_DMaquina.WordWrap = CType(resources.GetObject("TB_DMaquina.WordWrap"), Boolean)
        '
        'TB_DTitulo
        '
        Me.TB_DTitulo.AccessibleDescription = resources.GetString("TB_DTitulo.AccessibleDescription")
        Me.TB_DTitulo.AccessibleName = resources.GetString("TB_DTitulo.AccessibleName")
        Me.TB_DTitulo.Anchor = CType(resources.GetObject("TB_DTitulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_DTitulo.AutoSize = CType(resources.GetObject("TB_DTitulo.AutoSize"), Boolean)
        Me.TB_DTitulo.BackgroundImage = CType(resources.GetObject("TB_DTitulo.BackgroundImage"), System.Drawing.Image)
        Me.TB_DTitulo.Dock = CType(resources.GetObject("TB_DTitulo.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_DTitulo.Enabled = CType(resources.GetObject("TB_DTitulo.Enabled"), Boolean)
        Me.TB_DTitulo.Font = CType(resources.GetObject("TB_DTitulo.Font"), System.Drawing.Font)
        Me.TB_DTitulo.ImeMode = CType(resources.GetObject("TB_DTitulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_DTitulo.Location = CType(resources.GetObject("TB_DTitulo.Location"), System.Drawing.Point)
        Me.TB_DTitulo.MaxLength = CType(resources.GetObject("TB_DTitulo.MaxLength"), Integer)
        Me.TB_DTitulo.Multiline = CType(resources.GetObject("TB_DTitulo.Multiline"), Boolean)
        Me.TB_DTitulo.Name = "TB_DTitulo"
        Me.TB_DTitulo.PasswordChar = CType(resources.GetObject("TB_DTitulo.PasswordChar"), Char)
        Me.TB_DTitulo.ReadOnly = True
        Me.TB_DTitulo.RightToLeft = CType(resources.GetObject("TB_DTitulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_DTitulo.ScrollBars = CType(resources.GetObject("TB_DTitulo.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_DTitulo.Size = CType(resources.GetObject("TB_DTitulo.Size"), System.Drawing.Size)
        Me.TB_DTitulo.TabIndex = CType(resources.GetObject("TB_DTitulo.TabIndex"), Integer)
        Me.TB_DTitulo.Text = resources.GetString("TB_DTitulo.Text")
        Me.TB_DTitulo.TextAlign = CType(resources.GetObject("TB_DTitulo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_DTitulo.Visible = CType(resources.GetObject("TB_DTitulo.Visible"), Boolean)
        Me.TB_DTitulo.WordWrap = CType(resources.GetObject("TB_DTitulo.WordWrap"), Boolean)
        '
        'TB_DFecha
        '
        Me.TB_DFecha.AccessibleDescription = resources.GetString("TB_DFecha.AccessibleDescription")
        Me.TB_DFecha.AccessibleName = resources.GetString("TB_DFecha.AccessibleName")
        Me.TB_DFecha.Anchor = CType(resources.GetObject("TB_DFecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_DFecha.AutoSize = CType(resources.GetObject("TB_DFecha.AutoSize"), Boolean)
        Me.TB_DFecha.BackgroundImage = CType(resources.GetObject("TB_DFecha.BackgroundImage"), System.Drawing.Image)
        Me.TB_DFecha.Dock = CType(resources.GetObject("TB_DFecha.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_DFecha.Enabled = CType(resources.GetObject("TB_DFecha.Enabled"), Boolean)
        Me.TB_DFecha.Font = CType(resources.GetObject("TB_DFecha.Font"), System.Drawing.Font)
        Me.TB_DFecha.ImeMode = CType(resources.GetObject("TB_DFecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_DFecha.Location = CType(resources.GetObject("TB_DFecha.Location"), System.Drawing.Point)
        Me.TB_DFecha.MaxLength = CType(resources.GetObject("TB_DFecha.MaxLength"), Integer)
        Me.TB_DFecha.Multiline = CType(resources.GetObject("TB_DFecha.Multiline"), Boolean)
        Me.TB_DFecha.Name = "TB_DFecha"
        Me.TB_DFecha.PasswordChar = CType(resources.GetObject("TB_DFecha.PasswordChar"), Char)
        Me.TB_DFecha.ReadOnly = True
        Me.TB_DFecha.RightToLeft = CType(resources.GetObject("TB_DFecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_DFecha.ScrollBars = CType(resources.GetObject("TB_DFecha.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_DFecha.Size = CType(resources.GetObject("TB_DFecha.Size"), System.Drawing.Size)
        Me.TB_DFecha.TabIndex = CType(resources.GetObject("TB_DFecha.TabIndex"), Integer)
        Me.TB_DFecha.Text = resources.GetString("TB_DFecha.Text")
        Me.TB_DFecha.TextAlign = CType(resources.GetObject("TB_DFecha.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_DFecha.Visible = CType(resources.GetObject("TB_DFecha.Visible"), Boolean)
        Me.TB_DFecha.WordWrap = CType(resources.GetObject("TB_DFecha.WordWrap"), Boolean)
        '
        'L_TextoDescripcion
        '
        Me.L_TextoDescripcion.AccessibleDescription = resources.GetString("L_TextoDescripcion.AccessibleDescription")
        Me.L_TextoDescripcion.AccessibleName = resources.GetString("L_TextoDescripcion.AccessibleName")
        Me.L_TextoDescripcion.Anchor = CType(resources.GetObject("L_TextoDescripcion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoDescripcion.AutoSize = CType(resources.GetObject("L_TextoDescripcion.AutoSize"), Boolean)
        Me.L_TextoDescripcion.Dock = CType(resources.GetObject("L_TextoDescripcion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoDescripcion.Enabled = CType(resources.GetObject("L_TextoDescripcion.Enabled"), Boolean)
        Me.L_TextoDescripcion.Font = CType(resources.GetObject("L_TextoDescripcion.Font"), System.Drawing.Font)
        Me.L_TextoDescripcion.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TextoDescripcion.Image = CType(resources.GetObject("L_TextoDescripcion.Image"), System.Drawing.Image)
        Me.L_TextoDescripcion.ImageAlign = CType(resources.GetObject("L_TextoDescripcion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoDescripcion.ImageIndex = CType(resources.GetObject("L_TextoDescripcion.ImageIndex"), Integer)
        Me.L_TextoDescripcion.ImeMode = CType(resources.GetObject("L_TextoDescripcion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoDescripcion.Location = CType(resources.GetObject("L_TextoDescripcion.Location"), System.Drawing.Point)
        Me.L_TextoDescripcion.Name = "L_TextoDescripcion"
        Me.L_TextoDescripcion.RightToLeft = CType(resources.GetObject("L_TextoDescripcion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoDescripcion.Size = CType(resources.GetObject("L_TextoDescripcion.Size"), System.Drawing.Size)
        Me.L_TextoDescripcion.TabIndex = CType(resources.GetObject("L_TextoDescripcion.TabIndex"), Integer)
        Me.L_TextoDescripcion.Text = resources.GetString("L_TextoDescripcion.Text")
        Me.L_TextoDescripcion.TextAlign = CType(resources.GetObject("L_TextoDescripcion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoDescripcion.Visible = CType(resources.GetObject("L_TextoDescripcion.Visible"), Boolean)
        '
        'TB_DDescripcion
        '
        Me.TB_DDescripcion.AcceptsReturn = True
        Me.TB_DDescripcion.AcceptsTab = True
        Me.TB_DDescripcion.AccessibleDescription = resources.GetString("TB_DDescripcion.AccessibleDescription")
        Me.TB_DDescripcion.AccessibleName = resources.GetString("TB_DDescripcion.AccessibleName")
        Me.TB_DDescripcion.Anchor = CType(resources.GetObject("TB_DDescripcion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_DDescripcion.AutoSize = CType(resources.GetObject("TB_DDescripcion.AutoSize"), Boolean)
        Me.TB_DDescripcion.BackgroundImage = CType(resources.GetObject("TB_DDescripcion.BackgroundImage"), System.Drawing.Image)
        Me.TB_DDescripcion.Dock = CType(resources.GetObject("TB_DDescripcion.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_DDescripcion.Enabled = CType(resources.GetObject("TB_DDescripcion.Enabled"), Boolean)
        Me.TB_DDescripcion.Font = CType(resources.GetObject("TB_DDescripcion.Font"), System.Drawing.Font)
        Me.TB_DDescripcion.ImeMode = CType(resources.GetObject("TB_DDescripcion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_DDescripcion.Location = CType(resources.GetObject("TB_DDescripcion.Location"), System.Drawing.Point)
        Me.TB_DDescripcion.MaxLength = CType(resources.GetObject("TB_DDescripcion.MaxLength"), Integer)
        Me.TB_DDescripcion.Multiline = CType(resources.GetObject("TB_DDescripcion.Multiline"), Boolean)
        Me.TB_DDescripcion.Name = "TB_DDescripcion"
        Me.TB_DDescripcion.PasswordChar = CType(resources.GetObject("TB_DDescripcion.PasswordChar"), Char)
        Me.TB_DDescripcion.ReadOnly = True
        Me.TB_DDescripcion.RightToLeft = CType(resources.GetObject("TB_DDescripcion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_DDescripcion.ScrollBars = CType(resources.GetObject("TB_DDescripcion.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_DDescripcion.Size = CType(resources.GetObject("TB_DDescripcion.Size"), System.Drawing.Size)
        Me.TB_DDescripcion.TabIndex = CType(resources.GetObject("TB_DDescripcion.TabIndex"), Integer)
        Me.TB_DDescripcion.Text = resources.GetString("TB_DDescripcion.Text")
        Me.TB_DDescripcion.TextAlign = CType(resources.GetObject("TB_DDescripcion.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_DDescripcion.Visible = CType(resources.GetObject("TB_DDescripcion.Visible"), Boolean)
        Me.TB_DDescripcion.WordWrap = CType(resources.GetObject("TB_DDescripcion.WordWrap"), Boolean)
        '
        'L_TextoUsuario
        '
        Me.L_TextoUsuario.AccessibleDescription = resources.GetString("L_TextoUsuario.AccessibleDescription")
        Me.L_TextoUsuario.AccessibleName = resources.GetString("L_TextoUsuario.AccessibleName")
        Me.L_TextoUsuario.Anchor = CType(resources.GetObject("L_TextoUsuario.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoUsuario.AutoSize = CType(resources.GetObject("L_TextoUsuario.AutoSize"), Boolean)
        Me.L_TextoUsuario.Dock = CType(resources.GetObject("L_TextoUsuario.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoUsuario.Enabled = CType(resources.GetObject("L_TextoUsuario.Enabled"), Boolean)
        Me.L_TextoUsuario.Font = CType(resources.GetObject("L_TextoUsuario.Font"), System.Drawing.Font)
        Me.L_TextoUsuario.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TextoUsuario.Image = CType(resources.GetObject("L_TextoUsuario.Image"), System.Drawing.Image)
        Me.L_TextoUsuario.ImageAlign = CType(resources.GetObject("L_TextoUsuario.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoUsuario.ImageIndex = CType(resources.GetObject("L_TextoUsuario.ImageIndex"), Integer)
        Me.L_TextoUsuario.ImeMode = CType(resources.GetObject("L_TextoUsuario.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoUsuario.Location = CType(resources.GetObject("L_TextoUsuario.Location"), System.Drawing.Point)
        Me.L_TextoUsuario.Name = "L_TextoUsuario"
        Me.L_TextoUsuario.RightToLeft = CType(resources.GetObject("L_TextoUsuario.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoUsuario.Size = CType(resources.GetObject("L_TextoUsuario.Size"), System.Drawing.Size)
        Me.L_TextoUsuario.TabIndex = CType(resources.GetObject("L_TextoUsuario.TabIndex"), Integer)
        Me.L_TextoUsuario.Text = resources.GetString("L_TextoUsuario.Text")
        Me.L_TextoUsuario.TextAlign = CType(resources.GetObject("L_TextoUsuario.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoUsuario.Visible = CType(resources.GetObject("L_TextoUsuario.Visible"), Boolean)
        '
        'L_TextoFecha
        '
        Me.L_TextoFecha.AccessibleDescription = resources.GetString("L_TextoFecha.AccessibleDescription")
        Me.L_TextoFecha.AccessibleName = resources.GetString("L_TextoFecha.AccessibleName")
        Me.L_TextoFecha.Anchor = CType(resources.GetObject("L_TextoFecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoFecha.AutoSize = CType(resources.GetObject("L_TextoFecha.AutoSize"), Boolean)
        Me.L_TextoFecha.Dock = CType(resources.GetObject("L_TextoFecha.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoFecha.Enabled = CType(resources.GetObject("L_TextoFecha.Enabled"), Boolean)
        Me.L_TextoFecha.Font = CType(resources.GetObject("L_TextoFecha.Font"), System.Drawing.Font)
        Me.L_TextoFecha.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TextoFecha.Image = CType(resources.GetObject("L_TextoFecha.Image"), System.Drawing.Image)
        Me.L_TextoFecha.ImageAlign = CType(resources.GetObject("L_TextoFecha.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoFecha.ImageIndex = CType(resources.GetObject("L_TextoFecha.ImageIndex"), Integer)
        Me.L_TextoFecha.ImeMode = CType(resources.GetObject("L_TextoFecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoFecha.Location = CType(resources.GetObject("L_TextoFecha.Location"), System.Drawing.Point)
        Me.L_TextoFecha.Name = "L_TextoFecha"
        Me.L_TextoFecha.RightToLeft = CType(resources.GetObject("L_TextoFecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoFecha.Size = CType(resources.GetObject("L_TextoFecha.Size"), System.Drawing.Size)
        Me.L_TextoFecha.TabIndex = CType(resources.GetObject("L_TextoFecha.TabIndex"), Integer)
        Me.L_TextoFecha.Text = resources.GetString("L_TextoFecha.Text")
        Me.L_TextoFecha.TextAlign = CType(resources.GetObject("L_TextoFecha.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoFecha.Visible = CType(resources.GetObject("L_TextoFecha.Visible"), Boolean)
        '
        'L_TextoMaquina
        '
        Me.L_TextoMaquina.AccessibleDescription = resources.GetString("L_TextoMaquina.AccessibleDescription")
        Me.L_TextoMaquina.AccessibleName = resources.GetString("L_TextoMaquina.AccessibleName")
        Me.L_TextoMaquina.Anchor = CType(resources.GetObject("L_TextoMaquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoMaquina.AutoSize = CType(resources.GetObject("L_TextoMaquina.AutoSize"), Boolean)
        Me.L_TextoMaquina.Dock = CType(resources.GetObject("L_TextoMaquina.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoMaquina.Enabled = CType(resources.GetObject("L_TextoMaquina.Enabled"), Boolean)
        Me.L_TextoMaquina.Font = CType(resources.GetObject("L_TextoMaquina.Font"), System.Drawing.Font)
        Me.L_TextoMaquina.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TextoMaquina.Image = CType(resources.GetObject("L_TextoMaquina.Image"), System.Drawing.Image)
        Me.L_TextoMaquina.ImageAlign = CType(resources.GetObject("L_TextoMaquina.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoMaquina.ImageIndex = CType(resources.GetObject("L_TextoMaquina.ImageIndex"), Integer)
        Me.L_TextoMaquina.ImeMode = CType(resources.GetObject("L_TextoMaquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoMaquina.Location = CType(resources.GetObject("L_TextoMaquina.Location"), System.Drawing.Point)
        Me.L_TextoMaquina.Name = "L_TextoMaquina"
        Me.L_TextoMaquina.RightToLeft = CType(resources.GetObject("L_TextoMaquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoMaquina.Size = CType(resources.GetObject("L_TextoMaquina.Size"), System.Drawing.Size)
        Me.L_TextoMaquina.TabIndex = CType(resources.GetObject("L_TextoMaquina.TabIndex"), Integer)
        Me.L_TextoMaquina.Text = resources.GetString("L_TextoMaquina.Text")
        Me.L_TextoMaquina.TextAlign = CType(resources.GetObject("L_TextoMaquina.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoMaquina.Visible = CType(resources.GetObject("L_TextoMaquina.Visible"), Boolean)
        '
        'L_TextoTitulo
        '
        Me.L_TextoTitulo.AccessibleDescription = resources.GetString("L_TextoTitulo.AccessibleDescription")
        Me.L_TextoTitulo.AccessibleName = resources.GetString("L_TextoTitulo.AccessibleName")
        Me.L_TextoTitulo.Anchor = CType(resources.GetObject("L_TextoTitulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TextoTitulo.AutoSize = CType(resources.GetObject("L_TextoTitulo.AutoSize"), Boolean)
        Me.L_TextoTitulo.Dock = CType(resources.GetObject("L_TextoTitulo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TextoTitulo.Enabled = CType(resources.GetObject("L_TextoTitulo.Enabled"), Boolean)
        Me.L_TextoTitulo.Font = CType(resources.GetObject("L_TextoTitulo.Font"), System.Drawing.Font)
        Me.L_TextoTitulo.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TextoTitulo.Image = CType(resources.GetObject("L_TextoTitulo.Image"), System.Drawing.Image)
        Me.L_TextoTitulo.ImageAlign = CType(resources.GetObject("L_TextoTitulo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoTitulo.ImageIndex = CType(resources.GetObject("L_TextoTitulo.ImageIndex"), Integer)
        Me.L_TextoTitulo.ImeMode = CType(resources.GetObject("L_TextoTitulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TextoTitulo.Location = CType(resources.GetObject("L_TextoTitulo.Location"), System.Drawing.Point)
        Me.L_TextoTitulo.Name = "L_TextoTitulo"
        Me.L_TextoTitulo.RightToLeft = CType(resources.GetObject("L_TextoTitulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TextoTitulo.Size = CType(resources.GetObject("L_TextoTitulo.Size"), System.Drawing.Size)
        Me.L_TextoTitulo.TabIndex = CType(resources.GetObject("L_TextoTitulo.TabIndex"), Integer)
        Me.L_TextoTitulo.Text = resources.GetString("L_TextoTitulo.Text")
        Me.L_TextoTitulo.TextAlign = CType(resources.GetObject("L_TextoTitulo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TextoTitulo.Visible = CType(resources.GetObject("L_TextoTitulo.Visible"), Boolean)
        '
        'FormEventos
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.P_Eventos)
        Me.Controls.Add(Me.P_Detalle)
        Me.Controls.Add(Me.P_ToolBar)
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
        Me.Name = "FormEventos"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Eventos.ResumeLayout(False)
        Me.P_ToolBar.ResumeLayout(False)
        Me.P_Detalle.ResumeLayout(False)
        Me.GB_DetalleEvento.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
