' Lets the user edit the shared Preferencias settings. The Load handler copies each color, line
' style and trend division count from Preferencias into its matching control, and nothing is
' written back until Aceptar runs Aplicar, which copies every control value into Preferencias
' again. Cancelar closes without Aplicar, so Preferencias keeps the values it had when the form
' opened. The three style combo boxes are owner-drawn: each item shows a sample line instead of
' text, and the item order 0 Solid, 1 Dash, 2 Dot must match the mapping used by Load and
' setEstilo.
Imports NORREREXCliente
Imports System.Drawing.Drawing2D
Imports NORREREXOnLine.Entity

Partial Public Class FormPreferencias
    Inherits System.Windows.Forms.Form

#Region "atributos"

#End Region

    ''' <summary>
    ''' Every Clr assignment here has a counterpart in Aplicar, so adding a preference means editing
    ''' both methods.
    ''' </summary>
    Private Sub FormPreferencias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'cursor
        CtrlColor_ColorCursorPpal.Clr = Preferencias.ColorCursorPpal
        CtrlColor_ColorCursorAux.Clr = Preferencias.ColorCursorSecd

        'curvas
        CtrlColor_Curva1.Clr = Preferencias.ColorCurvas(0)
        CtrlColor_Curva2.Clr = Preferencias.ColorCurvas(1)
        CtrlColor_Curva3.Clr = Preferencias.ColorCurvas(2)
        CtrlColor_Curva4.Clr = Preferencias.ColorCurvas(3)
        CtrlColor_Curva5.Clr = Preferencias.ColorCurvas(4)
        CtrlColor_Curva6.Clr = Preferencias.ColorCurvas(5)
        CtrlColor_Curva7.Clr = Preferencias.ColorCurvas(6)
        CtrlColor_Curva8.Clr = Preferencias.ColorCurvas(7)
        CtrlColor_Curva9.Clr = Preferencias.ColorCurvas(8)
        CtrlColor_Curva10.Clr = Preferencias.ColorCurvas(9)

        'divisiones
        CtrlColor_ColorDivisiones.Clr = Preferencias.ColorDivisiones
        'ejes
        CtrlColor_ColorEjes.Clr = Preferencias.ColorEjes
        'FondoGraficos
        CtrlColor_ColorFondo.Clr = Preferencias.ColorFondo
        'FuenteGraficos
        CtrlColor_ColorFuente.Clr = Preferencias.ColorFuente

        'FondoGrafico
        CtrlColor_ColorFondoGraf.Clr = Preferencias.ColorGrafico
        'ColorSelector
        CtrlColor_ColorSelec.Clr = Preferencias.ColorSelector

        CtrlColor_ColorFondoPeligro.Clr = Preferencias.ColorFondoPeligro
        CtrlColor_ColorFondoAlarma.Clr = Preferencias.ColorFondoAlarma
        CtrlColor_ColorFondoFalla.Clr = Preferencias.ColorFondoFalla
        CtrlColor_ColorFondoNormal.Clr = Preferencias.ColorFondoNormal

        CtrlColor_ColorFuentePeligro.Clr = Preferencias.ColorFuentePeligro
        CtrlColor_ColorFuenteAlarma.Clr = Preferencias.ColorFuenteAlarma
        CtrlColor_ColorFuenteFalla.Clr = Preferencias.ColorFuenteFalla
        CtrlColor_ColorFuenteNormal.Clr = Preferencias.ColorFuenteNormal

        'estilos
        CB_CursorEstilo.SelectedIndex = CInt(Val(Preferencias.EstiloCursor))
        CB_CursorAuxEstilo.SelectedIndex = CInt(Val(Preferencias.EstiloCursorAux))
        CB_EstiloDiv.SelectedIndex = CInt(Val(Preferencias.EstiloDivisiones))
        'int32
        NUD_TendDivX.Value = Preferencias.TrdDivisionesX
        NUD_TendDivY.Value = Preferencias.TrdDivisionesY
    End Sub

    ''' <summary>
    ''' Paints each item of the division style list as a 2-pixel black sample line. The Using block
    ''' disposes the pen on every path, including the early Exit Sub.
    ''' </summary>
    Private Sub CB_EstiloDiv_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles CB_EstiloDiv.DrawItem
        Using lapiz As New Pen(Color.Black, 2)

            If e.Index = 0 Then
                lapiz.DashStyle = DashStyle.Solid
            ElseIf e.Index = 1 Then
                lapiz.DashStyle = DashStyle.Dash
            ElseIf e.Index = 2 Then
                lapiz.DashStyle = DashStyle.Dot
            Else
                ' An index outside 0 to 2, such as -1, returns before the background is painted
                ' and leaves that area undrawn.
                Exit Sub
            End If
            e.DrawBackground()
            e.DrawFocusRectangle()
            ' The sample runs from 5 to 50 pixels right of the item's left edge, a 45-pixel line,
            ' 7 pixels below its top edge.
            e.Graphics.DrawLine(lapiz, e.Bounds.X + 5, e.Bounds.Y + 7, e.Bounds.X + 50, e.Bounds.Y + 7)
        End Using
    End Sub

    ''' <summary>
    ''' Draws the same samples as the division style list, so the cursor list shows identical lines
    ''' for indices 0 to 2.
    ''' </summary>
    Private Sub CB_CursorEstilo_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles CB_CursorEstilo.DrawItem
        Using lapiz As New Pen(Color.Black, 2)

            If e.Index = 0 Then
                lapiz.DashStyle = DashStyle.Solid
            ElseIf e.Index = 1 Then
                lapiz.DashStyle = DashStyle.Dash
            ElseIf e.Index = 2 Then
                lapiz.DashStyle = DashStyle.Dot
            Else
                Exit Sub
            End If
            e.DrawBackground()
            e.DrawFocusRectangle()
            e.Graphics.DrawLine(lapiz, e.Bounds.X + 5, e.Bounds.Y + 7, e.Bounds.X + 50, e.Bounds.Y + 7)
        End Using
    End Sub

    ''' <summary>
    ''' Draws the same samples again for the auxiliary cursor style list; the three handlers must be
    ''' changed together to keep the lists consistent.
    ''' </summary>
    Private Sub CB_CursorAuxEstilo_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles CB_CursorAuxEstilo.DrawItem
        Using lapiz As New Pen(Color.Black, 2)

            If e.Index = 0 Then
                lapiz.DashStyle = DashStyle.Solid
            ElseIf e.Index = 1 Then
                lapiz.DashStyle = DashStyle.Dash
            ElseIf e.Index = 2 Then
                lapiz.DashStyle = DashStyle.Dot
            Else
                Exit Sub
            End If
            e.DrawBackground()
            e.DrawFocusRectangle()
            e.Graphics.DrawLine(lapiz, e.Bounds.X + 5, e.Bounds.Y + 7, e.Bounds.X + 50, e.Bounds.Y + 7)
        End Using
    End Sub

    ''' <summary>
    ''' Closing without calling Aplicar discards every change made in the controls.
    ''' </summary>
    Private Sub B_Cancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        Me.Close()
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        ' Aplicar runs before DialogResult is set, so a caller that checks for OK after ShowDialog
        ' already sees the new values in Preferencias.
        Me.Aplicar()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Aplicar()
        'cursores
        Preferencias.ColorCursor = CtrlColor_ColorCursorPpal.Clr
        Preferencias.ColorCursorPpal = CtrlColor_ColorCursorPpal.Clr
        Preferencias.ColorCursorSecd = CtrlColor_ColorCursorAux.Clr

        'curvas
        Preferencias.ColorCurvas(0) = CtrlColor_Curva1.Clr
        Preferencias.ColorCurvas(1) = CtrlColor_Curva2.Clr
        Preferencias.ColorCurvas(2) = CtrlColor_Curva3.Clr
        Preferencias.ColorCurvas(3) = CtrlColor_Curva4.Clr
        Preferencias.ColorCurvas(4) = CtrlColor_Curva5.Clr
        Preferencias.ColorCurvas(5) = CtrlColor_Curva6.Clr
        Preferencias.ColorCurvas(6) = CtrlColor_Curva7.Clr
        Preferencias.ColorCurvas(7) = CtrlColor_Curva8.Clr
        Preferencias.ColorCurvas(8) = CtrlColor_Curva9.Clr
        Preferencias.ColorCurvas(9) = CtrlColor_Curva10.Clr

        'divisiones
        Preferencias.ColorDivisiones = CtrlColor_ColorDivisiones.Clr
        'ejes
        Preferencias.ColorEjes = CtrlColor_ColorEjes.Clr
        'FondoGrafico
        Preferencias.ColorFondo = CtrlColor_ColorFondo.Clr
        'FuenteGrafico
        Preferencias.ColorFuente = CtrlColor_ColorFuente.Clr

        'FondoGrafico
        Preferencias.ColorGrafico = CtrlColor_ColorFondoGraf.Clr
        'ColorSelector
        Preferencias.ColorSelector = CtrlColor_ColorSelec.Clr

        'seguridad
        Preferencias.ColorFondoPeligro = CtrlColor_ColorFondoPeligro.Clr
        Preferencias.ColorFondoAlarma = CtrlColor_ColorFondoAlarma.Clr
        Preferencias.ColorFondoFalla = CtrlColor_ColorFondoFalla.Clr
        Preferencias.ColorFondoNormal = CtrlColor_ColorFondoNormal.Clr

        Preferencias.ColorFuentePeligro = CtrlColor_ColorFuentePeligro.Clr
        Preferencias.ColorFuenteAlarma = CtrlColor_ColorFuenteAlarma.Clr
        Preferencias.ColorFuenteFalla = CtrlColor_ColorFuenteFalla.Clr
        Preferencias.ColorFuenteNormal = CtrlColor_ColorFuenteNormal.Clr

        'estilos
        Preferencias.EstiloCursor = setEstilo(CB_CursorEstilo.SelectedIndex)
        Preferencias.EstiloCursorAux = setEstilo(CB_CursorAuxEstilo.SelectedIndex)
        Preferencias.EstiloDivisiones = setEstilo(CB_EstiloDiv.SelectedIndex)
        ' NumericUpDown.Value is a Decimal. Convert.ToInt32 rounds any fractional part to the
        ' nearest integer, sending halves to the even neighbour, so 2.5 becomes 2.
        Preferencias.TrdDivisionesX = Convert.ToInt32(NUD_TendDivX.Value)
        Preferencias.TrdDivisionesY = Convert.ToInt32(NUD_TendDivY.Value)
    End Sub

    ''' <summary>
    ''' Inverse of the index mapping used in Load: 0 gives Solid, 1 gives Dash, 2 gives Dot. Any
    ''' other index, including -1 when nothing is selected, is saved as Solid.
    ''' </summary>
    Private Function setEstilo(ByVal stl As Integer) As DashStyle
        ' Only 1 and 2 are named here. Index 0 reaches Case Else and maps to Solid, as does every
        ' out-of-range index.
        Select Case stl
            Case 1
                Return Drawing2D.DashStyle.Dash
            Case 2
                Return Drawing2D.DashStyle.Dot
            Case Else
                Return Drawing2D.DashStyle.Solid
        End Select
    End Function
End Class
