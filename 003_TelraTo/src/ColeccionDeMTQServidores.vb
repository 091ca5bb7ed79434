''' <summary>
''' Keeps an ordered, serializable list of MTQServidor objects on top of CollectionBase, whose List
''' property routes each add, insert, set and remove through the OnValidate and On* hooks below. The
''' hooks reject anything that is not an MTQServidor, including Nothing, so the typed members can
''' cast safely.
''' </summary>
<Serializable()> Public Class ColeccionDeMTQServidores
    Inherits System.Collections.CollectionBase


    Public Sub New()
    End Sub

    Default Public Property Item(ByVal index As Integer) As MTQServidor
        Get
            ' The cast cannot fail because the hooks admit only MTQServidor, and an index outside
            ' 0 to Count-1 throws ArgumentOutOfRangeException.
            Item = CType(List(index), MTQServidor)
        End Get
        Set(ByVal Value As MTQServidor)
            List(index) = Value
        End Set
    End Property


    Public Function Add(ByVal value As MTQServidor) As Integer

        ' Returns the new element's zero-based index, for example 0 on an empty collection.
        Add = List.Add(value)
    End Function

    Public Function IndexOf(ByVal value As MTQServidor) As Integer

        IndexOf = List.IndexOf(value)
    End Function


    Public Sub Insert(ByVal index As Integer, ByVal value As MTQServidor)
        List.Insert(index, value)
    End Sub


    Public Sub Remove(ByVal value As MTQServidor)
        ' CollectionBase throws ArgumentException when the value is not in the list.
        List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As MTQServidor) As Boolean
        Contains = List.Contains(value)
    End Function


    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
        If Not TypeOf value Is MTQServidor Then
            Throw New ArgumentException("Insert: El Valor debe ser del Tipo MTQServidor", "value")
        End If
    End Sub


    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
        If Not TypeOf value Is MTQServidor Then
            Throw New ArgumentException("Remove: El Valor debe ser del Tipo MTQServidor", "value")
        End If
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        If Not TypeOf newValue Is MTQServidor Then
            Throw New ArgumentException("Set: El Valor debe ser del Tipo MTQServidor", "value")
        End If
    End Sub

    Protected Overrides Sub OnValidate(ByVal value As Object)
        ' Runs before each insert, set and remove, so Nothing fails here because its type test is
        ' False.
        If Not TypeOf value Is MTQServidor Then
            Throw New ArgumentException("Validate: El Valor debe ser del Tipo MTQServidor", "value")
        End If
    End Sub

End Class
