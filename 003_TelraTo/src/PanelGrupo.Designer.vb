<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelGrupo
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private WithEvents SV_Grupo As TelraTo.ScreenViewer
    Friend WithEvents P_Cargando As System.Windows.Forms.Panel
    Friend WithEvents CL_Cargando As TelraTo.CtrlLoading

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SV_Grupo = New TelraTo.ScreenViewer
        Me.P_Cargando = New System.Windows.Forms.Panel
        Me.CL_Cargando = New TelraTo.CtrlLoading
        Me.P_Cargando.SuspendLayout()
        Me.SuspendLayout()
        '
        'SV_Grupo
        '
        Me.SV_Grupo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SV_Grupo.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.SV_Grupo.Imagen = Nothing
        Me.SV_Grupo.ItemCenter = False
        Me.SV_Grupo.ItemFont = New System.Drawing.Font("Arial", 16.0!)
        Me.SV_Grupo.ItemMinSize = New System.Drawing.Size(48, 24)
        Me.SV_Grupo.ItemSymSize = True
        Me.SV_Grupo.Location = New System.Drawing.Point(8, 8)
        Me.SV_Grupo.Name = "SV_Grupo"
        Me.SV_Grupo.Size = New System.Drawing.Size(384, 264)
        Me.SV_Grupo.TabIndex = 3
        Me.SV_Grupo.Zoom = 1.0!
        Me.SV_Grupo.ZoomEnable = True
        '
        'P_Cargando
        '
        Me.P_Cargando.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_Cargando.Controls.Add(Me.CL_Cargando)
        Me.P_Cargando.Location = New System.Drawing.Point(72, 72)
        Me.P_Cargando.Name = "P_Cargando"
        Me.P_Cargando.Size = New System.Drawing.Size(256, 136)
        Me.P_Cargando.TabIndex = 12
        Me.P_Cargando.Visible = False
        '
        'CL_Cargando
        '
        Me.CL_Cargando.BackColor = System.Drawing.Color.White
        Me.CL_Cargando.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.CL_Cargando.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CL_Cargando.Location = New System.Drawing.Point(0, 0)
        Me.CL_Cargando.Name = "CL_Cargando"
        Me.CL_Cargando.Size = New System.Drawing.Size(254, 134)
        Me.CL_Cargando.TabIndex = 10
        '
        'PanelGrupo
        '
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.P_Cargando)
        Me.Controls.Add(Me.SV_Grupo)
        Me.Name = "PanelGrupo"
        Me.Size = New System.Drawing.Size(400, 280)
        Me.P_Cargando.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
