Partial Class CtrlLoading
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
    Private WithEvents PB_Imagen As System.Windows.Forms.PictureBox
    Private WithEvents Timer As System.Windows.Forms.Timer
    Private WithEvents IL_Imagenes As System.Windows.Forms.ImageList
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CtrlLoading))
        Me.PB_Imagen = New System.Windows.Forms.PictureBox
        Me.IL_Imagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'PB_Imagen
        '
        Me.PB_Imagen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PB_Imagen.Location = New System.Drawing.Point(0, 0)
        Me.PB_Imagen.Name = "PB_Imagen"
        Me.PB_Imagen.Size = New System.Drawing.Size(48, 48)
        Me.PB_Imagen.TabIndex = 1
        Me.PB_Imagen.TabStop = False
        '
        'IL_Imagenes
        '
        Me.IL_Imagenes.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL_Imagenes.ImageSize = New System.Drawing.Size(48, 48)
        Me.IL_Imagenes.ImageStream = CType(resources.GetObject("IL_Imagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Imagenes.TransparentColor = System.Drawing.Color.Transparent
        '
        'Timer
        '
        '
        'CtrlLoading
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PB_Imagen)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Name = "CtrlLoading"
        Me.Size = New System.Drawing.Size(48, 48)
        Me.ResumeLayout(False)

    End Sub

End Class
