' Hosts a trend chart (the HyperTrend control) in a user control and manages which curves it
' shows, over which time window, and with which cursors. Callers add curves by id. Each addition
' or window change raises OnPedirVariable, and the host answers by calling AgregarCurva with the
' data, while a pending-request counter keeps the navigation controls disabled until every answer
' has arrived. The window is chosen from the date combo, the previous/next buttons, the selector
' zoom or a bounded undo stack. Cursor moves and window changes are reported back through
' OnFechaChange and OnFechaRefChange, and the current time always comes from the host through
' OnGetTime.
Option Strict On
Option Explicit On 
Imports System.Globalization
Imports Dalnolix.MTQCliente.Config
Imports Dalnolix.MTQOnLine.MTQService
Imports Dalnolix.MTQOnLine.Entity

Public Class Tendencias
	Private resources As New System.Resources.ResourceManager(GetType(Tendencias))

	Public Sub New()
		MyBase.New()
		InitializeComponent()
		' Moves the chart to the top of the z-order among the control's children.
		Me.HyperTrend.BringToFront()
	End Sub

	''' <summary>
	''' Order matters: the window is set first, then curves and request state are cleared, and only
	''' then is the active curve reset and the cursors disabled, so the date events raised by
	''' CursorEnable carry the new window.
	''' </summary>
	Public Sub Iniciar()
		IniciarDiagramaTendencias()
		IniciarVariables()
		CurvaActivaChange(Nothing)
		CursorEnable(False)
	End Sub
#Region " Inicialización de tendencias "
	''' <summary>
	''' Opens with the month before the host's current time. Setting index 3 (Mes) raises
	''' SelectedIndexChanged if the index changes, which recomputes the same one-month window
	''' through CambiarFecha.
	''' </summary>
	Private Sub IniciarDiagramaTendencias()
		Dim Ahora As Date
		RaiseEvent OnGetTime(Ahora)
		Me.HyperTrend.SetFechas(Ahora.AddMonths(-1), Ahora)
		Me.CB_Fecha.SelectedIndex = 3
		'-----
		Me.TBB_Tablas.Pushed = Me.HyperTrend.TablasVisibles
	End Sub


	Public Property VarSelectEnabled() As Boolean
		Get
			Return Me.m_VarSelectEnabled
		End Get
		Set(ByVal Value As Boolean)
			' Also hides the configuration button and its separator, so the OnConfigurarTendencias
			' request cannot be raised while this is False.
			Me.m_VarSelectEnabled = Value
			Me.TBB_CfgTendencias.Visible = Value
			Me.TBB_Sep2.Visible = Value
		End Set
	End Property
	''' <summary>
	''' Maps each CurvaId to its DTendencias.Tendencia. Because CurvaId is a structure, lookups
	''' compare ids by field value, not by reference.
	''' </summary>
	Public ReadOnly Property Variables() As Hashtable
		Get
			Return Me.m_Variables
		End Get
	End Property
	''' <summary>
	''' Resets the pending-request counter and re-enables navigation. Zoom undo is enabled only if
	''' undo entries remain, since the undo stack is not cleared here.
	''' </summary>
	Private Sub IniciarVariables()
		Me.HyperTrend.Tendencias.Clear()
		Me.PedidoCounter = 0
		Me.CB_Fecha.Enabled = True
		Me.TBB_Anterior.Enabled = True
		Me.TBB_Posterior.Enabled = True
		Me.TBB_Selector.Enabled = True
		Me.TBB_Selector.Pushed = False
		Me.TBB_ZoomUndo.Enabled = UndoZoomEnable
		Me.HyperTrend.SelectorVisible = False
		'-----
		Me.IdsEnUso.Clear()
		Me.m_Variables.Clear()
	End Sub
	Public Sub BeginUpdate()
		Me.HyperTrend.BeginUpdate()
	End Sub
	Public Sub EndUpdate()
		Me.HyperTrend.EndUpdate()
	End Sub
	''' <summary>
	''' Returns False and does nothing when the table already holds UNDOLENGH (10) curves or the id
	''' is already present. Otherwise it registers the curve, requests its data for the current
	''' window and, if this is the only curve, makes it active and enables the cursor buttons.
	''' </summary>
	Public Function AgregarVariable(ByVal Id As CurvaId, ByVal RefName As String, ByVal VarUnit As String, ByVal K As Single, ByVal ColorIdx As Integer, _
	ByVal RangoMinimo As Single, ByVal RangoMaximo As Single, ByVal Mod360 As Boolean, ByVal Digital As Boolean) As Boolean
		'-----
		If Me.m_Variables.Count >= UNDOLENGH Then Return False
		If Me.m_Variables.Contains(Id) Then Return False
		'-----
		Dim Tendencia As New DTendencias.Tendencia
		Tendencia.Nombre = RefName
		' The unit text is passed through MsgService.GetMsg, so VarUnit is a message key and
		' Unidad holds the translated text later shown in the export header.
		Tendencia.Unidad = MsgService.GetMsg(VarUnit)
		Tendencia.KUnidad = K
		Tendencia.m_ColorIdx = ColorIdx
		Tendencia.RangoMaximo = RangoMaximo
		Tendencia.RangoMinimo = RangoMinimo
		Tendencia.Digital = Digital
		' Angle-like variables wrap at 360. For all other variables UnidadModulo keeps its
		' default.
		If Mod360 Then Tendencia.UnidadModulo = 360
		'-----
		Me.m_Variables.Add(Id, Tendencia)
		' The curve is registered before the request is raised, so an answer that arrives
		' synchronously inside the event handler already finds the id in AgregarCurva.
		PedirCurva(Id)
		'-----
		Me.HyperTrend.Tendencias.Add(Tendencia)
		If Me.m_Variables.Count = 1 Then CurvaActivaChange(Tendencia) : CursorEnable(True)
		EventosActualizar()
		Me.HyperTrend.Refresh()
		Return True
	End Function
	''' <summary>
	''' Ids that are not present are ignored. When the removed curve was the selected one, another
	''' curve becomes active: the first key in Hashtable enumeration order, which is not necessarily
	''' the oldest curve. With none left, the active curve is cleared and the cursors are disabled.
	''' </summary>
	Public Sub QuitarVariable(ByVal Id As CurvaId)
		If Me.m_Variables.Contains(Id) Then
			Me.HyperTrend.BeginUpdate()
			Dim Tendencia As DTendencias.Tendencia = CType(Me.m_Variables(Id), DTendencias.Tendencia)
			'------
			Dim ActiveTdrChange As Boolean = Me.HyperTrend.TendenciaSeleccionada Is Tendencia
			'------
			Me.HyperTrend.Tendencias.Remove(Tendencia)
			' Runs after the curve is removed from the chart, so the Y axis for that unit is
			' adjusted against the curves that remain.
			Me.HyperTrend.AjustarEjeY(Tendencia.Unidad)
			Me.m_Variables.Remove(Id)
			If ActiveTdrChange Then
				If Me.m_Variables.Count = 0 Then
					CurvaActivaChange(Nothing)
					CursorEnable(False)
				Else
					For Each Clave As CurvaId In Me.m_Variables.Keys
						CurvaActivaChange(CType(Me.m_Variables(Clave), DTendencias.Tendencia))
						Exit For
					Next
				End If
			End If
			EventosActualizar()
			Me.HyperTrend.EndUpdate()
			Me.HyperTrend.Refresh()
		End If
	End Sub
	''' <summary>
	''' Each pass clears both collections, so after the first pass m_Variables is empty, and a
	''' selected curve leads to the reset-and-disable branch. With an empty table the loop body does
	''' not run at all.
	''' </summary>
	Public Sub QuitarVariables()
		Dim Idx As Integer
		Dim Id As CurvaId
		For Idx = 0 To Me.m_Variables.Count - 1
			'------
			Me.HyperTrend.BeginUpdate()
			Me.HyperTrend.Tendencias.Clear()
			Me.m_Variables.Clear()
			If Me.HyperTrend.TendenciaSeleccionada IsNot Nothing Then
				If Me.m_Variables.Count = 0 Then
					CurvaActivaChange(Nothing)
					CursorEnable(False)
				Else
					For Each Id In Me.m_Variables.Keys
						CurvaActivaChange(CType(Me.m_Variables(Id), DTendencias.Tendencia))
						Exit For
					Next
				End If
			End If
			EventosActualizar()
			Me.HyperTrend.EndUpdate()
			Me.HyperTrend.Refresh()
		Next
	End Sub
#End Region
	''' <summary>
	''' Counts data requests raised through OnPedirVariable that have not yet been answered by
	''' AgregarCurva. While it is above zero, date navigation, selector and undo stay disabled.
	''' </summary>
	Private PedidoCounter As Integer = 0
#Region " Petición de curvas "
	''' <summary>
	''' Each call adds one outstanding request and locks the navigation controls behind a wait
	''' cursor. The request covers the chart's current window and asks for RESTEMPORAL points.
	''' </summary>
	Private Sub PedirCurva(ByVal Id As CurvaId)
		Me.PedidoCounter += 1
		'-----
		If Me.PedidoCounter > 0 Then
			Me.CB_Fecha.Enabled = False
			'------
			Me.TBB_Anterior.Enabled = False
			Me.TBB_Posterior.Enabled = False
			Me.TBB_Selector.Enabled = False
			Me.TBB_Selector.Pushed = False
			Me.TBB_ZoomUndo.Enabled = False
			Me.HyperTrend.SelectorVisible = False
			'------
			Me.Cursor = Cursors.WaitCursor
		End If
		RaiseEvent OnPedirVariable(Id, Me.HyperTrend.FechaInicial, Me.HyperTrend.FechaFinal, RESTEMPORAL)
	End Sub
	''' <summary>
	''' This is the host's answer to OnPedirVariable. It always decrements the counter, even for an
	''' id removed in the meantime, whose data is then dropped. When the last outstanding answer
	''' arrives, the controls are restored and the Y range is fitted once for all curves.
	''' </summary>
	Public Sub AgregarCurva(ByVal Valores() As Single, ByVal Tiempos() As Date, ByVal Id As CurvaId, ByVal Desde As Date, ByVal Hasta As Date)
		Dim Tendencia As DTendencias.Tendencia
		Me.PedidoCounter -= 1
		'-----
		If Me.m_Variables.Contains(Id) Then
			Tendencia = CType(Me.m_Variables(Id), DTendencias.Tendencia)
			' The invalid-time gap is 20 sample periods of a span divided into RESTEMPORAL
			' samples. For a one-hour span: 36,000,000,000 ticks × 20 / 4000 = 180,000,000 ticks,
			' which is 18 seconds.
			Tendencia.TiempoInvalido = New TimeSpan(CLng(Math.Ceiling(20 * Hasta.Subtract(Desde).Ticks / RESTEMPORAL)))
			Tendencia.SetCurva(Valores, Tiempos)
		End If
		'-----
		If Me.PedidoCounter = 0 Then
			'-----
			Me.CB_Fecha.Enabled = True
			'------
			Me.TBB_Anterior.Enabled = True
			Me.TBB_Posterior.Enabled = True
			Me.TBB_Selector.Enabled = True
			Me.TBB_ZoomUndo.Enabled = UndoZoomEnable
			'-----
			Me.Cursor = Cursors.Arrow
			Me.HyperTrend.Refresh()
			Me.HyperTrend.AjustarRango()
		End If
	End Sub
	Public Sub AjustarRango1()
		Me.HyperTrend.AjustarRango()
	End Sub
	Private Sub SetEscala(ByVal Id As CurvaId, ByVal C As DTendencias.Tendencia, ByVal Valores() As Single)

	End Sub
	''' <summary>
	''' Returns the larger magnitude of the two values. On a tie it returns the second value's
	''' magnitude, for example (-3, 3) gives 3.
	''' </summary>
	Private Function GetMaxModulo(ByVal Value1 As Single, ByVal Value2 As Single) As Single
		Dim R1 As Single = Math.Abs(Value1)
		Dim R2 As Single = Math.Abs(Value2)
		'-----
		If R1 > R2 Then
			Return R1
		Else
			Return R2
		End If
	End Function
	''' <summary>
	''' Only widens the extremes the caller passes in, so the caller must seed Maximo and Minimo. An
	''' empty array leaves both unchanged.
	''' </summary>
	Private Sub GetExtremos(ByVal Values() As Single, ByRef Maximo As Single, ByRef Minimo As Single)
		Dim Valor As Single
		'-----
		For Each Valor In Values
			If Valor > Maximo Then Maximo = Valor
			If Valor < Minimo Then Minimo = Valor
		Next
	End Sub
	''' <summary>
	''' Rounds up twice the value to the next step of a 1-2-5 series, starting at 10^-Precision. For
	''' example, with Valor 3.7 and Precision 2, the value becomes 7.4. The steps 0.01, 0.02, 0.05 …
	''' 1, 2, 5 are all too small, so 10 is returned. Past 5×10^30 the last candidate is returned.
	''' </summary>
	Private Function GetEscala(ByVal Valor As Single, ByVal Precision As Integer) As Single
		Dim Potencia As Single
		Dim Cont As Integer
		'-----
		Valor *= 2
		For Cont = -Precision To 30
			Potencia = CSng(Math.Pow(10, Cont))
			If Valor < Potencia Then Return Potencia
			'-----
			Potencia = 2 * Potencia
			If Valor < Potencia Then Return Potencia
			'-----
			Potencia = 5 * Potencia / 2
			If Valor < Potencia Then Return Potencia
		Next
		Return Potencia
	End Function
#End Region
#Region " Eventos "
	''' <summary>
	''' The values are used as ImageIndex for chart events, so their order must match the image
	''' order the chart uses for event icons.
	''' </summary>
	Private Enum ILEventos
		Comentario
		Diagnostico
		Mantenimiento
	End Enum
	Private Sub IniciarEventos()
		Me.HyperTrend.Eventos.Clear()
	End Sub
	''' <summary>
	''' Flips the enable flag and forces the button state to match it. Turning the history on
	''' fetches the events for the current window at once.
	''' </summary>
	Private Sub HistorialEventosButtonClick()
		Me.HyperTrend.EventosVisibles = Me.TBB_HistorialEventos.Pushed
		'-----
		Me.m_EventosEnable = Not Me.m_EventosEnable
		'-----
		Me.TBB_HistorialEventos.Pushed = Me.m_EventosEnable
		If Me.TBB_HistorialEventos.Pushed Then EventosActualizar()
	End Sub
	''' <summary>
	''' Clears the old markers and, if history is on, asks the host for events in the visible
	''' window. The host is expected to reply through EventosAgregar.
	''' </summary>
	Public Sub EventosActualizar()
		If Me.HyperTrend.Eventos.Count > 0 Then Me.HyperTrend.Eventos.Clear()
		If Me.m_EventosEnable Then
			RaiseEvent OnEventosPedirHistorial(Me.HyperTrend.FechaInicial, Me.HyperTrend.FechaFinal)
		End If
	End Sub
	''' <summary>
	''' Answers that arrive after history is turned off are discarded. Event types not listed in the
	''' Select keep the default ImageIndex of a new Evento.
	''' </summary>
	Public Sub EventosAgregar(ByVal Eventos As ColeccionDeEventos)
		Dim Evento As DTendencias.Evento
		Dim Evt As RegEvento
		'-----
		If Me.m_EventosEnable Then
			For Each Evt In Eventos
				Evento = New DTendencias.Evento
				Evento.Fecha = Evt.Fecha
				Evento.Texto = Evt.Titulo
				'------
				Select Case Evt.Tipo
					Case RegEvento.EvtTipo.Comentario : Evento.ImageIndex = ILEventos.Comentario
					Case RegEvento.EvtTipo.Diagnostico : Evento.ImageIndex = ILEventos.Diagnostico
					Case RegEvento.EvtTipo.Mantenimiento : Evento.ImageIndex = ILEventos.Mantenimiento
				End Select
				'------
				Me.HyperTrend.Eventos.Add(Evento)
			Next
			Me.HyperTrend.Refresh()
		End If
	End Sub
#End Region
#Region " Zoom "
#Region " Rangos de fechas "
	''' <summary>
	''' The member order matches the CB_Fecha item order: Hora=0 … Año=8, Personalizado=9. Combo
	''' indices and enum values are converted directly in both directions.
	''' </summary>
	Private Enum RangosDeFechas
		Hora
		Dia
		Semana
		Mes
		Bimestre
		Trimestre
		Cuatrimestre
		Semestre
		Año
		Personalizado
	End Enum
#End Region
	''' <summary>
	''' Windows shorter than one minute are ignored. Before switching, the displayed window is
	''' pushed to undo together with m_RangoActual, the range that produced it. Then every curve is
	''' emptied and a fresh request is raised for each one over the new window.
	''' </summary>
	Private Sub CambiarFecha(ByVal Desde As Date, ByVal Hasta As Date, ByVal SaveToUndo As Boolean)
		Dim Rango As TimeSpan = Hasta.Subtract(Desde)
		Dim ID As CurvaId
		Dim Tendencia As DTendencias.Tendencia
		'-----
		If Rango.TotalSeconds < 60 Then Return
		'------
		If SaveToUndo Then AddFechasForUndo(Me.HyperTrend.FechaInicial, Me.HyperTrend.FechaFinal, Me.m_RangoActual)
		'-----
		Me.HyperTrend.BeginUpdate()
		For Each ID In Me.m_Variables.Keys
			Tendencia = CType(Me.m_Variables(ID), DTendencias.Tendencia)
			Tendencia.SetCurva(Nothing, Nothing)
		Next
		'-----
		Me.m_RangoActual = Me.m_Rango
		Me.HyperTrend.SetFechas(Desde, Hasta)
		'-----
		For Each ID In Me.m_Variables.Keys
			PedirCurva(ID)
		Next
		EventosActualizar()
		' Passing False means that, with the main cursor visible, the cursor-based report is not
		' re-raised. Without a cursor the full new window is reported.
		FechaChange(False)
		Me.HyperTrend.EndUpdate()
		Me.HyperTrend.Refresh()
	End Sub
	''' <summary>
	''' Builds a window that ends at the host's current time, with the length of the chosen range.
	''' Personalizado instead takes both ends from the date dialog.
	''' </summary>
	Private Sub CambiarFecha(ByVal Rango As RangosDeFechas)
		Dim Ahora As Date
		Dim Desde As Date
		'-----
		RaiseEvent OnGetTime(Ahora)
		Select Case Rango
			Case RangosDeFechas.Año : Desde = Ahora.AddYears(-1)
			Case RangosDeFechas.Bimestre : Desde = Ahora.AddMonths(-2)
			Case RangosDeFechas.Cuatrimestre : Desde = Ahora.AddMonths(-4)
			Case RangosDeFechas.Dia : Desde = Ahora.AddDays(-1)
			Case RangosDeFechas.Hora : Desde = Ahora.AddHours(-1)
			Case RangosDeFechas.Mes : Desde = Ahora.AddMonths(-1)
			Case RangosDeFechas.Semana : Desde = Ahora.AddDays(-7)
			Case RangosDeFechas.Semestre : Desde = Ahora.AddMonths(-6)
			Case RangosDeFechas.Trimestre : Desde = Ahora.AddMonths(-3)
			Case RangosDeFechas.Personalizado
				Dim D As New FormDesdeHasta(Me.HyperTrend.FechaInicial, Me.HyperTrend.FechaFinal)
				If D.ShowDialog() = DialogResult.OK Then
					Ahora = D.Hasta
					Desde = D.Desde
				Else
					'--------
					Me.m_CBFechaLock = True
					Me.CB_Fecha.SelectedIndex = Me.m_Rango
					Me.m_CBFechaLock = False
					'-----
					Return
				End If
		End Select
		'-----
		Me.m_Rango = Rango
		CambiarFecha(Desde, Ahora, True)
		'------
	End Sub
	''' <summary>
	''' Steps back one range length, with the new window ending where the current one starts. For
	''' example, a seven-day window moves back seven days. Personalizado reuses the length of the
	''' current window.
	''' </summary>
	Private Sub AnteriorButtonClick()
		Dim Desde As Date
		Dim Hasta As Date = Me.HyperTrend.FechaInicial
		'-----
		Select Case Me.m_Rango
			Case RangosDeFechas.Año : Desde = Hasta.AddYears(-1)
			Case RangosDeFechas.Bimestre : Desde = Hasta.AddMonths(-2)
			Case RangosDeFechas.Cuatrimestre : Desde = Hasta.AddMonths(-4)
			Case RangosDeFechas.Dia : Desde = Hasta.AddDays(-1)
			Case RangosDeFechas.Hora : Desde = Hasta.AddHours(-1)
			Case RangosDeFechas.Mes : Desde = Hasta.AddMonths(-1)
			Case RangosDeFechas.Personalizado
				Dim Rango As TimeSpan = Me.HyperTrend.FechaFinal.Subtract(Me.HyperTrend.FechaInicial)
				Desde = Hasta.Subtract(Rango)
			Case RangosDeFechas.Semana : Desde = Hasta.AddDays(-7)
			Case RangosDeFechas.Semestre : Desde = Hasta.AddMonths(-6)
			Case RangosDeFechas.Trimestre : Desde = Hasta.AddMonths(-3)
		End Select
		'------
		CambiarFecha(Desde, Hasta, True)
	End Sub
	''' <summary>
	''' The forward counterpart of AnteriorButtonClick: the new window starts at the current end and
	''' has the same length.
	''' </summary>
	Private Sub PosteriorButtonClick()
		Dim Desde As Date = Me.HyperTrend.FechaFinal
		Dim Hasta As Date
		'-----
		Select Case Me.m_Rango
			Case RangosDeFechas.Año : Hasta = Desde.AddYears(1)
			Case RangosDeFechas.Bimestre : Hasta = Desde.AddMonths(2)
			Case RangosDeFechas.Cuatrimestre : Hasta = Desde.AddMonths(4)
			Case RangosDeFechas.Dia : Hasta = Desde.AddDays(1)
			Case RangosDeFechas.Hora : Hasta = Desde.AddHours(1)
			Case RangosDeFechas.Mes : Hasta = Desde.AddMonths(1)
			Case RangosDeFechas.Personalizado
				Dim Rango As TimeSpan = Me.HyperTrend.FechaFinal.Subtract(Me.HyperTrend.FechaInicial)
				Hasta = Desde.Add(Rango)
			Case RangosDeFechas.Semana : Hasta = Desde.AddDays(7)
			Case RangosDeFechas.Semestre : Hasta = Desde.AddMonths(6)
			Case RangosDeFechas.Trimestre : Hasta = Desde.AddMonths(3)
		End Select
		'------
		CambiarFecha(Desde, Hasta, True)
	End Sub
	''' <summary>
	''' Toggles the selection rectangle. The apply-zoom button is enabled only while the rectangle
	''' is visible.
	''' </summary>
	Private Sub ZoomButtonClick()
		Me.HyperTrend.SelectorVisible = Not Me.HyperTrend.SelectorVisible
		Me.TBB_Selector.Pushed = Me.HyperTrend.SelectorVisible
		Me.TBB_ZoomSelector.Enabled = Me.HyperTrend.SelectorVisible
	End Sub
	Private Sub Zoom()
		Me.HyperTrend.BeginUpdate()
		Me.HyperTrend.SelectorVisible = False
		Me.TBB_Selector.Pushed = False
		Me.TBB_ZoomSelector.Enabled = False
		' After zooming, the range becomes Personalizado, so previous/next then step by the span
		' that was selected.
		Me.m_Rango = RangosDeFechas.Personalizado
		CambiarFecha(Me.HyperTrend.SelectorFecha1, Me.HyperTrend.SelectorFecha2, True)
		Me.HyperTrend.EndUpdate()
		Me.HyperTrend.Refresh()
	End Sub
	''' <summary>
	''' Keeps the current range length and moves the window so it ends at the given time. The change
	''' is recorded for undo.
	''' </summary>
	Public Sub SetFecha(ByVal hasta As Date)
		Dim Desde As Date
		Select Case Me.m_Rango
			Case RangosDeFechas.Año : Desde = hasta.AddYears(-1)
			Case RangosDeFechas.Bimestre : Desde = hasta.AddMonths(-2)
			Case RangosDeFechas.Cuatrimestre : Desde = hasta.AddMonths(-4)
			Case RangosDeFechas.Dia : Desde = hasta.AddDays(-1)
			Case RangosDeFechas.Hora : Desde = hasta.AddHours(-1)
			Case RangosDeFechas.Mes : Desde = hasta.AddMonths(-1)
			Case RangosDeFechas.Personalizado : Dim Rango As TimeSpan = Me.HyperTrend.FechaFinal.Subtract(Me.HyperTrend.FechaInicial) : Desde = hasta.Subtract(Rango)
			Case RangosDeFechas.Semana : Desde = hasta.AddDays(-7)
			Case RangosDeFechas.Semestre : Desde = hasta.AddMonths(-6)
			Case RangosDeFechas.Trimestre : Desde = hasta.AddMonths(-3)
		End Select
		CambiarFecha(Desde, hasta, True)
	End Sub


#End Region
#Region " Undo Fechas "
	''' <summary>
	''' A bounded stack held in three parallel arrays. When it is full, entries 1..9 shift down one
	''' slot and the new entry takes slot 9, so the oldest entry is dropped and the counter stays at
	''' 10.
	''' </summary>
	Private Sub AddFechasForUndo(ByVal Desde As Date, ByVal Hasta As Date, ByVal Rango As RangosDeFechas)
		If Me.m_UFechasCounter < UNDOLENGH Then
			Me.m_UFechasDesde(Me.m_UFechasCounter) = Desde
			Me.m_UFechasHasta(Me.m_UFechasCounter) = Hasta
			Me.m_UFechasRango(Me.m_UFechasCounter) = Rango
			'-----
			Me.m_UFechasCounter += 1
		Else
			Dim I As Integer
			For I = 0 To UNDOLENGH - 2
				Me.m_UFechasDesde(I) = Me.m_UFechasDesde(I + 1)
				Me.m_UFechasHasta(I) = Me.m_UFechasHasta(I + 1)
				Me.m_UFechasRango(I) = Me.m_UFechasRango(I + 1)
			Next
			Me.m_UFechasDesde(UNDOLENGH - 1) = Desde
			Me.m_UFechasHasta(UNDOLENGH - 1) = Hasta
			Me.m_UFechasRango(UNDOLENGH - 1) = Rango
		End If
	End Sub
	''' <summary>
	''' Pops the newest entry and restores both its window and its range, without pushing the
	''' current window, so repeated undo walks back through history.
	''' </summary>
	Private Sub UndoZoomButtonClick()
		If Me.m_UFechasCounter > 0 Then
			Me.m_UFechasCounter -= 1
			Me.m_Rango = Me.m_UFechasRango(Me.m_UFechasCounter)
			CambiarFecha(Me.m_UFechasDesde(Me.m_UFechasCounter), Me.m_UFechasHasta(Me.m_UFechasCounter), False)
		End If
	End Sub
	Private ReadOnly Property UndoZoomEnable() As Boolean
		Get
			Return Me.m_UFechasCounter > 0
		End Get
	End Property
