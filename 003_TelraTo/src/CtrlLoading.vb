' Animated wait indicator that cycles the images of IL_Imagenes in PB_Imagen on each timer tick
' while the control is visible. It also shows a wait cursor.
Imports System.ComponentModel
Public Class CtrlLoading

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Cursor = Cursors.WaitCursor
    End Sub

#End Region

    Private ImgIndex As Integer = 0

    Private Sub CtrlLoading_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Becoming visible restarts the cycle with the picture hidden until the first tick; hiding
        ' stops the timer.
        If Me.Visible Then
            ImgIndex = 0
            PB_Imagen.Hide()
            Timer.Start()
        Else
            PB_Imagen.Hide()
            Timer.Stop()
        End If
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        PB_Imagen.Show()
        ' Wraps around, so with three images the ticks show indices 1, 2, 0, 1.
        ImgIndex += 1
        If ImgIndex >= IL_Imagenes.Images.Count Then
            ImgIndex = 0
        End If
        PB_Imagen.Image = IL_Imagenes.Images(ImgIndex)
    End Sub

    Public Sub ShowTexto()
        PB_Imagen.Show()
    End Sub
End Class
