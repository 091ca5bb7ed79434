Partial Class ScreenViewer
    Inherits System.Windows.Forms.UserControl

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private WithEvents TT_Celdas As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TT_Celdas = New System.Windows.Forms.ToolTip(Me.components)
        '
        'ScreenViewer
        '
        Me.Name = "ScreenViewer"
        Me.Size = New System.Drawing.Size(304, 232)
    End Sub

End Class
