' Keeps the application's list of servers in memory and saves it to an INI file. The first use of
' ServidorService runs its shared constructor. That constructor asks ServidorData for the stored
' count and reads each numbered section into one shared ColeccionDeServidores. Callers get that
' same collection through Servidores and edit it in place, and the changes reach the file only
' when SaveServidores is called. ServidorData maps each Servidor to the keys of its own section
' and back, and encrypts the password when writing.
Imports System.Xml.Serialization
Imports System.ComponentModel

Public Class ServidorService
    Private Shared m_ServidorData As New ServidorData

    Private Shared m_Servidores As New ColeccionDeServidores

    ''' <summary>
    ''' Shared field initializers run before this body, so both m_ServidorData and m_Servidores
    ''' already exist when the loop starts reading.
    ''' </summary>
    Shared Sub New()
        Dim I As Int32
        ' With Cantidad 3, indexes 0 to 2 load the sections SERVIDOR#1 to SERVIDOR#3. A missing or
        ' zero count leaves the list empty.
        For I = 0 To m_ServidorData.GetCantidadDeServidores - 1
            m_Servidores.Add(m_ServidorData.GetServidor(I))
        Next
    End Sub

    ''' <summary>
    ''' Returns the live shared collection itself, so additions, removals and edits made by any
    ''' caller are seen by all callers, and they are written to the file only by SaveServidores.
    ''' </summary>
    Public Shared ReadOnly Property Servidores() As ColeccionDeServidores
        Get
            Return m_Servidores
        End Get
    End Property

    Public Shared Sub SaveServidores()
        ' The count is written first so a later load reads exactly the sections rewritten below.
        ' Each server goes to the section that matches its current position, so reordering the
        ' list renumbers the sections.
        m_ServidorData.SetCantidadDeServidores(m_Servidores.Count)
        Dim I As Int32
        For I = 0 To m_Servidores.Count - 1
            m_ServidorData.SetServidor(m_Servidores(I), I)
        Next
    End Sub

    Public Shared Function GetSerividor(ByVal Nombre As String) As Servidor
        ' Searches in list order. If several servers share a name, the first match wins, and
        ' Nothing is returned when none matches, so callers must check for it.
        For Each S As Servidor In m_Servidores
            If S.Nombre = Nombre Then
                Return S
            End If
        Next
        Return Nothing
    End Function

End Class


''' <summary>
''' Reads and writes the server list in TelraTo.ini. The Ini object keeps one current section,
''' so every method sets Seccion before touching any key.
''' </summary>
Public Class ServidorData
    Private Ini As New IniData("TelraTo.ini")

    Public Function GetCantidadDeServidores() As Integer
        Ini.Seccion = "SERVIDORES"
        ' Defaults to 0 when the key is absent, so a file with no SERVIDORES section yields no
        ' servers.
        Return Ini.GetIntValue("Cantidad", 0)
    End Function

    Public Sub SetCantidadDeServidores(ByVal Cantidad As Integer)
        Ini.Seccion = "SERVIDORES"
        Ini.SaveProp("Cantidad", Cantidad)
    End Sub

    Public Function GetServidor(ByVal Index As Integer) As Servidor
        ' Sections are numbered from 1, so Index 0 reads SERVIDOR#1.
        Ini.Seccion = "SERVIDOR#" & (Index + 1).ToString

        Dim S As Servidor = New Servidor

        S.Usuario = Ini.GetStringValue("Usuario", "")
        ' Decrypted here, so the Servidor carries the usable password in memory and only
        ' ServidorData deals with the stored form.
        S.Password = Desproteger(Ini.GetStringValue("Password", ""))
        ' A missing name falls back to the section's own label, for example Servidor#2 for Index
        ' 1, so every loaded server has a name that GetSerividor can find.
        S.Nombre = Ini.GetStringValue("Nombre", "Servidor#" & (Index + 1).ToString)
        S.Detalle = Ini.GetStringValue("Detalle", "")
        S.HostName = Ini.GetStringValue("HostName", "localhost")
        ' Without stored keys, a server points to localhost on port 2500.
        S.HostPort = Ini.GetIntValue("HostPort", 2500)
        S.GrupoInicialEnable = Ini.GetBoolValue("GrupoInicialEnable", False)
        S.GrupoInicialNombre = Ini.GetStringValue("GrupoInicialNombre", "")
        S.MaquinaInicialEnable = Ini.GetBoolValue("MaquinaInicialEnable", False)
        S.MaquinaInicialNombre = Ini.GetStringValue("MaquinaInicialNombre", "")

        Return S
    End Function

    Public Sub SetServidor(ByVal S As Servidor, ByVal Index As Integer)
        Ini.Seccion = "SERVIDOR#" & (Index + 1).ToString
        Ini.SaveProp("Usuario", S.Usuario)
        ' Whatever is held in memory is encrypted on every save. This includes a plain password
        ' taken from a hand-edited file, which is therefore stored in encrypted form from the next
        ' save on.
        Ini.SaveProp("Password", Proteger(S.Password))
        Ini.SaveProp("Nombre", S.Nombre)
        Ini.SaveProp("Detalle", S.Detalle)
        Ini.SaveProp("HostName", S.HostName)
        Ini.SaveProp("HostPort", S.HostPort)
        Ini.SaveProp("GrupoInicialEnable", S.GrupoInicialEnable)
        Ini.SaveProp("GrupoInicialNombre", S.GrupoInicialNombre)
        Ini.SaveProp("MaquinaInicialEnable", S.MaquinaInicialEnable)
        Ini.SaveProp("MaquinaInicialNombre", S.MaquinaInicialNombre)
    End Sub

    ''' <summary>
    ''' The password is stored encrypted for the current user (DPAPI), in Base64. A value that is
    ''' no such encryption, as in a file written by hand, is read as the plain password.
    ''' </summary>
    Private Shared Function Proteger(ByVal Password As String) As String
        Return Convert.ToBase64String(Security.Cryptography.ProtectedData.Protect(Text.Encoding.UTF8.GetBytes(Password), Nothing, Security.Cryptography.DataProtectionScope.CurrentUser))
    End Function

    Private Shared Function Desproteger(ByVal Valor As String) As String
        Try
            ' Any failure lands in the Catch and returns the stored text unchanged. This covers
            ' text that is not Base64 and data protected under another Windows account, since
            ' CurrentUser scope only decrypts for the account that encrypted it.
            Return Text.Encoding.UTF8.GetString(Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(Valor), Nothing, Security.Cryptography.DataProtectionScope.CurrentUser))
        Catch ex As Exception
            Return Valor
        End Try
    End Function

