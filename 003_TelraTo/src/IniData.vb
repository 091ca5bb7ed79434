Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO

Namespace DB

    ''' <summary>
    ''' Reads and writes one section of an INI file kept beside the program (a relative File is taken
    ''' from the program's folder). Sections and keys are matched without regard to case, as Windows
    ''' does. Every read opens the file again, so two IniData objects over one file see each other's
    ''' writes; a missing file, section or key gives the caller's default.
    ''' </summary>
    Public Class IniData

        ''' <summary>
        ''' Full path of the file. Path.Combine returns File unchanged when it is already rooted.
        ''' </summary>
        Private m_File As String
        ''' <summary>
        ''' Section name without brackets. It is read on every lookup, so changing Seccion redirects
        ''' all later reads and writes.
        ''' </summary>
        Private m_Seccion As String

        Public Sub New(ByVal File As String)
            m_File = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, File)
        End Sub

        Public Sub New(ByVal File As String, ByVal Seccion As String)
            Me.New(File)
            m_Seccion = Seccion
        End Sub

        Public Property Seccion() As String
            Get
                Return m_Seccion
            End Get
            Set(ByVal Value As String)
                m_Seccion = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the text after the first "=", trimmed. "Puerto = 502" gives "502", and "A=b=c"
        ''' gives "b=c".
        ''' </summary>
        Public Function GetStringValue(ByVal Key As String, ByVal ValorPorDefecto As String) As String
            Dim Lineas As List(Of String) = Leer()
            Dim Linea As Integer = BuscarClave(Lineas, Key)
            If Linea < 0 Then Return ValorPorDefecto
            Return Lineas(Linea).Substring(Lineas(Linea).IndexOf("="c) + 1).Trim()
        End Function

        Public Function GetIntValue(ByVal Key As String, ByVal ValorPorDefecto As Integer) As Integer
            Dim Valor As Integer
            ' A missing key passes "" to the parser, which fails and returns the default, as does
            ' any text that is not an integer. The invariant culture matches how SaveProp writes
            ' integers.
            If Integer.TryParse(GetStringValue(Key, ""), NumberStyles.Integer, CultureInfo.InvariantCulture, Valor) Then Return Valor
            Return ValorPorDefecto
        End Function

        Public Function GetSingleValue(ByVal Key As String, ByVal ValorPorDefecto As Single) As Single
            Dim Valor As Single
            ' Parsed with the invariant culture: "1.5" reads as 1.5, while "1,5" fails and returns
            ' the default.
            If Single.TryParse(GetStringValue(Key, ""), NumberStyles.Float, CultureInfo.InvariantCulture, Valor) Then Return Valor
            Return ValorPorDefecto
        End Function

        Public Function GetBoolValue(ByVal Key As String, ByVal ValorPorDefecto As Boolean) As Boolean
            Dim Valor As Boolean
            ' Boolean.TryParse accepts "True" or "False" in any case, which is what
            ' SaveProp(Boolean) writes.
            If Boolean.TryParse(GetStringValue(Key, ""), Valor) Then Return Valor
            Return ValorPorDefecto
        End Function

        Public Sub SaveProp(ByVal Key As String, ByVal Value As String)
            ' Every save reads the whole file, changes one line and writes the whole file back.
            Dim Lineas As List(Of String) = Leer()
            Dim Linea As Integer = BuscarClave(Lineas, Key)
            If Linea >= 0 Then
                ' The whole line is rewritten, so the key's stored casing and spacing take the
                ' form of the Key passed in.
                Lineas(Linea) = Key & "=" & Value
            Else
                Dim Inicio As Integer = BuscarSeccion(Lineas)
                ' A section that is not there is appended at the end of the file, followed by the
                ' key.
                If Inicio < 0 Then
                    Lineas.Add("[" & m_Seccion & "]")
                    Lineas.Add(Key & "=" & Value)
                Else
                    ' After the last non-blank line of the section.
                    Dim Fin As Integer = Inicio + 1
                    ' Fin stops at the next section header or at the end of the file.
                    Do While Fin < Lineas.Count AndAlso Not Lineas(Fin).TrimStart().StartsWith("[")
                        Fin += 1
                    Loop
                    ' Stepping back over trailing blank lines places the new key after the last
                    ' entry. For the lines "[A]", "x=1", "", "[B]", Fin goes to 3 and back to 2,
                    ' so "y=2" lands before the blank line.
                    Do While Fin > Inicio + 1 AndAlso Lineas(Fin - 1).Trim() = ""
                        Fin -= 1
                    Loop
                    Lineas.Insert(Fin, Key & "=" & Value)
                End If
            End If
            ' Creates the file if it does not exist, since Leer treated a missing file as empty.
            File.WriteAllLines(m_File, Lineas.ToArray())
        End Sub

        Public Sub SaveProp(ByVal Key As String, ByVal Value As Integer)
            SaveProp(Key, Value.ToString(CultureInfo.InvariantCulture))
        End Sub

        Public Sub SaveProp(ByVal Key As String, ByVal Value As Single)
            ' The "R" format round-trips, so GetSingleValue reads back exactly the same Single.
            SaveProp(Key, Value.ToString("R", CultureInfo.InvariantCulture))
        End Sub

        Public Sub SaveProp(ByVal Key As String, ByVal Value As Boolean)
            SaveProp(Key, Value.ToString())
        End Sub

        Private Function Leer() As List(Of String)
            ' A missing file reads as no lines, so every Get returns its default.
            If Not File.Exists(m_File) Then Return New List(Of String)
            Return New List(Of String)(File.ReadAllLines(m_File))
        End Function

        ''' <summary>Index of the line "[Seccion]", or -1.</summary>
        Private Function BuscarSeccion(ByVal Lineas As List(Of String)) As Integer
            For i As Integer = 0 To Lineas.Count - 1
                ' The line is trimmed and compared without regard to case, so "[seccion]" matches
                ' a Seccion of "Seccion".
                If String.Compare(Lineas(i).Trim(), "[" & m_Seccion & "]", True, CultureInfo.InvariantCulture) = 0 Then Return i
            Next
            Return -1
        End Function

        ''' <summary>Index of the line "Key=..." inside the section, or -1.</summary>
        Private Function BuscarClave(ByVal Lineas As List(Of String), ByVal Key As String) As Integer
            Dim i As Integer = BuscarSeccion(Lineas)
            If i < 0 Then Return -1
            ' The search ends at the next header, so a key of the same name in a later section is
            ' never matched.
            For i = i + 1 To Lineas.Count - 1
                Dim Linea As String = Lineas(i).Trim()
                If Linea.StartsWith("[") Then Exit For
                Dim Igual As Integer = Linea.IndexOf("="c)
                ' Igual > 0 skips lines that have no "=" or begin with one. The key part is
                ' trimmed and compared without regard to case.
                If Igual > 0 AndAlso String.Compare(Linea.Substring(0, Igual).Trim(), Key, True, CultureInfo.InvariantCulture) = 0 Then Return i
            Next
            Return -1
        End Function

    End Class

End Namespace