#End Region
#Region " Cursor "

	''' <summary>
	''' Always hides both cursors and unpresses their buttons, whatever the value. The flag only
	''' decides whether the cursor buttons can be used. Both date events are then raised with the
	''' full window.
	''' </summary>
	Private Sub CursorEnable(ByVal Value As Boolean)
		Me.HyperTrend.CursorVisible = False
		Me.HyperTrend.CursorAuxVisible = False
		'------
		Me.TBB_Cursor1.Pushed = False
		Me.TBB_Cursor2.Pushed = False
		'-----
		Me.TBB_Cursor1.Enabled = Value
		Me.TBB_Cursor2.Enabled = Value
		FechaChange(True)
		FechaRefChange()
	End Sub

	''' <summary>
	''' On showing the cursor, it is placed before it becomes visible and focus goes to the chart,
	''' which lets keyboard input reach the chart.
	''' </summary>
	Private Sub CursorPrincipalButtonClick()
		If Me.HyperTrend.CursorVisible Then
			Me.HyperTrend.CursorVisible = False
			Me.TBB_Cursor1.Pushed = False
		Else
			Me.TBB_Cursor1.Pushed = True
			Me.HyperTrend.CursorFecha = GetCursorPrincipalTime()
			Me.HyperTrend.CursorVisible = True
			Me.HyperTrend.Focus()
		End If
		FechaChange(True)

	End Sub
	Private Sub CursorSecundarioButtonClick()
		If Me.HyperTrend.CursorAuxVisible Then
			Me.HyperTrend.CursorAuxVisible = False
			Me.TBB_Cursor2.Pushed = False
		Else
			Me.TBB_Cursor2.Pushed = True
			Me.HyperTrend.CursorAuxFecha = GetCursorSecundarioTime()
			Me.HyperTrend.CursorAuxVisible = True
			Me.HyperTrend.Focus()
		End If
		FechaRefChange()
	End Sub
	''' <summary>
	''' Places the main cursor at the selected curve's maximum when that maximum is nonzero and its
	''' time falls inside the window. Otherwise it uses the window midpoint, halving each tick count
	''' before adding. For example, ticks of 100 and 300 give 200.
	''' </summary>
	Private Function GetCursorPrincipalTime() As Date
		Dim Tiempo As Date
		'------
		If Me.HyperTrend.TendenciaSeleccionada IsNot Nothing _
		AndAlso Me.HyperTrend.TendenciaSeleccionada.Maximo <> 0 Then
			With Me.HyperTrend.TendenciaSeleccionada
				Tiempo = .FechaDelMaximo
				If Tiempo >= Me.HyperTrend.FechaInicial AndAlso Tiempo <= Me.HyperTrend.FechaFinal Then Return Tiempo
			End With
		End If
		'-----
		Return New Date(CLng(Me.HyperTrend.FechaInicial.Ticks / 2 + Me.HyperTrend.FechaFinal.Ticks / 2))
	End Function
	''' <summary>
	''' Same rule as the main cursor, but it uses the selected curve's nonzero minimum and its time.
	''' </summary>
	Private Function GetCursorSecundarioTime() As Date
		Dim Tiempo As Date
		'------
		If Me.HyperTrend.TendenciaSeleccionada IsNot Nothing _
		AndAlso Me.HyperTrend.TendenciaSeleccionada.Minimo <> 0 Then
			With Me.HyperTrend.TendenciaSeleccionada
				Tiempo = .FechaDelMinimo
				If Tiempo >= Me.HyperTrend.FechaInicial AndAlso Tiempo <= Me.HyperTrend.FechaFinal Then Return Tiempo
			End With
		End If
		'-----
		Return New Date(CLng(Me.HyperTrend.FechaInicial.Ticks / 2 + Me.HyperTrend.FechaFinal.Ticks / 2))
	End Function
#End Region
#Region " Eventos HyperTrend "
	Private Sub HyperTrend_OnVisibilidadReferenciaChanged() Handles HyperTrend.OnTablasVisiblesChanged
		Me.TBB_Tablas.Pushed = Me.HyperTrend.TablasVisibles
	End Sub
	Private Sub HyperTrend_OnCambiarFechas() Handles HyperTrend.OnCambiarFechas
		' Index 9 is Personalizado. Setting it fires SelectedIndexChanged, which opens the
		' date dialog. When it is already selected, the dialog is opened directly. This is
		' skipped while requests are pending, because the combo is disabled then.
		If Not Me.CB_Fecha.Enabled Then Return
		If Me.CB_Fecha.SelectedIndex = 9 Then
			CambiarFecha(RangosDeFechas.Personalizado)
		Else
			Me.CB_Fecha.SelectedIndex = 9 'Personalizado
		End If
	End Sub
#End Region
#Region " Event Handlers "
#Region " Toolbar navegación "
	''' <summary>
	''' Only the previous, next and configure buttons act here. Other buttons on this toolbar are
	''' ignored.
	''' </summary>
	Private Sub TB_Navegacion_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TB_Navegacion.ButtonClick
		If e.Button Is Me.TBB_Anterior Then
			AnteriorButtonClick()
		ElseIf e.Button Is Me.TBB_Posterior Then
			PosteriorButtonClick()
		ElseIf e.Button Is Me.TBB_CfgTendencias Then
			RaiseEvent OnConfigurarTendencias()
		End If
	End Sub
#End Region
#Region " Toolbar General "
	Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar.ButtonClick
		If e.Button Is Me.TBB_Selector Then
			ZoomButtonClick()
		ElseIf e.Button Is Me.TBB_ZoomUndo Then
			UndoZoomButtonClick()
		ElseIf e.Button Is Me.TBB_VerTodo Then
			Me.HyperTrend.AjustarEjesY()
		ElseIf e.Button Is Me.TBB_AjustarRango Then
			Me.HyperTrend.AjustarRango()
		ElseIf e.Button Is Me.TBB_Cursor1 Then
			CursorPrincipalButtonClick()
		ElseIf e.Button Is Me.TBB_Cursor2 Then
			CursorSecundarioButtonClick()
		ElseIf e.Button Is Me.TBB_ZoomSelector Then
			Zoom()
		ElseIf e.Button Is Me.TBB_Tablas Then
			Me.HyperTrend.TablasVisibles = Not Me.HyperTrend.TablasVisibles
		ElseIf e.Button Is Me.TBB_HistorialEventos Then
			HistorialEventosButtonClick()
		End If
	End Sub
#End Region
#Region " Combo Fechas "
	Private m_CBFechaLock As Boolean = False
	''' <summary>
	''' The lock lets code set SelectedIndex without triggering a window change. A negative index,
	''' meaning no selection, is ignored. Any index above 8 is treated as Personalizado.
	''' </summary>
	Private Sub CB_Fecha_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Fecha.SelectedIndexChanged
		If Me.m_CBFechaLock Then Return
		'------
		If Me.CB_Fecha.SelectedIndex < 0 Then Return
		Select Case Me.CB_Fecha.SelectedIndex
			Case 0 : CambiarFecha(RangosDeFechas.Hora)
			Case 1 : CambiarFecha(RangosDeFechas.Dia)
			Case 2 : CambiarFecha(RangosDeFechas.Semana)
			Case 3 : CambiarFecha(RangosDeFechas.Mes)
			Case 4 : CambiarFecha(RangosDeFechas.Bimestre)
			Case 5 : CambiarFecha(RangosDeFechas.Trimestre)
			Case 6 : CambiarFecha(RangosDeFechas.Cuatrimestre)
			Case 7 : CambiarFecha(RangosDeFechas.Semestre)
			Case 8 : CambiarFecha(RangosDeFechas.Año)
			Case Else : CambiarFecha(RangosDeFechas.Personalizado)
		End Select
	End Sub
#End Region
	Private Sub HyperTrend_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HyperTrend.DoubleClick
		If Me.HyperTrend.MousePosicion = DTendencias.EMousePlace.EscalaAmplitud Then SetTrdEscalaAmp()
	End Sub
#Region " Menú Contextual "
	''' <summary>
	''' Each item is shown only for the chart region under the mouse. Changing dates is also hidden
	''' while the combo is disabled by pending requests.
	''' </summary>
	Private Sub CM_Tendencias_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Tendencias.Popup
		Me.MI_CopiarTendencias.Enabled = Me.HyperTrend.TendenciasVisibles
		Me.MI_CambiarEscala.Visible = (Me.HyperTrend.MousePosicion = DTendencias.EMousePlace.EscalaAmplitud)
		Me.MI_CambiarFechas.Visible = (Me.HyperTrend.MousePosicion = DTendencias.EMousePlace.EscalaTiempo AndAlso Me.CB_Fecha.Enabled)
		Me.MI_AjustarEscala.Enabled = Me.HyperTrend.AjustarEscalaEnable
		Me.MI_AjustarEscalaAlRango.Enabled = Me.HyperTrend.AjustarRangoEnable
	End Sub
	Private Sub MI_CambiarEscala_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CambiarEscala.Click
		If Me.HyperTrend.MousePosicion = DTendencias.EMousePlace.EscalaAmplitud Then SetTrdEscalaAmp()
	End Sub
	''' <summary>
	''' The dialog works in display units: the axis limits are multiplied by KUnidad, and the values
	''' entered are divided back. For example, Max 2 with KUnidad 1000 shows 2000, and entering 3000
	''' stores 3. Digital axes ignore the typed limits and get their fixed digital scale.
	''' </summary>
	Private Sub SetTrdEscalaAmp()
		Dim Dlg As New FormEscalaMaxMin(Me.HyperTrend.MouseUndSelected)
		Dim EjeY As DTendencias.EjeY = CType(Me.HyperTrend.EjesY(Me.HyperTrend.MouseUndSelected), DTendencias.EjeY)
		'-------
		Dlg.EscMaximo = EjeY.Max * EjeY.KUnidad
		Dlg.EscMinimo = EjeY.Min * EjeY.KUnidad
		'------
		If Dlg.ShowDialog <> DialogResult.OK Then Return
		'------
		If EjeY.Digital Then
			EjeY.SetEscalaDigital()
		Else
			EjeY.Max = CSng(Dlg.EscMaximo / EjeY.KUnidad)
			EjeY.Min = CSng(Dlg.EscMinimo / EjeY.KUnidad)
		End If
		'-----
		Me.HyperTrend.Refresh()
	End Sub
	Private Sub MI_CambiarFechas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CambiarFechas.Click
		CambiarFecha(RangosDeFechas.Personalizado)
	End Sub
	Private Sub MI_AjustarEscala_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_AjustarEscala.Click
		If Me.HyperTrend.MousePosicion <> DTendencias.EMousePlace.None Then Me.HyperTrend.AjustarEjesY()
	End Sub
	Private Sub MI_AjustarEscalaAlRango_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_AjustarEscalaAlRango.Click
		If Me.HyperTrend.MousePosicion <> DTendencias.EMousePlace.None Then Me.HyperTrend.AjustarRango()
	End Sub
	Private Sub MI_CopiarTendencias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_CopiarTendencias.Click
		Me.HyperTrend.CopiarGrafico(Me.HyperTrend.TablasVisibles)
	End Sub
