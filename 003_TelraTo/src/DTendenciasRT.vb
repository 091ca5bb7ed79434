' Windows Forms user control that plots sampled series against a rolling time sweep. Each series
' is a Tendencia, a ring buffer of values and validity flags. Each distinct unit string gets its
' own EjeY axis in a Hashtable. The axes are stacked to the left of the plot, and a reference
' table in the plot's top-right corner shows current and cursor values. Every screen paint runs
' through DibujarGrafico. It first rebuilds the axes (SetEjeY) and then writes the plot rectangle
' into the m_Xmin..m_H fields; mouse hit-testing and the partial-invalidation helpers read those
' fields, so they are only meaningful after a screen paint. New samples arrive through
' Tendencia.Add, and Actualizar then invalidates just the strips that changed. BeginUpdate and
' EndUpdate form a nesting counter that blocks Paint, Refresh and Update while it is nonzero.
' Printing (Imprimir) and copying an enhanced metafile to the clipboard reuse the same drawing
' path in export mode.
Imports NORREREXOnLine.Entity
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Public Class DTendenciasRT

    Private Declare Function OpenClipboard Lib "user32" (ByVal hwnd As IntPtr) As Long
    Private Declare Function CloseClipboard Lib "user32" () As Long
    Private Declare Function EmptyClipboard Lib "user32" () As Long
    Private Declare Function SetClipboardData Lib "user32" (ByVal wFormat As Long, ByVal hMem As IntPtr) As Long

    ''' <summary>
    ''' Thin P/Invoke wrappers over user32 clipboard calls and gdi32 enhanced-metafile calls.
    ''' PutEnhMetafileOnClipboard combines them to place a GDI+ Metafile on the clipboard as an
    ''' enhanced-metafile handle.
    ''' </summary>
    Private Class ClipboardMetafileHelper
        <DllImport("user32.dll", EntryPoint:="OpenClipboard", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function OpenClipboard(ByVal hWnd As IntPtr) As Boolean
        End Function

        <DllImport("user32.dll", EntryPoint:="EmptyClipboard", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function EmptyClipboard() As Boolean
        End Function

        <DllImport("user32.dll", EntryPoint:="SetClipboardData", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function SetClipboardData(ByVal uFormat As Integer, ByVal hWnd As IntPtr) As IntPtr
        End Function

        <DllImport("user32.dll", EntryPoint:="CloseClipboard", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function CloseClipboard() As Boolean
        End Function

        ''' <summary>
        ''' Called with a null file name, CopyEnhMetaFile returns a memory-based copy of the
        ''' metafile. That copy is the handle handed to the clipboard.
        ''' </summary>
        <DllImport("gdi32.dll", EntryPoint:="CopyEnhMetaFileA", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function CopyEnhMetaFile(ByVal hemfSrc As IntPtr, ByVal hNULL As IntPtr) As IntPtr
        End Function

        <DllImport("gdi32.dll", EntryPoint:="DeleteEnhMetaFile", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function DeleteEnhMetaFile(ByVal hemfSrc As IntPtr) As Boolean
        End Function

        ' Copia un metafile al portapapeles.
        Public Shared Function PutEnhMetafileOnClipboard(ByVal hWnd As IntPtr, ByVal mf As Metafile) As Boolean
            ' Starts false so that every early exit (no handle, no copy, clipboard busy, or
            ' SetClipboardData failing) reports failure to the caller.
            Dim bResult As Boolean = False
            Dim hEMF, hEMF2, hRes As IntPtr
            ' GetHenhmetafile yields a GDI handle that the caller must free with
            ' DeleteEnhMetaFile. That is done unconditionally a few lines below.
            hEMF = mf.GetHenhmetafile()
            If Not hEMF.Equals(New IntPtr(0)) Then
                ' A separate copy is made because a successful SetClipboardData transfers
                ' ownership of the handle to the clipboard. The source handle can then still be
                ' deleted here without invalidating what the clipboard holds.
                hEMF2 = CopyEnhMetaFile(hEMF, New IntPtr(0))
                If Not hEMF2.Equals(New IntPtr(0)) AndAlso OpenClipboard(hWnd) AndAlso EmptyClipboard() Then
                    ' The copy is handed over in clipboard format 14. Success is recognised when
                    ' SetClipboardData returns the very handle it was given.
                    hRes = SetClipboardData(14, hEMF2)
                    bResult = hRes.Equals(hEMF2)
                    CloseClipboard()
                End If
                ' If the clipboard did not take the copy, nobody else owns it, so it is freed
                ' here. After success it belongs to the clipboard and must not be deleted.
                If Not bResult Then DeleteEnhMetaFile(hEMF2)
                DeleteEnhMetaFile(hEMF)
            End If
            Return bResult
        End Function
    End Class


    ''' <summary>
    ''' Delegate signatures for the events below. Selector positions and cursor values are passed in
    ''' milliseconds within the sweep, and OnEscalaChange carries the unit whose axis limits
    ''' changed.
    ''' </summary>
    Public Delegate Sub OnCursorVisibleChangedEventHandler()
    Public Delegate Sub OnReferenciaVisibleChangeEventHandler()
    Public Delegate Sub OnEscalaChangeEventHandler(ByVal Unidad As String)
    Public Delegate Sub OnCursorValueChangedEventHandler(ByVal Value As Long)
    Public Delegate Sub OnSelectorVisibleChangedEventHandler()
    Public Delegate Sub OnSelectorMovedEventHandler(ByVal Desde As Long, ByVal Hasta As Long)
    Public Delegate Sub OnTendenciaSeleccionadaChangeEventHandler(ByVal Value As Tendencia)

    ''' <summary>
    ''' Raised from the matching property setters (CursorVisible, ReferenciaVisible,
    ''' SelectorVisible, CursorValor, TendenciaSeleccionada). OnSelectorMoved also fires while the
    ''' band is dragged, and OnEscalaChange fires from the AjustarEscala and AjustarRango overloads
    ''' only when a limit actually changes.
    ''' </summary>
    Public Event OnCursorVisibleChanged As OnCursorVisibleChangedEventHandler
    Public Event OnReferenciaVisibleChange As OnReferenciaVisibleChangeEventHandler
    Public Event OnSelectorVisibleChanged As OnSelectorVisibleChangedEventHandler
    Public Event OnSelectorMoved As OnSelectorMovedEventHandler
    Public Event OnCursorValueChanged As OnCursorValueChangedEventHandler
    Public Event OnTendenciaSeleccionadaChange As OnTendenciaSeleccionadaChangeEventHandler
    Public Event OnEscalaChange As OnEscalaChangeEventHandler


    ''' <summary>
    ''' The style flags route all painting through the Paint handler into an off-screen buffer.
    ''' Frequent partial invalidations from ActualizarRegion and the cursor code would otherwise
    ''' flicker.
    ''' </summary>
    Public Sub New()
        'This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        'set styles
        Dim flags As ControlStyles = ControlStyles.AllPaintingInWmPaint Or _
                                      ControlStyles.UserPaint Or _
                                           ControlStyles.DoubleBuffer

        'set styles
        SetStyle(flags, True)
    End Sub

#Region "Miembros privados"

    ''' <summary>
    ''' Pixel gap kept around the plot. DibujarGrafico subtracts it twice from each dimension, and
    ''' CheckMousePosition uses it as the vertical limit of the axis zones.
    ''' </summary>
    Private m_Margen As Integer = 5

    ''' <summary>
    ''' Rewritten by CheckMousePosition on every mouse down, move and up. It is EMousePlace.None
    ''' when the pointer is outside every zone.
    ''' </summary>
    Private m_MousePosicion As EMousePlace
    ''' <summary>
    ''' Unit key and module of the Y axis under the pointer. They are Nothing and 0 whenever the
    ''' pointer is not over an axis.
    ''' </summary>
    Private m_MouseUndSelected As String
    Private m_MouseUndModSelected As Single

    ''' <summary>
    ''' Keys are unit strings and values are EjeY objects. SetEjeY rebuilds the set on every paint.
    ''' Drawing, width measuring and hit-testing all walk Keys, which yields one consistent order
    ''' while the table is unchanged, and that order fixes which axis sits nearest the plot.
    ''' </summary>
    Private m_Ejes As New Hashtable
    Private m_Tendencias As New ColeccionDeTendencias

    Private m_ReferenciaVisible As Boolean

    ''' <summary>
    ''' Time origin. Every time value in the control is a millisecond offset from this date, applied
    ''' through AddMilliseconds.
    ''' </summary>
    Private m_TiempoInicial As Date = Now
    ''' <summary>
    ''' Length of one sweep in milliseconds. A buffer slot i of a trend with length L sits at i *
    ''' m_Tiempo / L; for example slot 1200 of 2400 lies at 300000 of 600000.
    ''' </summary>
    Private m_Tiempo As Long = 600000
    ''' <summary>
    ''' Visible window inside the sweep, in milliseconds, with 0 &lt;= m_EjeXMin and m_EjeXMax &lt;=
    ''' m_Tiempo. Every time-to-pixel mapping divides by m_EjeXMax - m_EjeXMin.
    ''' </summary>
    Private m_EjeXMax As Long = 600000
    Private m_EjeXMin As Long = 0

    '---------------------------------------------------------------------
    'Titulos y nombres.

    Private m_StrNombre As String
    Private m_StrTituloTendencias As String
    ' Constantes.
    Private Const CAPTION_HEIGHT As Integer = 11
    ''' <summary>
    ''' The blank gap drawn just ahead of the newest sample spans 1/40 of the visible window. With a
    ''' 600000 ms window that is 15000 ms, or 60 samples of a 2400-slot buffer.
    ''' </summary>
    Private Const BLANK_SIZE As Integer = 40

    ' Dimensiones del área común de las gráficas con respecto al UserControl.
    Private m_Xmin As Integer
    ''' <summary>
    ''' These fields are written only by screen paints (Exportar False), in control pixels. m_W and
    ''' m_H are the plot's width and height, and the cursor, selector and invalidation code all
    ''' depend on them.
    ''' </summary>
    Private m_Xmax As Integer
    Private m_Ymin As Integer
    Private m_Ymax As Integer
    Private m_W As Integer
    Private m_H As Integer

    ''' <summary>
    ''' Curves switch to a min/max envelope once the visible window covers 2 * 2400 = 4800 samples
    ''' or more. Buckets are then BufferLen \ 2400 samples wide.
    ''' </summary>
    Private Const CANT_PUNTOS As Integer = 2400
    Private Const LINE_WIDTH As Single = 1.0F
    Private Const LINE_WIDTH_SELECTED As Single = 2.0F
    Private Const TRANSPARENT As Boolean = False
    Private Const SMOOTH As Boolean = True

#End Region

#Region "Ventana de Referencia"

    ''' <summary>
    ''' Size of the reference table's row area from the last screen paint. ActualizarRegion, the
    ''' cursor invalidation code, RegionReferencia and CheckMousePosition derive the table's screen
    ''' rectangle from it.
    ''' </summary>
    Private m_RefSize As System.Drawing.Size

#End Region

#Region "Tablas de datos"

    ''' <summary>
    ''' Row count of m_TablaTendencias minus its extra row. Changing it through
    ''' CantidadMaximaTendencias rebuilds that table.
    ''' </summary>
    Private m_CantidadMaximaTendencias As Integer = 10

    ''' <summary>
    ''' Grid of text cells with per-row and per-column visibility and a per-row colour index. Its
    ''' main output is an RTF table fragment from GetRTFString, whose column widths come from the
    ''' pixel widths stored through Width.
    ''' </summary>
    Public Class Tabla
        Private m_Fil, m_Col As Integer
        Private m_Visible As Boolean = False
        Private m_CuadroColor As Boolean = False
        Private m_Textos(,) As String
        Private m_FilasVisibles() As Boolean
        Private m_ColumnasVisibles() As Boolean
        Private m_Width(,) As Integer
        Private m_Rec As New System.Drawing.Rectangle
        Private m_Titulo As String
        Private m_AltoFila As Integer
        Private m_ColorIdx() As Integer

        Public Property AltoFila() As Integer
            Get
                Return m_AltoFila
            End Get
            Set(ByVal Value As Integer)
                m_AltoFila = Value
            End Set
        End Property
        ''' <summary>
        ''' All rows and columns start visible. Texts and widths start as Nothing and 0 until
        ''' callers fill them.
        ''' </summary>
        Friend Sub New(ByVal Fil As Integer, ByVal Col As Integer)
            m_Fil = Fil
            m_Col = Col
            ReDim m_Textos(m_Fil - 1, m_Col - 1)
            ReDim m_Width(m_Fil - 1, m_Col - 1)
            ReDim m_FilasVisibles(m_Fil - 1)
            ReDim m_ColumnasVisibles(m_Col - 1)
            ReDim m_ColorIdx(m_Fil - 1)
            Dim I, J As Integer
            For I = 0 To m_FilasVisibles.Length - 1
                m_FilasVisibles(I) = True
            Next
            For J = 0 To m_ColumnasVisibles.Length - 1
                m_ColumnasVisibles(J) = True
            Next
        End Sub

        Public Property Visible() As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal Value As Boolean)
                m_Visible = Value
            End Set
        End Property

        ''' <summary>
        ''' Default property, so tabla(i) reads or writes the colour index of row i. Writing the
        ''' current value does nothing.
        ''' </summary>
        Default Public Property ColorIdx(ByVal idx As Integer) As Integer
            Get
                Return m_ColorIdx(idx)
            End Get
            Set(ByVal Value As Integer)
                If m_ColorIdx(idx) = Value Then Return
                m_ColorIdx(idx) = Value
            End Set
        End Property

        Public Property Titulo() As String
            Get
                Return m_Titulo
            End Get
            Set(ByVal Value As String)
                m_Titulo = Value
            End Set
        End Property


        Public Property Texto(ByVal Fila As Integer, ByVal Columna As Integer) As String
            Get
                Return m_Textos(Fila, Columna)
            End Get
            Set(ByVal Value As String)
                m_Textos(Fila, Columna) = Value
            End Set
        End Property

        Public Property FilaVisible(ByVal Fila As Integer) As Boolean
            Get
                Return m_FilasVisibles(Fila)
            End Get
            Set(ByVal Value As Boolean)
                m_FilasVisibles(Fila) = Value
            End Set
        End Property


        Public Property ColumnaVisible(ByVal Columna As Integer) As Boolean
            Get
                Return m_ColumnasVisibles(Columna)
            End Get
            Set(ByVal Value As Boolean)
                m_ColumnasVisibles(Columna) = Value
            End Set
        End Property


        Public Property Width(ByVal Fila As Integer, ByVal Columna As Integer) As Integer
            Get
                Return m_Width(Fila, Columna)
            End Get
            Set(ByVal Value As Integer)
                m_Width(Fila, Columna) = Value
            End Set
        End Property

        Public ReadOnly Property Filas() As Integer
            Get
                Return m_Fil
            End Get
        End Property

        Public ReadOnly Property Columnas() As Integer
            Get
                Return m_Col
            End Get
        End Property

        Friend ReadOnly Property Rec() As System.Drawing.Rectangle
            Get
                Return m_Rec
            End Get
        End Property


        ''' <summary>
        ''' Counts the True flags. Hidden rows still occupy their slot in the arrays, so indices
        ''' stay stable.
        ''' </summary>
        Public Function FilasVisiblesCount() As Integer
            Dim I As Integer = 0
            Dim B As Boolean
            For Each B In m_FilasVisibles
                If B Then I += 1
            Next
            Return I
        End Function

        Public Function ColumnasVisiblesCount() As Integer
            Dim I As Integer = 0
            Dim B As Boolean
            For Each B In m_ColumnasVisibles
                If B Then I += 1
            Next
            Return I
        End Function

        ''' <summary>
        ''' A column is as wide as its widest visible row plus 15 pixels of padding, or 0 when
        ''' hidden. For example, visible widths of 40 and 55 give 70.
        ''' </summary>
        Friend Function GetColWidth(ByVal Columna As Integer) As Integer
            If Not (m_ColumnasVisibles(Columna)) Then Return 0
            Dim I As Integer = 0
            Dim J As Integer
            For J = 0 To m_Fil - 1
                If m_FilasVisibles(J) Then
                    I = Math.Max(I, m_Width(J, Columna))
                End If
            Next
            Return I + 15
        End Function

        ''' <summary>
        ''' Sums GetColWidth over every column, so hidden ones add 0. GetRTFString relies on this to
        ''' compare the full width against the visible width.
        ''' </summary>
        Friend Function GetTotalWidth() As Integer
            Dim I As Integer = 0
            Dim J As Integer
            For J = 0 To m_Col - 1
                I = I + GetColWidth(J)
            Next
            Return I
        End Function

        Friend Sub SetRec(ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer)
            m_Rec.X = X
            m_Rec.Y = Y
            m_Rec.Width = W
            m_Rec.Height = H
        End Sub

        ''' <summary>
        ''' Bounds are inclusive on all four sides. A hidden table never reports a hit.
        ''' </summary>
        Friend Function RecInside(ByVal X As Integer, ByVal Y As Integer) As Boolean
            If Not m_Visible Then Return False
            If X < Me.Rec.Left Then Return False
            If X > Me.Rec.Right Then Return False
            If Y < Me.Rec.Top Then Return False
            If Y > Me.Rec.Bottom Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Produces RTF table control words without the enclosing document group. The caller must
        ''' wrap the result in a full RTF document. Widths are 10 units per pixel plus 200 per cell.
        ''' </summary>
        Public Function GetRTFString() As String
            Dim Str As String = "\fs16\trowd\trgaph0\trleft0\trrh0"
            ' TotalWidth still charges 200 for each hidden column, so it is at least the visible
            ' width. The difference is spread evenly over the visible cells to keep the table's
            ' overall width.
            Dim TotalWidth As Integer = 10 * GetTotalWidth() + 200 * m_Col
            Dim VisibleWidth As Integer

            Dim I, J As Integer
            VisibleWidth = 0
            For J = 0 To m_Col - 1
                If m_ColumnasVisibles(J) Then
                    VisibleWidth = VisibleWidth + (10 * GetColWidth(J) + 200)
                End If
            Next

            Dim Incremento As Integer = 0
            If TotalWidth <= VisibleWidth Then
                TotalWidth = VisibleWidth
            Else
                ' Worked example: three columns, the second hidden, GetColWidth 50, 0 and 60.
                ' TotalWidth = 10 * 110 + 600 = 1700 and VisibleWidth = 700 + 800 = 1500, so
                ' Incremento = 100. The row edges then fall at 800 and 1700, matching the title
                ' row.
                Incremento = CInt((TotalWidth - VisibleWidth) / ColumnasVisiblesCount)
            End If

            ' The title row is a single bordered cell whose right edge is TotalWidth, so it spans
            ' the whole table.
            Str = Str & "\clbrdrt\brdrs" & " " & _
                        "\clbrdrl\brdrs" & " " & _
                        "\clbrdrb\brdrs" & " " & _
                        "\clbrdrr\brdrs" & _
                        " \cellx" & TotalWidth.ToString
            ' The title is centred and bold. The \b0 turns bold off again before the cell ends so
            ' data rows start unbolded.
            Str = Str & "\pard\intbl\qc\b\cbpat1 " & m_Titulo & "  \b0\cell"
            Str = Str & "\pard\intbl\row"

            Dim X As Integer

            ' Exportación de datos de la tabla.
            For I = 0 To m_Fil - 1
                If m_FilasVisibles(I) Then
                    ' Each visible data row needs its own row definition. Its cells are declared
                    ' with cumulative right edges (\cellx) before any cell text is written.
                    Str = Str & "\trowd\trgaph0\trleft0\trrh0"
                    VisibleWidth = 0
                    X = 0
                    ' Edges accumulate per visible column, including the share Incremento. The
                    ' last edge therefore reaches TotalWidth.
                    For J = 0 To m_Col - 1
                        If m_ColumnasVisibles(J) Then
                            VisibleWidth += 10 * GetColWidth(J) + 200 + Incremento
                            Str = Str & _
                            "\clbrdrt\brdrs" & " " & _
                            "\clbrdrl\brdrs" & " " & _
                            "\clbrdrb\brdrs" & " " & _
                            "\clbrdrr\brdrs" & _
                            " \cellx" & Math.Round(VisibleWidth).ToString
                        End If
                    Next
                    ' Writes the cell contents in the same column order and with the same
                    ' visibility test as the edge loop. The number of \cell entries therefore
                    ' matches the number of \cellx edges.
                    For J = 0 To m_Col - 1
                        If m_ColumnasVisibles(J) Then
                            Str = Str & "\pard\intbl\qc " & m_Textos(I, J) & "\cell"
                        End If
                    Next
                    Str = Str & "\pard\intbl\row"
                End If
            Next
            Return Str
        End Function
    End Class

    ''' <summary>
    ''' Sized at construction from the initial limit of 10, giving 11 rows. Setting
    ''' CantidadMaximaTendencias later recreates it with the new size.
    ''' </summary>
    Private m_TablaTendencias As New Tabla(m_CantidadMaximaTendencias + 1, 3)

#End Region

#Region "Tipos"

    ''' <summary>
    ''' Zones that CheckMousePosition assigns to the pointer. Grafico is the plot area and
    ''' Referencia the value table over it.
    ''' </summary>
    Public Enum EMousePlace
        EscalaTiempo = 0
        EscalaAmplitud = 1
        Grafico = 2
        Referencia = 3
        None = 4
    End Enum

    ''' <summary>
    ''' One plotted series. m_Values and m_Status form a ring buffer of m_BufferLen slots. m_Index
    ''' counts samples ever added (-1 when empty, never wrapped), so the newest slot is m_Index Mod
    ''' m_BufferLen and the sweep time of the newest sample is m_Index * m_Tiempo \ m_BufferLen.
    ''' </summary>
    Public Class Tendencia
        Friend m_Nombre As String
        Private m_Unidad As String
        Private m_Digital As Boolean
        ''' <summary>
        ''' A value above 0 marks the series as modular. Its axis limits round to multiples of it,
        ''' and labels wrap into [0, modulo).
        ''' </summary>
        Friend m_UnidadMod As Single = 0.0F
        ''' <summary>
        ''' -1 means no colour assigned. The collection resets it to -1 when the trend is removed.
        ''' Drawing uses it as an index into Preferencias.ColorCurvas.
        ''' </summary>
        Friend m_ColorIdx As Integer = -1
        Private m_Max As Single
        Friend m_Min As Single
        Friend m_Visible As Boolean = False
        ''' <summary>
        ''' Factor applied to stored values only for display (labels, table, GetEscalaMax/Min).
        ''' Limits and samples stay in stored units.
        ''' </summary>
        Friend m_KUnidad As Single = 1.0F
        Friend m_BufferLen As Integer
        Friend m_Index As Long = -1
        Friend m_Values() As Single
        Friend m_Status() As Boolean
        ''' <summary>
        ''' Copy of m_Index taken each time DibujarTendencia runs. ActualizarRegion compares it with
        ''' m_Index to find the strip not yet painted.
        ''' </summary>
        Friend m_DrawIndex As Long = -1
        ''' <summary>
        ''' The four fields below are recomputed during painting. m_Valor and m_CursorTexto are set
        ''' by DibujarTablas, and the cursor pair by DibujarCursorCruces, which runs earlier in the
        ''' same paint.
        ''' </summary>
        Friend m_Valor As String
        Friend m_CursorTexto As String
        Friend m_CursorValor As Single
        Friend m_CursorValorValido As Boolean

        ''' <summary>
        ''' Len must be at least 1, since Add takes positions Mod m_BufferLen.
        ''' </summary>
        Public Sub New(ByVal Len As Integer)
            m_BufferLen = Len
            ReDim m_Values(Len - 1)
            ReDim m_Status(Len - 1)
        End Sub

        Public Property Nombre() As String
            Get
                Return m_Nombre
            End Get
            Set(ByVal Value As String)
                m_Nombre = Value
            End Set
        End Property

        Public Property Digital() As Boolean
            Get
                Return m_Digital
            End Get
            Set(ByVal Value As Boolean)
                m_Digital = Value
            End Set
        End Property

        Public ReadOnly Property ColorIdx() As Integer
            Get
                Return m_ColorIdx
            End Get
        End Property

        Public Property Unidad() As String
            Get
                Return m_Unidad
            End Get
            Set(ByVal Value As String)
                m_Unidad = Value
            End Set
        End Property

        Public Property UnidadModulo() As Single
            Get
                Return m_UnidadMod
            End Get
            Set(ByVal Value As Single)
                m_UnidadMod = Value
            End Set
        End Property

        Public Property Maximo() As Single
            Get
                Return m_Max
            End Get
            Set(ByVal Value As Single)
                m_Max = Value
            End Set
        End Property

        Public Property Minimo() As Single
            Get
                Return m_Min
            End Get
            Set(ByVal Value As Single)
                m_Min = Value
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal Value As Boolean)
                If m_Visible = Value Then Return
                m_Visible = Value
            End Set
        End Property

        Public Property KUnidad() As Single
            Get
                Return m_KUnidad
            End Get
            Set(ByVal Value As Single)
                If m_KUnidad = Value Then Return
                m_KUnidad = Value
            End Set
        End Property

        ''' <summary>
        ''' Only the counter is reset. The old values stay in the arrays but are ignored, because
        ''' GetMaxMin and DibujarTendencia return early while m_Index &lt; 0.
        ''' </summary>
        Public Sub Clear()
            m_Index = -1
        End Sub

        ''' <summary>
        ''' Writes into the slot after the newest one and then advances the counter. With a length
        ''' of 4, the fifth call has m_Index going from 3 to 4 and overwrites slot 0.
        ''' </summary>
        Public Sub Add(ByVal Value As Single, ByVal Status As Boolean)
            Dim I As Integer = CInt((m_Index + 1) Mod m_BufferLen)
            m_Values(I) = Value
            m_Status(I) = Status
            m_Index = m_Index + 1
        End Sub

        ''' <summary>
        ''' Resizing discards all samples and both indices, since ReDim without Preserve allocates
        ''' fresh arrays.
        ''' </summary>
        Public Sub SetLen(ByVal Len As Integer)
            m_BufferLen = Len
            ReDim m_Values(Len - 1)
            ReDim m_Status(Len - 1)
            m_Index = -1
            m_DrawIndex = -1
        End Sub
    End Class

    ''' <summary>
    ''' Typed wrapper over CollectionBase. The hooks reject anything that is not a Tendencia before
    ''' the inner list changes. OnRemove also clears the removed trend's colour index.
    ''' CollectionBase.Clear goes through OnClear rather than OnRemove, so clearing leaves colour
    ''' indices as they were.
    ''' </summary>
    Public Class ColeccionDeTendencias
        Inherits System.Collections.CollectionBase

        Default Public Property Item(ByVal index As Integer) As Tendencia
            Get
                Return CType(List(index), Tendencia)
            End Get
            Set(ByVal Value As Tendencia)
                List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As Tendencia) As Integer
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As Tendencia) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As Tendencia)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As Tendencia)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As Tendencia) As Boolean
            Return List.Contains(value)
        End Function

        Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
            If Not TypeOf value Is Tendencia Then
                Throw New ArgumentException("value must be of type Tendencia.", "value")
            End If
        End Sub

        Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
            If Not TypeOf value Is Tendencia Then
                Throw New ArgumentException("value must be of type Tendencia.", "value")
            End If
            CType(value, Tendencia).m_ColorIdx = -1
        End Sub

        Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
            If Not TypeOf newValue Is Tendencia Then
                Throw New ArgumentException("newValue must be of type Tendencia.", "value")
            End If
        End Sub

        Protected Overrides Sub OnValidate(ByVal value As Object)
            If Not TypeOf value Is Tendencia Then
                Throw New ArgumentException("value must be of type Tendencia.", "value")
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Axis limits for one unit, in stored units. Displayed figures are these times KUnidad. Width
    ''' is measured on each paint by GetEjesYWidth and then used for stacking and hit-testing.
    ''' </summary>
    Friend Class EjeY
        Private m_Max As Single = 10.0F
        Private m_Min As Single = 0.0F
        Private m_Width As Integer
        Private m_Modulo As Single
        Private m_KUnidad As Single = 1.0F
        Private m_Digital As Boolean

        Public Property KUnidad() As Single
            Get
                Return m_KUnidad
            End Get
            Set(ByVal Value As Single)
                m_KUnidad = Value
            End Set
        End Property

        Public Property Digital() As Boolean
            Get
                Return m_Digital
            End Get
            Set(ByVal Value As Boolean)
                m_Digital = Value
            End Set
        End Property

        Public Property Modulo() As Single
            Get
                Return m_Modulo
            End Get
            Set(ByVal Value As Single)
                m_Modulo = Value
            End Set
        End Property

        Public Property Max() As Single
            Get
                Return m_Max
            End Get
            Set(ByVal Value As Single)
                m_Max = Value
            End Set
        End Property

        Public Property Min() As Single
            Get
                Return m_Min
            End Get
            Set(ByVal Value As Single)
                m_Min = Value
            End Set
        End Property

        Public Property Width() As Integer
            Get
                Return m_Width
            End Get
            Set(ByVal Value As Integer)
                m_Width = Value
            End Set
        End Property

        Public ReadOnly Property Escala() As Single
            Get
                Return m_Max - m_Min
            End Get
        End Property

        Public Sub SetEscalaDigital()
            If Preferencias.TrdDivisionesY > 2 Then
                ' The "Else" branch below covers two or fewer divisions, where a fixed -0.2..1.2
                ' range is used instead.
                Dim Paso As Single = CSng(1 / (Preferencias.TrdDivisionesY - 2))
                m_Max = (Preferencias.TrdDivisionesY - 1) * Paso
                m_Min = -Paso
            Else
                m_Max = 1.2F
                m_Min = -0.2F
            End If
        End Sub
    End Class

#End Region

#Region "Cursor"

    ''' <summary>
    ''' Cursor position in milliseconds within the sweep. It is -1 until set, and CursorVisible
    ''' recentres it when it lies outside the window.
    ''' </summary>
    Private m_CursorX As Long = -1
    ''' <summary>
    ''' True from a left click in the plot (CursorMouseDown) until mouse up, or until CursorVisible
    ''' changes. While True, CheckMousePosition treats the pointer as being in the plot wherever it
    ''' is.
    ''' </summary>
    Private m_CursorMoviendo As Boolean
    Private m_CursorVisible As Boolean

#End Region

#Region "Selector"
    ''' <summary>
    ''' Drag states of the selector: idle, moving the whole band, or dragging the first or the
    ''' second edge.
    ''' </summary>
    Private Enum ESelectorEstados
        Nada = 0
        Moviendo = 1
        ModificandoTiempo1 = 2
        ModificandoTiempo2 = 3
    End Enum

#End Region

    Private m_TendenciaSeleccionada As Tendencia
    ''' <summary>
    ''' Nesting depth of BeginUpdate. Paint, Refresh and Update do nothing unless it is exactly 0.
    ''' </summary>
    Private m_ActualizarEnable As Integer = 0

    ''' <summary>
    ''' Metafile size in millimetres, converted to pixels in CopiarMetafile as mm * dpi / 25.4.
    ''' </summary>
    Const MF_WIDTH As Single = 150
    Const MF_HEIGHT As Single = 92.7

#Region "Propiedades"

#Region "Edición"

    Public Property Margen() As Integer
        Get
            Return m_Margen
        End Get
        Set(ByVal Value As Integer)
            m_Margen = Value
        End Set
    End Property

    Public ReadOnly Property MousePosicion() As EMousePlace
        Get
            Return m_MousePosicion
        End Get
    End Property

    Public ReadOnly Property MouseUndSelected() As String
        Get
            Return m_MouseUndSelected
        End Get
    End Property

    Public ReadOnly Property MouseUndModSelected() As Single
        Get
            Return m_MouseUndModSelected
        End Get
    End Property


#End Region

#Region "Ejes"

#Region "Escala"

    ''' <summary>
    ''' Auto-scales every axis under one BeginUpdate. The per-unit Refresh calls are therefore
    ''' suppressed, and a single repaint follows once EndUpdate has restored the counter.
    ''' </summary>
    Public Sub AjustarEscala()
        BeginUpdate()
        Dim K As String
        For Each K In m_Ejes.Keys
            AjustarEscala(K)
        Next
        EndUpdate()
        Refresh()
    End Sub

    ''' <summary>
    ''' Auto-scales one axis from the samples currently inside the visible window. Missing and
    ''' digital axes are left alone. The event and repaint happen only when a limit really changes.
    ''' </summary>
    Public Sub AjustarEscala(ByVal Unidad As String)
        Dim Eje As EjeY
        Dim Max As Single, Min As Single

        Eje = m_Ejes(Unidad)
        If Eje Is Nothing Then Return
        If Eje.Digital Then Return
        ' Modulo and KUnidad are passed so rounding happens in display units. The limits are then
        ' divided back into stored units.
        GetEscala(Unidad, Max, Min, Eje.Modulo, Eje.KUnidad)
        If Max = Eje.Max And Min = Eje.Min Then Return
        Eje.Max = Max
        Eje.Min = Min
        RaiseEvent OnEscalaChange(Unidad)
        Refresh()
    End Sub

    ''' <summary>
    ''' Sets explicit limits and creates the axis if needed. A created axis is non-digital. For a
    ''' digital axis the requested numbers are ignored and the fixed digital layout is applied.
    ''' </summary>
    Public Sub AjustarEscala(ByVal Unidad As String, ByVal Min As Single, ByVal Max As Single)
        Dim Eje As EjeY = m_Ejes(Unidad)
        ' The new axis lasts only while some trend uses this unit. SetEjeY drops unused axes on
        ' the next paint.
        If Eje Is Nothing Then Eje = New EjeY : m_Ejes.Add(Unidad, Eje)
        ' Compared against the requested values before the digital branch. A digital axis already
        ' equal to the request therefore raises no event.
        If Max = Eje.Max And Min = Eje.Min Then Return

        If Eje.Digital Then
            Eje.SetEscalaDigital()
        Else
            Eje.Max = Max
            Eje.Min = Min
        End If
        RaiseEvent OnEscalaChange(Unidad)
        Refresh()
    End Sub

    ''' <summary>
    ''' True when auto-scaling would change at least one axis. The first hit ends the search.
    ''' </summary>
    Public Function AjustarEscalaEnable() As Boolean
        Dim K As String
        For Each K In m_Ejes.Keys
            If AjustarEscalaEnable(K) Then Return True
        Next
        Return False
    End Function

    Public Function AjustarEscalaEnable(ByVal Unidad As String) As Boolean
        Dim Eje As EjeY
        Dim Max As Single, Min As Single

        Eje = m_Ejes(Unidad)
        If Eje Is Nothing Then Return False
        If Eje.Digital Then Return False
        GetEscala(Unidad, Max, Min, Eje.Modulo, Eje.KUnidad)
        If Eje.Max = Max And Eje.Min = Min Then Return False
        Return True
    End Function

#End Region

#Region "Rango"

    ''' <summary>
    ''' Like AjustarEscala, but limits come from the configured Maximo/Minimo of each trend rather
    ''' than from recorded samples.
    ''' </summary>
    Public Sub AjustarRango()
        BeginUpdate()
        Dim K As String
        For Each K In m_Ejes.Keys
            AjustarRango(K)
        Next
        EndUpdate()
        Refresh()
    End Sub

    ''' <summary>
    ''' Missing and digital axes are skipped. No 1-2-5 or module rounding is applied, so the
    ''' configured limits are used exactly.
    ''' </summary>
    Public Sub AjustarRango(ByVal Unidad As String)
        Dim Eje As EjeY
        Dim Max As Single, Min As Single

        Eje = m_Ejes(Unidad)
        If Eje Is Nothing Then Return
        If Eje.Digital Then Return
        ' Only the unit's module is needed here because GetRango does no display-unit rounding.
        GetRango(Unidad, Max, Min, Eje.Modulo)
        If Max = Eje.Max And Min = Eje.Min Then Return
        Eje.Max = Max
        Eje.Min = Min
        RaiseEvent OnEscalaChange(Unidad)
        Refresh()
    End Sub

    Public Function AjustarRangoEnable() As Boolean
        Dim K As String
        For Each K In m_Ejes.Keys
            If AjustarRangoEnable(K) Then Return True
        Next
        Return False
    End Function

    Public Function AjustarRangoEnable(ByVal Unidad As String) As Boolean
        Dim Eje As EjeY
        Dim Max As Single, Min As Single

        Eje = m_Ejes(Unidad)
        If Eje Is Nothing Then Return False
        If Eje.Digital Then Return False
        GetRango(Unidad, Max, Min, Eje.Modulo)
        If Eje.Max = Max And Eje.Min = Min Then Return False
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Returns the limit in display units (times KUnidad), or NaN when no axis exists for the unit.
    ''' GetEscalaMin follows the same rule.
    ''' </summary>
    Public Function GetEscalaMax(ByVal Unidad As String) As Single
        Dim Eje As EjeY = m_Ejes(Unidad)
        If Eje Is Nothing Then Return Single.NaN
        Return Eje.Max * Eje.KUnidad
    End Function

    Public Function GetEscalaMin(ByVal Unidad As String) As Single
        Dim Eje As EjeY = m_Ejes(Unidad)
        If Eje Is Nothing Then Return Single.NaN
        Return Eje.Min * Eje.KUnidad
    End Function


    ''' <summary>
    ''' Union of the per-trend ranges of every trend with this unit, each already rounded by
    ''' GetMaxMin. For example, trends rounded to 0..50 and -20..0 give -20..50.
    ''' </summary>
    Private Sub GetEscala(ByVal Unidad As String, ByRef Maximo As Single, ByRef Minimo As Single, _
                            ByVal modulo As Single, ByVal K As Single)
        Dim FoundValue As Boolean

        Dim Max As Single = Single.MinValue
        Dim Min As Single = Single.MaxValue

        Dim X As Single, Y As Single
        Dim T As Tendencia

        For Each T In m_Tendencias
            If T.Unidad = Unidad Then
                If GetMaxMin(T, X, Y, modulo, K) Then
                    Max = Math.Max(Max, X)
                    Min = Math.Min(Min, Y)
                    FoundValue = True
                End If
            End If
        Next

        ' -------------------------------------------
        ' Si no se encontró un valor (sin datos,
        ' no visibles, etc) => Usamos valores por 
        ' omisión.
        If Not FoundValue Then
            ' Fallback range: 0 up to one module for modular units, otherwise 0..100.
            Min = 0.0!
            If modulo > 0 Then
                Max = modulo
            Else
                Max = 100.0F
            End If
        End If
        Maximo = Max
        Minimo = Min
    End Sub

    ''' <summary>
    ''' Takes the widest configured range over trends with this unit. Trends of 0..50 and -10..20
    ''' give -10..50. With no trend for the unit, the flags stay False and the 0..module or 0..100
    ''' fallback is used.
    ''' </summary>
    Private Sub GetRango(ByVal Unidad As String, ByRef Maximo As Single, ByRef Minimo As Single, ByVal modulo As Single)
        Dim Max As Single = Single.MinValue
        Dim bMax As Boolean
        Dim Min As Single = Single.MaxValue
        Dim bMin As Boolean
        Dim T As Tendencia

        For Each T In m_Tendencias
            If T.Unidad = Unidad Then
                If T.Maximo > Max Then
                    Max = T.Maximo
                    bMax = True
                End If
                If T.m_Min < Min Then
                    Min = T.m_Min
                    bMin = True
                End If
            End If
        Next

        ' -------------------------------------------
        ' Si no se encontró un valor (sin datos,
        ' no visibles, etc) => Usamos valores por 
        ' omisión.
        If Not bMax Or Not bMin Then
            ' The default is reached only if some limit never beat its starting sentinel, which in
            ' practice means no trend has this unit.
            Min = 0.0!
            If modulo > 0 Then
                Max = modulo
            Else
                Max = 100.0F
            End If
        End If
        Maximo = Max
        Minimo = Min
    End Sub

    ''' <summary>
    ''' Finds the extreme valid samples inside the visible window, then rounds them outward. It
    ''' returns False when there is nothing to scale, so GetEscala skips the trend.
    ''' </summary>
    Private Function GetMaxMin(ByVal T As Tendencia, ByRef Maximo As Single, ByRef Minimo As Single, _
                               ByVal Modulo As Single, ByVal K As Single) As Boolean
        Dim Max As Single
        Dim Min As Single

        ' -------------------------------------------
        ' Obtiene Max y Min globales de la variable T
        ' dentro del rango visible.

        ' Control errores.
        If T.m_Values Is Nothing Then Return False
        If T.m_Values.Length = 0 Then Return False
        If T.m_Status Is Nothing Then Return False
        If T.m_Status.Length = 0 Then Return False
        If T.m_Values.Length <> T.m_Status.Length Then Return False
        ' An empty trend (m_Index -1) has no samples to scan.
        If T.m_Index < 0 Then Return False

        Dim I As Integer
        Dim Fin As Long

        ' Indices de principio y fin de las muestras.
        Dim Dep1 As Long = CLng((m_EjeXMin * T.m_BufferLen) / m_Tiempo)
        ' Window edges are mapped to buffer slots. With 2400 slots, a 600000 ms sweep and a window
        ' of 150000..300000, Dep1 = 600 and Fin = 1200.
        Fin = CLng((m_EjeXMax * T.m_BufferLen) / m_Tiempo)

        If Dep1 < 0 Then Dep1 = 0
        If Dep1 >= T.m_BufferLen Then Dep1 = T.m_BufferLen - 1
        If Fin < 0 Then Fin = 0
        If Fin >= T.m_BufferLen Then Fin = T.m_BufferLen - 1
        ' Before the buffer first wraps, slots beyond m_Index hold no samples. A window starting
        ' after the newest sample has nothing to scan, and the end is cut back to m_Index.
        If Dep1 > T.m_Index Then Return False
        If Dep1 > Fin Then Return False
        If Fin > T.m_Index Then Fin = T.m_Index

        ' Inicialización
        Dim VT() As Single = T.m_Values
        Dim ST() As Boolean = T.m_Status
        Dim FoundValue As Boolean = False

        Max = Single.MinValue
        Min = Single.MaxValue

        ' Barrido.
        For I = Dep1 To Fin
            ' Only slots flagged valid take part, so invalid samples never affect the scale.
            If ST(I) Then
                If VT(I) > Max Then
                    Max = VT(I)
                End If
                If VT(I) < Min Then
                    Min = VT(I)
                End If
                FoundValue = True
            End If
        Next

        ' Prevenir divisiones por cero.
        If Not FoundValue Then
            Return False
        End If
        ' An all-zero series is treated like no data. This avoids a zero-span axis and lets the
        ' defaults apply.
        If Max = 0.0F And Min = 0.0F Then
            Return False
        End If

        ' Modificar escala según sea o no modular.
        If Modulo > 0.0F Then
            ' Modular rounding happens in display units and is divided back by K. With module 360,
            ' K 1 and data 10..370, the result is Min 0 and Max 720.
            Minimo = SetEscalaModuloMin(Min * K, Modulo * K) / K
            Maximo = SetEscalaModuloMax(Max * K, Modulo * K) / K
        Else
            ' One-signed data anchors the axis at 0 and rounds the other end to a 1-2-5 step; for
            ' example a maximum of 37 gives 0..50. Mixed signs round both ends. Together with the
            ' all-zero exit above, these three cases cover every remaining combination.
            If Min >= 0.0F And Max > 0.0F Then
                Minimo = 0.0F
                Maximo = SetEscala125(Max * K) / K
            ElseIf Max <= 0.0F And Min < 0.0F Then
                Minimo = SetEscala125(Min * K) / K
                Maximo = 0.0F
            ElseIf Max > 0 And Min < 0 Then
                Minimo = SetEscala125(Min * K) / K
                Maximo = SetEscala125(Max * K) / K
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Rounds up to the next multiple of the module. Max 370 with module 360 gives 720.
    ''' </summary>
    Private Function SetEscalaModuloMax(ByVal Max As Single, ByVal modulo As Single) As Single
        Return modulo * Math.Ceiling(Max / modulo)
    End Function

    ''' <summary>
    ''' Rounds down to the previous multiple. Min -10 with module 360 gives -360.
    ''' </summary>
    Private Function SetEscalaModuloMin(ByVal Min As Single, ByVal modulo As Single) As Single
        Return modulo * Math.Floor(Min / modulo)
    End Function

    Private Function SetEscala125(ByVal Value As Single) As Single
        Dim Escala As Single
        ' The 10% growth keeps a peak from landing exactly on the top grid line. A value of 10
        ' becomes 11 and thus 20, not 10.
        Dim EscNuevo As Single = 1.1F * Math.Abs(Value)
        Dim I As Integer
        For I = -10 To 10
            If EscNuevo < (10 ^ I) Then
                Return Math.Sign(Value) * (10 ^ I)
            ElseIf EscNuevo < (2 * (10 ^ I)) Then
                Return Math.Sign(Value) * 2 * (10 ^ I)
            ElseIf EscNuevo < (5 * (10 ^ I)) Then
                Return Math.Sign(Value) * 5 * (10 ^ I)
            End If
        Next
        ' Reached only when the grown value is 5e10 or more. Escala was never assigned, so it
        ' returns 0. A Value of 0 returns 0 earlier, because Math.Sign(0) is 0.
        Return Escala
    End Function

#End Region

#Region "Tendencias"

    Public ReadOnly Property Tendencias() As ColeccionDeTendencias
        Get
            Return m_Tendencias
        End Get
    End Property

    ''' <summary>
    ''' Shows or hides the value table. A real change raises the event and repaints.
    ''' </summary>
    Public Property ReferenciaVisible() As Boolean
        Get
            Return m_ReferenciaVisible
        End Get
        Set(ByVal Value As Boolean)
            If m_ReferenciaVisible = Value Then Return
            m_ReferenciaVisible = Value
            RaiseEvent OnReferenciaVisibleChange()
            Refresh()
        End Set
    End Property

#End Region

#Region "Ejes"

    ''' <summary>
    ''' The live table itself, not a copy. Entries for units no trend uses disappear on the next
    ''' paint.
    ''' </summary>
    Public ReadOnly Property Ejes() As Hashtable
        Get
            Return m_Ejes
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Empties every trend without repainting; callers refresh when ready.
    ''' </summary>
    Public Sub Reset()
        Dim T As Tendencia
        For Each T In m_Tendencias
            T.Clear()
        Next
    End Sub

    Public Sub SetTiempoInicial(ByVal Value As Date)
        m_TiempoInicial = Value
    End Sub

    ''' <summary>
    ''' Call after adding samples. The incremental repaint covers the new strip, the time labels and
    ''' the reference table rather than the whole control.
    ''' </summary>
    Public Sub Actualizar()
        ActualizarRegion()
    End Sub

    ''' <summary>
    ''' The next paint recreates every axis through SetEjeY, with ranges from GetRango. Explicitly
    ''' set scales are lost.
    ''' </summary>
    Public Sub ClearEjes()
        m_Ejes.Clear()
    End Sub

#Region "Tiempo"

    Public ReadOnly Property TiempoInicial() As Date
        Get
            Return m_TiempoInicial
        End Get
    End Property

    ''' <summary>
    ''' Changing the sweep length resets the zoom to the full sweep, puts the cursor at the middle
    ''' and the selector over the first half. For 600000 these are 300000 and 0..300000. Buffers are
    ''' not resized and no repaint is triggered.
    ''' </summary>
    Public Property Tiempo() As Long
        Get
            Return m_Tiempo
        End Get
        Set(ByVal Value As Long)
            m_Tiempo = Value

            ' Ajuste de cursores y selectores
            m_EjeXMin = 0
            ' The cursor and selector move while hidden too, so they reappear at these defaults
            ' when shown.
            m_EjeXMax = m_Tiempo
            m_CursorX = CLng(m_Tiempo / 2)
            m_SelectorX1 = 0
            m_SelectorX2 = CLng(m_Tiempo / 2)
        End Set
    End Property

    ''' <summary>
    ''' Clamped into [0, m_Tiempo]. Callers must keep it above EjeXMin, since the difference divides
    ''' every time-to-pixel conversion. EjeXMin below follows the same rule.
    ''' </summary>
    Public Property EjeXMax() As Long
        Get
            Return m_EjeXMax
        End Get
        Set(ByVal Value As Long)
            If Value < 0 Then Value = 0
            If Value > m_Tiempo Then Value = m_Tiempo
            If m_EjeXMax = Value Then Return
            m_EjeXMax = Value
            Refresh()
        End Set
    End Property

    Public Property EjeXMin() As Long
        Get
            Return m_EjeXMin
        End Get
        Set(ByVal Value As Long)
            If Value < 0 Then Value = 0
            If Value > m_Tiempo Then Value = m_Tiempo
            If m_EjeXMin = Value Then Return
            m_EjeXMin = Value
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Designer metadata: both strings are localisable and shown under the "Gráfico" category.
    ''' </summary>
    <CategoryAttribute("Gráfico")> _
    <Description("Obtiene o establece el título de la tabla de tendencias.")> _
    <LocalizableAttribute(True)> _
    Public Property StrTituloTendencias() As String
        Get
            Return m_StrTituloTendencias
        End Get
        Set(ByVal Value As String)
            If m_StrTituloTendencias = Value Then Return
            m_StrTituloTendencias = Value
        End Set
    End Property


    <LocalizableAttribute(True)> _
    <Description("Obtiene o establece el texto de la columna 1 en la tabla de tendencias.")> _
    <CategoryAttribute("Gráfico")> _
    Public Property StrNombre() As String
        Get
            Return m_StrNombre
        End Get
        Set(ByVal Value As String)
            If m_StrNombre = Value Then Return
            m_StrNombre = Value
        End Set
    End Property

#End Region

#End Region

#Region "Dibujo"

    ''' <summary>
    ''' Renders the whole control into rectangle R. Exportar leaves the screen layout fields and
    ''' m_RefSize untouched and skips the outer background and partial-region checks. Imprimir
    ''' switches the selector and marker styling for print, and Tablas adds the value table.
    ''' </summary>
    Private Sub DibujarGrafico(ByVal g As Graphics, ByVal R As System.Drawing.Rectangle, _
                               ByVal Exportar As Boolean, ByVal Imprimir As Boolean, ByVal Tablas As Boolean)
        Dim EnableDraw As Boolean

        ' Guardamos la región original.
        Dim Clip As Region = g.Clip.Clone
        ' Axes must be current before measuring, because the Y-axis strip width depends on which
        ' units exist and on their label texts.
        SetEjeY()

        ' Dimensiones del eje Y.
        Dim Wy As Integer = GetEjesYWidth(g)
        ' The time axis needs one text line below the plot.
        Dim Ht As Integer = GetEjeTHeight(g)

        ' For R = 800 x 400, m_Margen 5, Wy 60 and Ht 13: H = 400 - 10 - 13 - 1 = 376, W = 800 -
        ' 10 - 60 - 1 = 729, X = 65 and Y = 6.
        Dim H As Integer = R.Height - 2 * m_Margen - Ht - 1
        Dim W As Integer = R.Width - 2 * m_Margen - Wy - 1

        ' Cálculos.
        Dim X As Integer = m_Margen + Wy + R.X
        ' The extra pixel keeps the frame's top line inside the margin.
        Dim Y As Integer = m_Margen + R.Y + 1

        EnableDraw = True
        ' Screen paints publish the layout so mouse handling and invalidation use the same
        ' geometry as the pixels drawn.
        If Not Exportar Then
            ' Actualizar definitivas.
            m_Xmin = X
            ' m_Xmax and m_Ymax are inclusive right and bottom edges of the plot.
            m_Xmax = X + W
            m_Ymax = Y + H
            m_Ymin = Y
            m_W = W
            m_H = H

            ' Exported renderings skip the outer fill, so a metafile keeps the white background it
            ' was cleared to.
            DibujarFondo(g, R)
            ' When the clip equals the exact rectangle invalidated for the table or for the time
            ' labels, only those parts changed. Curves, crosses, cursor and selector are then
            ' skipped, which saves the costly trend drawing.
            If RegionReferencia(g) OrElse RegionEjeTiempo(g) Then
                EnableDraw = False
            End If
        End If

        ' Aqui se trabajara con las coordenadas del grafico.
        g.TranslateTransform(X, Y + H)

        ' Interior fill, print selector, grid and axes are drawn with the origin at the plot's
        ' bottom-left and Y growing downward, hence the negative -H coordinates.
        DibujarFondoInterior(g, W, H)
        If Imprimir Then DibujarSelectorImp(g, W, H)

        DibujarDivisiones(g, W, H)
        DibujarEjesY(g, Wy, H)
        DibujarEjeT(g, W, H)

        ' In the designer, only the empty frame and axes are drawn.
        If Me.DesignMode Then Return

        If W <= 0 Then Return
        If H <= 0 Then Return

        ' The clip is narrowed to the plot rectangle within the caller's clip, so curves drawn
        ' with clamped or out-of-window coordinates cannot spill onto the axes.
        Dim Reg As Region = Clip.Clone
        Reg.Intersect(New Rectangle(X, Y, W, H))
        g.ResetTransform()
        g.Clip = Reg

        ' After this flip, y = 0 is the bottom of the plot and positive y goes up. The curve code
        ' can then use (value - Min) * factorY directly.
        g.TranslateTransform(X, Y + H)
        g.ScaleTransform(1, -1)

        ' Crosses are drawn before the table in the same paint, which lets DibujarTablas show the
        ' cursor values they just computed.
        If EnableDraw Then
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
            DibujarTendencias(g, W, H, Imprimir)
            DibujarCursorCruces(g, W, H)
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
            DibujarCursor(g, W, H)
            If Not Imprimir Then DibujarSelector(g, W, H)
        End If
        g.ResetTransform()

        ' The table is drawn in untransformed coordinates, anchored to the plot's top-right corner
        ' (X + W, Y).
        If Tablas Then DibujarTablas(g, X + W, Y, Exportar, Imprimir)

        ' Restauramos clip region.
        g.Clip = Clip
    End Sub

    Private Sub DibujarFondo(ByVal g As Graphics, ByVal R As System.Drawing.Rectangle)
        Dim Fondo As New SolidBrush(Preferencias.ColorFondo)
        g.FillRectangle(Fondo, R)
    End Sub

    Private Sub DibujarFondoInterior(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer)
        Dim Fondo As New SolidBrush(Preferencias.ColorGrafico)
        g.FillRectangle(Fondo, 0, -H, W, H)
    End Sub

    ''' <summary>
    ''' Grid lines sit at equal fractions of the plot: TrdDivisionesY - 1 lines across and
    ''' TrdDivisionesX - 1 lines down. The frame is drawn last.
    ''' </summary>
    Private Sub DibujarDivisiones(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer)
        Dim X, Y As Single
        Dim N As Integer
        Dim Div As New Pen(Preferencias.ColorDivisiones, 0.2)
        Div.DashStyle = Preferencias.EstiloDivisiones

        ' Divisiones de tiempo (horizontales).
        For N = 1 To Preferencias.TrdDivisionesY - 1
            ' With 10 divisions and H = 376, the lines fall at y = -37.6, -75.2, ... -338.4.
            Y = ((-N) * H) / Preferencias.TrdDivisionesY
            g.DrawLine(Div, 0, Y, W, Y)
        Next

        ' Divisiones de amplitud (verticales).
        For N = 1 To Preferencias.TrdDivisionesX - 1
            ' X is rounded to whole pixels so the dashed vertical lines stay crisp.
            X = (N * W) / Preferencias.TrdDivisionesX
            g.DrawLine(Div, CInt(X), 0, CInt(X), -H)
        Next

        ' The same pen is reused solid, in the axis colour, for the outer frame.
        Div.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Div.Color = Preferencias.ColorEjes
        g.DrawRectangle(Div, 0, -H, W, H)
    End Sub

    ''' <summary>
    ''' Draws each trend and then a black vertical line at the latest write position, taken from the
    ''' most advanced trend.
    ''' </summary>
    Private Sub DibujarTendencias(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer, _
                                  ByVal Imprimir As Boolean)
        Dim T As Tendencia
        Dim TDraw As Long
        Dim Tiempo As Long = 0
        Dim X As Integer

        ' Hallamos el tiempo máximo relativo al trazado.
        For Each T In m_Tendencias
            ' Converts the unwrapped sample count to sweep time. With 2400 slots and m_Index 3000,
            ' that is 3000 * 600000 \ 2400 = 750000 ms, folded below to 150000.
            TDraw = (m_Tiempo * T.m_Index) \ T.m_BufferLen
            Tiempo = Math.Max(TDraw, Tiempo)
            DibujarTendencia(T, g, W, H, Imprimir)
        Next

        ' Posición de la linea de tiempo.
        Tiempo = Tiempo Mod m_Tiempo
        ' Maps that time into the visible window. It lands outside 0..W when the write position is
        ' off-screen, and the clip then hides it.
        X = CInt(((Tiempo - m_EjeXMin) * W) / CDbl(m_EjeXMax - m_EjeXMin))
        g.DrawLine(Pens.Black, X, -H, X, H)
    End Sub

    ''' <summary>
    ''' Draws one trend in flipped plot coordinates. A dot marks the newest sample. The first pass
    ''' draws slots from the visible start up to the write position, which is this sweep's data. The
    ''' second pass, once the buffer has wrapped, draws slots after a blank gap up to the visible
    ''' end, which is the previous sweep's data. Each run of consecutive valid slots becomes one
    ''' polyline, so invalid samples break the line.
    ''' </summary>
    Private Sub DibujarTendencia(ByVal T As Tendencia, ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer, ByVal Imprimir As Boolean)
        Dim I As Long
        Dim Largo As Integer
        Dim D As Integer
        Dim Diametro As Integer
        Dim Fin As Long
        ' I = Indice[0, BufferLEn] que se esta dibujando.
        Dim I1 As Long
        ' I1..I is the range of the first pass. I2..Fin is the range of the second pass; it starts
        ' after the blank gap that follows the write position.
        Dim I2 As Long
        Dim Dep1 As Long
        Dim Dep2 As Long
        Dim Ultimo As Long
        ' Arrays de datos
        Dim ST() As Boolean
        Dim Color As Color
        ' --------------------------
        ' Valida parámetros.
        If T.m_Values Is Nothing Then Return
        If T.m_Status Is Nothing Then Return
        If T.m_Values.Length = 0 Then Return
        If T.m_Status.Length = 0 Then Return
        If T.m_Values.Length <> T.m_Status.Length Then Return
        If T.m_Index < 0 Then Return
        ' Records how far this trend has been drawn, for ActualizarRegion's next incremental
        ' update.
        T.m_DrawIndex = T.m_Index
        ' Ajustes.
        Dim Eje As EjeY = m_Ejes(T.Unidad)

        ' A trend whose axis is missing is not drawn and its m_DrawIndex stays updated.
        If Eje Is Nothing Then Return
        ' The selected trend uses a darker shade and a wider pen. The others keep their palette
        ' colour.
        If Not (T Is m_TendenciaSeleccionada) Then
            ' Tendencia normal.
            Color = GetColorTrans(Preferencias.ColorCurvas(T.m_ColorIdx), Imprimir)
        Else
            ' Tendencia seleccionada.
            Color = GetColorOscuro(Preferencias.ColorCurvas(T.m_ColorIdx), Imprimir)
        End If

        ' Pixels per stored unit. With H 376 and an axis of 0..50 this is 7.52.
        Dim factorY As Single = H / (Eje.Max - Eje.Min)
        Dim ItemsN As Integer
        Dim ItemsBlanco As Integer
        Dim PuntosNegDesde As Integer
        Dim TotalWidth As Long
        Dim TotalHeight As Long
        Dim Pluma As Pen
        Dim MaxAbovePenWidth As Single
        Dim StepAnterior As Single
        Dim Brush As SolidBrush
        ' Variables para la reducción de puntos.
        Dim Salto, Tramos, Inicio, Final, Opuesto As Integer
        Dim J, M As Integer
        ' Alias para el arreglo de valores y estados de la tendencia
        Dim VT() As Single

        VT = T.m_Values
        ST = T.m_Status
        ' Guardar BufferLen en una variable temporal facilita el acceso.
        Largo = T.m_BufferLen

        ' Definir variables locales.
        Pluma = New Pen(Color, LINE_WIDTH)
        Brush = New SolidBrush(Color)
        Try
            ' Clamp limits for off-scale values: ten control heights above or below. Extreme
            ' coordinates stay bounded while the line still leaves the plot at the right angle.
            MaxAbovePenWidth = 10 * Me.Height
            StepAnterior = -10 * Me.Height
            ' TotalHeight holds the visible time span in milliseconds and is the divisor of every
            ' time-to-pixel mapping below. TotalWidth is reused as a millisecond time.
            TotalHeight = m_EjeXMax - m_EjeXMin  ' Altura del area accesible del grafico.

            ' Below: ItemsN counts the samples under the visible window (2400 * 600000 / 600000 =
            ' 2400 for a full window). ItemsBlanco counts the gap samples (2400 * 600000 / (600000
            ' * 40) = 60).
            If T Is m_TendenciaSeleccionada Then
                Pluma.Width = LINE_WIDTH_SELECTED
            End If

            ' Extension del area del grafico en puntos horizontales.
            ItemsN = CInt(Math.Ceiling((Largo * TotalHeight) / m_Tiempo))

            ' Muestras mínimas para graficar, las consecutivas serán omitidas
            ItemsBlanco = CInt(Math.Ceiling((Largo * TotalHeight) / (m_Tiempo * BLANK_SIZE)))

            ' Los puntos mínimos a dibujar a cada lado de la línea
            PuntosNegDesde = CInt(Math.Ceiling((Largo * TotalHeight) / (m_Tiempo * W)))
            ' Samples per pixel, doubled, extend each pass beyond the clip edges so line segments
            ' enter the clip. With 2400 slots and W 729, ceil(3.29) = 4, which becomes 8.
            PuntosNegDesde = 2 * PuntosNegDesde

            ' Variables para los efectos de recorte (clipping region).
            Dim Clip As RectangleF
            Dim VIX As Long
            Dim VFX As Long

            ' Clip bounds are read in the current flipped coordinates, so Left and Right are plot
            ' pixels. During a partial repaint only samples under the invalidated strip are
            ' converted.
            Clip = g.ClipBounds
            ' Clip edges are converted back to milliseconds in the sweep, then limited to the
            ' visible window.
            VIX = CLng(m_EjeXMin + ((Clip.Left * TotalHeight) / W))
            VFX = CLng(m_EjeXMin + ((Clip.Right * TotalHeight) / W))
            If VIX < m_EjeXMin Then VIX = m_EjeXMin
            If VFX > m_EjeXMax Then VFX = m_EjeXMax

            ' Indices de conversion de tiempo a muestras.
            I1 = CLng(Math.Floor((VIX * Largo) / m_Tiempo) - PuntosNegDesde)
            ' Slot of the newest sample, the point where this sweep's data ends.
            I = T.m_Index Mod Largo
            ' The gap is at least 2 slots, so a tiny window still shows a break between sweeps.
            I2 = I + Math.Max(2, ItemsBlanco)
            ' Fin may reach Largo. The Mod in the loops maps that to slot 0, drawn at the sweep's
            ' end.
            Fin = CLng(Math.Ceiling((VFX * Largo) / m_Tiempo) + PuntosNegDesde)

            ' Slot ranges are clamped to the buffer before use as indices.
            If I1 < 0 Then I1 = 0
            If Fin > Largo Then Fin = Largo

            ' Calcular tiempo de inicio visible de I 
            TotalWidth = CLng((m_Tiempo * I) / Largo)
            ' Pixel column of the newest sample, used for the dot.
            Dim IniX As Integer
            IniX = CInt((W * (TotalWidth - m_EjeXMin)) / TotalHeight)

            ' Dibujar el punto medio.
            D = 3
            ' A smaller dot is used for print: radius 1 instead of 3.
            If Imprimir Then D = 1

            Diametro = D * 2
            ' The dot is drawn only when the newest sample is valid.
            If ST(I) Then
                g.FillEllipse(Brush, IniX - D, (VT(I) - Eje.Min) * factorY - D, Diametro, Diametro)
            End If

            ' Calculo de las muestras a dibujar
            If I1 > T.m_BufferLen Then Exit Sub
            ' Nothing lies in range when the visible slots are empty or inverted.
            If Fin < 0 Then Exit Sub

            If Fin <= I1 Then Exit Sub

            ' The first pass never runs past the visible end, and the second never starts before
            ' the visible start.
            If I > Fin Then I = Fin
            If I2 < I1 Then I2 = I1

            ' First pass: slots from the visible start through the newest sample.
            If I > I1 Then
                ' The loop variable is advanced inside the body to jump over each run. The For
                ' increment then skips the invalid slot that ended it.
                For Dep1 = I1 To I
                    If ST(Dep1 Mod Largo) = True Then
                        ' Dep2 is the run's first slot and Ultimo its last.
                        Dep2 = Dep1
                        Ultimo = Dep1
                        Dep1 = Dep1 + 1
                        While Dep1 <= I
                            If ST(Dep1 Mod Largo) = False Then Exit While
                            Ultimo = Ultimo + 1
                            Dep1 = Dep1 + 1
                        End While

                        ' A run of a single sample has no segment to draw and is skipped.
                        If (Ultimo - Dep2) > 0 Then

                            ' Creación del arreglo de puntos.
                            Dim Points(CInt(Ultimo - Dep2)) As PointF
                            ' Points get sweep times from the unwrapped slot number. Values are
                            ' read through Mod so slot Largo reads slot 0.
                            Dim IMuestra As Long = Dep2

                            For J = 0 To Points.Length - 1
                                ' Tiempo de cada punto.
                                TotalWidth = CLng((m_Tiempo * IMuestra) / Largo)
                                ' Calculo de Ptx e Pty
                                Points(J).X = (W * (TotalWidth - m_EjeXMin)) / TotalHeight
                                ' With Min 0 and factorY 7.52, a value of 25 plots at y = 188.
                                Points(J).Y = (VT(IMuestra Mod Largo) - Eje.Min) * factorY
                                If Points(J).Y > MaxAbovePenWidth Then Points(J).Y = MaxAbovePenWidth
                                If Points(J).Y < StepAnterior Then Points(J).Y = StepAnterior
                                IMuestra = IMuestra + 1
                            Next

                            ' Below the threshold the run is drawn as a plain polyline. Any
                            ' exception from DrawLines is swallowed so one bad run does not stop
                            ' the paint.
                            If ItemsN < 2 * CANT_PUNTOS Then
                                Try
                                    g.DrawLines(Pluma, Points)
                                Catch ex As Exception
                                End Try
                            Else
                                ' Reducción de puntos: máximo y mínimo de cada tramo.
                                Salto = CInt(Math.Floor(T.m_BufferLen / CANT_PUNTOS))
                                ' Envelope mode. ItemsN >= 4800 implies BufferLen >= 4800, so
                                ' Salto is at least 2. With BufferLen 24000, Salto = 10, and a run
                                ' of 95 points gives 10 buckets and a 20-point outline.
                                Tramos = CInt(Math.Ceiling(Points.Length / Salto))
                                ' The first half of the outline holds each bucket's highest point
                                ' going forward. The second half holds the lowest points in
                                ' reverse, closing the shape.
                                Dim Contorno(2 * Tramos - 1) As PointF

                                For J = 0 To Tramos - 1
                                    Opuesto = Contorno.Length - J - 1
                                    Inicio = J * Salto
                                    Final = Inicio + Salto
                                    If Final > Points.Length Then Final = Points.Length
                                    ' Each bucket starts from its first point on both sides, then
                                    ' keeps the extreme Y seen within the bucket.
                                    Contorno(J) = Points(Inicio)
                                    Contorno(Opuesto) = Points(Inicio)

                                    For M = Inicio + 1 To Final - 1
                                        If Points(M).Y > Contorno(J).Y Then Contorno(J) = Points(M)
                                        If Points(M).Y < Contorno(Opuesto).Y Then Contorno(Opuesto) = Points(M)
                                    Next
                                Next
                                ' A thin outline stroke keeps narrow envelopes visible after the
                                ' fill.
                                Pluma.Width = 0.2
                                g.FillClosedCurve(Brush, Contorno)
                                g.DrawLines(Pluma, Contorno)
                            End If
                        End If
                    End If
                Next
            End If

            ' Before the first wrap no slot after the write position has ever been filled, so the
            ' second pass is skipped.
            If T.m_Index < T.m_BufferLen Then Return
            ' Second pass: the previous sweep's samples from the end of the blank gap to the
            ' visible end, traced exactly like the first.
            If I2 < Fin Then
                For Dep1 = I2 To Fin
                    If ST(Dep1 Mod Largo) = True Then
                        Dep2 = Dep1
                        Ultimo = Dep1
                        Dep1 = Dep1 + 1
                        While Dep1 <= Fin
                            If ST(Dep1 Mod Largo) = False Then Exit While
                            Ultimo = Ultimo + 1
                            Dep1 = Dep1 + 1
                        End While

                        If (Ultimo - Dep2) > 0 Then
                            ' Creación del arreglo de puntos.
                            Dim Points(CInt(Ultimo - Dep2)) As PointF
                            ' Same run scan, point conversion and envelope rules as the first
                            ' pass.
                            Dim IMuestra As Integer
                            IMuestra = CInt(Dep2)

                            For J = 0 To Points.Length - 1
                                ' Tiempo de cada punto.
                                TotalWidth = CLng((m_Tiempo * IMuestra) / T.m_BufferLen)
                                ' Calculo de Xpto e Ypto
                                Points(J).X = (W * (TotalWidth - m_EjeXMin)) / TotalHeight
                                Points(J).Y = (VT(IMuestra Mod Largo) - Eje.Min) * factorY

                                If Points(J).Y > MaxAbovePenWidth Then Points(J).Y = MaxAbovePenWidth
                                If Points(J).Y < StepAnterior Then Points(J).Y = StepAnterior

                                IMuestra = IMuestra + 1
                            Next

                            If ItemsN < 2 * CANT_PUNTOS Then
                                Try
                                    g.DrawLines(Pluma, Points)
                                Catch ex As Exception
                                End Try
                            Else
                                ' Reducción de puntos: máximo y mínimo de cada tramo.
                                Salto = CInt(Math.Floor(T.m_BufferLen / CANT_PUNTOS))
                                Tramos = CInt(Math.Ceiling(Points.Length / Salto))
                                Dim Contorno(2 * Tramos - 1) As PointF

                                For J = 0 To Tramos - 1
                                    Opuesto = Contorno.Length - J - 1
                                    Inicio = J * Salto
                                    Final = Inicio + Salto
                                    If Final > Points.Length Then Final = Points.Length
                                    Contorno(J) = Points(Inicio)
                                    Contorno(Opuesto) = Points(Inicio)

                                    For M = Inicio + 1 To Final - 1
                                        If Points(M).Y > Contorno(J).Y Then Contorno(J) = Points(M)
                                        If Points(M).Y < Contorno(Opuesto).Y Then Contorno(Opuesto) = Points(M)
                                    Next
                                Next
                                Pluma.Width = 0.2
                                g.FillClosedCurve(Brush, Contorno)
                                g.DrawLines(Pluma, Contorno)
                            End If
                        End If
                    End If
                Next
            End If
        Finally
            ' Pen and brush are released even when a pass throws or exits early.
            Pluma.Dispose()
            Brush.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Normal trends keep their palette colour in both print and screen modes.
    ''' </summary>
    Private Function GetColorTrans(ByVal Clr As System.Drawing.Color, ByVal Imprimir As Boolean) As Color
        Return Clr
    End Function

    ''' <summary>
    ''' Darkens by scaling each RGB channel to three quarters with full opacity. For example (200,
    ''' 100, 40) becomes (150, 75, 30). The third local holds the blue channel.
    ''' </summary>
    Private Function GetColorOscuro(ByVal Clr As System.Drawing.Color, ByVal Imprimir As Boolean) As Color
        Dim B As Single, R As Integer, G As Integer, _
            A As Integer
        B = 1.0F - Clr.GetBrightness / 2.0F
        R = CInt(Clr.R * 3 / 4)
        G = CInt(Clr.G * 3 / 4)
        A = CInt(Clr.B * 3 / 4)
        Return Color.FromArgb(R, G, A)
    End Function

    ''' <summary>
    ''' Axes are stacked leftward from the plot's left edge. The first key's axis line sits at x =
    ''' 0, and each later one sits further left by the widths before it. Widths come from
    ''' GetEjesYWidth in the same paint.
    ''' </summary>
    Private Sub DibujarEjesY(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer)
        Dim Acum As Integer = 0
        Dim Und As String
        Dim Eje As EjeY

        For Each Und In m_Ejes.Keys
            Eje = m_Ejes(Und)
            DibujarEjeY(g, Und, Eje.Digital, Eje.Min, Eje.Max, Eje.Modulo, Acum, Eje.Width, H, Eje.KUnidad)
            Acum = Acum - Eje.Width
        Next
    End Sub

    ''' <summary>
    ''' Draws one axis at x = X in unflipped plot coordinates. Minor ticks (3 px) come every 0.2
    ''' division and major ticks (5 px) every division. Labels go at the bottom, at thinned
    ''' intermediate divisions and at the top, followed by the unit.
    ''' </summary>
    Private Sub DibujarEjeY(ByVal g As Graphics, ByVal und As String, ByVal digital As Boolean, ByVal min As Single, _
                            ByVal max As Single, ByVal modulo As Single, ByVal X As Integer, ByVal W As Integer, _
                            ByVal H As Integer, ByVal K As Single)
        Dim d As Decimal
        Dim str As String
        Dim hstr As Integer
        Dim I As Integer
        Dim L As Single
        Dim pos As Single
        Dim step_y, nmed, nmin, nmax As Integer

        ' The span is kept as Decimal so labels can be rounded by EjeYToString without binary
        ' fraction noise.
        d = max - min
        Dim B As New SolidBrush(Preferencias.ColorFuente)
        Dim p As New Pen(Preferencias.ColorEjes, 0.2)

        Dim Sf As New StringFormat
        For L = 0 To Preferencias.TrdDivisionesY Step 0.2F
            pos = -L * H / Preferencias.TrdDivisionesY
            g.DrawLine(p, X - 3, pos, X, pos)
        Next

        For I = 0 To Preferencias.TrdDivisionesY
            pos = ((-I) * H) / Preferencias.TrdDivisionesY
            g.DrawLine(p, X - 5, pos, X, pos)
        Next

        ' The axis line runs from the plot bottom (0) to its top (-H).
        g.DrawLine(p, X, 0, X, -H)

        ' Labels are right-aligned to end 3 px left of the axis line. The bottom label sits above
        ' y = 0.
        Sf.Alignment = StringAlignment.Far
        Sf.LineAlignment = StringAlignment.Far
        str = EjeYToString(CDec(min * K), CDec(modulo * K), CDec(d * K), 3, digital)
        g.DrawString(str, Preferencias.Fuente, B, X - 3, 0, Sf)
        hstr = g.MeasureString(str, Preferencias.Fuente).Height

        ' Label thinning. step_y is the first labelled division and nmin the stride. With H 376
        ' and 10 divisions (37.6 px each), a 13 px label needs 19.5 px, so every division 1..9 is
        ' labelled. Strides 2 and 4 give 2, 4, 6, 8 and just 4. The last case has no intermediate
        ' labels.
        If hstr * 1.5 < H / Preferencias.TrdDivisionesY Then
            step_y = 1
            nmax = Preferencias.TrdDivisionesY - 1
            nmin = 1
        ElseIf hstr * 1.5 < (2 * H) / Preferencias.TrdDivisionesY Then
            step_y = 2
            nmax = Preferencias.TrdDivisionesY - 1
            nmin = 2
        ElseIf hstr * 1.5 < (4 * H) / Preferencias.TrdDivisionesY Then
            step_y = 4
            nmax = Preferencias.TrdDivisionesY - 4
            nmin = 4
        Else
            step_y = 10
            nmax = 0
            nmin = 1
        End If

        ' Intermediate labels are centred on their tick. pos is measured upward and drawn at -pos.
        Sf.LineAlignment = StringAlignment.Center
        For nmed = step_y To nmax Step nmin
            pos = (nmed * H) / Preferencias.TrdDivisionesY
            str = EjeYToString(CDec((min + (nmed * d) / Preferencias.TrdDivisionesY) * K), CDec(modulo * K), CDec(d * K), 3, digital)
            g.DrawString(str, Preferencias.Fuente, B, X - 3, -pos, Sf)
        Next

        ' The top label hangs below y = -H so it stays inside the axis area.
        Sf.LineAlignment = StringAlignment.Near
        str = EjeYToString(CDec(max * K), CDec(modulo * K), CDec(d * K), 3, digital)
        g.DrawString(str, Preferencias.Fuente, B, X - 3, -H, Sf)

        ' Digital axes show no unit caption. Others show it right-aligned just below the plot's
        ' bottom edge.
        If Not digital Then
            Sf.LineAlignment = StringAlignment.Near
            Sf.Alignment = StringAlignment.Far
            g.DrawString(UnidadToString(MsgService.GetMsg(und)), Preferencias.Fuente, B, X, 3, Sf)
        End If
    End Sub

    ''' <summary>
    ''' Measures every label an axis could show (one per division) and the bracketed unit. Each axis
    ''' is sized to the widest of these plus 5 px, and the sum becomes the Y strip width. Each width
    ''' is stored for DibujarEjesY and CheckMousePosition.
    ''' </summary>
    Private Function GetEjesYWidth(ByVal g As Graphics) As Integer
        Dim Acum As Integer = 0
        Dim Eje As EjeY
        Dim Und As String
        Dim D As Decimal
        Dim Str As String
        Dim J As Integer
        Dim W As Integer
        For Each Und In m_Ejes.Keys
            Eje = m_Ejes(Und)
            D = CDec(Eje.Max - Eje.Min)
            W = 0
            ' Precalculo del ancho del eje.
            For J = 0 To Preferencias.TrdDivisionesY
                ' These are the same label values and formatting DibujarEjeY uses, so measured and
                ' drawn widths match.
                Str = EjeYToString(CDec((Eje.Min + (J * D) / Preferencias.TrdDivisionesY) * Eje.KUnidad), CDec(Eje.Modulo * Eje.KUnidad), CDec(D * Eje.KUnidad), 3, Eje.Digital)
                W = Math.Max(W, g.MeasureString(Str, Preferencias.Fuente).Width)
            Next
            ' CInt-free assignment from Math.Max: the measured Single width is converted to the
            ' Integer field.
            Eje.Width = 5 + Math.Max(W, g.MeasureString(UnidadToString(Und), Preferencias.Fuente).Width)
            Acum = Acum + Eje.Width
        Next
        Return Acum
    End Function

    ''' <summary>
    ''' Brings m_Ejes in line with the trend collection. Axes for units no trend uses are removed.
    ''' Each new unit gets an axis configured from the first trend that carries it, digital or
    ''' ranged by GetRango. Axes that already exist keep their current limits.
    ''' </summary>
    Private Sub SetEjeY()

        ' Keys to drop are collected first, because removing entries from a Hashtable while
        ' enumerating its Keys invalidates the enumerator.
        Dim AEliminar As New ArrayList
        Dim Und As String
        Dim T As Tendencia
        Dim Eje As EjeY
        Dim Max As Single, Min As Single

        ' Buscar todas las unidades que ya no estan en la tendencia.
        For Each Und In m_Ejes.Keys
            ' Linear scan over trends for each axis. The cost grows with units times trends.
            If Not UnidadEnTendencias(Und) Then
                AEliminar.Add(Und)
            End If
        Next

        ' Eliminar todas las unidades que ya no estan en la tendencia.
        For Each Und In AEliminar
            m_Ejes.Remove(Und)
        Next

        ' Si las unidades existen en la tendencia, se agregan 
        ' al hashtable.
        For Each T In m_Tendencias
            ' A later trend with the same unit reuses the axis, so its own Digital, KUnidad and
            ' module settings have no effect on it.
            If Not m_Ejes.Contains(T.Unidad) Then
                Eje = New EjeY
                Eje.Digital = T.Digital
                Eje.KUnidad = T.KUnidad
                Eje.Modulo = T.m_UnidadMod
                ' Digital axes get the fixed layout. Others start from the trends' configured
                ' range rather than from data.
                If Eje.Digital Then
                    Eje.SetEscalaDigital()
                Else
                    GetRango(T.Unidad, Max, Min, T.m_UnidadMod)
                    Eje.Max = Max
                    Eje.Min = Min
                End If
                m_Ejes.Add(T.Unidad, Eje)
            End If
        Next
    End Sub

    ''' <summary>
    ''' True when at least one trend uses the unit. Comparison is a case-sensitive string equality.
    ''' </summary>
    Private Function UnidadEnTendencias(ByVal Unidad As String) As Boolean
        Dim T As Tendencia
        For Each T In m_Tendencias
            If T.Unidad = Unidad Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' True when some trend already holds colour index Value. Indices outside the palette's bounds
    ''' are ignored.
    ''' </summary>
    Private Function ColorEnTendencias(ByVal Value As Integer) As Boolean
        Dim T As Tendencia
        For Each T In m_Tendencias
            If 0 <= T.m_ColorIdx AndAlso T.m_ColorIdx <= Preferencias.ColorCurvas.Length - 1 Then
                If T.m_ColorIdx = Value Then Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Labels the time axis below the plot. Times are absolute milliseconds since m_TiempoInicial,
    ''' and the current sweep starts at a multiple of m_Tiempo. Labels to the right of the write
    ''' position show the previous sweep, whose data is still drawn there.
    ''' </summary>
    Private Sub DibujarEjeT(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer)
        Dim DX As Single
        Dim I As Integer
        Dim Ext As Single
        Dim T As Date
        Dim K, J As Integer
        Dim Br As New SolidBrush(Preferencias.ColorFuente)
        Dim Sf As New StringFormat
        Dim Idx, IdxMin, IdxMax, Tiempo As Long
        Dim dxT As Double
        Dim Str As String
        Dim Mult As Long
        Dim SiguienteIdx As Integer

        ' -------------------------------------------------------------------------
        ' Escala de Tiempos
        Mult = m_Tiempo
        ' Milliseconds per X division of the visible window.
        dxT = (m_EjeXMax - m_EjeXMin) / Preferencias.TrdDivisionesX

        ' Latest sample time plus the blank gap, unwrapped across sweeps.
        Idx = GetTiempoActual()
        ' Integer division finds the current sweep's start. With Idx 765000 and a 600000 sweep it
        ' is 600000, so IdxMin = 600000 + m_EjeXMin.
        IdxMin = Mult * (Idx \ Mult) + m_EjeXMin
        IdxMax = Mult * (Idx \ Mult) + m_EjeXMax

        ' Primera muestra.
        Sf.LineAlignment = StringAlignment.Near
        ' The first label is left-aligned at the plot's left edge.
        Sf.Alignment = StringAlignment.Near
        ' The leftmost label never gets the previous-sweep correction, even when the write
        ' position is at its left.
        T = m_TiempoInicial.AddMilliseconds(IdxMin)
        Str = T.ToLongTimeString
        g.DrawString(Str, Preferencias.Fuente, Br, 0, 3, Sf)
        ' The trailing space in the measured text adds a little spacing between labels.
        Ext = g.MeasureString(Str & " ", Preferencias.Fuente).Width

        ' Hallar la resolución de las muestras.
        ' K = salto de muestras
        ' J = maxima cantidad de lugar disponible
        If Ext * 1.5 * Preferencias.TrdDivisionesX < W Then
            ' Thinning: K is the first labelled division, J the last, SiguienteIdx the stride.
            ' With 10 divisions, Ext 60 and W 729, 900 >= 729 but 450 < 729, so K = 2, J = 8,
            ' stride 2 gives labels at 2, 4, 6, 8.
            K = 1
            J = Preferencias.TrdDivisionesX - 1
            SiguienteIdx = 1
        ElseIf (Ext * 1.5 * Preferencias.TrdDivisionesX) / 2 < W Then
            K = 2
            J = Preferencias.TrdDivisionesX - 2
            SiguienteIdx = 2
        ElseIf (Ext * 1.5 * Preferencias.TrdDivisionesX) / 3 < W Then
            K = 3
            J = Preferencias.TrdDivisionesX - 3
            SiguienteIdx = 2
        ElseIf (Ext * 1.5 * Preferencias.TrdDivisionesX) / 5 < W Then
            K = 5
            J = Preferencias.TrdDivisionesX - 5
            SiguienteIdx = 1
        Else
            K = 10
            J = 0
            SiguienteIdx = 1
        End If

        ' Dibujar resto de los tiempos
        Sf.Alignment = StringAlignment.Center
        ' Labels are centred under their division lines.
        For I = K To J Step SiguienteIdx
            DX = I * W / Preferencias.TrdDivisionesX
            Tiempo = CLng(IdxMin + I * dxT)
            ' Times before the write position belong to this sweep. During the first sweep (Idx <
            ' Mult) there is no earlier sweep. Otherwise one sweep is subtracted: with Idx 765000,
            ' division 5 gives 900000, shown as 300000 ms after start.
            If Tiempo < Idx OrElse Idx < Mult Then
                T = m_TiempoInicial.AddMilliseconds(Tiempo)
            Else
                T = m_TiempoInicial.AddMilliseconds(Tiempo - Mult)
            End If
            Str = T.ToLongTimeString
            g.DrawString(Str, Preferencias.Fuente, Br, DX, 3, Sf)
        Next

        ' Ultima muestra 
        Sf.Alignment = StringAlignment.Far
        ' The right-edge label uses the same sweep rule and is right-aligned at x = W.
        Tiempo = IdxMax
        If Tiempo < Idx OrElse Idx < Mult Then
            T = m_TiempoInicial.AddMilliseconds(Tiempo)
        Else
            T = m_TiempoInicial.AddMilliseconds(Tiempo - Mult)
        End If
        Str = T.ToLongTimeString
        g.DrawString(Str, Preferencias.Fuente, Br, W, 3, Sf)
    End Sub

    ''' <summary>
    ''' One line of the axis font; used as the height reserved for time labels.
    ''' </summary>
    Private Function GetEjeTHeight(ByVal g As Graphics) As Integer
        Return g.MeasureString("0", Preferencias.Fuente).Height
    End Function

    ''' <summary>
    ''' Newest sample time over all trends, unwrapped, plus the blank gap. With m_Index 3000 of 2400
    ''' slots and a 600000 ms window this is 750000 + 15000. Empty trends give -250 and lose to the
    ''' starting 0.
    ''' </summary>
    Private Function GetTiempoActual() As Long
        Dim T As Tendencia
        Dim I As Long
        Dim Tiempo As Long = 0

        For Each T In m_Tendencias
            I = (T.m_Index * m_Tiempo) \ T.m_BufferLen
            Tiempo = Math.Max(I, Tiempo)
        Next
        ' The gap added here is the same 1/40 of the window that DibujarTendencia leaves blank.
        Return CLng(Tiempo + ((m_EjeXMax - m_EjeXMin) / BLANK_SIZE))
    End Function

#Region "Tablas"

    ''' <summary>
    ''' Changing the limit rebuilds the table with one extra row, so any texts and visibility flags
    ''' it held are discarded.
    ''' </summary>
    Public Property CantidadMaximaTendencias() As Integer
        Get
            Return m_CantidadMaximaTendencias
        End Get
        Set(ByVal Value As Integer)
            If m_CantidadMaximaTendencias = Value Then Return
            m_CantidadMaximaTendencias = Value
            ' Three columns, matching the value table's name, value and cursor columns.
            m_TablaTendencias = New Tabla(m_CantidadMaximaTendencias + 1, 3)
        End Set
    End Property

    ''' <summary>
    ''' Draws the value table at the top-right of the plot. There is a header row with the
    ''' newest-sample time and, when the cursor is visible, the cursor time. Below it is one row per
    ''' trend with colour swatch, name, current value with unit, and cursor value with unit. Display
    ''' texts are computed here, during painting.
    ''' </summary>
    Private Sub DibujarTablas(ByVal g As Graphics, ByVal X As Integer, ByVal Y As Integer, ByVal Exportar As Integer, ByVal Imprimir As Boolean)
        Dim IdxT As Long
        Dim J As Integer
        Dim W, Wt, Wv, Wu, Wd As Integer
        Dim H, Hf As Integer
        Dim Rec, RecAux As System.Drawing.Rectangle
        Dim StrFMT As StringFormat
        ' Variables para el trazado del eje de tiempo.
        Dim Hora As Date
        Dim Idx As Integer = -1
        Dim Time, TimeMax, TimeIdx As Long
        Dim Xtime As Long
        Dim Eje As EjeY
        Dim T As Tendencia
        Dim P As Pen
        Dim Color As Color


        ' Nothing is drawn with no trends or when the table is hidden, and m_RefSize then keeps
        ' its last size.
        If m_Tendencias.Count = 0 Or Not m_ReferenciaVisible Then Return

        ' First loop: compute texts and measure column widths. Second loop: draw.
        For Each T In m_Tendencias
            Eje = m_Ejes(T.Unidad)

            ' Ajuste de la longitud de la muestra a los milisegundos de la pág.
            IdxT = (m_Tiempo * T.m_Index) \ T.m_BufferLen
            ' Newest sample time over all trends. It stays -1 only if every trend is empty.
            Idx = CInt(Math.Max(Idx, IdxT))

            ' The name column is as wide as the longest name.
            Wt = Math.Max(Wt, g.MeasureString(T.m_Nombre, Preferencias.Fuente).Width)

            ' A trend whose unit has no axis shows dashes plus the unit in both columns.
            If Not Eje Is Nothing Then
                ' The m_Index >= 0 test comes first because -1 Mod BufferLen is -1, which is not a
                ' valid slot.
                If T.m_Index >= 0 AndAlso T.m_Status(T.m_Index Mod T.m_BufferLen) Then
                    ' Converting a NaN or out-of-range Single to Decimal throws. Such values are
                    ' shown as dashes instead.
                    Try
                        T.m_Valor = EjeYToString(T.m_Values(T.m_Index Mod T.m_BufferLen) * Eje.KUnidad, Eje.Modulo * Eje.KUnidad, Eje.Escala * Eje.KUnidad, 4, Eje.Digital)
                    Catch ex As Exception
                        T.m_Valor = "----"
                    End Try
                Else
                    T.m_Valor = "----"
                End If
                ' The cursor text relies on DibujarCursorCruces having run in this paint. When
                ' curves were skipped, the previous validity flag is reused.
                If T.m_CursorValorValido Then
                    T.m_CursorTexto = EjeYToString(T.m_CursorValor * Eje.KUnidad, Eje.Modulo * Eje.KUnidad, Eje.Escala * Eje.KUnidad, 4, Eje.Digital)
                Else
                    T.m_CursorTexto = "----"
                End If

                ' The value column is sized from the widest likely text: the axis maximum and half
                ' the module, each formatted with 4 significant digits and padded with "--".
                Wv = Math.Max(Wv, g.MeasureString("--" & EjeYToString(Eje.Max * Eje.KUnidad, Eje.Modulo * Eje.KUnidad, Eje.Escala * Eje.KUnidad, 4, Eje.Digital), Preferencias.Fuente).Width)
                Wv = Math.Max(Wv, g.MeasureString("--" & EjeYToString(Eje.Modulo / 2 * Eje.KUnidad, Eje.Modulo * Eje.KUnidad, Eje.Escala * Eje.KUnidad, 4, Eje.Digital), Preferencias.Fuente).Width)
            Else
                T.m_Valor = "---- " & T.Unidad
                T.m_CursorTexto = "---- " & T.Unidad
            End If
            ' The unit column is as wide as the longest unit with one extra character.
            Wu = Math.Max(Wu, g.MeasureString("-" & T.Unidad, Preferencias.Fuente).Width)
        Next

        ' Ancho fijo para el dato temporal (dato y cursor).
        Wd = CInt(Math.Max(g.MeasureString("00:00:0000", Preferencias.Fuente).Width, Wv + Wu))
        ' Anchos relativos del valor y de la unidad.
        Wv = CInt((Wd * Wv) / (Wv + Wu))
        ' Wd is the width of each data column: at least a time string's width, or value plus unit.
        ' It is then split proportionally. With Wv 40, Wu 20 and a time text of 70: Wd = 70, Wv =
        ' CInt(70 * 40 / 60) = 47, Wu = 23.
        Wu = Wd - Wv

        ' Altura de las filas.
        Hf = g.MeasureString("0", Preferencias.Fuente).Height + 2

        ' Small inset from the plot's top-right corner.
        X = X - 2
        Y = Y + 2

        ' Establecimiento de la referencia de la tabla.
        ' Se compensa el ancho del texto de la tendencia con 18 unidades.
        Wt = Wt + 18
        ' 18 extra pixels in the name column hold the 14 px colour swatch plus spacing.
        W = Wt + Wd
        ' The cursor column exists only while the cursor is visible.
        If m_CursorVisible Then
            W = W + Wd
        End If
        ' Definición de rectángulos de trabajo
        H = (m_Tendencias.Count * Hf)
        ' H is one row per trend. This pen draws the outer border.
        P = New Pen(Color.FromArgb(102, 102, 126), 1.0!)
        ' Rectangulo de textos
        Rec = New Rectangle(X - W - 3, Y + Hf, W, H - 2)
        ' Rectángulo que contiene el título.
        RecAux = New Rectangle(Rec.Left - 3, Rec.Top - Hf, Rec.Width + 6, Rec.Height + Hf + 3)
        ' m_RefSize follows the screen table only. Printing and metafile copies keep the screen's
        ' invalidation and hit-test rectangles intact.
        If Not Exportar Then
            ' Actualizar referencia.
            m_RefSize.Width = Rec.Width
            m_RefSize.Height = Rec.Height
        End If

        ' White panel with border; then a grey header band and 3D-style edge lines.
        g.FillRectangle(Brushes.White, RecAux)
        g.DrawRectangle(P, RecAux)
        g.FillRectangle(Brushes.LightGray, Rec.Left - 1, Rec.Top - Hf + 1, Rec.Width + 3, Hf - 1)

        ' Each of these lines creates a Pen inline.
        g.DrawLine(New Pen(Color.FromArgb(200, 201, 216)), Rec.Left - 2, Rec.Top - Hf + 1, Rec.Left - 2, Rec.Bottom - 1)
        g.DrawLine(New Pen(Color.FromArgb(200, 201, 216)), Rec.Right + 2, Rec.Top - Hf + 1, Rec.Right + 2, Rec.Bottom - 1)
        g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), Rec.Left, Rec.Top - 1, Rec.Right, Rec.Top - 1)
        g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), Rec.Left - 1, Rec.Bottom + 1, Rec.Right + 1, Rec.Bottom + 1)
        g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), Rec.Left - 1, Rec.Top, Rec.Left - 1, Rec.Bottom)
        g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), Rec.Right + 1, Rec.Top, Rec.Right + 1, Rec.Bottom)


        g.DrawRectangle(System.Drawing.Pens.LightGray, Rec.Left - 2, Rec.Top - 2, Rec.Width + 4, Rec.Height + 4)

        Dim Div As New Pen(Preferencias.ColorDivisiones)
        Dim B As New SolidBrush(Preferencias.ColorFuente)

        ' Dibujo de las divisiones.
        Dim Desp As Integer

        ' Dibujo de la grilla.
        Desp = Rec.Top - 1
        ' Count - 1 separators between trend rows.
        For J = 0 To m_Tendencias.Count - 2
            Desp = Desp + Hf
            g.DrawLine(Div, Rec.Left, Desp, Rec.Right, Desp)
        Next

        ' Separaciones verticales.
        X = Rec.Left + Wt
        ' Vertical separators after the name column and, with the cursor shown, after the value
        ' column.
        g.DrawLine(Div, X, Rec.Top, X, Rec.Bottom)
        X = X + Wd
        If m_CursorVisible Then
            g.DrawLine(Div, X, Rec.Top, X, Rec.Bottom)
        End If

        ' Dibujo de los datos.
        ' . Primera linea => dato de tiempo (con referencia, etc).
        ' . Primera columna => dato de tendencia (color, texto).
        ' . Segunda columna => dato de la muestra actual en tendencia[i].
        ' . Tercera columna => dato del cursor si existiese un cursor creado.

        StrFMT = New StringFormat
        ' Dato de tiempo, se centra automáticamente.
        StrFMT.LineAlignment = StringAlignment.Center
        StrFMT.Alignment = StringAlignment.Center

        ' . Dato de referencia (reloj).
        If Idx >= 0 Then
            ' The header shows the newest sample's time, or the start time when every trend is
            ' empty.
            Hora = m_TiempoInicial.AddMilliseconds(Idx)
            g.DrawString(Hora.ToLongTimeString, Preferencias.Fuente, B, _
                         New RectangleF(Rec.Left + Wt, Rec.Top - Hf, Wd, Hf), StrFMT)
        Else
            g.DrawString(m_TiempoInicial.ToLongTimeString, Preferencias.Fuente, B, _
                        New RectangleF(Rec.Left + Wt, Rec.Top - Hf, Wd, Hf), StrFMT)
        End If


        ' . Dato de cursor
        If m_CursorVisible Then
            ' Cursor time uses the same rule as the time axis. The cursor offset is added to the
            ' current sweep's start, and one sweep is subtracted when that lands at or past the
            ' write position. An invalid cursor shows dashes.
            If m_CursorX >= 0 AndAlso m_CursorX <= m_Tiempo Then
                TimeMax = m_Tiempo
                Time = GetTiempoActual()
                ' Start of the current sweep, from Floor of the unwrapped time.
                TimeIdx = CLng(m_Tiempo * Math.Floor(Time / m_Tiempo))
                Xtime = TimeIdx + m_CursorX
                ' Time < TimeMax means still in the first sweep, so no subtraction is made.
                If Xtime < Time OrElse Time < TimeMax Then
                    Hora = m_TiempoInicial.AddMilliseconds(Xtime)
                Else
                    Hora = m_TiempoInicial.AddMilliseconds(Xtime - TimeMax)
                End If
                g.DrawString(Hora.ToLongTimeString, Preferencias.Fuente, B, _
                             New RectangleF(Rec.Left + Wt + Wd, Rec.Top - Hf, Wd, Hf), StrFMT)
            Else
                g.DrawString("--:--:--", Preferencias.Fuente, B, _
                        New RectangleF(Rec.Left + Wt + Wd, Rec.Top - Hf, Wd, Hf), StrFMT)
            End If
        End If

        ' Dato de valores.
        Dim DesdeX As Integer
        Dim DesdeY As Integer

        ' Rows start at the top of the row area and advance by Hf.
        DesdeY = Rec.Top
        ' Row order follows collection order. TendenciaSelectMouse relies on the same order when
        ' mapping clicks to trends.
        For Each T In m_Tendencias
            DesdeX = Rec.Left

            StrFMT.Alignment = StringAlignment.Near
            ' Color de la curva.
            If Not (T Is m_TendenciaSeleccionada) Then 'Tendencia normal.
                Color = GetColorTrans(Preferencias.ColorCurvas(T.m_ColorIdx), Imprimir)
            Else 'Tendencia seleccionada.
                Color = GetColorOscuro(Preferencias.ColorCurvas(T.m_ColorIdx), Imprimir)
            End If
            ' In print, the selected row gets a solid highlight behind the swatch. On screen, a
            ' translucent overlay is painted over swatch and name instead.
            If Imprimir AndAlso (T Is m_TendenciaSeleccionada) Then
                g.FillRectangle(New SolidBrush(Preferencias.ColorSelector), DesdeX + 1, DesdeY + 1, Wt - 2, Hf - 3)
            End If
            ' Colour swatch, 14 px wide, inset 2 px from the row's corner.
            g.FillRectangle(New SolidBrush(Color), DesdeX + 2, DesdeY + 2, 14, Hf - 4)
            If Not Imprimir AndAlso (T Is m_TendenciaSeleccionada) Then
                g.FillRectangle(New SolidBrush(Preferencias.GetColorSelectorTrasparente), DesdeX, DesdeY, Wt, Hf - 1)
            End If

            ' Nombre de la tendencia.
            g.DrawString(T.m_Nombre, Preferencias.Fuente, B, New RectangleF(DesdeX + 16, DesdeY, Wt - 16, Hf), StrFMT)


            ' Valor de la tendencia.
            DesdeX = DesdeX + Wt
            ' Value and unit are centred across the combined value and unit width.
            StrFMT.Alignment = StringAlignment.Center
            g.DrawString(T.m_Valor & " " & T.Unidad, Preferencias.Fuente, B, New RectangleF(DesdeX + 2, DesdeY, Wv + Wu, Hf), StrFMT)

            ' Valor del cursor.
            DesdeX = DesdeX + (Wv + Wu)
            ' The cursor column is drawn only while the cursor is visible, matching the widths
            ' chosen above.
            If m_CursorVisible Then
                g.DrawString(T.m_CursorTexto & " " & T.Unidad, Preferencias.Fuente, B, New RectangleF(DesdeX + 2, DesdeY, Wv + Wu, Hf), StrFMT)
            End If

            ' Siguiente linea.
            DesdeY = DesdeY + Hf
        Next
    End Sub

#End Region

#End Region

#Region "Cursor"

    ''' <summary>
    ''' Showing the cursor recentres it when it sits at or beyond a window edge; a 0..600000 window
    ''' gives 300000. Any change ends a drag, invalidates the strip around the cursor and raises
    ''' both events.
    ''' </summary>
    Public Property CursorVisible() As Boolean
        Get
            Return m_CursorVisible
        End Get
        Set(ByVal Value As Boolean)
            If Value = m_CursorVisible Then Return
            m_CursorVisible = Value
            If m_CursorVisible Then
                If m_CursorX <= m_EjeXMin OrElse m_CursorX >= m_EjeXMax Then
                    m_CursorX = CLng((m_EjeXMin + m_EjeXMax) / 2.0)
                End If
            End If
            m_CursorMoviendo = False
            ' A single strip around the cursor covers both showing and hiding it.
            ActualizarRegionDeCursor(m_CursorX)
            RaiseEvent OnCursorVisibleChanged()
            RaiseEvent OnCursorValueChanged(m_CursorX)
        End Set
    End Property


    ''' <summary>
    ''' Clamped into the visible window. The old and new strips are invalidated separately, then the
    ''' value event fires.
    ''' </summary>
    Public Property CursorValor() As Long
        Get
            Return m_CursorX
        End Get
        Set(ByVal Value As Long)
            Dim OldValue As Long
            If Value < m_EjeXMin Then Value = m_EjeXMin
            If Value > m_EjeXMax Then Value = m_EjeXMax
            If Value = m_CursorX Then Return
            OldValue = m_CursorX
            m_CursorX = Value
            ' Invalidating both positions erases the old line and crosses and draws the new ones.
            ActualizarRegionDeCursor(OldValue, m_CursorX)
            RaiseEvent OnCursorValueChanged(m_CursorX)
        End Set
    End Property

    ''' <summary>
    ''' While the left button is held after CursorMouseDown, each move sets the cursor to the
    ''' pointer's time. The setter clamps positions outside the window.
    ''' </summary>
    Private Function CursorMove(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return False
        If m_CursorVisible And m_CursorMoviendo Then
            CursorValor = GetXFromPosicion(e.X)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Hovering within 2 px of the cursor line, with no button pressed and inside the plot rows,
    ''' shows the split pointer to signal the line can be dragged.
    ''' </summary>
    Private Function CursorMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        Dim Pos As Integer

        If e.Button <> Windows.Forms.MouseButtons.None Then Return False
        If e.Y < m_Ymin Or e.Y > m_Ymax Then Return False
        If m_CursorVisible Then
            Pos = GetPosicionFromX(m_CursorX)
            If Math.Abs(e.X - Pos) < 2 Then
                Cursor = Cursors.VSplit
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' A left click anywhere in the plot jumps the cursor to that point and starts a drag, as long
    ''' as the cursor is visible.
    ''' </summary>
    Private Function CursorMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return False
        If e.X < m_Xmin Or e.X > m_Xmax Or e.Y < m_Ymin Or e.Y > m_Ymax Then Return False
        If m_CursorVisible Then
            Cursor = Cursors.VSplit
            m_CursorMoviendo = True
            CursorValor = GetXFromPosicion(e.X)
            Return True
        End If
        Return False
    End Function

    Private Sub CursorMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        m_CursorMoviendo = False
    End Sub

    ''' <summary>
    ''' Arrow keys step the cursor by 1/5 of a division, Ctrl+arrow by a tenth of that, Alt+arrow by
    ''' a hundredth. With a 600000 ms span and 10 divisions these are 12000, 1200 and 120 ms. The
    ''' keys act whether or not the cursor is visible.
    ''' </summary>
    Private Function CursorKey(ByVal KeyData As Keys) As Boolean
        Dim DxT As Long = CLng(((m_EjeXMax - m_EjeXMin) / 5) / Preferencias.TrdDivisionesX)
        Dim Dx As Long = CLng(DxT / 10)
        Dim Dx2 As Long = CLng(Dx / 10)

        ' For tiny windows the steps fall back to 1 ms with Alt and 10 ms with Ctrl. The plain
        ' step becomes 10 * 5 * divisions, which is 500 for 10 divisions.
        If Dx2 < 1 Then
            Dx2 = 1
            Dx = 10
            DxT = (Dx * 5 * Preferencias.TrdDivisionesX)
        End If

        ' Cases match exact key combinations. Any other modifier mix falls to Case Else and is not
        ' consumed.
        Select Case KeyData
            Case Keys.Left
                CursorValor = CursorValor - DxT
                Return True
            Case Keys.Right
                CursorValor = CursorValor + DxT
                Return True
            Case Keys.Left Or Keys.Control
                CursorValor = CursorValor - Dx
                Return True
            Case Keys.Right Or Keys.Control
                CursorValor = CursorValor + Dx
                Return True
            Case Keys.Left Or Keys.Alt
                CursorValor = CursorValor - Dx2
                Return True
            Case Keys.Right Or Keys.Alt
                CursorValor = CursorValor + Dx2
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Converts a control pixel X to sweep milliseconds without clamping. With m_Xmin 65, m_W 729
    ''' and a 0..600000 window, X 430 gives 365 * 600000 / 729 = 300411.5, rounded to 300412. m_W
    ''' must come from a previous screen paint.
    ''' </summary>
    Private Function GetXFromPosicion(ByVal X As Integer) As Long
        Return CLng(m_EjeXMin + ((X - m_Xmin) * (m_EjeXMax - m_EjeXMin)) / m_W)
    End Function

    ''' <summary>
    ''' Reverse mapping, clamped to the plot edges. 300000 gives 65 + 364.5, which CInt rounds to
    ''' even: 430.
    ''' </summary>
    Private Function GetPosicionFromX(ByVal Value As Long) As Integer
        If Value < m_EjeXMin Then Return m_Xmin
        If Value > m_EjeXMax Then Return m_Xmax
        Return CInt(m_Xmin + (m_W * (Value - m_EjeXMin)) / (m_EjeXMax - m_EjeXMin))
    End Function

    ''' <summary>
    ''' Draws the cursor line in flipped plot coordinates when it falls inside the plot. If the
    ''' window span is zero the conversion throws and the line is simply skipped.
    ''' </summary>
    Private Sub DibujarCursor(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer)
        Dim P As Pen
        If Not m_CursorVisible Then Return
        P = New Pen(Preferencias.ColorCursor, 0.2)
        P.DashStyle = Preferencias.EstiloCursor

        Try
            ' With W 729 and a 0..600000 window, 300000 gives x = 364.5, rounded to even: 364.
            Dim X As Integer = CInt((W * (m_CursorX - m_EjeXMin) / (m_EjeXMax - m_EjeXMin)))
            If X >= 0 And X <= W Then
                g.DrawLine(P, X, -H, X, H)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' For each trend, reads the sample under the cursor and records it for the value table. It
    ''' then draws a small X at that point. The sample counts only if it exists, is valid and does
    ''' not fall in the blank gap after the write position.
    ''' </summary>
    Private Sub DibujarCursorCruces(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer)
        Dim P As Pen
        Dim Eje As EjeY
        Dim T As Tendencia
        Dim factorY As Single
        Dim Idx, idxMax, IdxT As Long
        Dim ItemsBlanco, X, Y As Integer

        If Not m_CursorVisible Then Return
        P = New Pen(Preferencias.ColorCursor, 0.2)
        For Each T In m_Tendencias
            Eje = m_Ejes(T.Unidad)
            If Not Eje Is Nothing Then
                ' Obtiene la escala del valor.
                factorY = H / (Eje.Max - Eje.Min)
                ' Buscamos un dato en la posición encerrada dentro del área del cursor
                ' virtual.
                Idx = CLng((T.m_BufferLen * m_CursorX) / m_Tiempo)
                ' Blank gap in slots, the same formula DibujarTendencia uses, with a minimum of 2.
                ItemsBlanco = CInt(Math.Ceiling((T.m_BufferLen * (m_EjeXMax - m_EjeXMin)) / (m_Tiempo * BLANK_SIZE)))
                ' IdxT is the write slot and idxMax the first slot after the gap.
                IdxT = T.m_Index Mod T.m_BufferLen
                idxMax = IdxT + Math.Max(2, ItemsBlanco)
                ' Worked case: 2400 slots, cursor 300000 gives slot 1200. With m_Index 3000, IdxT
                ' = 600 and idxMax = 660, so 1200 lies past the gap and shows the previous sweep's
                ' sample.
                If Idx < T.m_Index And (Idx <= IdxT Or Idx >= idxMax) And T.m_Status(Idx Mod T.m_BufferLen) Then
                    T.m_CursorValor = T.m_Values(Idx Mod T.m_BufferLen)
                    T.m_CursorValorValido = True
                    ' The recorded value stays valid even when the cross itself falls outside the
                    ' window.
                    If m_CursorX >= m_EjeXMin And m_CursorX <= m_EjeXMax Then
                        ' The cross is placed at the slot's own time, so it snaps to the sample
                        ' rather than to the cursor's exact millisecond.
                        IdxT = CLng((m_Tiempo * Idx) / T.m_BufferLen)
                        X = CInt((W * (IdxT - m_EjeXMin)) / (m_EjeXMax - m_EjeXMin))
                        Y = CInt(((T.m_CursorValor - Eje.Min) * factorY))
                        ' A 3 px tolerance lets crosses at the plot's edges still appear partly.
                        If X > -3 And X < W + 3 And Y > -H And Y < H Then
                            g.DrawLine(P, X - 3, Y - 3, X + 3, Y + 3)
                            g.DrawLine(P, X - 3, Y + 3, X + 3, Y - 3)
                        End If
                    End If
                Else
                    T.m_CursorValorValido = False
                End If
            Else
                T.m_CursorValorValido = False
            End If
        Next
    End Sub

#End Region

#Region "Selector"

    ''' <summary>
    ''' Showing the selector resets it to the first X division of the window; a 0..600000 window
    ''' with 10 divisions gives 0..60000. Any change invalidates the band and raises both events.
    ''' </summary>
    Public Property SelectorVisible() As Boolean
        Get
            Return m_SelectorVisible
        End Get
        Set(ByVal Value As Boolean)
            If Value = m_SelectorVisible Then Return
            m_SelectorVisible = Value
            If m_SelectorVisible Then
                m_SelectorX1 = m_EjeXMin
                m_SelectorX2 = CLng(m_EjeXMin + (m_EjeXMax - m_EjeXMin) / Preferencias.TrdDivisionesX)
            End If
            ' Invalidating the band span covers drawing it on show and erasing it on hide.
            ActualizarRegionDeSelector(m_SelectorX1, m_SelectorX2)
            RaiseEvent OnSelectorVisibleChanged()
            RaiseEvent OnSelectorMoved(m_SelectorX1, m_SelectorX2)
        End Set
    End Property

    Public ReadOnly Property SelectorX1() As Integer
        Get
            Return m_SelectorX1
        End Get
    End Property

    Public ReadOnly Property SelectorX2() As Integer
        Get
            Return m_SelectorX2
        End Get
    End Property

    ''' <summary>
    ''' Moves the band while keeping its width. It is shifted back inside the window and trimmed
    ''' only when wider than the window. In a 0..600000 window, 590000..650000 becomes
    ''' 540000..600000.
    ''' </summary>
    Public Sub SetSelector(ByVal X1 As Long, ByVal X2 As Long)
        Dim Desde, Hasta As Long

        ' An empty or inverted band is ignored.
        If X1 >= X2 Then Return
        ' A band starting before the window is slid right to start at its edge, then cut at the
        ' far edge if still too wide.
        If X1 < m_EjeXMin Then X2 = m_EjeXMin + (X2 - X1) : X1 = m_EjeXMin : If X2 > m_EjeXMax Then X2 = m_EjeXMax
        ' A band ending past the window is slid left to end at its edge.
        If X2 > m_EjeXMax Then X1 = m_EjeXMax - (X2 - X1) : X2 = m_EjeXMax : If X1 < m_EjeXMin Then X1 = m_EjeXMin

        ' A hidden band stores the new position silently, without invalidation or event.
        If m_SelectorX1 <> X1 Or m_SelectorX2 <> X2 Then
            If m_SelectorVisible Then
                Desde = m_SelectorX1
                Hasta = m_SelectorX2
                m_SelectorX1 = X1
                m_SelectorX2 = X2
                ' Each edge's old-to-new span is invalidated. Between them this covers every pixel
                ' the move changed.
                ActualizarRegionDeSelector(Desde, m_SelectorX1)
                ActualizarRegionDeSelector(Hasta, m_SelectorX2)
                RaiseEvent OnSelectorMoved(m_SelectorX1, m_SelectorX2)
            Else
                m_SelectorX1 = X1
                m_SelectorX2 = X2
            End If
        End If
    End Sub


    ''' <summary>
    ''' Drags the first edge while keeping it at least 5 pixels left of the second edge and not
    ''' before the window start.
    ''' </summary>
    Private Sub SetSelectorX1(ByVal Value As Long)
        Dim Pos1, Pos2 As Integer

        Pos1 = GetPosicionFromX(Value)
        Pos2 = GetPosicionFromX(m_SelectorX2)
        ' A too-close value is replaced by the time 5 pixels left of the second edge.
        If Pos2 - Pos1 < 5 Then Value = GetXFromPosicion(Pos2 - 5)
        If Value < m_EjeXMin Then Value = m_EjeXMin
        If m_SelectorX1 <> Value Then
            Dim Pos As Long = m_SelectorX1
            m_SelectorX1 = Value
            ActualizarRegionDeSelector(m_SelectorX1, Pos)
            RaiseEvent OnSelectorMoved(m_SelectorX1, m_SelectorX2)
        End If
    End Sub

    ''' <summary>
    ''' Mirror image of SetSelectorX1. It keeps the second edge 5 pixels right of the first and not
    ''' past the window end.
    ''' </summary>
    Private Sub SetSelectorX2(ByVal Value As Long)
        Dim Pos1, Pos2 As Integer
        Pos1 = GetPosicionFromX(m_SelectorX1)
        Pos2 = GetPosicionFromX(Value)
        If Pos2 - Pos1 < 5 Then Value = GetXFromPosicion(Pos1 + 5)
        If Value > m_EjeXMax Then Value = m_EjeXMax
        If m_SelectorX2 <> Value Then
            Dim Pos As Long = m_SelectorX2
            m_SelectorX2 = Value
            ActualizarRegionDeSelector(Pos, m_SelectorX2)
            RaiseEvent OnSelectorMoved(m_SelectorX1, m_SelectorX2)
        End If
    End Sub


    ''' <summary>
    ''' Band edges in sweep milliseconds plus the current drag state.
    ''' </summary>
    Dim m_SelectorVisible As Boolean
    Dim m_SelectorX1 As Long
    Dim m_SelectorX2 As Long
    Dim m_SelectorStatus As ESelectorEstados

    ''' <summary>
    ''' Offsets, in milliseconds, from the grab point to each edge, recorded when a move starts.
    ''' SelectorMouse subtracts them from the pointer time so the band moves rigidly.
    ''' </summary>
    Dim m_SelectorMD1 As Long
    Dim m_SelectorMD2 As Long

    ''' <summary>
    ''' Starts a drag on any mouse button inside the plot. Within 3 px of an edge it resizes; the
    ''' first edge is tested first and wins when both are that close. Between the edges it moves the
    ''' band. A True result stops the cursor from also reacting.
    ''' </summary>
    Private Function SelectorMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        Dim Pos1, Pos2 As Integer

        ' A drag already in progress, or a hidden band, is left untouched.
        If Not (m_SelectorVisible) Then Return False
        If m_SelectorStatus <> ESelectorEstados.Nada Then Return False
        If e.X < m_Xmin Or e.X > m_Xmax Or e.Y < m_Ymin Or e.Y > m_Ymax Then Return False

        Pos1 = GetPosicionFromX(m_SelectorX1)
        Pos2 = GetPosicionFromX(m_SelectorX2)


        If Math.Abs(e.X - Pos1) < 3 Then
            m_SelectorStatus = ESelectorEstados.ModificandoTiempo1
            Return True
        End If

        If Math.Abs(e.X - Pos2) < 3 Then
            m_SelectorStatus = ESelectorEstados.ModificandoTiempo2
            Return True
        End If

        ' The grab offsets keep the band moving rigidly from the point where it was grabbed.
        If e.X > Pos1 And e.X < Pos2 Then
            Dim X As Long = GetXFromPosicion(e.X)
            m_SelectorMD1 = X - m_SelectorX1
            m_SelectorMD2 = X - m_SelectorX2
            m_SelectorStatus = ESelectorEstados.Moviendo
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Runs on every move while a drag state is active, whatever the pointer's zone. It always
    ''' consumes the move.
    ''' </summary>
    Private Function SelectorMouse(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        If Not (m_SelectorVisible) Then Return False
        If m_SelectorStatus = ESelectorEstados.Nada Then Return False

        ' Edge drags go through the gap-keeping setters; whole-band moves go through SetSelector.
        If m_SelectorStatus = ESelectorEstados.ModificandoTiempo1 Then
            SetSelectorX1(GetXFromPosicion(e.X))
        ElseIf m_SelectorStatus = ESelectorEstados.ModificandoTiempo2 Then
            SetSelectorX2(GetXFromPosicion(e.X))
        ElseIf m_SelectorStatus = ESelectorEstados.Moviendo Then
            Dim X As Long = GetXFromPosicion(e.X)
            SetSelector(X - m_SelectorMD1, X - m_SelectorMD2)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Hover feedback only when idle: split pointer near an edge, four-way pointer inside the band.
    ''' </summary>
    Private Function SelectorMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        Dim Pos1, Pos2 As Integer
        If Not (m_SelectorVisible) Then Return False
        If m_SelectorStatus <> ESelectorEstados.Nada Then Return False

        If e.X < m_Xmin Or e.X > m_Xmax Or e.Y < m_Ymin Or e.Y > m_Ymax Then Return False

        Pos1 = GetPosicionFromX(m_SelectorX1)
        Pos2 = GetPosicionFromX(m_SelectorX2)

        If Math.Abs(e.X - Pos1) < 3 Then
            Cursor = Cursors.VSplit
            Return True
        End If

        If Math.Abs(e.X - Pos2) < 3 Then
            Cursor = Cursors.VSplit
            Return True
        End If

        If e.X > Pos1 And e.X < Pos2 Then
            Cursor = Cursors.SizeAll
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Any button release ends a band drag.
    ''' </summary>
    Private Sub SelectorMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        m_SelectorStatus = ESelectorEstados.Nada
    End Sub

    ''' <summary>
    ''' Screen rendering in flipped coordinates: the band covers y 0..H with a translucent colour,
    ''' over curves and cursor. Either edge order is handled.
    ''' </summary>
    Private Sub DibujarSelector(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer)
        Dim Pos1, Pos2 As Integer
        If m_SelectorVisible Then
            Pos1 = CInt((W * (m_SelectorX1 - m_EjeXMin)) / (m_EjeXMax - m_EjeXMin))
            Pos2 = CInt((W * (m_SelectorX2 - m_EjeXMin)) / (m_EjeXMax - m_EjeXMin))
            ' Equal positions draw nothing.
            If Pos2 > Pos1 Then
                g.FillRectangle(New SolidBrush(Preferencias.GetColorSelectorTrasparente), Pos1, 0, Pos2 - Pos1, H)
            End If
            If Pos1 > Pos2 Then
                g.FillRectangle(New SolidBrush(Preferencias.GetColorSelectorTrasparente), Pos2, 0, Pos1 - Pos2, H)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Print rendering happens before the flip and before the grid and curves are drawn. The band
    ''' (y -H..0) sits behind them in the print colour.
    ''' </summary>
    Private Sub DibujarSelectorImp(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer)
        Dim Pos1, Pos2 As Integer
        If m_SelectorVisible Then
            Pos1 = CInt((W * (m_SelectorX1 - m_EjeXMin)) / (m_EjeXMax - m_EjeXMin))
            Pos2 = CInt((W * (m_SelectorX2 - m_EjeXMin)) / (m_EjeXMax - m_EjeXMin))
            If Pos2 > Pos1 Then
                g.FillRectangle(New SolidBrush(Preferencias.GetColorSelectorImpresion), Pos1, -H, Pos2 - Pos1, H)
            End If
            If Pos1 > Pos2 Then
                g.FillRectangle(New SolidBrush(Preferencias.GetColorSelectorImpresion), Pos2, -H, Pos1 - Pos2, H)
            End If
        End If
    End Sub
#End Region

#Region "Activacion de areas."

    ' Funciones que invalidan unicamente las areas que 
    ' requieren ser actualizadas, optimizando la velocidad 
    ' de actualizacion en la visualizacion.
    ' . Activar Cursores
    ' . Mover cursor
    ' . Activar Selector
    ' . Mover selector
    ' . Activar Referencia

    Private Sub ActualizarRegion()
        ' Variables para entender el metodo usado:
        ' (0, xmin - 5): Eje en y, posicion minima.
        ' (p1, q1): punto/posicion donde se debe actualizar el grafico (Hasta);
        ' (p2, q2): punto/posicion desde  donde se debe actualizar el grafico (Desde);
        ' (p3, q3): punto/posicion donde se debe actualizar la referencia (unica). 
        Dim Tp, Tt As Long
        ' p1 and p2 bound the plot strip to repaint, in control pixels. xp and xt are the oldest
        ' drawn and newest sample positions within the sweep.
        Dim p1, p2, xp, xt As Integer

        ' Incremental repaint after new samples. Each Invalidate is followed at once by Update, so
        ' each rectangle gets its own Paint with a clip equal to that rectangle. RegionReferencia
        ' and RegionEjeTiempo rely on that exact match to skip the curves.
        If Me.Tendencias.Count = 0 Then Return

        ' Obtener punto maximo en las tendencias (miliseg.)
        Tt = GetTiempoMaximo()       'tendencia mas avanzada 'hasta'
        ' Tt is the newest time of any trend and Tp the oldest drawn point (GetTiempoDraw, from
        ' m_DrawIndex).
        Tp = GetTiempoDraw()         'tendencia mas atrasada 'desde'

        ' Obtener punto maximo en el eje de tiempos.
        xt = CInt(Tt Mod m_Tiempo)
        ' Both are folded into the sweep. With a 600000 sweep, Tp 590000 and Tt 605000 give xp
        ' 590000 and xt 5000, a wrapped write position.
        xp = CInt(Tp Mod m_Tiempo)

        ' A full sweep or more of undrawn data cannot be covered by strips, so the whole control
        ' is repainted.
        If Tt - Tp >= m_Tiempo Then
            ' Error sincronizando, dibujar todo.
            Me.Refresh()
            Return
        End If

        ' Obtener el punto al que corresponde (xt, yt) en pantalla.
        '-------------------------------------------------
        If xp > xt Then
            ' Solo si xp y xt estan 'antes' del cruce 60 -> 0
            ' DesdeP == HastaT, ninguno esta en imagen
            p2 = CInt(m_Xmin - 5 + (m_W * (xp - m_EjeXMin)) / (m_EjeXMax - m_EjeXMin))
            ' After a wrap, the old position to the right edge is repainted first. The 5 px
            ' back-off covers the old dot, which has radius 3.
            If p2 < m_Xmin Then p2 = m_Xmin    ' Prevencion
            ' Nothing to do when the old position is already at or past the right edge.
            If p2 < m_Xmax Then
                ' Invalidar region.
                p1 = m_Xmax
                Me.Invalidate(New Rectangle(p2, m_Ymin, p1 - p2, m_Ymax - m_Ymin))
                Me.Update()
            End If
        End If

        ' Posicion de Hasta.  HastaTiempo
        p1 = CInt(m_Xmin + (m_W * (xt - m_EjeXMin)) / (m_EjeXMax - m_EjeXMin))
        ' The strip is widened by the blank gap's width so the gap ahead of the new sample is
        ' cleared.
        p1 = p1 + GetBlankWidth()

        ' Clamped to the plot; nothing is repainted when the strip ends at or before the left
        ' edge.
        If p1 > m_Xmax Then p1 = m_Xmax
        If p1 > m_Xmin Then
            ' DesdeP
            p2 = m_Xmin
            ' Without a wrap the strip starts just before the last drawn position. After a wrap it
            ' starts at the left edge.
            If xp < xt Then
                ' Cuando no ha doblado
                p2 = CInt(m_Xmin - 5 + (m_W * (xp - m_EjeXMin)) / (m_EjeXMax - m_EjeXMin))
            End If
            If p2 < m_Xmin Then p2 = m_Xmin
            ' Covers the plot rows only; the labels are handled separately.
            Me.Invalidate(New Rectangle(p2, m_Ymin, p1 - p2, m_Ymax - m_Ymin))
            Me.Update()
        End If

        ' Invalidar la regeion de tiempo siempre.
        Me.Invalidate(New Rectangle(m_Xmin, m_Ymax + 2, m_W, Me.Height - m_Ymax - 4))
        ' The time label strip always changes as time advances. Its rectangle must match
        ' RegionEjeTiempo exactly.
        Me.Update()

        ' Invalidar la Referencia si esta visible.
        If m_ReferenciaVisible And Me.Tendencias.Count > 0 Then
            ' The table shows the newest values and so is always refreshed while visible.
            Dim q3, p3 As Integer

            ' +6 and +19 add the border and header to the stored row area. The rectangle is
            ' limited to the plot and matches RegionReferencia's.
            p3 = Math.Min(m_RefSize.Width + 6, m_W - 2)
            q3 = Math.Min(m_RefSize.Height + 19, m_Ymax - m_Ymin - 2)
            Me.Invalidate(New Rectangle(m_Xmax - p3 - 2, m_Ymin + 2, p3, q3))
            Me.Update()
        End If
    End Sub

    ''' <summary>
    ''' Invalidates the strip around one cursor position: one sample's width plus 5 px on each side.
    ''' The table rectangle follows when visible.
    ''' </summary>
    Private Sub ActualizarRegionDeCursor(ByVal CursorX As Long)
        Dim TamanoDato, Ht As Integer
        Dim PosMin, PosMax, Wt As Integer
        ' Pixels per sample (at least 1), so the strip covers the cross at the sample under the
        ' cursor.
        TamanoDato = GetResolucion() + 5
        ' Writes Position tiempo
        PosMin = GetPosicionFromX(CursorX) - TamanoDato
        ' The strip is held inside the plot.
        If PosMin > m_Xmax Then PosMin = m_Xmax
        If PosMin < m_Xmin Then PosMin = m_Xmin
        ' Width of twice the half-size from the clamped start. It may be trimmed at the right
        ' edge.
        PosMax = PosMin + 2 * TamanoDato
        If PosMax > m_Xmax Then PosMax = m_Xmax

        ' Invalidar la Referencia si esta visible.
        If m_ReferenciaVisible And Me.Tendencias.Count > 0 Then
            Wt = Math.Min(m_RefSize.Width + 6, m_W - 2)
            Ht = Math.Min(m_RefSize.Height + 19, m_Ymax - m_Ymin - 2)
        End If

        ' Invalidar la region del grafico que se vera afectado por la antigua
        ' posicion del cursor y tambien por la nueva posicion del cursor.
        Me.Invalidate(New Rectangle(PosMin, m_Ymin, PosMax - PosMin, m_Ymax - m_Ymin))
        ' The table rectangle is computed again below from the same values.
        Me.Update()

        ' Invalidar la region del tiempo a donde apuesta la flecha del cursor.
        If m_ReferenciaVisible And Me.Tendencias.Count > 0 Then
            Wt = Math.Max(Wt, Math.Min(m_RefSize.Width + 6, m_W - 2))
            Ht = Math.Max(Ht, Math.Min(m_RefSize.Height + 19, m_Ymax - m_Ymin - 2))
            Me.Invalidate(New Rectangle(m_Xmax - Wt - 2, m_Ymin + 2, Wt, Ht))
            Me.Update()
        End If
    End Sub

    ''' <summary>
    ''' Same as the single-position overload, for the old and new cursor positions in turn. Each
    ''' strip is painted before the next is invalidated.
    ''' </summary>
    Private Sub ActualizarRegionDeCursor(ByVal CursorX1 As Long, ByVal CursorX2 As Long)

        Dim TamanoDato As Integer
        Dim PosMin, PosMax, Ht, Wt As Integer
        ' Half-width: pixels per sample plus 5 px.
        TamanoDato = CInt(GetResolucion() + 5)
        ' Writes Position tiempo1
        PosMin = CInt(GetPosicionFromX(CursorX1) - TamanoDato)
        If PosMin > m_Xmax Then PosMin = m_Xmax
        If PosMin < m_Xmin Then PosMin = m_Xmin
        PosMax = PosMin + 2 * TamanoDato
        If PosMax > m_Xmax Then PosMax = m_Xmax
        Me.Invalidate(New Rectangle(PosMin, m_Ymin, PosMax - PosMin, m_Ymax - m_Ymin))
        Me.Update()
        ' Writes Position tiempo2
        PosMin = CInt((GetPosicionFromX(CursorX2) - TamanoDato))
        If PosMin > m_Xmax Then PosMin = m_Xmax
        If PosMin < m_Xmin Then PosMin = m_Xmin
        PosMax = PosMin + 2 * TamanoDato
        If PosMax > m_Xmax Then PosMax = m_Xmax
        Me.Invalidate(New Rectangle(PosMin, m_Ymin, PosMax - PosMin, m_Ymax - m_Ymin))
        Me.Update()

        ' Invalidar la Referencia si esta visible.
        If m_ReferenciaVisible And Me.Tendencias.Count > 0 Then
            Wt = Math.Min(m_RefSize.Width + 6, m_W - 2)
            Ht = Math.Min(m_RefSize.Height + 19, m_Ymax - m_Ymin - 2)
            Me.Invalidate(New Rectangle(m_Xmax - Wt - 2, m_Ymin + 2, Wt, Ht))
            Me.Update()
        End If
    End Sub

    ''' <summary>
    ''' Invalidates the plot rows between two times, 4 px beyond each. This covers the band edges.
    ''' </summary>
    Private Sub ActualizarRegionDeSelector(ByVal Desde As Long, ByVal Hasta As Long)
        Dim I1, I2 As Integer
        I1 = GetPosicionFromX(Desde)
        I2 = GetPosicionFromX(Hasta)

        ' Either order is accepted; Min/Max pick the span.
        Dim DesdeP As Integer = Math.Min(I1, I2) - 4
        Dim HastaP As Integer = Math.Max(I1, I2) + 4

        If DesdeP < m_Xmin Then DesdeP = m_Xmin
        If HastaP > m_Xmax Then HastaP = m_Xmax

        Me.Invalidate(New Rectangle(DesdeP, m_Ymin, HastaP - DesdeP, m_Ymax - m_Ymin))
        Me.Update()
    End Sub

    ''' <summary>
    ''' True when this paint's clip is exactly the table rectangle invalidated by ActualizarRegion
    ''' and the cursor code. DibujarGrafico then skips the curves.
    ''' </summary>
    Private Function RegionReferencia(ByVal g As Graphics) As Boolean
        Dim Clip1 As RectangleF, Clip2 As Rectangle
        Dim Wt, Ht As Integer
        ' Comprueba si el recorte coincide con la referencia.
        Clip1 = g.ClipBounds
        ' The same formula as the invalidating code, so the rectangles compare equal.
        Wt = Math.Min(m_RefSize.Width + 6, m_W - 2)
        Ht = Math.Min(m_RefSize.Height + 19, m_Ymax - m_Ymin - 2)
        Clip2 = New Rectangle(m_Xmax - Wt - 2, m_Ymin + 2, Wt, Ht)
        ' Exact comparison of the float clip with the integer rectangle. Any other clip counts as
        ' a general repaint.
        If Clip1.X <> Clip2.X Then Return False
        If Clip1.Y <> Clip2.Y Then Return False
        If Clip1.Width <> Clip2.Width Then Return False
        If Clip1.Height <> Clip2.Height Then Return False
        Return True
    End Function

    ''' <summary>
    ''' True when the clip equals the time-label strip that ActualizarRegion invalidates.
    ''' </summary>
    Private Function RegionEjeTiempo(ByVal g As Graphics) As Boolean
        Dim Clip1 As RectangleF
        ' Comprueba si el recorte coincide con el eje de tiempos.
        Clip1 = g.ClipBounds
        ' Same rectangle as in ActualizarRegion: plot width, from 2 px below the plot to 2 px
        ' above the control's bottom.
        If Clip1.X <> m_Xmin Then Return False
        If Clip1.Y <> m_Ymax + 2 Then Return False
        If Clip1.Width <> m_W Then Return False
        If Clip1.Height <> Me.Height - m_Ymax - 4 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Newest sample time over all trends, unwrapped. It is 0 when there are none.
    ''' </summary>
    Private Function GetTiempoMaximo() As Long
        Dim T As Tendencia
        Dim Tiempo As Long
        Dim Resultado As Long = 0
        For Each T In m_Tendencias
            Tiempo = (T.m_Index * m_Tiempo) \ T.m_BufferLen
            Resultado = Math.Max(Tiempo, Resultado)
        Next
        Return Resultado
    End Function

    ''' <summary>
    ''' Oldest drawn position over all trends, unwrapped. It is Long.MaxValue when there are no
    ''' trends, a case ActualizarRegion returns before reaching.
    ''' </summary>
    Private Function GetTiempoDraw() As Long
        Dim T As Tendencia
        Dim Tiempo As Long
        Dim Resultado As Long = Long.MaxValue
        For Each T In m_Tendencias
            Tiempo = (T.m_DrawIndex * m_Tiempo) \ T.m_BufferLen
            Resultado = Math.Min(Tiempo, Resultado)
        Next
        Return Resultado
    End Function

    ''' <summary>
    ''' Same mapping as GetPosicionFromX, returned as Long.
    ''' </summary>
    Private Function GetPosicionMinFromX(ByVal Value As Long) As Long
        If Value < m_EjeXMin Then Return m_Xmin
        If Value > m_EjeXMax Then Return m_Xmax
        Return CLng(m_Xmin + (m_W * (Value - m_EjeXMin)) / (m_EjeXMax - m_EjeXMin))
    End Function

    ''' <summary>
    ''' Pixels per sample slot at the current zoom, maximised over trends and never below 1. With W
    ''' 729, a 600000 sweep and 2400 slots, a full window gives 0.30, so 1. A 60000 window gives
    ''' 3.04, so 4.
    ''' </summary>
    Private Function GetResolucion() As Integer
        Dim T As Tendencia
        Dim Resol As Double
        Dim Max As Double = 1.0

        ' Obtiene la resolución máxima entre las tendencias.
        Resol = 1.0
        For Each T In m_Tendencias
            ' Each trend's resolution is compared against the running maximum that started at 1.0.
            Resol = (m_Tiempo * m_W) / (T.m_BufferLen * (m_EjeXMax - m_EjeXMin))
            Max = Math.Max(Max, Resol)
        Next
        Return CInt(Math.Ceiling(Max))
    End Function

    ''' <summary>
    ''' Width in pixels of the blank gap ahead of the write position. It is the gap's slots (at
    ''' least 2) times pixels per slot, maximised over trends. 60 slots at 0.30375 px gives 18.
    ''' </summary>
    Private Function GetBlankWidth() As Integer
        Dim T As Tendencia
        Dim Dx As Long
        Dim DxMin As Integer
        Dim DxAux As Integer
        Dx = m_EjeXMax - m_EjeXMin
        For Each T In m_Tendencias
            ' Gap slots: 1/40 of the visible samples, at least 2, matching DibujarTendencia.
            DxAux = CInt(Math.Max(2, Math.Ceiling((T.m_BufferLen * Dx) / (m_Tiempo * BLANK_SIZE))))
            DxMin = CInt(Math.Max((DxAux * m_W * m_Tiempo) / (Dx * T.m_BufferLen), DxMin))
        Next
        Return DxMin
    End Function

#End Region

#Region "Eventos"

    Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
        MyBase.OnDoubleClick(e)
    End Sub

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        MyBase.OnClick(e)
    End Sub

    ''' <summary>
    ''' Classifies the pointer first. In the plot the control takes focus, so arrow keys reach
    ''' ProcessCmdKey. The selector is offered the click before the cursor, so band grabs win over
    ''' cursor jumps.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        CheckMousePosition(e)
        If m_MousePosicion = EMousePlace.Grafico Then
            Focus()
            If SelectorMouseDown(e) Then Return
            If CursorMouseDown(e) Then Return
        End If
        ' Any unhandled press restores the default pointer.
        If Cursor IsNot Cursors.Default Then Cursor = Cursors.Default
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>
    ''' Active drags are served first, wherever the pointer is. Hover feedback applies only inside
    ''' the plot; otherwise the default pointer returns.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        CheckMousePosition(e)
        If SelectorMouse(e) Then Return
        If CursorMove(e) Then Return
        If m_MousePosicion = EMousePlace.Grafico Then
            If SelectorMouseMove(e) Then Return
            If CursorMouseMove(e) Then Return
        End If
        If Cursor IsNot Cursors.Default Then Cursor = Cursors.Default
        MyBase.OnMouseMove(e)
    End Sub

    ''' <summary>
    ''' A release ends both kinds of drag, wherever it happens.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        CheckMousePosition(e)
        SelectorMouseUp(e)
        CursorMouseUp(e)
        MyBase.OnMouseUp(e)
    End Sub

    ''' <summary>
    ''' Arrow keys go to the cursor first. Up/Down then go to trend selection; anything else goes to
    ''' normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If CursorKey(keyData) Then Return True
        If TendenciaSelectKey(keyData) Then Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Decides the pointer's zone. The order is: an active cursor drag, the Y-axis strip, the time
    ''' strip, the value table (tested before the plot it overlaps), then the plot. Selected unit
    ''' data is reset on every call.
    ''' </summary>
    Private Sub CheckMousePosition(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim Posicion As EMousePlace = EMousePlace.None
        Dim ModSel As Single
        Dim Und As String = Nothing
        Dim K As String
        Dim X As Integer
        Dim Eje As EjeY

        ModSel = 0
        ' During a cursor drag the zone is forced to the plot so leaving it does not interrupt the
        ' drag.
        If m_CursorMoviendo Then
            Posicion = EMousePlace.Grafico
        ElseIf e.X < m_Xmin AndAlso e.X >= 0 AndAlso e.Y >= m_Margen AndAlso e.Y <= Me.Height - m_Margen Then
            ' Esta en Eje de Amplitud
            X = m_Xmin
            ' Axes are walked in drawing order, subtracting widths from the plot edge. With m_Xmin
            ' 65 and two 30 px axes, x 50 is past 35 and hits the first key; x 20 is past 5 and
            ' hits the second.
            For Each K In m_Ejes.Keys
                Eje = m_Ejes(K)
                X -= Eje.Width
                If e.X > X Then
                    Und = K
                    ModSel = Eje.Modulo
                    Posicion = EMousePlace.EscalaAmplitud
                    Exit For
                End If
            Next
        ElseIf e.X >= m_Xmin AndAlso e.X <= m_Xmax AndAlso e.Y > m_Ymax AndAlso e.Y <= Me.Height - m_Margen Then
            ' Esta en Eje de Tiempos.
            Posicion = EMousePlace.EscalaTiempo
        ElseIf m_ReferenciaVisible And Me.Tendencias.Count > 0 AndAlso _
            e.X >= m_Xmax - m_RefSize.Width - 8 AndAlso e.X <= m_Xmax - 2 AndAlso _
            e.Y >= m_Ymin + 3 AndAlso e.Y <= m_Ymin + 16 + m_RefSize.Height Then
            ' Esta en Referencia (solo si esta visible)
            Posicion = EMousePlace.Referencia
            ' Clicks in the table select a trend. Plain moves are ignored there because no button
            ' is pressed.
            TendenciaSelectMouse(e)
        ElseIf e.X >= m_Xmin AndAlso e.X <= m_Xmax AndAlso e.Y >= m_Ymin AndAlso e.Y <= m_Ymax Then
            ' Esta en grafico.
            Posicion = EMousePlace.Grafico
        End If
        ' Stored for the read-only properties; None when no zone matched.
        m_MousePosicion = Posicion

        m_MouseUndModSelected = ModSel
        m_MouseUndSelected = Und
    End Sub

#End Region

#Region "Tendencia seleccionada."

    ''' <summary>
    ''' Accepts only members of the collection, or Nothing to clear. A real change repaints before
    ''' raising the event.
    ''' </summary>
    Public Property TendenciaSeleccionada() As Tendencia
        Get
            Return m_TendenciaSeleccionada
        End Get
        Set(ByVal Value As Tendencia)
            ' Non-member values are silently ignored.
            If Value IsNot Nothing And m_Tendencias.Contains(Value) = False Then Return
            If Value Is m_TendenciaSeleccionada Then Return
            m_TendenciaSeleccionada = Value
            Refresh()
            RaiseEvent OnTendenciaSeleccionadaChange(m_TendenciaSeleccionada)
        End Set
    End Property

    ''' <summary>
    ''' Up and Down step through the collection and fall off the ends to no selection. With nothing
    ''' selected, Up picks the last trend and Down the first, so repeated presses cycle.
    ''' </summary>
    Private Function TendenciaSelectKey(ByVal Keydata As Keys) As Boolean
        Select Case Keydata
            Case Keys.Up
                ' IndexOf - 1 on the first trend gives -1, which clears the selection.
                If m_Tendencias.Contains(m_TendenciaSeleccionada) Then
                    SeleccionarTendencia(m_Tendencias.IndexOf(m_TendenciaSeleccionada) - 1)
                Else
                    SeleccionarTendencia(m_Tendencias.Count - 1)
                End If
                Return True
            Case Keys.Down
                If m_Tendencias.Contains(m_TendenciaSeleccionada) Then
                    SeleccionarTendencia(m_Tendencias.IndexOf(m_TendenciaSeleccionada) + 1)
                Else
                    SeleccionarTendencia(0)
                End If
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' An out-of-range index clears the selection rather than throwing.
    ''' </summary>
    Private Sub SeleccionarTendencia(ByVal Indice As Integer)
        If Indice >= 0 And Indice < m_Tendencias.Count Then
            TendenciaSeleccionada = m_Tendencias(Indice)
        Else
            TendenciaSeleccionada = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Selects the trend row under a left or right click in the table. Rows are hit-tested on a
    ''' fixed grid: a 13 px band starting at m_Ymin + 18, then every 15 px. A click outside every
    ''' band clears the selection.
    ''' </summary>
    Private Sub TendenciaSelectMouse(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Left And e.Button <> Windows.Forms.MouseButtons.Right Then Return
        ' Only clicks over the table's width count, with a 5 px inset from the plot's right edge.
        If e.X < m_Xmax - m_RefSize.Width - 5 Or e.X > m_Xmax - 5 Then Return

        ' The first band starts below the header row.
        Dim Y As Integer = m_Ymin + 18
        Dim T As Tendencia
        For Each T In m_Tendencias
            If e.Y >= Y And e.Y <= Y + 13 Then
                TendenciaSeleccionada = T
                Return
            End If
            Y = Y + 15
        Next
        TendenciaSeleccionada = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Increments the suppression depth. Each BeginUpdate must be matched by one EndUpdate, because
    ''' painting resumes only when the count is exactly 0 again.
    ''' </summary>
    Public Sub BeginUpdate()
        m_ActualizarEnable = m_ActualizarEnable + 1
    End Sub

    ''' <summary>
    ''' Does not repaint by itself; callers follow it with Refresh, as AjustarEscala does.
    ''' </summary>
    Public Sub EndUpdate()
        m_ActualizarEnable = m_ActualizarEnable - 1
    End Sub

    ''' <summary>
    ''' Paints the whole client area through DibujarGrafico with screen settings. Exceptions are
    ''' swallowed so a failed paint does not surface, leaving whatever was drawn.
    ''' </summary>
    Private Sub DTendencias_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Try
            ' A suppressed paint draws nothing; the next Refresh after EndUpdate restores the
            ' picture.
            If m_ActualizarEnable = 0 Then
                Me.DibujarGrafico(e.Graphics, New Rectangle(0, 0, Me.Width, Me.Height), False, False, True)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The layout fields are recomputed on the next paint at the new size.
    ''' </summary>
    Private Sub DTendencias_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Invalidate()
    End Sub

    ''' <summary>
    ''' Shadows Control.Refresh so internal repaints honour the update counter. Calls through a
    ''' reference typed as the base Control bypass this check.
    ''' </summary>
    Public Overloads Sub Refresh()
        If m_ActualizarEnable = 0 Then
            MyBase.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same gating for Update, which the partial-invalidation helpers do not use: they call
    ''' Me.Update, which resolves here.
    ''' </summary>
    Public Overloads Sub Update()
        If m_ActualizarEnable = 0 Then
            MyBase.Update()
        End If
    End Sub

    ''' <summary>
    ''' Renders into a printer Graphics in export and print mode, then frames the rectangle. Screen
    ''' layout fields stay untouched.
    ''' </summary>
    Public Sub Imprimir(ByVal g As Graphics, ByVal R As System.Drawing.Rectangle)
        DibujarGrafico(g, R, True, True, True)
        g.DrawRectangle(Pens.Black, R.X, R.Y, R.Width - 1, R.Height - 1)
    End Sub

    ''' <summary>
    ''' Renders the control into a 150 x 92.7 mm enhanced metafile, referenced to the screen's
    ''' device context. The metafile is then placed on the clipboard.
    ''' </summary>
    Public Sub CopiarMetafile()
        Dim mf_rec As Rectangle
        Dim mf As Metafile
        Dim mf_gr As Graphics
        Dim dest_gr As Graphics
        Dim dpi_x, dpi_y As Single
        Dim hdc As IntPtr

        ' Calculate the scale at which to draw.
        dest_gr = Me.CreateGraphics()
        ' Screen DPI converts the millimetre size to pixels.
        dpi_x = dest_gr.DpiX
        dpi_y = dest_gr.DpiY

        ' Make a Metafile and draw on it.
        hdc = dest_gr.GetHdc
        ' The device context is released in Finally even if creating or drawing the metafile
        ' fails.
        Try
            ' At 96 dpi: 150 * 96 / 25.4 = 566.9, so 567 px wide, and 92.7 * 96 / 25.4 = 350.4, so
            ' 350 px high.
            mf_rec = New Rectangle(0, 0, CInt(MF_WIDTH * dpi_x / 25.4F), CInt(MF_HEIGHT * dpi_y / 25.4F))
            ' The screen HDC supplies the reference resolution, and the frame is given in pixels.
            mf = New Metafile(hdc, mf_rec, MetafileFrameUnit.Pixel)
            Try
                mf_gr = Graphics.FromImage(mf)
                Try
                    ' White background, since export mode skips the control's own background fill.
                    mf_gr.Clear(System.Drawing.Color.White)

                    ' Export mode with tables and without print styling. The on-screen selector
                    ' overlay is therefore included.
                    DibujarGrafico(mf_gr, mf_rec, True, False, True)
                    mf_gr.DrawRectangle(System.Drawing.Pens.Black, mf_rec.X, mf_rec.Y, mf_rec.Width - 1, mf_rec.Height - 1)
                Finally
                    mf_gr.Dispose()
                End Try
            Catch
                ' On any failure the half-built metafile is released before rethrowing.
                mf.Dispose()
                Throw
            End Try
        Finally
            ' Clean up.
            dest_gr.ReleaseHdc(hdc)
            ' The metafile is complete once its Graphics is disposed, so the screen context can go
            ' before the clipboard step.
            dest_gr.Dispose()
        End Try

        ' The control's window handle becomes the clipboard owner. The Boolean result is not
        ' checked.
        ClipboardMetafileHelper.PutEnhMetafileOnClipboard(Me.Handle, mf)
        mf.Dispose()
    End Sub


    ''' <summary>
    ''' Wraps a unit in square brackets for axis captions and width measuring.
    ''' </summary>
    Private Function UnidadToString(ByVal Unidad As String) As String
        Return "[" & Unidad & "]"
    End Function

    ''' <summary>
    ''' Formats a value to about DigSig significant digits of its axis span. It rounds to a multiple
    ''' of a power of ten (Cota) chosen from the span, or from the module for modular units. Digital
    ''' values use a fixed single decimal.
    ''' </summary>
    Private Function EjeYToString(ByVal Valor As Decimal, ByVal Modulo As Decimal, _
                                   ByVal Escala As Decimal, ByVal DigSig As Integer, ByVal Digital As Boolean) As String
        Dim Cota As Decimal

        If Digital Then Return Valor.ToString("F1")

        If Modulo > 0 Then
            ' Modular: with module 360 and DigSig 3, 360 / 1000 = 0.36 gives Cota 1, and 370.4
            ' wraps to 10.4 and is shown as 10.
            Cota = GetCota(Modulo / (10 ^ DigSig))
            ' Decimal Mod keeps the dividend's sign, so negative values are shifted up into [0,
            ' Modulo).
            Valor = Valor Mod Modulo
            If Valor < 0 Then Valor = Valor + Modulo
        Else
            ' Non-modular: with span 50 and DigSig 3, 0.05 gives Cota 0.1, so 12.34 is shown as
            ' 12.3.
            Cota = GetCota(Escala / (10 ^ DigSig))
        End If

        ' Calculo de la cota.
        Valor = Valor / Cota
        ' Math.Round on Decimal rounds halves to even, so 12.25 with Cota 0.1 becomes 12.2.
        Valor = Math.Round(Valor, 0)
        Valor = Valor * Cota
        Return Valor.ToString
    End Function

    ''' <summary>
    ''' Same rounding as EjeYToString without the modular wrap.
    ''' </summary>
    Private Function ValorToString(ByVal Valor As Decimal, _
                               ByVal Escala As Decimal, ByVal DigSig As Integer, ByVal Digital As Boolean) As String
        Dim Cota As Decimal
        If Digital Then Return Valor.ToString("F1")

        ' Calculo de la cota.
        Cota = GetCota(Escala / (10 ^ DigSig))
        Valor = Valor / Cota
        Valor = Math.Round(Valor, 0)
        Valor = Valor * Cota
        Return Valor.ToString
    End Function

    ''' <summary>
    ''' Smallest power of ten from 1e-8 to 1e8 that is at least Escala. A zero or negative Escala
    ''' gives 1e-8, and anything above 1e8 falls back to 0.01.
    ''' </summary>
    Private Function GetCota(ByVal Escala As Decimal) As Decimal
        Dim Cota As Decimal
        Dim I As Integer
        For I = -8 To 8
            Cota = 10 ^ I
            ' Powers are tried upward, so the first hit is the smallest power that fits.
            If Cota >= Escala Then Return Cota
        Next
        ' 0.01
        Return New Decimal(1, 0, 0, False, CByte(2))
    End Function
End Class
