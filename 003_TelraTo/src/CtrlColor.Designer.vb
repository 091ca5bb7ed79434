Partial Class CtrlColor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents B_CambiarColor As System.Windows.Forms.Button
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CtrlColor))
        Me.B_CambiarColor = New System.Windows.Forms.Button
        Me.P_Muestra = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'B_CambiarColor
        '
        Me.B_CambiarColor.AccessibleDescription = resources.GetString("B_CambiarColor.AccessibleDescription")
        Me.B_CambiarColor.AccessibleName = resources.GetString("B_CambiarColor.AccessibleName")
        Me.B_CambiarColor.Anchor = CType(resources.GetObject("B_CambiarColor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_CambiarColor.BackgroundImage = CType(resources.GetObject("B_CambiarColor.BackgroundImage"), System.Drawing.Image)
        Me.B_CambiarColor.Dock = CType(resources.GetObject("B_CambiarColor.Dock"), System.Windows.Forms.DockStyle)
        Me.B_CambiarColor.Enabled = CType(resources.GetObject("B_CambiarColor.Enabled"), Boolean)
        Me.B_CambiarColor.FlatStyle = CType(resources.GetObject("B_CambiarColor.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_CambiarColor.Font = CType(resources.GetObject("B_CambiarColor.Font"), System.Drawing.Font)
        Me.B_CambiarColor.Image = CType(resources.GetObject("B_CambiarColor.Image"), System.Drawing.Image)
        Me.B_CambiarColor.ImageAlign = CType(resources.GetObject("B_CambiarColor.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_CambiarColor.ImageIndex = CType(resources.GetObject("B_CambiarColor.ImageIndex"), Integer)
        Me.B_CambiarColor.ImeMode = CType(resources.GetObject("B_CambiarColor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_CambiarColor.Location = CType(resources.GetObject("B_CambiarColor.Location"), System.Drawing.Point)
        Me.B_CambiarColor.Name = "B_CambiarColor"
        Me.B_CambiarColor.RightToLeft = CType(resources.GetObject("B_CambiarColor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_CambiarColor.Size = CType(resources.GetObject("B_CambiarColor.Size"), System.Drawing.Size)
        Me.B_CambiarColor.TabIndex = CType(resources.GetObject("B_CambiarColor.TabIndex"), Integer)
        Me.B_CambiarColor.Text = resources.GetString("B_CambiarColor.Text")
        Me.B_CambiarColor.TextAlign = CType(resources.GetObject("B_CambiarColor.TextAlign"), System.Drawing.ContentAlignment)
        Me.B_CambiarColor.Visible = CType(resources.GetObject("B_CambiarColor.Visible"), Boolean)
        '
        'P_Muestra
        '
        Me.P_Muestra.AccessibleDescription = resources.GetString("P_Muestra.AccessibleDescription")
        Me.P_Muestra.AccessibleName = resources.GetString("P_Muestra.AccessibleName")
        Me.P_Muestra.Anchor = CType(resources.GetObject("P_Muestra.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Muestra.AutoScroll = CType(resources.GetObject("P_Muestra.AutoScroll"), Boolean)
        Me.P_Muestra.AutoScrollMargin = CType(resources.GetObject("P_Muestra.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Muestra.AutoScrollMinSize = CType(resources.GetObject("P_Muestra.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Muestra.BackColor = System.Drawing.Color.Red
        Me.P_Muestra.BackgroundImage = CType(resources.GetObject("P_Muestra.BackgroundImage"), System.Drawing.Image)
        Me.P_Muestra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Muestra.Dock = CType(resources.GetObject("P_Muestra.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Muestra.Enabled = CType(resources.GetObject("P_Muestra.Enabled"), Boolean)
        Me.P_Muestra.Font = CType(resources.GetObject("P_Muestra.Font"), System.Drawing.Font)
        Me.P_Muestra.ImeMode = CType(resources.GetObject("P_Muestra.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Muestra.Location = CType(resources.GetObject("P_Muestra.Location"), System.Drawing.Point)
        Me.P_Muestra.Name = "P_Muestra"
        Me.P_Muestra.RightToLeft = CType(resources.GetObject("P_Muestra.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Muestra.Size = CType(resources.GetObject("P_Muestra.Size"), System.Drawing.Size)
        Me.P_Muestra.TabIndex = CType(resources.GetObject("P_Muestra.TabIndex"), Integer)
        Me.P_Muestra.Text = resources.GetString("P_Muestra.Text")
        Me.P_Muestra.Visible = CType(resources.GetObject("P_Muestra.Visible"), Boolean)
        '
        'CtrlColor
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.B_CambiarColor)
        Me.Controls.Add(Me.P_Muestra)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "CtrlColor"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents P_Muestra As System.Windows.Forms.Panel

End Class
