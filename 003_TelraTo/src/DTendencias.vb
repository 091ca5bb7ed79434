Option Explicit On 
Option Compare Binary

Imports System.ComponentModel
Imports System.Drawing.Text
Imports System.Collections
Imports System.Runtime.InteropServices

Public Class DTendencias
    ''' <summary>
    ''' Change notifications raised by the setters below after the new state is stored;
    ''' OnDiagramaChanged accompanies most visible changes, while OnSelectorMoved and the cursor
    ''' date events carry the new dates.
    ''' </summary>
    Public Event OnCursorVisibleChanged()
    Public Event OnSelectorVisibleChanged()
    Public Event OnSelectorMoved(ByVal Desde As Date, ByVal Hasta As Date)
    Public Event OnTablasVisiblesChanged()
    Public Event OnCursorAuxFechaChanged(ByVal Fecha As Date)
    Public Event OnCambiarFechas()
    Public Event OnCursorFechaChanged(ByVal Fecha As Date)
    Public Event OnDiagramaChanged()
    Public Event OnCursorAuxVisibleChanged()

    Private Declare Function SetClipboardData Lib "user32" (ByVal wFormat As Long, ByVal hMem As IntPtr) As Long
    Private Declare Function EmptyClipboard Lib "user32" () As Long
    Private Declare Function CloseClipboard Lib "user32" () As Long
    Private Declare Function OpenClipboard Lib "user32" (ByVal hwnd As IntPtr) As Long

    ''' <summary>
    ''' UserPaint with AllPaintingInWmPaint and DoubleBuffer puts all drawing in the Paint handler
    ''' and paints into an off-screen buffer, which keeps the many full-control Refresh calls in
    ''' this class from flickering. The initial view is the month ending at construction time.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.UserPaint _
            Or ControlStyles.AllPaintingInWmPaint _
            Or ControlStyles.DoubleBuffer, True)
        m_FechaFinal = Now
        m_FechaInicial = m_FechaFinal.AddMonths(-1)
    End Sub
#Region "Variables"
    ''' <summary>
    ''' Blank border in pixels around the chart; DibujarGrafico subtracts it from both sides of the
    ''' width and height, and CheckMousePosition uses it to bound the time-scale and event hit
    ''' areas.
    ''' </summary>
    Private m_Margen As Integer = 5
    Private m_FechaFinal As Date
    Private m_FechaInicial As Date
    ''' <summary>
    ''' Results of the last CheckMousePosition: the area under the pointer and, over an amplitude
    ''' scale, that axis's unit and modulo (Nothing and 0 elsewhere).
    ''' </summary>
    Private m_MousePosicion As EMousePlace
    Private m_MouseUndSelected As String
    Private m_MouseModSelected As Single = 0
    Private m_StrNombre As String
    Private m_StrMinimo As String
    Private m_StrMaximo As String
    Private m_StrCursorPpal As String
    Private m_StrCursorSecd As String
    Private m_StrDif As String
    Private m_StrTituloTendencias As String
    Private m_StrTituloTablaCursores As String
    Private m_StrPrincipal As String
    Private m_StrSecundario As String
    ''' <summary>
    ''' One EjeY per unit string. SetEjeY resyncs it from the series on every paint: units with no
    ''' visible series are removed, and any unit used by a series is (re)created, so a unit whose
    ''' series are all hidden comes back each paint with a freshly computed range.
    ''' </summary>
    Private m_EjesY As New Hashtable
    Private m_Tendencias As New ColeccionDeTendencias
    Private m_Eventos As New ColeccionDeEventos

    ''' <summary>
    ''' Adds a 20 px band above the plot (GetEventosHeight) where event icons are drawn and
    ''' hit-tested.
    ''' </summary>
    Private m_EventosVisibles As Boolean
    Private m_EventosImageList As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Last event the pointer was over in the event band; CheckMousePosition only overwrites it
    ''' with another hit, so it keeps its value after the pointer leaves.
    ''' </summary>
    Private m_EventoSeleccionado As Evento

#Region "Constantes"
    Private Const CAPTION_HEIGHT As Integer = 11
#End Region
#Region "Miembros Internos"
    ''' <summary>
    ''' Plot rectangle in control pixels from the last on-screen paint (m_Ymin is the top edge,
    ''' m_Ymax the bottom). Export and print leave it alone. Hit tests, GetXFromFecha/GetFechaFromX
    ''' and the stored cursor screen points rely on it, so they are meaningful only after the first
    ''' paint.
    ''' </summary>
    Private m_Xmin As Single
    Private m_Xmax As Single
    Private m_Ymin As Single
    Private m_Ymax As Single


#End Region

#Region "Tablas"
    ''' <summary>
    ''' Upper bound on series rows in the series table; SetTablas fills rows only for the first this
    ''' many series in the collection.
    ''' </summary>
    Private m_CantidadMaximaTendencias As Integer = 20
    ''' <summary>
    ''' Set by CheckMousePosition to the series table while the pointer is over it and reset to
    ''' Nothing on every other mouse event; CopiarTablaSeleccionada reads it.
    ''' </summary>
    Private m_TablaSeleccionada As Tabla
    ''' <summary>
    ''' Two rows (principal and auxiliary cursor) by two columns (label, date), filled by SetTablas.
    ''' </summary>
    Private m_TablaCursores As New Tabla(2, 2)
    Private m_TablaVisible As Boolean = True
    ''' <summary>
    ''' Sized from the initial 20: a header row plus one row per series, with six columns.
    ''' Setting CantidadMaximaTendencias later recreates it with the new size.
    ''' </summary>
    Private m_TablaTendencias As New Tabla(m_CantidadMaximaTendencias + 1, 6)
#End Region
#Region "Selector"
    Private m_SelectorVisible As Boolean
    Private m_SelectorFecha1 As Date
    Private m_SelectorFecha2 As Date
    ''' <summary>
    ''' Drag state of the selector: Nada when idle, Moviendo when the whole band is dragged,
    ''' ModificandoFecha1/2 while the left or right edge is dragged; set on mouse-down and reset on
    ''' every mouse-up.
    ''' </summary>
    Private m_SelectorStatus As ESelectorEstados
    ''' <summary>
    ''' Offsets from the grab date to each selector edge, taken at mouse-down, so a move drag shifts
    ''' both edges by the same amount and keeps the width.
    ''' </summary>
    Private m_SelectorMD1 As TimeSpan
    Private m_SelectorMD2 As TimeSpan
    Private Enum ESelectorEstados
        Nada
        Moviendo
        ModificandoFecha1
        ModificandoFecha2
    End Enum
#End Region
#Region "Cursor"
    ''' <summary>
    ''' A time-only Date literal is midnight of year 1, outside any real view, so the first time a
    ''' cursor is shown its setter moves it to the middle of the view.
    ''' </summary>
    Private m_CursorFecha As Date = #12:00:00 AM#
    ''' <summary>
    ''' True while the left button drags this cursor; it makes CheckMousePosition report Grafico
    ''' even if the pointer leaves the plot.
    ''' </summary>
    Private m_CursorMoviendo As Boolean
    Private m_CursorVisible As Boolean
    Private m_CursorAuxFecha As Date = #12:00:00 AM#
    Private m_CursorAuxMoviendo As Boolean
    Private m_CursorAuxVisible As Boolean
    ''' <summary>
    ''' Priority order of the two cursors. Index 0 is the one most recently grabbed with the mouse,
    ''' only that cursor responds to the arrow keys, and CursorActivo returns the first visible
    ''' entry.
    ''' </summary>
    Private m_CursorActivo() As TipoDeCursor = {DTendencias.TipoDeCursor.Principal, DTendencias.TipoDeCursor.Auxiliar}
    Private Enum TipoDeCursor
        Principal
        Auxiliar
        None
    End Enum

#End Region
#Region "Tendencias"
    Private m_TendenciaSelected As Tendencia
#End Region

    ''' <summary>
    ''' Nesting counter for BeginUpdate/EndUpdate; painting, Refresh and Update do nothing while it
    ''' is non-zero.
    ''' </summary>
    Private m_ActualizarEnable As Integer = 0
    ''' <summary>
    ''' Size of the clipboard metafile in millimetres; CopiarGrafico converts it to pixels with the
    ''' screen DPI.
    ''' </summary>
    Private Const MF_WIDTH As Single = 150
    Private Const MF_HEIGHT As Single = 92.7
#End Region
#Region "Propiedades"
    ''' <summary>
    ''' Raises OnDiagramaChanged but does not repaint; the new margin takes effect at the next
    ''' paint.
    ''' </summary>
    Public Property Margen() As Integer
        Get
            Return m_Margen
        End Get
        Set(ByVal Value As Integer)
            m_Margen = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property

    Public ReadOnly Property FechaInicial() As Date
        Get
            Return m_FechaInicial
        End Get
    End Property
    Public ReadOnly Property FechaFinal() As Date
        Get
            Return m_FechaFinal
        End Get
    End Property
    ''' <summary>
    ''' Ignores a range that is empty or reversed, since a zero span would divide by zero in every
    ''' date-to-pixel conversion. Cursor and selector dates are not clamped here; their drawing and
    ''' hit tests cope with dates outside the view.
    ''' </summary>
    Public Sub SetFechas(ByVal Inicial As Date, ByVal Final As Date)
        If Inicial.Ticks >= Final.Ticks Then Exit Sub
        m_FechaInicial = Inicial
        m_FechaFinal = Final
        Refresh()
    End Sub
    ''' <summary>
    ''' Area under the pointer as classified by the last CheckMousePosition call.
    ''' </summary>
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
            Return m_MouseModSelected
        End Get
    End Property
