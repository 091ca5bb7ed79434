Partial Class FormUsr
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Lbl_Contraseña As System.Windows.Forms.Label
    Private WithEvents Lbl_Usuario As System.Windows.Forms.Label
    Private WithEvents TB_Usuario As System.Windows.Forms.TextBox
    Private WithEvents TB_Contraseña As System.Windows.Forms.TextBox
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Friend WithEvents P_Botones As System.Windows.Forms.Panel
    Friend WithEvents P_Top2 As System.Windows.Forms.Panel
    Friend WithEvents P_Top1 As System.Windows.Forms.Panel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormUsr))
        Me.TB_Usuario = New System.Windows.Forms.TextBox()
        Me.TB_Contraseña = New System.Windows.Forms.TextBox()
        Me.B_Aceptar = New System.Windows.Forms.Button()
        Me.B_Cancelar = New System.Windows.Forms.Button()
        Me.Lbl_Contraseña = New System.Windows.Forms.Label()
        Me.Lbl_Usuario = New System.Windows.Forms.Label()
        Me.P_Botones = New System.Windows.Forms.Panel()
        Me.P_Top2 = New System.Windows.Forms.Panel()
        Me.P_Top1 = New System.Windows.Forms.Panel()
        Me.P_Botones.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB_Usuario
        '
        Me.TB_Usuario.AccessibleDescription = resources.GetString("TB_Usuario.AccessibleDescription")
        Me.TB_Usuario.AccessibleName = resources.GetString("TB_Usuario.AccessibleName")
        Me.TB_Usuario.Anchor = CType(resources.GetObject("TB_Usuario.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Usuario.AutoSize = CType(resources.GetObject("TB_Usuario.AutoSize"), Boolean)
        Me.TB_Usuario.BackColor = System.Drawing.Color.White
        Me.TB_Usuario.BackgroundImage = CType(resources.GetObject("TB_Usuario.BackgroundImage"), System.Drawing.Image)
        Me.TB_Usuario.Dock = CType(resources.GetObject("TB_Usuario.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Usuario.Enabled = CType(resources.GetObject("TB_Usuario.Enabled"), Boolean)
        Me.TB_Usuario.Font = CType(resources.GetObject("TB_Usuario.Font"), System.Drawing.Font)
        Me.TB_Usuario.ImeMode = CType(resources.GetObject("TB_Usuario.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Usuario.Location = CType(resources.GetObject("TB_Usuario.Location"), System.Drawing.Point)
        Me.TB_Usuario.MaxLength = CType(resources.GetObject("TB_Usuario.MaxLength"), Integer)
        Me.TB_Usuario.Multiline = CType(resources.GetObject("TB_Usuario.Multiline"), Boolean)
        Me.TB_Usuario.Name = "TB_Usuario"
        Me.TB_Usuario.PasswordChar = CType(resources.GetObject("TB_Usuario.PasswordChar"), Char)
        Me.TB_Usuario.RightToLeft = CType(resources.GetObject("TB_Usuario.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Usuario.ScrollBars = CType(resources.GetObject("TB_Usuario.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Usuario.Size = CType(resources.GetObject("TB_Usuario.Size"), System.Drawing.Size)
        Me.TB_Usuario.TabIndex = CType(resources.GetObject("TB_Usuario.TabIndex"), Integer)
        Me.TB_Usuario.Text = resources.GetString("TB_Usuario.Text")
        Me.TB_Usuario.TextAlign = CType(resources.GetObject("TB_Usuario.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Usuario.Visible = CType(resources.GetObject("TB_Usuario.Visible"), Boolean)
        Me.TB_Usuario.WordWrap = CType(resources.GetObject("TB_Usuario.WordWrap"), Boolean)
        '
        'TB_Contraseña
        '
        Me.TB_Contraseña.AccessibleDescription = resources.GetString("TB_Contraseña.AccessibleDescription")
        Me.TB_Contraseña.AccessibleName = resources.GetString("TB_Contraseña.AccessibleName")
        Me.TB_Contraseña.Anchor = CType(resources.GetObject("TB_Contraseña.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Contraseña.AutoSize = CType(resources.GetObject("TB_Contraseña.AutoSize"), Boolean)
        Me.TB_Contraseña.BackColor = System.Drawing.Color.White
        Me.TB_Contraseña.BackgroundImage = CType(resources.GetObject("TB_Contraseña.BackgroundImage"), System.Drawing.Image)
        Me.TB_Contraseña.Dock = CType(resources.GetObject("TB_Contraseña.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Contraseña.Enabled = CType(resources.GetObject("TB_Contraseña.Enabled"), Boolean)
        Me.TB_Contraseña.Font = CType(resources.GetObject("TB_Contraseña.Font"), System.Drawing.Font)
        Me.TB_Contraseña.ImeMode = CType(resources.GetObject("TB_Contraseña.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Contraseña.Location = CType(resources.GetObject("TB_Contraseña.Location"), System.Drawing.Point)
        Me.TB_Contraseña.MaxLength = CType(resources.GetObject("TB_Contraseña.MaxLength"), Integer)
        Me.TB_Contraseña.Multiline = CType(resources.GetObject("TB_Contraseña.Multiline"), Boolean)
        Me.TB_Contraseña.Name = "TB_Contraseña"
        Me.TB_Contraseña.PasswordChar = CType(resources.GetObject("TB_Contraseña.PasswordChar"), Char)
        Me.TB_Contraseña.RightToLeft = CType(resources.GetObject("TB_Contraseña.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Contraseña.ScrollBars = CType(resources.GetObject("TB_Contraseña.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Contraseña.Size = CType(resources.GetObject("TB_Contraseña.Size"), System.Drawing.Size)
        Me.TB_Contraseña.TabIndex = CType(resources.GetObject("TB_Contraseña.TabIndex"), Integer)
        Me.TB_Contraseña.Text = resources.GetString("TB_Contraseña.Text")
        Me.TB_Contraseña.TextAlign = CType(resources.GetObject("TB_Contraseña.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Contraseña.Visible = CType(resources.GetObject("TB_Contraseña.Visible"), Boolean)
        Me.TB_Contraseña.WordWrap = CType(resources.GetObject("TB_Contraseña.WordWrap"), Boolean)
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
        'Lbl_Contraseña
        '
        Me.Lbl_Contraseña.AccessibleDescription = resources.GetString("Lbl_Contraseña.AccessibleDescription")
        Me.Lbl_Contraseña.AccessibleName = resources.GetString("Lbl_Contraseña.AccessibleName")
        Me.Lbl_Contraseña.Anchor = CType(resources.GetObject("Lbl_Contraseña.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Contraseña.AutoSize = CType(resources.GetObject("Lbl_Contraseña.AutoSize"), Boolean)
        Me.Lbl_Contraseña.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Contraseña.Dock = CType(resources.GetObject("Lbl_Contraseña.Dock"), System.Windows.Forms.DockStyle)
        Me.Lbl_Contraseña.Enabled = CType(resources.GetObject("Lbl_Contraseña.Enabled"), Boolean)
        Me.Lbl_Contraseña.Font = CType(resources.GetObject("Lbl_Contraseña.Font"), System.Drawing.Font)
        Me.Lbl_Contraseña.ForeColor = System.Drawing.Color.SteelBlue
        Me.Lbl_Contraseña.Image = CType(resources.GetObject("Lbl_Contraseña.Image"), System.Drawing.Image)
        Me.Lbl_Contraseña.ImageAlign = CType(resources.GetObject("Lbl_Contraseña.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Lbl_Contraseña.ImageIndex = CType(resources.GetObject("Lbl_Contraseña.ImageIndex"), Integer)
        Me.Lbl_Contraseña.ImeMode = CType(resources.GetObject("Lbl_Contraseña.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Lbl_Contraseña.Location = CType(resources.GetObject("Lbl_Contraseña.Location"), System.Drawing.Point)
        Me.Lbl_Contraseña.Name = "Lbl_Contraseña"
        Me.Lbl_Contraseña.RightToLeft = CType(resources.GetObject("Lbl_Contraseña.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Lbl_Contraseña.Size = CType(resources.GetObject("Lbl_Contraseña.Size"), System.Drawing.Size)
        Me.Lbl_Contraseña.TabIndex = CType(resources.GetObject("Lbl_Contraseña.TabIndex"), Integer)
        Me.Lbl_Contraseña.Text = resources.GetString("Lbl_Contraseña.Text")
        Me.Lbl_Contraseña.TextAlign = CType(resources.GetObject("Lbl_Contraseña.TextAlign"), System.Drawing.ContentAlignment)
        Me.Lbl_Contraseña.Visible = CType(resources.GetObject("Lbl_Contraseña.Visible"), Boolean)
        '
        'Lbl_Usuario
        '
        Me.Lbl_Usuario.AccessibleDescription = resources.GetString("Lbl_Usuario.AccessibleDescription")
        Me.Lbl_Usuario.AccessibleName = resources.GetString("Lbl_Usuario.AccessibleName")
        Me.Lbl_Usuario.Anchor = CType(resources.GetObject("Lbl_Usuario.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Usuario.AutoSize = CType(resources.GetObject("Lbl_Usuario.AutoSize"), Boolean)
        Me.Lbl_Usuario.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Usuario.Dock = CType(resources.GetObject("Lbl_Usuario.Dock"), System.Windows.Forms.DockStyle)
        Me.Lbl_Usuario.Enabled = CType(resources.GetObject("Lbl_Usuario.Enabled"), Boolean)
        Me.Lbl_Usuario.Font = CType(resources.GetObject("Lbl_Usuario.Font"), System.Drawing.Font)
        Me.Lbl_Usuario.ForeColor = System.Drawing.Color.SteelBlue
        Me.Lbl_Usuario.Image = CType(resources.GetObject("Lbl_Usuario.Image"), System.Drawing.Image)
        Me.Lbl_Usuario.ImageAlign = CType(resources.GetObject("Lbl_Usuario.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Lbl_Usuario.ImageIndex = CType(resources.GetObject("Lbl_Usuario.ImageIndex"), Integer)
        Me.Lbl_Usuario.ImeMode = CType(resources.GetObject("Lbl_Usuario.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Lbl_Usuario.Location = CType(resources.GetObject("Lbl_Usuario.Location"), System.Drawing.Point)
        Me.Lbl_Usuario.Name = "Lbl_Usuario"
        Me.Lbl_Usuario.RightToLeft = CType(resources.GetObject("Lbl_Usuario.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Lbl_Usuario.Size = CType(resources.GetObject("Lbl_Usuario.Size"), System.Drawing.Size)
        Me.Lbl_Usuario.TabIndex = CType(resources.GetObject("Lbl_Usuario.TabIndex"), Integer)
        Me.Lbl_Usuario.Text = resources.GetString("Lbl_Usuario.Text")
        Me.Lbl_Usuario.TextAlign = CType(resources.GetObject("Lbl_Usuario.TextAlign"), System.Drawing.ContentAlignment)
        Me.Lbl_Usuario.Visible = CType(resources.GetObject("Lbl_Usuario.Visible"), Boolean)
        '
        'P_Botones
        '
        Me.P_Botones.AccessibleDescription = resources.GetString("P_Botones.AccessibleDescription")
        Me.P_Botones.AccessibleName = resources.GetString("P_Botones.AccessibleName")
        Me.P_Botones.Anchor = CType(resources.GetObject("P_Botones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Botones.AutoScroll = CType(resources.GetObject("P_Botones.AutoScroll"), Boolean)
        Me.P_Botones.AutoScrollMargin = CType(resources.GetObject("P_Botones.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Botones.AutoScrollMinSize = CType(resources.GetObject("P_Botones.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Botones.BackgroundImage = CType(resources.GetObject("P_Botones.BackgroundImage"), System.Drawing.Image)
        Me.P_Botones.Controls.Add(Me.P_Top2)
        Me.P_Botones.Controls.Add(Me.P_Top1)
        Me.P_Botones.Controls.Add(Me.B_Aceptar)
        Me.P_Botones.Controls.Add(Me.B_Cancelar)
        Me.P_Botones.Dock = CType(resources.GetObject("P_Botones.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Botones.Enabled = CType(resources.GetObject("P_Botones.Enabled"), Boolean)
        Me.P_Botones.Font = CType(resources.GetObject("P_Botones.Font"), System.Drawing.Font)
        Me.P_Botones.ImeMode = CType(resources.GetObject("P_Botones.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Botones.Location = CType(resources.GetObject("P_Botones.Location"), System.Drawing.Point)
        Me.P_Botones.Name = "P_Botones"
        Me.P_Botones.RightToLeft = CType(resources.GetObject("P_Botones.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Botones.Size = CType(resources.GetObject("P_Botones.Size"), System.Drawing.Size)
        Me.P_Botones.TabIndex = CType(resources.GetObject("P_Botones.TabIndex"), Integer)
        Me.P_Botones.Text = resources.GetString("P_Botones.Text")
        Me.P_Botones.Visible = CType(resources.GetObject("P_Botones.Visible"), Boolean)
        '
        'P_Top2
        '
        Me.P_Top2.AccessibleDescription = resources.GetString("P_Top2.AccessibleDescription")
        Me.P_Top2.AccessibleName = resources.GetString("P_Top2.AccessibleName")
        Me.P_Top2.Anchor = CType(resources.GetObject("P_Top2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Top2.AutoScroll = CType(resources.GetObject("P_Top2.AutoScroll"), Boolean)
        Me.P_Top2.AutoScrollMargin = CType(resources.GetObject("P_Top2.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Top2.AutoScrollMinSize = CType(resources.GetObject("P_Top2.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Top2.BackColor = System.Drawing.SystemColors.Window
        Me.P_Top2.BackgroundImage = CType(resources.GetObject("P_Top2.BackgroundImage"), System.Drawing.Image)
        Me.P_Top2.Dock = CType(resources.GetObject("P_Top2.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Top2.Enabled = CType(resources.GetObject("P_Top2.Enabled"), Boolean)
        Me.P_Top2.Font = CType(resources.GetObject("P_Top2.Font"), System.Drawing.Font)
        Me.P_Top2.ImeMode = CType(resources.GetObject("P_Top2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Top2.Location = CType(resources.GetObject("P_Top2.Location"), System.Drawing.Point)
        Me.P_Top2.Name = "P_Top2"
        Me.P_Top2.RightToLeft = CType(resources.GetObject("P_Top2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Top2.Size = CType(resources.GetObject("P_Top2.Size"), System.Drawing.Size)
        Me.P_Top2.TabIndex = CType(resources.GetObject("P_Top2.TabIndex"), Integer)
        Me.P_Top2.Text = resources.GetString("P_Top2.Text")
        Me.P_Top2.Visible = CType(resources.GetObject("P_Top2.Visible"), Boolean)
        '
        'P_Top1
        '
        Me.P_Top1.AccessibleDescription = resources.GetString("P_Top1.AccessibleDescription")
        Me.P_Top1.AccessibleName = resources.GetString("P_Top1.AccessibleName")
        Me.P_Top1.Anchor = CType(resources.GetObject("P_Top1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Top1.AutoScroll = CType(resources.GetObject("P_Top1.AutoScroll"), Boolean)
        Me.P_Top1.AutoScrollMargin = CType(resources.GetObject("P_Top1.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Top1.AutoScrollMinSize = CType(resources.GetObject("P_Top1.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Top1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Top1.BackgroundImage = CType(resources.GetObject("P_Top1.BackgroundImage"), System.Drawing.Image)
        Me.P_Top1.Dock = CType(resources.GetObject("P_Top1.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Top1.Enabled = CType(resources.GetObject("P_Top1.Enabled"), Boolean)
        Me.P_Top1.Font = CType(resources.GetObject("P_Top1.Font"), System.Drawing.Font)
        Me.P_Top1.ImeMode = CType(resources.GetObject("P_Top1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Top1.Location = CType(resources.GetObject("P_Top1.Location"), System.Drawing.Point)
        Me.P_Top1.Name = "P_Top1"
        Me.P_Top1.RightToLeft = CType(resources.GetObject("P_Top1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Top1.Size = CType(resources.GetObject("P_Top1.Size"), System.Drawing.Size)
        Me.P_Top1.TabIndex = CType(resources.GetObject("P_Top1.TabIndex"), Integer)
        Me.P_Top1.Text = resources.GetString("P_Top1.Text")
        Me.P_Top1.Visible = CType(resources.GetObject("P_Top1.Visible"), Boolean)
        '
        'FormUsr
        '
        Me.AcceptButton = Me.B_Aceptar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScale = False
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.P_Botones)
        Me.Controls.Add(Me.Lbl_Usuario)
        Me.Controls.Add(Me.Lbl_Contraseña)
        Me.Controls.Add(Me.TB_Contraseña)
        Me.Controls.Add(Me.TB_Usuario)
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
        Me.Name = "FormUsr"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Botones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
