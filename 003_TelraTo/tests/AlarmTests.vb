Imports System.Reflection
Imports System.Windows.Forms
Imports Dalnolix.MTQOnLine
Imports Dalnolix.MTQOnLine.Entity
Imports TelraTo

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The stand-in server (stubs/server), started once on a free port for the alarm tests.</summary>
Public Class StandIn
    Implements IDisposable
    ''' <summary>
    ''' Chosen by the constructor, then passed to the process on its command line and to each
    ''' MTQServidor as HostPort.
    ''' </summary>
    Public ReadOnly Port As Integer
    Private ReadOnly P As Process
    ''' <summary>
    ''' OutputDataReceived fires on a thread-pool thread, so the lines are collected in a concurrent
    ''' queue.
    ''' </summary>
    Private ReadOnly Salida As New Concurrent.ConcurrentQueue(Of String)

    Public Sub New()
        ' A free port below Linux's ephemeral range (32768 on); higher ports work too (MotorDeConexion
        ' passes them to MTQService.LoggIn as the 16 bits of a Short).
        Dim R As New Random
        ' Random ports are tried until one can be bound on loopback. The listener is released at
        ' once so the process can take the port.
        Do
            Port = R.Next(20000, 32000)
            Try
                Dim L As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, Port)
                ' Start throws SocketException on a port that is in use. The empty Catch lets the
                ' loop try another port.
                L.Start() : L.Stop() : Exit Do
            Catch ex As Net.Sockets.SocketException
            End Try
        Loop
        Dim D As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test output folder until it reaches the folder that contains "stubs".
        While Not IO.Directory.Exists(IO.Path.Combine(D.FullName, "stubs")) : D = D.Parent : End While
        Dim Listo As New Threading.ManualResetEvent(False)
        ' The executable path is quoted and the port follows as its argument. Output is redirected
        ' so readiness can be detected.
        P = New Process With {.StartInfo = New ProcessStartInfo("mono", """" & IO.Path.Combine(D.FullName, "stubs/server/bin/Debug/net48/MonitorStandIn.exe") & """ " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        AddHandler P.OutputDataReceived, Sub(s, e)
                                             Salida.Enqueue(e.Data)
                                             ' A line containing "alarmas en" marks the process as
                                             ' ready. e.Data is Nothing when the stream closes.
                                             If e.Data IsNot Nothing AndAlso e.Data.Contains("alarmas en") Then Listo.Set()
                                         End Sub
        P.Start() : P.BeginOutputReadLine()
        ' Waits up to 20 s. If the marker never appears, the constructor still returns, and tests
        ' then fail at the Pump in Conectar.
        Listo.WaitOne(20000)
    End Sub

    ''' <summary>What the stand-in printed: it logs each event it adds or changes.</summary>
    Public ReadOnly Property Log As String
        Get
            ' Lines are joined with LF. The Nothing that arrives at the end of the stream becomes
            ' an empty line.
            Return String.Join(vbLf, Salida)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes the class fixture once, after every test in AlarmTests, so one process
        ' serves them all.
        If Not P.HasExited Then P.Kill()
    End Sub
End Class

''' <summary>The live alarm panel, acknowledging from it, the history window and its filter,
''' with FormMain joined to an MTQServidor the way Conectar joins them.</summary>
Public Class AlarmTests
    Implements IClassFixture(Of StandIn)

    ''' <summary>
    ''' The same StandIn instance is shared by every test in this class through IClassFixture.
    ''' </summary>
    Private ReadOnly Srv As StandIn
    ''' <summary>
    ''' xUnit builds a new AlarmTests for each test, so this count starts at 0 in every test.
    ''' </summary>
    Private Cajas As Integer  ' message boxes seen (and closed) by Dialogos

    Public Sub New(S As StandIn)
        Srv = S
    End Sub

    ' What the stand-in sends: machine states 1-4, types 0 and 2-5; instrument state 0 (out of range).
    Private Shared ReadOnly EstadoMaq() As String = {"Normal", "High", "HighHigh", "Low", "LowLow"}
    ''' <summary>
    ''' Indexed directly by Am.Tipo, so the order must follow the numeric values of the type enum.
    ''' </summary>
    Private Shared ReadOnly TipoMaq() As String = {"Analogica", "Espectro", "Punto", "Rpm", "Digital", "Parametro"}

    Private Shared Function Miembro(O As Object, Nombre As String) As Object
        ' Reads a non-public instance property by reflection. If the name is absent, GetProperty
        ' returns Nothing and GetValue then throws.
        Return O.GetType().GetProperty(Nombre, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(O)
    End Function

    Private Shared Function Llamar(O As Object, Nombre As String, ParamArray A() As Object) As Object
        ' Invokes a non-public instance method, passing A as its argument list.
        Return O.GetType().GetMethod(Nombre, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(O, A)
    End Function

    Private Shared Function Alarma(Item As Object) As RegAlarma
        ' Reads a public property named Alarma from any item type, so it serves both the panel's
        ' DLista items and the history's ListView items.
        Return Item.GetType().GetProperty("Alarma").GetValue(Item)
    End Function

    ''' <summary>Runs the connection engine every 200 ms (TimerCx) and the UI loop until Cond holds.</summary>
    Private Shared Function Pump(M As MTQServidor, Cond As Func(Of Boolean)) As Boolean
        ' A 20-second deadline. The condition is evaluated once more at the end, so the caller can
        ' assert the result.
        Dim Fin = Date.Now.AddSeconds(20)
        While Not Cond() AndAlso Date.Now < Fin
            ' MotorDeConexion advances the connection once per pass, and DoEvents lets handlers
            ' and WinForms timers run on this thread between passes.
            M.MotorDeConexion() : Application.DoEvents() : Threading.Thread.Sleep(200)
        End While
        Return Cond()
    End Function

    ''' <summary>A main window (handle only, no Load) and a server joined to it as Conectar does.</summary>
    Private Function Conectar(Usuario As String, ByRef F As FormMain) As MTQServidor
        F = New FormMain
        Dim H = F.Handle
        ' A shared flag, set before the server is constructed.
        MTQServidor.PanelDeAlarmasEnable = True
        Dim M As New MTQServidor(New Servidor With {.Nombre = "Planta", .HostName = "localhost", .HostPort = Srv.Port, .Usuario = Usuario, .Password = Usuario})
        ' The FormMain handlers are private, so each event is bound by reflection to the method
        ' named "MTQS_" plus the event name.
        For Each E In {"OnLoadFinish", "OnUsrPermisos", "OnAlarmasList", "OnAckAlarma"}
            Dim Ev = GetType(MTQServidor).GetEvent(E)
            Ev.AddEventHandler(M, [Delegate].CreateDelegate(Ev.EventHandlerType, F, GetType(FormMain).GetMethod("MTQS_" & E, BindingFlags.NonPublic Or BindingFlags.Instance)))
        Next
        ' The test fails here unless the connection reaches Conectado with a valid server time
        ' within 20 s.
        Assert.True(Pump(M, Function() M.CxStatus = MTQServidor.EstadoDeConexion.Conectado AndAlso M.ValidServerTime))
        Return M
    End Function

    ''' <summary>Answers the modal dialogs as a user would: closes message boxes, accepts the comment,
    ''' logs in as invitado in FormUsr.</summary>
    Private Function Dialogos() As Timer
        ' A WinForms Timer ticks on the UI thread, so it keeps running inside modal loops and
        ' DoEvents.
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               ' ToList takes a copy, because closing a form changes OpenForms
                               ' while the loop is running.
                               For Each Fm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If Not Fm.Visible Then Continue For
                                   If Fm.GetType().Name = "MessageBoxForm" Then
                                       Cajas += 1 : Fm.Close()
                                   ElseIf TypeOf Fm Is FormComentarios Then
                                       Fm.AcceptButton.PerformClick()
                                   ElseIf TypeOf Fm Is FormUsr AndAlso CType(Fm, FormUsr).UserName = "" Then
                                       CType(Fm, FormUsr).UserName = "invitado"
                                       ' The password box is private and is found by its member
                                       ' name.
                                       CType(Miembro(Fm, "TB_Contraseña"), TextBox).Text = "invitado"
                                       Fm.AcceptButton.PerformClick()
                                   End If
                               Next
                           End Sub
        T.Start()
        Return T
    End Function

    ''' <summary>Whether the stand-in lists the alarm as acknowledged by operador.</summary>
    Private Shared Function ReconocidaEnServidor(M As MTQServidor, A As RegAlarma) As Boolean
        ' A fresh id lets the handler pick out this reply from the others that arrive through the
        ' same event.
        Dim Id = QuestionId.Next, R As ColeccionDeAlarmas = Nothing
        AddHandler M.OnAlarmasList, Sub(x, i, L) If i = Id Then R = L
        ' Asks for alarms of every type within one second either side of the alarm's time.
        M.GetAlarmas(Id, MTQService.AlrTipo._Todos, "", MTQService.AlrRec.S, A.Fecha.AddSeconds(-1), A.Fecha.AddSeconds(1), 0)
        Assert.True(Pump(M, Function() R IsNot Nothing))
        ' Matches on time, the acknowledged flag and the user operador.
        Return R.Cast(Of RegAlarma)().Any(Function(x) x.Fecha = A.Fecha AndAlso x.Reconocida AndAlso x.Usuario = "operador")
    End Function

    <Fact>
    Public Sub PanelShowsPolledAlarmsNewestFirstAndMergesNewAndGone()
        Dim F As FormMain = Nothing, M = Conectar("operador", F)
        Dim Lv As DLista = Miembro(F, "LV_Alarmas")
        ' Waits until the polling has filled the panel.
        Assert.True(Pump(M, Function() Lv.Items.Count > 0))

        ' Previa starts at MaxValue, so the first row passes. Each later row must be no newer than
        ' the one above it.
        Dim Previa = Date.MaxValue
        For Each It As DLista.ListaItem In Lv.Items
            Dim A = Alarma(It)
            Assert.True(A.Fecha <= Previa) : Previa = A.Fecha
            Assert.False(A.Reconocida)
            If TypeOf A Is RegAlarmaMaquina Then
                Dim Am As RegAlarmaMaquina = A
                ' Column 3 begins with the state text, and column 2 ends with the type in
                ' parentheses.
                Assert.StartsWith(MsgService.GetMsg(EstadoMaq(Am.Estado)), It.Celdas(3).Texto)
                Assert.EndsWith("(" & MsgService.GetMsg(TipoMaq(Am.Tipo)) & ")", It.Celdas(2).Texto)
                ' HighHigh and LowLow use the danger colour; High and Low use the alarm colour.
                Dim Peligro = Am.Estado = RegAlarmaMaquina.EEstadoAlrMaq.HighHigh OrElse Am.Estado = RegAlarmaMaquina.EEstadoAlrMaq.LowLow
                Assert.Equal(If(Peligro, Preferencias.ColorFondoPeligro, Preferencias.ColorFondoAlarma), It.BackColor)
            Else
                ' A non-machine row shows the out-of-range text and always uses the danger colour.
                Assert.Equal(MsgService.GetMsg("ValorFueraDeRango"), It.Celdas(3).Texto)
                Assert.Equal(Preferencias.ColorFondoPeligro, It.BackColor)
            End If
        Next

        ' The next reply: the newest alarm gone, a newer one, one of a machine this server does not
        ' show (FiltrarAlarmas drops it) and an old instrument alarm (kept).
        Dim Lista As New ColeccionDeAlarmas
        ' The reply starts as a copy of everything currently shown.
        For Each It In Lv.Items : Lista.Add(Alarma(It)) : Next
        ' Ida is the newest row, taken from the top, and Queda is the second.
        Dim Ida = Lv.Items(0), Queda = Lv.Items(1)
        Lista.Remove(Alarma(Ida))
        ' One hour ahead of now, so it becomes the newest row. It belongs to this server's first
        ' machine.
        Dim Nueva As New RegAlarmaMaquina With {.Maquina = M.Maquinas(0).Nombre, .Variable = "Motor", .Tipo = RegAlarmaMaquina.ETipoAlrMaq.Rpm, .Estado = RegAlarmaMaquina.EEstadoAlrMaq.HighHigh, .Fecha = Date.Now.AddHours(1)}
        Dim Vieja As New RegAlarmaInstrumento With {.Instrumento = "Instrumento 9", .Fecha = Date.Now.AddDays(-2)}
        Lista.Add(Vieja) : Lista.Add(Nueva)
        Lista.Add(New RegAlarmaMaquina With {.Maquina = "Otra planta", .Fecha = Date.Now.AddHours(2)})
        ' Calls FormMain's reply handler directly with the crafted list, without a round trip to
        ' the server.
        Llamar(F, "MTQService_OnAlarmasList", M, 2000000100, Lista)

        ' One fewer than the list, because the alarm from the other plant is filtered out.
        Assert.Equal(Lista.Count - 1, Lv.Items.Count)
        ' Assert.Same checks identity: the panel holds the very objects it received.
        Assert.Same(Nueva, Alarma(Lv.Items(0)))
        Assert.Same(Vieja, Alarma(Lv.Items(Lv.Items.Count - 1)))
        Assert.False(Lv.Items.Contains(Ida))
        Assert.True(Lv.Items.Contains(Queda))
        M.Desconexion()
    End Sub

    <Fact>
    Public Sub PanelAcknowledgeRemovesRowAndServerListsItAcknowledged()
        Dim F As FormMain = Nothing, M = Conectar("operador", F)
        Dim Lv As DLista = Miembro(F, "LV_Alarmas")
        Assert.True(Pump(M, Function() Lv.Items.Count > 0))
        Dim It = Lv.Items(0), A = Alarma(It)
        Dim T = Dialogos()
        Llamar(F, "ReconocerAlarma", It)
        ' The row disappears once the server confirms the acknowledgement.
        Assert.True(Pump(M, Function() Not Lv.Items.Contains(It)))
        T.Stop()
        ' No message box is shown to operador.
        Assert.Equal(0, Cajas)
        Assert.True(ReconocidaEnServidor(M, A))
        M.Desconexion()
    End Sub

    <Fact>
    Public Sub PanelAcknowledgeIsRefusedToUserWithoutPermission()
        Dim F As FormMain = Nothing, M = Conectar("invitado", F)
        Dim Lv As DLista = Miembro(F, "LV_Alarmas")
        Assert.True(Pump(M, Function() Lv.Items.Count > 0))
        Dim It = Lv.Items(0)
        Dim T = Dialogos()
        Llamar(F, "ReconocerAlarma", It)   ' FormUsr, answered as invitado: "Msg_MainPermisoA/B"
        T.Stop()
        ' Exactly one box appears: the refusal.
        Assert.Equal(1, Cajas)
        Assert.True(Lv.Items.Contains(It))
        ' Acknowledging is still switched on after the refusal.
        Assert.True(CBool(F.GetType().GetField("m_ReconocimientoEnabled", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F)))
        M.Desconexion()
    End Sub

    ''' <summary>The history window of a machine, opened as VerAlarmasMaquina opens it (without its modal loop).</summary>
    Private Function Historial(ByRef M As MTQServidor, ByRef Lv As ListView) As FormAlarmas
        Dim F As FormMain = Nothing
        M = Conectar("operador", F)
        ' Opens the history window for the server's first machine, showing machine alarms.
        Dim FA As New FormAlarmas(M, M.Maquinas(0), MTQService.AlrTipo.Maquina)
        ' Sets FormMain's private FAlarmas, as VerAlarmasMaquina would.
        GetType(FormMain).GetProperty("FAlarmas", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(F, FA)
        ' Shown non-modally, so Pump can drive it.
        FA.Show()
        Dim L As ListView = Miembro(FA, "LV_Alarmas")
        Assert.True(Pump(M, Function() L.Items.Count > 0))
        Lv = L
        Return FA
    End Function

    <Fact>
    Public Sub HistoryListsPendingAlarmsOfTheMachineWithDetails()
        Dim M As MTQServidor = Nothing, Lv As ListView = Nothing
        Dim FA = Historial(M, Lv)
        For Each It As ListViewItem In Lv.Items
            ' Each row's text begins with the machine name followed by a backslash.
            Assert.StartsWith(M.Maquinas(0).Nombre & "\", It.Text)
            Assert.False(It.Checked)
        Next
        ' Selecting a row and then calling DoEvents lets the selection handler fill the detail
        ' boxes.
        Lv.Items(0).Selected = True
        Application.DoEvents()
        Dim A As RegAlarmaMaquina = Alarma(Lv.Items(0))
        Assert.Equal(A.Maquina, CType(Miembro(FA, "TB_AlrMaqMaquina"), TextBox).Text)
        Assert.Equal(MsgService.GetMsg(EstadoMaq(A.Estado)), CType(Miembro(FA, "TB_AlrMaqNivel"), TextBox).Text)
        Assert.Equal(MsgService.GetMsg(EstadoMaq(A.Estado)), Lv.Items(0).SubItems(2).Text)
        FA.Close()
        M.Desconexion()
    End Sub

    <Fact>
    Public Sub HistoryAcknowledgeRemovesRowAndServerListsItAcknowledged()
        Dim M As MTQServidor = Nothing, Lv As ListView = Nothing
        Dim FA = Historial(M, Lv)
        ' N is kept so the test can expect exactly one row fewer afterwards.
        Dim N = Lv.Items.Count, A = Alarma(Lv.Items(0))
        Lv.Items(0).Selected = True
        Application.DoEvents()
        Dim T = Dialogos()
        CType(Miembro(FA, "B_ReconocerAlarma"), Button).PerformClick()
        Assert.True(Pump(M, Function() Lv.Items.Count = N - 1))
        T.Stop()
        Assert.True(ReconocidaEnServidor(M, A))
        FA.Close()
        M.Desconexion()
    End Sub

    <Fact>
    Public Sub FilterRefusesEndBeforeStartAndStaysOpen()
        ' Started before ShowDialog so that the refusal's message box is closed and counted.
        Dim T = Dialogos()
        Dim F As New FormFiltroAlarma(Nothing)
        F.Rango = FormFiltroAlarma.RangosDeFechas.Personalizado
        F.Desde = #3/10/2026#
        F.Hasta = #3/1/2026#
        Dim Paso As Integer, Abierto As Boolean
        ' Runs each step inside the modal loop of ShowDialog, one tick every 300 ms.
        Dim Guion As New Timer With {.Interval = 300}
        AddHandler Guion.Tick, Sub()
                                   Paso += 1
                                   ' Step 1 accepts with the end before the start, which the
                                   ' dialog refuses with a message box.
                                   If Paso = 1 Then F.AcceptButton.PerformClick()   ' "Msg_FiltroAlrma1"
                                   If Paso = 2 Then
                                       Guion.Stop()
                                       ' Read after the refusal to show that the dialog stayed
                                       ' open.
                                       Abierto = F.Visible
                                       ' Moves the end after the start and accepts again, which
                                       ' closes the dialog with OK.
                                       F.Hasta = #3/20/2026#
                                       F.AcceptButton.PerformClick()
                                   End If
                               End Sub
        ' The script starts only once the dialog is shown, so its modal loop is already running.
        AddHandler F.Shown, Sub() Guion.Start()
        Assert.Equal(DialogResult.OK, F.ShowDialog())
        T.Stop()
        Assert.Equal(1, Cajas)
        Assert.True(Abierto)
        Assert.Equal(#3/10/2026#, F.Desde)
        ' The end date comes back as the last second of its day.
        Assert.Equal(#3/20/2026 11:59:59 PM#, F.Hasta)
    End Sub

End Class
