Partial Class FormEvDiagnostico
    Inherits System.Windows.Forms.Form

    Private WithEvents P_Superior As System.Windows.Forms.Panel
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents L_Maquina As System.Windows.Forms.Label
    Private WithEvents L_Titulo As System.Windows.Forms.Label
    Private WithEvents TB_Titulo As System.Windows.Forms.TextBox
    Private WithEvents TB_Descripcion As System.Windows.Forms.TextBox
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button

    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = Me.resources
        Me.P_Superior = New System.Windows.Forms.Panel
        Me.L_Nombre = New System.Windows.Forms.Label
        Me.L_Maquina = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TB_Descripcion = New System.Windows.Forms.TextBox
        Me.TB_Titulo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.L_Titulo = New System.Windows.Forms.Label
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Superior.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'P_Superior
        '
        Me.P_Superior.AccessibleDescription = resources.GetString("P_Superior.AccessibleDescription")
        Me.P_Superior.AccessibleName = resources.GetString("P_Superior.AccessibleName")
        Me.P_Superior.Anchor = CType(resources.GetObject("P_Superior.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Superior.AutoScroll = CType(resources.GetObject("P_Superior.AutoScroll"), Boolean)
        Me.P_Superior.AutoScrollMargin = CType(resources.GetObject("P_Superior.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Superior.AutoScrollMinSize = CType(resources.GetObject("P_Superior.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Superior.BackgroundImage = CType(resources.GetObject("P_Superior.BackgroundImage"), System.Drawing.Image)
        Me.P_Superior.Controls.Add(Me.L_Nombre)
        Me.P_Superior.Controls.Add(Me.L_Maquina)
        Me.P_Superior.Dock = CType(resources.GetObject("P_Superior.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Superior.Enabled = CType(resources.GetObject("P_Superior.Enabled"), Boolean)
        Me.P_Superior.Font = CType(resources.GetObject("P_Superior.Font"), System.Drawing.Font)
        Me.P_Superior.ImeMode = CType(resources.GetObject("P_Superior.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Superior.Location = CType(resources.GetObject("P_Superior.Location"), System.Drawing.Point)
        Me.P_Superior.Name = "P_Superior"
        Me.P_Superior.RightToLeft = CType(resources.GetObject("P_Superior.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Superior.Size = CType(resources.GetObject("P_Superior.Size"), System.Drawing.Size)
        Me.P_Superior.TabIndex = CType(resources.GetObject("P_Superior.TabIndex"), Integer)
        Me.P_Superior.Text = resources.GetString("P_Superior.Text")
        Me.P_Superior.Visible = CType(resources.GetObject("P_Superior.Visible"), Boolean)
        '
        'L_Nombre
        '
        Me.L_Nombre.AccessibleDescription = resources.GetString("L_Nombre.AccessibleDescription")
        Me.L_Nombre.AccessibleName = resources.GetString("L_Nombre.AccessibleName")
        Me.L_Nombre.Anchor = CType(resources.GetObject("L_Nombre.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Nombre.AutoSize = CType(resources.GetObject("L_Nombre.AutoSize"), Boolean)
        Me.L_Nombre.BackColor = System.Drawing.SystemColors.Window
        Me.L_Nombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Nombre.Dock = CType(resources.GetObject("L_Nombre.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Nombre.Enabled = CType(resources.GetObject("L_Nombre.Enabled"), Boolean)
        Me.L_Nombre.Font = CType(resources.GetObject("L_Nombre.Font"), System.Drawing.Font)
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
        'L_Maquina
        '
        Me.L_Maquina.AccessibleDescription = resources.GetString("L_Maquina.AccessibleDescription")
        Me.L_Maquina.AccessibleName = resources.GetString("L_Maquina.AccessibleName")
        Me.L_Maquina.Anchor = CType(resources.GetObject("L_Maquina.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Maquina.AutoSize = CType(resources.GetObject("L_Maquina.AutoSize"), Boolean)
        Me.L_Maquina.Dock = CType(resources.GetObject("L_Maquina.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Maquina.Enabled = CType(resources.GetObject("L_Maquina.Enabled"), Boolean)
        Me.L_Maquina.Font = CType(resources.GetObject("L_Maquina.Font"), System.Drawing.Font)
        Me.L_Maquina.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Maquina.Image = CType(resources.GetObject("L_Maquina.Image"), System.Drawing.Image)
        Me.L_Maquina.ImageAlign = CType(resources.GetObject("L_Maquina.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Maquina.ImageIndex = CType(resources.GetObject("L_Maquina.ImageIndex"), Integer)
        Me.L_Maquina.ImeMode = CType(resources.GetObject("L_Maquina.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Maquina.Location = CType(resources.GetObject("L_Maquina.Location"), System.Drawing.Point)
        Me.L_Maquina.Name = "L_Maquina"
        Me.L_Maquina.RightToLeft = CType(resources.GetObject("L_Maquina.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Maquina.Size = CType(resources.GetObject("L_Maquina.Size"), System.Drawing.Size)
        Me.L_Maquina.TabIndex = CType(resources.GetObject("L_Maquina.TabIndex"), Integer)
        Me.L_Maquina.Text = resources.GetString("L_Maquina.Text")
        Me.L_Maquina.TextAlign = CType(resources.GetObject("L_Maquina.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Maquina.Visible = CType(resources.GetObject("L_Maquina.Visible"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TB_Descripcion)
        Me.Panel1.Controls.Add(Me.TB_Titulo)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.L_Titulo)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Text = resources.GetString("Panel1.Text")
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'TB_Descripcion
        '
        Me.TB_Descripcion.AcceptsReturn = True
        Me.TB_Descripcion.AcceptsTab = True
        Me.TB_Descripcion.AccessibleDescription = resources.GetString("TB_Descripcion.AccessibleDescription")
        Me.TB_Descripcion.AccessibleName = resources.GetString("TB_Descripcion.AccessibleName")
        Me.TB_Descripcion.Anchor = CType(resources.GetObject("TB_Descripcion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Descripcion.AutoSize = CType(resources.GetObject("TB_Descripcion.AutoSize"), Boolean)
        Me.TB_Descripcion.BackgroundImage = CType(resources.GetObject("TB_Descripcion.BackgroundImage"), System.Drawing.Image)
        Me.TB_Descripcion.Dock = CType(resources.GetObject("TB_Descripcion.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Descripcion.Enabled = CType(resources.GetObject("TB_Descripcion.Enabled"), Boolean)
        Me.TB_Descripcion.Font = CType(resources.GetObject("TB_Descripcion.Font"), System.Drawing.Font)
        Me.TB_Descripcion.ImeMode = CType(resources.GetObject("TB_Descripcion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Descripcion.Location = CType(resources.GetObject("TB_Descripcion.Location"), System.Drawing.Point)
        Me.TB_Descripcion.MaxLength = CType(resources.GetObject("TB_Descripcion.MaxLength"), Integer)
        Me.TB_Descripcion.Multiline = CType(resources.GetObject("TB_Descripcion.Multiline"), Boolean)
        Me.TB_Descripcion.Name = "TB_Descripcion"
        Me.TB_Descripcion.PasswordChar = CType(resources.GetObject("TB_Descripcion.PasswordChar"), Char)
        Me.TB_Descripcion.RightToLeft = CType(resources.GetObject("TB_Descripcion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Descripcion.ScrollBars = CType(resources.GetObject("TB_Descripcion.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Descripcion.Size = CType(resources.GetObject("TB_Descripcion.Size"), System.Drawing.Size)
        Me.TB_Descripcion.TabIndex = CType(resources.GetObject("TB_Descripcion.TabIndex"), Integer)
        Me.TB_Descripcion.Text = resources.GetString("TB_Descripcion.Text")
        Me.TB_Descripcion.TextAlign = CType(resources.GetObject("TB_Descripcion.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Descripcion.Visible = CType(resources.GetObject("TB_Descripcion.Visible"), Boolean)
        Me.TB_Descripcion.WordWrap = CType(resources.GetObject("TB_Descripcion.WordWrap"), Boolean)
        '
        'TB_Titulo
        '
        Me.TB_Titulo.AccessibleDescription = resources.GetString("TB_Titulo.AccessibleDescription")
        Me.TB_Titulo.AccessibleName = resources.GetString("TB_Titulo.AccessibleName")
        Me.TB_Titulo.Anchor = CType(resources.GetObject("TB_Titulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TB_Titulo.AutoSize = CType(resources.GetObject("TB_Titulo.AutoSize"), Boolean)
        Me.TB_Titulo.BackgroundImage = CType(resources.GetObject("TB_Titulo.BackgroundImage"), System.Drawing.Image)
        Me.TB_Titulo.Dock = CType(resources.GetObject("TB_Titulo.Dock"), System.Windows.Forms.DockStyle)
        Me.TB_Titulo.Enabled = CType(resources.GetObject("TB_Titulo.Enabled"), Boolean)
        Me.TB_Titulo.Font = CType(resources.GetObject("TB_Titulo.Font"), System.Drawing.Font)
        Me.TB_Titulo.ImeMode = CType(resources.GetObject("TB_Titulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TB_Titulo.Location = CType(resources.GetObject("TB_Titulo.Location"), System.Drawing.Point)
        Me.TB_Titulo.MaxLength = CType(resources.GetObject("TB_Titulo.MaxLength"), Integer)
        Me.TB_Titulo.Multiline = CType(resources.GetObject("TB_Titulo.Multiline"), Boolean)
        Me.TB_Titulo.Name = "TB_Titulo"
        Me.TB_Titulo.PasswordChar = CType(resources.GetObject("TB_Titulo.PasswordChar"), Char)
        Me.TB_Titulo.RightToLeft = CType(resources.GetObject("TB_Titulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TB_Titulo.ScrollBars = CType(resources.GetObject("TB_Titulo.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TB_Titulo.Size = CType(resources.GetObject("TB_Titulo.Size"), System.Drawing.Size)
        Me.TB_Titulo.TabIndex = CType(resources.GetObject("TB_Titulo.TabIndex"), Integer)
        Me.TB_Titulo.Text = resources.GetString("TB_Titulo.Text")
        Me.TB_Titulo.TextAlign = CType(resources.GetObject("TB_Titulo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TB_Titulo.Visible = CType(resources.GetObject("TB_Titulo.Visible"), Boolean)
        Me.TB_Titulo.WordWrap = CType(resources.GetObject("TB_Titulo.WordWrap"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.Label4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = CType(resources.GetObject("Label4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label4.ImageIndex = CType(resources.GetObject("Label4.ImageIndex"), Integer)
        Me.Label4.ImeMode = CType(resources.GetObject("Label4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.Point)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = CType(resources.GetObject("Label4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label4.Size = CType(resources.GetObject("Label4.Size"), System.Drawing.Size)
        Me.Label4.TabIndex = CType(resources.GetObject("Label4.TabIndex"), Integer)
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = CType(resources.GetObject("Label4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label4.Visible = CType(resources.GetObject("Label4.Visible"), Boolean)
        '
        'L_Titulo
        '
        Me.L_Titulo.AccessibleDescription = resources.GetString("L_Titulo.AccessibleDescription")
        Me.L_Titulo.AccessibleName = resources.GetString("L_Titulo.AccessibleName")
        Me.L_Titulo.Anchor = CType(resources.GetObject("L_Titulo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Titulo.AutoSize = CType(resources.GetObject("L_Titulo.AutoSize"), Boolean)
        Me.L_Titulo.Dock = CType(resources.GetObject("L_Titulo.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Titulo.Enabled = CType(resources.GetObject("L_Titulo.Enabled"), Boolean)
        Me.L_Titulo.Font = CType(resources.GetObject("L_Titulo.Font"), System.Drawing.Font)
        Me.L_Titulo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.L_Titulo.Image = CType(resources.GetObject("L_Titulo.Image"), System.Drawing.Image)
        Me.L_Titulo.ImageAlign = CType(resources.GetObject("L_Titulo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Titulo.ImageIndex = CType(resources.GetObject("L_Titulo.ImageIndex"), Integer)
        Me.L_Titulo.ImeMode = CType(resources.GetObject("L_Titulo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Titulo.Location = CType(resources.GetObject("L_Titulo.Location"), System.Drawing.Point)
        Me.L_Titulo.Name = "L_Titulo"
        Me.L_Titulo.RightToLeft = CType(resources.GetObject("L_Titulo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Titulo.Size = CType(resources.GetObject("L_Titulo.Size"), System.Drawing.Size)
        Me.L_Titulo.TabIndex = CType(resources.GetObject("L_Titulo.TabIndex"), Integer)
        Me.L_Titulo.Text = resources.GetString("L_Titulo.Text")
        Me.L_Titulo.TextAlign = CType(resources.GetObject("L_Titulo.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Titulo.Visible = CType(resources.GetObject("L_Titulo.Visible"), Boolean)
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
        Me.B_Aceptar.BackColor = System.Drawing.Color.Transparent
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
        'FormEvDiagnostico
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
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.P_Superior)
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
        Me.Name = "FormEvDiagnostico"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Superior.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
