' Implements an owner-drawn list control whose nested collections hold the columns and the rows,
' with each row holding one Celda per column. DibujarGrafico paints the background, the header,
' the grid lines and the visible rows, in that order. SB_Scroll.Value is the index of the first
' visible row and SB_Scroll.LargeChange is the number of whole rows that fit. Painting, mouse
' hit-testing and keyboard paging all read those two values, and SetScrollBar recomputes them
' during each on-screen paint. The selection is a single ListaItem reference that is assigned only
' through ItemSelected, which raises OnItemSelectedChange. A counter kept by BeginUpdate and
' EndUpdate blocks painting and Refresh while it is nonzero, and the same drawing routine also
' renders for printing and for a clipboard metafile.
Option Strict On
Option Explicit On 

Imports System.Runtime.InteropServices
Imports System.Text
Imports System.ComponentModel

Partial Public Class DLista

    ''' <summary>
    ''' The styles make the control do all of its own painting in the Paint handler into a back
    ''' buffer, so the Refresh that follows every scroll or selection change does not flicker.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetStyle(CType(ControlStyles.AllPaintingInWmPaint Or _
                  ControlStyles.UserPaint Or _
                  ControlStyles.DoubleBuffer, ControlStyles), True)

    End Sub

    ' ############################
#Region " Colecciones de datos"
    ' ############################

    Class ColeccionDeListaItems
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Typed wrapper over CollectionBase for the rows. The position of an item in this list is
        ''' its row index, which is what SB_Scroll.Value and the hit-testing count in.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As ListaItem
            Get
                ' An index outside 0 to Count-1 throws from the underlying list; nothing here
                ' clamps it.
                Return CType(List(index), ListaItem)
            End Get
            Set(ByVal Value As ListaItem)
                List(index) = Value
            End Set
        End Property
        Public Function Add(ByVal value As ListaItem) As Integer
            Return (List.Add(value))
        End Function
        Public Function IndexOf(ByVal value As ListaItem) As Integer
            Return (List.IndexOf(value))
        End Function
        Public Sub Insert(ByVal index As Integer, ByVal value As ListaItem)
            List.Insert(index, value)
        End Sub
        Public Sub Remove(ByVal value As ListaItem)
            List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As ListaItem) As Boolean
            Return (List.Contains(value))
        End Function
        ''' <summary>
        ''' Sorts InnerList directly, so the On* hooks below are not called and the comparer
        ''' receives ListaItem objects. Nothing in this collection repaints the control, so the
        ''' caller has to call Refresh afterwards.
        ''' </summary>
        Public Sub Sort(ByVal Comparer As System.Collections.IComparer)
            Me.InnerList.Sort(Comparer)
        End Sub
        ''' <summary>
        ''' These hooks reject anything that is not a ListaItem when the list is reached through its
        ''' untyped IList interface. Nothing also fails the TypeOf test, so a null item raises
        ''' ArgumentException.
        ''' </summary>
        Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As [Object])
            If Not TypeOf value Is ListaItem Then
                Throw New ArgumentException("value must be of type ListaItem.", "value")
            End If
        End Sub
        Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As [Object])
            If Not TypeOf value Is ListaItem Then
                Throw New ArgumentException("value must be of type ListaItem.", "value")
            End If
        End Sub
        Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As [Object], ByVal newValue As [Object])
            If Not TypeOf newValue Is ListaItem Then
                Throw New ArgumentException("newValue must be of type ListaItem.", "value")
            End If
        End Sub
        Protected Overrides Sub OnValidate(ByVal value As [Object])
            If Not TypeOf value Is ListaItem Then
                Throw New ArgumentException("value must be of type ListaItem.", "value")
            End If
        End Sub
    End Class
    ''' <summary>
    ''' Same typed pattern for columns. Their order sets the left-to-right header layout, and column
    ''' i shows cell i of every row.
    ''' </summary>
    Class ColeccionDeColumnas
        Inherits System.Collections.CollectionBase

        Default Public Property Item(ByVal index As Integer) As DLista.Columna
            Get
                Return CType(List(index), Columna)
            End Get
            Set(ByVal Value As DLista.Columna)
                List(index) = Value
            End Set
        End Property
        Public Function Add(ByVal value As DLista.Columna) As Integer
            Return (List.Add(value))
        End Function
        Public Function IndexOf(ByVal value As DLista.Columna) As Integer
            Return (List.IndexOf(value))
        End Function
        Public Sub Insert(ByVal index As Integer, ByVal value As DLista.Columna)
            List.Insert(index, value)
        End Sub
        Public Sub Remove(ByVal value As DLista.Columna)
            List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As DLista.Columna) As Boolean
            Return (List.Contains(value))
        End Function
        Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As [Object])
            If Not TypeOf value Is DLista.Columna Then
                Throw New ArgumentException("value must be of type Columna.", "value")
            End If
        End Sub
        Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As [Object])
            If Not TypeOf value Is DLista.Columna Then
                Throw New ArgumentException("value must be of type Columna.", "value")
            End If
        End Sub
        Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As [Object], ByVal newValue As [Object])
            If Not TypeOf newValue Is DLista.Columna Then
                Throw New ArgumentException("newValue must be of type Columna.", "value")
            End If
        End Sub
        Protected Overrides Sub OnValidate(ByVal value As [Object])
            If Not TypeOf value Is DLista.Columna Then
                Throw New ArgumentException("value must be of type Columna.", "value")
            End If
        End Sub
    End Class
    ''' <summary>
    ''' Same typed pattern for the cells of one row. The cell at position i is drawn under column i
    ''' and exported as field i.
    ''' </summary>
    Class ColeccionDeCeldas
        Inherits System.Collections.CollectionBase

        Default Public Property Item(ByVal index As Integer) As DLista.Celda
            Get
                Return CType(List(index), DLista.Celda)
            End Get
            Set(ByVal Value As DLista.Celda)
                List(index) = Value
            End Set
        End Property
        Public Function Add(ByVal value As DLista.Celda) As Integer
            Return (List.Add(value))
        End Function
        Public Function IndexOf(ByVal value As DLista.Celda) As Integer
            Return (List.IndexOf(value))
        End Function
        Public Sub Insert(ByVal index As Integer, ByVal value As DLista.Celda)
            List.Insert(index, value)
        End Sub
        Public Sub Remove(ByVal value As DLista.Celda)
            List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As DLista.Celda) As Boolean
            Return (List.Contains(value))
        End Function
        Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As [Object])
            If Not TypeOf value Is DLista.Celda Then
                Throw New ArgumentException("value must be of type Celda.", "value")
            End If
        End Sub
        Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As [Object])
            If Not TypeOf value Is DLista.Celda Then
                Throw New ArgumentException("value must be of type Celda.", "value")
            End If
        End Sub
        Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As [Object], ByVal newValue As [Object])
            If Not TypeOf newValue Is DLista.Celda Then
                Throw New ArgumentException("newValue must be of type Celda.", "value")
            End If
        End Sub
        Protected Overrides Sub OnValidate(ByVal value As [Object])
            If Not TypeOf value Is DLista.Celda Then
                Throw New ArgumentException("value must be of type Celda.", "value")
            End If
        End Sub
    End Class
    ''' <summary>
    ''' Column definition: Nombre is the header text, Width is in pixels, and X is the absolute left
    ''' edge that is filled in while the header is drawn.
    ''' </summary>
    Class Columna
        Private m_Nombre As String
        Private m_X As Integer

        Sub New()
        End Sub
        Sub New(ByVal Nombre As String)
            m_Nombre = Nombre
        End Sub
        ''' <summary>
        ''' Nombre is left as Nothing. The column still takes Width pixels in the header and in
        ''' every row.
        ''' </summary>
        Sub New(ByVal Width As Integer)
            m_Width = Width
        End Sub
        Sub New(ByVal Nombre As String, ByVal Width As Integer)
            m_Nombre = Nombre
            m_Width = Width
        End Sub
        Public Property Nombre() As String
            Get
                Return m_Nombre
            End Get
            Set(ByVal Value As String)
                m_Nombre = Value
            End Set
        End Property
        ''' <summary>
        ''' Width is in pixels. A column whose Width is zero or less is skipped when cells are
        ''' drawn, but it still consumes a cell index.
        ''' </summary>
        Private m_Width As Integer
        Public Property Width() As Integer
            Get
                Return m_Width
            End Get
            Set(ByVal Value As Integer)
                m_Width = Value
            End Set
        End Property
        ''' <summary>
        ''' Written only by DibujarColumna and read by DibujarItem to place cells. Cells therefore
        ''' line up with the header only after the header has been drawn in the same paint.
        ''' </summary>
        Friend Property X() As Integer
            Get
                Return m_X
            End Get
            Set(ByVal Value As Integer)
                m_X = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Abstract cell. DrawCelda paints into the rectangle it is given with the font and colour it
    ''' is given, CeldaWidth measures the content, and Texto is the text that CopiarLista exports.
    ''' </summary>
    Public MustInherit Class Celda
        Public Sub New()
        End Sub
        Public MustOverride Sub DrawCelda(ByVal g As Graphics, ByVal F As Font, ByVal FC As System.Drawing.Color, ByVal R As RectangleF)
        Public MustOverride Function CeldaWidth(ByVal g As Graphics, ByVal F As Font) As Integer
        Public MustOverride Property Texto() As String
    End Class
    Public Class CeldaTexto
        Inherits Celda

        Private m_Texto As String
        ''' <summary>
        ''' One StringFormat per cell, reused for every draw. It centres the text vertically, aligns
        ''' it left, shows whole lines only and ends clipped text with an ellipsis.
        ''' </summary>
        Private m_sf As New StringFormat

        Sub New()
            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Near
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub
        Sub New(ByVal Value As String)
            m_Texto = Value
            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Near
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub

        Public Overrides Sub DrawCelda(ByVal g As Graphics, ByVal F As Font, ByVal FC As System.Drawing.Color, ByVal R As RectangleF)
            ' The brush is created per call and disposed by Using, because the colour comes from
            ' the row on each draw.
            Using Br As New SolidBrush(FC)
                g.DrawString(m_Texto, F, Br, R, m_sf)
            End Using
        End Sub
        Public Overrides Function CeldaWidth(ByVal g As Graphics, ByVal F As Font) As Integer
            ' Measures the text with one trailing space appended, which adds roughly one space of
            ' padding. The float width is rounded by CInt.
            Return CInt(g.MeasureString(m_Texto + " ", F).Width)
        End Function
        Public Overrides Property Texto() As String
            Get
                Return m_Texto
            End Get
            Set(ByVal Value As String)
                m_Texto = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' One row of the list: its cells in column order, background and text colours, and an optional
    ''' image index.
    ''' </summary>
    Public Class ListaItem
        ' Un item puede tener varias celdas
        Friend m_Celdas As New DLista.ColeccionDeCeldas

        ''' <summary>
        ''' Returns the live collection, so cells added or replaced here show up on the next paint.
        ''' </summary>
        Public ReadOnly Property Celdas() As DLista.ColeccionDeCeldas
            Get
                Return Me.m_Celdas
            End Get
        End Property

        Private m_BackColor As System.Drawing.Color = Drawing.Color.White
        Public Property BackColor() As System.Drawing.Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                m_BackColor = Value
            End Set
        End Property
        Private m_ForeColor As System.Drawing.Color = Drawing.Color.Black
        Public Property ForeColor() As System.Drawing.Color
            Get
                Return m_ForeColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                m_ForeColor = Value
            End Set
        End Property
        ''' <summary>
        ''' -1 means no image. DibujarItem draws an image only when the index falls within the
        ''' ImageList's image count.
        ''' </summary>
        Private m_ImageIndex As Integer = -1
        Public Property ImageIndex() As Integer
            Get
                Return m_ImageIndex
            End Get
            Set(ByVal Value As Integer)
                m_ImageIndex = Value
            End Set
        End Property
    End Class
    ' ########################################
#End Region


    ' ############################
#Region "Declarations"
    ' ############################

    Public Event OnItemSelectedChange()

    ''' <summary>
    ''' The row order and the scroll positions both index into this collection. Adding or removing
    ''' items does not repaint the control by itself.
    ''' </summary>
    Private m_Items As New ColeccionDeListaItems
    Private m_Columnas As New ColeccionDeColumnas
    ''' <summary>
    ''' A fixed font used for cell text, while the header text uses the control's Font property.
    ''' </summary>
    Private m_ItemFont As New Font("Arial", 12)
    Private m_ImageList As System.Windows.Forms.ImageList = Nothing

    ' El valor de la altura que retorna el metodo GetItemHeight()
    Private m_ItemHeight As Integer
    ' Altura del encabezado de las columnas
    Private Const CH_HEIGHT As Integer = 22

    ''' <summary>
    ''' The selected row or Nothing. It is always compared by reference, so two distinct items with
    ''' equal contents are never confused.
    ''' </summary>
    Private m_ItemSelected As ListaItem
    ''' <summary>
    ''' Nesting counter for BeginUpdate and EndUpdate, where zero means painting is allowed. For
    ''' example, two BeginUpdate calls need two EndUpdate calls before the Paint handler and Refresh
    ''' draw again.
    ''' </summary>
    Private m_ActualizarEnable As Integer = 0

    ' ########################################
#End Region

    ' ############################
#Region "External Names, Constants, ..."
    ' ############################

    Const MF_WIDTH As Single = 15000 / 100.0F            '  Tamaño de la imagen en milimetros.
    ''' <summary>
    ''' At 96 dpi, CopiarMetafile turns these sizes into pixels as 150 × 96 / 25.4 ≈ 567 wide and
    ''' 92.7 × 96 / 25.4 ≈ 350 high.
    ''' </summary>
    Const MF_HEIGHT As Single = 9270 / 100.0F           '  Tamaño de la imagen en milimetros.

    Private Declare Function SetClipboardData Lib "user32" (ByVal wFormat As Long, ByVal hMem As IntPtr) As Long
    Private Declare Function EmptyClipboard Lib "user32" () As Long
    Private Declare Function CloseClipboard Lib "user32" () As Long
    Private Declare Function OpenClipboard Lib "user32" (ByVal hwnd As IntPtr) As Long

    ' ########################################
#End Region


    ' #############################################################
#Region " ReadOnlyProperties, Properties, ..."
    ' #############################################################

    Public ReadOnly Property Items() As ColeccionDeListaItems
        Get
            ' Live collection: callers change it in place and must call Refresh to see the result.
            Return m_Items
        End Get
    End Property
    Public ReadOnly Property Columnas() As ColeccionDeColumnas
        Get
            Return m_Columnas
        End Get
    End Property
    Public Property ImageList() As ImageList
        Get
            Return m_ImageList
        End Get
        Set(ByVal Value As ImageList)
            ' Assigning the list that is already set returns early, so no repaint happens.
            If Object.ReferenceEquals(m_ImageList, Value) Then Exit Property
            m_ImageList = Value
            Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Always 26, because GetItemHeight returns a constant.
    ''' </summary>
    Public ReadOnly Property ItemHeight() As Integer
        Get
            Return GetItemHeight()
        End Get
    End Property
    Public ReadOnly Property ScrollBarWidth() As Integer
        Get
            Return SB_Scroll.Width
        End Get
    End Property
    ''' <summary>
    ''' The 22-pixel header plus 7 gives 29, the same amount SetScrollBar subtracts from the height
    ''' before it counts rows.
    ''' </summary>
    Public ReadOnly Property AltoEncabezado() As Integer
        Get
            Return (CH_HEIGHT + 7)
        End Get
    End Property

    ' ########################################
