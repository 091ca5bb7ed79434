Public Class ComboBoxEx
    Inherits System.Windows.Forms.ComboBox

#Region "Declarations"
    Const SW_HIDE As Integer = 0
    Const WM_CTLCOLORLISTBOX As Integer = 308
    Private FocusOnMouseLeave As Boolean = False
    Private FocusOnVisibleChanged As Boolean = False
    Private IsDroppingDown As Boolean = False
    Private Declare Function ShowWindow Lib "user32" Alias _
        "ShowWindow" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Integer
#End Region

#Region " Functions"

    ''' <summary>
    ''' LParam of WM_CTLCOLORLISTBOX is the native list's window handle; hiding it here leaves the
    ''' panel as the only drop-down.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_CTLCOLORLISTBOX Then
            ' Prevent the list window from ever appearing.
            ShowWindow(m.LParam, SW_HIDE)
        End If

        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' MyBase.OnDropDown is not called, so handlers of the DropDown event never run.
    ''' </summary>
    Protected Overrides Sub OnDropDown(ByVal e As System.EventArgs)
        If Me.DroppedDown = False Then
            Me.DroppedDown = True
        End If
    End Sub

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        MyBase.OnClick(e)
        ' If There is a dropped panel or listbox,hide it and set the focus to 
        ' the form so when the panel or listbox is re-displayed, then Keydown, 
        ' MouseHover and MouseLeave events will fire. If we don't hide it the 
        ' Keydown, MouseHover and MouseLeave event will not fire again once the 
        ' controls are dropped down.
        If Me.DroppedDown Then
            Me.DroppedDown = False
            Me.Focus()
            Me.FindForm.Focus()
            Me.Focus()
        End If

    End Sub

    ''' <summary>
    ''' MyBase.OnKeyDown is not called, so KeyDown handlers on this control get no keys.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Prevents the ComboBox from intercepting certain keys if we are navigating around a dropped panel or listbox.
        ' Hide the ComboBox dropdown and show the dropped panel or Listbox
        ' when the ctrl+up/down Key is pressed.
        If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
            ' An exact match: Ctrl+Shift+Up or Down does not open the panel.
            If e.Modifiers = Keys.Control Then
                e.Handled = True
                Me.DroppedDown = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Focus moving from the panel back to this box keeps the panel open.
    ''' </summary>
    Private Sub m_Panel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Panel.Leave
        If Not Me.Focused Then
            Me.DroppedDown = False
        End If
    End Sub

    Private Sub m_Panel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Panel.MouseLeave
        If FocusOnMouseLeave Then
            FocusOnMouseLeave = False
            Me.Focus()
            Me.FindForm.Focus()
            Me.Focus()
        End If

    End Sub

    Private Sub m_Panel_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Panel.VisibleChanged
        If FocusOnVisibleChanged Then
            FocusOnVisibleChanged = False
            Me.Focus()
            Me.FindForm.Focus()
            Me.Focus()
        End If
    End Sub

    Private Sub m_Panel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles m_Panel.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) OrElse e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            ' Set before hiding, so the VisibleChanged handler returns focus to the box.
            FocusOnVisibleChanged = True
            Me.DroppedDown = False
        End If

    End Sub

    Private Sub m_Panel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_Panel.KeyDown
        If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
            If e.Modifiers = Keys.Control Then
                e.Handled = True
                FocusOnVisibleChanged = True
                Me.DroppedDown = False
            End If
        End If

    End Sub

#End Region

#Region " Public Properties Not Available In The standard Control"

    Private WithEvents m_Panel As System.Windows.Forms.Control

    Public Property Panel() As System.Windows.Forms.Control
        Get
            Panel = m_Panel
        End Get
        Set(ByVal Value As System.Windows.Forms.Control)
            m_Panel = Value
        End Set
    End Property

    ''' <summary>
    ''' Hides the base DroppedDown: code holding a plain ComboBox reference reaches the native one.
    ''' Panel must be assigned first.
    ''' </summary>
    Public Property DroppedDown() As Boolean
        Get
            DroppedDown = m_Panel.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' Showing, hiding and focusing the panel fire its Leave and VisibleChanged handlers,
            ' which set DroppedDown again; the flag turns those nested calls into no-ops.
            If IsDroppingDown Then Exit Property
            IsDroppingDown = True
            If Value Then
                If m_Panel.Visible = False Then
                    m_Panel.Show()
                    ' Focusing the box before the panel makes the panel's keys, such as Enter,
                    ' Escape and Ctrl+Up or Down, reach its handlers.
                    Me.Focus()
                    m_Panel.Focus()
                End If
            Else
                If m_Panel.Visible Then
                    m_Panel.Hide()
                End If
            End If
            IsDroppingDown = False
        End Set
    End Property

#End Region

End Class
