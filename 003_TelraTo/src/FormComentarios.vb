''' <summary>
''' Exposes the current text of TB_Comentarios to callers as read-only comments, read fresh on each
''' access.
''' </summary>
Public Class FormComentarios

    Public ReadOnly Property Comentarios() As String
        Get
            Return TB_Comentarios.Text
        End Get
    End Property

End Class
