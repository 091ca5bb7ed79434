''' <summary>
''' Formats a decimal reading as text with fewer decimals as it grows, never more than Decimales, or
''' returns a dash placeholder when Estado is false.
''' </summary>
Public Class TextoService

    Public Shared Function ValorToString(ByVal Value As Decimal _
                                             , ByVal Estado As Boolean _
                                             , ByVal Decimales As Integer) As String

        If Estado Then

            ' Limits sit just below rounding edges, so 999.96 prints "1000", not "1000.0";
            ' Decimales caps precision, so 5 with Decimales 1 gives "5.0".
            If Value >= 999.95D Or Decimales = 0 Then
                Return (Value.ToString("F0"))
            ElseIf Value >= 99.995D Or Decimales = 1 Then
                Return (Value.ToString("F1"))
            ElseIf Value >= 9.9995D Or Decimales = 2 Then
                Return (Value.ToString("F2"))
            Else
                Return (Value.ToString("F3"))
            End If

        Else
            Return "----"
        End If

    End Function


End Class
