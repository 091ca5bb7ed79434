Imports NORREREXOnLine.Entity


Partial Public Class FormParametro
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormParametro))
        Me.TC_Rpm = New System.Windows.Forms.TabControl
        Me.TP_General = New System.Windows.Forms.TabPage
        Me.P_Alarmas = New System.Windows.Forms.Panel
        Me.GB_Alarmas = New System.Windows.Forms.GroupBox
        Me.L_UnidadLL = New System.Windows.Forms.Label
        Me.L_UnidadL = New System.Windows.Forms.Label
        Me.L_UnidadH = New System.Windows.Forms.Label
        Me.L_UnidadHH = New System.Windows.Forms.Label
        Me.ChB_LowLow = New System.Windows.Forms.CheckBox
        Me.ChB_Low = New System.Windows.Forms.CheckBox
        Me.ChB_High = New System.Windows.Forms.CheckBox
        Me.ChB_HighHigh = New System.Windows.Forms.CheckBox
        Me.GB_Rango = New System.Windows.Forms.GroupBox
        Me.L_RangoMin = New System.Windows.Forms.Label
        Me.L_RangoMax = New System.Windows.Forms.Label
        Me.L_UnidadRangoMin = New System.Windows.Forms.Label
        Me.L_UnidadRangoMax = New System.Windows.Forms.Label
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.P_AlrFase = New System.Windows.Forms.Panel
        Me.P_Diagrama = New System.Windows.Forms.Panel
        Me.GB_ZonaPermitida = New System.Windows.Forms.GroupBox
        Me.L_AnguloFinal = New System.Windows.Forms.Label
        Me.L_AnguloInicial = New System.Windows.Forms.Label
        Me.L_UnidadAF = New System.Windows.Forms.Label
        Me.L_UnidadAI = New System.Windows.Forms.Label
        Me.CB_ZonaPermitida = New System.Windows.Forms.CheckBox
        Me.NB_AnguloFinal = New System.Windows.Forms.NumericUpDown
        Me.NB_AnguloInicial = New System.Windows.Forms.NumericUpDown
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.NB_LowLow = New NumericBox
        Me.NB_Low = New NumericBox
        Me.NB_High = New NumericBox
        Me.NB_HighHigh = New NumericBox
        Me.NB_RangoMin = New NumericBox
        Me.NB_RangoMax = New NumericBox
        Me.TC_Rpm.SuspendLayout()
        Me.TP_General.SuspendLayout()
        Me.P_Alarmas.SuspendLayout()
        Me.GB_Alarmas.SuspendLayout()
        Me.GB_Rango.SuspendLayout()
        Me.P_AlrFase.SuspendLayout()
        Me.GB_ZonaPermitida.SuspendLayout()
        CType(Me.NB_AnguloFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NB_AnguloInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TC_Rpm
        '
        Me.TC_Rpm.AccessibleDescription = resources.GetString("TC_Rpm.AccessibleDescription")
        Me.TC_Rpm.AccessibleName = resources.GetString("TC_Rpm.AccessibleName")
        Me.TC_Rpm.Alignment = CType(resources.GetObject("TC_Rpm.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TC_Rpm.Anchor = CType(resources.GetObject("TC_Rpm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TC_Rpm.Appearance = CType(resources.GetObject("TC_Rpm.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TC_Rpm.BackgroundImage = CType(resources.GetObject("TC_Rpm.BackgroundImage"), System.Drawing.Image)
        Me.TC_Rpm.Controls.Add(Me.TP_General)
        Me.TC_Rpm.Dock = CType(resources.GetObject("TC_Rpm.Dock"), System.Windows.Forms.DockStyle)
        Me.TC_Rpm.Enabled = CType(resources.GetObject("TC_Rpm.Enabled"), Boolean)
        Me.TC_Rpm.Font = CType(resources.GetObject("TC_Rpm.Font"), System.Drawing.Font)
        Me.TC_Rpm.ImeMode = CType(resources.GetObject("TC_Rpm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TC_Rpm.ItemSize = CType(resources.GetObject("TC_Rpm.ItemSize"), System.Drawing.Size)
        Me.TC_Rpm.Location = CType(resources.GetObject("TC_Rpm.Location"), System.Drawing.Point)
        Me.TC_Rpm.Name = "TC_Rpm"
        Me.TC_Rpm.Padding = CType(resources.GetObject("TC_Rpm.Padding"), System.Drawing.Point)
        Me.TC_Rpm.RightToLeft = CType(resources.GetObject("TC_Rpm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TC_Rpm.SelectedIndex = 0
        Me.TC_Rpm.ShowToolTips = CType(resources.GetObject("TC_Rpm.ShowToolTips"), Boolean)
        Me.TC_Rpm.Size = CType(resources.GetObject("TC_Rpm.Size"), System.Drawing.Size)
        Me.TC_Rpm.TabIndex = CType(resources.GetObject("TC_Rpm.TabIndex"), Integer)
        Me.TC_Rpm.Text = resources.GetString("TC_Rpm.Text")
        Me.TC_Rpm.Visible = CType(resources.GetObject("TC_Rpm.Visible"), Boolean)
        '
        'TP_General
        '
        Me.TP_General.AccessibleDescription = resources.GetString("TP_General.AccessibleDescription")
        Me.TP_General.AccessibleName = resources.GetString("TP_General.AccessibleName")
        Me.TP_General.Anchor = CType(resources.GetObject("TP_General.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_General.AutoScroll = CType(resources.GetObject("TP_General.AutoScroll"), Boolean)
        Me.TP_General.AutoScrollMargin = CType(resources.GetObject("TP_General.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_General.AutoScrollMinSize = CType(resources.GetObject("TP_General.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_General.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_General.BackgroundImage = CType(resources.GetObject("TP_General.BackgroundImage"), System.Drawing.Image)
        Me.TP_General.Controls.Add(Me.P_Alarmas)
        Me.TP_General.Controls.Add(Me.TB_Nombre)
        Me.TP_General.Controls.Add(Me.L_Nombre)
        Me.TP_General.Controls.Add(Me.P_AlrFase)
        Me.TP_General.Dock = CType(resources.GetObject("TP_General.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_General.Enabled = CType(resources.GetObject("TP_General.Enabled"), Boolean)
        Me.TP_General.Font = CType(resources.GetObject("TP_General.Font"), System.Drawing.Font)
        Me.TP_General.ImageIndex = CType(resources.GetObject("TP_General.ImageIndex"), Integer)
        Me.TP_General.ImeMode = CType(resources.GetObject("TP_General.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_General.Location = CType(resources.GetObject("TP_General.Location"), System.Drawing.Point)
        Me.TP_General.Name = "TP_General"
        Me.TP_General.RightToLeft = CType(resources.GetObject("TP_General.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_General.Size = CType(resources.GetObject("TP_General.Size"), System.Drawing.Size)
        Me.TP_General.TabIndex = CType(resources.GetObject("TP_General.TabIndex"), Integer)
        Me.TP_General.Text = resources.GetString("TP_General.Text")
        Me.TP_General.ToolTipText = resources.GetString("TP_General.ToolTipText")
        Me.TP_General.Visible = CType(resources.GetObject("TP_General.Visible"), Boolean)
        '
        'P_Alarmas
        '
        Me.P_Alarmas.AccessibleDescription = resources.GetString("P_Alarmas.AccessibleDescription")
        Me.P_Alarmas.AccessibleName = resources.GetString("P_Alarmas.AccessibleName")
        Me.P_Alarmas.Anchor = CType(resources.GetObject("P_Alarmas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Alarmas.AutoScroll = CType(resources.GetObject("P_Alarmas.AutoScroll"), Boolean)
        Me.P_Alarmas.AutoScrollMargin = CType(resources.GetObject("P_Alarmas.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Alarmas.AutoScrollMinSize = CType(resources.GetObject("P_Alarmas.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Alarmas.BackgroundImage = CType(resources.GetObject("P_Alarmas.BackgroundImage"), System.Drawing.Image)
        Me.P_Alarmas.Controls.Add(Me.GB_Alarmas)
        Me.P_Alarmas.Controls.Add(Me.GB_Rango)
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
        'GB_Alarmas
        '
        Me.GB_Alarmas.AccessibleDescription = resources.GetString("GB_Alarmas.AccessibleDescription")
        Me.GB_Alarmas.AccessibleName = resources.GetString("GB_Alarmas.AccessibleName")
        Me.GB_Alarmas.Anchor = CType(resources.GetObject("GB_Alarmas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Alarmas.BackgroundImage = CType(resources.GetObject("GB_Alarmas.BackgroundImage"), System.Drawing.Image)
        Me.GB_Alarmas.Controls.Add(Me.L_UnidadLL)
        Me.GB_Alarmas.Controls.Add(Me.L_UnidadL)
        Me.GB_Alarmas.Controls.Add(Me.L_UnidadH)
        Me.GB_Alarmas.Controls.Add(Me.L_UnidadHH)
        Me.GB_Alarmas.Controls.Add(Me.ChB_LowLow)
        Me.GB_Alarmas.Controls.Add(Me.ChB_Low)
        Me.GB_Alarmas.Controls.Add(Me.ChB_High)
        Me.GB_Alarmas.Controls.Add(Me.ChB_HighHigh)
        Me.GB_Alarmas.Controls.Add(Me.NB_High)
        Me.GB_Alarmas.Controls.Add(Me.NB_LowLow)
        Me.GB_Alarmas.Controls.Add(Me.NB_HighHigh)
        Me.GB_Alarmas.Controls.Add(Me.NB_Low)
        Me.GB_Alarmas.Dock = CType(resources.GetObject("GB_Alarmas.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Alarmas.Enabled = CType(resources.GetObject("GB_Alarmas.Enabled"), Boolean)
        Me.GB_Alarmas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Alarmas.Font = CType(resources.GetObject("GB_Alarmas.Font"), System.Drawing.Font)
        Me.GB_Alarmas.ImeMode = CType(resources.GetObject("GB_Alarmas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Alarmas.Location = CType(resources.GetObject("GB_Alarmas.Location"), System.Drawing.Point)
        Me.GB_Alarmas.Name = "GB_Alarmas"
        Me.GB_Alarmas.RightToLeft = CType(resources.GetObject("GB_Alarmas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Alarmas.Size = CType(resources.GetObject("GB_Alarmas.Size"), System.Drawing.Size)
        Me.GB_Alarmas.TabIndex = CType(resources.GetObject("GB_Alarmas.TabIndex"), Integer)
        Me.GB_Alarmas.TabStop = False
        Me.GB_Alarmas.Text = resources.GetString("GB_Alarmas.Text")
        Me.GB_Alarmas.Visible = CType(resources.GetObject("GB_Alarmas.Visible"), Boolean)
        '
        'L_UnidadLL
        '
        Me.L_UnidadLL.AccessibleDescription = resources.GetString("L_UnidadLL.AccessibleDescription")
        Me.L_UnidadLL.AccessibleName = resources.GetString("L_UnidadLL.AccessibleName")
        Me.L_UnidadLL.Anchor = CType(resources.GetObject("L_UnidadLL.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadLL.AutoSize = CType(resources.GetObject("L_UnidadLL.AutoSize"), Boolean)
        Me.L_UnidadLL.Dock = CType(resources.GetObject("L_UnidadLL.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadLL.Enabled = CType(resources.GetObject("L_UnidadLL.Enabled"), Boolean)
        Me.L_UnidadLL.Font = CType(resources.GetObject("L_UnidadLL.Font"), System.Drawing.Font)
        Me.L_UnidadLL.Image = CType(resources.GetObject("L_UnidadLL.Image"), System.Drawing.Image)
        Me.L_UnidadLL.ImageAlign = CType(resources.GetObject("L_UnidadLL.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadLL.ImageIndex = CType(resources.GetObject("L_UnidadLL.ImageIndex"), Integer)
        Me.L_UnidadLL.ImeMode = CType(resources.GetObject("L_UnidadLL.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadLL.Location = CType(resources.GetObject("L_UnidadLL.Location"), System.Drawing.Point)
        Me.L_UnidadLL.Name = "L_UnidadLL"
        Me.L_UnidadLL.RightToLeft = CType(resources.GetObject("L_UnidadLL.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadLL.Size = CType(resources.GetObject("L_UnidadLL.Size"), System.Drawing.Size)
        Me.L_UnidadLL.TabIndex = CType(resources.GetObject("L_UnidadLL.TabIndex"), Integer)
        Me.L_UnidadLL.Text = resources.GetString("L_UnidadLL.Text")
        Me.L_UnidadLL.TextAlign = CType(resources.GetObject("L_UnidadLL.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadLL.Visible = CType(resources.GetObject("L_UnidadLL.Visible"), Boolean)
        '
        'L_UnidadL
        '
        Me.L_UnidadL.AccessibleDescription = resources.GetString("L_UnidadL.AccessibleDescription")
        Me.L_UnidadL.AccessibleName = resources.GetString("L_UnidadL.AccessibleName")
        Me.L_UnidadL.Anchor = CType(resources.GetObject("L_UnidadL.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadL.AutoSize = CType(resources.GetObject("L_UnidadL.AutoSize"), Boolean)
        Me.L_UnidadL.Dock = CType(resources.GetObject("L_UnidadL.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadL.Enabled = CType(resources.GetObject("L_UnidadL.Enabled"), Boolean)
        Me.L_UnidadL.Font = CType(resources.GetObject("L_UnidadL.Font"), System.Drawing.Font)
        Me.L_UnidadL.Image = CType(resources.GetObject("L_UnidadL.Image"), System.Drawing.Image)
        Me.L_UnidadL.ImageAlign = CType(resources.GetObject("L_UnidadL.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadL.ImageIndex = CType(resources.GetObject("L_UnidadL.ImageIndex"), Integer)
        Me.L_UnidadL.ImeMode = CType(resources.GetObject("L_UnidadL.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadL.Location = CType(resources.GetObject("L_UnidadL.Location"), System.Drawing.Point)
        Me.L_UnidadL.Name = "L_UnidadL"
        Me.L_UnidadL.RightToLeft = CType(resources.GetObject("L_UnidadL.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadL.Size = CType(resources.GetObject("L_UnidadL.Size"), System.Drawing.Size)
        Me.L_UnidadL.TabIndex = CType(resources.GetObject("L_UnidadL.TabIndex"), Integer)
        Me.L_UnidadL.Text = resources.GetString("L_UnidadL.Text")
        Me.L_UnidadL.TextAlign = CType(resources.GetObject("L_UnidadL.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadL.Visible = CType(resources.GetObject("L_UnidadL.Visible"), Boolean)
        '
        'L_UnidadH
        '
        Me.L_UnidadH.AccessibleDescription = resources.GetString("L_UnidadH.AccessibleDescription")
        Me.L_UnidadH.AccessibleName = resources.GetString("L_UnidadH.AccessibleName")
        Me.L_UnidadH.Anchor = CType(resources.GetObject("L_UnidadH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadH.AutoSize = CType(resources.GetObject("L_UnidadH.AutoSize"), Boolean)
        Me.L_UnidadH.Dock = CType(resources.GetObject("L_UnidadH.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadH.Enabled = CType(resources.GetObject("L_UnidadH.Enabled"), Boolean)
        Me.L_UnidadH.Font = CType(resources.GetObject("L_UnidadH.Font"), System.Drawing.Font)
        Me.L_UnidadH.Image = CType(resources.GetObject("L_UnidadH.Image"), System.Drawing.Image)
        Me.L_UnidadH.ImageAlign = CType(resources.GetObject("L_UnidadH.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadH.ImageIndex = CType(resources.GetObject("L_UnidadH.ImageIndex"), Integer)
        Me.L_UnidadH.ImeMode = CType(resources.GetObject("L_UnidadH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadH.Location = CType(resources.GetObject("L_UnidadH.Location"), System.Drawing.Point)
        Me.L_UnidadH.Name = "L_UnidadH"
        Me.L_UnidadH.RightToLeft = CType(resources.GetObject("L_UnidadH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadH.Size = CType(resources.GetObject("L_UnidadH.Size"), System.Drawing.Size)
        Me.L_UnidadH.TabIndex = CType(resources.GetObject("L_UnidadH.TabIndex"), Integer)
        Me.L_UnidadH.Text = resources.GetString("L_UnidadH.Text")
        Me.L_UnidadH.TextAlign = CType(resources.GetObject("L_UnidadH.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadH.Visible = CType(resources.GetObject("L_UnidadH.Visible"), Boolean)
        '
        'L_UnidadHH
        '
        Me.L_UnidadHH.AccessibleDescription = resources.GetString("L_UnidadHH.AccessibleDescription")
        Me.L_UnidadHH.AccessibleName = resources.GetString("L_UnidadHH.AccessibleName")
        Me.L_UnidadHH.Anchor = CType(resources.GetObject("L_UnidadHH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadHH.AutoSize = CType(resources.GetObject("L_UnidadHH.AutoSize"), Boolean)
        Me.L_UnidadHH.Dock = CType(resources.GetObject("L_UnidadHH.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadHH.Enabled = CType(resources.GetObject("L_UnidadHH.Enabled"), Boolean)
        Me.L_UnidadHH.Font = CType(resources.GetObject("L_UnidadHH.Font"), System.Drawing.Font)
        Me.L_UnidadHH.Image = CType(resources.GetObject("L_UnidadHH.Image"), System.Drawing.Image)
        Me.L_UnidadHH.ImageAlign = CType(resources.GetObject("L_UnidadHH.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadHH.ImageIndex = CType(resources.GetObject("L_UnidadHH.ImageIndex"), Integer)
        Me.L_UnidadHH.ImeMode = CType(resources.GetObject("L_UnidadHH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadHH.Location = CType(resources.GetObject("L_UnidadHH.Location"), System.Drawing.Point)
        Me.L_UnidadHH.Name = "L_UnidadHH"
        Me.L_UnidadHH.RightToLeft = CType(resources.GetObject("L_UnidadHH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadHH.Size = CType(resources.GetObject("L_UnidadHH.Size"), System.Drawing.Size)
        Me.L_UnidadHH.TabIndex = CType(resources.GetObject("L_UnidadHH.TabIndex"), Integer)
        Me.L_UnidadHH.Text = resources.GetString("L_UnidadHH.Text")
        Me.L_UnidadHH.TextAlign = CType(resources.GetObject("L_UnidadHH.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadHH.Visible = CType(resources.GetObject("L_UnidadHH.Visible"), Boolean)
        '
        'ChB_LowLow
        '
        Me.ChB_LowLow.AccessibleDescription = resources.GetString("ChB_LowLow.AccessibleDescription")
        Me.ChB_LowLow.AccessibleName = resources.GetString("ChB_LowLow.AccessibleName")
        Me.ChB_LowLow.Anchor = CType(resources.GetObject("ChB_LowLow.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_LowLow.Appearance = CType(resources.GetObject("ChB_LowLow.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_LowLow.BackgroundImage = CType(resources.GetObject("ChB_LowLow.BackgroundImage"), System.Drawing.Image)
        Me.ChB_LowLow.CheckAlign = CType(resources.GetObject("ChB_LowLow.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_LowLow.Dock = CType(resources.GetObject("ChB_LowLow.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_LowLow.Enabled = CType(resources.GetObject("ChB_LowLow.Enabled"), Boolean)
        Me.ChB_LowLow.FlatStyle = CType(resources.GetObject("ChB_LowLow.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_LowLow.Font = CType(resources.GetObject("ChB_LowLow.Font"), System.Drawing.Font)
        Me.ChB_LowLow.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ChB_LowLow.Image = CType(resources.GetObject("ChB_LowLow.Image"), System.Drawing.Image)
        Me.ChB_LowLow.ImageAlign = CType(resources.GetObject("ChB_LowLow.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_LowLow.ImageIndex = CType(resources.GetObject("ChB_LowLow.ImageIndex"), Integer)
        Me.ChB_LowLow.ImeMode = CType(resources.GetObject("ChB_LowLow.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_LowLow.Location = CType(resources.GetObject("ChB_LowLow.Location"), System.Drawing.Point)
        Me.ChB_LowLow.Name = "ChB_LowLow"
        Me.ChB_LowLow.RightToLeft = CType(resources.GetObject("ChB_LowLow.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_LowLow.Size = CType(resources.GetObject("ChB_LowLow.Size"), System.Drawing.Size)
        Me.ChB_LowLow.TabIndex = CType(resources.GetObject("ChB_LowLow.TabIndex"), Integer)
        Me.ChB_LowLow.Text = resources.GetString("ChB_LowLow.Text")
        Me.ChB_LowLow.TextAlign = CType(resources.GetObject("ChB_LowLow.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_LowLow.Visible = CType(resources.GetObject("ChB_LowLow.Visible"), Boolean)
        '
        'ChB_Low
        '
        Me.ChB_Low.AccessibleDescription = resources.GetString("ChB_Low.AccessibleDescription")
        Me.ChB_Low.AccessibleName = resources.GetString("ChB_Low.AccessibleName")
        Me.ChB_Low.Anchor = CType(resources.GetObject("ChB_Low.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_Low.Appearance = CType(resources.GetObject("ChB_Low.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_Low.BackgroundImage = CType(resources.GetObject("ChB_Low.BackgroundImage"), System.Drawing.Image)
        Me.ChB_Low.CheckAlign = CType(resources.GetObject("ChB_Low.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Low.Dock = CType(resources.GetObject("ChB_Low.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_Low.Enabled = CType(resources.GetObject("ChB_Low.Enabled"), Boolean)
        Me.ChB_Low.FlatStyle = CType(resources.GetObject("ChB_Low.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_Low.Font = CType(resources.GetObject("ChB_Low.Font"), System.Drawing.Font)
        Me.ChB_Low.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ChB_Low.Image = CType(resources.GetObject("ChB_Low.Image"), System.Drawing.Image)
        Me.ChB_Low.ImageAlign = CType(resources.GetObject("ChB_Low.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Low.ImageIndex = CType(resources.GetObject("ChB_Low.ImageIndex"), Integer)
        Me.ChB_Low.ImeMode = CType(resources.GetObject("ChB_Low.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_Low.Location = CType(resources.GetObject("ChB_Low.Location"), System.Drawing.Point)
        Me.ChB_Low.Name = "ChB_Low"
        Me.ChB_Low.RightToLeft = CType(resources.GetObject("ChB_Low.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_Low.Size = CType(resources.GetObject("ChB_Low.Size"), System.Drawing.Size)
        Me.ChB_Low.TabIndex = CType(resources.GetObject("ChB_Low.TabIndex"), Integer)
        Me.ChB_Low.Text = resources.GetString("ChB_Low.Text")
        Me.ChB_Low.TextAlign = CType(resources.GetObject("ChB_Low.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_Low.Visible = CType(resources.GetObject("ChB_Low.Visible"), Boolean)
        '
        'ChB_High
        '
        Me.ChB_High.AccessibleDescription = resources.GetString("ChB_High.AccessibleDescription")
        Me.ChB_High.AccessibleName = resources.GetString("ChB_High.AccessibleName")
        Me.ChB_High.Anchor = CType(resources.GetObject("ChB_High.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_High.Appearance = CType(resources.GetObject("ChB_High.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_High.BackgroundImage = CType(resources.GetObject("ChB_High.BackgroundImage"), System.Drawing.Image)
        Me.ChB_High.CheckAlign = CType(resources.GetObject("ChB_High.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_High.Dock = CType(resources.GetObject("ChB_High.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_High.Enabled = CType(resources.GetObject("ChB_High.Enabled"), Boolean)
        Me.ChB_High.FlatStyle = CType(resources.GetObject("ChB_High.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_High.Font = CType(resources.GetObject("ChB_High.Font"), System.Drawing.Font)
        Me.ChB_High.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ChB_High.Image = CType(resources.GetObject("ChB_High.Image"), System.Drawing.Image)
        Me.ChB_High.ImageAlign = CType(resources.GetObject("ChB_High.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_High.ImageIndex = CType(resources.GetObject("ChB_High.ImageIndex"), Integer)
        Me.ChB_High.ImeMode = CType(resources.GetObject("ChB_High.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_High.Location = CType(resources.GetObject("ChB_High.Location"), System.Drawing.Point)
        Me.ChB_High.Name = "ChB_High"
        Me.ChB_High.RightToLeft = CType(resources.GetObject("ChB_High.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_High.Size = CType(resources.GetObject("ChB_High.Size"), System.Drawing.Size)
        Me.ChB_High.TabIndex = CType(resources.GetObject("ChB_High.TabIndex"), Integer)
        Me.ChB_High.Text = resources.GetString("ChB_High.Text")
        Me.ChB_High.TextAlign = CType(resources.GetObject("ChB_High.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_High.Visible = CType(resources.GetObject("ChB_High.Visible"), Boolean)
        '
        'ChB_HighHigh
        '
        Me.ChB_HighHigh.AccessibleDescription = resources.GetString("ChB_HighHigh.AccessibleDescription")
        Me.ChB_HighHigh.AccessibleName = resources.GetString("ChB_HighHigh.AccessibleName")
        Me.ChB_HighHigh.Anchor = CType(resources.GetObject("ChB_HighHigh.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChB_HighHigh.Appearance = CType(resources.GetObject("ChB_HighHigh.Appearance"), System.Windows.Forms.Appearance)
        Me.ChB_HighHigh.BackgroundImage = CType(resources.GetObject("ChB_HighHigh.BackgroundImage"), System.Drawing.Image)
        Me.ChB_HighHigh.CheckAlign = CType(resources.GetObject("ChB_HighHigh.CheckAlign"), System.Drawing.ContentAlignment)
        Me.ChB_HighHigh.Dock = CType(resources.GetObject("ChB_HighHigh.Dock"), System.Windows.Forms.DockStyle)
        Me.ChB_HighHigh.Enabled = CType(resources.GetObject("ChB_HighHigh.Enabled"), Boolean)
        Me.ChB_HighHigh.FlatStyle = CType(resources.GetObject("ChB_HighHigh.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ChB_HighHigh.Font = CType(resources.GetObject("ChB_HighHigh.Font"), System.Drawing.Font)
        Me.ChB_HighHigh.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ChB_HighHigh.Image = CType(resources.GetObject("ChB_HighHigh.Image"), System.Drawing.Image)
        Me.ChB_HighHigh.ImageAlign = CType(resources.GetObject("ChB_HighHigh.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ChB_HighHigh.ImageIndex = CType(resources.GetObject("ChB_HighHigh.ImageIndex"), Integer)
        Me.ChB_HighHigh.ImeMode = CType(resources.GetObject("ChB_HighHigh.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ChB_HighHigh.Location = CType(resources.GetObject("ChB_HighHigh.Location"), System.Drawing.Point)
        Me.ChB_HighHigh.Name = "ChB_HighHigh"
        Me.ChB_HighHigh.RightToLeft = CType(resources.GetObject("ChB_HighHigh.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ChB_HighHigh.Size = CType(resources.GetObject("ChB_HighHigh.Size"), System.Drawing.Size)
        Me.ChB_HighHigh.TabIndex = CType(resources.GetObject("ChB_HighHigh.TabIndex"), Integer)
        Me.ChB_HighHigh.Text = resources.GetString("ChB_HighHigh.Text")
        Me.ChB_HighHigh.TextAlign = CType(resources.GetObject("ChB_HighHigh.TextAlign"), System.Drawing.ContentAlignment)
        Me.ChB_HighHigh.Visible = CType(resources.GetObject("ChB_HighHigh.Visible"), Boolean)
        '
        'GB_Rango
        '
        Me.GB_Rango.AccessibleDescription = resources.GetString("GB_Rango.AccessibleDescription")
        Me.GB_Rango.AccessibleName = resources.GetString("GB_Rango.AccessibleName")
        Me.GB_Rango.Anchor = CType(resources.GetObject("GB_Rango.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Rango.BackgroundImage = CType(resources.GetObject("GB_Rango.BackgroundImage"), System.Drawing.Image)
        Me.GB_Rango.Controls.Add(Me.L_RangoMin)
        Me.GB_Rango.Controls.Add(Me.L_RangoMax)
        Me.GB_Rango.Controls.Add(Me.L_UnidadRangoMin)
        Me.GB_Rango.Controls.Add(Me.L_UnidadRangoMax)
        Me.GB_Rango.Controls.Add(Me.NB_RangoMax)
        Me.GB_Rango.Controls.Add(Me.NB_RangoMin)
        Me.GB_Rango.Dock = CType(resources.GetObject("GB_Rango.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Rango.Enabled = CType(resources.GetObject("GB_Rango.Enabled"), Boolean)
        Me.GB_Rango.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Rango.Font = CType(resources.GetObject("GB_Rango.Font"), System.Drawing.Font)
        Me.GB_Rango.ImeMode = CType(resources.GetObject("GB_Rango.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Rango.Location = CType(resources.GetObject("GB_Rango.Location"), System.Drawing.Point)
        Me.GB_Rango.Name = "GB_Rango"
        Me.GB_Rango.RightToLeft = CType(resources.GetObject("GB_Rango.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Rango.Size = CType(resources.GetObject("GB_Rango.Size"), System.Drawing.Size)
        Me.GB_Rango.TabIndex = CType(resources.GetObject("GB_Rango.TabIndex"), Integer)
        Me.GB_Rango.TabStop = False
        Me.GB_Rango.Text = resources.GetString("GB_Rango.Text")
        Me.GB_Rango.Visible = CType(resources.GetObject("GB_Rango.Visible"), Boolean)
        '
        'L_RangoMin
        '
        Me.L_RangoMin.AccessibleDescription = resources.GetString("L_RangoMin.AccessibleDescription")
        Me.L_RangoMin.AccessibleName = resources.GetString("L_RangoMin.AccessibleName")
        Me.L_RangoMin.Anchor = CType(resources.GetObject("L_RangoMin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_RangoMin.AutoSize = CType(resources.GetObject("L_RangoMin.AutoSize"), Boolean)
        Me.L_RangoMin.Dock = CType(resources.GetObject("L_RangoMin.Dock"), System.Windows.Forms.DockStyle)
        Me.L_RangoMin.Enabled = CType(resources.GetObject("L_RangoMin.Enabled"), Boolean)
        Me.L_RangoMin.Font = CType(resources.GetObject("L_RangoMin.Font"), System.Drawing.Font)
        Me.L_RangoMin.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_RangoMin.Image = CType(resources.GetObject("L_RangoMin.Image"), System.Drawing.Image)
        Me.L_RangoMin.ImageAlign = CType(resources.GetObject("L_RangoMin.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_RangoMin.ImageIndex = CType(resources.GetObject("L_RangoMin.ImageIndex"), Integer)
        Me.L_RangoMin.ImeMode = CType(resources.GetObject("L_RangoMin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_RangoMin.Location = CType(resources.GetObject("L_RangoMin.Location"), System.Drawing.Point)
        Me.L_RangoMin.Name = "L_RangoMin"
        Me.L_RangoMin.RightToLeft = CType(resources.GetObject("L_RangoMin.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_RangoMin.Size = CType(resources.GetObject("L_RangoMin.Size"), System.Drawing.Size)
        Me.L_RangoMin.TabIndex = CType(resources.GetObject("L_RangoMin.TabIndex"), Integer)
        Me.L_RangoMin.Text = resources.GetString("L_RangoMin.Text")
        Me.L_RangoMin.TextAlign = CType(resources.GetObject("L_RangoMin.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_RangoMin.Visible = CType(resources.GetObject("L_RangoMin.Visible"), Boolean)
        '
        'L_RangoMax
        '
        Me.L_RangoMax.AccessibleDescription = resources.GetString("L_RangoMax.AccessibleDescription")
        Me.L_RangoMax.AccessibleName = resources.GetString("L_RangoMax.AccessibleName")
        Me.L_RangoMax.Anchor = CType(resources.GetObject("L_RangoMax.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_RangoMax.AutoSize = CType(resources.GetObject("L_RangoMax.AutoSize"), Boolean)
        Me.L_RangoMax.Dock = CType(resources.GetObject("L_RangoMax.Dock"), System.Windows.Forms.DockStyle)
        Me.L_RangoMax.Enabled = CType(resources.GetObject("L_RangoMax.Enabled"), Boolean)
        Me.L_RangoMax.Font = CType(resources.GetObject("L_RangoMax.Font"), System.Drawing.Font)
        Me.L_RangoMax.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_RangoMax.Image = CType(resources.GetObject("L_RangoMax.Image"), System.Drawing.Image)
        Me.L_RangoMax.ImageAlign = CType(resources.GetObject("L_RangoMax.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_RangoMax.ImageIndex = CType(resources.GetObject("L_RangoMax.ImageIndex"), Integer)
        Me.L_RangoMax.ImeMode = CType(resources.GetObject("L_RangoMax.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_RangoMax.Location = CType(resources.GetObject("L_RangoMax.Location"), System.Drawing.Point)
        Me.L_RangoMax.Name = "L_RangoMax"
        Me.L_RangoMax.RightToLeft = CType(resources.GetObject("L_RangoMax.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_RangoMax.Size = CType(resources.GetObject("L_RangoMax.Size"), System.Drawing.Size)
        Me.L_RangoMax.TabIndex = CType(resources.GetObject("L_RangoMax.TabIndex"), Integer)
        Me.L_RangoMax.Text = resources.GetString("L_RangoMax.Text")
        Me.L_RangoMax.TextAlign = CType(resources.GetObject("L_RangoMax.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_RangoMax.Visible = CType(resources.GetObject("L_RangoMax.Visible"), Boolean)
        '
        'L_UnidadRangoMin
        '
        Me.L_UnidadRangoMin.AccessibleDescription = resources.GetString("L_UnidadRangoMin.AccessibleDescription")
        Me.L_UnidadRangoMin.AccessibleName = resources.GetString("L_UnidadRangoMin.AccessibleName")
        Me.L_UnidadRangoMin.Anchor = CType(resources.GetObject("L_UnidadRangoMin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadRangoMin.AutoSize = CType(resources.GetObject("L_UnidadRangoMin.AutoSize"), Boolean)
        Me.L_UnidadRangoMin.Dock = CType(resources.GetObject("L_UnidadRangoMin.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadRangoMin.Enabled = CType(resources.GetObject("L_UnidadRangoMin.Enabled"), Boolean)
        Me.L_UnidadRangoMin.Font = CType(resources.GetObject("L_UnidadRangoMin.Font"), System.Drawing.Font)
        Me.L_UnidadRangoMin.Image = CType(resources.GetObject("L_UnidadRangoMin.Image"), System.Drawing.Image)
        Me.L_UnidadRangoMin.ImageAlign = CType(resources.GetObject("L_UnidadRangoMin.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadRangoMin.ImageIndex = CType(resources.GetObject("L_UnidadRangoMin.ImageIndex"), Integer)
        Me.L_UnidadRangoMin.ImeMode = CType(resources.GetObject("L_UnidadRangoMin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadRangoMin.Location = CType(resources.GetObject("L_UnidadRangoMin.Location"), System.Drawing.Point)
        Me.L_UnidadRangoMin.Name = "L_UnidadRangoMin"
        Me.L_UnidadRangoMin.RightToLeft = CType(resources.GetObject("L_UnidadRangoMin.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadRangoMin.Size = CType(resources.GetObject("L_UnidadRangoMin.Size"), System.Drawing.Size)
        Me.L_UnidadRangoMin.TabIndex = CType(resources.GetObject("L_UnidadRangoMin.TabIndex"), Integer)
        Me.L_UnidadRangoMin.Text = resources.GetString("L_UnidadRangoMin.Text")
        Me.L_UnidadRangoMin.TextAlign = CType(resources.GetObject("L_UnidadRangoMin.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadRangoMin.Visible = CType(resources.GetObject("L_UnidadRangoMin.Visible"), Boolean)
        '
        'L_UnidadRangoMax
        '
        Me.L_UnidadRangoMax.AccessibleDescription = resources.GetString("L_UnidadRangoMax.AccessibleDescription")
        Me.L_UnidadRangoMax.AccessibleName = resources.GetString("L_UnidadRangoMax.AccessibleName")
        Me.L_UnidadRangoMax.Anchor = CType(resources.GetObject("L_UnidadRangoMax.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadRangoMax.AutoSize = CType(resources.GetObject("L_UnidadRangoMax.AutoSize"), Boolean)
        Me.L_UnidadRangoMax.Dock = CType(resources.GetObject("L_UnidadRangoMax.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadRangoMax.Enabled = CType(resources.GetObject("L_UnidadRangoMax.Enabled"), Boolean)
        Me.L_UnidadRangoMax.Font = CType(resources.GetObject("L_UnidadRangoMax.Font"), System.Drawing.Font)
        Me.L_UnidadRangoMax.Image = CType(resources.GetObject("L_UnidadRangoMax.Image"), System.Drawing.Image)
        Me.L_UnidadRangoMax.ImageAlign = CType(resources.GetObject("L_UnidadRangoMax.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadRangoMax.ImageIndex = CType(resources.GetObject("L_UnidadRangoMax.ImageIndex"), Integer)
        Me.L_UnidadRangoMax.ImeMode = CType(resources.GetObject("L_UnidadRangoMax.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadRangoMax.Location = CType(resources.GetObject("L_UnidadRangoMax.Location"), System.Drawing.Point)
        Me.L_UnidadRangoMax.Name = "L_UnidadRangoMax"
        Me.L_UnidadRangoMax.RightToLeft = CType(resources.GetObject("L_UnidadRangoMax.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadRangoMax.Size = CType(resources.GetObject("L_UnidadRangoMax.Size"), System.Drawing.Size)
        Me.L_UnidadRangoMax.TabIndex = CType(resources.GetObject("L_UnidadRangoMax.TabIndex"), Integer)
        Me.L_UnidadRangoMax.Text = resources.GetString("L_UnidadRangoMax.Text")
        Me.L_UnidadRangoMax.TextAlign = CType(resources.GetObject("L_UnidadRangoMax.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadRangoMax.Visible = CType(resources.GetObject("L_UnidadRangoMax.Visible"), Boolean)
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
        Me.TB_Nombre.Visible = CType(resources.GetObject("TB_Nombre.Visible"), Boolean)
        Me.TB_Nombre.WordWrap = CType(resources.GetObject("TB_Nombre.WordWrap"), Boolean)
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
        Me.L_Nombre.Visible = CType(resources.GetObject("L_Nombre.Visible"), Boolean)
        '
        'P_AlrFase
        '
        Me.P_AlrFase.AccessibleDescription = resources.GetString("P_AlrFase.AccessibleDescription")
        Me.P_AlrFase.AccessibleName = resources.GetString("P_AlrFase.AccessibleName")
        Me.P_AlrFase.Anchor = CType(resources.GetObject("P_AlrFase.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_AlrFase.AutoScroll = CType(resources.GetObject("P_AlrFase.AutoScroll"), Boolean)
        Me.P_AlrFase.AutoScrollMargin = CType(resources.GetObject("P_AlrFase.AutoScrollMargin"), System.Drawing.Size)
        Me.P_AlrFase.AutoScrollMinSize = CType(resources.GetObject("P_AlrFase.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_AlrFase.BackgroundImage = CType(resources.GetObject("P_AlrFase.BackgroundImage"), System.Drawing.Image)
        Me.P_AlrFase.Controls.Add(Me.P_Diagrama)
        Me.P_AlrFase.Controls.Add(Me.GB_ZonaPermitida)
        Me.P_AlrFase.Dock = CType(resources.GetObject("P_AlrFase.Dock"), System.Windows.Forms.DockStyle)
        Me.P_AlrFase.Enabled = CType(resources.GetObject("P_AlrFase.Enabled"), Boolean)
        Me.P_AlrFase.Font = CType(resources.GetObject("P_AlrFase.Font"), System.Drawing.Font)
        Me.P_AlrFase.ImeMode = CType(resources.GetObject("P_AlrFase.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_AlrFase.Location = CType(resources.GetObject("P_AlrFase.Location"), System.Drawing.Point)
        Me.P_AlrFase.Name = "P_AlrFase"
        Me.P_AlrFase.RightToLeft = CType(resources.GetObject("P_AlrFase.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_AlrFase.Size = CType(resources.GetObject("P_AlrFase.Size"), System.Drawing.Size)
        Me.P_AlrFase.TabIndex = CType(resources.GetObject("P_AlrFase.TabIndex"), Integer)
        Me.P_AlrFase.Text = resources.GetString("P_AlrFase.Text")
        Me.P_AlrFase.Visible = CType(resources.GetObject("P_AlrFase.Visible"), Boolean)
        '
        'P_Diagrama
        '
        Me.P_Diagrama.AccessibleDescription = resources.GetString("P_Diagrama.AccessibleDescription")
        Me.P_Diagrama.AccessibleName = resources.GetString("P_Diagrama.AccessibleName")
        Me.P_Diagrama.Anchor = CType(resources.GetObject("P_Diagrama.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Diagrama.AutoScroll = CType(resources.GetObject("P_Diagrama.AutoScroll"), Boolean)
        Me.P_Diagrama.AutoScrollMargin = CType(resources.GetObject("P_Diagrama.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Diagrama.AutoScrollMinSize = CType(resources.GetObject("P_Diagrama.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Diagrama.BackgroundImage = CType(resources.GetObject("P_Diagrama.BackgroundImage"), System.Drawing.Image)
        Me.P_Diagrama.Dock = CType(resources.GetObject("P_Diagrama.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Diagrama.Enabled = CType(resources.GetObject("P_Diagrama.Enabled"), Boolean)
        Me.P_Diagrama.Font = CType(resources.GetObject("P_Diagrama.Font"), System.Drawing.Font)
        Me.P_Diagrama.ImeMode = CType(resources.GetObject("P_Diagrama.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Diagrama.Location = CType(resources.GetObject("P_Diagrama.Location"), System.Drawing.Point)
        Me.P_Diagrama.Name = "P_Diagrama"
        Me.P_Diagrama.RightToLeft = CType(resources.GetObject("P_Diagrama.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Diagrama.Size = CType(resources.GetObject("P_Diagrama.Size"), System.Drawing.Size)
        Me.P_Diagrama.TabIndex = CType(resources.GetObject("P_Diagrama.TabIndex"), Integer)
        Me.P_Diagrama.Text = resources.GetString("P_Diagrama.Text")
        Me.P_Diagrama.Visible = CType(resources.GetObject("P_Diagrama.Visible"), Boolean)
        '
        'GB_ZonaPermitida
        '
        Me.GB_ZonaPermitida.AccessibleDescription = resources.GetString("GB_ZonaPermitida.AccessibleDescription")
        Me.GB_ZonaPermitida.AccessibleName = resources.GetString("GB_ZonaPermitida.AccessibleName")
        Me.GB_ZonaPermitida.Anchor = CType(resources.GetObject("GB_ZonaPermitida.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_ZonaPermitida.BackgroundImage = CType(resources.GetObject("GB_ZonaPermitida.BackgroundImage"), System.Drawing.Image)
        Me.GB_ZonaPermitida.Controls.Add(Me.L_AnguloFinal)
        Me.GB_ZonaPermitida.Controls.Add(Me.L_AnguloInicial)
        Me.GB_ZonaPermitida.Controls.Add(Me.L_UnidadAF)
        Me.GB_ZonaPermitida.Controls.Add(Me.L_UnidadAI)
        Me.GB_ZonaPermitida.Controls.Add(Me.CB_ZonaPermitida)
        Me.GB_ZonaPermitida.Controls.Add(Me.NB_AnguloFinal)
        Me.GB_ZonaPermitida.Controls.Add(Me.NB_AnguloInicial)
        Me.GB_ZonaPermitida.Dock = CType(resources.GetObject("GB_ZonaPermitida.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_ZonaPermitida.Enabled = CType(resources.GetObject("GB_ZonaPermitida.Enabled"), Boolean)
        Me.GB_ZonaPermitida.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_ZonaPermitida.Font = CType(resources.GetObject("GB_ZonaPermitida.Font"), System.Drawing.Font)
        Me.GB_ZonaPermitida.ImeMode = CType(resources.GetObject("GB_ZonaPermitida.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_ZonaPermitida.Location = CType(resources.GetObject("GB_ZonaPermitida.Location"), System.Drawing.Point)
        Me.GB_ZonaPermitida.Name = "GB_ZonaPermitida"
        Me.GB_ZonaPermitida.RightToLeft = CType(resources.GetObject("GB_ZonaPermitida.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_ZonaPermitida.Size = CType(resources.GetObject("GB_ZonaPermitida.Size"), System.Drawing.Size)
        Me.GB_ZonaPermitida.TabIndex = CType(resources.GetObject("GB_ZonaPermitida.TabIndex"), Integer)
        Me.GB_ZonaPermitida.TabStop = False
        Me.GB_ZonaPermitida.Text = resources.GetString("GB_ZonaPermitida.Text")
        Me.GB_ZonaPermitida.Visible = CType(resources.GetObject("GB_ZonaPermitida.Visible"), Boolean)
        '
        'L_AnguloFinal
        '
        Me.L_AnguloFinal.AccessibleDescription = resources.GetString("L_AnguloFinal.AccessibleDescription")
        Me.L_AnguloFinal.AccessibleName = resources.GetString("L_AnguloFinal.AccessibleName")
        Me.L_AnguloFinal.Anchor = CType(resources.GetObject("L_AnguloFinal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AnguloFinal.AutoSize = CType(resources.GetObject("L_AnguloFinal.AutoSize"), Boolean)
        Me.L_AnguloFinal.Dock = CType(resources.GetObject("L_AnguloFinal.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AnguloFinal.Enabled = CType(resources.GetObject("L_AnguloFinal.Enabled"), Boolean)
        Me.L_AnguloFinal.Font = CType(resources.GetObject("L_AnguloFinal.Font"), System.Drawing.Font)
        Me.L_AnguloFinal.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_AnguloFinal.Image = CType(resources.GetObject("L_AnguloFinal.Image"), System.Drawing.Image)
        Me.L_AnguloFinal.ImageAlign = CType(resources.GetObject("L_AnguloFinal.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AnguloFinal.ImageIndex = CType(resources.GetObject("L_AnguloFinal.ImageIndex"), Integer)
        Me.L_AnguloFinal.ImeMode = CType(resources.GetObject("L_AnguloFinal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AnguloFinal.Location = CType(resources.GetObject("L_AnguloFinal.Location"), System.Drawing.Point)
        Me.L_AnguloFinal.Name = "L_AnguloFinal"
        Me.L_AnguloFinal.RightToLeft = CType(resources.GetObject("L_AnguloFinal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AnguloFinal.Size = CType(resources.GetObject("L_AnguloFinal.Size"), System.Drawing.Size)
        Me.L_AnguloFinal.TabIndex = CType(resources.GetObject("L_AnguloFinal.TabIndex"), Integer)
        Me.L_AnguloFinal.Text = resources.GetString("L_AnguloFinal.Text")
        Me.L_AnguloFinal.TextAlign = CType(resources.GetObject("L_AnguloFinal.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AnguloFinal.Visible = CType(resources.GetObject("L_AnguloFinal.Visible"), Boolean)
        '
        'L_AnguloInicial
        '
        Me.L_AnguloInicial.AccessibleDescription = resources.GetString("L_AnguloInicial.AccessibleDescription")
        Me.L_AnguloInicial.AccessibleName = resources.GetString("L_AnguloInicial.AccessibleName")
        Me.L_AnguloInicial.Anchor = CType(resources.GetObject("L_AnguloInicial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_AnguloInicial.AutoSize = CType(resources.GetObject("L_AnguloInicial.AutoSize"), Boolean)
        Me.L_AnguloInicial.Dock = CType(resources.GetObject("L_AnguloInicial.Dock"), System.Windows.Forms.DockStyle)
        Me.L_AnguloInicial.Enabled = CType(resources.GetObject("L_AnguloInicial.Enabled"), Boolean)
        Me.L_AnguloInicial.Font = CType(resources.GetObject("L_AnguloInicial.Font"), System.Drawing.Font)
        Me.L_AnguloInicial.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_AnguloInicial.Image = CType(resources.GetObject("L_AnguloInicial.Image"), System.Drawing.Image)
        Me.L_AnguloInicial.ImageAlign = CType(resources.GetObject("L_AnguloInicial.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_AnguloInicial.ImageIndex = CType(resources.GetObject("L_AnguloInicial.ImageIndex"), Integer)
        Me.L_AnguloInicial.ImeMode = CType(resources.GetObject("L_AnguloInicial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_AnguloInicial.Location = CType(resources.GetObject("L_AnguloInicial.Location"), System.Drawing.Point)
        Me.L_AnguloInicial.Name = "L_AnguloInicial"
        Me.L_AnguloInicial.RightToLeft = CType(resources.GetObject("L_AnguloInicial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_AnguloInicial.Size = CType(resources.GetObject("L_AnguloInicial.Size"), System.Drawing.Size)
        Me.L_AnguloInicial.TabIndex = CType(resources.GetObject("L_AnguloInicial.TabIndex"), Integer)
        Me.L_AnguloInicial.Text = resources.GetString("L_AnguloInicial.Text")
        Me.L_AnguloInicial.TextAlign = CType(resources.GetObject("L_AnguloInicial.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_AnguloInicial.Visible = CType(resources.GetObject("L_AnguloInicial.Visible"), Boolean)
        '
        'L_UnidadAF
        '
        Me.L_UnidadAF.AccessibleDescription = resources.GetString("L_UnidadAF.AccessibleDescription")
        Me.L_UnidadAF.AccessibleName = resources.GetString("L_UnidadAF.AccessibleName")
        Me.L_UnidadAF.Anchor = CType(resources.GetObject("L_UnidadAF.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadAF.AutoSize = CType(resources.GetObject("L_UnidadAF.AutoSize"), Boolean)
        Me.L_UnidadAF.Dock = CType(resources.GetObject("L_UnidadAF.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadAF.Enabled = CType(resources.GetObject("L_UnidadAF.Enabled"), Boolean)
        Me.L_UnidadAF.Font = CType(resources.GetObject("L_UnidadAF.Font"), System.Drawing.Font)
        Me.L_UnidadAF.Image = CType(resources.GetObject("L_UnidadAF.Image"), System.Drawing.Image)
        Me.L_UnidadAF.ImageAlign = CType(resources.GetObject("L_UnidadAF.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadAF.ImageIndex = CType(resources.GetObject("L_UnidadAF.ImageIndex"), Integer)
        Me.L_UnidadAF.ImeMode = CType(resources.GetObject("L_UnidadAF.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadAF.Location = CType(resources.GetObject("L_UnidadAF.Location"), System.Drawing.Point)
        Me.L_UnidadAF.Name = "L_UnidadAF"
        Me.L_UnidadAF.RightToLeft = CType(resources.GetObject("L_UnidadAF.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadAF.Size = CType(resources.GetObject("L_UnidadAF.Size"), System.Drawing.Size)
        Me.L_UnidadAF.TabIndex = CType(resources.GetObject("L_UnidadAF.TabIndex"), Integer)
        Me.L_UnidadAF.Text = resources.GetString("L_UnidadAF.Text")
        Me.L_UnidadAF.TextAlign = CType(resources.GetObject("L_UnidadAF.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadAF.Visible = CType(resources.GetObject("L_UnidadAF.Visible"), Boolean)
        '
        'L_UnidadAI
        '
        Me.L_UnidadAI.AccessibleDescription = resources.GetString("L_UnidadAI.AccessibleDescription")
        Me.L_UnidadAI.AccessibleName = resources.GetString("L_UnidadAI.AccessibleName")
        Me.L_UnidadAI.Anchor = CType(resources.GetObject("L_UnidadAI.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_UnidadAI.AutoSize = CType(resources.GetObject("L_UnidadAI.AutoSize"), Boolean)
        Me.L_UnidadAI.Dock = CType(resources.GetObject("L_UnidadAI.Dock"), System.Windows.Forms.DockStyle)
        Me.L_UnidadAI.Enabled = CType(resources.GetObject("L_UnidadAI.Enabled"), Boolean)
        Me.L_UnidadAI.Font = CType(resources.GetObject("L_UnidadAI.Font"), System.Drawing.Font)
        Me.L_UnidadAI.Image = CType(resources.GetObject("L_UnidadAI.Image"), System.Drawing.Image)
        Me.L_UnidadAI.ImageAlign = CType(resources.GetObject("L_UnidadAI.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadAI.ImageIndex = CType(resources.GetObject("L_UnidadAI.ImageIndex"), Integer)
        Me.L_UnidadAI.ImeMode = CType(resources.GetObject("L_UnidadAI.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_UnidadAI.Location = CType(resources.GetObject("L_UnidadAI.Location"), System.Drawing.Point)
        Me.L_UnidadAI.Name = "L_UnidadAI"
        Me.L_UnidadAI.RightToLeft = CType(resources.GetObject("L_UnidadAI.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_UnidadAI.Size = CType(resources.GetObject("L_UnidadAI.Size"), System.Drawing.Size)
        Me.L_UnidadAI.TabIndex = CType(resources.GetObject("L_UnidadAI.TabIndex"), Integer)
        Me.L_UnidadAI.Text = resources.GetString("L_UnidadAI.Text")
        Me.L_UnidadAI.TextAlign = CType(resources.GetObject("L_UnidadAI.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_UnidadAI.Visible = CType(resources.GetObject("L_UnidadAI.Visible"), Boolean)
        '
        'CB_ZonaPermitida
        '
        Me.CB_ZonaPermitida.AccessibleDescription = resources.GetString("CB_ZonaPermitida.AccessibleDescription")
        Me.CB_ZonaPermitida.AccessibleName = resources.GetString("CB_ZonaPermitida.AccessibleName")
        Me.CB_ZonaPermitida.Anchor = CType(resources.GetObject("CB_ZonaPermitida.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_ZonaPermitida.Appearance = CType(resources.GetObject("CB_ZonaPermitida.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_ZonaPermitida.BackgroundImage = CType(resources.GetObject("CB_ZonaPermitida.BackgroundImage"), System.Drawing.Image)
        Me.CB_ZonaPermitida.CheckAlign = CType(resources.GetObject("CB_ZonaPermitida.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_ZonaPermitida.Dock = CType(resources.GetObject("CB_ZonaPermitida.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_ZonaPermitida.Enabled = CType(resources.GetObject("CB_ZonaPermitida.Enabled"), Boolean)
        Me.CB_ZonaPermitida.FlatStyle = CType(resources.GetObject("CB_ZonaPermitida.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_ZonaPermitida.Font = CType(resources.GetObject("CB_ZonaPermitida.Font"), System.Drawing.Font)
        Me.CB_ZonaPermitida.ForeColor = System.Drawing.Color.RoyalBlue
        Me.CB_ZonaPermitida.Image = CType(resources.GetObject("CB_ZonaPermitida.Image"), System.Drawing.Image)
        Me.CB_ZonaPermitida.ImageAlign = CType(resources.GetObject("CB_ZonaPermitida.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_ZonaPermitida.ImageIndex = CType(resources.GetObject("CB_ZonaPermitida.ImageIndex"), Integer)
        Me.CB_ZonaPermitida.ImeMode = CType(resources.GetObject("CB_ZonaPermitida.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_ZonaPermitida.Location = CType(resources.GetObject("CB_ZonaPermitida.Location"), System.Drawing.Point)
        Me.CB_ZonaPermitida.Name = "CB_ZonaPermitida"
        Me.CB_ZonaPermitida.RightToLeft = CType(resources.GetObject("CB_ZonaPermitida.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_ZonaPermitida.Size = CType(resources.GetObject("CB_ZonaPermitida.Size"), System.Drawing.Size)
        Me.CB_ZonaPermitida.TabIndex = CType(resources.GetObject("CB_ZonaPermitida.TabIndex"), Integer)
        Me.CB_ZonaPermitida.Text = resources.GetString("CB_ZonaPermitida.Text")
        Me.CB_ZonaPermitida.TextAlign = CType(resources.GetObject("CB_ZonaPermitida.TextAlign"), System.Drawing.ContentAlignment)
        Me.CB_ZonaPermitida.Visible = CType(resources.GetObject("CB_ZonaPermitida.Visible"), Boolean)
        '
        'NB_AnguloFinal
        '
        Me.NB_AnguloFinal.AccessibleDescription = resources.GetString("NB_AnguloFinal.AccessibleDescription")
        Me.NB_AnguloFinal.AccessibleName = resources.GetString("NB_AnguloFinal.AccessibleName")
        Me.NB_AnguloFinal.Anchor = CType(resources.GetObject("NB_AnguloFinal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_AnguloFinal.Dock = CType(resources.GetObject("NB_AnguloFinal.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_AnguloFinal.Enabled = CType(resources.GetObject("NB_AnguloFinal.Enabled"), Boolean)
        Me.NB_AnguloFinal.Font = CType(resources.GetObject("NB_AnguloFinal.Font"), System.Drawing.Font)
        Me.NB_AnguloFinal.ImeMode = CType(resources.GetObject("NB_AnguloFinal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_AnguloFinal.Location = CType(resources.GetObject("NB_AnguloFinal.Location"), System.Drawing.Point)
        Me.NB_AnguloFinal.Maximum = New Decimal(New Integer() {359, 0, 0, 0})
        Me.NB_AnguloFinal.Name = "NB_AnguloFinal"
        Me.NB_AnguloFinal.RightToLeft = CType(resources.GetObject("NB_AnguloFinal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_AnguloFinal.Size = CType(resources.GetObject("NB_AnguloFinal.Size"), System.Drawing.Size)
        Me.NB_AnguloFinal.TabIndex = CType(resources.GetObject("NB_AnguloFinal.TabIndex"), Integer)
        Me.NB_AnguloFinal.TextAlign = CType(resources.GetObject("NB_AnguloFinal.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_AnguloFinal.ThousandsSeparator = CType(resources.GetObject("NB_AnguloFinal.ThousandsSeparator"), Boolean)
        Me.NB_AnguloFinal.UpDownAlign = CType(resources.GetObject("NB_AnguloFinal.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_AnguloFinal.Value = New Decimal(New Integer() {80, 0, 0, 0})
        Me.NB_AnguloFinal.Visible = CType(resources.GetObject("NB_AnguloFinal.Visible"), Boolean)
        '
        'NB_AnguloInicial
        '
        Me.NB_AnguloInicial.AccessibleDescription = resources.GetString("NB_AnguloInicial.AccessibleDescription")
        Me.NB_AnguloInicial.AccessibleName = resources.GetString("NB_AnguloInicial.AccessibleName")
        Me.NB_AnguloInicial.Anchor = CType(resources.GetObject("NB_AnguloInicial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_AnguloInicial.Dock = CType(resources.GetObject("NB_AnguloInicial.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_AnguloInicial.Enabled = CType(resources.GetObject("NB_AnguloInicial.Enabled"), Boolean)
        Me.NB_AnguloInicial.Font = CType(resources.GetObject("NB_AnguloInicial.Font"), System.Drawing.Font)
        Me.NB_AnguloInicial.ImeMode = CType(resources.GetObject("NB_AnguloInicial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_AnguloInicial.Location = CType(resources.GetObject("NB_AnguloInicial.Location"), System.Drawing.Point)
        Me.NB_AnguloInicial.Maximum = New Decimal(New Integer() {359, 0, 0, 0})
        Me.NB_AnguloInicial.Name = "NB_AnguloInicial"
        Me.NB_AnguloInicial.RightToLeft = CType(resources.GetObject("NB_AnguloInicial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_AnguloInicial.Size = CType(resources.GetObject("NB_AnguloInicial.Size"), System.Drawing.Size)
        Me.NB_AnguloInicial.TabIndex = CType(resources.GetObject("NB_AnguloInicial.TabIndex"), Integer)
        Me.NB_AnguloInicial.TextAlign = CType(resources.GetObject("NB_AnguloInicial.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_AnguloInicial.ThousandsSeparator = CType(resources.GetObject("NB_AnguloInicial.ThousandsSeparator"), Boolean)
        Me.NB_AnguloInicial.UpDownAlign = CType(resources.GetObject("NB_AnguloInicial.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NB_AnguloInicial.Value = New Decimal(New Integer() {90, 0, 0, 0})
        Me.NB_AnguloInicial.Visible = CType(resources.GetObject("NB_AnguloInicial.Visible"), Boolean)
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
        'B_Aceptar
        '
        Me.B_Aceptar.AccessibleDescription = resources.GetString("B_Aceptar.AccessibleDescription")
        Me.B_Aceptar.AccessibleName = resources.GetString("B_Aceptar.AccessibleName")
        Me.B_Aceptar.Anchor = CType(resources.GetObject("B_Aceptar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Aceptar.BackColor = System.Drawing.Color.Transparent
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
        'NB_LowLow
        '
        Me.NB_LowLow.AccessibleDescription = resources.GetString("NB_LowLow.AccessibleDescription")
        Me.NB_LowLow.AccessibleName = resources.GetString("NB_LowLow.AccessibleName")
        Me.NB_LowLow.Anchor = CType(resources.GetObject("NB_LowLow.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_LowLow.AutoSize = CType(resources.GetObject("NB_LowLow.AutoSize"), Boolean)
        Me.NB_LowLow.BackgroundImage = CType(resources.GetObject("NB_LowLow.BackgroundImage"), System.Drawing.Image)
        Me.NB_LowLow.DecimalPlaces = 2
        Me.NB_LowLow.DigitosSig = 4
        Me.NB_LowLow.DigitosSigEnable = False
        Me.NB_LowLow.Dock = CType(resources.GetObject("NB_LowLow.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_LowLow.Enabled = CType(resources.GetObject("NB_LowLow.Enabled"), Boolean)
        Me.NB_LowLow.Font = CType(resources.GetObject("NB_LowLow.Font"), System.Drawing.Font)
        Me.NB_LowLow.ImeMode = CType(resources.GetObject("NB_LowLow.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_LowLow.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_LowLow.Location = CType(resources.GetObject("NB_LowLow.Location"), System.Drawing.Point)
        Me.NB_LowLow.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NB_LowLow.MaxLength = CType(resources.GetObject("NB_LowLow.MaxLength"), Integer)
        Me.NB_LowLow.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.NB_LowLow.Multiline = CType(resources.GetObject("NB_LowLow.Multiline"), Boolean)
        Me.NB_LowLow.Name = "NB_LowLow"
        Me.NB_LowLow.NullEnable = False
        Me.NB_LowLow.NullText = resources.GetString("NB_LowLow.NullText")
        Me.NB_LowLow.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_LowLow.PasswordChar = CType(resources.GetObject("NB_LowLow.PasswordChar"), Char)
        Me.NB_LowLow.RightToLeft = CType(resources.GetObject("NB_LowLow.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_LowLow.ScrollBars = CType(resources.GetObject("NB_LowLow.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_LowLow.Size = CType(resources.GetObject("NB_LowLow.Size"), System.Drawing.Size)
        Me.NB_LowLow.TabIndex = CType(resources.GetObject("NB_LowLow.TabIndex"), Integer)
        Me.NB_LowLow.Text = resources.GetString("NB_LowLow.Text")
        Me.NB_LowLow.TextAlign = CType(resources.GetObject("NB_LowLow.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_LowLow.UpDownEnable = True
        Me.NB_LowLow.Value = New Decimal(New Integer() {1000, 0, 0, 131072})
        Me.NB_LowLow.Visible = CType(resources.GetObject("NB_LowLow.Visible"), Boolean)
        Me.NB_LowLow.WordWrap = CType(resources.GetObject("NB_LowLow.WordWrap"), Boolean)
        '
        'NB_Low
        '
        Me.NB_Low.AccessibleDescription = resources.GetString("NB_Low.AccessibleDescription")
        Me.NB_Low.AccessibleName = resources.GetString("NB_Low.AccessibleName")
        Me.NB_Low.Anchor = CType(resources.GetObject("NB_Low.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Low.AutoSize = CType(resources.GetObject("NB_Low.AutoSize"), Boolean)
        Me.NB_Low.BackgroundImage = CType(resources.GetObject("NB_Low.BackgroundImage"), System.Drawing.Image)
        Me.NB_Low.DecimalPlaces = 2
        Me.NB_Low.DigitosSig = 4
        Me.NB_Low.DigitosSigEnable = False
        Me.NB_Low.Dock = CType(resources.GetObject("NB_Low.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Low.Enabled = CType(resources.GetObject("NB_Low.Enabled"), Boolean)
        Me.NB_Low.Font = CType(resources.GetObject("NB_Low.Font"), System.Drawing.Font)
        Me.NB_Low.ImeMode = CType(resources.GetObject("NB_Low.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Low.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Low.Location = CType(resources.GetObject("NB_Low.Location"), System.Drawing.Point)
        Me.NB_Low.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NB_Low.MaxLength = CType(resources.GetObject("NB_Low.MaxLength"), Integer)
        Me.NB_Low.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.NB_Low.Multiline = CType(resources.GetObject("NB_Low.Multiline"), Boolean)
        Me.NB_Low.Name = "NB_Low"
        Me.NB_Low.NullEnable = False
        Me.NB_Low.NullText = resources.GetString("NB_Low.NullText")
        Me.NB_Low.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Low.PasswordChar = CType(resources.GetObject("NB_Low.PasswordChar"), Char)
        Me.NB_Low.RightToLeft = CType(resources.GetObject("NB_Low.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Low.ScrollBars = CType(resources.GetObject("NB_Low.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_Low.Size = CType(resources.GetObject("NB_Low.Size"), System.Drawing.Size)
        Me.NB_Low.TabIndex = CType(resources.GetObject("NB_Low.TabIndex"), Integer)
        Me.NB_Low.Text = resources.GetString("NB_Low.Text")
        Me.NB_Low.TextAlign = CType(resources.GetObject("NB_Low.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_Low.UpDownEnable = True
        Me.NB_Low.Value = New Decimal(New Integer() {2000, 0, 0, 131072})
        Me.NB_Low.Visible = CType(resources.GetObject("NB_Low.Visible"), Boolean)
        Me.NB_Low.WordWrap = CType(resources.GetObject("NB_Low.WordWrap"), Boolean)
        '
        'NB_High
        '
        Me.NB_High.AccessibleDescription = resources.GetString("NB_High.AccessibleDescription")
        Me.NB_High.AccessibleName = resources.GetString("NB_High.AccessibleName")
        Me.NB_High.Anchor = CType(resources.GetObject("NB_High.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_High.AutoSize = CType(resources.GetObject("NB_High.AutoSize"), Boolean)
        Me.NB_High.BackgroundImage = CType(resources.GetObject("NB_High.BackgroundImage"), System.Drawing.Image)
        Me.NB_High.DecimalPlaces = 2
        Me.NB_High.DigitosSig = 4
        Me.NB_High.DigitosSigEnable = False
        Me.NB_High.Dock = CType(resources.GetObject("NB_High.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_High.Enabled = CType(resources.GetObject("NB_High.Enabled"), Boolean)
        Me.NB_High.Font = CType(resources.GetObject("NB_High.Font"), System.Drawing.Font)
        Me.NB_High.ImeMode = CType(resources.GetObject("NB_High.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_High.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_High.Location = CType(resources.GetObject("NB_High.Location"), System.Drawing.Point)
        Me.NB_High.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NB_High.MaxLength = CType(resources.GetObject("NB_High.MaxLength"), Integer)
        Me.NB_High.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.NB_High.Multiline = CType(resources.GetObject("NB_High.Multiline"), Boolean)
        Me.NB_High.Name = "NB_High"
        Me.NB_High.NullEnable = False
        Me.NB_High.NullText = resources.GetString("NB_High.NullText")
        Me.NB_High.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_High.PasswordChar = CType(resources.GetObject("NB_High.PasswordChar"), Char)
        Me.NB_High.RightToLeft = CType(resources.GetObject("NB_High.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_High.ScrollBars = CType(resources.GetObject("NB_High.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_High.Size = CType(resources.GetObject("NB_High.Size"), System.Drawing.Size)
        Me.NB_High.TabIndex = CType(resources.GetObject("NB_High.TabIndex"), Integer)
        Me.NB_High.Text = resources.GetString("NB_High.Text")
        Me.NB_High.TextAlign = CType(resources.GetObject("NB_High.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_High.UpDownEnable = True
        Me.NB_High.Value = New Decimal(New Integer() {8000, 0, 0, 131072})
        Me.NB_High.Visible = CType(resources.GetObject("NB_High.Visible"), Boolean)
        Me.NB_High.WordWrap = CType(resources.GetObject("NB_High.WordWrap"), Boolean)
        '
        'NB_HighHigh
        '
        Me.NB_HighHigh.AccessibleDescription = resources.GetString("NB_HighHigh.AccessibleDescription")
        Me.NB_HighHigh.AccessibleName = resources.GetString("NB_HighHigh.AccessibleName")
        Me.NB_HighHigh.Anchor = CType(resources.GetObject("NB_HighHigh.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_HighHigh.AutoSize = CType(resources.GetObject("NB_HighHigh.AutoSize"), Boolean)
        Me.NB_HighHigh.BackgroundImage = CType(resources.GetObject("NB_HighHigh.BackgroundImage"), System.Drawing.Image)
        Me.NB_HighHigh.DecimalPlaces = 2
        Me.NB_HighHigh.DigitosSig = 4
        Me.NB_HighHigh.DigitosSigEnable = False
        Me.NB_HighHigh.Dock = CType(resources.GetObject("NB_HighHigh.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_HighHigh.Enabled = CType(resources.GetObject("NB_HighHigh.Enabled"), Boolean)
        Me.NB_HighHigh.Font = CType(resources.GetObject("NB_HighHigh.Font"), System.Drawing.Font)
        Me.NB_HighHigh.ImeMode = CType(resources.GetObject("NB_HighHigh.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_HighHigh.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_HighHigh.Location = CType(resources.GetObject("NB_HighHigh.Location"), System.Drawing.Point)
        Me.NB_HighHigh.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NB_HighHigh.MaxLength = CType(resources.GetObject("NB_HighHigh.MaxLength"), Integer)
        Me.NB_HighHigh.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.NB_HighHigh.Multiline = CType(resources.GetObject("NB_HighHigh.Multiline"), Boolean)
        Me.NB_HighHigh.Name = "NB_HighHigh"
        Me.NB_HighHigh.NullEnable = False
        Me.NB_HighHigh.NullText = resources.GetString("NB_HighHigh.NullText")
        Me.NB_HighHigh.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_HighHigh.PasswordChar = CType(resources.GetObject("NB_HighHigh.PasswordChar"), Char)
        Me.NB_HighHigh.RightToLeft = CType(resources.GetObject("NB_HighHigh.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_HighHigh.ScrollBars = CType(resources.GetObject("NB_HighHigh.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_HighHigh.Size = CType(resources.GetObject("NB_HighHigh.Size"), System.Drawing.Size)
        Me.NB_HighHigh.TabIndex = CType(resources.GetObject("NB_HighHigh.TabIndex"), Integer)
        Me.NB_HighHigh.Text = resources.GetString("NB_HighHigh.Text")
        Me.NB_HighHigh.TextAlign = CType(resources.GetObject("NB_HighHigh.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_HighHigh.UpDownEnable = True
        Me.NB_HighHigh.Value = New Decimal(New Integer() {9000, 0, 0, 131072})
        Me.NB_HighHigh.Visible = CType(resources.GetObject("NB_HighHigh.Visible"), Boolean)
        Me.NB_HighHigh.WordWrap = CType(resources.GetObject("NB_HighHigh.WordWrap"), Boolean)
        '
        'NB_RangoMin
        '
        Me.NB_RangoMin.AccessibleDescription = resources.GetString("NB_RangoMin.AccessibleDescription")
        Me.NB_RangoMin.AccessibleName = resources.GetString("NB_RangoMin.AccessibleName")
        Me.NB_RangoMin.Anchor = CType(resources.GetObject("NB_RangoMin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_RangoMin.AutoSize = CType(resources.GetObject("NB_RangoMin.AutoSize"), Boolean)
        Me.NB_RangoMin.BackgroundImage = CType(resources.GetObject("NB_RangoMin.BackgroundImage"), System.Drawing.Image)
        Me.NB_RangoMin.DecimalPlaces = 2
        Me.NB_RangoMin.DigitosSig = 4
        Me.NB_RangoMin.DigitosSigEnable = False
        Me.NB_RangoMin.Dock = CType(resources.GetObject("NB_RangoMin.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_RangoMin.Enabled = CType(resources.GetObject("NB_RangoMin.Enabled"), Boolean)
        Me.NB_RangoMin.Font = CType(resources.GetObject("NB_RangoMin.Font"), System.Drawing.Font)
        Me.NB_RangoMin.ImeMode = CType(resources.GetObject("NB_RangoMin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_RangoMin.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RangoMin.Location = CType(resources.GetObject("NB_RangoMin.Location"), System.Drawing.Point)
        Me.NB_RangoMin.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NB_RangoMin.MaxLength = CType(resources.GetObject("NB_RangoMin.MaxLength"), Integer)
        Me.NB_RangoMin.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.NB_RangoMin.Multiline = CType(resources.GetObject("NB_RangoMin.Multiline"), Boolean)
        Me.NB_RangoMin.Name = "NB_RangoMin"
        Me.NB_RangoMin.NullEnable = False
        Me.NB_RangoMin.NullText = resources.GetString("NB_RangoMin.NullText")
        Me.NB_RangoMin.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_RangoMin.PasswordChar = CType(resources.GetObject("NB_RangoMin.PasswordChar"), Char)
        Me.NB_RangoMin.RightToLeft = CType(resources.GetObject("NB_RangoMin.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_RangoMin.ScrollBars = CType(resources.GetObject("NB_RangoMin.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_RangoMin.Size = CType(resources.GetObject("NB_RangoMin.Size"), System.Drawing.Size)
        Me.NB_RangoMin.TabIndex = CType(resources.GetObject("NB_RangoMin.TabIndex"), Integer)
        Me.NB_RangoMin.Text = resources.GetString("NB_RangoMin.Text")
        Me.NB_RangoMin.TextAlign = CType(resources.GetObject("NB_RangoMin.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_RangoMin.UpDownEnable = True
        Me.NB_RangoMin.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NB_RangoMin.Visible = CType(resources.GetObject("NB_RangoMin.Visible"), Boolean)
        Me.NB_RangoMin.WordWrap = CType(resources.GetObject("NB_RangoMin.WordWrap"), Boolean)
        '
        'NB_RangoMax
        '
        Me.NB_RangoMax.AccessibleDescription = resources.GetString("NB_RangoMax.AccessibleDescription")
        Me.NB_RangoMax.AccessibleName = resources.GetString("NB_RangoMax.AccessibleName")
        Me.NB_RangoMax.Anchor = CType(resources.GetObject("NB_RangoMax.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_RangoMax.AutoSize = CType(resources.GetObject("NB_RangoMax.AutoSize"), Boolean)
        Me.NB_RangoMax.BackgroundImage = CType(resources.GetObject("NB_RangoMax.BackgroundImage"), System.Drawing.Image)
        Me.NB_RangoMax.DecimalPlaces = 2
        Me.NB_RangoMax.DigitosSig = 4
        Me.NB_RangoMax.DigitosSigEnable = False
        Me.NB_RangoMax.Dock = CType(resources.GetObject("NB_RangoMax.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_RangoMax.Enabled = CType(resources.GetObject("NB_RangoMax.Enabled"), Boolean)
        Me.NB_RangoMax.Font = CType(resources.GetObject("NB_RangoMax.Font"), System.Drawing.Font)
        Me.NB_RangoMax.ImeMode = CType(resources.GetObject("NB_RangoMax.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_RangoMax.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RangoMax.Location = CType(resources.GetObject("NB_RangoMax.Location"), System.Drawing.Point)
        Me.NB_RangoMax.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NB_RangoMax.MaxLength = CType(resources.GetObject("NB_RangoMax.MaxLength"), Integer)
        Me.NB_RangoMax.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.NB_RangoMax.Multiline = CType(resources.GetObject("NB_RangoMax.Multiline"), Boolean)
        Me.NB_RangoMax.Name = "NB_RangoMax"
        Me.NB_RangoMax.NullEnable = False
        Me.NB_RangoMax.NullText = resources.GetString("NB_RangoMax.NullText")
        Me.NB_RangoMax.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_RangoMax.PasswordChar = CType(resources.GetObject("NB_RangoMax.PasswordChar"), Char)
        Me.NB_RangoMax.RightToLeft = CType(resources.GetObject("NB_RangoMax.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_RangoMax.ScrollBars = CType(resources.GetObject("NB_RangoMax.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_RangoMax.Size = CType(resources.GetObject("NB_RangoMax.Size"), System.Drawing.Size)
        Me.NB_RangoMax.TabIndex = CType(resources.GetObject("NB_RangoMax.TabIndex"), Integer)
        Me.NB_RangoMax.Text = resources.GetString("NB_RangoMax.Text")
        Me.NB_RangoMax.TextAlign = CType(resources.GetObject("NB_RangoMax.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_RangoMax.UpDownEnable = True
        Me.NB_RangoMax.Value = New Decimal(New Integer() {10000, 0, 0, 131072})
        Me.NB_RangoMax.Visible = CType(resources.GetObject("NB_RangoMax.Visible"), Boolean)
        Me.NB_RangoMax.WordWrap = CType(resources.GetObject("NB_RangoMax.WordWrap"), Boolean)
        '
        'FormParametro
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
        Me.Controls.Add(Me.TC_Rpm)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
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
        Me.Name = "FormParametro"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TC_Rpm.ResumeLayout(False)
        Me.TP_General.ResumeLayout(False)
        Me.P_Alarmas.ResumeLayout(False)
        Me.GB_Alarmas.ResumeLayout(False)
        Me.GB_Rango.ResumeLayout(False)
        Me.P_AlrFase.ResumeLayout(False)
        Me.GB_ZonaPermitida.ResumeLayout(False)
        CType(Me.NB_AnguloFinal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NB_AnguloInicial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