#End Region

    ' ############################
#Region "Dibujado"
    ' ############################

    Private Sub DibujarGrafico(ByVal g As Graphics, ByVal R As Rectangle, ByVal Exportar As Boolean, ByVal Imprimir As Boolean)
        ' Exportar True (used by printing and the metafile copy) leaves the scroll bar untouched
        ' and keeps R at full width. The rows drawn still start at the current SB_Scroll.Value and
        ' run for LargeChange+1 rows.
        Dim Fw, Ih As Integer

        ' The caller's clip is saved here and restored at the end, so the clipping set below does
        ' not leak into the caller's Graphics.
        Dim Clip As Region = g.Clip

        ' Obtengo la altura y el ancho actual
        '   de los elementos
        Ih = GetItemHeight()
        ' Fw is the sum of all column widths. Each row's background spans this width, not the
        ' control's width.
        Fw = GetFilaWidth()

        ' Dibujo el fondo del Control
        Me.DibujarFondo(g, R)

        ' Dibuja el ScrollBar
        If Not (Exportar) Then

            ' Asigno el tamaño actual a la variable
            '   m_ItemHeight, para en el caso de
            '   escribir en el portapapeles.
            m_ItemHeight = Ih

            ' SetScrollBar also clamps Value and sets LargeChange, which the grid, the items and
            ' the mouse code use afterwards. When the bar is shown, the drawing area is narrowed
            ' so nothing is painted under it.
            If Me.SetScrollBar(R, Ih) Then
                ' Si se muestra el scrollBar entonces recalculo el ancho de la fila
                R.Width = (R.Width - SB_Scroll.Width)
            End If
        End If


        ' Llamo a los metodos correspondientes para dibujar las columnas
        g.Clip = New Region(New RectangleF(R.X + 2, R.Y + 2, R.Width - 4, 25))
        ' The 25-pixel clip covers the 22-pixel header plus the three border lines that
        ' DibujarColumna draws just below it. Header cells wider than the remaining space are
        ' trimmed here.
        DibujarColumnas(g, R)

        ' Recorto el gráfico para que no se dibuje sobre el encabezado
        g.Clip = New Region(New RectangleF(R.X + 2, R.Y + CH_HEIGHT + 2, R.Width - 4, R.Height - CH_HEIGHT - 4))

        ' Llamo a los metodos correspondientes para 
        '   dibujar la grilla y los items de la lista
        DibujarGrilla(g, R, Fw, Ih)
        ' Rows sit between the grid lines without covering them. With R.Y = 0, the first line is
        ' at y=26, row 0 fills y=27 to 51, and the next line is at 52.
        DibujarItems(g, R, Fw, Ih)
        ' Siempre deshacemos el recorte, lo dejamos igual que antes
        g.Clip = Clip
    End Sub
    ''' <summary>
    ''' Paints the white field, the outer frame, three shaded lines under the header and the header
    ''' strip behind the column cells.
    ''' </summary>
    Private Sub DibujarFondo(ByVal g As Graphics, ByVal R As Rectangle)
        Dim Br As System.Drawing.SolidBrush

        ' Dibujo el fondo
        g.FillRectangle(Brushes.White, R)

        ' Dibujo un recuadro para el Control
        Dim P As New Pen(Color.FromArgb(127, 157, 185))
        g.DrawRectangle(P, R.X, R.Y, CInt(R.Width - 1), R.Height - 1)
        P.Color = Color.FromArgb(213, 217, 217)
        g.DrawLine(P, R.X + 2, R.Y + CH_HEIGHT + 2, R.Width - 3, R.Y + CH_HEIGHT + 2)
        P.Color = Color.FromArgb(202, 206, 206)
        g.DrawLine(P, R.X + 2, R.Y + CH_HEIGHT + 3, R.Width - 3, R.Y + CH_HEIGHT + 3)
        P.Color = Color.FromArgb(191, 195, 195)
        g.DrawLine(P, R.X + 2, R.Y + CH_HEIGHT + 4, R.Width - 3, R.Y + CH_HEIGHT + 4)

        ' Dibujo un recuadro para las Titulos
        Br = New SolidBrush(System.Drawing.Color.FromArgb(225, 228, 229))
        g.FillRectangle(Br, R.X + 2, R.Y + 2, CInt(R.Width - 4), CH_HEIGHT)
    End Sub
    ''' <summary>
    ''' Draws one line at the top of each visible row. The loop covers LargeChange+1 indices, so the
    ''' extra, partly visible row also gets its line; for example, Value 3 and LargeChange 7 draw
    ''' lines for rows 3 to 10 when they exist.
    ''' </summary>
    Private Sub DibujarGrilla(ByVal g As Graphics, ByVal R As Rectangle, ByVal Fw As Integer, ByVal Ih As Integer)
        Dim P As New Pen(Color.LightGray, 0.2F)
        For i As Integer = SB_Scroll.Value To SB_Scroll.Value + SB_Scroll.LargeChange
            If i >= 0 AndAlso i < m_Items.Count Then
                ' Each line is one pixel above where DibujarItems starts the matching row, so
                ' every row begins just under its line.
                Dim Yl As Integer = R.Y + CH_HEIGHT + 4 + (i - SB_Scroll.Value) * Ih
                g.DrawLine(P, R.Left, Yl, CInt(R.Right), Yl)
            End If
        Next
    End Sub
    ''' <summary>
    ''' X advances by each column's full width, while the drawn width is cut to the space left minus
    ''' 5. For example, with R.Width 300 and widths 120, 150 and 100, the widths drawn are 120, 150
    ''' and 25, and a column starting past the edge (W ≤ 0) is not drawn at all.
    ''' </summary>
    Private Overloads Sub DibujarColumnas(ByVal g As Graphics, ByVal R As Rectangle)
        Dim c As Columna
        Dim W As Integer
        Dim X As Integer = 0
        For Each c In m_Columnas
            W = Math.Min(c.Width, R.Width - X - 5)
            If W > 0 Then
                DibujarColumna(g, c, R.X + X + 2, R.Y + 2, W)
            End If
            X += c.Width
        Next
    End Sub
    ''' <summary>
    ''' The backgrounds fill the full C.Width and rely on the caller's clip, while the text
    ''' rectangle uses W-10 so the ellipsis appears at the visible edge. The column's absolute X is
    ''' recorded for DibujarItem.
    ''' </summary>
    Private Overloads Sub DibujarColumna(ByVal g As Graphics, ByVal C As Columna, ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer)
        Dim sf As New StringFormat()
        Dim P As Pen
        Dim Br As System.Drawing.SolidBrush
        Dim Brgris As System.Drawing.SolidBrush

        Br = New SolidBrush(System.Drawing.Color.FromArgb(255, 255, 255))
        Brgris = New SolidBrush(System.Drawing.Color.FromArgb(243, 244, 246))
        g.FillRectangle(Br, X, CInt(Y), C.Width, CH_HEIGHT)
        g.FillRectangle(Brgris, X, CInt(Y) + 9, C.Width, 13)
        P = New Pen(System.Drawing.Color.FromArgb(230, 231, 239))
        'dibuja los bordes de abajo
        g.DrawLine(P, X, CInt(Y + CH_HEIGHT), X + C.Width, Y + CH_HEIGHT)
        P.Color = System.Drawing.Color.FromArgb(209, 210, 222)
        g.DrawLine(P, X, CInt(Y + CH_HEIGHT + 1), X + C.Width, Y + CH_HEIGHT + 1)
        P.Color = System.Drawing.Color.FromArgb(189, 190, 206)
        g.DrawLine(P, X, CInt(Y + CH_HEIGHT + 2), X + C.Width, Y + CH_HEIGHT + 2)

        'dibuja los bordes de la derecha
        P.Color = System.Drawing.Color.FromArgb(181, 182, 200)
        g.DrawLine(P, X + C.Width - 2, Y + 2, X + C.Width - 2, CInt(Y + CH_HEIGHT - 2))

        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Near
        sf.Trimming = StringTrimming.EllipsisCharacter
        sf.FormatFlags = StringFormatFlags.LineLimit
        g.DrawString(C.Nombre, Me.Font, Brushes.Black, New RectangleF(CInt(X + 8), CInt(Y + 3), W - 10, 21), sf)

        C.X = X
    End Sub
    ''' <summary>
    ''' The same sum serves as the row background width when drawing and as the clickable horizontal
    ''' range in ItemSelectMouse.
    ''' </summary>
    Private Function GetFilaWidth() As Integer
        Dim W As Integer = 0
        For Each c As Columna In m_Columnas
            W = CInt(W + c.Width)
        Next
        Return W
    End Function
    ''' <summary>
    ''' Y advances only for indices that exist, so when the list is shorter than the window the rows
    ''' stop and the area below stays white.
    ''' </summary>
    Private Sub DibujarItems(ByVal g As Graphics, ByVal R As Rectangle, ByVal Fw As Integer, ByVal Ih As Integer)
        ' Dibuja todos los items que estan visibles

        Dim i As Integer
        Dim X, Y As Integer

        ' Estos valores pueden ser calculados de acuerdo
        ' a como queremos que se dibuje el Control
        Y = R.Y + CH_HEIGHT + 5
        X = R.X + 4

        Dim Li As ListaItem

        For i = SB_Scroll.Value To SB_Scroll.Value + SB_Scroll.LargeChange
            If i >= 0 AndAlso i < m_Items.Count Then
                Li = m_Items.Item(i)
                DibujarItem(g, Li, X, Y, Fw, Ih)
                Y += Ih
            End If
        Next
    End Sub
    ''' <summary>
    ''' When an ImageList with images is set, a 26-pixel gutter on the left is reserved for the
    ''' icon. The row background starts after that gutter.
    ''' </summary>
    Private Sub DibujarItem(ByVal g As Graphics, ByVal Li As ListaItem, ByVal X As Integer, ByVal Y As Integer, ByVal Fw As Integer, ByVal Ih As Integer)
        Dim li_imgW As Integer = 0

        If Not (Me.m_ImageList Is Nothing) AndAlso Not (Me.m_ImageList.Images Is Nothing) Then li_imgW = 26

        ' Pinto el Item
        Dim R As Rectangle = New Rectangle(X + li_imgW, CInt(Y), Fw - li_imgW, Ih - 1)

        If Object.ReferenceEquals(Li, m_ItemSelected) Then
            ' The selected row gets a lighter version of its own background and a black outline
            ' one pixel taller, which covers the grid lines above and below it.
            Dim SelBr As New SolidBrush(GetColorClaro(Li.BackColor))
            g.FillRectangle(SelBr, R)
            SelBr.Dispose()

            Dim Rc As New Rectangle(R.X, CInt(R.Y - 1), CInt(R.Width - 1), CInt(R.Height) + 1)
            g.DrawRectangle(Pens.Black, Rc)
        Else
            Dim Br As New SolidBrush(Li.BackColor)
            g.FillRectangle(Br, R)
            Br.Dispose()
        End If

        ' The icon is drawn into the gutter only for an index in range, so the default of -1 draws
        ' nothing.
        If li_imgW > 0 AndAlso Li.ImageIndex >= 0 AndAlso Li.ImageIndex < Me.m_ImageList.Images.Count Then
            g.DrawImage(Me.m_ImageList.Images(Li.ImageIndex), X - 1, Y + 1)
        End If

        ' Dibuja todas las celdas que entran en la fila
        Dim i_Col As Integer = 0
        ' Cells pair with columns by position. Drawing stops at the first column that has no
        ' matching cell, so a row with fewer cells leaves its right columns empty.
        For Each c As Columna In m_Columnas
            If i_Col >= Li.m_Celdas.Count Then
                Exit Sub
            End If

            If c.Width > 0 Then
                Dim Cell As Celda = Li.Celdas.Item(i_Col)
                ' Only the first column loses the gutter width, because li_imgW is reset to zero
                ' after the first pass through the loop.
                Cell.DrawCelda(g, m_ItemFont, Li.ForeColor, New RectangleF(CInt(c.X + 5 + li_imgW), CInt(Y), CInt(c.Width - 5 - li_imgW), CInt(Ih)))
            End If

            i_Col += 1
            li_imgW = 0
        Next
    End Sub

    ' ########################################
#End Region

    ' ############################
#Region "Métodos de Ayuda para dibujar"
    ' ############################

    Private Function GetItemHeight() As Integer
        ' Altura de cada tem
        Return 26
    End Function
    ''' <summary>
    ''' Adds 64 to each channel and caps it at 255, then forces alpha to 255 with the high-byte
    ''' mask. For example, (100,150,200) becomes (164,214,255), and white stays white.
    ''' </summary>
    Private Function GetColorClaro(ByVal Clr As Color) As Color
        ' Hace un Color mas claro
        Dim R As Integer = Math.Min(255, Clr.R + 64)
        Dim G As Integer = Math.Min(255, Clr.G + 64)
        Dim B As Integer = Math.Min(255, Clr.B + 64)
        Return Color.FromArgb(R << 16 Or G << 8 Or B Or &HFF000000)
    End Function
    ''' <summary>
    ''' Sets Maximum to the last item index and clamps Value so that the final page is full. It
    ''' returns whether the bar is shown so the caller can narrow the drawing area.
    ''' </summary>
    Private Function SetScrollBar(ByVal R As Rectangle, ByVal Ih As Integer) As Boolean
        ' Establece la propiedad Visible, Maximum y LargeChange
        '   del control scrollbar

        SB_Scroll.LargeChange = CInt(Math.Floor((R.Height - CH_HEIGHT - 7) / Ih))
        ' LargeChange is the number of whole rows below the header. For a height of 232 and Ih 26
        ' it is Floor((232 - 22 - 7) / 26) = 7 rows.
        SB_Scroll.Maximum = Math.Max(0, m_Items.Count - 1)

        ' With 20 items (Maximum 19), LargeChange 7 and Value 18, the test is 18 + 6 = 24 > 19, so
        ' Value becomes 13 and rows 13 to 19 fill the window. With a short list this expression
        ' goes negative and Value becomes 0.
        If SB_Scroll.Value + SB_Scroll.LargeChange - 1 > SB_Scroll.Maximum Then
            SB_Scroll.Value = Math.Max(0, SB_Scroll.Maximum - SB_Scroll.LargeChange + 1)
        End If

        ' The bar is needed only when more items exist than whole rows fit. With 7 rows fitting, 7
        ' items hide the bar and 8 items show it.
        If SB_Scroll.LargeChange <= SB_Scroll.Maximum Then
            ' Placed here too: Mono does not follow the anchors of a hidden control.
            SB_Scroll.SetBounds(Width - SB_Scroll.Width - 2, CH_HEIGHT + 1, SB_Scroll.Width, Height - CH_HEIGHT - 3)
            SB_Scroll.Visible = True
            Return True
        End If

        SB_Scroll.Visible = False
        Return False
    End Function

    ' ########################################
#End Region

    ' ############################
#Region "Manejo de Mouse"
    ' ############################

    Private Sub SB_Scroll_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SB_Scroll.ValueChanged
        ' Preseleccionado que pasa cuando se mueve el ScrollBar
        Refresh()
    End Sub
    ''' <summary>
    ''' Each wheel event moves exactly one row, whatever the size of Delta, and is clamped the same
    ''' way SetScrollBar clamps.
    ''' </summary>
    Private Sub ScrollMouseWheel(ByVal e As MouseEventArgs)
        ' Aqui manejo el mouse wheel
        Dim Value As Integer = SB_Scroll.Value

        If e.Delta > 0 Then
            Value -= 1
        ElseIf e.Delta < 0 Then
            Value += 1
        End If

        If Value < 0 Then Value = 0
        If Value + SB_Scroll.LargeChange - 1 > SB_Scroll.Maximum Then Value = Math.Max(0, SB_Scroll.Maximum - SB_Scroll.LargeChange + 1)
        ' An unchanged Value is not written back, so no ValueChanged event fires and no repaint
        ' happens.
        If Value = SB_Scroll.Value Then Exit Sub

        SB_Scroll.Value = Value
    End Sub
    ''' <summary>
    ''' PageUp and PageDown move by one window of rows and return True even when clamping leaves the
    ''' position unchanged. For example, Value 13, LargeChange 7 and Maximum 19 stay at 13 on
    ''' PageDown.
    ''' </summary>
    Private Function ScrollKey(ByVal Keydata As Keys) As Boolean
        ' Aqui manejamos las teclas que mueven el scrollbar
        Dim Value As Integer = SB_Scroll.Value

        If Keydata = Keys.PageUp Then
            Value -= SB_Scroll.LargeChange
        ElseIf Keydata = Keys.PageDown Then
            Value += SB_Scroll.LargeChange
        Else
            Return False
        End If

        If Value < 0 Then Value = 0
        If Value + SB_Scroll.LargeChange - 1 > SB_Scroll.Maximum Then Value = Math.Max(0, SB_Scroll.Maximum - SB_Scroll.LargeChange + 1)
        If Value <> SB_Scroll.Value Then SB_Scroll.Value = Value

        Return True
    End Function

    ' ########################################
