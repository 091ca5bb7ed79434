Partial Class FormTendenciasSelect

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
    Private WithEvents P_Botones As System.Windows.Forms.Panel
    Private WithEvents P_Top2 As System.Windows.Forms.Panel
    Private WithEvents P_Top1 As System.Windows.Forms.Panel
    Private WithEvents LV_Vars As System.Windows.Forms.ListView
    Private WithEvents CH_Vars As System.Windows.Forms.ColumnHeader
    Private WithEvents L_Variables As System.Windows.Forms.Label
    Private WithEvents P_Vars As System.Windows.Forms.Panel
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormTendenciasSelect))
        Me.P_Botones = New System.Windows.Forms.Panel
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.P_Top2 = New System.Windows.Forms.Panel
        Me.P_Top1 = New System.Windows.Forms.Panel
        Me.LV_Vars = New System.Windows.Forms.ListView
        Me.CH_Vars = New System.Windows.Forms.ColumnHeader
        Me.L_Variables = New System.Windows.Forms.Label
        Me.P_Vars = New System.Windows.Forms.Panel
        Me.P_Botones.SuspendLayout()
        Me.P_Vars.SuspendLayout()
        Me.SuspendLayout()
        'P_Botones
        Me.P_Botones.AccessibleDescription = resources.GetString("P_Botones.AccessibleDescription")
        Me.P_Botones.AccessibleName = resources.GetString("P_Botones.AccessibleName")
        Me.P_Botones.Anchor = CType(resources.GetObject("P_Botones.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Botones.AutoScroll = CType(resources.GetObject("P_Botones.AutoScroll"), Boolean)
        Me.P_Botones.AutoScrollMargin = CType(resources.GetObject("P_Botones.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Botones.AutoScrollMinSize = CType(resources.GetObject("P_Botones.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Botones.BackColor = System.Drawing.SystemColors.Control
        Me.P_Botones.BackgroundImage = CType(resources.GetObject("P_Botones.BackgroundImage"), System.Drawing.Image)
        Me.P_Botones.Controls.Add(Me.B_Aceptar)
        Me.P_Botones.Controls.Add(Me.B_Cancelar)
        Me.P_Botones.Controls.Add(Me.P_Top2)
        Me.P_Botones.Controls.Add(Me.P_Top1)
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
        'B_Aceptar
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
        'B_Cancelar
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
        'P_Top2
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
        'P_Top1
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
        'LV_Vars
        Me.LV_Vars.AccessibleDescription = resources.GetString("LV_Vars.AccessibleDescription")
        Me.LV_Vars.AccessibleName = resources.GetString("LV_Vars.AccessibleName")
        Me.LV_Vars.Alignment = CType(resources.GetObject("LV_Vars.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.LV_Vars.Anchor = CType(resources.GetObject("LV_Vars.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LV_Vars.BackgroundImage = CType(resources.GetObject("LV_Vars.BackgroundImage"), System.Drawing.Image)
        Me.LV_Vars.CheckBoxes = True
        Me.LV_Vars.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Vars})
        Me.LV_Vars.Dock = CType(resources.GetObject("LV_Vars.Dock"), System.Windows.Forms.DockStyle)
        Me.LV_Vars.Enabled = CType(resources.GetObject("LV_Vars.Enabled"), Boolean)
        Me.LV_Vars.Font = CType(resources.GetObject("LV_Vars.Font"), System.Drawing.Font)
        Me.LV_Vars.FullRowSelect = True
        Me.LV_Vars.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LV_Vars.ImeMode = CType(resources.GetObject("LV_Vars.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LV_Vars.LabelWrap = CType(resources.GetObject("LV_Vars.LabelWrap"), Boolean)
        Me.LV_Vars.Location = CType(resources.GetObject("LV_Vars.Location"), System.Drawing.Point)
        Me.LV_Vars.Name = "LV_Vars"
        Me.LV_Vars.RightToLeft = CType(resources.GetObject("LV_Vars.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LV_Vars.Size = CType(resources.GetObject("LV_Vars.Size"), System.Drawing.Size)
        Me.LV_Vars.TabIndex = CType(resources.GetObject("LV_Vars.TabIndex"), Integer)
        Me.LV_Vars.Text = resources.GetString("LV_Vars.Text")
        Me.LV_Vars.View = System.Windows.Forms.View.Details
        Me.LV_Vars.Visible = CType(resources.GetObject("LV_Vars.Visible"), Boolean)
        'CH_Vars
        Me.CH_Vars.Text = resources.GetString("CH_Vars.Text")
        Me.CH_Vars.TextAlign = CType(resources.GetObject("CH_Vars.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.CH_Vars.Width = CType(resources.GetObject("CH_Vars.Width"), Integer)
        'L_Variables
        Me.L_Variables.AccessibleDescription = resources.GetString("L_Variables.AccessibleDescription")
        Me.L_Variables.AccessibleName = resources.GetString("L_Variables.AccessibleName")
        Me.L_Variables.Anchor = CType(resources.GetObject("L_Variables.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Variables.AutoSize = CType(resources.GetObject("L_Variables.AutoSize"), Boolean)
        Me.L_Variables.BackColor = System.Drawing.Color.Silver
        Me.L_Variables.Dock = CType(resources.GetObject("L_Variables.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Variables.Enabled = CType(resources.GetObject("L_Variables.Enabled"), Boolean)
        Me.L_Variables.Font = CType(resources.GetObject("L_Variables.Font"), System.Drawing.Font)
        Me.L_Variables.Image = CType(resources.GetObject("L_Variables.Image"), System.Drawing.Image)
        Me.L_Variables.ImageAlign = CType(resources.GetObject("L_Variables.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Variables.ImageIndex = CType(resources.GetObject("L_Variables.ImageIndex"), Integer)
        Me.L_Variables.ImeMode = CType(resources.GetObject("L_Variables.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Variables.Location = CType(resources.GetObject("L_Variables.Location"), System.Drawing.Point)
        Me.L_Variables.Name = "L_Variables"
        Me.L_Variables.RightToLeft = CType(resources.GetObject("L_Variables.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Variables.Size = CType(resources.GetObject("L_Variables.Size"), System.Drawing.Size)
        Me.L_Variables.TabIndex = CType(resources.GetObject("L_Variables.TabIndex"), Integer)
        Me.L_Variables.Text = resources.GetString("L_Variables.Text")
        Me.L_Variables.TextAlign = CType(resources.GetObject("L_Variables.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Variables.Visible = CType(resources.GetObject("L_Variables.Visible"), Boolean)
        'P_Vars
        Me.P_Vars.AccessibleDescription = resources.GetString("P_Vars.AccessibleDescription")
        Me.P_Vars.AccessibleName = resources.GetString("P_Vars.AccessibleName")
        Me.P_Vars.Anchor = CType(resources.GetObject("P_Vars.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Vars.AutoScroll = CType(resources.GetObject("P_Vars.AutoScroll"), Boolean)
        Me.P_Vars.AutoScrollMargin = CType(resources.GetObject("P_Vars.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Vars.AutoScrollMinSize = CType(resources.GetObject("P_Vars.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Vars.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P_Vars.BackgroundImage = CType(resources.GetObject("P_Vars.BackgroundImage"), System.Drawing.Image)
        Me.P_Vars.Controls.Add(Me.LV_Vars)
        Me.P_Vars.Controls.Add(Me.L_Variables)
        Me.P_Vars.Dock = CType(resources.GetObject("P_Vars.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Vars.Enabled = CType(resources.GetObject("P_Vars.Enabled"), Boolean)
        Me.P_Vars.Font = CType(resources.GetObject("P_Vars.Font"), System.Drawing.Font)
        Me.P_Vars.ImeMode = CType(resources.GetObject("P_Vars.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Vars.Location = CType(resources.GetObject("P_Vars.Location"), System.Drawing.Point)
        Me.P_Vars.Name = "P_Vars"
        Me.P_Vars.RightToLeft = CType(resources.GetObject("P_Vars.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Vars.Size = CType(resources.GetObject("P_Vars.Size"), System.Drawing.Size)
        Me.P_Vars.TabIndex = CType(resources.GetObject("P_Vars.TabIndex"), Integer)
        Me.P_Vars.Text = resources.GetString("P_Vars.Text")
        Me.P_Vars.Visible = CType(resources.GetObject("P_Vars.Visible"), Boolean)
        'FormTendenciasSelect
        Me.AcceptButton = Me.B_Aceptar
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.B_Cancelar
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.P_Vars)
        Me.Controls.Add(Me.P_Botones)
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
        Me.Name = "FormTendenciasSelect"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.P_Botones.ResumeLayout(False)
        Me.P_Vars.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
