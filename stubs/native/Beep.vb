' Stand-in for one member of Microsoft.VisualBasic, Interaction.Beep, which Mono's runtime leaves
' empty. As on Windows, it plays the default system sound through user32's MessageBeep, which
' App.config maps to libwin32stub.so (win32_stub.c) under Mono. TelraTo.vbproj compiles this file
' into the TelraTo namespace, so the program's own Beep() calls resolve here before the import.
Friend Module BeepStandIn

    Private Declare Function MessageBeep Lib "user32" (ByVal uType As Integer) As Integer

    Public Sub Beep()
        MessageBeep(0)
    End Sub

End Module
