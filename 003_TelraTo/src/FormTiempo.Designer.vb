Partial Class FormTiempo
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
    Private WithEvents P_Botones As System.Windows.Forms.Panel
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents P_Top2 As System.Windows.Forms.Panel
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents P_Top1 As System.Windows.Forms.Panel
    Private WithEvents GB_Escala As System.Windows.Forms.GroupBox
    Private WithEvents DTP_Tiempo As System.Windows.Forms.DateTimePicker
    Private WithEvents RB_10m As System.Windows.Forms.RadioButton
    Private WithEvents RB_30m As System.Windows.Forms.RadioButton
    Private WithEvents RB_1h As System.Windows.Forms.RadioButton
    Private WithEvents RB_6h As System.Windows.Forms.RadioButton
    Private WithEvents RB_12h As System.Windows.Forms.RadioButton
    Private WithEvents RB_24h As System.Windows.Forms.RadioButton
    Private WithEvents RB_Otro As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormTiempo))
        Me.P_Botones = New System.Windows.Forms.Panel
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.P_Top2 = New System.Windows.Forms.Panel
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.P_Top1 = New System.Windows.Forms.Panel
        Me.GB_Escala = New System.Windows.Forms.GroupBox
        Me.RB_Otro = New System.Windows.Forms.RadioButton
        Me.RB_24h = New System.Windows.Forms.RadioButton
        Me.RB_12h = New System.Windows.Forms.RadioButton
        Me.RB_6h = New System.Windows.Forms.RadioButton
        Me.RB_1h = New System.Windows.Forms.RadioButton
        Me.RB_30m = New System.Windows.Forms.RadioButton
        Me.RB_10m = New System.Windows.Forms.RadioButton
        Me.DTP_Tiempo = New System.Windows.Forms.DateTimePicker
        Me.P_Botones.SuspendLayout()
        Me.GB_Escala.SuspendLayout()
        Me.SuspendLayout()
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
        Me.P_Botones.Controls.Add(Me.B_Aceptar)
        Me.P_Botones.Controls.Add(Me.P_Top2)
        Me.P_Botones.Controls.Add(Me.B_Cancelar)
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
        'GB_Escala
        '
        Me.GB_Escala.AccessibleDescription = resources.GetString("GB_Escala.AccessibleDescription")
        Me.GB_Escala.AccessibleName = resources.GetString("GB_Escala.AccessibleName")
        Me.GB_Escala.Anchor = CType(resources.GetObject("GB_Escala.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GB_Escala.BackgroundImage = CType(resources.GetObject("GB_Escala.BackgroundImage"), System.Drawing.Image)
        Me.GB_Escala.Controls.Add(Me.RB_Otro)
        Me.GB_Escala.Controls.Add(Me.RB_24h)
        Me.GB_Escala.Controls.Add(Me.RB_12h)
        Me.GB_Escala.Controls.Add(Me.RB_6h)
        Me.GB_Escala.Controls.Add(Me.RB_1h)
        Me.GB_Escala.Controls.Add(Me.RB_30m)
        Me.GB_Escala.Controls.Add(Me.RB_10m)
        Me.GB_Escala.Controls.Add(Me.DTP_Tiempo)
        Me.GB_Escala.Dock = CType(resources.GetObject("GB_Escala.Dock"), System.Windows.Forms.DockStyle)
        Me.GB_Escala.Enabled = CType(resources.GetObject("GB_Escala.Enabled"), Boolean)
        Me.GB_Escala.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_Escala.Font = CType(resources.GetObject("GB_Escala.Font"), System.Drawing.Font)
        Me.GB_Escala.ImeMode = CType(resources.GetObject("GB_Escala.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GB_Escala.Location = CType(resources.GetObject("GB_Escala.Location"), System.Drawing.Point)
        Me.GB_Escala.Name = "GB_Escala"
        Me.GB_Escala.RightToLeft = CType(resources.GetObject("GB_Escala.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GB_Escala.Size = CType(resources.GetObject("GB_Escala.Size"), System.Drawing.Size)
        Me.GB_Escala.TabIndex = CType(resources.GetObject("GB_Escala.TabIndex"), Integer)
        Me.GB_Escala.TabStop = False
        Me.GB_Escala.Text = resources.GetString("GB_Escala.Text")
        Me.GB_Escala.Visible = CType(resources.GetObject("GB_Escala.Visible"), Boolean)
        '
        'RB_Otro
        '
        Me.RB_Otro.AccessibleDescription = resources.GetString("RB_Otro.AccessibleDescription")
        Me.RB_Otro.AccessibleName = resources.GetString("RB_Otro.AccessibleName")
        Me.RB_Otro.Anchor = CType(resources.GetObject("RB_Otro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_Otro.Appearance = CType(resources.GetObject("RB_Otro.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_Otro.BackgroundImage = CType(resources.GetObject("RB_Otro.BackgroundImage"), System.Drawing.Image)
        Me.RB_Otro.CheckAlign = CType(resources.GetObject("RB_Otro.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_Otro.Dock = CType(resources.GetObject("RB_Otro.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_Otro.Enabled = CType(resources.GetObject("RB_Otro.Enabled"), Boolean)
        Me.RB_Otro.FlatStyle = CType(resources.GetObject("RB_Otro.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_Otro.Font = CType(resources.GetObject("RB_Otro.Font"), System.Drawing.Font)
        Me.RB_Otro.Image = CType(resources.GetObject("RB_Otro.Image"), System.Drawing.Image)
        Me.RB_Otro.ImageAlign = CType(resources.GetObject("RB_Otro.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_Otro.ImageIndex = CType(resources.GetObject("RB_Otro.ImageIndex"), Integer)
        Me.RB_Otro.ImeMode = CType(resources.GetObject("RB_Otro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_Otro.Location = CType(resources.GetObject("RB_Otro.Location"), System.Drawing.Point)
        Me.RB_Otro.Name = "RB_Otro"
        Me.RB_Otro.RightToLeft = CType(resources.GetObject("RB_Otro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_Otro.Size = CType(resources.GetObject("RB_Otro.Size"), System.Drawing.Size)
        Me.RB_Otro.TabIndex = CType(resources.GetObject("RB_Otro.TabIndex"), Integer)
        Me.RB_Otro.Text = resources.GetString("RB_Otro.Text")
        Me.RB_Otro.TextAlign = CType(resources.GetObject("RB_Otro.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_Otro.Visible = CType(resources.GetObject("RB_Otro.Visible"), Boolean)
        '
        'RB_24h
        '
        Me.RB_24h.AccessibleDescription = resources.GetString("RB_24h.AccessibleDescription")
        Me.RB_24h.AccessibleName = resources.GetString("RB_24h.AccessibleName")
        Me.RB_24h.Anchor = CType(resources.GetObject("RB_24h.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_24h.Appearance = CType(resources.GetObject("RB_24h.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_24h.BackgroundImage = CType(resources.GetObject("RB_24h.BackgroundImage"), System.Drawing.Image)
        Me.RB_24h.CheckAlign = CType(resources.GetObject("RB_24h.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_24h.Dock = CType(resources.GetObject("RB_24h.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_24h.Enabled = CType(resources.GetObject("RB_24h.Enabled"), Boolean)
        Me.RB_24h.FlatStyle = CType(resources.GetObject("RB_24h.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_24h.Font = CType(resources.GetObject("RB_24h.Font"), System.Drawing.Font)
        Me.RB_24h.Image = CType(resources.GetObject("RB_24h.Image"), System.Drawing.Image)
        Me.RB_24h.ImageAlign = CType(resources.GetObject("RB_24h.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_24h.ImageIndex = CType(resources.GetObject("RB_24h.ImageIndex"), Integer)
        Me.RB_24h.ImeMode = CType(resources.GetObject("RB_24h.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_24h.Location = CType(resources.GetObject("RB_24h.Location"), System.Drawing.Point)
        Me.RB_24h.Name = "RB_24h"
        Me.RB_24h.RightToLeft = CType(resources.GetObject("RB_24h.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_24h.Size = CType(resources.GetObject("RB_24h.Size"), System.Drawing.Size)
        Me.RB_24h.TabIndex = CType(resources.GetObject("RB_24h.TabIndex"), Integer)
        Me.RB_24h.Text = resources.GetString("RB_24h.Text")
        Me.RB_24h.TextAlign = CType(resources.GetObject("RB_24h.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_24h.Visible = CType(resources.GetObject("RB_24h.Visible"), Boolean)
        '
        'RB_12h
        '
        Me.RB_12h.AccessibleDescription = resources.GetString("RB_12h.AccessibleDescription")
        Me.RB_12h.AccessibleName = resources.GetString("RB_12h.AccessibleName")
        Me.RB_12h.Anchor = CType(resources.GetObject("RB_12h.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_12h.Appearance = CType(resources.GetObject("RB_12h.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_12h.BackgroundImage = CType(resources.GetObject("RB_12h.BackgroundImage"), System.Drawing.Image)
        Me.RB_12h.CheckAlign = CType(resources.GetObject("RB_12h.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_12h.Dock = CType(resources.GetObject("RB_12h.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_12h.Enabled = CType(resources.GetObject("RB_12h.Enabled"), Boolean)
        Me.RB_12h.FlatStyle = CType(resources.GetObject("RB_12h.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_12h.Font = CType(resources.GetObject("RB_12h.Font"), System.Drawing.Font)
        Me.RB_12h.Image = CType(resources.GetObject("RB_12h.Image"), System.Drawing.Image)
        Me.RB_12h.ImageAlign = CType(resources.GetObject("RB_12h.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_12h.ImageIndex = CType(resources.GetObject("RB_12h.ImageIndex"), Integer)
        Me.RB_12h.ImeMode = CType(resources.GetObject("RB_12h.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_12h.Location = CType(resources.GetObject("RB_12h.Location"), System.Drawing.Point)
        Me.RB_12h.Name = "RB_12h"
        Me.RB_12h.RightToLeft = CType(resources.GetObject("RB_12h.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_12h.Size = CType(resources.GetObject("RB_12h.Size"), System.Drawing.Size)
        Me.RB_12h.TabIndex = CType(resources.GetObject("RB_12h.TabIndex"), Integer)
        Me.RB_12h.Text = resources.GetString("RB_12h.Text")
        Me.RB_12h.TextAlign = CType(resources.GetObject("RB_12h.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_12h.Visible = CType(resources.GetObject("RB_12h.Visible"), Boolean)
        '
        'RB_6h
        '
        Me.RB_6h.AccessibleDescription = resources.GetString("RB_6h.AccessibleDescription")
        Me.RB_6h.AccessibleName = resources.GetString("RB_6h.AccessibleName")
        Me.RB_6h.Anchor = CType(resources.GetObject("RB_6h.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_6h.Appearance = CType(resources.GetObject("RB_6h.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_6h.BackgroundImage = CType(resources.GetObject("RB_6h.BackgroundImage"), System.Drawing.Image)
        Me.RB_6h.CheckAlign = CType(resources.GetObject("RB_6h.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_6h.Dock = CType(resources.GetObject("RB_6h.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_6h.Enabled = CType(resources.GetObject("RB_6h.Enabled"), Boolean)
        Me.RB_6h.FlatStyle = CType(resources.GetObject("RB_6h.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_6h.Font = CType(resources.GetObject("RB_6h.Font"), System.Drawing.Font)
        Me.RB_6h.Image = CType(resources.GetObject("RB_6h.Image"), System.Drawing.Image)
        Me.RB_6h.ImageAlign = CType(resources.GetObject("RB_6h.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_6h.ImageIndex = CType(resources.GetObject("RB_6h.ImageIndex"), Integer)
        Me.RB_6h.ImeMode = CType(resources.GetObject("RB_6h.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_6h.Location = CType(resources.GetObject("RB_6h.Location"), System.Drawing.Point)
        Me.RB_6h.Name = "RB_6h"
        Me.RB_6h.RightToLeft = CType(resources.GetObject("RB_6h.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_6h.Size = CType(resources.GetObject("RB_6h.Size"), System.Drawing.Size)
        Me.RB_6h.TabIndex = CType(resources.GetObject("RB_6h.TabIndex"), Integer)
        Me.RB_6h.Text = resources.GetString("RB_6h.Text")
        Me.RB_6h.TextAlign = CType(resources.GetObject("RB_6h.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_6h.Visible = CType(resources.GetObject("RB_6h.Visible"), Boolean)
        '
        'RB_1h
        '
        Me.RB_1h.AccessibleDescription = resources.GetString("RB_1h.AccessibleDescription")
        Me.RB_1h.AccessibleName = resources.GetString("RB_1h.AccessibleName")
        Me.RB_1h.Anchor = CType(resources.GetObject("RB_1h.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_1h.Appearance = CType(resources.GetObject("RB_1h.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_1h.BackgroundImage = CType(resources.GetObject("RB_1h.BackgroundImage"), System.Drawing.Image)
        Me.RB_1h.CheckAlign = CType(resources.GetObject("RB_1h.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_1h.Dock = CType(resources.GetObject("RB_1h.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_1h.Enabled = CType(resources.GetObject("RB_1h.Enabled"), Boolean)
        Me.RB_1h.FlatStyle = CType(resources.GetObject("RB_1h.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_1h.Font = CType(resources.GetObject("RB_1h.Font"), System.Drawing.Font)
        Me.RB_1h.Image = CType(resources.GetObject("RB_1h.Image"), System.Drawing.Image)
        Me.RB_1h.ImageAlign = CType(resources.GetObject("RB_1h.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_1h.ImageIndex = CType(resources.GetObject("RB_1h.ImageIndex"), Integer)
        Me.RB_1h.ImeMode = CType(resources.GetObject("RB_1h.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_1h.Location = CType(resources.GetObject("RB_1h.Location"), System.Drawing.Point)
        Me.RB_1h.Name = "RB_1h"
        Me.RB_1h.RightToLeft = CType(resources.GetObject("RB_1h.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_1h.Size = CType(resources.GetObject("RB_1h.Size"), System.Drawing.Size)
        Me.RB_1h.TabIndex = CType(resources.GetObject("RB_1h.TabIndex"), Integer)
        Me.RB_1h.Text = resources.GetString("RB_1h.Text")
        Me.RB_1h.TextAlign = CType(resources.GetObject("RB_1h.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_1h.Visible = CType(resources.GetObject("RB_1h.Visible"), Boolean)
        '
        'RB_30m
        '
        Me.RB_30m.AccessibleDescription = resources.GetString("RB_30m.AccessibleDescription")
        Me.RB_30m.AccessibleName = resources.GetString("RB_30m.AccessibleName")
        Me.RB_30m.Anchor = CType(resources.GetObject("RB_30m.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_30m.Appearance = CType(resources.GetObject("RB_30m.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_30m.BackgroundImage = CType(resources.GetObject("RB_30m.BackgroundImage"), System.Drawing.Image)
        Me.RB_30m.CheckAlign = CType(resources.GetObject("RB_30m.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_30m.Dock = CType(resources.GetObject("RB_30m.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_30m.Enabled = CType(resources.GetObject("RB_30m.Enabled"), Boolean)
        Me.RB_30m.FlatStyle = CType(resources.GetObject("RB_30m.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_30m.Font = CType(resources.GetObject("RB_30m.Font"), System.Drawing.Font)
        Me.RB_30m.Image = CType(resources.GetObject("RB_30m.Image"), System.Drawing.Image)
        Me.RB_30m.ImageAlign = CType(resources.GetObject("RB_30m.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_30m.ImageIndex = CType(resources.GetObject("RB_30m.ImageIndex"), Integer)
        Me.RB_30m.ImeMode = CType(resources.GetObject("RB_30m.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_30m.Location = CType(resources.GetObject("RB_30m.Location"), System.Drawing.Point)
        Me.RB_30m.Name = "RB_30m"
        Me.RB_30m.RightToLeft = CType(resources.GetObject("RB_30m.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_30m.Size = CType(resources.GetObject("RB_30m.Size"), System.Drawing.Size)
        Me.RB_30m.TabIndex = CType(resources.GetObject("RB_30m.TabIndex"), Integer)
        Me.RB_30m.Text = resources.GetString("RB_30m.Text")
        Me.RB_30m.TextAlign = CType(resources.GetObject("RB_30m.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_30m.Visible = CType(resources.GetObject("RB_30m.Visible"), Boolean)
        '
        'RB_10m
        '
        Me.RB_10m.AccessibleDescription = resources.GetString("RB_10m.AccessibleDescription")
        Me.RB_10m.AccessibleName = resources.GetString("RB_10m.AccessibleName")
        Me.RB_10m.Anchor = CType(resources.GetObject("RB_10m.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RB_10m.Appearance = CType(resources.GetObject("RB_10m.Appearance"), System.Windows.Forms.Appearance)
        Me.RB_10m.BackgroundImage = CType(resources.GetObject("RB_10m.BackgroundImage"), System.Drawing.Image)
        Me.RB_10m.CheckAlign = CType(resources.GetObject("RB_10m.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RB_10m.Dock = CType(resources.GetObject("RB_10m.Dock"), System.Windows.Forms.DockStyle)
        Me.RB_10m.Enabled = CType(resources.GetObject("RB_10m.Enabled"), Boolean)
        Me.RB_10m.FlatStyle = CType(resources.GetObject("RB_10m.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RB_10m.Font = CType(resources.GetObject("RB_10m.Font"), System.Drawing.Font)
        Me.RB_10m.Image = CType(resources.GetObject("RB_10m.Image"), System.Drawing.Image)
        Me.RB_10m.ImageAlign = CType(resources.GetObject("RB_10m.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RB_10m.ImageIndex = CType(resources.GetObject("RB_10m.ImageIndex"), Integer)
        Me.RB_10m.ImeMode = CType(resources.GetObject("RB_10m.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RB_10m.Location = CType(resources.GetObject("RB_10m.Location"), System.Drawing.Point)
        Me.RB_10m.Name = "RB_10m"
        Me.RB_10m.RightToLeft = CType(resources.GetObject("RB_10m.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RB_10m.Size = CType(resources.GetObject("RB_10m.Size"), System.Drawing.Size)
        Me.RB_10m.TabIndex = CType(resources.GetObject("RB_10m.TabIndex"), Integer)
        Me.RB_10m.Text = resources.GetString("RB_10m.Text")
        Me.RB_10m.TextAlign = CType(resources.GetObject("RB_10m.TextAlign"), System.Drawing.ContentAlignment)
        Me.RB_10m.Visible = CType(resources.GetObject("RB_10m.Visible"), Boolean)
        '
        'DTP_Tiempo
        '
        Me.DTP_Tiempo.AccessibleDescription = resources.GetString("DTP_Tiempo.AccessibleDescription")
        Me.DTP_Tiempo.AccessibleName = resources.GetString("DTP_Tiempo.AccessibleName")
        Me.DTP_Tiempo.Anchor = CType(resources.GetObject("DTP_Tiempo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DTP_Tiempo.BackgroundImage = CType(resources.GetObject("DTP_Tiempo.BackgroundImage"), System.Drawing.Image)
        Me.DTP_Tiempo.CalendarFont = CType(resources.GetObject("DTP_Tiempo.CalendarFont"), System.Drawing.Font)
        Me.DTP_Tiempo.CustomFormat = "HH:mm"
        Me.DTP_Tiempo.Dock = CType(resources.GetObject("DTP_Tiempo.Dock"), System.Windows.Forms.DockStyle)
        Me.DTP_Tiempo.DropDownAlign = CType(resources.GetObject("DTP_Tiempo.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DTP_Tiempo.Enabled = CType(resources.GetObject("DTP_Tiempo.Enabled"), Boolean)
        Me.DTP_Tiempo.Font = CType(resources.GetObject("DTP_Tiempo.Font"), System.Drawing.Font)
        Me.DTP_Tiempo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_Tiempo.ImeMode = CType(resources.GetObject("DTP_Tiempo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DTP_Tiempo.Location = CType(resources.GetObject("DTP_Tiempo.Location"), System.Drawing.Point)
        Me.DTP_Tiempo.MaxDate = New Date(2000, 1, 1, 23, 59, 0, 0)
        Me.DTP_Tiempo.MinDate = New Date(2000, 1, 1, 0, 1, 0, 0)
        Me.DTP_Tiempo.Name = "DTP_Tiempo"
        Me.DTP_Tiempo.RightToLeft = CType(resources.GetObject("DTP_Tiempo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DTP_Tiempo.ShowUpDown = True
        Me.DTP_Tiempo.Size = CType(resources.GetObject("DTP_Tiempo.Size"), System.Drawing.Size)
        Me.DTP_Tiempo.TabIndex = CType(resources.GetObject("DTP_Tiempo.TabIndex"), Integer)
        Me.DTP_Tiempo.Value = New Date(2000, 1, 1, 0, 1, 0, 0)
        Me.DTP_Tiempo.Visible = CType(resources.GetObject("DTP_Tiempo.Visible"), Boolean)
        '
        'FormTiempo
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
        Me.Controls.Add(Me.GB_Escala)
        Me.Controls.Add(Me.P_Botones)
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
        Me.Name = "FormTiempo"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.P_Botones.ResumeLayout(False)
        Me.GB_Escala.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
