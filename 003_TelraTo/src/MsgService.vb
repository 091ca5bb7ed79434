' Looks up message texts in the resources kept for this class. GetMsg returns the text for a
' message id and falls back to the id itself. The ShowMsg overloads build a message-box prompt by
' joining resource texts and fixed texts in argument order, and every box is captioned with
' AppName.
Option Explicit On
Option Strict On

Imports System.Resources
Imports System.Windows

''' <summary>
''' Acceso al sistema de mensajes
''' </summary>
''' <remarks></remarks>
Public Class MsgService
    ''' <summary>
    ''' Caption used for every message box that ShowMsg shows.
    ''' </summary>
    Private Shared AppName As String = "MAINTraq RealTime 13.0"
    ''' <summary>
    ''' A single shared lookup over the resources named after MsgService, used by all calls.
    ''' </summary>
    Private Shared resources As New Resources.ResourceManager(GetType(MsgService))

    'Muestra un mensaje. El mensaje puede ser vacio => ""
    Overloads Shared Function ShowMsg(ByVal MsgId As String, Optional ByVal Buttons As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly) As MsgBoxResult
        ' Comparing a String with = treats Nothing and "" alike, so both tests match the same
        ' input; an empty id shows a blank box with the chosen buttons.
        If MsgId = Nothing Or MsgId = "" Then Return MsgBox("", Buttons, AppName)
        Return MsgBox(resources.GetString(MsgId), Buttons, AppName)
    End Function
    ''' <summary>
    ''' From this overload on, buttons come as an Integer cast to MsgBoxStyle. An empty id adds
    ''' nothing, and an id with no resource makes GetString return Nothing, which also adds nothing,
    ''' unlike GetMsg, which returns the id.
    ''' </summary>
    Overloads Shared Function ShowMsg(ByVal MsgId1 As String, ByVal FixedText1 As String, Optional ByVal Buttons As Integer = 0) As MsgBoxResult
        Dim m1 As String

        If MsgId1 = Nothing Or MsgId1 = "" Then
            m1 = ""
        Else
            m1 = resources.GetString(MsgId1)
        End If
        Return MsgBox(m1 & FixedText1, CType(Buttons, MsgBoxStyle), AppName)
    End Function
    Overloads Shared Function ShowMsg(ByVal MsgId1 As String, ByVal FixedText1 As String, ByVal MsgId2 As String, Optional ByVal Buttons As Integer = 0) As MsgBoxResult
        Dim m1 As String
        Dim m2 As String

        If MsgId1 = Nothing Or MsgId1 = "" Then
            m1 = ""
        Else
            m1 = resources.GetString(MsgId1)
        End If
        If MsgId2 = Nothing Or MsgId2 = "" Then
            m2 = ""
        Else
            m2 = resources.GetString(MsgId2)
        End If
        Return MsgBox(m1 & FixedText1 & m2, CType(Buttons, MsgBoxStyle), AppName)
    End Function
    Overloads Shared Function ShowMsg(ByVal MsgId1 As String, ByVal FixedText1 As String, ByVal MsgId2 As String, ByVal FixedText2 As String, Optional ByVal Buttons As Integer = 0) As MsgBoxResult
        Dim m1 As String
        Dim m2 As String

        If MsgId1 = Nothing Or MsgId1 = "" Then
            m1 = ""
        Else
            m1 = resources.GetString(MsgId1)
        End If
        If MsgId2 = Nothing Or MsgId2 = "" Then
            m2 = ""
        Else
            m2 = resources.GetString(MsgId2)
        End If
        Return MsgBox(m1 & FixedText1 & m2 & FixedText2, CType(Buttons, MsgBoxStyle), AppName)
    End Function
    ''' <summary>
    ''' Pieces join strictly in argument order: text of MsgId1, FixedText1, text of MsgId2,
    ''' FixedText2, then text of MsgId3.
    ''' </summary>
    Overloads Shared Function ShowMsg(ByVal MsgId1 As String, ByVal FixedText1 As String, ByVal MsgId2 As String, ByVal FixedText2 As String, ByVal MsgId3 As String, Optional ByVal Buttons As Integer = 0) As MsgBoxResult
        Dim m1 As String
        Dim m2 As String
        Dim m3 As String

        If MsgId1 = Nothing Or MsgId1 = "" Then
            m1 = ""
        Else
            m1 = resources.GetString(MsgId1)
        End If
        If MsgId2 = Nothing Or MsgId2 = "" Then
            m2 = ""
        Else
            m2 = resources.GetString(MsgId2)
        End If
        If MsgId3 = Nothing Or MsgId3 = "" Then
            m3 = ""
        Else
            m3 = resources.GetString(MsgId3)
        End If
        Return MsgBox(m1 & FixedText1 & m2 & FixedText2 & m3, CType(Buttons, MsgBoxStyle), AppName)
    End Function

    'Devuelve un mensaje
    Shared Function GetMsg(ByVal MsgId As String) As String
        ' Ids that are Nothing or empty give "". An id with no resource, or an empty one, comes
        ' back unchanged, so GetMsg("ips") yields "ips" unless a resource of that name exists;
        ' SetItem passes unit labels through here.
        Dim s As String

        'Si el mnsaje es nothing devolvemos cadena vacia
        If MsgId Is Nothing OrElse MsgId.Length = 0 Then Return ""

        'Devolvemos mensaje
        s = resources.GetString(MsgId)

        'Si el mensaje no tiene Id de recurso asociado lo devolvemos tal cual
        If (s Is Nothing OrElse s.Length = 0) Then Return MsgId

        'Devolvemos el mensaje
        Return s
    End Function

End Class
