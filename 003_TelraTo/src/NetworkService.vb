''' <summary>A machine found on the network: its name (\\HOST) and a comment.</summary>
Public Class NetworkItem
    ''' <summary>
    ''' Holds the name with the "\\" prefix that Agregar adds.
    ''' </summary>
    Private m_Name As String
    Private m_Comment As String

    Public Sub New(ByVal Name As String, ByVal Comment As String)
        m_Name = Name
        m_Comment = Comment
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return m_Name
        End Get
    End Property

    Public ReadOnly Property Comment() As String
        Get
            Return m_Comment
        End Get
    End Property
End Class

''' <summary>
''' Built on CollectionBase, whose protected List holds the items. Add accepts only NetworkItem.
''' </summary>
Public Class CollectionOfNetworkItems
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal Item As NetworkItem)
        List.Add(Item)
    End Sub
End Class

''' <summary>
''' Finds the machines this one knows by name: itself and those named in the system's hosts file.
''' </summary>
Public Class NetworkService
    Private m_Items As New CollectionOfNetworkItems

    Public ReadOnly Property NetworkItems() As CollectionOfNetworkItems
        Get
            Return m_Items
        End Get
    End Property

    ''' <summary>Fills NetworkItems; False when nothing could be read.</summary>
    Public Function GetNetwork() As Boolean
        ' Clearing first means repeated calls replace the list rather than grow it.
        m_Items.Clear()
        ' Names are stored upper-cased, so a name that differs only in case is added once.
        Dim Vistos As New System.Collections.Specialized.StringCollection
        ' The local machine goes in first, with an empty comment.
        Agregar(Vistos, Environment.MachineName, "")
        Dim Hosts As String = If(Environment.OSVersion.Platform = PlatformID.Win32NT, _
            IO.Path.Combine(Environment.SystemDirectory, "drivers\etc\hosts"), "/etc/hosts")
        If IO.File.Exists(Hosts) Then
            For Each Linea As String In IO.File.ReadAllLines(Hosts)
                ' The text after "#" is dropped and the rest is split on spaces and tabs.
                ' Partes(0) is the address and each name after it becomes an item with that
                ' address as its comment. A blank line or a line with only an address adds
                ' nothing.
                Dim Partes() As String = Linea.Split("#"c)(0).Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                For i As Integer = 1 To Partes.Length - 1
                    Agregar(Vistos, Partes(i), Partes(0))
                Next
            Next
        End If
        Return m_Items.Count > 0
    End Function

    Private Sub Agregar(ByVal Vistos As System.Collections.Specialized.StringCollection, ByVal Nombre As String, ByVal Comentario As String)
        ' The first occurrence wins, so a later hosts line cannot replace the comment of a name
        ' already seen.
        If Vistos.Contains(Nombre.ToUpperInvariant()) Then Return
        Vistos.Add(Nombre.ToUpperInvariant())
        m_Items.Add(New NetworkItem("\\" & Nombre, Comentario))
    End Sub
End Class
