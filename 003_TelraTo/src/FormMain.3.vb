Imports NORREREXCliente.NORREREXComunicaciones

Imports NORREREXCliente.NORREREXError
Imports NORREREXOnLine.Entity
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Threading

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMain))
        Me.TB_Navegacion = New System.Windows.Forms.ToolBar
        Me.TBB_Inicio = New System.Windows.Forms.ToolBarButton
        Me.TBB_Atras = New System.Windows.Forms.ToolBarButton
        Me.IL_MainToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_ToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.L_Navegacion = New System.Windows.Forms.Label
        Me.TB_Maquina = New System.Windows.Forms.ToolBar
        Me.TBB_Separador1 = New System.Windows.Forms.ToolBarButton
        Me.TBB_AlarmaMaq = New System.Windows.Forms.ToolBarButton
        Me.TBB_AlarmaInst = New System.Windows.Forms.ToolBarButton
        Me.TBB_Comentario = New System.Windows.Forms.ToolBarButton
        Me.TBB_Mantenimiento = New System.Windows.Forms.ToolBarButton
        Me.TBB_Historial = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador3 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Maquinas = New System.Windows.Forms.ToolBarButton
        Me.TBB_Tendencias = New System.Windows.Forms.ToolBarButton
        Me.TBB_Historicos = New System.Windows.Forms.ToolBarButton
        Me.P_Borde = New System.Windows.Forms.Panel
        Me.PanelServidores = New TelraTo.PanelServidores
        Me.PanelGrupo = New TelraTo.PanelGrupo
        Me.PanelPlanta = New TelraTo.PanelPlanta
        Me.PanelMaquina = New TelraTo.PanelMaquina
        Me.P_Alarmas = New System.Windows.Forms.Panel
        Me.LV_Alarmas = New TelraTo.DLista
        Me.CM_PanelAlarmas = New System.Windows.Forms.ContextMenu
        Me.CMI_ReconocerAlarma = New System.Windows.Forms.MenuItem
        Me.CMI_ReconocerTodo = New System.Windows.Forms.MenuItem
        Me.IL_Alarmas = New System.Windows.Forms.ImageList(Me.components)
        Me.TB_Alarma = New System.Windows.Forms.ToolBar
        Me.TBB_Separador2 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Silenciar = New System.Windows.Forms.ToolBarButton
        Me.StatusBar = New System.Windows.Forms.StatusBar
        Me.SBP_Usuario = New System.Windows.Forms.StatusBarPanel
        Me.SBP_Dummy = New System.Windows.Forms.StatusBarPanel
        Me.SBP_Reloj = New System.Windows.Forms.StatusBarPanel
        Me.TimerCx = New System.Windows.Forms.Timer(Me.components)
        Me.P_ToolBar = New System.Windows.Forms.Panel
        Me.P_Navegacion = New System.Windows.Forms.Panel
        Me.TB_Servidores = New System.Windows.Forms.ToolBar
        Me.TBB_Servidores = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador = New System.Windows.Forms.ToolBarButton
        Me.TB_Base = New System.Windows.Forms.ToolBar
        Me.P_Borde.SuspendLayout()
        Me.P_Alarmas.SuspendLayout()
        CType(Me.SBP_Usuario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_Dummy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_Reloj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_ToolBar.SuspendLayout()
        Me.P_Navegacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB_Navegacion
        '
        Me.TB_Navegacion.AccessibleDescription = resources.GetString("TB_Navegacion.AccessibleDescription")
        Me.TB_Navegacion.AccessibleName = resources.GetString("TB_Navegacion.AccessibleName")
        Me.TB_Navegacion.Anchor = CType(resources.GetObject("TB_Navegacion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Navegacion.Appearance = CType(resources.GetObject("TB_Navegacion.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.TB_Navegacion.AutoSize = CType(resources.GetObject("TB_Navegacion.AutoSize"), Boolean)
        Me.TB_Navegacion.BackgroundImage = CType(resources.GetObject("TB_Navegacion.BackgroundImage"), System.Drawing.Image)
        Me.TB_Navegacion.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Inicio, Me.TBB_Atras})
        Me.TB_Navegacion.ButtonSize = CType(resources.GetObject("TB_Navegacion.ButtonSize"), System.Drawing.Size)
        Me.TB_Navegacion.Divider = False
        Me.TB_Navegacion.Dock = CType(resources.GetObject("TB_Navegacion.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Navegacion.DropDownArrows = CType(resources.GetObject("TB_Navegacion.DropDownArrows"), Boolean)
        Me.TB_Navegacion.Enabled = CType(resources.GetObject("TB_Navegacion.Enabled"), Boolean)
        Me.TB_Navegacion.Font = CType(resources.GetObject("TB_Navegacion.Font"), System.Drawing.Font)
        Me.TB_Navegacion.ImageList = Me.IL_MainToolBar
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
        'TBB_Inicio
        '
        Me.TBB_Inicio.Enabled = CType(resources.GetObject("TBB_Inicio.Enabled"), Boolean)
        Me.TBB_Inicio.ImageIndex = CType(resources.GetObject("TBB_Inicio.ImageIndex"), Integer)
        Me.TBB_Inicio.Text = resources.GetString("TBB_Inicio.Text")
        Me.TBB_Inicio.ToolTipText = resources.GetString("TBB_Inicio.ToolTipText")
        Me.TBB_Inicio.Visible = CType(resources.GetObject("TBB_Inicio.Visible"), Boolean)
        '
        'TBB_Atras
        '
        Me.TBB_Atras.Enabled = CType(resources.GetObject("TBB_Atras.Enabled"), Boolean)
        Me.TBB_Atras.ImageIndex = CType(resources.GetObject("TBB_Atras.ImageIndex"), Integer)
        Me.TBB_Atras.Text = resources.GetString("TBB_Atras.Text")
        Me.TBB_Atras.ToolTipText = resources.GetString("TBB_Atras.ToolTipText")
        Me.TBB_Atras.Visible = CType(resources.GetObject("TBB_Atras.Visible"), Boolean)
        '
        'IL_MainToolBar
        '
        Me.IL_MainToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_MainToolBar.ImageSize = CType(resources.GetObject("IL_MainToolBar.ImageSize"), System.Drawing.Size)
        Me.IL_MainToolBar.ImageStream = CType(resources.GetObject("IL_MainToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_MainToolBar.TransparentColor = System.Drawing.Color.Transparent
        '
        'IL_ToolBar
        '
        Me.IL_ToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_ToolBar.ImageSize = CType(resources.GetObject("IL_ToolBar.ImageSize"), System.Drawing.Size)
        Me.IL_ToolBar.ImageStream = CType(resources.GetObject("IL_ToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_ToolBar.TransparentColor = System.Drawing.Color.Transparent
        '
        'L_Navegacion
        '
        Me.L_Navegacion.AccessibleDescription = resources.GetString("L_Navegacion.AccessibleDescription")
        Me.L_Navegacion.AccessibleName = resources.GetString("L_Navegacion.AccessibleName")
        Me.L_Navegacion.Anchor = CType(resources.GetObject("L_Navegacion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Navegacion.AutoSize = CType(resources.GetObject("L_Navegacion.AutoSize"), Boolean)
        Me.L_Navegacion.BackColor = System.Drawing.SystemColors.Window
        Me.L_Navegacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Navegacion.Dock = CType(resources.GetObject("L_Navegacion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Navegacion.Enabled = CType(resources.GetObject("L_Navegacion.Enabled"), Boolean)
        Me.L_Navegacion.Font = CType(resources.GetObject("L_Navegacion.Font"), System.Drawing.Font)
        Me.L_Navegacion.Image = CType(resources.GetObject("L_Navegacion.Image"), System.Drawing.Image)
        Me.L_Navegacion.ImageAlign = CType(resources.GetObject("L_Navegacion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Navegacion.ImageIndex = CType(resources.GetObject("L_Navegacion.ImageIndex"), Integer)
        Me.L_Navegacion.ImeMode = CType(resources.GetObject("L_Navegacion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Navegacion.Location = CType(resources.GetObject("L_Navegacion.Location"), System.Drawing.Point)
        Me.L_Navegacion.Name = "L_Navegacion"
        Me.L_Navegacion.RightToLeft = CType(resources.GetObject("L_Navegacion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Navegacion.Size = CType(resources.GetObject("L_Navegacion.Size"), System.Drawing.Size)
        Me.L_Navegacion.TabIndex = CType(resources.GetObject("L_Navegacion.TabIndex"), Integer)
        Me.L_Navegacion.Text = resources.GetString("L_Navegacion.Text")
        Me.L_Navegacion.TextAlign = CType(resources.GetObject("L_Navegacion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Navegacion.Visible = CType(resources.GetObject("L_Navegacion.Visible"), Boolean)
        '
        'TB_Maquina
        '
        Me.TB_Maquina.AccessibleDescription = resources.GetString("TB_Maquina.AccessibleDescription")
        Me.TB_Maquina.AccessibleName = resources.GetString("TB_Maquina.AccessibleName")
        Me.TB_Maquina.Anchor = CType(resources.GetObject("TB_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Maquina.Appearance = CType(resources.GetObject("TB_Maquina.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.TB_Maquina.AutoSize = CType(resources.GetObject("TB_Maquina.AutoSize"), Boolean)
        Me.TB_Maquina.BackgroundImage = CType(resources.GetObject("TB_Maquina.BackgroundImage"), System.Drawing.Image)
        Me.TB_Maquina.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Separador1, Me.TBB_AlarmaMaq, Me.TBB_AlarmaInst, Me.TBB_Comentario, Me.TBB_Mantenimiento, Me.TBB_Historial, Me.TBB_Separador3, Me.TBB_Maquinas, Me.TBB_Tendencias, Me.TBB_Historicos})
        Me.TB_Maquina.ButtonSize = CType(resources.GetObject("TB_Maquina.ButtonSize"), System.Drawing.Size)
        Me.TB_Maquina.Divider = False
        Me.TB_Maquina.Dock = CType(resources.GetObject("TB_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Maquina.DropDownArrows = CType(resources.GetObject("TB_Maquina.DropDownArrows"), Boolean)
        Me.TB_Maquina.Enabled = CType(resources.GetObject("TB_Maquina.Enabled"), Boolean)
        Me.TB_Maquina.Font = CType(resources.GetObject("TB_Maquina.Font"), System.Drawing.Font)
        Me.TB_Maquina.ImageList = Me.IL_ToolBar
        Me.TB_Maquina.ImeMode = CType(resources.GetObject("TB_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Maquina.Location = CType(resources.GetObject("TB_Maquina.Location"), System.Drawing.Point)
        Me.TB_Maquina.Name = "TB_Maquina"
        Me.TB_Maquina.RightToLeft = CType(resources.GetObject("TB_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Maquina.ShowToolTips = CType(resources.GetObject("TB_Maquina.ShowToolTips"), Boolean)
        Me.TB_Maquina.Size = CType(resources.GetObject("TB_Maquina.Size"), System.Drawing.Size)
        Me.TB_Maquina.TabIndex = CType(resources.GetObject("TB_Maquina.TabIndex"), Integer)
        Me.TB_Maquina.TextAlign = CType(resources.GetObject("TB_Maquina.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.TB_Maquina.Visible = CType(resources.GetObject("TB_Maquina.Visible"), Boolean)
        Me.TB_Maquina.Wrappable = CType(resources.GetObject("TB_Maquina.Wrappable"), Boolean)
        '
        'TBB_Separador1
        '
        Me.TBB_Separador1.Enabled = CType(resources.GetObject("TBB_Separador1.Enabled"), Boolean)
        Me.TBB_Separador1.ImageIndex = CType(resources.GetObject("TBB_Separador1.ImageIndex"), Integer)
        Me.TBB_Separador1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador1.Text = resources.GetString("TBB_Separador1.Text")
        Me.TBB_Separador1.ToolTipText = resources.GetString("TBB_Separador1.ToolTipText")
        Me.TBB_Separador1.Visible = CType(resources.GetObject("TBB_Separador1.Visible"), Boolean)
        '
        'TBB_AlarmaMaq
        '
        Me.TBB_AlarmaMaq.Enabled = CType(resources.GetObject("TBB_AlarmaMaq.Enabled"), Boolean)
        Me.TBB_AlarmaMaq.ImageIndex = CType(resources.GetObject("TBB_AlarmaMaq.ImageIndex"), Integer)
        Me.TBB_AlarmaMaq.Text = resources.GetString("TBB_AlarmaMaq.Text")
        Me.TBB_AlarmaMaq.ToolTipText = resources.GetString("TBB_AlarmaMaq.ToolTipText")
        Me.TBB_AlarmaMaq.Visible = CType(resources.GetObject("TBB_AlarmaMaq.Visible"), Boolean)
        '
        'TBB_AlarmaInst
        '
        Me.TBB_AlarmaInst.Enabled = CType(resources.GetObject("TBB_AlarmaInst.Enabled"), Boolean)
        Me.TBB_AlarmaInst.ImageIndex = CType(resources.GetObject("TBB_AlarmaInst.ImageIndex"), Integer)
        Me.TBB_AlarmaInst.Text = resources.GetString("TBB_AlarmaInst.Text")
        Me.TBB_AlarmaInst.ToolTipText = resources.GetString("TBB_AlarmaInst.ToolTipText")
        Me.TBB_AlarmaInst.Visible = CType(resources.GetObject("TBB_AlarmaInst.Visible"), Boolean)
        '
        'TBB_Comentario
        '
        Me.TBB_Comentario.Enabled = CType(resources.GetObject("TBB_Comentario.Enabled"), Boolean)
        Me.TBB_Comentario.ImageIndex = CType(resources.GetObject("TBB_Comentario.ImageIndex"), Integer)
        Me.TBB_Comentario.Text = resources.GetString("TBB_Comentario.Text")
        Me.TBB_Comentario.ToolTipText = resources.GetString("TBB_Comentario.ToolTipText")
        Me.TBB_Comentario.Visible = CType(resources.GetObject("TBB_Comentario.Visible"), Boolean)
        '
        'TBB_Mantenimiento
        '
        Me.TBB_Mantenimiento.Enabled = CType(resources.GetObject("TBB_Mantenimiento.Enabled"), Boolean)
        Me.TBB_Mantenimiento.ImageIndex = CType(resources.GetObject("TBB_Mantenimiento.ImageIndex"), Integer)
        Me.TBB_Mantenimiento.Text = resources.GetString("TBB_Mantenimiento.Text")
        Me.TBB_Mantenimiento.ToolTipText = resources.GetString("TBB_Mantenimiento.ToolTipText")
        Me.TBB_Mantenimiento.Visible = CType(resources.GetObject("TBB_Mantenimiento.Visible"), Boolean)
        '
        'TBB_Historial
        '
        Me.TBB_Historial.Enabled = CType(resources.GetObject("TBB_Historial.Enabled"), Boolean)
        Me.TBB_Historial.ImageIndex = CType(resources.GetObject("TBB_Historial.ImageIndex"), Integer)
        Me.TBB_Historial.Text = resources.GetString("TBB_Historial.Text")
        Me.TBB_Historial.ToolTipText = resources.GetString("TBB_Historial.ToolTipText")
        Me.TBB_Historial.Visible = CType(resources.GetObject("TBB_Historial.Visible"), Boolean)
        '
        'TBB_Separador3
        '
        Me.TBB_Separador3.Enabled = CType(resources.GetObject("TBB_Separador3.Enabled"), Boolean)
        Me.TBB_Separador3.ImageIndex = CType(resources.GetObject("TBB_Separador3.ImageIndex"), Integer)
        Me.TBB_Separador3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador3.Text = resources.GetString("TBB_Separador3.Text")
        Me.TBB_Separador3.ToolTipText = resources.GetString("TBB_Separador3.ToolTipText")
        Me.TBB_Separador3.Visible = CType(resources.GetObject("TBB_Separador3.Visible"), Boolean)
        '
        'TBB_Maquinas
        '
        Me.TBB_Maquinas.Enabled = CType(resources.GetObject("TBB_Maquinas.Enabled"), Boolean)
        Me.TBB_Maquinas.ImageIndex = CType(resources.GetObject("TBB_Maquinas.ImageIndex"), Integer)
        Me.TBB_Maquinas.Text = resources.GetString("TBB_Maquinas.Text")
        Me.TBB_Maquinas.ToolTipText = resources.GetString("TBB_Maquinas.ToolTipText")
        Me.TBB_Maquinas.Visible = CType(resources.GetObject("TBB_Maquinas.Visible"), Boolean)
        '
        'TBB_Tendencias
        '
        Me.TBB_Tendencias.Enabled = CType(resources.GetObject("TBB_Tendencias.Enabled"), Boolean)
        Me.TBB_Tendencias.ImageIndex = CType(resources.GetObject("TBB_Tendencias.ImageIndex"), Integer)
        Me.TBB_Tendencias.Text = resources.GetString("TBB_Tendencias.Text")
        Me.TBB_Tendencias.ToolTipText = resources.GetString("TBB_Tendencias.ToolTipText")
        Me.TBB_Tendencias.Visible = CType(resources.GetObject("TBB_Tendencias.Visible"), Boolean)
        '
        'TBB_Historicos
        '
        Me.TBB_Historicos.Enabled = CType(resources.GetObject("TBB_Historicos.Enabled"), Boolean)
        Me.TBB_Historicos.ImageIndex = CType(resources.GetObject("TBB_Historicos.ImageIndex"), Integer)
        Me.TBB_Historicos.Text = resources.GetString("TBB_Historicos.Text")
        Me.TBB_Historicos.ToolTipText = resources.GetString("TBB_Historicos.ToolTipText")
        Me.TBB_Historicos.Visible = CType(resources.GetObject("TBB_Historicos.Visible"), Boolean)
        '
        'P_Borde
        '
        Me.P_Borde.AccessibleDescription = resources.GetString("P_Borde.AccessibleDescription")
        Me.P_Borde.AccessibleName = resources.GetString("P_Borde.AccessibleName")
        Me.P_Borde.Anchor = CType(resources.GetObject("P_Borde.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Borde.AutoScroll = CType(resources.GetObject("P_Borde.AutoScroll"), Boolean)
        Me.P_Borde.AutoScrollMargin = CType(resources.GetObject("P_Borde.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Borde.AutoScrollMinSize = CType(resources.GetObject("P_Borde.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Borde.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.P_Borde.BackgroundImage = CType(resources.GetObject("P_Borde.BackgroundImage"), System.Drawing.Image)
        Me.P_Borde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Borde.Controls.Add(Me.PanelServidores)
        Me.P_Borde.Controls.Add(Me.PanelGrupo)
        Me.P_Borde.Controls.Add(Me.PanelPlanta)
        Me.P_Borde.Controls.Add(Me.PanelMaquina)
        Me.P_Borde.Controls.Add(Me.P_Alarmas)
        Me.P_Borde.Dock = CType(resources.GetObject("P_Borde.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Borde.Enabled = CType(resources.GetObject("P_Borde.Enabled"), Boolean)
        Me.P_Borde.Font = CType(resources.GetObject("P_Borde.Font"), System.Drawing.Font)
        Me.P_Borde.ImeMode = CType(resources.GetObject("P_Borde.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Borde.Location = CType(resources.GetObject("P_Borde.Location"), System.Drawing.Point)
        Me.P_Borde.Name = "P_Borde"
        Me.P_Borde.RightToLeft = CType(resources.GetObject("P_Borde.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Borde.Size = CType(resources.GetObject("P_Borde.Size"), System.Drawing.Size)
        Me.P_Borde.TabIndex = CType(resources.GetObject("P_Borde.TabIndex"), Integer)
        Me.P_Borde.Text = resources.GetString("P_Borde.Text")
        Me.P_Borde.Visible = CType(resources.GetObject("P_Borde.Visible"), Boolean)
        '
        'PanelServidores
        '
        Me.PanelServidores.AccessibleDescription = resources.GetString("PanelServidores.AccessibleDescription")
        Me.PanelServidores.AccessibleName = resources.GetString("PanelServidores.AccessibleName")
        Me.PanelServidores.Anchor = CType(resources.GetObject("PanelServidores.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelServidores.AutoScroll = CType(resources.GetObject("PanelServidores.AutoScroll"), Boolean)
        Me.PanelServidores.AutoScrollMargin = CType(resources.GetObject("PanelServidores.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelServidores.AutoScrollMinSize = CType(resources.GetObject("PanelServidores.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelServidores.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PanelServidores.BackgroundImage = CType(resources.GetObject("PanelServidores.BackgroundImage"), System.Drawing.Image)
        Me.PanelServidores.Dock = CType(resources.GetObject("PanelServidores.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelServidores.Enabled = CType(resources.GetObject("PanelServidores.Enabled"), Boolean)
        Me.PanelServidores.Font = CType(resources.GetObject("PanelServidores.Font"), System.Drawing.Font)
        Me.PanelServidores.ImeMode = CType(resources.GetObject("PanelServidores.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelServidores.Location = CType(resources.GetObject("PanelServidores.Location"), System.Drawing.Point)
        Me.PanelServidores.Name = "PanelServidores"
        Me.PanelServidores.RightToLeft = CType(resources.GetObject("PanelServidores.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelServidores.Size = CType(resources.GetObject("PanelServidores.Size"), System.Drawing.Size)
        Me.PanelServidores.TabIndex = CType(resources.GetObject("PanelServidores.TabIndex"), Integer)
        Me.PanelServidores.Visible = CType(resources.GetObject("PanelServidores.Visible"), Boolean)
        '
        'PanelGrupo
        '
        Me.PanelGrupo.AccessibleDescription = resources.GetString("PanelGrupo.AccessibleDescription")
        Me.PanelGrupo.AccessibleName = resources.GetString("PanelGrupo.AccessibleName")
        Me.PanelGrupo.Anchor = CType(resources.GetObject("PanelGrupo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelGrupo.AutoScroll = CType(resources.GetObject("PanelGrupo.AutoScroll"), Boolean)
        Me.PanelGrupo.AutoScrollMargin = CType(resources.GetObject("PanelGrupo.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelGrupo.AutoScrollMinSize = CType(resources.GetObject("PanelGrupo.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelGrupo.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PanelGrupo.BackgroundImage = CType(resources.GetObject("PanelGrupo.BackgroundImage"), System.Drawing.Image)
        Me.PanelGrupo.Dock = CType(resources.GetObject("PanelGrupo.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelGrupo.Enabled = CType(resources.GetObject("PanelGrupo.Enabled"), Boolean)
        Me.PanelGrupo.Font = CType(resources.GetObject("PanelGrupo.Font"), System.Drawing.Font)
        Me.PanelGrupo.ImeMode = CType(resources.GetObject("PanelGrupo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelGrupo.Location = CType(resources.GetObject("PanelGrupo.Location"), System.Drawing.Point)
        Me.PanelGrupo.Name = "PanelGrupo"
        Me.PanelGrupo.RightToLeft = CType(resources.GetObject("PanelGrupo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelGrupo.Size = CType(resources.GetObject("PanelGrupo.Size"), System.Drawing.Size)
        Me.PanelGrupo.TabIndex = CType(resources.GetObject("PanelGrupo.TabIndex"), Integer)
        Me.PanelGrupo.Visible = CType(resources.GetObject("PanelGrupo.Visible"), Boolean)
        '
        'PanelPlanta
        '
        Me.PanelPlanta.AccessibleDescription = resources.GetString("PanelPlanta.AccessibleDescription")
        Me.PanelPlanta.AccessibleName = resources.GetString("PanelPlanta.AccessibleName")
        Me.PanelPlanta.Anchor = CType(resources.GetObject("PanelPlanta.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelPlanta.AutoScroll = CType(resources.GetObject("PanelPlanta.AutoScroll"), Boolean)
        Me.PanelPlanta.AutoScrollMargin = CType(resources.GetObject("PanelPlanta.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelPlanta.AutoScrollMinSize = CType(resources.GetObject("PanelPlanta.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelPlanta.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PanelPlanta.BackgroundImage = CType(resources.GetObject("PanelPlanta.BackgroundImage"), System.Drawing.Image)
        Me.PanelPlanta.Dock = CType(resources.GetObject("PanelPlanta.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelPlanta.Enabled = CType(resources.GetObject("PanelPlanta.Enabled"), Boolean)
        Me.PanelPlanta.Font = CType(resources.GetObject("PanelPlanta.Font"), System.Drawing.Font)
        Me.PanelPlanta.ImeMode = CType(resources.GetObject("PanelPlanta.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelPlanta.Location = CType(resources.GetObject("PanelPlanta.Location"), System.Drawing.Point)
        Me.PanelPlanta.Name = "PanelPlanta"
        Me.PanelPlanta.RightToLeft = CType(resources.GetObject("PanelPlanta.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelPlanta.Size = CType(resources.GetObject("PanelPlanta.Size"), System.Drawing.Size)
        Me.PanelPlanta.TabIndex = CType(resources.GetObject("PanelPlanta.TabIndex"), Integer)
        Me.PanelPlanta.Visible = CType(resources.GetObject("PanelPlanta.Visible"), Boolean)
        '
        'PanelMaquina
        '
        Me.PanelMaquina.AccessibleDescription = resources.GetString("PanelMaquina.AccessibleDescription")
        Me.PanelMaquina.AccessibleName = resources.GetString("PanelMaquina.AccessibleName")
        Me.PanelMaquina.Anchor = CType(resources.GetObject("PanelMaquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelMaquina.AutoScroll = CType(resources.GetObject("PanelMaquina.AutoScroll"), Boolean)
        Me.PanelMaquina.AutoScrollMargin = CType(resources.GetObject("PanelMaquina.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelMaquina.AutoScrollMinSize = CType(resources.GetObject("PanelMaquina.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelMaquina.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PanelMaquina.BackgroundImage = CType(resources.GetObject("PanelMaquina.BackgroundImage"), System.Drawing.Image)
        Me.PanelMaquina.Dock = CType(resources.GetObject("PanelMaquina.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelMaquina.Enabled = CType(resources.GetObject("PanelMaquina.Enabled"), Boolean)
        Me.PanelMaquina.Font = CType(resources.GetObject("PanelMaquina.Font"), System.Drawing.Font)
        Me.PanelMaquina.ImeMode = CType(resources.GetObject("PanelMaquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelMaquina.Location = CType(resources.GetObject("PanelMaquina.Location"), System.Drawing.Point)
        Me.PanelMaquina.Name = "PanelMaquina"
        Me.PanelMaquina.RightToLeft = CType(resources.GetObject("PanelMaquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelMaquina.ShowHistory = False
        Me.PanelMaquina.ShowMachine = False
        Me.PanelMaquina.ShowTrends = False
        Me.PanelMaquina.Size = CType(resources.GetObject("PanelMaquina.Size"), System.Drawing.Size)
        Me.PanelMaquina.TabIndex = CType(resources.GetObject("PanelMaquina.TabIndex"), Integer)
        Me.PanelMaquina.TrendVarSelectEnabled = True
        Me.PanelMaquina.Visible = CType(resources.GetObject("PanelMaquina.Visible"), Boolean)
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
        Me.P_Alarmas.Controls.Add(Me.LV_Alarmas)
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
        'LV_Alarmas
        '
        Me.LV_Alarmas.AccessibleDescription = resources.GetString("LV_Alarmas.AccessibleDescription")
        Me.LV_Alarmas.AccessibleName = resources.GetString("LV_Alarmas.AccessibleName")
        Me.LV_Alarmas.Anchor = CType(resources.GetObject("LV_Alarmas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Alarmas.AutoScroll = CType(resources.GetObject("LV_Alarmas.AutoScroll"), Boolean)
        Me.LV_Alarmas.AutoScrollMargin = CType(resources.GetObject("LV_Alarmas.AutoScrollMargin"), System.Drawing.Size)
        Me.LV_Alarmas.AutoScrollMinSize = CType(resources.GetObject("LV_Alarmas.AutoScrollMinSize"), System.Drawing.Size)
        Me.LV_Alarmas.BackgroundImage = CType(resources.GetObject("LV_Alarmas.BackgroundImage"), System.Drawing.Image)
        Me.LV_Alarmas.ContextMenu = Me.CM_PanelAlarmas
        Me.LV_Alarmas.Dock = CType(resources.GetObject("LV_Alarmas.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Alarmas.Enabled = CType(resources.GetObject("LV_Alarmas.Enabled"), Boolean)
        Me.LV_Alarmas.Font = CType(resources.GetObject("LV_Alarmas.Font"), System.Drawing.Font)
        Me.LV_Alarmas.ImageList = Me.IL_Alarmas
        Me.LV_Alarmas.ImeMode = CType(resources.GetObject("LV_Alarmas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Alarmas.ItemSelected = Nothing
        Me.LV_Alarmas.Location = CType(resources.GetObject("LV_Alarmas.Location"), System.Drawing.Point)
        Me.LV_Alarmas.Name = "LV_Alarmas"
        Me.LV_Alarmas.RightToLeft = CType(resources.GetObject("LV_Alarmas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Alarmas.Size = CType(resources.GetObject("LV_Alarmas.Size"), System.Drawing.Size)
        Me.LV_Alarmas.TabIndex = CType(resources.GetObject("LV_Alarmas.TabIndex"), Integer)
        Me.LV_Alarmas.Visible = CType(resources.GetObject("LV_Alarmas.Visible"), Boolean)
        '
        'CM_PanelAlarmas
        '
        Me.CM_PanelAlarmas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CMI_ReconocerAlarma, Me.CMI_ReconocerTodo})
        Me.CM_PanelAlarmas.RightToLeft = CType(resources.GetObject("CM_PanelAlarmas.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'CMI_ReconocerAlarma
        '
        Me.CMI_ReconocerAlarma.Enabled = CType(resources.GetObject("CMI_ReconocerAlarma.Enabled"), Boolean)
        Me.CMI_ReconocerAlarma.Index = 0
        Me.CMI_ReconocerAlarma.Shortcut = CType(resources.GetObject("CMI_ReconocerAlarma.Shortcut"), System.Windows.Forms.Shortcut)
        Me.CMI_ReconocerAlarma.ShowShortcut = CType(resources.GetObject("CMI_ReconocerAlarma.ShowShortcut"), Boolean)
        Me.CMI_ReconocerAlarma.Text = resources.GetString("CMI_ReconocerAlarma.Text")
        Me.CMI_ReconocerAlarma.Visible = CType(resources.GetObject("CMI_ReconocerAlarma.Visible"), Boolean)
        '
        'CMI_ReconocerTodo
        '
        Me.CMI_ReconocerTodo.Enabled = CType(resources.GetObject("CMI_ReconocerTodo.Enabled"), Boolean)
        Me.CMI_ReconocerTodo.Index = 1
        Me.CMI_ReconocerTodo.Shortcut = CType(resources.GetObject("CMI_ReconocerTodo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.CMI_ReconocerTodo.ShowShortcut = CType(resources.GetObject("CMI_ReconocerTodo.ShowShortcut"), Boolean)
        Me.CMI_ReconocerTodo.Text = resources.GetString("CMI_ReconocerTodo.Text")
        Me.CMI_ReconocerTodo.Visible = CType(resources.GetObject("CMI_ReconocerTodo.Visible"), Boolean)
        '
        'IL_Alarmas
        '
        Me.IL_Alarmas.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Alarmas.ImageSize = CType(resources.GetObject("IL_Alarmas.ImageSize"), System.Drawing.Size)
        Me.IL_Alarmas.ImageStream = CType(resources.GetObject("IL_Alarmas.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Alarmas.TransparentColor = System.Drawing.Color.Transparent
        '
        'TB_Alarma
        '
        Me.TB_Alarma.AccessibleDescription = resources.GetString("TB_Alarma.AccessibleDescription")
        Me.TB_Alarma.AccessibleName = resources.GetString("TB_Alarma.AccessibleName")
        Me.TB_Alarma.Anchor = CType(resources.GetObject("TB_Alarma.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Alarma.Appearance = CType(resources.GetObject("TB_Alarma.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.TB_Alarma.AutoSize = CType(resources.GetObject("TB_Alarma.AutoSize"), Boolean)
        Me.TB_Alarma.BackgroundImage = CType(resources.GetObject("TB_Alarma.BackgroundImage"), System.Drawing.Image)
        Me.TB_Alarma.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Separador2, Me.TBB_Silenciar})
        Me.TB_Alarma.ButtonSize = CType(resources.GetObject("TB_Alarma.ButtonSize"), System.Drawing.Size)
        Me.TB_Alarma.Divider = False
        Me.TB_Alarma.Dock = CType(resources.GetObject("TB_Alarma.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Alarma.DropDownArrows = CType(resources.GetObject("TB_Alarma.DropDownArrows"), Boolean)
        Me.TB_Alarma.Enabled = CType(resources.GetObject("TB_Alarma.Enabled"), Boolean)
        Me.TB_Alarma.Font = CType(resources.GetObject("TB_Alarma.Font"), System.Drawing.Font)
        Me.TB_Alarma.ImageList = Me.IL_ToolBar
        Me.TB_Alarma.ImeMode = CType(resources.GetObject("TB_Alarma.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Alarma.Location = CType(resources.GetObject("TB_Alarma.Location"), System.Drawing.Point)
        Me.TB_Alarma.Name = "TB_Alarma"
        Me.TB_Alarma.RightToLeft = CType(resources.GetObject("TB_Alarma.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Alarma.ShowToolTips = CType(resources.GetObject("TB_Alarma.ShowToolTips"), Boolean)
        Me.TB_Alarma.Size = CType(resources.GetObject("TB_Alarma.Size"), System.Drawing.Size)
        Me.TB_Alarma.TabIndex = CType(resources.GetObject("TB_Alarma.TabIndex"), Integer)
        Me.TB_Alarma.TextAlign = CType(resources.GetObject("TB_Alarma.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.TB_Alarma.Visible = CType(resources.GetObject("TB_Alarma.Visible"), Boolean)
        Me.TB_Alarma.Wrappable = CType(resources.GetObject("TB_Alarma.Wrappable"), Boolean)
        '
        'TBB_Separador2
        '
        Me.TBB_Separador2.Enabled = CType(resources.GetObject("TBB_Separador2.Enabled"), Boolean)
        Me.TBB_Separador2.ImageIndex = CType(resources.GetObject("TBB_Separador2.ImageIndex"), Integer)
        Me.TBB_Separador2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador2.Text = resources.GetString("TBB_Separador2.Text")
        Me.TBB_Separador2.ToolTipText = resources.GetString("TBB_Separador2.ToolTipText")
        Me.TBB_Separador2.Visible = CType(resources.GetObject("TBB_Separador2.Visible"), Boolean)
        '
        'TBB_Silenciar
        '
        Me.TBB_Silenciar.Enabled = CType(resources.GetObject("TBB_Silenciar.Enabled"), Boolean)
        Me.TBB_Silenciar.ImageIndex = CType(resources.GetObject("TBB_Silenciar.ImageIndex"), Integer)
        Me.TBB_Silenciar.Text = resources.GetString("TBB_Silenciar.Text")
        Me.TBB_Silenciar.ToolTipText = resources.GetString("TBB_Silenciar.ToolTipText")
        Me.TBB_Silenciar.Visible = CType(resources.GetObject("TBB_Silenciar.Visible"), Boolean)
        '
        'StatusBar
        '
        Me.StatusBar.AccessibleDescription = resources.GetString("StatusBar.AccessibleDescription")
        Me.StatusBar.AccessibleName = resources.GetString("StatusBar.AccessibleName")
        Me.StatusBar.Anchor = CType(resources.GetObject("StatusBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.StatusBar.BackgroundImage = CType(resources.GetObject("StatusBar.BackgroundImage"), System.Drawing.Image)
        Me.StatusBar.Dock = CType(resources.GetObject("StatusBar.Dock"), System.Windows.Forms.DockStyle)
        Me.StatusBar.Enabled = CType(resources.GetObject("StatusBar.Enabled"), Boolean)
        Me.StatusBar.Font = CType(resources.GetObject("StatusBar.Font"), System.Drawing.Font)
        Me.StatusBar.ImeMode = CType(resources.GetObject("StatusBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.StatusBar.Location = CType(resources.GetObject("StatusBar.Location"), System.Drawing.Point)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.SBP_Usuario, Me.SBP_Dummy, Me.SBP_Reloj})
        Me.StatusBar.RightToLeft = CType(resources.GetObject("StatusBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StatusBar.ShowPanels = True
        Me.StatusBar.Size = CType(resources.GetObject("StatusBar.Size"), System.Drawing.Size)
        Me.StatusBar.TabIndex = CType(resources.GetObject("StatusBar.TabIndex"), Integer)
        Me.StatusBar.Text = resources.GetString("StatusBar.Text")
        Me.StatusBar.Visible = CType(resources.GetObject("StatusBar.Visible"), Boolean)
        '
        'SBP_Usuario
        '
        Me.SBP_Usuario.Alignment = CType(resources.GetObject("SBP_Usuario.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.SBP_Usuario.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.SBP_Usuario.Icon = CType(resources.GetObject("SBP_Usuario.Icon"), System.Drawing.Icon)
        Me.SBP_Usuario.MinWidth = CType(resources.GetObject("SBP_Usuario.MinWidth"), Integer)
        Me.SBP_Usuario.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
        Me.SBP_Usuario.Text = resources.GetString("SBP_Usuario.Text")
        Me.SBP_Usuario.ToolTipText = resources.GetString("SBP_Usuario.ToolTipText")
        Me.SBP_Usuario.Width = CType(resources.GetObject("SBP_Usuario.Width"), Integer)
        '
        'SBP_Dummy
        '
        Me.SBP_Dummy.Alignment = CType(resources.GetObject("SBP_Dummy.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.SBP_Dummy.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.SBP_Dummy.Icon = CType(resources.GetObject("SBP_Dummy.Icon"), System.Drawing.Icon)
        Me.SBP_Dummy.MinWidth = CType(resources.GetObject("SBP_Dummy.MinWidth"), Integer)
        Me.SBP_Dummy.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
        Me.SBP_Dummy.Text = resources.GetString("SBP_Dummy.Text")
        Me.SBP_Dummy.ToolTipText = resources.GetString("SBP_Dummy.ToolTipText")
        Me.SBP_Dummy.Width = CType(resources.GetObject("SBP_Dummy.Width"), Integer)
        '
        'SBP_Reloj
        '
        Me.SBP_Reloj.Alignment = CType(resources.GetObject("SBP_Reloj.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.SBP_Reloj.Icon = CType(resources.GetObject("SBP_Reloj.Icon"), System.Drawing.Icon)
        Me.SBP_Reloj.MinWidth = CType(resources.GetObject("SBP_Reloj.MinWidth"), Integer)
        Me.SBP_Reloj.Text = resources.GetString("SBP_Reloj.Text")
        Me.SBP_Reloj.ToolTipText = resources.GetString("SBP_Reloj.ToolTipText")
        Me.SBP_Reloj.Width = CType(resources.GetObject("SBP_Reloj.Width"), Integer)
        '
        'TimerCx
        '
        Me.TimerCx.Interval = 200
        '
        'P_ToolBar
        '
        Me.P_ToolBar.AccessibleDescription = resources.GetString("P_ToolBar.AccessibleDescription")
        Me.P_ToolBar.AccessibleName = resources.GetString("P_ToolBar.AccessibleName")
        Me.P_ToolBar.Anchor = CType(resources.GetObject("P_ToolBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_ToolBar.AutoScroll = CType(resources.GetObject("P_ToolBar.AutoScroll"), Boolean)
        Me.P_ToolBar.AutoScrollMargin = CType(resources.GetObject("P_ToolBar.AutoScrollMargin"), System.Drawing.Size)
        Me.P_ToolBar.AutoScrollMinSize = CType(resources.GetObject("P_ToolBar.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_ToolBar.BackgroundImage = CType(resources.GetObject("P_ToolBar.BackgroundImage"), System.Drawing.Image)
        Me.P_ToolBar.Controls.Add(Me.P_Navegacion)
        Me.P_ToolBar.Controls.Add(Me.TB_Maquina)
        Me.P_ToolBar.Controls.Add(Me.TB_Navegacion)
        Me.P_ToolBar.Controls.Add(Me.TB_Alarma)
        Me.P_ToolBar.Controls.Add(Me.TB_Servidores)
        Me.P_ToolBar.Dock = CType(resources.GetObject("P_ToolBar.Dock"), System.Windows.Forms.DockStyle)
        Me.P_ToolBar.Enabled = CType(resources.GetObject("P_ToolBar.Enabled"), Boolean)
        Me.P_ToolBar.Font = CType(resources.GetObject("P_ToolBar.Font"), System.Drawing.Font)
        Me.P_ToolBar.ImeMode = CType(resources.GetObject("P_ToolBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_ToolBar.Location = CType(resources.GetObject("P_ToolBar.Location"), System.Drawing.Point)
        Me.P_ToolBar.Name = "P_ToolBar"
        Me.P_ToolBar.RightToLeft = CType(resources.GetObject("P_ToolBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_ToolBar.Size = CType(resources.GetObject("P_ToolBar.Size"), System.Drawing.Size)
        Me.P_ToolBar.TabIndex = CType(resources.GetObject("P_ToolBar.TabIndex"), Integer)
        Me.P_ToolBar.Text = resources.GetString("P_ToolBar.Text")
        Me.P_ToolBar.Visible = CType(resources.GetObject("P_ToolBar.Visible"), Boolean)
        '
        'P_Navegacion
        '
        Me.P_Navegacion.AccessibleDescription = resources.GetString("P_Navegacion.AccessibleDescription")
        Me.P_Navegacion.AccessibleName = resources.GetString("P_Navegacion.AccessibleName")
        Me.P_Navegacion.Anchor = CType(resources.GetObject("P_Navegacion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Navegacion.AutoScroll = CType(resources.GetObject("P_Navegacion.AutoScroll"), Boolean)
        Me.P_Navegacion.AutoScrollMargin = CType(resources.GetObject("P_Navegacion.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Navegacion.AutoScrollMinSize = CType(resources.GetObject("P_Navegacion.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Navegacion.BackgroundImage = CType(resources.GetObject("P_Navegacion.BackgroundImage"), System.Drawing.Image)
        Me.P_Navegacion.Controls.Add(Me.L_Navegacion)
        Me.P_Navegacion.Dock = CType(resources.GetObject("P_Navegacion.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Navegacion.Enabled = CType(resources.GetObject("P_Navegacion.Enabled"), Boolean)
        Me.P_Navegacion.Font = CType(resources.GetObject("P_Navegacion.Font"), System.Drawing.Font)
        Me.P_Navegacion.ImeMode = CType(resources.GetObject("P_Navegacion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Navegacion.Location = CType(resources.GetObject("P_Navegacion.Location"), System.Drawing.Point)
        Me.P_Navegacion.Name = "P_Navegacion"
        Me.P_Navegacion.RightToLeft = CType(resources.GetObject("P_Navegacion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Navegacion.Size = CType(resources.GetObject("P_Navegacion.Size"), System.Drawing.Size)
        Me.P_Navegacion.TabIndex = CType(resources.GetObject("P_Navegacion.TabIndex"), Integer)
        Me.P_Navegacion.Text = resources.GetString("P_Navegacion.Text")
        Me.P_Navegacion.Visible = CType(resources.GetObject("P_Navegacion.Visible"), Boolean)
        '
        'TB_Servidores
        '
        Me.TB_Servidores.AccessibleDescription = resources.GetString("TB_Servidores.AccessibleDescription")
        Me.TB_Servidores.AccessibleName = resources.GetString("TB_Servidores.AccessibleName")
        Me.TB_Servidores.Anchor = CType(resources.GetObject("TB_Servidores.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Servidores.Appearance = CType(resources.GetObject("TB_Servidores.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.TB_Servidores.AutoSize = CType(resources.GetObject("TB_Servidores.AutoSize"), Boolean)
        Me.TB_Servidores.BackgroundImage = CType(resources.GetObject("TB_Servidores.BackgroundImage"), System.Drawing.Image)
        Me.TB_Servidores.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Servidores, Me.TBB_Separador})
        Me.TB_Servidores.ButtonSize = CType(resources.GetObject("TB_Servidores.ButtonSize"), System.Drawing.Size)
        Me.TB_Servidores.Divider = False
        Me.TB_Servidores.Dock = CType(resources.GetObject("TB_Servidores.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Servidores.DropDownArrows = CType(resources.GetObject("TB_Servidores.DropDownArrows"), Boolean)
        Me.TB_Servidores.Enabled = CType(resources.GetObject("TB_Servidores.Enabled"), Boolean)
        Me.TB_Servidores.Font = CType(resources.GetObject("TB_Servidores.Font"), System.Drawing.Font)
        Me.TB_Servidores.ImageList = Me.IL_MainToolBar
        Me.TB_Servidores.ImeMode = CType(resources.GetObject("TB_Servidores.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Servidores.Location = CType(resources.GetObject("TB_Servidores.Location"), System.Drawing.Point)
        Me.TB_Servidores.Name = "TB_Servidores"
        Me.TB_Servidores.RightToLeft = CType(resources.GetObject("TB_Servidores.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Servidores.ShowToolTips = CType(resources.GetObject("TB_Servidores.ShowToolTips"), Boolean)
        Me.TB_Servidores.Size = CType(resources.GetObject("TB_Servidores.Size"), System.Drawing.Size)
        Me.TB_Servidores.TabIndex = CType(resources.GetObject("TB_Servidores.TabIndex"), Integer)
        Me.TB_Servidores.TextAlign = CType(resources.GetObject("TB_Servidores.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.TB_Servidores.Visible = CType(resources.GetObject("TB_Servidores.Visible"), Boolean)
        Me.TB_Servidores.Wrappable = CType(resources.GetObject("TB_Servidores.Wrappable"), Boolean)
        '
        'TBB_Servidores
        '
        Me.TBB_Servidores.Enabled = CType(resources.GetObject("TBB_Servidores.Enabled"), Boolean)
        Me.TBB_Servidores.ImageIndex = CType(resources.GetObject("TBB_Servidores.ImageIndex"), Integer)
        Me.TBB_Servidores.Text = resources.GetString("TBB_Servidores.Text")
        Me.TBB_Servidores.ToolTipText = resources.GetString("TBB_Servidores.ToolTipText")
        Me.TBB_Servidores.Visible = CType(resources.GetObject("TBB_Servidores.Visible"), Boolean)
        '
        'TBB_Separador
        '
        Me.TBB_Separador.Enabled = CType(resources.GetObject("TBB_Separador.Enabled"), Boolean)
        Me.TBB_Separador.ImageIndex = CType(resources.GetObject("TBB_Separador.ImageIndex"), Integer)
        Me.TBB_Separador.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.TBB_Separador.Text = resources.GetString("TBB_Separador.Text")
        Me.TBB_Separador.ToolTipText = resources.GetString("TBB_Separador.ToolTipText")
        Me.TBB_Separador.Visible = CType(resources.GetObject("TBB_Separador.Visible"), Boolean)
        '
        'TB_Base
        '
        Me.TB_Base.AccessibleDescription = resources.GetString("TB_Base.AccessibleDescription")
        Me.TB_Base.AccessibleName = resources.GetString("TB_Base.AccessibleName")
        Me.TB_Base.Anchor = CType(resources.GetObject("TB_Base.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Base.Appearance = CType(resources.GetObject("TB_Base.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.TB_Base.AutoSize = CType(resources.GetObject("TB_Base.AutoSize"), Boolean)
        Me.TB_Base.BackgroundImage = CType(resources.GetObject("TB_Base.BackgroundImage"), System.Drawing.Image)
        Me.TB_Base.ButtonSize = CType(resources.GetObject("TB_Base.ButtonSize"), System.Drawing.Size)
        Me.TB_Base.Dock = CType(resources.GetObject("TB_Base.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Base.DropDownArrows = CType(resources.GetObject("TB_Base.DropDownArrows"), Boolean)
        Me.TB_Base.Enabled = CType(resources.GetObject("TB_Base.Enabled"), Boolean)
        Me.TB_Base.Font = CType(resources.GetObject("TB_Base.Font"), System.Drawing.Font)
        Me.TB_Base.ImeMode = CType(resources.GetObject("TB_Base.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Base.Location = CType(resources.GetObject("TB_Base.Location"), System.Drawing.Point)
        Me.TB_Base.Name = "TB_Base"
        Me.TB_Base.RightToLeft = CType(resources.GetObject("TB_Base.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Base.ShowToolTips = CType(resources.GetObject("TB_Base.ShowToolTips"), Boolean)
        Me.TB_Base.Size = CType(resources.GetObject("TB_Base.Size"), System.Drawing.Size)
        Me.TB_Base.TabIndex = CType(resources.GetObject("TB_Base.TabIndex"), Integer)
        Me.TB_Base.TextAlign = CType(resources.GetObject("TB_Base.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.TB_Base.Visible = CType(resources.GetObject("TB_Base.Visible"), Boolean)
        Me.TB_Base.Wrappable = CType(resources.GetObject("TB_Base.Wrappable"), Boolean)
        '
        'FormMain
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.P_ToolBar)
        Me.Controls.Add(Me.P_Borde)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.TB_Base)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormMain"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.P_Borde.ResumeLayout(False)
        Me.P_Alarmas.ResumeLayout(False)
        CType(Me.SBP_Usuario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SBP_Dummy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SBP_Reloj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_ToolBar.ResumeLayout(False)
        Me.P_Navegacion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
