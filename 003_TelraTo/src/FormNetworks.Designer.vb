Partial Class FormNetworks
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Nombre As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_Comentario As System.Windows.Forms.ColumnHeader
    Private WithEvents LV_Hosts As System.Windows.Forms.ListView
    Private WithEvents CL_Cargando As TelraTo.CtrlLoading

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormNetworks))
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.LV_Hosts = New System.Windows.Forms.ListView
        Me.CH_Nombre = New System.Windows.Forms.ColumnHeader
        Me.CH_Comentario = New System.Windows.Forms.ColumnHeader
        Me.CL_Cargando = New TelraTo.CtrlLoading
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
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = resources.GetString("ColumnHeader1.Text")
        Me.ColumnHeader1.TextAlign = CType(resources.GetObject("ColumnHeader1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ColumnHeader1.Width = CType(resources.GetObject("ColumnHeader1.Width"), Integer)
        '
        'LV_Hosts
        '
        Me.LV_Hosts.AccessibleDescription = resources.GetString("LV_Hosts.AccessibleDescription")
        Me.LV_Hosts.AccessibleName = resources.GetString("LV_Hosts.AccessibleName")
        Me.LV_Hosts.Alignment = CType(resources.GetObject("LV_Hosts.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Hosts.Anchor = CType(resources.GetObject("LV_Hosts.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Hosts.BackgroundImage = CType(resources.GetObject("LV_Hosts.BackgroundImage"), System.Drawing.Image)
        Me.LV_Hosts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Nombre, Me.CH_Comentario})
        Me.LV_Hosts.Dock = CType(resources.GetObject("LV_Hosts.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Hosts.Enabled = CType(resources.GetObject("LV_Hosts.Enabled"), Boolean)
        Me.LV_Hosts.Font = CType(resources.GetObject("LV_Hosts.Font"), System.Drawing.Font)
        Me.LV_Hosts.FullRowSelect = True
        Me.LV_Hosts.HideSelection = False
        Me.LV_Hosts.ImeMode = CType(resources.GetObject("LV_Hosts.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Hosts.LabelWrap = CType(resources.GetObject("LV_Hosts.LabelWrap"), Boolean)
        Me.LV_Hosts.Location = CType(resources.GetObject("LV_Hosts.Location"), System.Drawing.Point)
        Me.LV_Hosts.MultiSelect = False
        Me.LV_Hosts.Name = "LV_Hosts"
        Me.LV_Hosts.RightToLeft = CType(resources.GetObject("LV_Hosts.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Hosts.Size = CType(resources.GetObject("LV_Hosts.Size"), System.Drawing.Size)
        Me.LV_Hosts.TabIndex = CType(resources.GetObject("LV_Hosts.TabIndex"), Integer)
        Me.LV_Hosts.Text = resources.GetString("LV_Hosts.Text")
        Me.LV_Hosts.View = System.Windows.Forms.View.Details
        Me.LV_Hosts.Visible = CType(resources.GetObject("LV_Hosts.Visible"), Boolean)
        '
        'CH_Nombre
        '
        Me.CH_Nombre.Text = resources.GetString("CH_Nombre.Text")
        Me.CH_Nombre.TextAlign = CType(resources.GetObject("CH_Nombre.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Nombre.Width = CType(resources.GetObject("CH_Nombre.Width"), Integer)
        '
        'CH_Comentario
        '
        Me.CH_Comentario.Text = resources.GetString("CH_Comentario.Text")
        Me.CH_Comentario.TextAlign = CType(resources.GetObject("CH_Comentario.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Comentario.Width = CType(resources.GetObject("CH_Comentario.Width"), Integer)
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
        'FormNetworks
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
        Me.Controls.Add(Me.CL_Cargando)
        Me.Controls.Add(Me.LV_Hosts)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormNetworks"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
