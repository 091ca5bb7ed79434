Partial Class DTendencias
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Private TT_Eventos As System.Windows.Forms.ToolTip

    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TT_Eventos = New System.Windows.Forms.ToolTip(components)
        TT_Eventos.ShowAlways = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Name = "DTendencias"
        Me.Size = New System.Drawing.Size(150, 110)

    End Sub
End Class
