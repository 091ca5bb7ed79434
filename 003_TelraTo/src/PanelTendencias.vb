' Shows live trend curves of a machine's measured inputs in the DTen chart and lets the user pan,
' zoom, rescale and hide them. Each nested TrendItem subclass wraps one source (rpm, analog,
' digital, a point's dynamic variable or a parameter), copies its name, unit and alarm range into
' the base trend, and pushes the source's current value on each AgregarMedicion. SetTrends hands a
' ColeccionDeTrendItems to the chart, plotting at most ten visible items over a span of interval
' times buffer length times 1000. Toolbar and context-menu handlers then change DTen's axes, or
' raise events so the host can configure trends or show properties. Actualizar reads m_MTQSrv,
' which only SetTrends assigns, so SetTrends must run first.
Imports System.Math
Imports Dalnolix.MTQOnLine.Entity
Imports System.Drawing.Printing


Partial Class PanelTendencias
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Abstract base for plotted series; Len is passed unchanged to the base trend constructor, and
    ''' each subclass binds one data source.
    ''' </summary>
    Friend MustInherit Class TrendItem
        Inherits DTendenciasRT.Tendencia
        ''' <summary>
        ''' Implementations append exactly one sample, the source's current value plus its validity
        ''' flag, through the base Add.
        ''' </summary>
        Public MustOverride Sub AgregarMedicion()
        Public Sub New(ByVal Len As Integer)
            MyBase.New(Len)
        End Sub
    End Class
    Friend Class TrendRpm
        Inherits TrendItem

        Private m_ER As MEntradaRpm

        Public Sub New(ByVal ER As MEntradaRpm, ByVal Len As Integer)
            MyBase.New(Len)
            m_ER = ER
            ' The display name is the source name translated through MsgService, not the raw name.
            Me.Nombre = MsgService.GetMsg(ER.Nombre)
            Me.Unidad = "RPM"
            ' The vertical bounds come from the alarm configuration's range, so changing that
            ' range changes the default axis limits.
            Me.Maximo = m_ER.AlrCfg.RangoMax
            Me.Minimo = m_ER.AlrCfg.RangoMin
            Me.Digital = False
        End Sub

        Public Overrides Sub AgregarMedicion()
            MyBase.Add(m_ER.Valor, m_ER.Estado.ValorValido)
        End Sub

        Public ReadOnly Property EntradaRpm() As MEntradaRpm
            Get
                Return m_ER
            End Get
        End Property
    End Class
    Friend Class TrendAnl
        Inherits TrendItem

        Private m_EA As MEntradaAnalogica

        Public Sub New(ByVal EA As MEntradaAnalogica, ByVal Len As Integer)
            MyBase.New(Len)
            m_EA = EA
            ' Unlike TrendRpm, the unit is taken from the input itself.
            Me.Nombre = MsgService.GetMsg(m_EA.Nombre)
            Me.Unidad = m_EA.Unidad
            Me.Maximo = m_EA.AlrCfg.RangoMax
            Me.Minimo = m_EA.AlrCfg.RangoMin
            Me.Digital = False
        End Sub

        Public Overrides Sub AgregarMedicion()
            MyBase.Add(m_EA.Valor, m_EA.Estado.ValorValido)
        End Sub

        Public ReadOnly Property EntradaAnalogica() As MEntradaAnalogica
            Get
                Return m_EA
            End Get
        End Property
    End Class
    Friend Class TrendDig
        Inherits TrendItem

        Private m_ED As MEntradaDigital

        Public Sub New(ByVal ED As MEntradaDigital, ByVal Len As Integer)
            MyBase.New(Len)
            m_ED = ED
            Me.Nombre = MsgService.GetMsg(m_ED.Nombre)
            ' Digital trends set no Maximo or Minimo; Digital = True marks the series as
            ' two-state.
            Me.Unidad = " "
            Me.Digital = True
        End Sub

        Public Overrides Sub AgregarMedicion()
            ' True is stored as 1.0 and False as 0.0, with the input's validity passed through
            ' unchanged.
            If m_ED.Valor Then
                MyBase.Add(1.0F, m_ED.Estado.ValorValido)
            Else
                MyBase.Add(0.0F, m_ED.Estado.ValorValido)
            End If
        End Sub

        Public ReadOnly Property EntradaDigital() As MEntradaDigital
            Get
                Return m_ED
            End Get
        End Property
    End Class
    Friend Class TrendDyn
        Inherits TrendItem

        Private m_Pnt As MEntradaPunto
        Private m_ED As MEntradaPunto.MVariableDinamica
        ''' <summary>
        ''' m_VarFase is set only for phase variables; m_FaseAnt holds the last unwrapped phase, and
        ''' 180 is the start and reset value used for comparison.
        ''' </summary>
        Private m_VarFase As Boolean = False
        Private m_FaseAnt As Single = 180.0F

        Public Sub New(ByVal Pnt As MEntradaPunto, ByVal ED As MEntradaPunto.MVariableDinamica, ByVal Len As Integer)
            MyBase.New(Len)
            m_Pnt = Pnt
            m_ED = ED
            ' Point-based trends are named "point user name\translated variable name", which keeps
            ' the same variable on different points apart.
            Me.Nombre = m_Pnt.NombreUsr & "\" & MsgService.GetMsg(m_ED.Nombre)
            Me.Unidad = Unidades.GetStrUnidad(m_ED.Unidad)
            ' KUnidad is stored with the unit; CambiarEscala multiplies axis values by it for
            ' display and divides by it when applying user input.
            Me.KUnidad = Unidades.GetKUnidad(m_ED.Unidad)
            Me.Maximo = m_ED.AlrCfg.RangoMax
            Me.Minimo = m_ED.AlrCfg.RangoMin
            ' Phase variables get a 360-degree modulus and are unwrapped in AgregarMedicion, so a
            ' crossing of 0/360 doesn't draw a vertical jump.
            If m_ED.Procesamiento = EProcesamiento.VariableFase Then
                Me.UnidadModulo = 360.0F
                m_VarFase = True
            End If
            Me.Digital = False
        End Sub

        ''' <summary>
        ''' Phase samples are unwrapped by shifting the reading in whole turns until it lies within
        ''' 180 of the previous sample. Example: previous 350, reading 10: 350 - 10 = 340 &gt; 180,
        ''' so R = 370; 370 - 350 = 20, so 370 is stored.
        ''' </summary>
        Public Overrides Sub AgregarMedicion()
            If m_VarFase Then
                If m_ED.Estado.ValorValido Then
                    Dim R As Single = m_ED.Valor
                    Do While m_FaseAnt - R > 180.0F
                        R += 360.0F
                    Loop
                    Do While R - m_FaseAnt > 180.0F
                        R -= 360.0F
                    Loop
                    ' Unwrapping past ±7200 (20 turns) drops back to the raw reading. Example:
                    ' previous 7190, reading 20 is shifted up to 7220, which exceeds 7200, so 20
                    ' is stored and becomes the new reference.
                    If R > 7200.0F Or R < -7200.0F Then R = m_ED.Valor
                    MyBase.Add(R, True)
                    m_FaseAnt = R
                Else
                    ' An invalid sample is stored as 0 with the invalid flag, and the reference
                    ' returns to 180 so unwrapping restarts cleanly at the next valid value.
                    MyBase.Add(0, False)
                    m_FaseAnt = 180.0F
                End If
            Else
                ' Non-phase variables are stored as read, with no unwrapping.
                MyBase.Add(m_ED.Valor, m_ED.Estado.ValorValido)
            End If
        End Sub

        Public ReadOnly Property EntradaPunto() As MEntradaPunto
            Get
                Return m_Pnt
            End Get
        End Property
        Public ReadOnly Property VariableDinamica() As MEntradaPunto.MVariableDinamica
            Get
                Return m_ED
            End Get
        End Property
    End Class
    Friend Class TrendPar
        Inherits TrendItem

        Private m_Pnt As MEntradaPunto
        Private m_EP As Parametro

        Public Sub New(ByVal Pnt As MEntradaPunto, ByVal EP As Parametro, ByVal Len As Integer)
            MyBase.New(Len)
            m_EP = EP
            m_Pnt = Pnt
            ' Named like TrendDyn, as point user name, a backslash and the translated parameter
            ' name.
            Me.Nombre = m_Pnt.NombreUsr & "\" & MsgService.GetMsg(m_EP.Nombre)
            Me.Unidad = Unidades.GetStrUnidad(m_EP.Unidad)
            Me.KUnidad = Unidades.GetKUnidad(m_EP.Unidad)
            Me.Maximo = m_EP.AlrCfg.RangoMax
            Me.Minimo = m_EP.AlrCfg.RangoMin
            Me.Digital = False
        End Sub

        Public Overrides Sub AgregarMedicion()
            MyBase.Add(m_EP.Valor, m_EP.Estado.ValorValido)
        End Sub

        Public ReadOnly Property EntradaParametro() As Parametro
            Get
                Return m_EP
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Typed list of TrendItem that also carries the sampling interval and buffer length; both are
    ''' fixed at construction and only read by SetTrends to compute the chart's total time.
    ''' </summary>
    Friend Class ColeccionDeTrendItems
        Inherits CollectionBase
        Private m_IntervaloDeMedicion As Integer
        Private m_BufferLen As Integer

        Public ReadOnly Property IntervaloDeMedicion() As Integer
            Get
                Return m_IntervaloDeMedicion
            End Get
        End Property
        Public ReadOnly Property BufferLen() As Integer
            Get
                Return m_BufferLen
            End Get
        End Property

        Public Sub New(ByVal IntervaloDeMedicion As Integer, ByVal BufferSize As Integer)
            m_IntervaloDeMedicion = IntervaloDeMedicion
            m_BufferLen = BufferSize
        End Sub
        Default Public Property Item(ByVal index As Integer) As TrendItem
            Get
                Return CType(List(index), TrendItem)
            End Get
            Set(ByVal Value As TrendItem)
                List(index) = Value
            End Set
        End Property
        Public Function Add(ByVal value As TrendItem) As Integer
            Return (List.Add(value))
        End Function

        Public Function IndexOf(ByVal value As TrendItem) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As TrendItem)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As TrendItem)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As TrendItem) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' The On* hooks reject any object that isn't a TrendItem with ArgumentException, including
        ''' values that reach the list through the untyped IList interface.
        ''' </summary>
        Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As [Object])
            If Not (TypeOf value Is TrendItem) Then Throw New ArgumentException("value must be of type TrendItem.", "value")
        End Sub

        Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As [Object])
            If Not (TypeOf value Is TrendItem) Then Throw New ArgumentException("value must be of type TrendItem.", "value")
        End Sub

        Protected Overrides Sub OnSet(ByVal index As Integer, ByVal oldValue As [Object], ByVal newValue As [Object])
            If Not (TypeOf newValue Is TrendItem) Then Throw New ArgumentException("newValue must be of type TrendItem.", "value")
        End Sub

        Protected Overrides Sub OnValidate(ByVal value As [Object])
            If Not (TypeOf value Is TrendItem) Then Throw New ArgumentException("value must be of type TrendItem.", "value")
        End Sub
    End Class

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' m_MTQSrv, m_M and m_Trends stay Nothing until SetTrends is called.
    ''' </summary>
    Private m_MTQSrv As MTQServidor
    Private m_M As Maquina
    Private m_Trends As ColeccionDeTrendItems
    ''' <summary>
    ''' When False, the config button, its separator, the configure menu item and the hide action
    ''' are all unavailable.
    ''' </summary>
    Private m_VarSelectEnabled As Boolean = True

    Public Event OnMostrarPropiedades(ByVal Value As TrendItem)
    Public Event OnTendenciasChanged()
    Public Event OnConfigurarTendencias()

    Public ReadOnly Property Tendencias() As ColeccionDeTrendItems
        Get
            Return m_Trends
        End Get
    End Property

    Public Property VarSelectEnabled() As Boolean
        Get
            Return m_VarSelectEnabled
        End Get
        Set(ByVal Value As Boolean)
            ' Only the config button and its separator are hidden here; the context menu reads the
            ' flag each time it opens.
            m_VarSelectEnabled = Value
            TBB_Config.Visible = Value
            TBB_Sep1.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the chart's series inside BeginUpdate/EndUpdate so it redraws once. If Value is
    ''' Nothing the chart is left empty and Tiempo keeps its previous value.
    ''' </summary>
    Public Sub SetTrends(ByVal MTQSrv As MTQServidor, ByVal M As Maquina, ByVal Value As ColeccionDeTrendItems)
        DTen.BeginUpdate()
        DTen.Tendencias.Clear()
        m_MTQSrv = MTQSrv
        m_M = M
        m_Trends = Value
        Dim Count As Integer = 0
        If Not m_Trends Is Nothing Then
            ' Int64 math avoids overflow; e.g. interval 5 and buffer 720 give Tiempo = 5 * 720 *
            ' 1000 = 3,600,000.
            DTen.Tiempo = Convert.ToInt64(Value.IntervaloDeMedicion) * Convert.ToInt64(Value.BufferLen) * 1000
            For Each TI As TrendItem In m_Trends
                ' Only the first ten visible items, in collection order, are plotted; the others
                ' remain in m_Trends but are not drawn.
                If TI.Visible And Count < 10 Then
                    DTen.Tendencias.Add(TI)
                    Count += 1
                End If
            Next
        End If
        DTen.EndUpdate()
        DTen.Refresh()
    End Sub
    Public Sub Actualizar()
        ' The start time must be set before Actualizar so new samples line up on the time axis.
        DTen.SetTiempoInicial(m_MTQSrv.TrendInitTime)
        DTen.Actualizar()
    End Sub

    ''' <summary>
    ''' Opens a scale dialog for the unit axis under the mouse, doing nothing if none is there.
    ''' Linear axes show values multiplied by KUnidad and convert back on OK: Max 2 with KUnidad
    ''' 1000 shows 2000, and an entry of 3000 sets 3. Axes with a nonzero MouseUndModSelected use
    ''' the phase dialog with no conversion.
    ''' </summary>
    Private Sub CambiarEscala()
        Dim Unidad As String = DTen.MouseUndSelected
        If Unidad Is Nothing Then Return

        If DTen.MouseUndModSelected = 0 Then
            Dim F As New FormEscalaMaxMin(Unidad)
            F.EscMaximo = DTen.Ejes.Item(Unidad).Max * DTen.Ejes.Item(Unidad).KUnidad
            F.EscMinimo = DTen.Ejes.Item(Unidad).Min * DTen.Ejes.Item(Unidad).KUnidad
            If F.ShowDialog() = DialogResult.OK Then
                DTen.AjustarEscala(Unidad, F.EscMinimo / DTen.Ejes.Item(Unidad).KUnidad, F.EscMaximo / DTen.Ejes.Item(Unidad).KUnidad)
            End If
            ' Each dialog is disposed whether or not the user confirmed.
            F.Dispose()
        Else
            Dim F As New FormEscalaFase(Unidad)
            F.EscMaximo = DTen.GetEscalaMax(Unidad)
            F.EscMinimo = DTen.GetEscalaMin(Unidad)
            If F.ShowDialog() = DialogResult.OK Then
                DTen.AjustarEscala(Unidad, F.EscMinimo, F.EscMaximo)
            End If
            F.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Auto-scales only the axis under the mouse and returns silently when there is none.
    ''' </summary>
    Private Sub AjustarEscalaUnd()
        Dim Unidad As String = DTen.MouseUndSelected
        If Unidad Is Nothing Then Return
        DTen.AjustarEscala(Unidad)
    End Sub
    ''' <summary>
    ''' Resets the time window to the full span before auto-scaling all axes; the nested
    ''' Begin/EndUpdate and Refresh of CambiarTiempo run inside this outer pair.
    ''' </summary>
    Private Sub AjustarEscala()
        DTen.BeginUpdate()
        CambiarTiempo(0, DTen.Tiempo)
        DTen.AjustarEscala()
        DTen.EndUpdate()
        DTen.Refresh()
    End Sub
    ''' <summary>
    ''' Same as AjustarEscalaUnd, but fits the axis to its configured range instead of the data.
    ''' </summary>
    Private Sub AjustarRangoUnd()
        Dim Unidad As String = DTen.MouseUndSelected
        If Unidad Is Nothing Then Return
        DTen.AjustarRango(Unidad)
    End Sub
    Friend Sub AjustarRango()
        DTen.BeginUpdate()
        CambiarTiempo(0, DTen.Tiempo)
        DTen.AjustarRango()
        DTen.EndUpdate()
        DTen.Refresh()
    End Sub

    ''' <summary>
    ''' Sets the visible time window, then enables Forward only if the window ends before Tiempo and
    ''' Back only if it starts after 0.
    ''' </summary>
    Private Sub CambiarTiempo(ByVal Desde As Long, ByVal Hasta As Long)
        DTen.BeginUpdate()
        DTen.EjeXMax = Hasta
        DTen.EjeXMin = Desde

        TBB_Adelante.Enabled = DTen.EjeXMax < DTen.Tiempo
        TBB_Atras.Enabled = DTen.EjeXMin > 0

        DTen.EndUpdate()
        DTen.Refresh()
    End Sub

    Public Sub Copiar()
        DTen.CopiarMetafile()
    End Sub

    Public Sub Imprimir(ByVal g As System.Drawing.Graphics, ByVal R As System.Drawing.RectangleF)
        ' DTen.Imprimir takes an integer Rectangle, so the float bounds are converted here.
        DTen.Imprimir(g, New Rectangle(R.X, R.Y, R.Width, R.Height))
    End Sub

    Public Function GetSize(ByVal W As Integer, ByVal H As Integer) As System.Drawing.Size
        ' Height follows the golden ratio but is capped at H: W=800, H=600 gives 494 (800/1.618
        ' rounded); W=1000, H=500 gives 500.
        Dim Size1 As New Drawing.Size(W, System.Math.Min(Convert.ToInt32(W / 1.618D), H))
        Return Size1
    End Function

    Private Sub TB_Ten_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TB_Ten.ButtonClick
        If e.Button Is TBB_Config Then
            RaiseEvent OnConfigurarTendencias()

        ElseIf e.Button Is TBB_Atras Then
            ' Back pans by half a window while keeping its width. Example: window 100000-160000,
            ' width 60000, gives N = 70000 and X = 130000; near the start N is clamped to 0.
            Dim LenEje As Long = DTen.EjeXMax - DTen.EjeXMin
            Dim N As Long = (DTen.EjeXMin - LenEje / 2)
            If N < 0 Then N = 0
            Dim X As Long = N + LenEje
            CambiarTiempo(N, X)

        ElseIf e.Button Is TBB_Adelante Then
            Dim LenEje As Long = DTen.EjeXMax - DTen.EjeXMin
            ' Forward mirrors Back, clamped so the window ends at Tiempo while keeping its width.
            Dim X As Long = (DTen.EjeXMax + LenEje / 2)
            If X > DTen.Tiempo Then X = DTen.Tiempo
            Dim N As Long = X - LenEje
            CambiarTiempo(N, X)

        ElseIf e.Button Is TBB_Selector Then
            DTen.SelectorVisible = Not DTen.SelectorVisible

        ElseIf e.Button Is TBB_Zoom Then
            ' Zooms to the selector's range and hides it within one update; hiding also disables
            ' Zoom through DTen_OnSelectorVisibleChange.
            DTen.BeginUpdate()
            CambiarTiempo(DTen.SelectorX1, DTen.SelectorX2)
            DTen.SelectorVisible = False
            DTen.EndUpdate()
            DTen.Refresh()

        ElseIf e.Button Is TBB_AutoEscalar Then
            AjustarEscala()

        ElseIf e.Button Is TBB_AutoRango Then
            AjustarRango()

        ElseIf e.Button Is TBB_Cursor Then
            DTen.CursorVisible = Not DTen.CursorVisible

        ElseIf e.Button Is TBB_Referencia Then
            DTen.ReferenciaVisible = Not DTen.ReferenciaVisible
        End If
    End Sub

    ''' <summary>
    ''' Menu items are shown according to the chart region under the mouse (graph, amplitude scale,
    ''' time scale or reference). Hide and its separator also need VarSelectEnabled and a selected
    ''' trend, while Properties needs only the selected trend.
    ''' </summary>
    Private Sub CM_Tendencia_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Tendencia.Popup
        MI_TenCfg.Visible = If(DTen.MousePosicion <> DTendenciasRT.EMousePlace.Grafico OrElse Not m_VarSelectEnabled, False, True)
        MI_EscAjustar.Visible = If(DTen.MousePosicion <> DTendenciasRT.EMousePlace.EscalaAmplitud AndAlso DTen.MousePosicion <> DTendenciasRT.EMousePlace.EscalaTiempo, False, True)
        MI_EscRango.Visible = (DTen.MousePosicion = DTendenciasRT.EMousePlace.EscalaAmplitud)
        ' MI_EscTiempo is shown on the amplitude scale and opens CambiarEscala for that axis.
        MI_EscTiempo.Visible = (DTen.MousePosicion = DTendenciasRT.EMousePlace.EscalaAmplitud)

        MI_Separador1.Visible = If(DTen.MousePosicion <> DTendenciasRT.EMousePlace.Grafico OrElse Not m_VarSelectEnabled, False, True)
        MI_Cursor.Visible = (DTen.MousePosicion = DTendenciasRT.EMousePlace.Grafico)
        MI_Referencia.Visible = (DTen.MousePosicion = DTendenciasRT.EMousePlace.Grafico)
        MI_EscsAjustar.Visible = (DTen.MousePosicion = DTendenciasRT.EMousePlace.Grafico)
        MI_EscsRango.Visible = (DTen.MousePosicion = DTendenciasRT.EMousePlace.Grafico)
        MI_Separador2.Visible = (DTen.MousePosicion = DTendenciasRT.EMousePlace.Grafico)
        MI_Copiar.Visible = (DTen.MousePosicion = DTendenciasRT.EMousePlace.Grafico)
        MI_Ocultar.Visible = If(Not m_VarSelectEnabled OrElse DTen.MousePosicion <> DTendenciasRT.EMousePlace.Referencia OrElse DTen.TendenciaSeleccionada Is Nothing, False, True)
        MI_Separador3.Visible = If(Not m_VarSelectEnabled OrElse DTen.MousePosicion <> DTendenciasRT.EMousePlace.Referencia OrElse DTen.TendenciaSeleccionada Is Nothing, False, True)
        MI_Propiedades.Visible = If(DTen.MousePosicion <> DTendenciasRT.EMousePlace.Referencia OrElse DTen.TendenciaSeleccionada Is Nothing, False, True)

        If DTen.MousePosicion = DTendenciasRT.EMousePlace.EscalaAmplitud Then
            MI_EscAjustar.Enabled = DTen.AjustarEscalaEnable(DTen.MouseUndSelected)
            MI_EscRango.Enabled = DTen.AjustarRangoEnable(DTen.MouseUndSelected)
        End If
        If DTen.MousePosicion = DTendenciasRT.EMousePlace.EscalaTiempo Then
            ' On the time scale, Adjust is enabled only while zoomed in, that is, when the window
            ' is narrower than the full span.
            MI_EscAjustar.Enabled = (DTen.EjeXMax - DTen.EjeXMin) < DTen.Tiempo
        End If

        MI_Cursor.Checked = DTen.CursorVisible
        MI_Referencia.Checked = DTen.ReferenciaVisible

        MI_EscsAjustar.Enabled = DTen.AjustarEscalaEnable()
        MI_EscsRango.Enabled = DTen.AjustarRangoEnable()
    End Sub

    Private Sub MI_TenCfg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_TenCfg.Click
        RaiseEvent OnConfigurarTendencias()
    End Sub
    Private Sub MI_EscTiempo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_EscTiempo.Click
        CambiarEscala()
    End Sub
    Private Sub MI_EscAjustar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_EscAjustar.Click
        ' The action depends on the region under the mouse: it auto-scales one amplitude axis, or
        ' restores the full time window.
        If DTen.MousePosicion = DTendenciasRT.EMousePlace.EscalaAmplitud Then
            AjustarEscalaUnd()
        ElseIf DTen.MousePosicion = DTendenciasRT.EMousePlace.EscalaTiempo Then
            CambiarTiempo(0, DTen.Tiempo)
        End If
    End Sub
    Private Sub MI_EscRango_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_EscRango.Click
        AjustarRangoUnd()
    End Sub
    Private Sub MI_EscsAjustar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_EscsAjustar.Click
        ' Unlike AjustarEscala, these menu actions leave the time window unchanged.
        DTen.AjustarEscala()
    End Sub
    Private Sub MI_EscsRango_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_EscsRango.Click
        DTen.AjustarRango()
    End Sub
    Private Sub MI_Referencia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Referencia.Click
        DTen.ReferenciaVisible = Not DTen.ReferenciaVisible
    End Sub
    Private Sub MI_Cursor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Cursor.Click
        DTen.CursorVisible = Not DTen.CursorVisible
    End Sub
    Private Sub MI_Copiar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Copiar.Click
        DTen.CopiarMetafile()
    End Sub
    Private Sub MI_Ocultar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Ocultar.Click
        ' The flag is checked again in case it changed after the menu opened.
        If Not m_VarSelectEnabled Then Exit Sub
        Dim Ten As TrendItem = CType(DTen.TendenciaSeleccionada, TrendItem)
        If Ten Is Nothing Then Exit Sub
        ' Clearing Visible keeps the item out of the next SetTrends; it stays in m_Trends and is
        ' only removed from the chart.
        Ten.Visible = False
        DTen.Tendencias.Remove(Ten)

        DTen.Refresh()
    End Sub
    Private Sub MI_Propiedades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Propiedades.Click
        Dim Ten As TrendItem = CType(DTen.TendenciaSeleccionada, TrendItem)
        If Ten Is Nothing Then Exit Sub
        ' The host handles the selected item; this control only raises the event.
        RaiseEvent OnMostrarPropiedades(Ten)
    End Sub

    ''' <summary>
    ''' The cursor button mirrors the chart only while the toolbar is enabled; otherwise it is shown
    ''' unpushed.
    ''' </summary>
    Private Sub DTen_OnCursorVisibleChanged() Handles DTen.OnCursorVisibleChanged
        If Me.TB_Ten.Enabled Then
            TBB_Cursor.Pushed = DTen.CursorVisible
        Else
            TBB_Cursor.Pushed = False
        End If
    End Sub
    Private Sub DTen_OnReferenciaVisibleChange() Handles DTen.OnReferenciaVisibleChange
        If Me.TB_Ten.Enabled Then
            TBB_Referencia.Pushed = DTen.ReferenciaVisible
        Else
            TBB_Referencia.Pushed = False
        End If
    End Sub
    ''' <summary>
    ''' Re-syncs both toggle buttons whenever the toolbar's enabled state changes, since their
    ''' Pushed state is only updated by these handlers.
    ''' </summary>
    Private Sub TB_Ten_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_Ten.EnabledChanged
        If Me.TB_Ten.Enabled Then
            TBB_Cursor.Pushed = DTen.CursorVisible
            TBB_Referencia.Pushed = DTen.ReferenciaVisible
        Else
            TBB_Cursor.Pushed = False
            TBB_Referencia.Pushed = False
        End If
    End Sub

    Private Sub DTen_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTen.DoubleClick
        ' A double-click opens the scale dialog only over the amplitude scale.
        If DTen.MousePosicion = DTendenciasRT.EMousePlace.EscalaAmplitud Then
            CambiarEscala()
        End If
    End Sub

    Private Sub DTen_OnSelectorVisibleChange() Handles DTen.OnSelectorVisibleChanged
        TBB_Selector.Pushed = DTen.SelectorVisible
        ' Hiding the selector disables Zoom, but showing it doesn't enable Zoom; that waits for
        ' OnSelectorMoved.
        If Not DTen.SelectorVisible Then TBB_Zoom.Enabled = False
    End Sub

    Private Sub DTen_OnSelectorMoved(ByVal Desde As Long, ByVal Hasta As Long) Handles DTen.OnSelectorMoved
        If DTen.SelectorVisible Then
            ' Zoom is allowed only for a selection at least 60000 axis units wide; e.g. 30000
            ' leaves it disabled.
            If Hasta - Desde >= 60000 Then
                TBB_Zoom.Enabled = True
            Else
                TBB_Zoom.Enabled = False
            End If
        End If
    End Sub

End Class
