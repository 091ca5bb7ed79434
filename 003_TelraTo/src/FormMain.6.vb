' Handles the alarm panel's acknowledgment flow and the machine input property dialogs.
' Acknowledging checks the connection, asks GetPermiso for credentials and asks for a comment,
' then sends one Ack per queued alarm under a shared question id. AlarmaReconocida matches each
' answer to the head of m_AlarmasAReconocer, and AlarmaRecMotor releases the panel if the server
' disconnects first. The property dialogs are kept in form fields so that their permission and
' alarm-configuration events reach handlers here, and SetAlarmas answers come back on the UI
' thread to the dialog with the matching Id. Error messages go through ShowErrorMsg, which defers
' display through a worker thread.
Imports System.Threading

Imports Dalnolix
Imports Dalnolix.MTQOnLine


Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Declaraciones "

#End Region

#Region " Panel de alarmas "

    ''' <summary>
    ''' Acknowledges every unacknowledged row in LV_Alarmas that belongs to the same server as the
    ''' clicked row. For example, with three rows from server A (one already acknowledged) and two
    ''' from server B, clicking an A row queues two alarms, and only those two are sent.
    ''' </summary>
    Private Sub ReconocerTodasLasAlarmas(ByVal raitm As RegAlarmaItem)
        If raitm Is Nothing Then Exit Sub
        If raitm.Alarma.Reconocida Then Exit Sub
        Dim MtqSrv As MTQServidor = raitm.Servidor

        ' Both lists are reset before collecting, so any leftovers from an earlier round never mix
        ' into this one.
        m_AlarmasAReconocer.Clear()
        m_AlarmasNoReconocidas.Clear()

        Dim raitm1, raitm2 As RegAlarmaItem
        Dim AlarmaM As MTQOnLine.Entity.RegAlarmaMaquina
        Dim AlarmaI As MTQOnLine.Entity.RegAlarmaInstrumento

        For Each raitm1 In LV_Alarmas.Items
            If raitm1.Servidor Is MtqSrv AndAlso Not raitm1.Alarma.Reconocida Then
                m_AlarmasAReconocer.Add(raitm1)
            End If
        Next

        ' Returns before any permission prompt or comment dialog when nothing from that server is
        ' pending.
        If m_AlarmasAReconocer.Count = 0 Then Exit Sub

        If MtqSrv.CxStatus <> MTQServidor.EstadoDeConexion.Conectado Then
            Activate()
            MsgService.ShowMsg("AlarmasSinConexion", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim Resultado As Boolean = False
        FAlarmas_OnGetPermiso(raitm.Servidor, Resultado)
        If Not Resultado Then Exit Sub

        ' The connection is checked again after each modal step, because the permission dialog or
        ' the comment dialog can stay open while the server link drops.
        If MtqSrv.CxStatus <> MTQServidor.EstadoDeConexion.Conectado Then
            Activate()
            MsgService.ShowMsg("AlarmasSinConexion", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Cancelling the comment dialog aborts the whole acknowledgment. At that point nothing has
        ' been sent, and m_ReconocimientoEnabled has not yet been cleared.
        Using Com As New FormComentarios
            TopMostService.SetTopMost(Com)

            If Com.ShowDialog <> DialogResult.OK Then Exit Sub

            m_Comentario = Com.Comentarios
        End Using

        If MtqSrv.CxStatus <> MTQServidor.EstadoDeConexion.Conectado Then
            Activate()
            MsgService.ShowMsg("AlarmasSinConexion", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Disables both acknowledge menu items until AlarmaReconocida has consumed every answer or
        ' AlarmaRecMotor sees the server disconnected.
        m_ReconocimientoEnabled = False

        ' All acks in this round share one id. AlarmaReconocida ignores answers carrying any other
        ' id, so answers from an older round cannot touch this queue.
        m_IdAlarmaRec = QuestionId.Next
        m_AlrMtqSrv = MtqSrv

        ' Requests are sent in queue order, which is the same order AlarmaReconocida relies on
        ' when it pairs each answer with item 0. An alarm that is neither a machine nor an
        ' instrument alarm is still queued but gets no request.
        For Each raitm2 In m_AlarmasAReconocer
            If TypeOf raitm2.Alarma Is MTQOnLine.Entity.RegAlarmaMaquina Then
                AlarmaM = raitm2.Alarma
                MtqSrv.AckAlarmaMaquina(Me.m_IdAlarmaRec, AlarmaM.Fecha, AlarmaM.Maquina, AlarmaM.VarId, AlarmaM.Variable, AlarmaM.Tipo, AlarmaM.Estado, Me.m_Comentario)
            ElseIf TypeOf raitm2.Alarma Is MTQOnLine.Entity.RegAlarmaInstrumento Then
                AlarmaI = raitm2.Alarma
                MtqSrv.AckAlarmaInstrumento(Me.m_IdAlarmaRec, AlarmaI.Fecha, AlarmaI.Instrumento, AlarmaI.EntId, AlarmaI.Sensor, AlarmaI.Tipo, AlarmaI.Estado, Me.m_Comentario)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Single-alarm version of ReconocerTodasLasAlarmas with the same connection, permission and
    ''' comment gates. Here the queue holds just this row, and it is only filled after every gate
    ''' has passed.
    ''' </summary>
    Private Sub ReconocerAlarma(ByVal raitm As RegAlarmaItem)
        If raitm Is Nothing Then Exit Sub
        If raitm.Alarma.Reconocida Then Exit Sub
        Dim MtqSrv As MTQServidor = raitm.Servidor

        If MtqSrv.CxStatus <> MTQServidor.EstadoDeConexion.Conectado Then
            Activate()
            MsgService.ShowMsg("AlarmasSinConexion", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim Resultado As Boolean = False
        FAlarmas_OnGetPermiso(raitm.Servidor, Resultado)
        If Not Resultado Then Exit Sub

        If MtqSrv.CxStatus <> MTQServidor.EstadoDeConexion.Conectado Then
            Activate()
            MsgService.ShowMsg("AlarmasSinConexion", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Using Com As New FormComentarios
            TopMostService.SetTopMost(Com)

            If Com.ShowDialog <> DialogResult.OK Then Exit Sub

            m_Comentario = Com.Comentarios
        End Using

        If MtqSrv.CxStatus <> MTQServidor.EstadoDeConexion.Conectado Then
            Activate()
            MsgService.ShowMsg("AlarmasSinConexion", MsgBoxStyle.Critical)
            Exit Sub
        End If

        m_ReconocimientoEnabled = False

        m_AlarmasAReconocer.Clear()
        m_AlarmasNoReconocidas.Clear()

        m_AlarmasAReconocer.Add(raitm)
        m_IdAlarmaRec = QuestionId.Next
        m_AlrMtqSrv = MtqSrv

        If TypeOf raitm.Alarma Is MTQOnLine.Entity.RegAlarmaMaquina Then
            Dim Alarma As MTQOnLine.Entity.RegAlarmaMaquina = raitm.Alarma
            MtqSrv.AckAlarmaMaquina(Me.m_IdAlarmaRec, Alarma.Fecha, Alarma.Maquina, Alarma.VarId, Alarma.Variable, Alarma.Tipo, Alarma.Estado, Me.m_Comentario)
        ElseIf TypeOf raitm.Alarma Is MTQOnLine.Entity.RegAlarmaInstrumento Then
            Dim Alarma As MTQOnLine.Entity.RegAlarmaInstrumento = raitm.Alarma
            MtqSrv.AckAlarmaInstrumento(Me.m_IdAlarmaRec, Alarma.Fecha, Alarma.Instrumento, Alarma.EntId, Alarma.Sensor, Alarma.Tipo, Alarma.Estado, Me.m_Comentario)
        End If

    End Sub

    ''' <summary>
    ''' Consumes one ack answer. It always takes the first pending item, so answers are assumed to
    ''' arrive in the order the requests were sent. A success removes the row from the list, and a
    ''' failure moves it to m_AlarmasNoReconocidas. When the queue empties, the panel is re-enabled
    ''' and a single error is shown if anything failed.
    ''' </summary>
    Private Sub AlarmaReconocida(ByVal Id As Integer, ByVal Resultado As Boolean)
        If Id <> m_IdAlarmaRec Then Exit Sub

        If m_AlarmasAReconocer.Count <= 0 Then Exit Sub

        Dim raitm As RegAlarmaItem = m_AlarmasAReconocer(0)
        If Resultado Then
            ' Any exception from removing the row is discarded, so the queue still advances.
            Try
                LV_Alarmas.Items.Remove(raitm)
            Catch ex As Exception
            End Try
        Else
            m_AlarmasNoReconocidas.Add(raitm)
        End If
        m_AlarmasAReconocer.RemoveAt(0)

        ' Until the last answer arrives, the list is not refreshed and the menu stays disabled.
        If m_AlarmasAReconocer.Count > 0 Then Exit Sub

        LV_Alarmas.Refresh()
        m_ReconocimientoEnabled = True

        If m_AlarmasNoReconocidas.Count > 0 Then
            ShowErrorMsg("AlarmasErrorAlReconocer", "")
        End If
    End Sub

    ''' <summary>
    ''' Only acts while an acknowledgment round is pending and its server is no longer connected. It
    ''' re-enables the panel without waiting for answers and reports if any alarms were still
    ''' pending or had failed. The queues are left as they are.
    ''' </summary>
    Private Sub AlarmaRecMotor()
        If m_ReconocimientoEnabled Then Exit Sub
        If m_AlrMtqSrv Is Nothing Then Exit Sub
        If m_AlrMtqSrv.CxStatus = MTQServidor.EstadoDeConexion.Conectado Then Exit Sub

        ' For example, with two answers still pending and one failure already recorded, iCount is
        ' 3 and the disconnection message is shown.
        Dim iCount As Integer = m_AlarmasNoReconocidas.Count + m_AlarmasAReconocer.Count
        LV_Alarmas.Refresh()

        m_ReconocimientoEnabled = True
        If iCount > 0 Then ShowErrorMsg("AlarmasNoReconocidasDesconectado", "")
    End Sub

    ''' <summary>
    ''' Both items require that no acknowledgment round is pending and that the list has rows.
    ''' Acknowledging a single alarm also needs a selected row.
    ''' </summary>
    Private Sub CM_PanelAlarmas_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_PanelAlarmas.Popup
        CMI_ReconocerTodo.Enabled = m_ReconocimientoEnabled AndAlso LV_Alarmas.Items.Count > 0
        CMI_ReconocerAlarma.Enabled = m_ReconocimientoEnabled AndAlso LV_Alarmas.Items.Count > 0 AndAlso Not (LV_Alarmas.ItemSelected Is Nothing)
    End Sub

    ''' <summary>
    ''' The selected row picks which server's alarms are acknowledged.
    ''' </summary>
    Private Sub CMI_ReconocerTodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMI_ReconocerTodo.Click
        If LV_Alarmas.ItemSelected Is Nothing Then Exit Sub
        ReconocerTodasLasAlarmas(LV_Alarmas.ItemSelected)
    End Sub

    Private Sub CMI_ReconocerAlarma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMI_ReconocerAlarma.Click
        If LV_Alarmas.ItemSelected Is Nothing Then Exit Sub
        ReconocerAlarma(LV_Alarmas.ItemSelected)
    End Sub

    ''' <summary>
    ''' Column widths are only recalculated once the columns have been loaded, so resizes during
    ''' startup are ignored.
    ''' </summary>
    Private Sub FormMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Not m_ColumnasLoaded Then Exit Sub
        PanelAlarmasActualizarAnchoColumnas()
    End Sub

#End Region

#Region " Eventos: PanelMaquinaOnVerPropiedadesEPnt "

    Private Sub EntradaPuntoPropiedades(ByVal M As MTQOnLine.Entity.Maquina, ByVal EP As MTQOnLine.Entity.MEntradaPunto) Handles PanelMaquina.OnVerPropiedadesEPnt
        ' The dialog is stored in a form field so that its events reach the handlers below and
        ' MTQService_OnSetAlarmas can find it by Id.
        FEntPunto = New FormEntPunto(Me.PanelMaquina.Servidor, EP, M)
        TopMostService.SetTopMost(FEntPunto)
        FEntPunto.ShowDialog()
    End Sub

#End Region

#Region " Eventos: PanelMaquinaOnVerPropiedadesEAnl "


    Private Sub EntradaAnalogicaPropiedades(ByVal M As MTQOnLine.Entity.Maquina, ByVal EA As MTQOnLine.Entity.MEntradaAnalogica) Handles PanelMaquina.OnVerPropiedadesEAnl
        FEntAnalogica = New FormEntAnalogica(Me.PanelMaquina.Servidor, EA, M)
        TopMostService.SetTopMost(FEntAnalogica)
        FEntAnalogica.ShowDialog()
    End Sub

#End Region

#Region " Eventos: PanelMaquinaOnVerPropiedadesEDig "


    Private Sub EntradaDigitalPropiedades(ByVal M As MTQOnLine.Entity.Maquina, ByVal ED As MTQOnLine.Entity.MEntradaDigital) Handles PanelMaquina.OnVerPropiedadesEDig
        ' This dialog lives in a local variable, so no handler here receives its events and
        ' MTQService_OnSetAlarmas never matches its Id.
        Dim FEnt As New FormEntDigital(Me.PanelMaquina.Servidor, ED)
        TopMostService.SetTopMost(FEnt)
        FEnt.ShowDialog()
    End Sub
#End Region

#Region " Eventos: PanelMaquinaOnVerPropiedadesERpm "

    Private Sub EntradaRpmPropiedades(ByVal M As MTQOnLine.Entity.Maquina, ByVal ER As MTQOnLine.Entity.MEntradaRpm) Handles PanelMaquina.OnVerPropiedadesERpm
        FEntRpm = New FormEntRpm(Me.PanelMaquina.Servidor, ER, M)
        TopMostService.SetTopMost(FEntRpm)
        FEntRpm.ShowDialog()
    End Sub

#End Region

#Region " Eventos PanelMaquina: OnVerPropiedadesEPar "


    Private Sub ParametroPropiedades(ByVal M As MTQOnLine.Entity.Maquina, ByVal Par As MTQOnLine.Entity.Parametro) Handles PanelMaquina.OnVerPropiedadesEPar
        FParametro = New FormParametro(Me.PanelMaquina.Servidor, Par, M)
        TopMostService.SetTopMost(FParametro)
        FParametro.ShowDialog()
    End Sub

#End Region

#Region " Eventos MTQS_OnSetAlarmas "

    ''' <summary>
    ''' Receives the SetAlarmas answer off the UI thread and marshals it onto the form's thread. Any
    ''' exception from Invoke, such as when the form has no handle, is discarded.
    ''' </summary>
    Private Sub MTQS_OnSetAlarmas(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Resultado As MTQService.SetResult)
        Try
            Me.Invoke(New DOnSetAlarmas(AddressOf MTQService_OnSetAlarmas), New Object() {Sender, Id, MIndex, Resultado})
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows a message only for result values 1, 4, 2 and 6, each with its own text. It then ends
    ''' the first open dialog whose Id matches, checking the dialogs in order: analog, point, rpm,
    ''' parameter. At most one dialog is ended.
    ''' </summary>
    Private Sub MTQService_OnSetAlarmas(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Resultado As MTQService.SetResult)

        If Resultado = 1 Then
            ShowErrorMsg("Msg_TVMaquinas1", "")
        ElseIf Resultado = 4 Then
            ShowErrorMsg("Msg_TVMaquinas2", "")
        ElseIf Resultado = 2 Then
            ShowErrorMsg("Msg_TVMaquinas3", "")
        ElseIf Resultado = 6 Then
            ShowErrorMsg("Msg_TVMaquinas4", "")
        End If

        If Not FEntAnalogica Is Nothing AndAlso FEntAnalogica.Id = Id Then
            FEntAnalogica.Terminar()
        ElseIf Not FEntPunto Is Nothing AndAlso FEntPunto.Id = Id Then
            FEntPunto.Terminar()
        ElseIf Not FEntRpm Is Nothing AndAlso FEntRpm.Id = Id Then
            FEntRpm.Terminar()
        ElseIf Not FParametro Is Nothing AndAlso FParametro.Id = Id Then
            FParametro.Terminar()
        End If

    End Sub

#End Region

#Region " Propiedades privadas formularios "

#End Region

#Region " Eventos FEntAnalogica "

    ''' <summary>
    ''' All four property dialogs ask for the same MTQAddAlarma permission. On success, GetPermiso
    ''' leaves the credentials on that dialog's server for the SetAlarmas call that follows.
    ''' </summary>
    Private Sub FEntAnalogica_OnGetPermiso(ByRef Resultado As Boolean) Handles FEntAnalogica.OnGetPermiso
        Resultado = GetPermiso(FEntAnalogica.Servidor, MTQService.UserPermisos.MTQAddAlarma)
    End Sub

#End Region

#Region " Eventos FEntPunto "

    Private Sub FEntPunto_OnGetPermiso(ByRef Resultado As Boolean) Handles FEntPunto.OnGetPermiso
        Resultado = GetPermiso(FEntPunto.Servidor, MTQService.UserPermisos.MTQAddAlarma)
    End Sub

#End Region

#Region " Eventos FEntRpm "

    Private Sub FEntRpm_OnGetPermiso(ByRef Resultado As Boolean) Handles FEntRpm.OnGetPermiso
        Resultado = GetPermiso(FEntRpm.Servidor, MTQService.UserPermisos.MTQAddAlarma)
    End Sub

#End Region

#Region " Eventos FParametro "

    Private Sub FParametro_OnGetPermiso(ByRef Resultado As Boolean) Handles FParametro.OnGetPermiso
        Resultado = GetPermiso(FParametro.Servidor, MTQService.UserPermisos.MTQAddAlarma)
    End Sub

#End Region

#Region " Eventos FEntAnalogica "

    ''' <summary>
    ''' Sends this analog input's single alarm configuration to the server. The dialog's Id is
    ''' passed so the answer is routed back to it. The input is identified by its position in the
    ''' machine's analog input collection, and the credentials used are the ones GetPermiso last
    ''' stored on the server.
    ''' </summary>
    Private Sub FEntAnalogica_OnConfigurarAlarmas() Handles FEntAnalogica.OnConfigurarAlarmas

        Dim ACfgs As New MTQOnLine.Entity.ColeccionAlrConfig

        ACfgs.Add(FEntAnalogica.EntradaAnalogica.AlrCfg)

        Dim EA As MTQOnLine.Entity.MEntradaAnalogica
        Dim Maq As MTQOnLine.Entity.Maquina

        Maq = FEntAnalogica.Maquina
        EA = FEntAnalogica.EntradaAnalogica

        With FEntAnalogica.Servidor
            .SetAlarmas(FEntAnalogica.Id, .UsrConPermiso, .PswConPermiso, Maq, MTQService.VarTipo.EntradaAnalogica, Maq.EntradasAnalogicas.IndexOf(EA), ACfgs)
        End With

    End Sub

#End Region

#Region " Eventos FEntRpm "

    Private Sub FEntRpm_OnConfigurarAlarmas() Handles FEntRpm.OnConfigurarAlarmas

        Dim ACfgs As New MTQOnLine.Entity.ColeccionAlrConfig

        ' Same pattern as the analog case, but the position is taken from the machine's rpm input
        ' collection.
        ACfgs.Add(FEntRpm.EntradaRpm.AlrCfg)

        Dim ER As MTQOnLine.Entity.MEntradaRpm
        Dim Maq As MTQOnLine.Entity.Maquina

        Maq = FEntRpm.Maquina
        ER = FEntRpm.EntradaRpm

        With FEntRpm.Servidor
            .SetAlarmas(FEntRpm.Id, .UsrConPermiso, .PswConPermiso, Maq, MTQService.VarTipo.EntradaRpm, Maq.EntradasRpms.IndexOf(ER), ACfgs)
        End With

    End Sub

#End Region

#Region " Eventos FEntPunto "

    Private Sub FEntPunto_OnConfigurarAlarmas() Handles FEntPunto.OnConfigurarAlarmas

        Dim ACfgs As New MTQOnLine.Entity.ColeccionAlrConfig

        Dim VarD As MTQOnLine.Entity.MEntradaPunto.MVariableDinamica
        ' A point input contributes one configuration per dynamic variable, in the order of its
        ' Variables collection.
        For Each VarD In FEntPunto.EntradaPunto.Variables
            ACfgs.Add(VarD.AlrCfg)
        Next

        Dim EP As MTQOnLine.Entity.MEntradaPunto
        Dim Maq As MTQOnLine.Entity.Maquina

        Maq = FEntPunto.Maquina
        EP = FEntPunto.EntradaPunto

        With FEntPunto.Servidor
            .SetAlarmas(FEntPunto.Id, .UsrConPermiso, .PswConPermiso, Maq, MTQService.VarTipo.EntradaPunto, Maq.EntradasPuntos.IndexOf(EP), ACfgs)
        End With

    End Sub

#End Region

#Region " Eventos FParametro "


    Private Sub FParametro_OnConfigurarAlarmas() Handles FParametro.OnConfigurarAlarmas

        Dim ACfgs As New MTQOnLine.Entity.ColeccionAlrConfig

        ' Same pattern again, with the position taken from the machine's parameter collection.
        ACfgs.Add(FParametro.Parametro.AlrCfg)

        Dim Par As MTQOnLine.Entity.Parametro
        Dim Maq As MTQOnLine.Entity.Maquina

        Maq = FParametro.Maquina
        Par = FParametro.Parametro

        With FParametro.Servidor
            .SetAlarmas(FParametro.Id, .UsrConPermiso, .PswConPermiso, Maq, MTQService.VarTipo.Parametro, Maq.Parametros.IndexOf(Par), ACfgs)
        End With
    End Sub

#End Region

#Region " Propiedades privadas "

#End Region

#Region " Funciones privadas "

    ''' <summary>
    ''' Returns True at once if the logged-in user holds the permission flag, and reuses that user's
    ''' credentials. Otherwise it prompts through FormUsr for another user. If the dialog is not
    ''' closed with OK, nothing is assigned and the function returns False. Credentials are stored
    ''' on the server only when a permission is granted.
    ''' </summary>
    Private Function GetPermiso(ByVal MTQSrv As MTQServidor, ByVal Permiso As MTQService.UserPermisos) As Boolean

        ' The bitwise And is non-zero only if the Permiso bit is set in the user's permissions.
        If MTQSrv.Permisos And Permiso Then
            MTQSrv.UsrConPermiso = MTQSrv.Usuario
            MTQSrv.PswConPermiso = MTQSrv.Password
            Return True
        End If

        ' FUsr is kept in a field so that MTQService_OnUsrPermisos can pass permission answers to
        ' the open login dialog.
        FUsr = New FormUsr(MTQSrv)
        ' The prompt is prefilled with whichever user last received a permission.
        FUsr.UserName = MTQSrv.UsrConPermiso
        TopMostService.SetTopMost(FUsr)

        If FUsr.ShowDialog = DialogResult.OK Then


            If FUsr.Permisos And Permiso Then
                MTQSrv.UsrConPermiso = FUsr.UserName
                MTQSrv.PswConPermiso = FUsr.PassWord
                Return True
            Else
                Activate()
                MsgService.ShowMsg("Msg_MainPermisoA", " " & FUsr.UserName & " ", "Msg_MainPermisoB", MsgBoxStyle.Critical)
                Return False
            End If

        End If

    End Function

    ''' <summary>
    ''' Variant bound to a fixed user. The logged-in credentials are reused only when that user is
    ''' the current one and holds the flag. Otherwise the login dialog opens with the user name
    ''' locked, so only the password can be entered.
    ''' </summary>
    Private Function GetPermiso(ByVal MTQSrv As MTQServidor, ByVal UserName As String, ByVal Permiso As MTQService.UserPermisos) As Boolean

        If MTQSrv.Usuario = UserName And MTQSrv.Permisos And Permiso Then
            MTQSrv.UsrConPermiso = MTQSrv.Usuario
            MTQSrv.PswConPermiso = MTQSrv.Password
            Return True
        End If

        FUsr = New FormUsr(MTQSrv)
        FUsr.UserName = UserName
        FUsr.UserEnable = False

        TopMostService.SetTopMost(FUsr)

        If FUsr.ShowDialog = DialogResult.OK Then
            If FUsr.Permisos And Permiso Then
                MTQSrv.UsrConPermiso = FUsr.UserName
                MTQSrv.PswConPermiso = FUsr.PassWord
                Return True
            Else
                Activate()
                MsgService.ShowMsg("Msg_MainPermisoA", " " & FUsr.UserName & " ", "Msg_MainPermisoB", MsgBoxStyle.Critical)
                Return False
            End If
        End If

    End Function


#End Region

#Region " Eventos usuarios "

    ''' <summary>
    ''' Marshals a permission answer onto the UI thread, discarding any exception from Invoke.
    ''' </summary>
    Private Sub MTQS_OnUsrPermisos(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Permisos As MTQService.UserPermisos)
        Try
            Me.Invoke(New DOnUsrPermisos(AddressOf MTQService_OnUsrPermisos), New Object() {Sender, Id, Permisos})
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MTQService_OnUsrPermisos(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Permisos As MTQService.UserPermisos)
        ' FUsr is never cleared, so the answer goes to the most recently created login dialog.
        If Not FUsr Is Nothing Then
            FUsr.SetPermisos(Sender, Id, Permisos)
        End If
    End Sub

#End Region

#Region " Métodos auxiliares "

    ''' <summary>
    ''' Stores the message in fields and shows it from a worker thread that calls Invoke. The
    ''' message box therefore appears only after the current UI-thread code returns and the message
    ''' loop runs. Handlers such as AlarmaReconocida finish updating their state before the modal
    ''' box opens.
    ''' </summary>
    Private Sub ShowErrorMsg(ByVal MsgId As String, ByVal FixedText As String)
        m_ErrorMsgId = MsgId
        m_ErrorFxTxt = FixedText
        Dim DoShowMsg As New Thread(New ThreadStart(AddressOf ErrorMsgThread))
        DoShowMsg.Start()
    End Sub

#End Region

#Region " Métodos privados auxiliares "

    ''' <summary>
    ''' Runs on the worker thread, and Invoke blocks it until ErrorMsgInvoke has finished on the UI
    ''' thread. Any exception from Invoke, such as when the form has no handle, is discarded and the
    ''' thread ends.
    ''' </summary>
    Private Sub ErrorMsgThread()
        Try
            Invoke(New DErrorMsg(AddressOf ErrorMsgInvoke))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the two fields ShowErrorMsg last set, so the text shown is whatever was stored most
    ''' recently before this runs.
    ''' </summary>
    Private Sub ErrorMsgInvoke()
        Activate()
        MsgService.ShowMsg(m_ErrorMsgId, m_ErrorFxTxt, MsgBoxStyle.Critical)
    End Sub

#End Region

#Region " Miembros de clases privadas "

    ''' <summary>
    ''' Plain holder that pairs an event record with a date, an id and the server it came from.
    ''' </summary>
    Private Class TrxEvento
        Private m_Re As MTQOnLine.Entity.RegEvento
        Private m_Fecha As Date
        Private m_Id As Integer
        Private m_MTQSrv As MTQServidor


#Region " Propiedades "

        Public Property Evento() As MTQOnLine.Entity.RegEvento
            Get
                Return m_Re
            End Get
            Set(ByVal Value As MTQOnLine.Entity.RegEvento)
                m_Re = Value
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

        Public Property Id() As Integer
            Get
                Return m_Id
            End Get
            Set(ByVal Value As Integer)
                m_Id = Value
            End Set
        End Property

        Public Property MTQSrv() As MTQServidor
            Get
                Return m_MTQSrv
            End Get
            Set(ByVal Value As MTQServidor)
                m_MTQSrv = Value
            End Set
        End Property

#End Region
    End Class


    Partial Private Class RegAlarmaItem
        Inherits DLista.ListaItem

        ''' <summary>
        ''' Kept so that acknowledging can group rows by server and send each request to the server
        ''' the alarm came from.
        ''' </summary>
        Private m_MtqSrv As MTQServidor
        Private m_Alarma As MTQOnLine.Entity.RegAlarma

        ''' <summary>
        ''' Creates the row's four text cells before SetItem, SetColor and SetImage run.
        ''' </summary>
        Public Sub New(ByVal MtqSrv As MTQServidor, ByVal Alarma As MTQOnLine.Entity.RegAlarma)
            m_MtqSrv = MtqSrv
            m_Alarma = Alarma
            Celdas.Add(New DLista.CeldaTexto)
            Celdas.Add(New DLista.CeldaTexto)
            Celdas.Add(New DLista.CeldaTexto)
            Celdas.Add(New DLista.CeldaTexto)
            SetItem()
            SetColor()
            SetImage()
        End Sub

#Region " Propiedades "

        Public ReadOnly Property Servidor() As MTQServidor
            Get
                Return m_MtqSrv
            End Get
        End Property

        ''' <summary>
        ''' Read-only. ReconocerAlarma and ReconocerTodasLasAlarmas test its runtime type to choose
        ''' between the machine and instrument acknowledgment calls.
        ''' </summary>
        Public ReadOnly Property Alarma() As MTQOnLine.Entity.RegAlarma
            Get
                Return m_Alarma
            End Get
        End Property


#End Region

    End Class

#End Region


End Class
