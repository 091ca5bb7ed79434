' Shows a color swatch whose BackColor is the value behind Clr, and lets the user pick a new color
' from the button or by double-clicking the swatch. Both paths run CambiarColor, which raises
' OnColorChange only after a confirmed choice.
Imports System.ComponentModel
Public Class CtrlColor
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Event OnColorChange()

    Property Clr() As Color
        Get
            Clr = P_Muestra.BackColor
        End Get
        Set(ByVal Value As Color)
            P_Muestra.BackColor = Value
        End Set
    End Property

    <Localizable(True)> _
    Public Property TextoBoton() As String
        Get
            TextoBoton = B_CambiarColor.Text
        End Get
        Set(ByVal Value As String)
            B_CambiarColor.Text = Value
        End Set
    End Property

    Private Sub B_CambiarColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_CambiarColor.Click
        CambiarColor()
    End Sub

    Private Sub P_Muestra_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_Muestra.DoubleClick
        CambiarColor()
    End Sub
    ''' <summary>
    ''' Shared, so every CtrlColor instance reuses one dialog; it is seeded with this swatch's color
    ''' before each showing.
    ''' </summary>
    Private Shared m_FormColor As New Windows.Forms.ColorDialog
    Private Sub CambiarColor()
        m_FormColor.Color = P_Muestra.BackColor
        If m_FormColor.ShowDialog = DialogResult.OK Then
            P_Muestra.BackColor = m_FormColor.Color
            ' Cancelling leaves the color unchanged and raises nothing; setting Clr in code never
            ' raises this event either.
            RaiseEvent OnColorChange()
        End If
    End Sub

End Class
