' Draws a status panel that fills the control with centered text over a pill-shaped background
' whose colors come from Preferencias according to the Estado value. Setting Estado or Texto
' stores the value and calls the local Refresh, which repaints only while the BeginUpdate counter
' is zero. The Paint handler checks the same counter, so nothing is drawn between BeginUpdate and
' its matching EndUpdate. Resize invalidates the whole control so the shape is rebuilt at the new
' size.
Imports System.Drawing.Drawing2D
Public Class StatusBarWithProgress

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        MyBase.SetStyle(ControlStyles.AllPaintingInWmPaint + ControlStyles.DoubleBuffer + ControlStyles.UserPaint, True)

    End Sub

    ''' <summary>
    ''' Rojo, Amarillo, Verde and Gris select the danger, alarm, normal and failure color pairs;
    ''' Normal draws black text with no background.
    ''' </summary>
    Enum EEstado
        Rojo
        Amarillo
        Gris
        Verde
        Normal
    End Enum

    Private m_Texto As String
    Private m_Estado As EEstado = EEstado.Normal
    ''' <summary>
    ''' Nesting depth of BeginUpdate calls; two BeginUpdate calls need two EndUpdate calls before
    ''' drawing resumes.
    ''' </summary>
    Private m_ActualizarEnable As Integer = 0
    Public Property Estado() As EEstado
        Get
            Return m_Estado
        End Get
        Set(ByVal Value As EEstado)
            m_Estado = Value
            Refresh()
        End Set
    End Property
    Public Property Texto() As String
        Get
            Return m_Texto
        End Get
        Set(ByVal Value As String)
            m_Texto = Value
            Refresh()
        End Set
    End Property
    Private Sub DibujarGrafico(ByVal g As Graphics, ByVal R As Rectangle)
        Dim Format As New StringFormat
        Format.Alignment = StringAlignment.Center
        Format.LineAlignment = StringAlignment.Center
        g.SmoothingMode = SmoothingMode.HighQuality
        Select Case m_Estado
            Case EEstado.Rojo
                ' The background is inset 2 pixels per side, so a 200x24 control gets a shape at
                ' (2,2) sized 196x20.
                DibujarFondo(g, R.X + 2, R.Y + 2, R.Width - 4, R.Height - 4, Preferencias.ColorFondoPeligro, GetColorLight(Preferencias.ColorFondoPeligro))
                Using Br As New System.Drawing.SolidBrush(Preferencias.ColorFuentePeligro)
                    ' The text is placed at the rectangle's midpoint, and the StringFormat centers
                    ' it on both axes around that point.
                    g.DrawString(m_Texto, Font, Br, R.X + R.Width / 2, R.Y + R.Height / 2, Format)
                End Using
            Case EEstado.Amarillo
                DibujarFondo(g, R.X + 2, R.Y + 2, R.Width - 4, R.Height - 4, Preferencias.ColorFondoAlarma, GetColorLight(Preferencias.ColorFondoAlarma))
                Using Br As New System.Drawing.SolidBrush(Preferencias.ColorFuenteAlarma)
                    g.DrawString(m_Texto, Font, Br, R.X + R.Width / 2, R.Y + R.Height / 2, Format)
                End Using
            Case EEstado.Verde
                DibujarFondo(g, R.X + 2, R.Y + 2, R.Width - 4, R.Height - 4, Preferencias.ColorFondoNormal, GetColorLight(Preferencias.ColorFondoNormal))
                Using Br As New System.Drawing.SolidBrush(Preferencias.ColorFuenteNormal)
                    g.DrawString(m_Texto, Font, Br, R.X + R.Width / 2, R.Y + R.Height / 2, Format)
                End Using
            Case EEstado.Gris
                DibujarFondo(g, R.X + 2, R.Y + 2, R.Width - 4, R.Height - 4, Preferencias.ColorFondoFalla, GetColorLight(Preferencias.ColorFondoFalla))
                Using Br As New System.Drawing.SolidBrush(Preferencias.ColorFuenteFalla)
                    g.DrawString(m_Texto, Font, Br, R.X + R.Width / 2, R.Y + R.Height / 2, Format)
                End Using
            Case Else
                g.DrawString(m_Texto, Font, Brushes.Black, R.X + R.Width / 2, R.Y + R.Height / 2, Format)
        End Select
    End Sub
    Private Sub DibujarFondo(ByVal G As Graphics, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal c1 As Color, ByVal c2 As Color)
        Dim P As New GraphicsPath
        ' The end radius is half the height, so each end is a full semicircle, e.g. h=20 gives
        ' dd=10 and 20x20 arc boxes.
        Dim dd As Single = h / 2
        P.AddLine(x + dd, y, x + w - dd, y)
        ' Sweeps 180 degrees clockwise from the top, tracing the right end down to the bottom
        ' edge.
        P.AddArc(x + w - 2 * dd, y, h, h, -90, 180)
        P.AddLine(x + w - dd, y + h, x + dd, y + h)
        ' Sweeps from the bottom through the left side back to the top, closing the loop.
        P.AddArc(x, y, h, h, 90, 180)
        P.CloseFigure()
        Dim B = New System.Drawing.SolidBrush(c1)
        G.FillPath(B, P)
        B.Dispose()
        P.Dispose()
    End Sub
    Private Function GetColorLight(ByVal Value As Color) As Color
        ' Adds 128 to each channel with a cap at 255, e.g. (200,30,30) becomes (255,158,158),
        ' always fully opaque.
        Return Color.FromArgb(Math.Min(Value.R + 128, 255), Math.Min(Value.G + 128, 255), Math.Min(Value.B + 128, 255))
    End Function
    Public Sub BeginUpdate()
        m_ActualizarEnable += 1
    End Sub
    Public Sub EndUpdate()
        ' This only decrements the counter; nothing is redrawn until the next Paint or Refresh.
        m_ActualizarEnable -= 1
    End Sub
    Private Sub StatusBarWithProgress_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Try
            ' Exceptions raised while drawing are discarded, so a failed paint leaves the area as
            ' it was.
            If m_ActualizarEnable = 0 Then
                DibujarGrafico(e.Graphics, New Rectangle(0, 0, Width, Height))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub StatusBarWithProgress_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Invalidate()
    End Sub
    Private Sub InvalidarRegion(ByVal R As Rectangle)
        ' Marks only R for repainting instead of the whole control.
        Invalidate(R)
    End Sub
    ''' <summary>
    ''' Overloads hides rather than overrides, so calls made through a Control reference still reach
    ''' the base Refresh and ignore the counter.
    ''' </summary>
    Overloads Sub Refresh()
        If m_ActualizarEnable = 0 Then
            MyBase.Refresh()
        End If
    End Sub

    Overloads Sub Update()
        If m_ActualizarEnable = 0 Then
            MyBase.Update()
        End If
    End Sub

End Class
