Partial Public Class FormServidoresConfigurar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    Private WithEvents TB_Servidores As System.Windows.Forms.ToolBar
    Private WithEvents LV_Servidores As System.Windows.Forms.ListView
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents CM_Servidor As System.Windows.Forms.ContextMenu
    Private WithEvents MI_Nuevo As System.Windows.Forms.MenuItem
    Private WithEvents MI_Eliminar As System.Windows.Forms.MenuItem
    Private WithEvents MI_Propiedades As System.Windows.Forms.MenuItem
    Private WithEvents MI_Separador2 As System.Windows.Forms.MenuItem
    Private WithEvents TBB_Nuevo As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Eliminar As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Propiedades As System.Windows.Forms.ToolBarButton
    Private WithEvents IL_ToolBar As System.Windows.Forms.ImageList
    Private WithEvents TBB_Vistas As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Separador1 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Separador2 As System.Windows.Forms.ToolBarButton
    Private WithEvents CM_Vistas As System.Windows.Forms.ContextMenu
    Private WithEvents CH_Nombre As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Host As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Puerto As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Detalle As System.Windows.Forms.ColumnHeader
    Private WithEvents MI_Mosaicos As System.Windows.Forms.MenuItem
    Private WithEvents MI_Detalle As System.Windows.Forms.MenuItem
    Private WithEvents MI_Lista As System.Windows.Forms.MenuItem
    Private WithEvents IL_Mosaicos As System.Windows.Forms.ImageList
    Private WithEvents IL_Lista As System.Windows.Forms.ImageList
    Private WithEvents MI_Iconos As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormServidoresConfigurar))
        Me.TB_Servidores = New System.Windows.Forms.ToolBar
        Me.TBB_Nuevo = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador1 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Propiedades = New System.Windows.Forms.ToolBarButton
        Me.TBB_Eliminar = New System.Windows.Forms.ToolBarButton
        Me.TBB_Separador2 = New System.Windows.Forms.ToolBarButton
        Me.TBB_Vistas = New System.Windows.Forms.ToolBarButton
        Me.CM_Vistas = New System.Windows.Forms.ContextMenu
        Me.MI_Mosaicos = New System.Windows.Forms.MenuItem
        Me.MI_Detalle = New System.Windows.Forms.MenuItem
        Me.MI_Lista = New System.Windows.Forms.MenuItem
        Me.MI_Iconos = New System.Windows.Forms.MenuItem
        Me.IL_ToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.LV_Servidores = New System.Windows.Forms.ListView
        Me.CH_Nombre = New System.Windows.Forms.ColumnHeader
        Me.CH_Host = New System.Windows.Forms.ColumnHeader
        Me.CH_Puerto = New System.Windows.Forms.ColumnHeader
        Me.CH_Detalle = New System.Windows.Forms.ColumnHeader
        Me.CM_Servidor = New System.Windows.Forms.ContextMenu
        Me.MI_Nuevo = New System.Windows.Forms.MenuItem
        Me.MI_Eliminar = New System.Windows.Forms.MenuItem
        Me.MI_Separador2 = New System.Windows.Forms.MenuItem
        Me.MI_Propiedades = New System.Windows.Forms.MenuItem
        Me.IL_Mosaicos = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_Lista = New System.Windows.Forms.ImageList(Me.components)
        Me.B_Cerrar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TB_Servidores
        '
        Me.TB_Servidores.AccessibleDescription = resources.GetString("TB_Servidores.AccessibleDescription")
        Me.TB_Servidores.AccessibleName = resources.GetString("TB_Servidores.AccessibleName")
        Me.TB_Servidores.Anchor = CType(resources.GetObject("TB_Servidores.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Servidores.Appearance = CType(resources.GetObject("TB_Servidores.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.TB_Servidores.AutoSize = CType(resources.GetObject("TB_Servidores.AutoSize"), Boolean)
        Me.TB_Servidores.BackgroundImage = CType(resources.GetObject("TB_Servidores.BackgroundImage"), System.Drawing.Image)
        Me.TB_Servidores.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TBB_Nuevo, Me.TBB_Separador1, Me.TBB_Propiedades, Me.TBB_Eliminar, Me.TBB_Separador2, Me.TBB_Vistas})
        Me.TB_Servidores.ButtonSize = CType(resources.GetObject("TB_Servidores.ButtonSize"), System.Drawing.Size)
        Me.TB_Servidores.Dock = CType(resources.GetObject("TB_Servidores.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Servidores.DropDownArrows = CType(resources.GetObject("TB_Servidores.DropDownArrows"), Boolean)
        Me.TB_Servidores.Enabled = CType(resources.GetObject("TB_Servidores.Enabled"), Boolean)
        Me.TB_Servidores.Font = CType(resources.GetObject("TB_Servidores.Font"), System.Drawing.Font)
        Me.TB_Servidores.ImageList = Me.IL_ToolBar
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
        'TBB_Nuevo
        '
        Me.TBB_Nuevo.Enabled = CType(resources.GetObject("TBB_Nuevo.Enabled"), Boolean)
        Me.TBB_Nuevo.ImageIndex = CType(resources.GetObject("TBB_Nuevo.ImageIndex"), Integer)
        Me.TBB_Nuevo.Text = resources.GetString("TBB_Nuevo.Text")
        Me.TBB_Nuevo.ToolTipText = resources.GetString("TBB_Nuevo.ToolTipText")
        Me.TBB_Nuevo.Visible = CType(resources.GetObject("TBB_Nuevo.Visible"), Boolean)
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
        'TBB_Propiedades
        '
        Me.TBB_Propiedades.Enabled = CType(resources.GetObject("TBB_Propiedades.Enabled"), Boolean)
        Me.TBB_Propiedades.ImageIndex = CType(resources.GetObject("TBB_Propiedades.ImageIndex"), Integer)
        Me.TBB_Propiedades.Text = resources.GetString("TBB_Propiedades.Text")
        Me.TBB_Propiedades.ToolTipText = resources.GetString("TBB_Propiedades.ToolTipText")
        Me.TBB_Propiedades.Visible = CType(resources.GetObject("TBB_Propiedades.Visible"), Boolean)
        '
        'TBB_Eliminar
        '
        Me.TBB_Eliminar.Enabled = CType(resources.GetObject("TBB_Eliminar.Enabled"), Boolean)
        Me.TBB_Eliminar.ImageIndex = CType(resources.GetObject("TBB_Eliminar.ImageIndex"), Integer)
        Me.TBB_Eliminar.Text = resources.GetString("TBB_Eliminar.Text")
        Me.TBB_Eliminar.ToolTipText = resources.GetString("TBB_Eliminar.ToolTipText")
        Me.TBB_Eliminar.Visible = CType(resources.GetObject("TBB_Eliminar.Visible"), Boolean)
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
        'TBB_Vistas
        '
        Me.TBB_Vistas.DropDownMenu = Me.CM_Vistas
        Me.TBB_Vistas.Enabled = CType(resources.GetObject("TBB_Vistas.Enabled"), Boolean)
        Me.TBB_Vistas.ImageIndex = CType(resources.GetObject("TBB_Vistas.ImageIndex"), Integer)
        Me.TBB_Vistas.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.TBB_Vistas.Text = resources.GetString("TBB_Vistas.Text")
        Me.TBB_Vistas.ToolTipText = resources.GetString("TBB_Vistas.ToolTipText")
        Me.TBB_Vistas.Visible = CType(resources.GetObject("TBB_Vistas.Visible"), Boolean)
        '
        'CM_Vistas
        '
        Me.CM_Vistas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Mosaicos, Me.MI_Detalle, Me.MI_Lista, Me.MI_Iconos})
        Me.CM_Vistas.RightToLeft = CType(resources.GetObject("CM_Vistas.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Mosaicos
        '
        Me.MI_Mosaicos.Enabled = CType(resources.GetObject("MI_Mosaicos.Enabled"), Boolean)
        Me.MI_Mosaicos.Index = 0
        Me.MI_Mosaicos.Shortcut = CType(resources.GetObject("MI_Mosaicos.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Mosaicos.ShowShortcut = CType(resources.GetObject("MI_Mosaicos.ShowShortcut"), Boolean)
        Me.MI_Mosaicos.Text = resources.GetString("MI_Mosaicos.Text")
        Me.MI_Mosaicos.Visible = CType(resources.GetObject("MI_Mosaicos.Visible"), Boolean)
        '
        'MI_Detalle
        '
        Me.MI_Detalle.Enabled = CType(resources.GetObject("MI_Detalle.Enabled"), Boolean)
        Me.MI_Detalle.Index = 1
        Me.MI_Detalle.Shortcut = CType(resources.GetObject("MI_Detalle.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Detalle.ShowShortcut = CType(resources.GetObject("MI_Detalle.ShowShortcut"), Boolean)
        Me.MI_Detalle.Text = resources.GetString("MI_Detalle.Text")
        Me.MI_Detalle.Visible = CType(resources.GetObject("MI_Detalle.Visible"), Boolean)
        '
        'MI_Lista
        '
        Me.MI_Lista.Enabled = CType(resources.GetObject("MI_Lista.Enabled"), Boolean)
        Me.MI_Lista.Index = 2
        Me.MI_Lista.Shortcut = CType(resources.GetObject("MI_Lista.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Lista.ShowShortcut = CType(resources.GetObject("MI_Lista.ShowShortcut"), Boolean)
        Me.MI_Lista.Text = resources.GetString("MI_Lista.Text")
        Me.MI_Lista.Visible = CType(resources.GetObject("MI_Lista.Visible"), Boolean)
        '
        'MI_Iconos
        '
        Me.MI_Iconos.Enabled = CType(resources.GetObject("MI_Iconos.Enabled"), Boolean)
        Me.MI_Iconos.Index = 3
        Me.MI_Iconos.Shortcut = CType(resources.GetObject("MI_Iconos.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Iconos.ShowShortcut = CType(resources.GetObject("MI_Iconos.ShowShortcut"), Boolean)
        Me.MI_Iconos.Text = resources.GetString("MI_Iconos.Text")
        Me.MI_Iconos.Visible = CType(resources.GetObject("MI_Iconos.Visible"), Boolean)
        '
        'IL_ToolBar
        '
        Me.IL_ToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_ToolBar.ImageSize = CType(resources.GetObject("IL_ToolBar.ImageSize"), System.Drawing.Size)
        Me.IL_ToolBar.ImageStream = CType(resources.GetObject("IL_ToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_ToolBar.TransparentColor = System.Drawing.Color.White
        '
        'LV_Servidores
        '
        Me.LV_Servidores.AccessibleDescription = resources.GetString("LV_Servidores.AccessibleDescription")
        Me.LV_Servidores.AccessibleName = resources.GetString("LV_Servidores.AccessibleName")
        Me.LV_Servidores.Alignment = CType(resources.GetObject("LV_Servidores.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Servidores.Anchor = CType(resources.GetObject("LV_Servidores.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Servidores.BackgroundImage = CType(resources.GetObject("LV_Servidores.BackgroundImage"), System.Drawing.Image)
        Me.LV_Servidores.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Nombre, Me.CH_Host, Me.CH_Puerto, Me.CH_Detalle})
        Me.LV_Servidores.ContextMenu = Me.CM_Servidor
        Me.LV_Servidores.Dock = CType(resources.GetObject("LV_Servidores.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Servidores.Enabled = CType(resources.GetObject("LV_Servidores.Enabled"), Boolean)
        Me.LV_Servidores.Font = CType(resources.GetObject("LV_Servidores.Font"), System.Drawing.Font)
        Me.LV_Servidores.FullRowSelect = True
        Me.LV_Servidores.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_Servidores.ImeMode = CType(resources.GetObject("LV_Servidores.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Servidores.LabelWrap = CType(resources.GetObject("LV_Servidores.LabelWrap"), Boolean)
        Me.LV_Servidores.LargeImageList = Me.IL_Mosaicos
        Me.LV_Servidores.Location = CType(resources.GetObject("LV_Servidores.Location"), System.Drawing.Point)
        Me.LV_Servidores.Name = "LV_Servidores"
        Me.LV_Servidores.RightToLeft = CType(resources.GetObject("LV_Servidores.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Servidores.Size = CType(resources.GetObject("LV_Servidores.Size"), System.Drawing.Size)
        Me.LV_Servidores.SmallImageList = Me.IL_Lista
        Me.LV_Servidores.TabIndex = CType(resources.GetObject("LV_Servidores.TabIndex"), Integer)
        Me.LV_Servidores.Text = resources.GetString("LV_Servidores.Text")
        Me.LV_Servidores.View = System.Windows.Forms.View.Details
        Me.LV_Servidores.Visible = CType(resources.GetObject("LV_Servidores.Visible"), Boolean)
        '
        'CH_Nombre
        '
        Me.CH_Nombre.Text = resources.GetString("CH_Nombre.Text")
        Me.CH_Nombre.TextAlign = CType(resources.GetObject("CH_Nombre.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Nombre.Width = CType(resources.GetObject("CH_Nombre.Width"), Integer)
        '
        'CH_Host
        '
        Me.CH_Host.Text = resources.GetString("CH_Host.Text")
        Me.CH_Host.TextAlign = CType(resources.GetObject("CH_Host.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Host.Width = CType(resources.GetObject("CH_Host.Width"), Integer)
        '
        'CH_Puerto
        '
        Me.CH_Puerto.Text = resources.GetString("CH_Puerto.Text")
        Me.CH_Puerto.TextAlign = CType(resources.GetObject("CH_Puerto.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Puerto.Width = CType(resources.GetObject("CH_Puerto.Width"), Integer)
        '
        'CH_Detalle
        '
        Me.CH_Detalle.Text = resources.GetString("CH_Detalle.Text")
        Me.CH_Detalle.TextAlign = CType(resources.GetObject("CH_Detalle.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Detalle.Width = CType(resources.GetObject("CH_Detalle.Width"), Integer)
        '
        'CM_Servidor
        '
        Me.CM_Servidor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Nuevo, Me.MI_Eliminar, Me.MI_Separador2, Me.MI_Propiedades})
        Me.CM_Servidor.RightToLeft = CType(resources.GetObject("CM_Servidor.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MI_Nuevo
        '
        Me.MI_Nuevo.Enabled = CType(resources.GetObject("MI_Nuevo.Enabled"), Boolean)
        Me.MI_Nuevo.Index = 0
        Me.MI_Nuevo.Shortcut = CType(resources.GetObject("MI_Nuevo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Nuevo.ShowShortcut = CType(resources.GetObject("MI_Nuevo.ShowShortcut"), Boolean)
        Me.MI_Nuevo.Text = resources.GetString("MI_Nuevo.Text")
        Me.MI_Nuevo.Visible = CType(resources.GetObject("MI_Nuevo.Visible"), Boolean)
        '
        'MI_Eliminar
        '
        Me.MI_Eliminar.Enabled = CType(resources.GetObject("MI_Eliminar.Enabled"), Boolean)
        Me.MI_Eliminar.Index = 1
        Me.MI_Eliminar.Shortcut = CType(resources.GetObject("MI_Eliminar.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Eliminar.ShowShortcut = CType(resources.GetObject("MI_Eliminar.ShowShortcut"), Boolean)
        Me.MI_Eliminar.Text = resources.GetString("MI_Eliminar.Text")
        Me.MI_Eliminar.Visible = CType(resources.GetObject("MI_Eliminar.Visible"), Boolean)
        '
        'MI_Separador2
        '
        Me.MI_Separador2.Enabled = CType(resources.GetObject("MI_Separador2.Enabled"), Boolean)
        Me.MI_Separador2.Index = 2
        Me.MI_Separador2.Shortcut = CType(resources.GetObject("MI_Separador2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Separador2.ShowShortcut = CType(resources.GetObject("MI_Separador2.ShowShortcut"), Boolean)
        Me.MI_Separador2.Text = resources.GetString("MI_Separador2.Text")
        Me.MI_Separador2.Visible = CType(resources.GetObject("MI_Separador2.Visible"), Boolean)
        '
        'MI_Propiedades
        '
        Me.MI_Propiedades.Enabled = CType(resources.GetObject("MI_Propiedades.Enabled"), Boolean)
        Me.MI_Propiedades.Index = 3
        Me.MI_Propiedades.Shortcut = CType(resources.GetObject("MI_Propiedades.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Propiedades.ShowShortcut = CType(resources.GetObject("MI_Propiedades.ShowShortcut"), Boolean)
        Me.MI_Propiedades.Text = resources.GetString("MI_Propiedades.Text")
        Me.MI_Propiedades.Visible = CType(resources.GetObject("MI_Propiedades.Visible"), Boolean)
        '
        'IL_Mosaicos
        '
        Me.IL_Mosaicos.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Mosaicos.ImageSize = CType(resources.GetObject("IL_Mosaicos.ImageSize"), System.Drawing.Size)
        Me.IL_Mosaicos.ImageStream = CType(resources.GetObject("IL_Mosaicos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Mosaicos.TransparentColor = System.Drawing.Color.White
        '
        'IL_Lista
        '
        Me.IL_Lista.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Lista.ImageSize = CType(resources.GetObject("IL_Lista.ImageSize"), System.Drawing.Size)
        Me.IL_Lista.ImageStream = CType(resources.GetObject("IL_Lista.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Lista.TransparentColor = System.Drawing.Color.White
        '
        'B_Cerrar
        '
        Me.B_Cerrar.AccessibleDescription = resources.GetString("B_Cerrar.AccessibleDescription")
        Me.B_Cerrar.AccessibleName = resources.GetString("B_Cerrar.AccessibleName")
        Me.B_Cerrar.Anchor = CType(resources.GetObject("B_Cerrar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cerrar.BackgroundImage = CType(resources.GetObject("B_Cerrar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cerrar.Dock = CType(resources.GetObject("B_Cerrar.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Cerrar.Enabled = CType(resources.GetObject("B_Cerrar.Enabled"), Boolean)
        Me.B_Cerrar.FlatStyle = CType(resources.GetObject("B_Cerrar.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Cerrar.Font = CType(resources.GetObject("B_Cerrar.Font"), System.Drawing.Font)
        Me.B_Cerrar.Image = CType(resources.GetObject("B_Cerrar.Image"), System.Drawing.Image)
        Me.B_Cerrar.ImageAlign = CType(resources.GetObject("B_Cerrar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Cerrar.ImageIndex = CType(resources.GetObject("B_Cerrar.ImageIndex"), Integer)
        Me.B_Cerrar.ImeMode = CType(resources.GetObject("B_Cerrar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Cerrar.Location = CType(resources.GetObject("B_Cerrar.Location"), System.Drawing.Point)
        Me.B_Cerrar.Name = "B_Cerrar"
        Me.B_Cerrar.RightToLeft = CType(resources.GetObject("B_Cerrar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Cerrar.Size = CType(resources.GetObject("B_Cerrar.Size"), System.Drawing.Size)
        Me.B_Cerrar.TabIndex = CType(resources.GetObject("B_Cerrar.TabIndex"), Integer)
        Me.B_Cerrar.Text = resources.GetString("B_Cerrar.Text")
        Me.B_Cerrar.TextAlign = CType(resources.GetObject("B_Cerrar.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_Cerrar.Visible = CType(resources.GetObject("B_Cerrar.Visible"), Boolean)
        '
        'FormServidoresConfigurar
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cerrar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.B_Cerrar)
        Me.Controls.Add(Me.LV_Servidores)
        Me.Controls.Add(Me.TB_Servidores)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormServidoresConfigurar"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
