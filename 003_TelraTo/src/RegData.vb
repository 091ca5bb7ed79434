' Reads and writes typed values under one subkey of the current user's registry, converting
' colors, fonts and line styles to integers or text and back. A caller opens a subkey with
' OpenForRead or OpenForWrite, which stores the handle in m_rk, then calls SaveReg or the Get
' functions, then Close. Each accessor catches its own exceptions: reads fall back to the default
' they are given and writes are dropped, so calls without a successful open, or after Close, give
' defaults or do nothing.
Imports Microsoft.Win32
Imports System.Globalization

Public Class RegData

    ''' <summary>
    ''' The only state; every accessor acts on whatever key this holds, and Close sets it back to
    ''' Nothing.
    ''' </summary>
    Private m_rk As Microsoft.Win32.RegistryKey

#Region "Funciones de conversión"
    ''' <summary>
    '''	Conversión de un estilo de dibujo a su representación como cadena
    ''' </summary>
    ''' <returns>Valor textual</returns>
    ''' <remarks>
    '''		VELDERIA 065-12/6/2001
    ''' </remarks>
    Private Shared Function StyleToString(ByVal Valor As System.Drawing.Drawing2D.DashStyle) As String
        ' Only three styles have names; any other, such as DashDot, becomes an empty string, which
        ' StringToStyle maps to its caller's default.
        If Valor = System.Drawing.Drawing2D.DashStyle.Dash Then
            Return "Rayas"
        ElseIf Valor = System.Drawing.Drawing2D.DashStyle.Dot Then
            Return "Puntos"
        ElseIf Valor = System.Drawing.Drawing2D.DashStyle.Solid Then
            Return "Solido"
        Else
            Return ""
        End If
    End Function
	''' <summary>
	'''	Conversión de una cadena a un estilo de dibujo
	''' </summary>
	''' <returns>Un estilo de dibujo</returns>
	''' <remarks>
	'''		VELDERIA 065-12/6/2001
	''' </remarks>
	Private Shared Function StringToStyle(ByVal Valor As String, _
					ByVal Defecto As System.Drawing.Drawing2D.DashStyle) As System.Drawing.Drawing2D.DashStyle
        If Valor = "Rayas" Then
            Return System.Drawing.Drawing2D.DashStyle.Dash
        ElseIf Valor = "Puntos" Then
            Return System.Drawing.Drawing2D.DashStyle.Dot
        ElseIf Valor = "Solido" Then
            Return System.Drawing.Drawing2D.DashStyle.Solid
        Else
            Return Defecto
        End If
    End Function
	''' <summary>
	'''	Conversión de un Font a su representación como cadena
	''' </summary>
	''' <remarks>
	'''	VELDERIA 072-13/6/2001: Conversión de tamaños
	''' </remarks>
    Private Shared Function FontToString(ByVal Valor As System.Drawing.Font) As String
        ' Size uses the round-trip format with invariant culture, so the separator is always a dot
        ' and the value parses back exactly; Style is the integer of the FontStyle flags. Example:
        ' Arial 10.5 bold italic gives Name=Arial;Size=10.5;Style=3.
        Return "Name=" & Valor.Name & ";Size=" & Valor.Size.ToString("r", System.Globalization.NumberFormatInfo.InvariantInfo) & ";Style=" & CInt(Valor.Style).ToString()
    End Function
	''' <summary>
	'''	Conversión de una cadena a un objeto Font
	''' </summary>
	''' <remarks>
	'''		VELDERIA 072-13/6/2001: Conversión de tamaños
	''' </remarks>
    Private Shared Function StringToFont(ByVal Valor As String, ByVal defecto As System.Drawing.Font) As System.Drawing.Font
        Try
            Dim Lista() As String

            ' An empty string, which GetFontValue passes for a missing entry, yields one empty
            ' part that matches no key, so the result is a new Font with the default's name, size
            ' and style.
            Lista = Valor.Split(";"c)
            If Lista Is Nothing Then Return defecto

            Dim fname As String = defecto.Name
            Dim fsize As Single = defecto.Size
            Dim fstyle As FontStyle = defecto.Style

            ' Parts are read in order and unknown ones are ignored, so a repeated key overrides an
            ' earlier one; a name containing a semicolon is cut at it.
            For Each s As String In Lista
                If s.StartsWith("Name=") Then
                    fname = s.Substring(5)
                ElseIf s.StartsWith("Size=") Then
                    fsize = Convert.ToSingle(s.Substring(5), System.Globalization.NumberFormatInfo.InvariantInfo)
                ElseIf s.StartsWith("Style=") Then
                    fstyle = CType(CInt(s.Substring(6)), FontStyle)
                End If
            Next

            Return New System.Drawing.Font(fname, fsize, fstyle)
        Catch ex As System.Exception
        End Try
        ' Reached when a size or style fails to parse or the Font constructor rejects the values.
        Return defecto
    End Function
