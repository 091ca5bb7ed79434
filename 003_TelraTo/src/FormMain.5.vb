' Manages the audible alarm, the callbacks from each MTQServidor and the alarm list in the main
' form. A worker thread waits on a periodic waitable timer and a stop event, and sounds on each
' timer tick while the UI thread's flags say an alarm is active and not silenced. Server callbacks
' arrive on other threads and are passed to the UI thread through Invoke. Their handlers then
' forward results to the alarm or event forms when those are open. User-created events are kept as
' pending entries keyed by question Id and server until the server's reply arrives.
' AlarmaSonoraInit must run before AlarmaSonoraEnd, which stops the thread.
Option Strict On
Imports Dalnolix.MTQOnLine
Imports Dalnolix.MTQOnLine.Entity
Imports System.Runtime.InteropServices

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Alarmas Sonoras "

    ''' <summary>
    ''' Only starts the sound thread when at least one of sound or beep is enabled, and
    ''' AlarmaSonoraEnd and AlarmaSonoraCheck test the same flags. When silencing is allowed, the
    ''' toolbar is shown with its button disabled until AlarmaSonoraSetSts reports an active alarm.
    ''' </summary>
    Private Sub AlarmaSonoraInit()
        If (Me.m_AlarmaSoundEnable OrElse Me.m_AlarmaBeepEnable) Then
            If (Me.m_AlarmaSilenciarTime > 0) Then
                Me.TBB_Silenciar.Enabled = False
                Me.TB_Alarma.Visible = True
            End If
            ' Auto-reset, initially non-signaled event that acts as the thread's stop signal. It
            ' is created before the thread starts so the thread can read the handle as soon as it
            ' runs.
            Me.m_AlarmaEventHnd = CreateEvent(IntPtr.Zero, False, False, Nothing)
            Dim myThSonoro As New Threading.Thread(AddressOf AlarmaSonoraThread)
            myThSonoro.Start()
        End If
    End Sub

    ''' <summary>
    ''' Signaling the event makes the thread's wait return index 1, which ends its loop; the thread
    ''' then closes both handles itself.
    ''' </summary>
    Private Sub AlarmaSonoraEnd()
        If (Me.m_AlarmaSoundEnable OrElse Me.m_AlarmaBeepEnable) Then
            SetEvent(Me.m_AlarmaEventHnd)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the "alarm sounding" state from all servers and pushes it to the flag and the
    ''' button.
    ''' </summary>
    Private Sub AlarmaSonoraCheck()
        If (Me.m_AlarmaSoundEnable OrElse Me.m_AlarmaBeepEnable) Then
            Me.AlarmaSonoraSetSts(Me.AlarmaSonoraGetSts)
        End If
    End Sub

    ''' <summary>
    ''' Each call subtracts the timer's interval from the remaining silence time. When it reaches
    ''' zero or below, silence ends, and the button is re-enabled only if an alarm is still active.
    ''' </summary>
    Private Sub AlarmaSonoraMotor()
        If Me.m_AlarmaSilenciada Then
            ' Counts down in milliseconds by one timer interval per call. For example, a 30 s
            ' silence is 30000 ms, which is 150 calls at the 200 ms interval.
            Me.m_AlarmaSilenceTick = (Me.m_AlarmaSilenceTick - Me.TimerCx.Interval)
            If (Me.m_AlarmaSilenceTick <= 0) Then
                Me.m_AlarmaSilenciada = False
                Me.TBB_Silenciar.Enabled = Me.m_AlarmaSonar
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the alarm also clears any silence, so the next alarm sounds at once instead of
    ''' waiting out the old countdown. The button is enabled only while an alarm is active and not
    ''' already silenced.
    ''' </summary>
    Private Sub AlarmaSonoraSetSts(ByVal Value As Boolean)
        Me.m_AlarmaSonar = Value
        If (Not Me.m_AlarmaSonar) Then
            Me.m_AlarmaSilenciada = False
        End If
        Me.TBB_Silenciar.Enabled = (Me.m_AlarmaSonar And (Not Me.m_AlarmaSilenciada))
    End Sub

    ''' <summary>
    ''' True as soon as any server reports an active alarm; an empty server list gives False.
    ''' </summary>
    Private Function AlarmaSonoraGetSts() As Boolean
        For Each Serv As MTQServidor In Me.m_MTQServidores
            If Serv.AlarmaStatus Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Runs until the stop event is signaled. Each timer expiry produces at most one sound, and the
    ''' flags it reads are written by the UI thread.
    ''' </summary>
    Private Sub AlarmaSonoraThread()
        Dim hTimer As Integer
        Dim SoundEvent As IntPtr
        Dim hDue As Long
        hTimer = CreateWaitableTimer(IntPtr.Zero, False, Nothing)
        ' A negative due time is relative and counted in 100 ns units, so the first expiry comes
        ' after 1 second.
        hDue = -10000000
        ' After the first expiry the timer repeats every 2000 ms. Because it was created
        ' auto-reset, each expiry releases one wait. Example: the first sound is at 1 s, then at 3
        ' s, 5 s and so on while the alarm lasts.
        SetWaitableTimer(hTimer, hDue, 2000, 0, 0, False)
        Dim hnd() As Integer = New Integer(1) {hTimer, Me.m_AlarmaEventHnd}
        ' Eight bytes of unmanaged memory hold exactly the two 4-byte Integer handles copied on
        ' the next line, in the order timer then event.
        SoundEvent = Marshal.AllocHGlobal(8)
        Marshal.Copy(hnd, 0, SoundEvent, 2)
        ' A return of 0 means the timer fired and keeps the loop going. Index 1 (the stop event)
        ' or any failure value ends it.
        Do While WaitForMultipleObjects(2, SoundEvent, False, -1) = 0 '' Infinito
            If (Me.m_AlarmaSonar AndAlso Not Me.m_AlarmaSilenciada) Then
                If Me.m_AlarmaSoundEnable Then
                    Beep()
                End If
                If Me.m_AlarmaBeepEnable Then
                    SpkrBeep(780, 250)
                End If
            End If
        Loop
        ' Cleanup runs only here, after the loop exits, so the stop event handle stays valid until
        ' the thread is done with it.
        CloseHandle(hTimer)
        CloseHandle(Me.m_AlarmaEventHnd)
        Marshal.FreeHGlobal(SoundEvent)
    End Sub
#End Region

#Region " MTQServidor Events "

    ''' <summary>
    ''' Called on the server's thread. Invoke runs the handler on the UI thread and waits for it,
    ''' and any exception, including one from the handler, is discarded so the server's thread
    ''' continues.
    ''' </summary>
    Private Sub MTQS_OnAlarmasList( _
                    ByVal Sender As MTQServidor, _
                    ByVal Id As Integer, _
                    ByVal Alarmas As ColeccionDeAlarmas)
        Try
            Me.Invoke(New DOnAlarmasList(AddressOf MTQService_OnAlarmasList), New Object() {Sender, Id, Alarmas})
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The main alarm-list query Id updates the form's own list. Any other Id is a reply for the
    ''' alarm form and is dropped if that form is not open. Both paths pass the alarms through the
    ''' sender's filter first.
    ''' </summary>
    Private Sub MTQService_OnAlarmasList( _
                    ByVal Sender As MTQServidor, _
                    ByVal Id As Integer, _
                    ByVal Alarmas As ColeccionDeAlarmas)
        If (Id = QuestionId.QIdAlarmas) Then
            Me.ActualizarAlarmas(Sender, Id, Sender.FiltrarAlarmas(Alarmas))
        Else
            If (Not Me.FAlarmas Is Nothing) Then
                Me.FAlarmas.MostrarAlarmas(Sender, Id, Sender.FiltrarAlarmas(Alarmas))
            End If
        End If
    End Sub

    Private Sub MTQS_OnAckAlarma( _
                    ByVal Sender As MTQServidor, _
                    ByVal Id As Integer, _
                    ByVal Resultado As Boolean)
        Try
            Me.Invoke(New DOnAckAlarma(AddressOf MTQService_OnAckAlarma), New Object() {Sender, Id, Resultado})
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The alarm form, when open, and the main form are both told of the acknowledgement result.
    ''' </summary>
    Private Sub MTQService_OnAckAlarma( _
                    ByVal Sender As MTQServidor, _
                    ByVal Id As Integer, _
                    ByVal Resultado As Boolean)
        If (Not Me.FAlarmas Is Nothing) Then
            Me.FAlarmas.AlarmaReconocida(Sender, Id, Resultado)
        End If
        Me.AlarmaReconocida(Id, Resultado)
    End Sub

