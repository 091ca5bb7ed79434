Partial Public Class FormAlarmas
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormAlarmas))
        Me.ToolBar = New System.Windows.Forms.ToolBar
        Me.TBB_FiltraraAlrmas = New System.Windows.Forms.ToolBarButton
        Me.IL_ToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.LV_Alarmas = New System.Windows.Forms.ListView
        Me.CH_AlrMaqInst = New System.Windows.Forms.ColumnHeader
        Me.CH_Fecha = New System.Windows.Forms.ColumnHeader
        Me.CH_Descripcion = New System.Windows.Forms.ColumnHeader
        Me.IL_Alarmas = New System.Windows.Forms.ImageList(Me.components)
        Me.L_Maquina = New System.Windows.Forms.Label
        Me.L_Estado = New System.Windows.Forms.Label
        Me.L_Tipo = New System.Windows.Forms.Label
        Me.P_Alarmas = New System.Windows.Forms.Panel
        Me.P_ToolBar = New System.Windows.Forms.Panel
        Me.L_FTextoEstado = New System.Windows.Forms.Label
        Me.L_FTextoMaquina = New System.Windows.Forms.Label
        Me.L_FTextoTipo = New System.Windows.Forms.Label
        Me.L_FTextoFecha = New System.Windows.Forms.Label
        Me.L_Fecha = New System.Windows.Forms.Label
        Me.P_Botones = New System.Windows.Forms.Panel
        Me.GB_DetalleAlrMaq = New System.Windows.Forms.GroupBox
        Me.TB_AlrComentarios = New System.Windows.Forms.TextBox
        Me.TB_AlrUsuario = New System.Windows.Forms.TextBox
        Me.L_AlrComentarios = New System.Windows.Forms.Label
        Me.L_AlrUsuario = New System.Windows.Forms.Label
        Me.TB_AlrMaqValor = New System.Windows.Forms.TextBox
        Me.TB_AlrMaqNivel = New System.Windows.Forms.TextBox
        Me.TB_AlrMaqVariable = New System.Windows.Forms.TextBox
        Me.TB_AlrMaqMaquina = New System.Windows.Forms.TextBox
        Me.TB_AlrFecha = New System.Windows.Forms.TextBox
        Me.TB_AlrInstInstrumento = New System.Windows.Forms.TextBox
        Me.TB_AlrInstSensor = New System.Windows.Forms.TextBox
        Me.TB_AlrInstFalla = New System.Windows.Forms.TextBox
        Me.L_AlrMaqMaquina = New System.Windows.Forms.Label
        Me.L_AlrMaqVariable = New System.Windows.Forms.Label
        Me.L_AlrMaqNivel = New System.Windows.Forms.Label
        Me.L_AlrFecha = New System.Windows.Forms.Label
        Me.L_AlrInstInstrumento = New System.Windows.Forms.Label
        Me.L_AlrInstSensor = New System.Windows.Forms.Label
        Me.L_AlrInstFalla = New System.Windows.Forms.Label
        Me.L_AlrMaqValor = New System.Windows.Forms.Label
        Me.B_Cerrar = New System.Windows.Forms.Button
        Me.B_ReconocerAlarma = New System.Windows.Forms.Button
        Me.B_ReconocerTodas = New System.Windows.Forms.Button
        Me.P_Alarmas.SuspendLayout()
        Me.P_ToolBar.SuspendLayout()
        Me.P_Botones.SuspendLayout()
        Me.GB_DetalleAlrMaq.SuspendLayout()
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
        Me.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_FiltraraAlrmas})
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
        'TBB_FiltraraAlrmas
        '
        Me.TBB_FiltraraAlrmas.Enabled = CType(resources.GetObject("TBB_FiltraraAlrmas.Enabled"), Boolean)
        Me.TBB_FiltraraAlrmas.ImageIndex = CType(resources.GetObject("TBB_FiltraraAlrmas.ImageIndex"), Integer)
        Me.TBB_FiltraraAlrmas.Text = resources.GetString("TBB_FiltraraAlrmas.Text")
        Me.TBB_FiltraraAlrmas.ToolTipText = resources.GetString("TBB_FiltraraAlrmas.ToolTipText")
        Me.TBB_FiltraraAlrmas.Visible = CType(resources.GetObject("TBB_FiltraraAlrmas.Visible"), Boolean)
        '
        'IL_ToolBar
        '
        Me.IL_ToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_ToolBar.ImageSize = CType(resources.GetObject("IL_ToolBar.ImageSize"), System.Drawing.Size)
        Me.IL_ToolBar.ImageStream = CType(resources.GetObject("IL_ToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_ToolBar.TransparentColor = System.Drawing.Color.White
        '
        'LV_Alarmas
        '
        Me.LV_Alarmas.AccessibleDescription = resources.GetString("LV_Alarmas.AccessibleDescription")
        Me.LV_Alarmas.AccessibleName = resources.GetString("LV_Alarmas.AccessibleName")
        Me.LV_Alarmas.Alignment = CType(resources.GetObject("LV_Alarmas.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Alarmas.Anchor = CType(resources.GetObject("LV_Alarmas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Alarmas.BackgroundImage = CType(resources.GetObject("LV_Alarmas.BackgroundImage"), System.Drawing.Image)
        Me.LV_Alarmas.CheckBoxes = True
        Me.LV_Alarmas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_AlrMaqInst, Me.CH_Fecha, Me.CH_Descripcion})
        Me.LV_Alarmas.Dock = CType(resources.GetObject("LV_Alarmas.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Alarmas.Enabled = CType(resources.GetObject("LV_Alarmas.Enabled"), Boolean)
        Me.LV_Alarmas.Font = CType(resources.GetObject("LV_Alarmas.Font"), System.Drawing.Font)
        Me.LV_Alarmas.FullRowSelect = True
        Me.LV_Alarmas.GridLines = True
        Me.LV_Alarmas.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_Alarmas.ImeMode = CType(resources.GetObject("LV_Alarmas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Alarmas.LabelWrap = CType(resources.GetObject("LV_Alarmas.LabelWrap"), Boolean)
        Me.LV_Alarmas.LargeImageList = Me.IL_Alarmas
        Me.LV_Alarmas.Location = CType(resources.GetObject("LV_Alarmas.Location"), System.Drawing.Point)
        Me.LV_Alarmas.MultiSelect = False
        Me.LV_Alarmas.Name = "LV_Alarmas"
        Me.LV_Alarmas.RightToLeft = CType(resources.GetObject("LV_Alarmas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Alarmas.Size = CType(resources.GetObject("LV_Alarmas.Size"), System.Drawing.Size)
        Me.LV_Alarmas.SmallImageList = Me.IL_Alarmas
        Me.LV_Alarmas.TabIndex = CType(resources.GetObject("LV_Alarmas.TabIndex"), Integer)
        Me.LV_Alarmas.Text = resources.GetString("LV_Alarmas.Text")
        Me.LV_Alarmas.View = System.Windows.Forms.View.Details
        Me.LV_Alarmas.Visible = CType(resources.GetObject("LV_Alarmas.Visible"), Boolean)
        '
        'CH_AlrMaqInst
        '
        Me.CH_AlrMaqInst.Text = resources.GetString("CH_AlrMaqInst.Text")
        Me.CH_AlrMaqInst.TextAlign = CType(resources.GetObject("CH_AlrMaqInst.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_AlrMaqInst.Width = CType(resources.GetObject("CH_AlrMaqInst.Width"), Integer)
        '
        'CH_Fecha
        '
        Me.CH_Fecha.Text = resources.GetString("CH_Fecha.Text")
        Me.CH_Fecha.TextAlign = CType(resources.GetObject("CH_Fecha.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Fecha.Width = CType(resources.GetObject("CH_Fecha.Width"), Integer)
        '
        'CH_Descripcion
        '
        Me.CH_Descripcion.Text = resources.GetString("CH_Descripcion.Text")
        Me.CH_Descripcion.TextAlign = CType(resources.GetObject("CH_Descripcion.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Descripcion.Width = CType(resources.GetObject("CH_Descripcion.Width"), Integer)
        '
        'IL_Alarmas
        '
        Me.IL_Alarmas.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Alarmas.ImageSize = CType(resources.GetObject("IL_Alarmas.ImageSize"), System.Drawing.Size)
        Me.IL_Alarmas.ImageStream = CType(resources.GetObject("IL_Alarmas.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Alarmas.TransparentColor = System.Drawing.Color.Transparent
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
        'L_Estado
        '
        Me.L_Estado.AccessibleDescription = resources.GetString("L_Estado.AccessibleDescription")
        Me.L_Estado.AccessibleName = resources.GetString("L_Estado.AccessibleName")
        Me.L_Estado.Anchor = CType(resources.GetObject("L_Estado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Estado.AutoSize = CType(resources.GetObject("L_Estado.AutoSize"), Boolean)
        Me.L_Estado.BackColor = System.Drawing.SystemColors.Window
        Me.L_Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Estado.Dock = CType(resources.GetObject("L_Estado.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Estado.Enabled = CType(resources.GetObject("L_Estado.Enabled"), Boolean)
        Me.L_Estado.Font = CType(resources.GetObject("L_Estado.Font"), System.Drawing.Font)
        Me.L_Estado.Image = CType(resources.GetObject("L_Estado.Image"), System.Drawing.Image)
        Me.L_Estado.ImageAlign = CType(resources.GetObject("L_Estado.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Estado.ImageIndex = CType(resources.GetObject("L_Estado.ImageIndex"), Integer)
        Me.L_Estado.ImeMode = CType(resources.GetObject("L_Estado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Estado.Location = CType(resources.GetObject("L_Estado.Location"), System.Drawing.Point)
        Me.L_Estado.Name = "L_Estado"
        Me.L_Estado.RightToLeft = CType(resources.GetObject("L_Estado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Estado.Size = CType(resources.GetObject("L_Estado.Size"), System.Drawing.Size)
        Me.L_Estado.TabIndex = CType(resources.GetObject("L_Estado.TabIndex"), Integer)
        Me.L_Estado.Text = resources.GetString("L_Estado.Text")
        Me.L_Estado.TextAlign = CType(resources.GetObject("L_Estado.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Estado.Visible = CType(resources.GetObject("L_Estado.Visible"), Boolean)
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
        'P_Alarmas
        '
        Me.P_Alarmas.AccessibleDescription = resources.GetString("P_Alarmas.AccessibleDescription")
        Me.P_Alarmas.AccessibleName = resources.GetString("P_Alarmas.AccessibleName")
        Me.P_Alarmas.Anchor = CType(resources.GetObject("P_Alarmas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Alarmas.AutoScroll = CType(resources.GetObject("P_Alarmas.AutoScroll"), Boolean)
        Me.P_Alarmas.AutoScrollMargin = CType(resources.GetObject("P_Alarmas.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Alarmas.AutoScrollMinSize = CType(resources.GetObject("P_Alarmas.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Alarmas.BackColor = System.Drawing.Color.Silver
        Me.P_Alarmas.BackgroundImage = CType(resources.GetObject("P_Alarmas.BackgroundImage"), System.Drawing.Image)
        Me.P_Alarmas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Alarmas.Controls.Add(Me.LV_Alarmas)
        Me.P_Alarmas.Dock = CType(resources.GetObject("P_Alarmas.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Alarmas.Enabled = CType(resources.GetObject("P_Alarmas.Enabled"), Boolean)
        Me.P_Alarmas.Font = CType(resources.GetObject("P_Alarmas.Font"), System.Drawing.Font)
        Me.P_Alarmas.ImeMode = CType(resources.GetObject("P_Alarmas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Alarmas.Location = CType(resources.GetObject("P_Alarmas.Location"), System.Drawing.Point)
        Me.P_Alarmas.Name = "P_Alarmas"
        Me.P_Alarmas.RightToLeft = CType(resources.GetObject("P_Alarmas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Alarmas.Size = CType(resources.GetObject("P_Alarmas.Size"), System.Drawing.Size)
        Me.P_Alarmas.TabIndex = CType(resources.GetObject("P_Alarmas.TabIndex"), Integer)
        Me.P_Alarmas.Text = resources.GetString("P_Alarmas.Text")
        Me.P_Alarmas.Visible = CType(resources.GetObject("P_Alarmas.Visible"), Boolean)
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
        Me.P_ToolBar.Controls.Add(Me.L_Estado)
        Me.P_ToolBar.Controls.Add(Me.L_FTextoEstado)
        Me.P_ToolBar.Controls.Add(Me.L_Maquina)
        Me.P_ToolBar.Controls.Add(Me.L_FTextoMaquina)
        Me.P_ToolBar.Controls.Add(Me.L_FTextoTipo)
        Me.P_ToolBar.Controls.Add(Me.L_FTextoFecha)
        Me.P_ToolBar.Controls.Add(Me.ToolBar)
        Me.P_ToolBar.Controls.Add(Me.L_Tipo)
        Me.P_ToolBar.Controls.Add(Me.L_Fecha)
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
        'L_FTextoEstado
        '
        Me.L_FTextoEstado.AccessibleDescription = resources.GetString("L_FTextoEstado.AccessibleDescription")
        Me.L_FTextoEstado.AccessibleName = resources.GetString("L_FTextoEstado.AccessibleName")
        Me.L_FTextoEstado.Anchor = CType(resources.GetObject("L_FTextoEstado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FTextoEstado.AutoSize = CType(resources.GetObject("L_FTextoEstado.AutoSize"), Boolean)
        Me.L_FTextoEstado.Dock = CType(resources.GetObject("L_FTextoEstado.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FTextoEstado.Enabled = CType(resources.GetObject("L_FTextoEstado.Enabled"), Boolean)
        Me.L_FTextoEstado.Font = CType(resources.GetObject("L_FTextoEstado.Font"), System.Drawing.Font)
        Me.L_FTextoEstado.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_FTextoEstado.Image = CType(resources.GetObject("L_FTextoEstado.Image"), System.Drawing.Image)
        Me.L_FTextoEstado.ImageAlign = CType(resources.GetObject("L_FTextoEstado.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FTextoEstado.ImageIndex = CType(resources.GetObject("L_FTextoEstado.ImageIndex"), Integer)
        Me.L_FTextoEstado.ImeMode = CType(resources.GetObject("L_FTextoEstado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FTextoEstado.Location = CType(resources.GetObject("L_FTextoEstado.Location"), System.Drawing.Point)
        Me.L_FTextoEstado.Name = "L_FTextoEstado"
        Me.L_FTextoEstado.RightToLeft = CType(resources.GetObject("L_FTextoEstado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FTextoEstado.Size = CType(resources.GetObject("L_FTextoEstado.Size"), System.Drawing.Size)
        Me.L_FTextoEstado.TabIndex = CType(resources.GetObject("L_FTextoEstado.TabIndex"), Integer)
        Me.L_FTextoEstado.Text = resources.GetString("L_FTextoEstado.Text")
        Me.L_FTextoEstado.TextAlign = CType(resources.GetObject("L_FTextoEstado.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FTextoEstado.Visible = CType(resources.GetObject("L_FTextoEstado.Visible"), Boolean)
        '
        'L_FTextoMaquina
        '
        Me.L_FTextoMaquina.AccessibleDescription = resources.GetString("L_FTextoMaquina.AccessibleDescription")
        Me.L_FTextoMaquina.AccessibleName = resources.GetString("L_FTextoMaquina.AccessibleName")
        Me.L_FTextoMaquina.Anchor = CType(resources.GetObject("L_FTextoMaquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FTextoMaquina.AutoSize = CType(resources.GetObject("L_FTextoMaquina.AutoSize"), Boolean)
        Me.L_FTextoMaquina.Dock = CType(resources.GetObject("L_FTextoMaquina.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FTextoMaquina.Enabled = CType(resources.GetObject("L_FTextoMaquina.Enabled"), Boolean)
        Me.L_FTextoMaquina.Font = CType(resources.GetObject("L_FTextoMaquina.Font"), System.Drawing.Font)
        Me.L_FTextoMaquina.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_FTextoMaquina.Image = CType(resources.GetObject("L_FTextoMaquina.Image"), System.Drawing.Image)
        Me.L_FTextoMaquina.ImageAlign = CType(resources.GetObject("L_FTextoMaquina.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FTextoMaquina.ImageIndex = CType(resources.GetObject("L_FTextoMaquina.ImageIndex"), Integer)
        Me.L_FTextoMaquina.ImeMode = CType(resources.GetObject("L_FTextoMaquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FTextoMaquina.Location = CType(resources.GetObject("L_FTextoMaquina.Location"), System.Drawing.Point)
        Me.L_FTextoMaquina.Name = "L_FTextoMaquina"
        Me.L_FTextoMaquina.RightToLeft = CType(resources.GetObject("L_FTextoMaquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FTextoMaquina.Size = CType(resources.GetObject("L_FTextoMaquina.Size"), System.Drawing.Size)
        Me.L_FTextoMaquina.TabIndex = CType(resources.GetObject("L_FTextoMaquina.TabIndex"), Integer)
        Me.L_FTextoMaquina.Text = resources.GetString("L_FTextoMaquina.Text")
        Me.L_FTextoMaquina.TextAlign = CType(resources.GetObject("L_FTextoMaquina.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FTextoMaquina.Visible = CType(resources.GetObject("L_FTextoMaquina.Visible"), Boolean)
        '
        'L_FTextoTipo
        '
        Me.L_FTextoTipo.AccessibleDescription = resources.GetString("L_FTextoTipo.AccessibleDescription")
        Me.L_FTextoTipo.AccessibleName = resources.GetString("L_FTextoTipo.AccessibleName")
        Me.L_FTextoTipo.Anchor = CType(resources.GetObject("L_FTextoTipo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FTextoTipo.AutoSize = CType(resources.GetObject("L_FTextoTipo.AutoSize"), Boolean)
        Me.L_FTextoTipo.Dock = CType(resources.GetObject("L_FTextoTipo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FTextoTipo.Enabled = CType(resources.GetObject("L_FTextoTipo.Enabled"), Boolean)
        Me.L_FTextoTipo.Font = CType(resources.GetObject("L_FTextoTipo.Font"), System.Drawing.Font)
        Me.L_FTextoTipo.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_FTextoTipo.Image = CType(resources.GetObject("L_FTextoTipo.Image"), System.Drawing.Image)
        Me.L_FTextoTipo.ImageAlign = CType(resources.GetObject("L_FTextoTipo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FTextoTipo.ImageIndex = CType(resources.GetObject("L_FTextoTipo.ImageIndex"), Integer)
        Me.L_FTextoTipo.ImeMode = CType(resources.GetObject("L_FTextoTipo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FTextoTipo.Location = CType(resources.GetObject("L_FTextoTipo.Location"), System.Drawing.Point)
        Me.L_FTextoTipo.Name = "L_FTextoTipo"
        Me.L_FTextoTipo.RightToLeft = CType(resources.GetObject("L_FTextoTipo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FTextoTipo.Size = CType(resources.GetObject("L_FTextoTipo.Size"), System.Drawing.Size)
        Me.L_FTextoTipo.TabIndex = CType(resources.GetObject("L_FTextoTipo.TabIndex"), Integer)
        Me.L_FTextoTipo.Text = resources.GetString("L_FTextoTipo.Text")
        Me.L_FTextoTipo.TextAlign = CType(resources.GetObject("L_FTextoTipo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FTextoTipo.Visible = CType(resources.GetObject("L_FTextoTipo.Visible"), Boolean)
        '
        'L_FTextoFecha
        '
        Me.L_FTextoFecha.AccessibleDescription = resources.GetString("L_FTextoFecha.AccessibleDescription")
        Me.L_FTextoFecha.AccessibleName = resources.GetString("L_FTextoFecha.AccessibleName")
        Me.L_FTextoFecha.Anchor = CType(resources.GetObject("L_FTextoFecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FTextoFecha.AutoSize = CType(resources.GetObject("L_FTextoFecha.AutoSize"), Boolean)
        Me.L_FTextoFecha.Dock = CType(resources.GetObject("L_FTextoFecha.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FTextoFecha.Enabled = CType(resources.GetObject("L_FTextoFecha.Enabled"), Boolean)
        Me.L_FTextoFecha.Font = CType(resources.GetObject("L_FTextoFecha.Font"), System.Drawing.Font)
        Me.L_FTextoFecha.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_FTextoFecha.Image = CType(resources.GetObject("L_FTextoFecha.Image"), System.Drawing.Image)
        Me.L_FTextoFecha.ImageAlign = CType(resources.GetObject("L_FTextoFecha.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FTextoFecha.ImageIndex = CType(resources.GetObject("L_FTextoFecha.ImageIndex"), Integer)
        Me.L_FTextoFecha.ImeMode = CType(resources.GetObject("L_FTextoFecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FTextoFecha.Location = CType(resources.GetObject("L_FTextoFecha.Location"), System.Drawing.Point)
        Me.L_FTextoFecha.Name = "L_FTextoFecha"
        Me.L_FTextoFecha.RightToLeft = CType(resources.GetObject("L_FTextoFecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FTextoFecha.Size = CType(resources.GetObject("L_FTextoFecha.Size"), System.Drawing.Size)
        Me.L_FTextoFecha.TabIndex = CType(resources.GetObject("L_FTextoFecha.TabIndex"), Integer)
        Me.L_FTextoFecha.Text = resources.GetString("L_FTextoFecha.Text")
        Me.L_FTextoFecha.TextAlign = CType(resources.GetObject("L_FTextoFecha.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FTextoFecha.Visible = CType(resources.GetObject("L_FTextoFecha.Visible"), Boolean)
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
        'P_Botones
        '
        Me.P_Botones.AccessibleDescription = resources.GetString("P_Botones.AccessibleDescription")
        Me.P_Botones.AccessibleName = resources.GetString("P_Botones.AccessibleName")
        Me.P_Botones.Anchor = CType(resources.GetObject("P_Botones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Botones.AutoScroll = CType(resources.GetObject("P_Botones.AutoScroll"), Boolean)
        Me.P_Botones.AutoScrollMargin = CType(resources.GetObject("P_Botones.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Botones.AutoScrollMinSize = CType(resources.GetObject("P_Botones.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Botones.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Botones.BackgroundImage = CType(resources.GetObject("P_Botones.BackgroundImage"), System.Drawing.Image)
        Me.P_Botones.Controls.Add(Me.GB_DetalleAlrMaq)
        Me.P_Botones.Controls.Add(Me.B_Cerrar)
        Me.P_Botones.Controls.Add(Me.B_ReconocerAlarma)
        Me.P_Botones.Controls.Add(Me.B_ReconocerTodas)
        Me.P_Botones.Dock = CType(resources.GetObject("P_Botones.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Botones.Enabled = CType(resources.GetObject("P_Botones.Enabled"), Boolean)
        Me.P_Botones.Font = CType(resources.GetObject("P_Botones.Font"), System.Drawing.Font)
        Me.P_Botones.ImeMode = CType(resources.GetObject("P_Botones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Botones.Location = CType(resources.GetObject("P_Botones.Location"), System.Drawing.Point)
        Me.P_Botones.Name = "P_Botones"
        Me.P_Botones.RightToLeft = CType(resources.GetObject("P_Botones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Botones.Size = CType(resources.GetObject("P_Botones.Size"), System.Drawing.Size)
        Me.P_Botones.TabIndex = CType(resources.GetObject("P_Botones.TabIndex"), Integer)
        Me.P_Botones.Text = resources.GetString("P_Botones.Text")
        Me.P_Botones.Visible = CType(resources.GetObject("P_Botones.Visible"), Boolean)
        '
        'GB_DetalleAlrMaq
        '
        Me.GB_DetalleAlrMaq.AccessibleDescription = resources.GetString("GB_DetalleAlrMaq.AccessibleDescription")
        Me.GB_DetalleAlrMaq.AccessibleName = resources.GetString("GB_DetalleAlrMaq.AccessibleName")
        Me.GB_DetalleAlrMaq.Anchor = CType(resources.GetObject("GB_DetalleAlrMaq.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_DetalleAlrMaq.BackgroundImage = CType(resources.GetObject("GB_DetalleAlrMaq.BackgroundImage"), System.Drawing.Image)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.TB_AlrComentarios)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.TB_AlrUsuario)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.L_AlrComentarios)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.L_AlrUsuario)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.TB_AlrMaqValor)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.TB_AlrMaqNivel)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.TB_AlrMaqVariable)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.TB_AlrMaqMaquina)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.TB_AlrFecha)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.TB_AlrInstInstrumento)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.TB_AlrInstSensor)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.TB_AlrInstFalla)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.L_AlrMaqMaquina)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.L_AlrMaqVariable)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.L_AlrMaqNivel)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.L_AlrFecha)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.L_AlrInstInstrumento)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.L_AlrInstSensor)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.L_AlrInstFalla)
        Me.GB_DetalleAlrMaq.Controls.Add(Me.L_AlrMaqValor)
        Me.GB_DetalleAlrMaq.Dock = CType(resources.GetObject("GB_DetalleAlrMaq.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_DetalleAlrMaq.Enabled = CType(resources.GetObject("GB_DetalleAlrMaq.Enabled"), Boolean)
        Me.GB_DetalleAlrMaq.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_DetalleAlrMaq.Font = CType(resources.GetObject("GB_DetalleAlrMaq.Font"), System.Drawing.Font)
        Me.GB_DetalleAlrMaq.ImeMode = CType(resources.GetObject("GB_DetalleAlrMaq.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_DetalleAlrMaq.Location = CType(resources.GetObject("GB_DetalleAlrMaq.Location"), System.Drawing.Point)
        Me.GB_DetalleAlrMaq.Name = "GB_DetalleAlrMaq"
        Me.GB_DetalleAlrMaq.RightToLeft = CType(resources.GetObject("GB_DetalleAlrMaq.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_DetalleAlrMaq.Size = CType(resources.GetObject("GB_DetalleAlrMaq.Size"), System.Drawing.Size)
        Me.GB_DetalleAlrMaq.TabIndex = CType(resources.GetObject("GB_DetalleAlrMaq.TabIndex"), Integer)
        Me.GB_DetalleAlrMaq.TabStop = False
        Me.GB_DetalleAlrMaq.Text = resources.GetString("GB_DetalleAlrMaq.Text")
        Me.GB_DetalleAlrMaq.Visible = CType(resources.GetObject("GB_DetalleAlrMaq.Visible"), Boolean)
        '
        'TB_AlrComentarios
        '
        Me.TB_AlrComentarios.AccessibleDescription = resources.GetString("TB_AlrComentarios.AccessibleDescription")
        Me.TB_AlrComentarios.AccessibleName = resources.GetString("TB_AlrComentarios.AccessibleName")
        Me.TB_AlrComentarios.Anchor = CType(resources.GetObject("TB_AlrComentarios.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_AlrComentarios.AutoSize = CType(resources.GetObject("TB_AlrComentarios.AutoSize"), Boolean)
        Me.TB_AlrComentarios.BackgroundImage = CType(resources.GetObject("TB_AlrComentarios.BackgroundImage"), System.Drawing.Image)
        Me.TB_AlrComentarios.Dock = CType(resources.GetObject("TB_AlrComentarios.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_AlrComentarios.Enabled = CType(resources.GetObject("TB_AlrComentarios.Enabled"), Boolean)
        Me.TB_AlrComentarios.Font = CType(resources.GetObject("TB_AlrComentarios.Font"), System.Drawing.Font)
        Me.TB_AlrComentarios.ImeMode = CType(resources.GetObject("TB_AlrComentarios.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_AlrComentarios.Location = CType(resources.GetObject("TB_AlrComentarios.Location"), System.Drawing.Point)
        Me.TB_AlrComentarios.MaxLength = CType(resources.GetObject("TB_AlrComentarios.MaxLength"), Integer)
        Me.TB_AlrComentarios.Multiline = CType(resources.GetObject("TB_AlrComentarios.Multiline"), Boolean)
        Me.TB_AlrComentarios.Name = "TB_AlrComentarios"
        Me.TB_AlrComentarios.PasswordChar = CType(resources.GetObject("TB_AlrComentarios.PasswordChar"), Char)
        Me.TB_AlrComentarios.ReadOnly = True
        Me.TB_AlrComentarios.RightToLeft = CType(resources.GetObject("TB_AlrComentarios.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_AlrComentarios.ScrollBars = CType(resources.GetObject("TB_AlrComentarios.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_AlrComentarios.Size = CType(resources.GetObject("TB_AlrComentarios.Size"), System.Drawing.Size)
        Me.TB_AlrComentarios.TabIndex = CType(resources.GetObject("TB_AlrComentarios.TabIndex"), Integer)
        Me.TB_AlrComentarios.Text = resources.GetString("TB_AlrComentarios.Text")
        Me.TB_AlrComentarios.TextAlign = CType(resources.GetObject("TB_AlrComentarios.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_AlrComentarios.Visible = CType(resources.GetObject("TB_AlrComentarios.Visible"), Boolean)
        Me.TB_AlrComentarios.WordWrap = CType(resources.GetObject("TB_AlrComentarios.WordWrap"), Boolean)
        '
        'TB_AlrUsuario
        '
        Me.TB_AlrUsuario.AccessibleDescription = resources.GetString("TB_AlrUsuario.AccessibleDescription")
        Me.TB_AlrUsuario.AccessibleName = resources.GetString("TB_AlrUsuario.AccessibleName")
        Me.TB_AlrUsuario.Anchor = CType(resources.GetObject("TB_AlrUsuario.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_AlrUsuario.AutoSize = CType(resources.GetObject("TB_AlrUsuario.AutoSize"), Boolean)
        Me.TB_AlrUsuario.BackgroundImage = CType(resources.GetObject("TB_AlrUsuario.BackgroundImage"), System.Drawing.Image)
        Me.TB_AlrUsuario.Dock = CType(resources.GetObject("TB_AlrUsuario.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_AlrUsuario.Enabled = CType(resources.GetObject("TB_AlrUsuario.Enabled"), Boolean)
        Me.TB_AlrUsuario.Font = CType(resources.GetObject("TB_AlrUsuario.Font"), System.Drawing.Font)
        Me.TB_AlrUsuario.ImeMode = CType(resources.GetObject("TB_AlrUsuario.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_AlrUsuario.Location = CType(resources.GetObject("TB_AlrUsuario.Location"), System.Drawing.Point)
        Me.TB_AlrUsuario.MaxLength = CType(resources.GetObject("TB_AlrUsuario.MaxLength"), Integer)
        Me.TB_AlrUsuario.Multiline = CType(resources.GetObject("TB_AlrUsuario.Multiline"), Boolean)
        Me.TB_AlrUsuario.Name = "TB_AlrUsuario"
        Me.TB_AlrUsuario.PasswordChar = CType(resources.GetObject("TB_AlrUsuario.PasswordChar"), Char)
        Me.TB_AlrUsuario.ReadOnly = True
        Me.TB_AlrUsuario.RightToLeft = CType(resources.GetObject("TB_AlrUsuario.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_AlrUsuario.ScrollBars = CType(resources.GetObject("TB_AlrUsuario.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_AlrUsuario.Size = CType(resources.GetObject("TB_AlrUsuario.Size"), System.Drawing.Size)
        Me.TB_AlrUsuario.TabIndex = CType(resources.GetObject("TB_AlrUsuario.TabIndex"), Integer)
        Me.TB_AlrUsuario.Text = resources.GetString("TB_AlrUsuario.Text")
        Me.TB_AlrUsuario.TextAlign = CType(resources.GetObject("TB_AlrUsuario.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_AlrUsuario.Visible = CType(resources.GetObject("TB_AlrUsuario.Visible"), Boolean)
        Me.TB_AlrUsuario.WordWrap = CType(resources.GetObject("TB_AlrUsuario.WordWrap"), Boolean)
        '
        'L_AlrComentarios
        '
        Me.L_AlrComentarios.AccessibleDescription = resources.GetString("L_AlrComentarios.AccessibleDescription")
        Me.L_AlrComentarios.AccessibleName = resources.GetString("L_AlrComentarios.AccessibleName")
        Me.L_AlrComentarios.Anchor = CType(resources.GetObject("L_AlrComentarios.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlrComentarios.AutoSize = CType(resources.GetObject("L_AlrComentarios.AutoSize"), Boolean)
        Me.L_AlrComentarios.Dock = CType(resources.GetObject("L_AlrComentarios.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlrComentarios.Enabled = CType(resources.GetObject("L_AlrComentarios.Enabled"), Boolean)
        Me.L_AlrComentarios.Font = CType(resources.GetObject("L_AlrComentarios.Font"), System.Drawing.Font)
        Me.L_AlrComentarios.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_AlrComentarios.Image = CType(resources.GetObject("L_AlrComentarios.Image"), System.Drawing.Image)
        Me.L_AlrComentarios.ImageAlign = CType(resources.GetObject("L_AlrComentarios.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrComentarios.ImageIndex = CType(resources.GetObject("L_AlrComentarios.ImageIndex"), Integer)
        Me.L_AlrComentarios.ImeMode = CType(resources.GetObject("L_AlrComentarios.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlrComentarios.Location = CType(resources.GetObject("L_AlrComentarios.Location"), System.Drawing.Point)
        Me.L_AlrComentarios.Name = "L_AlrComentarios"
        Me.L_AlrComentarios.RightToLeft = CType(resources.GetObject("L_AlrComentarios.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlrComentarios.Size = CType(resources.GetObject("L_AlrComentarios.Size"), System.Drawing.Size)
        Me.L_AlrComentarios.TabIndex = CType(resources.GetObject("L_AlrComentarios.TabIndex"), Integer)
        Me.L_AlrComentarios.Text = resources.GetString("L_AlrComentarios.Text")
        Me.L_AlrComentarios.TextAlign = CType(resources.GetObject("L_AlrComentarios.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrComentarios.Visible = CType(resources.GetObject("L_AlrComentarios.Visible"), Boolean)
        '
        'L_AlrUsuario
        '
        Me.L_AlrUsuario.AccessibleDescription = resources.GetString("L_AlrUsuario.AccessibleDescription")
        Me.L_AlrUsuario.AccessibleName = resources.GetString("L_AlrUsuario.AccessibleName")
        Me.L_AlrUsuario.Anchor = CType(resources.GetObject("L_AlrUsuario.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlrUsuario.AutoSize = CType(resources.GetObject("L_AlrUsuario.AutoSize"), Boolean)
        Me.L_AlrUsuario.Dock = CType(resources.GetObject("L_AlrUsuario.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlrUsuario.Enabled = CType(resources.GetObject("L_AlrUsuario.Enabled"), Boolean)
        Me.L_AlrUsuario.Font = CType(resources.GetObject("L_AlrUsuario.Font"), System.Drawing.Font)
        Me.L_AlrUsuario.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_AlrUsuario.Image = CType(resources.GetObject("L_AlrUsuario.Image"), System.Drawing.Image)
        Me.L_AlrUsuario.ImageAlign = CType(resources.GetObject("L_AlrUsuario.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrUsuario.ImageIndex = CType(resources.GetObject("L_AlrUsuario.ImageIndex"), Integer)
        Me.L_AlrUsuario.ImeMode = CType(resources.GetObject("L_AlrUsuario.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlrUsuario.Location = CType(resources.GetObject("L_AlrUsuario.Location"), System.Drawing.Point)
        Me.L_AlrUsuario.Name = "L_AlrUsuario"
        Me.L_AlrUsuario.RightToLeft = CType(resources.GetObject("L_AlrUsuario.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlrUsuario.Size = CType(resources.GetObject("L_AlrUsuario.Size"), System.Drawing.Size)
        Me.L_AlrUsuario.TabIndex = CType(resources.GetObject("L_AlrUsuario.TabIndex"), Integer)
        Me.L_AlrUsuario.Text = resources.GetString("L_AlrUsuario.Text")
        Me.L_AlrUsuario.TextAlign = CType(resources.GetObject("L_AlrUsuario.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrUsuario.Visible = CType(resources.GetObject("L_AlrUsuario.Visible"), Boolean)
        '
        'TB_AlrMaqValor
        '
        Me.TB_AlrMaqValor.AccessibleDescription = resources.GetString("TB_AlrMaqValor.AccessibleDescription")
        Me.TB_AlrMaqValor.AccessibleName = resources.GetString("TB_AlrMaqValor.AccessibleName")
        Me.TB_AlrMaqValor.Anchor = CType(resources.GetObject("TB_AlrMaqValor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_AlrMaqValor.AutoSize = CType(resources.GetObject("TB_AlrMaqValor.AutoSize"), Boolean)
        Me.TB_AlrMaqValor.BackgroundImage = CType(resources.GetObject("TB_AlrMaqValor.BackgroundImage"), System.Drawing.Image)
        Me.TB_AlrMaqValor.Dock = CType(resources.GetObject("TB_AlrMaqValor.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_AlrMaqValor.Enabled = CType(resources.GetObject("TB_AlrMaqValor.Enabled"), Boolean)
        Me.TB_AlrMaqValor.Font = CType(resources.GetObject("TB_AlrMaqValor.Font"), System.Drawing.Font)
        Me.TB_AlrMaqValor.ImeMode = CType(resources.GetObject("TB_AlrMaqValor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_AlrMaqValor.Location = CType(resources.GetObject("TB_AlrMaqValor.Location"), System.Drawing.Point)
        Me.TB_AlrMaqValor.MaxLength = CType(resources.GetObject("TB_AlrMaqValor.MaxLength"), Integer)
        Me.TB_AlrMaqValor.Multiline = CType(resources.GetObject("TB_AlrMaqValor.Multiline"), Boolean)
        Me.TB_AlrMaqValor.Name = "TB_AlrMaqValor"
        Me.TB_AlrMaqValor.PasswordChar = CType(resources.GetObject("TB_AlrMaqValor.PasswordChar"), Char)
        Me.TB_AlrMaqValor.ReadOnly = True
        Me.TB_AlrMaqValor.RightToLeft = CType(resources.GetObject("TB_AlrMaqValor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_AlrMaqValor.ScrollBars = CType(resources.GetObject("TB_AlrMaqValor.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_AlrMaqValor.Size = CType(resources.GetObject("TB_AlrMaqValor.Size"), System.Drawing.Size)
        Me.TB_AlrMaqValor.TabIndex = CType(resources.GetObject("TB_AlrMaqValor.TabIndex"), Integer)
        Me.TB_AlrMaqValor.Text = resources.GetString("TB_AlrMaqValor.Text")
        Me.TB_AlrMaqValor.TextAlign = CType(resources.GetObject("TB_AlrMaqValor.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_AlrMaqValor.Visible = CType(resources.GetObject("TB_AlrMaqValor.Visible"), Boolean)
        Me.TB_AlrMaqValor.WordWrap = CType(resources.GetObject("TB_AlrMaqValor.WordWrap"), Boolean)
        '
        'TB_AlrMaqNivel
        '
        Me.TB_AlrMaqNivel.AccessibleDescription = resources.GetString("TB_AlrMaqNivel.AccessibleDescription")
        Me.TB_AlrMaqNivel.AccessibleName = resources.GetString("TB_AlrMaqNivel.AccessibleName")
        Me.TB_AlrMaqNivel.Anchor = CType(resources.GetObject("TB_AlrMaqNivel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_AlrMaqNivel.AutoSize = CType(resources.GetObject("TB_AlrMaqNivel.AutoSize"), Boolean)
        Me.TB_AlrMaqNivel.BackgroundImage = CType(resources.GetObject("TB_AlrMaqNivel.BackgroundImage"), System.Drawing.Image)
        Me.TB_AlrMaqNivel.Dock = CType(resources.GetObject("TB_AlrMaqNivel.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_AlrMaqNivel.Enabled = CType(resources.GetObject("TB_AlrMaqNivel.Enabled"), Boolean)
        Me.TB_AlrMaqNivel.Font = CType(resources.GetObject("TB_AlrMaqNivel.Font"), System.Drawing.Font)
        Me.TB_AlrMaqNivel.ImeMode = CType(resources.GetObject("TB_AlrMaqNivel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_AlrMaqNivel.Location = CType(resources.GetObject("TB_AlrMaqNivel.Location"), System.Drawing.Point)
        Me.TB_AlrMaqNivel.MaxLength = CType(resources.GetObject("TB_AlrMaqNivel.MaxLength"), Integer)
        Me.TB_AlrMaqNivel.Multiline = CType(resources.GetObject("TB_AlrMaqNivel.Multiline"), Boolean)
        Me.TB_AlrMaqNivel.Name = "TB_AlrMaqNivel"
        Me.TB_AlrMaqNivel.PasswordChar = CType(resources.GetObject("TB_AlrMaqNivel.PasswordChar"), Char)
        Me.TB_AlrMaqNivel.ReadOnly = True
        Me.TB_AlrMaqNivel.RightToLeft = CType(resources.GetObject("TB_AlrMaqNivel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_AlrMaqNivel.ScrollBars = CType(resources.GetObject("TB_AlrMaqNivel.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_AlrMaqNivel.Size = CType(resources.GetObject("TB_AlrMaqNivel.Size"), System.Drawing.Size)
        Me.TB_AlrMaqNivel.TabIndex = CType(resources.GetObject("TB_AlrMaqNivel.TabIndex"), Integer)
        Me.TB_AlrMaqNivel.Text = resources.GetString("TB_AlrMaqNivel.Text")
        Me.TB_AlrMaqNivel.TextAlign = CType(resources.GetObject("TB_AlrMaqNivel.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_AlrMaqNivel.Visible = CType(resources.GetObject("TB_AlrMaqNivel.Visible"), Boolean)
        Me.TB_AlrMaqNivel.WordWrap = CType(resources.GetObject("TB_AlrMaqNivel.WordWrap"), Boolean)
        '
        'TB_AlrMaqVariable
        '
        Me.TB_AlrMaqVariable.AccessibleDescription = resources.GetString("TB_AlrMaqVariable.AccessibleDescription")
        Me.TB_AlrMaqVariable.AccessibleName = resources.GetString("TB_AlrMaqVariable.AccessibleName")
        Me.TB_AlrMaqVariable.Anchor = CType(resources.GetObject("TB_AlrMaqVariable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_AlrMaqVariable.AutoSize = CType(resources.GetObject("TB_AlrMaqVariable.AutoSize"), Boolean)
        Me.TB_AlrMaqVariable.BackgroundImage = CType(resources.GetObject("TB_AlrMaqVariable.BackgroundImage"), System.Drawing.Image)
        Me.TB_AlrMaqVariable.Dock = CType(resources.GetObject("TB_AlrMaqVariable.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_AlrMaqVariable.Enabled = CType(resources.GetObject("TB_AlrMaqVariable.Enabled"), Boolean)
        Me.TB_AlrMaqVariable.Font = CType(resources.GetObject("TB_AlrMaqVariable.Font"), System.Drawing.Font)
        Me.TB_AlrMaqVariable.ImeMode = CType(resources.GetObject("TB_AlrMaqVariable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_AlrMaqVariable.Location = CType(resources.GetObject("TB_AlrMaqVariable.Location"), System.Drawing.Point)
        Me.TB_AlrMaqVariable.MaxLength = CType(resources.GetObject("TB_AlrMaqVariable.MaxLength"), Integer)
        Me.TB_AlrMaqVariable.Multiline = CType(resources.GetObject("TB_AlrMaqVariable.Multiline"), Boolean)
        Me.TB_AlrMaqVariable.Name = "TB_AlrMaqVariable"
        Me.TB_AlrMaqVariable.PasswordChar = CType(resources.GetObject("TB_AlrMaqVariable.PasswordChar"), Char)
        Me.TB_AlrMaqVariable.ReadOnly = True
        Me.TB_AlrMaqVariable.RightToLeft = CType(resources.GetObject("TB_AlrMaqVariable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_AlrMaqVariable.ScrollBars = CType(resources.GetObject("TB_AlrMaqVariable.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_AlrMaqVariable.Size = CType(resources.GetObject("TB_AlrMaqVariable.Size"), System.Drawing.Size)
        Me.TB_AlrMaqVariable.TabIndex = CType(resources.GetObject("TB_AlrMaqVariable.TabIndex"), Integer)
        Me.TB_AlrMaqVariable.Text = resources.GetString("TB_AlrMaqVariable.Text")
        Me.TB_AlrMaqVariable.TextAlign = CType(resources.GetObject("TB_AlrMaqVariable.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_AlrMaqVariable.Visible = CType(resources.GetObject("TB_AlrMaqVariable.Visible"), Boolean)
        Me.TB_AlrMaqVariable.WordWrap = CType(resources.GetObject("TB_AlrMaqVariable.WordWrap"), Boolean)
        '
        'TB_AlrMaqMaquina
        '
        Me.TB_AlrMaqMaquina.AccessibleDescription = resources.GetString("TB_AlrMaqMaquina.AccessibleDescription")
        Me.TB_AlrMaqMaquina.AccessibleName = resources.GetString("TB_AlrMaqMaquina.AccessibleName")
        Me.TB_AlrMaqMaquina.Anchor = CType(resources.GetObject("TB_AlrMaqMaquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_AlrMaqMaquina.AutoSize = CType(resources.GetObject("TB_AlrMaqMaquina.AutoSize"), Boolean)
        Me.TB_AlrMaqMaquina.BackgroundImage = CType(resources.GetObject("TB_AlrMaqMaquina.BackgroundImage"), System.Drawing.Image)
        Me.TB_AlrMaqMaquina.Dock = CType(resources.GetObject("TB_AlrMaqMaquina.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_AlrMaqMaquina.Enabled = CType(resources.GetObject("TB_AlrMaqMaquina.Enabled"), Boolean)
        Me.TB_AlrMaqMaquina.Font = CType(resources.GetObject("TB_AlrMaqMaquina.Font"), System.Drawing.Font)
        Me.TB_AlrMaqMaquina.ImeMode = CType(resources.GetObject("TB_AlrMaqMaquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_AlrMaqMaquina.Location = CType(resources.GetObject("TB_AlrMaqMaquina.Location"), System.Drawing.Point)
        Me.TB_AlrMaqMaquina.MaxLength = CType(resources.GetObject("TB_AlrMaqMaquina.MaxLength"), Integer)
        Me.TB_AlrMaqMaquina.Multiline = CType(resources.GetObject("TB_AlrMaqMaquina.Multiline"), Boolean)
        Me.TB_AlrMaqMaquina.Name = "TB_AlrMaqMaquina"
        Me.TB_AlrMaqMaquina.PasswordChar = CType(resources.GetObject("TB_AlrMaqMaquina.PasswordChar"), Char)
        Me.TB_AlrMaqMaquina.ReadOnly = True
        Me.TB_AlrMaqMaquina.RightToLeft = CType(resources.GetObject("TB_AlrMaqMaquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_AlrMaqMaquina.ScrollBars = CType(resources.GetObject("TB_AlrMaqMaquina.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_AlrMaqMaquina.Size = CType(resources.GetObject("TB_AlrMaqMaquina.Size"), System.Drawing.Size)
        Me.TB_AlrMaqMaquina.TabIndex = CType(resources.GetObject("TB_AlrMaqMaquina.TabIndex"), Integer)
        Me.TB_AlrMaqMaquina.Text = resources.GetString("TB_AlrMaqMaquina.Text")
        Me.TB_AlrMaqMaquina.TextAlign = CType(resources.GetObject("TB_AlrMaqMaquina.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_AlrMaqMaquina.Visible = CType(resources.GetObject("TB_AlrMaqMaquina.Visible"), Boolean)
        Me.TB_AlrMaqMaquina.WordWrap = CType(resources.GetObject("TB_AlrMaqMaquina.WordWrap"), Boolean)
        '
        'TB_AlrFecha
        '
        Me.TB_AlrFecha.AccessibleDescription = resources.GetString("TB_AlrFecha.AccessibleDescription")
        Me.TB_AlrFecha.AccessibleName = resources.GetString("TB_AlrFecha.AccessibleName")
        Me.TB_AlrFecha.Anchor = CType(resources.GetObject("TB_AlrFecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_AlrFecha.AutoSize = CType(resources.GetObject("TB_AlrFecha.AutoSize"), Boolean)
        Me.TB_AlrFecha.BackgroundImage = CType(resources.GetObject("TB_AlrFecha.BackgroundImage"), System.Drawing.Image)
        Me.TB_AlrFecha.Dock = CType(resources.GetObject("TB_AlrFecha.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_AlrFecha.Enabled = CType(resources.GetObject("TB_AlrFecha.Enabled"), Boolean)
        Me.TB_AlrFecha.Font = CType(resources.GetObject("TB_AlrFecha.Font"), System.Drawing.Font)
        Me.TB_AlrFecha.ImeMode = CType(resources.GetObject("TB_AlrFecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_AlrFecha.Location = CType(resources.GetObject("TB_AlrFecha.Location"), System.Drawing.Point)
        Me.TB_AlrFecha.MaxLength = CType(resources.GetObject("TB_AlrFecha.MaxLength"), Integer)
        Me.TB_AlrFecha.Multiline = CType(resources.GetObject("TB_AlrFecha.Multiline"), Boolean)
        Me.TB_AlrFecha.Name = "TB_AlrFecha"
        Me.TB_AlrFecha.PasswordChar = CType(resources.GetObject("TB_AlrFecha.PasswordChar"), Char)
        Me.TB_AlrFecha.ReadOnly = True
        Me.TB_AlrFecha.RightToLeft = CType(resources.GetObject("TB_AlrFecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_AlrFecha.ScrollBars = CType(resources.GetObject("TB_AlrFecha.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_AlrFecha.Size = CType(resources.GetObject("TB_AlrFecha.Size"), System.Drawing.Size)
        Me.TB_AlrFecha.TabIndex = CType(resources.GetObject("TB_AlrFecha.TabIndex"), Integer)
        Me.TB_AlrFecha.Text = resources.GetString("TB_AlrFecha.Text")
        Me.TB_AlrFecha.TextAlign = CType(resources.GetObject("TB_AlrFecha.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_AlrFecha.Visible = CType(resources.GetObject("TB_AlrFecha.Visible"), Boolean)
        Me.TB_AlrFecha.WordWrap = CType(resources.GetObject("TB_AlrFecha.WordWrap"), Boolean)
        '
        'TB_AlrInstInstrumento
        '
        Me.TB_AlrInstInstrumento.AccessibleDescription = resources.GetString("TB_AlrInstInstrumento.AccessibleDescription")
        Me.TB_AlrInstInstrumento.AccessibleName = resources.GetString("TB_AlrInstInstrumento.AccessibleName")
        Me.TB_AlrInstInstrumento.Anchor = CType(resources.GetObject("TB_AlrInstInstrumento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_AlrInstInstrumento.AutoSize = CType(resources.GetObject("TB_AlrInstInstrumento.AutoSize"), Boolean)
        Me.TB_AlrInstInstrumento.BackgroundImage = CType(resources.GetObject("TB_AlrInstInstrumento.BackgroundImage"), System.Drawing.Image)
        Me.TB_AlrInstInstrumento.Dock = CType(resources.GetObject("TB_AlrInstInstrumento.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_AlrInstInstrumento.Enabled = CType(resources.GetObject("TB_AlrInstInstrumento.Enabled"), Boolean)
        Me.TB_AlrInstInstrumento.Font = CType(resources.GetObject("TB_AlrInstInstrumento.Font"), System.Drawing.Font)
        Me.TB_AlrInstInstrumento.ImeMode = CType(resources.GetObject("TB_AlrInstInstrumento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_AlrInstInstrumento.Location = CType(resources.GetObject("TB_AlrInstInstrumento.Location"), System.Drawing.Point)
        Me.TB_AlrInstInstrumento.MaxLength = CType(resources.GetObject("TB_AlrInstInstrumento.MaxLength"), Integer)
        Me.TB_AlrInstInstrumento.Multiline = CType(resources.GetObject("TB_AlrInstInstrumento.Multiline"), Boolean)
        Me.TB_AlrInstInstrumento.Name = "TB_AlrInstInstrumento"
        Me.TB_AlrInstInstrumento.PasswordChar = CType(resources.GetObject("TB_AlrInstInstrumento.PasswordChar"), Char)
        Me.TB_AlrInstInstrumento.ReadOnly = True
        Me.TB_AlrInstInstrumento.RightToLeft = CType(resources.GetObject("TB_AlrInstInstrumento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_AlrInstInstrumento.ScrollBars = CType(resources.GetObject("TB_AlrInstInstrumento.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_AlrInstInstrumento.Size = CType(resources.GetObject("TB_AlrInstInstrumento.Size"), System.Drawing.Size)
        Me.TB_AlrInstInstrumento.TabIndex = CType(resources.GetObject("TB_AlrInstInstrumento.TabIndex"), Integer)
        Me.TB_AlrInstInstrumento.Text = resources.GetString("TB_AlrInstInstrumento.Text")
        Me.TB_AlrInstInstrumento.TextAlign = CType(resources.GetObject("TB_AlrInstInstrumento.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_AlrInstInstrumento.Visible = CType(resources.GetObject("TB_AlrInstInstrumento.Visible"), Boolean)
        Me.TB_AlrInstInstrumento.WordWrap = CType(resources.GetObject("TB_AlrInstInstrumento.WordWrap"), Boolean)
        '
        'TB_AlrInstSensor
        '
        Me.TB_AlrInstSensor.AccessibleDescription = resources.GetString("TB_AlrInstSensor.AccessibleDescription")
        Me.TB_AlrInstSensor.AccessibleName = resources.GetString("TB_AlrInstSensor.AccessibleName")
        Me.TB_AlrInstSensor.Anchor = CType(resources.GetObject("TB_AlrInstSensor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_AlrInstSensor.AutoSize = CType(resources.GetObject("TB_AlrInstSensor.AutoSize"), Boolean)
        Me.TB_AlrInstSensor.BackgroundImage = CType(resources.GetObject("TB_AlrInstSensor.BackgroundImage"), System.Drawing.Image)
        Me.TB_AlrInstSensor.Dock = CType(resources.GetObject("TB_AlrInstSensor.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_AlrInstSensor.Enabled = CType(resources.GetObject("TB_AlrInstSensor.Enabled"), Boolean)
        Me.TB_AlrInstSensor.Font = CType(resources.GetObject("TB_AlrInstSensor.Font"), System.Drawing.Font)
        Me.TB_AlrInstSensor.ImeMode = CType(resources.GetObject("TB_AlrInstSensor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_AlrInstSensor.Location = CType(resources.GetObject("TB_AlrInstSensor.Location"), System.Drawing.Point)
        Me.TB_AlrInstSensor.MaxLength = CType(resources.GetObject("TB_AlrInstSensor.MaxLength"), Integer)
        Me.TB_AlrInstSensor.Multiline = CType(resources.GetObject("TB_AlrInstSensor.Multiline"), Boolean)
        Me.TB_AlrInstSensor.Name = "TB_AlrInstSensor"
        Me.TB_AlrInstSensor.PasswordChar = CType(resources.GetObject("TB_AlrInstSensor.PasswordChar"), Char)
        Me.TB_AlrInstSensor.ReadOnly = True
        Me.TB_AlrInstSensor.RightToLeft = CType(resources.GetObject("TB_AlrInstSensor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_AlrInstSensor.ScrollBars = CType(resources.GetObject("TB_AlrInstSensor.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_AlrInstSensor.Size = CType(resources.GetObject("TB_AlrInstSensor.Size"), System.Drawing.Size)
        Me.TB_AlrInstSensor.TabIndex = CType(resources.GetObject("TB_AlrInstSensor.TabIndex"), Integer)
        Me.TB_AlrInstSensor.Text = resources.GetString("TB_AlrInstSensor.Text")
        Me.TB_AlrInstSensor.TextAlign = CType(resources.GetObject("TB_AlrInstSensor.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_AlrInstSensor.Visible = CType(resources.GetObject("TB_AlrInstSensor.Visible"), Boolean)
        Me.TB_AlrInstSensor.WordWrap = CType(resources.GetObject("TB_AlrInstSensor.WordWrap"), Boolean)
        '
        'TB_AlrInstFalla
        '
        Me.TB_AlrInstFalla.AccessibleDescription = resources.GetString("TB_AlrInstFalla.AccessibleDescription")
        Me.TB_AlrInstFalla.AccessibleName = resources.GetString("TB_AlrInstFalla.AccessibleName")
        Me.TB_AlrInstFalla.Anchor = CType(resources.GetObject("TB_AlrInstFalla.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_AlrInstFalla.AutoSize = CType(resources.GetObject("TB_AlrInstFalla.AutoSize"), Boolean)
        Me.TB_AlrInstFalla.BackgroundImage = CType(resources.GetObject("TB_AlrInstFalla.BackgroundImage"), System.Drawing.Image)
        Me.TB_AlrInstFalla.Dock = CType(resources.GetObject("TB_AlrInstFalla.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_AlrInstFalla.Enabled = CType(resources.GetObject("TB_AlrInstFalla.Enabled"), Boolean)
        Me.TB_AlrInstFalla.Font = CType(resources.GetObject("TB_AlrInstFalla.Font"), System.Drawing.Font)
        Me.TB_AlrInstFalla.ImeMode = CType(resources.GetObject("TB_AlrInstFalla.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_AlrInstFalla.Location = CType(resources.GetObject("TB_AlrInstFalla.Location"), System.Drawing.Point)
        Me.TB_AlrInstFalla.MaxLength = CType(resources.GetObject("TB_AlrInstFalla.MaxLength"), Integer)
        Me.TB_AlrInstFalla.Multiline = CType(resources.GetObject("TB_AlrInstFalla.Multiline"), Boolean)
        Me.TB_AlrInstFalla.Name = "TB_AlrInstFalla"
        Me.TB_AlrInstFalla.PasswordChar = CType(resources.GetObject("TB_AlrInstFalla.PasswordChar"), Char)
        Me.TB_AlrInstFalla.ReadOnly = True
        Me.TB_AlrInstFalla.RightToLeft = CType(resources.GetObject("TB_AlrInstFalla.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_AlrInstFalla.ScrollBars = CType(resources.GetObject("TB_AlrInstFalla.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_AlrInstFalla.Size = CType(resources.GetObject("TB_AlrInstFalla.Size"), System.Drawing.Size)
        Me.TB_AlrInstFalla.TabIndex = CType(resources.GetObject("TB_AlrInstFalla.TabIndex"), Integer)
        Me.TB_AlrInstFalla.Text = resources.GetString("TB_AlrInstFalla.Text")
        Me.TB_AlrInstFalla.TextAlign = CType(resources.GetObject("TB_AlrInstFalla.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_AlrInstFalla.Visible = CType(resources.GetObject("TB_AlrInstFalla.Visible"), Boolean)
        Me.TB_AlrInstFalla.WordWrap = CType(resources.GetObject("TB_AlrInstFalla.WordWrap"), Boolean)
        '
        'L_AlrMaqMaquina
        '
        Me.L_AlrMaqMaquina.AccessibleDescription = resources.GetString("L_AlrMaqMaquina.AccessibleDescription")
        Me.L_AlrMaqMaquina.AccessibleName = resources.GetString("L_AlrMaqMaquina.AccessibleName")
        Me.L_AlrMaqMaquina.Anchor = CType(resources.GetObject("L_AlrMaqMaquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlrMaqMaquina.AutoSize = CType(resources.GetObject("L_AlrMaqMaquina.AutoSize"), Boolean)
        Me.L_AlrMaqMaquina.Dock = CType(resources.GetObject("L_AlrMaqMaquina.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlrMaqMaquina.Enabled = CType(resources.GetObject("L_AlrMaqMaquina.Enabled"), Boolean)
        Me.L_AlrMaqMaquina.Font = CType(resources.GetObject("L_AlrMaqMaquina.Font"), System.Drawing.Font)
        Me.L_AlrMaqMaquina.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_AlrMaqMaquina.Image = CType(resources.GetObject("L_AlrMaqMaquina.Image"), System.Drawing.Image)
        Me.L_AlrMaqMaquina.ImageAlign = CType(resources.GetObject("L_AlrMaqMaquina.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrMaqMaquina.ImageIndex = CType(resources.GetObject("L_AlrMaqMaquina.ImageIndex"), Integer)
        Me.L_AlrMaqMaquina.ImeMode = CType(resources.GetObject("L_AlrMaqMaquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlrMaqMaquina.Location = CType(resources.GetObject("L_AlrMaqMaquina.Location"), System.Drawing.Point)
        Me.L_AlrMaqMaquina.Name = "L_AlrMaqMaquina"
        Me.L_AlrMaqMaquina.RightToLeft = CType(resources.GetObject("L_AlrMaqMaquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlrMaqMaquina.Size = CType(resources.GetObject("L_AlrMaqMaquina.Size"), System.Drawing.Size)
        Me.L_AlrMaqMaquina.TabIndex = CType(resources.GetObject("L_AlrMaqMaquina.TabIndex"), Integer)
        Me.L_AlrMaqMaquina.Text = resources.GetString("L_AlrMaqMaquina.Text")
        Me.L_AlrMaqMaquina.TextAlign = CType(resources.GetObject("L_AlrMaqMaquina.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrMaqMaquina.Visible = CType(resources.GetObject("L_AlrMaqMaquina.Visible"), Boolean)
        '
        'L_AlrMaqVariable
        '
        Me.L_AlrMaqVariable.AccessibleDescription = resources.GetString("L_AlrMaqVariable.AccessibleDescription")
        Me.L_AlrMaqVariable.AccessibleName = resources.GetString("L_AlrMaqVariable.AccessibleName")
        Me.L_AlrMaqVariable.Anchor = CType(resources.GetObject("L_AlrMaqVariable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlrMaqVariable.AutoSize = CType(resources.GetObject("L_AlrMaqVariable.AutoSize"), Boolean)
        Me.L_AlrMaqVariable.Dock = CType(resources.GetObject("L_AlrMaqVariable.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlrMaqVariable.Enabled = CType(resources.GetObject("L_AlrMaqVariable.Enabled"), Boolean)
        Me.L_AlrMaqVariable.Font = CType(resources.GetObject("L_AlrMaqVariable.Font"), System.Drawing.Font)
        Me.L_AlrMaqVariable.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_AlrMaqVariable.Image = CType(resources.GetObject("L_AlrMaqVariable.Image"), System.Drawing.Image)
        Me.L_AlrMaqVariable.ImageAlign = CType(resources.GetObject("L_AlrMaqVariable.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrMaqVariable.ImageIndex = CType(resources.GetObject("L_AlrMaqVariable.ImageIndex"), Integer)
        Me.L_AlrMaqVariable.ImeMode = CType(resources.GetObject("L_AlrMaqVariable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlrMaqVariable.Location = CType(resources.GetObject("L_AlrMaqVariable.Location"), System.Drawing.Point)
        Me.L_AlrMaqVariable.Name = "L_AlrMaqVariable"
        Me.L_AlrMaqVariable.RightToLeft = CType(resources.GetObject("L_AlrMaqVariable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlrMaqVariable.Size = CType(resources.GetObject("L_AlrMaqVariable.Size"), System.Drawing.Size)
        Me.L_AlrMaqVariable.TabIndex = CType(resources.GetObject("L_AlrMaqVariable.TabIndex"), Integer)
        Me.L_AlrMaqVariable.Text = resources.GetString("L_AlrMaqVariable.Text")
        Me.L_AlrMaqVariable.TextAlign = CType(resources.GetObject("L_AlrMaqVariable.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrMaqVariable.Visible = CType(resources.GetObject("L_AlrMaqVariable.Visible"), Boolean)
        '
        'L_AlrMaqNivel
        '
        Me.L_AlrMaqNivel.AccessibleDescription = resources.GetString("L_AlrMaqNivel.AccessibleDescription")
        Me.L_AlrMaqNivel.AccessibleName = resources.GetString("L_AlrMaqNivel.AccessibleName")
        Me.L_AlrMaqNivel.Anchor = CType(resources.GetObject("L_AlrMaqNivel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlrMaqNivel.AutoSize = CType(resources.GetObject("L_AlrMaqNivel.AutoSize"), Boolean)
        Me.L_AlrMaqNivel.Dock = CType(resources.GetObject("L_AlrMaqNivel.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlrMaqNivel.Enabled = CType(resources.GetObject("L_AlrMaqNivel.Enabled"), Boolean)
        Me.L_AlrMaqNivel.Font = CType(resources.GetObject("L_AlrMaqNivel.Font"), System.Drawing.Font)
        Me.L_AlrMaqNivel.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_AlrMaqNivel.Image = CType(resources.GetObject("L_AlrMaqNivel.Image"), System.Drawing.Image)
        Me.L_AlrMaqNivel.ImageAlign = CType(resources.GetObject("L_AlrMaqNivel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrMaqNivel.ImageIndex = CType(resources.GetObject("L_AlrMaqNivel.ImageIndex"), Integer)
        Me.L_AlrMaqNivel.ImeMode = CType(resources.GetObject("L_AlrMaqNivel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlrMaqNivel.Location = CType(resources.GetObject("L_AlrMaqNivel.Location"), System.Drawing.Point)
        Me.L_AlrMaqNivel.Name = "L_AlrMaqNivel"
        Me.L_AlrMaqNivel.RightToLeft = CType(resources.GetObject("L_AlrMaqNivel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlrMaqNivel.Size = CType(resources.GetObject("L_AlrMaqNivel.Size"), System.Drawing.Size)
        Me.L_AlrMaqNivel.TabIndex = CType(resources.GetObject("L_AlrMaqNivel.TabIndex"), Integer)
        Me.L_AlrMaqNivel.Text = resources.GetString("L_AlrMaqNivel.Text")
        Me.L_AlrMaqNivel.TextAlign = CType(resources.GetObject("L_AlrMaqNivel.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrMaqNivel.Visible = CType(resources.GetObject("L_AlrMaqNivel.Visible"), Boolean)
        '
        'L_AlrFecha
        '
        Me.L_AlrFecha.AccessibleDescription = resources.GetString("L_AlrFecha.AccessibleDescription")
        Me.L_AlrFecha.AccessibleName = resources.GetString("L_AlrFecha.AccessibleName")
        Me.L_AlrFecha.Anchor = CType(resources.GetObject("L_AlrFecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlrFecha.AutoSize = CType(resources.GetObject("L_AlrFecha.AutoSize"), Boolean)
        Me.L_AlrFecha.Dock = CType(resources.GetObject("L_AlrFecha.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlrFecha.Enabled = CType(resources.GetObject("L_AlrFecha.Enabled"), Boolean)
        Me.L_AlrFecha.Font = CType(resources.GetObject("L_AlrFecha.Font"), System.Drawing.Font)
        Me.L_AlrFecha.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_AlrFecha.Image = CType(resources.GetObject("L_AlrFecha.Image"), System.Drawing.Image)
        Me.L_AlrFecha.ImageAlign = CType(resources.GetObject("L_AlrFecha.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrFecha.ImageIndex = CType(resources.GetObject("L_AlrFecha.ImageIndex"), Integer)
        Me.L_AlrFecha.ImeMode = CType(resources.GetObject("L_AlrFecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlrFecha.Location = CType(resources.GetObject("L_AlrFecha.Location"), System.Drawing.Point)
        Me.L_AlrFecha.Name = "L_AlrFecha"
        Me.L_AlrFecha.RightToLeft = CType(resources.GetObject("L_AlrFecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlrFecha.Size = CType(resources.GetObject("L_AlrFecha.Size"), System.Drawing.Size)
        Me.L_AlrFecha.TabIndex = CType(resources.GetObject("L_AlrFecha.TabIndex"), Integer)
        Me.L_AlrFecha.Text = resources.GetString("L_AlrFecha.Text")
        Me.L_AlrFecha.TextAlign = CType(resources.GetObject("L_AlrFecha.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrFecha.Visible = CType(resources.GetObject("L_AlrFecha.Visible"), Boolean)
        '
        'L_AlrInstInstrumento
        '
        Me.L_AlrInstInstrumento.AccessibleDescription = resources.GetString("L_AlrInstInstrumento.AccessibleDescription")
        Me.L_AlrInstInstrumento.AccessibleName = resources.GetString("L_AlrInstInstrumento.AccessibleName")
        Me.L_AlrInstInstrumento.Anchor = CType(resources.GetObject("L_AlrInstInstrumento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlrInstInstrumento.AutoSize = CType(resources.GetObject("L_AlrInstInstrumento.AutoSize"), Boolean)
        Me.L_AlrInstInstrumento.Dock = CType(resources.GetObject("L_AlrInstInstrumento.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlrInstInstrumento.Enabled = CType(resources.GetObject("L_AlrInstInstrumento.Enabled"), Boolean)
        Me.L_AlrInstInstrumento.Font = CType(resources.GetObject("L_AlrInstInstrumento.Font"), System.Drawing.Font)
        Me.L_AlrInstInstrumento.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_AlrInstInstrumento.Image = CType(resources.GetObject("L_AlrInstInstrumento.Image"), System.Drawing.Image)
        Me.L_AlrInstInstrumento.ImageAlign = CType(resources.GetObject("L_AlrInstInstrumento.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrInstInstrumento.ImageIndex = CType(resources.GetObject("L_AlrInstInstrumento.ImageIndex"), Integer)
        Me.L_AlrInstInstrumento.ImeMode = CType(resources.GetObject("L_AlrInstInstrumento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlrInstInstrumento.Location = CType(resources.GetObject("L_AlrInstInstrumento.Location"), System.Drawing.Point)
        Me.L_AlrInstInstrumento.Name = "L_AlrInstInstrumento"
        Me.L_AlrInstInstrumento.RightToLeft = CType(resources.GetObject("L_AlrInstInstrumento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlrInstInstrumento.Size = CType(resources.GetObject("L_AlrInstInstrumento.Size"), System.Drawing.Size)
        Me.L_AlrInstInstrumento.TabIndex = CType(resources.GetObject("L_AlrInstInstrumento.TabIndex"), Integer)
        Me.L_AlrInstInstrumento.Text = resources.GetString("L_AlrInstInstrumento.Text")
        Me.L_AlrInstInstrumento.TextAlign = CType(resources.GetObject("L_AlrInstInstrumento.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrInstInstrumento.Visible = CType(resources.GetObject("L_AlrInstInstrumento.Visible"), Boolean)
        '
        'L_AlrInstSensor
        '
        Me.L_AlrInstSensor.AccessibleDescription = resources.GetString("L_AlrInstSensor.AccessibleDescription")
        Me.L_AlrInstSensor.AccessibleName = resources.GetString("L_AlrInstSensor.AccessibleName")
        Me.L_AlrInstSensor.Anchor = CType(resources.GetObject("L_AlrInstSensor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlrInstSensor.AutoSize = CType(resources.GetObject("L_AlrInstSensor.AutoSize"), Boolean)
        Me.L_AlrInstSensor.Dock = CType(resources.GetObject("L_AlrInstSensor.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlrInstSensor.Enabled = CType(resources.GetObject("L_AlrInstSensor.Enabled"), Boolean)
        Me.L_AlrInstSensor.Font = CType(resources.GetObject("L_AlrInstSensor.Font"), System.Drawing.Font)
        Me.L_AlrInstSensor.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_AlrInstSensor.Image = CType(resources.GetObject("L_AlrInstSensor.Image"), System.Drawing.Image)
        Me.L_AlrInstSensor.ImageAlign = CType(resources.GetObject("L_AlrInstSensor.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrInstSensor.ImageIndex = CType(resources.GetObject("L_AlrInstSensor.ImageIndex"), Integer)
        Me.L_AlrInstSensor.ImeMode = CType(resources.GetObject("L_AlrInstSensor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlrInstSensor.Location = CType(resources.GetObject("L_AlrInstSensor.Location"), System.Drawing.Point)
        Me.L_AlrInstSensor.Name = "L_AlrInstSensor"
        Me.L_AlrInstSensor.RightToLeft = CType(resources.GetObject("L_AlrInstSensor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlrInstSensor.Size = CType(resources.GetObject("L_AlrInstSensor.Size"), System.Drawing.Size)
        Me.L_AlrInstSensor.TabIndex = CType(resources.GetObject("L_AlrInstSensor.TabIndex"), Integer)
        Me.L_AlrInstSensor.Text = resources.GetString("L_AlrInstSensor.Text")
        Me.L_AlrInstSensor.TextAlign = CType(resources.GetObject("L_AlrInstSensor.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrInstSensor.Visible = CType(resources.GetObject("L_AlrInstSensor.Visible"), Boolean)
        '
        'L_AlrInstFalla
        '
        Me.L_AlrInstFalla.AccessibleDescription = resources.GetString("L_AlrInstFalla.AccessibleDescription")
        Me.L_AlrInstFalla.AccessibleName = resources.GetString("L_AlrInstFalla.AccessibleName")
        Me.L_AlrInstFalla.Anchor = CType(resources.GetObject("L_AlrInstFalla.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlrInstFalla.AutoSize = CType(resources.GetObject("L_AlrInstFalla.AutoSize"), Boolean)
        Me.L_AlrInstFalla.Dock = CType(resources.GetObject("L_AlrInstFalla.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlrInstFalla.Enabled = CType(resources.GetObject("L_AlrInstFalla.Enabled"), Boolean)
        Me.L_AlrInstFalla.Font = CType(resources.GetObject("L_AlrInstFalla.Font"), System.Drawing.Font)
        Me.L_AlrInstFalla.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_AlrInstFalla.Image = CType(resources.GetObject("L_AlrInstFalla.Image"), System.Drawing.Image)
        Me.L_AlrInstFalla.ImageAlign = CType(resources.GetObject("L_AlrInstFalla.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrInstFalla.ImageIndex = CType(resources.GetObject("L_AlrInstFalla.ImageIndex"), Integer)
        Me.L_AlrInstFalla.ImeMode = CType(resources.GetObject("L_AlrInstFalla.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlrInstFalla.Location = CType(resources.GetObject("L_AlrInstFalla.Location"), System.Drawing.Point)
        Me.L_AlrInstFalla.Name = "L_AlrInstFalla"
        Me.L_AlrInstFalla.RightToLeft = CType(resources.GetObject("L_AlrInstFalla.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlrInstFalla.Size = CType(resources.GetObject("L_AlrInstFalla.Size"), System.Drawing.Size)
        Me.L_AlrInstFalla.TabIndex = CType(resources.GetObject("L_AlrInstFalla.TabIndex"), Integer)
        Me.L_AlrInstFalla.Text = resources.GetString("L_AlrInstFalla.Text")
        Me.L_AlrInstFalla.TextAlign = CType(resources.GetObject("L_AlrInstFalla.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrInstFalla.Visible = CType(resources.GetObject("L_AlrInstFalla.Visible"), Boolean)
        '
        'L_AlrMaqValor
        '
        Me.L_AlrMaqValor.AccessibleDescription = resources.GetString("L_AlrMaqValor.AccessibleDescription")
        Me.L_AlrMaqValor.AccessibleName = resources.GetString("L_AlrMaqValor.AccessibleName")
        Me.L_AlrMaqValor.Anchor = CType(resources.GetObject("L_AlrMaqValor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AlrMaqValor.AutoSize = CType(resources.GetObject("L_AlrMaqValor.AutoSize"), Boolean)
        Me.L_AlrMaqValor.Dock = CType(resources.GetObject("L_AlrMaqValor.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AlrMaqValor.Enabled = CType(resources.GetObject("L_AlrMaqValor.Enabled"), Boolean)
        Me.L_AlrMaqValor.Font = CType(resources.GetObject("L_AlrMaqValor.Font"), System.Drawing.Font)
        Me.L_AlrMaqValor.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_AlrMaqValor.Image = CType(resources.GetObject("L_AlrMaqValor.Image"), System.Drawing.Image)
        Me.L_AlrMaqValor.ImageAlign = CType(resources.GetObject("L_AlrMaqValor.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrMaqValor.ImageIndex = CType(resources.GetObject("L_AlrMaqValor.ImageIndex"), Integer)
        Me.L_AlrMaqValor.ImeMode = CType(resources.GetObject("L_AlrMaqValor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AlrMaqValor.Location = CType(resources.GetObject("L_AlrMaqValor.Location"), System.Drawing.Point)
        Me.L_AlrMaqValor.Name = "L_AlrMaqValor"
        Me.L_AlrMaqValor.RightToLeft = CType(resources.GetObject("L_AlrMaqValor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AlrMaqValor.Size = CType(resources.GetObject("L_AlrMaqValor.Size"), System.Drawing.Size)
        Me.L_AlrMaqValor.TabIndex = CType(resources.GetObject("L_AlrMaqValor.TabIndex"), Integer)
        Me.L_AlrMaqValor.Text = resources.GetString("L_AlrMaqValor.Text")
        Me.L_AlrMaqValor.TextAlign = CType(resources.GetObject("L_AlrMaqValor.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AlrMaqValor.Visible = CType(resources.GetObject("L_AlrMaqValor.Visible"), Boolean)
        '
        'B_Cerrar
        '
        Me.B_Cerrar.AccessibleDescription = resources.GetString("B_Cerrar.AccessibleDescription")
        Me.B_Cerrar.AccessibleName = resources.GetString("B_Cerrar.AccessibleName")
        Me.B_Cerrar.Anchor = CType(resources.GetObject("B_Cerrar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cerrar.BackColor = System.Drawing.SystemColors.Control
        Me.B_Cerrar.BackgroundImage = CType(resources.GetObject("B_Cerrar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cerrar.Dock = CType(resources.GetObject("B_Cerrar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Cerrar.Enabled = CType(resources.GetObject("B_Cerrar.Enabled"), Boolean)
        Me.B_Cerrar.FlatStyle = CType(resources.GetObject("B_Cerrar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cerrar.Font = CType(resources.GetObject("B_Cerrar.Font"), System.Drawing.Font)
        Me.B_Cerrar.Image = CType(resources.GetObject("B_Cerrar.Image"), System.Drawing.Image)
        Me.B_Cerrar.ImageAlign = CType(resources.GetObject("B_Cerrar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Cerrar.ImageIndex = CType(resources.GetObject("B_Cerrar.ImageIndex"), Integer)
        Me.B_Cerrar.ImeMode = CType(resources.GetObject("B_Cerrar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Cerrar.Location = CType(resources.GetObject("B_Cerrar.Location"), System.Drawing.Point)
        Me.B_Cerrar.Name = "B_Cerrar"
        Me.B_Cerrar.RightToLeft = CType(resources.GetObject("B_Cerrar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Cerrar.Size = CType(resources.GetObject("B_Cerrar.Size"), System.Drawing.Size)
        Me.B_Cerrar.TabIndex = CType(resources.GetObject("B_Cerrar.TabIndex"), Integer)
        Me.B_Cerrar.Text = resources.GetString("B_Cerrar.Text")
        Me.B_Cerrar.TextAlign = CType(resources.GetObject("B_Cerrar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Cerrar.Visible = CType(resources.GetObject("B_Cerrar.Visible"), Boolean)
        '
        'B_ReconocerAlarma
        '
        Me.B_ReconocerAlarma.AccessibleDescription = resources.GetString("B_ReconocerAlarma.AccessibleDescription")
        Me.B_ReconocerAlarma.AccessibleName = resources.GetString("B_ReconocerAlarma.AccessibleName")
        Me.B_ReconocerAlarma.Anchor = CType(resources.GetObject("B_ReconocerAlarma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_ReconocerAlarma.BackColor = System.Drawing.SystemColors.Control
        Me.B_ReconocerAlarma.BackgroundImage = CType(resources.GetObject("B_ReconocerAlarma.BackgroundImage"), System.Drawing.Image)
        Me.B_ReconocerAlarma.Dock = CType(resources.GetObject("B_ReconocerAlarma.Dock"), System.Windows.Forms.DockStyle)
        Me.B_ReconocerAlarma.Enabled = CType(resources.GetObject("B_ReconocerAlarma.Enabled"), Boolean)
        Me.B_ReconocerAlarma.FlatStyle = CType(resources.GetObject("B_ReconocerAlarma.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_ReconocerAlarma.Font = CType(resources.GetObject("B_ReconocerAlarma.Font"), System.Drawing.Font)
        Me.B_ReconocerAlarma.Image = CType(resources.GetObject("B_ReconocerAlarma.Image"), System.Drawing.Image)
        Me.B_ReconocerAlarma.ImageAlign = CType(resources.GetObject("B_ReconocerAlarma.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_ReconocerAlarma.ImageIndex = CType(resources.GetObject("B_ReconocerAlarma.ImageIndex"), Integer)
        Me.B_ReconocerAlarma.ImeMode = CType(resources.GetObject("B_ReconocerAlarma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_ReconocerAlarma.Location = CType(resources.GetObject("B_ReconocerAlarma.Location"), System.Drawing.Point)
        Me.B_ReconocerAlarma.Name = "B_ReconocerAlarma"
        Me.B_ReconocerAlarma.RightToLeft = CType(resources.GetObject("B_ReconocerAlarma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_ReconocerAlarma.Size = CType(resources.GetObject("B_ReconocerAlarma.Size"), System.Drawing.Size)
        Me.B_ReconocerAlarma.TabIndex = CType(resources.GetObject("B_ReconocerAlarma.TabIndex"), Integer)
        Me.B_ReconocerAlarma.Text = resources.GetString("B_ReconocerAlarma.Text")
        Me.B_ReconocerAlarma.TextAlign = CType(resources.GetObject("B_ReconocerAlarma.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_ReconocerAlarma.Visible = CType(resources.GetObject("B_ReconocerAlarma.Visible"), Boolean)
        '
        'B_ReconocerTodas
        '
        Me.B_ReconocerTodas.AccessibleDescription = resources.GetString("B_ReconocerTodas.AccessibleDescription")
        Me.B_ReconocerTodas.AccessibleName = resources.GetString("B_ReconocerTodas.AccessibleName")
        Me.B_ReconocerTodas.Anchor = CType(resources.GetObject("B_ReconocerTodas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_ReconocerTodas.BackColor = System.Drawing.SystemColors.Control
        Me.B_ReconocerTodas.BackgroundImage = CType(resources.GetObject("B_ReconocerTodas.BackgroundImage"), System.Drawing.Image)
        Me.B_ReconocerTodas.Dock = CType(resources.GetObject("B_ReconocerTodas.Dock"), System.Windows.Forms.DockStyle)
        Me.B_ReconocerTodas.Enabled = CType(resources.GetObject("B_ReconocerTodas.Enabled"), Boolean)
        Me.B_ReconocerTodas.FlatStyle = CType(resources.GetObject("B_ReconocerTodas.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_ReconocerTodas.Font = CType(resources.GetObject("B_ReconocerTodas.Font"), System.Drawing.Font)
        Me.B_ReconocerTodas.Image = CType(resources.GetObject("B_ReconocerTodas.Image"), System.Drawing.Image)
        Me.B_ReconocerTodas.ImageAlign = CType(resources.GetObject("B_ReconocerTodas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_ReconocerTodas.ImageIndex = CType(resources.GetObject("B_ReconocerTodas.ImageIndex"), Integer)
        Me.B_ReconocerTodas.ImeMode = CType(resources.GetObject("B_ReconocerTodas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_ReconocerTodas.Location = CType(resources.GetObject("B_ReconocerTodas.Location"), System.Drawing.Point)
        Me.B_ReconocerTodas.Name = "B_ReconocerTodas"
        Me.B_ReconocerTodas.RightToLeft = CType(resources.GetObject("B_ReconocerTodas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_ReconocerTodas.Size = CType(resources.GetObject("B_ReconocerTodas.Size"), System.Drawing.Size)
        Me.B_ReconocerTodas.TabIndex = CType(resources.GetObject("B_ReconocerTodas.TabIndex"), Integer)
        Me.B_ReconocerTodas.Text = resources.GetString("B_ReconocerTodas.Text")
        Me.B_ReconocerTodas.TextAlign = CType(resources.GetObject("B_ReconocerTodas.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_ReconocerTodas.Visible = CType(resources.GetObject("B_ReconocerTodas.Visible"), Boolean)
        '
        'FormAlarmas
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
        Me.Controls.Add(Me.P_Alarmas)
        Me.Controls.Add(Me.P_Botones)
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
        Me.Name = "FormAlarmas"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Alarmas.ResumeLayout(False)
        Me.P_ToolBar.ResumeLayout(False)
        Me.P_Botones.ResumeLayout(False)
        Me.GB_DetalleAlrMaq.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
