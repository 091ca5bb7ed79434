Partial Public Class DLista
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Private WithEvents SB_Scroll As System.Windows.Forms.VScrollBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SB_Scroll = New System.Windows.Forms.VScrollBar
        Me.SuspendLayout()
        '
        'SB_Scroll
        '
        Me.SB_Scroll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SB_Scroll.Location = New System.Drawing.Point(284, 23)
        Me.SB_Scroll.Name = "SB_Scroll"
        Me.SB_Scroll.Size = New System.Drawing.Size(18, 207)
        Me.SB_Scroll.TabIndex = 0
        Me.SB_Scroll.Visible = False
        '
        'DLista
        '
        Me.Controls.Add(Me.SB_Scroll)
        Me.Name = "DLista"
        Me.Size = New System.Drawing.Size(304, 232)
        Me.ResumeLayout(False)

    End Sub

End Class
