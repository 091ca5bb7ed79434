Imports System.Drawing.Text
Imports System.Drawing.Drawing2D


Partial Public Class ScreenViewer

  ''' <summary>
  ''' Typed list of ScreenItem. Its order is the drawing order, the grid order and the Tab order.
  ''' </summary>
  Public Class ColeccionDeScreenItems
    Inherits System.Collections.CollectionBase

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Index runs from 0 to Count - 1, in drawing order; the cast in Get holds because the hooks
    ''' below admit only ScreenItem values.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As ScreenItem
      Get
        Return CType(Me.List(index), ScreenItem)
      End Get
      Set(ByVal Value As ScreenItem)
        Me.List(index) = Value
      End Set
    End Property

    Public Function Add(ByVal value As ScreenItem) As Integer
      ' Appends at the end, so the item is drawn last, placed last in the grid and reached last by
      ' Tab; the returned index is Count - 1 after the call.
      Return (Me.List.Add(value))
    End Function

    Public Function IndexOf(ByVal value As ScreenItem) As Integer
      Return (Me.List.IndexOf(value))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As ScreenItem)
      ' Inserting at 0 puts the item first in drawing, grid and Tab order and shifts every later
      ' item up by one index; index must lie between 0 and Count.
      Me.List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As ScreenItem)
      ' A ScreenItem that is not in the collection makes CollectionBase throw ArgumentException;
      ' only the first match is removed.
      Me.List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As ScreenItem) As Boolean
      Return (Me.List.Contains(value))
    End Function

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
      If (Not (TypeOf value Is ScreenItem)) Then
        Throw (New ArgumentException("value must be of type ScreenItem.", "value"))
      End If
    End Sub


    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
      If (Not (TypeOf value Is ScreenItem)) Then
        Throw (New ArgumentException("value must be of type ScreenItem.", "value"))
      End If
    End Sub


    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
      ' This throw comes before the slot changes, so the old item stays in place.
      If (Not (TypeOf newValue Is ScreenItem)) Then
        Throw (New ArgumentException("newValue must be of type ScreenItem.", "value"))
      End If
    End Sub


    ''' <summary>
    ''' Rejects anything but a ScreenItem, Nothing included, even when added through the untyped
    ''' IList.
    ''' </summary>
    Protected Overrides Sub OnValidate(ByVal value As Object)
      If (Not (TypeOf value Is ScreenItem)) Then
        Throw (New ArgumentException("value must be of type ScreenItem.", "value"))
      End If
    End Sub

  End Class
End Class
