Partial Class PanelMaquina
    Inherits System.Windows.Forms.UserControl

    'Dispose
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Windows Form Designer generated code "
    'Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el diseñador de Windows Forms. No lo
    'modifique con el editor de código.
    Private WithEvents SV_Mediciones As ScreenViewer
    Private WithEvents CM_Mediciones As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents MI_Separador As System.Windows.Forms.MenuItem
    Private WithEvents MI_Alarmas As System.Windows.Forms.MenuItem
    Private components As System.ComponentModel.IContainer
    Private WithEvents P_Tendencias As PanelTendencias
    Private WithEvents P_Cargando As System.Windows.Forms.Panel
    Private WithEvents P_Mediciones As System.Windows.Forms.Panel
    Private WithEvents CL_Cargando As CtrlLoading
    Private WithEvents SB_Estado As StatusBarWithProgress
    Private WithEvents P_Historicos As Tendencias
#Region " Designer Files"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PanelMaquina))
        Me.SV_Mediciones = New TelraTo.ScreenViewer
        Me.CM_Mediciones = New System.Windows.Forms.ContextMenu
        Me.MI_Propiedades = New System.Windows.Forms.MenuItem
        Me.MI_Separador = New System.Windows.Forms.MenuItem
        Me.MI_Alarmas = New System.Windows.Forms.MenuItem
        Me.P_Tendencias = New PanelTendencias
        Me.P_Mediciones = New System.Windows.Forms.Panel
        Me.SB_Estado = New StatusBarWithProgress
        Me.P_Cargando = New System.Windows.Forms.Panel
        Me.CL_Cargando = New CtrlLoading
        Me.P_Historicos = New TelraTo.Tendencias
        Me.P_Mediciones.SuspendLayout()
        Me.P_Cargando.SuspendLayout()
        Me.SuspendLayout()
        '
        'SV_Mediciones
        '
        Me.SV_Mediciones.AccessibleDescription = resources.GetString("SV_Mediciones.AccessibleDescription")
        Me.SV_Mediciones.AccessibleName = resources.GetString("SV_Mediciones.AccessibleName")
        Me.SV_Mediciones.Anchor = CType(resources.GetObject("SV_Mediciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.SV_Mediciones.AutoScroll = CType(resources.GetObject("SV_Mediciones.AutoScroll"), Boolean)
        Me.SV_Mediciones.AutoScrollMargin = CType(resources.GetObject("SV_Mediciones.AutoScrollMargin"), System.Drawing.Size)
        Me.SV_Mediciones.AutoScrollMinSize = CType(resources.GetObject("SV_Mediciones.AutoScrollMinSize"), System.Drawing.Size)
        Me.SV_Mediciones.BackgroundImage = CType(resources.GetObject("SV_Mediciones.BackgroundImage"), System.Drawing.Image)
        Me.SV_Mediciones.ContextMenu = Me.CM_Mediciones
        Me.SV_Mediciones.Dock = CType(resources.GetObject("SV_Mediciones.Dock"), System.Windows.Forms.DockStyle)
        Me.SV_Mediciones.Enabled = CType(resources.GetObject("SV_Mediciones.Enabled"), Boolean)
        Me.SV_Mediciones.Font = CType(resources.GetObject("SV_Mediciones.Font"), System.Drawing.Font)
        Me.SV_Mediciones.Imagen = Nothing
        Me.SV_Mediciones.ImeMode = CType(resources.GetObject("SV_Mediciones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.SV_Mediciones.ItemCenter = False
        Me.SV_Mediciones.ItemFont = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SV_Mediciones.ItemMinSize = New System.Drawing.Size(48, 24)
        Me.SV_Mediciones.ItemSymSize = False
        Me.SV_Mediciones.Location = CType(resources.GetObject("SV_Mediciones.Location"), System.Drawing.Point)
        Me.SV_Mediciones.Name = "SV_Mediciones"
        Me.SV_Mediciones.RightToLeft = CType(resources.GetObject("SV_Mediciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SV_Mediciones.Size = CType(resources.GetObject("SV_Mediciones.Size"), System.Drawing.Size)
        Me.SV_Mediciones.TabIndex = CType(resources.GetObject("SV_Mediciones.TabIndex"), Integer)
        Me.SV_Mediciones.Visible = CType(resources.GetObject("SV_Mediciones.Visible"), Boolean)
        Me.SV_Mediciones.Zoom = 1.0!
        Me.SV_Mediciones.ZoomEnable = True
        '
        'CM_Mediciones
        '
        Me.CM_Mediciones.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Propiedades, Me.MI_Separador, Me.MI_Alarmas})
        Me.CM_Mediciones.RightToLeft = CType(resources.GetObject("CM_Mediciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Propiedades
        '
        Me.MI_Propiedades.Enabled = CType(resources.GetObject("MI_Propiedades.Enabled"), Boolean)
        Me.MI_Propiedades.Index = 0
        Me.MI_Propiedades.Shortcut = CType(resources.GetObject("MI_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Propiedades.ShowShortcut = CType(resources.GetObject("MI_Propiedades.ShowShortcut"), Boolean)
        Me.MI_Propiedades.Text = resources.GetString("MI_Propiedades.Text")
        Me.MI_Propiedades.Visible = CType(resources.GetObject("MI_Propiedades.Visible"), Boolean)
        '
        'MI_Separador
        '
        Me.MI_Separador.Enabled = CType(resources.GetObject("MI_Separador.Enabled"), Boolean)
        Me.MI_Separador.Index = 1
        Me.MI_Separador.Shortcut = CType(resources.GetObject("MI_Separador.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Separador.ShowShortcut = CType(resources.GetObject("MI_Separador.ShowShortcut"), Boolean)
        Me.MI_Separador.Text = resources.GetString("MI_Separador.Text")
        Me.MI_Separador.Visible = CType(resources.GetObject("MI_Separador.Visible"), Boolean)
        '
        'MI_Alarmas
        '
        Me.MI_Alarmas.Enabled = CType(resources.GetObject("MI_Alarmas.Enabled"), Boolean)
        Me.MI_Alarmas.Index = 2
        Me.MI_Alarmas.Shortcut = CType(resources.GetObject("MI_Alarmas.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Alarmas.ShowShortcut = CType(resources.GetObject("MI_Alarmas.ShowShortcut"), Boolean)
        Me.MI_Alarmas.Text = resources.GetString("MI_Alarmas.Text")
        Me.MI_Alarmas.Visible = CType(resources.GetObject("MI_Alarmas.Visible"), Boolean)
        '
        'P_Tendencias
        '
        Me.P_Tendencias.AccessibleDescription = resources.GetString("P_Tendencias.AccessibleDescription")
        Me.P_Tendencias.AccessibleName = resources.GetString("P_Tendencias.AccessibleName")
        Me.P_Tendencias.Anchor = CType(resources.GetObject("P_Tendencias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Tendencias.AutoScroll = CType(resources.GetObject("P_Tendencias.AutoScroll"), Boolean)
        Me.P_Tendencias.AutoScrollMargin = CType(resources.GetObject("P_Tendencias.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Tendencias.AutoScrollMinSize = CType(resources.GetObject("P_Tendencias.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Tendencias.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Tendencias.BackgroundImage = CType(resources.GetObject("P_Tendencias.BackgroundImage"), System.Drawing.Image)
        Me.P_Tendencias.Dock = CType(resources.GetObject("P_Tendencias.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Tendencias.Enabled = CType(resources.GetObject("P_Tendencias.Enabled"), Boolean)
        Me.P_Tendencias.Font = CType(resources.GetObject("P_Tendencias.Font"), System.Drawing.Font)
        Me.P_Tendencias.ImeMode = CType(resources.GetObject("P_Tendencias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Tendencias.Location = CType(resources.GetObject("P_Tendencias.Location"), System.Drawing.Point)
        Me.P_Tendencias.Name = "P_Tendencias"
        Me.P_Tendencias.RightToLeft = CType(resources.GetObject("P_Tendencias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Tendencias.Size = CType(resources.GetObject("P_Tendencias.Size"), System.Drawing.Size)
        Me.P_Tendencias.TabIndex = CType(resources.GetObject("P_Tendencias.TabIndex"), Integer)
        Me.P_Tendencias.VarSelectEnabled = True
        Me.P_Tendencias.Visible = CType(resources.GetObject("P_Tendencias.Visible"), Boolean)
        '
        'P_Mediciones
        '
        Me.P_Mediciones.AccessibleDescription = resources.GetString("P_Mediciones.AccessibleDescription")
        Me.P_Mediciones.AccessibleName = resources.GetString("P_Mediciones.AccessibleName")
        Me.P_Mediciones.Anchor = CType(resources.GetObject("P_Mediciones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Mediciones.AutoScroll = CType(resources.GetObject("P_Mediciones.AutoScroll"), Boolean)
        Me.P_Mediciones.AutoScrollMargin = CType(resources.GetObject("P_Mediciones.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Mediciones.AutoScrollMinSize = CType(resources.GetObject("P_Mediciones.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Mediciones.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Mediciones.BackgroundImage = CType(resources.GetObject("P_Mediciones.BackgroundImage"), System.Drawing.Image)
        Me.P_Mediciones.Controls.Add(Me.SV_Mediciones)
        Me.P_Mediciones.Controls.Add(Me.SB_Estado)
        Me.P_Mediciones.Dock = CType(resources.GetObject("P_Mediciones.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Mediciones.Enabled = CType(resources.GetObject("P_Mediciones.Enabled"), Boolean)
        Me.P_Mediciones.Font = CType(resources.GetObject("P_Mediciones.Font"), System.Drawing.Font)
        Me.P_Mediciones.ImeMode = CType(resources.GetObject("P_Mediciones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Mediciones.Location = CType(resources.GetObject("P_Mediciones.Location"), System.Drawing.Point)
        Me.P_Mediciones.Name = "P_Mediciones"
        Me.P_Mediciones.RightToLeft = CType(resources.GetObject("P_Mediciones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Mediciones.Size = CType(resources.GetObject("P_Mediciones.Size"), System.Drawing.Size)
        Me.P_Mediciones.TabIndex = CType(resources.GetObject("P_Mediciones.TabIndex"), Integer)
        Me.P_Mediciones.Text = resources.GetString("P_Mediciones.Text")
        Me.P_Mediciones.Visible = CType(resources.GetObject("P_Mediciones.Visible"), Boolean)
        '
        'SB_Estado
        '
        Me.SB_Estado.AccessibleDescription = resources.GetString("SB_Estado.AccessibleDescription")
        Me.SB_Estado.AccessibleName = resources.GetString("SB_Estado.AccessibleName")
        Me.SB_Estado.Anchor = CType(resources.GetObject("SB_Estado.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.SB_Estado.AutoScroll = CType(resources.GetObject("SB_Estado.AutoScroll"), Boolean)
        Me.SB_Estado.AutoScrollMargin = CType(resources.GetObject("SB_Estado.AutoScrollMargin"), System.Drawing.Size)
        Me.SB_Estado.AutoScrollMinSize = CType(resources.GetObject("SB_Estado.AutoScrollMinSize"), System.Drawing.Size)
        Me.SB_Estado.BackgroundImage = CType(resources.GetObject("SB_Estado.BackgroundImage"), System.Drawing.Image)
        Me.SB_Estado.Dock = CType(resources.GetObject("SB_Estado.Dock"), System.Windows.Forms.DockStyle)
        Me.SB_Estado.Enabled = CType(resources.GetObject("SB_Estado.Enabled"), Boolean)
        Me.SB_Estado.Estado = StatusBarWithProgress.EEstado.Normal
        Me.SB_Estado.Font = CType(resources.GetObject("SB_Estado.Font"), System.Drawing.Font)
        Me.SB_Estado.ImeMode = CType(resources.GetObject("SB_Estado.ImeMode"), System.Windows.Forms.ImeMode)
        Me.SB_Estado.Location = CType(resources.GetObject("SB_Estado.Location"), System.Drawing.Point)
        Me.SB_Estado.Name = "SB_Estado"
        Me.SB_Estado.RightToLeft = CType(resources.GetObject("SB_Estado.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SB_Estado.Size = CType(resources.GetObject("SB_Estado.Size"), System.Drawing.Size)
        Me.SB_Estado.TabIndex = CType(resources.GetObject("SB_Estado.TabIndex"), Integer)
        Me.SB_Estado.Texto = Nothing
        Me.SB_Estado.Visible = CType(resources.GetObject("SB_Estado.Visible"), Boolean)
        '
        'P_Cargando
        '
        Me.P_Cargando.AccessibleDescription = resources.GetString("P_Cargando.AccessibleDescription")
        Me.P_Cargando.AccessibleName = resources.GetString("P_Cargando.AccessibleName")
        Me.P_Cargando.Anchor = CType(resources.GetObject("P_Cargando.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Cargando.AutoScroll = CType(resources.GetObject("P_Cargando.AutoScroll"), Boolean)
        Me.P_Cargando.AutoScrollMargin = CType(resources.GetObject("P_Cargando.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Cargando.AutoScrollMinSize = CType(resources.GetObject("P_Cargando.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Cargando.BackgroundImage = CType(resources.GetObject("P_Cargando.BackgroundImage"), System.Drawing.Image)
        Me.P_Cargando.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_Cargando.Controls.Add(Me.CL_Cargando)
        Me.P_Cargando.Dock = CType(resources.GetObject("P_Cargando.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Cargando.Enabled = CType(resources.GetObject("P_Cargando.Enabled"), Boolean)
        Me.P_Cargando.Font = CType(resources.GetObject("P_Cargando.Font"), System.Drawing.Font)
        Me.P_Cargando.ImeMode = CType(resources.GetObject("P_Cargando.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Cargando.Location = CType(resources.GetObject("P_Cargando.Location"), System.Drawing.Point)
        Me.P_Cargando.Name = "P_Cargando"
        Me.P_Cargando.RightToLeft = CType(resources.GetObject("P_Cargando.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Cargando.Size = CType(resources.GetObject("P_Cargando.Size"), System.Drawing.Size)
        Me.P_Cargando.TabIndex = CType(resources.GetObject("P_Cargando.TabIndex"), Integer)
        Me.P_Cargando.Text = resources.GetString("P_Cargando.Text")
        Me.P_Cargando.Visible = CType(resources.GetObject("P_Cargando.Visible"), Boolean)
        '
        'CL_Cargando
        '
        Me.CL_Cargando.AccessibleDescription = resources.GetString("CL_Cargando.AccessibleDescription")
        Me.CL_Cargando.AccessibleName = resources.GetString("CL_Cargando.AccessibleName")
        Me.CL_Cargando.Anchor = CType(resources.GetObject("CL_Cargando.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CL_Cargando.AutoScroll = CType(resources.GetObject("CL_Cargando.AutoScroll"), Boolean)
        Me.CL_Cargando.AutoScrollMargin = CType(resources.GetObject("CL_Cargando.AutoScrollMargin"), System.Drawing.Size)
        Me.CL_Cargando.AutoScrollMinSize = CType(resources.GetObject("CL_Cargando.AutoScrollMinSize"), System.Drawing.Size)
        Me.CL_Cargando.BackColor = System.Drawing.Color.White
        Me.CL_Cargando.BackgroundImage = CType(resources.GetObject("CL_Cargando.BackgroundImage"), System.Drawing.Image)
        Me.CL_Cargando.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.CL_Cargando.Dock = CType(resources.GetObject("CL_Cargando.Dock"), System.Windows.Forms.DockStyle)
        Me.CL_Cargando.Enabled = CType(resources.GetObject("CL_Cargando.Enabled"), Boolean)
        Me.CL_Cargando.Font = CType(resources.GetObject("CL_Cargando.Font"), System.Drawing.Font)
        Me.CL_Cargando.ImeMode = CType(resources.GetObject("CL_Cargando.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CL_Cargando.Location = CType(resources.GetObject("CL_Cargando.Location"), System.Drawing.Point)
        Me.CL_Cargando.Name = "CL_Cargando"
        Me.CL_Cargando.RightToLeft = CType(resources.GetObject("CL_Cargando.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CL_Cargando.Size = CType(resources.GetObject("CL_Cargando.Size"), System.Drawing.Size)
        Me.CL_Cargando.TabIndex = CType(resources.GetObject("CL_Cargando.TabIndex"), Integer)
        Me.CL_Cargando.Visible = CType(resources.GetObject("CL_Cargando.Visible"), Boolean)
        '
        'P_Historicos
        '
        Me.P_Historicos.AccessibleDescription = resources.GetString("P_Historicos.AccessibleDescription")
        Me.P_Historicos.AccessibleName = resources.GetString("P_Historicos.AccessibleName")
        Me.P_Historicos.Anchor = CType(resources.GetObject("P_Historicos.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Historicos.AutoScroll = CType(resources.GetObject("P_Historicos.AutoScroll"), Boolean)
        Me.P_Historicos.AutoScrollMargin = CType(resources.GetObject("P_Historicos.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Historicos.AutoScrollMinSize = CType(resources.GetObject("P_Historicos.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Historicos.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Historicos.BackgroundImage = CType(resources.GetObject("P_Historicos.BackgroundImage"), System.Drawing.Image)
        Me.P_Historicos.CruzVisible = False
        Me.P_Historicos.Dock = CType(resources.GetObject("P_Historicos.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Historicos.Enabled = CType(resources.GetObject("P_Historicos.Enabled"), Boolean)
        Me.P_Historicos.Font = CType(resources.GetObject("P_Historicos.Font"), System.Drawing.Font)
        Me.P_Historicos.HeaderRightText = resources.GetString("P_Historicos.HeaderRightText")
        Me.P_Historicos.HeaderRightVisible = False
        Me.P_Historicos.HeaderSize = New System.Drawing.Size(544, 24)
        Me.P_Historicos.HeaderText = resources.GetString("P_Historicos.HeaderText")
        Me.P_Historicos.HeaderVisible = False
        Me.P_Historicos.ImeMode = CType(resources.GetObject("P_Historicos.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Historicos.Location = CType(resources.GetObject("P_Historicos.Location"), System.Drawing.Point)
        Me.P_Historicos.Name = "P_Historicos"
        Me.P_Historicos.RightToLeft = CType(resources.GetObject("P_Historicos.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Historicos.Size = CType(resources.GetObject("P_Historicos.Size"), System.Drawing.Size)
        Me.P_Historicos.TabIndex = CType(resources.GetObject("P_Historicos.TabIndex"), Integer)
        Me.P_Historicos.VarSelectEnabled = True
        Me.P_Historicos.Visible = CType(resources.GetObject("P_Historicos.Visible"), Boolean)
        '
        'PanelMaquina
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.P_Cargando)
        Me.Controls.Add(Me.P_Mediciones)
        Me.Controls.Add(Me.P_Tendencias)
        Me.Controls.Add(Me.P_Historicos)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "PanelMaquina"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.P_Mediciones.ResumeLayout(False)
        Me.P_Cargando.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
#End Region

End Class
