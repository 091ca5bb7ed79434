Partial Class PanelPlanta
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
    Private WithEvents SV_Planta As ScreenViewer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SV_Planta = New ScreenViewer
        Me.SuspendLayout()
        '
        'SV_Planta
        '
        Me.SV_Planta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SV_Planta.Imagen = Nothing
        Me.SV_Planta.ItemCenter = True
        Me.SV_Planta.ItemFont = New System.Drawing.Font("Arial", 16.0!)
        Me.SV_Planta.ItemMinSize = New System.Drawing.Size(48, 24)
        Me.SV_Planta.ItemSymSize = True
        Me.SV_Planta.Location = New System.Drawing.Point(0, 0)
        Me.SV_Planta.Name = "SV_Planta"
        Me.SV_Planta.Size = New System.Drawing.Size(400, 280)
        Me.SV_Planta.TabIndex = 0
        Me.SV_Planta.Zoom = 2.0!
        Me.SV_Planta.ZoomEnable = True
        '
        'PanelPlanta
        '
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.SV_Planta)
        Me.Name = "PanelPlanta"
        Me.Size = New System.Drawing.Size(400, 280)
        Me.ResumeLayout(False)

    End Sub

End Class