#End Region
#End Region
#Region " Cambios de cursor y curva activa "
#Region " Cambio de Cursor "
	''' <summary>
	''' With the secondary cursor shown, the reference span runs from the window start to that
	''' cursor and RefEnable is True. Otherwise the whole window is reported with RefEnable False.
	''' </summary>
	Private Sub FechaRefChange()
		If Me.HyperTrend.CursorAuxVisible Then
			RaiseEvent OnFechaRefChange(True, Me.HyperTrend.FechaInicial, Me.HyperTrend.CursorAuxFecha)
		Else
			RaiseEvent OnFechaRefChange(False, Me.HyperTrend.FechaInicial, Me.HyperTrend.FechaFinal)
		End If
	End Sub
	''' <summary>
	''' Without the main cursor, the whole window is always reported. With it, the span from the
	''' window start to the cursor is reported only when CursorChange is True.
	''' </summary>
	Private Sub FechaChange(ByVal CursorChange As Boolean)
		If Me.HyperTrend.CursorVisible Then
			'-----
			If CursorChange Then RaiseEvent OnFechaChange(Me.HyperTrend.FechaInicial, Me.HyperTrend.CursorFecha)
		Else
			RaiseEvent OnFechaChange(Me.HyperTrend.FechaInicial, Me.HyperTrend.FechaFinal)
		End If
	End Sub
	Private Sub HyperTrend_OnCursorPrincipalCambioDeFecha(ByVal fecha As Date) Handles HyperTrend.OnCursorFechaChanged
		FechaChange(True)
	End Sub
	Private Sub HyperTrend_OnCursorSecundarioCambioDeFecha(ByVal fecha As Date) Handles HyperTrend.OnCursorAuxFechaChanged
		FechaRefChange()
	End Sub