#End Region

    Public Function OpenForWrite(ByVal Seccion As String) As Boolean
        Try
            m_rk = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Seccion)
            If m_rk Is Nothing Then Return False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function OpenForRead(ByVal Seccion As String) As Boolean
        Try
            ' Opened read-only, and Nothing when the key is missing; SetValue on this handle
            ' throws, which SaveReg swallows.
            m_rk = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Seccion)
            If m_rk Is Nothing Then Return False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub Close()
        Try
            m_rk.Close()
        Catch ex As Exception
        End Try
        m_rk = Nothing
    End Sub

    Public Sub SaveReg(ByVal Entrada As String, ByVal Valor As Integer)
        Try
            m_rk.SetValue(Entrada, Valor)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SaveReg(ByVal Entrada As String, ByVal Valor As System.Drawing.Color)
        Try
            ' ToArgb packs alpha, red, green and blue into one signed Integer: opaque red,
            ' &HFFFF0000, is stored as -65536.
            m_rk.SetValue(Entrada, Valor.ToArgb())
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SaveReg(ByVal Entrada As String, ByVal Valor As System.Drawing.Font)
        Try
            m_rk.SetValue(Entrada, FontToString(Valor))
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SaveReg(ByVal Entrada As String, ByVal Valor As System.Drawing.Drawing2D.DashStyle)
        Try
            m_rk.SetValue(Entrada, StyleToString(Valor))
        Catch ex As Exception
        End Try
    End Sub

    Public Function GetIntValue(ByVal Entrada As String, ByVal ValorPorDefecto As Integer) As Integer
        Try
            ' An absent entry returns the default straight from GetValue; data CType cannot
            ' convert throws and also gives the default.
            Return CType(m_rk.GetValue(Entrada, ValorPorDefecto), Integer)
        Catch ex As Exception
            Return ValorPorDefecto
        End Try
    End Function

    Public Function GetColorValue(ByVal Entrada As String, ByVal ValorPorDefecto As System.Drawing.Color) As System.Drawing.Color
        Try
            ' Val parses the stored value's text and CInt turns the Double back into an ARGB
            ' integer, so -65536 reads back as opaque red. Text with no leading number gives 0, a
            ' fully transparent black.
            Return System.Drawing.Color.FromArgb(CInt(Val(m_rk.GetValue(Entrada, ValorPorDefecto.ToArgb()))))
        Catch ex As Exception
            Return ValorPorDefecto
        End Try
    End Function

    Public Function GetFontValue(ByVal Entrada As String, ByVal ValorPorDefecto As System.Drawing.Font) As System.Drawing.Font
        Try
            ' A missing entry reads as an empty string, which StringToFont turns into a new Font
            ' with the default's properties.
            Return StringToFont(CType(m_rk.GetValue(Entrada, ""), String), ValorPorDefecto)
        Catch ex As Exception
            Return ValorPorDefecto
        End Try
    End Function
    Public Function GetStyleValue(ByVal Entrada As String, ByVal ValorPorDefecto As System.Drawing.Drawing2D.DashStyle) As System.Drawing.Drawing2D.DashStyle
        Try
            Return StringToStyle(CType(m_rk.GetValue(Entrada, ""), String), ValorPorDefecto)
        Catch ex As Exception
            Return ValorPorDefecto
        End Try
    End Function
End Class
