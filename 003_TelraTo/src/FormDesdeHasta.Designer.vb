Partial Public Class FormDesdeHasta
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

    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents DTP_HastaHora As System.Windows.Forms.DateTimePicker
    Private WithEvents DTP_DesdeHora As System.Windows.Forms.DateTimePicker
    Private WithEvents DTP_HastaDia As System.Windows.Forms.DateTimePicker
    Private WithEvents DTP_DesdeDia As System.Windows.Forms.DateTimePicker
    Private WithEvents L_Desde As System.Windows.Forms.Label
    Private WithEvents L_Hasta As System.Windows.Forms.Label
    Private WithEvents P_DesdeHasta As System.Windows.Forms.Panel
    Private WithEvents GB_DesdeHasta As System.Windows.Forms.GroupBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse en el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormDesdeHasta))
        Me.L_Desde = New System.Windows.Forms.Label
        Me.L_Hasta = New System.Windows.Forms.Label
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.P_DesdeHasta = New System.Windows.Forms.Panel
        Me.GB_DesdeHasta = New System.Windows.Forms.GroupBox
        Me.DTP_HastaHora = New System.Windows.Forms.DateTimePicker
        Me.DTP_DesdeHora = New System.Windows.Forms.DateTimePicker
        Me.DTP_HastaDia = New System.Windows.Forms.DateTimePicker
        Me.DTP_DesdeDia = New System.Windows.Forms.DateTimePicker
        Me.P_DesdeHasta.SuspendLayout()
        Me.GB_DesdeHasta.SuspendLayout()
        Me.SuspendLayout()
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
        'P_DesdeHasta
        '
        Me.P_DesdeHasta.AccessibleDescription = resources.GetString("P_DesdeHasta.AccessibleDescription")
        Me.P_DesdeHasta.AccessibleName = resources.GetString("P_DesdeHasta.AccessibleName")
        Me.P_DesdeHasta.Anchor = CType(resources.GetObject("P_DesdeHasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_DesdeHasta.AutoScroll = CType(resources.GetObject("P_DesdeHasta.AutoScroll"), Boolean)
        Me.P_DesdeHasta.AutoScrollMargin = CType(resources.GetObject("P_DesdeHasta.AutoScrollMargin"), System.Drawing.Size)
        Me.P_DesdeHasta.AutoScrollMinSize = CType(resources.GetObject("P_DesdeHasta.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_DesdeHasta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_DesdeHasta.BackgroundImage = CType(resources.GetObject("P_DesdeHasta.BackgroundImage"), System.Drawing.Image)
        Me.P_DesdeHasta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_DesdeHasta.Controls.Add(Me.GB_DesdeHasta)
        Me.P_DesdeHasta.Dock = CType(resources.GetObject("P_DesdeHasta.Dock"), System.Windows.Forms.DockStyle)
        Me.P_DesdeHasta.Enabled = CType(resources.GetObject("P_DesdeHasta.Enabled"), Boolean)
        Me.P_DesdeHasta.Font = CType(resources.GetObject("P_DesdeHasta.Font"), System.Drawing.Font)
        Me.P_DesdeHasta.ImeMode = CType(resources.GetObject("P_DesdeHasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_DesdeHasta.Location = CType(resources.GetObject("P_DesdeHasta.Location"), System.Drawing.Point)
        Me.P_DesdeHasta.Name = "P_DesdeHasta"
        Me.P_DesdeHasta.RightToLeft = CType(resources.GetObject("P_DesdeHasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_DesdeHasta.Size = CType(resources.GetObject("P_DesdeHasta.Size"), System.Drawing.Size)
        Me.P_DesdeHasta.TabIndex = CType(resources.GetObject("P_DesdeHasta.TabIndex"), Integer)
        Me.P_DesdeHasta.Text = resources.GetString("P_DesdeHasta.Text")
        Me.P_DesdeHasta.Visible = CType(resources.GetObject("P_DesdeHasta.Visible"), Boolean)
        '
        'GB_DesdeHasta
        '
        Me.GB_DesdeHasta.AccessibleDescription = resources.GetString("GB_DesdeHasta.AccessibleDescription")
        Me.GB_DesdeHasta.AccessibleName = resources.GetString("GB_DesdeHasta.AccessibleName")
        Me.GB_DesdeHasta.Anchor = CType(resources.GetObject("GB_DesdeHasta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_DesdeHasta.BackgroundImage = CType(resources.GetObject("GB_DesdeHasta.BackgroundImage"), System.Drawing.Image)
        Me.GB_DesdeHasta.Controls.Add(Me.DTP_HastaHora)
        Me.GB_DesdeHasta.Controls.Add(Me.DTP_DesdeHora)
        Me.GB_DesdeHasta.Controls.Add(Me.DTP_HastaDia)
        Me.GB_DesdeHasta.Controls.Add(Me.L_Desde)
        Me.GB_DesdeHasta.Controls.Add(Me.L_Hasta)
        Me.GB_DesdeHasta.Controls.Add(Me.DTP_DesdeDia)
        Me.GB_DesdeHasta.Dock = CType(resources.GetObject("GB_DesdeHasta.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_DesdeHasta.Enabled = CType(resources.GetObject("GB_DesdeHasta.Enabled"), Boolean)
        Me.GB_DesdeHasta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_DesdeHasta.Font = CType(resources.GetObject("GB_DesdeHasta.Font"), System.Drawing.Font)
        Me.GB_DesdeHasta.ImeMode = CType(resources.GetObject("GB_DesdeHasta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_DesdeHasta.Location = CType(resources.GetObject("GB_DesdeHasta.Location"), System.Drawing.Point)
        Me.GB_DesdeHasta.Name = "GB_DesdeHasta"
        Me.GB_DesdeHasta.RightToLeft = CType(resources.GetObject("GB_DesdeHasta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_DesdeHasta.Size = CType(resources.GetObject("GB_DesdeHasta.Size"), System.Drawing.Size)
        Me.GB_DesdeHasta.TabIndex = CType(resources.GetObject("GB_DesdeHasta.TabIndex"), Integer)
        Me.GB_DesdeHasta.TabStop = False
        Me.GB_DesdeHasta.Text = resources.GetString("GB_DesdeHasta.Text")
        Me.GB_DesdeHasta.Visible = CType(resources.GetObject("GB_DesdeHasta.Visible"), Boolean)
        '
        'DTP_HastaHora
        '
        Me.DTP_HastaHora.AccessibleDescription = resources.GetString("DTP_HastaHora.AccessibleDescription")
        Me.DTP_HastaHora.AccessibleName = resources.GetString("DTP_HastaHora.AccessibleName")
        Me.DTP_HastaHora.Anchor = CType(resources.GetObject("DTP_HastaHora.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_HastaHora.BackgroundImage = CType(resources.GetObject("DTP_HastaHora.BackgroundImage"), System.Drawing.Image)
        Me.DTP_HastaHora.CalendarFont = CType(resources.GetObject("DTP_HastaHora.CalendarFont"), System.Drawing.Font)
        Me.DTP_HastaHora.CustomFormat = "HH:mm:ss"
        Me.DTP_HastaHora.Dock = CType(resources.GetObject("DTP_HastaHora.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_HastaHora.DropDownAlign = CType(resources.GetObject("DTP_HastaHora.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_HastaHora.Enabled = CType(resources.GetObject("DTP_HastaHora.Enabled"), Boolean)
        Me.DTP_HastaHora.Font = CType(resources.GetObject("DTP_HastaHora.Font"), System.Drawing.Font)
        Me.DTP_HastaHora.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_HastaHora.ImeMode = CType(resources.GetObject("DTP_HastaHora.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_HastaHora.Location = CType(resources.GetObject("DTP_HastaHora.Location"), System.Drawing.Point)
        Me.DTP_HastaHora.Name = "DTP_HastaHora"
        Me.DTP_HastaHora.RightToLeft = CType(resources.GetObject("DTP_HastaHora.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_HastaHora.ShowUpDown = True
        Me.DTP_HastaHora.Size = CType(resources.GetObject("DTP_HastaHora.Size"), System.Drawing.Size)
        Me.DTP_HastaHora.TabIndex = CType(resources.GetObject("DTP_HastaHora.TabIndex"), Integer)
        Me.DTP_HastaHora.Value = New Date(2007, 9, 28, 0, 0, 0, 0)
        Me.DTP_HastaHora.Visible = CType(resources.GetObject("DTP_HastaHora.Visible"), Boolean)
        '
        'DTP_DesdeHora
        '
        Me.DTP_DesdeHora.AccessibleDescription = resources.GetString("DTP_DesdeHora.AccessibleDescription")
        Me.DTP_DesdeHora.AccessibleName = resources.GetString("DTP_DesdeHora.AccessibleName")
        Me.DTP_DesdeHora.Anchor = CType(resources.GetObject("DTP_DesdeHora.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_DesdeHora.BackgroundImage = CType(resources.GetObject("DTP_DesdeHora.BackgroundImage"), System.Drawing.Image)
        Me.DTP_DesdeHora.CalendarFont = CType(resources.GetObject("DTP_DesdeHora.CalendarFont"), System.Drawing.Font)
        Me.DTP_DesdeHora.CustomFormat = "HH:mm:ss"
        Me.DTP_DesdeHora.Dock = CType(resources.GetObject("DTP_DesdeHora.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_DesdeHora.DropDownAlign = CType(resources.GetObject("DTP_DesdeHora.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_DesdeHora.Enabled = CType(resources.GetObject("DTP_DesdeHora.Enabled"), Boolean)
        Me.DTP_DesdeHora.Font = CType(resources.GetObject("DTP_DesdeHora.Font"), System.Drawing.Font)
        Me.DTP_DesdeHora.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_DesdeHora.ImeMode = CType(resources.GetObject("DTP_DesdeHora.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_DesdeHora.Location = CType(resources.GetObject("DTP_DesdeHora.Location"), System.Drawing.Point)
        Me.DTP_DesdeHora.Name = "DTP_DesdeHora"
        Me.DTP_DesdeHora.RightToLeft = CType(resources.GetObject("DTP_DesdeHora.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_DesdeHora.ShowUpDown = True
        Me.DTP_DesdeHora.Size = CType(resources.GetObject("DTP_DesdeHora.Size"), System.Drawing.Size)
        Me.DTP_DesdeHora.TabIndex = CType(resources.GetObject("DTP_DesdeHora.TabIndex"), Integer)
        Me.DTP_DesdeHora.Value = New Date(2007, 9, 28, 0, 0, 0, 0)
        Me.DTP_DesdeHora.Visible = CType(resources.GetObject("DTP_DesdeHora.Visible"), Boolean)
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
        'FormDesdeHasta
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
        Me.Controls.Add(Me.P_DesdeHasta)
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
        Me.Name = "FormDesdeHasta"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.P_DesdeHasta.ResumeLayout(False)
        Me.GB_DesdeHasta.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