#End Region

#Region " Form Eventos "

    ''' <summary>
    ''' Refuses to open the history when the current panel's server has no machines. Otherwise it
    ''' shows the events form modally for that server and machine.
    ''' </summary>
    Private Sub VerHistorial()
        If Me.PanelMaquina.Servidor.Maquinas.Count = 0 Then
            Me.Activate()
            MsgService.ShowMsg("NoHayMaquinas", MsgBoxStyle.Critical)
            Return
        End If
        Me.FEventos = New FormEventos
        Me.FEventos.Iniciar(Me.PanelMaquina.Servidor, Me.PanelMaquina.Maquina)
        TopMostService.SetTopMost(Me.FEventos)
        ' While the dialog is open, FEventos is set, so history callbacks reach it. Once it is
        ' closed it is cleared, so later replies are dropped by the Nothing checks in the
        ' handlers.
        Me.FEventos.ShowDialog()
        Me.FEventos.Dispose()
        Me.FEventos = Nothing
    End Sub

    ''' <summary>
    ''' Answers the events form's permission query through the ByRef result, using this form's
    ''' permission logic.
    ''' </summary>
    Private Sub FEventos_OnGetPermiso(ByVal MTQSrv As MTQServidor, ByVal Usuario As String, ByVal Permiso As MTQService.UserPermisos, ByRef Resultado As Boolean) Handles FEventos.OnGetPermiso
        Resultado = Me.GetPermiso(MTQSrv, Usuario, Permiso)
    End Sub

    Private Sub MTQS_OnHistorialEventos( _
                        ByVal Sender As MTQServidor, _
                        ByVal Id As Integer, _
                        ByVal MIndex As Short, _
                        ByVal Eventos As ColeccionDeEventos)
        Try
            Me.Invoke(New DOnHistorialEventos(AddressOf MTQService_OnHistorialEventos), New Object() {Sender, Id, MIndex, Eventos})
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' History lists arrive only while the events form exists; otherwise they are ignored.
    ''' </summary>
    Private Sub MTQService_OnHistorialEventos( _
                        ByVal Sender As MTQServidor, _
                        ByVal Id As Integer, _
                        ByVal MIndex As Short, _
                        ByVal Eventos As ColeccionDeEventos)
        If (Not Me.FEventos Is Nothing) Then
            Me.FEventos.MostrarEventos(Sender, Id, Eventos)
        End If
    End Sub

    Private Sub MTQS_OnEventoDesc( _
                        ByVal Sender As MTQServidor, _
                        ByVal Id As Integer, _
                        ByVal MIndex As Short, _
                        ByVal Fecha As Date, _
                        ByVal Descripcion As String)
        Try
            Me.Invoke(New DOnEventoDesc(AddressOf MTQService_OnEventoDesc), New Object() {Sender, Id, MIndex, Fecha, Descripcion})
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MTQService_OnEventoDesc( _
                        ByVal Sender As MTQServidor, _
                        ByVal Id As Integer, _
                        ByVal MIndex As Short, _
                        ByVal Fecha As Date, _
                        ByVal Descripcion As String)
        If (Not Me.FEventos Is Nothing) Then
            Me.FEventos.MostrarDescripcion(Sender, Id, Descripcion)
        End If
    End Sub

    Private Sub MTQS_OnEventoUpdate( _
                         ByVal Sender As MTQServidor, _
                         ByVal Id As Integer, _
                         ByVal MIndex As Short, _
                         ByVal Resultado As Boolean)
        Try
            Me.Invoke(New DOnEventoUpdate(AddressOf MTQService_OnEventoUpdate), New Object() {Sender, Id, MIndex, Resultado})
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Besides notifying the events form, the machine panel's history is reloaded when it is
    ''' visible, so an edit shows there too.
    ''' </summary>
    Private Sub MTQService_OnEventoUpdate( _
                         ByVal Sender As MTQServidor, _
                         ByVal Id As Integer, _
                         ByVal MIndex As Short, _
                         ByVal Resultado As Boolean)
        If (Not Me.FEventos Is Nothing) Then
            Me.FEventos.EventoModificado(Sender, Id, Resultado)
        End If
        If Me.PanelMaquina.ShowHistory Then
            Me.PanelMaquina.PanelHistoricosEventosActualizar()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing without the permission or if the dialog is cancelled. On OK, a fresh question
    ''' Id links the request to the server's later OnEventoNuevo reply.
    ''' </summary>
    Private Sub NuevoComentario(ByVal MTQSrv As MTQServidor, ByVal M As Maquina)
        If Not Me.GetPermiso(MTQSrv, MTQService.UserPermisos.EventoComentarioNuevo) Then Return
        Dim F As New FormEvComentario(M.Nombre)
        TopMostService.SetTopMost(F)
        If F.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Id As Integer = QuestionId.Next
            Dim re As New RegEvento
            re.Tipo = RegEvento.EvtTipo.Comentario
            re.Titulo = F.Titulo
            re.Usuario = MTQSrv.UsrConPermiso
            re.Maquina = M
            ' The pending entry is recorded before the request is sent, so the reply handler can
            ' find it by Id and server and report failures using its type and title.
            Me.EventoPendienteAdd(re, Id, MTQSrv)
            MTQSrv.SetEventoNuevo(Id, M, RegEvento.EvtTipo.Comentario, F.Titulo, F.Descripcion)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as NuevoComentario, but for the diagnosis event type and its permission.
    ''' </summary>
    Private Sub NuevoDiagnostico(ByVal MTQSrv As MTQServidor, ByVal M As Maquina)
        If Not Me.GetPermiso(MTQSrv, MTQService.UserPermisos.EventoDiagnosticoNuevo) Then Return
        Dim F As New FormEvDiagnostico(M.Nombre)
        TopMostService.SetTopMost(F)
        If F.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Id As Integer = QuestionId.Next
            Dim re As New RegEvento
            re.Tipo = RegEvento.EvtTipo.Diagnostico
            re.Titulo = F.Titulo
            re.Usuario = MTQSrv.UsrConPermiso
            re.Maquina = M
            Me.EventoPendienteAdd(re, Id, MTQSrv)
            MTQSrv.SetEventoNuevo(Id, M, RegEvento.EvtTipo.Diagnostico, F.Titulo, F.Descripcion)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as NuevoComentario, recording a maintenance event.
    ''' </summary>
    Private Sub NuevoMantenimiento(ByVal MTQSrv As MTQServidor, ByVal M As Maquina)
        If Not Me.GetPermiso(MTQSrv, MTQService.UserPermisos.EventoDiagnosticoNuevo) Then Return
        Dim F As New FormEvMantenimiento(M.Nombre)
        TopMostService.SetTopMost(F)
        If F.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Id As Integer = QuestionId.Next
            Dim re As New RegEvento
            re.Tipo = RegEvento.EvtTipo.Mantenimiento
            re.Titulo = F.Titulo
            re.Usuario = MTQSrv.UsrConPermiso
            re.Maquina = M
            Me.EventoPendienteAdd(re, Id, MTQSrv)
            MTQSrv.SetEventoNuevo(Id, M, RegEvento.EvtTipo.Mantenimiento, F.Titulo, F.Descripcion)
        End If
    End Sub

    ''' <summary>
    ''' Timestamps the entry with Now so EventoPendienteGet can drop it once it is older than one
    ''' hour.
    ''' </summary>
    Private Sub EventoPendienteAdd(ByVal Re As RegEvento, ByVal Id As Integer, ByVal MTQSrv As MTQServidor)
        Dim Tr As New TrxEvento
        Tr.Evento = Re
        Tr.Id = Id
        Tr.MTQSrv = MTQSrv
        Tr.Fecha = Now
        Me.EventosPendientes.Add(Tr)
    End Sub

    ''' <summary>
    ''' Purges expired entries first, then takes out and returns the matching one. Example: an entry
    ''' added 65 minutes before its reply is older than the one-hour cutoff, so it is removed and
    ''' Nothing is returned.
    ''' </summary>
    Private Function EventoPendienteGet(ByVal Id As Integer, ByVal MTQSrv As MTQServidor) As RegEvento
        Dim LF As DateTime = Now.AddHours(-1)
        Dim AR As New ArrayList
        Dim Tr As TrxEvento
        For Each Tr In Me.EventosPendientes
            ' Expired entries are gathered in a separate list and removed afterwards, because
            ' removing from EventosPendientes while enumerating it would break the For Each.
            If Tr.Fecha < LF Then AR.Add(Tr)
        Next
        For Each Tr In AR
            Me.EventosPendientes.Remove(Tr)
        Next
        For Each Tr In Me.EventosPendientes
            ' The same Id from another server does not match, because the server is compared by
            ' reference.
            If Tr.Id = Id AndAlso Tr.MTQSrv Is MTQSrv Then
                ' Returning right after the Remove ends the enumeration, so the changed collection
                ' is never enumerated further.
                Me.EventosPendientes.Remove(Tr)
                Return Tr.Evento
            End If
        Next
        Return Nothing
    End Function

    Private Sub MTQS_OnEventoNuevo( _
                        ByVal Sender As MTQServidor, _
                        ByVal Id As Integer, _
                        ByVal MIndex As Short, _
                        ByVal Resultado As Boolean, _
                        ByVal Fecha As Date)
        Try
            Me.Invoke(New DOnEventoNuevo(AddressOf MTQService_OnEventoNuevo), New Object() {Sender, Id, MIndex, Resultado, Fecha})
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MTQService_OnEventoNuevo( _
                        ByVal Sender As MTQServidor, _
                        ByVal Id As Integer, _
                        ByVal MIndex As Short, _
                        ByVal Resultado As Boolean, _
                        ByVal Fecha As Date)
        Dim re As RegEvento = Me.EventoPendienteGet(Id, Sender)
        ' Replies with an unknown or expired Id are ignored.
        If re Is Nothing Then Exit Sub
        ' Success refreshes the visible history panel. Failure shows a message chosen by the event
        ' type, with the event's title.
        If Resultado Then
            If Me.PanelMaquina.ShowHistory Then
                Me.PanelMaquina.PanelHistoricosEventosActualizar()
            End If
        Else
            Select Case re.Tipo
                Case RegEvento.EvtTipo.Comentario
                    Me.ShowErrorMsg("ErrorComentario", re.Titulo)
                Case RegEvento.EvtTipo.Diagnostico
                    Me.ShowErrorMsg("ErrorDiagnostico", re.Titulo)
                Case RegEvento.EvtTipo.Mantenimiento
                    Me.ShowErrorMsg("ErrorMantenimiento", re.Titulo)
            End Select
        End If
    End Sub

