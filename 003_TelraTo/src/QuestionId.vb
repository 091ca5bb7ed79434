''' <summary>
''' Clases estáticas que gestionan el identificador de las preguntas lanzadas
''' para esperar respuesta
''' </summary>
Public Class QuestionId
    Private Shared m_ID As Integer = 0
    ''' <summary>
    ''' This value lies above the wrap limit, so Next never returns it.
    ''' </summary>
    Public Const QIdAlarmas As Integer = 2000000100

    Public Shared Function [Next]() As Integer
        m_ID += 1
        ' Values run 1 to 2000000000, then 0, 1 and onward again.
        If m_ID > 2000000000 Then m_ID = 0
        Return m_ID
    End Function
End Class