#End Region

    ' ############################
#Region "Manejo de Eventos del Control"
    ' ############################

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Cuando se presiona el botón del mouse
        Me.Focus()
        ' Taking focus first lets ProcessCmdKey receive the arrow and page keys. When a row slot
        ' was hit, the base handler is skipped, so the MouseDown event is not raised for that
        ' click.
        If Me.ItemSelectMouse(e) Then
            Exit Sub
        End If

        ' The cursor is reset to the default on every press that reaches here.
        If Me.Cursor IsNot Cursors.Default Then
            Me.Cursor = Cursors.Default
        End If
        MyBase.OnMouseDown(e)
    End Sub
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Cuando se mueve el mouse sobre el control
        If Me.Cursor IsNot Cursors.Default Then
            Me.Cursor = Cursors.Default
        End If
        MyBase.OnMouseMove(e)
    End Sub
    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        ' Cuando se mueve la rueda del mouse
        ScrollMouseWheel(e)
        MyBase.OnMouseWheel(e)
    End Sub
    ''' <summary>
    ''' Up and Down are tried first, then PageUp and PageDown, and any other key goes to the base
    ''' class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Cuando se presiona una tecla
        If Me.ItemSelectKey(keyData) Then
            Return True
        End If

        If Me.ScrollKey(keyData) Then
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ' ########################################
#End Region

    ' ############################
#Region "Seleccionar Items"
    ' ############################

    Public Property ItemSelected() As ListaItem
        Get
            Return Me.m_ItemSelected
        End Get
        Set(ByVal Value As ListaItem)
            ' Assigning the current item does nothing. An item that is not in Items is ignored
            ' silently, while Nothing clears the selection.
            If Object.ReferenceEquals(Me.m_ItemSelected, Value) Then Exit Property
            If Value IsNot Nothing AndAlso Not (Me.m_Items.Contains(Value)) Then Exit Property

            m_ItemSelected = Value
            ' Listeners receive the event before the repaint, and that repaint is skipped while an
            ' update block is open.
            RaiseEvent OnItemSelectedChange()

            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Contains(Nothing) is False, so with no selection the arrow keys change nothing but are still
    ''' consumed. The selection does not wrap at the first or last item.
    ''' </summary>
    Private Function ItemSelectKey(ByVal Keydata As Keys) As Boolean
        If Keydata = Keys.Up Then
            ' Hacia arriba
            If Me.m_Items.Contains(Me.m_ItemSelected) AndAlso _
                  Me.m_Items.IndexOf(Me.m_ItemSelected) > 0 Then
                ' Seleccionar el anterior
                Me.SeleccionarItem(Me.m_Items.IndexOf(Me.m_ItemSelected) - 1)
            End If
            Return True
        ElseIf Keydata = Keys.Down Then
            ' Hacia abajo
            If Me.m_Items.Contains(Me.m_ItemSelected) AndAlso _
                Me.m_Items.IndexOf(Me.m_ItemSelected) < (Me.m_Items.Count - 1) Then
                ' Seleccionar el siguiente
                Me.SeleccionarItem(Me.m_Items.IndexOf(Me.m_ItemSelected) + 1)
            End If
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' The BeginUpdate/EndUpdate pair stops the Refresh calls from the ItemSelected setter and from
    ''' SB_Scroll's ValueChanged handler, so only the final Refresh paints.
    ''' </summary>
    Private Sub SeleccionarItem(ByVal Indice As Integer)
        Me.BeginUpdate()

        ' Any index outside the list clears the selection instead of throwing.
        If Indice >= 0 And Indice < Me.m_Items.Count Then
            Me.ItemSelected = Me.m_Items(Indice)

            ' Y le aplicamos scroll para que sea visible
            If Indice < SB_Scroll.Value Then
                SB_Scroll.Value = Indice
            ElseIf Indice >= SB_Scroll.Value + SB_Scroll.LargeChange Then
                SB_Scroll.Value = Indice - SB_Scroll.LargeChange + 1
            End If
        Else
            Me.ItemSelected = Nothing
        End If

        ' OnItemSelectedChange is raised by the ItemSelected setter only when the selection
        ' changes.

        Me.EndUpdate()
        Refresh()
    End Sub
    ''' <summary>
    ''' Walks the visible row slots from SB_Scroll.Value, starting at y = CH_HEIGHT + 5 with the row
    ''' height stored by the last on-screen paint. With Value 2, a click at y=60 misses the slot 27
    ''' to 53 and falls in 53 to 79, so it selects item 3.
    ''' </summary>
    Private Function ItemSelectMouse(ByVal e As MouseEventArgs) As Boolean
        ' Tiene que ser el botón principal o el auxiliar, sino
        '   no me interesa el evento
        If Not e.Button = MouseButtons.Left And Not (e.Button = MouseButtons.Right) Then Return False

        ' A click left or right of the columns clears the selection and returns False, so the base
        ' MouseDown handling still runs.
        If e.X < 2 Or e.X > GetFilaWidth() - 2 Then
            ' Afuera del horizonrte de las celdas donde hizo click no hacemos nada
            Me.ItemSelected = Nothing
            Return False
        End If

        Dim Y As Integer = CH_HEIGHT + 5
        Dim i As Integer = SB_Scroll.Value
        While i <= SB_Scroll.Value + SB_Scroll.LargeChange
            If i >= 0 Then
                ' Both bounds are inclusive, so a click on the shared boundary pixel matches the
                ' upper row first.
                If e.Y >= Y And e.Y <= (Y + m_ItemHeight) Then
                    If i < m_Items.Count Then
                        ' A left click on the selected row clears the selection, while a right
                        ' click always selects the row.
                        If e.Button = MouseButtons.Left Then
                            If Object.ReferenceEquals(Me.ItemSelected, m_Items.Item(i)) Then
                                ' Si hago click en el que ya esta seleccionado listo, borro la selección
                                Me.ItemSelected = Nothing
                            Else
                                ' Sino pongo el seleccionado en éste elemento
                                Me.ItemSelected = m_Items.Item(i)
                            End If
                        Else
                            ' Con el click derecho selecciono el elemento
                            Me.ItemSelected = m_Items.Item(i)
                        End If
                    Else
                        ' Hubiera hecho click afuera de la zona en que hay items y entonces deselecciono
                        Me.ItemSelected = Nothing
                    End If

                    ' A click in an empty slot past the last item also lands here after clearing
                    ' the selection. Clicks above the first slot or below the last one fall
                    ' through to False without any change.
                    Return True
                End If

                Y += m_ItemHeight
            End If
            i += 1
        End While
        Return False
    End Function

    ' ########################################