#End Region
#Region " Curva Activa "
	''' <summary>
	''' Serves both internal calls and the chart's own selection event. It finds the id whose value
	''' is this same Tendencia object. If there is no match, or if Curva is Nothing, it marks no
	''' active curve by setting MIndex to -1 and clears the chart selection.
	''' </summary>
	Private Sub CurvaActivaChange(ByVal Curva As DTendencias.Tendencia) Handles HyperTrend.OnTendenciaSeleccionadaChanged
		Dim Id As CurvaId
		If Curva IsNot Nothing Then
			For Each Id In Me.m_Variables.Keys
				If Me.m_Variables(Id) Is Curva Then
					Me.m_IdCurvaActiva = Id
					Me.HyperTrend.TendenciaSeleccionada = Curva
					Return
				End If
			Next
		End If
		'------
		Me.m_IdCurvaActiva.MIndex = -1
		Me.HyperTrend.TendenciaSeleccionada = Nothing
	End Sub
#End Region
#End Region
#Region " GetCurvaActiva "
	''' <summary>
	''' Returns -1 when no curve is active.
	''' </summary>
	Public ReadOnly Property MaquinaActiva() As Integer
		Get
			Return Me.m_IdCurvaActiva.MIndex
		End Get
	End Property
	''' <summary>
	''' Lists the ids whose Tipo is VarTipo.Variables, excluding the active id, and appends the
	''' active id last, even when its MIndex is -1.
	''' </summary>
	Public Function GetCurvas() As System.Collections.IList
		Dim Ids As New ArrayList
		Dim Id As CurvaId
		'-----
		For Each Id In Me.m_Variables.Keys
			If Not Id.Equals(Me.m_IdCurvaActiva) AndAlso _
			Id.Tipo = VarTipo.Variables Then Ids.Add(Id)
		Next
		Ids.Add(Me.m_IdCurvaActiva)
		Return Ids
	End Function
	Public Function GetCurvaActiva() As CurvaId
		Return Me.m_IdCurvaActiva
	End Function
