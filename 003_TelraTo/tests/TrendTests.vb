Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Dalnolix.MTQOnLine.Entity
Imports TelraTo

''' <summary>
''' Real-time and history trends against the stand-in server (StandIn, in AlarmTests.vb), connected
''' as FormMain does it (MotorDeConexion every 200 ms, ActualizarInit once the plant is loaded);
''' then the rules the charts rest on.
''' </summary>
Public Class TrendTests
    Implements IClassFixture(Of StandIn), IDisposable

    Private Const MAQ As String = "Molino de bolas 1"   ' measured every second
    Private Const NP As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
    Private Port As Integer
    Private Servidores As New List(Of MTQServidor)
    Private Cargados As New Queue(Of MTQServidor)

    Public Sub New(ByVal Server As StandIn)
        Port = Server.Port
        Call New TrendService("TrendTest", MAQ).SetCantDeVariables(0)      ' nothing chosen yet
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each S As MTQServidor In Servidores : S.Desconexion() : Next
    End Sub

    Private Function Conectar() As MTQServidor
        Dim Sv As New Servidor
        Sv.Nombre = "TrendTest" : Sv.HostName = "localhost" : Sv.HostPort = Port : Sv.Usuario = "admin" : Sv.Password = "admin"
        Dim S As New MTQServidor(Sv)
        AddHandler S.OnLoadFinish, Sub(X As MTQServidor)
                                       SyncLock Cargados
                                           Cargados.Enqueue(X)
                                       End SyncLock
                                   End Sub
        Servidores.Add(S)
        Esperar(Function() S.CxStatus = MTQServidor.EstadoDeConexion.Conectado)
        Return S
    End Function

    ''' <summary>Pumps messages and drives the servers' connection engine until Hasta holds.</summary>
    Private Sub Esperar(ByVal Hasta As Func(Of Boolean), Optional ByVal Ms As Integer = 30000)
        Dim Fin As Date = Now.AddMilliseconds(Ms)
        Do Until Hasta()
            Assert.True(Now < Fin, "timed out")
            SyncLock Cargados
                While Cargados.Count > 0 : Cargados.Dequeue().ActualizarInit() : End While
            End SyncLock
            For Each S As MTQServidor In Servidores : S.MotorDeConexion() : Next
            For i As Integer = 1 To 20 : Application.DoEvents() : Thread.Sleep(10) : Next
        Loop
    End Sub

    Private Shared Function Maquina(ByVal S As MTQServidor) As Maquina
        For Each M As Maquina In S.Maquinas
            If M.Nombre = MAQ Then Return M
        Next
        Return Nothing
    End Function

    ''' <summary>The machine's trend items (MTQServidor.TendenciasGet; the collection class is Friend).</summary>
    Private Shared Function Trends(ByVal S As MTQServidor) As IEnumerable
        Return CType(GetType(MTQServidor).GetMethod("TendenciasGet", NP).Invoke(S, New Object() {Maquina(S)}), IEnumerable)
    End Function

    Private Shared Function Trend(ByVal S As MTQServidor, ByVal Nombre As String) As DTendenciasRT.Tendencia
        For Each T As DTendenciasRT.Tendencia In Trends(S)
            If T.Nombre = Nombre Then Return T
        Next
        Return Nothing
    End Function

    Private Shared Function Campo(ByVal O As Object, ByVal Nombre As String) As Object
        Return O.GetType().GetField(Nombre, NP).GetValue(O)
    End Function

    Private Shared Sub Llamar(ByVal O As Object, ByVal Nombre As String, ByVal ParamArray Args() As Object)
        O.GetType().GetMethod(Nombre, NP).Invoke(O, Args)
    End Sub

    ''' <summary>A machine panel bound as FormMain.ShowMaquina binds it.</summary>
    Private Shared Function Panel(ByVal S As MTQServidor) As PanelMaquina
        Dim P As New PanelMaquina
        Dim H As IntPtr = P.Handle
        Dim M As Maquina = Maquina(S)
        For Each G As GrupoDeMaquinas In S.GrupoDeMaquinas
            If G.Maquinas.Contains(M) Then Llamar(P, "SetMaquina", S, G, M, Trends(S))
        Next
        Return P
    End Function

    ''' <summary>
    ''' The chosen variable gains a sample each second; auto scale fits them; copy; a phase variable
    ''' turns at 360.
    ''' </summary>
    <Fact>
    Public Sub RealTimeTrendGrowsEachSecond()
        Dim S As MTQServidor = Conectar()
        Dim T As DTendenciasRT.Tendencia = Trend(S, "Motor")
        T.Visible = True
        Dim P As PanelMaquina = Panel(S)
        P.ShowTrends = True                                   ' TBB_Tendencias
        Dim Muestras As Func(Of Long) = Function() CLng(Campo(T, "m_Index"))
        Dim N As Long = Muestras()
        Esperar(Function() Muestras() >= N + 3, 6000)
        Dim D As DTendenciasRT = CType(Campo(Campo(P, "_P_Tendencias"), "_DTen"), DTendenciasRT)
        D.Imprimir(Drawing.Graphics.FromImage(New Drawing.Bitmap(600, 400)), New Drawing.Rectangle(0, 0, 600, 400))
        Assert.Equal(600000, D.Tiempo)                   ' 600 s of 1 s samples
        Assert.Equal(1800.0F, D.GetEscalaMax("RPM"))     ' the declared range (Motor runs near 1480)
        D.AjustarEscala()
        Assert.Equal(2000.0F, D.GetEscalaMax("RPM"))
        D.CopiarMetafile()
        Assert.True(IsClipboardFormatAvailable(14))
        Assert.Equal(360.0F, Trend(S, "Motor LA\Fase").UnidadModulo)     ' planta.xml's phase variable
    End Sub

    <Runtime.InteropServices.DllImport("libwin32stub.so")>
    Private Shared Function IsClipboardFormatAvailable(ByVal Format As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Entering trends with nothing chosen opens the selection; ticking every variable keeps
    ''' ten; they are saved to [TREND-server-machine] and visible again after the next connect.
    ''' </summary>
    <Fact>
    Public Sub ChosenVariablesAreBackAfterTheNextConnect()
        Dim TS As New TrendService("TrendTest", MAQ)
        Dim S As MTQServidor = Conectar()
        Dim Marcadas As Integer = -1, Items As Integer
        Dim Tm As New Windows.Forms.Timer
        Tm.Interval = 200
        AddHandler Tm.Tick, Sub()
                                For Each F As Form In Application.OpenForms
                                    If F.GetType().Name <> "FormTendenciasSelect" Then Continue For
                                    Tm.Stop()
                                    Dim LV As ListView = CType(Campo(F, "_LV_Vars"), ListView)
                                    Items = LV.Items.Count
                                    For Each I As ListViewItem In LV.Items : I.Checked = True : Next
                                    Marcadas = LV.CheckedItems.Count
                                    F.AcceptButton.PerformClick()
                                    Return
                                Next
                            End Sub
        Tm.Start()
        Panel(S).ShowTrends = True
        Assert.Equal({12, 10}, {Items, Marcadas})
        Assert.Equal(10, TS.GetCantDeVariables())
        Dim Elegidas As New List(Of String)
        For Each T As DTendenciasRT.Tendencia In Trends(S)
            If T.Visible Then Elegidas.Add(T.Nombre)
        Next
        Assert.Equal(TS.GetVariable(10), Elegidas(9))

        Dim S2 As MTQServidor = Conectar()
        Dim Vueltas As New List(Of String)
        For Each T As DTendenciasRT.Tendencia In Trends(S2)
            If T.Visible Then Vueltas.Add(T.Nombre)
        Next
        Assert.Equal(Elegidas, Vueltas)
    End Sub

    ''' <summary>Last month's history of a chosen variable, computed by the stand-in, and its events.</summary>
    <Fact>
    Public Sub HistoryOfLastMonthShowsCurvesAndEvents()
        Dim S As MTQServidor = Conectar()
        Trend(S, "Motor LA\Velocidad").Visible = True
        Dim P As PanelMaquina = Panel(S)
        P.ShowHistory = True
        Dim Hist As Tendencias = CType(Campo(P, "_P_Historicos"), Tendencias)
        Dim HT As DTendencias = CType(Campo(Hist, "_HyperTrend"), DTendencias)
        Esperar(Function() HT.Tendencias.Count > 0 AndAlso HT.Tendencias(0).Puntos IsNot Nothing)
        Assert.Equal(HT.FechaFinal.AddMonths(-1), HT.FechaInicial)
        Dim V As DTendencias.Tendencia = HT.Tendencias(0)
        Assert.True(V.Puntos.Length > 1000)
        Assert.InRange(V.Minimo, 1.0F, V.Maximo)            ' 3 ± 1.2 mm/s, with noise
        Assert.InRange(V.Maximo, V.Minimo, 5.0F)
        Llamar(Hist, "HistorialEventosButtonClick")        ' TBB_HistorialEventos
        Esperar(Function() HT.Eventos.Count > 0)
        Assert.Equal(3, HT.Eventos.Count)                  ' planta.xml: 50, 3 and 1.5 hours back
        Assert.Equal(255, CType(HT.EventosImageList.Images(0), Drawing.Bitmap).GetPixel(8, 8).A)     ' drawn opaque
    End Sub

    Private Shared Function MsgTexto(ByVal Accion As Action) As String
        Dim Texto As String = Nothing
        Dim Tm As New Windows.Forms.Timer
        Tm.Interval = 100
        AddHandler Tm.Tick, Sub()
                                For Each F As Form In Application.OpenForms
                                    If F.GetType().Name <> "MessageBoxForm" Then Continue For
                                    Tm.Stop()
                                    Texto = CStr(Campo(F, "msgbox_text"))
                                    F.Close()
                                    Return
                                Next
                            End Sub
        Tm.Start()
        Accion()
        Tm.Stop()
        Return Texto
    End Function

    ''' <summary>A custom range must end after its start and span a minute; a refused one keeps the dialog open.</summary>
    <Fact>
    Public Sub CustomRangeEndingBeforeItsStartIsRefused()
        Dim Desde As Date = #3/1/2024 10:00:00 AM#
        For Each Caso As Object() In {New Object() {Desde.AddHours(-1), "Msg_DesdeHasta1"}, New Object() {Desde.AddSeconds(30), "Msg_DesdeHasta2"}}
            Using F As New FormDesdeHasta(Desde, CDate(Caso(0)))
                F.Show()
                Assert.Equal(MsgService.GetMsg(CStr(Caso(1))), MsgTexto(Sub() F.AcceptButton.PerformClick()))
                Assert.Equal(DialogResult.None, F.DialogResult)
                Assert.Equal(Desde, F.Desde)
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Axis scaling: auto scale rounds each end outward to 1-2-5 steps (10 % headroom) over the valid
    ''' samples, a modular axis to whole turns; auto range takes the declared range. History: Ver todo
    ''' anchors one-sided data at 0; a new axis and the zoom follow the larger of both ends.
    ''' </summary>
    <Fact>
    Public Sub AxesFitTheirData()
        Using D As New DTendenciasRT, B As New Drawing.Bitmap(600, 400), G As Drawing.Graphics = Drawing.Graphics.FromImage(B)
            Dim V As New DTendenciasRT.Tendencia(10), F As New DTendenciasRT.Tendencia(10)
            V.Unidad = "mm/s" : V.Maximo = 20
            F.Unidad = "°" : F.UnidadModulo = 360 : F.Maximo = 360
            D.Tendencias.Add(V) : D.Tendencias.Add(F)
            D.Imprimir(G, New Drawing.Rectangle(0, 0, 600, 400))     ' makes the axes
            V.Add(3.2F, True) : V.Add(43, True) : V.Add(-8, True) : V.Add(99, False)
            F.Add(350, True) : F.Add(370, True)
            D.AjustarEscala()
            Assert.Equal({-10.0F, 50.0F, 0.0F, 720.0F}, {D.GetEscalaMin("mm/s"), D.GetEscalaMax("mm/s"), D.GetEscalaMin("°"), D.GetEscalaMax("°")})
            D.AjustarRango()
            Assert.Equal({0.0F, 20.0F}, {D.GetEscalaMin("mm/s"), D.GetEscalaMax("mm/s")})
        End Using
        Using HT As New DTendencias
            Dim T As New DTendencias.Tendencia
            T.Unidad = "g" : T.RangoMaximo = 10
            T.SetCurva({3.0F, 85.0F}, {#1/1/2024#, #1/2/2024#})
            HT.Tendencias.Add(T)
            HT.AjustarRango("g")
            HT.AjustarEjesY()
            Assert.Equal({0.0F, 100.0F}, {HT.GetEscalaMin("g"), HT.GetEscalaMax("g")})
        End Using
        ' Data mostly below zero: the larger magnitude sets the axis and the zoom step.
        Using HT As New DTendencias, B As New Drawing.Bitmap(600, 400), G As Drawing.Graphics = Drawing.Graphics.FromImage(B)
            Dim C As New DTendencias.Tendencia, Fria As New DTendencias.Tendencia, Oculta As New DTendencias.Tendencia
            C.Unidad = "mm/s" : C.SetCurva({-30.0F, 12.0F}, {#1/1/2024#, #1/2/2024#})
            Fria.Unidad = "°C" : Fria.SetCurva({-30.0F, -5.0F}, {#1/1/2024#, #1/2/2024#})
            Oculta.Unidad = "bar" : Oculta.Visible = False
            HT.Tendencias.Add(C) : HT.Tendencias.Add(Fria) : HT.Tendencias.Add(Oculta)
            For Each T As DTendencias.Tendencia In {C, Fria} : T.GetType().GetField("m_ColorIdx", NP).SetValue(T, 0) : Next
            HT.SetFechas(#1/1/2024#, #1/2/2024#)
            HT.Imprimir(G, New Drawing.RectangleF(0, 0, 600, 400))     ' makes and draws the axes
            Assert.Equal({-50.0F, 50.0F}, {HT.GetEscalaMin("mm/s"), HT.GetEscalaMax("mm/s")})
            HT.ZoomMas()
            Assert.Equal({-20.0F, 0.0F}, {HT.GetEscalaMin("°C"), HT.GetEscalaMax("°C")})
            HT.AjustarRango()       ' the hidden series' axis is remade while the units are walked
        End Using
    End Sub

    ''' <summary>
    ''' History ranges: it opens on the month before now; previous and next step by the chosen range
    ''' (calendar months); SetFecha keeps the kind; undo goes back one change.
    ''' </summary>
    <Fact>
    Public Sub HistoryRangesStepByTheirKind()
        Using T As New Tendencias
            Dim Ahora As Date = #3/31/2024 12:00:00 PM#
            Dim R As Date() = Nothing
            AddHandler T.OnGetTime, Sub(ByRef A As Date) A = Ahora
            AddHandler T.OnFechaChange, Sub(D As Date, H As Date) R = {D, H}
            T.Iniciar()
            Assert.Equal({#2/29/2024 12:00:00 PM#, Ahora}, R)
            Llamar(T, "AnteriorButtonClick")
            Assert.Equal({#1/29/2024 12:00:00 PM#, #2/29/2024 12:00:00 PM#}, R)
            Llamar(T, "PosteriorButtonClick")
            Assert.Equal({#2/29/2024 12:00:00 PM#, #3/29/2024 12:00:00 PM#}, R)
            T.SetFecha(#1/1/2024#)
            Assert.Equal({#12/1/2023#, #1/1/2024#}, R)
            Llamar(T, "UndoZoomButtonClick")
            Assert.Equal({#2/29/2024 12:00:00 PM#, #3/29/2024 12:00:00 PM#}, R)
        End Using
    End Sub

End Class