#End Region

    ' ############################
#Region "Métodos de Diseño del Control"
    ' ############################

    Public Overloads Sub BeginUpdate()
        ' Cuando empieza a redibujar no se dibujara hasta que se llame a EndUpdate
        m_ActualizarEnable += 1
    End Sub
    ''' <summary>
    ''' Only decrements the counter and does not repaint, so callers call Refresh afterwards, as
    ''' SeleccionarItem does. Every BeginUpdate needs a matching EndUpdate, or the control never
    ''' paints again.
    ''' </summary>
    Public Overloads Sub EndUpdate()
        ' Cuando termina de redibujar
        m_ActualizarEnable -= 1
    End Sub

    ' ########################################
#End Region

    ' ############################
#Region "Manejo de Eventos del Control"
    ' ############################

    Private Sub DLista_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Exceptions thrown while drawing, for example by a custom Celda, are caught here and do
        ' not leave the Paint handler.
        Try
            If m_ActualizarEnable = 0 Then
                ' Exportar False makes this paint update the scroll bar and the stored row height
                ' for the client size.
                DibujarGrafico(e.Graphics, New Rectangle(0, 0, Me.Width, Me.Height), False, False)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DLista_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' A resize invalidates the control, so the next paint recounts the rows that fit and
        ' decides whether the bar is shown.
        Me.Invalidate()
    End Sub

    ' ########################################
#End Region

    ' ############################
#Region "Refresh"
    ' ############################

    Public Overloads Sub Refresh()
        ' These hide rather than override the base methods. Only calls made through a DLista
        ' reference respect the update counter.
        If m_ActualizarEnable = 0 Then
            MyBase.Refresh()
        End If
    End Sub
    Public Overloads Sub Update()
        If m_ActualizarEnable = 0 Then
            MyBase.Update()
        End If
    End Sub

    ' ########################################
#End Region

    ' ############################
#Region "Imprimir + Copiar"
    ' ############################

    Public Sub Imprimir(ByVal g As Graphics, ByVal R As Rectangle)
        ' Draws the current view into the caller's Graphics and rectangle without touching the
        ' scroll bar. The rows drawn are those from the current scroll position, clipped to R.
        DibujarGrafico(g, R, True, True)
    End Sub
    ''' <summary>
    ''' The control's Graphics supplies the DPI and a reference device context for the metafile. The
    ''' metafile's Graphics must be disposed before its handle is taken, so that recording is
    ''' complete.
    ''' </summary>
    Public Sub CopiarMetafile()
        Dim Xdpi, Ydpi As Single

        ' Aquí usamos el tamaño en milimetros del metafile para calcular
        '   el tamaño en píxels reales del metafile.
        Dim g As Graphics = Me.CreateGraphics
        Xdpi = g.DpiX
        Ydpi = g.DpiY
        Dim hDC As IntPtr = g.GetHdc
        ' For 96 dpi this gives a rectangle of about 567 by 350 pixels.
        Dim Rect As New Rectangle(0, 0, CInt(MF_WIDTH * Xdpi / 25.4), CInt(MF_HEIGHT * Ydpi / 25.4))
        Dim Mf As New Imaging.Metafile(hDC, Rect, Imaging.MetafileFrameUnit.Pixel)
        Dim gMf As Graphics = Graphics.FromImage(Mf)

        ' Como el metafile va a ser transparente ponemos un Clear para simular el color de fondo
        ' y que no se me superponga con el fondo de color gris
        gMf.Clear(Color.White)

        ' Exportar True keeps the on-screen scroll state, though DibujarColumna still rewrites
        ' each column's X for this rectangle.
        DibujarGrafico(gMf, Rect, True, False)

        ' Uso el tamaño del metafile para hacer el RectTemp
        gMf.DrawRectangle(Pens.Black, Rect.X, Rect.Y, Rect.Width - 1, Rect.Height - 1)
        gMf.Dispose()

        ' The device context is released only after the metafile has been drawn, and before the
        ' Graphics is disposed.
        g.ReleaseHdc(hDC)
        g.Dispose()
        ' The helper takes the metafile's handle, so Mf is only disposed here afterwards.
        ClipboardMetafileHelper.PutEnhMetafileOnClipboard(Me.Handle, Mf)
        Mf.Dispose()
    End Sub
    ''' <summary>
    ''' Builds tab-separated text with one header line of column names and then one line per item.
    ''' Every line has one field per column, and cells beyond the column count are dropped.
    ''' </summary>
    Public Sub CopiarLista()
        Dim sb As Text.StringBuilder = New Text.StringBuilder

        Dim i As Integer
        Dim ColLast As Columna = Nothing
        ' The last column is found once so the header knows where to end the line.
        If m_Columnas.Count > 0 Then ColLast = m_Columnas(m_Columnas.Count - 1)

        ' Add the header
        Dim c As Columna
        For Each c In m_Columnas
            sb.Append(c.Nombre)
            If c Is ColLast Then
                sb.Append(vbCrLf)
            Else
                sb.Append(vbTab)
            End If
        Next

        ' Add the items
        Dim li As ListaItem
        For Each li In m_Items
            For i = 0 To m_Columnas.Count - 1
                ' A missing cell leaves an empty field but keeps the tab, so columns stay aligned.
                ' For example, columns A and B with a single cell "x" give "A<tab>B" and "x<tab>"
                ' on separate lines.
                If i < li.m_Celdas.Count Then
                    sb.Append(li.Celdas.Item(i).Texto)
                End If

                If i = m_Columnas.Count - 1 Then
                    sb.Append(vbCrLf)
                Else
                    sb.Append(vbTab)
                End If
            Next
        Next

        ' Copy to clipboard
        Clipboard.SetDataObject(sb.ToString)
    End Sub
