''' <summary>
''' Typed list of MEntradaPunto built on CollectionBase. The typed members pass the work to the base
''' List, whose hooks below throw ArgumentException for any other type, including Nothing. Entries
''' keep insertion order, and no member checks for duplicates.
''' </summary>
<Serializable()> _
Public Class ColeccionMEntradasPuntos
    Inherits CollectionBase

    ''' <summary>
    ''' The setter passes through OnValidate and OnSet before it replaces the entry. An index
    ''' outside 0 to Count-1 throws ArgumentOutOfRangeException.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As MEntradaPunto
        Get
            Return CType(List(index), MEntradaPunto)
        End Get
        Set(ByVal value As MEntradaPunto)
            List(index) = value
        End Set
    End Property

    Public Function Add(ByVal value As MEntradaPunto) As Integer
        Return (List.Add(value))
    End Function

    Public Function IndexOf(ByVal value As MEntradaPunto) As Integer
        Return (List.IndexOf(value))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As MEntradaPunto)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As MEntradaPunto)
        List.Remove(value)
    End Sub

    ''' <summary>
    ''' Contains does not run OnValidate, and Nothing can never be stored, so Contains(Nothing)
    ''' returns False.
    ''' </summary>
    Public Function Contains(ByVal value As MEntradaPunto) As Boolean
        ' If value is not of type MEntradaPunto, this will return false.
        Return (List.Contains(value))
    End Function

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
        If Not TypeOf value Is MEntradaPunto Then
            Throw New ArgumentException( _
                "Insert: El Valor debe ser del Tipo MEntradaPunto", _
                "value")
        End If
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
        If Not TypeOf value Is MEntradaPunto Then
            Throw New ArgumentException( _
                "Remove: El Valor debe ser del Tipo MEntradaDinamica", _
                "value")
        End If
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        If Not TypeOf newValue Is MEntradaPunto Then
            Throw New ArgumentException( _
                "Set: El Valor debe ser del Tipo MEntradaPunto", _
                "value")
        End If
    End Sub

    ''' <summary>
    ''' Called before every add, insert, set and remove, so this check decides first whether a value
    ''' may enter or leave the list.
    ''' </summary>
    Protected Overrides Sub OnValidate(ByVal value As Object)
        If Not TypeOf value Is MEntradaPunto Then
            Throw New ArgumentException( _
                "Validate: El Valor debe ser del Tipo MEntradaPunto", _
                "value")
        End If
    End Sub

End Class
