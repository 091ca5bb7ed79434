''' <summary>
''' A UserControl with a header bar docked on top: a title on the left, an optional text on the
''' right and the picture of a close cross (PB_Cruz, and PB_CruzPushed for its pressed look).
''' Tendencias inherits it; its designer sizes these parts.
''' </summary>
Public Class PanelConCruz
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Declared Friend so Tendencias and its designer, in the same assembly, can size and style
    ''' these parts.
    ''' </summary>
    Friend P_Header As New System.Windows.Forms.Panel
    Friend L_Header As New System.Windows.Forms.Label
    Friend L_HeaderRightText As New System.Windows.Forms.Label
    Friend PB_Cruz As New System.Windows.Forms.PictureBox
    Friend PB_CruzPushed As New System.Windows.Forms.PictureBox

    Public Sub New()
        MyBase.New()
        ' The label is added first, so the other header parts take their right-docked space before
        ' it, and it fills whatever width is left.
        L_Header.Dock = DockStyle.Fill
        L_Header.TextAlign = ContentAlignment.MiddleLeft
        L_HeaderRightText.Dock = DockStyle.Right
        L_HeaderRightText.TextAlign = ContentAlignment.MiddleRight
        PB_Cruz.Dock = DockStyle.Right
        PB_CruzPushed.Dock = DockStyle.Right
        ' Only the plain cross shows at first. The pressed picture stays hidden until something
        ' makes it visible.
        PB_CruzPushed.Visible = False
        ' Docked to the top, so the header spans the control's full width and other content sits
        ' below it.
        P_Header.Dock = DockStyle.Top
        P_Header.Controls.AddRange(New Control() {L_Header, L_HeaderRightText, PB_Cruz, PB_CruzPushed})
        Me.Controls.Add(P_Header)
    End Sub

    Public Property CruzVisible() As Boolean
        Get
            Return PB_Cruz.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' Affects only PB_Cruz. The visibility of PB_CruzPushed is left as it was.
            PB_Cruz.Visible = Value
        End Set
    End Property

    Public Property HeaderVisible() As Boolean
        Get
            Return P_Header.Visible
        End Get
        Set(ByVal Value As Boolean)
            P_Header.Visible = Value
        End Set
    End Property

    Public Property HeaderRightVisible() As Boolean
        Get
            Return L_HeaderRightText.Visible
        End Get
        Set(ByVal Value As Boolean)
            L_HeaderRightText.Visible = Value
        End Set
    End Property

    Public Property HeaderText() As String
        Get
            Return L_Header.Text
        End Get
        Set(ByVal Value As String)
            L_Header.Text = Value
        End Set
    End Property

    Public Property HeaderRightText() As String
        Get
            Return L_HeaderRightText.Text
        End Get
        Set(ByVal Value As String)
            L_HeaderRightText.Text = Value
        End Set
    End Property

    Public Property HeaderSize() As Size
        Get
            Return P_Header.Size
        End Get
        Set(ByVal Value As Size)
            ' Because the panel is docked to the top, the width follows the control, so in
            ' practice only the height set here takes effect.
            P_Header.Size = Value
        End Set
    End Property
End Class
