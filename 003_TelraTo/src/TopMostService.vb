Option Explicit On
Option Strict On


Public Class TopMostService

    'Funciones de Windows para activar y desactivar la propiedad topmost del programa
    Public Declare Function SetWindowPos Lib "User32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean
    ''' <summary>
    ''' HWND_TOPMOST places the window above all non-topmost windows. NOMOVE and NOSIZE make the
    ''' zero position and size arguments ignored.
    ''' </summary>
    Private Const HWND_TOPMOST As Integer = -1
    Private Const SWP_NOMOVE As Integer = &H2
    Private Const SWP_NOSIZE As Integer = &H1
    Private Const SWP_FRAMECHANGED As Integer = &H20

    'Valor de Topmost del programa
    Private Shared m_AppTopMost As Boolean

    'Obtiene o establece el estado topmost del programa
    Shared Property TopMostEnable() As Boolean
        Get
            Return m_AppTopMost
        End Get
        Set(ByVal Value As Boolean)
            m_AppTopMost = Value
        End Set
    End Property

    'Pone un formulario a tropmost
    Shared Sub SetTopMost(ByVal f As Form)
        ' Does nothing while disabled. Turning the flag off does not lower windows already made
        ' topmost.
        If m_AppTopMost Then SetWindowPos(f.Handle, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOMOVE Or SWP_NOSIZE Or SWP_FRAMECHANGED)
    End Sub

End Class
