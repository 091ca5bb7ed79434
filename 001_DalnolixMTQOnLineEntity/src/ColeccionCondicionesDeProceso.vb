''' <summary>
''' Typed list of the CondicionDeProceso subclasses, built on CollectionBase. The typed members pass
''' the work to the base List. The four overridden hooks reject any object that is not a
''' CondicionDeProceso, which covers callers that go through the IList interface and bypass the
''' typed signatures. Order is insertion order, and duplicates are kept.
''' </summary>
<Serializable()> _
Public Class ColeccionCondicionesDeProceso
    Inherits CollectionBase

    Default Public Property Item(ByVal index As Integer) As CondicionDeProceso
        Get
            Return CType(List(index), CondicionDeProceso)
        End Get
        Set(ByVal value As CondicionDeProceso)
            List(index) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the new entry's index, equal to the Count from before the add.
    ''' </summary>
    Public Function Add(ByVal value As CondicionDeProceso) As Integer
        Return (List.Add(value))
    End Function

    Public Function IndexOf(ByVal value As CondicionDeProceso) As Integer
        Return (List.IndexOf(value))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As CondicionDeProceso)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As CondicionDeProceso)
        List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As CondicionDeProceso) As Boolean
        ' If value is not of type CondicionDeProceso, this will return false.
        Return (List.Contains(value))
    End Function

    ''' <summary>
    ''' The base list calls OnValidate before this hook, so a wrong type or Nothing is already
    ''' rejected with the Validate message.
    ''' </summary>
    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
        If Not TypeOf value Is CondicionDeProceso Then
            Throw New ArgumentException( _
                "Insert: El Valor debe ser del Tipo CondicionDeProceso", _
                "value")
        End If
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
        If Not TypeOf value Is CondicionDeProceso Then
            Throw New ArgumentException( _
                "Remove: El Valor debe ser del Tipo CondicionDeProceso", _
                "value")
        End If
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        If Not TypeOf newValue Is CondicionDeProceso Then
            Throw New ArgumentException( _
                "Set: El Valor debe ser del Tipo CondicionDeProceso", _
                "value")
        End If
    End Sub

    ''' <summary>
    ''' CollectionBase calls this before every add, insert, set and remove, but not for Contains or
    ''' IndexOf. A Nothing value fails the TypeOf test and raises ArgumentException, not the base
    ''' ArgumentNullException.
    ''' </summary>
    Protected Overrides Sub OnValidate(ByVal value As Object)
        If Not TypeOf value Is CondicionDeProceso Then
            Throw New ArgumentException( _
                "Validate: El Valor debe ser del Tipo CondicionDeProceso", _
                "value")
        End If
    End Sub

End Class