#End Region

    ''' <summary>
    ''' Puts a copy of the enhanced metafile on the clipboard. On success the clipboard owns that
    ''' copy; on failure this code deletes it.
    ''' </summary>
    Private Class ClipboardMetafileHelper
        '' Declarations for dealing with the clipboard
        ' Function should be used to put an Enhanced Metafile on the clipboard
        ' Param - hWnd: Handle of Window OpenClipBoard should be called with
        ' Param - mf: Enhanced Metafile to put on clipboard
        ' Returns true on success
        Public Declare Function OpenClipboard Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean
        Public Declare Function EmptyClipboard Lib "user32.dll" () As Boolean
        Public Declare Function SetClipboardData Lib "user32.dll" (ByVal uFormat As Integer, ByVal hWnd As IntPtr) As IntPtr
        Public Declare Function CloseClipboard Lib "user32.dll" () As Boolean
        Public Declare Function CopyEnhMetaFile Lib "gdi32.dll" Alias "CopyEnhMetaFileA" (ByVal hemfSrc As IntPtr, ByVal hNULL As IntPtr) As IntPtr
        Public Declare Function DeleteEnhMetaFile Lib "gdi32.dll" (ByVal hemfSrc As IntPtr) As Boolean

        Public Shared Function PutEnhMetafileOnClipboard(ByVal hWnd As IntPtr, ByVal mf As Imaging.Metafile) As Boolean
            Dim bResult As Boolean = False

            Dim hEMF, hEMF2 As IntPtr

            ' Once this handle is taken the Metafile object no longer owns it, so this code
            ' deletes it at the end.
            hEMF = mf.GetHenhmetafile() ' invalidates mf
            If Not hEMF.Equals(New IntPtr(0)) Then
                ' A null file name makes the copy memory-based, and the copy is what gets handed
                ' to the clipboard.
                hEMF2 = CopyEnhMetaFile(hEMF, New IntPtr(0))
                If Not hEMF2.Equals(New IntPtr(0)) Then
                    ' If another window holds the clipboard, OpenClipboard fails and the result
                    ' stays False.
                    If OpenClipboard(hWnd) Then
                        If EmptyClipboard() Then
                            Dim hRes As IntPtr = SetClipboardData(14, ' CF_ENHMETAFILE
                                        hEMF2)
                            ' Success is judged by SetClipboardData returning the same handle,
                            ' after which the copy belongs to the system and must not be deleted
                            ' here.
                            bResult = hRes.Equals(hEMF2)
                            CloseClipboard()
                        End If
                    End If
                    ' The copy is deleted only when it did not reach the clipboard.
                    If Not bResult Then DeleteEnhMetaFile(hEMF2)
                End If
                ' The original handle is always deleted, since the clipboard holds only the copy.
                DeleteEnhMetaFile(hEMF)
            End If

            Return bResult
        End Function
    End Class

End Class
