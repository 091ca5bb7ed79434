Option Explicit On 
Option Strict On

Partial Class FormFiltroAlarma
    Inherits System.Windows.Forms.Form

    'Descartar reemplazos del formulario para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private WithEvents GB_FiltroDeAlarma As System.Windows.Forms.GroupBox
    Private WithEvents CB_TipoDeAlarma As System.Windows.Forms.ComboBox
    Private WithEvents CB_Estado As System.Windows.Forms.ComboBox
    Private WithEvents CB_Maquina As System.Windows.Forms.ComboBox
    Private WithEvents L_Tipo As System.Windows.Forms.Label
    Private WithEvents L_Maquina As System.Windows.Forms.Label
    Private WithEvents L_Estado As System.Windows.Forms.Label
    Private WithEvents L_Fecha As System.Windows.Forms.Label
    Private WithEvents CB_Fecha As System.Windows.Forms.ComboBox
    Private WithEvents DTP_HastaDia As System.Windows.Forms.DateTimePicker
    Private WithEvents L_Desde As System.Windows.Forms.Label
    Private WithEvents L_Hasta As System.Windows.Forms.Label
    Private WithEvents DTP_DesdeDia As System.Windows.Forms.DateTimePicker
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Dim resources As New System.Resources.ResourceManager(GetType(FormFiltroAlarma))

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = Me.resources
        Me.GB_FiltroDeAlarma = New System.Windows.Forms.GroupBox
        Me.DTP_HastaDia = New System.Windows.Forms.DateTimePicker
        Me.L_Desde = New System.Windows.Forms.Label
        Me.L_Hasta = New System.Windows.Forms.Label
        Me.DTP_DesdeDia = New System.Windows.Forms.DateTimePicker
        Me.CB_Fecha = New System.Windows.Forms.ComboBox
        Me.L_Fecha = New System.Windows.Forms.Label
        Me.L_Estado = New System.Windows.Forms.Label
        Me.L_Maquina = New System.Windows.Forms.Label
        Me.L_Tipo = New System.Windows.Forms.Label
        Me.CB_Estado = New System.Windows.Forms.ComboBox
        Me.CB_Maquina = New System.Windows.Forms.ComboBox
        Me.CB_TipoDeAlarma = New System.Windows.Forms.ComboBox
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.GB_FiltroDeAlarma.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_FiltroDeAlarma
        '
        Me.GB_FiltroDeAlarma.AccessibleDescription = resources.GetString("GB_FiltroDeAlarma.AccessibleDescription")
        Me.GB_FiltroDeAlarma.AccessibleName = resources.GetString("GB_FiltroDeAlarma.AccessibleName")
        Me.GB_FiltroDeAlarma.Anchor = CType(resources.GetObject("GB_FiltroDeAlarma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_FiltroDeAlarma.BackgroundImage = CType(resources.GetObject("GB_FiltroDeAlarma.BackgroundImage"), System.Drawing.Image)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.DTP_HastaDia)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.L_Desde)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.L_Hasta)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.DTP_DesdeDia)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.CB_Fecha)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.L_Fecha)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.L_Estado)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.L_Maquina)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.L_Tipo)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.CB_Estado)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.CB_Maquina)
        Me.GB_FiltroDeAlarma.Controls.Add(Me.CB_TipoDeAlarma)
        Me.GB_FiltroDeAlarma.Dock = CType(resources.GetObject("GB_FiltroDeAlarma.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_FiltroDeAlarma.Enabled = CType(resources.GetObject("GB_FiltroDeAlarma.Enabled"), Boolean)
        Me.GB_FiltroDeAlarma.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_FiltroDeAlarma.Font = CType(resources.GetObject("GB_FiltroDeAlarma.Font"), System.Drawing.Font)
        Me.GB_FiltroDeAlarma.ImeMode = CType(resources.GetObject("GB_FiltroDeAlarma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_FiltroDeAlarma.Location = CType(resources.GetObject("GB_FiltroDeAlarma.Location"), System.Drawing.Point)
        Me.GB_FiltroDeAlarma.Name = "GB_FiltroDeAlarma"
        Me.GB_FiltroDeAlarma.RightToLeft = CType(resources.GetObject("GB_FiltroDeAlarma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_FiltroDeAlarma.Size = CType(resources.GetObject("GB_FiltroDeAlarma.Size"), System.Drawing.Size)
        Me.GB_FiltroDeAlarma.TabIndex = CType(resources.GetObject("GB_FiltroDeAlarma.TabIndex"), Integer)
        Me.GB_FiltroDeAlarma.TabStop = False
        Me.GB_FiltroDeAlarma.Text = resources.GetString("GB_FiltroDeAlarma.Text")
        Me.GB_FiltroDeAlarma.Visible = CType(resources.GetObject("GB_FiltroDeAlarma.Visible"), Boolean)
        '
        'DTP_HastaDia
        '
        Me.DTP_HastaDia.AccessibleDescription = resources.GetString("DTP_HastaDia.AccessibleDescription")
        Me.DTP_HastaDia.AccessibleName = resources.GetString("DTP_HastaDia.AccessibleName")
        Me.DTP_HastaDia.Anchor = CType(resources.GetObject("DTP_HastaDia.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_HastaDia.BackgroundImage = CType(resources.GetObject("DTP_HastaDia.BackgroundImage"), System.Drawing.Image)
        Me.DTP_HastaDia.CalendarFont = CType(resources.GetObject("DTP_HastaDia.CalendarFont"), System.Drawing.Font)
        Me.DTP_HastaDia.CustomFormat = "dd/MM/yyyy"
        Me.DTP_HastaDia.Dock = CType(resources.GetObject("DTP_HastaDia.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_HastaDia.DropDownAlign = CType(resources.GetObject("DTP_HastaDia.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_HastaDia.Enabled = CType(resources.GetObject("DTP_HastaDia.Enabled"), Boolean)
        Me.DTP_HastaDia.Font = CType(resources.GetObject("DTP_HastaDia.Font"), System.Drawing.Font)
        Me.DTP_HastaDia.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTP_HastaDia.ImeMode = CType(resources.GetObject("DTP_HastaDia.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_HastaDia.Location = CType(resources.GetObject("DTP_HastaDia.Location"), System.Drawing.Point)
        Me.DTP_HastaDia.Name = "DTP_HastaDia"
        Me.DTP_HastaDia.RightToLeft = CType(resources.GetObject("DTP_HastaDia.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_HastaDia.Size = CType(resources.GetObject("DTP_HastaDia.Size"), System.Drawing.Size)
        Me.DTP_HastaDia.TabIndex = CType(resources.GetObject("DTP_HastaDia.TabIndex"), Integer)
        Me.DTP_HastaDia.Visible = CType(resources.GetObject("DTP_HastaDia.Visible"), Boolean)
        '
        'L_Desde
        '
        Me.L_Desde.AccessibleDescription = resources.GetString("L_Desde.AccessibleDescription")
        Me.L_Desde.AccessibleName = resources.GetString("L_Desde.AccessibleName")
        Me.L_Desde.Anchor = CType(resources.GetObject("L_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Desde.AutoSize = CType(resources.GetObject("L_Desde.AutoSize"), Boolean)
        Me.L_Desde.Dock = CType(resources.GetObject("L_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Desde.Enabled = CType(resources.GetObject("L_Desde.Enabled"), Boolean)
        Me.L_Desde.Font = CType(resources.GetObject("L_Desde.Font"), System.Drawing.Font)
        Me.L_Desde.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Desde.Image = CType(resources.GetObject("L_Desde.Image"), System.Drawing.Image)
        Me.L_Desde.ImageAlign = CType(resources.GetObject("L_Desde.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Desde.ImageIndex = CType(resources.GetObject("L_Desde.ImageIndex"), Integer)
        Me.L_Desde.ImeMode = CType(resources.GetObject("L_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Desde.Location = CType(resources.GetObject("L_Desde.Location"), System.Drawing.Point)
        Me.L_Desde.Name = "L_Desde"
        Me.L_Desde.RightToLeft = CType(resources.GetObject("L_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Desde.Size = CType(resources.GetObject("L_Desde.Size"), System.Drawing.Size)
        Me.L_Desde.TabIndex = CType(resources.GetObject("L_Desde.TabIndex"), Integer)
        Me.L_Desde.Text = resources.GetString("L_Desde.Text")
        Me.L_Desde.TextAlign = CType(resources.GetObject("L_Desde.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Desde.Visible = CType(resources.GetObject("L_Desde.Visible"), Boolean)
        '
        'L_Hasta
        '
        Me.L_Hasta.AccessibleDescription = resources.GetString("L_Hasta.AccessibleDescription")
        Me.L_Hasta.AccessibleName = resources.GetString("L_Hasta.AccessibleName")
        Me.L_Hasta.Anchor = CType(resources.GetObject("L_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Hasta.AutoSize = CType(resources.GetObject("L_Hasta.AutoSize"), Boolean)
        Me.L_Hasta.Dock = CType(resources.GetObject("L_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Hasta.Enabled = CType(resources.GetObject("L_Hasta.Enabled"), Boolean)
        Me.L_Hasta.Font = CType(resources.GetObject("L_Hasta.Font"), System.Drawing.Font)
        Me.L_Hasta.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Hasta.Image = CType(resources.GetObject("L_Hasta.Image"), System.Drawing.Image)
        Me.L_Hasta.ImageAlign = CType(resources.GetObject("L_Hasta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Hasta.ImageIndex = CType(resources.GetObject("L_Hasta.ImageIndex"), Integer)
        Me.L_Hasta.ImeMode = CType(resources.GetObject("L_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Hasta.Location = CType(resources.GetObject("L_Hasta.Location"), System.Drawing.Point)
        Me.L_Hasta.Name = "L_Hasta"
        Me.L_Hasta.RightToLeft = CType(resources.GetObject("L_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Hasta.Size = CType(resources.GetObject("L_Hasta.Size"), System.Drawing.Size)
        Me.L_Hasta.TabIndex = CType(resources.GetObject("L_Hasta.TabIndex"), Integer)
        Me.L_Hasta.Text = resources.GetString("L_Hasta.Text")
        Me.L_Hasta.TextAlign = CType(resources.GetObject("L_Hasta.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Hasta.Visible = CType(resources.GetObject("L_Hasta.Visible"), Boolean)
        '
        'DTP_DesdeDia
        '
        Me.DTP_DesdeDia.AccessibleDescription = resources.GetString("DTP_DesdeDia.AccessibleDescription")
        Me.DTP_DesdeDia.AccessibleName = resources.GetString("DTP_DesdeDia.AccessibleName")
        Me.DTP_DesdeDia.Anchor = CType(resources.GetObject("DTP_DesdeDia.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_DesdeDia.BackgroundImage = CType(resources.GetObject("DTP_DesdeDia.BackgroundImage"), System.Drawing.Image)
        Me.DTP_DesdeDia.CalendarFont = CType(resources.GetObject("DTP_DesdeDia.CalendarFont"), System.Drawing.Font)
        Me.DTP_DesdeDia.CustomFormat = "dd/MM/yyyy"
        Me.DTP_DesdeDia.Dock = CType(resources.GetObject("DTP_DesdeDia.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_DesdeDia.DropDownAlign = CType(resources.GetObject("DTP_DesdeDia.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_DesdeDia.Enabled = CType(resources.GetObject("DTP_DesdeDia.Enabled"), Boolean)
        Me.DTP_DesdeDia.Font = CType(resources.GetObject("DTP_DesdeDia.Font"), System.Drawing.Font)
        Me.DTP_DesdeDia.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTP_DesdeDia.ImeMode = CType(resources.GetObject("DTP_DesdeDia.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_DesdeDia.Location = CType(resources.GetObject("DTP_DesdeDia.Location"), System.Drawing.Point)
        Me.DTP_DesdeDia.Name = "DTP_DesdeDia"
        Me.DTP_DesdeDia.RightToLeft = CType(resources.GetObject("DTP_DesdeDia.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_DesdeDia.Size = CType(resources.GetObject("DTP_DesdeDia.Size"), System.Drawing.Size)
        Me.DTP_DesdeDia.TabIndex = CType(resources.GetObject("DTP_DesdeDia.TabIndex"), Integer)
        Me.DTP_DesdeDia.Visible = CType(resources.GetObject("DTP_DesdeDia.Visible"), Boolean)
        '
        'CB_Fecha
        '
        Me.CB_Fecha.AccessibleDescription = resources.GetString("CB_Fecha.AccessibleDescription")
        Me.CB_Fecha.AccessibleName = resources.GetString("CB_Fecha.AccessibleName")
        Me.CB_Fecha.Anchor = CType(resources.GetObject("CB_Fecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Fecha.BackgroundImage = CType(resources.GetObject("CB_Fecha.BackgroundImage"), System.Drawing.Image)
        Me.CB_Fecha.Dock = CType(resources.GetObject("CB_Fecha.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Fecha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Fecha.Enabled = CType(resources.GetObject("CB_Fecha.Enabled"), Boolean)
        Me.CB_Fecha.Font = CType(resources.GetObject("CB_Fecha.Font"), System.Drawing.Font)
        Me.CB_Fecha.ImeMode = CType(resources.GetObject("CB_Fecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Fecha.IntegralHeight = CType(resources.GetObject("CB_Fecha.IntegralHeight"), Boolean)
        Me.CB_Fecha.ItemHeight = CType(resources.GetObject("CB_Fecha.ItemHeight"), Integer)
        Me.CB_Fecha.Items.AddRange(New Object() {resources.GetString("CB_Fecha.Items"), resources.GetString("CB_Fecha.Items1"), resources.GetString("CB_Fecha.Items2"), resources.GetString("CB_Fecha.Items3"), resources.GetString("CB_Fecha.Items4"), resources.GetString("CB_Fecha.Items5"), resources.GetString("CB_Fecha.Items6"), resources.GetString("CB_Fecha.Items7"), resources.GetString("CB_Fecha.Items8"), resources.GetString("CB_Fecha.Items9")})
        Me.CB_Fecha.Location = CType(resources.GetObject("CB_Fecha.Location"), System.Drawing.Point)
        Me.CB_Fecha.MaxDropDownItems = CType(resources.GetObject("CB_Fecha.MaxDropDownItems"), Integer)
        Me.CB_Fecha.MaxLength = CType(resources.GetObject("CB_Fecha.MaxLength"), Integer)
        Me.CB_Fecha.Name = "CB_Fecha"
        Me.CB_Fecha.RightToLeft = CType(resources.GetObject("CB_Fecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Fecha.Size = CType(resources.GetObject("CB_Fecha.Size"), System.Drawing.Size)
        Me.CB_Fecha.TabIndex = CType(resources.GetObject("CB_Fecha.TabIndex"), Integer)
        Me.CB_Fecha.Text = resources.GetString("CB_Fecha.Text")
        Me.CB_Fecha.Visible = CType(resources.GetObject("CB_Fecha.Visible"), Boolean)
        '
        'L_Fecha
        '
        Me.L_Fecha.AccessibleDescription = resources.GetString("L_Fecha.AccessibleDescription")
        Me.L_Fecha.AccessibleName = resources.GetString("L_Fecha.AccessibleName")
        Me.L_Fecha.Anchor = CType(resources.GetObject("L_Fecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fecha.AutoSize = CType(resources.GetObject("L_Fecha.AutoSize"), Boolean)
        Me.L_Fecha.Dock = CType(resources.GetObject("L_Fecha.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fecha.Enabled = CType(resources.GetObject("L_Fecha.Enabled"), Boolean)
        Me.L_Fecha.Font = CType(resources.GetObject("L_Fecha.Font"), System.Drawing.Font)
        Me.L_Fecha.ForeColor = System.Drawing.Color.RoyalBlue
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
        'L_Estado
        '
        Me.L_Estado.AccessibleDescription = resources.GetString("L_Estado.AccessibleDescription")
        Me.L_Estado.AccessibleName = resources.GetString("L_Estado.AccessibleName")
        Me.L_Estado.Anchor = CType(resources.GetObject("L_Estado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Estado.AutoSize = CType(resources.GetObject("L_Estado.AutoSize"), Boolean)
        Me.L_Estado.Dock = CType(resources.GetObject("L_Estado.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Estado.Enabled = CType(resources.GetObject("L_Estado.Enabled"), Boolean)
        Me.L_Estado.Font = CType(resources.GetObject("L_Estado.Font"), System.Drawing.Font)
        Me.L_Estado.ForeColor = System.Drawing.Color.RoyalBlue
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
        'L_Maquina
        '
        Me.L_Maquina.AccessibleDescription = resources.GetString("L_Maquina.AccessibleDescription")
        Me.L_Maquina.AccessibleName = resources.GetString("L_Maquina.AccessibleName")
        Me.L_Maquina.Anchor = CType(resources.GetObject("L_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Maquina.AutoSize = CType(resources.GetObject("L_Maquina.AutoSize"), Boolean)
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
        Me.L_Maquina.Visible = CType(resources.GetObject("L_Maquina.Visible"), Boolean)
        '
        'L_Tipo
        '
        Me.L_Tipo.AccessibleDescription = resources.GetString("L_Tipo.AccessibleDescription")
        Me.L_Tipo.AccessibleName = resources.GetString("L_Tipo.AccessibleName")
        Me.L_Tipo.Anchor = CType(resources.GetObject("L_Tipo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Tipo.AutoSize = CType(resources.GetObject("L_Tipo.AutoSize"), Boolean)
        Me.L_Tipo.Dock = CType(resources.GetObject("L_Tipo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Tipo.Enabled = CType(resources.GetObject("L_Tipo.Enabled"), Boolean)
        Me.L_Tipo.Font = CType(resources.GetObject("L_Tipo.Font"), System.Drawing.Font)
        Me.L_Tipo.ForeColor = System.Drawing.Color.RoyalBlue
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
        'CB_Estado
        '
        Me.CB_Estado.AccessibleDescription = resources.GetString("CB_Estado.AccessibleDescription")
        Me.CB_Estado.AccessibleName = resources.GetString("CB_Estado.AccessibleName")
        Me.CB_Estado.Anchor = CType(resources.GetObject("CB_Estado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Estado.BackgroundImage = CType(resources.GetObject("CB_Estado.BackgroundImage"), System.Drawing.Image)
        Me.CB_Estado.Dock = CType(resources.GetObject("CB_Estado.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Estado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Estado.Enabled = CType(resources.GetObject("CB_Estado.Enabled"), Boolean)
        Me.CB_Estado.Font = CType(resources.GetObject("CB_Estado.Font"), System.Drawing.Font)
        Me.CB_Estado.ImeMode = CType(resources.GetObject("CB_Estado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Estado.IntegralHeight = CType(resources.GetObject("CB_Estado.IntegralHeight"), Boolean)
        Me.CB_Estado.ItemHeight = CType(resources.GetObject("CB_Estado.ItemHeight"), Integer)
        Me.CB_Estado.Items.AddRange(New Object() {resources.GetString("CB_Estado.Items"), resources.GetString("CB_Estado.Items1"), resources.GetString("CB_Estado.Items2")})
        Me.CB_Estado.Location = CType(resources.GetObject("CB_Estado.Location"), System.Drawing.Point)
        Me.CB_Estado.MaxDropDownItems = CType(resources.GetObject("CB_Estado.MaxDropDownItems"), Integer)
        Me.CB_Estado.MaxLength = CType(resources.GetObject("CB_Estado.MaxLength"), Integer)
        Me.CB_Estado.Name = "CB_Estado"
        Me.CB_Estado.RightToLeft = CType(resources.GetObject("CB_Estado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Estado.Size = CType(resources.GetObject("CB_Estado.Size"), System.Drawing.Size)
        Me.CB_Estado.TabIndex = CType(resources.GetObject("CB_Estado.TabIndex"), Integer)
        Me.CB_Estado.Text = resources.GetString("CB_Estado.Text")
        Me.CB_Estado.Visible = CType(resources.GetObject("CB_Estado.Visible"), Boolean)
        '
        'CB_Maquina
        '
        Me.CB_Maquina.AccessibleDescription = resources.GetString("CB_Maquina.AccessibleDescription")
        Me.CB_Maquina.AccessibleName = resources.GetString("CB_Maquina.AccessibleName")
        Me.CB_Maquina.Anchor = CType(resources.GetObject("CB_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Maquina.BackgroundImage = CType(resources.GetObject("CB_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.CB_Maquina.DisplayMember = "Nombre"
        Me.CB_Maquina.Dock = CType(resources.GetObject("CB_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Maquina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Maquina.Enabled = CType(resources.GetObject("CB_Maquina.Enabled"), Boolean)
        Me.CB_Maquina.Font = CType(resources.GetObject("CB_Maquina.Font"), System.Drawing.Font)
        Me.CB_Maquina.ImeMode = CType(resources.GetObject("CB_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Maquina.IntegralHeight = CType(resources.GetObject("CB_Maquina.IntegralHeight"), Boolean)
        Me.CB_Maquina.ItemHeight = CType(resources.GetObject("CB_Maquina.ItemHeight"), Integer)
        Me.CB_Maquina.Items.AddRange(New Object() {resources.GetString("CB_Maquina.Items")})
        Me.CB_Maquina.Location = CType(resources.GetObject("CB_Maquina.Location"), System.Drawing.Point)
        Me.CB_Maquina.MaxDropDownItems = CType(resources.GetObject("CB_Maquina.MaxDropDownItems"), Integer)
        Me.CB_Maquina.MaxLength = CType(resources.GetObject("CB_Maquina.MaxLength"), Integer)
        Me.CB_Maquina.Name = "CB_Maquina"
        Me.CB_Maquina.RightToLeft = CType(resources.GetObject("CB_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Maquina.Size = CType(resources.GetObject("CB_Maquina.Size"), System.Drawing.Size)
        Me.CB_Maquina.TabIndex = CType(resources.GetObject("CB_Maquina.TabIndex"), Integer)
        Me.CB_Maquina.Text = resources.GetString("CB_Maquina.Text")
        Me.CB_Maquina.Visible = CType(resources.GetObject("CB_Maquina.Visible"), Boolean)
        '
        'CB_TipoDeAlarma
        '
        Me.CB_TipoDeAlarma.AccessibleDescription = resources.GetString("CB_TipoDeAlarma.AccessibleDescription")
        Me.CB_TipoDeAlarma.AccessibleName = resources.GetString("CB_TipoDeAlarma.AccessibleName")
        Me.CB_TipoDeAlarma.Anchor = CType(resources.GetObject("CB_TipoDeAlarma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_TipoDeAlarma.BackgroundImage = CType(resources.GetObject("CB_TipoDeAlarma.BackgroundImage"), System.Drawing.Image)
        Me.CB_TipoDeAlarma.Dock = CType(resources.GetObject("CB_TipoDeAlarma.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_TipoDeAlarma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TipoDeAlarma.Enabled = CType(resources.GetObject("CB_TipoDeAlarma.Enabled"), Boolean)
        Me.CB_TipoDeAlarma.Font = CType(resources.GetObject("CB_TipoDeAlarma.Font"), System.Drawing.Font)
        Me.CB_TipoDeAlarma.ImeMode = CType(resources.GetObject("CB_TipoDeAlarma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_TipoDeAlarma.IntegralHeight = CType(resources.GetObject("CB_TipoDeAlarma.IntegralHeight"), Boolean)
        Me.CB_TipoDeAlarma.ItemHeight = CType(resources.GetObject("CB_TipoDeAlarma.ItemHeight"), Integer)
        Me.CB_TipoDeAlarma.Items.AddRange(New Object() {resources.GetString("CB_TipoDeAlarma.Items"), resources.GetString("CB_TipoDeAlarma.Items1"), resources.GetString("CB_TipoDeAlarma.Items2")})
        Me.CB_TipoDeAlarma.Location = CType(resources.GetObject("CB_TipoDeAlarma.Location"), System.Drawing.Point)
        Me.CB_TipoDeAlarma.MaxDropDownItems = CType(resources.GetObject("CB_TipoDeAlarma.MaxDropDownItems"), Integer)
        Me.CB_TipoDeAlarma.MaxLength = CType(resources.GetObject("CB_TipoDeAlarma.MaxLength"), Integer)
        Me.CB_TipoDeAlarma.Name = "CB_TipoDeAlarma"
        Me.CB_TipoDeAlarma.RightToLeft = CType(resources.GetObject("CB_TipoDeAlarma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_TipoDeAlarma.Size = CType(resources.GetObject("CB_TipoDeAlarma.Size"), System.Drawing.Size)
        Me.CB_TipoDeAlarma.TabIndex = CType(resources.GetObject("CB_TipoDeAlarma.TabIndex"), Integer)
        Me.CB_TipoDeAlarma.Text = resources.GetString("CB_TipoDeAlarma.Text")
        Me.CB_TipoDeAlarma.Visible = CType(resources.GetObject("CB_TipoDeAlarma.Visible"), Boolean)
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
        'FormFiltroAlarma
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
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.GB_FiltroDeAlarma)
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
        Me.Name = "FormFiltroAlarma"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GB_FiltroDeAlarma.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
