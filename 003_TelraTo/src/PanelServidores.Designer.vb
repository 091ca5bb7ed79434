Partial Class PanelServidores
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ' NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    ' Puede modificarse utilizando el Diseñador de Windows Forms. 
    ' No lo modifique con el editor de código.
    Private WithEvents SV_Servidores As ScreenViewer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SV_Servidores = New ScreenViewer
        Me.SuspendLayout()
        '
        'SV_Servidores
        '
        Me.SV_Servidores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SV_Servidores.Imagen = Nothing
        Me.SV_Servidores.ItemCenter = True
        Me.SV_Servidores.ItemFont = New System.Drawing.Font("Arial", 16.0!)
        Me.SV_Servidores.ItemMinSize = New System.Drawing.Size(48, 24)
        Me.SV_Servidores.ItemSymSize = True
        Me.SV_Servidores.Location = New System.Drawing.Point(0, 0)
        Me.SV_Servidores.Name = "SV_Planta"
        Me.SV_Servidores.Size = New System.Drawing.Size(400, 280)
        Me.SV_Servidores.TabIndex = 0
        Me.SV_Servidores.Zoom = 2.0!
        Me.SV_Servidores.ZoomEnable = True
        '
        'PanelServidores
        '
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.SV_Servidores)
        Me.Name = "PanelServidores"
        Me.Size = New System.Drawing.Size(400, 280)
        Me.ResumeLayout(False)

    End Sub

End Class
