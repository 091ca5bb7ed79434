Partial Class FormConfig
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique usando el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormConfig))
        Me.P_Botones = New System.Windows.Forms.Panel
        Me.P_Btn_DivisorBlanco = New System.Windows.Forms.Panel
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.P_Btn_DivisorGris = New System.Windows.Forms.Panel
        Me.P_Titulo = New System.Windows.Forms.Panel
        Me.P_Tit_DivisorGris = New System.Windows.Forms.Panel
        Me.L_Titulo = New System.Windows.Forms.Label
        Me.P_Tit_DivisorBalnco = New System.Windows.Forms.Panel
        Me.ChB_Beep = New System.Windows.Forms.CheckBox
        Me.L_Beep = New System.Windows.Forms.Label
        Me.L_Silenciar = New System.Windows.Forms.Label
        Me.CB_Silenciar = New System.Windows.Forms.ComboBox
        Me.ChB_ZoomLock = New System.Windows.Forms.CheckBox
        Me.L_ZoomLock = New System.Windows.Forms.Label
        Me.GB_Servidores = New System.Windows.Forms.GroupBox
        Me.B_ServerCfg = New System.Windows.Forms.Button
        Me.ChB_ServerConfigLock = New System.Windows.Forms.CheckBox
        Me.L_ServerConfigLock = New System.Windows.Forms.Label
        Me.GB_AlrSonora = New System.Windows.Forms.GroupBox
        Me.ChB_Sonido = New System.Windows.Forms.CheckBox
        Me.L_Sonido = New System.Windows.Forms.Label
        Me.GB_Opciones = New System.Windows.Forms.GroupBox
        Me.NB_CantidadAlarmas = New TelraTo.NumericBox
        Me.L_CantidadAlarmas = New System.Windows.Forms.Label
        Me.ChB_PanelAlarmasVisible = New System.Windows.Forms.CheckBox
        Me.L_PanelAlarmasVisible = New System.Windows.Forms.Label
        Me.ChB_TopMost = New System.Windows.Forms.CheckBox
        Me.L_TopMost = New System.Windows.Forms.Label
        Me.L_CloseLock = New System.Windows.Forms.Label
        Me.ChB_CloseLock = New System.Windows.Forms.CheckBox
        Me.GB_Tendencias = New System.Windows.Forms.GroupBox
        Me.ChB_TrendInit = New System.Windows.Forms.CheckBox
        Me.ChB_TrendVar = New System.Windows.Forms.CheckBox
        Me.L_TrendVar = New System.Windows.Forms.Label
        Me.L_TrendInit = New System.Windows.Forms.Label
        Me.L_TrendTime = New System.Windows.Forms.Label
        Me.CB_TrendTime = New System.Windows.Forms.ComboBox
        Me.GB_Unidades = New System.Windows.Forms.GroupBox
        Me.B_CfgColores = New System.Windows.Forms.Button
        Me.B_CfgUnidades = New System.Windows.Forms.Button
        Me.P_Botones.SuspendLayout()
        Me.P_Titulo.SuspendLayout()
        Me.GB_Servidores.SuspendLayout()
        Me.GB_AlrSonora.SuspendLayout()
        Me.GB_Opciones.SuspendLayout()
        Me.GB_Tendencias.SuspendLayout()
        Me.GB_Unidades.SuspendLayout()
        Me.SuspendLayout()
        '
        'P_Botones
        '
        Me.P_Botones.AccessibleDescription = resources.GetString("P_Botones.AccessibleDescription")
        Me.P_Botones.AccessibleName = resources.GetString("P_Botones.AccessibleName")
        Me.P_Botones.Anchor = CType(resources.GetObject("P_Botones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Botones.AutoScroll = CType(resources.GetObject("P_Botones.AutoScroll"), Boolean)
        Me.P_Botones.AutoScrollMargin = CType(resources.GetObject("P_Botones.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Botones.AutoScrollMinSize = CType(resources.GetObject("P_Botones.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Botones.BackgroundImage = CType(resources.GetObject("P_Botones.BackgroundImage"), System.Drawing.Image)
        Me.P_Botones.Controls.Add(Me.P_Btn_DivisorBlanco)
        Me.P_Botones.Controls.Add(Me.B_Aceptar)
        Me.P_Botones.Controls.Add(Me.B_Cancelar)
        Me.P_Botones.Controls.Add(Me.P_Btn_DivisorGris)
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
        'P_Btn_DivisorBlanco
        '
        Me.P_Btn_DivisorBlanco.AccessibleDescription = resources.GetString("P_Btn_DivisorBlanco.AccessibleDescription")
        Me.P_Btn_DivisorBlanco.AccessibleName = resources.GetString("P_Btn_DivisorBlanco.AccessibleName")
        Me.P_Btn_DivisorBlanco.Anchor = CType(resources.GetObject("P_Btn_DivisorBlanco.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Btn_DivisorBlanco.AutoScroll = CType(resources.GetObject("P_Btn_DivisorBlanco.AutoScroll"), Boolean)
        Me.P_Btn_DivisorBlanco.AutoScrollMargin = CType(resources.GetObject("P_Btn_DivisorBlanco.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Btn_DivisorBlanco.AutoScrollMinSize = CType(resources.GetObject("P_Btn_DivisorBlanco.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Btn_DivisorBlanco.BackColor = System.Drawing.SystemColors.Window
        Me.P_Btn_DivisorBlanco.BackgroundImage = CType(resources.GetObject("P_Btn_DivisorBlanco.BackgroundImage"), System.Drawing.Image)
        Me.P_Btn_DivisorBlanco.Dock = CType(resources.GetObject("P_Btn_DivisorBlanco.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Btn_DivisorBlanco.Enabled = CType(resources.GetObject("P_Btn_DivisorBlanco.Enabled"), Boolean)
        Me.P_Btn_DivisorBlanco.Font = CType(resources.GetObject("P_Btn_DivisorBlanco.Font"), System.Drawing.Font)
        Me.P_Btn_DivisorBlanco.ImeMode = CType(resources.GetObject("P_Btn_DivisorBlanco.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Btn_DivisorBlanco.Location = CType(resources.GetObject("P_Btn_DivisorBlanco.Location"), System.Drawing.Point)
        Me.P_Btn_DivisorBlanco.Name = "P_Btn_DivisorBlanco"
        Me.P_Btn_DivisorBlanco.RightToLeft = CType(resources.GetObject("P_Btn_DivisorBlanco.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Btn_DivisorBlanco.Size = CType(resources.GetObject("P_Btn_DivisorBlanco.Size"), System.Drawing.Size)
        Me.P_Btn_DivisorBlanco.TabIndex = CType(resources.GetObject("P_Btn_DivisorBlanco.TabIndex"), Integer)
        Me.P_Btn_DivisorBlanco.Text = resources.GetString("P_Btn_DivisorBlanco.Text")
        Me.P_Btn_DivisorBlanco.Visible = CType(resources.GetObject("P_Btn_DivisorBlanco.Visible"), Boolean)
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
        Me.B_Aceptar.Visible = CType(resources.GetObject("B_Aceptar.Visible"), Boolean)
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
        Me.B_Cancelar.Visible = CType(resources.GetObject("B_Cancelar.Visible"), Boolean)
        '
        'P_Btn_DivisorGris
        '
        Me.P_Btn_DivisorGris.AccessibleDescription = resources.GetString("P_Btn_DivisorGris.AccessibleDescription")
        Me.P_Btn_DivisorGris.AccessibleName = resources.GetString("P_Btn_DivisorGris.AccessibleName")
        Me.P_Btn_DivisorGris.Anchor = CType(resources.GetObject("P_Btn_DivisorGris.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Btn_DivisorGris.AutoScroll = CType(resources.GetObject("P_Btn_DivisorGris.AutoScroll"), Boolean)
        Me.P_Btn_DivisorGris.AutoScrollMargin = CType(resources.GetObject("P_Btn_DivisorGris.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Btn_DivisorGris.AutoScrollMinSize = CType(resources.GetObject("P_Btn_DivisorGris.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Btn_DivisorGris.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Btn_DivisorGris.BackgroundImage = CType(resources.GetObject("P_Btn_DivisorGris.BackgroundImage"), System.Drawing.Image)
        Me.P_Btn_DivisorGris.Dock = CType(resources.GetObject("P_Btn_DivisorGris.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Btn_DivisorGris.Enabled = CType(resources.GetObject("P_Btn_DivisorGris.Enabled"), Boolean)
        Me.P_Btn_DivisorGris.Font = CType(resources.GetObject("P_Btn_DivisorGris.Font"), System.Drawing.Font)
        Me.P_Btn_DivisorGris.ImeMode = CType(resources.GetObject("P_Btn_DivisorGris.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Btn_DivisorGris.Location = CType(resources.GetObject("P_Btn_DivisorGris.Location"), System.Drawing.Point)
        Me.P_Btn_DivisorGris.Name = "P_Btn_DivisorGris"
        Me.P_Btn_DivisorGris.RightToLeft = CType(resources.GetObject("P_Btn_DivisorGris.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Btn_DivisorGris.Size = CType(resources.GetObject("P_Btn_DivisorGris.Size"), System.Drawing.Size)
        Me.P_Btn_DivisorGris.TabIndex = CType(resources.GetObject("P_Btn_DivisorGris.TabIndex"), Integer)
        Me.P_Btn_DivisorGris.Text = resources.GetString("P_Btn_DivisorGris.Text")
        Me.P_Btn_DivisorGris.Visible = CType(resources.GetObject("P_Btn_DivisorGris.Visible"), Boolean)
        '
        'P_Titulo
        '
        Me.P_Titulo.AccessibleDescription = resources.GetString("P_Titulo.AccessibleDescription")
        Me.P_Titulo.AccessibleName = resources.GetString("P_Titulo.AccessibleName")
        Me.P_Titulo.Anchor = CType(resources.GetObject("P_Titulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Titulo.AutoScroll = CType(resources.GetObject("P_Titulo.AutoScroll"), Boolean)
        Me.P_Titulo.AutoScrollMargin = CType(resources.GetObject("P_Titulo.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Titulo.AutoScrollMinSize = CType(resources.GetObject("P_Titulo.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Titulo.BackColor = System.Drawing.SystemColors.Window
        Me.P_Titulo.BackgroundImage = CType(resources.GetObject("P_Titulo.BackgroundImage"), System.Drawing.Image)
        Me.P_Titulo.Controls.Add(Me.P_Tit_DivisorGris)
        Me.P_Titulo.Controls.Add(Me.L_Titulo)
        Me.P_Titulo.Controls.Add(Me.P_Tit_DivisorBalnco)
        Me.P_Titulo.Dock = CType(resources.GetObject("P_Titulo.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Titulo.Enabled = CType(resources.GetObject("P_Titulo.Enabled"), Boolean)
        Me.P_Titulo.Font = CType(resources.GetObject("P_Titulo.Font"), System.Drawing.Font)
        Me.P_Titulo.ImeMode = CType(resources.GetObject("P_Titulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Titulo.Location = CType(resources.GetObject("P_Titulo.Location"), System.Drawing.Point)
        Me.P_Titulo.Name = "P_Titulo"
        Me.P_Titulo.RightToLeft = CType(resources.GetObject("P_Titulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Titulo.Size = CType(resources.GetObject("P_Titulo.Size"), System.Drawing.Size)
        Me.P_Titulo.TabIndex = CType(resources.GetObject("P_Titulo.TabIndex"), Integer)
        Me.P_Titulo.Text = resources.GetString("P_Titulo.Text")
        Me.P_Titulo.Visible = CType(resources.GetObject("P_Titulo.Visible"), Boolean)
        '
        'P_Tit_DivisorGris
        '
        Me.P_Tit_DivisorGris.AccessibleDescription = resources.GetString("P_Tit_DivisorGris.AccessibleDescription")
        Me.P_Tit_DivisorGris.AccessibleName = resources.GetString("P_Tit_DivisorGris.AccessibleName")
        Me.P_Tit_DivisorGris.Anchor = CType(resources.GetObject("P_Tit_DivisorGris.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Tit_DivisorGris.AutoScroll = CType(resources.GetObject("P_Tit_DivisorGris.AutoScroll"), Boolean)
        Me.P_Tit_DivisorGris.AutoScrollMargin = CType(resources.GetObject("P_Tit_DivisorGris.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Tit_DivisorGris.AutoScrollMinSize = CType(resources.GetObject("P_Tit_DivisorGris.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Tit_DivisorGris.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Tit_DivisorGris.BackgroundImage = CType(resources.GetObject("P_Tit_DivisorGris.BackgroundImage"), System.Drawing.Image)
        Me.P_Tit_DivisorGris.Dock = CType(resources.GetObject("P_Tit_DivisorGris.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Tit_DivisorGris.Enabled = CType(resources.GetObject("P_Tit_DivisorGris.Enabled"), Boolean)
        Me.P_Tit_DivisorGris.Font = CType(resources.GetObject("P_Tit_DivisorGris.Font"), System.Drawing.Font)
        Me.P_Tit_DivisorGris.ImeMode = CType(resources.GetObject("P_Tit_DivisorGris.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Tit_DivisorGris.Location = CType(resources.GetObject("P_Tit_DivisorGris.Location"), System.Drawing.Point)
        Me.P_Tit_DivisorGris.Name = "P_Tit_DivisorGris"
        Me.P_Tit_DivisorGris.RightToLeft = CType(resources.GetObject("P_Tit_DivisorGris.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Tit_DivisorGris.Size = CType(resources.GetObject("P_Tit_DivisorGris.Size"), System.Drawing.Size)
        Me.P_Tit_DivisorGris.TabIndex = CType(resources.GetObject("P_Tit_DivisorGris.TabIndex"), Integer)
        Me.P_Tit_DivisorGris.Text = resources.GetString("P_Tit_DivisorGris.Text")
        Me.P_Tit_DivisorGris.Visible = CType(resources.GetObject("P_Tit_DivisorGris.Visible"), Boolean)
        '
        'L_Titulo
        '
        Me.L_Titulo.AccessibleDescription = resources.GetString("L_Titulo.AccessibleDescription")
        Me.L_Titulo.AccessibleName = resources.GetString("L_Titulo.AccessibleName")
        Me.L_Titulo.Anchor = CType(resources.GetObject("L_Titulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Titulo.AutoSize = CType(resources.GetObject("L_Titulo.AutoSize"), Boolean)
        Me.L_Titulo.Dock = CType(resources.GetObject("L_Titulo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Titulo.Enabled = CType(resources.GetObject("L_Titulo.Enabled"), Boolean)
        Me.L_Titulo.Font = CType(resources.GetObject("L_Titulo.Font"), System.Drawing.Font)
        Me.L_Titulo.Image = CType(resources.GetObject("L_Titulo.Image"), System.Drawing.Image)
        Me.L_Titulo.ImageAlign = CType(resources.GetObject("L_Titulo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Titulo.ImageIndex = CType(resources.GetObject("L_Titulo.ImageIndex"), Integer)
        Me.L_Titulo.ImeMode = CType(resources.GetObject("L_Titulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Titulo.Location = CType(resources.GetObject("L_Titulo.Location"), System.Drawing.Point)
        Me.L_Titulo.Name = "L_Titulo"
        Me.L_Titulo.RightToLeft = CType(resources.GetObject("L_Titulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Titulo.Size = CType(resources.GetObject("L_Titulo.Size"), System.Drawing.Size)
        Me.L_Titulo.TabIndex = CType(resources.GetObject("L_Titulo.TabIndex"), Integer)
        Me.L_Titulo.Text = resources.GetString("L_Titulo.Text")
        Me.L_Titulo.TextAlign = CType(resources.GetObject("L_Titulo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Titulo.Visible = CType(resources.GetObject("L_Titulo.Visible"), Boolean)
        '
        'P_Tit_DivisorBalnco
        '
        Me.P_Tit_DivisorBalnco.AccessibleDescription = resources.GetString("P_Tit_DivisorBalnco.AccessibleDescription")
        Me.P_Tit_DivisorBalnco.AccessibleName = resources.GetString("P_Tit_DivisorBalnco.AccessibleName")
        Me.P_Tit_DivisorBalnco.Anchor = CType(resources.GetObject("P_Tit_DivisorBalnco.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Tit_DivisorBalnco.AutoScroll = CType(resources.GetObject("P_Tit_DivisorBalnco.AutoScroll"), Boolean)
        Me.P_Tit_DivisorBalnco.AutoScrollMargin = CType(resources.GetObject("P_Tit_DivisorBalnco.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Tit_DivisorBalnco.AutoScrollMinSize = CType(resources.GetObject("P_Tit_DivisorBalnco.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Tit_DivisorBalnco.BackColor = System.Drawing.SystemColors.Window
        Me.P_Tit_DivisorBalnco.BackgroundImage = CType(resources.GetObject("P_Tit_DivisorBalnco.BackgroundImage"), System.Drawing.Image)
        Me.P_Tit_DivisorBalnco.Dock = CType(resources.GetObject("P_Tit_DivisorBalnco.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Tit_DivisorBalnco.Enabled = CType(resources.GetObject("P_Tit_DivisorBalnco.Enabled"), Boolean)
        Me.P_Tit_DivisorBalnco.Font = CType(resources.GetObject("P_Tit_DivisorBalnco.Font"), System.Drawing.Font)
        Me.P_Tit_DivisorBalnco.ImeMode = CType(resources.GetObject("P_Tit_DivisorBalnco.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Tit_DivisorBalnco.Location = CType(resources.GetObject("P_Tit_DivisorBalnco.Location"), System.Drawing.Point)
        Me.P_Tit_DivisorBalnco.Name = "P_Tit_DivisorBalnco"
        Me.P_Tit_DivisorBalnco.RightToLeft = CType(resources.GetObject("P_Tit_DivisorBalnco.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Tit_DivisorBalnco.Size = CType(resources.GetObject("P_Tit_DivisorBalnco.Size"), System.Drawing.Size)
        Me.P_Tit_DivisorBalnco.TabIndex = CType(resources.GetObject("P_Tit_DivisorBalnco.TabIndex"), Integer)
        Me.P_Tit_DivisorBalnco.Text = resources.GetString("P_Tit_DivisorBalnco.Text")
        Me.P_Tit_DivisorBalnco.Visible = CType(resources.GetObject("P_Tit_DivisorBalnco.Visible"), Boolean)
        '
        'ChB_Beep
        '
        Me.ChB_Beep.AccessibleDescription = resources.GetString("ChB_Beep.AccessibleDescription")
        Me.ChB_Beep.AccessibleName = resources.GetString("ChB_Beep.AccessibleName")
        Me.ChB_Beep.Anchor = CType(resources.GetObject("ChB_Beep.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_Beep.Appearance = CType(resources.GetObject("ChB_Beep.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_Beep.BackgroundImage = CType(resources.GetObject("ChB_Beep.BackgroundImage"), System.Drawing.Image)
        Me.ChB_Beep.CheckAlign = CType(resources.GetObject("ChB_Beep.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Beep.Dock = CType(resources.GetObject("ChB_Beep.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_Beep.Enabled = CType(resources.GetObject("ChB_Beep.Enabled"), Boolean)
        Me.ChB_Beep.FlatStyle = CType(resources.GetObject("ChB_Beep.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_Beep.Font = CType(resources.GetObject("ChB_Beep.Font"), System.Drawing.Font)
        Me.ChB_Beep.Image = CType(resources.GetObject("ChB_Beep.Image"), System.Drawing.Image)
        Me.ChB_Beep.ImageAlign = CType(resources.GetObject("ChB_Beep.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Beep.ImageIndex = CType(resources.GetObject("ChB_Beep.ImageIndex"), Integer)
        Me.ChB_Beep.ImeMode = CType(resources.GetObject("ChB_Beep.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_Beep.Location = CType(resources.GetObject("ChB_Beep.Location"), System.Drawing.Point)
        Me.ChB_Beep.Name = "ChB_Beep"
        Me.ChB_Beep.RightToLeft = CType(resources.GetObject("ChB_Beep.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_Beep.Size = CType(resources.GetObject("ChB_Beep.Size"), System.Drawing.Size)
        Me.ChB_Beep.TabIndex = CType(resources.GetObject("ChB_Beep.TabIndex"), Integer)
        Me.ChB_Beep.Text = resources.GetString("ChB_Beep.Text")
        Me.ChB_Beep.TextAlign = CType(resources.GetObject("ChB_Beep.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Beep.Visible = CType(resources.GetObject("ChB_Beep.Visible"), Boolean)
        '
        'L_Beep
        '
        Me.L_Beep.AccessibleDescription = resources.GetString("L_Beep.AccessibleDescription")
        Me.L_Beep.AccessibleName = resources.GetString("L_Beep.AccessibleName")
        Me.L_Beep.Anchor = CType(resources.GetObject("L_Beep.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Beep.AutoSize = CType(resources.GetObject("L_Beep.AutoSize"), Boolean)
        Me.L_Beep.BackColor = System.Drawing.Color.Transparent
        Me.L_Beep.Dock = CType(resources.GetObject("L_Beep.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Beep.Enabled = CType(resources.GetObject("L_Beep.Enabled"), Boolean)
        Me.L_Beep.Font = CType(resources.GetObject("L_Beep.Font"), System.Drawing.Font)
        Me.L_Beep.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_Beep.Image = CType(resources.GetObject("L_Beep.Image"), System.Drawing.Image)
        Me.L_Beep.ImageAlign = CType(resources.GetObject("L_Beep.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Beep.ImageIndex = CType(resources.GetObject("L_Beep.ImageIndex"), Integer)
        Me.L_Beep.ImeMode = CType(resources.GetObject("L_Beep.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Beep.Location = CType(resources.GetObject("L_Beep.Location"), System.Drawing.Point)
        Me.L_Beep.Name = "L_Beep"
        Me.L_Beep.RightToLeft = CType(resources.GetObject("L_Beep.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Beep.Size = CType(resources.GetObject("L_Beep.Size"), System.Drawing.Size)
        Me.L_Beep.TabIndex = CType(resources.GetObject("L_Beep.TabIndex"), Integer)
        Me.L_Beep.Text = resources.GetString("L_Beep.Text")
        Me.L_Beep.TextAlign = CType(resources.GetObject("L_Beep.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Beep.Visible = CType(resources.GetObject("L_Beep.Visible"), Boolean)
        '
        'L_Silenciar
        '
        Me.L_Silenciar.AccessibleDescription = resources.GetString("L_Silenciar.AccessibleDescription")
        Me.L_Silenciar.AccessibleName = resources.GetString("L_Silenciar.AccessibleName")
        Me.L_Silenciar.Anchor = CType(resources.GetObject("L_Silenciar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Silenciar.AutoSize = CType(resources.GetObject("L_Silenciar.AutoSize"), Boolean)
        Me.L_Silenciar.BackColor = System.Drawing.Color.Transparent
        Me.L_Silenciar.Dock = CType(resources.GetObject("L_Silenciar.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Silenciar.Enabled = CType(resources.GetObject("L_Silenciar.Enabled"), Boolean)
        Me.L_Silenciar.Font = CType(resources.GetObject("L_Silenciar.Font"), System.Drawing.Font)
        Me.L_Silenciar.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_Silenciar.Image = CType(resources.GetObject("L_Silenciar.Image"), System.Drawing.Image)
        Me.L_Silenciar.ImageAlign = CType(resources.GetObject("L_Silenciar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Silenciar.ImageIndex = CType(resources.GetObject("L_Silenciar.ImageIndex"), Integer)
        Me.L_Silenciar.ImeMode = CType(resources.GetObject("L_Silenciar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Silenciar.Location = CType(resources.GetObject("L_Silenciar.Location"), System.Drawing.Point)
        Me.L_Silenciar.Name = "L_Silenciar"
        Me.L_Silenciar.RightToLeft = CType(resources.GetObject("L_Silenciar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Silenciar.Size = CType(resources.GetObject("L_Silenciar.Size"), System.Drawing.Size)
        Me.L_Silenciar.TabIndex = CType(resources.GetObject("L_Silenciar.TabIndex"), Integer)
        Me.L_Silenciar.Text = resources.GetString("L_Silenciar.Text")
        Me.L_Silenciar.TextAlign = CType(resources.GetObject("L_Silenciar.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Silenciar.Visible = CType(resources.GetObject("L_Silenciar.Visible"), Boolean)
        '
        'CB_Silenciar
        '
        Me.CB_Silenciar.AccessibleDescription = resources.GetString("CB_Silenciar.AccessibleDescription")
        Me.CB_Silenciar.AccessibleName = resources.GetString("CB_Silenciar.AccessibleName")
        Me.CB_Silenciar.Anchor = CType(resources.GetObject("CB_Silenciar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Silenciar.BackgroundImage = CType(resources.GetObject("CB_Silenciar.BackgroundImage"), System.Drawing.Image)
        Me.CB_Silenciar.Dock = CType(resources.GetObject("CB_Silenciar.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Silenciar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Silenciar.Enabled = CType(resources.GetObject("CB_Silenciar.Enabled"), Boolean)
        Me.CB_Silenciar.Font = CType(resources.GetObject("CB_Silenciar.Font"), System.Drawing.Font)
        Me.CB_Silenciar.ImeMode = CType(resources.GetObject("CB_Silenciar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Silenciar.IntegralHeight = CType(resources.GetObject("CB_Silenciar.IntegralHeight"), Boolean)
        Me.CB_Silenciar.ItemHeight = CType(resources.GetObject("CB_Silenciar.ItemHeight"), Integer)
        Me.CB_Silenciar.Items.AddRange(New Object() {resources.GetString("CB_Silenciar.Items"), resources.GetString("CB_Silenciar.Items1"), resources.GetString("CB_Silenciar.Items2")})
        Me.CB_Silenciar.Location = CType(resources.GetObject("CB_Silenciar.Location"), System.Drawing.Point)
        Me.CB_Silenciar.MaxDropDownItems = CType(resources.GetObject("CB_Silenciar.MaxDropDownItems"), Integer)
        Me.CB_Silenciar.MaxLength = CType(resources.GetObject("CB_Silenciar.MaxLength"), Integer)
        Me.CB_Silenciar.Name = "CB_Silenciar"
        Me.CB_Silenciar.RightToLeft = CType(resources.GetObject("CB_Silenciar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Silenciar.Size = CType(resources.GetObject("CB_Silenciar.Size"), System.Drawing.Size)
        Me.CB_Silenciar.TabIndex = CType(resources.GetObject("CB_Silenciar.TabIndex"), Integer)
        Me.CB_Silenciar.Text = resources.GetString("CB_Silenciar.Text")
        Me.CB_Silenciar.Visible = CType(resources.GetObject("CB_Silenciar.Visible"), Boolean)
        '
        'ChB_ZoomLock
        '
        Me.ChB_ZoomLock.AccessibleDescription = resources.GetString("ChB_ZoomLock.AccessibleDescription")
        Me.ChB_ZoomLock.AccessibleName = resources.GetString("ChB_ZoomLock.AccessibleName")
        Me.ChB_ZoomLock.Anchor = CType(resources.GetObject("ChB_ZoomLock.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_ZoomLock.Appearance = CType(resources.GetObject("ChB_ZoomLock.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_ZoomLock.BackgroundImage = CType(resources.GetObject("ChB_ZoomLock.BackgroundImage"), System.Drawing.Image)
        Me.ChB_ZoomLock.CheckAlign = CType(resources.GetObject("ChB_ZoomLock.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_ZoomLock.Dock = CType(resources.GetObject("ChB_ZoomLock.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_ZoomLock.Enabled = CType(resources.GetObject("ChB_ZoomLock.Enabled"), Boolean)
        Me.ChB_ZoomLock.FlatStyle = CType(resources.GetObject("ChB_ZoomLock.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_ZoomLock.Font = CType(resources.GetObject("ChB_ZoomLock.Font"), System.Drawing.Font)
        Me.ChB_ZoomLock.Image = CType(resources.GetObject("ChB_ZoomLock.Image"), System.Drawing.Image)
        Me.ChB_ZoomLock.ImageAlign = CType(resources.GetObject("ChB_ZoomLock.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_ZoomLock.ImageIndex = CType(resources.GetObject("ChB_ZoomLock.ImageIndex"), Integer)
        Me.ChB_ZoomLock.ImeMode = CType(resources.GetObject("ChB_ZoomLock.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_ZoomLock.Location = CType(resources.GetObject("ChB_ZoomLock.Location"), System.Drawing.Point)
        Me.ChB_ZoomLock.Name = "ChB_ZoomLock"
        Me.ChB_ZoomLock.RightToLeft = CType(resources.GetObject("ChB_ZoomLock.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_ZoomLock.Size = CType(resources.GetObject("ChB_ZoomLock.Size"), System.Drawing.Size)
        Me.ChB_ZoomLock.TabIndex = CType(resources.GetObject("ChB_ZoomLock.TabIndex"), Integer)
        Me.ChB_ZoomLock.Text = resources.GetString("ChB_ZoomLock.Text")
        Me.ChB_ZoomLock.TextAlign = CType(resources.GetObject("ChB_ZoomLock.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_ZoomLock.Visible = CType(resources.GetObject("ChB_ZoomLock.Visible"), Boolean)
        '
        'L_ZoomLock
        '
        Me.L_ZoomLock.AccessibleDescription = resources.GetString("L_ZoomLock.AccessibleDescription")
        Me.L_ZoomLock.AccessibleName = resources.GetString("L_ZoomLock.AccessibleName")
        Me.L_ZoomLock.Anchor = CType(resources.GetObject("L_ZoomLock.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_ZoomLock.AutoSize = CType(resources.GetObject("L_ZoomLock.AutoSize"), Boolean)
        Me.L_ZoomLock.BackColor = System.Drawing.Color.Transparent
        Me.L_ZoomLock.Dock = CType(resources.GetObject("L_ZoomLock.Dock"), System.Windows.Forms.DockStyle)
        Me.L_ZoomLock.Enabled = CType(resources.GetObject("L_ZoomLock.Enabled"), Boolean)
        Me.L_ZoomLock.Font = CType(resources.GetObject("L_ZoomLock.Font"), System.Drawing.Font)
        Me.L_ZoomLock.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_ZoomLock.Image = CType(resources.GetObject("L_ZoomLock.Image"), System.Drawing.Image)
        Me.L_ZoomLock.ImageAlign = CType(resources.GetObject("L_ZoomLock.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_ZoomLock.ImageIndex = CType(resources.GetObject("L_ZoomLock.ImageIndex"), Integer)
        Me.L_ZoomLock.ImeMode = CType(resources.GetObject("L_ZoomLock.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_ZoomLock.Location = CType(resources.GetObject("L_ZoomLock.Location"), System.Drawing.Point)
        Me.L_ZoomLock.Name = "L_ZoomLock"
        Me.L_ZoomLock.RightToLeft = CType(resources.GetObject("L_ZoomLock.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_ZoomLock.Size = CType(resources.GetObject("L_ZoomLock.Size"), System.Drawing.Size)
        Me.L_ZoomLock.TabIndex = CType(resources.GetObject("L_ZoomLock.TabIndex"), Integer)
        Me.L_ZoomLock.Text = resources.GetString("L_ZoomLock.Text")
        Me.L_ZoomLock.TextAlign = CType(resources.GetObject("L_ZoomLock.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_ZoomLock.Visible = CType(resources.GetObject("L_ZoomLock.Visible"), Boolean)
        '
        'GB_Servidores
        '
        Me.GB_Servidores.AccessibleDescription = resources.GetString("GB_Servidores.AccessibleDescription")
        Me.GB_Servidores.AccessibleName = resources.GetString("GB_Servidores.AccessibleName")
        Me.GB_Servidores.Anchor = CType(resources.GetObject("GB_Servidores.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Servidores.BackgroundImage = CType(resources.GetObject("GB_Servidores.BackgroundImage"), System.Drawing.Image)
        Me.GB_Servidores.Controls.Add(Me.B_ServerCfg)
        Me.GB_Servidores.Controls.Add(Me.ChB_ServerConfigLock)
        Me.GB_Servidores.Controls.Add(Me.L_ServerConfigLock)
        Me.GB_Servidores.Dock = CType(resources.GetObject("GB_Servidores.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Servidores.Enabled = CType(resources.GetObject("GB_Servidores.Enabled"), Boolean)
        Me.GB_Servidores.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Servidores.Font = CType(resources.GetObject("GB_Servidores.Font"), System.Drawing.Font)
        Me.GB_Servidores.ImeMode = CType(resources.GetObject("GB_Servidores.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Servidores.Location = CType(resources.GetObject("GB_Servidores.Location"), System.Drawing.Point)
        Me.GB_Servidores.Name = "GB_Servidores"
        Me.GB_Servidores.RightToLeft = CType(resources.GetObject("GB_Servidores.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Servidores.Size = CType(resources.GetObject("GB_Servidores.Size"), System.Drawing.Size)
        Me.GB_Servidores.TabIndex = CType(resources.GetObject("GB_Servidores.TabIndex"), Integer)
        Me.GB_Servidores.TabStop = False
        Me.GB_Servidores.Text = resources.GetString("GB_Servidores.Text")
        Me.GB_Servidores.Visible = CType(resources.GetObject("GB_Servidores.Visible"), Boolean)
        '
        'B_ServerCfg
        '
        Me.B_ServerCfg.AccessibleDescription = resources.GetString("B_ServerCfg.AccessibleDescription")
        Me.B_ServerCfg.AccessibleName = resources.GetString("B_ServerCfg.AccessibleName")
        Me.B_ServerCfg.Anchor = CType(resources.GetObject("B_ServerCfg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_ServerCfg.BackgroundImage = CType(resources.GetObject("B_ServerCfg.BackgroundImage"), System.Drawing.Image)
        Me.B_ServerCfg.Dock = CType(resources.GetObject("B_ServerCfg.Dock"), System.Windows.Forms.DockStyle)
        Me.B_ServerCfg.Enabled = CType(resources.GetObject("B_ServerCfg.Enabled"), Boolean)
        Me.B_ServerCfg.FlatStyle = CType(resources.GetObject("B_ServerCfg.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_ServerCfg.Font = CType(resources.GetObject("B_ServerCfg.Font"), System.Drawing.Font)
        Me.B_ServerCfg.Image = CType(resources.GetObject("B_ServerCfg.Image"), System.Drawing.Image)
        Me.B_ServerCfg.ImageAlign = CType(resources.GetObject("B_ServerCfg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_ServerCfg.ImageIndex = CType(resources.GetObject("B_ServerCfg.ImageIndex"), Integer)
        Me.B_ServerCfg.ImeMode = CType(resources.GetObject("B_ServerCfg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_ServerCfg.Location = CType(resources.GetObject("B_ServerCfg.Location"), System.Drawing.Point)
        Me.B_ServerCfg.Name = "B_ServerCfg"
        Me.B_ServerCfg.RightToLeft = CType(resources.GetObject("B_ServerCfg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_ServerCfg.Size = CType(resources.GetObject("B_ServerCfg.Size"), System.Drawing.Size)
        Me.B_ServerCfg.TabIndex = CType(resources.GetObject("B_ServerCfg.TabIndex"), Integer)
        Me.B_ServerCfg.Text = resources.GetString("B_ServerCfg.Text")
        Me.B_ServerCfg.TextAlign = CType(resources.GetObject("B_ServerCfg.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_ServerCfg.Visible = CType(resources.GetObject("B_ServerCfg.Visible"), Boolean)
        '
        'ChB_ServerConfigLock
        '
        Me.ChB_ServerConfigLock.AccessibleDescription = resources.GetString("ChB_ServerConfigLock.AccessibleDescription")
        Me.ChB_ServerConfigLock.AccessibleName = resources.GetString("ChB_ServerConfigLock.AccessibleName")
        Me.ChB_ServerConfigLock.Anchor = CType(resources.GetObject("ChB_ServerConfigLock.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_ServerConfigLock.Appearance = CType(resources.GetObject("ChB_ServerConfigLock.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_ServerConfigLock.BackgroundImage = CType(resources.GetObject("ChB_ServerConfigLock.BackgroundImage"), System.Drawing.Image)
        Me.ChB_ServerConfigLock.CheckAlign = CType(resources.GetObject("ChB_ServerConfigLock.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_ServerConfigLock.Dock = CType(resources.GetObject("ChB_ServerConfigLock.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_ServerConfigLock.Enabled = CType(resources.GetObject("ChB_ServerConfigLock.Enabled"), Boolean)
        Me.ChB_ServerConfigLock.FlatStyle = CType(resources.GetObject("ChB_ServerConfigLock.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_ServerConfigLock.Font = CType(resources.GetObject("ChB_ServerConfigLock.Font"), System.Drawing.Font)
        Me.ChB_ServerConfigLock.Image = CType(resources.GetObject("ChB_ServerConfigLock.Image"), System.Drawing.Image)
        Me.ChB_ServerConfigLock.ImageAlign = CType(resources.GetObject("ChB_ServerConfigLock.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_ServerConfigLock.ImageIndex = CType(resources.GetObject("ChB_ServerConfigLock.ImageIndex"), Integer)
        Me.ChB_ServerConfigLock.ImeMode = CType(resources.GetObject("ChB_ServerConfigLock.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_ServerConfigLock.Location = CType(resources.GetObject("ChB_ServerConfigLock.Location"), System.Drawing.Point)
        Me.ChB_ServerConfigLock.Name = "ChB_ServerConfigLock"
        Me.ChB_ServerConfigLock.RightToLeft = CType(resources.GetObject("ChB_ServerConfigLock.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_ServerConfigLock.Size = CType(resources.GetObject("ChB_ServerConfigLock.Size"), System.Drawing.Size)
        Me.ChB_ServerConfigLock.TabIndex = CType(resources.GetObject("ChB_ServerConfigLock.TabIndex"), Integer)
        Me.ChB_ServerConfigLock.Text = resources.GetString("ChB_ServerConfigLock.Text")
        Me.ChB_ServerConfigLock.TextAlign = CType(resources.GetObject("ChB_ServerConfigLock.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_ServerConfigLock.Visible = CType(resources.GetObject("ChB_ServerConfigLock.Visible"), Boolean)
        '
        'L_ServerConfigLock
        '
        Me.L_ServerConfigLock.AccessibleDescription = resources.GetString("L_ServerConfigLock.AccessibleDescription")
        Me.L_ServerConfigLock.AccessibleName = resources.GetString("L_ServerConfigLock.AccessibleName")
        Me.L_ServerConfigLock.Anchor = CType(resources.GetObject("L_ServerConfigLock.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_ServerConfigLock.AutoSize = CType(resources.GetObject("L_ServerConfigLock.AutoSize"), Boolean)
        Me.L_ServerConfigLock.BackColor = System.Drawing.Color.Transparent
        Me.L_ServerConfigLock.Dock = CType(resources.GetObject("L_ServerConfigLock.Dock"), System.Windows.Forms.DockStyle)
        Me.L_ServerConfigLock.Enabled = CType(resources.GetObject("L_ServerConfigLock.Enabled"), Boolean)
        Me.L_ServerConfigLock.Font = CType(resources.GetObject("L_ServerConfigLock.Font"), System.Drawing.Font)
        Me.L_ServerConfigLock.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_ServerConfigLock.Image = CType(resources.GetObject("L_ServerConfigLock.Image"), System.Drawing.Image)
        Me.L_ServerConfigLock.ImageAlign = CType(resources.GetObject("L_ServerConfigLock.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_ServerConfigLock.ImageIndex = CType(resources.GetObject("L_ServerConfigLock.ImageIndex"), Integer)
        Me.L_ServerConfigLock.ImeMode = CType(resources.GetObject("L_ServerConfigLock.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_ServerConfigLock.Location = CType(resources.GetObject("L_ServerConfigLock.Location"), System.Drawing.Point)
        Me.L_ServerConfigLock.Name = "L_ServerConfigLock"
        Me.L_ServerConfigLock.RightToLeft = CType(resources.GetObject("L_ServerConfigLock.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_ServerConfigLock.Size = CType(resources.GetObject("L_ServerConfigLock.Size"), System.Drawing.Size)
        Me.L_ServerConfigLock.TabIndex = CType(resources.GetObject("L_ServerConfigLock.TabIndex"), Integer)
        Me.L_ServerConfigLock.Text = resources.GetString("L_ServerConfigLock.Text")
        Me.L_ServerConfigLock.TextAlign = CType(resources.GetObject("L_ServerConfigLock.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_ServerConfigLock.Visible = CType(resources.GetObject("L_ServerConfigLock.Visible"), Boolean)
        '
        'GB_AlrSonora
        '
        Me.GB_AlrSonora.AccessibleDescription = resources.GetString("GB_AlrSonora.AccessibleDescription")
        Me.GB_AlrSonora.AccessibleName = resources.GetString("GB_AlrSonora.AccessibleName")
        Me.GB_AlrSonora.Anchor = CType(resources.GetObject("GB_AlrSonora.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_AlrSonora.BackgroundImage = CType(resources.GetObject("GB_AlrSonora.BackgroundImage"), System.Drawing.Image)
        Me.GB_AlrSonora.Controls.Add(Me.ChB_Sonido)
        Me.GB_AlrSonora.Controls.Add(Me.L_Sonido)
        Me.GB_AlrSonora.Controls.Add(Me.L_Beep)
        Me.GB_AlrSonora.Controls.Add(Me.ChB_Beep)
        Me.GB_AlrSonora.Controls.Add(Me.L_Silenciar)
        Me.GB_AlrSonora.Controls.Add(Me.CB_Silenciar)
        Me.GB_AlrSonora.Dock = CType(resources.GetObject("GB_AlrSonora.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_AlrSonora.Enabled = CType(resources.GetObject("GB_AlrSonora.Enabled"), Boolean)
        Me.GB_AlrSonora.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_AlrSonora.Font = CType(resources.GetObject("GB_AlrSonora.Font"), System.Drawing.Font)
        Me.GB_AlrSonora.ImeMode = CType(resources.GetObject("GB_AlrSonora.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_AlrSonora.Location = CType(resources.GetObject("GB_AlrSonora.Location"), System.Drawing.Point)
        Me.GB_AlrSonora.Name = "GB_AlrSonora"
        Me.GB_AlrSonora.RightToLeft = CType(resources.GetObject("GB_AlrSonora.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_AlrSonora.Size = CType(resources.GetObject("GB_AlrSonora.Size"), System.Drawing.Size)
        Me.GB_AlrSonora.TabIndex = CType(resources.GetObject("GB_AlrSonora.TabIndex"), Integer)
        Me.GB_AlrSonora.TabStop = False
        Me.GB_AlrSonora.Text = resources.GetString("GB_AlrSonora.Text")
        Me.GB_AlrSonora.Visible = CType(resources.GetObject("GB_AlrSonora.Visible"), Boolean)
        '
        'ChB_Sonido
        '
        Me.ChB_Sonido.AccessibleDescription = resources.GetString("ChB_Sonido.AccessibleDescription")
        Me.ChB_Sonido.AccessibleName = resources.GetString("ChB_Sonido.AccessibleName")
        Me.ChB_Sonido.Anchor = CType(resources.GetObject("ChB_Sonido.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_Sonido.Appearance = CType(resources.GetObject("ChB_Sonido.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_Sonido.BackgroundImage = CType(resources.GetObject("ChB_Sonido.BackgroundImage"), System.Drawing.Image)
        Me.ChB_Sonido.CheckAlign = CType(resources.GetObject("ChB_Sonido.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Sonido.Dock = CType(resources.GetObject("ChB_Sonido.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_Sonido.Enabled = CType(resources.GetObject("ChB_Sonido.Enabled"), Boolean)
        Me.ChB_Sonido.FlatStyle = CType(resources.GetObject("ChB_Sonido.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_Sonido.Font = CType(resources.GetObject("ChB_Sonido.Font"), System.Drawing.Font)
        Me.ChB_Sonido.Image = CType(resources.GetObject("ChB_Sonido.Image"), System.Drawing.Image)
        Me.ChB_Sonido.ImageAlign = CType(resources.GetObject("ChB_Sonido.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Sonido.ImageIndex = CType(resources.GetObject("ChB_Sonido.ImageIndex"), Integer)
        Me.ChB_Sonido.ImeMode = CType(resources.GetObject("ChB_Sonido.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_Sonido.Location = CType(resources.GetObject("ChB_Sonido.Location"), System.Drawing.Point)
        Me.ChB_Sonido.Name = "ChB_Sonido"
        Me.ChB_Sonido.RightToLeft = CType(resources.GetObject("ChB_Sonido.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_Sonido.Size = CType(resources.GetObject("ChB_Sonido.Size"), System.Drawing.Size)
        Me.ChB_Sonido.TabIndex = CType(resources.GetObject("ChB_Sonido.TabIndex"), Integer)
        Me.ChB_Sonido.Text = resources.GetString("ChB_Sonido.Text")
        Me.ChB_Sonido.TextAlign = CType(resources.GetObject("ChB_Sonido.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Sonido.Visible = CType(resources.GetObject("ChB_Sonido.Visible"), Boolean)
        '
        'L_Sonido
        '
        Me.L_Sonido.AccessibleDescription = resources.GetString("L_Sonido.AccessibleDescription")
        Me.L_Sonido.AccessibleName = resources.GetString("L_Sonido.AccessibleName")
        Me.L_Sonido.Anchor = CType(resources.GetObject("L_Sonido.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Sonido.AutoSize = CType(resources.GetObject("L_Sonido.AutoSize"), Boolean)
        Me.L_Sonido.BackColor = System.Drawing.Color.Transparent
        Me.L_Sonido.Dock = CType(resources.GetObject("L_Sonido.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Sonido.Enabled = CType(resources.GetObject("L_Sonido.Enabled"), Boolean)
        Me.L_Sonido.Font = CType(resources.GetObject("L_Sonido.Font"), System.Drawing.Font)
        Me.L_Sonido.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_Sonido.Image = CType(resources.GetObject("L_Sonido.Image"), System.Drawing.Image)
        Me.L_Sonido.ImageAlign = CType(resources.GetObject("L_Sonido.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Sonido.ImageIndex = CType(resources.GetObject("L_Sonido.ImageIndex"), Integer)
        Me.L_Sonido.ImeMode = CType(resources.GetObject("L_Sonido.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Sonido.Location = CType(resources.GetObject("L_Sonido.Location"), System.Drawing.Point)
        Me.L_Sonido.Name = "L_Sonido"
        Me.L_Sonido.RightToLeft = CType(resources.GetObject("L_Sonido.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Sonido.Size = CType(resources.GetObject("L_Sonido.Size"), System.Drawing.Size)
        Me.L_Sonido.TabIndex = CType(resources.GetObject("L_Sonido.TabIndex"), Integer)
        Me.L_Sonido.Text = resources.GetString("L_Sonido.Text")
        Me.L_Sonido.TextAlign = CType(resources.GetObject("L_Sonido.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Sonido.Visible = CType(resources.GetObject("L_Sonido.Visible"), Boolean)
        '
        'GB_Opciones
        '
        Me.GB_Opciones.AccessibleDescription = resources.GetString("GB_Opciones.AccessibleDescription")
        Me.GB_Opciones.AccessibleName = resources.GetString("GB_Opciones.AccessibleName")
        Me.GB_Opciones.Anchor = CType(resources.GetObject("GB_Opciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Opciones.BackgroundImage = CType(resources.GetObject("GB_Opciones.BackgroundImage"), System.Drawing.Image)
        Me.GB_Opciones.Controls.Add(Me.NB_CantidadAlarmas)
        Me.GB_Opciones.Controls.Add(Me.L_CantidadAlarmas)
        Me.GB_Opciones.Controls.Add(Me.ChB_PanelAlarmasVisible)
        Me.GB_Opciones.Controls.Add(Me.L_PanelAlarmasVisible)
        Me.GB_Opciones.Controls.Add(Me.ChB_TopMost)
        Me.GB_Opciones.Controls.Add(Me.L_TopMost)
        Me.GB_Opciones.Controls.Add(Me.L_CloseLock)
        Me.GB_Opciones.Controls.Add(Me.ChB_ZoomLock)
        Me.GB_Opciones.Controls.Add(Me.L_ZoomLock)
        Me.GB_Opciones.Controls.Add(Me.ChB_CloseLock)
        Me.GB_Opciones.Dock = CType(resources.GetObject("GB_Opciones.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Opciones.Enabled = CType(resources.GetObject("GB_Opciones.Enabled"), Boolean)
        Me.GB_Opciones.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Opciones.Font = CType(resources.GetObject("GB_Opciones.Font"), System.Drawing.Font)
        Me.GB_Opciones.ImeMode = CType(resources.GetObject("GB_Opciones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Opciones.Location = CType(resources.GetObject("GB_Opciones.Location"), System.Drawing.Point)
        Me.GB_Opciones.Name = "GB_Opciones"
        Me.GB_Opciones.RightToLeft = CType(resources.GetObject("GB_Opciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Opciones.Size = CType(resources.GetObject("GB_Opciones.Size"), System.Drawing.Size)
        Me.GB_Opciones.TabIndex = CType(resources.GetObject("GB_Opciones.TabIndex"), Integer)
        Me.GB_Opciones.TabStop = False
        Me.GB_Opciones.Text = resources.GetString("GB_Opciones.Text")
        Me.GB_Opciones.Visible = CType(resources.GetObject("GB_Opciones.Visible"), Boolean)
        '
        'NB_CantidadAlarmas
        '
        Me.NB_CantidadAlarmas.AccessibleDescription = resources.GetString("NB_CantidadAlarmas.AccessibleDescription")
        Me.NB_CantidadAlarmas.AccessibleName = resources.GetString("NB_CantidadAlarmas.AccessibleName")
        Me.NB_CantidadAlarmas.Anchor = CType(resources.GetObject("NB_CantidadAlarmas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_CantidadAlarmas.AutoSize = CType(resources.GetObject("NB_CantidadAlarmas.AutoSize"), Boolean)
        Me.NB_CantidadAlarmas.BackgroundImage = CType(resources.GetObject("NB_CantidadAlarmas.BackgroundImage"), System.Drawing.Image)
        Me.NB_CantidadAlarmas.DecimalPlaces = 0
        Me.NB_CantidadAlarmas.DigitosSig = 4
        Me.NB_CantidadAlarmas.DigitosSigEnable = False
        Me.NB_CantidadAlarmas.Dock = CType(resources.GetObject("NB_CantidadAlarmas.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_CantidadAlarmas.Enabled = CType(resources.GetObject("NB_CantidadAlarmas.Enabled"), Boolean)
        Me.NB_CantidadAlarmas.Font = CType(resources.GetObject("NB_CantidadAlarmas.Font"), System.Drawing.Font)
        Me.NB_CantidadAlarmas.ImeMode = CType(resources.GetObject("NB_CantidadAlarmas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_CantidadAlarmas.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_CantidadAlarmas.Location = CType(resources.GetObject("NB_CantidadAlarmas.Location"), System.Drawing.Point)
        Me.NB_CantidadAlarmas.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NB_CantidadAlarmas.MaxLength = CType(resources.GetObject("NB_CantidadAlarmas.MaxLength"), Integer)
        Me.NB_CantidadAlarmas.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_CantidadAlarmas.Multiline = CType(resources.GetObject("NB_CantidadAlarmas.Multiline"), Boolean)
        Me.NB_CantidadAlarmas.Name = "NB_CantidadAlarmas"
        Me.NB_CantidadAlarmas.NullEnable = False
        Me.NB_CantidadAlarmas.NullText = resources.GetString("NB_CantidadAlarmas.NullText")
        Me.NB_CantidadAlarmas.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_CantidadAlarmas.PasswordChar = CType(resources.GetObject("NB_CantidadAlarmas.PasswordChar"), Char)
        Me.NB_CantidadAlarmas.RightToLeft = CType(resources.GetObject("NB_CantidadAlarmas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_CantidadAlarmas.ScrollBars = CType(resources.GetObject("NB_CantidadAlarmas.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_CantidadAlarmas.Size = CType(resources.GetObject("NB_CantidadAlarmas.Size"), System.Drawing.Size)
        Me.NB_CantidadAlarmas.TabIndex = CType(resources.GetObject("NB_CantidadAlarmas.TabIndex"), Integer)
        Me.NB_CantidadAlarmas.Text = resources.GetString("NB_CantidadAlarmas.Text")
        Me.NB_CantidadAlarmas.TextAlign = CType(resources.GetObject("NB_CantidadAlarmas.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_CantidadAlarmas.UpDownEnable = True
        Me.NB_CantidadAlarmas.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NB_CantidadAlarmas.Visible = CType(resources.GetObject("NB_CantidadAlarmas.Visible"), Boolean)
        Me.NB_CantidadAlarmas.WordWrap = CType(resources.GetObject("NB_CantidadAlarmas.WordWrap"), Boolean)
        '
        'L_CantidadAlarmas
        '
        Me.L_CantidadAlarmas.AccessibleDescription = resources.GetString("L_CantidadAlarmas.AccessibleDescription")
        Me.L_CantidadAlarmas.AccessibleName = resources.GetString("L_CantidadAlarmas.AccessibleName")
        Me.L_CantidadAlarmas.Anchor = CType(resources.GetObject("L_CantidadAlarmas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_CantidadAlarmas.AutoSize = CType(resources.GetObject("L_CantidadAlarmas.AutoSize"), Boolean)
        Me.L_CantidadAlarmas.BackColor = System.Drawing.Color.Transparent
        Me.L_CantidadAlarmas.Dock = CType(resources.GetObject("L_CantidadAlarmas.Dock"), System.Windows.Forms.DockStyle)
        Me.L_CantidadAlarmas.Enabled = CType(resources.GetObject("L_CantidadAlarmas.Enabled"), Boolean)
        Me.L_CantidadAlarmas.Font = CType(resources.GetObject("L_CantidadAlarmas.Font"), System.Drawing.Font)
        Me.L_CantidadAlarmas.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_CantidadAlarmas.Image = CType(resources.GetObject("L_CantidadAlarmas.Image"), System.Drawing.Image)
        Me.L_CantidadAlarmas.ImageAlign = CType(resources.GetObject("L_CantidadAlarmas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_CantidadAlarmas.ImageIndex = CType(resources.GetObject("L_CantidadAlarmas.ImageIndex"), Integer)
        Me.L_CantidadAlarmas.ImeMode = CType(resources.GetObject("L_CantidadAlarmas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_CantidadAlarmas.Location = CType(resources.GetObject("L_CantidadAlarmas.Location"), System.Drawing.Point)
        Me.L_CantidadAlarmas.Name = "L_CantidadAlarmas"
        Me.L_CantidadAlarmas.RightToLeft = CType(resources.GetObject("L_CantidadAlarmas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_CantidadAlarmas.Size = CType(resources.GetObject("L_CantidadAlarmas.Size"), System.Drawing.Size)
        Me.L_CantidadAlarmas.TabIndex = CType(resources.GetObject("L_CantidadAlarmas.TabIndex"), Integer)
        Me.L_CantidadAlarmas.Text = resources.GetString("L_CantidadAlarmas.Text")
        Me.L_CantidadAlarmas.TextAlign = CType(resources.GetObject("L_CantidadAlarmas.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_CantidadAlarmas.Visible = CType(resources.GetObject("L_CantidadAlarmas.Visible"), Boolean)
        '
        'ChB_PanelAlarmasVisible
        '
        Me.ChB_PanelAlarmasVisible.AccessibleDescription = resources.GetString("ChB_PanelAlarmasVisible.AccessibleDescription")
        Me.ChB_PanelAlarmasVisible.AccessibleName = resources.GetString("ChB_PanelAlarmasVisible.AccessibleName")
        Me.ChB_PanelAlarmasVisible.Anchor = CType(resources.GetObject("ChB_PanelAlarmasVisible.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_PanelAlarmasVisible.Appearance = CType(resources.GetObject("ChB_PanelAlarmasVisible.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_PanelAlarmasVisible.BackgroundImage = CType(resources.GetObject("ChB_PanelAlarmasVisible.BackgroundImage"), System.Drawing.Image)
        Me.ChB_PanelAlarmasVisible.CheckAlign = CType(resources.GetObject("ChB_PanelAlarmasVisible.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_PanelAlarmasVisible.Dock = CType(resources.GetObject("ChB_PanelAlarmasVisible.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_PanelAlarmasVisible.Enabled = CType(resources.GetObject("ChB_PanelAlarmasVisible.Enabled"), Boolean)
        Me.ChB_PanelAlarmasVisible.FlatStyle = CType(resources.GetObject("ChB_PanelAlarmasVisible.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_PanelAlarmasVisible.Font = CType(resources.GetObject("ChB_PanelAlarmasVisible.Font"), System.Drawing.Font)
        Me.ChB_PanelAlarmasVisible.Image = CType(resources.GetObject("ChB_PanelAlarmasVisible.Image"), System.Drawing.Image)
        Me.ChB_PanelAlarmasVisible.ImageAlign = CType(resources.GetObject("ChB_PanelAlarmasVisible.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_PanelAlarmasVisible.ImageIndex = CType(resources.GetObject("ChB_PanelAlarmasVisible.ImageIndex"), Integer)
        Me.ChB_PanelAlarmasVisible.ImeMode = CType(resources.GetObject("ChB_PanelAlarmasVisible.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_PanelAlarmasVisible.Location = CType(resources.GetObject("ChB_PanelAlarmasVisible.Location"), System.Drawing.Point)
        Me.ChB_PanelAlarmasVisible.Name = "ChB_PanelAlarmasVisible"
        Me.ChB_PanelAlarmasVisible.RightToLeft = CType(resources.GetObject("ChB_PanelAlarmasVisible.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_PanelAlarmasVisible.Size = CType(resources.GetObject("ChB_PanelAlarmasVisible.Size"), System.Drawing.Size)
        Me.ChB_PanelAlarmasVisible.TabIndex = CType(resources.GetObject("ChB_PanelAlarmasVisible.TabIndex"), Integer)
        Me.ChB_PanelAlarmasVisible.Text = resources.GetString("ChB_PanelAlarmasVisible.Text")
        Me.ChB_PanelAlarmasVisible.TextAlign = CType(resources.GetObject("ChB_PanelAlarmasVisible.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_PanelAlarmasVisible.Visible = CType(resources.GetObject("ChB_PanelAlarmasVisible.Visible"), Boolean)
        '
        'L_PanelAlarmasVisible
        '
        Me.L_PanelAlarmasVisible.AccessibleDescription = resources.GetString("L_PanelAlarmasVisible.AccessibleDescription")
        Me.L_PanelAlarmasVisible.AccessibleName = resources.GetString("L_PanelAlarmasVisible.AccessibleName")
        Me.L_PanelAlarmasVisible.Anchor = CType(resources.GetObject("L_PanelAlarmasVisible.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_PanelAlarmasVisible.AutoSize = CType(resources.GetObject("L_PanelAlarmasVisible.AutoSize"), Boolean)
        Me.L_PanelAlarmasVisible.BackColor = System.Drawing.Color.Transparent
        Me.L_PanelAlarmasVisible.Dock = CType(resources.GetObject("L_PanelAlarmasVisible.Dock"), System.Windows.Forms.DockStyle)
        Me.L_PanelAlarmasVisible.Enabled = CType(resources.GetObject("L_PanelAlarmasVisible.Enabled"), Boolean)
        Me.L_PanelAlarmasVisible.Font = CType(resources.GetObject("L_PanelAlarmasVisible.Font"), System.Drawing.Font)
        Me.L_PanelAlarmasVisible.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_PanelAlarmasVisible.Image = CType(resources.GetObject("L_PanelAlarmasVisible.Image"), System.Drawing.Image)
        Me.L_PanelAlarmasVisible.ImageAlign = CType(resources.GetObject("L_PanelAlarmasVisible.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_PanelAlarmasVisible.ImageIndex = CType(resources.GetObject("L_PanelAlarmasVisible.ImageIndex"), Integer)
        Me.L_PanelAlarmasVisible.ImeMode = CType(resources.GetObject("L_PanelAlarmasVisible.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_PanelAlarmasVisible.Location = CType(resources.GetObject("L_PanelAlarmasVisible.Location"), System.Drawing.Point)
        Me.L_PanelAlarmasVisible.Name = "L_PanelAlarmasVisible"
        Me.L_PanelAlarmasVisible.RightToLeft = CType(resources.GetObject("L_PanelAlarmasVisible.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_PanelAlarmasVisible.Size = CType(resources.GetObject("L_PanelAlarmasVisible.Size"), System.Drawing.Size)
        Me.L_PanelAlarmasVisible.TabIndex = CType(resources.GetObject("L_PanelAlarmasVisible.TabIndex"), Integer)
        Me.L_PanelAlarmasVisible.Text = resources.GetString("L_PanelAlarmasVisible.Text")
        Me.L_PanelAlarmasVisible.TextAlign = CType(resources.GetObject("L_PanelAlarmasVisible.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_PanelAlarmasVisible.Visible = CType(resources.GetObject("L_PanelAlarmasVisible.Visible"), Boolean)
        '
        'ChB_TopMost
        '
        Me.ChB_TopMost.AccessibleDescription = resources.GetString("ChB_TopMost.AccessibleDescription")
        Me.ChB_TopMost.AccessibleName = resources.GetString("ChB_TopMost.AccessibleName")
        Me.ChB_TopMost.Anchor = CType(resources.GetObject("ChB_TopMost.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_TopMost.Appearance = CType(resources.GetObject("ChB_TopMost.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_TopMost.BackgroundImage = CType(resources.GetObject("ChB_TopMost.BackgroundImage"), System.Drawing.Image)
        Me.ChB_TopMost.CheckAlign = CType(resources.GetObject("ChB_TopMost.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_TopMost.Dock = CType(resources.GetObject("ChB_TopMost.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_TopMost.Enabled = CType(resources.GetObject("ChB_TopMost.Enabled"), Boolean)
        Me.ChB_TopMost.FlatStyle = CType(resources.GetObject("ChB_TopMost.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_TopMost.Font = CType(resources.GetObject("ChB_TopMost.Font"), System.Drawing.Font)
        Me.ChB_TopMost.Image = CType(resources.GetObject("ChB_TopMost.Image"), System.Drawing.Image)
        Me.ChB_TopMost.ImageAlign = CType(resources.GetObject("ChB_TopMost.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_TopMost.ImageIndex = CType(resources.GetObject("ChB_TopMost.ImageIndex"), Integer)
        Me.ChB_TopMost.ImeMode = CType(resources.GetObject("ChB_TopMost.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_TopMost.Location = CType(resources.GetObject("ChB_TopMost.Location"), System.Drawing.Point)
        Me.ChB_TopMost.Name = "ChB_TopMost"
        Me.ChB_TopMost.RightToLeft = CType(resources.GetObject("ChB_TopMost.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_TopMost.Size = CType(resources.GetObject("ChB_TopMost.Size"), System.Drawing.Size)
        Me.ChB_TopMost.TabIndex = CType(resources.GetObject("ChB_TopMost.TabIndex"), Integer)
        Me.ChB_TopMost.Text = resources.GetString("ChB_TopMost.Text")
        Me.ChB_TopMost.TextAlign = CType(resources.GetObject("ChB_TopMost.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_TopMost.Visible = CType(resources.GetObject("ChB_TopMost.Visible"), Boolean)
        '
        'L_TopMost
        '
        Me.L_TopMost.AccessibleDescription = resources.GetString("L_TopMost.AccessibleDescription")
        Me.L_TopMost.AccessibleName = resources.GetString("L_TopMost.AccessibleName")
        Me.L_TopMost.Anchor = CType(resources.GetObject("L_TopMost.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TopMost.AutoSize = CType(resources.GetObject("L_TopMost.AutoSize"), Boolean)
        Me.L_TopMost.BackColor = System.Drawing.Color.Transparent
        Me.L_TopMost.Dock = CType(resources.GetObject("L_TopMost.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TopMost.Enabled = CType(resources.GetObject("L_TopMost.Enabled"), Boolean)
        Me.L_TopMost.Font = CType(resources.GetObject("L_TopMost.Font"), System.Drawing.Font)
        Me.L_TopMost.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TopMost.Image = CType(resources.GetObject("L_TopMost.Image"), System.Drawing.Image)
        Me.L_TopMost.ImageAlign = CType(resources.GetObject("L_TopMost.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TopMost.ImageIndex = CType(resources.GetObject("L_TopMost.ImageIndex"), Integer)
        Me.L_TopMost.ImeMode = CType(resources.GetObject("L_TopMost.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TopMost.Location = CType(resources.GetObject("L_TopMost.Location"), System.Drawing.Point)
        Me.L_TopMost.Name = "L_TopMost"
        Me.L_TopMost.RightToLeft = CType(resources.GetObject("L_TopMost.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TopMost.Size = CType(resources.GetObject("L_TopMost.Size"), System.Drawing.Size)
        Me.L_TopMost.TabIndex = CType(resources.GetObject("L_TopMost.TabIndex"), Integer)
        Me.L_TopMost.Text = resources.GetString("L_TopMost.Text")
        Me.L_TopMost.TextAlign = CType(resources.GetObject("L_TopMost.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TopMost.Visible = CType(resources.GetObject("L_TopMost.Visible"), Boolean)
        '
        'L_CloseLock
        '
        Me.L_CloseLock.AccessibleDescription = resources.GetString("L_CloseLock.AccessibleDescription")
        Me.L_CloseLock.AccessibleName = resources.GetString("L_CloseLock.AccessibleName")
        Me.L_CloseLock.Anchor = CType(resources.GetObject("L_CloseLock.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_CloseLock.AutoSize = CType(resources.GetObject("L_CloseLock.AutoSize"), Boolean)
        Me.L_CloseLock.BackColor = System.Drawing.Color.Transparent
        Me.L_CloseLock.Dock = CType(resources.GetObject("L_CloseLock.Dock"), System.Windows.Forms.DockStyle)
        Me.L_CloseLock.Enabled = CType(resources.GetObject("L_CloseLock.Enabled"), Boolean)
        Me.L_CloseLock.Font = CType(resources.GetObject("L_CloseLock.Font"), System.Drawing.Font)
        Me.L_CloseLock.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_CloseLock.Image = CType(resources.GetObject("L_CloseLock.Image"), System.Drawing.Image)
        Me.L_CloseLock.ImageAlign = CType(resources.GetObject("L_CloseLock.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_CloseLock.ImageIndex = CType(resources.GetObject("L_CloseLock.ImageIndex"), Integer)
        Me.L_CloseLock.ImeMode = CType(resources.GetObject("L_CloseLock.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_CloseLock.Location = CType(resources.GetObject("L_CloseLock.Location"), System.Drawing.Point)
        Me.L_CloseLock.Name = "L_CloseLock"
        Me.L_CloseLock.RightToLeft = CType(resources.GetObject("L_CloseLock.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_CloseLock.Size = CType(resources.GetObject("L_CloseLock.Size"), System.Drawing.Size)
        Me.L_CloseLock.TabIndex = CType(resources.GetObject("L_CloseLock.TabIndex"), Integer)
        Me.L_CloseLock.Text = resources.GetString("L_CloseLock.Text")
        Me.L_CloseLock.TextAlign = CType(resources.GetObject("L_CloseLock.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_CloseLock.Visible = CType(resources.GetObject("L_CloseLock.Visible"), Boolean)
        '
        'ChB_CloseLock
        '
        Me.ChB_CloseLock.AccessibleDescription = resources.GetString("ChB_CloseLock.AccessibleDescription")
        Me.ChB_CloseLock.AccessibleName = resources.GetString("ChB_CloseLock.AccessibleName")
        Me.ChB_CloseLock.Anchor = CType(resources.GetObject("ChB_CloseLock.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_CloseLock.Appearance = CType(resources.GetObject("ChB_CloseLock.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_CloseLock.BackgroundImage = CType(resources.GetObject("ChB_CloseLock.BackgroundImage"), System.Drawing.Image)
        Me.ChB_CloseLock.CheckAlign = CType(resources.GetObject("ChB_CloseLock.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_CloseLock.Dock = CType(resources.GetObject("ChB_CloseLock.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_CloseLock.Enabled = CType(resources.GetObject("ChB_CloseLock.Enabled"), Boolean)
        Me.ChB_CloseLock.FlatStyle = CType(resources.GetObject("ChB_CloseLock.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_CloseLock.Font = CType(resources.GetObject("ChB_CloseLock.Font"), System.Drawing.Font)
        Me.ChB_CloseLock.Image = CType(resources.GetObject("ChB_CloseLock.Image"), System.Drawing.Image)
        Me.ChB_CloseLock.ImageAlign = CType(resources.GetObject("ChB_CloseLock.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_CloseLock.ImageIndex = CType(resources.GetObject("ChB_CloseLock.ImageIndex"), Integer)
        Me.ChB_CloseLock.ImeMode = CType(resources.GetObject("ChB_CloseLock.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_CloseLock.Location = CType(resources.GetObject("ChB_CloseLock.Location"), System.Drawing.Point)
        Me.ChB_CloseLock.Name = "ChB_CloseLock"
        Me.ChB_CloseLock.RightToLeft = CType(resources.GetObject("ChB_CloseLock.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_CloseLock.Size = CType(resources.GetObject("ChB_CloseLock.Size"), System.Drawing.Size)
        Me.ChB_CloseLock.TabIndex = CType(resources.GetObject("ChB_CloseLock.TabIndex"), Integer)
        Me.ChB_CloseLock.Text = resources.GetString("ChB_CloseLock.Text")
        Me.ChB_CloseLock.TextAlign = CType(resources.GetObject("ChB_CloseLock.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_CloseLock.Visible = CType(resources.GetObject("ChB_CloseLock.Visible"), Boolean)
        '
        'GB_Tendencias
        '
        Me.GB_Tendencias.AccessibleDescription = resources.GetString("GB_Tendencias.AccessibleDescription")
        Me.GB_Tendencias.AccessibleName = resources.GetString("GB_Tendencias.AccessibleName")
        Me.GB_Tendencias.Anchor = CType(resources.GetObject("GB_Tendencias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Tendencias.BackgroundImage = CType(resources.GetObject("GB_Tendencias.BackgroundImage"), System.Drawing.Image)
        Me.GB_Tendencias.Controls.Add(Me.ChB_TrendInit)
        Me.GB_Tendencias.Controls.Add(Me.ChB_TrendVar)
        Me.GB_Tendencias.Controls.Add(Me.L_TrendVar)
        Me.GB_Tendencias.Controls.Add(Me.L_TrendInit)
        Me.GB_Tendencias.Controls.Add(Me.L_TrendTime)
        Me.GB_Tendencias.Controls.Add(Me.CB_TrendTime)
        Me.GB_Tendencias.Dock = CType(resources.GetObject("GB_Tendencias.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Tendencias.Enabled = CType(resources.GetObject("GB_Tendencias.Enabled"), Boolean)
        Me.GB_Tendencias.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Tendencias.Font = CType(resources.GetObject("GB_Tendencias.Font"), System.Drawing.Font)
        Me.GB_Tendencias.ImeMode = CType(resources.GetObject("GB_Tendencias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Tendencias.Location = CType(resources.GetObject("GB_Tendencias.Location"), System.Drawing.Point)
        Me.GB_Tendencias.Name = "GB_Tendencias"
        Me.GB_Tendencias.RightToLeft = CType(resources.GetObject("GB_Tendencias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Tendencias.Size = CType(resources.GetObject("GB_Tendencias.Size"), System.Drawing.Size)
        Me.GB_Tendencias.TabIndex = CType(resources.GetObject("GB_Tendencias.TabIndex"), Integer)
        Me.GB_Tendencias.TabStop = False
        Me.GB_Tendencias.Text = resources.GetString("GB_Tendencias.Text")
        Me.GB_Tendencias.Visible = CType(resources.GetObject("GB_Tendencias.Visible"), Boolean)
        '
        'ChB_TrendInit
        '
        Me.ChB_TrendInit.AccessibleDescription = resources.GetString("ChB_TrendInit.AccessibleDescription")
        Me.ChB_TrendInit.AccessibleName = resources.GetString("ChB_TrendInit.AccessibleName")
        Me.ChB_TrendInit.Anchor = CType(resources.GetObject("ChB_TrendInit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_TrendInit.Appearance = CType(resources.GetObject("ChB_TrendInit.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_TrendInit.BackgroundImage = CType(resources.GetObject("ChB_TrendInit.BackgroundImage"), System.Drawing.Image)
        Me.ChB_TrendInit.CheckAlign = CType(resources.GetObject("ChB_TrendInit.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_TrendInit.Dock = CType(resources.GetObject("ChB_TrendInit.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_TrendInit.Enabled = CType(resources.GetObject("ChB_TrendInit.Enabled"), Boolean)
        Me.ChB_TrendInit.FlatStyle = CType(resources.GetObject("ChB_TrendInit.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_TrendInit.Font = CType(resources.GetObject("ChB_TrendInit.Font"), System.Drawing.Font)
        Me.ChB_TrendInit.Image = CType(resources.GetObject("ChB_TrendInit.Image"), System.Drawing.Image)
        Me.ChB_TrendInit.ImageAlign = CType(resources.GetObject("ChB_TrendInit.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_TrendInit.ImageIndex = CType(resources.GetObject("ChB_TrendInit.ImageIndex"), Integer)
        Me.ChB_TrendInit.ImeMode = CType(resources.GetObject("ChB_TrendInit.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_TrendInit.Location = CType(resources.GetObject("ChB_TrendInit.Location"), System.Drawing.Point)
        Me.ChB_TrendInit.Name = "ChB_TrendInit"
        Me.ChB_TrendInit.RightToLeft = CType(resources.GetObject("ChB_TrendInit.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_TrendInit.Size = CType(resources.GetObject("ChB_TrendInit.Size"), System.Drawing.Size)
        Me.ChB_TrendInit.TabIndex = CType(resources.GetObject("ChB_TrendInit.TabIndex"), Integer)
        Me.ChB_TrendInit.Text = resources.GetString("ChB_TrendInit.Text")
        Me.ChB_TrendInit.TextAlign = CType(resources.GetObject("ChB_TrendInit.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_TrendInit.Visible = CType(resources.GetObject("ChB_TrendInit.Visible"), Boolean)
        '
        'ChB_TrendVar
        '
        Me.ChB_TrendVar.AccessibleDescription = resources.GetString("ChB_TrendVar.AccessibleDescription")
        Me.ChB_TrendVar.AccessibleName = resources.GetString("ChB_TrendVar.AccessibleName")
        Me.ChB_TrendVar.Anchor = CType(resources.GetObject("ChB_TrendVar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_TrendVar.Appearance = CType(resources.GetObject("ChB_TrendVar.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_TrendVar.BackgroundImage = CType(resources.GetObject("ChB_TrendVar.BackgroundImage"), System.Drawing.Image)
        Me.ChB_TrendVar.CheckAlign = CType(resources.GetObject("ChB_TrendVar.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_TrendVar.Dock = CType(resources.GetObject("ChB_TrendVar.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_TrendVar.Enabled = CType(resources.GetObject("ChB_TrendVar.Enabled"), Boolean)
        Me.ChB_TrendVar.FlatStyle = CType(resources.GetObject("ChB_TrendVar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_TrendVar.Font = CType(resources.GetObject("ChB_TrendVar.Font"), System.Drawing.Font)
        Me.ChB_TrendVar.Image = CType(resources.GetObject("ChB_TrendVar.Image"), System.Drawing.Image)
        Me.ChB_TrendVar.ImageAlign = CType(resources.GetObject("ChB_TrendVar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_TrendVar.ImageIndex = CType(resources.GetObject("ChB_TrendVar.ImageIndex"), Integer)
        Me.ChB_TrendVar.ImeMode = CType(resources.GetObject("ChB_TrendVar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_TrendVar.Location = CType(resources.GetObject("ChB_TrendVar.Location"), System.Drawing.Point)
        Me.ChB_TrendVar.Name = "ChB_TrendVar"
        Me.ChB_TrendVar.RightToLeft = CType(resources.GetObject("ChB_TrendVar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_TrendVar.Size = CType(resources.GetObject("ChB_TrendVar.Size"), System.Drawing.Size)
        Me.ChB_TrendVar.TabIndex = CType(resources.GetObject("ChB_TrendVar.TabIndex"), Integer)
        Me.ChB_TrendVar.Text = resources.GetString("ChB_TrendVar.Text")
        Me.ChB_TrendVar.TextAlign = CType(resources.GetObject("ChB_TrendVar.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_TrendVar.Visible = CType(resources.GetObject("ChB_TrendVar.Visible"), Boolean)
        '
        'L_TrendVar
        '
        Me.L_TrendVar.AccessibleDescription = resources.GetString("L_TrendVar.AccessibleDescription")
        Me.L_TrendVar.AccessibleName = resources.GetString("L_TrendVar.AccessibleName")
        Me.L_TrendVar.Anchor = CType(resources.GetObject("L_TrendVar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TrendVar.AutoSize = CType(resources.GetObject("L_TrendVar.AutoSize"), Boolean)
        Me.L_TrendVar.BackColor = System.Drawing.Color.Transparent
        Me.L_TrendVar.Dock = CType(resources.GetObject("L_TrendVar.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TrendVar.Enabled = CType(resources.GetObject("L_TrendVar.Enabled"), Boolean)
        Me.L_TrendVar.Font = CType(resources.GetObject("L_TrendVar.Font"), System.Drawing.Font)
        Me.L_TrendVar.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TrendVar.Image = CType(resources.GetObject("L_TrendVar.Image"), System.Drawing.Image)
        Me.L_TrendVar.ImageAlign = CType(resources.GetObject("L_TrendVar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TrendVar.ImageIndex = CType(resources.GetObject("L_TrendVar.ImageIndex"), Integer)
        Me.L_TrendVar.ImeMode = CType(resources.GetObject("L_TrendVar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TrendVar.Location = CType(resources.GetObject("L_TrendVar.Location"), System.Drawing.Point)
        Me.L_TrendVar.Name = "L_TrendVar"
        Me.L_TrendVar.RightToLeft = CType(resources.GetObject("L_TrendVar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TrendVar.Size = CType(resources.GetObject("L_TrendVar.Size"), System.Drawing.Size)
        Me.L_TrendVar.TabIndex = CType(resources.GetObject("L_TrendVar.TabIndex"), Integer)
        Me.L_TrendVar.Text = resources.GetString("L_TrendVar.Text")
        Me.L_TrendVar.TextAlign = CType(resources.GetObject("L_TrendVar.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TrendVar.Visible = CType(resources.GetObject("L_TrendVar.Visible"), Boolean)
        '
        'L_TrendInit
        '
        Me.L_TrendInit.AccessibleDescription = resources.GetString("L_TrendInit.AccessibleDescription")
        Me.L_TrendInit.AccessibleName = resources.GetString("L_TrendInit.AccessibleName")
        Me.L_TrendInit.Anchor = CType(resources.GetObject("L_TrendInit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TrendInit.AutoSize = CType(resources.GetObject("L_TrendInit.AutoSize"), Boolean)
        Me.L_TrendInit.BackColor = System.Drawing.Color.Transparent
        Me.L_TrendInit.Dock = CType(resources.GetObject("L_TrendInit.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TrendInit.Enabled = CType(resources.GetObject("L_TrendInit.Enabled"), Boolean)
        Me.L_TrendInit.Font = CType(resources.GetObject("L_TrendInit.Font"), System.Drawing.Font)
        Me.L_TrendInit.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TrendInit.Image = CType(resources.GetObject("L_TrendInit.Image"), System.Drawing.Image)
        Me.L_TrendInit.ImageAlign = CType(resources.GetObject("L_TrendInit.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TrendInit.ImageIndex = CType(resources.GetObject("L_TrendInit.ImageIndex"), Integer)
        Me.L_TrendInit.ImeMode = CType(resources.GetObject("L_TrendInit.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TrendInit.Location = CType(resources.GetObject("L_TrendInit.Location"), System.Drawing.Point)
        Me.L_TrendInit.Name = "L_TrendInit"
        Me.L_TrendInit.RightToLeft = CType(resources.GetObject("L_TrendInit.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TrendInit.Size = CType(resources.GetObject("L_TrendInit.Size"), System.Drawing.Size)
        Me.L_TrendInit.TabIndex = CType(resources.GetObject("L_TrendInit.TabIndex"), Integer)
        Me.L_TrendInit.Text = resources.GetString("L_TrendInit.Text")
        Me.L_TrendInit.TextAlign = CType(resources.GetObject("L_TrendInit.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TrendInit.Visible = CType(resources.GetObject("L_TrendInit.Visible"), Boolean)
        '
        'L_TrendTime
        '
        Me.L_TrendTime.AccessibleDescription = resources.GetString("L_TrendTime.AccessibleDescription")
        Me.L_TrendTime.AccessibleName = resources.GetString("L_TrendTime.AccessibleName")
        Me.L_TrendTime.Anchor = CType(resources.GetObject("L_TrendTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_TrendTime.AutoSize = CType(resources.GetObject("L_TrendTime.AutoSize"), Boolean)
        Me.L_TrendTime.BackColor = System.Drawing.Color.Transparent
        Me.L_TrendTime.Dock = CType(resources.GetObject("L_TrendTime.Dock"), System.Windows.Forms.DockStyle)
        Me.L_TrendTime.Enabled = CType(resources.GetObject("L_TrendTime.Enabled"), Boolean)
        Me.L_TrendTime.Font = CType(resources.GetObject("L_TrendTime.Font"), System.Drawing.Font)
        Me.L_TrendTime.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_TrendTime.Image = CType(resources.GetObject("L_TrendTime.Image"), System.Drawing.Image)
        Me.L_TrendTime.ImageAlign = CType(resources.GetObject("L_TrendTime.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_TrendTime.ImageIndex = CType(resources.GetObject("L_TrendTime.ImageIndex"), Integer)
        Me.L_TrendTime.ImeMode = CType(resources.GetObject("L_TrendTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_TrendTime.Location = CType(resources.GetObject("L_TrendTime.Location"), System.Drawing.Point)
        Me.L_TrendTime.Name = "L_TrendTime"
        Me.L_TrendTime.RightToLeft = CType(resources.GetObject("L_TrendTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_TrendTime.Size = CType(resources.GetObject("L_TrendTime.Size"), System.Drawing.Size)
        Me.L_TrendTime.TabIndex = CType(resources.GetObject("L_TrendTime.TabIndex"), Integer)
        Me.L_TrendTime.Text = resources.GetString("L_TrendTime.Text")
        Me.L_TrendTime.TextAlign = CType(resources.GetObject("L_TrendTime.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_TrendTime.Visible = CType(resources.GetObject("L_TrendTime.Visible"), Boolean)
        '
        'CB_TrendTime
        '
        Me.CB_TrendTime.AccessibleDescription = resources.GetString("CB_TrendTime.AccessibleDescription")
        Me.CB_TrendTime.AccessibleName = resources.GetString("CB_TrendTime.AccessibleName")
        Me.CB_TrendTime.Anchor = CType(resources.GetObject("CB_TrendTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_TrendTime.BackgroundImage = CType(resources.GetObject("CB_TrendTime.BackgroundImage"), System.Drawing.Image)
        Me.CB_TrendTime.Dock = CType(resources.GetObject("CB_TrendTime.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_TrendTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TrendTime.Enabled = CType(resources.GetObject("CB_TrendTime.Enabled"), Boolean)
        Me.CB_TrendTime.Font = CType(resources.GetObject("CB_TrendTime.Font"), System.Drawing.Font)
        Me.CB_TrendTime.ImeMode = CType(resources.GetObject("CB_TrendTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_TrendTime.IntegralHeight = CType(resources.GetObject("CB_TrendTime.IntegralHeight"), Boolean)
        Me.CB_TrendTime.ItemHeight = CType(resources.GetObject("CB_TrendTime.ItemHeight"), Integer)
        Me.CB_TrendTime.Items.AddRange(New Object() {resources.GetString("CB_TrendTime.Items"), resources.GetString("CB_TrendTime.Items1"), resources.GetString("CB_TrendTime.Items2"), resources.GetString("CB_TrendTime.Items3"), resources.GetString("CB_TrendTime.Items4"), resources.GetString("CB_TrendTime.Items5"), resources.GetString("CB_TrendTime.Items6"), resources.GetString("CB_TrendTime.Items7"), resources.GetString("CB_TrendTime.Items8"), resources.GetString("CB_TrendTime.Items9"), resources.GetString("CB_TrendTime.Items10"), resources.GetString("CB_TrendTime.Items11")})
        Me.CB_TrendTime.Location = CType(resources.GetObject("CB_TrendTime.Location"), System.Drawing.Point)
        Me.CB_TrendTime.MaxDropDownItems = CType(resources.GetObject("CB_TrendTime.MaxDropDownItems"), Integer)
        Me.CB_TrendTime.MaxLength = CType(resources.GetObject("CB_TrendTime.MaxLength"), Integer)
        Me.CB_TrendTime.Name = "CB_TrendTime"
        Me.CB_TrendTime.RightToLeft = CType(resources.GetObject("CB_TrendTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_TrendTime.Size = CType(resources.GetObject("CB_TrendTime.Size"), System.Drawing.Size)
        Me.CB_TrendTime.TabIndex = CType(resources.GetObject("CB_TrendTime.TabIndex"), Integer)
        Me.CB_TrendTime.Text = resources.GetString("CB_TrendTime.Text")
        Me.CB_TrendTime.Visible = CType(resources.GetObject("CB_TrendTime.Visible"), Boolean)
        '
        'GB_Unidades
        '
        Me.GB_Unidades.AccessibleDescription = resources.GetString("GB_Unidades.AccessibleDescription")
        Me.GB_Unidades.AccessibleName = resources.GetString("GB_Unidades.AccessibleName")
        Me.GB_Unidades.Anchor = CType(resources.GetObject("GB_Unidades.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Unidades.BackgroundImage = CType(resources.GetObject("GB_Unidades.BackgroundImage"), System.Drawing.Image)
        Me.GB_Unidades.Controls.Add(Me.B_CfgColores)
        Me.GB_Unidades.Controls.Add(Me.B_CfgUnidades)
        Me.GB_Unidades.Dock = CType(resources.GetObject("GB_Unidades.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Unidades.Enabled = CType(resources.GetObject("GB_Unidades.Enabled"), Boolean)
        Me.GB_Unidades.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Unidades.Font = CType(resources.GetObject("GB_Unidades.Font"), System.Drawing.Font)
        Me.GB_Unidades.ImeMode = CType(resources.GetObject("GB_Unidades.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Unidades.Location = CType(resources.GetObject("GB_Unidades.Location"), System.Drawing.Point)
        Me.GB_Unidades.Name = "GB_Unidades"
        Me.GB_Unidades.RightToLeft = CType(resources.GetObject("GB_Unidades.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Unidades.Size = CType(resources.GetObject("GB_Unidades.Size"), System.Drawing.Size)
        Me.GB_Unidades.TabIndex = CType(resources.GetObject("GB_Unidades.TabIndex"), Integer)
        Me.GB_Unidades.TabStop = False
        Me.GB_Unidades.Text = resources.GetString("GB_Unidades.Text")
        Me.GB_Unidades.Visible = CType(resources.GetObject("GB_Unidades.Visible"), Boolean)
        '
        'B_CfgColores
        '
        Me.B_CfgColores.AccessibleDescription = resources.GetString("B_CfgColores.AccessibleDescription")
        Me.B_CfgColores.AccessibleName = resources.GetString("B_CfgColores.AccessibleName")
        Me.B_CfgColores.Anchor = CType(resources.GetObject("B_CfgColores.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_CfgColores.BackgroundImage = CType(resources.GetObject("B_CfgColores.BackgroundImage"), System.Drawing.Image)
        Me.B_CfgColores.Dock = CType(resources.GetObject("B_CfgColores.Dock"), System.Windows.Forms.DockStyle)
        Me.B_CfgColores.Enabled = CType(resources.GetObject("B_CfgColores.Enabled"), Boolean)
        Me.B_CfgColores.FlatStyle = CType(resources.GetObject("B_CfgColores.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_CfgColores.Font = CType(resources.GetObject("B_CfgColores.Font"), System.Drawing.Font)
        Me.B_CfgColores.Image = CType(resources.GetObject("B_CfgColores.Image"), System.Drawing.Image)
        Me.B_CfgColores.ImageAlign = CType(resources.GetObject("B_CfgColores.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_CfgColores.ImageIndex = CType(resources.GetObject("B_CfgColores.ImageIndex"), Integer)
        Me.B_CfgColores.ImeMode = CType(resources.GetObject("B_CfgColores.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_CfgColores.Location = CType(resources.GetObject("B_CfgColores.Location"), System.Drawing.Point)
        Me.B_CfgColores.Name = "B_CfgColores"
        Me.B_CfgColores.RightToLeft = CType(resources.GetObject("B_CfgColores.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_CfgColores.Size = CType(resources.GetObject("B_CfgColores.Size"), System.Drawing.Size)
        Me.B_CfgColores.TabIndex = CType(resources.GetObject("B_CfgColores.TabIndex"), Integer)
        Me.B_CfgColores.Text = resources.GetString("B_CfgColores.Text")
        Me.B_CfgColores.TextAlign = CType(resources.GetObject("B_CfgColores.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_CfgColores.Visible = CType(resources.GetObject("B_CfgColores.Visible"), Boolean)
        '
        'B_CfgUnidades
        '
        Me.B_CfgUnidades.AccessibleDescription = resources.GetString("B_CfgUnidades.AccessibleDescription")
        Me.B_CfgUnidades.AccessibleName = resources.GetString("B_CfgUnidades.AccessibleName")
        Me.B_CfgUnidades.Anchor = CType(resources.GetObject("B_CfgUnidades.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_CfgUnidades.BackgroundImage = CType(resources.GetObject("B_CfgUnidades.BackgroundImage"), System.Drawing.Image)
        Me.B_CfgUnidades.Dock = CType(resources.GetObject("B_CfgUnidades.Dock"), System.Windows.Forms.DockStyle)
        Me.B_CfgUnidades.Enabled = CType(resources.GetObject("B_CfgUnidades.Enabled"), Boolean)
        Me.B_CfgUnidades.FlatStyle = CType(resources.GetObject("B_CfgUnidades.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_CfgUnidades.Font = CType(resources.GetObject("B_CfgUnidades.Font"), System.Drawing.Font)
        Me.B_CfgUnidades.Image = CType(resources.GetObject("B_CfgUnidades.Image"), System.Drawing.Image)
        Me.B_CfgUnidades.ImageAlign = CType(resources.GetObject("B_CfgUnidades.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_CfgUnidades.ImageIndex = CType(resources.GetObject("B_CfgUnidades.ImageIndex"), Integer)
        Me.B_CfgUnidades.ImeMode = CType(resources.GetObject("B_CfgUnidades.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_CfgUnidades.Location = CType(resources.GetObject("B_CfgUnidades.Location"), System.Drawing.Point)
        Me.B_CfgUnidades.Name = "B_CfgUnidades"
        Me.B_CfgUnidades.RightToLeft = CType(resources.GetObject("B_CfgUnidades.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_CfgUnidades.Size = CType(resources.GetObject("B_CfgUnidades.Size"), System.Drawing.Size)
        Me.B_CfgUnidades.TabIndex = CType(resources.GetObject("B_CfgUnidades.TabIndex"), Integer)
        Me.B_CfgUnidades.Text = resources.GetString("B_CfgUnidades.Text")
        Me.B_CfgUnidades.TextAlign = CType(resources.GetObject("B_CfgUnidades.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_CfgUnidades.Visible = CType(resources.GetObject("B_CfgUnidades.Visible"), Boolean)
        '
        'FormConfig
        '
        Me.AcceptButton = Me.B_Aceptar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.GB_Tendencias)
        Me.Controls.Add(Me.GB_Opciones)
        Me.Controls.Add(Me.GB_AlrSonora)
        Me.Controls.Add(Me.GB_Servidores)
        Me.Controls.Add(Me.P_Titulo)
        Me.Controls.Add(Me.P_Botones)
        Me.Controls.Add(Me.GB_Unidades)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormConfig"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Botones.ResumeLayout(False)
        Me.P_Titulo.ResumeLayout(False)
        Me.GB_Servidores.ResumeLayout(False)
        Me.GB_AlrSonora.ResumeLayout(False)
        Me.GB_Opciones.ResumeLayout(False)
        Me.GB_Tendencias.ResumeLayout(False)
        Me.GB_Unidades.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
