<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormComentarios
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents TB_Comentarios As System.Windows.Forms.TextBox
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents L_Comentarios As System.Windows.Forms.Label
    Private WithEvents P_Comentarios As System.Windows.Forms.Panel
    Private WithEvents B_Aceptar As System.Windows.Forms.Button

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormComentarios))
        Me.TB_Comentarios = New System.Windows.Forms.TextBox
        Me.L_Comentarios = New System.Windows.Forms.Label
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Comentarios = New System.Windows.Forms.Panel
        Me.P_Comentarios.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB_Comentarios
        '
        Me.TB_Comentarios.AccessibleDescription = resources.GetString("TB_Comentarios.AccessibleDescription")
        Me.TB_Comentarios.AccessibleName = resources.GetString("TB_Comentarios.AccessibleName")
        Me.TB_Comentarios.Anchor = CType(resources.GetObject("TB_Comentarios.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Comentarios.AutoSize = CType(resources.GetObject("TB_Comentarios.AutoSize"), Boolean)
        Me.TB_Comentarios.BackgroundImage = CType(resources.GetObject("TB_Comentarios.BackgroundImage"), System.Drawing.Image)
        Me.TB_Comentarios.Dock = CType(resources.GetObject("TB_Comentarios.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Comentarios.Enabled = CType(resources.GetObject("TB_Comentarios.Enabled"), Boolean)
        Me.TB_Comentarios.Font = CType(resources.GetObject("TB_Comentarios.Font"), System.Drawing.Font)
        Me.TB_Comentarios.ImeMode = CType(resources.GetObject("TB_Comentarios.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Comentarios.Location = CType(resources.GetObject("TB_Comentarios.Location"), System.Drawing.Point)
        Me.TB_Comentarios.MaxLength = CType(resources.GetObject("TB_Comentarios.MaxLength"), Integer)
        Me.TB_Comentarios.Multiline = CType(resources.GetObject("TB_Comentarios.Multiline"), Boolean)
        Me.TB_Comentarios.Name = "TB_Comentarios"
        Me.TB_Comentarios.PasswordChar = CType(resources.GetObject("TB_Comentarios.PasswordChar"), Char)
        Me.TB_Comentarios.RightToLeft = CType(resources.GetObject("TB_Comentarios.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Comentarios.ScrollBars = CType(resources.GetObject("TB_Comentarios.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Comentarios.Size = CType(resources.GetObject("TB_Comentarios.Size"), System.Drawing.Size)
        Me.TB_Comentarios.TabIndex = CType(resources.GetObject("TB_Comentarios.TabIndex"), Integer)
        Me.TB_Comentarios.Text = resources.GetString("TB_Comentarios.Text")
        Me.TB_Comentarios.TextAlign = CType(resources.GetObject("TB_Comentarios.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Comentarios.Visible = CType(resources.GetObject("TB_Comentarios.Visible"), Boolean)
        Me.TB_Comentarios.WordWrap = CType(resources.GetObject("TB_Comentarios.WordWrap"), Boolean)
        '
        'L_Comentarios
        '
        Me.L_Comentarios.AccessibleDescription = resources.GetString("L_Comentarios.AccessibleDescription")
        Me.L_Comentarios.AccessibleName = resources.GetString("L_Comentarios.AccessibleName")
        Me.L_Comentarios.Anchor = CType(resources.GetObject("L_Comentarios.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Comentarios.AutoSize = CType(resources.GetObject("L_Comentarios.AutoSize"), Boolean)
        Me.L_Comentarios.Dock = CType(resources.GetObject("L_Comentarios.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Comentarios.Enabled = CType(resources.GetObject("L_Comentarios.Enabled"), Boolean)
        Me.L_Comentarios.Font = CType(resources.GetObject("L_Comentarios.Font"), System.Drawing.Font)
        Me.L_Comentarios.ForeColor = System.Drawing.Color.SteelBlue
        Me.L_Comentarios.Image = CType(resources.GetObject("L_Comentarios.Image"), System.Drawing.Image)
        Me.L_Comentarios.ImageAlign = CType(resources.GetObject("L_Comentarios.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Comentarios.ImageIndex = CType(resources.GetObject("L_Comentarios.ImageIndex"), Integer)
        Me.L_Comentarios.ImeMode = CType(resources.GetObject("L_Comentarios.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Comentarios.Location = CType(resources.GetObject("L_Comentarios.Location"), System.Drawing.Point)
        Me.L_Comentarios.Name = "L_Comentarios"
        Me.L_Comentarios.RightToLeft = CType(resources.GetObject("L_Comentarios.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Comentarios.Size = CType(resources.GetObject("L_Comentarios.Size"), System.Drawing.Size)
        Me.L_Comentarios.TabIndex = CType(resources.GetObject("L_Comentarios.TabIndex"), Integer)
        Me.L_Comentarios.Text = resources.GetString("L_Comentarios.Text")
        Me.L_Comentarios.TextAlign = CType(resources.GetObject("L_Comentarios.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Comentarios.Visible = CType(resources.GetObject("L_Comentarios.Visible"), Boolean)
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
        'B_Aceptar
        '
        Me.B_Aceptar.AccessibleDescription = resources.GetString("B_Aceptar.AccessibleDescription")
        Me.B_Aceptar.AccessibleName = resources.GetString("B_Aceptar.AccessibleName")
        Me.B_Aceptar.Anchor = CType(resources.GetObject("B_Aceptar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Aceptar.BackgroundImage = CType(resources.GetObject("B_Aceptar.BackgroundImage"), System.Drawing.Image)
        Me.B_Aceptar.DialogResult = System.Windows.Forms.DialogResult.OK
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
        'P_Comentarios
        '
        Me.P_Comentarios.AccessibleDescription = resources.GetString("P_Comentarios.AccessibleDescription")
        Me.P_Comentarios.AccessibleName = resources.GetString("P_Comentarios.AccessibleName")
        Me.P_Comentarios.Anchor = CType(resources.GetObject("P_Comentarios.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Comentarios.AutoScroll = CType(resources.GetObject("P_Comentarios.AutoScroll"), Boolean)
        Me.P_Comentarios.AutoScrollMargin = CType(resources.GetObject("P_Comentarios.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Comentarios.AutoScrollMinSize = CType(resources.GetObject("P_Comentarios.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Comentarios.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Comentarios.BackgroundImage = CType(resources.GetObject("P_Comentarios.BackgroundImage"), System.Drawing.Image)
        Me.P_Comentarios.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Comentarios.Controls.Add(Me.L_Comentarios)
        Me.P_Comentarios.Controls.Add(Me.TB_Comentarios)
        Me.P_Comentarios.Dock = CType(resources.GetObject("P_Comentarios.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Comentarios.Enabled = CType(resources.GetObject("P_Comentarios.Enabled"), Boolean)
        Me.P_Comentarios.Font = CType(resources.GetObject("P_Comentarios.Font"), System.Drawing.Font)
        Me.P_Comentarios.ImeMode = CType(resources.GetObject("P_Comentarios.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Comentarios.Location = CType(resources.GetObject("P_Comentarios.Location"), System.Drawing.Point)
        Me.P_Comentarios.Name = "P_Comentarios"
        Me.P_Comentarios.RightToLeft = CType(resources.GetObject("P_Comentarios.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Comentarios.Size = CType(resources.GetObject("P_Comentarios.Size"), System.Drawing.Size)
        Me.P_Comentarios.TabIndex = CType(resources.GetObject("P_Comentarios.TabIndex"), Integer)
        Me.P_Comentarios.Text = resources.GetString("P_Comentarios.Text")
        Me.P_Comentarios.Visible = CType(resources.GetObject("P_Comentarios.Visible"), Boolean)
        '
        'FormComentarios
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
        Me.Controls.Add(Me.P_Comentarios)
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
        Me.Name = "FormComentarios"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Comentarios.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