#End Region

#Region " Alarmas Nuevas "


    ''' <summary>
    ''' The seconds setting is converted to milliseconds for AlarmaSonoraMotor's countdown, for
    ''' example 10 s becomes 10000. Nothing happens when silencing is disabled (0 or less).
    ''' </summary>
    Private Sub TB_Alarma_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TB_Alarma.ButtonClick
        If e.Button Is Me.TBB_Silenciar AndAlso Me.m_AlarmaSilenciarTime > 0 Then
            Me.m_AlarmaSilenceTick = Me.m_AlarmaSilenciarTime * 1000
            Me.m_AlarmaSilenciada = True
            Me.TBB_Silenciar.Enabled = False
        End If
    End Sub

    Private Sub PanelAlarmasIniciar()
        Me.LV_Alarmas.Items.Clear()
        Me.PanelAlarmasActualizarAnchoColumnas()
    End Sub

    ''' <summary>
    ''' Reconciles the list with a new snapshot from one server, leaving other servers' items
    ''' untouched. It also mutates the passed collection. Example: the list holds A and B from S and
    ''' the snapshot has A and C; B is removed, C is added and the A item is kept.
    ''' </summary>
    Private Sub ActualizarAlarmas(ByVal Sender As MTQServidor, ByVal id As Integer, ByVal Alarmas As ColeccionDeAlarmas)
        If id <> QuestionId.QIdAlarmas Then Exit Sub
        Dim AL0 As ArrayList = New ArrayList()
        Dim RegAlr As RegAlarma
        Dim LRe As RegAlarmaItem
        For Each LRe In Me.LV_Alarmas.Items
            If LRe.Servidor Is Sender Then
                RegAlr = Me.AlarmaBuscar(LRe.Alarma, Alarmas)
                If RegAlr Is Nothing Then
                    AL0.Add(LRe)
                Else
                    ' Removing a matched alarm from the snapshot leaves only new alarms in it
                    ' after the loop. Each existing item consumes one match, so repeated identical
                    ' alarms are counted individually.
                    Alarmas.Remove(RegAlr)
                End If
            End If
        Next
        ' The list is rebuilt and re-sorted only when something was removed or added.
        If (AL0.Count > 0) OrElse (Alarmas.Count > 0) Then
            Me.LV_Alarmas.ItemSelected = Nothing    ''' No debemos liberar el item Seleccionado porque puede que sea alguno que se repite.
            Me.LV_Alarmas.BeginUpdate()
            For Each LRe In AL0
                Me.LV_Alarmas.Items.Remove(LRe)
            Next
            For Each RegAlr In Alarmas
                Me.LV_Alarmas.Items.Add(New RegAlarmaItem(Sender, RegAlr))
            Next
            ' Sorting after the adds keeps new items in the sorter's order instead of at the end.
            Me.LV_Alarmas.Items.Sort(Me.m_AlrSorter)
            Me.LV_Alarmas.EndUpdate()
            Me.LV_Alarmas.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Returns the first snapshot alarm equal to RegAlr by AlarmasIguales, or Nothing.
    ''' </summary>
    Private Function AlarmaBuscar(ByVal RegAlr As RegAlarma, ByVal Alarmas As ColeccionDeAlarmas) As RegAlarma
        Dim Alr As RegAlarma
        For Each Alr In Alarmas
            If Me.AlarmasIguales(RegAlr, Alr) Then Return Alr
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Equality is field by field and requires both alarms to be the same subclass. An alarm that
    ''' changes any compared field, for example Reconocida after an acknowledgement, counts as a
    ''' different alarm, so its list item is replaced.
    ''' </summary>
    Private Function AlarmasIguales(ByVal alr1 As RegAlarma, ByVal alr2 As RegAlarma) As Boolean
        If TypeOf (alr1) Is RegAlarmaMaquina Then
            If Not TypeOf (alr2) Is RegAlarmaMaquina Then Return False
            If CType(alr1, RegAlarma).Comentario <> CType(alr2, RegAlarma).Comentario Then Return False
            If CType(alr1, RegAlarmaMaquina).Estado <> CType(alr2, RegAlarmaMaquina).Estado Then Return False
            If CType(alr1, RegAlarma).Fecha <> CType(alr2, RegAlarma).Fecha Then Return False
            If CType(alr1, RegAlarmaMaquina).Maquina <> CType(alr2, RegAlarmaMaquina).Maquina Then Return False
            If CType(alr1, RegAlarma).Reconocida <> CType(alr2, RegAlarma).Reconocida Then Return False
            If CType(alr1, RegAlarmaMaquina).Tipo <> CType(alr2, RegAlarmaMaquina).Tipo Then Return False
            If CType(alr1, RegAlarmaMaquina).Unidad <> CType(alr2, RegAlarmaMaquina).Unidad Then Return False
            If CType(alr1, RegAlarma).Usuario <> CType(alr2, RegAlarma).Usuario Then Return False
            If CType(alr1, RegAlarmaMaquina).Variable <> CType(alr2, RegAlarmaMaquina).Variable Then Return False
            If CType(alr1, RegAlarmaMaquina).VarId <> CType(alr2, RegAlarmaMaquina).VarId Then Return False
        ElseIf TypeOf (alr1) Is RegAlarmaInstrumento Then
            If Not TypeOf (alr2) Is RegAlarmaInstrumento Then Return False
            If CType(alr1, RegAlarma).Comentario <> CType(alr2, RegAlarma).Comentario Then Return False
            If CType(alr1, RegAlarmaInstrumento).EntId <> CType(alr2, RegAlarmaInstrumento).EntId Then Return False
            If CType(alr1, RegAlarmaInstrumento).Estado <> CType(alr2, RegAlarmaInstrumento).Estado Then Return False
            If CType(alr1, RegAlarma).Fecha <> CType(alr2, RegAlarma).Fecha Then Return False
            If CType(alr1, RegAlarmaInstrumento).Instrumento <> CType(alr2, RegAlarmaInstrumento).Instrumento Then Return False
            If CType(alr1, RegAlarma).Reconocida <> CType(alr2, RegAlarma).Reconocida Then Return False
            If CType(alr1, RegAlarmaInstrumento).Sensor <> CType(alr2, RegAlarmaInstrumento).Sensor Then Return False
            If CType(alr1, RegAlarmaInstrumento).Tipo <> CType(alr2, RegAlarmaInstrumento).Tipo Then Return False
            If CType(alr1, RegAlarma).Usuario <> CType(alr2, RegAlarma).Usuario Then Return False
        Else
            ' Alarms of any other type never compare equal, not even with themselves, so their
            ' items are replaced on every update.
            Return False
        End If
        Return True
    End Function