#End Region
#Region " Exportacion "
	''' <summary>
	''' Both checks must hold before ExportarTendencia is called, because that method reads the
	''' selected curve's name without testing it for Nothing.
	''' </summary>
	Public Function ExportarTendenciaEnable() As Boolean
		Return (Not Me.HyperTrend.TendenciaSeleccionada Is Nothing) AndAlso (Me.m_IdCurvaActiva.MIndex > -1)
	End Function
	''' <summary>
	''' Backslashes in the curve name become dots, giving a usable default file name.
	''' FileMode.Create overwrites an existing file. Open failures and write failures show separate
	''' messages, and the stream is always closed once it has been opened.
	''' </summary>
	Public Sub ExportarTendencia()
		Me.SFD_Export.RestoreDirectory = True
		Me.SFD_Export.FileName = Me.HyperTrend.TendenciaSeleccionada.Nombre.Replace("\", ".") & ".csv"
		'------
		If Me.SFD_Export.ShowDialog() = DialogResult.OK Then
			Dim fs As System.IO.FileStream
			'------
			Try
				fs = New System.IO.FileStream(Me.SFD_Export.FileName, System.IO.FileMode.Create)
			Catch ex As Exception
				MsgService.ShowMsg("Msg_Tendecias1", MsgBoxStyle.Critical)
				Return
			End Try
			Try
				ExportarCurva(fs, Me.HyperTrend.TendenciaSeleccionada)
			Catch ex As Exception
				MsgService.ShowMsg("Msg_Tendecias2", MsgBoxStyle.Critical)
			Finally
				fs.Close()
			End Try
		End If
	End Sub
	''' <summary>
	''' Writes a header line, then one line per point: the short date, the long time, the culture's
	''' list separator and the value. It walks Puntos by length and reads Fechas at the same index.
	''' </summary>
	Private Sub ExportarCurva(ByVal fs As System.IO.FileStream, ByVal Curva As DTendencias.Tendencia)
		Dim Cont As Integer
		' The current culture supplies the separator, so the file matches the list separator the
		' user's spreadsheet expects, for example ";" in cultures where "," is the decimal mark.
		Dim SeparadorLista As String = CultureInfo.CurrentCulture.TextInfo.ListSeparator
		'----
		AddText(fs, MsgService.GetMsg("Fecha") & SeparadorLista & Curva.Nombre & "  [" & Curva.Unidad & "]" & vbCrLf)
		For Cont = 0 To Curva.Puntos.Length - 1
			AddText(fs, _
			Curva.Fechas(Cont).ToShortDateString & " " & _
			Curva.Fechas(Cont).ToLongTimeString & _
			SeparadorLista & Curva.Puntos(Cont).ToString & vbCrLf)
		Next
	End Sub
	''' <summary>
	''' Encodes with Encoding.Default, the system ANSI code page, so the output carries no
	''' byte-order mark.
	''' </summary>
	Private Sub AddText(ByVal fs As System.IO.FileStream, ByVal value As String)
		Dim info() As Byte = System.Text.Encoding.Default.GetBytes(value)
		fs.Write(info, 0, info.Length)
	End Sub
#End Region
#Region " Atributos "
	''' <summary>
	''' The number of points requested for each curve per window. It is also the divisor when the
	''' invalid-time gap is derived.
	''' </summary>
	Private Const RESTEMPORAL As Integer = 4000
	Private m_Variables As New Hashtable
	Private IdsEnUso As New ArrayList
	Private m_VarSelectEnabled As Boolean = True
	Private m_EventosEnable As Boolean = False
	''' <summary>
	''' The range that produced the window now displayed. It is recorded with that window when the
	''' window is pushed to undo.
	''' </summary>
	Private m_RangoActual As RangosDeFechas = RangosDeFechas.Mes
	''' <summary>
	''' The range that previous/next and SetFecha use to size the next window.
	''' </summary>
	Private m_Rango As RangosDeFechas = RangosDeFechas.Mes
	''' <summary>
	''' The capacity of the undo stack, and also the limit AgregarVariable places on the number of
	''' curves.
	''' </summary>
	Private Const UNDOLENGH As Integer = 10
	Private m_UFechasDesde(UNDOLENGH - 1) As Date
	Private m_UFechasHasta(UNDOLENGH - 1) As Date
	Private m_UFechasRango(UNDOLENGH - 1) As RangosDeFechas
	Private m_UFechasCounter As Integer = 0
	Private m_SelectedCurva As DTendencias.Tendencia
	''' <summary>
	''' Key of the active curve. MIndex -1 means there is none.
	''' </summary>
	Private m_IdCurvaActiva As CurvaId

	''' <summary>
	''' Used as the Hashtable key, so two ids are the same curve only when all four fields are
	''' equal.
	''' </summary>
	Public Structure CurvaId
		Public MIndex As Short
		Public Tipo As VarTipo
		Public VarIndex As Short
		Public VarSubIndex As Short
	End Structure
#End Region
#Region " Eventos "
	''' <summary>
	''' Passed ByRef: the handler writes the current time into Ahora, and every "now" used here
	''' comes from this handler.
	''' </summary>
	Public Event OnGetTime(ByRef Ahora As Date)
	Public Event OnEventosPedirHistorial(ByVal Desde As Date, ByVal Hasta As Date)
	''' <summary>
	''' The handler is expected to answer with AgregarCurva for the same id, exactly once per
	''' request, so that PedidoCounter returns to zero.
	''' </summary>
	Public Event OnPedirVariable(ByVal Id As CurvaId, ByVal Desde As Date, ByVal Hasta As Date, ByVal Cantidad As Integer)
	Public Event OnConfigurarTendencias()
	Public Event OnFechaChange(ByVal Desde As Date, ByVal Hasta As Date)
	Public Event OnCurvaActivaChange(ByVal Id As CurvaId, ByVal MostrarEsp As Boolean, ByVal MostrarFdo As Boolean, _
	ByVal MostrarOrb As Boolean)
	Public Event OnFechaRefChange(ByVal RefEnable As Boolean, ByVal Desde As Date, ByVal Hasta As Date)
#End Region
End Class
