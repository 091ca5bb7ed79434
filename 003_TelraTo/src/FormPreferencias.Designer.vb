Partial Class FormPreferencias
    Inherits System.Windows.Forms.Form

    'NOTA: El Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormPreferencias))
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.TP_General = New System.Windows.Forms.TabPage
        Me.GB_Colores = New System.Windows.Forms.GroupBox
        Me.CtrlColor_ColorCursorAux = New CtrlColor
        Me.L_ColorCursorAux = New System.Windows.Forms.Label
        Me.L_ColorCursorPpal = New System.Windows.Forms.Label
        Me.L_ColorEjes = New System.Windows.Forms.Label
        Me.CtrlColor_ColorDivisiones = New CtrlColor
        Me.L_ColorDivisiones = New System.Windows.Forms.Label
        Me.CtrlColor_ColorCursorPpal = New CtrlColor
        Me.CtrlColor_ColorEjes = New CtrlColor
        Me.CtrlColor_ColorSelec = New CtrlColor
        Me.CtrlColor_ColorFondoGraf = New CtrlColor
        Me.CtrlColor_ColorFondo = New CtrlColor
        Me.L_ColorFondoGraf = New System.Windows.Forms.Label
        Me.L_ColorSelec = New System.Windows.Forms.Label
        Me.L_ColorFondo = New System.Windows.Forms.Label
        Me.L_ColorFuente = New System.Windows.Forms.Label
        Me.CtrlColor_ColorFuente = New CtrlColor
        Me.GB_Estilo = New System.Windows.Forms.GroupBox
        Me.CB_CursorAuxEstilo = New System.Windows.Forms.ComboBox
        Me.CB_CursorEstilo = New System.Windows.Forms.ComboBox
        Me.L_CursorAuxEstilo = New System.Windows.Forms.Label
        Me.L_CursorEstilo = New System.Windows.Forms.Label
        Me.CB_EstiloDiv = New System.Windows.Forms.ComboBox
        Me.L_EstiloDiv = New System.Windows.Forms.Label
        Me.TP_Tendencias = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.L_TendDivY = New System.Windows.Forms.Label
        Me.NUD_TendDivY = New NumericBox
        Me.L_TendDivX = New System.Windows.Forms.Label
        Me.NUD_TendDivX = New NumericBox
        Me.GB_TendColores = New System.Windows.Forms.GroupBox
        Me.CtrlColor_Curva10 = New CtrlColor
        Me.L_Curva10 = New System.Windows.Forms.Label
        Me.CtrlColor_Curva6 = New CtrlColor
        Me.CtrlColor_Curva5 = New CtrlColor
        Me.CtrlColor_Curva4 = New CtrlColor
        Me.CtrlColor_Curva9 = New CtrlColor
        Me.CtrlColor_Curva8 = New CtrlColor
        Me.CtrlColor_Curva7 = New CtrlColor
        Me.CtrlColor_Curva3 = New CtrlColor
        Me.CtrlColor_Curva2 = New CtrlColor
        Me.CtrlColor_Curva1 = New CtrlColor
        Me.L_Curva8 = New System.Windows.Forms.Label
        Me.L_Curva7 = New System.Windows.Forms.Label
        Me.L_Curva9 = New System.Windows.Forms.Label
        Me.L_Curva6 = New System.Windows.Forms.Label
        Me.L_Curva5 = New System.Windows.Forms.Label
        Me.L_Curva4 = New System.Windows.Forms.Label
        Me.L_Curva3 = New System.Windows.Forms.Label
        Me.L_Curva2 = New System.Windows.Forms.Label
        Me.L_Curva1 = New System.Windows.Forms.Label
        Me.TC_FormPref = New System.Windows.Forms.TabControl
        Me.TP_Senalizacion = New System.Windows.Forms.TabPage
        Me.GB_Normal = New System.Windows.Forms.GroupBox
        Me.CtrlColor_ColorFuenteNormal = New CtrlColor
        Me.L_ColorFuenteNormal = New System.Windows.Forms.Label
        Me.CtrlColor_ColorFondoNormal = New CtrlColor
        Me.L_ColorFondoNormal = New System.Windows.Forms.Label
        Me.GB_Alarma = New System.Windows.Forms.GroupBox
        Me.CtrlColor_ColorFuenteAlarma = New CtrlColor
        Me.L_ColorFuenteAlarma = New System.Windows.Forms.Label
        Me.CtrlColor_ColorFondoAlarma = New CtrlColor
        Me.L_ColorFondoAlarma = New System.Windows.Forms.Label
        Me.GB_Falla = New System.Windows.Forms.GroupBox
        Me.CtrlColor_ColorFuenteFalla = New CtrlColor
        Me.L_ColorFuenteFalla = New System.Windows.Forms.Label
        Me.CtrlColor_ColorFondoFalla = New CtrlColor
        Me.L_ColorFondoFalla = New System.Windows.Forms.Label
        Me.GB_Peligro = New System.Windows.Forms.GroupBox
        Me.CtrlColor_ColorFuentePeligro = New CtrlColor
        Me.L_ColorFuentePeligro = New System.Windows.Forms.Label
        Me.CtrlColor_ColorFondoPeligro = New CtrlColor
        Me.L_ColorFondoPeligro = New System.Windows.Forms.Label
        Me.TP_General.SuspendLayout()
        Me.GB_Colores.SuspendLayout()
        Me.GB_Estilo.SuspendLayout()
        Me.TP_Tendencias.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GB_TendColores.SuspendLayout()
        Me.TC_FormPref.SuspendLayout()
        Me.TP_Senalizacion.SuspendLayout()
        Me.GB_Normal.SuspendLayout()
        Me.GB_Alarma.SuspendLayout()
        Me.GB_Falla.SuspendLayout()
        Me.GB_Peligro.SuspendLayout()
        Me.SuspendLayout()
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
        'TP_General
        '
        Me.TP_General.AccessibleDescription = resources.GetString("TP_General.AccessibleDescription")
        Me.TP_General.AccessibleName = resources.GetString("TP_General.AccessibleName")
        Me.TP_General.Anchor = CType(resources.GetObject("TP_General.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TP_General.AutoScroll = CType(resources.GetObject("TP_General.AutoScroll"), Boolean)
        Me.TP_General.AutoScrollMargin = CType(resources.GetObject("TP_General.AutoScrollMargin"), System.Drawing.Size)
        Me.TP_General.AutoScrollMinSize = CType(resources.GetObject("TP_General.AutoScrollMinSize"), System.Drawing.Size)
        Me.TP_General.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TP_General.BackgroundImage = CType(resources.GetObject("TP_General.BackgroundImage"), System.Drawing.Image)
        Me.TP_General.Controls.Add(Me.GB_Colores)
        Me.TP_General.Controls.Add(Me.GB_Estilo)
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
        'GB_Colores
        '
        Me.GB_Colores.AccessibleDescription = resources.GetString("GB_Colores.AccessibleDescription")
        Me.GB_Colores.AccessibleName = resources.GetString("GB_Colores.AccessibleName")
        Me.GB_Colores.Anchor = CType(resources.GetObject("GB_Colores.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Colores.BackgroundImage = CType(resources.GetObject("GB_Colores.BackgroundImage"), System.Drawing.Image)
        Me.GB_Colores.Controls.Add(Me.CtrlColor_ColorCursorAux)
        Me.GB_Colores.Controls.Add(Me.L_ColorCursorAux)
        Me.GB_Colores.Controls.Add(Me.L_ColorCursorPpal)
        Me.GB_Colores.Controls.Add(Me.L_ColorEjes)
        Me.GB_Colores.Controls.Add(Me.CtrlColor_ColorDivisiones)
        Me.GB_Colores.Controls.Add(Me.L_ColorDivisiones)
        Me.GB_Colores.Controls.Add(Me.CtrlColor_ColorCursorPpal)
        Me.GB_Colores.Controls.Add(Me.CtrlColor_ColorEjes)
        Me.GB_Colores.Controls.Add(Me.CtrlColor_ColorSelec)
        Me.GB_Colores.Controls.Add(Me.CtrlColor_ColorFondoGraf)
        Me.GB_Colores.Controls.Add(Me.CtrlColor_ColorFondo)
        Me.GB_Colores.Controls.Add(Me.L_ColorFondoGraf)
        Me.GB_Colores.Controls.Add(Me.L_ColorSelec)
        Me.GB_Colores.Controls.Add(Me.L_ColorFondo)
        Me.GB_Colores.Controls.Add(Me.L_ColorFuente)
        Me.GB_Colores.Controls.Add(Me.CtrlColor_ColorFuente)
        Me.GB_Colores.Dock = CType(resources.GetObject("GB_Colores.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Colores.Enabled = CType(resources.GetObject("GB_Colores.Enabled"), Boolean)
        Me.GB_Colores.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Colores.Font = CType(resources.GetObject("GB_Colores.Font"), System.Drawing.Font)
        Me.GB_Colores.ImeMode = CType(resources.GetObject("GB_Colores.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Colores.Location = CType(resources.GetObject("GB_Colores.Location"), System.Drawing.Point)
        Me.GB_Colores.Name = "GB_Colores"
        Me.GB_Colores.RightToLeft = CType(resources.GetObject("GB_Colores.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Colores.Size = CType(resources.GetObject("GB_Colores.Size"), System.Drawing.Size)
        Me.GB_Colores.TabIndex = CType(resources.GetObject("GB_Colores.TabIndex"), Integer)
        Me.GB_Colores.TabStop = False
        Me.GB_Colores.Text = resources.GetString("GB_Colores.Text")
        Me.GB_Colores.Visible = CType(resources.GetObject("GB_Colores.Visible"), Boolean)
        '
        'CtrlColor_ColorCursorAux
        '
        Me.CtrlColor_ColorCursorAux.AccessibleDescription = resources.GetString("CtrlColor_ColorCursorAux.AccessibleDescription")
        Me.CtrlColor_ColorCursorAux.AccessibleName = resources.GetString("CtrlColor_ColorCursorAux.AccessibleName")
        Me.CtrlColor_ColorCursorAux.Anchor = CType(resources.GetObject("CtrlColor_ColorCursorAux.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CtrlColor_ColorCursorAux.AutoScroll = CType(resources.GetObject("CtrlColor_ColorCursorAux.AutoScroll"), Boolean)
        Me.CtrlColor_ColorCursorAux.AutoScrollMargin = CType(resources.GetObject("CtrlColor_ColorCursorAux.AutoScrollMargin"), System.Drawing.Size)
        Me.CtrlColor_ColorCursorAux.AutoScrollMinSize = CType(resources.GetObject("CtrlColor_ColorCursorAux.AutoScrollMinSize"), System.Drawing.Size)
        Me.CtrlColor_ColorCursorAux.BackgroundImage = CType(resources.GetObject("CtrlColor_ColorCursorAux.BackgroundImage"), System.Drawing.Image)
        Me.CtrlColor_ColorCursorAux.Clr = System.Drawing.Color.Red
        Me.CtrlColor_ColorCursorAux.Dock = CType(resources.GetObject("CtrlColor_ColorCursorAux.Dock"), System.Windows.Forms.DockStyle)
        Me.CtrlColor_ColorCursorAux.Enabled = CType(resources.GetObject("CtrlColor_ColorCursorAux.Enabled"), Boolean)
        Me.CtrlColor_ColorCursorAux.Font = CType(resources.GetObject("CtrlColor_ColorCursorAux.Font"), System.Drawing.Font)
        Me.CtrlColor_ColorCursorAux.ImeMode = CType(resources.GetObject("CtrlColor_ColorCursorAux.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CtrlColor_ColorCursorAux.Location = CType(resources.GetObject("CtrlColor_ColorCursorAux.Location"), System.Drawing.Point)
        Me.CtrlColor_ColorCursorAux.Name = "CtrlColor_ColorCursorAux"
        Me.CtrlColor_ColorCursorAux.RightToLeft = CType(resources.GetObject("CtrlColor_ColorCursorAux.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CtrlColor_ColorCursorAux.Size = CType(resources.GetObject("CtrlColor_ColorCursorAux.Size"), System.Drawing.Size)
        Me.CtrlColor_ColorCursorAux.TabIndex = CType(resources.GetObject("CtrlColor_ColorCursorAux.TabIndex"), Integer)
        Me.CtrlColor_ColorCursorAux.TextoBoton = resources.GetString("CtrlColor_ColorCursorAux.TextoBoton")
        Me.CtrlColor_ColorCursorAux.Visible = CType(resources.GetObject("CtrlColor_ColorCursorAux.Visible"), Boolean)
        '
        'L_ColorCursorAux
        '
        Me.L_ColorCursorAux.AccessibleDescription = resources.GetString("L_ColorCursorAux.AccessibleDescription")
        Me.L_ColorCursorAux.AccessibleName = resources.GetString("L_ColorCursorAux.AccessibleName")
        Me.L_ColorCursorAux.Anchor = CType(resources.GetObject("L_ColorCursorAux.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_ColorCursorAux.AutoSize = CType(resources.GetObject("L_ColorCursorAux.AutoSize"), Boolean)
        Me.L_ColorCursorAux.Dock = CType(resources.GetObject("L_ColorCursorAux.Dock"), System.Windows.Forms.DockStyle)
        Me.L_ColorCursorAux.Enabled = CType(resources.GetObject("L_ColorCursorAux.Enabled"), Boolean)
        Me.L_ColorCursorAux.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_ColorCursorAux.Font = CType(resources.GetObject("L_ColorCursorAux.Font"), System.Drawing.Font)
        Me.L_ColorCursorAux.Image = CType(resources.GetObject("L_ColorCursorAux.Image"), System.Drawing.Image)
        Me.L_ColorCursorAux.ImageAlign = CType(resources.GetObject("L_ColorCursorAux.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_ColorCursorAux.ImageIndex = CType(resources.GetObject("L_ColorCursorAux.ImageIndex"), Integer)
        Me.L_ColorCursorAux.ImeMode = CType(resources.GetObject("L_ColorCursorAux.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_ColorCursorAux.Location = CType(resources.GetObject("L_ColorCursorAux.Location"), System.Drawing.Point)
        Me.L_ColorCursorAux.Name = "L_ColorCursorAux"
        Me.L_ColorCursorAux.RightToLeft = CType(resources.GetObject("L_ColorCursorAux.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_ColorCursorAux.Size = CType(resources.GetObject("L_ColorCursorAux.Size"), System.Drawing.Size)
        Me.L_ColorCursorAux.TabIndex = CType(resources.GetObject("L_ColorCursorAux.TabIndex"), Integer)
        Me.L_ColorCursorAux.Text = resources.GetString("L_ColorCursorAux.Text")
        Me.L_ColorCursorAux.TextAlign = CType(resources.GetObject("L_ColorCursorAux.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_ColorCursorAux.Visible = CType(resources.GetObject("L_ColorCursorAux.Visible"), Boolean)
        '
        'L_ColorCursorPpal
        '
        Me.L_ColorCursorPpal.AccessibleDescription = resources.GetString("L_ColorCursorPpal.AccessibleDescription")
        Me.L_ColorCursorPpal.AccessibleName = resources.GetString("L_ColorCursorPpal.AccessibleName")
        Me.L_ColorCursorPpal.Anchor = CType(resources.GetObject("L_ColorCursorPpal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_ColorCursorPpal.AutoSize = CType(resources.GetObject("L_ColorCursorPpal.AutoSize"), Boolean)
        Me.L_ColorCursorPpal.Dock = CType(resources.GetObject("L_ColorCursorPpal.Dock"), System.Windows.Forms.DockStyle)
        Me.L_ColorCursorPpal.Enabled = CType(resources.GetObject("L_ColorCursorPpal.Enabled"), Boolean)
        Me.L_ColorCursorPpal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_ColorCursorPpal.Font = CType(resources.GetObject("L_ColorCursorPpal.Font"), System.Drawing.Font)
        Me.L_ColorCursorPpal.Image = CType(resources.GetObject("L_ColorCursorPpal.Image"), System.Drawing.Image)
        Me.L_ColorCursorPpal.ImageAlign = CType(resources.GetObject("L_ColorCursorPpal.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_ColorCursorPpal.ImageIndex = CType(resources.GetObject("L_ColorCursorPpal.ImageIndex"), Integer)
        Me.L_ColorCursorPpal.ImeMode = CType(resources.GetObject("L_ColorCursorPpal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_ColorCursorPpal.Location = CType(resources.GetObject("L_ColorCursorPpal.Location"), System.Drawing.Point)
        Me.L_ColorCursorPpal.Name = "L_ColorCursorPpal"
        Me.L_ColorCursorPpal.RightToLeft = CType(resources.GetObject("L_ColorCursorPpal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_ColorCursorPpal.Size = CType(resources.GetObject("L_ColorCursorPpal.Size"), System.Drawing.Size)
        Me.L_ColorCursorPpal.TabIndex = CType(resources.GetObject("L_ColorCursorPpal.TabIndex"), Integer)
        Me.L_ColorCursorPpal.Text = resources.GetString("L_ColorCursorPpal.Text")
        Me.L_ColorCursorPpal.TextAlign = CType(resources.GetObject("L_ColorCursorPpal.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_ColorCursorPpal.Visible = CType(resources.GetObject("L_ColorCursorPpal.Visible"), Boolean)
        '
        'L_ColorEjes
        '
        Me.L_ColorEjes.AccessibleDescription = resources.GetString("L_ColorEjes.AccessibleDescription")
        Me.L_ColorEjes.AccessibleName = resources.GetString("L_ColorEjes.AccessibleName")
        Me.L_ColorEjes.Anchor = CType(resources.GetObject("L_ColorEjes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_ColorEjes.AutoSize = CType(resources.GetObject("L_ColorEjes.AutoSize"), Boolean)
        Me.L_ColorEjes.Dock = CType(resources.GetObject("L_ColorEjes.Dock"), System.Windows.Forms.DockStyle)
        Me.L_ColorEjes.Enabled = CType(resources.GetObject("L_ColorEjes.Enabled"), Boolean)
        Me.L_ColorEjes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_ColorEjes.Font = CType(resources.GetObject("L_ColorEjes.Font"), System.Drawing.Font)
        Me.L_ColorEjes.Image = CType(resources.GetObject("L_ColorEjes.Image"), System.Drawing.Image)
        Me.L_ColorEjes.ImageAlign = CType(resources.GetObject("L_ColorEjes.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_ColorEjes.ImageIndex = CType(resources.GetObject("L_ColorEjes.ImageIndex"), Integer)
        Me.L_ColorEjes.ImeMode = CType(resources.GetObject("L_ColorEjes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_ColorEjes.Location = CType(resources.GetObject("L_ColorEjes.Location"), System.Drawing.Point)
        Me.L_ColorEjes.Name = "L_ColorEjes"
        Me.L_ColorEjes.RightToLeft = CType(resources.GetObject("L_ColorEjes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_ColorEjes.Size = CType(resources.GetObject("L_ColorEjes.Size"), System.Drawing.Size)
        Me.L_ColorEjes.TabIndex = CType(resources.GetObject("L_ColorEjes.TabIndex"), Integer)
        Me.L_ColorEjes.Text = resources.GetString("L_ColorEjes.Text")
        Me.L_ColorEjes.TextAlign = CType(resources.GetObject("L_ColorEjes.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_ColorEjes.Visible = CType(resources.GetObject("L_ColorEjes.Visible"), Boolean)
        '
        'CtrlColor_ColorDivisiones
        '
        Me.CtrlColor_ColorDivisiones.AccessibleDescription = resources.GetString("CtrlColor_ColorDivisiones.AccessibleDescription")
        Me.CtrlColor_ColorDivisiones.AccessibleName = resources.GetString("CtrlColor_ColorDivisiones.AccessibleName")
        Me.CtrlColor_ColorDivisiones.Anchor = CType(resources.GetObject("CtrlColor_ColorDivisiones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CtrlColor_ColorDivisiones.AutoScroll = CType(resources.GetObject("CtrlColor_ColorDivisiones.AutoScroll"), Boolean)
        Me.CtrlColor_ColorDivisiones.AutoScrollMargin = CType(resources.GetObject("CtrlColor_ColorDivisiones.AutoScrollMargin"), System.Drawing.Size)
        Me.CtrlColor_ColorDivisiones.AutoScrollMinSize = CType(resources.GetObject("CtrlColor_ColorDivisiones.AutoScrollMinSize"), System.Drawing.Size)
        Me.CtrlColor_ColorDivisiones.BackgroundImage = CType(resources.GetObject("CtrlColor_ColorDivisiones.BackgroundImage"), System.Drawing.Image)
        Me.CtrlColor_ColorDivisiones.Clr = System.Drawing.Color.Red
        Me.CtrlColor_ColorDivisiones.Dock = CType(resources.GetObject("CtrlColor_ColorDivisiones.Dock"), System.Windows.Forms.DockStyle)
        Me.CtrlColor_ColorDivisiones.Enabled = CType(resources.GetObject("CtrlColor_ColorDivisiones.Enabled"), Boolean)
        Me.CtrlColor_ColorDivisiones.Font = CType(resources.GetObject("CtrlColor_ColorDivisiones.Font"), System.Drawing.Font)
        Me.CtrlColor_ColorDivisiones.ImeMode = CType(resources.GetObject("CtrlColor_ColorDivisiones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CtrlColor_ColorDivisiones.Location = CType(resources.GetObject("CtrlColor_ColorDivisiones.Location"), System.Drawing.Point)
        Me.CtrlColor_ColorDivisiones.Name = "CtrlColor_ColorDivisiones"
        Me.CtrlColor_ColorDivisiones.RightToLeft = CType(resources.GetObject("CtrlColor_ColorDivisiones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CtrlColor_ColorDivisiones.Size = CType(resources.GetObject("CtrlColor_ColorDivisiones.Size"), System.Drawing.Size)
        Me.CtrlColor_ColorDivisiones.TabIndex = CType(resources.GetObject("CtrlColor_ColorDivisiones.TabIndex"), Integer)
        Me.CtrlColor_ColorDivisiones.TextoBoton = resources.GetString("CtrlColor_ColorDivisiones.TextoBoton")
        Me.CtrlColor_ColorDivisiones.Visible = CType(resources.GetObject("CtrlColor_ColorDivisiones.Visible"), Boolean)
        '
        'L_ColorDivisiones
        '
        Me.L_ColorDivisiones.AccessibleDescription = resources.GetString("L_ColorDivisiones.AccessibleDescription")
        Me.L_ColorDivisiones.AccessibleName = resources.GetString("L_ColorDivisiones.AccessibleName")
        Me.L_ColorDivisiones.Anchor = CType(resources.GetObject("L_ColorDivisiones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_ColorDivisiones.AutoSize = CType(resources.GetObject("L_ColorDivisiones.AutoSize"), Boolean)
        Me.L_ColorDivisiones.Dock = CType(resources.GetObject("L_ColorDivisiones.Dock"), System.Windows.Forms.DockStyle)
        Me.L_ColorDivisiones.Enabled = CType(resources.GetObject("L_ColorDivisiones.Enabled"), Boolean)
        Me.L_ColorDivisiones.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_ColorDivisiones.Font = CType(resources.GetObject("L_ColorDivisiones.Font"), System.Drawing.Font)
        Me.L_ColorDivisiones.Image = CType(resources.GetObject("L_ColorDivisiones.Image"), System.Drawing.Image)
        Me.L_ColorDivisiones.ImageAlign = CType(resources.GetObject("L_ColorDivisiones.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_ColorDivisiones.ImageIndex = CType(resources.GetObject("L_ColorDivisiones.ImageIndex"), Integer)
        Me.L_ColorDivisiones.ImeMode = CType(resources.GetObject("L_ColorDivisiones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_ColorDivisiones.Location = CType(resources.GetObject("L_ColorDivisiones.Location"), System.Drawing.Point)
        Me.L_ColorDivisiones.Name = "L_ColorDivisiones"
        Me.L_ColorDivisiones.RightToLeft = CType(resources.GetObject("L_ColorDivisiones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_ColorDivisiones.Size = CType(resources.GetObject("L_ColorDivisiones.Size"), System.Drawing.Size)
        Me.L_ColorDivisiones.TabIndex = CType(resources.GetObject("L_ColorDivisiones.TabIndex"), Integer)
        Me.L_ColorDivisiones.Text = resources.GetString("L_ColorDivisiones.Text")
        Me.L_ColorDivisiones.TextAlign = CType(resources.GetObject("L_ColorDivisiones.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_ColorDivisiones.Visible = CType(resources.GetObject("L_ColorDivisiones.Visible"), Boolean)
        '
        'CtrlColor_ColorCursorPpal
        '
        Me.CtrlColor_ColorCursorPpal.AccessibleDescription = resources.GetString("CtrlColor_ColorCursorPpal.AccessibleDescription")
        Me.CtrlColor_ColorCursorPpal.AccessibleName = resources.GetString("CtrlColor_ColorCursorPpal.AccessibleName")
        Me.CtrlColor_ColorCursorPpal.Anchor = CType(resources.GetObject("CtrlColor_ColorCursorPpal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CtrlColor_ColorCursorPpal.AutoScroll = CType(resources.GetObject("CtrlColor_ColorCursorPpal.AutoScroll"), Boolean)
        Me.CtrlColor_ColorCursorPpal.AutoScrollMargin = CType(resources.GetObject("CtrlColor_ColorCursorPpal.AutoScrollMargin"), System.Drawing.Size)
        Me.CtrlColor_ColorCursorPpal.AutoScrollMinSize = CType(resources.GetObject("CtrlColor_ColorCursorPpal.AutoScrollMinSize"), System.Drawing.Size)
        Me.CtrlColor_ColorCursorPpal.BackgroundImage = CType(resources.GetObject("CtrlColor_ColorCursorPpal.BackgroundImage"), System.Drawing.Image)
        Me.CtrlColor_ColorCursorPpal.Clr = System.Drawing.Color.Red
        Me.CtrlColor_ColorCursorPpal.Dock = CType(resources.GetObject("CtrlColor_ColorCursorPpal.Dock"), System.Windows.Forms.DockStyle)
        Me.CtrlColor_ColorCursorPpal.Enabled = CType(resources.GetObject("CtrlColor_ColorCursorPpal.Enabled"), Boolean)
        Me.CtrlColor_ColorCursorPpal.Font = CType(resources.GetObject("CtrlColor_ColorCursorPpal.Font"), System.Drawing.Font)
        Me.CtrlColor_ColorCursorPpal.ImeMode = CType(resources.GetObject("CtrlColor_ColorCursorPpal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CtrlColor_ColorCursorPpal.Location = CType(resources.GetObject("CtrlColor_ColorCursorPpal.Location"), System.Drawing.Point)
        Me.CtrlColor_ColorCursorPpal.Name = "CtrlColor_ColorCursorPpal"
        Me.CtrlColor_ColorCursorPpal.RightToLeft = CType(resources.GetObject("CtrlColor_ColorCursorPpal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CtrlColor_ColorCursorPpal.Size = CType(resources.GetObject("CtrlColor_ColorCursorPpal.Size"), System.Drawing.Size)
        Me.CtrlColor_ColorCursorPpal.TabIndex = CType(resources.GetObject("CtrlColor_ColorCursorPpal.TabIndex"), Integer)
        Me.CtrlColor_ColorCursorPpal.TextoBoton = resources.GetString("CtrlColor_ColorCursorPpal.TextoBoton")
        Me.CtrlColor_ColorCursorPpal.Visible = CType(resources.GetObject("CtrlColor_ColorCursorPpal.Visible"), Boolean)
        '
        'CtrlColor_ColorEjes
        '
        Me.CtrlColor_ColorEjes.AccessibleDescription = resources.GetString("CtrlColor_ColorEjes.AccessibleDescription")
        Me.CtrlColor_ColorEjes.AccessibleName = resources.GetString("CtrlColor_ColorEjes.AccessibleName")
        Me.CtrlColor_ColorEjes.Anchor = CType(resources.GetObject("CtrlColor_ColorEjes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CtrlColor_ColorEjes.AutoScroll = CType(resources.GetObject("CtrlColor_ColorEjes.AutoScroll"), Boolean)
        Me.CtrlColor_ColorEjes.AutoScrollMargin = CType(resources.GetObject("CtrlColor_ColorEjes.AutoScrollMargin"), System.Drawing.Size)
        Me.CtrlColor_ColorEjes.AutoScrollMinSize = CType(resources.GetObject("CtrlColor_ColorEjes.AutoScrollMinSize"), System.Drawing.Size)
        Me.CtrlColor_ColorEjes.BackgroundImage = CType(resources.GetObject("CtrlColor_ColorEjes.BackgroundImage"), System.Drawing.Image)
        Me.CtrlColor_ColorEjes.Clr = System.Drawing.Color.Red
        Me.CtrlColor_ColorEjes.Dock = CType(resources.GetObject("CtrlColor_ColorEjes.Dock"), System.Windows.Forms.DockStyle)
        Me.CtrlColor_ColorEjes.Enabled = CType(resources.GetObject("CtrlColor_ColorEjes.Enabled"), Boolean)
        Me.CtrlColor_ColorEjes.Font = CType(resources.GetObject("CtrlColor_ColorEjes.Font"), System.Drawing.Font)
        Me.CtrlColor_ColorEjes.ImeMode = CType(resources.GetObject("CtrlColor_ColorEjes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CtrlColor_ColorEjes.Location = CType(resources.GetObject("CtrlColor_ColorEjes.Location"), System.Drawing.Point)
        Me.CtrlColor_ColorEjes.Name = "CtrlColor_ColorEjes"
        Me.CtrlColor_ColorEjes.RightToLeft = CType(resources.GetObject("CtrlColor_ColorEjes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CtrlColor_ColorEjes.Size = CType(resources.GetObject("CtrlColor_ColorEjes.Size"), System.Drawing.Size)
        Me.CtrlColor_ColorEjes.TabIndex = CType(resources.GetObject("CtrlColor_ColorEjes.TabIndex"), Integer)
        Me.CtrlColor_ColorEjes.TextoBoton = resources.GetString("CtrlColor_ColorEjes.TextoBoton")
        Me.CtrlColor_ColorEjes.Visible = CType(resources.GetObject("CtrlColor_ColorEjes.Visible"), Boolean)
        '
        'CtrlColor_ColorSelec
        '
        Me.CtrlColor_ColorSelec.AccessibleDescription = resources.GetString("CtrlColor_ColorSelec.AccessibleDescription")
        Me.CtrlColor_ColorSelec.AccessibleName = resources.GetString("CtrlColor_ColorSelec.AccessibleName")
        Me.CtrlColor_ColorSelec.Anchor = CType(resources.GetObject("CtrlColor_ColorSelec.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CtrlColor_ColorSelec.AutoScroll = CType(resources.GetObject("CtrlColor_ColorSelec.AutoScroll"), Boolean)
        Me.CtrlColor_ColorSelec.AutoScrollMargin = CType(resources.GetObject("CtrlColor_ColorSelec.AutoScrollMargin"), System.Drawing.Size)
        Me.CtrlColor_ColorSelec.AutoScrollMinSize = CType(resources.GetObject("CtrlColor_ColorSelec.AutoScrollMinSize"), System.Drawing.Size)
        Me.CtrlColor_ColorSelec.BackgroundImage = CType(resources.GetObject("CtrlColor_ColorSelec.BackgroundImage"), System.Drawing.Image)
        Me.CtrlColor_ColorSelec.Clr = System.Drawing.Color.Red
        Me.CtrlColor_ColorSelec.Dock = CType(resources.GetObject("CtrlColor_ColorSelec.Dock"), System.Windows.Forms.DockStyle)
        Me.CtrlColor_ColorSelec.Enabled = CType(resources.GetObject("CtrlColor_ColorSelec.Enabled"), Boolean)
        Me.CtrlColor_ColorSelec.Font = CType(resources.GetObject("CtrlColor_ColorSelec.Font"), System.Drawing.Font)
        Me.CtrlColor_ColorSelec.ImeMode = CType(resources.GetObject("CtrlColor_ColorSelec.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CtrlColor_ColorSelec.Location = CType(resources.GetObject("CtrlColor_ColorSelec.Location"), System.Drawing.Point)
        Me.CtrlColor_ColorSelec.Name = "CtrlColor_ColorSelec"
        Me.CtrlColor_ColorSelec.RightToLeft = CType(resources.GetObject("CtrlColor_ColorSelec.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CtrlColor_ColorSelec.Size = CType(resources.GetObject("CtrlColor_ColorSelec.Size"), System.Drawing.Size)
        Me.CtrlColor_ColorSelec.TabIndex = CType(resources.GetObject("CtrlColor_ColorSelec.TabIndex"), Integer)
        Me.CtrlColor_ColorSelec.TextoBoton = resources.GetString("CtrlColor_ColorSelec.TextoBoton")
        Me.CtrlColor_ColorSelec.Visible = CType(resources.GetObject("CtrlColor_ColorSelec.Visible"), Boolean)
        '
        'CtrlColor_ColorFondoGraf
        '
        Me.CtrlColor_ColorFondoGraf.AccessibleDescription = resources.GetString("CtrlColor_ColorFondoGraf.AccessibleDescription")
        Me.CtrlColor_ColorFondoGraf.AccessibleName = resources.GetString("CtrlColor_ColorFondoGraf.AccessibleName")
        Me.CtrlColor_ColorFondoGraf.Anchor = CType(resources.GetObject("CtrlColor_ColorFondoGraf.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CtrlColor_ColorFondoGraf.AutoScroll = CType(resources.GetObject("CtrlColor_ColorFondoGraf.AutoScroll"), Boolean)
        Me.CtrlColor_ColorFondoGraf.AutoScrollMargin = CType(resources.GetObject("CtrlColor_ColorFondoGraf.AutoScrollMargin"), System.Drawing.Size)
        Me.CtrlColor_ColorFondoGraf.AutoScrollMinSize = CType(resources.GetObject("CtrlColor_ColorFondoGraf.AutoScrollMinSize"), System.Drawing.Size)
        Me.CtrlColor_ColorFondoGraf.BackgroundImage = CType(resources.GetObject("CtrlColor_ColorFondoGraf.BackgroundImage"), System.Drawing.Image)
        Me.CtrlColor_ColorFondoGraf.Clr = System.Drawing.Color.Red
        Me.CtrlColor_ColorFondoGraf.Dock = CType(resources.GetObject("CtrlColor_ColorFondoGraf.Dock"), System.Windows.Forms.DockStyle)
        Me.CtrlColor_ColorFondoGraf.Enabled = CType(resources.GetObject("CtrlColor_ColorFondoGraf.Enabled"), Boolean)
        Me.CtrlColor_ColorFondoGraf.Font = CType(resources.GetObject("CtrlColor_ColorFondoGraf.Font"), System.Drawing.Font)
        Me.CtrlColor_ColorFondoGraf.ImeMode = CType(resources.GetObject("CtrlColor_ColorFondoGraf.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CtrlColor_ColorFondoGraf.Location = CType(resources.GetObject("CtrlColor_ColorFondoGraf.Location"), System.Drawing.Point)
        Me.CtrlColor_ColorFondoGraf.Name = "CtrlColor_ColorFondoGraf"
        Me.CtrlColor_ColorFondoGraf.RightToLeft = CType(resources.GetObject("CtrlColor_ColorFondoGraf.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CtrlColor_ColorFondoGraf.Size = CType(resources.GetObject("CtrlColor_ColorFondoGraf.Size"), System.Drawing.Size)
        Me.CtrlColor_ColorFondoGraf.TabIndex = CType(resources.GetObject("CtrlColor_ColorFondoGraf.TabIndex"), Integer)
        Me.CtrlColor_ColorFondoGraf.TextoBoton = resources.GetString("CtrlColor_ColorFondoGraf.TextoBoton")
        Me.CtrlColor_ColorFondoGraf.Visible = CType(resources.GetObject("CtrlColor_ColorFondoGraf.Visible"), Boolean)
        '
        'CtrlColor_ColorFondo
        '
        Me.CtrlColor_ColorFondo.AccessibleDescription = resources.GetString("CtrlColor_ColorFondo.AccessibleDescription")
        Me.CtrlColor_ColorFondo.AccessibleName = resources.GetString("CtrlColor_ColorFondo.AccessibleName")
        Me.CtrlColor_ColorFondo.Anchor = CType(resources.GetObject("CtrlColor_ColorFondo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CtrlColor_ColorFondo.AutoScroll = CType(resources.GetObject("CtrlColor_ColorFondo.AutoScroll"), Boolean)
        Me.CtrlColor_ColorFondo.AutoScrollMargin = CType(resources.GetObject("CtrlColor_ColorFondo.AutoScrollMargin"), System.Drawing.Size)
        Me.CtrlColor_ColorFondo.AutoScrollMinSize = CType(resources.GetObject("CtrlColor_ColorFondo.AutoScrollMinSize"), System.Drawing.Size)
        Me.CtrlColor_ColorFondo.BackgroundImage = CType(resources.GetObject("CtrlColor_ColorFondo.BackgroundImage"), System.Drawing.Image)
        Me.CtrlColor_ColorFondo.Clr = System.Drawing.Color.Red
        Me.CtrlColor_ColorFondo.Dock = CType(resources.GetObject("CtrlColor_ColorFondo.Dock"), System.Windows.Forms.DockStyle)
        Me.CtrlColor_ColorFondo.Enabled = CType(resources.GetObject("CtrlColor_ColorFondo.Enabled"), Boolean)
        Me.CtrlColor_ColorFondo.Font = CType(resources.GetObject("CtrlColor_ColorFondo.Font"), System.Drawing.Font)
        Me.CtrlColor_ColorFondo.ImeMode = CType(resources.GetObject("CtrlColor_ColorFondo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CtrlColor_ColorFondo.Location = CType(resources.GetObject("CtrlColor_ColorFondo.Location"), System.Drawing.Point)
        Me.CtrlColor_ColorFondo.Name = "CtrlColor_ColorFondo"
        Me.CtrlColor_ColorFondo.RightToLeft = CType(resources.GetObject("CtrlColor_ColorFondo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CtrlColor_ColorFondo.Size = CType(resources.GetObject("CtrlColor_ColorFondo.Size"), System.Drawing.Size)
        Me.CtrlColor_ColorFondo.TabIndex = CType(resources.GetObject("CtrlColor_ColorFondo.TabIndex"), Integer)
        Me.CtrlColor_ColorFondo.TextoBoton = resources.GetString("CtrlColor_ColorFondo.TextoBoton")
        Me.CtrlColor_ColorFondo.Visible = CType(resources.GetObject("CtrlColor_ColorFondo.Visible"), Boolean)
        '
        'InitializeComponent (continued)
        ' 
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
