Imports System.Drawing.Text
Imports System.Drawing.Drawing2D


Partial Public Class ScreenViewer

  ''' <summary>
  ''' Typed list of ScreenCelda. Its order is the row order inside a box, top to bottom.
  ''' </summary>
  Public Class ColeccionDeScreenCeldas
    Inherits System.Collections.CollectionBase

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Index runs from 0 to Count - 1; any other value makes the inner list throw
    ''' ArgumentOutOfRangeException. The cast in Get cannot fail, since the validation hooks below
    ''' admit only ScreenCelda values.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As ScreenCelda
      Get
        Return CType(Me.List(index), ScreenCelda)
      End Get
      Set(ByVal Value As ScreenCelda)
        ' Setting goes through OnValidate and OnSet before the slot is replaced, so Nothing or a
        ' value of another type leaves the old cell in place.
        Me.List(index) = Value
      End Set
    End Property

    ''' <summary>
    ''' The Add helpers return the new cell's index.
    ''' </summary>
    Public Function AddCelda(ByVal value As ScreenCelda) As Integer
      ' The index is the new count minus one: on an empty collection the first call returns 0 and
      ' the next returns 1, which is also that cell's row from the top.
      Return (Me.List.Add(value))
    End Function

    ''' <summary>
    ''' The helpers build the cell with the given values, so callers need not create cell objects.
    ''' </summary>
    Public Function AddCeldaTexto(ByVal Texto As String) As Integer
      ' Appends at the bottom like AddCelda, and the new object still passes through OnValidate.
      Return (Me.List.Add(New ScreenCeldaTexto(Texto)))
    End Function
    Public Function AddCeldaTexto(ByVal Texto As String, ByVal ForeColor As System.Drawing.Color, ByVal BackColor As System.Drawing.Color) As Integer
      Return (Me.List.Add(New ScreenCeldaTexto(Texto, ForeColor, BackColor)))
    End Function

    Public Function AddCeldaTextos(ByVal Textos() As String) As Integer
      Return (Me.List.Add(New ScreenCeldaTextos(Textos)))
    End Function
    Public Function AddCeldaTextos(ByVal Textos() As String, ByVal ForeColor As System.Drawing.Color, ByVal BackColor As System.Drawing.Color) As Integer
      Return (Me.List.Add(New ScreenCeldaTextos(Textos, ForeColor, BackColor)))
    End Function

    ''' <summary>
    ''' Each AddCeldaValor overload only forwards its arguments to the matching ScreenCeldaValor
    ''' constructor and appends the result.
    ''' </summary>
    Public Function AddCeldaValor(ByVal Valor As String, ByVal Unidad As String) As Integer
      Return (Me.List.Add(New ScreenCeldaValor(Valor, Unidad)))
    End Function
    Public Function AddCeldaValor(ByVal Valor As String, ByVal Unidad As String, ByVal ToolTipText As String) As Integer
      Return (Me.List.Add(New ScreenCeldaValor(Valor, Unidad, ToolTipText)))
    End Function
    Public Function AddCeldaValor(ByVal Valor As String, ByVal Unidad As String, ByVal ForeColor As System.Drawing.Color, ByVal BackColor As System.Drawing.Color) As Integer
      Return (Me.List.Add(New ScreenCeldaValor(Valor, Unidad, ForeColor, BackColor)))
    End Function
    Public Function AddCeldaValor(ByVal Valor As String, ByVal Unidad As String, ByVal ForeColor As System.Drawing.Color, ByVal BackColor As System.Drawing.Color, ByVal ToolTipText As String) As Integer
      Return (Me.List.Add(New ScreenCeldaValor(Valor, Unidad, ForeColor, BackColor, ToolTipText)))
    End Function

    ''' <summary>
    ''' Returns -1 when the cell is absent; the search compares with Equals from the top row down.
    ''' </summary>
    Public Function IndexOf(ByVal value As ScreenCelda) As Integer
      Return (Me.List.IndexOf(value))
    End Function

    ''' <summary>
    ''' Index may range from 0 to Count: Count appends, and 0 puts the cell in the top row and moves
    ''' each later row down by one.
    ''' </summary>
    Public Sub Insert(ByVal index As Integer, ByVal value As ScreenCelda)
      Me.List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As ScreenCelda)
      ' Only the first matching cell is taken out, and a cell that is not in the collection makes
      ' CollectionBase throw ArgumentException.
      Me.List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As ScreenCelda) As Boolean
      Return (Me.List.Contains(value))
    End Function

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
      ' Runs after OnValidate and before the inner list changes, so a throw here aborts the
      ' insertion with nothing added.
      If (Not (TypeOf value Is ScreenCelda)) Then
        Throw (New ArgumentException("value must be of type ScreenCelda.", "value"))
      End If
    End Sub


    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
      If (Not (TypeOf value Is ScreenCelda)) Then
        Throw (New ArgumentException("value must be of type ScreenCelda.", "value"))
      End If
    End Sub


    Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
      ' Only the new value is checked; the old one is dropped whatever it is.
      If (Not (TypeOf newValue Is ScreenCelda)) Then
        Throw (New ArgumentException("newValue must be of type ScreenCelda.", "value"))
      End If
    End Sub

    ''' <summary>
    ''' Rejects anything but a ScreenCelda, Nothing included, even when added through the untyped
    ''' IList.
    ''' </summary>
    Protected Overrides Sub OnValidate(ByVal value As Object)
      If (Not (TypeOf value Is ScreenCelda)) Then
        Throw (New ArgumentException("value must be of type ScreenCelda.", "value"))
      End If
    End Sub

  End Class
End Class
