''' <summary>
''' Typed list of Maquina built on CollectionBase. Typed Add, Insert, Remove, IndexOf, Contains and
''' the default Item pass the work to the base List. The base List calls the hooks below, which
''' reject anything that is not a Maquina. Insertion order is kept, and duplicates are allowed.
''' </summary>
<Serializable()> _
Public Class ColeccionDeMaquinas
    Inherits CollectionBase

    Default Public Property Item(ByVal index As Integer) As Maquina
        Get
            Return CType(List(index), Maquina)
        End Get
        Set(ByVal value As Maquina)
            List(index) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the position of the new machine, which is the earlier Count.
    ''' </summary>
    Public Function Add(ByVal value As Maquina) As Integer
        Return (List.Add(value))
    End Function

    Public Function IndexOf(ByVal value As Maquina) As Integer
        Return (List.IndexOf(value))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As Maquina)
        List.Insert(index, value)
    End Sub

    ''' <summary>
    ''' Maquina does not override Equals, so removal finds an entry by reference. A machine that is
    ''' not in the list makes the base list throw ArgumentException.
    ''' </summary>
    Public Sub Remove(ByVal value As Maquina)
        List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As Maquina) As Boolean
        ' If value is not of type Maquina, this will return false.
        Return (List.Contains(value))
    End Function

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
        If Not TypeOf value Is Maquina Then
            Throw New ArgumentException( _
                "Insert: El Valor debe ser del Tipo Maquina", _
                "value")
        End If
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
        If Not TypeOf value Is Maquina Then
            Throw New ArgumentException( _
                "Remove: El Valor debe ser del Tipo Maquina", _
                "value")
        End If
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        If Not TypeOf newValue Is Maquina Then
            Throw New ArgumentException( _
                "Set: El Valor debe ser del Tipo Maquina", _
                "value")
        End If
    End Sub

    ''' <summary>
    ''' Runs first in every add, insert, set and remove, so Nothing is rejected here with
    ''' ArgumentException.
    ''' </summary>
    Protected Overrides Sub OnValidate(ByVal value As Object)
        If Not TypeOf value Is Maquina Then
            Throw New ArgumentException( _
                "Validate: El Valor debe ser del Tipo Maquina", _
                "value")
        End If
    End Sub

End Class
