''' <summary>
''' Typed list of GrupoDeMaquinas built on CollectionBase. Its typed members pass the work to the
''' base List, and its hooks reject any other type when the list is used through IList. Entries stay
''' in insertion order, and the same group may appear more than once.
''' </summary>
<Serializable()> _
Public Class ColeccionDeGrupoDeMaquinas
    Inherits CollectionBase

    ''' <summary>
    ''' The setter runs OnValidate and then OnSet before it replaces the slot, and an index outside
    ''' the range throws ArgumentOutOfRangeException.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As GrupoDeMaquinas
        Get
            Return CType(List(index), GrupoDeMaquinas)
        End Get
        Set(ByVal value As GrupoDeMaquinas)
            List(index) = value
        End Set
    End Property

    Public Function Add(ByVal value As GrupoDeMaquinas) As Integer
        Return (List.Add(value))
    End Function

    Public Function IndexOf(ByVal value As GrupoDeMaquinas) As Integer
        Return (List.IndexOf(value))
    End Function

    ''' <summary>
    ''' An index equal to Count appends the entry, and a larger or negative index throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub Insert(ByVal index As Integer, ByVal value As GrupoDeMaquinas)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As GrupoDeMaquinas)
        List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As GrupoDeMaquinas) As Boolean
        ' If value is not of type GrupoDeMaquinas, this will return false.
        Return (List.Contains(value))
    End Function

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
        If Not TypeOf value Is GrupoDeMaquinas Then
            Throw New ArgumentException( _
                "Insert: El Valor debe ser del Tipo GrupoDeMaquinas", _
                "value")
        End If
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
        If Not TypeOf value Is GrupoDeMaquinas Then
            Throw New ArgumentException( _
                "Remove: El Valor debe ser del Tipo GrupoDeMaquinas", _
                "value")
        End If
    End Sub

    ''' <summary>
    ''' Only the incoming value is checked; the value being replaced is not examined.
    ''' </summary>
    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        If Not TypeOf newValue Is GrupoDeMaquinas Then
            Throw New ArgumentException( _
                "Set: El Valor debe ser del Tipo GrupoDeMaquinas", _
                "value")
        End If
    End Sub

    Protected Overrides Sub OnValidate(ByVal value As Object)
        If Not TypeOf value Is GrupoDeMaquinas Then
            Throw New ArgumentException( _
                "Validate: El Valor debe ser del Tipo GrupoDeMaquinas", _
                "value")
        End If
    End Sub

End Class
