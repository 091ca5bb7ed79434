Partial Class FormEntRpm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form reemplaza al método Dispose para limpiar la lista de componentes.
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

    Private WithEvents TC_Rpm As System.Windows.Forms.TabControl

    Private WithEvents TP_General As System.Windows.Forms.TabPage
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button

    Private WithEvents NB_LowLow As NumericBox
    Private WithEvents NB_Low As NumericBox
    Private WithEvents NB_High As NumericBox
    Private WithEvents NB_HighHigh As NumericBox
    Private WithEvents ChB_HighHigh As System.Windows.Forms.CheckBox
    Private WithEvents ChB_High As System.Windows.Forms.CheckBox
    Private WithEvents ChB_Low As System.Windows.Forms.CheckBox
    Private WithEvents ChB_LowLow As System.Windows.Forms.CheckBox
    Private WithEvents GB_Alarmas As System.Windows.Forms.GroupBox
    Private WithEvents GB_Rango As System.Windows.Forms.GroupBox
    Private WithEvents L_RangoMin As System.Windows.Forms.Label
    Private WithEvents L_RangoMax As System.Windows.Forms.Label
    Private WithEvents NB_RangoMin As NumericBox
    Private WithEvents NB_RangoMax As NumericBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEntRpm))
        Me.TC_Rpm = New System.Windows.Forms.TabControl
        Me.TP_General = New System.Windows.Forms.TabPage
        Me.GB_Alarmas = New System.Windows.Forms.GroupBox
        Me.NB_Low = New TelraTo.NumericBox
        Me.NB_High = New TelraTo.NumericBox
        Me.NB_HighHigh = New TelraTo.NumericBox
        Me.ChB_LowLow = New System.Windows.Forms.CheckBox
        Me.ChB_Low = New System.Windows.Forms.CheckBox
        Me.ChB_High = New System.Windows.Forms.CheckBox
        Me.ChB_HighHigh = New System.Windows.Forms.CheckBox
        Me.NB_LowLow = New TelraTo.NumericBox
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.GB_Rango = New System.Windows.Forms.GroupBox
        Me.L_RangoMin = New System.Windows.Forms.Label
        Me.L_RangoMax = New System.Windows.Forms.Label
        Me.NB_RangoMin = New TelraTo.NumericBox
        Me.NB_RangoMax = New TelraTo.NumericBox
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.TC_Rpm.SuspendLayout()
        Me.TP_General.SuspendLayout()
        Me.GB_Alarmas.SuspendLayout()
        Me.GB_Rango.SuspendLayout()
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
        Me.TP_General.Controls.Add(Me.GB_Alarmas)
        Me.TP_General.Controls.Add(Me.TB_Nombre)
        Me.TP_General.Controls.Add(Me.L_Nombre)
        Me.TP_General.Controls.Add(Me.GB_Rango)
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
        'GB_Alarmas
        '
        Me.GB_Alarmas.AccessibleDescription = resources.GetString("GB_Alarmas.AccessibleDescription")
        Me.GB_Alarmas.AccessibleName = resources.GetString("GB_Alarmas.AccessibleName")
        Me.GB_Alarmas.Anchor = CType(resources.GetObject("GB_Alarmas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Alarmas.BackgroundImage = CType(resources.GetObject("GB_Alarmas.BackgroundImage"), System.Drawing.Image)
        Me.GB_Alarmas.Controls.Add(Me.NB_Low)
        Me.GB_Alarmas.Controls.Add(Me.NB_High)
        Me.GB_Alarmas.Controls.Add(Me.NB_HighHigh)
        Me.GB_Alarmas.Controls.Add(Me.ChB_LowLow)
        Me.GB_Alarmas.Controls.Add(Me.ChB_Low)
        Me.GB_Alarmas.Controls.Add(Me.ChB_High)
        Me.GB_Alarmas.Controls.Add(Me.ChB_HighHigh)
        Me.GB_Alarmas.Controls.Add(Me.NB_LowLow)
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
        'NB_Low
        '
        Me.NB_Low.AccessibleDescription = resources.GetString("NB_Low.AccessibleDescription")
        Me.NB_Low.AccessibleName = resources.GetString("NB_Low.AccessibleName")
        Me.NB_Low.Anchor = CType(resources.GetObject("NB_Low.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Low.AutoSize = CType(resources.GetObject("NB_Low.AutoSize"), Boolean)
        Me.NB_Low.BackgroundImage = CType(resources.GetObject("NB_Low.BackgroundImage"), System.Drawing.Image)
        Me.NB_Low.DecimalPlaces = 0
        Me.NB_Low.DigitosSig = 4
        Me.NB_Low.DigitosSigEnable = False
        Me.NB_Low.Dock = CType(resources.GetObject("NB_Low.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Low.Enabled = CType(resources.GetObject("NB_Low.Enabled"), Boolean)
        Me.NB_Low.Font = CType(resources.GetObject("NB_Low.Font"), System.Drawing.Font)
        Me.NB_Low.ImeMode = CType(resources.GetObject("NB_Low.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Low.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NB_Low.Location = CType(resources.GetObject("NB_Low.Location"), System.Drawing.Point)
        Me.NB_Low.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_Low.MaxLength = CType(resources.GetObject("NB_Low.MaxLength"), Integer)
        Me.NB_Low.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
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
        Me.NB_Low.Value = New Decimal(New Integer() {2500, 0, 0, 0})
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
        Me.NB_High.DecimalPlaces = 0
        Me.NB_High.DigitosSig = 4
        Me.NB_High.DigitosSigEnable = False
        Me.NB_High.Dock = CType(resources.GetObject("NB_High.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_High.Enabled = CType(resources.GetObject("NB_High.Enabled"), Boolean)
        Me.NB_High.Font = CType(resources.GetObject("NB_High.Font"), System.Drawing.Font)
        Me.NB_High.ImeMode = CType(resources.GetObject("NB_High.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_High.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NB_High.Location = CType(resources.GetObject("NB_High.Location"), System.Drawing.Point)
        Me.NB_High.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_High.MaxLength = CType(resources.GetObject("NB_High.MaxLength"), Integer)
        Me.NB_High.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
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
        Me.NB_High.Value = New Decimal(New Integer() {3500, 0, 0, 0})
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
        Me.NB_HighHigh.DecimalPlaces = 0
        Me.NB_HighHigh.DigitosSig = 4
        Me.NB_HighHigh.DigitosSigEnable = False
        Me.NB_HighHigh.Dock = CType(resources.GetObject("NB_HighHigh.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_HighHigh.Enabled = CType(resources.GetObject("NB_HighHigh.Enabled"), Boolean)
        Me.NB_HighHigh.Font = CType(resources.GetObject("NB_HighHigh.Font"), System.Drawing.Font)
        Me.NB_HighHigh.ImeMode = CType(resources.GetObject("NB_HighHigh.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_HighHigh.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NB_HighHigh.Location = CType(resources.GetObject("NB_HighHigh.Location"), System.Drawing.Point)
        Me.NB_HighHigh.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_HighHigh.MaxLength = CType(resources.GetObject("NB_HighHigh.MaxLength"), Integer)
        Me.NB_HighHigh.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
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
        Me.NB_HighHigh.Value = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.NB_HighHigh.Visible = CType(resources.GetObject("NB_HighHigh.Visible"), Boolean)
        Me.NB_HighHigh.WordWrap = CType(resources.GetObject("NB_HighHigh.WordWrap"), Boolean)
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
        'NB_LowLow
        '
        Me.NB_LowLow.AccessibleDescription = resources.GetString("NB_LowLow.AccessibleDescription")
        Me.NB_LowLow.AccessibleName = resources.GetString("NB_LowLow.AccessibleName")
        Me.NB_LowLow.Anchor = CType(resources.GetObject("NB_LowLow.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_LowLow.AutoSize = CType(resources.GetObject("NB_LowLow.AutoSize"), Boolean)
        Me.NB_LowLow.BackgroundImage = CType(resources.GetObject("NB_LowLow.BackgroundImage"), System.Drawing.Image)
        Me.NB_LowLow.DecimalPlaces = 0
        Me.NB_LowLow.DigitosSig = 4
        Me.NB_LowLow.DigitosSigEnable = False
        Me.NB_LowLow.Dock = CType(resources.GetObject("NB_LowLow.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_LowLow.Enabled = CType(resources.GetObject("NB_LowLow.Enabled"), Boolean)
        Me.NB_LowLow.Font = CType(resources.GetObject("NB_LowLow.Font"), System.Drawing.Font)
        Me.NB_LowLow.ImeMode = CType(resources.GetObject("NB_LowLow.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_LowLow.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NB_LowLow.Location = CType(resources.GetObject("NB_LowLow.Location"), System.Drawing.Point)
        Me.NB_LowLow.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_LowLow.MaxLength = CType(resources.GetObject("NB_LowLow.MaxLength"), Integer)
        Me.NB_LowLow.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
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
        Me.NB_LowLow.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NB_LowLow.Visible = CType(resources.GetObject("NB_LowLow.Visible"), Boolean)
        Me.NB_LowLow.WordWrap = CType(resources.GetObject("NB_LowLow.WordWrap"), Boolean)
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
        'GB_Rango
        '
        Me.GB_Rango.AccessibleDescription = resources.GetString("GB_Rango.AccessibleDescription")
        Me.GB_Rango.AccessibleName = resources.GetString("GB_Rango.AccessibleName")
        Me.GB_Rango.Anchor = CType(resources.GetObject("GB_Rango.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Rango.BackgroundImage = CType(resources.GetObject("GB_Rango.BackgroundImage"), System.Drawing.Image)
        Me.GB_Rango.Controls.Add(Me.L_RangoMin)
        Me.GB_Rango.Controls.Add(Me.L_RangoMax)
        Me.GB_Rango.Controls.Add(Me.NB_RangoMin)
        Me.GB_Rango.Controls.Add(Me.NB_RangoMax)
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
        'NB_RangoMin
        '
        Me.NB_RangoMin.AccessibleDescription = resources.GetString("NB_RangoMin.AccessibleDescription")
        Me.NB_RangoMin.AccessibleName = resources.GetString("NB_RangoMin.AccessibleName")
        Me.NB_RangoMin.Anchor = CType(resources.GetObject("NB_RangoMin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_RangoMin.AutoSize = CType(resources.GetObject("NB_RangoMin.AutoSize"), Boolean)
        Me.NB_RangoMin.BackgroundImage = CType(resources.GetObject("NB_RangoMin.BackgroundImage"), System.Drawing.Image)
        Me.NB_RangoMin.DecimalPlaces = 0
        Me.NB_RangoMin.DigitosSig = 4
        Me.NB_RangoMin.DigitosSigEnable = False
        Me.NB_RangoMin.Dock = CType(resources.GetObject("NB_RangoMin.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_RangoMin.Enabled = CType(resources.GetObject("NB_RangoMin.Enabled"), Boolean)
        Me.NB_RangoMin.Font = CType(resources.GetObject("NB_RangoMin.Font"), System.Drawing.Font)
        Me.NB_RangoMin.ImeMode = CType(resources.GetObject("NB_RangoMin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_RangoMin.Increment = New Decimal(New Integer() {10, 0, 0, 0})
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
        Me.NB_RangoMax.DecimalPlaces = 0
        Me.NB_RangoMax.DigitosSig = 4
        Me.NB_RangoMax.DigitosSigEnable = False
        Me.NB_RangoMax.Dock = CType(resources.GetObject("NB_RangoMax.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_RangoMax.Enabled = CType(resources.GetObject("NB_RangoMax.Enabled"), Boolean)
        Me.NB_RangoMax.Font = CType(resources.GetObject("NB_RangoMax.Font"), System.Drawing.Font)
        Me.NB_RangoMax.ImeMode = CType(resources.GetObject("NB_RangoMax.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_RangoMax.Increment = New Decimal(New Integer() {10, 0, 0, 0})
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
        Me.NB_RangoMax.Value = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NB_RangoMax.Visible = CType(resources.GetObject("NB_RangoMax.Visible"), Boolean)
        Me.NB_RangoMax.WordWrap = CType(resources.GetObject("NB_RangoMax.WordWrap"), Boolean)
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
        'FormEntRpm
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
        Me.Name = "FormEntRpm"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TC_Rpm.ResumeLayout(False)
        Me.TP_General.ResumeLayout(False)
        Me.GB_Alarmas.ResumeLayout(False)
        Me.GB_Rango.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
