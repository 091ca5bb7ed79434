Imports Dalnolix.MTQOnLine.Entity

Partial Class FormEntDigital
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

    Private WithEvents TP_General As System.Windows.Forms.TabPage
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents TC_Variable As System.Windows.Forms.TabControl
    Private WithEvents B_Cerrar As System.Windows.Forms.Button
    Private WithEvents L_Verdaderp As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents TB_Verdadero As System.Windows.Forms.TextBox
    Private WithEvents TB_Falso As System.Windows.Forms.TextBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEntDigital))
        Me.TC_Variable = New System.Windows.Forms.TabControl()
        Me.TP_General = New System.Windows.Forms.TabPage()
        Me.TB_Falso = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TB_Verdadero = New System.Windows.Forms.TextBox()
        Me.L_Verdaderp = New System.Windows.Forms.Label()
        Me.TB_Nombre = New System.Windows.Forms.TextBox()
        Me.L_Nombre = New System.Windows.Forms.Label()
        Me.B_Cerrar = New System.Windows.Forms.Button()
        Me.TC_Variable.SuspendLayout()
        Me.TP_General.SuspendLayout()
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
        Me.TP_General.Controls.Add(Me.TB_Falso)
        Me.TP_General.Controls.Add(Me.Label2)
        Me.TP_General.Controls.Add(Me.TB_Verdadero)
        Me.TP_General.Controls.Add(Me.L_Verdaderp)
        Me.TP_General.Controls.Add(Me.TB_Nombre)
        Me.TP_General.Controls.Add(Me.L_Nombre)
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
        'TB_Falso
        '
        Me.TB_Falso.AccessibleDescription = resources.GetString("TB_Falso.AccessibleDescription")
        Me.TB_Falso.AccessibleName = resources.GetString("TB_Falso.AccessibleName")
        Me.TB_Falso.Anchor = CType(resources.GetObject("TB_Falso.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Falso.AutoSize = CType(resources.GetObject("TB_Falso.AutoSize"), Boolean)
        Me.TB_Falso.BackgroundImage = CType(resources.GetObject("TB_Falso.BackgroundImage"), System.Drawing.Image)
        Me.TB_Falso.Dock = CType(resources.GetObject("TB_Falso.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Falso.Enabled = CType(resources.GetObject("TB_Falso.Enabled"), Boolean)
        Me.TB_Falso.Font = CType(resources.GetObject("TB_Falso.Font"), System.Drawing.Font)
        Me.TB_Falso.ImeMode = CType(resources.GetObject("TB_Falso.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Falso.Location = CType(resources.GetObject("TB_Falso.Location"), System.Drawing.Point)
        Me.TB_Falso.MaxLength = CType(resources.GetObject("TB_Falso.MaxLength"), Integer)
        Me.TB_Falso.Multiline = CType(resources.GetObject("TB_Falso.Multiline"), Boolean)
        Me.TB_Falso.Name = "TB_Falso"
        Me.TB_Falso.PasswordChar = CType(resources.GetObject("TB_Falso.PasswordChar"), Char)
        Me.TB_Falso.RightToLeft = CType(resources.GetObject("TB_Falso.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Falso.ScrollBars = CType(resources.GetObject("TB_Falso.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Falso.Size = CType(resources.GetObject("TB_Falso.Size"), System.Drawing.Size)
        Me.TB_Falso.TabIndex = CType(resources.GetObject("TB_Falso.TabIndex"), Integer)
        Me.TB_Falso.Text = resources.GetString("TB_Falso.Text")
        Me.TB_Falso.TextAlign = CType(resources.GetObject("TB_Falso.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Falso.Visible = CType(resources.GetObject("TB_Falso.Visible"), Boolean)
        Me.TB_Falso.WordWrap = CType(resources.GetObject("TB_Falso.WordWrap"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'TB_Verdadero
        '
        Me.TB_Verdadero.AccessibleDescription = resources.GetString("TB_Verdadero.AccessibleDescription")
        Me.TB_Verdadero.AccessibleName = resources.GetString("TB_Verdadero.AccessibleName")
        Me.TB_Verdadero.Anchor = CType(resources.GetObject("TB_Verdadero.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Verdadero.AutoSize = CType(resources.GetObject("TB_Verdadero.AutoSize"), Boolean)
        Me.TB_Verdadero.BackgroundImage = CType(resources.GetObject("TB_Verdadero.BackgroundImage"), System.Drawing.Image)
        Me.TB_Verdadero.Dock = CType(resources.GetObject("TB_Verdadero.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Verdadero.Enabled = CType(resources.GetObject("TB_Verdadero.Enabled"), Boolean)
        Me.TB_Verdadero.Font = CType(resources.GetObject("TB_Verdadero.Font"), System.Drawing.Font)
        Me.TB_Verdadero.ImeMode = CType(resources.GetObject("TB_Verdadero.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Verdadero.Location = CType(resources.GetObject("TB_Verdadero.Location"), System.Drawing.Point)
        Me.TB_Verdadero.MaxLength = CType(resources.GetObject("TB_Verdadero.MaxLength"), Integer)
        Me.TB_Verdadero.Multiline = CType(resources.GetObject("TB_Verdadero.Multiline"), Boolean)
        Me.TB_Verdadero.Name = "TB_Verdadero"
        Me.TB_Verdadero.PasswordChar = CType(resources.GetObject("TB_Verdadero.PasswordChar"), Char)
        Me.TB_Verdadero.RightToLeft = CType(resources.GetObject("TB_Verdadero.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Verdadero.ScrollBars = CType(resources.GetObject("TB_Verdadero.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Verdadero.Size = CType(resources.GetObject("TB_Verdadero.Size"), System.Drawing.Size)
        Me.TB_Verdadero.TabIndex = CType(resources.GetObject("TB_Verdadero.TabIndex"), Integer)
        Me.TB_Verdadero.Text = resources.GetString("TB_Verdadero.Text")
        Me.TB_Verdadero.TextAlign = CType(resources.GetObject("TB_Verdadero.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Verdadero.Visible = CType(resources.GetObject("TB_Verdadero.Visible"), Boolean)
        Me.TB_Verdadero.WordWrap = CType(resources.GetObject("TB_Verdadero.WordWrap"), Boolean)
        '
        'L_Verdaderp
        '
        Me.L_Verdaderp.AccessibleDescription = resources.GetString("L_Verdaderp.AccessibleDescription")
        Me.L_Verdaderp.AccessibleName = resources.GetString("L_Verdaderp.AccessibleName")
        Me.L_Verdaderp.Anchor = CType(resources.GetObject("L_Verdaderp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Verdaderp.AutoSize = CType(resources.GetObject("L_Verdaderp.AutoSize"), Boolean)
        Me.L_Verdaderp.Dock = CType(resources.GetObject("L_Verdaderp.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Verdaderp.Enabled = CType(resources.GetObject("L_Verdaderp.Enabled"), Boolean)
        Me.L_Verdaderp.Font = CType(resources.GetObject("L_Verdaderp.Font"), System.Drawing.Font)
        Me.L_Verdaderp.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Verdaderp.Image = CType(resources.GetObject("L_Verdaderp.Image"), System.Drawing.Image)
        Me.L_Verdaderp.ImageAlign = CType(resources.GetObject("L_Verdaderp.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Verdaderp.ImageIndex = CType(resources.GetObject("L_Verdaderp.ImageIndex"), Integer)
        Me.L_Verdaderp.ImeMode = CType(resources.GetObject("L_Verdaderp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Verdaderp.Location = CType(resources.GetObject("L_Verdaderp.Location"), System.Drawing.Point)
        Me.L_Verdaderp.Name = "L_Verdaderp"
        Me.L_Verdaderp.RightToLeft = CType(resources.GetObject("L_Verdaderp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Verdaderp.Size = CType(resources.GetObject("L_Verdaderp.Size"), System.Drawing.Size)
        Me.L_Verdaderp.TabIndex = CType(resources.GetObject("L_Verdaderp.TabIndex"), Integer)
        Me.L_Verdaderp.Text = resources.GetString("L_Verdaderp.Text")
        Me.L_Verdaderp.TextAlign = CType(resources.GetObject("L_Verdaderp.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Verdaderp.Visible = CType(resources.GetObject("L_Verdaderp.Visible"), Boolean)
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
        Me.L_Nombre.ForeColor = System.Drawing.Color.RoyalBlue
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
        'B_Cerrar
        '
        Me.B_Cerrar.AccessibleDescription = resources.GetString("B_Cerrar.AccessibleDescription")
        Me.B_Cerrar.AccessibleName = resources.GetString("B_Cerrar.AccessibleName")
        Me.B_Cerrar.Anchor = CType(resources.GetObject("B_Cerrar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Cerrar.BackgroundImage = CType(resources.GetObject("B_Cerrar.BackgroundImage"), System.Drawing.Image)
        Me.B_Cerrar.DialogResult = System.Windows.Forms.DialogResult.OK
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
        'FormEntDigital
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cerrar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.TC_Variable)
        Me.Controls.Add(Me.B_Cerrar)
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
        Me.Name = "FormEntDigital"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TC_Variable.ResumeLayout(False)
        Me.TP_General.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