End Class


''' <summary>
''' Typed wrapper over CollectionBase. Serializable allows the collection and its Servidor items to
''' pass through .NET serialization.
''' </summary>
<Serializable()> _
Public Class ColeccionDeServidores
    Inherits CollectionBase

    Public Sub New()

    End Sub

    Default Public Property Item(ByVal index As Int32) As Servidor
        Get
            Return CType(List(index), Servidor)
        End Get

        Set(ByVal Value As Servidor)
            List(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As Servidor) As Int32
        Return List.Add(value)
    End Function

    ''' <summary>
    ''' IndexOf, Contains and Remove rely on Equals, which Servidor does not override. They
    ''' therefore match only the same instance, never a separate object with equal values.
    ''' </summary>
    Public Function IndexOf(ByVal value As Servidor) As Int32
        Return List.IndexOf(value)
    End Function

    Public Sub Insert(ByVal index As Int32, ByVal value As Servidor)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As Servidor)
        List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As Servidor) As Boolean
        Return List.Contains(value)
    End Function

    Protected Overrides Sub OnInsert(ByVal index As Int32, _
                                         ByVal value As Object)
        If Not TypeOf value Is Servidor Then
            Throw New ArgumentException _
                ("Insert: El Valor debe ser del Tipo Servidor", "value")
        End If
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Int32, _
                                     ByVal value As Object)
        If Not TypeOf value Is Servidor Then
            Throw New ArgumentException _
                ("Remove: El Valor debe ser del Tipo Servidor", "value")
        End If
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Int32, _
                                  ByVal oldValue As Object, _
                                  ByVal newValue As Object)
        If Not TypeOf newValue Is Servidor Then
            Throw New ArgumentException _
                ("Set: El Valor debe ser del Tipo Servidor", "value")
        End If
    End Sub

    ''' <summary>
    ''' CollectionBase calls this before every insert, remove and set. So Nothing or any object that
    ''' is not a Servidor raises ArgumentException before the list changes.
    ''' </summary>
    Protected Overrides Sub OnValidate(ByVal value As Object)
        If Not TypeOf value Is Servidor Then
            Throw New ArgumentException _
                ("Validate: El Valor debe ser del Tipo Servidor", "value")
        End If
    End Sub

End Class

''' <summary>
''' Plain data holder for one server's connection settings. No property checks its value, and once
''' loaded through ServidorData, Password holds the decrypted text.
''' </summary>
<Serializable()> _
Public Class Servidor
    Private m_Usuario As String
    Private m_Password As String
    Private m_Nombre As String
    Private m_Detalle As String
    Private m_HostName As String
    Private m_HostPort As Integer
    ''' <summary>
    ''' Each Enable flag pairs with a Nombre field. Flag and name are stored and loaded
    ''' independently, and nothing checks that a name is set when its flag is on.
    ''' </summary>
    Private m_MaquinaInicialEnable As Boolean

    Private m_MaquinaInicialNombre As String
    Private m_GrupoInicialEnable As Boolean
    Private m_GrupoInicialNombre As String

    Public Property Usuario() As String
        Get
            Return m_Usuario
        End Get
        Set(ByVal value As String)
            m_Usuario = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return m_Password
        End Get
        Set(ByVal value As String)
            m_Password = value
        End Set
    End Property

    Public Property Nombre() As String
        Get
            Return m_Nombre
        End Get
        Set(ByVal value As String)
            m_Nombre = value
        End Set
    End Property

    Public Property Detalle() As String
        Get
            Return m_Detalle
        End Get
        Set(ByVal value As String)
            m_Detalle = value
        End Set
    End Property

    Public Property HostName() As String
        Get
            Return m_HostName
        End Get
        Set(ByVal value As String)
            m_HostName = value
        End Set
    End Property

    Public Property HostPort() As Integer
        Get
            Return m_HostPort
        End Get
        Set(ByVal value As Integer)
            m_HostPort = value
        End Set
    End Property

    Public Property MaquinaInicialEnable() As Boolean
        Get
            Return m_MaquinaInicialEnable
        End Get
        Set(ByVal Value As Boolean)
            m_MaquinaInicialEnable = Value
        End Set
    End Property

    Public Property MaquinaInicialNombre() As String
        Get
            Return m_MaquinaInicialNombre
        End Get
        Set(ByVal Value As String)
            m_MaquinaInicialNombre = Value
        End Set
    End Property

    Public Property GrupoInicialEnable() As Boolean
        Get
            Return m_GrupoInicialEnable
        End Get
        Set(ByVal Value As Boolean)
            m_GrupoInicialEnable = Value
        End Set
    End Property

    Public Property GrupoInicialNombre() As String
        Get
            Return m_GrupoInicialNombre
        End Get
        Set(ByVal Value As String)
            m_GrupoInicialNombre = Value
        End Set
    End Property
End Class
