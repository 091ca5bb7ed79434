Partial Public Class FormEventoFiltro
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Private WithEvents CB_Maquina As System.Windows.Forms.ComboBox
    Private WithEvents L_Tipo As System.Windows.Forms.Label
    Private WithEvents L_Maquina As System.Windows.Forms.Label
    Private WithEvents L_Fecha As System.Windows.Forms.Label
    Private WithEvents CB_Fecha As System.Windows.Forms.ComboBox
    Private WithEvents DTP_HastaDia As System.Windows.Forms.DateTimePicker
    Private WithEvents L_Desde As System.Windows.Forms.Label
    Private WithEvents L_Hasta As System.Windows.Forms.Label
    Private WithEvents DTP_DesdeDia As System.Windows.Forms.DateTimePicker
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents GB_FiltroDeEventos As System.Windows.Forms.GroupBox
    Private resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEventoFiltro))
    Private WithEvents CB_TipoDeEvento As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim rm As System.Resources.ResourceManager = Me.resources
        Me.GB_FiltroDeEventos = New System.Windows.Forms.GroupBox
        Me.DTP_HastaDia = New System.Windows.Forms.DateTimePicker
        Me.L_Desde = New System.Windows.Forms.Label
        Me.L_Hasta = New System.Windows.Forms.Label
        Me.DTP_DesdeDia = New System.Windows.Forms.DateTimePicker
        Me.CB_Fecha = New System.Windows.Forms.ComboBox
        Me.L_Fecha = New System.Windows.Forms.Label
        Me.L_Maquina = New System.Windows.Forms.Label
        Me.L_Tipo = New System.Windows.Forms.Label
        Me.CB_Maquina = New System.Windows.Forms.ComboBox
        Me.CB_TipoDeEvento = New System.Windows.Forms.ComboBox
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.GB_FiltroDeEventos.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_FiltroDeEventos
        '
        Me.GB_FiltroDeEventos.AccessibleDescription = rm.GetString("GB_FiltroDeEventos.AccessibleDescription")
        Me.GB_FiltroDeEventos.AccessibleName = rm.GetString("GB_FiltroDeEventos.AccessibleName")
        Me.GB_FiltroDeEventos.Anchor = CType(rm.GetObject("GB_FiltroDeEventos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_FiltroDeEventos.BackgroundImage = CType(rm.GetObject("GB_FiltroDeEventos.BackgroundImage"), System.Drawing.Image)
        Me.GB_FiltroDeEventos.Controls.Add(Me.DTP_HastaDia)
        Me.GB_FiltroDeEventos.Controls.Add(Me.L_Desde)
        Me.GB_FiltroDeEventos.Controls.Add(Me.L_Hasta)
        Me.GB_FiltroDeEventos.Controls.Add(Me.DTP_DesdeDia)
        Me.GB_FiltroDeEventos.Controls.Add(Me.CB_Fecha)
        Me.GB_FiltroDeEventos.Controls.Add(Me.L_Fecha)
        Me.GB_FiltroDeEventos.Controls.Add(Me.L_Maquina)
        Me.GB_FiltroDeEventos.Controls.Add(Me.L_Tipo)
        Me.GB_FiltroDeEventos.Controls.Add(Me.CB_Maquina)
        Me.GB_FiltroDeEventos.Controls.Add(Me.CB_TipoDeEvento)
        Me.GB_FiltroDeEventos.Dock = CType(rm.GetObject("GB_FiltroDeEventos.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_FiltroDeEventos.Enabled = CType(rm.GetObject("GB_FiltroDeEventos.Enabled"), Boolean)
        Me.GB_FiltroDeEventos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_FiltroDeEventos.Font = CType(rm.GetObject("GB_FiltroDeEventos.Font"), System.Drawing.Font)
        Me.GB_FiltroDeEventos.ImeMode = CType(rm.GetObject("GB_FiltroDeEventos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_FiltroDeEventos.Location = CType(rm.GetObject("GB_FiltroDeEventos.Location"), System.Drawing.Point)
        Me.GB_FiltroDeEventos.Name = "GB_FiltroDeEventos"
        Me.GB_FiltroDeEventos.RightToLeft = CType(rm.GetObject("GB_FiltroDeEventos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_FiltroDeEventos.Size = CType(rm.GetObject("GB_FiltroDeEventos.Size"), System.Drawing.Size)
        Me.GB_FiltroDeEventos.TabIndex = CType(rm.GetObject("GB_FiltroDeEventos.TabIndex"), Integer)
        Me.GB_FiltroDeEventos.TabStop = False
        Me.GB_FiltroDeEventos.Text = rm.GetString("GB_FiltroDeEventos.Text")
        Me.GB_FiltroDeEventos.Visible = CType(rm.GetObject("GB_FiltroDeEventos.Visible"), Boolean)
        '
        'DTP_HastaDia
        '
        Me.DTP_HastaDia.AccessibleDescription = rm.GetString("DTP_HastaDia.AccessibleDescription")
        Me.DTP_HastaDia.AccessibleName = rm.GetString("DTP_HastaDia.AccessibleName")
        Me.DTP_HastaDia.Anchor = CType(rm.GetObject("DTP_HastaDia.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_HastaDia.BackgroundImage = CType(rm.GetObject("DTP_HastaDia.BackgroundImage"), System.Drawing.Image)
        Me.DTP_HastaDia.CalendarFont = CType(rm.GetObject("DTP_HastaDia.CalendarFont"), System.Drawing.Font)
        Me.DTP_HastaDia.CustomFormat = "dd/MM/yyyy"
        Me.DTP_HastaDia.Dock = CType(rm.GetObject("DTP_HastaDia.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_HastaDia.DropDownAlign = CType(rm.GetObject("DTP_HastaDia.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_HastaDia.Enabled = CType(rm.GetObject("DTP_HastaDia.Enabled"), Boolean)
        Me.DTP_HastaDia.Font = CType(rm.GetObject("DTP_HastaDia.Font"), System.Drawing.Font)
        Me.DTP_HastaDia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_HastaDia.ImeMode = CType(rm.GetObject("DTP_HastaDia.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_HastaDia.Location = CType(rm.GetObject("DTP_HastaDia.Location"), System.Drawing.Point)
        Me.DTP_HastaDia.Name = "DTP_HastaDia"
        Me.DTP_HastaDia.RightToLeft = CType(rm.GetObject("DTP_HastaDia.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_HastaDia.Size = CType(rm.GetObject("DTP_HastaDia.Size"), System.Drawing.Size)
        Me.DTP_HastaDia.TabIndex = CType(rm.GetObject("DTP_HastaDia.TabIndex"), Integer)
        Me.DTP_HastaDia.Visible = CType(rm.GetObject("DTP_HastaDia.Visible"), Boolean)
        '
        'L_Desde
        '
        Me.L_Desde.AccessibleDescription = rm.GetString("L_Desde.AccessibleDescription")
        Me.L_Desde.AccessibleName = rm.GetString("L_Desde.AccessibleName")
        Me.L_Desde.Anchor = CType(rm.GetObject("L_Desde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Desde.AutoSize = CType(rm.GetObject("L_Desde.AutoSize"), Boolean)
        Me.L_Desde.Dock = CType(rm.GetObject("L_Desde.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Desde.Enabled = CType(rm.GetObject("L_Desde.Enabled"), Boolean)
        Me.L_Desde.Font = CType(rm.GetObject("L_Desde.Font"), System.Drawing.Font)
        Me.L_Desde.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Desde.Image = CType(rm.GetObject("L_Desde.Image"), System.Drawing.Image)
        Me.L_Desde.ImageAlign = CType(rm.GetObject("L_Desde.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Desde.ImageIndex = CType(rm.GetObject("L_Desde.ImageIndex"), Integer)
        Me.L_Desde.ImeMode = CType(rm.GetObject("L_Desde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Desde.Location = CType(rm.GetObject("L_Desde.Location"), System.Drawing.Point)
        Me.L_Desde.Name = "L_Desde"
        Me.L_Desde.RightToLeft = CType(rm.GetObject("L_Desde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Desde.Size = CType(rm.GetObject("L_Desde.Size"), System.Drawing.Size)
        Me.L_Desde.TabIndex = CType(rm.GetObject("L_Desde.TabIndex"), Integer)
        Me.L_Desde.Text = rm.GetString("L_Desde.Text")
        Me.L_Desde.TextAlign = CType(rm.GetObject("L_Desde.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Desde.Visible = CType(rm.GetObject("L_Desde.Visible"), Boolean)
        '
        'L_Hasta
        '
        Me.L_Hasta.AccessibleDescription = rm.GetString("L_Hasta.AccessibleDescription")
        Me.L_Hasta.AccessibleName = rm.GetString("L_Hasta.AccessibleName")
        Me.L_Hasta.Anchor = CType(rm.GetObject("L_Hasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Hasta.AutoSize = CType(rm.GetObject("L_Hasta.AutoSize"), Boolean)
        Me.L_Hasta.Dock = CType(rm.GetObject("L_Hasta.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Hasta.Enabled = CType(rm.GetObject("L_Hasta.Enabled"), Boolean)
        Me.L_Hasta.Font = CType(rm.GetObject("L_Hasta.Font"), System.Drawing.Font)
        Me.L_Hasta.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Hasta.Image = CType(rm.GetObject("L_Hasta.Image"), System.Drawing.Image)
        Me.L_Hasta.ImageAlign = CType(rm.GetObject("L_Hasta.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Hasta.ImageIndex = CType(rm.GetObject("L_Hasta.ImageIndex"), Integer)
        Me.L_Hasta.ImeMode = CType(rm.GetObject("L_Hasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Hasta.Location = CType(rm.GetObject("L_Hasta.Location"), System.Drawing.Point)
        Me.L_Hasta.Name = "L_Hasta"
        Me.L_Hasta.RightToLeft = CType(rm.GetObject("L_Hasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Hasta.Size = CType(rm.GetObject("L_Hasta.Size"), System.Drawing.Size)
        Me.L_Hasta.TabIndex = CType(rm.GetObject("L_Hasta.TabIndex"), Integer)
        Me.L_Hasta.Text = rm.GetString("L_Hasta.Text")
        Me.L_Hasta.TextAlign = CType(rm.GetObject("L_Hasta.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Hasta.Visible = CType(rm.GetObject("L_Hasta.Visible"), Boolean)
        '
        'DTP_DesdeDia
        '
        Me.DTP_DesdeDia.AccessibleDescription = rm.GetString("DTP_DesdeDia.AccessibleDescription")
        Me.DTP_DesdeDia.AccessibleName = rm.GetString("DTP_DesdeDia.AccessibleName")
        Me.DTP_DesdeDia.Anchor = CType(rm.GetObject("DTP_DesdeDia.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_DesdeDia.BackgroundImage = CType(rm.GetObject("DTP_DesdeDia.BackgroundImage"), System.Drawing.Image)
        Me.DTP_DesdeDia.CalendarFont = CType(rm.GetObject("DTP_DesdeDia.CalendarFont"), System.Drawing.Font)
        Me.DTP_DesdeDia.CustomFormat = "dd/MM/yyyy"
        Me.DTP_DesdeDia.Dock = CType(rm.GetObject("DTP_DesdeDia.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_DesdeDia.DropDownAlign = CType(rm.GetObject("DTP_DesdeDia.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_DesdeDia.Enabled = CType(rm.GetObject("DTP_DesdeDia.Enabled"), Boolean)
        Me.DTP_DesdeDia.Font = CType(rm.GetObject("DTP_DesdeDia.Font"), System.Drawing.Font)
        Me.DTP_DesdeDia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_DesdeDia.ImeMode = CType(rm.GetObject("DTP_DesdeDia.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_DesdeDia.Location = CType(rm.GetObject("DTP_DesdeDia.Location"), System.Drawing.Point)
        Me.DTP_DesdeDia.Name = "DTP_DesdeDia"
        Me.DTP_DesdeDia.RightToLeft = CType(rm.GetObject("DTP_DesdeDia.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_DesdeDia.Size = CType(rm.GetObject("DTP_DesdeDia.Size"), System.Drawing.Size)
        Me.DTP_DesdeDia.TabIndex = CType(rm.GetObject("DTP_DesdeDia.TabIndex"), Integer)
        Me.DTP_DesdeDia.Visible = CType(rm.GetObject("DTP_DesdeDia.Visible"), Boolean)
        '
        'CB_Fecha
        '
        Me.CB_Fecha.AccessibleDescription = rm.GetString("CB_Fecha.AccessibleDescription")
        Me.CB_Fecha.AccessibleName = rm.GetString("CB_Fecha.AccessibleName")
        Me.CB_Fecha.Anchor = CType(rm.GetObject("CB_Fecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Fecha.BackgroundImage = CType(rm.GetObject("CB_Fecha.BackgroundImage"), System.Drawing.Image)
        Me.CB_Fecha.Dock = CType(rm.GetObject("CB_Fecha.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Fecha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Fecha.Enabled = CType(rm.GetObject("CB_Fecha.Enabled"), Boolean)
        Me.CB_Fecha.Font = CType(rm.GetObject("CB_Fecha.Font"), System.Drawing.Font)
        Me.CB_Fecha.ImeMode = CType(rm.GetObject("CB_Fecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Fecha.IntegralHeight = CType(rm.GetObject("CB_Fecha.IntegralHeight"), Boolean)
        Me.CB_Fecha.ItemHeight = CType(rm.GetObject("CB_Fecha.ItemHeight"), Integer)
        Me.CB_Fecha.Items.AddRange(New Object() {rm.GetString("CB_Fecha.Items"), rm.GetString("CB_Fecha.Items1"), rm.GetString("CB_Fecha.Items2"), rm.GetString("CB_Fecha.Items3"), rm.GetString("CB_Fecha.Items4"), rm.GetString("CB_Fecha.Items5"), rm.GetString("CB_Fecha.Items6"), rm.GetString("CB_Fecha.Items7"), rm.GetString("CB_Fecha.Items8")})
        Me.CB_Fecha.Location = CType(rm.GetObject("CB_Fecha.Location"), System.Drawing.Point)
        Me.CB_Fecha.MaxDropDownItems = CType(rm.GetObject("CB_Fecha.MaxDropDownItems"), Integer)
        Me.CB_Fecha.MaxLength = CType(rm.GetObject("CB_Fecha.MaxLength"), Integer)
        Me.CB_Fecha.Name = "CB_Fecha"
        Me.CB_Fecha.RightToLeft = CType(rm.GetObject("CB_Fecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Fecha.Size = CType(rm.GetObject("CB_Fecha.Size"), System.Drawing.Size)
        Me.CB_Fecha.TabIndex = CType(rm.GetObject("CB_Fecha.TabIndex"), Integer)
        Me.CB_Fecha.Text = rm.GetString("CB_Fecha.Text")
        Me.CB_Fecha.Visible = CType(rm.GetObject("CB_Fecha.Visible"), Boolean)
        '
        'L_Fecha
        '
        Me.L_Fecha.AccessibleDescription = rm.GetString("L_Fecha.AccessibleDescription")
        Me.L_Fecha.AccessibleName = rm.GetString("L_Fecha.AccessibleName")
        Me.L_Fecha.Anchor = CType(rm.GetObject("L_Fecha.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Fecha.AutoSize = CType(rm.GetObject("L_Fecha.AutoSize"), Boolean)
        Me.L_Fecha.Dock = CType(rm.GetObject("L_Fecha.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Fecha.Enabled = CType(rm.GetObject("L_Fecha.Enabled"), Boolean)
        Me.L_Fecha.Font = CType(rm.GetObject("L_Fecha.Font"), System.Drawing.Font)
        Me.L_Fecha.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Fecha.Image = CType(rm.GetObject("L_Fecha.Image"), System.Drawing.Image)
        Me.L_Fecha.ImageAlign = CType(rm.GetObject("L_Fecha.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Fecha.ImageIndex = CType(rm.GetObject("L_Fecha.ImageIndex"), Integer)
        Me.L_Fecha.ImeMode = CType(rm.GetObject("L_Fecha.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Fecha.Location = CType(rm.GetObject("L_Fecha.Location"), System.Drawing.Point)
        Me.L_Fecha.Name = "L_Fecha"
        Me.L_Fecha.RightToLeft = CType(rm.GetObject("L_Fecha.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Fecha.Size = CType(rm.GetObject("L_Fecha.Size"), System.Drawing.Size)
        Me.L_Fecha.TabIndex = CType(rm.GetObject("L_Fecha.TabIndex"), Integer)
        Me.L_Fecha.Text = rm.GetString("L_Fecha.Text")
        Me.L_Fecha.TextAlign = CType(rm.GetObject("L_Fecha.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Fecha.Visible = CType(rm.GetObject("L_Fecha.Visible"), Boolean)
        '
        'L_Maquina
        '
        Me.L_Maquina.AccessibleDescription = rm.GetString("L_Maquina.AccessibleDescription")
        Me.L_Maquina.AccessibleName = rm.GetString("L_Maquina.AccessibleName")
        Me.L_Maquina.Anchor = CType(rm.GetObject("L_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Maquina.AutoSize = CType(rm.GetObject("L_Maquina.AutoSize"), Boolean)
        Me.L_Maquina.Dock = CType(rm.GetObject("L_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Maquina.Enabled = CType(rm.GetObject("L_Maquina.Enabled"), Boolean)
        Me.L_Maquina.Font = CType(rm.GetObject("L_Maquina.Font"), System.Drawing.Font)
        Me.L_Maquina.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Maquina.Image = CType(rm.GetObject("L_Maquina.Image"), System.Drawing.Image)
        Me.L_Maquina.ImageAlign = CType(rm.GetObject("L_Maquina.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Maquina.ImageIndex = CType(rm.GetObject("L_Maquina.ImageIndex"), Integer)
        Me.L_Maquina.ImeMode = CType(rm.GetObject("L_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Maquina.Location = CType(rm.GetObject("L_Maquina.Location"), System.Drawing.Point)
        Me.L_Maquina.Name = "L_Maquina"
        Me.L_Maquina.RightToLeft = CType(rm.GetObject("L_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Maquina.Size = CType(rm.GetObject("L_Maquina.Size"), System.Drawing.Size)
        Me.L_Maquina.TabIndex = CType(rm.GetObject("L_Maquina.TabIndex"), Integer)
        Me.L_Maquina.Text = rm.GetString("L_Maquina.Text")
        Me.L_Maquina.TextAlign = CType(rm.GetObject("L_Maquina.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Maquina.Visible = CType(rm.GetObject("L_Maquina.Visible"), Boolean)
        '
        'L_Tipo
        '
        Me.L_Tipo.AccessibleDescription = rm.GetString("L_Tipo.AccessibleDescription")
        Me.L_Tipo.AccessibleName = rm.GetString("L_Tipo.AccessibleName")
        Me.L_Tipo.Anchor = CType(rm.GetObject("L_Tipo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Tipo.AutoSize = CType(rm.GetObject("L_Tipo.AutoSize"), Boolean)
        Me.L_Tipo.Dock = CType(rm.GetObject("L_Tipo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Tipo.Enabled = CType(rm.GetObject("L_Tipo.Enabled"), Boolean)
        Me.L_Tipo.Font = CType(rm.GetObject("L_Tipo.Font"), System.Drawing.Font)
        Me.L_Tipo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Tipo.Image = CType(rm.GetObject("L_Tipo.Image"), System.Drawing.Image)
        Me.L_Tipo.ImageAlign = CType(rm.GetObject("L_Tipo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Tipo.ImageIndex = CType(rm.GetObject("L_Tipo.ImageIndex"), Integer)
        Me.L_Tipo.ImeMode = CType(rm.GetObject("L_Tipo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Tipo.Location = CType(rm.GetObject("L_Tipo.Location"), System.Drawing.Point)
        Me.L_Tipo.Name = "L_Tipo"
        Me.L_Tipo.RightToLeft = CType(rm.GetObject("L_Tipo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Tipo.Size = CType(rm.GetObject("L_Tipo.Size"), System.Drawing.Size)
        Me.L_Tipo.TabIndex = CType(rm.GetObject("L_Tipo.TabIndex"), Integer)
        Me.L_Tipo.Text = rm.GetString("L_Tipo.Text")
        Me.L_Tipo.TextAlign = CType(rm.GetObject("L_Tipo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Tipo.Visible = CType(rm.GetObject("L_Tipo.Visible"), Boolean)
        '
        'CB_Maquina
        '
        Me.CB_Maquina.AccessibleDescription = rm.GetString("CB_Maquina.AccessibleDescription")
        Me.CB_Maquina.AccessibleName = rm.GetString("CB_Maquina.AccessibleName")
        Me.CB_Maquina.Anchor = CType(rm.GetObject("CB_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Maquina.BackgroundImage = CType(rm.GetObject("CB_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.CB_Maquina.DisplayMember = "Nombre"
        Me.CB_Maquina.Dock = CType(rm.GetObject("CB_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Maquina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Maquina.Enabled = CType(rm.GetObject("CB_Maquina.Enabled"), Boolean)
        Me.CB_Maquina.Font = CType(rm.GetObject("CB_Maquina.Font"), System.Drawing.Font)
        Me.CB_Maquina.ImeMode = CType(rm.GetObject("CB_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Maquina.IntegralHeight = CType(rm.GetObject("CB_Maquina.IntegralHeight"), Boolean)
        Me.CB_Maquina.ItemHeight = CType(rm.GetObject("CB_Maquina.ItemHeight"), Integer)
        Me.CB_Maquina.Location = CType(rm.GetObject("CB_Maquina.Location"), System.Drawing.Point)
        Me.CB_Maquina.MaxDropDownItems = CType(rm.GetObject("CB_Maquina.MaxDropDownItems"), Integer)
        Me.CB_Maquina.MaxLength = CType(rm.GetObject("CB_Maquina.MaxLength"), Integer)
        Me.CB_Maquina.Name = "CB_Maquina"
        Me.CB_Maquina.RightToLeft = CType(rm.GetObject("CB_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Maquina.Size = CType(rm.GetObject("CB_Maquina.Size"), System.Drawing.Size)
        Me.CB_Maquina.TabIndex = CType(rm.GetObject("CB_Maquina.TabIndex"), Integer)
        Me.CB_Maquina.Text = rm.GetString("CB_Maquina.Text")
        Me.CB_Maquina.Visible = CType(rm.GetObject("CB_Maquina.Visible"), Boolean)
        '
        'CB_TipoDeEvento
        '
        Me.CB_TipoDeEvento.AccessibleDescription = rm.GetString("CB_TipoDeEvento.AccessibleDescription")
        Me.CB_TipoDeEvento.AccessibleName = rm.GetString("CB_TipoDeEvento.AccessibleName")
        Me.CB_TipoDeEvento.Anchor = CType(rm.GetObject("CB_TipoDeEvento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_TipoDeEvento.BackgroundImage = CType(rm.GetObject("CB_TipoDeEvento.BackgroundImage"), System.Drawing.Image)
        Me.CB_TipoDeEvento.Dock = CType(rm.GetObject("CB_TipoDeEvento.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_TipoDeEvento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TipoDeEvento.Enabled = CType(rm.GetObject("CB_TipoDeEvento.Enabled"), Boolean)
        Me.CB_TipoDeEvento.Font = CType(rm.GetObject("CB_TipoDeEvento.Font"), System.Drawing.Font)
        Me.CB_TipoDeEvento.ImeMode = CType(rm.GetObject("CB_TipoDeEvento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_TipoDeEvento.IntegralHeight = CType(rm.GetObject("CB_TipoDeEvento.IntegralHeight"), Boolean)
        Me.CB_TipoDeEvento.ItemHeight = CType(rm.GetObject("CB_TipoDeEvento.ItemHeight"), Integer)
        Me.CB_TipoDeEvento.Items.AddRange(New Object() {rm.GetString("CB_TipoDeEvento.Items"), rm.GetString("CB_TipoDeEvento.Items1"), rm.GetString("CB_TipoDeEvento.Items2"), rm.GetString("CB_TipoDeEvento.Items3")})
        Me.CB_TipoDeEvento.Location = CType(rm.GetObject("CB_TipoDeEvento.Location"), System.Drawing.Point)
        Me.CB_TipoDeEvento.MaxDropDownItems = CType(rm.GetObject("CB_TipoDeEvento.MaxDropDownItems"), Integer)
        Me.CB_TipoDeEvento.MaxLength = CType(rm.GetObject("CB_TipoDeEvento.MaxLength"), Integer)
        Me.CB_TipoDeEvento.Name = "CB_TipoDeEvento"
        Me.CB_TipoDeEvento.RightToLeft = CType(rm.GetObject("CB_TipoDeEvento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_TipoDeEvento.Size = CType(rm.GetObject("CB_TipoDeEvento.Size"), System.Drawing.Size)
        Me.CB_TipoDeEvento.TabIndex = CType(rm.GetObject("CB_TipoDeEvento.TabIndex"), Integer)
        Me.CB_TipoDeEvento.Text = rm.GetString("CB_TipoDeEvento.Text")
        Me.CB_TipoDeEvento.Visible = CType(rm.GetObject("CB_TipoDeEvento.Visible"), Boolean)
        '
        'B_Cancelar
        '
        Me.B_Cancelar.AccessibleDescription = rm.GetString("B_Cancelar.AccessibleDescription")
        Me.B_Cancelar.AccessibleName = rm.GetString("B_Cancelar.AccessibleName")
        Me.B_Cancelar.Anchor = CType(rm.GetObject("B_Cancelar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cancelar.BackgroundImage = CType(rm.GetObject("B_Cancelar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancelar.Dock = CType(rm.GetObject("B_Cancelar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Cancelar.Enabled = CType(rm.GetObject("B_Cancelar.Enabled"), Boolean)
        Me.B_Cancelar.FlatStyle = CType(rm.GetObject("B_Cancelar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cancelar.Font = CType(rm.GetObject("B_Cancelar.Font"), System.Drawing.Font)
        Me.B_Cancelar.Image = CType(rm.GetObject("B_Cancelar.Image"), System.Drawing.Image)
        Me.B_Cancelar.ImageAlign = CType(rm.GetObject("B_Cancelar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Cancelar.ImageIndex = CType(rm.GetObject("B_Cancelar.ImageIndex"), Integer)
        Me.B_Cancelar.ImeMode = CType(rm.GetObject("B_Cancelar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Cancelar.Location = CType(rm.GetObject("B_Cancelar.Location"), System.Drawing.Point)
        Me.B_Cancelar.Name = "B_Cancelar"
        Me.B_Cancelar.RightToLeft = CType(rm.GetObject("B_Cancelar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Cancelar.Size = CType(rm.GetObject("B_Cancelar.Size"), System.Drawing.Size)
        Me.B_Cancelar.TabIndex = CType(rm.GetObject("B_Cancelar.TabIndex"), Integer)
        Me.B_Cancelar.Text = rm.GetString("B_Cancelar.Text")
        Me.B_Cancelar.TextAlign = CType(rm.GetObject("B_Cancelar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Cancelar.Visible = CType(rm.GetObject("B_Cancelar.Visible"), Boolean)
        '
        'B_Aceptar
        '
        Me.B_Aceptar.AccessibleDescription = rm.GetString("B_Aceptar.AccessibleDescription")
        Me.B_Aceptar.AccessibleName = rm.GetString("B_Aceptar.AccessibleName")
        Me.B_Aceptar.Anchor = CType(rm.GetObject("B_Aceptar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Aceptar.BackgroundImage = CType(rm.GetObject("B_Aceptar.BackgroundImage"), System.Drawing.Image)
        Me.B_Aceptar.Dock = CType(rm.GetObject("B_Aceptar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Aceptar.Enabled = CType(rm.GetObject("B_Aceptar.Enabled"), Boolean)
        Me.B_Aceptar.FlatStyle = CType(rm.GetObject("B_Aceptar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Aceptar.Font = CType(rm.GetObject("B_Aceptar.Font"), System.Drawing.Font)
        Me.B_Aceptar.Image = CType(rm.GetObject("B_Aceptar.Image"), System.Drawing.Image)
        Me.B_Aceptar.ImageAlign = CType(rm.GetObject("B_Aceptar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Aceptar.ImageIndex = CType(rm.GetObject("B_Aceptar.ImageIndex"), Integer)
        Me.B_Aceptar.ImeMode = CType(rm.GetObject("B_Aceptar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Aceptar.Location = CType(rm.GetObject("B_Aceptar.Location"), System.Drawing.Point)
        Me.B_Aceptar.Name = "B_Aceptar"
        Me.B_Aceptar.RightToLeft = CType(rm.GetObject("B_Aceptar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Aceptar.Size = CType(rm.GetObject("B_Aceptar.Size"), System.Drawing.Size)
        Me.B_Aceptar.TabIndex = CType(rm.GetObject("B_Aceptar.TabIndex"), Integer)
        Me.B_Aceptar.Text = rm.GetString("B_Aceptar.Text")
        Me.B_Aceptar.TextAlign = CType(rm.GetObject("B_Aceptar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Aceptar.Visible = CType(rm.GetObject("B_Aceptar.Visible"), Boolean)
        '
        'FormEventoFiltro
        '
        Me.AcceptButton = Me.B_Aceptar
        Me.AccessibleDescription = rm.GetString("$this.AccessibleDescription")
        Me.AccessibleName = rm.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(rm.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(rm.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(rm.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(rm.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(rm.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = CType(rm.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.GB_FiltroDeEventos)
        Me.Enabled = CType(rm.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(rm.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(rm.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(rm.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(rm.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(rm.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(rm.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormEventoFiltro"
        Me.RightToLeft = CType(rm.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(rm.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = rm.GetString("$this.Text")
        Me.GB_FiltroDeEventos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
