Partial Class FormEntPunto
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents TC_Variable As System.Windows.Forms.TabControl
    Private WithEvents TP_General As System.Windows.Forms.TabPage
    Private WithEvents L_Numero As System.Windows.Forms.Label
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents GB_Rpm As System.Windows.Forms.GroupBox
    Private WithEvents NB_Numero As TelraTo.NumericBox
    Private WithEvents CB_Direccion As System.Windows.Forms.ComboBox
    Private WithEvents CB_Rpm As System.Windows.Forms.ComboBox
    Private WithEvents L_RpmEntrada As System.Windows.Forms.Label
    Private WithEvents NB_FactorRPMNum As TelraTo.NumericBox
    Private WithEvents NB_FactorRPMDen As TelraTo.NumericBox
    Private WithEvents L_FactorRPMNum As System.Windows.Forms.Label
    Private WithEvents L_FactorRPMDen As System.Windows.Forms.Label
    Private WithEvents TP_Alarmas As System.Windows.Forms.TabPage
    Private WithEvents RB_RpmVariable As System.Windows.Forms.RadioButton
    Private WithEvents RB_RpmFija As System.Windows.Forms.RadioButton
    Private WithEvents RB_SinRpm As System.Windows.Forms.RadioButton
    Private WithEvents NB_RpmFija As TelraTo.NumericBox
    Private WithEvents L_RpmFija As System.Windows.Forms.Label
    Private WithEvents LV_Variables As System.Windows.Forms.ListView
    Private WithEvents CH_LowLow As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Low As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_High As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Variable As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_HighHigh As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_RangoMin As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_RangoMax As System.Windows.Forms.ColumnHeader
    Private WithEvents CM_VariablesDinamicas As System.Windows.Forms.ContextMenu
    Private WithEvents MI_VDPropiedades As System.Windows.Forms.MenuItem
    Private WithEvents TP_FrecCt As System.Windows.Forms.TabPage
    Private WithEvents LV_FrecCt As System.Windows.Forms.ListView
    Private WithEvents CH_Nombre As System.Windows.Forms.ColumnHeader
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents CH_Frecuencia As System.Windows.Forms.ColumnHeader
    Private WithEvents L_Direccion As System.Windows.Forms.Label
    'Nota: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEntPunto))
        Me.TC_Variable = New System.Windows.Forms.TabControl
        Me.TP_General = New System.Windows.Forms.TabPage
        Me.TB_Nombre = New System.Windows.Forms.TextBox
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.GB_Rpm = New System.Windows.Forms.GroupBox
        Me.RB_RpmVariable = New System.Windows.Forms.RadioButton
        Me.L_RpmFija = New System.Windows.Forms.Label
        Me.NB_RpmFija = New TelraTo.NumericBox
        Me.RB_RpmFija = New System.Windows.Forms.RadioButton
        Me.RB_SinRpm = New System.Windows.Forms.RadioButton
        Me.NB_FactorRPMNum = New TelraTo.NumericBox
        Me.L_FactorRPMDen = New System.Windows.Forms.Label
        Me.L_FactorRPMNum = New System.Windows.Forms.Label
        Me.NB_FactorRPMDen = New TelraTo.NumericBox
        Me.CB_Rpm = New System.Windows.Forms.ComboBox
        Me.L_RpmEntrada = New System.Windows.Forms.Label
        Me.L_Numero = New System.Windows.Forms.Label
        Me.NB_Numero = New TelraTo.NumericBox
        Me.CB_Direccion = New System.Windows.Forms.ComboBox
        Me.L_Direccion = New System.Windows.Forms.Label
        Me.TP_Alarmas = New System.Windows.Forms.TabPage
        Me.LV_Variables = New System.Windows.Forms.ListView
        Me.CH_Variable = New System.Windows.Forms.ColumnHeader
        Me.CH_LowLow = New System.Windows.Forms.ColumnHeader
        Me.CH_Low = New System.Windows.Forms.ColumnHeader
        Me.CH_High = New System.Windows.Forms.ColumnHeader
        Me.CH_HighHigh = New System.Windows.Forms.ColumnHeader
        Me.CH_RangoMin = New System.Windows.Forms.ColumnHeader
        Me.CH_RangoMax = New System.Windows.Forms.ColumnHeader
        Me.CM_VariablesDinamicas = New System.Windows.Forms.ContextMenu
        Me.MI_VDPropiedades = New System.Windows.Forms.MenuItem
        Me.TP_FrecCt = New System.Windows.Forms.TabPage
        Me.LV_FrecCt = New System.Windows.Forms.ListView
        Me.CH_Nombre = New System.Windows.Forms.ColumnHeader
        Me.CH_Frecuencia = New System.Windows.Forms.ColumnHeader
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.TC_Variable.SuspendLayout()
        Me.TP_General.SuspendLayout()
        Me.GB_Rpm.SuspendLayout()
        Me.TP_Alarmas.SuspendLayout()
        Me.TP_FrecCt.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC_Variable
        '
        Me.TC_Variable.AccessibleDescription = resources.GetString("TC_Variable.AccessibleDescription")
        Me.TC_Variable.AccessibleName = resources.GetString("TC_Variable.AccessibleName")
        Me.TC_Variable.Alignment = CType(resources.GetObject("TC_Variable.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TC_Variable.Anchor = CType(resources.GetObject("TC_Variable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TC_Variable.Appearance = CType(resources.GetObject("TC_Variable.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TC_Variable.BackgroundImage = CType(resources.GetObject("TC_Variable.BackgroundImage"), System.Drawing.Image)
        Me.TC_Variable.Controls.Add(Me.TP_General)
        Me.TC_Variable.Controls.Add(Me.TP_Alarmas)
        Me.TC_Variable.Controls.Add(Me.TP_FrecCt)
        Me.TC_Variable.Dock = CType(resources.GetObject("TC_Variable.Dock"), System.Windows.Forms.DockStyle)
        Me.TC_Variable.Enabled = CType(resources.GetObject("TC_Variable.Enabled"), Boolean)
        Me.TC_Variable.Font = CType(resources.GetObject("TC_Variable.Font"), System.Drawing.Font)
        Me.TC_Variable.ImeMode = CType(resources.GetObject("TC_Variable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TC_Variable.ItemSize = CType(resources.GetObject("TC_Variable.ItemSize"), System.Drawing.Size)
        Me.TC_Variable.Location = CType(resources.GetObject("TC_Variable.Location"), System.Drawing.Point)
        Me.TC_Variable.Name = "TC_Variable"
        Me.TC_Variable.Padding = CType(resources.GetObject("TC_Variable.Padding"), System.Drawing.Point)
        Me.TC_Variable.RightToLeft = CType(resources.GetObject("TC_Variable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TC_Variable.SelectedIndex = 0
        Me.TC_Variable.ShowToolTips = CType(resources.GetObject("TC_Variable.ShowToolTips"), Boolean)
        Me.TC_Variable.Size = CType(resources.GetObject("TC_Variable.Size"), System.Drawing.Size)
        Me.TC_Variable.TabIndex = CType(resources.GetObject("TC_Variable.TabIndex"), Integer)
        Me.TC_Variable.Text = resources.GetString("TC_Variable.Text")
        Me.TC_Variable.Visible = CType(resources.GetObject("TC_Variable.Visible"), Boolean)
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
        Me.TP_General.Controls.Add(Me.TB_Nombre)
        Me.TP_General.Controls.Add(Me.L_Nombre)
        Me.TP_General.Controls.Add(Me.GB_Rpm)
        Me.TP_General.Controls.Add(Me.L_Numero)
        Me.TP_General.Controls.Add(Me.NB_Numero)
        Me.TP_General.Controls.Add(Me.CB_Direccion)
        Me.TP_General.Controls.Add(Me.L_Direccion)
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
        'GB_Rpm
        '
        Me.GB_Rpm.AccessibleDescription = resources.GetString("GB_Rpm.AccessibleDescription")
        Me.GB_Rpm.AccessibleName = resources.GetString("GB_Rpm.AccessibleName")
        Me.GB_Rpm.Anchor = CType(resources.GetObject("GB_Rpm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Rpm.BackgroundImage = CType(resources.GetObject("GB_Rpm.BackgroundImage"), System.Drawing.Image)
        Me.GB_Rpm.Controls.Add(Me.RB_RpmVariable)
        Me.GB_Rpm.Controls.Add(Me.L_RpmFija)
        Me.GB_Rpm.Controls.Add(Me.NB_RpmFija)
        Me.GB_Rpm.Controls.Add(Me.RB_RpmFija)
        Me.GB_Rpm.Controls.Add(Me.RB_SinRpm)
        Me.GB_Rpm.Controls.Add(Me.NB_FactorRPMNum)
        Me.GB_Rpm.Controls.Add(Me.L_FactorRPMDen)
        Me.GB_Rpm.Controls.Add(Me.L_FactorRPMNum)
        Me.GB_Rpm.Controls.Add(Me.NB_FactorRPMDen)
        Me.GB_Rpm.Controls.Add(Me.CB_Rpm)
        Me.GB_Rpm.Controls.Add(Me.L_RpmEntrada)
        Me.GB_Rpm.Dock = CType(resources.GetObject("GB_Rpm.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Rpm.Enabled = CType(resources.GetObject("GB_Rpm.Enabled"), Boolean)
        Me.GB_Rpm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Rpm.Font = CType(resources.GetObject("GB_Rpm.Font"), System.Drawing.Font)
        Me.GB_Rpm.ImeMode = CType(resources.GetObject("GB_Rpm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Rpm.Location = CType(resources.GetObject("GB_Rpm.Location"), System.Drawing.Point)
        Me.GB_Rpm.Name = "GB_Rpm"
        Me.GB_Rpm.RightToLeft = CType(resources.GetObject("GB_Rpm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Rpm.Size = CType(resources.GetObject("GB_Rpm.Size"), System.Drawing.Size)
        Me.GB_Rpm.TabIndex = CType(resources.GetObject("GB_Rpm.TabIndex"), Integer)
        Me.GB_Rpm.TabStop = False
        Me.GB_Rpm.Text = resources.GetString("GB_Rpm.Text")
        Me.GB_Rpm.Visible = CType(resources.GetObject("GB_Rpm.Visible"), Boolean)
        '
        'RB_RpmVariable
        '
        Me.RB_RpmVariable.AccessibleDescription = resources.GetString("RB_RpmVariable.AccessibleDescription")
        Me.RB_RpmVariable.AccessibleName = resources.GetString("RB_RpmVariable.AccessibleName")
        Me.RB_RpmVariable.Anchor = CType(resources.GetObject("RB_RpmVariable.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_RpmVariable.Appearance = CType(resources.GetObject("RB_RpmVariable.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_RpmVariable.BackgroundImage = CType(resources.GetObject("RB_RpmVariable.BackgroundImage"), System.Drawing.Image)
        Me.RB_RpmVariable.CheckAlign = CType(resources.GetObject("RB_RpmVariable.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_RpmVariable.Dock = CType(resources.GetObject("RB_RpmVariable.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_RpmVariable.Enabled = CType(resources.GetObject("RB_RpmVariable.Enabled"), Boolean)
        Me.RB_RpmVariable.FlatStyle = CType(resources.GetObject("RB_RpmVariable.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_RpmVariable.Font = CType(resources.GetObject("RB_RpmVariable.Font"), System.Drawing.Font)
        Me.RB_RpmVariable.Image = CType(resources.GetObject("RB_RpmVariable.Image"), System.Drawing.Image)
        Me.RB_RpmVariable.ImageAlign = CType(resources.GetObject("RB_RpmVariable.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_RpmVariable.ImageIndex = CType(resources.GetObject("RB_RpmVariable.ImageIndex"), Integer)
        Me.RB_RpmVariable.ImeMode = CType(resources.GetObject("RB_RpmVariable.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_RpmVariable.Location = CType(resources.GetObject("RB_RpmVariable.Location"), System.Drawing.Point)
        Me.RB_RpmVariable.Name = "RB_RpmVariable"
        Me.RB_RpmVariable.RightToLeft = CType(resources.GetObject("RB_RpmVariable.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_RpmVariable.Size = CType(resources.GetObject("RB_RpmVariable.Size"), System.Drawing.Size)
        Me.RB_RpmVariable.TabIndex = CType(resources.GetObject("RB_RpmVariable.TabIndex"), Integer)
        Me.RB_RpmVariable.Text = resources.GetString("RB_RpmVariable.Text")
        Me.RB_RpmVariable.TextAlign = CType(resources.GetObject("RB_RpmVariable.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_RpmVariable.Visible = CType(resources.GetObject("RB_RpmVariable.Visible"), Boolean)
        '
        'L_RpmFija
        '
        Me.L_RpmFija.AccessibleDescription = resources.GetString("L_RpmFija.AccessibleDescription")
        Me.L_RpmFija.AccessibleName = resources.GetString("L_RpmFija.AccessibleName")
        Me.L_RpmFija.Anchor = CType(resources.GetObject("L_RpmFija.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_RpmFija.AutoSize = CType(resources.GetObject("L_RpmFija.AutoSize"), Boolean)
        Me.L_RpmFija.Dock = CType(resources.GetObject("L_RpmFija.Dock"), System.Windows.Forms.DockStyle)
        Me.L_RpmFija.Enabled = CType(resources.GetObject("L_RpmFija.Enabled"), Boolean)
        Me.L_RpmFija.Font = CType(resources.GetObject("L_RpmFija.Font"), System.Drawing.Font)
        Me.L_RpmFija.Image = CType(resources.GetObject("L_RpmFija.Image"), System.Drawing.Image)
        Me.L_RpmFija.ImageAlign = CType(resources.GetObject("L_RpmFija.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmFija.ImageIndex = CType(resources.GetObject("L_RpmFija.ImageIndex"), Integer)
        Me.L_RpmFija.ImeMode = CType(resources.GetObject("L_RpmFija.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_RpmFija.Location = CType(resources.GetObject("L_RpmFija.Location"), System.Drawing.Point)
        Me.L_RpmFija.Name = "L_RpmFija"
        Me.L_RpmFija.RightToLeft = CType(resources.GetObject("L_RpmFija.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_RpmFija.Size = CType(resources.GetObject("L_RpmFija.Size"), System.Drawing.Size)
        Me.L_RpmFija.TabIndex = CType(resources.GetObject("L_RpmFija.TabIndex"), Integer)
        Me.L_RpmFija.Text = resources.GetString("L_RpmFija.Text")
        Me.L_RpmFija.TextAlign = CType(resources.GetObject("L_RpmFija.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmFija.Visible = CType(resources.GetObject("L_RpmFija.Visible"), Boolean)
        '
        'NB_RpmFija
        '
        Me.NB_RpmFija.AccessibleDescription = resources.GetString("NB_RpmFija.AccessibleDescription")
        Me.NB_RpmFija.AccessibleName = resources.GetString("NB_RpmFija.AccessibleName")
        Me.NB_RpmFija.Anchor = CType(resources.GetObject("NB_RpmFija.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_RpmFija.AutoSize = CType(resources.GetObject("NB_RpmFija.AutoSize"), Boolean)
        Me.NB_RpmFija.BackgroundImage = CType(resources.GetObject("NB_RpmFija.BackgroundImage"), System.Drawing.Image)
        Me.NB_RpmFija.DecimalPlaces = 0
        Me.NB_RpmFija.DigitosSig = 4
        Me.NB_RpmFija.DigitosSigEnable = False
        Me.NB_RpmFija.Dock = CType(resources.GetObject("NB_RpmFija.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_RpmFija.Enabled = CType(resources.GetObject("NB_RpmFija.Enabled"), Boolean)
        Me.NB_RpmFija.Font = CType(resources.GetObject("NB_RpmFija.Font"), System.Drawing.Font)
        Me.NB_RpmFija.ImeMode = CType(resources.GetObject("NB_RpmFija.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_RpmFija.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RpmFija.Location = CType(resources.GetObject("NB_RpmFija.Location"), System.Drawing.Point)
        Me.NB_RpmFija.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NB_RpmFija.MaxLength = CType(resources.GetObject("NB_RpmFija.MaxLength"), Integer)
        Me.NB_RpmFija.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RpmFija.Multiline = CType(resources.GetObject("NB_RpmFija.Multiline"), Boolean)
        Me.NB_RpmFija.Name = "NB_RpmFija"
        Me.NB_RpmFija.NullEnable = False
        Me.NB_RpmFija.NullText = resources.GetString("NB_RpmFija.NullText")
        Me.NB_RpmFija.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_RpmFija.PasswordChar = CType(resources.GetObject("NB_RpmFija.PasswordChar"), Char)
        Me.NB_RpmFija.RightToLeft = CType(resources.GetObject("NB_RpmFija.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_RpmFija.ScrollBars = CType(resources.GetObject("NB_RpmFija.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_RpmFija.Size = CType(resources.GetObject("NB_RpmFija.Size"), System.Drawing.Size)
        Me.NB_RpmFija.TabIndex = CType(resources.GetObject("NB_RpmFija.TabIndex"), Integer)
        Me.NB_RpmFija.Text = resources.GetString("NB_RpmFija.Text")
        Me.NB_RpmFija.TextAlign = CType(resources.GetObject("NB_RpmFija.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_RpmFija.UpDownEnable = True
        Me.NB_RpmFija.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_RpmFija.Visible = CType(resources.GetObject("NB_RpmFija.Visible"), Boolean)
        Me.NB_RpmFija.WordWrap = CType(resources.GetObject("NB_RpmFija.WordWrap"), Boolean)
        '
        'RB_RpmFija
        '
        Me.RB_RpmFija.AccessibleDescription = resources.GetString("RB_RpmFija.AccessibleDescription")
        Me.RB_RpmFija.AccessibleName = resources.GetString("RB_RpmFija.AccessibleName")
        Me.RB_RpmFija.Anchor = CType(resources.GetObject("RB_RpmFija.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_RpmFija.Appearance = CType(resources.GetObject("RB_RpmFija.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_RpmFija.BackgroundImage = CType(resources.GetObject("RB_RpmFija.BackgroundImage"), System.Drawing.Image)
        Me.RB_RpmFija.CheckAlign = CType(resources.GetObject("RB_RpmFija.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_RpmFija.Dock = CType(resources.GetObject("RB_RpmFija.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_RpmFija.Enabled = CType(resources.GetObject("RB_RpmFija.Enabled"), Boolean)
        Me.RB_RpmFija.FlatStyle = CType(resources.GetObject("RB_RpmFija.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_RpmFija.Font = CType(resources.GetObject("RB_RpmFija.Font"), System.Drawing.Font)
        Me.RB_RpmFija.Image = CType(resources.GetObject("RB_RpmFija.Image"), System.Drawing.Image)
        Me.RB_RpmFija.ImageAlign = CType(resources.GetObject("RB_RpmFija.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_RpmFija.ImageIndex = CType(resources.GetObject("RB_RpmFija.ImageIndex"), Integer)
        Me.RB_RpmFija.ImeMode = CType(resources.GetObject("RB_RpmFija.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_RpmFija.Location = CType(resources.GetObject("RB_RpmFija.Location"), System.Drawing.Point)
        Me.RB_RpmFija.Name = "RB_RpmFija"
        Me.RB_RpmFija.RightToLeft = CType(resources.GetObject("RB_RpmFija.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_RpmFija.Size = CType(resources.GetObject("RB_RpmFija.Size"), System.Drawing.Size)
        Me.RB_RpmFija.TabIndex = CType(resources.GetObject("RB_RpmFija.TabIndex"), Integer)
        Me.RB_RpmFija.Text = resources.GetString("RB_RpmFija.Text")
        Me.RB_RpmFija.TextAlign = CType(resources.GetObject("RB_RpmFija.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_RpmFija.Visible = CType(resources.GetObject("RB_RpmFija.Visible"), Boolean)
        '
        'RB_SinRpm
        '
        Me.RB_SinRpm.AccessibleDescription = resources.GetString("RB_SinRpm.AccessibleDescription")
        Me.RB_SinRpm.AccessibleName = resources.GetString("RB_SinRpm.AccessibleName")
        Me.RB_SinRpm.Anchor = CType(resources.GetObject("RB_SinRpm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_SinRpm.Appearance = CType(resources.GetObject("RB_SinRpm.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_SinRpm.BackgroundImage = CType(resources.GetObject("RB_SinRpm.BackgroundImage"), System.Drawing.Image)
        Me.RB_SinRpm.CheckAlign = CType(resources.GetObject("RB_SinRpm.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_SinRpm.Dock = CType(resources.GetObject("RB_SinRpm.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_SinRpm.Enabled = CType(resources.GetObject("RB_SinRpm.Enabled"), Boolean)
        Me.RB_SinRpm.FlatStyle = CType(resources.GetObject("RB_SinRpm.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_SinRpm.Font = CType(resources.GetObject("RB_SinRpm.Font"), System.Drawing.Font)
        Me.RB_SinRpm.Image = CType(resources.GetObject("RB_SinRpm.Image"), System.Drawing.Image)
        Me.RB_SinRpm.ImageAlign = CType(resources.GetObject("RB_SinRpm.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_SinRpm.ImageIndex = CType(resources.GetObject("RB_SinRpm.ImageIndex"), Integer)
        Me.RB_SinRpm.ImeMode = CType(resources.GetObject("RB_SinRpm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_SinRpm.Location = CType(resources.GetObject("RB_SinRpm.Location"), System.Drawing.Point)
        Me.RB_SinRpm.Name = "RB_SinRpm"
        Me.RB_SinRpm.RightToLeft = CType(resources.GetObject("RB_SinRpm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_SinRpm.Size = CType(resources.GetObject("RB_SinRpm.Size"), System.Drawing.Size)
        Me.RB_SinRpm.TabIndex = CType(resources.GetObject("RB_SinRpm.TabIndex"), Integer)
        Me.RB_SinRpm.Text = resources.GetString("RB_SinRpm.Text")
        Me.RB_SinRpm.TextAlign = CType(resources.GetObject("RB_SinRpm.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_SinRpm.Visible = CType(resources.GetObject("RB_SinRpm.Visible"), Boolean)
        '
        'NB_FactorRPMNum
        '
        Me.NB_FactorRPMNum.AccessibleDescription = resources.GetString("NB_FactorRPMNum.AccessibleDescription")
        Me.NB_FactorRPMNum.AccessibleName = resources.GetString("NB_FactorRPMNum.AccessibleName")
        Me.NB_FactorRPMNum.Anchor = CType(resources.GetObject("NB_FactorRPMNum.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_FactorRPMNum.AutoSize = CType(resources.GetObject("NB_FactorRPMNum.AutoSize"), Boolean)
        Me.NB_FactorRPMNum.BackgroundImage = CType(resources.GetObject("NB_FactorRPMNum.BackgroundImage"), System.Drawing.Image)
        Me.NB_FactorRPMNum.DecimalPlaces = 3
        Me.NB_FactorRPMNum.DigitosSig = 4
        Me.NB_FactorRPMNum.DigitosSigEnable = False
        Me.NB_FactorRPMNum.Dock = CType(resources.GetObject("NB_FactorRPMNum.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_FactorRPMNum.Enabled = CType(resources.GetObject("NB_FactorRPMNum.Enabled"), Boolean)
        Me.NB_FactorRPMNum.Font = CType(resources.GetObject("NB_FactorRPMNum.Font"), System.Drawing.Font)
        Me.NB_FactorRPMNum.ImeMode = CType(resources.GetObject("NB_FactorRPMNum.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_FactorRPMNum.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_FactorRPMNum.Location = CType(resources.GetObject("NB_FactorRPMNum.Location"), System.Drawing.Point)
        Me.NB_FactorRPMNum.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NB_FactorRPMNum.MaxLength = CType(resources.GetObject("NB_FactorRPMNum.MaxLength"), Integer)
        Me.NB_FactorRPMNum.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NB_FactorRPMNum.Multiline = CType(resources.GetObject("NB_FactorRPMNum.Multiline"), Boolean)
        Me.NB_FactorRPMNum.Name = "NB_FactorRPMNum"
        Me.NB_FactorRPMNum.NullEnable = False
        Me.NB_FactorRPMNum.NullText = resources.GetString("NB_FactorRPMNum.NullText")
        Me.NB_FactorRPMNum.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_FactorRPMNum.PasswordChar = CType(resources.GetObject("NB_FactorRPMNum.PasswordChar"), Char)
        Me.NB_FactorRPMNum.RightToLeft = CType(resources.GetObject("NB_FactorRPMNum.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_FactorRPMNum.ScrollBars = CType(resources.GetObject("NB_FactorRPMNum.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_FactorRPMNum.Size = CType(resources.GetObject("NB_FactorRPMNum.Size"), System.Drawing.Size)
        Me.NB_FactorRPMNum.TabIndex = CType(resources.GetObject("NB_FactorRPMNum.TabIndex"), Integer)
        Me.NB_FactorRPMNum.Text = resources.GetString("NB_FactorRPMNum.Text")
        Me.NB_FactorRPMNum.TextAlign = CType(resources.GetObject("NB_FactorRPMNum.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_FactorRPMNum.UpDownEnable = True
        Me.NB_FactorRPMNum.Value = New Decimal(New Integer() {1000, 0, 0, 196608})
        Me.NB_FactorRPMNum.Visible = CType(resources.GetObject("NB_FactorRPMNum.Visible"), Boolean)
        Me.NB_FactorRPMNum.WordWrap = CType(resources.GetObject("NB_FactorRPMNum.WordWrap"), Boolean)
        '
        'L_FactorRPMDen
        '
        Me.L_FactorRPMDen.AccessibleDescription = resources.GetString("L_FactorRPMDen.AccessibleDescription")
        Me.L_FactorRPMDen.AccessibleName = resources.GetString("L_FactorRPMDen.AccessibleName")
        Me.L_FactorRPMDen.Anchor = CType(resources.GetObject("L_FactorRPMDen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FactorRPMDen.AutoSize = CType(resources.GetObject("L_FactorRPMDen.AutoSize"), Boolean)
        Me.L_FactorRPMDen.Dock = CType(resources.GetObject("L_FactorRPMDen.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FactorRPMDen.Enabled = CType(resources.GetObject("L_FactorRPMDen.Enabled"), Boolean)
        Me.L_FactorRPMDen.Font = CType(resources.GetObject("L_FactorRPMDen.Font"), System.Drawing.Font)
        Me.L_FactorRPMDen.Image = CType(resources.GetObject("L_FactorRPMDen.Image"), System.Drawing.Image)
        Me.L_FactorRPMDen.ImageAlign = CType(resources.GetObject("L_FactorRPMDen.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FactorRPMDen.ImageIndex = CType(resources.GetObject("L_FactorRPMDen.ImageIndex"), Integer)
        Me.L_FactorRPMDen.ImeMode = CType(resources.GetObject("L_FactorRPMDen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FactorRPMDen.Location = CType(resources.GetObject("L_FactorRPMDen.Location"), System.Drawing.Point)
        Me.L_FactorRPMDen.Name = "L_FactorRPMDen"
        Me.L_FactorRPMDen.RightToLeft = CType(resources.GetObject("L_FactorRPMDen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FactorRPMDen.Size = CType(resources.GetObject("L_FactorRPMDen.Size"), System.Drawing.Size)
        Me.L_FactorRPMDen.TabIndex = CType(resources.GetObject("L_FactorRPMDen.TabIndex"), Integer)
        Me.L_FactorRPMDen.Text = resources.GetString("L_FactorRPMDen.Text")
        Me.L_FactorRPMDen.TextAlign = CType(resources.GetObject("L_FactorRPMDen.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FactorRPMDen.Visible = CType(resources.GetObject("L_FactorRPMDen.Visible"), Boolean)
        '
        'L_FactorRPMNum
        '
        Me.L_FactorRPMNum.AccessibleDescription = resources.GetString("L_FactorRPMNum.AccessibleDescription")
        Me.L_FactorRPMNum.AccessibleName = resources.GetString("L_FactorRPMNum.AccessibleName")
        Me.L_FactorRPMNum.Anchor = CType(resources.GetObject("L_FactorRPMNum.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_FactorRPMNum.AutoSize = CType(resources.GetObject("L_FactorRPMNum.AutoSize"), Boolean)
        Me.L_FactorRPMNum.Dock = CType(resources.GetObject("L_FactorRPMNum.Dock"), System.Windows.Forms.DockStyle)
        Me.L_FactorRPMNum.Enabled = CType(resources.GetObject("L_FactorRPMNum.Enabled"), Boolean)
        Me.L_FactorRPMNum.Font = CType(resources.GetObject("L_FactorRPMNum.Font"), System.Drawing.Font)
        Me.L_FactorRPMNum.Image = CType(resources.GetObject("L_FactorRPMNum.Image"), System.Drawing.Image)
        Me.L_FactorRPMNum.ImageAlign = CType(resources.GetObject("L_FactorRPMNum.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_FactorRPMNum.ImageIndex = CType(resources.GetObject("L_FactorRPMNum.ImageIndex"), Integer)
        Me.L_FactorRPMNum.ImeMode = CType(resources.GetObject("L_FactorRPMNum.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_FactorRPMNum.Location = CType(resources.GetObject("L_FactorRPMNum.Location"), System.Drawing.Point)
        Me.L_FactorRPMNum.Name = "L_FactorRPMNum"
        Me.L_FactorRPMNum.RightToLeft = CType(resources.GetObject("L_FactorRPMNum.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_FactorRPMNum.Size = CType(resources.GetObject("L_FactorRPMNum.Size"), System.Drawing.Size)
        Me.L_FactorRPMNum.TabIndex = CType(resources.GetObject("L_FactorRPMNum.TabIndex"), Integer)
        Me.L_FactorRPMNum.Text = resources.GetString("L_FactorRPMNum.Text")
        Me.L_FactorRPMNum.TextAlign = CType(resources.GetObject("L_FactorRPMNum.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_FactorRPMNum.Visible = CType(resources.GetObject("L_FactorRPMNum.Visible"), Boolean)
        '
        'NB_FactorRPMDen
        '
        Me.NB_FactorRPMDen.AccessibleDescription = resources.GetString("NB_FactorRPMDen.AccessibleDescription")
        Me.NB_FactorRPMDen.AccessibleName = resources.GetString("NB_FactorRPMDen.AccessibleName")
        Me.NB_FactorRPMDen.Anchor = CType(resources.GetObject("NB_FactorRPMDen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_FactorRPMDen.AutoSize = CType(resources.GetObject("NB_FactorRPMDen.AutoSize"), Boolean)
        Me.NB_FactorRPMDen.BackgroundImage = CType(resources.GetObject("NB_FactorRPMDen.BackgroundImage"), System.Drawing.Image)
        Me.NB_FactorRPMDen.DecimalPlaces = 3
        Me.NB_FactorRPMDen.DigitosSig = 4
        Me.NB_FactorRPMDen.DigitosSigEnable = False
        Me.NB_FactorRPMDen.Dock = CType(resources.GetObject("NB_FactorRPMDen.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_FactorRPMDen.Enabled = CType(resources.GetObject("NB_FactorRPMDen.Enabled"), Boolean)
        Me.NB_FactorRPMDen.Font = CType(resources.GetObject("NB_FactorRPMDen.Font"), System.Drawing.Font)
        Me.NB_FactorRPMDen.ImeMode = CType(resources.GetObject("NB_FactorRPMDen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_FactorRPMDen.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_FactorRPMDen.Location = CType(resources.GetObject("NB_FactorRPMDen.Location"), System.Drawing.Point)
        Me.NB_FactorRPMDen.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NB_FactorRPMDen.MaxLength = CType(resources.GetObject("NB_FactorRPMDen.MaxLength"), Integer)
        Me.NB_FactorRPMDen.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NB_FactorRPMDen.Multiline = CType(resources.GetObject("NB_FactorRPMDen.Multiline"), Boolean)
        Me.NB_FactorRPMDen.Name = "NB_FactorRPMDen"
        Me.NB_FactorRPMDen.NullEnable = False
        Me.NB_FactorRPMDen.NullText = resources.GetString("NB_FactorRPMDen.NullText")
        Me.NB_FactorRPMDen.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_FactorRPMDen.PasswordChar = CType(resources.GetObject("NB_FactorRPMDen.PasswordChar"), Char)
        Me.NB_FactorRPMDen.RightToLeft = CType(resources.GetObject("NB_FactorRPMDen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_FactorRPMDen.ScrollBars = CType(resources.GetObject("NB_FactorRPMDen.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_FactorRPMDen.Size = CType(resources.GetObject("NB_FactorRPMDen.Size"), System.Drawing.Size)
        Me.NB_FactorRPMDen.TabIndex = CType(resources.GetObject("NB_FactorRPMDen.TabIndex"), Integer)
        Me.NB_FactorRPMDen.Text = resources.GetString("NB_FactorRPMDen.Text")
        Me.NB_FactorRPMDen.TextAlign = CType(resources.GetObject("NB_FactorRPMDen.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_FactorRPMDen.UpDownEnable = True
        Me.NB_FactorRPMDen.Value = New Decimal(New Integer() {1000, 0, 0, 196608})
        Me.NB_FactorRPMDen.Visible = CType(resources.GetObject("NB_FactorRPMDen.Visible"), Boolean)
        Me.NB_FactorRPMDen.WordWrap = CType(resources.GetObject("NB_FactorRPMDen.WordWrap"), Boolean)
        '
        'CB_Rpm
        '
        Me.CB_Rpm.AccessibleDescription = resources.GetString("CB_Rpm.AccessibleDescription")
        Me.CB_Rpm.AccessibleName = resources.GetString("CB_Rpm.AccessibleName")
        Me.CB_Rpm.Anchor = CType(resources.GetObject("CB_Rpm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Rpm.BackgroundImage = CType(resources.GetObject("CB_Rpm.BackgroundImage"), System.Drawing.Image)
        Me.CB_Rpm.DisplayMember = "nombre"
        Me.CB_Rpm.Dock = CType(resources.GetObject("CB_Rpm.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Rpm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Rpm.Enabled = CType(resources.GetObject("CB_Rpm.Enabled"), Boolean)
        Me.CB_Rpm.Font = CType(resources.GetObject("CB_Rpm.Font"), System.Drawing.Font)
        Me.CB_Rpm.ImeMode = CType(resources.GetObject("CB_Rpm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Rpm.IntegralHeight = CType(resources.GetObject("CB_Rpm.IntegralHeight"), Boolean)
        Me.CB_Rpm.ItemHeight = CType(resources.GetObject("CB_Rpm.ItemHeight"), Integer)
        Me.CB_Rpm.Location = CType(resources.GetObject("CB_Rpm.Location"), System.Drawing.Point)
        Me.CB_Rpm.MaxDropDownItems = CType(resources.GetObject("CB_Rpm.MaxDropDownItems"), Integer)
        Me.CB_Rpm.MaxLength = CType(resources.GetObject("CB_Rpm.MaxLength"), Integer)
        Me.CB_Rpm.Name = "CB_Rpm"
        Me.CB_Rpm.RightToLeft = CType(resources.GetObject("CB_Rpm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Rpm.Size = CType(resources.GetObject("CB_Rpm.Size"), System.Drawing.Size)
        Me.CB_Rpm.TabIndex = CType(resources.GetObject("CB_Rpm.TabIndex"), Integer)
        Me.CB_Rpm.Text = resources.GetString("CB_Rpm.Text")
        Me.CB_Rpm.Visible = CType(resources.GetObject("CB_Rpm.Visible"), Boolean)
        '
        'L_RpmEntrada
        '
        Me.L_RpmEntrada.AccessibleDescription = resources.GetString("L_RpmEntrada.AccessibleDescription")
        Me.L_RpmEntrada.AccessibleName = resources.GetString("L_RpmEntrada.AccessibleName")
        Me.L_RpmEntrada.Anchor = CType(resources.GetObject("L_RpmEntrada.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_RpmEntrada.AutoSize = CType(resources.GetObject("L_RpmEntrada.AutoSize"), Boolean)
        Me.L_RpmEntrada.Dock = CType(resources.GetObject("L_RpmEntrada.Dock"), System.Windows.Forms.DockStyle)
        Me.L_RpmEntrada.Enabled = CType(resources.GetObject("L_RpmEntrada.Enabled"), Boolean)
        Me.L_RpmEntrada.Font = CType(resources.GetObject("L_RpmEntrada.Font"), System.Drawing.Font)
        Me.L_RpmEntrada.Image = CType(resources.GetObject("L_RpmEntrada.Image"), System.Drawing.Image)
        Me.L_RpmEntrada.ImageAlign = CType(resources.GetObject("L_RpmEntrada.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmEntrada.ImageIndex = CType(resources.GetObject("L_RpmEntrada.ImageIndex"), Integer)
        Me.L_RpmEntrada.ImeMode = CType(resources.GetObject("L_RpmEntrada.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_RpmEntrada.Location = CType(resources.GetObject("L_RpmEntrada.Location"), System.Drawing.Point)
        Me.L_RpmEntrada.Name = "L_RpmEntrada"
        Me.L_RpmEntrada.RightToLeft = CType(resources.GetObject("L_RpmEntrada.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_RpmEntrada.Size = CType(resources.GetObject("L_RpmEntrada.Size"), System.Drawing.Size)
        Me.L_RpmEntrada.TabIndex = CType(resources.GetObject("L_RpmEntrada.TabIndex"), Integer)
        Me.L_RpmEntrada.Text = resources.GetString("L_RpmEntrada.Text")
        Me.L_RpmEntrada.TextAlign = CType(resources.GetObject("L_RpmEntrada.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_RpmEntrada.Visible = CType(resources.GetObject("L_RpmEntrada.Visible"), Boolean)
        '
        'L_Numero
        '
        Me.L_Numero.AccessibleDescription = resources.GetString("L_Numero.AccessibleDescription")
        Me.L_Numero.AccessibleName = resources.GetString("L_Numero.AccessibleName")
        Me.L_Numero.Anchor = CType(resources.GetObject("L_Numero.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Numero.AutoSize = CType(resources.GetObject("L_Numero.AutoSize"), Boolean)
        Me.L_Numero.Dock = CType(resources.GetObject("L_Numero.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Numero.Enabled = CType(resources.GetObject("L_Numero.Enabled"), Boolean)
        Me.L_Numero.Font = CType(resources.GetObject("L_Numero.Font"), System.Drawing.Font)
        Me.L_Numero.Image = CType(resources.GetObject("L_Numero.Image"), System.Drawing.Image)
        Me.L_Numero.ImageAlign = CType(resources.GetObject("L_Numero.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Numero.ImageIndex = CType(resources.GetObject("L_Numero.ImageIndex"), Integer)
        Me.L_Numero.ImeMode = CType(resources.GetObject("L_Numero.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Numero.Location = CType(resources.GetObject("L_Numero.Location"), System.Drawing.Point)
        Me.L_Numero.Name = "L_Numero"
        Me.L_Numero.RightToLeft = CType(resources.GetObject("L_Numero.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Numero.Size = CType(resources.GetObject("L_Numero.Size"), System.Drawing.Size)
        Me.L_Numero.TabIndex = CType(resources.GetObject("L_Numero.TabIndex"), Integer)
        Me.L_Numero.Text = resources.GetString("L_Numero.Text")
        Me.L_Numero.TextAlign = CType(resources.GetObject("L_Numero.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Numero.Visible = CType(resources.GetObject("L_Numero.Visible"), Boolean)
        '
        'NB_Numero
        '
        Me.NB_Numero.AccessibleDescription = resources.GetString("NB_Numero.AccessibleDescription")
        Me.NB_Numero.AccessibleName = resources.GetString("NB_Numero.AccessibleName")
        Me.NB_Numero.Anchor = CType(resources.GetObject("NB_Numero.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NB_Numero.AutoSize = CType(resources.GetObject("NB_Numero.AutoSize"), Boolean)
        Me.NB_Numero.BackgroundImage = CType(resources.GetObject("NB_Numero.BackgroundImage"), System.Drawing.Image)
        Me.NB_Numero.DecimalPlaces = 0
        Me.NB_Numero.DigitosSig = 4
        Me.NB_Numero.DigitosSigEnable = False
        Me.NB_Numero.Dock = CType(resources.GetObject("NB_Numero.Dock"), System.Windows.Forms.DockStyle)
        Me.NB_Numero.Enabled = CType(resources.GetObject("NB_Numero.Enabled"), Boolean)
        Me.NB_Numero.Font = CType(resources.GetObject("NB_Numero.Font"), System.Drawing.Font)
        Me.NB_Numero.ImeMode = CType(resources.GetObject("NB_Numero.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NB_Numero.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Numero.Location = CType(resources.GetObject("NB_Numero.Location"), System.Drawing.Point)
        Me.NB_Numero.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NB_Numero.MaxLength = CType(resources.GetObject("NB_Numero.MaxLength"), Integer)
        Me.NB_Numero.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Numero.Multiline = CType(resources.GetObject("NB_Numero.Multiline"), Boolean)
        Me.NB_Numero.Name = "NB_Numero"
        Me.NB_Numero.NullEnable = False
        Me.NB_Numero.NullText = resources.GetString("NB_Numero.NullText")
        Me.NB_Numero.NullValue = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NB_Numero.PasswordChar = CType(resources.GetObject("NB_Numero.PasswordChar"), Char)
        Me.NB_Numero.RightToLeft = CType(resources.GetObject("NB_Numero.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NB_Numero.ScrollBars = CType(resources.GetObject("NB_Numero.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NB_Numero.Size = CType(resources.GetObject("NB_Numero.Size"), System.Drawing.Size)
        Me.NB_Numero.TabIndex = CType(resources.GetObject("NB_Numero.TabIndex"), Integer)
        Me.NB_Numero.Text = resources.GetString("NB_Numero.Text")
        Me.NB_Numero.TextAlign = CType(resources.GetObject("NB_Numero.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NB_Numero.UpDownEnable = True
        Me.NB_Numero.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NB_Numero.Visible = CType(resources.GetObject("NB_Numero.Visible"), Boolean)
        Me.NB_Numero.WordWrap = CType(resources.GetObject("NB_Numero.WordWrap"), Boolean)
        '
        'CB_Direccion
        '
        Me.CB_Direccion.AccessibleDescription = resources.GetString("CB_Direccion.AccessibleDescription")
        Me.CB_Direccion.AccessibleName = resources.GetString("CB_Direccion.AccessibleName")
        Me.CB_Direccion.Anchor = CType(resources.GetObject("CB_Direccion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Direccion.BackgroundImage = CType(resources.GetObject("CB_Direccion.BackgroundImage"), System.Drawing.Image)
        Me.CB_Direccion.DisplayMember = "Nombre"
        Me.CB_Direccion.Dock = CType(resources.GetObject("CB_Direccion.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Direccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Direccion.Enabled = CType(resources.GetObject("CB_Direccion.Enabled"), Boolean)
        Me.CB_Direccion.Font = CType(resources.GetObject("CB_Direccion.Font"), System.Drawing.Font)
        Me.CB_Direccion.ImeMode = CType(resources.GetObject("CB_Direccion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Direccion.IntegralHeight = CType(resources.GetObject("CB_Direccion.IntegralHeight"), Boolean)
        Me.CB_Direccion.ItemHeight = CType(resources.GetObject("CB_Direccion.ItemHeight"), Integer)
        Me.CB_Direccion.Items.AddRange(New Object() {resources.GetString("CB_Direccion.Items"), resources.GetString("CB_Direccion.Items1"), resources.GetString("CB_Direccion.Items2")})
        Me.CB_Direccion.Location = CType(resources.GetObject("CB_Direccion.Location"), System.Drawing.Point)
        Me.CB_Direccion.MaxDropDownItems = CType(resources.GetObject("CB_Direccion.MaxDropDownItems"), Integer)
        Me.CB_Direccion.MaxLength = CType(resources.GetObject("CB_Direccion.MaxLength"), Integer)
        Me.CB_Direccion.Name = "CB_Direccion"
        Me.CB_Direccion.RightToLeft = CType(resources.GetObject("CB_Direccion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Direccion.Size = CType(resources.GetObject("CB_Direccion.Size"), System.Drawing.Size)
        Me.CB_Direccion.TabIndex = CType(resources.GetObject("CB_Direccion.TabIndex"), Integer)
        Me.CB_Direccion.Text = resources.GetString("CB_Direccion.Text")
        Me.CB_Direccion.Visible = CType(resources.GetObject("CB_Direccion.Visible"), Boolean)
        '
        'L_Direccion
        '
        Me.L_Direccion.AccessibleDescription = resources.GetString("L_Direccion.AccessibleDescription")
        Me.L_Direccion.AccessibleName = resources.GetString("L_Direccion.AccessibleName")
        Me.L_Direccion.Anchor = CType(resources.GetObject("L_Direccion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Direccion.AutoSize = CType(resources.GetObject("L_Direccion.AutoSize"), Boolean)
        Me.L_Direccion.Dock = CType(resources.GetObject("L_Direccion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Direccion.Enabled = CType(resources.GetObject("L_Direccion.Enabled"), Boolean)
        Me.L_Direccion.Font = CType(resources.GetObject("L_Direccion.Font"), System.Drawing.Font)
        Me.L_Direccion.Image = CType(resources.GetObject("L_Direccion.Image"), System.Drawing.Image)
        Me.L_Direccion.ImageAlign = CType(resources.GetObject("L_Direccion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Direccion.ImageIndex = CType(resources.GetObject("L_Direccion.ImageIndex"), Integer)
        Me.L_Direccion.ImeMode = CType(resources.GetObject("L_Direccion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Direccion.Location = CType(resources.GetObject("L_Direccion.Location"), System.Drawing.Point)
        Me.L_Direccion.Name = "L_Direccion"
        Me.L_Direccion.RightToLeft = CType(resources.GetObject("L_Direccion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Direccion.Size = CType(resources.GetObject("L_Direccion.Size"), System.Drawing.Size)
        Me.L_Direccion.TabIndex = CType(resources.GetObject("L_Direccion.TabIndex"), Integer)
        Me.L_Direccion.Text = resources.GetString("L_Direccion.Text")
        Me.L_Direccion.TextAlign = CType(resources.GetObject("L_Direccion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Direccion.Visible = CType(resources.GetObject("L_Direccion.Visible"), Boolean)
        '
        'TP_Alarmas
        '
        Me.TP_Alarmas.AccessibleDescription = resources.GetString("TP_Alarmas.AccessibleDescription")
        Me.TP_Alarmas.AccessibleName = resources.GetString("TP_Alarmas.AccessibleName")
        Me.TP_Alarmas.Anchor = CType(resources.GetObject("TP_Alarmas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_Alarmas.AutoScroll = CType(resources.GetObject("TP_Alarmas.AutoScroll"), Boolean)
        Me.TP_Alarmas.AutoScrollMargin = CType(resources.GetObject("TP_Alarmas.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_Alarmas.AutoScrollMinSize = CType(resources.GetObject("TP_Alarmas.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_Alarmas.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TP_Alarmas.BackgroundImage = CType(resources.GetObject("TP_Alarmas.BackgroundImage"), System.Drawing.Image)
        Me.TP_Alarmas.Controls.Add(Me.LV_Variables)
        Me.TP_Alarmas.Dock = CType(resources.GetObject("TP_Alarmas.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_Alarmas.Enabled = CType(resources.GetObject("TP_Alarmas.Enabled"), Boolean)
        Me.TP_Alarmas.Font = CType(resources.GetObject("TP_Alarmas.Font"), System.Drawing.Font)
        Me.TP_Alarmas.ImageIndex = CType(resources.GetObject("TP_Alarmas.ImageIndex"), Integer)
        Me.TP_Alarmas.ImeMode = CType(resources.GetObject("TP_Alarmas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_Alarmas.Location = CType(resources.GetObject("TP_Alarmas.Location"), System.Drawing.Point)
        Me.TP_Alarmas.Name = "TP_Alarmas"
        Me.TP_Alarmas.RightToLeft = CType(resources.GetObject("TP_Alarmas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_Alarmas.Size = CType(resources.GetObject("TP_Alarmas.Size"), System.Drawing.Size)
        Me.TP_Alarmas.TabIndex = CType(resources.GetObject("TP_Alarmas.TabIndex"), Integer)
        Me.TP_Alarmas.Text = resources.GetString("TP_Alarmas.Text")
        Me.TP_Alarmas.ToolTipText = resources.GetString("TP_Alarmas.ToolTipText")
        Me.TP_Alarmas.Visible = CType(resources.GetObject("TP_Alarmas.Visible"), Boolean)
        '
        'LV_Variables
        '
        Me.LV_Variables.AccessibleDescription = resources.GetString("LV_Variables.AccessibleDescription")
        Me.LV_Variables.AccessibleName = resources.GetString("LV_Variables.AccessibleName")
        Me.LV_Variables.Alignment = CType(resources.GetObject("LV_Variables.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Variables.Anchor = CType(resources.GetObject("LV_Variables.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Variables.BackgroundImage = CType(resources.GetObject("LV_Variables.BackgroundImage"), System.Drawing.Image)
        Me.LV_Variables.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Variable, Me.CH_LowLow, Me.CH_Low, Me.CH_High, Me.CH_HighHigh, Me.CH_RangoMin, Me.CH_RangoMax})
        Me.LV_Variables.ContextMenu = Me.CM_VariablesDinamicas
        Me.LV_Variables.Dock = CType(resources.GetObject("LV_Variables.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Variables.Enabled = CType(resources.GetObject("LV_Variables.Enabled"), Boolean)
        Me.LV_Variables.Font = CType(resources.GetObject("LV_Variables.Font"), System.Drawing.Font)
        Me.LV_Variables.FullRowSelect = True
        Me.LV_Variables.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_Variables.ImeMode = CType(resources.GetObject("LV_Variables.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Variables.LabelWrap = CType(resources.GetObject("LV_Variables.LabelWrap"), Boolean)
        Me.LV_Variables.Location = CType(resources.GetObject("LV_Variables.Location"), System.Drawing.Point)
        Me.LV_Variables.MultiSelect = False
        Me.LV_Variables.Name = "LV_Variables"
        Me.LV_Variables.RightToLeft = CType(resources.GetObject("LV_Variables.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Variables.Size = CType(resources.GetObject("LV_Variables.Size"), System.Drawing.Size)
        Me.LV_Variables.TabIndex = CType(resources.GetObject("LV_Variables.TabIndex"), Integer)
        Me.LV_Variables.Text = resources.GetString("LV_Variables.Text")
        Me.LV_Variables.View = System.Windows.Forms.View.Details
        Me.LV_Variables.Visible = CType(resources.GetObject("LV_Variables.Visible"), Boolean)
        '
        'CH_Variable
        '
        Me.CH_Variable.Text = resources.GetString("CH_Variable.Text")
        Me.CH_Variable.TextAlign = CType(resources.GetObject("CH_Variable.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Variable.Width = CType(resources.GetObject("CH_Variable.Width"), Integer)
        '
        'CH_LowLow
        '
        Me.CH_LowLow.Text = resources.GetString("CH_LowLow.Text")
        Me.CH_LowLow.TextAlign = CType(resources.GetObject("CH_LowLow.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_LowLow.Width = CType(resources.GetObject("CH_LowLow.Width"), Integer)
        '
        'CH_Low
        '
        Me.CH_Low.Text = resources.GetString("CH_Low.Text")
        Me.CH_Low.TextAlign = CType(resources.GetObject("CH_Low.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Low.Width = CType(resources.GetObject("CH_Low.Width"), Integer)
        '
        'CH_High
        '
        Me.CH_High.Text = resources.GetString("CH_High.Text")
        Me.CH_High.TextAlign = CType(resources.GetObject("CH_High.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_High.Width = CType(resources.GetObject("CH_High.Width"), Integer)
        '
        'CH_HighHigh
        '
        Me.CH_HighHigh.Text = resources.GetString("CH_HighHigh.Text")
        Me.CH_HighHigh.TextAlign = CType(resources.GetObject("CH_HighHigh.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_HighHigh.Width = CType(resources.GetObject("CH_HighHigh.Width"), Integer)
        '
        'CH_RangoMin
        '
        Me.CH_RangoMin.Text = resources.GetString("CH_RangoMin.Text")
        Me.CH_RangoMin.TextAlign = CType(resources.GetObject("CH_RangoMin.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_RangoMin.Width = CType(resources.GetObject("CH_RangoMin.Width"), Integer)
        '
        'CH_RangoMax
        '
        Me.CH_RangoMax.Text = resources.GetString("CH_RangoMax.Text")
        Me.CH_RangoMax.TextAlign = CType(resources.GetObject("CH_RangoMax.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_RangoMax.Width = CType(resources.GetObject("CH_RangoMax.Width"), Integer)
        '
        'CM_VariablesDinamicas
        '
        Me.CM_VariablesDinamicas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_VDPropiedades})
        Me.CM_VariablesDinamicas.RightToLeft = CType(resources.GetObject("CM_VariablesDinamicas.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_VDPropiedades
        '
        Me.MI_VDPropiedades.Enabled = CType(resources.GetObject("MI_VDPropiedades.Enabled"), Boolean)
        Me.MI_VDPropiedades.Index = 0
        Me.MI_VDPropiedades.Shortcut = CType(resources.GetObject("MI_VDPropiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_VDPropiedades.ShowShortcut = CType(resources.GetObject("MI_VDPropiedades.ShowShortcut"), Boolean)
        Me.MI_VDPropiedades.Text = resources.GetString("MI_VDPropiedades.Text")
        Me.MI_VDPropiedades.Visible = CType(resources.GetObject("MI_VDPropiedades.Visible"), Boolean)
        '
        'TP_FrecCt
        '
        Me.TP_FrecCt.AccessibleDescription = resources.GetString("TP_FrecCt.AccessibleDescription")
        Me.TP_FrecCt.AccessibleName = resources.GetString("TP_FrecCt.AccessibleName")
        Me.TP_FrecCt.Anchor = CType(resources.GetObject("TP_FrecCt.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_FrecCt.AutoScroll = CType(resources.GetObject("TP_FrecCt.AutoScroll"), Boolean)
        Me.TP_FrecCt.AutoScrollMargin = CType(resources.GetObject("TP_FrecCt.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_FrecCt.AutoScrollMinSize = CType(resources.GetObject("TP_FrecCt.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_FrecCt.BackgroundImage = CType(resources.GetObject("TP_FrecCt.BackgroundImage"), System.Drawing.Image)
        Me.TP_FrecCt.Controls.Add(Me.LV_FrecCt)
        Me.TP_FrecCt.Dock = CType(resources.GetObject("TP_FrecCt.Dock"), System.Windows.Forms.DockStyle)
        Me.TP_FrecCt.Enabled = CType(resources.GetObject("TP_FrecCt.Enabled"), Boolean)
        Me.TP_FrecCt.Font = CType(resources.GetObject("TP_FrecCt.Font"), System.Drawing.Font)
        Me.TP_FrecCt.ImageIndex = CType(resources.GetObject("TP_FrecCt.ImageIndex"), Integer)
        Me.TP_FrecCt.ImeMode = CType(resources.GetObject("TP_FrecCt.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TP_FrecCt.Location = CType(resources.GetObject("TP_FrecCt.Location"), System.Drawing.Point)
        Me.TP_FrecCt.Name = "TP_FrecCt"
        Me.TP_FrecCt.RightToLeft = CType(resources.GetObject("TP_FrecCt.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TP_FrecCt.Size = CType(resources.GetObject("TP_FrecCt.Size"), System.Drawing.Size)
        Me.TP_FrecCt.TabIndex = CType(resources.GetObject("TP_FrecCt.TabIndex"), Integer)
        Me.TP_FrecCt.Text = resources.GetString("TP_FrecCt.Text")
        Me.TP_FrecCt.ToolTipText = resources.GetString("TP_FrecCt.ToolTipText")
        Me.TP_FrecCt.Visible = CType(resources.GetObject("TP_FrecCt.Visible"), Boolean)
        '
        'LV_FrecCt
        '
        Me.LV_FrecCt.AccessibleDescription = resources.GetString("LV_FrecCt.AccessibleDescription")
        Me.LV_FrecCt.AccessibleName = resources.GetString("LV_FrecCt.AccessibleName")
        Me.LV_FrecCt.Alignment = CType(resources.GetObject("LV_FrecCt.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_FrecCt.Anchor = CType(resources.GetObject("LV_FrecCt.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_FrecCt.BackgroundImage = CType(resources.GetObject("LV_FrecCt.BackgroundImage"), System.Drawing.Image)
        Me.LV_FrecCt.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Nombre, Me.CH_Frecuencia})
        Me.LV_FrecCt.Dock = CType(resources.GetObject("LV_FrecCt.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_FrecCt.Enabled = CType(resources.GetObject("LV_FrecCt.Enabled"), Boolean)
        Me.LV_FrecCt.Font = CType(resources.GetObject("LV_FrecCt.Font"), System.Drawing.Font)
        Me.LV_FrecCt.FullRowSelect = True
        Me.LV_FrecCt.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_FrecCt.ImeMode = CType(resources.GetObject("LV_FrecCt.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_FrecCt.LabelWrap = CType(resources.GetObject("LV_FrecCt.LabelWrap"), Boolean)
        Me.LV_FrecCt.Location = CType(resources.GetObject("LV_FrecCt.Location"), System.Drawing.Point)
        Me.LV_FrecCt.Name = "LV_FrecCt"
        Me.LV_FrecCt.RightToLeft = CType(resources.GetObject("LV_FrecCt.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_FrecCt.Size = CType(resources.GetObject("LV_FrecCt.Size"), System.Drawing.Size)
        Me.LV_FrecCt.TabIndex = CType(resources.GetObject("LV_FrecCt.TabIndex"), Integer)
        Me.LV_FrecCt.Text = resources.GetString("LV_FrecCt.Text")
        Me.LV_FrecCt.View = System.Windows.Forms.View.Details
        Me.LV_FrecCt.Visible = CType(resources.GetObject("LV_FrecCt.Visible"), Boolean)
        '
        'CH_Nombre
        '
        Me.CH_Nombre.Text = resources.GetString("CH_Nombre.Text")
        Me.CH_Nombre.TextAlign = CType(resources.GetObject("CH_Nombre.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Nombre.Width = CType(resources.GetObject("CH_Nombre.Width"), Integer)
        '
        'CH_Frecuencia
        '
        Me.CH_Frecuencia.Text = resources.GetString("CH_Frecuencia.Text")
        Me.CH_Frecuencia.TextAlign = CType(resources.GetObject("CH_Frecuencia.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Frecuencia.Width = CType(resources.GetObject("CH_Frecuencia.Width"), Integer)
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
        'FormEntPunto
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
        Me.Controls.Add(Me.TC_Variable)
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
        Me.Name = "FormEntPunto"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TC_Variable.ResumeLayout(False)
        Me.TP_General.ResumeLayout(False)
        Me.GB_Rpm.ResumeLayout(False)
        Me.TP_Alarmas.ResumeLayout(False)
        Me.TP_FrecCt.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