#End Region

#Region " Inicializaciones "

    ''' <summary>
    ''' The date column has a fixed width, and the rest is split by percentage. Math.Abs keeps the
    ''' remainder positive even when the list is narrower than the fixed parts.
    ''' </summary>
    Private Sub PanelAlarmasActualizarAnchoColumnas()
        Me.LV_Alarmas.Columnas(0).Width = ANCHO_COL_FECHA
        ' With more than one server, columns 1 to 3 get 20/50/30 percent. Example: a remainder of
        ' 400 gives 80, 200 and 120.
        If ServidorService.Servidores.Count > 1 Then
            Me.LV_Alarmas.Columnas(1).Width = _
                    CInt(0.2D * Math.Abs(Me.LV_Alarmas.Width - ANCHO_COL_FECHA - Me.ANCHO_SCROLLBAR))
            Me.LV_Alarmas.Columnas(2).Width = _
            CInt(0.5D * Math.Abs(Me.LV_Alarmas.Width - ANCHO_COL_FECHA - Me.ANCHO_SCROLLBAR))
            Me.LV_Alarmas.Columnas(3).Width = _
            CInt(0.3D * Math.Abs(Me.LV_Alarmas.Width - ANCHO_COL_FECHA - Me.ANCHO_SCROLLBAR))
        Else
            ' With a single server, column 1 gets zero width and the rest is split 65/35. Example:
            ' a remainder of 400 gives 0, 260 and 140.
            Me.LV_Alarmas.Columnas(1).Width = _
                CInt(0D * Math.Abs(Me.LV_Alarmas.Width - ANCHO_COL_FECHA - Me.ANCHO_SCROLLBAR))
            Me.LV_Alarmas.Columnas(2).Width = _
            CInt(0.65D * Math.Abs(Me.LV_Alarmas.Width - ANCHO_COL_FECHA - Me.ANCHO_SCROLLBAR))
            Me.LV_Alarmas.Columnas(3).Width = _
            CInt(0.35D * Math.Abs(Me.LV_Alarmas.Width - ANCHO_COL_FECHA - Me.ANCHO_SCROLLBAR))
        End If
    End Sub
#End Region

End Class
