<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUnidadesConfig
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

    Private WithEvents L_Aceleracion As System.Windows.Forms.Label
    Private WithEvents L_Velocidad As System.Windows.Forms.Label
    Private WithEvents L_Desplazamiento As System.Windows.Forms.Label
    Private WithEvents L_Envolvente As System.Windows.Forms.Label
    Private WithEvents L_Posicion As System.Windows.Forms.Label
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents P_Blanco As System.Windows.Forms.Panel
    Private WithEvents P_Gris As System.Windows.Forms.Panel
    Private WithEvents CB_Aceleracion As System.Windows.Forms.ComboBox
    Private WithEvents CB_Velocidad As System.Windows.Forms.ComboBox
    Private WithEvents CB_Desplazamiento As System.Windows.Forms.ComboBox
    Private WithEvents CB_Envolvente As System.Windows.Forms.ComboBox
    Private WithEvents CB_Posicion As System.Windows.Forms.ComboBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormUnidadesConfig))
        Me.L_Aceleracion = New System.Windows.Forms.Label
        Me.L_Velocidad = New System.Windows.Forms.Label
        Me.L_Desplazamiento = New System.Windows.Forms.Label
        Me.L_Envolvente = New System.Windows.Forms.Label
        Me.L_Posicion = New System.Windows.Forms.Label
        Me.P_Blanco = New System.Windows.Forms.Panel
        Me.P_Gris = New System.Windows.Forms.Panel
        Me.B_Aceptar = New System.Windows.Forms.Button
        Me.B_Cancelar = New System.Windows.Forms.Button
        Me.CB_Aceleracion = New System.Windows.Forms.ComboBox
        Me.CB_Velocidad = New System.Windows.Forms.ComboBox
        Me.CB_Desplazamiento = New System.Windows.Forms.ComboBox
        Me.CB_Envolvente = New System.Windows.Forms.ComboBox
        Me.CB_Posicion = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'L_Aceleracion
        '
        Me.L_Aceleracion.AccessibleDescription = resources.GetString("L_Aceleracion.AccessibleDescription")
        Me.L_Aceleracion.AccessibleName = resources.GetString("L_Aceleracion.AccessibleName")
        Me.L_Aceleracion.Anchor = CType(resources.GetObject("L_Aceleracion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Aceleracion.AutoSize = CType(resources.GetObject("L_Aceleracion.AutoSize"), Boolean)
        Me.L_Aceleracion.Dock = CType(resources.GetObject("L_Aceleracion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Aceleracion.Enabled = CType(resources.GetObject("L_Aceleracion.Enabled"), Boolean)
        Me.L_Aceleracion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Aceleracion.Font = CType(resources.GetObject("L_Aceleracion.Font"), System.Drawing.Font)
        Me.L_Aceleracion.Image = CType(resources.GetObject("L_Aceleracion.Image"), System.Drawing.Image)
        Me.L_Aceleracion.ImageAlign = CType(resources.GetObject("L_Aceleracion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Aceleracion.ImageIndex = CType(resources.GetObject("L_Aceleracion.ImageIndex"), Integer)
        Me.L_Aceleracion.ImeMode = CType(resources.GetObject("L_Aceleracion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Aceleracion.Location = CType(resources.GetObject("L_Aceleracion.Location"), System.Drawing.Point)
        Me.L_Aceleracion.Name = "L_Aceleracion"
        Me.L_Aceleracion.RightToLeft = CType(resources.GetObject("L_Aceleracion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Aceleracion.Size = CType(resources.GetObject("L_Aceleracion.Size"), System.Drawing.Size)
        Me.L_Aceleracion.TabIndex = CType(resources.GetObject("L_Aceleracion.TabIndex"), Integer)
        Me.L_Aceleracion.Text = resources.GetString("L_Aceleracion.Text")
        Me.L_Aceleracion.TextAlign = CType(resources.GetObject("L_Aceleracion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Aceleracion.Visible = CType(resources.GetObject("L_Aceleracion.Visible"), Boolean)
        '
        'L_Velocidad
        '
        Me.L_Velocidad.AccessibleDescription = resources.GetString("L_Velocidad.AccessibleDescription")
        Me.L_Velocidad.AccessibleName = resources.GetString("L_Velocidad.AccessibleName")
        Me.L_Velocidad.Anchor = CType(resources.GetObject("L_Velocidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Velocidad.AutoSize = CType(resources.GetObject("L_Velocidad.AutoSize"), Boolean)
        Me.L_Velocidad.Dock = CType(resources.GetObject("L_Velocidad.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Velocidad.Enabled = CType(resources.GetObject("L_Velocidad.Enabled"), Boolean)
        Me.L_Velocidad.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Velocidad.Font = CType(resources.GetObject("L_Velocidad.Font"), System.Drawing.Font)
        Me.L_Velocidad.Image = CType(resources.GetObject("L_Velocidad.Image"), System.Drawing.Image)
        Me.L_Velocidad.ImageAlign = CType(resources.GetObject("L_Velocidad.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Velocidad.ImageIndex = CType(resources.GetObject("L_Velocidad.ImageIndex"), Integer)
        Me.L_Velocidad.ImeMode = CType(resources.GetObject("L_Velocidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Velocidad.Location = CType(resources.GetObject("L_Velocidad.Location"), System.Drawing.Point)
        Me.L_Velocidad.Name = "L_Velocidad"
        Me.L_Velocidad.RightToLeft = CType(resources.GetObject("L_Velocidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Velocidad.Size = CType(resources.GetObject("L_Velocidad.Size"), System.Drawing.Size)
        Me.L_Velocidad.TabIndex = CType(resources.GetObject("L_Velocidad.TabIndex"), Integer)
        Me.L_Velocidad.Text = resources.GetString("L_Velocidad.Text")
        Me.L_Velocidad.TextAlign = CType(resources.GetObject("L_Velocidad.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Velocidad.Visible = CType(resources.GetObject("L_Velocidad.Visible"), Boolean)
        '
        'L_Desplazamiento
        '
        Me.L_Desplazamiento.AccessibleDescription = resources.GetString("L_Desplazamiento.AccessibleDescription")
        Me.L_Desplazamiento.AccessibleName = resources.GetString("L_Desplazamiento.AccessibleName")
        Me.L_Desplazamiento.Anchor = CType(resources.GetObject("L_Desplazamiento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Desplazamiento.AutoSize = CType(resources.GetObject("L_Desplazamiento.AutoSize"), Boolean)
        Me.L_Desplazamiento.Dock = CType(resources.GetObject("L_Desplazamiento.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Desplazamiento.Enabled = CType(resources.GetObject("L_Desplazamiento.Enabled"), Boolean)
        Me.L_Desplazamiento.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Desplazamiento.Font = CType(resources.GetObject("L_Desplazamiento.Font"), System.Drawing.Font)
        Me.L_Desplazamiento.Image = CType(resources.GetObject("L_Desplazamiento.Image"), System.Drawing.Image)
        Me.L_Desplazamiento.ImageAlign = CType(resources.GetObject("L_Desplazamiento.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Desplazamiento.ImageIndex = CType(resources.GetObject("L_Desplazamiento.ImageIndex"), Integer)
        Me.L_Desplazamiento.ImeMode = CType(resources.GetObject("L_Desplazamiento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Desplazamiento.Location = CType(resources.GetObject("L_Desplazamiento.Location"), System.Drawing.Point)
        Me.L_Desplazamiento.Name = "L_Desplazamiento"
        Me.L_Desplazamiento.RightToLeft = CType(resources.GetObject("L_Desplazamiento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Desplazamiento.Size = CType(resources.GetObject("L_Desplazamiento.Size"), System.Drawing.Size)
        Me.L_Desplazamiento.TabIndex = CType(resources.GetObject("L_Desplazamiento.TabIndex"), Integer)
        Me.L_Desplazamiento.Text = resources.GetString("L_Desplazamiento.Text")
        Me.L_Desplazamiento.TextAlign = CType(resources.GetObject("L_Desplazamiento.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Desplazamiento.Visible = CType(resources.GetObject("L_Desplazamiento.Visible"), Boolean)
        '
        'L_Envolvente
        '
        Me.L_Envolvente.AccessibleDescription = resources.GetString("L_Envolvente.AccessibleDescription")
        Me.L_Envolvente.AccessibleName = resources.GetString("L_Envolvente.AccessibleName")
        Me.L_Envolvente.Anchor = CType(resources.GetObject("L_Envolvente.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Envolvente.AutoSize = CType(resources.GetObject("L_Envolvente.AutoSize"), Boolean)
        Me.L_Envolvente.Dock = CType(resources.GetObject("L_Envolvente.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Envolvente.Enabled = CType(resources.GetObject("L_Envolvente.Enabled"), Boolean)
        Me.L_Envolvente.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Envolvente.Font = CType(resources.GetObject("L_Envolvente.Font"), System.Drawing.Font)
        Me.L_Envolvente.Image = CType(resources.GetObject("L_Envolvente.Image"), System.Drawing.Image)
        Me.L_Envolvente.ImageAlign = CType(resources.GetObject("L_Envolvente.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Envolvente.ImageIndex = CType(resources.GetObject("L_Envolvente.ImageIndex"), Integer)
        Me.L_Envolvente.ImeMode = CType(resources.GetObject("L_Envolvente.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Envolvente.Location = CType(resources.GetObject("L_Envolvente.Location"), System.Drawing.Point)
        Me.L_Envolvente.Name = "L_Envolvente"
        Me.L_Envolvente.RightToLeft = CType(resources.GetObject("L_Envolvente.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Envolvente.Size = CType(resources.GetObject("L_Envolvente.Size"), System.Drawing.Size)
        Me.L_Envolvente.TabIndex = CType(resources.GetObject("L_Envolvente.TabIndex"), Integer)
        Me.L_Envolvente.Text = resources.GetString("L_Envolvente.Text")
        Me.L_Envolvente.TextAlign = CType(resources.GetObject("L_Envolvente.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Envolvente.Visible = CType(resources.GetObject("L_Envolvente.Visible"), Boolean)
        '
        'L_Posicion
        '
        Me.L_Posicion.AccessibleDescription = resources.GetString("L_Posicion.AccessibleDescription")
        Me.L_Posicion.AccessibleName = resources.GetString("L_Posicion.AccessibleName")
        Me.L_Posicion.Anchor = CType(resources.GetObject("L_Posicion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_Posicion.AutoSize = CType(resources.GetObject("L_Posicion.AutoSize"), Boolean)
        Me.L_Posicion.Dock = CType(resources.GetObject("L_Posicion.Dock"), System.Windows.Forms.DockStyle)
        Me.L_Posicion.Enabled = CType(resources.GetObject("L_Posicion.Enabled"), Boolean)
        Me.L_Posicion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.L_Posicion.Font = CType(resources.GetObject("L_Posicion.Font"), System.Drawing.Font)
        Me.L_Posicion.Image = CType(resources.GetObject("L_Posicion.Image"), System.Drawing.Image)
        Me.L_Posicion.ImageAlign = CType(resources.GetObject("L_Posicion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_Posicion.ImageIndex = CType(resources.GetObject("L_Posicion.ImageIndex"), Integer)
        Me.L_Posicion.ImeMode = CType(resources.GetObject("L_Posicion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_Posicion.Location = CType(resources.GetObject("L_Posicion.Location"), System.Drawing.Point)
        Me.L_Posicion.Name = "L_Posicion"
        Me.L_Posicion.RightToLeft = CType(resources.GetObject("L_Posicion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_Posicion.Size = CType(resources.GetObject("L_Posicion.Size"), System.Drawing.Size)
        Me.L_Posicion.TabIndex = CType(resources.GetObject("L_Posicion.TabIndex"), Integer)
        Me.L_Posicion.Text = resources.GetString("L_Posicion.Text")
        Me.L_Posicion.TextAlign = CType(resources.GetObject("L_Posicion.TextAlign"), System.Drawing.ContentAlignment)
        Me.L_Posicion.Visible = CType(resources.GetObject("L_Posicion.Visible"), Boolean)
        '
        'P_Blanco
        '
        Me.P_Blanco.AccessibleDescription = resources.GetString("P_Blanco.AccessibleDescription")
        Me.P_Blanco.AccessibleName = resources.GetString("P_Blanco.AccessibleName")
        Me.P_Blanco.Anchor = CType(resources.GetObject("P_Blanco.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Blanco.AutoScroll = CType(resources.GetObject("P_Blanco.AutoScroll"), Boolean)
        Me.P_Blanco.AutoScrollMargin = CType(resources.GetObject("P_Blanco.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Blanco.AutoScrollMinSize = CType(resources.GetObject("P_Blanco.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Blanco.BackColor = System.Drawing.SystemColors.Window
        Me.P_Blanco.BackgroundImage = CType(resources.GetObject("P_Blanco.BackgroundImage"), System.Drawing.Image)
        Me.P_Blanco.Dock = CType(resources.GetObject("P_Blanco.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Blanco.Enabled = CType(resources.GetObject("P_Blanco.Enabled"), Boolean)
        Me.P_Blanco.Font = CType(resources.GetObject("P_Blanco.Font"), System.Drawing.Font)
        Me.P_Blanco.ImeMode = CType(resources.GetObject("P_Blanco.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Blanco.Location = CType(resources.GetObject("P_Blanco.Location"), System.Drawing.Point)
        Me.P_Blanco.Name = "P_Blanco"
        Me.P_Blanco.RightToLeft = CType(resources.GetObject("P_Blanco.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Blanco.Size = CType(resources.GetObject("P_Blanco.Size"), System.Drawing.Size)
        Me.P_Blanco.TabIndex = CType(resources.GetObject("P_Blanco.TabIndex"), Integer)
        Me.P_Blanco.Text = resources.GetString("P_Blanco.Text")
        Me.P_Blanco.Visible = CType(resources.GetObject("P_Blanco.Visible"), Boolean)
        '
        'P_Gris
        '
        Me.P_Gris.AccessibleDescription = resources.GetString("P_Gris.AccessibleDescription")
        Me.P_Gris.AccessibleName = resources.GetString("P_Gris.AccessibleName")
        Me.P_Gris.Anchor = CType(resources.GetObject("P_Gris.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.P_Gris.AutoScroll = CType(resources.GetObject("P_Gris.AutoScroll"), Boolean)
        Me.P_Gris.AutoScrollMargin = CType(resources.GetObject("P_Gris.AutoScrollMargin"), System.Drawing.Size)
        Me.P_Gris.AutoScrollMinSize = CType(resources.GetObject("P_Gris.AutoScrollMinSize"), System.Drawing.Size)
        Me.P_Gris.BackColor = System.Drawing.SystemColors.ControlDark
        Me.P_Gris.BackgroundImage = CType(resources.GetObject("P_Gris.BackgroundImage"), System.Drawing.Image)
        Me.P_Gris.Dock = CType(resources.GetObject("P_Gris.Dock"), System.Windows.Forms.DockStyle)
        Me.P_Gris.Enabled = CType(resources.GetObject("P_Gris.Enabled"), Boolean)
        Me.P_Gris.Font = CType(resources.GetObject("P_Gris.Font"), System.Drawing.Font)
        Me.P_Gris.ImeMode = CType(resources.GetObject("P_Gris.ImeMode"), System.Windows.Forms.ImeMode)
        Me.P_Gris.Location = CType(resources.GetObject("P_Gris.Location"), System.Drawing.Point)
        Me.P_Gris.Name = "P_Gris"
        Me.P_Gris.RightToLeft = CType(resources.GetObject("P_Gris.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.P_Gris.Size = CType(resources.GetObject("P_Gris.Size"), System.Drawing.Size)
        Me.P_Gris.TabIndex = CType(resources.GetObject("P_Gris.TabIndex"), Integer)
        Me.P_Gris.Text = resources.GetString("P_Gris.Text")
        Me.P_Gris.Visible = CType(resources.GetObject("P_Gris.Visible"), Boolean)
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
        'CB_Aceleracion
        '
        Me.CB_Aceleracion.AccessibleDescription = resources.GetString("CB_Aceleracion.AccessibleDescription")
        Me.CB_Aceleracion.AccessibleName = resources.GetString("CB_Aceleracion.AccessibleName")
        Me.CB_Aceleracion.Anchor = CType(resources.GetObject("CB_Aceleracion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Aceleracion.BackgroundImage = CType(resources.GetObject("CB_Aceleracion.BackgroundImage"), System.Drawing.Image)
        Me.CB_Aceleracion.Dock = CType(resources.GetObject("CB_Aceleracion.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Aceleracion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Aceleracion.Enabled = CType(resources.GetObject("CB_Aceleracion.Enabled"), Boolean)
        Me.CB_Aceleracion.Font = CType(resources.GetObject("CB_Aceleracion.Font"), System.Drawing.Font)
        Me.CB_Aceleracion.ImeMode = CType(resources.GetObject("CB_Aceleracion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Aceleracion.IntegralHeight = CType(resources.GetObject("CB_Aceleracion.IntegralHeight"), Boolean)
        Me.CB_Aceleracion.ItemHeight = CType(resources.GetObject("CB_Aceleracion.ItemHeight"), Integer)
        Me.CB_Aceleracion.Items.AddRange(New Object() {resources.GetString("CB_Aceleracion.Items"), resources.GetString("CB_Aceleracion.Items1")})
        Me.CB_Aceleracion.Location = CType(resources.GetObject("CB_Aceleracion.Location"), System.Drawing.Point)
        Me.CB_Aceleracion.MaxDropDownItems = CType(resources.GetObject("CB_Aceleracion.MaxDropDownItems"), Integer)
        Me.CB_Aceleracion.MaxLength = CType(resources.GetObject("CB_Aceleracion.MaxLength"), Integer)
        Me.CB_Aceleracion.Name = "CB_Aceleracion"
        Me.CB_Aceleracion.RightToLeft = CType(resources.GetObject("CB_Aceleracion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Aceleracion.Size = CType(resources.GetObject("CB_Aceleracion.Size"), System.Drawing.Size)
        Me.CB_Aceleracion.TabIndex = CType(resources.GetObject("CB_Aceleracion.TabIndex"), Integer)
        Me.CB_Aceleracion.Text = resources.GetString("CB_Aceleracion.Text")
        Me.CB_Aceleracion.Visible = CType(resources.GetObject("CB_Aceleracion.Visible"), Boolean)
        '
        'CB_Velocidad
        '
        Me.CB_Velocidad.AccessibleDescription = resources.GetString("CB_Velocidad.AccessibleDescription")
        Me.CB_Velocidad.AccessibleName = resources.GetString("CB_Velocidad.AccessibleName")
        Me.CB_Velocidad.Anchor = CType(resources.GetObject("CB_Velocidad.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Velocidad.BackgroundImage = CType(resources.GetObject("CB_Velocidad.BackgroundImage"), System.Drawing.Image)
        Me.CB_Velocidad.Dock = CType(resources.GetObject("CB_Velocidad.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Velocidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Velocidad.Enabled = CType(resources.GetObject("CB_Velocidad.Enabled"), Boolean)
        Me.CB_Velocidad.Font = CType(resources.GetObject("CB_Velocidad.Font"), System.Drawing.Font)
        Me.CB_Velocidad.ImeMode = CType(resources.GetObject("CB_Velocidad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Velocidad.IntegralHeight = CType(resources.GetObject("CB_Velocidad.IntegralHeight"), Boolean)
        Me.CB_Velocidad.ItemHeight = CType(resources.GetObject("CB_Velocidad.ItemHeight"), Integer)
        Me.CB_Velocidad.Items.AddRange(New Object() {resources.GetString("CB_Velocidad.Items"), resources.GetString("CB_Velocidad.Items1")})
        Me.CB_Velocidad.Location = CType(resources.GetObject("CB_Velocidad.Location"), System.Drawing.Point)
        Me.CB_Velocidad.MaxDropDownItems = CType(resources.GetObject("CB_Velocidad.MaxDropDownItems"), Integer)
        Me.CB_Velocidad.MaxLength = CType(resources.GetObject("CB_Velocidad.MaxLength"), Integer)
        Me.CB_Velocidad.Name = "CB_Velocidad"
        Me.CB_Velocidad.RightToLeft = CType(resources.GetObject("CB_Velocidad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Velocidad.Size = CType(resources.GetObject("CB_Velocidad.Size"), System.Drawing.Size)
        Me.CB_Velocidad.TabIndex = CType(resources.GetObject("CB_Velocidad.TabIndex"), Integer)
        Me.CB_Velocidad.Text = resources.GetString("CB_Velocidad.Text")
        Me.CB_Velocidad.Visible = CType(resources.GetObject("CB_Velocidad.Visible"), Boolean)
        '
        'CB_Desplazamiento
        '
        Me.CB_Desplazamiento.AccessibleDescription = resources.GetString("CB_Desplazamiento.AccessibleDescription")
        Me.CB_Desplazamiento.AccessibleName = resources.GetString("CB_Desplazamiento.AccessibleName")
        Me.CB_Desplazamiento.Anchor = CType(resources.GetObject("CB_Desplazamiento.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Desplazamiento.BackgroundImage = CType(resources.GetObject("CB_Desplazamiento.BackgroundImage"), System.Drawing.Image)
        Me.CB_Desplazamiento.Dock = CType(resources.GetObject("CB_Desplazamiento.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Desplazamiento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Desplazamiento.Enabled = CType(resources.GetObject("CB_Desplazamiento.Enabled"), Boolean)
        Me.CB_Desplazamiento.Font = CType(resources.GetObject("CB_Desplazamiento.Font"), System.Drawing.Font)
        Me.CB_Desplazamiento.ImeMode = CType(resources.GetObject("CB_Desplazamiento.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Desplazamiento.IntegralHeight = CType(resources.GetObject("CB_Desplazamiento.IntegralHeight"), Boolean)
        Me.CB_Desplazamiento.ItemHeight = CType(resources.GetObject("CB_Desplazamiento.ItemHeight"), Integer)
        Me.CB_Desplazamiento.Items.AddRange(New Object() {resources.GetString("CB_Desplazamiento.Items"), resources.GetString("CB_Desplazamiento.Items1")})
        Me.CB_Desplazamiento.Location = CType(resources.GetObject("CB_Desplazamiento.Location"), System.Drawing.Point)
        Me.CB_Desplazamiento.MaxDropDownItems = CType(resources.GetObject("CB_Desplazamiento.MaxDropDownItems"), Integer)
        Me.CB_Desplazamiento.MaxLength = CType(resources.GetObject("CB_Desplazamiento.MaxLength"), Integer)
        Me.CB_Desplazamiento.Name = "CB_Desplazamiento"
        Me.CB_Desplazamiento.RightToLeft = CType(resources.GetObject("CB_Desplazamiento.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Desplazamiento.Size = CType(resources.GetObject("CB_Desplazamiento.Size"), System.Drawing.Size)
        Me.CB_Desplazamiento.TabIndex = CType(resources.GetObject("CB_Desplazamiento.TabIndex"), Integer)
        Me.CB_Desplazamiento.Text = resources.GetString("CB_Desplazamiento.Text")
        Me.CB_Desplazamiento.Visible = CType(resources.GetObject("CB_Desplazamiento.Visible"), Boolean)
        '
        'CB_Envolvente
        '
        Me.CB_Envolvente.AccessibleDescription = resources.GetString("CB_Envolvente.AccessibleDescription")
        Me.CB_Envolvente.AccessibleName = resources.GetString("CB_Envolvente.AccessibleName")
        Me.CB_Envolvente.Anchor = CType(resources.GetObject("CB_Envolvente.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Envolvente.BackgroundImage = CType(resources.GetObject("CB_Envolvente.BackgroundImage"), System.Drawing.Image)
        Me.CB_Envolvente.Dock = CType(resources.GetObject("CB_Envolvente.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Envolvente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Envolvente.Enabled = CType(resources.GetObject("CB_Envolvente.Enabled"), Boolean)
        Me.CB_Envolvente.Font = CType(resources.GetObject("CB_Envolvente.Font"), System.Drawing.Font)
        Me.CB_Envolvente.ImeMode = CType(resources.GetObject("CB_Envolvente.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Envolvente.IntegralHeight = CType(resources.GetObject("CB_Envolvente.IntegralHeight"), Boolean)
        Me.CB_Envolvente.ItemHeight = CType(resources.GetObject("CB_Envolvente.ItemHeight"), Integer)
        Me.CB_Envolvente.Items.AddRange(New Object() {resources.GetString("CB_Envolvente.Items"), resources.GetString("CB_Envolvente.Items1")})
        Me.CB_Envolvente.Location = CType(resources.GetObject("CB_Envolvente.Location"), System.Drawing.Point)
        Me.CB_Envolvente.MaxDropDownItems = CType(resources.GetObject("CB_Envolvente.MaxDropDownItems"), Integer)
        Me.CB_Envolvente.MaxLength = CType(resources.GetObject("CB_Envolvente.MaxLength"), Integer)
        Me.CB_Envolvente.Name = "CB_Envolvente"
        Me.CB_Envolvente.RightToLeft = CType(resources.GetObject("CB_Envolvente.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Envolvente.Size = CType(resources.GetObject("CB_Envolvente.Size"), System.Drawing.Size)
        Me.CB_Envolvente.TabIndex = CType(resources.GetObject("CB_Envolvente.TabIndex"), Integer)
        Me.CB_Envolvente.Text = resources.GetString("CB_Envolvente.Text")
        Me.CB_Envolvente.Visible = CType(resources.GetObject("CB_Envolvente.Visible"), Boolean)
        '
        'CB_Posicion
        '
        Me.CB_Posicion.AccessibleDescription = resources.GetString("CB_Posicion.AccessibleDescription")
        Me.CB_Posicion.AccessibleName = resources.GetString("CB_Posicion.AccessibleName")
        Me.CB_Posicion.Anchor = CType(resources.GetObject("CB_Posicion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Posicion.BackgroundImage = CType(resources.GetObject("CB_Posicion.BackgroundImage"), System.Drawing.Image)
        Me.CB_Posicion.Dock = CType(resources.GetObject("CB_Posicion.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Posicion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Posicion.Enabled = CType(resources.GetObject("CB_Posicion.Enabled"), Boolean)
        Me.CB_Posicion.Font = CType(resources.GetObject("CB_Posicion.Font"), System.Drawing.Font)
        Me.CB_Posicion.ImeMode = CType(resources.GetObject("CB_Posicion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Posicion.IntegralHeight = CType(resources.GetObject("CB_Posicion.IntegralHeight"), Boolean)
        Me.CB_Posicion.ItemHeight = CType(resources.GetObject("CB_Posicion.ItemHeight"), Integer)
        Me.CB_Posicion.Items.AddRange(New Object() {resources.GetString("CB_Posicion.Items"), resources.GetString("CB_Posicion.Items1")})
        Me.CB_Posicion.Location = CType(resources.GetObject("CB_Posicion.Location"), System.Drawing.Point)
        Me.CB_Posicion.MaxDropDownItems = CType(resources.GetObject("CB_Posicion.MaxDropDownItems"), Integer)
        Me.CB_Posicion.MaxLength = CType(resources.GetObject("CB_Posicion.MaxLength"), Integer)
        Me.CB_Posicion.Name = "CB_Posicion"
        Me.CB_Posicion.RightToLeft = CType(resources.GetObject("CB_Posicion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Posicion.Size = CType(resources.GetObject("CB_Posicion.Size"), System.Drawing.Size)
        Me.CB_Posicion.TabIndex = CType(resources.GetObject("CB_Posicion.TabIndex"), Integer)
        Me.CB_Posicion.Text = resources.GetString("CB_Posicion.Text")
        Me.CB_Posicion.Visible = CType(resources.GetObject("CB_Posicion.Visible"), Boolean)
        '
        'FormUnidadesConfig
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
        Me.Controls.Add(Me.CB_Posicion)
        Me.Controls.Add(Me.CB_Envolvente)
        Me.Controls.Add(Me.CB_Desplazamiento)
        Me.Controls.Add(Me.CB_Velocidad)
        Me.Controls.Add(Me.CB_Aceleracion)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Aceptar)
        Me.Controls.Add(Me.P_Blanco)
        Me.Controls.Add(Me.L_Posicion)
        Me.Controls.Add(Me.L_Envolvente)
        Me.Controls.Add(Me.L_Desplazamiento)
        Me.Controls.Add(Me.L_Velocidad)
        Me.Controls.Add(Me.L_Aceleracion)
        Me.Controls.Add(Me.P_Gris)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormUnidadesConfig"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
