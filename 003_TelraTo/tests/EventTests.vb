Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports TelraTo

''' <summary>Events (comments, diagnoses, maintenance, the history and its filter): TelraTo's main window
''' against the stand-in server, its dialogs answered as a user does.</summary>
Public Class EventTests

    ''' <summary>
    ''' Instance members only, public or not; with no Static flag, Campo and Boton cannot reach
    ''' Shared fields or properties.
    ''' </summary>
    Const NP As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' A property is tried before a field of the same name; if neither exists, GetField returns
    ''' Nothing and the GetValue call throws.
    ''' </summary>
    Shared Function Campo(O As Object, Nombre As String) As Object
        Dim P As PropertyInfo = O.GetType().GetProperty(Nombre, NP)
        Return If(P IsNot Nothing, P.GetValue(O), O.GetType().GetField(Nombre, NP).GetValue(O))
    End Function

    ''' <summary>
    ''' Searches every nested control, and indexing (0) throws when no control has that name; the
    ''' Object result is late-bound or cast by callers.
    ''' </summary>
    Shared Function Ctl(F As Control, Nombre As String) As Object
        Return F.Controls.Find(Nombre, True)(0)
    End Function

    ''' <summary>
    ''' Only a visible form counts, so a dialog that has closed or is hidden gives Nothing and the
    ''' polling steps keep returning False.
    ''' </summary>
    Shared Function Abierto(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(F) F.Visible)
    End Function

    ''' <summary>Posted, so the step that clicks returns before a dialog it opens.</summary>
    Shared Sub Clic(F As Form, B As Button)
        ' The click runs from the form's message queue after the current Tick handler returns, so
        ' state read right after Clic is still the old one and the next step has to poll for the
        ' change.
        F.BeginInvoke(New MethodInvoker(AddressOf B.PerformClick))
    End Sub

    ''' <summary>
    ''' Toggle buttons are flipped first, as a real click would do, then ToolBar's protected
    ''' OnButtonClick is raised so the owner's ButtonClick handler runs with that button.
    ''' </summary>
    Shared Sub Boton(Dueño As Object, Barra As String, Nombre As String)
        Dim BB As ToolBarButton = Campo(Dueño, Nombre)
        If BB.Style = ToolBarButtonStyle.ToggleButton Then BB.Pushed = Not BB.Pushed
        GetType(ToolBar).GetMethod("OnButtonClick", NP).Invoke(Campo(Dueño, Barra), {New ToolBarButtonClickEventArgs(BB)})
    End Sub

    ''' <summary>The stand-in on a free port and TelraTo logged in to it, showing Molino de bolas 1. While dialogs
    ''' are open, Pasos run in turn on the UI thread (each until it returns True); message boxes are read and closed.</summary>
    Private Class Programa
        Implements IDisposable
        ''' <summary>
        ''' Created on the test thread, whose message loop (Esperar's DoEvents or a modal dialog's
        ''' loop) is what delivers Reloj's ticks.
        ''' </summary>
        Public Main As New FormMain
        ''' <summary>
        ''' Msgs keeps message-box texts in the order they showed; each Pasos entry is called again
        ''' until it returns True.
        ''' </summary>
        Public ReadOnly Msgs As New List(Of String), Pasos As New Queue(Of Func(Of Boolean))
        ''' <summary>
        ''' Field initializers run before the body of Sub New, so Srv.Port is already known there;
        ''' Limite is fixed 60 s after creation.
        ''' </summary>
        Private ReadOnly Srv As New StandIn, Limite As Date = Now.AddSeconds(60)
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread, so steps may touch controls directly, also
        ''' while a modal dialog is running.
        ''' </summary>
        Private WithEvents Reloj As New Timer With {.Interval = 50}

        ''' <summary>
        ''' Replaces the server list with a single server on Srv.Port with these credentials, then
        ''' waits until the machine panel has its machine and a valid server time.
        ''' </summary>
        Sub New(Usuario As String, Clave As String)
            ServidorService.Servidores.Clear()
            ServidorService.Servidores.Add(New Servidor With {.Nombre = "Planta", .HostName = "localhost", .HostPort = Srv.Port,
                .Usuario = Usuario, .Password = Clave, .MaquinaInicialEnable = True, .MaquinaInicialNombre = "Molino de bolas 1"})
            Main.Show()
            Reloj.Start()
            ' Late-bound member access on the Object values that Campo returns.
            Esperar(Function() Campo(Main, "PanelMaquina").Maquina IsNot Nothing AndAlso Campo(Main, "PanelMaquina").Servidor.ValidServerTime)
        End Sub

        ReadOnly Property Log As String
            Get
                Return Srv.Log
            End Get
        End Property

        ''' <summary>
        ''' Pumps messages while it polls every 20 ms, so ticks and posted clicks keep running;
        ''' after 20 s it throws, reporting the pending steps and the messages read so far.
        ''' </summary>
        Sub Esperar(Cond As Func(Of Boolean))
            Dim Fin As Date = Now.AddSeconds(20)
            Do Until Cond()
                If Now > Fin Then Throw New TimeoutException("pasos: " & Pasos.Count & ", mensajes: " & String.Join(" | ", Msgs))
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
        End Sub

        ''' <summary>
        ''' A snapshot list is taken because closing forms changes Application.OpenForms during the
        ''' loop.
        ''' </summary>
        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Tag marks a box already read, so a box that is still visible on a later tick is
                ' neither recorded nor answered twice.
                If F.GetType().Name = "MessageBoxForm" AndAlso F.Visible AndAlso F.Tag Is Nothing Then
                    F.Tag = Msgs.Count
                    Msgs.Add(CStr(F.GetType().GetField("msgbox_text", NP).GetValue(F)))
                    ' Setting DialogResult closes the modal box; the box's index in Msgs stays in
                    ' Tag.
                    F.BeginInvoke(New MethodInvoker(Sub() F.DialogResult = DialogResult.OK))
                    ' At most one box is handled per tick, and no step runs on that tick.
                    Return
                End If
                ' Past Limite every form but Main is closed on each tick, so a blocked modal call
                ' returns and the test fails on its assertions.
                If Now > Limite AndAlso F IsNot Main Then F.BeginInvoke(New MethodInvoker(AddressOf F.Close))   ' fail, don't hang
            Next
            ' At most one step runs per tick; a step that returns False is tried again 50 ms
            ' later.
            If Pasos.Count > 0 AndAlso Pasos.Peek()() Then Pasos.Dequeue()
        End Sub

        ''' <summary>
        ''' The timer stops first, so no step or answer runs while Main closes; Srv is disposed only
        ''' after Main has closed.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Reloj.Stop()
            Main.Close()
            Srv.Dispose()
        End Sub
    End Class

    Private Shared Function Pendientes(P As Programa) As Integer
        ' Tests wait for this count to reach 0 alongside the matching line in the server log.
        Return CType(Campo(P.Main, "EventosPendientes"), ArrayList).Count
    End Function

    ''' <summary>Answers FormUsr (the user name only where the dialog lets it be changed).</summary>
    Shared Function Autorizar(Usuario As String, Clave As String) As Func(Of Boolean)
        ' Returns False until FormUsr shows; when UserEnable is False the given name is ignored,
        ' so a caller may pass "".
        Return Function()
            Dim F As FormUsr = Abierto(Of FormUsr)()
            If F Is Nothing Then Return False
            If F.UserEnable Then F.UserName = Usuario
            CType(Ctl(F, "TB_Contraseña"), TextBox).Text = Clave
            Clic(F, F.AcceptButton)
            Return True
        End Function
    End Function

    ''' <summary>Fills the title of FormEvComentario or FormEvMantenimiento and accepts it.</summary>
    Shared Function Escribir(Of T As Form)(Titulo As String, Optional Ver As Action(Of Object) = Nothing) As Func(Of Boolean)
        ' F is late-bound, so the same step fills either form; Ver runs before Titulo is
        ' overwritten and sees the dialog's original values.
        Return Function()
            Dim F As Object = Abierto(Of T)()
            If F Is Nothing Then Return False
            If Ver IsNot Nothing Then Ver(F)
            F.Titulo = Titulo
            Clic(F, F.AcceptButton)
            Return True
        End Function
    End Function

    Shared Function Filas(F As FormEventos) As List(Of ListViewItem)
        Return CType(Ctl(F, "LV_Eventos"), ListView).Items.Cast(Of ListViewItem)().ToList()
    End Function

    ''' <summary>In the history window, once the machine's three events are listed, selects one by title.</summary>
    Shared Function Elegir(Titulo As String) As Func(Of Boolean)
        ' Waits for exactly three rows, the machine's whole history; the title is read from the
        ' third column, and First throws if no row has it.
        Return Function()
            Dim F As FormEventos = Abierto(Of FormEventos)()
            If F Is Nothing OrElse Filas(F).Count <> 3 Then Return False
            Filas(F).First(Function(I) I.SubItems(2).Text = Titulo).Selected = True
            Return True
        End Function
    End Function

    ''' <summary>B_Modificar, once the description has arrived.</summary>
    Shared Function Modificar() As Boolean
        ' While the description is still loading, B_Modificar is disabled and the step returns
        ' False, so it is retried.
        Dim F As FormEventos = Abierto(Of FormEventos)()
        Dim B As Button = Ctl(F, "B_Modificar")
        If B.Enabled Then Clic(F, B)
        Return B.Enabled
    End Function

    ''' <summary>
    ''' Closing the history window lets the Boton call in the test return.
    ''' </summary>
    Shared Function Cerrar(Cond As Func(Of FormEventos, Boolean)) As Func(Of Boolean)
        Return Function()
            Dim F As FormEventos = Abierto(Of FormEventos)()
            If F Is Nothing OrElse Not Cond(F) Then Return False
            F.BeginInvoke(New MethodInvoker(AddressOf F.Close))
            Return True
        End Function
    End Function

    <Fact>
    Public Sub NewCommentRefusesEmptyTitleThenReachesTheServer()
        Using P As New Programa("operador", "operador")
            Dim F As FormEvComentario = Nothing
            ' The first acceptance with an empty title must be refused; F is kept so the next step
            ' can fill it.
            P.Pasos.Enqueue(Function()
                F = Abierto(Of FormEvComentario)()
                If F IsNot Nothing Then Clic(F, F.AcceptButton)
                Return F IsNot Nothing
            End Function)
            P.Pasos.Enqueue(Function()
                If P.Msgs.Count = 0 Then Return False
                F.Descripcion = "Sube desde el cambio de aceite."
                ' The returned step is called at once, re-finding the same dialog and accepting
                ' it.
                Return Escribir(Of FormEvComentario)("Vibración en aumento")()
            End Function)
            Boton(P.Main, "TB_Maquina", "TBB_Comentario")
            P.Esperar(Function() Pendientes(P) = 0 AndAlso P.Log.Contains("operador agrega un evento a Molino de bolas 1: Vibración en aumento"))
            ' Exactly one box was shown: the refusal of the empty title.
            Assert.Equal({MsgService.GetMsg("Msg_EvComentario1")}, P.Msgs)
        End Using
    End Sub

    <Fact>
    Public Sub NewMaintenanceAuthorisedByAnotherUserReachesTheServer()
        Using P As New Programa("operador", "operador")
            ' The logged-in user is operador, but the log must name mantenimiento, who authorised
            ' it.
            P.Pasos.Enqueue(Autorizar("mantenimiento", "mant"))
            P.Pasos.Enqueue(Escribir(Of FormEvMantenimiento)("Cambio de aceite"))
            Boton(P.Main, "TB_Maquina", "TBB_Mantenimiento")
            P.Esperar(Function() Pendientes(P) = 0 AndAlso P.Log.Contains("mantenimiento agrega un evento a Molino de bolas 1: Cambio de aceite"))
            Assert.Empty(P.Msgs)
        End Using
    End Sub

    <Fact>
    Public Sub UserWithoutPermissionGetsNoEventDialog()
        Using P As New Programa("invitado", "invitado")
            P.Pasos.Enqueue(Autorizar("invitado", "invitado"))
            Boton(P.Main, "TB_Maquina", "TBB_Comentario")
            P.Esperar(Function() P.Msgs.Count = 1)
            ' The refusal text is built from two messages around the user's name.
            Assert.Equal(MsgService.GetMsg("Msg_MainPermisoA") & " invitado " & MsgService.GetMsg("Msg_MainPermisoB"), P.Msgs(0))
            Assert.Null(Abierto(Of FormEvComentario)())
        End Using
    End Sub

    ''' <summary>A tab passes the dialog (it trims spaces only) but not the server: the refusal names the comment.</summary>
    <Fact>
    Public Sub CommentRefusedByTheServerShowsItsFailure()
        Using P As New Programa("operador", "operador")
            P.Pasos.Enqueue(Escribir(Of FormEvComentario)(vbTab))
            Boton(P.Main, "TB_Maquina", "TBB_Comentario")
            P.Esperar(Function() P.Msgs.Count = 1)
            ' The server's refusal is the ErrorComentario text followed by the title itself;
            ' nothing stays pending.
            Assert.Equal(MsgService.GetMsg("ErrorComentario") & vbTab, P.Msgs(0))
            Assert.Equal(0, Pendientes(P))
        End Using
    End Sub

    <Fact>
    Public Sub HistoryListsDescribesAndFiltersTheMachinesEvents()
        Using P As New Programa("admin", "admin")
            Dim Desc As String = Nothing, FF As FormEventoFiltro = Nothing
            P.Pasos.Enqueue(Elegir("Falta de lubricación"))
            P.Pasos.Enqueue(Function()
                Dim F As FormEventos = Abierto(Of FormEventos)()
                Desc = CType(Ctl(F, "TB_DDescripcion"), TextBox).Text
                ' Posted, so this step returns before the filter dialog opens and blocks.
                If Desc <> "" Then F.BeginInvoke(New MethodInvoker(Sub() Boton(F, "ToolBar", "TBB_FiltrarEventos")))
                Return Desc <> ""
            End Function)
            P.Pasos.Enqueue(Function()
                FF = Abierto(Of FormEventoFiltro)()
                If FF Is Nothing Then Return False
                FF.Tipo = Dalnolix.MTQOnLine.Entity.RegEvento.EvtTipo.Mantenimiento
                FF.Rango = FormEventoFiltro.RangosDeFechas.Personalizado
                ' Desde after Hasta, so the range is refused with Msg_EventoFiltro1.
                FF.Desde = Today.AddDays(1)
                FF.Hasta = Today
                Clic(FF, FF.AcceptButton)
                Return True
            End Function)
            P.Pasos.Enqueue(Function()     ' the refused range leaves the dialog open for a correction
                If P.Msgs.Count = 0 OrElse Not FF.Visible Then Return False
                FF.Desde = Today.AddYears(-1)
                Clic(FF, FF.AcceptButton)
                Return True
            End Function)
            ' With the Mantenimiento filter and a year's range, only Cambio de rodamiento is left.
            P.Pasos.Enqueue(Cerrar(Function(F) Filas(F).Count = 1 AndAlso Filas(F)(0).SubItems(2).Text = "Cambio de rodamiento"))
            Boton(P.Main, "TB_Maquina", "TBB_Historial")
            ' Boton returns only once the history window has closed, so by then every step must
            ' have run.
            Assert.Empty(P.Pasos)
            Assert.Equal("Se recomienda revisar el circuito de lubricación del cojinete.", Desc)
            Assert.Equal({MsgService.GetMsg("Msg_EventoFiltro1")}, P.Msgs)
        End Using
    End Sub

    <Fact>
    Public Sub AuthorModifiesAnEventAndTheRowShowsTheNewTitle()
        Using P As New Programa("mantenimiento", "mant")
            Dim Antes As String = Nothing
            P.Pasos.Enqueue(Elegir("Cambio de rodamiento"))
            P.Pasos.Enqueue(AddressOf Modificar)
            ' Ver records the event's current title and description before the new title replaces
            ' them.
            P.Pasos.Enqueue(Escribir(Of FormEvMantenimiento)("Rodamiento cambiado", Sub(F) Antes = F.Titulo & " / " & F.Descripcion))
            P.Pasos.Enqueue(Cerrar(Function(F) Filas(F).Any(Function(I) I.SubItems(2).Text = "Rodamiento cambiado")))
            Boton(P.Main, "TB_Maquina", "TBB_Historial")
            Assert.Empty(P.Pasos)
            Assert.Equal("Cambio de rodamiento / Se cambió el rodamiento del lado acople del motor.", Antes)
            P.Esperar(Function() P.Log.Contains("mantenimiento modifica un evento de Molino de bolas 1: Rodamiento cambiado"))
            Assert.Empty(P.Msgs)
        End Using
    End Sub

    ''' <summary>Only the author may modify an event: the login dialog is fixed to that user, who lacks ModificarEventos.</summary>
    <Fact>
    Public Sub AnotherUsersEventNeedsItsAuthorsPermission()
        Using P As New Programa("mantenimiento", "mant")
            Dim Fijo As Boolean = False
            P.Pasos.Enqueue(Elegir("Temperatura alta"))
            P.Pasos.Enqueue(AddressOf Modificar)
            P.Pasos.Enqueue(Function()
                Dim U As FormUsr = Abierto(Of FormUsr)()
                ' The login dialog must show operador, the event's author, with the name locked.
                If U IsNot Nothing Then Fijo = Not U.UserEnable AndAlso U.UserName = "operador"
                Return U IsNot Nothing AndAlso Autorizar("", "operador")()
            End Function)
            ' The history closes once the permission refusal has been read.
            P.Pasos.Enqueue(Cerrar(Function(F) P.Msgs.Count = 1))
            Boton(P.Main, "TB_Maquina", "TBB_Historial")
            Assert.True(Fijo)
            Assert.Equal({MsgService.GetMsg("Msg_MainPermisoA") & " operador " & MsgService.GetMsg("Msg_MainPermisoB")}, P.Msgs)
        End Using
    End Sub

End Class
