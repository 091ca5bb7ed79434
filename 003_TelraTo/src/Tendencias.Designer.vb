Partial Class Tendencias
	Inherits PanelConCruz

	'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

	Private WithEvents ToolBar As System.Windows.Forms.ToolBar
	Private WithEvents TBB_Cursor1 As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_Cursor2 As System.Windows.Forms.ToolBarButton
	Private WithEvents IL_ToolBar As System.Windows.Forms.ImageList
	Private WithEvents HyperTrend As DTendencias
	Private WithEvents CM_Tendencias As System.Windows.Forms.ContextMenu
	Private WithEvents MI_CambiarEscala As System.Windows.Forms.MenuItem
	Private WithEvents MI_AjustarEscala As System.Windows.Forms.MenuItem
	Private WithEvents MI_CopiarTendencias As System.Windows.Forms.MenuItem
	Private WithEvents SFD_Export As System.Windows.Forms.SaveFileDialog
	Private WithEvents MI_CambiarFechas As System.Windows.Forms.MenuItem
	Private WithEvents IL_Eventos As System.Windows.Forms.ImageList
	Private WithEvents P_Separador2 As System.Windows.Forms.Panel
	Private WithEvents P_Separador1 As System.Windows.Forms.Panel
	Private WithEvents TBB_Selector As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_ZoomSelector As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_Tablas As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_ZoomUndo As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_VerTodo As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_Sep2 As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_HistorialEventos As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_Sep3 As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_Sep4 As System.Windows.Forms.ToolBarButton
	Private WithEvents IL_Tendencia As System.Windows.Forms.ImageList
	Private WithEvents TBB_AjustarRango As System.Windows.Forms.ToolBarButton
	Private WithEvents CB_Fecha As System.Windows.Forms.ComboBox
	Private WithEvents TB_Navegacion As System.Windows.Forms.ToolBar
	Private WithEvents TBB_CfgTendencias As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_Sep1 As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_Anterior As System.Windows.Forms.ToolBarButton
	Private WithEvents TBB_Posterior As System.Windows.Forms.ToolBarButton
	Private WithEvents MI_AjustarEscalaAlRango As System.Windows.Forms.MenuItem

	'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
	'Puede modificarse utilizando el Diseñador de Windows Forms. 
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Tendencias))
		Me.HyperTrend = New DTendencias()
		Me.CM_Tendencias = New System.Windows.Forms.ContextMenu()
		Me.MI_CambiarEscala = New System.Windows.Forms.MenuItem()
		Me.MI_AjustarEscala = New System.Windows.Forms.MenuItem()
		Me.MI_CambiarFechas = New System.Windows.Forms.MenuItem()
		Me.MI_CopiarTendencias = New System.Windows.Forms.MenuItem()
		Me.IL_Eventos = New System.Windows.Forms.ImageList(Me.components)
		Me.ToolBar = New System.Windows.Forms.ToolBar()
		Me.TBB_Sep2 = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Selector = New System.Windows.Forms.ToolBarButton()
		Me.TBB_ZoomSelector = New System.Windows.Forms.ToolBarButton()
		Me.TBB_ZoomUndo = New System.Windows.Forms.ToolBarButton()
		Me.TBB_VerTodo = New System.Windows.Forms.ToolBarButton()
		Me.TBB_AjustarRango = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Sep3 = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Cursor1 = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Cursor2 = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Sep4 = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Tablas = New System.Windows.Forms.ToolBarButton()
		Me.TBB_HistorialEventos = New System.Windows.Forms.ToolBarButton()
		Me.IL_Tendencia = New System.Windows.Forms.ImageList(Me.components)
		Me.IL_ToolBar = New System.Windows.Forms.ImageList(Me.components)
		Me.P_Separador1 = New System.Windows.Forms.Panel()
		Me.P_Separador2 = New System.Windows.Forms.Panel()
		Me.SFD_Export = New System.Windows.Forms.SaveFileDialog()
		Me.CB_Fecha = New System.Windows.Forms.ComboBox()
		Me.TB_Navegacion = New System.Windows.Forms.ToolBar()
		Me.TBB_CfgTendencias = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Sep1 = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Anterior = New System.Windows.Forms.ToolBarButton()
		Me.TBB_Posterior = New System.Windows.Forms.ToolBarButton()
		Me.MI_AjustarEscalaAlRango = New System.Windows.Forms.MenuItem()
		Me.SuspendLayout()
		'
		'PB_CruzPushed
		'
		Me.PB_CruzPushed.Name = "PB_CruzPushed"
		Me.PB_CruzPushed.Size = CType(resources.GetObject("PB_CruzPushed.Size"), System.Drawing.Size)
		'
		'L_Header
		'
		Me.L_Header.Name = "L_Header"
		Me.L_Header.Size = CType(resources.GetObject("L_Header.Size"), System.Drawing.Size)
		'
		'P_Header
		'
		Me.P_Header.Name = "P_Header"
		Me.P_Header.Size = CType(resources.GetObject("P_Header.Size"), System.Drawing.Size)
		'
		'L_HeaderRightText
		'
		Me.L_HeaderRightText.Location = CType(resources.GetObject("L_HeaderRightText.Location"), System.Drawing.Point)
		Me.L_HeaderRightText.Name = "L_HeaderRightText"
		Me.L_HeaderRightText.Size = CType(resources.GetObject("L_HeaderRightText.Size"), System.Drawing.Size)
		'
		'PB_Cruz
		'
		Me.PB_Cruz.Name = "PB_Cruz"
		Me.PB_Cruz.Size = CType(resources.GetObject("PB_Cruz.Size"), System.Drawing.Size)
		'
		'HyperTrend
		'
		Me.HyperTrend.AccessibleDescription = resources.GetString("HyperTrend.AccessibleDescription")
		Me.HyperTrend.AccessibleName = resources.GetString("HyperTrend.AccessibleName")
		Me.HyperTrend.Anchor = CType(resources.GetObject("HyperTrend.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.HyperTrend.AutoScroll = CType(resources.GetObject("HyperTrend.AutoScroll"), Boolean)
		Me.HyperTrend.AutoScrollMargin = CType(resources.GetObject("HyperTrend.AutoScrollMargin"), System.Drawing.Size)
		Me.HyperTrend.AutoScrollMinSize = CType(resources.GetObject("HyperTrend.AutoScrollMinSize"), System.Drawing.Size)
		Me.HyperTrend.BackColor = System.Drawing.SystemColors.Control
		Me.HyperTrend.BackgroundImage = CType(resources.GetObject("HyperTrend.BackgroundImage"), System.Drawing.Image)
		Me.HyperTrend.CantidadMaximaTendencias = CType(resources.GetObject("HyperTrend.CantidadMaximaTendencias"), Integer)
		Me.HyperTrend.ContextMenu = Me.CM_Tendencias
		Me.HyperTrend.CursorAuxFecha = New Date(2015, 8, 10, 15, 38, 23, 846)
		Me.HyperTrend.CursorAuxVisible = False
		Me.HyperTrend.CursorFecha = New Date(2015, 8, 10, 15, 38, 23, 846)
		Me.HyperTrend.CursorVisible = False
		Me.HyperTrend.Dock = CType(resources.GetObject("HyperTrend.Dock"), System.Windows.Forms.DockStyle)
		Me.HyperTrend.Enabled = CType(resources.GetObject("HyperTrend.Enabled"), Boolean)
		Me.HyperTrend.EventosImageList = Me.IL_Eventos
		Me.HyperTrend.EventosVisibles = False
		Me.HyperTrend.Font = CType(resources.GetObject("HyperTrend.Font"), System.Drawing.Font)
		Me.HyperTrend.ImeMode = CType(resources.GetObject("HyperTrend.ImeMode"), System.Windows.Forms.ImeMode)
		Me.HyperTrend.Location = CType(resources.GetObject("HyperTrend.Location"), System.Drawing.Point)
		Me.HyperTrend.Margen = 5
		Me.HyperTrend.Name = "HyperTrend"
		Me.HyperTrend.RightToLeft = CType(resources.GetObject("HyperTrend.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.HyperTrend.SelectorVisible = CType(resources.GetObject("HyperTrend.SelectorVisible"), Boolean)
		Me.HyperTrend.Size = CType(resources.GetObject("HyperTrend.Size"), System.Drawing.Size)
		Me.HyperTrend.StrCursorPpal = resources.GetString("HyperTrend.StrCursorPpal")
		Me.HyperTrend.StrCursorSecd = resources.GetString("HyperTrend.StrCursorSecd")
		Me.HyperTrend.StrDif = resources.GetString("HyperTrend.StrDif")
		Me.HyperTrend.StrMaximo = resources.GetString("HyperTrend.StrMaximo")
		Me.HyperTrend.StrMinimo = resources.GetString("HyperTrend.StrMinimo")
		Me.HyperTrend.StrNombre = resources.GetString("HyperTrend.StrNombre")
		Me.HyperTrend.StrPrincipal = resources.GetString("HyperTrend.StrPrincipal")
		Me.HyperTrend.StrSecundario = resources.GetString("HyperTrend.StrSecundario")
		Me.HyperTrend.StrTituloTablaCursores = resources.GetString("HyperTrend.StrTituloTablaCursores")
		Me.HyperTrend.StrTituloTendencias = resources.GetString("HyperTrend.StrTituloTendencias")
		Me.HyperTrend.TabIndex = CType(resources.GetObject("HyperTrend.TabIndex"), Integer)
		Me.HyperTrend.TablasVisibles = CType(resources.GetObject("HyperTrend.TablasVisibles"), Boolean)
		Me.HyperTrend.TendenciaSeleccionada = Nothing
		Me.HyperTrend.Visible = CType(resources.GetObject("HyperTrend.Visible"), Boolean)
		'
		'CM_Tendencias
		'
		Me.CM_Tendencias.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_CambiarEscala, Me.MI_AjustarEscala, Me.MI_AjustarEscalaAlRango, Me.MI_CambiarFechas, Me.MI_CopiarTendencias})
		Me.CM_Tendencias.RightToLeft = CType(resources.GetObject("CM_Tendencias.RightToLeft"), System.Windows.Forms.RightToLeft)
		'
		'MI_CambiarEscala
		'
		Me.MI_CambiarEscala.Enabled = CType(resources.GetObject("MI_CambiarEscala.Enabled"), Boolean)
		Me.MI_CambiarEscala.Index = 0
		Me.MI_CambiarEscala.Shortcut = CType(resources.GetObject("MI_CambiarEscala.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CambiarEscala.ShowShortcut = CType(resources.GetObject("MI_CambiarEscala.ShowShortcut"), Boolean)
		Me.MI_CambiarEscala.Text = resources.GetString("MI_CambiarEscala.Text")
		Me.MI_CambiarEscala.Visible = CType(resources.GetObject("MI_CambiarEscala.Visible"), Boolean)
		'
		'MI_AjustarEscala
		'
		Me.MI_AjustarEscala.Enabled = CType(resources.GetObject("MI_AjustarEscala.Enabled"), Boolean)
		Me.MI_AjustarEscala.Index = 1
		Me.MI_AjustarEscala.Shortcut = CType(resources.GetObject("MI_AjustarEscala.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_AjustarEscala.ShowShortcut = CType(resources.GetObject("MI_AjustarEscala.ShowShortcut"), Boolean)
		Me.MI_AjustarEscala.Text = resources.GetString("MI_AjustarEscala.Text")
		Me.MI_AjustarEscala.Visible = CType(resources.GetObject("MI_AjustarEscala.Visible"), Boolean)
		'
		'MI_CambiarFechas
		'
		Me.MI_CambiarFechas.Enabled = CType(resources.GetObject("MI_CambiarFechas.Enabled"), Boolean)
		Me.MI_CambiarFechas.Index = 3
		Me.MI_CambiarFechas.Shortcut = CType(resources.GetObject("MI_CambiarFechas.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CambiarFechas.ShowShortcut = CType(resources.GetObject("MI_CambiarFechas.ShowShortcut"), Boolean)
		Me.MI_CambiarFechas.Text = resources.GetString("MI_CambiarFechas.Text")
		Me.MI_CambiarFechas.Visible = CType(resources.GetObject("MI_CambiarFechas.Visible"), Boolean)
		'
		'MI_CopiarTendencias
		'
		Me.MI_CopiarTendencias.Enabled = CType(resources.GetObject("MI_CopiarTendencias.Enabled"), Boolean)
		Me.MI_CopiarTendencias.Index = 4
		Me.MI_CopiarTendencias.Shortcut = CType(resources.GetObject("MI_CopiarTendencias.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_CopiarTendencias.ShowShortcut = CType(resources.GetObject("MI_CopiarTendencias.ShowShortcut"), Boolean)
		Me.MI_CopiarTendencias.Text = resources.GetString("MI_CopiarTendencias.Text")
		Me.MI_CopiarTendencias.Visible = CType(resources.GetObject("MI_CopiarTendencias.Visible"), Boolean)
		'
		'IL_Eventos
		'
		Me.IL_Eventos.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.IL_Eventos.ImageSize = CType(resources.GetObject("IL_Eventos.ImageSize"), System.Drawing.Size)
		Me.IL_Eventos.ImageStream = CType(resources.GetObject("IL_Eventos.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.IL_Eventos.TransparentColor = System.Drawing.Color.Transparent
		'
		'ToolBar
		'
		Me.ToolBar.AccessibleDescription = resources.GetString("ToolBar.AccessibleDescription")
		Me.ToolBar.AccessibleName = resources.GetString("ToolBar.AccessibleName")
		Me.ToolBar.Anchor = CType(resources.GetObject("ToolBar.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.ToolBar.Appearance = CType(resources.GetObject("ToolBar.Appearance"), System.Windows.Forms.ToolBarAppearance)
		Me.ToolBar.AutoSize = CType(resources.GetObject("ToolBar.AutoSize"), Boolean)
		Me.ToolBar.BackgroundImage = CType(resources.GetObject("ToolBar.BackgroundImage"), System.Drawing.Image)
		Me.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Sep2, Me.TBB_Selector, Me.TBB_ZoomSelector, Me.TBB_ZoomUndo, Me.TBB_VerTodo, Me.TBB_AjustarRango, Me.TBB_Sep3, Me.TBB_Cursor1, Me.TBB_Cursor2, Me.TBB_Sep4, Me.TBB_Tablas, Me.TBB_HistorialEventos})
		Me.ToolBar.ButtonSize = CType(resources.GetObject("ToolBar.ButtonSize"), System.Drawing.Size)
		Me.ToolBar.Dock = CType(resources.GetObject("ToolBar.Dock"), System.Windows.Forms.DockStyle)
		Me.ToolBar.DropDownArrows = CType(resources.GetObject("ToolBar.DropDownArrows"), Boolean)
		Me.ToolBar.Enabled = CType(resources.GetObject("ToolBar.Enabled"), Boolean)
		Me.ToolBar.Font = CType(resources.GetObject("ToolBar.Font"), System.Drawing.Font)
		Me.ToolBar.ImageList = Me.IL_Tendencia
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
		Me.TBB_Selector.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
		Me.TBB_Selector.Text = resources.GetString("TBB_Selector.Text")
		Me.TBB_Selector.ToolTipText = resources.GetString("TBB_Selector.ToolTipText")
		Me.TBB_Selector.Visible = CType(resources.GetObject("TBB_Selector.Visible"), Boolean)
		'
		'TBB_ZoomSelector
		'
		Me.TBB_ZoomSelector.Enabled = CType(resources.GetObject("TBB_ZoomSelector.Enabled"), Boolean)
		Me.TBB_ZoomSelector.ImageIndex = CType(resources.GetObject("TBB_ZoomSelector.ImageIndex"), Integer)
		Me.TBB_ZoomSelector.Text = resources.GetString("TBB_ZoomSelector.Text")
		Me.TBB_ZoomSelector.ToolTipText = resources.GetString("TBB_ZoomSelector.ToolTipText")
		Me.TBB_ZoomSelector.Visible = CType(resources.GetObject("TBB_ZoomSelector.Visible"), Boolean)
		'
		'TBB_ZoomUndo
		'
		Me.TBB_ZoomUndo.Enabled = CType(resources.GetObject("TBB_ZoomUndo.Enabled"), Boolean)
		Me.TBB_ZoomUndo.ImageIndex = CType(resources.GetObject("TBB_ZoomUndo.ImageIndex"), Integer)
		Me.TBB_ZoomUndo.Text = resources.GetString("TBB_ZoomUndo.Text")
		Me.TBB_ZoomUndo.ToolTipText = resources.GetString("TBB_ZoomUndo.ToolTipText")
		Me.TBB_ZoomUndo.Visible = CType(resources.GetObject("TBB_ZoomUndo.Visible"), Boolean)
		'
		'TBB_VerTodo
		'
		Me.TBB_VerTodo.Enabled = CType(resources.GetObject("TBB_VerTodo.Enabled"), Boolean)
		Me.TBB_VerTodo.ImageIndex = CType(resources.GetObject("TBB_VerTodo.ImageIndex"), Integer)
		Me.TBB_VerTodo.Text = resources.GetString("TBB_VerTodo.Text")
		Me.TBB_VerTodo.ToolTipText = resources.GetString("TBB_VerTodo.ToolTipText")
		Me.TBB_VerTodo.Visible = CType(resources.GetObject("TBB_VerTodo.Visible"), Boolean)
		'
		'TBB_AjustarRango
		'
		Me.TBB_AjustarRango.Enabled = CType(resources.GetObject("TBB_AjustarRango.Enabled"), Boolean)
		Me.TBB_AjustarRango.ImageIndex = CType(resources.GetObject("TBB_AjustarRango.ImageIndex"), Integer)
		Me.TBB_AjustarRango.Text = resources.GetString("TBB_AjustarRango.Text")
		Me.TBB_AjustarRango.ToolTipText = resources.GetString("TBB_AjustarRango.ToolTipText")
		Me.TBB_AjustarRango.Visible = CType(resources.GetObject("TBB_AjustarRango.Visible"), Boolean)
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
		'TBB_Cursor1
		'
		Me.TBB_Cursor1.Enabled = CType(resources.GetObject("TBB_Cursor1.Enabled"), Boolean)
		Me.TBB_Cursor1.ImageIndex = CType(resources.GetObject("TBB_Cursor1.ImageIndex"), Integer)
		Me.TBB_Cursor1.Text = resources.GetString("TBB_Cursor1.Text")
		Me.TBB_Cursor1.ToolTipText = resources.GetString("TBB_Cursor1.ToolTipText")
		Me.TBB_Cursor1.Visible = CType(resources.GetObject("TBB_Cursor1.Visible"), Boolean)
		'
		'TBB_Cursor2
		'
		Me.TBB_Cursor2.Enabled = CType(resources.GetObject("TBB_Cursor2.Enabled"), Boolean)
		Me.TBB_Cursor2.ImageIndex = CType(resources.GetObject("TBB_Cursor2.ImageIndex"), Integer)
		Me.TBB_Cursor2.Text = resources.GetString("TBB_Cursor2.Text")
		Me.TBB_Cursor2.ToolTipText = resources.GetString("TBB_Cursor2.ToolTipText")
		Me.TBB_Cursor2.Visible = CType(resources.GetObject("TBB_Cursor2.Visible"), Boolean)
		'
		'TBB_Sep4
		'
		Me.TBB_Sep4.Enabled = CType(resources.GetObject("TBB_Sep4.Enabled"), Boolean)
		Me.TBB_Sep4.ImageIndex = CType(resources.GetObject("TBB_Sep4.ImageIndex"), Integer)
		Me.TBB_Sep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		Me.TBB_Sep4.Text = resources.GetString("TBB_Sep4.Text")
		Me.TBB_Sep4.ToolTipText = resources.GetString("TBB_Sep4.ToolTipText")
		Me.TBB_Sep4.Visible = CType(resources.GetObject("TBB_Sep4.Visible"), Boolean)
		'
		'TBB_Tablas
		'
		Me.TBB_Tablas.Enabled = CType(resources.GetObject("TBB_Tablas.Enabled"), Boolean)
		Me.TBB_Tablas.ImageIndex = CType(resources.GetObject("TBB_Tablas.ImageIndex"), Integer)
		Me.TBB_Tablas.Text = resources.GetString("TBB_Tablas.Text")
		Me.TBB_Tablas.ToolTipText = resources.GetString("TBB_Tablas.ToolTipText")
		Me.TBB_Tablas.Visible = CType(resources.GetObject("TBB_Tablas.Visible"), Boolean)
		'
		'TBB_HistorialEventos
		'
		Me.TBB_HistorialEventos.Enabled = CType(resources.GetObject("TBB_HistorialEventos.Enabled"), Boolean)
		Me.TBB_HistorialEventos.ImageIndex = CType(resources.GetObject("TBB_HistorialEventos.ImageIndex"), Integer)
		Me.TBB_HistorialEventos.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
		Me.TBB_HistorialEventos.Text = resources.GetString("TBB_HistorialEventos.Text")
		Me.TBB_HistorialEventos.ToolTipText = resources.GetString("TBB_HistorialEventos.ToolTipText")
		Me.TBB_HistorialEventos.Visible = CType(resources.GetObject("TBB_HistorialEventos.Visible"), Boolean)
		'
		'IL_Tendencia
		'
		Me.IL_Tendencia.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.IL_Tendencia.ImageSize = CType(resources.GetObject("IL_Tendencia.ImageSize"), System.Drawing.Size)
		Me.IL_Tendencia.ImageStream = CType(resources.GetObject("IL_Tendencia.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.IL_Tendencia.TransparentColor = System.Drawing.Color.Transparent
		'
		'IL_ToolBar
		'
		Me.IL_ToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.IL_ToolBar.ImageSize = CType(resources.GetObject("IL_ToolBar.ImageSize"), System.Drawing.Size)
		Me.IL_ToolBar.ImageStream = CType(resources.GetObject("IL_ToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.IL_ToolBar.TransparentColor = System.Drawing.Color.Transparent
		'
		'P_Separador1
		'
		Me.P_Separador1.AccessibleDescription = resources.GetString("P_Separador1.AccessibleDescription")
		Me.P_Separador1.AccessibleName = resources.GetString("P_Separador1.AccessibleName")
		Me.P_Separador1.Anchor = CType(resources.GetObject("P_Separador1.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.P_Separador1.AutoScroll = CType(resources.GetObject("P_Separador1.AutoScroll"), Boolean)
		Me.P_Separador1.AutoScrollMargin = CType(resources.GetObject("P_Separador1.AutoScrollMargin"), System.Drawing.Size)
		Me.P_Separador1.AutoScrollMinSize = CType(resources.GetObject("P_Separador1.AutoScrollMinSize"), System.Drawing.Size)
		Me.P_Separador1.BackColor = System.Drawing.SystemColors.ControlDark
		Me.P_Separador1.BackgroundImage = CType(resources.GetObject("P_Separador1.BackgroundImage"), System.Drawing.Image)
		Me.P_Separador1.Dock = CType(resources.GetObject("P_Separador1.Dock"), System.Windows.Forms.DockStyle)
		Me.P_Separador1.Enabled = CType(resources.GetObject("P_Separador1.Enabled"), Boolean)
		Me.P_Separador1.Font = CType(resources.GetObject("P_Separador1.Font"), System.Drawing.Font)
		Me.P_Separador1.ImeMode = CType(resources.GetObject("P_Separador1.ImeMode"), System.Windows.Forms.ImeMode)
		Me.P_Separador1.Location = CType(resources.GetObject("P_Separador1.Location"), System.Drawing.Point)
		Me.P_Separador1.Name = "P_Separador1"
		Me.P_Separador1.RightToLeft = CType(resources.GetObject("P_Separador1.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.P_Separador1.Size = CType(resources.GetObject("P_Separador1.Size"), System.Drawing.Size)
		Me.P_Separador1.TabIndex = CType(resources.GetObject("P_Separador1.TabIndex"), Integer)
		Me.P_Separador1.Text = resources.GetString("P_Separador1.Text")
		Me.P_Separador1.Visible = CType(resources.GetObject("P_Separador1.Visible"), Boolean)
		'
		'P_Separador2
		'
		Me.P_Separador2.AccessibleDescription = resources.GetString("P_Separador2.AccessibleDescription")
		Me.P_Separador2.AccessibleName = resources.GetString("P_Separador2.AccessibleName")
		Me.P_Separador2.Anchor = CType(resources.GetObject("P_Separador2.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.P_Separador2.AutoScroll = CType(resources.GetObject("P_Separador2.AutoScroll"), Boolean)
		Me.P_Separador2.AutoScrollMargin = CType(resources.GetObject("P_Separador2.AutoScrollMargin"), System.Drawing.Size)
		Me.P_Separador2.AutoScrollMinSize = CType(resources.GetObject("P_Separador2.AutoScrollMinSize"), System.Drawing.Size)
		Me.P_Separador2.BackColor = System.Drawing.Color.White
		Me.P_Separador2.BackgroundImage = CType(resources.GetObject("P_Separador2.BackgroundImage"), System.Drawing.Image)
		Me.P_Separador2.Dock = CType(resources.GetObject("P_Separador2.Dock"), System.Windows.Forms.DockStyle)
		Me.P_Separador2.Enabled = CType(resources.GetObject("P_Separador2.Enabled"), Boolean)
		Me.P_Separador2.Font = CType(resources.GetObject("P_Separador2.Font"), System.Drawing.Font)
		Me.P_Separador2.ImeMode = CType(resources.GetObject("P_Separador2.ImeMode"), System.Windows.Forms.ImeMode)
		Me.P_Separador2.Location = CType(resources.GetObject("P_Separador2.Location"), System.Drawing.Point)
		Me.P_Separador2.Name = "P_Separador2"
		Me.P_Separador2.RightToLeft = CType(resources.GetObject("P_Separador2.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.P_Separador2.Size = CType(resources.GetObject("P_Separador2.Size"), System.Drawing.Size)
		Me.P_Separador2.TabIndex = CType(resources.GetObject("P_Separador2.TabIndex"), Integer)
		Me.P_Separador2.Text = resources.GetString("P_Separador2.Text")
		Me.P_Separador2.Visible = CType(resources.GetObject("P_Separador2.Visible"), Boolean)
		'
		'SFD_Export
		'
		Me.SFD_Export.Filter = resources.GetString("SFD_Export.Filter")
		Me.SFD_Export.FilterIndex = 0
		Me.SFD_Export.Title = resources.GetString("SFD_Export.Title")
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
		'TB_Navegacion
		'
		Me.TB_Navegacion.AccessibleDescription = resources.GetString("TB_Navegacion.AccessibleDescription")
		Me.TB_Navegacion.AccessibleName = resources.GetString("TB_Navegacion.AccessibleName")
		Me.TB_Navegacion.Anchor = CType(resources.GetObject("TB_Navegacion.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.TB_Navegacion.Appearance = CType(resources.GetObject("TB_Navegacion.Appearance"), System.Windows.Forms.ToolBarAppearance)
		Me.TB_Navegacion.AutoSize = CType(resources.GetObject("TB_Navegacion.AutoSize"), Boolean)
		Me.TB_Navegacion.BackgroundImage = CType(resources.GetObject("TB_Navegacion.BackgroundImage"), System.Drawing.Image)
		Me.TB_Navegacion.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_CfgTendencias, Me.TBB_Sep1, Me.TBB_Anterior, Me.TBB_Posterior})
		Me.TB_Navegacion.ButtonSize = CType(resources.GetObject("TB_Navegacion.ButtonSize"), System.Drawing.Size)
		Me.TB_Navegacion.Dock = CType(resources.GetObject("TB_Navegacion.Dock"), System.Windows.Forms.DockStyle)
		Me.TB_Navegacion.DropDownArrows = CType(resources.GetObject("TB_Navegacion.DropDownArrows"), Boolean)
		Me.TB_Navegacion.Enabled = CType(resources.GetObject("TB_Navegacion.Enabled"), Boolean)
		Me.TB_Navegacion.Font = CType(resources.GetObject("TB_Navegacion.Font"), System.Drawing.Font)
		Me.TB_Navegacion.ImageList = Me.IL_Tendencia
		Me.TB_Navegacion.ImeMode = CType(resources.GetObject("TB_Navegacion.ImeMode"), System.Windows.Forms.ImeMode)
		Me.TB_Navegacion.Location = CType(resources.GetObject("TB_Navegacion.Location"), System.Drawing.Point)
		Me.TB_Navegacion.Name = "TB_Navegacion"
		Me.TB_Navegacion.RightToLeft = CType(resources.GetObject("TB_Navegacion.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.TB_Navegacion.ShowToolTips = CType(resources.GetObject("TB_Navegacion.ShowToolTips"), Boolean)
		Me.TB_Navegacion.Size = CType(resources.GetObject("TB_Navegacion.Size"), System.Drawing.Size)
		Me.TB_Navegacion.TabIndex = CType(resources.GetObject("TB_Navegacion.TabIndex"), Integer)
		Me.TB_Navegacion.TextAlign = CType(resources.GetObject("TB_Navegacion.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
		Me.TB_Navegacion.Visible = CType(resources.GetObject("TB_Navegacion.Visible"), Boolean)
		Me.TB_Navegacion.Wrappable = CType(resources.GetObject("TB_Navegacion.Wrappable"), Boolean)
		'
		'TBB_CfgTendencias
		'
		Me.TBB_CfgTendencias.Enabled = CType(resources.GetObject("TBB_CfgTendencias.Enabled"), Boolean)
		Me.TBB_CfgTendencias.ImageIndex = CType(resources.GetObject("TBB_CfgTendencias.ImageIndex"), Integer)
		Me.TBB_CfgTendencias.Text = resources.GetString("TBB_CfgTendencias.Text")
		Me.TBB_CfgTendencias.ToolTipText = resources.GetString("TBB_CfgTendencias.ToolTipText")
		Me.TBB_CfgTendencias.Visible = CType(resources.GetObject("TBB_CfgTendencias.Visible"), Boolean)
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
		'TBB_Anterior
		'
		Me.TBB_Anterior.Enabled = CType(resources.GetObject("TBB_Anterior.Enabled"), Boolean)
		Me.TBB_Anterior.ImageIndex = CType(resources.GetObject("TBB_Anterior.ImageIndex"), Integer)
		Me.TBB_Anterior.Text = resources.GetString("TBB_Anterior.Text")
		Me.TBB_Anterior.ToolTipText = resources.GetString("TBB_Anterior.ToolTipText")
		Me.TBB_Anterior.Visible = CType(resources.GetObject("TBB_Anterior.Visible"), Boolean)
		'
		'TBB_Posterior
		'
		Me.TBB_Posterior.Enabled = CType(resources.GetObject("TBB_Posterior.Enabled"), Boolean)
		Me.TBB_Posterior.ImageIndex = CType(resources.GetObject("TBB_Posterior.ImageIndex"), Integer)
		Me.TBB_Posterior.Text = resources.GetString("TBB_Posterior.Text")
		Me.TBB_Posterior.ToolTipText = resources.GetString("TBB_Posterior.ToolTipText")
		Me.TBB_Posterior.Visible = CType(resources.GetObject("TBB_Posterior.Visible"), Boolean)
		'
		'MI_AjustarEscalaAlRango
		'
		Me.MI_AjustarEscalaAlRango.Enabled = CType(resources.GetObject("MI_AjustarEscalaAlRango.Enabled"), Boolean)
		Me.MI_AjustarEscalaAlRango.Index = 2
		Me.MI_AjustarEscalaAlRango.Shortcut = CType(resources.GetObject("MI_AjustarEscalaAlRango.Shortcut"), System.Windows.Forms.Shortcut)
		Me.MI_AjustarEscalaAlRango.ShowShortcut = CType(resources.GetObject("MI_AjustarEscalaAlRango.ShowShortcut"), Boolean)
		Me.MI_AjustarEscalaAlRango.Text = resources.GetString("MI_AjustarEscalaAlRango.Text")
		Me.MI_AjustarEscalaAlRango.Visible = CType(resources.GetObject("MI_AjustarEscalaAlRango.Visible"), Boolean)
		'
		'Tendencias
		'
		Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
		Me.AccessibleName = resources.GetString("$this.AccessibleName")
		Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
		Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
		Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.Controls.Add(Me.P_Separador1)
		Me.Controls.Add(Me.P_Separador2)
		Me.Controls.Add(Me.ToolBar)
		Me.Controls.Add(Me.CB_Fecha)
		Me.Controls.Add(Me.TB_Navegacion)
		Me.Controls.Add(Me.HyperTrend)
		Me.CruzVisible = False
		Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
		Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
		Me.HeaderRightText = resources.GetString("$this.HeaderRightText")
		Me.HeaderSize = New System.Drawing.Size(544, 24)
		Me.HeaderText = resources.GetString("$this.HeaderText")
		Me.HeaderVisible = False
		Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
		Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
		Me.Name = "Tendencias"
		Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
		Me.Controls.SetChildIndex(Me.P_Header, 0)
		Me.Controls.SetChildIndex(Me.HyperTrend, 0)
		Me.Controls.SetChildIndex(Me.TB_Navegacion, 0)
		Me.Controls.SetChildIndex(Me.CB_Fecha, 0)
		Me.Controls.SetChildIndex(Me.ToolBar, 0)
		Me.Controls.SetChildIndex(Me.P_Separador2, 0)
		Me.Controls.SetChildIndex(Me.P_Separador1, 0)
		Me.ResumeLayout(False)

	End Sub

End Class