#Region "Textos"
    ''' <summary>
    ''' Header and caption texts copied into the tables by SetTablas on each paint; every setter in
    ''' this region ignores an unchanged value, raises OnDiagramaChanged and leaves the repaint to
    ''' the caller.
    ''' </summary>
    <DescriptionAttribute("Obtiene o establece el título de la tabla de tendencias."), _
 CategoryAttribute("Gráfico"), LocalizableAttribute(True)> _
    Public Property StrTituloTendencias() As String
        Get
            Return m_StrTituloTendencias
        End Get
        Set(ByVal Value As String)
            If m_StrTituloTendencias = Value Then Exit Property
            m_StrTituloTendencias = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    <DescriptionAttribute("Obtiene o establece el título de la tabla de cursores."), _
     CategoryAttribute("Gráfico"), LocalizableAttribute(True)> _
    Public Property StrTituloTablaCursores() As String
        Get
            Return m_StrTituloTablaCursores
        End Get
        Set(ByVal Value As String)
            If m_StrTituloTablaCursores = Value Then Exit Property
            m_StrTituloTablaCursores = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    <DescriptionAttribute("Obtiene o establece el texto de la columna 1 en la tabla de tendencias."), _
 CategoryAttribute("Gráfico"), LocalizableAttribute(True)> _
    Public Property StrNombre() As String
        Get
            Return m_StrNombre
        End Get
        Set(ByVal Value As String)
            If m_StrNombre = Value Then Exit Property
            m_StrNombre = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    <DescriptionAttribute("Obtiene o establece el texto de la columna 2 en la tabla de tendencias."), _
 CategoryAttribute("Gráfico"), LocalizableAttribute(True)> _
    Public Property StrMinimo() As String
        Get
            Return m_StrMinimo
        End Get
        Set(ByVal Value As String)
            If m_StrMinimo = Value Then Exit Property
            m_StrMinimo = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    <DescriptionAttribute("Obtiene o establece el texto de la columna 3 en la tabla de tendencias."), _
 CategoryAttribute("Gráfico"), LocalizableAttribute(True)> _
    Public Property StrMaximo() As String
        Get
            Return m_StrMaximo
        End Get
        Set(ByVal Value As String)
            If m_StrMaximo = Value Then Exit Property
            m_StrMaximo = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    <DescriptionAttribute("Obtiene o establece el texto de la columna 4 en la tabla de tendencias."), _
     CategoryAttribute("Gráfico"), LocalizableAttribute(True)> _
    Public Property StrCursorPpal() As String
        Get
            Return m_StrCursorPpal
        End Get
        Set(ByVal Value As String)
            If m_StrCursorPpal = Value Then Exit Property
            m_StrCursorPpal = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    <DescriptionAttribute("Obtiene o establece el texto de la columna 5 en la tabla de tendencias."), _
     CategoryAttribute("Gráfico"), LocalizableAttribute(True)> _
    Public Property StrCursorSecd() As String
        Get
            Return m_StrCursorSecd
        End Get
        Set(ByVal Value As String)
            If m_StrCursorSecd = Value Then Exit Property
            m_StrCursorSecd = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    <DescriptionAttribute("Obtiene o establece el texto de la columna 6 en la tabla de tendencias."), _
 CategoryAttribute("Gráfico"), LocalizableAttribute(True)> _
    Public Property StrDif() As String
        Get
            Return m_StrDif
        End Get
        Set(ByVal Value As String)
            If m_StrDif = Value Then Exit Property
            m_StrDif = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    <DescriptionAttribute("Obtiene o establece el texto de la fila 2 en la tabla de cursores."), _
     CategoryAttribute("Gráfico"), LocalizableAttribute(True)> _
   Public Property StrPrincipal() As String
        Get
            Return m_StrPrincipal
        End Get
        Set(ByVal Value As String)
            If m_StrPrincipal = Value Then Exit Property
            m_StrPrincipal = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    <DescriptionAttribute("Obtiene o establece el texto de la fila 3 en la tabla de cursores."), _
     CategoryAttribute("Gráfico"), LocalizableAttribute(True)> _
    Public Property StrSecundario() As String
        Get
            Return m_StrSecundario
        End Get
        Set(ByVal Value As String)
            If m_StrSecundario = Value Then Exit Property
            m_StrSecundario = Value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Live collection: adding, removing or editing series does not repaint by itself, and SetEjeY
    ''' picks up new or vanished units at the next paint.
    ''' </summary>
    Public ReadOnly Property Tendencias() As ColeccionDeTendencias
        Get
            Return m_Tendencias
        End Get
    End Property
    Public ReadOnly Property EjesY() As Hashtable
        Get
            Return m_EjesY
        End Get
    End Property
    ''' <summary>
    ''' Falls through to the function's default False when no series is visible, including when the
    ''' collection is empty.
    ''' </summary>
    Public Function TendenciasVisibles() As Boolean
        For Each Tend As Tendencia In m_Tendencias
            If Tend.Visible Then Return True
        Next
    End Function
    Public ReadOnly Property Eventos() As ColeccionDeEventos
        Get
            Return m_Eventos
        End Get
    End Property
    Public Event OnEventosVisiblesChange()
    ''' <summary>
    ''' Besides drawing the icons, the flag changes the layout by 20 px (GetEventosHeight), so the
    ''' whole control is repainted.
    ''' </summary>
    Public Property EventosVisibles() As Boolean
        Get
            Return m_EventosVisibles
        End Get
        Set(ByVal Value As Boolean)
            If Value = m_EventosVisibles Then Exit Property
            m_EventosVisibles = Value
            RaiseEvent OnEventosVisiblesChange()
            RaiseEvent OnDiagramaChanged()
            Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Event icons are drawn and hit-tested only while this list is set; ImageIndex of each Evento
    ''' indexes into it.
    ''' </summary>
    Public Property EventosImageList() As ImageList
        Get
            Return m_EventosImageList
        End Get
        Set(ByVal value As ImageList)
            m_EventosImageList = value
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property

    Public ReadOnly Property EventoSeleccionado() As Evento
        Get
            Return m_EventoSeleccionado
        End Get
    End Property
#End Region
#Region "Procedimientos"
    ''' <summary>
    ''' BeginUpdate makes the Refresh inside each AjustarEjeY a no-op, so the paint path (whose
    ''' SetEjeY can add and remove keys) does not run while m_EjesY.Keys is being enumerated, and
    ''' the control repaints once at the end.
    ''' </summary>
    Public Sub AjustarEjesY()
        BeginUpdate()
        Dim Und As String
        For Each Und In m_EjesY.Keys
            AjustarEjeY(Und)
        Next
        EndUpdate()
        Refresh()
    End Sub
    ''' <summary>
    ''' Fits one unit's axis to the visible series with valid curves: digital axes get the fixed
    ''' digital scale, analog axes the union of each series' 1-2-5 rounded extremes. An unknown unit
    ''' is ignored, and an axis with no contributing series keeps its range.
    ''' </summary>
    Public Sub AjustarEjeY(ByVal Unidad As String)
        Dim EjeY As EjeY = CType(m_EjesY(Unidad), EjeY)
        If EjeY Is Nothing Then Exit Sub
        If EjeY.Digital Then
            EjeY.SetEscalaDigital()
        Else
            Dim Maximo As Single
            Dim Minimo As Single
            ' Inverted starting bounds, so the first contributing series replaces them; Hay
            ' records whether any series contributed.
            Maximo = Single.MinValue
            Minimo = Single.MaxValue
            Dim Max As Single, Min As Single
            Dim Hay As Boolean = False
            For Each Tend As Tendencia In m_Tendencias
                Dim Cambio As Boolean = False
                If (Tend.Unidad = Unidad) AndAlso Tend.Visible AndAlso Tend.CurvaValida Then
                    Hay = True
                    ' Extremes are converted to display units by KUnidad, rounded outward to a
                    ' 1-2-5 step with 10% headroom by SetEscala125, and converted back. With
                    ' KUnidad 1 a series spanning 3..12 gives Min 5 and Max 20.
                    Max = SetEscala125(Tend.Maximo * EjeY.KUnidad) / EjeY.KUnidad
                    Min = SetEscala125(Tend.Minimo * EjeY.KUnidad) / EjeY.KUnidad
                    ' Constant series: a positive value gives 0..value, a negative one value..0,
                    ' and zero forces -1..1, overwriting whatever earlier series contributed.
                    If Max = Min Then
                        If Max > 0 Then
                            If Maximo < Max Then Maximo = Max
                            If Minimo > Min Then Minimo = 0
                        ElseIf Max < 0 Then
                            If Maximo < Max Then Maximo = 0
                            If Minimo > Min Then Minimo = Min
                        Else
                            Maximo = 1
                            Minimo = -1
                        End If
                    Else
                        ' Series entirely at or above zero anchor the lower bound at 0, series
                        ' entirely at or below zero anchor the upper bound at 0, and series
                        ' crossing zero contribute both rounded extremes. Example: 3..12 gives
                        ' 0..20, and -8..12 gives -10..20.
                        If Max > 0 AndAlso Min >= 0 Then
                            If Maximo < Max Then Maximo = Max
                            If Minimo > Min Then Minimo = 0
                        ElseIf Max <= 0 AndAlso Min < 0 Then
                            If Maximo < Max Then Maximo = 0
                            If Minimo > Min Then Minimo = Min
                        Else
                            If Maximo < Max Then Maximo = Max
                            If Minimo > Min Then Minimo = Min
                        End If
                    End If
                End If
            Next
            If Hay Then
                EjeY.Max = Maximo
                EjeY.Min = Minimo
            End If
        End If
        ' Suppressed while AjustarEjesY holds BeginUpdate; a direct call repaints at once.
        Refresh()
    End Sub
    ''' <summary>
    ''' Zooms every drawn analog axis in by one 1-2-5 step of the larger of |Max| and |Min|, setting
    ''' Max to the step and Min to minus the step. A bound at 0 stays at 0, so one-sided scales stay
    ''' one-sided. Example: ±50 becomes ±20, and 0..50 becomes 0..20.
    ''' </summary>
    Public Sub ZoomMas()
        ' VB sizes this Count+1 elements. Slot i belongs to the i-th key in Hashtable order, which
        ' is identical in both passes because m_EjesY is not modified between them.
        Dim fEjes(m_EjesY.Count) As Single
        Dim i As Integer = 0
        ' First pass only computes the new step for each drawn analog axis; if any of them cannot
        ' shrink further the method leaves before changing anything, so all drawn axes stay in
        ' step.
        For Each Unidad As String In m_EjesY.Keys
            Dim Eje As EjeY = CType(m_EjesY(Unidad), EjeY)
            If Eje.Dibujado And Not Eje.Digital Then
                ' Works on the larger magnitude in display units: Max 50 and Min -50 with KUnidad
                ' 1 give GetPreviusEscala(50) = 20. When the result equals the current magnitude
                ' (the 1e-6 floor) the zoom is abandoned.
                fEjes(i) = GetPreviusEscala(Math.Max(Math.Abs(Eje.Max), Math.Abs(Eje.Min)) * Eje.KUnidad) / Eje.KUnidad
                If Math.Max(Math.Abs(Eje.Max), Math.Abs(Eje.Min)) = fEjes(i) Then
                    Exit Sub
                End If
            End If
            i += 1
        Next
        i = 0
        ' Second pass applies the steps; a bound at exactly 0 is left there, so 0..50 becomes
        ' 0..20 instead of -20..20.
        For Each Unidad As String In m_EjesY.Keys
            Dim Eje As EjeY = CType(m_EjesY(Unidad), EjeY)
            If Eje.Dibujado And Not Eje.Digital Then
                If Eje.Max <> 0 Then Eje.Max = fEjes(i)
                If Eje.Min <> 0 Then Eje.Min = -fEjes(i)
            End If
            i += 1
        Next
        Refresh()
    End Sub
    ''' <summary>
    ''' Zooms every drawn analog axis out by one 1-2-5 step of the larger of |Max| and |Min|,
    ''' setting Max to the step and Min to minus it while bounds at 0 stay at 0: ±20 becomes ±50 and
    ''' 0..20 becomes 0..50. Same two-pass layout as ZoomMas.
    ''' </summary>
    Public Sub ZoomMenos()
        Dim fEjes(m_EjesY.Count) As Single
        Dim i As Integer = 0
        For Each Unidad As String In m_EjesY.Keys
            Dim Eje As EjeY = CType(m_EjesY(Unidad), EjeY)
            If Eje.Dibujado And Not Eje.Digital Then
                fEjes(i) = GetNextEscala(Math.Max(Math.Abs(Eje.Max), Math.Abs(Eje.Min)) * Eje.KUnidad) / Eje.KUnidad
                ' GetNextEscala returns its last step (1e6) when nothing is larger; if an axis's
                ' Max already equals the computed step, the whole zoom is abandoned before any
                ' axis changes.
                If Eje.Max = fEjes(i) Then
                    Exit Sub
                End If
            End If
            i += 1
        Next
        i = 0
        For Each Unidad As String In m_EjesY.Keys
            Dim Eje As EjeY = CType(m_EjesY(Unidad), EjeY)
            If Eje.Dibujado And Not Eje.Digital Then
                If Eje.Max <> 0 Then Eje.Max = fEjes(i)
                If Eje.Min <> 0 Then Eje.Min = -fEjes(i)
            End If
            i += 1
        Next
        Refresh()
    End Sub
    ''' <summary>
    ''' Scans GetEscala(-18..18), the increasing 1-2-5 sequence from 1e-6 to 1e6, and returns the
    ''' first step strictly above the value: 20 gives 50, 30 gives 50, and anything at or above 1e6
    ''' gets 1e6.
    ''' </summary>
    Private Function GetNextEscala(ByVal ValorActual As Single) As Single
        Dim Escala As Single
        For i As Integer = -18 To 18
            Escala = GetEscala(i)
            If Escala > ValorActual Then Return Escala
        Next
        Return Escala
    End Function
    ''' <summary>
    ''' Scans the same sequence downward and returns the largest step strictly below the value: 50
    ''' gives 20, 30 gives 20; values at or below 1e-6 get 1e-6. The value is first rounded to three
    ''' significant digits so float noise does not skip a step.
    ''' </summary>
    Private Function GetPreviusEscala(ByVal ValorActual As Single) As Single
        Dim Escala As Single
        ValorActual = Round(ValorActual, ValorActual, 3) ' para evitar errores como 30 que se lee 30.000005
        For i As Integer = 18 To -18 Step -1
            Escala = GetEscala(i)
            If Escala < ValorActual Then Return Escala
        Next
        Return Escala
    End Function
    ''' <summary>
    ''' Maps an integer index onto the 1-2-5 sequence: exp is Floor(Index/3) and the remainder picks
    ''' 1, 2 or 5 times 10^exp, so index 0 is 1, 3 is 10, 4 is 20 and 5 is 50.
    ''' </summary>
    Private Function GetEscala(ByVal Index As Integer) As Single
        Dim exp As Integer = CInt(Math.Floor(Index / 3.0))
        ' VB Mod keeps the dividend's sign, so negative indexes need their own cases: -1 has exp
        ' -1 and remainder -1, giving 0.5; -2 gives 0.2; -3 has exp -1 and remainder 0, giving
        ' 0.1. The sequence therefore stays increasing across zero.
        Select Case (Index Mod 3)
            Case 0
                Return CSng(10 ^ exp)
            Case 1
                Return CSng(2 * (10 ^ exp))
            Case 2
                Return CSng(5 * (10 ^ exp))
            Case -1
                Return CSng(5 * (10 ^ exp))
            Case -2
                Return CSng(2 * (10 ^ exp))
            Case Else
                Return CSng(10 ^ exp)
        End Select
    End Function
    ''' <summary>
    ''' Retorna el valor por redondeo del valor, con los digitos significativos indicados
    ''' </summary>
    Private Function Round(ByVal Valor As Decimal, ByVal Escala As Decimal, ByVal DigSig As Integer) As String
        ' The quantum is the smallest power of ten at least |Escala|/10^DigSig. Example: 30.000005
        ' with DigSig 3 gives 0.030000005, so Cota is 0.1; 30.000005/0.1 rounds to 300, and the
        ' result is 30.
        Dim Cota As Decimal
        Cota = GetCota(Math.Abs(Escala) / 10 ^ DigSig)

        Valor /= Cota
        Valor = Math.Round(Valor, 0)
        Valor *= Cota

        ' Returned as text; GetPreviusEscala relies on the implicit conversion back to Single.
        Return CStr(Valor)
    End Function

    ''' <summary>
    ''' Rounds up to the next multiple of modulo: 353 with modulo 90 gives Ceiling(3.92) * 90 = 360;
    ''' an exact multiple stays where it is.
    ''' </summary>
    Private Function SetEscalaModuloMax(ByVal Max As Single, ByVal modulo As Single) As Single
        Return CSng(modulo * Math.Ceiling(Max / modulo))
    End Function
    ''' <summary>
    ''' Rounds down to a multiple of modulo: 7 with 90 gives 0, and -10 gives Floor(-0.11) * 90 =
    ''' -90.
    ''' </summary>
    Private Function SetEscalaModuloMin(ByVal Min As Single, ByVal modulo As Single) As Single
        Return CSng(modulo * Math.Floor(Min / modulo))
    End Function
    ''' <summary>
    ''' Returns the first of 1, 2, 5 times 10^Esc, signed like Value, that lies strictly above 1.1 *
    ''' |Value|. Example: 12 gives 13.2 and so 20; 45 gives 49.5 and so 50; 46 gives 50.6 and so
    ''' 100. Zero returns 0, since Math.Sign(0) is 0.
    ''' </summary>
    Private Function SetEscala125(ByVal Value As Single) As Single
        Const masKvalue As Single = 1.1
        Dim ValueTemp As Single = masKvalue * Math.Abs(Value)
        ' Covers steps from 1e-10 up to 5e6; anything whose padded magnitude reaches 5e6 falls
        ' through.
        For Esc As Integer = -10 To 6
            If ValueTemp < 10 ^ Esc Then
                Return CSng(Math.Sign(Value) * (10 ^ Esc))
            ElseIf ValueTemp < 2 * (10 ^ Esc) Then
                Return CSng(Math.Sign(Value) * 2 * (10 ^ Esc))
            ElseIf ValueTemp < 5 * (10 ^ Esc) Then
                Return CSng(Math.Sign(Value) * 5 * (10 ^ Esc))
            End If
        Next
        ' Fallback for very large magnitudes; it is positive whatever the sign of Value.
        Return 10000000
    End Function
    ''' <summary>
    ''' True when some axis's Max differs from the 1-2-5 step of the largest magnitude among all
    ''' series of its unit, hidden series included; the axis Min is not compared.
    ''' </summary>
    Public Function AjustarEscalaEnable() As Boolean
        For Each Und As String In m_EjesY.Keys
            Dim Eje As EjeY = CType(m_EjesY(Und), EjeY)
            Dim Max As Single
            Dim RealMax As Single = Single.MinValue
            Dim RealMin As Single = Single.MaxValue
            For Each Tend As Tendencia In m_Tendencias
                If Tend.Unidad = Und Then
                    If RealMax < Tend.Maximo Then RealMax = Tend.Maximo
                    If RealMin > Tend.Minimo Then RealMin = Tend.Minimo
                End If
            Next
            ' Negative data is measured by magnitude, so -30..10 is treated like a maximum of 30.
            If Math.Abs(RealMin) > Math.Abs(RealMax) Then RealMax = Math.Abs(RealMin)
            Max = SetEscala125(RealMax * Eje.KUnidad) / Eje.KUnidad
            If Eje.Max <> Max Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' NaN marks an unknown unit, so callers can tell it apart from a real bound; GetEscalaMin does
    ''' the same.
    ''' </summary>
    Public Function GetEscalaMax(ByVal Unidad As String) As Single
        Dim Eje As EjeY = CType(m_EjesY(Unidad), EjeY)
        If Eje Is Nothing Then Return Single.NaN
        Return Eje.Max
    End Function
    Public Function GetEscalaMin(ByVal Unidad As String) As Single
        Dim Eje As EjeY = CType(m_EjesY(Unidad), EjeY)
        If Eje Is Nothing Then Return Single.NaN
        Return Eje.Min
    End Function
    ''' <summary>
    ''' Initial range for a newly created analog axis: the union of GetTendenciaMaxMin over every
    ''' series of the unit, visible or not, falling back to 0..modulo (or 0..100) when no series
    ''' qualifies.
    ''' </summary>
    Private Sub GetEscala(ByVal Unidad As String, ByRef Maximo As Single, ByRef Minimo As Single, ByVal modulo As Single)
        Dim Hay As Boolean
        Maximo = Single.MinValue
        Minimo = Single.MaxValue
        Dim Max As Single, Min As Single
        For Each Tend As Tendencia In m_Tendencias
            ' Series whose extremes are both zero, or invalid, are skipped and do not widen the
            ' range.
            If (Tend.Unidad = Unidad) AndAlso GetTendenciaMaxMin(Tend, Max, Min, modulo) Then
                Maximo = Math.Max(Maximo, Max)
                Minimo = Math.Min(Minimo, Min)
                Hay = True
            End If
        Next
        ' With no qualifying series the axis starts at 0..modulo for modular units, else 0..100.
        If Not Hay Then
            Minimo = 0
            If modulo > 0 Then
                Maximo = modulo
            Else
                Maximo = 100
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False for a series whose extremes are both zero, which includes one never given a
    ''' valid curve. With a modulo, the range snaps outward to multiples of it: 7..353 with modulo
    ''' 90 gives 0..360. Without one, SetEscala125 is used, anchored at 0 for one-sided data and
    ''' symmetric at ±SetEscala125 of the larger magnitude when the data crosses zero: -8..12 gives
    ''' -20..20.
    ''' </summary>
    Private Function GetTendenciaMaxMin(ByVal C As Tendencia, ByRef Maximo As Single, ByRef Minimo As Single, ByVal Modulo As Single) As Boolean
        Dim Max As Single = C.Maximo
        Dim Min As Single = C.Minimo
        If C.Maximo < C.Minimo Then Return False
        If Max = 0 And Min = 0 Then Return False
        If Modulo > 0 Then
            Minimo = SetEscalaModuloMin(Min, Modulo)
            Maximo = SetEscalaModuloMax(Max, Modulo)
        Else
            If Min >= 0 And Max > 0 Then
                Minimo = 0
                Maximo = SetEscala125(Max)
            ElseIf Max <= 0 And Min < 0 Then
                Minimo = SetEscala125(Min)
                Maximo = 0
            ElseIf Max > 0 And Min < 0 Then
                If -Min > Max Then Max = -Min
                Minimo = -SetEscala125(Max)
                Maximo = SetEscala125(Max)
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Iterates a copy of the keys because AjustarRango(Und) calls SetEjeY, which can remove and
    ''' add entries; changing a Hashtable while enumerating it directly throws. BeginUpdate limits
    ''' the redraw to the single Refresh at the end.
    ''' </summary>
    Public Sub AjustarRango()
        BeginUpdate()
        Dim Und As String
        For Each Und In New ArrayList(m_EjesY.Keys)
            AjustarRango(Und)
        Next
        EndUpdate()
        Refresh()
    End Sub
    ''' <summary>
    ''' Applies the configured RangoMinimo/RangoMaximo of the unit's series to its axis. Digital
    ''' axes and unknown units are left unchanged.
    ''' </summary>
    Public Sub AjustarRango(ByVal Unidad As String)
        ' Resyncs the axes first, so an axis exists for every series unit and carries its current
        ' modulo before the lookup.
        SetEjeY()
        Dim Eje As EjeY = CType(m_EjesY(Unidad), EjeY)
        If Eje Is Nothing Then Exit Sub
        If Eje.Digital Then Exit Sub
        Dim Maximo As Single
        Dim Minimo As Single
        GetRango(Unidad, Maximo, Minimo, Eje.Modulo)
        ' Bounds are written only when at least one differs, but the Refresh below runs either
        ' way.
        If Not (Maximo = Eje.Max And Minimo = Eje.Min) Then
            Eje.Max = Maximo
            Eje.Min = Minimo
        End If
        Refresh()
    End Sub
    ''' <summary>
    ''' True if AjustarRango would change any axis; used to enable the matching command.
    ''' </summary>
    Public Function AjustarRangoEnable() As Boolean
        For Each Und As String In m_EjesY.Keys
            If AjustarRangoEnable(Und) Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Repeats the computation of AjustarRango(Unidad) without side effects, so both agree on when
    ''' a change is pending.
    ''' </summary>
    Public Function AjustarRangoEnable(ByVal Unidad As String) As Boolean
        Dim Eje As EjeY = CType(m_EjesY(Unidad), EjeY)
        If Eje Is Nothing Then Return False
        If Eje.Digital Then Return False
        Dim Maximo As Single
        Dim Minimo As Single
        GetRango(Unidad, Maximo, Minimo, Eje.Modulo)
        If Eje.Max = Maximo And Eje.Min = Minimo Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Union of the configured RangoMinimo/RangoMaximo over every series of the unit, visible or
    ''' not; GetRango does not look at the data.
    ''' </summary>
    Private Sub GetRango(ByVal Unidad As String, ByRef Maximo As Single, ByRef Minimo As Single, ByVal Modulo As Single)
        Dim Hay As Boolean
        Dim HayMin As Boolean
        Maximo = Single.MinValue
        Minimo = Single.MaxValue
        For Each Tend As Tendencia In m_Tendencias
            If Tend.Unidad = Unidad Then
                If Tend.RangoMaximo > Maximo Then
                    Maximo = Tend.RangoMaximo
                    Hay = True
                End If
                If Tend.RangoMinimo < Minimo Then
                    Minimo = Tend.RangoMinimo
                    HayMin = True
                End If
            End If
        Next
        ' A bound still at its starting value means no series of the unit was found; the fallback
        ' is 0..Modulo for modular units, else 0..100.
        If Not Hay OrElse Not HayMin Then
            Minimo = 0
            If Modulo > 0 Then
                Maximo = Modulo
            Else
                Maximo = 100
            End If
        End If
    End Sub
#Region "Dibujar Gráfico"
    ''' <summary>
    ''' Lays out and draws the whole chart into R. Exportar skips the background fill and leaves the
    ''' stored screen layout, cursor points and table hit rectangles untouched; Imprimir switches to
    ''' print colors and draws the selector under the grid; Tablas controls the overlaid tables.
    ''' </summary>
    Private Sub DibujarGrafico(ByVal g As Graphics, ByVal R As RectangleF, ByVal Exportar As Boolean, ByVal Imprimir As Boolean, ByVal Tablas As Boolean)
        SetEjeY()
        Dim Reg As Region = g.Clip.Clone
        ' Layout example: R 400x300, margin 5, axes 40 px wide, time labels 26 px high and events
        ' shown (20 px) give plot height H = 300-10-26-20-1 = 243, width WC = 400-10-40-1 = 349,
        ' left XT = 45 and top YT = 26.
        Dim W As Integer = CInt(R.Width - 2 * m_Margen), H As Integer
        Dim WE As Integer = GetEjeWidth(g)
        Dim HE As Integer = GetEscalaTiempoHeight(g)
        Dim HG As Integer = GetEventosHeight()
        H = CInt(R.Height - 2 * m_Margen - HE - HG - 1)
        Dim WC As Integer = CInt(R.Width - 2 * m_Margen - WE - 1)
        Dim XT As Integer = CInt(m_Margen + WE + R.X)
        Dim YT As Integer = CInt(m_Margen + R.Y + HG + 1)
        ' Only the on-screen paint records the plot rectangle; mouse hit-tests and date/pixel
        ' conversion must keep matching the screen even after an export into a rectangle of
        ' another size.
        If Not Exportar Then
            m_Xmin = XT
            m_Xmax = XT + WC
            m_Ymax = YT + H
            m_Ymin = YT
            DibujarFondo(g, R)
        End If
        ' Origin at the plot's bottom-left corner; background, grid, axes and time labels use y
        ' values going negative upward.
        g.TranslateTransform(XT, YT + H)
        DibujarFondoInterior(g, WC, H)
        If Imprimir Then
            DibujarSelectorImp(g, WC, H)
        End If
        DibujarDivisiones(g, WC, H)
        DibujarEjes(g, WE, H)
        DibujarEscalaTiempo(g, WC, H)

        ' When the plot is smaller than a caption, or in the designer, only the frame, axes and
        ' time labels are drawn; events, series, cursors, selector and tables are skipped.
        If WC < CAPTION_HEIGHT Then Exit Sub
        If H < CAPTION_HEIGHT Then Exit Sub
        If Me.DesignMode Then Exit Sub

        g.ResetTransform()
        Dim pReg As Region = Reg.Clone
        ' The event band is clipped to a strip HG high above the plot and drawn with its own
        ' origin at the strip's top-left.
        pReg.Intersect(New Rectangle(XT, YT - HG, WC + 1, HG + 1))
        g.Clip = pReg
        g.TranslateTransform(XT, YT - HG)
        DibujarEventos(g, WC, HG)

        pReg = Reg.Clone
        ' Series, crosses, cursors and selector are clipped to the plot so lines running outside
        ' it are cut at the frame.
        pReg.Intersect(New Rectangle(XT, YT, WC, H))
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.ResetTransform()
        g.Clip = pReg
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        If Not Imprimir Then g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.TranslateTransform(XT, YT + H)
        ' Flipping y makes data coordinates grow upward: in this space a value maps to (value -
        ' Min) * DY, with 0..H spanning the plot.
        g.ScaleTransform(1, -1)
        DibujarTendencias(g, WC, H, Exportar, Imprimir)
        g.ResetTransform()
        g.TranslateTransform(XT, YT + H)
        g.ScaleTransform(1, -1)
        ' Crosses are drawn after the series so they sit on top, and DibujarCruces also computes
        ' the cursor values and validity flags that SetTablas shows later in this paint.
        DibujarCruces(g, WC, H, Exportar)
        g.SmoothingMode = Drawing2D.SmoothingMode.Default
        DibujarCursor(g, WC, H)
        DibujarCursorAux(g, WC, H)
        ' On screen the selector is a translucent overlay above the series; printing drew it
        ' earlier with DibujarSelectorImp in the unflipped space.
        If Not Imprimir Then DibujarSelector(g, WC, H)

        pReg = Reg.Clone
        pReg.Intersect(New Rectangle(XT, YT, WC, H))
        g.ResetTransform()
        g.Clip = pReg
        g.TranslateTransform(XT, YT + H)
        g.ResetTransform()
        ' Tables are placed at the plot's top-right corner (XT + WC, YT) in plain control
        ' coordinates.
        If Tablas Then DibujarTablas(g, XT + WC, YT, Exportar)
        ' Restores the clip the caller handed in, so the Graphics leaves as it arrived apart from
        ' the reset transform.
        g.Clip = Reg

    End Sub
    ''' <summary>
    ''' Fills the whole drawing rectangle, margins and axis area included, with the background
    ''' color; skipped on export.
    ''' </summary>
    Private Sub DibujarFondo(ByVal g As Graphics, ByVal R As RectangleF)
        Dim Borde As SolidBrush = New SolidBrush(Preferencias.ColorFondo)
        g.FillRectangle(Borde, R)
    End Sub
    Private Sub DibujarFondoInterior(ByVal g As Graphics, ByVal W As Single, ByVal H As Single)
        Dim Fondo As SolidBrush = New SolidBrush(Preferencias.ColorGrafico)
        ' The plot occupies y from -H to 0 because the origin is its bottom-left corner.
        g.FillRectangle(Fondo, 0, -H, W, H)
    End Sub
    ''' <summary>
    ''' Draws TrdDivisionesY-1 horizontal and TrdDivisionesX-1 vertical grid lines in the divisions
    ''' style, then the plot frame in the axes color; with 10 divisions that is 9 lines each way.
    ''' </summary>
    Private Sub DibujarDivisiones(ByVal g As Graphics, ByVal W As Single, ByVal H As Single)
        Dim Recta As Pen
        Dim y As Single
        Dim x As Single
        Dim i As Integer, j As Integer
        Recta = New Pen(Preferencias.ColorDivisiones, 0.2F)
        Recta.DashStyle = Preferencias.EstiloDivisiones
        For i = 1 To Preferencias.TrdDivisionesY - 1
            y = -i * H / Preferencias.TrdDivisionesY
            g.DrawLine(Recta, 0, y, W, y)
        Next
        For j = 1 To Preferencias.TrdDivisionesX - 1
            x = j * W / Preferencias.TrdDivisionesX
            ' Vertical lines are snapped to whole pixels.
            g.DrawLine(Recta, CInt(x), 0, CInt(x), -H)
        Next
        Recta.DashStyle = Drawing2D.DashStyle.Solid
        Recta.Color = Preferencias.ColorEjes
        g.DrawRectangle(Recta, 0, -H, W, H)
    End Sub
    ''' <summary>
    ''' Labels the time axis below the plot: the start date left-aligned, the end date
    ''' right-aligned, and dates in between at division lines, fewer of them as the label width WF
    ''' grows relative to the division width.
    ''' </summary>
    Private Sub DibujarEscalaTiempo(ByVal g As Graphics, ByVal W As Single, ByVal H As Single)
        Dim D As Long = m_FechaFinal.Ticks - m_FechaInicial.Ticks
        Dim Brush As SolidBrush = New SolidBrush(Preferencias.ColorFuente)
        Dim SF As StringFormat = New StringFormat
        SF.LineAlignment = StringAlignment.Near
        SF.Alignment = StringAlignment.Near
        Dim S As String = FechaToString(m_FechaInicial)
        Dim WF As Single = g.MeasureString(S, Preferencias.Fuente).Width
        Dim X As Single, I As Integer
        ' The start label is drawn only if it fits in the plot width.
        If W > WF Then
            g.DrawString(S, Preferencias.Fuente, Brush, 0, 3, SF)
        End If
        ' Example: W 600 px with 10 divisions gives 60 px per division; a 35 px label is under
        ' 2*60/3 = 40, so all nine inner divisions get a date.
        If WF < (2 * W / Preferencias.TrdDivisionesX / 3) Then
            SF.Alignment = StringAlignment.Center
            For I = 1 To Preferencias.TrdDivisionesX - 1
                X = I * W / Preferencias.TrdDivisionesX
                S = FechaToString(m_FechaInicial.AddTicks(I * D / Preferencias.TrdDivisionesX))
                g.DrawString(S, Preferencias.Fuente, Brush, X, 3, SF)
            Next
        ElseIf WF < (4 * W / Preferencias.TrdDivisionesX / 3) Then
            SF.Alignment = StringAlignment.Center
            For I = 2 To CInt(Preferencias.TrdDivisionesX / 2 - 1) Step 2
                X = I * W / Preferencias.TrdDivisionesX
                S = FechaToString(m_FechaInicial.AddTicks(I * D / Preferencias.TrdDivisionesX))
                g.DrawString(S, Preferencias.Fuente, Brush, X, 3, SF)
            Next
            For I = Preferencias.TrdDivisionesX - 2 To CInt(Preferencias.TrdDivisionesX / 2 - 1) Step -2
                X = I * W / Preferencias.TrdDivisionesX
                S = FechaToString(m_FechaInicial.AddTicks(I * D / Preferencias.TrdDivisionesX))
                g.DrawString(S, Preferencias.Fuente, Brush, X, 3, SF)
            Next
        ElseIf WF < (8 * W / Preferencias.TrdDivisionesX / 3) Then
            SF.Alignment = StringAlignment.Center
            For I = 4 To CInt(Preferencias.TrdDivisionesX / 4 - 1) Step 4
                X = I * W / Preferencias.TrdDivisionesX
                S = FechaToString(m_FechaInicial.AddTicks(I * D / Preferencias.TrdDivisionesX))
                g.DrawString(S, Preferencias.Fuente, Brush, X, 3, SF)
            Next
            For I = Preferencias.TrdDivisionesX - 4 To CInt(Preferencias.TrdDivisionesX / 4 - 1) Step -4
                X = I * W / Preferencias.TrdDivisionesX
                S = FechaToString(m_FechaInicial.AddTicks(I * D / Preferencias.TrdDivisionesX))
                g.DrawString(S, Preferencias.Fuente, Brush, X, 3, SF)
            Next
        End If
        SF.Alignment = StringAlignment.Far
        S = FechaToString(m_FechaFinal)
        ' The end label needs twice its width free so it cannot collide with the start label.
        If W > 2 * WF Then
            g.DrawString(S, Preferencias.Fuente, Brush, W, 3, SF)
        End If
    End Sub
    ''' <summary>
    ''' Height reserved below the plot for the time labels; FechaToString adds a second line once
    ''' the view spans a day, doubling it.
    ''' </summary>
    Private Function GetEscalaTiempoHeight(ByVal g As Graphics) As Integer
        Return CInt(g.MeasureString(FechaToString(m_FechaInicial), Preferencias.Fuente).Height)
    End Function
    Private Function ColorEnTendencias(ByVal Value As Integer) As Boolean
        For Each Tend As Tendencia In m_Tendencias
            If 0 <= Tend.m_ColorIdx <= Preferencias.ColorCurvas.Length - 1 AndAlso Tend.m_ColorIdx = Value Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Resyncs m_EjesY with the series: drops units with no visible series, creates an axis for
    ''' each series unit still missing, and copies KUnidad, Modulo and Digital onto existing axes,
    ''' keeping their ranges.
    ''' </summary>
    Private Sub SetEjeY()
        Dim EliminarUnidades As ArrayList = New ArrayList
        ' Keys are collected first and removed in a second loop because removing from a Hashtable
        ' during its enumeration throws.
        For Each Und As String In m_EjesY.Keys
            If Not UnidadEnTendencias(Und) Then
                EliminarUnidades.Add(Und)
            End If
        Next
        For Each Und As String In EliminarUnidades
            m_EjesY.Remove(Und)
        Next
        ' Runs over all series, hidden ones too, so hidden units are recreated right after being
        ' removed, with a range from GetEscala.
        For Each Tend As Tendencia In m_Tendencias
            If Not m_EjesY.Contains(Tend.Unidad) Then
                Dim Y As EjeY = New EjeY
                Y.Digital = Tend.Digital
                Y.KUnidad = Tend.KUnidad
                If Tend.Digital Then
                    Y.SetEscalaDigital()
                Else
                    Dim Minimo As Single
                    Dim Maximo As Single
                    GetEscala(Tend.Unidad, Maximo, Minimo, Tend.UnidadModulo)
                    Y.Max = Maximo
                    Y.Min = Minimo
                End If
                Y.Modulo = Tend.UnidadModulo
                m_EjesY.Add(Tend.Unidad, Y)
            Else
                ' Each series of the unit overwrites these settings in turn, so the last one in
                ' collection order wins.
                Dim Eje As EjeY = CType(m_EjesY(Tend.Unidad), EjeY)
                Eje.KUnidad = Tend.KUnidad
                Eje.Modulo = Tend.UnidadModulo
                Eje.Digital = Tend.Digital
            End If
        Next
    End Sub
    ''' <summary>
    ''' True only for a unit with at least one visible series; a hidden-only unit has no drawn axis
    ''' and no width.
    ''' </summary>
    Private Function UnidadEnTendencias(ByVal Unidad As String) As Boolean
        For Each Tend As Tendencia In m_Tendencias
            If Tend.Unidad = Unidad AndAlso Tend.Visible Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Draws the axes of units with visible series side by side to the left of the plot; Dibujado
    ''' is cleared first and then marks which axes ZoomMas/ZoomMenos may rescale.
    ''' </summary>
    Private Sub DibujarEjes(ByVal g As Graphics, ByVal W As Single, ByVal H As Single)
        Dim i As Integer = 0
        For Each Name As String In m_EjesY.Keys
            Dim Y As EjeY = CType(m_EjesY(Name), EjeY)
            Y.Dibujado = False
        Next
        For Each Name As String In m_EjesY.Keys
            Dim Y As EjeY = CType(m_EjesY(Name), EjeY)
            ' The first axis touches the plot at X 0, and each further axis is shifted left by the
            ' width of those before it, in Hashtable key order.
            If Not Y.Dibujado AndAlso UnidadEnTendencias(Name) Then
                DibujarEje(g, Name, Y.Digital, Y.Min, Y.Max, Y.Modulo, i, Y.Width, CInt(H), Y.KUnidad)
                Y.Dibujado = True
                i -= Y.Width
            End If
        Next
    End Sub
    ''' <summary>
    ''' Draws one vertical scale at X: minor ticks every fifth of a division, longer ticks at each
    ''' division, the Min label at the bottom, the Max label at the top, as many intermediate labels
    ''' as fit, and the unit name under an analog axis.
    ''' </summary>
    Private Sub DibujarEje(ByVal g As Graphics, ByVal und As String, ByVal digital As Boolean, ByVal min As Single, ByVal max As Single, ByVal modulo As Single, ByVal X As Integer, ByVal W As Integer, ByVal H As Integer, ByVal K As Single)
        Dim y As Single
        Dim dif As Decimal
        dif = max - min
        Dim i As Integer
        Dim size As Integer
        Dim cant As Integer
        Dim Brush As SolidBrush = New SolidBrush(Preferencias.ColorFuente)
        Dim GrDeg As Pen = New Pen(Preferencias.ColorEjes, 0.2F)
        Dim SF As StringFormat = New StringFormat
        For t As Single = 0 To Preferencias.TrdDivisionesY Step 0.2F
            y = -t * H / Preferencias.TrdDivisionesY
            g.DrawLine(GrDeg, X - 3, y, X, y)
        Next
        'Rayas Segundarias
        For i = 0 To Preferencias.TrdDivisionesY
            y = -i * H / Preferencias.TrdDivisionesY
            g.DrawLine(GrDeg, X - 5, y, X, y)
        Next
        'Rayas Master
        g.DrawLine(GrDeg, X, 0, X, -H) 'Linea Vertical Eje Y
        SF.Alignment = StringAlignment.Far
        SF.LineAlignment = StringAlignment.Far
        Dim Str As String
        ' Values are scaled to display units by K; labels are right-aligned 3 px left of the axis
        ' line.
        Str = EjeYToString(min * K, modulo * K, dif * K, 3, digital)
        g.DrawString(Str, Preferencias.Fuente, Brush, X - 3, 0, SF)
        size = CInt(g.MeasureString(Str, Preferencias.Fuente).Height)
        ' Label density from the label height: with H 240 and 10 divisions (24 px each), a 14 px
        ' label needs 21 px and is drawn on every division; a 20 px label needs 30 px and is drawn
        ' on every second one; taller labels go on every fourth division or on none.
        If 1.5 * size < H / Preferencias.TrdDivisionesY Then
            i = 1
            cant = Preferencias.TrdDivisionesY - 1
            size = 1
        ElseIf 1.5 * size < 2 * H / Preferencias.TrdDivisionesY Then
            i = 2
            cant = Preferencias.TrdDivisionesY - 1
            size = 2
        ElseIf 1.5 * size < 4 * H / Preferencias.TrdDivisionesY Then
            i = 4
            cant = Preferencias.TrdDivisionesY - 4
            size = 4
        Else
            i = 10
            cant = 0
            size = 1
        End If
        SF.LineAlignment = StringAlignment.Center
        For j As Integer = i To cant Step size
            y = j * H / Preferencias.TrdDivisionesY
            Str = EjeYToString((min + j * dif / Preferencias.TrdDivisionesY) * K, modulo * K, dif * K, 3, digital)
            g.DrawString(Str, Preferencias.Fuente, Brush, X - 3, -y, SF)
        Next
        SF.LineAlignment = StringAlignment.Near
        ' Max is drawn top-aligned at -H so it hangs below the plot's top edge.
        Str = EjeYToString(max * K, modulo * K, dif * K, 3, digital)
        g.DrawString(Str, Preferencias.Fuente, Brush, X - 3, -H, SF)
        If Not digital Then
            SF.LineAlignment = StringAlignment.Near
            SF.Alignment = StringAlignment.Far
            ' The bracketed unit name sits 3 px below the axis bottom, in the time-label row.
            g.DrawString(UnidadToString(und), Preferencias.Fuente, Brush, X, 3, SF)
        End If

    End Sub
    ''' <summary>
    ''' Sums the widths of the axes with visible series: each is 5 px plus the widest of its
    ''' division labels and its bracketed unit name, and is stored in EjeY.Width for DibujarEjes and
    ''' CheckMousePosition.
    ''' </summary>
    Private Function GetEjeWidth(ByVal g As Graphics) As Integer
        Dim Acum As Integer = 0
        For Each Unidad As String In m_EjesY.Keys
            Dim Eje As EjeY = CType(m_EjesY(Unidad), EjeY)
            Dim dec As Decimal = CDec(Eje.Max - Eje.Min)
            Dim Ancho As Integer = 0
            For i As Integer = 0 To Preferencias.TrdDivisionesY
                Dim Str As String = EjeYToString((Eje.Min + i * dec / Preferencias.TrdDivisionesY) * Eje.KUnidad, CDec(Eje.Modulo * Eje.KUnidad), CDec(dec * Eje.KUnidad), 3, Eje.Digital)
                Ancho = Math.Max(Ancho, CInt(g.MeasureString(Str, Preferencias.Fuente).Width))
            Next
            ' Only the first visible series of the unit sets the width, so each unit is counted
            ' once.
            For Each Tend As Tendencia In m_Tendencias
                If Tend.Unidad = Unidad AndAlso Tend.Visible Then
                    Eje.Width = CInt(5 + Math.Max(Ancho, g.MeasureString(UnidadToString(Unidad), Preferencias.Fuente).Width))
                    Acum += Eje.Width
                    Exit For
                End If
            Next
        Next
        Return Acum
    End Function
    ''' <summary>
    ''' Draws the visible series in collection order and the selected one last, so it ends up on
    ''' top.
    ''' </summary>
    Private Sub DibujarTendencias(ByVal g As Graphics, ByVal W As Single, ByVal H As Single, ByVal Exportar As Boolean, ByVal imprimir As Boolean)
        For Each Tend As Tendencia In m_Tendencias
            If Tend IsNot m_TendenciaSelected AndAlso Tend.Visible Then
                DibujarTendencia(Tend, g, W, H, Exportar, imprimir)
            End If
        Next
        If m_TendenciaSelected IsNot Nothing AndAlso m_Tendencias.Contains(m_TendenciaSelected) AndAlso m_TendenciaSelected.Visible Then
            DibujarTendencia(m_TendenciaSelected, g, W, H, Exportar, imprimir)
        End If
    End Sub
    ''' <summary>
    ''' Draws an X mark on each visible series at the sample nearest to each visible cursor and
    ''' stores that sample's value, validity flag and screen point on the series for the tables.
    ''' </summary>
    Private Sub DibujarCruces(ByVal g As Graphics, ByVal W As Single, ByVal H As Single, ByVal Exportar As Boolean)
        If m_CursorVisible Then
            ' Duration of one horizontal pixel in the current view: one hour over 360 px is 10 s.
            Dim BaseTime As TimeSpan = TimeSpan.FromTicks(CLng((m_FechaFinal.Ticks - m_FechaInicial.Ticks) / W))
            Dim Pluma As Pen = New Pen(Preferencias.ColorCursor, 0.2F)
            Pluma.DashStyle = Drawing2D.DashStyle.Solid
            For Each tend As Tendencia In m_Tendencias
                ' A series without a gap tolerance gets ten pixels' worth of time (100 s in the
                ' example above); the value is stored on the series and kept when the view changes
                ' later.
                If CType(tend.TiempoInvalido, TimeSpan).Ticks = 0 Then
                    tend.TiempoInvalido = TimeSpan.FromTicks(10 * BaseTime.Ticks)
                End If
                If tend.Visible Then
                    tend.m_CursorInvalido = False
                    Dim EjeY As EjeY = CType(m_EjesY(tend.Unidad), EjeY)
                    If m_CursorVisible And (m_CursorFecha >= m_FechaInicial) And (m_CursorFecha <= m_FechaFinal) Then
                        If tend.CurvaValida Then
                            Dim DX As Single = W / (m_FechaFinal.Ticks - m_FechaInicial.Ticks)
                            Dim DY As Single = H / (EjeY.Max - EjeY.Min)
                            Dim Puntos() As Single = tend.Puntos
                            Dim DataP(Puntos.Length - 1) As PointF
                            Dim x As Single, y As Single
                            ' Limits for the mark's y so extreme values cannot produce huge
                            ' coordinates.
                            Dim YMax As Single = 10 * Me.Height
                            Dim YMin As Single = -10 * Me.Height
                            Dim DifMin As Long = Long.MaxValue
                            ' Bisection over the sample dates, which must be in ascending order;
                            ' it narrows cotamax/cotamin to adjacent samples bracketing the cursor
                            ' date.
                            Dim cotamin As Integer = tend.Fechas.Length() - 1
                            Dim cotamax As Integer = 0
                            Dim aux As Integer = 0
                            Dim Mitad As Integer = 0
                            Dim FechaCercana As Date
                            'buscar simetricamente
                            While (cotamax + 1 < cotamin)
                                Mitad = CInt(Math.Ceiling((cotamin + cotamax) / 2))
                                If m_CursorFecha > tend.Fechas(Mitad) Then cotamax = Mitad Else cotamin = Mitad
                            End While
                            'calcular aproximacion
                            If Math.Abs(m_CursorFecha.Ticks - tend.Fechas(cotamax).Ticks) < Math.Abs(m_CursorFecha.Ticks - tend.Fechas(cotamin).Ticks) Then
                                DifMin = m_CursorFecha.Ticks - tend.Fechas(cotamax).Ticks
                                tend.m_CursorValor = tend.Puntos(cotamax)
                                FechaCercana = tend.Fechas(cotamax)
                                aux = cotamax
                            Else
                                DifMin = m_CursorFecha.Ticks - tend.Fechas(cotamin).Ticks
                                tend.m_CursorValor = tend.Puntos(cotamin)
                                FechaCercana = tend.Fechas(cotamin)
                                aux = cotamin
                            End If
                            ' Outside the series' own date span the value counts only if the
                            ' nearest end sample is within TiempoInvalido: with a 100 s tolerance,
                            ' a cursor 60 s after the last sample still shows that sample.
                            If m_CursorFecha < tend.Fechas(0) OrElse m_CursorFecha > tend.Fechas(tend.Fechas.Length() - 1) Then
                                If Math.Abs(DifMin) > tend.TiempoInvalido.Ticks Then
                                    tend.m_CursorValor = 0
                                    tend.m_CursorInvalido = True
                                End If
                            Else
                                ' Inside the span the cursor is invalid only when it falls in a
                                ' gap wider than the tolerance and is farther than the tolerance
                                ' from both ends. Example with 100 s: samples at 0 s and 600 s; a
                                ' cursor at 300 s is invalid, one at 560 s shows the 600 s sample.
                                If CType(tend.TiempoInvalido, TimeSpan).Ticks <> 0 Then
                                    If (tend.Fechas(cotamin).Ticks - tend.Fechas(cotamax).Ticks > CType(tend.TiempoInvalido, TimeSpan).Ticks) AndAlso Math.Abs(DifMin) > tend.TiempoInvalido.Ticks Then
                                        tend.m_CursorValor = 0
                                        tend.m_CursorInvalido = True
                                    End If
                                End If
                            End If

                            If Not tend.m_CursorInvalido Then
                                ' The mark snaps to the chosen sample's date, not to the cursor's
                                ' own date.
                                x = (FechaCercana.Ticks - m_FechaInicial.Ticks) * DX
                                y = (tend.m_CursorValor - EjeY.Min) * DY
                                If y > YMax Then y = YMax 'Trunco Flechas
                                If y < YMin Then y = YMin 'Trunco Flechas
                                ' Stores the mark's control coordinates, converting the flipped y
                                ' back with m_Ymax - y; export passes keep the values from the
                                ' last screen paint.
                                If Not Exportar Then
                                    tend.m_CursorX = m_Xmin + x
                                    tend.m_CursorY = m_Ymax - y
                                End If
                                ' The mark is drawn only within 3 px of the plot.
                                If (x > -3 And x < W + 3 And y > -3 And y < H + 3) Then
                                    g.DrawLine(Pluma, x - 3, y - 3, x + 3, y + 3)
                                    g.DrawLine(Pluma, x - 3, y + 3, x + 3, y - 3)
                                End If
                            End If
                        End If
                    Else
                        ' With the cursor outside the view the value reads 0 while the invalid
                        ' flag stays cleared.
                        tend.m_CursorValor = 0
                    End If
                End If
            Next
        End If
        ' Same procedure for the auxiliary cursor, in its own color and with its own value, flag
        ' and point fields on each series.
        If m_CursorAuxVisible Then
            Dim BaseTime As TimeSpan = TimeSpan.FromTicks(CLng((m_FechaFinal.Ticks - m_FechaInicial.Ticks) / W))
            Dim Pluma As Pen = New Pen(Preferencias.ColorCursorSecd, 0.2F)
            Pluma.DashStyle = Drawing2D.DashStyle.Solid
            For Each tend As Tendencia In m_Tendencias
                If CType(tend.TiempoInvalido, TimeSpan).Ticks = 0 Then
                    tend.TiempoInvalido = TimeSpan.FromTicks(10 * BaseTime.Ticks)
                End If
                If tend.Visible Then
                    tend.m_CursorAuxInvalido = False
                    Dim EjeY As EjeY = CType(m_EjesY(tend.Unidad), EjeY)
                    If m_CursorAuxVisible And (m_CursorAuxFecha >= m_FechaInicial) And (m_CursorAuxFecha <= m_FechaFinal) Then
                        If tend.CurvaValida Then
                            Dim DX As Single = W / (m_FechaFinal.Ticks - m_FechaInicial.Ticks)
                            Dim DY As Single = H / (EjeY.Max - EjeY.Min)
                            Dim Puntos() As Single = tend.Puntos
                            Dim DataP(Puntos.Length - 1) As PointF
                            Dim x As Single, y As Single
                            Dim YMax As Single = 10 * Me.Height
                            Dim YMin As Single = -10 * Me.Height
                            Dim DifMin As Long = Long.MaxValue
                            Dim cotamin As Integer = tend.Fechas.Length() - 1
                            Dim cotamax As Integer = 0
                            Dim aux As Integer = 0
                            Dim Mitad As Integer = 0
                            Dim FechaCercana As Date
                            'buscar simetricamente
                            While (cotamax + 1 < cotamin)
                                Mitad = CInt(Math.Ceiling((cotamin + cotamax) / 2))
                                If m_CursorAuxFecha > tend.Fechas(Mitad) Then cotamax = Mitad Else cotamin = Mitad
                            End While
                            'calcular aproximacion
                            If Math.Abs(m_CursorAuxFecha.Ticks - tend.Fechas(cotamax).Ticks) < Math.Abs(m_CursorAuxFecha.Ticks - tend.Fechas(cotamin).Ticks) Then
                                DifMin = m_CursorAuxFecha.Ticks - tend.Fechas(cotamax).Ticks
                                tend.m_CursorAuxValor = tend.Puntos(cotamax)
                                FechaCercana = tend.Fechas(cotamax)
                                aux = cotamax
                            Else
                                DifMin = m_CursorAuxFecha.Ticks - tend.Fechas(cotamin).Ticks
                                tend.m_CursorAuxValor = tend.Puntos(cotamin)
                                FechaCercana = tend.Fechas(cotamin)
                                aux = cotamin
                            End If
                            If m_CursorAuxFecha < tend.Fechas(0) OrElse m_CursorAuxFecha > tend.Fechas(tend.Fechas.Length() - 1) Then
                                If Math.Abs(DifMin) > tend.TiempoInvalido.Ticks Then
                                    tend.m_CursorAuxValor = 0
                                    tend.m_CursorAuxInvalido = True
                                End If
                            Else
                                If CType(tend.TiempoInvalido, TimeSpan).Ticks <> 0 Then
                                    If (tend.Fechas(cotamin).Ticks - tend.Fechas(cotamax).Ticks > CType(tend.TiempoInvalido, TimeSpan).Ticks) AndAlso Math.Abs(DifMin) > tend.TiempoInvalido.Ticks Then
                                        tend.m_CursorAuxValor = 0
                                        tend.m_CursorAuxInvalido = True
                                    End If
                                End If
                            End If
                            If Not tend.m_CursorAuxInvalido Then
                                x = (FechaCercana.Ticks - m_FechaInicial.Ticks) * DX
                                y = (tend.m_CursorAuxValor - EjeY.Min) * DY
                                If y > YMax Then y = YMax
                                If y < YMin Then y = YMin
                                If Not Exportar Then
                                    tend.m_CursorAuxX = m_Xmin + x
                                    tend.m_CursorAuxY = m_Ymax - y
                                End If
                                If (x > -3 And x < W + 3 And y > -3 And y < H + 3) Then
                                    g.DrawLine(Pluma, x - 3, y - 3, x + 3, y + 3)
                                    g.DrawLine(Pluma, x - 3, y + 3, x + 3, y - 3)
                                End If
                            End If
                        End If
                    Else
                        tend.m_CursorAuxValor = 0
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Stacks the series table and then the cursor table down from the plot's top-right corner;
    ''' SetTablas fills both first from the current state.
    ''' </summary>
    Private Sub DibujarTablas(ByVal g As Graphics, ByVal X As Single, ByVal Y As Single, ByVal Exportar As Boolean)
        If Not TablasVisibles Then Exit Sub
        SetTablas(g)
        ' Row pitch is the font height plus 3, the same value SetTablas stores in AltoFila, which
        ' TendenciaSelectMouse uses to map clicks to rows.
        Dim Hf As Integer = CInt(g.MeasureString("0", Preferencias.Fuente).Height)
        Dim XT As Single = X - 2
        Dim YT As Single = Y + 2
        YT += DibujarTabla(m_TablaTendencias, g, XT, YT, Hf + 3, Exportar)
        YT += DibujarTabla(m_TablaCursores, g, XT, YT, Hf + 3, Exportar)
    End Sub
    ''' <summary>
    ''' Returns the vertical space used: the visible rows, one title row and a 5 px gap; a hidden
    ''' table takes none.
    ''' </summary>
    Private Function DibujarTabla(ByVal T As Tabla, ByVal g As Graphics, ByVal X As Single, ByVal Y As Single, ByVal Hf As Single, ByVal Exportar As Boolean) As Single
        If Not T.Visible Then Return 0
        Dim W As Integer = T.GetTotalWidth()
        Dim H As Integer = CInt(T.FilasVisiblesCount * Hf)
        DibujarRecuadro(T, g, CInt(Hf), X, Y, W, H, Exportar)
        Return (H + Hf + 5)
    End Function


    ''' <summary>
    ''' Draws one table right-aligned at X: a white frame with a title band, grid lines, the cell
    ''' texts, a color square before each series name, the selected series' row highlighted, and the
    ''' title; on screen it also stores the frame as the table's hit rectangle.
    ''' </summary>
    Private Sub DibujarRecuadro(ByVal T As Tabla, ByVal g As Graphics, ByVal Hfila As Integer, ByVal X As Single, ByVal Y As Single, ByVal W As Single, ByVal H As Single, ByVal Exportar As Boolean)
        Dim i As Integer
        Dim x1 As Integer
        Dim Borde As Pen = New Pen(Color.FromArgb(102, 102, 126), 1)
        Dim Pluma As Pen
        ' Aux is the body (header and data rows) ending 3 px left of X and starting one row below
        ' Y; RecPintor adds 3 px around it and the title row on top.
        Dim Aux As Rectangle = New Rectangle(CInt(X - W - 3), CInt(Y + Hfila), CInt(W), CInt(H - 1))
        Dim RecPintor As Rectangle = New Rectangle(Aux.Left - 3, Aux.Top - Hfila, Aux.Width + 6, Aux.Height + Hfila + 3)
        g.FillRectangle(Brushes.White, RecPintor)
        g.DrawRectangle(Borde, RecPintor)
        g.FillRectangle(Brushes.LightGray, Aux.Left - 1, Aux.Top - Hfila + 1, Aux.Width + 3, Hfila - 1)
        g.DrawLine(New Pen(Color.FromArgb(200, 201, 216)), Aux.Left - 2, Aux.Top - Hfila + 1, Aux.Left - 2, Aux.Bottom - 1)
        g.DrawLine(New Pen(Color.FromArgb(200, 201, 216)), Aux.Right + 2, Aux.Top - Hfila + 1, Aux.Right + 2, Aux.Bottom - 1)
        g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), Aux.Left, Aux.Top - 1, Aux.Right, Aux.Top - 1)
        g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), Aux.Left - 1, Aux.Bottom + 1, Aux.Right + 1, Aux.Bottom + 1)
        g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), Aux.Left - 1, Aux.Top, Aux.Left - 1, Aux.Bottom)
        g.DrawLine(New Pen(Color.FromArgb(102, 102, 126)), Aux.Right + 1, Aux.Top, Aux.Right + 1, Aux.Bottom)
        g.DrawRectangle(Pens.LightGray, Aux.Left - 2, Aux.Top - 2, Aux.Width + 4, Aux.Height + 4)
        Pluma = New Pen(Color.Black)
        Dim Brush As SolidBrush = New SolidBrush(Color.Black)
        Dim SF As StringFormat
        Dim W1 As Integer, j As Integer
        ' j ends as the number of visible series before the selected one, i.e. its position among
        ' the drawn data rows.
        If T Is m_TablaTendencias Then
            j = 0
            For Each Tendencia As Tendencia In m_Tendencias
                If m_TendenciaSelected Is Tendencia Then
                    Exit For
                End If
                If Tendencia.Visible Then
                    j += 1
                End If
            Next
            ' Table row n+1 holds collection item n, so the highlight is drawn only when that row
            ' still carries the selected series' name and the series is visible.
            If m_TendenciaSelected IsNot Nothing AndAlso T.Texto(m_Tendencias.IndexOf(m_TendenciaSelected) + 1, 0) = m_TendenciaSelected.Nombre AndAlso m_TendenciaSelected.Visible Then
                ' Offset by j+1 rows to skip the header row.
                Dim Rc As Rectangle = New Rectangle(Aux.Left, Aux.Top + (j + 1) * Hfila, Aux.Width + 1, Hfila)
                g.FillRectangle(Brushes.LightGray, Rc)
            End If
        End If
        i = Aux.Top
        ' Horizontal separators between visible rows.
        For j = 0 To +T.FilasVisiblesCount - 2
            i += Hfila
            g.DrawLine(Pluma, Aux.Left, i, Aux.Right, i)
        Next
        x1 = Aux.Left

        ' Vertical separators between columns, advancing by each visible column's width.
        For j = 0 To T.ColumnasVisiblesCount - 2
            If T.ColumnaVisible(j) Then
                x1 += T.GetColWidth(j)
                g.DrawLine(Pluma, x1, Aux.Top, x1, Aux.Bottom)
            End If
        Next
        SF = New StringFormat
        SF.Alignment = StringAlignment.Center
        SF.LineAlignment = StringAlignment.Center
        x1 = Aux.Left
        ' Fills cells column by column, moving down one row per visible row and right by the
        ' column width after each visible column.
        For j = 0 To T.Columnas - 1
            If T.ColumnaVisible(j) Then
                i = Aux.Top
                W1 = T.GetColWidth(j)
                For j2 As Integer = 0 To T.Filas - 1
                    If T.FilaVisible(j2) Then
                        If T Is m_TablaTendencias Then
                            ' Series names are left-aligned after room for the color square; every
                            ' other cell, headers included, is centred.
                            If j = 0 AndAlso j2 <> 0 Then
                                SF.Alignment = StringAlignment.Near
                                g.DrawString(T.Texto(j2, j), Preferencias.Fuente, Brush, New RectangleF(x1 + 2 + Preferencias.Fuente.Height, i, W1 - (2 + Preferencias.Fuente.Height), Hfila), SF)
                            Else
                                SF.Alignment = StringAlignment.Center
                                g.DrawString(T.Texto(j2, j), Preferencias.Fuente, Brush, New RectangleF(x1, i, W1, Hfila), SF)
                            End If
                            If j2 > 0 Then
                                ' The square uses the row's color index, drawn only for indexes 0
                                ' to 9.
                                If j = 0 AndAlso 0 <= T.ColorIdx(j2) AndAlso T.ColorIdx(j2) <= 9 Then
                                    g.FillRectangle(New SolidBrush(Preferencias.ColorCurvas(T.ColorIdx(j2))), x1 + 1, i + 2, Preferencias.Fuente.Height, Preferencias.Fuente.Height)
                                End If
                            End If
                        Else
                            g.DrawString(T.Texto(j2, j), Preferencias.Fuente, Brush, New RectangleF(x1, i, W1, Hfila), SF)
                        End If
                        i = i + Hfila
                    End If
                Next
                x1 += W1
            End If
        Next
        Dim Tit As String
        Dim TitSize As SizeF
        ' The title is centred on the frame's top edge.
        If T.Titulo IsNot Nothing Then
            SF.LineAlignment = StringAlignment.Near
            SF.Alignment = StringAlignment.Near
            Tit = T.Titulo
            TitSize = g.MeasureString(T.Titulo, Preferencias.Fuente)
            g.DrawString(Tit, Preferencias.Fuente, Brush, (RecPintor.Right - TitSize.Width / 2 - RecPintor.Width / 2), RecPintor.Top, SF)
        End If

        ' Hit rectangle used by RecInside; one pixel larger on each side than the frame. Export
        ' and print keep the screen one.
        If Not Exportar Then
            T.SetRec(RecPintor.X - 1, RecPintor.Y - 1, RecPintor.Width + 3, RecPintor.Height + 3)
        End If

    End Sub
    ''' <summary>
    ''' Draws one series in flipped plot space: connecting lines or dots depending on sample gaps, a
    ''' single dot for a one-sample curve, and triangle markers at its maximum and minimum. Invalid
    ''' curves and series without an axis are skipped.
    ''' </summary>
    Private Sub DibujarTendencia(ByVal C As Tendencia, ByVal g As Graphics, ByVal W As Single, ByVal H As Single, ByVal Exportar As Boolean, ByVal Imprimir As Boolean)
        If Not C.CurvaValida Then Exit Sub
        Dim Brush As SolidBrush
        Dim pColor As Color
        Dim EjeY As EjeY = CType(m_EjesY(C.Unidad), EjeY)
        ' The selected series is drawn darker, the others translucent on screen; print colors stay
        ' opaque.
        If C Is m_TendenciaSelected Then
            pColor = GetColorOscuro(Preferencias.ColorCurvas(C.m_ColorIdx), Imprimir)
        Else
            pColor = GetColorTrans(Preferencias.ColorCurvas(C.m_ColorIdx), Imprimir)
        End If
        If EjeY Is Nothing Then Exit Sub
        ' Pixels per tick and per data unit; a zero-height axis range makes DY infinite.
        Dim DX As Single = W / (m_FechaFinal.Ticks - m_FechaInicial.Ticks)
        Dim DY As Single = H / (EjeY.Max - EjeY.Min)
        Dim rSmoothing As Drawing2D.SmoothingMode
        If C.Puntos.Length > 1 Then
            If (C.Fechas Is Nothing) Then Exit Sub
            If (C.Fechas.Length <> C.Puntos.Length) Then Exit Sub
            Dim BaseTime As TimeSpan = TimeSpan.FromTicks(CLng((m_FechaFinal.Ticks - m_FechaInicial.Ticks) / W))
            Dim Pluma As Pen = New Pen(pColor, 0.2F)
            Pluma.DashStyle = Drawing2D.DashStyle.Solid
            Dim MinTime As TimeSpan = TimeSpan.MaxValue
            Dim HayPuntos As Boolean = False
            ' Lines and dots are drawn only once TiempoInvalido is non-zero, which DibujarCruces
            ' sets as soon as a cursor is shown.
            If CType(C.TiempoInvalido, TimeSpan).Ticks <> 0 Then
                Dim Tiempo As TimeSpan = CType(C.TiempoInvalido, TimeSpan)
                ' The tolerance is at least one pixel's worth of time, so gaps narrower than a
                ' pixel always join.
                If Tiempo.Ticks < BaseTime.Ticks Then Tiempo = BaseTime
                Dim j As Integer
                Dim DifTime As TimeSpan
                Dim p1 As PointF, p2 As PointF
                For j = 0 To C.Fechas.Length() - 2
                    DifTime = TimeSpan.FromTicks(Math.Abs(C.Fechas(j).Ticks - C.Fechas(j + 1).Ticks))
                    If (MinTime.Ticks > DifTime.Ticks) Then MinTime = DifTime
                    ' Points off the plot are pinned 5 px outside the frame, so the clip cuts the
                    ' line at the edge instead of drawing toward far-away coordinates.
                    p1.X = (C.Fechas(j).Ticks - m_FechaInicial.Ticks) * DX
                    If (p1.X > W) Then p1.X = W + 5 'Trunco Flechas.
                    If (p1.X < 0) Then p1.X = -5 'Trunco Flechas.
                    p1.Y = (C.Puntos(j) - EjeY.Min) * DY
                    If (p1.Y > H) Then p1.Y = H + 5 'Trunco Flechas
                    If (p1.Y < 0) Then p1.Y = -5 'Trunco Flechas
                    p2.X = (C.Fechas(j + 1).Ticks - m_FechaInicial.Ticks) * DX
                    If (p2.X > W) Then p2.X = W + 5 'Trunco Flechas
                    If (p2.X < 0) Then p2.X = -5 'Trunco Flechas
                    p2.Y = (C.Puntos(j + 1) - EjeY.Min) * DY
                    If (p2.Y > H) Then p2.Y = H + 5 'Trunco Flechas
                    If (p2.Y < 0) Then p2.Y = -5 'Trunco Flechas
                    ' Example with 10 s per pixel and a 300 s tolerance: a 200 s gap is joined by
                    ' a line, while a 400 s gap (over both the tolerance and 100 s) leaves just a
                    ' dot at each end.
                    If (DifTime.Ticks <= Tiempo.Ticks) Then
                        g.DrawLine(Pluma, p1, p2)
                    ElseIf DifTime.Ticks < 10 * BaseTime.Ticks Then
                        g.DrawLine(Pluma, p1, p2)
                    Else
                        g.FillEllipse(New SolidBrush(Pluma.Color), p1.X - 2, p1.Y - 2, 4, 4)
                        g.FillEllipse(New SolidBrush(Pluma.Color), p2.X - 2, p2.Y - 2, 4, 4)
                    End If
                Next
                ' When even the smallest gap spans at least ten pixels, every sample also gets a
                ' dot, so sparse data shows its sample points on top of any lines.
                If MinTime.Ticks >= 10 * BaseTime.Ticks Then HayPuntos = True
                If HayPuntos Then
                    Dim n As Integer
                    Dim p3 As PointF, p4 As PointF
                    For n = 0 To C.Fechas.Length() - 2
                        p3.X = (C.Fechas(n).Ticks - m_FechaInicial.Ticks) * DX
                        If (p3.X > W) Then p3.X = W + 5 'Trunco Flechas.
                        If (p3.X < 0) Then p3.X = -5 'Trunco Flechas.
                        p3.Y = (C.Puntos(n) - EjeY.Min) * DY
                        If (p3.Y > H) Then p3.Y = H + 5 'Trunco Flechas
                        If (p3.Y < 0) Then p3.Y = -5 'Trunco Flechas
                        p4.X = (C.Fechas(n + 1).Ticks - m_FechaInicial.Ticks) * DX
                        If (p4.X > W) Then p4.X = W + 5 'Trunco Flechas
                        If (p4.X < 0) Then p4.X = -5 'Trunco Flechas
                        p4.Y = (C.Puntos(n + 1) - EjeY.Min) * DY
                        If (p4.Y > H) Then p4.Y = H + 5 'Trunco Flechas
                        If (p4.Y < 0) Then p4.Y = -5 'Trunco Flechas
                        If n = 0 Then g.FillEllipse(New SolidBrush(Pluma.Color), p3.X - 2, p3.Y - 2, 4, 4)
                        g.FillEllipse(New SolidBrush(Pluma.Color), p4.X - 2, p4.Y - 2, 4, 4)
                    Next
                End If
            End If
            Dim YMax As Single = 10 * Me.Height
            Dim YMin As Single = -10 * Me.Height
        ElseIf C.Puntos.Length = 1 Then ' traza fina
            Const k As Single = 0.5
            Dim e As Single = k
            If Imprimir Then
                e = k / 2
            End If
            ' e ends as 2 whether printing or not, giving a 4 px dot.
            If e < 1 Then e = 2
            Dim d As Integer = CInt(e * 2)
            g.FillEllipse(New SolidBrush(pColor), ((C.Fechas(0).Ticks - m_FechaInicial.Ticks) - e) * DX - e, (C.Puntos(0) - EjeY.Min) * DY - e, d, d)
        End If

        'Dibuja los puntos de Máximo y mínimo
        rSmoothing = g.SmoothingMode
        ' HighSpeed keeps the small markers crisp; the previous smoothing mode is restored
        ' afterwards.
        g.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
        Dim MaxP(2) As Point
        ' The maximum marker has its apex 1 px above the peak and its 10 px-wide base 10 px
        ' higher, pointing down at it; the minimum marker mirrors it below the lowest point.
        MaxP(0) = New Point(CInt((C.FechaDelMaximo.Ticks - m_FechaInicial.Ticks) * DX), CInt((C.Maximo - EjeY.Min) * DY + 1))
        MaxP(1).X = MaxP(0).X + 5
        MaxP(1).Y = MaxP(0).Y + 10
        MaxP(2).X = MaxP(0).X - 5
        MaxP(2).Y = MaxP(0).Y + 10
        Dim MinP(2) As Point
        MinP(0) = New Point(CInt((C.FechaDelMinimo.Ticks - m_FechaInicial.Ticks) * DX), CInt((C.Minimo - EjeY.Min) * DY - 1))
        MinP(1).X = MinP(0).X + 5
        MinP(1).Y = MinP(0).Y - 10
        MinP(2).X = MinP(0).X - 5
        MinP(2).Y = MinP(0).Y - 10
        Dim i As Integer
        ' Marker corners are pinned 5 px outside the plot, like the curve points.
        For i = 0 To 2
            If MaxP(i).X > W Then MaxP(i).X = CInt(W + 5)
            If MaxP(i).X < 0 Then MaxP(i).X = -5
            If MaxP(i).Y > H Then MaxP(i).Y = CInt(H + 5)
            If MaxP(i).Y < 0 Then MaxP(i).Y = -5
            If MinP(i).X > W Then MinP(i).X = CInt(W + 5)
            If MinP(i).X < 0 Then MinP(i).X = -5
            If MinP(i).Y > H Then MinP(i).Y = CInt(H + 5)
            If MinP(i).Y < 0 Then MinP(i).Y = -5
        Next
        Brush = New SolidBrush(pColor)
        g.FillPolygon(Brush, MaxP)
        g.FillPolygon(Brush, MinP)
        g.SmoothingMode = rSmoothing
    End Sub
    ''' <summary>
    ''' Translucent band between the two selector dates in flipped plot space (y 0..H); either date
    ''' order works, and an empty band draws nothing.
    ''' </summary>
    Private Sub DibujarSelector(ByVal g As Graphics, ByVal W As Single, ByVal H As Single)
        If Not m_SelectorVisible Then Exit Sub
        Dim D As Long = m_FechaFinal.Ticks - m_FechaInicial.Ticks
        Dim X1 As Integer = CInt((m_SelectorFecha1.Ticks - m_FechaInicial.Ticks) * W / D)
        Dim X2 As Integer = CInt((m_SelectorFecha2.Ticks - m_FechaInicial.Ticks) * W / D)
        If X2 > X1 Then
            g.FillRectangle(New SolidBrush(Preferencias.GetColorSelectorTrasparente()), X1, 0, X2 - X1, H)
        End If
        If X1 > X2 Then
            g.FillRectangle(New SolidBrush(Preferencias.GetColorSelectorTrasparente()), X2, 0, X1 - X2, H)
        End If
    End Sub
    ''' <summary>
    ''' Print version: drawn before the grid in the unflipped space, hence the -H top, with the
    ''' print selector color.
    ''' </summary>
    Private Sub DibujarSelectorImp(ByVal g As Graphics, ByVal W As Single, ByVal H As Single)
        If Not m_SelectorVisible Then Exit Sub
        Dim D As Long = m_FechaFinal.Ticks - m_FechaInicial.Ticks
        Dim X1 As Integer = CInt((m_SelectorFecha1.Ticks - m_FechaInicial.Ticks) * W / D)
        Dim X2 As Integer = CInt((m_SelectorFecha2.Ticks - m_FechaInicial.Ticks) * W / D)
        If X2 > X1 Then
            g.FillRectangle(New SolidBrush(Preferencias.GetColorSelectorImpresion()), X1, -H, X2 - X1, H)
        End If
        If X1 > X2 Then
            g.FillRectangle(New SolidBrush(Preferencias.GetColorSelectorImpresion()), X2, -H, X1 - X2, H)
        End If
    End Sub
    ''' <summary>
    ''' Vertical line at the cursor date, drawn only when it falls inside the plot; conversion
    ''' errors are swallowed and the cursor is simply not drawn.
    ''' </summary>
    Private Sub DibujarCursor(ByVal G As Graphics, ByVal W As Single, ByVal H As Single)
        Dim Pluma As Pen
        Dim C As Integer
        If Not m_CursorVisible Then Exit Sub
        Pluma = New Pen(Preferencias.ColorCursorPpal, 0.2F)
        Pluma.DashStyle = Preferencias.EstiloCursor
        Try
            C = CInt(W * (m_CursorFecha.Ticks - m_FechaInicial.Ticks) / (m_FechaFinal.Ticks - m_FechaInicial.Ticks))
            If (C < 0) Or (C > W) Then Exit Sub
            G.DrawLine(Pluma, C, 0, C, H)
        Catch Ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as DibujarCursor for the auxiliary cursor, in its own color.
    ''' </summary>
    Private Sub DibujarCursorAux(ByVal G As Graphics, ByVal W As Single, ByVal H As Single)
        If Not m_CursorAuxVisible Then Exit Sub
        Dim Pluma As Pen = New Pen(Preferencias.ColorCursorSecd, 0.2F)
        Pluma.DashStyle = Preferencias.EstiloCursor
        Try
            Dim C As Integer = CInt(W * (m_CursorAuxFecha.Ticks - m_FechaInicial.Ticks) / (m_FechaFinal.Ticks - m_FechaInicial.Ticks))
            If (C < 0) Or (C > W) Then Exit Sub
            G.DrawLine(Pluma, C, 0, C, H)
        Catch Ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the RGB and replaces alpha with &amp;HB0 (176 of 255) so overlapping series remain
    ''' visible on screen; printing keeps the color unchanged.
    ''' </summary>
    Private Function GetColorTrans(ByVal Clr As Color, ImpresionEnabled As Boolean) As Color
        If ImpresionEnabled Then Return Clr
        Return Color.FromArgb(Clr.ToArgb() And &HFFFFFF Or &HB0000000)
    End Function
    ''' <summary>
    ''' Scales each channel to 3/4: (200,100,40) becomes (150,75,30), opaque for printing and with
    ''' alpha &amp;HD0 on screen.
    ''' </summary>
    Private Function GetColorOscuro(ByVal Clr As Color, ImpresionEnabled As Boolean) As Color
        Dim b As Single = 1.0F - Clr.GetBrightness() / 2
        Dim r As Integer = CInt(Clr.R * 3 / 4)
        Dim g As Integer = CInt(Clr.G * 3 / 4)
        Dim bl As Integer = CInt(Clr.B * 3 / 4)
        If ImpresionEnabled Then
            Return Color.FromArgb(r, g, bl)
        End If
        Return Color.FromArgb(r << 16 Or g << 8 Or bl Or &HD0000000)
    End Function
    ''' <summary>
    ''' Height of the event band; DibujarGrafico subtracts it from the plot height.
    ''' </summary>
    Private Function GetEventosHeight() As Integer
        If m_EventosVisibles Then Return 20 Else Return 0
    End Function
    ''' <summary>
    ''' Draws the event band: a light strip with shaded top lines, each event's icon centred
    ''' horizontally on its date if the date lies in the view and its ImageIndex is valid, and side
    ''' lines at both plot edges.
    ''' </summary>
    Private Sub DibujarEventos(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer)
        If Not EventosVisibles Then Exit Sub
        g.FillRectangle(New SolidBrush(Color.FromArgb(249, 250, 253)), 0, 3, W, 3 + 13)
        Dim Xpos As Integer
        g.DrawLine(New Pen(Color.FromArgb(230, 231, 239)), 0, 2, W, 2)
        g.DrawLine(New Pen(Color.FromArgb(209, 210, 222)), 1, 1, W - 1, 1)
        g.DrawLine(New Pen(Color.FromArgb(189, 190, 206)), 2, 0, W - 2, 0)
        If m_EventosImageList IsNot Nothing Then
            For Each Actual As Evento In m_Eventos
                If Actual.ImageIndex >= 0 And Actual.ImageIndex < m_EventosImageList.Images.Count Then
                    If (Actual.Fecha >= m_FechaInicial) AndAlso (Actual.Fecha <= m_FechaFinal) Then
                        ' X position of the event date within the band, as a fraction of the view
                        ' span times W; the icon is then shifted left by half its width.
                        Xpos = CInt((W * (Actual.Fecha.Ticks - m_FechaInicial.Ticks) / (m_FechaFinal.Ticks - m_FechaInicial.Ticks)))
                        If (Xpos >= 0 Or Xpos <= W) Then
                            Xpos = CInt(Xpos - m_EventosImageList.ImageSize.Width / 2)
                            Dim img As Image = m_EventosImageList.Images(Actual.ImageIndex)
                            g.DrawImage(img, Xpos, 3)
                        End If
                    End If
                End If
            Next
        End If
        g.DrawLine(New Pen(Color.FromArgb(181, 182, 200)), 0, 3, 0, H - 1)
        g.DrawLine(New Pen(Color.FromArgb(181, 182, 200)), W, 3, W, H - 1)
    End Sub
#End Region
#End Region
#Region "Manejador de Eventos del Mouse y Teclado"
    ''' <summary>
    ''' A double click on the time labels asks the host to change the date range.
    ''' </summary>
    Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
        If m_MousePosicion = EMousePlace.EscalaTiempo Then
            RaiseEvent OnCambiarFechas()
        End If
        MyBase.OnDoubleClick(e)
    End Sub
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        MyBase.OnClick(e)
    End Sub
    ''' <summary>
    ''' Wheel up zooms the analog axes in by one 1-2-5 step, wheel down out.
    ''' </summary>
    Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Delta > 0 Then
            ZoomMas()
        ElseIf e.Delta < 0 Then
            ZoomMenos()
        End If

    End Sub
    ''' <summary>
    ''' Inside the plot the selector gets the press first, so a click inside or on the edge of the
    ''' selector band never moves a cursor; otherwise the cursors may grab it. Anything not consumed
    ''' resets the pointer shape.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        CheckMousePosition(e)
        If m_MousePosicion = EMousePlace.Grafico Then
            Me.Focus()
            If SelectorMouseDown(e) Then Exit Sub
            If CursorMouseDown(e) Then Exit Sub
        End If
        If Me.Cursor IsNot Cursors.Default Then Me.Cursor = Cursors.Default
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>
    ''' Active drags are served first (selector, then principal, then auxiliary cursor), so a drag
    ''' continues even outside the plot; hover shapes are checked only over the plot.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        CheckMousePosition(e)
        If SelectorMouse(e) Then Exit Sub
        If CursorMove(e) Then Exit Sub
        If CursorAuxMove(e) Then Exit Sub
        If m_MousePosicion = EMousePlace.Grafico Then
            If SelectorMouseMove(e) Then Exit Sub
            If CursorMouseMove(e) Then Exit Sub
        End If
        If Me.Cursor IsNot Cursors.Default Then Me.Cursor = Cursors.Default
        MyBase.OnMouseMove(e)
    End Sub
    ''' <summary>
    ''' Any button release ends every selector and cursor drag.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        CheckMousePosition(e)
        SelectorMouseUp(e)
        CursorMouseUp(e)
        MyBase.OnMouseUp(e)
    End Sub
    ''' <summary>
    ''' Arrow keys move the cursor at the head of m_CursorActivo; Up/Down change the selected series
    ''' or zoom, with a repaint when handled; other keys go to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If CursorVisible AndAlso CursorKey(keyData) Then Return True
        If CursorAuxVisible AndAlso CursorAuxKey(keyData) Then Return True
        If TendenciaSelectKey(keyData) Then Refresh() : Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Classifies the pointer into one of the areas in a fixed priority, stores the area plus the
    ''' unit and modulo of an amplitude scale, selects a series when the table is clicked, clears
    ''' the selection on a left press in the plot, and maintains the event tooltip.
    ''' </summary>
    Private Sub CheckMousePosition(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim MP As EMousePlace = EMousePlace.None
        Dim US As String = Nothing
        Dim MS As Single = 0
        Dim Ev As Evento = Nothing
        Dim U As String = Nothing
        m_TablaSeleccionada = Nothing
        ' During any drag the pointer counts as being in the plot, wherever it is.
        If m_SelectorStatus <> ESelectorEstados.Nada OrElse m_CursorMoviendo OrElse m_CursorAuxMoviendo Then
            MP = EMousePlace.Grafico
        ElseIf e.X < m_Xmin AndAlso e.X >= 0 AndAlso e.Y >= m_Ymin AndAlso e.Y <= m_Ymax Then
            Dim X As Integer = CInt(m_Xmin)
            For Each Und As String In m_EjesY.Keys
                Dim EjeY As EjeY = CType(m_EjesY(Und), EjeY)
                X = CInt(X - EjeY.Width)
                If e.X > X Then
                    US = Und
                    MS = EjeY.Modulo
                    MP = EMousePlace.EscalaAmplitud
                    Exit For
                End If
            Next
        ElseIf m_TablaTendencias.RecInside(e.X, e.Y) AndAlso m_TablaVisible Then
            MP = EMousePlace.Referencia
            m_TablaSeleccionada = m_TablaTendencias
            TendenciaSelectMouse(e)
        ElseIf m_EventosVisibles AndAlso (e.X >= m_Xmin) AndAlso (e.X <= m_Xmax) _
            AndAlso (e.Y >= (m_Margen + m_Ymin / 2)) AndAlso (e.Y <= m_Ymin) Then
            MP = EMousePlace.Eventos
            If (m_EventosImageList IsNot Nothing) AndAlso (m_FechaFinal > m_FechaInicial) Then
                Dim EX As Integer = CInt(e.X - m_Xmin)
                Dim W As Single = (m_Xmax - m_Xmin)
                For Each Actual As Evento In m_Eventos
                    If (Actual.Fecha >= m_FechaInicial) AndAlso (Actual.Fecha <= m_FechaFinal) Then
                        Dim LocalX As Integer = CInt((W * (Actual.Fecha.Ticks - m_FechaInicial.Ticks)) / (m_FechaFinal.Ticks - m_FechaInicial.Ticks))
                        ' An event is under the pointer when its date's x lies within half an icon
                        ' width of the pointer.
                        If (Math.Abs(LocalX - EX) <= m_EventosImageList.ImageSize.Width / 2) Then Ev = Actual : Exit For
                    End If
                Next
            End If
        ElseIf e.X >= m_Xmin AndAlso e.X <= m_Xmax AndAlso e.Y > m_Ymax AndAlso e.Y <= Me.Height - m_Margen Then
            MP = EMousePlace.EscalaTiempo
        ElseIf e.X >= m_Xmin AndAlso e.X <= m_Xmax AndAlso e.Y >= m_Ymin AndAlso e.Y <= m_Ymax Then
            MP = EMousePlace.Grafico
            ' A left press on the plot clears the series selection before the selector or cursors
            ' act.
            If e.Button = MouseButtons.Left Then SeleccionarTendencia(-1)
        End If
        m_MousePosicion = MP
        m_MouseModSelected = MS
        m_MouseUndSelected = US
        If Ev IsNot Nothing Then m_EventoSeleccionado = Ev
        ' The tooltip is cleared off events and set only when none is showing, so moving directly
        ' from one event to another keeps the first text until the pointer leaves them.
        If Ev Is Nothing Then
            TT_Eventos.SetToolTip(Me, Nothing)
        ElseIf TT_Eventos.GetToolTip(Me) = Nothing AndAlso (m_EventoSeleccionado.Texto <> Nothing) Then
            TT_Eventos.SetToolTip(Me, m_EventoSeleccionado.Texto)
        End If
    End Sub
#End Region
#Region "Tablas"
    ''' <summary>
    ''' Recreates the series table at the new size; its visibility, texts and widths are filled
    ''' again by SetTablas on the next paint.
    ''' </summary>
    <DescriptionAttribute("Controla la cantidad de tendencias que se pueden mostrar en la tabla."), _
     CategoryAttribute("Tablas"), LocalizableAttribute(True)> _
    Public Property CantidadMaximaTendencias() As Integer
        Get
            Return m_CantidadMaximaTendencias
        End Get
        Set(ByVal Value As Integer)
            If m_CantidadMaximaTendencias = Value Then Exit Property
            m_CantidadMaximaTendencias = Value
            m_TablaTendencias = New Tabla(m_CantidadMaximaTendencias + 1, 6)
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    ''' <summary>
    ''' Turns both overlaid tables on or off and repaints; the tables' own hit rectangles stay in
    ''' place, which is why CheckMousePosition also checks this flag.
    ''' </summary>
    <DescriptionAttribute("Controla la visibilidad de las tablas."), _
     CategoryAttribute("Tablas"), LocalizableAttribute(True)> _
    Public Property TablasVisibles() As Boolean
        Get
            Return m_TablaVisible
        End Get
        Set(ByVal Value As Boolean)
            If m_TablaVisible = Value Then Exit Property
            m_TablaVisible = Value
            RaiseEvent OnTablasVisiblesChanged()
            RaiseEvent OnDiagramaChanged()
            Refresh()
        End Set
    End Property
    ''' <summary>
    ''' The table last under the pointer, or Nothing.
    ''' </summary>
    <DescriptionAttribute("Retorna la tabla seleccionada."), _
     CategoryAttribute("Tablas"), LocalizableAttribute(True)> _
    Public ReadOnly Property TablaSeleccionada() As Object
        Get
            Return m_TablaSeleccionada
        End Get
    End Property
    ''' <summary>
    ''' Rebuilds both tables from the current state: column visibility follows the cursors, header
    ''' and series rows get their texts and measured widths, and hidden or surplus rows are hidden.
    ''' It needs SetEjeY and DibujarCruces to have run earlier in the same paint.
    ''' </summary>
    Private Sub SetTablas(ByVal g As Graphics)
        Dim Fila As Integer = 1
        ' The principal cursor column needs the principal cursor, the auxiliary column the
        ' auxiliary one, and the difference column both.
        m_TablaTendencias.ColumnaVisible(3) = m_CursorVisible
        m_TablaTendencias.ColumnaVisible(4) = m_CursorAuxVisible
        m_TablaTendencias.ColumnaVisible(5) = m_CursorAuxVisible AndAlso m_CursorVisible
        m_TablaTendencias.Visible = m_Tendencias.Count > 0
        m_TablaTendencias.Titulo = StrTituloTendencias
        m_TablaTendencias.Texto(0, 0) = StrNombre
        ' Each header cell is measured as the wider of its own text and the table title, so every
        ' column is at least the title's width.
        m_TablaTendencias.Width(0, 0) = CInt(Math.Max(g.MeasureString(m_TablaTendencias.Texto(0, 0), Preferencias.Fuente).Width, g.MeasureString(m_TablaTendencias.Titulo, Preferencias.Fuente).Width))
        m_TablaTendencias.Texto(0, 1) = StrMinimo
        m_TablaTendencias.Width(0, 1) = CInt(Math.Max(g.MeasureString(m_TablaTendencias.Texto(0, 1), Preferencias.Fuente).Width, g.MeasureString(m_TablaTendencias.Titulo, Preferencias.Fuente).Width))
        m_TablaTendencias.Texto(0, 2) = StrMaximo
        m_TablaTendencias.Width(0, 2) = CInt(Math.Max(g.MeasureString(m_TablaTendencias.Texto(0, 2), Preferencias.Fuente).Width, g.MeasureString(m_TablaTendencias.Titulo, Preferencias.Fuente).Width))
        m_TablaTendencias.Texto(0, 3) = StrCursorPpal
        m_TablaTendencias.Width(0, 3) = CInt(Math.Max(g.MeasureString(m_TablaTendencias.Texto(0, 3), Preferencias.Fuente).Width, g.MeasureString(m_TablaTendencias.Titulo, Preferencias.Fuente).Width))
        m_TablaTendencias.Texto(0, 4) = StrCursorSecd
        m_TablaTendencias.Width(0, 4) = CInt(Math.Max(g.MeasureString(m_TablaTendencias.Texto(0, 4), Preferencias.Fuente).Width, g.MeasureString(m_TablaTendencias.Titulo, Preferencias.Fuente).Width))
        m_TablaTendencias.Texto(0, 5) = StrDif
        m_TablaTendencias.Width(0, 5) = CInt(Math.Max(g.MeasureString(m_TablaTendencias.Texto(0, 5), Preferencias.Fuente).Width, g.MeasureString(m_TablaTendencias.Titulo, Preferencias.Fuente).Width))
        ' Row c+1 shows collection item c; rows past the end of the collection, or for hidden
        ' series, are hidden.
        For c As Integer = 0 To m_CantidadMaximaTendencias - 1
            If c < m_Tendencias.Count Then
                Dim Tend As Tendencia = m_Tendencias(c)
                ' SetEjeY has created an axis for every series unit earlier in this paint, so this
                ' lookup finds one; its span sets the rounding quantum for the values.
                Dim Eje As EjeY = CType(m_EjesY(Tend.Unidad), EjeY)
                Dim Escala As Decimal = CDec(Eje.Max - Eje.Min)
                m_TablaTendencias.Texto(Fila, 0) = Tend.Nombre
                m_TablaTendencias.Width(Fila, 0) = CInt(g.MeasureString(m_TablaTendencias.Texto(Fila, 0), Preferencias.Fuente).Width + 2 + Preferencias.Fuente.Height)
                If Tend IsNot Nothing AndAlso Tend.Visible Then
                    If Tend.CurvaValida Then
                        ' Extremes in display units, rounded to 4 digits relative to the axis
                        ' span; series without a valid curve show dashes.
                        m_TablaTendencias.Texto(Fila, 1) = ValorToString(Tend.Minimo * Tend.KUnidad, Escala * Tend.KUnidad, 4, Tend.Digital) & " " & Tend.Unidad
                        m_TablaTendencias.Texto(Fila, 2) = ValorToString(Tend.Maximo * Tend.KUnidad, Escala * Tend.KUnidad, 4, Tend.Digital) & " " & Tend.Unidad
                    Else
                        m_TablaTendencias.Texto(Fila, 1) = " --- " & Tend.Unidad
                        m_TablaTendencias.Texto(Fila, 2) = " --- " & Tend.Unidad
                    End If
                    m_TablaTendencias.Width(Fila, 1) = CInt(g.MeasureString(m_TablaTendencias.Texto(Fila, 1), Preferencias.Fuente).Width)
                    m_TablaTendencias.Width(Fila, 2) = CInt(g.MeasureString(m_TablaTendencias.Texto(Fila, 2), Preferencias.Fuente).Width)
                    If Not Tend.m_CursorInvalido Then
                        ' Cursor readings come from DibujarCruces and are wrapped into the unit's
                        ' modulo range by EjeYToString; invalid readings show dashes.
                        m_TablaTendencias.Texto(Fila, 3) = EjeYToString(Tend.m_CursorValor * Tend.KUnidad, Eje.Modulo * Tend.KUnidad, Escala * Tend.KUnidad, 4, Tend.Digital) & " " & Tend.Unidad
                    Else
                        m_TablaTendencias.Texto(Fila, 3) = " --- " & Tend.Unidad
                    End If
                    If Not Tend.m_CursorAuxInvalido Then
                        m_TablaTendencias.Texto(Fila, 4) = EjeYToString(Tend.m_CursorAuxValor * Tend.KUnidad, Eje.Modulo * Tend.KUnidad, Escala * Tend.KUnidad, 4, Tend.Digital) & " " & Tend.Unidad
                    Else
                        m_TablaTendencias.Texto(Fila, 4) = " --- " & Tend.Unidad
                    End If
                    If Not Tend.m_CursorInvalido AndAlso Not Tend.m_CursorAuxInvalido Then
                        ' The principal minus auxiliary difference uses 6 digits so small
                        ' differences stay visible.
                        m_TablaTendencias.Texto(Fila, 5) = EjeYToString((Tend.m_CursorValor - Tend.m_CursorAuxValor) * Tend.KUnidad, Eje.Modulo * Tend.KUnidad, Escala * Tend.KUnidad, 6, Tend.Digital) & " " & Tend.Unidad
                    Else
                        m_TablaTendencias.Texto(Fila, 5) = " --- " & Tend.Unidad
                    End If
                    m_TablaTendencias.Width(Fila, 3) = CInt(g.MeasureString(m_TablaTendencias.Texto(Fila, 3), Preferencias.Fuente).Width)
                    m_TablaTendencias.Width(Fila, 4) = CInt(g.MeasureString(m_TablaTendencias.Texto(Fila, 4), Preferencias.Fuente).Width)
                    m_TablaTendencias.Width(Fila, 5) = CInt(g.MeasureString(m_TablaTendencias.Texto(Fila, 5), Preferencias.Fuente).Width)
                    m_TablaTendencias.ColorIdx(Fila) = Tend.m_ColorIdx
                    m_TablaTendencias.FilaVisible(Fila) = True
                Else
                    m_TablaTendencias.FilaVisible(Fila) = False
                End If
            Else
                m_TablaTendencias.FilaVisible(Fila) = False
            End If
            Fila += 1
        Next
        ' Row pitch stored for click mapping; it matches the Hf + 3 that DibujarTablas draws with.
        m_TablaTendencias.AltoFila = CInt(g.MeasureString("0", Preferencias.Fuente).Height + 3)
        ' The cursor table appears when either cursor is visible, with one row per visible cursor.
        m_TablaCursores.Visible = m_CursorVisible OrElse m_CursorAuxVisible
        m_TablaCursores.FilaVisible(0) = m_CursorVisible
        m_TablaCursores.FilaVisible(1) = m_CursorAuxVisible
        m_TablaCursores.ColorIdx(0) = -1
        m_TablaCursores.ColorIdx(1) = -1
        m_TablaCursores.Titulo = m_StrTituloTablaCursores
        m_TablaCursores.Texto(0, 0) = StrPrincipal
        m_TablaCursores.Texto(1, 0) = StrSecundario
        m_TablaCursores.Texto(0, 1) = FechaCursorToString(m_CursorFecha)
        m_TablaCursores.Texto(1, 1) = FechaCursorToString(m_CursorAuxFecha)
        m_TablaCursores.Width(0, 0) = CInt(g.MeasureString(m_TablaCursores.Texto(0, 0), Preferencias.Fuente).Width)
        m_TablaCursores.Width(1, 0) = CInt(g.MeasureString(m_TablaCursores.Texto(1, 0), Preferencias.Fuente).Width)
        m_TablaCursores.Width(0, 1) = CInt(g.MeasureString(m_TablaCursores.Texto(0, 1), Preferencias.Fuente).Width)
        m_TablaCursores.Width(1, 1) = CInt(g.MeasureString(m_TablaCursores.Texto(1, 1), Preferencias.Fuente).Width)
        m_TablaCursores.AltoFila = CInt(g.MeasureString("0", Preferencias.Fuente).Height)
    End Sub
#End Region
#Region "Selector"
    ''' <summary>
    ''' Showing the selector resets it to the first division of the view; both showing and hiding
    ''' repaint and raise OnSelectorMoved with the current dates.
    ''' </summary>
    <DescriptionAttribute("Controla la visibilidad del selector."), _
     CategoryAttribute("Selector"), LocalizableAttribute(True)> _
    Public Property SelectorVisible() As Boolean
        Get
            Return m_SelectorVisible
        End Get
        Set(ByVal Value As Boolean)
            If Value = m_SelectorVisible Then Exit Property
            m_SelectorVisible = Value
            If m_SelectorVisible Then
                m_SelectorFecha1 = m_FechaInicial
                ' Example: a one-hour view with 10 divisions selects its first 6 minutes.
                m_SelectorFecha2 = m_FechaInicial.AddTicks(CLng((m_FechaFinal.Ticks - m_FechaInicial.Ticks) / Preferencias.TrdDivisionesX))
            End If
            ActualizarRegion(GetXFromFecha(m_SelectorFecha1), GetXFromFecha(m_SelectorFecha2))
            RaiseEvent OnSelectorVisibleChanged()
            RaiseEvent OnDiagramaChanged()
            RaiseEvent OnSelectorMoved(m_SelectorFecha1, m_SelectorFecha2)
        End Set
    End Property
    <DescriptionAttribute("Retorna la fecha inferior del selector."), _
     CategoryAttribute("Selector"), LocalizableAttribute(True)> _
    Public ReadOnly Property SelectorFecha1() As Date
        Get
            Return m_SelectorFecha1
        End Get
    End Property
    <DescriptionAttribute("Retorna la fecha superior del selector."), _
     CategoryAttribute("Selector"), LocalizableAttribute(True)> _
    Public ReadOnly Property SelectorFecha2() As Date
        Get
            Return m_SelectorFecha2
        End Get
    End Property
    ''' <summary>
    ''' Places the selector, keeping its width while shifting it back inside the view and trimming
    ''' it if wider than the view; an empty or reversed range is ignored. Repaint and
    ''' OnSelectorMoved happen only when visible and changed.
    ''' </summary>
    Public Sub SetSelectorFechas(ByVal Fecha1 As Date, ByVal Fecha2 As Date)
        If Fecha1 >= Fecha2 Then Exit Sub
        ' Example: view 10:00-11:00, request 09:50-10:10 becomes 10:00-10:20.
        If Fecha1 < m_FechaInicial Then
            Fecha2 = m_FechaInicial.Add(Fecha2.Subtract(Fecha1))
            Fecha1 = m_FechaInicial
            If Fecha2 > m_FechaFinal Then
                Fecha2 = m_FechaFinal
            End If
        End If
        If Fecha2 > m_FechaFinal Then
            Fecha1 = m_FechaFinal.Subtract(Fecha2.Subtract(Fecha1))
            Fecha2 = m_FechaFinal
            If Fecha1 < m_FechaInicial Then
                Fecha1 = m_FechaInicial
            End If
        End If
        If m_SelectorFecha1 <> Fecha1 Or m_SelectorFecha2 <> Fecha2 Then
            If m_SelectorVisible Then
                Dim X1 As Integer = GetXFromFecha(m_SelectorFecha1)
                Dim X2 As Integer = GetXFromFecha(m_SelectorFecha2)
                m_SelectorFecha1 = Fecha1
                m_SelectorFecha2 = Fecha2
                Dim X3 As Integer = GetXFromFecha(m_SelectorFecha1)
                Dim X4 As Integer = GetXFromFecha(m_SelectorFecha2)
                ActualizarRegion(X1, X3, X2, X4)
                RaiseEvent OnSelectorMoved(m_SelectorFecha1, m_SelectorFecha2)
            Else
                m_SelectorFecha1 = Fecha1
                m_SelectorFecha2 = Fecha2
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves the left edge while keeping it at least 5 px left of the right edge and not before the
    ''' view start; raises OnSelectorMoved only on a real change.
    ''' </summary>
    Private Sub SetSelectorFecha1(ByVal Fecha1 As Date)
        Dim X As Integer = GetXFromFecha(Fecha1)
        Dim X2 As Integer = GetXFromFecha(m_SelectorFecha2)
        ' Example: right edge at x 300 and a requested left edge at 298 puts the left edge at the
        ' date under x 295.
        If X2 - X < 5 Then Fecha1 = GetFechaFromX(X2 - 5)
        If Fecha1 < m_FechaInicial Then Fecha1 = m_FechaInicial
        If m_SelectorFecha1 <> Fecha1 Then
            Dim X1 As Integer = GetXFromFecha(m_SelectorFecha1)
            m_SelectorFecha1 = Fecha1
            Dim X3 As Integer = GetXFromFecha(m_SelectorFecha1)
            ActualizarRegion(X1, X3)
            RaiseEvent OnSelectorMoved(m_SelectorFecha1, m_SelectorFecha2)
        End If
    End Sub
    ''' <summary>
    ''' Mirror of SetSelectorFecha1: keeps the right edge at least 5 px right of the left edge and
    ''' not after the view end.
    ''' </summary>
    Private Sub SetSelectorFecha2(ByVal Fecha2 As Date)
        Dim X As Integer = GetXFromFecha(m_SelectorFecha1)
        Dim X2 As Integer = GetXFromFecha(Fecha2)
        If X2 - X < 5 Then Fecha2 = GetFechaFromX(X + 5)
        If Fecha2 > m_FechaFinal Then Fecha2 = m_FechaFinal
        If m_SelectorFecha2 <> Fecha2 Then
            Dim X1 As Integer = GetXFromFecha(m_SelectorFecha2)
            m_SelectorFecha2 = Fecha2
            Dim X3 As Integer = GetXFromFecha(m_SelectorFecha2)
            ActualizarRegion(X1, X3)
            RaiseEvent OnSelectorMoved(m_SelectorFecha1, m_SelectorFecha2)
        End If
    End Sub
    ''' <summary>
    ''' Starts a selector drag when the press is in the plot: within 3 px of the left edge drags
    ''' that edge, else within 3 px of the right edge drags it, else strictly between the edges
    ''' moves the band. Returns True when it takes the press.
    ''' </summary>
    Private Function SelectorMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        If Not m_SelectorVisible Then Return False
        If m_SelectorStatus <> ESelectorEstados.Nada Then Return False
        If e.X < m_Xmin Or e.X > m_Xmax Or e.Y < m_Ymin Or e.Y > m_Ymax Then Return False
        Dim X1 As Integer = GetXFromFecha(m_SelectorFecha1)
        Dim X2 As Integer = GetXFromFecha(m_SelectorFecha2)
        If Math.Abs(e.X - X1) < 3 Then
            m_SelectorStatus = ESelectorEstados.ModificandoFecha1
            Return True
        ElseIf Math.Abs(e.X - X2) < 3 Then
            m_SelectorStatus = ESelectorEstados.ModificandoFecha2
            Return True
        ElseIf e.X > X1 And e.X < X2 Then
            ' MD1 is positive and MD2 negative; subtracting them from later pointer dates rebuilds
            ' both edges at the same distances from the pointer.
            Dim F As Date = GetFechaFromX(e.X)
            m_SelectorMD1 = F.Subtract(m_SelectorFecha1)
            m_SelectorMD2 = F.Subtract(m_SelectorFecha2)
            m_SelectorStatus = ESelectorEstados.Moviendo
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Applies an active drag to the pointer's date; returns True for every active drag state even
    ''' if nothing changed, so the other mouse-move handlers do not run.
    ''' </summary>
    Private Function SelectorMouse(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        If Not m_SelectorVisible Then Return False
        Dim F1 As Date
        If m_SelectorStatus = ESelectorEstados.Nada Then Return False
        If m_SelectorStatus = ESelectorEstados.ModificandoFecha1 Then
            SetSelectorFecha1(GetFechaFromX(e.X))
        ElseIf m_SelectorStatus = ESelectorEstados.ModificandoFecha2 Then
            SetSelectorFecha2(GetFechaFromX(e.X))
        ElseIf m_SelectorStatus = ESelectorEstados.Moviendo Then
            F1 = GetFechaFromX(e.X)
            SetSelectorFechas(F1.Subtract(m_SelectorMD1), F1.Subtract(m_SelectorMD2))
        End If
        Return True
    End Function
    ''' <summary>
    ''' Hover feedback matching SelectorMouseDown: a split cursor near an edge, a move cursor inside
    ''' the band.
    ''' </summary>
    Private Function SelectorMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        If Not m_SelectorVisible Then Return False
        If m_SelectorStatus <> ESelectorEstados.Nada Then Return False
        If e.X < m_Xmin Or e.X > m_Xmax Or e.Y < m_Ymin Or e.Y > m_Ymax Then Return False
        Dim X1 As Integer = GetXFromFecha(m_SelectorFecha1)
        Dim X2 As Integer = GetXFromFecha(m_SelectorFecha2)
        If Math.Abs(e.X - X1) < 3 Then
            Me.Cursor = Cursors.VSplit
            Return True
        ElseIf Math.Abs(e.X - X2) < 3 Then
            Me.Cursor = Cursors.VSplit
            Return True
        ElseIf e.X > X1 And e.X < X2 Then
            Me.Cursor = Cursors.SizeAll
            Return True
        End If
        Return False
    End Function
    Private Sub SelectorMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        m_SelectorStatus = ESelectorEstados.Nada
    End Sub
#End Region
#Region "Cursor"
#Region "Cursor Principal"
    ''' <summary>
    ''' Showing the cursor moves it to the middle of the view if its date lies outside; any toggle
    ''' ends a drag, repaints and raises the visibility, diagram and date events.
    ''' </summary>
    <DescriptionAttribute("Controla la visibilidad del Cursor Principal."), _
     CategoryAttribute("Cursor")> _
    Public Property CursorVisible() As Boolean
        Get
            Return m_CursorVisible
        End Get
        Set(ByVal Value As Boolean)
            If Value = m_CursorVisible Then Exit Property
            m_CursorVisible = Value
            If m_CursorVisible Then
                ' Midpoint of the view, computed from the halves of both tick counts.
                If (m_CursorFecha < m_FechaInicial) OrElse (m_CursorFecha > m_FechaFinal) Then _
                    m_CursorFecha = New Date(CLng(((m_FechaInicial.Ticks / 2) + (m_FechaFinal.Ticks / 2))))
            End If
            m_CursorMoviendo = False
            ActualizarRegion(GetXFromFecha(m_CursorFecha))
            RaiseEvent OnCursorVisibleChanged()
            RaiseEvent OnDiagramaChanged()
            RaiseEvent OnCursorFechaChanged(m_CursorFecha)
        End Set
    End Property
    ''' <summary>
    ''' Clamps the date to the current view and ignores an unchanged value; a change repaints and
    ''' raises OnCursorFechaChanged, then OnDiagramaChanged.
    ''' </summary>
    <DescriptionAttribute("Controla la fecha a la cual está ubicado el Cursor Principal."), _
     CategoryAttribute("Cursor")> _
    Public Property CursorFecha() As Date
        Get
            Return m_CursorFecha
        End Get
        Set(ByVal Value As Date)
            If Value < m_FechaInicial Then Value = m_FechaInicial
            If Value > m_FechaFinal Then Value = m_FechaFinal
            If Value = m_CursorFecha Then Exit Property
            Dim X1 As Integer = GetXFromFecha(m_CursorFecha)
            m_CursorFecha = Value
            Dim X2 As Integer = GetXFromFecha(m_CursorFecha)
            ActualizarRegiones(X1, X2)
            RaiseEvent OnCursorFechaChanged(m_CursorFecha)
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property

    ''' <summary>
    ''' Moves the principal cursor to the pointer's date while the left button drags it.
    ''' </summary>
    Private Function CursorMove(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        If Not m_CursorVisible Then Return False
        If Not m_CursorMoviendo Then Return False
        If e.Button <> MouseButtons.Left Then Return False

        CursorFecha = GetFechaFromX(e.X)

        Return True
    End Function
    ''' <summary>
    ''' Arrow keys step the principal cursor when it heads m_CursorActivo: plain by a fifth of a
    ''' division, Ctrl by a tenth of that, Alt by a hundredth. A one-hour view with 10 divisions
    ''' gives 72 s, 7.2 s and 0.72 s.
    ''' </summary>
    Private Function CursorKey(ByVal KeyData As Keys) As Boolean
        If m_CursorActivo(0) <> TipoDeCursor.Principal Then Return False
        Dim DF1 As Single
        DF1 = CSng((m_FechaFinal.Ticks - m_FechaInicial.Ticks) / 5 / Preferencias.TrdDivisionesX)
        Dim DF2 As Single = DF1 / 10
        Dim DF3 As Single = DF2 / 10
        If KeyData = Keys.Left Then
            CursorFecha = m_CursorFecha.AddTicks(CLng(-DF1))
            Return True
        ElseIf KeyData = Keys.Right Then
            CursorFecha = m_CursorFecha.AddTicks(CLng(DF1))
            Return True
        ElseIf KeyData = (Keys.Control Or Keys.Left) Then
            CursorFecha = m_CursorFecha.AddTicks(CLng(-DF2))
            Return True
        ElseIf KeyData = (Keys.Control Or Keys.Right) Then
            CursorFecha = m_CursorFecha.AddTicks(CLng(DF2))
            Return True
        ElseIf KeyData = (Keys.Alt Or Keys.Left) Then
            CursorFecha = m_CursorFecha.AddTicks(CLng(-DF3))
            Return True
        ElseIf KeyData = (Keys.Alt Or Keys.Right) Then
            CursorFecha = m_CursorFecha.AddTicks(CLng(DF3))
            Return True
        End If
        Return False
    End Function
#End Region
#Region "Cursor Auxiliar"
    ''' <summary>
    ''' Same rules as CursorVisible for the auxiliary cursor.
    ''' </summary>
    <DescriptionAttribute("Controla la visibilidad del Cursor Auxiliar."), _
     CategoryAttribute("Cursor")> _
    Public Property CursorAuxVisible() As Boolean
        Get
            Return m_CursorAuxVisible
        End Get
        Set(ByVal Value As Boolean)
            If Value = m_CursorAuxVisible Then Exit Property
            m_CursorAuxVisible = Value
            If m_CursorAuxVisible Then
                If (m_CursorAuxFecha < m_FechaInicial) OrElse (m_CursorAuxFecha > m_FechaFinal) Then _
                    m_CursorAuxFecha = New Date(CLng(((m_FechaInicial.Ticks / 2) + (m_FechaFinal.Ticks / 2))))
            End If
            m_CursorAuxMoviendo = False
            ActualizarRegion(GetXFromFecha(m_CursorAuxFecha))
            RaiseEvent OnCursorAuxVisibleChanged()
            RaiseEvent OnDiagramaChanged()
            RaiseEvent OnCursorAuxFechaChanged(m_CursorAuxFecha)
        End Set
    End Property
    ''' <summary>
    ''' Same rules as CursorFecha for the auxiliary cursor.
    ''' </summary>
    <DescriptionAttribute("Controla la fecha a la cual está ubicado el Cursor Auxiliar."), _
     CategoryAttribute("Cursor")> _
    Public Property CursorAuxFecha() As Date
        Get
            Return m_CursorAuxFecha
        End Get
        Set(ByVal Value As Date)
            If Value < m_FechaInicial Then Value = m_FechaInicial
            If Value > m_FechaFinal Then Value = m_FechaFinal
            If Value = m_CursorAuxFecha Then Exit Property
            Dim X1 As Integer = GetXFromFecha(m_CursorAuxFecha)
            m_CursorAuxFecha = Value
            Dim X2 As Integer = GetXFromFecha(m_CursorAuxFecha)
            ActualizarRegiones(X1, X2)
            RaiseEvent OnCursorAuxFechaChanged(m_CursorAuxFecha)
            RaiseEvent OnDiagramaChanged()
        End Set
    End Property
    ''' <summary>
    ''' Moves the auxiliary cursor to the pointer's date while the left button drags it.
    ''' </summary>
    Private Function CursorAuxMove(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        If Not m_CursorAuxVisible Then Return False
        If Not m_CursorAuxMoviendo Then Return False
        If e.Button <> MouseButtons.Left Then Return False
        CursorAuxFecha = GetFechaFromX(e.X)
        Return True
    End Function
    ''' <summary>
    ''' Same steps as CursorKey, for the auxiliary cursor when it heads m_CursorActivo.
    ''' </summary>
    Private Function CursorAuxKey(ByVal KeyData As Keys) As Boolean
        If m_CursorActivo(0) <> TipoDeCursor.Auxiliar Then Return False
        Dim DF1 As Single
        DF1 = CSng((m_FechaFinal.Ticks - m_FechaInicial.Ticks) / 5 / Preferencias.TrdDivisionesX)
        Dim DF2 As Single = DF1 / 10
        Dim DF3 As Single = DF2 / 10
        If KeyData = Keys.Left Then
            CursorAuxFecha = m_CursorAuxFecha.AddTicks(CLng(-DF1))
            Return True
        ElseIf KeyData = Keys.Right Then
            CursorAuxFecha = m_CursorAuxFecha.AddTicks(CLng(DF1))
            Return True
        ElseIf KeyData = (Keys.Control Or Keys.Left) Then
            CursorAuxFecha = m_CursorAuxFecha.AddTicks(CLng(-DF2))
            Return True
        ElseIf KeyData = (Keys.Control Or Keys.Right) Then
            CursorAuxFecha = m_CursorAuxFecha.AddTicks(CLng(DF2))
            Return True
        ElseIf KeyData = (Keys.Alt Or Keys.Left) Then
            CursorAuxFecha = m_CursorAuxFecha.AddTicks(CLng(-DF3))
            Return True
        ElseIf KeyData = (Keys.Alt Or Keys.Right) Then
            CursorAuxFecha = m_CursorAuxFecha.AddTicks(CLng(DF3))
            Return True
        End If
        Return False
    End Function
#End Region
    ''' <summary>
    ''' First visible cursor in priority order, or None when neither is visible.
    ''' </summary>
    Private ReadOnly Property CursorActivo() As TipoDeCursor
        Get
            For Each Cursor As TipoDeCursor In m_CursorActivo
                Select Case Cursor
                    Case TipoDeCursor.Principal
                        If m_CursorVisible Then Return TipoDeCursor.Principal
                    Case TipoDeCursor.Auxiliar
                        If m_CursorAuxVisible Then Return TipoDeCursor.Auxiliar
                End Select
            Next
            Return TipoDeCursor.None
        End Get
    End Property
    ''' <summary>
    ''' With no button held, shows a split pointer within 2 px of a visible cursor line, checking
    ''' the principal cursor first.
    ''' </summary>
    Private Function CursorMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        If e.Button <> MouseButtons.None Then Return False
        If e.Y < m_Ymin Or e.Y > m_Ymax Then Return False
        If m_CursorVisible Then
            Dim X As Integer = GetXFromFecha(m_CursorFecha)
            If Math.Abs(e.X - X) < 2 Then
                Me.Cursor = Cursors.VSplit
                Return True
            End If
        End If
        If m_CursorAuxVisible Then
            Dim X As Integer = GetXFromFecha(m_CursorAuxFecha)
            If Math.Abs(e.X - X) < 2 Then
                Me.Cursor = Cursors.VSplit
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' A left press within 2 px of a cursor line grabs that cursor (principal first) and makes it
    ''' head the priority list; a press elsewhere in the plot moves the highest-priority visible
    ''' cursor to the pointer and starts dragging it.
    ''' </summary>
    Private Function CursorMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        If e.Button <> MouseButtons.Left Then Return False
        If e.Y < m_Ymin Or e.Y > m_Ymax Then Return False
        If m_CursorVisible Then
            Dim X As Integer = GetXFromFecha(m_CursorFecha)
            If Math.Abs(e.X - X) < 2 Then
                Me.Cursor = Cursors.VSplit
                m_CursorMoviendo = True
                CursorFecha = GetFechaFromX(e.X)
                m_CursorActivo(0) = TipoDeCursor.Principal
                m_CursorActivo(1) = TipoDeCursor.Auxiliar
                Return True
            End If
        End If
        If m_CursorAuxVisible Then
            Dim X As Integer = GetXFromFecha(m_CursorAuxFecha)
            If Math.Abs(e.X - X) < 2 Then
                Me.Cursor = Cursors.VSplit
                m_CursorAuxMoviendo = True
                CursorAuxFecha = GetFechaFromX(e.X)
                m_CursorActivo(0) = TipoDeCursor.Auxiliar
                m_CursorActivo(1) = TipoDeCursor.Principal
                Return True
            End If
        End If
        ' Fallback jump: the cursor last grabbed is moved to the click, so repeated clicks keep
        ' moving the same cursor.
        If (m_CursorVisible And CursorActivo = TipoDeCursor.Principal) Then
            Me.Cursor = Cursors.VSplit
            m_CursorMoviendo = True
            CursorFecha = GetFechaFromX(e.X)
            Return True
        End If
        If (m_CursorAuxVisible And CursorActivo = TipoDeCursor.Auxiliar) Then
            Me.Cursor = Cursors.VSplit
            m_CursorAuxMoviendo = True
            CursorAuxFecha = GetFechaFromX(e.X)
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' Ends both cursor drags.
    ''' </summary>
    Private Sub CursorMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        m_CursorMoviendo = False
        m_CursorAuxMoviendo = False
    End Sub
#End Region
#Region "Tendencias"
#Region "Clase Tendencia"
    ''' <summary>
    ''' One plotted series: parallel arrays of values and dates, display settings, and fields
    ''' written by the drawing code (cursor readings, their validity, screen points).
    ''' </summary>
    Public Class Tendencia
        ''' <summary>
        ''' Nombre para ser mostrado en la tabla contenedora
        ''' </summary>
        Private m_Nombre As String
        ''' <summary>
        ''' Unidad de la tendencia
        ''' </summary>
        Private m_Unidad As String
        ''' <summary>
        ''' Unidad Módulo
        ''' </summary>
        Private m_UnidadMod As Single
        ''' <summary>
        ''' Factor from stored values to display units; scales, labels and table values are
        ''' multiplied by it.
        ''' </summary>
        Private m_KUnidad As Single = 1
        Private m_Visible As Boolean = True
        Private m_Digital As Boolean = False
        ''' <summary>
        ''' Parallel arrays; the drawing code expects equal lengths and dates in ascending order.
        ''' </summary>
        Private m_Puntos() As Single
        Private m_Fechas() As Date
        Private m_Maximo As Single
        Private m_Minimo As Single
        ''' <summary>
        ''' Fixed range applied by AjustarRango, independent of the data.
        ''' </summary>
        Private m_RangoMaximo As Single
        Private m_RangoMinimo As Single
        Private m_FechaDelMaximo As Date
        Private m_FechaDelMinimo As Date
        ''' <summary>
        ''' Longest sample gap drawn as a connected line; zero until set by the caller or defaulted
        ''' to ten pixels of time by DibujarCruces.
        ''' </summary>
        Private m_TiempoInvalido As TimeSpan = New TimeSpan()
        ''' <summary>
        ''' Index into Preferencias.ColorCurvas; -1 until assigned.
        ''' </summary>
        Friend m_ColorIdx As Integer = -1
        Friend m_SetEje As Boolean = False
        Friend m_CursorAuxInvalido As Boolean = False
        Friend m_CursorInvalido As Boolean = False
        ''' <summary>
        ''' Cursor readings and control-pixel positions written by DibujarCruces and read by
        ''' SetTablas.
        ''' </summary>
        Friend m_CursorAuxValor As Single
        Friend m_CursorAuxX As Single
        Friend m_CursorAuxY As Single
        Friend m_CursorValor As Single
        Friend m_CursorX As Single
        Friend m_CursorY As Single

        Public Property Nombre() As String
            Get
                Return m_Nombre
            End Get
            Set(ByVal Value As String)
                m_Nombre = Value
            End Set
        End Property
        Public Property Unidad() As String
            Get
                Return m_Unidad
            End Get
            Set(ByVal Value As String)
                If m_Unidad = Value Then Exit Property
                m_Unidad = Value
            End Set
        End Property
        Public Property UnidadModulo() As Single
            Get
                Return m_UnidadMod
            End Get
            Set(ByVal value As Single)
                m_UnidadMod = value
            End Set
        End Property
        Public Property KUnidad() As Single
            Get
                Return m_KUnidad
            End Get
            Set(ByVal Value As Single)
                If m_KUnidad = Value Then Exit Property
                m_KUnidad = Value
            End Set
        End Property
        Public Property Visible() As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal Value As Boolean)
                If m_Visible = Value Then Exit Property
                m_Visible = Value
            End Set
        End Property
        Public Property Digital() As Boolean
            Get
                Return m_Digital
            End Get
            Set(ByVal Value As Boolean)
                If m_Digital = Value Then Exit Property
                m_Digital = Value

            End Set
        End Property
        ''' <summary>
        ''' Keeps the passed arrays themselves, not copies, and recomputes the extremes and their
        ''' dates when the curve is valid. For an invalid curve the previous extremes are kept.
        ''' </summary>
        Public Sub SetCurva(ByVal Puntos() As Single, ByVal Fechas() As Date)
            m_Puntos = Puntos
            m_Fechas = Fechas
            If CurvaValida Then
                m_Maximo = Single.MinValue
                m_Minimo = Single.MaxValue
                For i As Integer = 0 To m_Puntos.Length - 1
                    ' Strict comparisons keep the first sample at which the maximum or minimum
                    ' occurs.
                    If m_Maximo < m_Puntos(i) Then
                        m_Maximo = m_Puntos(i)
                        m_FechaDelMaximo = m_Fechas(i)
                    End If
                    If m_Minimo > m_Puntos(i) Then
                        m_Minimo = m_Puntos(i)
                        m_FechaDelMinimo = m_Fechas(i)
                    End If
                Next
            End If
        End Sub
        Public ReadOnly Property Fechas() As Date()
            Get
                Return m_Fechas
            End Get
        End Property
        Public ReadOnly Property Puntos() As Single()
            Get
                Return m_Puntos
            End Get
        End Property
        Public ReadOnly Property Maximo() As Single
            Get
                Return m_Maximo
            End Get
        End Property
        Public ReadOnly Property Minimo() As Single
            Get
                Return m_Minimo
            End Get
        End Property
        ''' <summary>
        ''' Used by AjustarRango as this series' wanted upper axis bound.
        ''' </summary>
        Public Property RangoMaximo() As Single
            Get
                Return m_RangoMaximo
            End Get
            Set(ByVal Value As Single)
                m_RangoMaximo = Value
            End Set
        End Property
        Public Property RangoMinimo() As Single
            Get
                Return m_RangoMinimo
            End Get
            Set(ByVal Value As Single)
                m_RangoMinimo = Value
            End Set
        End Property
        Public ReadOnly Property FechaDelMaximo() As Date
            Get
                Return m_FechaDelMaximo
            End Get
        End Property
        Public ReadOnly Property FechaDelMinimo() As Date
            Get
                Return m_FechaDelMinimo
            End Get
        End Property
        Public Property TiempoInvalido() As TimeSpan
            Get
                Return m_TiempoInvalido
            End Get
            Set(ByVal Value As TimeSpan)
                If CType(m_TiempoInvalido, TimeSpan).Ticks = CType(Value, TimeSpan).Ticks Then Exit Property
                m_TiempoInvalido = Value
            End Set
        End Property
        ''' <summary>
        ''' True only when both arrays exist, are non-empty and have equal lengths.
        ''' </summary>
        Public ReadOnly Property CurvaValida() As Boolean
            Get
                If m_Puntos Is Nothing Then Return False
                If m_Fechas Is Nothing Then Return False
                If m_Puntos.Length <= 0 Then Return False
                If m_Fechas.Length <= 0 Then Return False
                If m_Puntos.Length <> m_Fechas.Length Then Return False
                Return True
            End Get
        End Property

    End Class
    ''' <summary>
    ''' Typed CollectionBase of Tendencia; the validation hooks reject any other value, Nothing
    ''' included, with an ArgumentException.
    ''' </summary>
    Public Class ColeccionDeTendencias
        Inherits CollectionBase
        Public Sub New()
        End Sub
        Default Public Property Item(ByVal index As Integer) As Tendencia
            Get
                Return CType(MyBase.List.Item(index), Tendencia)
            End Get
            Set(ByVal value As Tendencia)
                MyBase.List.Item(index) = value
            End Set
        End Property
        Public Function Add(ByVal value As Tendencia) As Integer
            Return MyBase.List.Add(value)
        End Function
        ''' <summary>
        ''' Retorna el indice de la tendencia indicada.
        ''' </summary>
        Public Shadows Function IndexOf(ByVal value As Tendencia) As Integer
            Return MyBase.List.IndexOf(value)
        End Function
        ''' <summary>
        ''' Inserta la tendencia indicada en el indice mencionado.
        ''' </summary>
        ''' <param name="index">indice de inserción.</param>
        ''' <param name="value">Tendencia a insertar.</param>
        Public Sub Insert(ByVal index As Integer, ByVal value As Tendencia)
            MyBase.List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' Remueve la tendencia indicada.
        ''' </summary>
        ''' <param name="value">Tendencia a remover.</param>
        Public Shadows Sub Remove(ByVal value As Tendencia)
            MyBase.List.Remove(value)
        End Sub
        ''' <summary>
        ''' Indica si la tendencia indicada esta en la coleccion.
        ''' </summary>
        ''' <param name="value">Indica la tendencia.</param>
        ''' <returns>Si esta en la coleccion o no.</returns>
        Public Shadows Function Contains(ByVal value As Tendencia) As Boolean
            Return MyBase.List.Contains(value)
        End Function
        ''' <summary>
        ''' CollectionBase calls these before changing the list, so a rejected value leaves it
        ''' unchanged.
        ''' </summary>
        Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
            If Not (TypeOf value Is Tendencia) Then
                Throw New System.ArgumentException("value must be of type " & _
                  "Tendencia.", "value")
            End If
        End Sub
        Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
            If Not (TypeOf value Is Tendencia) Then
                Throw New System.ArgumentException("value must be of type " & _
                  "Tendencia.", "value")
            End If
        End Sub
        Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, _
                                              ByVal newValue As Object)
            If Not (TypeOf newValue Is Tendencia) Then
                Throw New System.ArgumentException( _
                  "newValue must be of type Tendencia.", "value")
            End If
        End Sub
        Protected Overrides Sub OnValidate(ByVal value As Object)
            If Not (TypeOf value Is Tendencia) Then
                Throw New System.ArgumentException("value must be of type " & _
                  "Tendencia.", "value")
            End If
        End Sub

    End Class
    ''' <summary>
    ''' Clase que contiene la propiedades de las tablas del dialogo.
    ''' </summary>
    Public Class Tabla
        ''' <summary>
        ''' Grid of texts and measured widths with per-row and per-column visibility, a title,
        ''' per-row color indexes and the hit rectangle from the last screen paint; drawn by
        ''' DibujarRecuadro and exported as RTF.
        ''' </summary>
        Private m_Fil As Integer
        Private m_Col As Integer
        Private m_Visible As Boolean = False
        Private m_CuadroColor As Boolean = False
        Private m_Textos(,) As String
        Private m_FilasVisibles() As Boolean
        Private m_ColumnasVisibles() As Boolean
        Private m_Width(,) As Integer
        Private m_Rec As Rectangle = New Rectangle()
        Private m_Titulo As String
        Private m_AltoFila As Integer
        Private m_ColorIdx() As Integer


        ''' <summary>
        ''' Every row and column starts visible, while the table itself starts hidden until Visible
        ''' is set.
        ''' </summary>
        Friend Sub New(ByVal Fil As Integer, ByVal Col As Integer)
            m_Fil = Fil
            m_Col = Col
            ReDim m_Textos(m_Fil - 1, m_Col - 1)
            ReDim m_Width(m_Fil - 1, m_Col - 1)
            ReDim m_FilasVisibles(m_Fil - 1)
            ReDim m_ColumnasVisibles(m_Col - 1)
            ReDim m_ColorIdx(m_Fil - 1)
            For i As Integer = 0 To m_FilasVisibles.Length - 1
                m_FilasVisibles(i) = True
            Next
            For j As Integer = 0 To m_ColumnasVisibles.Length - 1
                m_ColumnasVisibles(j) = True
            Next
        End Sub
        Public Property AltoFila() As Integer
            Get
                Return m_AltoFila
            End Get
            Set(ByVal value As Integer)
                m_AltoFila = value
            End Set
        End Property
        Public Property Visible() As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal Value As Boolean)
                m_Visible = Value
            End Set
        End Property
        ''' <summary>
        ''' Default property: per-row color index drawn as a square by the series table (0 to 9
        ''' only).
        ''' </summary>
        Default Public Property ColorIdx(ByVal idx As Integer) As Integer
            Get
                Return m_ColorIdx(idx)
            End Get
            Set(ByVal Value As Integer)
                If m_ColorIdx(idx) = Value Then Exit Property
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
        Friend ReadOnly Property Rec() As Rectangle
            Get
                Return m_Rec
            End Get
        End Property
        ''' <summary>
        ''' Counts visible rows; the drawing code sizes the table height from it.
        ''' </summary>
        Public Function FilasVisiblesCount() As Integer
            Dim C As Integer = 0
            For Each B As Boolean In m_FilasVisibles
                If B Then C += 1
            Next
            Return C
        End Function
        Public Function ColumnasVisiblesCount() As Integer

            Dim C As Integer = 0
            For Each B As Boolean In m_ColumnasVisibles
                If B Then C += 1
            Next
            Return C
        End Function
        ''' <summary>
        ''' Widest visible-row width in the column plus 15 px of padding; a hidden column has width
        ''' 0.
        ''' </summary>
        Friend Function GetColWidth(ByVal Columna As Integer) As Integer
            If Not m_ColumnasVisibles(Columna) Then Return 0
            Dim Ancho As Integer = 0
            For i As Integer = 0 To m_Fil - 1
                If m_FilasVisibles(i) Then
                    Ancho = Math.Max(Ancho, m_Width(i, Columna))
                End If
            Next
            Return Ancho + 15
        End Function
        ''' <summary>
        ''' Sum of all column widths, hidden columns contributing 0.
        ''' </summary>
        Friend Function GetTotalWidth() As Integer
            Dim Ancho As Integer = 0
            For j As Integer = 0 To m_Col - 1
                Ancho += GetColWidth(j)
            Next
            Return Ancho
        End Function
        Friend Sub SetRec(ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer)
            m_Rec.X = X
            m_Rec.Y = Y
            m_Rec.Width = W
            m_Rec.Height = H
        End Sub
        ''' <summary>
        ''' Inclusive test against the rectangle stored by the last screen paint; always False while
        ''' the table is hidden.
        ''' </summary>
        Friend Function RecInside(ByVal X As Integer, ByVal Y As Integer) As Boolean
            If m_Visible = False Then Return False
            If X < Me.Rec.Left Then Return False
            If X > Me.Rec.Right Then Return False
            If Y < Me.Rec.Top Then Return False
            If Y > Me.Rec.Bottom Then Return False
            Return True
        End Function
        ''' <summary>
        ''' Builds an RTF table body (\fs16 is 8 point): a bold, centred title row spanning the full
        ''' width, then one row per visible row with its visible cells centred. Widths are in twips,
        ''' 10 per pixel plus 200 per column.
        ''' </summary>
        Public Function GetRTFString() As String
            Dim s As String = "\fs16\trowd\trgaph0\trleft0\trrh0"
            Dim AnchoTotal As Integer
            ' The full width is computed as if every column were shown; DeltaW spreads any surplus
            ' over the visible ones. Example: three 50 px columns with one hidden give 1600 total,
            ' 1400 used and 100 extra per visible cell, so cells end at 800 and 1600.
            AnchoTotal = 10 * Me.GetTotalWidth() + 200 * m_Col
            Dim AnchoActual As Integer = 0
            For j As Integer = 0 To m_Col - 1
                If m_ColumnasVisibles(j) Then AnchoActual += (10 * GetColWidth(j) + 200)
            Next
            Dim DeltaW As Integer = 0
            If AnchoTotal <= AnchoActual Then
                AnchoTotal = AnchoActual
            Else
                DeltaW = CInt((AnchoTotal - AnchoActual) / ColumnasVisiblesCount())
            End If
            ' The title cell spans the whole table width.
            s += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" + AnchoTotal.ToString()
            s += "\pard\intbl\qc\b\cbpat1 " + m_Titulo + "  \b0\cell"

            s += "\pard\intbl\row"
            For i As Integer = 0 To m_Fil - 1
                If m_FilasVisibles(i) Then
                    s += "\trowd\trgaph0\trleft0\trrh0"
                    Dim Ancho As Integer = 0
                    Dim WC As Integer = 0
                    For j As Integer = 0 To m_Col - 1
                        If m_ColumnasVisibles(j) Then
                            Ancho = Ancho + (10 * Me.GetColWidth(j) + 200 + DeltaW)
                            ' \cellx takes each cell's cumulative right edge, hence the running
                            ' total.
                            s += "\clbrdrt\brdrs \clbrdrl\brdrs \clbrdrb\brdrs \clbrdrr\brdrs \cellx" + System.Math.Round(New Decimal(Ancho)).ToString()
                        End If
                    Next
                    For Col As Integer = 0 To m_Col - 1
                        If m_ColumnasVisibles(Col) Then s += "\pard\intbl\qc " + m_Textos(i, Col) + "\cell"
                    Next
                    s += "\pard\intbl\row"
                End If
            Next
            Return s
        End Function

    End Class
    ''' <summary>
    ''' Read-only collection of tables for outside code; items can be added, inserted or removed
    ''' only from within this assembly.
    ''' </summary>
    Public Class ColeccionDeTablas
        Inherits System.Collections.ReadOnlyCollectionBase
        Public Sub New()
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As Tabla
            Get
                Return CType(MyBase.InnerList.Item(index), Tabla)
            End Get
        End Property
        Friend Function Add(ByVal value As Tabla) As Integer
            Return MyBase.InnerList.Add(value)
        End Function
        ''' <summary>
        ''' Retorna el indice de la Tabla indicada.
        ''' </summary>
        Public Shadows Function IndexOf(ByVal value As Tabla) As Integer
            Return MyBase.InnerList.IndexOf(value)
        End Function
        ''' <summary>
        ''' Inserta la Tabla indicada en el indice mencionado.
        ''' </summary>
        ''' <param name="index">indice de inserción.</param>
        ''' <param name="value">Tabla a insertar.</param>
        Friend Sub Insert(ByVal index As Integer, ByVal value As Tabla)
            MyBase.InnerList.Insert(index, value)
        End Sub
        ''' <summary>
        ''' Remueve la Tabla indicada.
        ''' </summary>
        ''' <param name="value">Tabla a remover.</param>
        Friend Shadows Sub Remove(ByVal value As Tabla)
            MyBase.InnerList.Remove(value)
        End Sub
        ''' <summary>
        ''' Indica si la Tabla indicada esta en la coleccion.
        ''' </summary>
        ''' <param name="value">Indica la Tabla.</param>
        ''' <returns>Si esta en la coleccion o no.</returns>
        Public Shadows Function Contains(ByVal value As Tabla) As Boolean
            Return MyBase.InnerList.Contains(value)
        End Function
    End Class
#End Region
    ''' <summary>
    ''' Selects the series at the index, or clears the selection for any out-of-range index such as
    ''' -1.
    ''' </summary>
    Private Sub SeleccionarTendencia(ByVal Indice As Integer)
        If Indice >= 0 And Indice < m_Tendencias.Count Then
            TendenciaSeleccionada = m_Tendencias(Indice)
        Else
            TendenciaSeleccionada = Nothing
        End If
    End Sub
    Public Event OnTendenciaSeleccionadaChanged(ByVal Value As Tendencia)
    ''' <summary>
    ''' Accepts Nothing or a series in the collection and ignores any other value; a real change
    ''' raises OnTendenciaSeleccionadaChanged and OnDiagramaChanged and repaints.
    ''' </summary>
    <DescriptionAttribute("Obtiene o establece la Tendencia Seleccionada."), _
     CategoryAttribute("Tendencias")> _
    Public Property TendenciaSeleccionada() As Tendencia
        Get
            Return m_TendenciaSelected
        End Get
        Set(ByVal Value As Tendencia)
            If Value IsNot Nothing And Not m_Tendencias.Contains(Value) Then Exit Property
            If Value Is m_TendenciaSelected Then Exit Property
            m_TendenciaSelected = Value
            RaiseEvent OnTendenciaSeleccionadaChanged(m_TendenciaSelected)
            RaiseEvent OnDiagramaChanged()
            Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Up and Down move the selection to the nearest visible series before or after the current
    ''' one; with no selection they zoom in or out instead. Add and Subtract zoom and return False,
    ''' so those keys still reach the base class.
    ''' </summary>
    Private Function TendenciaSelectKey(ByVal Keydata As Keys) As Boolean
        Dim i As Integer, Curr As Integer
        If Keydata = Keys.Up Then
            If m_Tendencias.Contains(m_TendenciaSelected) Then
                ' Walks away from the selection one index at a time; running past either end
                ' returns without changing the selection, and the selection is cleared only when
                ' the walk stays in range and finds no visible series.
                For i = 1 To m_Tendencias.Count - 1
                    Curr = m_Tendencias.IndexOf(m_TendenciaSelected) - i
                    If (Curr >= 0) AndAlso (Curr < m_Tendencias.Count) Then
                        If m_Tendencias(Curr) Is Nothing Then
                            SeleccionarTendencia(-1)
                            Return True
                        ElseIf m_Tendencias(Curr).Visible Then
                            SeleccionarTendencia(Curr)
                            Return True
                        End If
                    Else
                        Return True
                    End If
                Next
                SeleccionarTendencia(-1)
                Return True
            Else
                ZoomMas()
                Return True
            End If

        ElseIf Keydata = Keys.Down Then
            If m_Tendencias.Contains(m_TendenciaSelected) Then
                For i = 1 To m_Tendencias.Count - 1
                    Curr = m_Tendencias.IndexOf(m_TendenciaSelected) + i
                    If (Curr >= 0) AndAlso (Curr < m_Tendencias.Count) Then
                        If m_Tendencias(Curr) Is Nothing Then
                            SeleccionarTendencia(-1)
                            Return True
                        ElseIf m_Tendencias(Curr).Visible Then
                            SeleccionarTendencia(Curr)
                            Return True
                        End If
                    Else
                        Return True
                    End If
                Next
                SeleccionarTendencia(-1)
                Return True
            Else
                ZoomMenos()
                Return True
            End If
        ElseIf Keydata = Keys.Add Then
            ZoomMas()
        ElseIf Keydata = Keys.Subtract Then
            ZoomMenos()
        End If
        Return False
    End Function

    ''' <summary>
    ''' Maps a left click on the series table to a series: visible series occupy consecutive rows of
    ''' AltoFila starting below the title and header, and a click on no row clears the selection.
    ''' </summary>
    Private Sub TendenciaSelectMouse(ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Horizontal check against the table's span, which ends 5 px left of the plot's right
        ' edge.
        If e.X < m_Xmax - m_TablaTendencias.Rec.Width - 5 Or e.X > m_Xmax - 5 Then Exit Sub
        ' Skips two rows: the title band and the header row.
        Dim Y As Integer = m_TablaTendencias.Rec.Top + 2 * m_TablaTendencias.AltoFila
        For Each tend As Tendencia In Me.m_Tendencias
            If tend.Visible Then
                If (e.Y >= Y) And (e.Y <= Y + m_TablaTendencias.AltoFila) Then
                    TendenciaSeleccionada = tend
                    Exit Sub
                Else
                    Y = Y + m_TablaTendencias.AltoFila
                End If
            End If
        Next
        TendenciaSeleccionada = Nothing
    End Sub

#End Region
#Region "Manejador de paint"
    ''' <summary>
    ''' Calls nest; each must be paired with EndUpdate, since any non-zero count suppresses
    ''' painting.
    ''' </summary>
    Public Sub BeginUpdate()
        m_ActualizarEnable += 1
    End Sub
    ''' <summary>
    ''' Does not repaint by itself; callers follow it with Refresh.
    ''' </summary>
    Public Sub EndUpdate()
        m_ActualizarEnable -= 1
    End Sub
    ''' <summary>
    ''' Draws the full chart with tables into the control; nothing is drawn while updates are
    ''' suspended, and drawing errors are swallowed so they do not escape the Paint event.
    ''' </summary>
    Private Sub DiagramaDeMed_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            If m_ActualizarEnable <> 0 Then Return
            DibujarGrafico(e.Graphics, New RectangleF(0, 0, Me.Width, Me.Height), False, False, True)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Layout depends on the control size, so any resize repaints everything.
    ''' </summary>
    Private Sub DiagramaDeMed_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Every ActualizarRegion/ActualizarRegiones overload repaints the whole control; the
    ''' coordinates passed in are not used.
    ''' </summary>
    Private Sub ActualizarRegion(ByVal X As Integer)
        Me.Refresh()
    End Sub
    Private Sub ActualizarRegiones(ByVal X1 As Integer, ByVal X2 As Integer)
        Me.Refresh()
    End Sub
    Private Sub ActualizarRegion(ByVal Desde As Integer, ByVal Hasta As Integer)
        Me.Refresh()
    End Sub
    Private Sub ActualizarRegion(ByVal Desde1 As Integer, ByVal Hasta1 As Integer, ByVal Desde2 As Integer, ByVal Hasta2 As Integer)
        Me.Refresh()
    End Sub
#End Region
#Region "Funciones de conver. de coord."
    ''' <summary>
    ''' Clamps dates outside the view to the plot edges, then interpolates linearly: plot 45..394
    ''' over 10:00-11:00 puts 10:30 at x 220.
    ''' </summary>
    Private Function GetXFromFecha(ByVal Fecha As Date) As Integer
        If Fecha < m_FechaInicial Then Return CInt(m_Xmin)
        If Fecha > m_FechaFinal Then Return CInt(m_Xmax)
        Return CInt(m_Xmin + (m_Xmax - m_Xmin) * (Fecha.Ticks - m_FechaInicial.Ticks) / (m_FechaFinal.Ticks - m_FechaInicial.Ticks))
    End Function
    ''' <summary>
    ''' Inverse of GetXFromFecha without clamping, so pixels beyond the plot give dates outside the
    ''' view; both rely on the plot edges stored by the last screen paint.
    ''' </summary>
    Private Function GetFechaFromX(ByVal X As Integer) As Date
        Return m_FechaInicial.AddTicks(CLng((X - m_Xmin) * (m_FechaFinal.Ticks - m_FechaInicial.Ticks) / (m_Xmax - m_Xmin)))
    End Function
#End Region
#Region "Exportar y Refresh"
    ''' <summary>
    ''' Shadows, not Overrides: only calls made through a DTendencias reference are suppressed
    ''' during BeginUpdate, while calls through a Control reference repaint at once.
    ''' </summary>
    Public Shadows Sub Refresh()
        If m_ActualizarEnable <> 0 Then Return
        MyBase.Refresh()
    End Sub
    Public Shadows Sub Update()
        If m_ActualizarEnable <> 0 Then Return
        MyBase.Update()
    End Sub
    ''' <summary>
    ''' Draws the full chart, tables included, into a caller's Graphics in print mode, with
    ''' Preferencias.PreferenciasDeImpresion set for the duration, and adds a black border.
    ''' </summary>
    Public Sub Imprimir(ByVal g As Graphics, ByVal R As RectangleF)
        Preferencias.PreferenciasDeImpresion = True
        DibujarGrafico(g, R, True, True, True)
        g.DrawRectangle(Pens.Black, R.X, R.Y, R.Width - 1, R.Height - 1)
        Preferencias.PreferenciasDeImpresion = False
    End Sub
    ''' <summary>
    ''' Like Imprimir but the caller chooses whether tables and print styling are included.
    ''' </summary>
    Public Sub Exportar(ByVal tablas As Boolean, ByVal imprimir As Boolean, ByVal g As Graphics, ByVal R As RectangleF)
        Preferencias.PreferenciasDeImpresion = True
        DibujarGrafico(g, R, True, imprimir, tablas)
        Preferencias.PreferenciasDeImpresion = False
    End Sub

    ''' <summary>
    ''' Win32 clipboard and GDI helpers for placing an enhanced metafile on the clipboard, which the
    ''' managed Clipboard API does not do in a form other programs read as a metafile.
    ''' </summary>
    Private Class ClipboardMetafileHelper
        <DllImport("user32.dll", EntryPoint:="OpenClipboard", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function OpenClipboard(ByVal hWnd As IntPtr) As Boolean
        End Function
        <DllImport("user32.dll", EntryPoint:="EmptyClipboard", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function EmptyClipboard() As Boolean
        End Function
        <DllImport("user32.dll", EntryPoint:="SetClipboardData", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function SetClipboardData(ByVal uFormat As Integer, _
        ByVal hWnd As IntPtr) As IntPtr
        End Function
        <DllImport("user32.dll", EntryPoint:="CloseClipboard", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function CloseClipboard() As Boolean

        End Function
        <DllImport("gdi32.dll", EntryPoint:="CopyEnhMetaFileA", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function CopyEnhMetaFile(ByVal hemfSrc As IntPtr, _
            ByVal hNULL As IntPtr) As IntPtr
        End Function
        <DllImport("gdi32.dll", EntryPoint:="DeleteEnhMetaFile", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function DeleteEnhMetaFile(ByVal hemfSrc As IntPtr) As Boolean
        End Function

        ''' <summary>
        ''' Copies the metafile's GDI handle and places the copy on the clipboard; returns True only
        ''' if the clipboard accepted that copy.
        ''' </summary>
        Public Shared Function PutEnhMetafileOnClipboard( _
            ByVal hWnd As IntPtr, ByVal mf As System.Drawing.Imaging.Metafile) _
            As Boolean
            Dim bResult As Boolean = False
            Dim hEMF As IntPtr, hEMF2 As IntPtr
            hEMF = mf.GetHenhmetafile()
            If Not hEMF.Equals(New IntPtr(0)) Then
                hEMF2 = CopyEnhMetaFile(hEMF, New IntPtr(0))
                If Not hEMF2.Equals(New IntPtr(0)) Then
                    If OpenClipboard(hWnd) Then
                        If EmptyClipboard() Then
                            ' 14 is the Windows CF_ENHMETAFILE clipboard format; success returns
                            ' the same handle passed in.
                            Dim hRes As IntPtr = SetClipboardData(14, hEMF2)
                            bResult = hRes.Equals(hEMF2)
                            CloseClipboard()
                        End If
                    End If
                    ' On success the clipboard owns the copy; otherwise it is deleted here. The
                    ' handle taken from mf is released in every case.
                    If Not bResult Then DeleteEnhMetaFile(hEMF2)
                End If
                DeleteEnhMetaFile(hEMF)
            End If
            Return bResult
        End Function
    End Class

    ''' <summary>
    ''' Records the chart into an enhanced metafile of fixed physical size, in export and print
    ''' mode, with a black border, and puts it on the clipboard. The Finally block releases whatever
    ''' was not released in the normal path and resets the print preference.
    ''' </summary>
    Public Sub CopiarGrafico(ByVal tablas As Boolean)
        Preferencias.PreferenciasDeImpresion = True
        Dim g As Graphics = Nothing
        Dim dpiX As Single, dpiY As Single
        Dim hDC As IntPtr = IntPtr.Zero
        Dim Mf As Imaging.Metafile = Nothing
        Dim Ggm As Graphics = Nothing
        Dim R As RectangleF
        Try
            g = Me.CreateGraphics()
            dpiX = g.DpiX
            dpiY = g.DpiY
            hDC = g.GetHdc
            ' Millimetres to pixels at the screen DPI: at 96 dpi, 150 x 92.7 mm becomes 567 x 350
            ' px.
            R = New RectangleF(0, 0, CInt(MF_WIDTH * dpiX / 25.4F), CInt(MF_HEIGHT * dpiY / 25.4F))
            Mf = New Imaging.Metafile(hDC, R, Imaging.MetafileFrameUnit.Pixel)
            Ggm = Graphics.FromImage(Mf)
            Ggm.Clear(Color.White)
            DibujarGrafico(Ggm, R, True, True, tablas)
            Ggm.DrawRectangle(Pens.Black, R.X, R.Y, R.Width - 1, R.Height - 1)
            ' Disposing the metafile Graphics ends the recording, which must happen before the
            ' handle is taken from Mf.
            Ggm.Dispose()
            Ggm = Nothing
            g.ReleaseHdc(hDC)
            hDC = IntPtr.Zero
            g.Dispose()
            g = Nothing
            ClipboardMetafileHelper.PutEnhMetafileOnClipboard(Me.Handle, Mf)
        Finally
            If Ggm IsNot Nothing Then Ggm.Dispose()
            If g IsNot Nothing Then
                If Not hDC.Equals(IntPtr.Zero) Then g.ReleaseHdc(hDC)
                g.Dispose()
            End If
            If Mf IsNot Nothing Then Mf.Dispose()
            Preferencias.PreferenciasDeImpresion = False
        End Try
    End Sub

    ''' <summary>
    ''' Copies the table last under the pointer to the clipboard as RTF; TablaSeleccionada must be
    ''' set, which holds only while the pointer was last over the series table.
    ''' </summary>
    Public Sub CopiarTablaSeleccionada()
        Dim s As String = ""
        If Me.m_TablaSeleccionada.Visible Then
            If s.Length > 0 Then
                s = s + " \pard   \par"
            End If
            s = s + Me.m_TablaSeleccionada.GetRTFString()
        End If
        ' Wraps the table body in a minimal RTF document.
        s = "{\rtf1\ansi{" + s
        s += "}"
        s += "}"

        Dim d As System.Windows.Forms.DataObject = New System.Windows.Forms.DataObject()
        d.SetData(System.Windows.Forms.DataFormats.Rtf, s)
        ' Passing True keeps the data on the clipboard after the application exits.
        System.Windows.Forms.Clipboard.SetDataObject(d, True)

    End Sub
    ''' <summary>
    ''' Copies the visible tables as one RTF document, separated by an empty paragraph.
    ''' </summary>
    Public Sub CopiarTablas()
        Dim s As String = ""
        If Me.m_TablaTendencias.Visible Then
            If s.Length > 0 Then
                s = s + " \pard   \par"
            End If

            s = s + Me.m_TablaTendencias.GetRTFString()
        End If
        If Me.m_TablaCursores.Visible Then
            If s.Length > 0 Then
                s = s + " \pard   \par"
            End If
            s = s + Me.m_TablaCursores.GetRTFString()
        End If
        s = "{\rtf1\ansi{" + s
        s += "}"
        s += "}"
        Dim d As System.Windows.Forms.DataObject = New System.Windows.Forms.DataObject()
        d.SetData(System.Windows.Forms.DataFormats.Rtf, s)
        System.Windows.Forms.Clipboard.SetDataObject(d, True)
    End Sub
#End Region
#Region "Conversión de Texto"
    ''' <summary>
    ''' Time-axis label: time only for views shorter than a day by DateDiff, otherwise time and date
    ''' on two lines, which also doubles the height reserved under the plot.
    ''' </summary>
    Private Function FechaToString(ByVal Value As Date) As String
        Dim Difdate As Long = DateDiff(DateInterval.Day, m_FechaInicial, m_FechaFinal, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        If Difdate >= 1 Then Return Value.ToString("HH:mm:ss" & vbCrLf & "dd/MM/yy")
        Return Value.ToString("HH:mm:ss")
    End Function
    ''' <summary>
    ''' Cursor-table date: date and time on one line once DateDiff reports more than one day, time
    ''' only otherwise.
    ''' </summary>
    Private Function FechaCursorToString(ByVal Value As Date) As String
        Dim Difdate As Long = DateDiff(DateInterval.Day, m_FechaInicial, m_FechaFinal, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        If Difdate > 1 Then Return Value.ToString("HH:mm:ss dd/MM/yy")
        Return Value.ToString("HH:mm:ss")
    End Function
    Private Function UnidadToString(ByVal Unidad As String) As String
        Return "[" & Unidad & "]"
    End Function
    ''' <summary>
    ''' Formats an axis or cursor value: digital values with one decimal; modular values wrapped
    ''' into 0..Modulo and rounded relative to the modulo; others rounded relative to the span.
    ''' Example: -30 with modulo 360 becomes 330 (quantum 1); 12.345 with span 20 and 3 digits
    ''' becomes 12.3.
    ''' </summary>
    Private Function EjeYToString(ByVal Valor As Decimal, ByVal Modulo As Decimal, ByVal Escala As Decimal, ByVal DigSig As Integer, ByVal digital As Boolean) As String
        Dim Cota As Decimal
        If digital Then
            Return Valor.ToString("F1")
        End If
        If Modulo > 0 Then
            Cota = GetCota(Modulo / 10 ^ DigSig)
            ' VB Mod keeps the sign of Valor, so negative results are shifted up by one modulo.
            Valor = Valor Mod Modulo
            If Valor < 0 Then Valor += Modulo
        Else
            Cota = GetCota(Escala / 10 ^ DigSig)
        End If


        Valor /= Cota
        Valor = Math.Round(Valor, 0)
        Valor *= Cota

        Return Valor.ToString()
    End Function

    ''' <summary>
    ''' Like EjeYToString without the modulo wrap: 12.3456 with span 20 and 4 digits uses quantum
    ''' 0.01 and gives 12.35. Math.Round on Decimal rounds halves to even.
    ''' </summary>
    Private Function ValorToString(ByVal Valor As Decimal, ByVal Escala As Decimal, ByVal DigSig As Integer, ByVal Digital As Boolean) As String
        Dim Cota As Decimal
        If Digital Then
            Return Valor.ToString("F1")
        End If
        Cota = GetCota(Escala / 10 ^ DigSig)

        Valor /= Cota
        Valor = Math.Round(Valor, 0)
        Valor *= Cota

        Return Valor.ToString()
    End Function
    ''' <summary>
    ''' Smallest power of ten from 1e-8 to 1e8 at least Escala: 0.002 gives 0.01, and anything at or
    ''' below 1e-8, zero included, gives 1e-8. Values above 1e8 fall through to 0.01.
    ''' </summary>
    Private Function GetCota(ByVal Escala As Decimal) As Decimal
        Dim Cota As Decimal
        For i As Integer = -8 To 8
            Cota = CDec(10 ^ i)
            If Cota >= Escala Then Return Cota
        Next
        Return 0.01D
    End Function
#End Region
#Region "Clases Eventos y Ejes Y"
    ''' <summary>
    ''' Per-unit vertical scale: range, conversion factor, modulo, digital flag, pixel width
    ''' measured by GetEjeWidth, and whether the last paint drew it.
    ''' </summary>
    Public Class EjeY
        ''' <summary>
        ''' A new EjeY starts at 0..10; SetEjeY sets the real range right after creating one.
        ''' </summary>
        Private m_Max As Single = 10
        Private m_Min As Single = 0
        Private m_Width As Integer
        Private m_Modulo As Single
        Private m_Digital As Boolean = False
        Private m_KUnidad As Single = 1
        ''' <summary>
        ''' Set during each paint by DibujarEjes; ZoomMas and ZoomMenos only rescale axes marked
        ''' drawn.
        ''' </summary>
        Private m_Dibujado As Boolean = False
        Public Property Dibujado() As Boolean
            Get
                Return m_Dibujado
            End Get
            Set(ByVal Value As Boolean)
                If m_Dibujado = Value Then Exit Property
                m_Dibujado = Value
            End Set
        End Property
        Public Property Modulo() As Single
            Get
                Return m_Modulo
            End Get
            Set(ByVal value As Single)
                m_Modulo = value
            End Set
        End Property
        Public Property Digital() As Boolean
            Get
                Return m_Digital
            End Get
            Set(ByVal Value As Boolean)
                If m_Digital = Value Then Exit Property
                m_Digital = Value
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
        Public Property KUnidad() As Single
            Get
                Return m_KUnidad
            End Get
            Set(ByVal Value As Single)
                If m_KUnidad = Value Then Exit Property
                m_KUnidad = Value
            End Set
        End Property
        Public ReadOnly Property Escala() As Single
            Get
                Return m_Max - m_Min
            End Get
        End Property
        ''' <summary>
        ''' Places 0 on the first division line and 1 on the second-to-last: with 10 divisions each
        ''' division is 1/8, giving -0.125..1.125. With two or fewer divisions a fixed -0.2..1.2 is
        ''' used.
        ''' </summary>
        Public Sub SetEscalaDigital()
            If Preferencias.TrdDivisionesY > 2 Then
                Dim RangoDigital As Single = 1 / (Preferencias.TrdDivisionesY - 2)
                m_Max = (Preferencias.TrdDivisionesY - 1) * RangoDigital
                m_Min = -(RangoDigital)
            Else
                m_Max = 1.2F
                m_Min = -0.2F
            End If
        End Sub
    End Class
    ''' <summary>
    ''' Marker shown in the event band: icon index into EventosImageList, date for its x position,
    ''' and tooltip text.
    ''' </summary>
    Public Class Evento
        Private m_Texto As String
        Private m_Fecha As Date
        Private m_ImageIndex As Integer
        Public Property Texto() As String
            Get
                Return m_Texto
            End Get
            Set(ByVal Value As String)
                m_Texto = Value
            End Set
        End Property
        Public Property Fecha() As Date
            Get
                Return m_Fecha
            End Get
            Set(ByVal Value As Date)
                m_Fecha = Value
            End Set
        End Property
        Public Property ImageIndex() As Integer
            Get
                Return m_ImageIndex
            End Get
            Set(ByVal Value As Integer)
                m_ImageIndex = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Typed CollectionBase of Evento with the same validation as ColeccionDeTendencias; Nothing is
    ''' rejected as well.
    ''' </summary>
    Public Class ColeccionDeEventos
        Inherits CollectionBase
        Public Sub New()
        End Sub
        Default Public Property Item(ByVal index As Integer) As Evento
            Get
                Return CType(MyBase.List.Item(index), Evento)
            End Get
            Set(ByVal value As Evento)
                MyBase.List.Item(index) = value
            End Set
        End Property
        Public Function Add(ByVal value As Evento) As Integer
            Return MyBase.List.Add(value)
        End Function
        ''' <summary>
        ''' Retorna el indice del evento indicado.
        ''' </summary>
        Public Shadows Function IndexOf(ByVal value As Evento) As Integer
            Return MyBase.List.IndexOf(value)
        End Function
        ''' <summary>
        ''' Inserta el Evento indicado en el indice mencionado.
        ''' </summary>
        ''' <param name="index">indice de inserción.</param>
        ''' <param name="value">Evento a insertar.</param>
        Public Sub Insert(ByVal index As Integer, ByVal value As Evento)
            MyBase.List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' Remueve el evento indicado.
        ''' </summary>
        ''' <param name="value">Evento a remover.</param>
        Public Shadows Sub Remove(ByVal value As Evento)
            MyBase.List.Remove(value)
        End Sub
        ''' <summary>
        ''' Indica si el Evento indicado esta en la coleccion.
        ''' </summary>
        ''' <param name="value">Indica el Evento.</param>
        ''' <returns>Si esta en la coleccion o no.</returns>
        Public Shadows Function Contains(ByVal value As Evento) As Boolean
            Return MyBase.List.Contains(value)
        End Function
        Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
            If Not (TypeOf value Is Evento) Then
                Throw New System.ArgumentException("value must be of type " & _
                  "Evento.", "value")
            End If
        End Sub
        Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
            If Not (TypeOf value Is Evento) Then
                Throw New System.ArgumentException("value must be of type " & _
                  "Evento.", "value")
            End If
        End Sub
        Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As Object, _
                                              ByVal newValue As Object)
            If Not (TypeOf newValue Is Evento) Then
                Throw New System.ArgumentException( _
                  "newValue must be of type Evento.", "value")
            End If
        End Sub
        Protected Overrides Sub OnValidate(ByVal value As Object)
            If Not (TypeOf value Is Evento) Then
                Throw New System.ArgumentException("value must be of type " & _
                  "Evento.", "value")
            End If
        End Sub
    End Class
    ''' <summary>
    ''' Areas CheckMousePosition can report; None covers everything outside the classified areas.
    ''' </summary>
    Public Enum EMousePlace
        EscalaTiempo = 0
        EscalaAmplitud = 1
        Grafico = 2
        Eventos = 3
        CondOp = 4
        Referencia = 5
        None = 6
    End Enum
    Public Enum ETipoDeLinea
        Simple = 0
        Suavizada = 1
    End Enum
#End Region

End Class
