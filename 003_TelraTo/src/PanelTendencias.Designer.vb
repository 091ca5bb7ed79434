Partial Class PanelTendencias
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PanelTendencias))
        Me.TB_Ten = New System.Windows.Forms.ToolBar
        Me.TBB_Config = New System.Windows.Forms.ToolBarButton
        Me.TBB_Sep1 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Atras = New System.Windows.Forms.ToolBarButton
        Me.TBB_Adelante = New System.Windows.Forms.ToolBarButton
        Me.TBB_Sep2 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Selector = New System.Windows.Forms.ToolBarButton
        Me.TBB_Zoom = New System.Windows.Forms.ToolBarButton
        Me.TBB_AutoEscalar = New System.Windows.Forms.ToolBarButton
        Me.TBB_AutoRango = New System.Windows.Forms.ToolBarButton
        Me.TBB_Sep3 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Cursor = New System.Windows.Forms.ToolBarButton
        Me.TBB_Referencia = New System.Windows.Forms.ToolBarButton
        Me.IL_Tendencia = New System.Windows.Forms.ImageList(Me.components)
        Me.P_Divisor1 = New System.Windows.Forms.Panel
        Me.P_Divisor2 = New System.Windows.Forms.Panel
        Me.DTen = New TelraTo.DTendenciasRT
        Me.CM_Tendencia = New System.Windows.Forms.ContextMenu
        Me.MI_TenCfg = New System.Windows.Forms.MenuItem
        Me.MI_EscAjustar = New System.Windows.Forms.MenuItem
        Me.MI_EscRango = New System.Windows.Forms.MenuItem
        Me.MI_EscTiempo = New System.Windows.Forms.MenuItem
        Me.MI_Separador1 = New System.Windows.Forms.MenuItem
        Me.MI_Cursor = New System.Windows.Forms.MenuItem
        Me.MI_Referencia = New System.Windows.Forms.MenuItem
        Me.MI_EscsAjustar = New System.Windows.Forms.MenuItem
        Me.MI_EscsRango = New System.Windows.Forms.MenuItem
        Me.MI_Separador2 = New System.Windows.Forms.MenuItem
        Me.MI_Copiar = New System.Windows.Forms.MenuItem
        Me.MI_Ocultar = New System.Windows.Forms.MenuItem
        Me.MI_Separador3 = New System.Windows.Forms.MenuItem
        Me.MI_Propiedades = New System.Windows.Forms.MenuItem
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'TB_Ten
        '
        Me.TB_Ten.AccessibleDescription = resources.GetString("TB_Ten.AccessibleDescription")
        Me.TB_Ten.AccessibleName = resources.GetString("TB_Ten.AccessibleName")
        Me.TB_Ten.Anchor = CType(resources.GetObject("TB_Ten.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Ten.Appearance = CType(resources.GetObject("TB_Ten.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.TB_Ten.AutoSize = CType(resources.GetObject("TB_Ten.AutoSize"), Boolean)
        Me.TB_Ten.BackgroundImage = CType(resources.GetObject("TB_Ten.BackgroundImage"), System.Drawing.Image)
        Me.TB_Ten.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Config, Me.TBB_Sep1, Me.TBB_Atras, Me.TBB_Adelante, Me.TBB_Sep2, Me.TBB_Selector, Me.TBB_Zoom, Me.TBB_AutoEscalar, Me.TBB_AutoRango, Me.TBB_Sep3, Me.TBB_Cursor, Me.TBB_Referencia})
        Me.TB_Ten.ButtonSize = CType(resources.GetObject("TB_Ten.ButtonSize"), System.Drawing.Size)
        Me.TB_Ten.Dock = CType(resources.GetObject("TB_Ten.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Ten.DropDownArrows = CType(resources.GetObject("TB_Ten.DropDownArrows"), Boolean)
        Me.TB_Ten.Enabled = CType(resources.GetObject("TB_Ten.Enabled"), Boolean)
        Me.TB_Ten.Font = CType(resources.GetObject("TB_Ten.Font"), System.Drawing.Font)
        Me.TB_Ten.ImageList = Me.IL_Tendencia
        Me.TB_Ten.ImeMode = CType(resources.GetObject("TB_Ten.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Ten.Location = CType(resources.GetObject("TB_Ten.Location"), System.Drawing.Point)
        Me.TB_Ten.Name = "TB_Ten"
        Me.TB_Ten.RightToLeft = CType(resources.GetObject("TB_Ten.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Ten.ShowToolTips = CType(resources.GetObject("TB_Ten.ShowToolTips"), Boolean)
        Me.TB_Ten.Size = CType(resources.GetObject("TB_Ten.Size"), System.Drawing.Size)
        Me.TB_Ten.TabIndex = CType(resources.GetObject("TB_Ten.TabIndex"), Integer)
        Me.TB_Ten.TextAlign = CType(resources.GetObject("TB_Ten.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.TB_Ten.Visible = CType(resources.GetObject("TB_Ten.Visible"), Boolean)
        Me.TB_Ten.Wrappable = CType(resources.GetObject("TB_Ten.Wrappable"), Boolean)
        '
        'TBB_Config
        '
        Me.TBB_Config.Enabled = CType(resources.GetObject("TBB_Config.Enabled"), Boolean)
        Me.TBB_Config.ImageIndex = CType(resources.GetObject("TBB_Config.ImageIndex"), Integer)
        Me.TBB_Config.Text = resources.GetString("TBB_Config.Text")
        Me.TBB_Config.ToolTipText = resources.GetString("TBB_Config.ToolTipText")
        Me.TBB_Config.Visible = CType(resources.GetObject("TBB_Config.Visible"), Boolean)
        '
        'TBB_Sep1
        '
        Me.TBB_Sep1.Enabled = CType(resources.GetObject("TBB_Sep1.Enabled"), Boolean)
        Me.TBB_Sep1.ImageIndex = CType(resources.GetObject("TBB_Sep1.ImageIndex"), Integer)
        Me.TBB_Sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep1.Text = resources.GetString("TBB_Sep1.Text")
        Me.TBB_Sep1.ToolTipText = resources.GetString("TBB_Sep1.ToolTipText")
        Me.TBB_Sep1.Visible = CType(resources.GetObject("TBB_Sep1.Visible"), Boolean)
        '
        'TBB_Atras
        '
        Me.TBB_Atras.Enabled = CType(resources.GetObject("TBB_Atras.Enabled"), Boolean)
        Me.TBB_Atras.ImageIndex = CType(resources.GetObject("TBB_Atras.ImageIndex"), Integer)
        Me.TBB_Atras.Text = resources.GetString("TBB_Atras.Text")
        Me.TBB_Atras.ToolTipText = resources.GetString("TBB_Atras.ToolTipText")
        Me.TBB_Atras.Visible = CType(resources.GetObject("TBB_Atras.Visible"), Boolean)
        '
        'TBB_Adelante
        '
        Me.TBB_Adelante.Enabled = CType(resources.GetObject("TBB_Adelante.Enabled"), Boolean)
        Me.TBB_Adelante.ImageIndex = CType(resources.GetObject("TBB_Adelante.ImageIndex"), Integer)
        Me.TBB_Adelante.Text = resources.GetString("TBB_Adelante.Text")
        Me.TBB_Adelante.ToolTipText = resources.GetString("TBB_Adelante.ToolTipText")
        Me.TBB_Adelante.Visible = CType(resources.GetObject("TBB_Adelante.Visible"), Boolean)
        '
        'TBB_Sep2
        '
        Me.TBB_Sep2.Enabled = CType(resources.GetObject("TBB_Sep2.Enabled"), Boolean)
        Me.TBB_Sep2.ImageIndex = CType(resources.GetObject("TBB_Sep2.ImageIndex"), Integer)
        Me.TBB_Sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep2.Text = resources.GetString("TBB_Sep2.Text")
        Me.TBB_Sep2.ToolTipText = resources.GetString("TBB_Sep2.ToolTipText")
        Me.TBB_Sep2.Visible = CType(resources.GetObject("TBB_Sep2.Visible"), Boolean)
        '
        'TBB_Selector
        '
        Me.TBB_Selector.Enabled = CType(resources.GetObject("TBB_Selector.Enabled"), Boolean)
        Me.TBB_Selector.ImageIndex = CType(resources.GetObject("TBB_Selector.ImageIndex"), Integer)
        Me.TBB_Selector.Text = resources.GetString("TBB_Selector.Text")
        Me.TBB_Selector.ToolTipText = resources.GetString("TBB_Selector.ToolTipText")
        Me.TBB_Selector.Visible = CType(resources.GetObject("TBB_Selector.Visible"), Boolean)
        '
        'TBB_Zoom
        '
        Me.TBB_Zoom.Enabled = CType(resources.GetObject("TBB_Zoom.Enabled"), Boolean)
        Me.TBB_Zoom.ImageIndex = CType(resources.GetObject("TBB_Zoom.ImageIndex"), Integer)
        Me.TBB_Zoom.Text = resources.GetString("TBB_Zoom.Text")
        Me.TBB_Zoom.ToolTipText = resources.GetString("TBB_Zoom.ToolTipText")
        Me.TBB_Zoom.Visible = CType(resources.GetObject("TBB_Zoom.Visible"), Boolean)
        '
        'TBB_AutoEscalar
        '
        Me.TBB_AutoEscalar.Enabled = CType(resources.GetObject("TBB_AutoEscalar.Enabled"), Boolean)
        Me.TBB_AutoEscalar.ImageIndex = CType(resources.GetObject("TBB_AutoEscalar.ImageIndex"), Integer)
        Me.TBB_AutoEscalar.Text = resources.GetString("TBB_AutoEscalar.Text")
        Me.TBB_AutoEscalar.ToolTipText = resources.GetString("TBB_AutoEscalar.ToolTipText")
        Me.TBB_AutoEscalar.Visible = CType(resources.GetObject("TBB_AutoEscalar.Visible"), Boolean)
        '
        'TBB_AutoRango
        '
        Me.TBB_AutoRango.Enabled = CType(resources.GetObject("TBB_AutoRango.Enabled"), Boolean)
        Me.TBB_AutoRango.ImageIndex = CType(resources.GetObject("TBB_AutoRango.ImageIndex"), Integer)
        Me.TBB_AutoRango.Text = resources.GetString("TBB_AutoRango.Text")
        Me.TBB_AutoRango.ToolTipText = resources.GetString("TBB_AutoRango.ToolTipText")
        Me.TBB_AutoRango.Visible = CType(resources.GetObject("TBB_AutoRango.Visible"), Boolean)
        '
        'TBB_Sep3
        '
        Me.TBB_Sep3.Enabled = CType(resources.GetObject("TBB_Sep3.Enabled"), Boolean)
        Me.TBB_Sep3.ImageIndex = CType(resources.GetObject("TBB_Sep3.ImageIndex"), Integer)
        Me.TBB_Sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Sep3.Text = resources.GetString("TBB_Sep3.Text")
        Me.TBB_Sep3.ToolTipText = resources.GetString("TBB_Sep3.ToolTipText")
        Me.TBB_Sep3.Visible = CType(resources.GetObject("TBB_Sep3.Visible"), Boolean)
        '
        'TBB_Cursor
        '
        Me.TBB_Cursor.Enabled = CType(resources.GetObject("TBB_Cursor.Enabled"), Boolean)
        Me.TBB_Cursor.ImageIndex = CType(resources.GetObject("TBB_Cursor.ImageIndex"), Integer)
        Me.TBB_Cursor.Text = resources.GetString("TBB_Cursor.Text")
        Me.TBB_Cursor.ToolTipText = resources.GetString("TBB_Cursor.ToolTipText")
        Me.TBB_Cursor.Visible = CType(resources.GetObject("TBB_Cursor.Visible"), Boolean)
        '
        'TBB_Referencia
        '
        Me.TBB_Referencia.Enabled = CType(resources.GetObject("TBB_Referencia.Enabled"), Boolean)
        Me.TBB_Referencia.ImageIndex = CType(resources.GetObject("TBB_Referencia.ImageIndex"), Integer)
        Me.TBB_Referencia.Text = resources.GetString("TBB_Referencia.Text")
        Me.TBB_Referencia.ToolTipText = resources.GetString("TBB_Referencia.ToolTipText")
        Me.TBB_Referencia.Visible = CType(resources.GetObject("TBB_Referencia.Visible"), Boolean)
        '
        'IL_Tendencia
        '
        Me.IL_Tendencia.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Tendencia.ImageSize = CType(resources.GetObject("IL_Tendencia.ImageSize"), System.Drawing.Size)
        Me.IL_Tendencia.ImageStream = CType(resources.GetObject("IL_Tendencia.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Tendencia.TransparentColor = System.Drawing.Color.Transparent
        '
        'P_Divisor1
        '
        Me.P_Divisor1.AccessibleDescription = resources.GetString("P_Divisor1.AccessibleDescription")
        Me.P_Divisor1.AccessibleName = resources.GetString("P_Divisor1.AccessibleName")
        Me.P_Divisor1.Anchor = CType(resources.GetObject("P_Divisor1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Divisor1.AutoScroll = CType(resources.GetObject("P_Divisor1.AutoScroll"), Boolean)
        Me.P_Divisor1.AutoScrollMargin = CType(resources.GetObject("P_Divisor1.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Divisor1.AutoScrollMinSize = CType(resources.GetObject("P_Divisor1.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Divisor1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Divisor1.BackgroundImage = CType(resources.GetObject("P_Divisor1.BackgroundImage"), System.Drawing.Image)
        Me.P_Divisor1.Dock = CType(resources.GetObject("P_Divisor1.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Divisor1.Enabled = CType(resources.GetObject("P_Divisor1.Enabled"), Boolean)
        Me.P_Divisor1.Font = CType(resources.GetObject("P_Divisor1.Font"), System.Drawing.Font)
        Me.P_Divisor1.ImeMode = CType(resources.GetObject("P_Divisor1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Divisor1.Location = CType(resources.GetObject("P_Divisor1.Location"), System.Drawing.Point)
        Me.P_Divisor1.Name = "P_Divisor1"
        Me.P_Divisor1.RightToLeft = CType(resources.GetObject("P_Divisor1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Divisor1.Size = CType(resources.GetObject("P_Divisor1.Size"), System.Drawing.Size)
        Me.P_Divisor1.TabIndex = CType(resources.GetObject("P_Divisor1.TabIndex"), Integer)
        Me.P_Divisor1.Text = resources.GetString("P_Divisor1.Text")
        Me.P_Divisor1.Visible = CType(resources.GetObject("P_Divisor1.Visible"), Boolean)
        '
        'P_Divisor2
        '
        Me.P_Divisor2.AccessibleDescription = resources.GetString("P_Divisor2.AccessibleDescription")
        Me.P_Divisor2.AccessibleName = resources.GetString("P_Divisor2.AccessibleName")
        Me.P_Divisor2.Anchor = CType(resources.GetObject("P_Divisor2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Divisor2.AutoScroll = CType(resources.GetObject("P_Divisor2.AutoScroll"), Boolean)
        Me.P_Divisor2.AutoScrollMargin = CType(resources.GetObject("P_Divisor2.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Divisor2.AutoScrollMinSize = CType(resources.GetObject("P_Divisor2.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Divisor2.BackColor = System.Drawing.Color.White
        Me.P_Divisor2.BackgroundImage = CType(resources.GetObject("P_Divisor2.BackgroundImage"), System.Drawing.Image)
        Me.P_Divisor2.Dock = CType(resources.GetObject("P_Divisor2.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Divisor2.Enabled = CType(resources.GetObject("P_Divisor2.Enabled"), Boolean)
        Me.P_Divisor2.Font = CType(resources.GetObject("P_Divisor2.Font"), System.Drawing.Font)
        Me.P_Divisor2.ImeMode = CType(resources.GetObject("P_Divisor2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Divisor2.Location = CType(resources.GetObject("P_Divisor2.Location"), System.Drawing.Point)
        Me.P_Divisor2.Name = "P_Divisor2"
        Me.P_Divisor2.RightToLeft = CType(resources.GetObject("P_Divisor2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Divisor2.Size = CType(resources.GetObject("P_Divisor2.Size"), System.Drawing.Size)
        Me.P_Divisor2.TabIndex = CType(resources.GetObject("P_Divisor2.TabIndex"), Integer)
        Me.P_Divisor2.Text = resources.GetString("P_Divisor2.Text")
        Me.P_Divisor2.Visible = CType(resources.GetObject("P_Divisor2.Visible"), Boolean)
        '
        'DTen
        '
        Me.DTen.AccessibleDescription = resources.GetString("DTen.AccessibleDescription")
        Me.DTen.AccessibleName = resources.GetString("DTen.AccessibleName")
        Me.DTen.Anchor = CType(resources.GetObject("DTen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTen.AutoScroll = CType(resources.GetObject("DTen.AutoScroll"), Boolean)
        Me.DTen.AutoScrollMargin = CType(resources.GetObject("DTen.AutoScrollMargin"), System.Drawing.Size)
        Me.DTen.AutoScrollMinSize = CType(resources.GetObject("DTen.AutoScrollMinSize"), System.Drawing.Size)
        Me.DTen.BackgroundImage = CType(resources.GetObject("DTen.BackgroundImage"), System.Drawing.Image)
        Me.DTen.CantidadMaximaTendencias = 10
        Me.DTen.ContextMenu = Me.CM_Tendencia
        Me.DTen.CursorValor = 300000
        Me.DTen.CursorVisible = False
        Me.DTen.Dock = CType(resources.GetObject("DTen.Dock"), System.Windows.Forms.DockStyle)
        Me.DTen.EjeXMax = 600000
        Me.DTen.EjeXMin = 0
        Me.DTen.Enabled = CType(resources.GetObject("DTen.Enabled"), Boolean)
        Me.DTen.Font = CType(resources.GetObject("DTen.Font"), System.Drawing.Font)
        Me.DTen.ImeMode = CType(resources.GetObject("DTen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTen.Location = CType(resources.GetObject("DTen.Location"), System.Drawing.Point)
        Me.DTen.Margen = 5
        Me.DTen.Name = "DTen"
        Me.DTen.ReferenciaVisible = True
        Me.DTen.RightToLeft = CType(resources.GetObject("DTen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTen.SelectorVisible = False
        Me.DTen.Size = CType(resources.GetObject("DTen.Size"), System.Drawing.Size)
        Me.DTen.StrNombre = resources.GetString("DTen.StrNombre")
        Me.DTen.StrTituloTendencias = resources.GetString("DTen.StrTituloTendencias")
        Me.DTen.TabIndex = CType(resources.GetObject("DTen.TabIndex"), Integer)
        Me.DTen.TendenciaSeleccionada = Nothing
        Me.DTen.Tiempo = 600000
        Me.DTen.Visible = CType(resources.GetObject("DTen.Visible"), Boolean)
        '
        'CM_Tendencia
        '
        Me.CM_Tendencia.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_TenCfg, Me.MI_EscAjustar, Me.MI_EscRango, Me.MI_EscTiempo, Me.MI_Separador1, Me.MI_Cursor, Me.MI_Referencia, Me.MI_EscsAjustar, Me.MI_EscsRango, Me.MI_Separador2, Me.MI_Copiar, Me.MI_Ocultar, Me.MI_Separador3, Me.MI_Propiedades})
        Me.CM_Tendencia.RightToLeft = CType(resources.GetObject("CM_Tendencia.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_TenCfg
        '
        Me.MI_TenCfg.Enabled = CType(resources.GetObject("MI_TenCfg.Enabled"), Boolean)
        Me.MI_TenCfg.Index = 0
        Me.MI_TenCfg.Shortcut = CType(resources.GetObject("MI_TenCfg.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_TenCfg.ShowShortcut = CType(resources.GetObject("MI_TenCfg.ShowShortcut"), Boolean)
        Me.MI_TenCfg.Text = resources.GetString("MI_TenCfg.Text")
        Me.MI_TenCfg.Visible = CType(resources.GetObject("MI_TenCfg.Visible"), Boolean)
        '
        'MI_EscAjustar
        '
        Me.MI_EscAjustar.Enabled = CType(resources.GetObject("MI_EscAjustar.Enabled"), Boolean)
        Me.MI_EscAjustar.Index = 1
        Me.MI_EscAjustar.Shortcut = CType(resources.GetObject("MI_EscAjustar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EscAjustar.ShowShortcut = CType(resources.GetObject("MI_EscAjustar.ShowShortcut"), Boolean)
        Me.MI_EscAjustar.Text = resources.GetString("MI_EscAjustar.Text")
        Me.MI_EscAjustar.Visible = CType(resources.GetObject("MI_EscAjustar.Visible"), Boolean)
        '
        'MI_EscRango
        '
        Me.MI_EscRango.Enabled = CType(resources.GetObject("MI_EscRango.Enabled"), Boolean)
        Me.MI_EscRango.Index = 2
        Me.MI_EscRango.Shortcut = CType(resources.GetObject("MI_EscRango.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EscRango.ShowShortcut = CType(resources.GetObject("MI_EscRango.ShowShortcut"), Boolean)
        Me.MI_EscRango.Text = resources.GetString("MI_EscRango.Text")
        Me.MI_EscRango.Visible = CType(resources.GetObject("MI_EscRango.Visible"), Boolean)
        '
        'MI_EscTiempo
        '
        Me.MI_EscTiempo.Enabled = CType(resources.GetObject("MI_EscTiempo.Enabled"), Boolean)
        Me.MI_EscTiempo.Index = 3
        Me.MI_EscTiempo.Shortcut = CType(resources.GetObject("MI_EscTiempo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EscTiempo.ShowShortcut = CType(resources.GetObject("MI_EscTiempo.ShowShortcut"), Boolean)
        Me.MI_EscTiempo.Text = resources.GetString("MI_EscTiempo.Text")
        Me.MI_EscTiempo.Visible = CType(resources.GetObject("MI_EscTiempo.Visible"), Boolean)
        '
        'MI_Separador1
        '
        Me.MI_Separador1.Enabled = CType(resources.GetObject("MI_Separador1.Enabled"), Boolean)
        Me.MI_Separador1.Index = 4
        Me.MI_Separador1.Shortcut = CType(resources.GetObject("MI_Separador1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Separador1.ShowShortcut = CType(resources.GetObject("MI_Separador1.ShowShortcut"), Boolean)
        Me.MI_Separador1.Text = resources.GetString("MI_Separador1.Text")
        Me.MI_Separador1.Visible = CType(resources.GetObject("MI_Separador1.Visible"), Boolean)
        '
        'MI_Cursor
        '
        Me.MI_Cursor.Enabled = CType(resources.GetObject("MI_Cursor.Enabled"), Boolean)
        Me.MI_Cursor.Index = 5
        Me.MI_Cursor.Shortcut = CType(resources.GetObject("MI_Cursor.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Cursor.ShowShortcut = CType(resources.GetObject("MI_Cursor.ShowShortcut"), Boolean)
        Me.MI_Cursor.Text = resources.GetString("MI_Cursor.Text")
        Me.MI_Cursor.Visible = CType(resources.GetObject("MI_Cursor.Visible"), Boolean)
        '
        'MI_Referencia
        '
        Me.MI_Referencia.Enabled = CType(resources.GetObject("MI_Referencia.Enabled"), Boolean)
        Me.MI_Referencia.Index = 6
        Me.MI_Referencia.Shortcut = CType(resources.GetObject("MI_Referencia.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Referencia.ShowShortcut = CType(resources.GetObject("MI_Referencia.ShowShortcut"), Boolean)
        Me.MI_Referencia.Text = resources.GetString("MI_Referencia.Text")
        Me.MI_Referencia.Visible = CType(resources.GetObject("MI_Referencia.Visible"), Boolean)
        '
        'MI_EscsAjustar
        '
        Me.MI_EscsAjustar.Enabled = CType(resources.GetObject("MI_EscsAjustar.Enabled"), Boolean)
        Me.MI_EscsAjustar.Index = 7
        Me.MI_EscsAjustar.Shortcut = CType(resources.GetObject("MI_EscsAjustar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EscsAjustar.ShowShortcut = CType(resources.GetObject("MI_EscsAjustar.ShowShortcut"), Boolean)
        Me.MI_EscsAjustar.Text = resources.GetString("MI_EscsAjustar.Text")
        Me.MI_EscsAjustar.Visible = CType(resources.GetObject("MI_EscsAjustar.Visible"), Boolean)
        '
        'MI_EscsRango
        '
        Me.MI_EscsRango.Enabled = CType(resources.GetObject("MI_EscsRango.Enabled"), Boolean)
        Me.MI_EscsRango.Index = 8
        Me.MI_EscsRango.Shortcut = CType(resources.GetObject("MI_EscsRango.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_EscsRango.ShowShortcut = CType(resources.GetObject("MI_EscsRango.ShowShortcut"), Boolean)
        Me.MI_EscsRango.Text = resources.GetString("MI_EscsRango.Text")
        Me.MI_EscsRango.Visible = CType(resources.GetObject("MI_EscsRango.Visible"), Boolean)
        '
        'MI_Separador2
        '
        Me.MI_Separador2.Enabled = CType(resources.GetObject("MI_Separador2.Enabled"), Boolean)
        Me.MI_Separador2.Index = 9
        Me.MI_Separador2.Shortcut = CType(resources.GetObject("MI_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Separador2.ShowShortcut = CType(resources.GetObject("MI_Separador2.ShowShortcut"), Boolean)
        Me.MI_Separador2.Text = resources.GetString("MI_Separador2.Text")
        Me.MI_Separador2.Visible = CType(resources.GetObject("MI_Separador2.Visible"), Boolean)
        '
        'MI_Copiar
        '
        Me.MI_Copiar.Enabled = CType(resources.GetObject("MI_Copiar.Enabled"), Boolean)
        Me.MI_Copiar.Index = 10
        Me.MI_Copiar.Shortcut = CType(resources.GetObject("MI_Copiar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Copiar.ShowShortcut = CType(resources.GetObject("MI_Copiar.ShowShortcut"), Boolean)
        Me.MI_Copiar.Text = resources.GetString("MI_Copiar.Text")
        Me.MI_Copiar.Visible = CType(resources.GetObject("MI_Copiar.Visible"), Boolean)
        '
        'MI_Ocultar
        '
        Me.MI_Ocultar.Enabled = CType(resources.GetObject("MI_Ocultar.Enabled"), Boolean)
        Me.MI_Ocultar.Index = 11
        Me.MI_Ocultar.Shortcut = CType(resources.GetObject("MI_Ocultar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ocultar.ShowShortcut = CType(resources.GetObject("MI_Ocultar.ShowShortcut"), Boolean)
        Me.MI_Ocultar.Text = resources.GetString("MI_Ocultar.Text")
        Me.MI_Ocultar.Visible = CType(resources.GetObject("MI_Ocultar.Visible"), Boolean)
        '
        'MI_Separador3
        '
        Me.MI_Separador3.Enabled = CType(resources.GetObject("MI_Separador3.Enabled"), Boolean)
        Me.MI_Separador3.Index = 12
        Me.MI_Separador3.Shortcut = CType(resources.GetObject("MI_Separador3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Separador3.ShowShortcut = CType(resources.GetObject("MI_Separador3.ShowShortcut"), Boolean)
        Me.MI_Separador3.Text = resources.GetString("MI_Separador3.Text")
        Me.MI_Separador3.Visible = CType(resources.GetObject("MI_Separador3.Visible"), Boolean)
        '
        'MI_Propiedades
        '
        Me.MI_Propiedades.Enabled = CType(resources.GetObject("MI_Propiedades.Enabled"), Boolean)
        Me.MI_Propiedades.Index = 13
        Me.MI_Propiedades.Shortcut = CType(resources.GetObject("MI_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Propiedades.ShowShortcut = CType(resources.GetObject("MI_Propiedades.ShowShortcut"), Boolean)
        Me.MI_Propiedades.Text = resources.GetString("MI_Propiedades.Text")
        Me.MI_Propiedades.Visible = CType(resources.GetObject("MI_Propiedades.Visible"), Boolean)
        '
        'Timer
        '
        Me.Timer.Interval = 1000
        '
        'PanelTendencias
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.DTen)
        Me.Controls.Add(Me.P_Divisor2)
        Me.Controls.Add(Me.P_Divisor1)
        Me.Controls.Add(Me.TB_Ten)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "PanelTendencias"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents DTen As DTendenciasRT
    Private WithEvents TBB_Config As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Sep1 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_AutoEscalar As System.Windows.Forms.ToolBarButton
    Private WithEvents TB_Ten As System.Windows.Forms.ToolBar
    Private WithEvents TBB_Referencia As System.Windows.Forms.ToolBarButton
    Private WithEvents IL_Tendencia As System.Windows.Forms.ImageList
    Private WithEvents P_Divisor1 As System.Windows.Forms.Panel
    Private WithEvents MI_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents P_Divisor2 As System.Windows.Forms.Panel
    Private WithEvents TBB_Cursor As System.Windows.Forms.ToolBarButton
    Private WithEvents Timer As System.Windows.Forms.Timer
    Private WithEvents CM_Tendencia As System.Windows.Forms.ContextMenu
    Private WithEvents MI_TenCfg As System.Windows.Forms.MenuItem
    Private WithEvents MI_EscAjustar As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Atras As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_EscTiempo As System.Windows.Forms.MenuItem
    Private WithEvents MI_Cursor As System.Windows.Forms.MenuItem
    Private WithEvents MI_Referencia As System.Windows.Forms.MenuItem
    Private WithEvents MI_Separador1 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Separador2 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Copiar As System.Windows.Forms.MenuItem
    Private WithEvents TBB_AutoRango As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_Separador3 As System.Windows.Forms.MenuItem
    Private WithEvents MI_Ocultar As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Sep3 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Zoom As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Selector As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Sep2 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Adelante As System.Windows.Forms.ToolBarButton
    Private WithEvents MI_EscsAjustar As System.Windows.Forms.MenuItem
    Private WithEvents MI_EscsRango As System.Windows.Forms.MenuItem
    Private WithEvents MI_EscRango As System.Windows.Forms.MenuItem
End Class
