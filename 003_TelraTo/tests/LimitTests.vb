Imports System.Reflection
Imports System.Windows.Forms
Imports Dalnolix.MTQOnLine
Imports Dalnolix.MTQOnLine.Entity
Imports TelraTo

''' <summary>Inputs, points and parameters, and their limits, edited from the machine panel of a
''' FormMain joined to an MTQServidor as Conectar joins them, against the stand-in (StandIn,
''' AlarmTests.vb); then each limit check's rules.</summary>
Public Class LimitTests
    Implements IClassFixture(Of StandIn)

    ''' <summary>
    ''' Binding flags for private instance members; Miembro, Llamar and Tick use them to reach
    ''' controls, fields and methods that the forms do not expose.
    ''' </summary>
    Private Const NP As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private ReadOnly Port As Integer
    Private F As FormMain, M As MTQServidor
    ''' <summary>
    ''' Text of each message box that Tick answers, in the order the boxes appeared; tests compare
    ''' the whole list, so an unexpected box fails them.
    ''' </summary>
    Private Cajas As New List(Of String)            ' message boxes' texts
    ''' <summary>
    ''' Each FormUsr prompt that Tick answers dequeues one name, so a test enqueues exactly one name
    ''' per login prompt it expects.
    ''' </summary>
    Private Usuarios As New Queue(Of String)        ' logins at FormUsr (password = name)
    ''' <summary>
    ''' A queue of steps for each form type; Tick runs one step per tick while that form is topmost,
    ''' then leaves the form alone until the deadline cancels it.
    ''' </summary>
    Private Pasos As New Dictionary(Of Type, Queue(Of Action(Of Form)))
    ''' <summary>
    ''' Guion starts the timers and Parar stops them; Fin is the deadline that Tick checks.
    ''' </summary>
    Private Relojes As New List(Of Timer), Fin As Date

    Public Sub New(S As StandIn)
        Port = S.Port
    End Sub

    ''' <summary>
    ''' Looks for a property first and then a field; if neither exists, GetField returns Nothing and
    ''' the GetValue call throws.
    ''' </summary>
    Private Shared Function Miembro(O As Object, N As String) As Object
        Dim P = O.GetType().GetProperty(N, NP)
        Return If(P IsNot Nothing, P.GetValue(O), O.GetType().GetField(N, NP).GetValue(O))
    End Function

    ''' <summary>
    ''' Finds the method by name only; an exception inside it reaches the caller wrapped in a
    ''' TargetInvocationException, which Falla unwraps.
    ''' </summary>
    Private Shared Function Llamar(O As Object, N As String, ParamArray A() As Object) As Object
        Return O.GetType().GetMethod(N, NP).Invoke(O, A)
    End Function

    ''' <summary>
    ''' Polls Cond for up to 20 seconds, pumping the connection and the message loop every 200 ms;
    ''' the last evaluation is returned, so a condition that turns true at the deadline still
    ''' passes.
    ''' </summary>
    Private Function Pump(Cond As Func(Of Boolean)) As Boolean
        ' This local Fin shadows the field, so the deadline that Guion sets is untouched.
        Dim Fin = Date.Now.AddSeconds(20)
        While Not Cond() AndAlso Date.Now < Fin
            ' Before Maquina has created a server there is no connection to drive, so only
            ' messages are pumped.
            If M IsNot Nothing Then M.MotorDeConexion()
            Application.DoEvents() : Threading.Thread.Sleep(200)
        End While
        Return Cond()
    End Function

    ''' <summary>Connected as Usuario; the machine panel shows machine Nombre as ShowMaquina does.</summary>
    Private Function Maquina(Usuario As String, Nombre As String) As Maquina
        ' The form is never shown; reading Handle on the next line creates its window handle.
        F = New FormMain
        Dim H = F.Handle
        ' The password equals the user name, the same convention Tick uses for logins.
        M = New MTQServidor(New Servidor With {.Nombre = "Planta", .HostName = "localhost", .HostPort = Port, .Usuario = Usuario, .Password = Usuario})
        ' Each of these three server events is bound by reflection to the private FormMain handler
        ' named MTQS_ followed by the event name.
        For Each E In {"OnLoadFinish", "OnUsrPermisos", "OnSetAlarmas"}
            Dim Ev = GetType(MTQServidor).GetEvent(E)
            Ev.AddEventHandler(M, [Delegate].CreateDelegate(Ev.EventHandlerType, F, GetType(FormMain).GetMethod("MTQS_" & E, NP)))
        Next
        ' Waits for the connection and a valid server time before the server's machines are read.
        Assert.True(Pump(Function() M.CxStatus = MTQServidor.EstadoDeConexion.Conectado AndAlso M.ValidServerTime))
        ' First throws if no machine has this name, so a wrong name fails here.
        Dim Mq = M.Maquinas.Cast(Of Maquina).First(Function(x) x.Nombre = Nombre)
        Dim G = M.GrupoDeMaquinas.Cast(Of GrupoDeMaquinas).First(Function(x) x.Maquinas.Contains(Mq))
        ' Gives the panel the server, the machine's group, the machine and the trends from
        ' TendenciasGet for that machine.
        Llamar(Miembro(F, "PanelMaquina"), "SetMaquina", M, G, Mq, Llamar(M, "TendenciasGet", Mq))
        Return Mq
    End Function

    ''' <summary>The user, on the topmost window: Yes to a message box, a login at FormUsr, the next
    ''' step queued for a dialog; past the deadline, Cancel.</summary>
    Private Sub Guion(Optional T1 As Type = Nothing, Optional P1 As Action(Of Form)() = Nothing,
                      Optional T2 As Type = Nothing, Optional P2 As Action(Of Form)() = Nothing)
        ' The steps are copied into a new queue, which replaces any earlier queue for the same
        ' form type.
        If T1 IsNot Nothing Then Pasos(T1) = New Queue(Of Action(Of Form))(P1)
        If T2 IsNot Nothing Then Pasos(T2) = New Queue(Of Action(Of Form))(P2)
        ' From 30 seconds on, Tick cancels whatever visible form is on top, so a dialog left
        ' waiting cannot block the test forever.
        Fin = Date.Now.AddSeconds(30)
        ' Mono fires no timer again while its Tick runs (in a modal dialog): a second one answers.
        For i = 1 To 2
            ' Both timers share Tick, so either one can take the next step on a given tick.
            Dim T As New Timer With {.Interval = 100}
            AddHandler T.Tick, AddressOf Tick
            Relojes.Add(T) : T.Start()
        Next
    End Sub

    Private Sub Tick()
        ' The topmost form is taken to be the last visible form in OpenForms.
        Dim Fm = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible)
        If Fm Is Nothing Then Return
        If Date.Now > Fin Then
            Fm.DialogResult = DialogResult.Cancel
        ElseIf Fm.GetType().Name = "MessageBoxForm" Then
            Cajas.Add(Fm.GetType().GetField("msgbox_text", NP).GetValue(Fm))
            Fm.DialogResult = DialogResult.Yes
        ElseIf TypeOf Fm Is FormUsr AndAlso CType(Fm, FormUsr).UserEnable Then
            Dim U = Usuarios.Dequeue()
            CType(Fm, FormUsr).UserName = U : Miembro(Fm, "TB_Contraseña").Text = U
            Fm.AcceptButton.PerformClick()
        ElseIf Pasos.ContainsKey(Fm.GetType()) AndAlso Pasos(Fm.GetType()).Count > 0 Then
            Pasos(Fm.GetType()).Dequeue()(Fm)
        End If
    End Sub

    Private Sub Parar()
        For Each T In Relojes : T.Stop() : Next
    End Sub

    Private Shared Sub Aceptar(Fm As Form)
        Fm.AcceptButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Sets the limit's numeric box NB_ and its enable check box ChB_; Marca defaults to True,
    ''' which enables the limit.
    ''' </summary>
    Private Shared Sub Poner(Fm As Form, Caja As String, Valor As Decimal, Optional Marca As Boolean = True)
        Miembro(Fm, "NB_" & Caja).Value = Valor : Miembro(Fm, "ChB_" & Caja).Checked = Marca
    End Sub

    <Fact>
    Public Sub DigitalInputShowsItsNameAndTexts()
        Dim Mq = Maquina("invitado", "Molino de bolas 2"), ED = Mq.EntradasDigitales(0)
        Dim Textos As String = Nothing
        ' The step reads the three text boxes, joins them with "|" and closes the dialog so that
        ' the call below can return.
        Guion(GetType(FormEntDigital), {Sub(Fm As Form)
            Textos = String.Join("|", {"TB_Nombre", "TB_Verdadero", "TB_Falso"}.Select(Function(n) Miembro(Fm, n).Text))
            Fm.Close()
        End Sub})
        Llamar(F, "EntradaDigitalPropiedades", Mq, ED)
        Parar()
        Assert.Equal(ED.Nombre & "|" & ED.TextoVerdadero & "|" & ED.TextoFalso, Textos)
    End Sub

    ''' <summary>From its tile: disordered limits refused (Yes keeps it open); High below the value
    ''' accepted, closed on the reply; input, machine and alarm list follow.</summary>
    <Fact>
    Public Sub AnalogHighBelowValueTurnsMachineToAlarm()
        Dim Mq = Maquina("admin", "Bomba 1"), EA = Mq.EntradasAnalogicas(0)    ' Caudal 100..140, Low 60
        Dim Abierta As Boolean
        ' Step by step: High 30 is at or below Low 60; Accept brings up a refusal box, which Tick
        ' answers Yes; the third step runs only if the dialog is still open; then High 90, below a
        ' value of 100..140, and Accept.
        Guion(GetType(FormEntAnalogica), {Sub(Fm As Form) Poner(Fm, "High", 30), AddressOf Aceptar,   ' High <= Low
            Sub(Fm As Form) Abierta = True, Sub(Fm As Form) Poner(Fm, "High", 90), AddressOf Aceptar})
        ' The tile is the one whose Entrada property is this same input object.
        Dim Tile = CType(Miembro(Miembro(F, "PanelMaquina"), "SV_Mediciones").Items, IEnumerable).Cast(Of Object).First(Function(x) x.GetType().GetProperty("Entrada").GetValue(x) Is EA)
        Llamar(Miembro(F, "PanelMaquina"), "SV_Mediciones_OnItemClick", Tile, False)
        Parar()
        Assert.True(Abierta)
        ' FEntAnalogica still holds the dialog after it closes; OK shows the second attempt was
        ' accepted.
        Assert.Equal(DialogResult.OK, CType(Miembro(F, "FEntAnalogica"), Form).DialogResult)
        Assert.True(EA.AlrCfg.HighEnable AndAlso EA.AlrCfg.High = 90)
        ' Waits until the input reports AlarmaHigh and the machine leaves Normal.
        Assert.True(Pump(Function() EA.Estado.Alarma = VarStatus.EVarEdAlarma.AlarmaHigh AndAlso Mq.Estado.Alarma <> MaqStatus.EMaqEdAlarma.Normal))
        ' Id tags the request; the handler ignores lists that answer any other request.
        Dim Alta As Boolean, Id = QuestionId.Next
        ' Alta becomes true when the list has a High record for this input's name.
        AddHandler M.OnAlarmasList, Sub(s, i, L) If i = Id Then Alta = L.OfType(Of RegAlarmaMaquina).Any(Function(a) a.Variable = EA.Nombre AndAlso a.Estado = RegAlarmaMaquina.EEstadoAlrMaq.High)
        ' Each polling round asks again for this machine's alarms within one minute either side of
        ' now, then sleeps and pumps so the reply can arrive.
        Assert.True(Pump(Function()
                             M.GetAlarmas(Id, MTQService.AlrTipo.Maquina, Mq.Nombre, MTQService.AlrRec.N, Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1), 0)
                             Threading.Thread.Sleep(300) : Application.DoEvents()
                             Return Alta
                         End Function))
        M.Desconexion()
    End Sub

    ''' <summary>From the trend legend; operador authorises as admin.</summary>
    <Fact>
    Public Sub RpmLimitAuthorisedByAnotherUser()
        Dim Mq = Maquina("operador", "Bomba 1"), ER = Mq.EntradasRpms(0)       ' Motor near 2960
        ' The limit edit by operador brings up a FormUsr prompt; admin is typed there, with
        ' password admin.
        Usuarios.Enqueue("admin")
        ' 2000 is below the motor's speed of about 2960, so the High limit trips.
        Guion(GetType(FormEntRpm), {Sub(Fm As Form) Poner(Fm, "High", 2000), AddressOf Aceptar})
        ' The legend entry is the trend whose type is named TrendRpm.
        Dim Legend = CType(Llamar(M, "TendenciasGet", Mq), IEnumerable).Cast(Of Object).First(Function(x) x.GetType().Name = "TrendRpm")
        Llamar(Miembro(F, "PanelMaquina"), "PT_Mediciones_OnMostrorPropiedades", Legend)
        Parar()
        ' UsrConPermiso is the user who authorised the change, not the one who is logged in.
        Assert.Equal("admin", M.UsrConPermiso)
        Assert.True(Pump(Function() ER.Estado.Alarma = VarStatus.EVarEdAlarma.AlarmaHigh))
        M.Desconexion()
    End Sub

    ''' <summary>A point variable edited in FormEntDinamica; the others are sent unchanged.</summary>
    <Fact>
    Public Sub PointVariableLimitTakesEffect()
        Dim Mq = Maquina("admin", "Bomba 1"), EP = Mq.EntradasPuntos(0)         ' Velocidad near 2.2
        ' The last FormEntPunto step waits while FormEntDinamica is on top, because Tick only acts
        ' on the topmost form; so AlrHigh 1 is accepted before the outer dialog closes.
        Guion(GetType(FormEntPunto), {Sub(Fm As Form) Miembro(Fm, "TC_Variable").SelectedIndex = 1,
            Sub(Fm As Form) Miembro(Fm, "LV_Variables").Items(0).Selected = True,
            Sub(Fm As Form) Llamar(Fm, "VDPropiedades"), AddressOf Aceptar},
            GetType(FormEntDinamica), {Sub(Fm As Form) CType(Fm, FormEntDinamica).AlrHigh = 1, AddressOf Aceptar})
        Llamar(F, "EntradaPuntoPropiedades", Mq, EP)
        Parar()
        Assert.Equal(1.0F, EP.Variables(0).AlrCfg.High)
        Assert.True(Pump(Function() EP.Variables(0).Estado.Alarma = VarStatus.EVarEdAlarma.AlarmaHigh))
        ' The second variable keeps its limits and stays AlarmaNormal.
        Assert.Equal(VarStatus.EVarEdAlarma.AlarmaNormal, EP.Variables(1).Estado.Alarma)
        M.Desconexion()
    End Sub

    ''' <summary>Phase zone: equal angles refused (Yes keeps it open); a zone away from the value alarms.</summary>
    <Fact>
    Public Sub ParameterPhaseZoneTakesEffect()
        Dim Mq = Maquina("admin", "Ventilador 1"), Par = Mq.Parametros(0)       ' 1X fase near 10°
        ' Turns the zone on, sets the start and end angles, then accepts.
        Dim Zona = Sub(Fm As Form, A As Integer, B As Integer)
                       Miembro(Fm, "CB_ZonaPermitida").Checked = True
                       Miembro(Fm, "NB_AnguloInicial").Value = A : Miembro(Fm, "NB_AnguloFinal").Value = B
                       Aceptar(Fm)
                   End Sub
        ' The 100..100 zone is refused and the box is answered Yes; the second step, 90..180, runs
        ' on the dialog that is still open.
        Guion(GetType(FormParametro), {Sub(Fm As Form) Zona(Fm, 100, 100), Sub(Fm As Form) Zona(Fm, 90, 180)})
        Llamar(F, "ParametroPropiedades", Mq, Par)
        Parar()
        ' The zone's start angle is stored in Low and its end angle in High.
        Assert.True(Par.AlrCfg.Low = 90 AndAlso Par.AlrCfg.High = 180)
        ' A phase of about 10° lies outside 90..180, which reports AlarmaHigh.
        Assert.True(Pump(Function() Par.Estado.Alarma = VarStatus.EVarEdAlarma.AlarmaHigh))
        M.Desconexion()
    End Sub

    ''' <summary>A user without MTQAddAlarma is refused; nothing is stored.</summary>
    <Fact>
    Public Sub UserWithoutPermissionIsRefused()
        Dim Mq = Maquina("operador", "Bomba 1"), EA = Mq.EntradasAnalogicas(1)
        ' The stored Low is kept so that it can be compared after the refusal.
        Dim Bajo = EA.AlrCfg.Low, Abierta As Boolean
        Usuarios.Enqueue("invitado")
        ' Step by step: Low 40, Accept, login as invitado, permission box answered Yes, then
        ' Abierta shows the dialog survived, and Cancel closes it.
        Guion(GetType(FormEntAnalogica), {Sub(Fm As Form) Poner(Fm, "Low", 40), AddressOf Aceptar,
            Sub(Fm As Form) Abierta = True, Sub(Fm As Form) Fm.CancelButton.PerformClick()})
        Llamar(F, "EntradaAnalogicaPropiedades", Mq, EA)
        Parar()
        Assert.True(Abierta)
        ' Exactly one box: MsgA, then " invitado ", then MsgB.
        Assert.Equal({MsgService.GetMsg("Msg_MainPermisoA") & " invitado " & MsgService.GetMsg("Msg_MainPermisoB")}, Cajas)
        Assert.Equal(Bajo, EA.AlrCfg.Low)
        M.Desconexion()
    End Sub

    <Fact>
    Public Sub SetAlarmasResultShowsItsMessage()
        F = New FormMain
        Dim H = F.Handle
        ' No steps are queued, so only message boxes are answered until the 30-second deadline.
        Guion()
        For Each R In {0, 1, 2, 3, 4, 5, 6}
            Dim N = Cajas.Count
            ' The handler is called directly with each SetResult value from 0 to 6.
            Llamar(F, "MTQService_OnSetAlarmas", Nothing, 0, 0S, CType(R, MTQService.SetResult))
            ' Only results 1, 2, 4 and 6 are awaited; the final list of exactly four texts shows
            ' the other results raise no box.
            If {1, 2, 4, 6}.Contains(R) Then Assert.True(Pump(Function() Cajas.Count = N + 1))
        Next
        Parar()
        ' Results 1, 2, 4 and 6 show Msg_TVMaquinas1, 3, 2 and 4, in that order.
        Assert.Equal({"Msg_TVMaquinas1", "Msg_TVMaquinas3", "Msg_TVMaquinas2", "Msg_TVMaquinas4"}.Select(Function(k) MsgService.GetMsg(k)), Cajas)
    End Sub

    ''' <summary>Every branch of the analog, rpm and parameter checks; disabled limits are not
    ''' checked.</summary>
    <Fact>
    Public Sub LimitChecksRefuseEachBrokenRule()
        ' CheckEntrada_ExceptionN (0 none), RangoMin, RangoMax, HighHigh, High, Low, LowLow; enabled
        Dim Casos = {
            ({1, 50, 50, 90, 80, 20, 10}, "0000"), ({2, 0, 100, 80, 80, 10, 5}, "1100"),
            ({3, 0, 100, 30, 90, 30, 5}, "1010"), ({4, 0, 100, 10, 90, 90, 10}, "1001"),
            ({5, 0, 100, 150, 1, 1, 1}, "1000"), ({6, 10, 100, 5, 1, 1, 1}, "1000"),
            ({7, 0, 100, 200, 30, 30, 1}, "0110"), ({8, 0, 100, 1, 10, 50, 10}, "0101"),
            ({9, 0, 100, 1, 150, 1, 1}, "0100"), ({10, 10, 100, 1, 5, 1, 1}, "0100"),
            ({11, 0, 100, 1, 5, 10, 10}, "0011"), ({12, 0, 100, 1, 1, 150, 1}, "0010"),
            ({13, 10, 100, 1, 1, 5, 1}, "0010"), ({14, 0, 100, 1, 1, 1, 150}, "0001"),
            ({15, 10, 100, 1, 1, 1, 5}, "0001"), ({0, 0, 100, 90, 80, 20, 10}, "1111"),
            ({0, 0, 100, 90, 95, 200, 95}, "1000")}
        ' In each case, index 0 is the expected exception number, indexes 1 and 2 the range, and
        ' indexes 3 to 6 the limits; flag i enables limit i. For example, case 2 has HighHigh 80
        ' equal to High 80, both enabled, and expects exception 2; the last case has only HighHigh
        ' enabled and expects 0.
        Dim Nombres() = {"HighHigh", "High", "Low", "LowLow"}
        ' Each form is built with Nothing arguments and never shown; every case runs against all
        ' three checks.
        Dim Checks = {
            (CType(New FormEntAnalogica(Nothing, Nothing, Nothing), Form), "CheckEntradaAnalogica"),
            (New FormEntRpm(Nothing, Nothing, Nothing), "CheckEntradaRPM"),
            (New FormParametro(Nothing, New Parametro, Nothing), "CheckParametro")}
        ' Returns 0 when the check passes; otherwise it returns the number that follows
        ' "CheckEntrada_Exception" in the inner exception's message.
        Dim Falla = Function(Fm As Form, Chk As String) As Integer
                        Try
                            Llamar(Fm, Chk) : Return 0
                        Catch ex As TargetInvocationException
                            Return CInt(ex.InnerException.Message.Replace("CheckEntrada_Exception", ""))
                        End Try
                    End Function
        For Each C In Casos
            For Each K In Checks
                For i = 0 To 3
                    ' Limit i takes the value at index i+3 and is enabled when character i of the
                    ' flag string is "1".
                    Poner(K.Item1, Nombres(i), C.Item1(i + 3), C.Item2(i) = "1"c)
                Next
                Miembro(K.Item1, "NB_RangoMin").Value = C.Item1(1) : Miembro(K.Item1, "NB_RangoMax").Value = C.Item1(2)
                Assert.True(C.Item1(0) = Falla(K.Item1, K.Item2), K.Item2 & " case " & C.Item1(0) & " " & C.Item2)
            Next
        Next
        ' A phase parameter: only equal angles with the zone on (its range 0..0 is not checked).
        Dim Fase As New Parametro
        Fase.AlrCfg.AlarmaDeFase = True
        Dim P As New FormParametro(Nothing, Fase, Nothing)
        ' Each tuple gives the zone on or off, the start angle, the end angle and the expected
        ' number. Equal angles with the zone on give 16; with the zone off they pass; 300..40
        ' passes.
        For Each Z In {(True, 40, 40, 16), (False, 40, 40, 0), (True, 300, 40, 0)}
            Miembro(P, "CB_ZonaPermitida").Checked = Z.Item1
            Miembro(P, "NB_AnguloInicial").Value = Z.Item2 : Miembro(P, "NB_AnguloFinal").Value = Z.Item3
            Assert.Equal(Z.Item4, Falla(P, "CheckParametro"))
        Next
    End Sub

End Class
