' Shows historical alarms requested from an MTQ server, displays details for the selected alarm,
' and lets the user acknowledge one or all unacknowledged alarms. On load a default filter is set
' (unacknowledged alarms from the last month), and PedirAlarmas sends an asynchronous request
' while the toolbar stays disabled. The results come back later through the public MostrarAlarmas,
' which accepts only replies for this form's server and m_Id. Acknowledging checks permission
' through the OnGetPermiso event, asks for a comment, and sends one Ack call per alarm. The
' per-alarm replies come back through AlarmaReconocida, which matches them in order against the
' m_AlarmasAReconocer queue; AlarmaInstReconocida receives a count of failures instead. Error
' messages are raised from a worker thread that marshals back to the form with Invoke.
Imports Dalnolix.MTQOnLine.Components.CliTcp
Imports Dalnolix.MTQOnLine.MTQService
Imports Dalnolix.MTQOnLine.Entity


Partial Public Class FormAlarmas
  Inherits System.Windows.Forms.Form

#Region " Properties "

  ''' <summary>Retorna La alarma seleccionada. Retorna nothing si no hay ninguna alarma seleccionada</summary>
  Public ReadOnly Property AlarmaSeleccionada() As RegAlarma
    Get
      ' Returns Nothing both when nothing is selected and when several items are selected. Every
      ' list item is assumed to be a RegAlarmaItem.
      If LV_Alarmas.SelectedItems.Count <> 1 Then
        Return Nothing
      Else
        Return CType(LV_Alarmas.SelectedItems(0), RegAlarmaItem).Alarma
      End If
    End Get
  End Property

#End Region

#Region " Load del Form "

  ''' <summary>Carga el Formulario</summary>
  Private Sub FormAlarmas_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles MyBase.Load

    Me.IniciarPedido()

  End Sub

  ''' <summary>Inicializa el Pedido de Alarmas (Filtros por defaults).
  ''' Luego inicia el Pedido de Alarmas</summary>
  Private Sub IniciarPedido()

    ' The range ends one second after the server's clock, not the local clock, so alarms stamped
    ' at the current instant are included. For example, server time 10:00:00 gives Hasta 10:00:01
    ' and Desde one calendar month earlier at 10:00:01.
    m_Hasta = m_MTQSrv.ServerTime.AddSeconds(1)
    m_Desde = m_Hasta.AddMonths(-1)
    m_Rango = FormFiltroAlarma.RangosDeFechas.Mes
    ' m_Rango only selects the caption shown by SetDetalleDelFiltro; the actual range sent is
    ' m_Desde to m_Hasta.
    m_Estado = AlrRec.N

    Me.PedirAlarmas()

  End Sub

#End Region

#Region " Carga de Alarmas "

  ''' <summary>Lanza el Pedido de Alarmas a la BD Historica</summary>
  Private Sub PedirAlarmas()

    ' The list is emptied before the request because the new rows arrive only when MostrarAlarmas
    ' is called. The toolbar stays disabled until then, so the filter cannot change while a
    ' request is pending.
    Me.LV_Alarmas.Items.Clear()
    Me.Cursor = Cursors.WaitCursor
    Me.P_ToolBar.Enabled = False

    Me.ClearDetalleDeAlarma()
    ' Both acknowledge buttons stay off while there are no rows; HabilitarReconocimiento turns
    ' them back on after the reply.
    Me.DesHabilitarReconocimiento()
    Me.LV_Alarmas.SelectedItems.Clear()

    ' When no machine is chosen, Nothing is sent as the machine name. Otherwise the machine's
    ' Nombre restricts the query. At most MAX_CANT_ALARMAS alarms are requested either way.
    If m_Maquina Is Nothing Then
      m_MTQSrv.GetAlarmas(m_Id, m_Tipo, Nothing, m_Estado, m_Desde, m_Hasta, MAX_CANT_ALARMAS)
    Else
      m_MTQSrv.GetAlarmas(m_Id, m_Tipo, m_Maquina.Nombre, m_Estado, m_Desde, m_Hasta, MAX_CANT_ALARMAS)
    End If

    ' The captions describe the filter that was requested, so they update immediately, before any
    ' reply arrives.
    Me.SetDetalleDelFiltro()

  End Sub

  ''' <summary>Actuliza el Detalle del Filtro que se esta pidiendo</summary>
  Private Sub SetDetalleDelFiltro()

    Select Case m_Tipo
      ' Instrumentation alarms have no machine, so the machine caption is blanked. Any m_Tipo
      ' other than the two named cases is shown as "all" for both type and machine.
      Case AlrTipo.Instrumentacion : L_Tipo.Text = MsgService.GetMsg("Instrumentacion") : L_Maquina.Text = ""
      Case AlrTipo.Maquina : L_Tipo.Text = MsgService.GetMsg("Maquina")
        If m_Maquina Is Nothing Then
          L_Maquina.Text = MsgService.GetMsg("Todas")
        Else
          L_Maquina.Text = m_Maquina.Nombre
        End If
      Case Else : L_Tipo.Text = MsgService.GetMsg("Todas") : L_Maquina.Text = MsgService.GetMsg("Todas")
    End Select

    ' A value outside the three listed states leaves the previous caption unchanged.
    Select Case m_Estado
      Case AlrRec.N
        L_Estado.Text = MsgService.GetMsg("No Reconocidas")
      Case AlrRec.S
        L_Estado.Text = MsgService.GetMsg("Reconocidas")
      Case AlrRec.Todas
        L_Estado.Text = MsgService.GetMsg("Todos")
    End Select

    Select Case m_Rango
      Case FormFiltroAlarma.RangosDeFechas.Año : L_Fecha.Text = MsgService.GetMsg("UltimoAnio")
      Case FormFiltroAlarma.RangosDeFechas.Bimestre : L_Fecha.Text = MsgService.GetMsg("UltimoBimestre")
      Case FormFiltroAlarma.RangosDeFechas.Cuatrimestre : L_Fecha.Text = MsgService.GetMsg("UltimoCuatrimestre")
      Case FormFiltroAlarma.RangosDeFechas.Dia : L_Fecha.Text = MsgService.GetMsg("UltimoDia")
      Case FormFiltroAlarma.RangosDeFechas.Hora : L_Fecha.Text = MsgService.GetMsg("UltimaHora")
      Case FormFiltroAlarma.RangosDeFechas.Mes : L_Fecha.Text = MsgService.GetMsg("UltimoMes")
      Case FormFiltroAlarma.RangosDeFechas.Semana : L_Fecha.Text = MsgService.GetMsg("UltimaSemana")
      Case FormFiltroAlarma.RangosDeFechas.Semestre : L_Fecha.Text = MsgService.GetMsg("UltimoSemestre")
      Case FormFiltroAlarma.RangosDeFechas.Trimestre : L_Fecha.Text = MsgService.GetMsg("UltimoTrimestre")
      ' Only the custom range shows the real dates. The other ranges show a fixed "last ..."
      ' caption whatever m_Desde and m_Hasta contain.
      Case FormFiltroAlarma.RangosDeFechas.Personalizado : L_Fecha.Text = MsgService.GetMsg("del") & m_Desde.ToShortDateString & MsgService.GetMsg("al") & m_Hasta.ToShortDateString
    End Select

  End Sub

  ''' <summary>Muestra las Alarmas en la lista</summary>
  Public Sub MostrarAlarmas(ByVal MTQSrv As MTQServidor, ByVal Id As Integer, ByVal Alarmas As ColeccionDeAlarmas)

    ' Replies for another server instance or for a different request id are ignored, so only
    ' answers meant for this form fill the list.
    If Not MTQSrv Is m_MTQSrv Then Exit Sub
    If Not m_Id = Id Then Exit Sub

    m_Alarmas = Alarmas
    Dim Alarma As RegAlarma
    ' The reply ends the pending request, so the cursor and toolbar disabled in PedirAlarmas are
    ' restored here.
    Me.Cursor = Cursors.Default
    Me.P_ToolBar.Enabled = True

    For Each Alarma In m_Alarmas
      Me.LV_Alarmas.Items.Add(New RegAlarmaItem(Alarma))
    Next

    ' Rows are all added before this call, because it scans the list to decide whether
    ' "acknowledge all" can be enabled.
    Me.HabilitarReconocimiento()

  End Sub
#End Region

#Region " Detalles de las Alarmas "

  ''' <summary>Muestra el Detalle de la Alarma Seleccionada</summary>
  Private Sub Detalle_LVAlarmas_SelectedIndexChanged(ByVal sender As Object, _
                                                     ByVal e As System.EventArgs) Handles LV_Alarmas.SelectedIndexChanged

    ' A second handler, AckAlarmas_LVAlarmas_SelectedIndexChanged, runs on the same event. Both
    ' treat anything other than exactly one selected row as no selection.
    If Me.LV_Alarmas.SelectedItems.Count = 1 Then

      Me.SetDetalleDeAlarma(CType(Me.LV_Alarmas.SelectedItems(0), RegAlarmaItem).Alarma)

    Else

      Me.ClearDetalleDeAlarma()

    End If

  End Sub

  ''' <summary>Limpia todos los detalles de lalarma</summary>
  Private Sub ClearDetalleDeAlarma()

    Me.TB_AlrFecha.Text = ""
    Me.TB_AlrMaqMaquina.Text = ""
    Me.TB_AlrMaqVariable.Text = ""
    Me.TB_AlrMaqNivel.Text = ""
    Me.TB_AlrMaqValor.Text = ""
    Me.TB_AlrInstInstrumento.Text = ""
    Me.TB_AlrInstSensor.Text = ""
    Me.TB_AlrInstFalla.Text = ""
    Me.TB_AlrUsuario.Text = ""
    Me.TB_AlrComentarios.Text = ""

  End Sub

  ''' <summary>Muestra el Detalle de la alarma seleccionada</summary>
  ''' <param name="ra">Alarma Seleccionada</param>
  Private Sub SetDetalleDeAlarma(ByVal ra As RegAlarma)

    ' Shows the date and the full time in the local culture's formats.
    Me.TB_AlrFecha.Text = ra.Fecha.ToShortDateString & " " & ra.Fecha.ToLongTimeString

    ' Machine and instrument alarms share the detail panel. Each branch fills its own fields and
    ' hides the other group's labels and boxes.
    If TypeOf ra Is RegAlarmaMaquina Then

      Dim ram As RegAlarmaMaquina = ra
      Me.TB_AlrMaqMaquina.Text = ram.Maquina

      Select Case ram.Tipo
        Case RegAlarmaMaquina.ETipoAlrMaq.Digital
          Me.TB_AlrMaqVariable.Text = ram.Variable & " (" & MsgService.GetMsg("Digital") & ")"
          Me.TB_AlrMaqValor.Text = ""
        Case RegAlarmaMaquina.ETipoAlrMaq.Espectro
          ' Spectrum variables can hold two parts separated by a backslash. The second part is a
          ' message key to translate. For example, "A\B" becomes "A\" plus the translation of B,
          ' then "\" plus the translation of "Espectro"; any other shape is shown as is.
          Dim sEstado() As String = ram.Variable.Split(CType("\", Char))
          If sEstado.Length = 2 Then
            Me.TB_AlrMaqVariable.Text = sEstado(0) & "\" & MsgService.GetMsg(sEstado(1)) & "\" & MsgService.GetMsg("Espectro")
          Else
            Me.TB_AlrMaqVariable.Text = ram.Variable & "\" & MsgService.GetMsg("Espectro")
          End If
          Me.TB_AlrMaqValor.Text = ""
        Case RegAlarmaMaquina.ETipoAlrMaq.Parametro
          Me.TB_AlrMaqVariable.Text = ram.Variable & " (" & MsgService.GetMsg("Parametro") & ")"
          ' In the AP_AlrInst or AP_AlrTrp states no value is shown for this alarm.
          If ram.Estado = RegAlarmaMaquina.EEstadoAlrMaq.AP_AlrInst Or ram.Estado = RegAlarmaMaquina.EEstadoAlrMaq.AP_AlrTrp Then
            Me.TB_AlrMaqValor.Text = ""
          Else
            ' The value is scaled by the unit factor before rounding, and the number of decimals
            ' comes from the scaled magnitude. For example, if the scaled value is 500,
            ' GetExactitud returns 0 and "500" is shown, followed by the translated unit name.
            Me.TB_AlrMaqValor.Text = Math.Round(ram.Valor * Unidades.GetKUnidad(ram.Unidad), _
                                                Me.GetExactitud(ram.Valor * Unidades.GetKUnidad(ram.Unidad))).ToString & _
                                                " " & MsgService.GetMsg(Unidades.GetStrUnidad(ram.Unidad))
          End If
        Case RegAlarmaMaquina.ETipoAlrMaq.Rpm
          Me.TB_AlrMaqVariable.Text = ram.Variable & " (" & MsgService.GetMsg("Rpm") & ")"
          If ram.Estado = RegAlarmaMaquina.EEstadoAlrMaq.AP_AlrInst Or ram.Estado = RegAlarmaMaquina.EEstadoAlrMaq.AP_AlrTrp Then
            Me.TB_AlrMaqValor.Text = ""
          Else
            ' RPM values are not scaled, and Unidad itself is used as the message key for the unit
            ' text.
            Me.TB_AlrMaqValor.Text = Math.Round(ram.Valor, Me.GetExactitud(ram.Valor)).ToString & _
                                                " " & MsgService.GetMsg(ram.Unidad)
          End If
        Case RegAlarmaMaquina.ETipoAlrMaq.SinDefinir
          Me.TB_AlrMaqVariable.Text = ram.Variable & " (" & MsgService.GetMsg("Analogica") & ")"
          If ram.Estado = RegAlarmaMaquina.EEstadoAlrMaq.AP_AlrInst Or ram.Estado = RegAlarmaMaquina.EEstadoAlrMaq.AP_AlrTrp Then
            Me.TB_AlrMaqValor.Text = ""
          Else
            ' Analogue values without a defined type show Unidad as raw text, untranslated.
            Me.TB_AlrMaqValor.Text = Math.Round(ram.Valor, Me.GetExactitud(ram.Valor)).ToString & _
                                                " " & ram.Unidad
          End If
        Case RegAlarmaMaquina.ETipoAlrMaq.SinSignificado
          ' Uses the same two-part backslash split as spectrum variables, but with a "point"
          ' suffix in parentheses.
          Dim sEstado() As String = ram.Variable.Split(CType("\", Char))
          If sEstado.Length = 2 Then
            Me.TB_AlrMaqVariable.Text = sEstado(0) & "\" & MsgService.GetMsg(sEstado(1)) & " (" & MsgService.GetMsg("Punto") & ")"
          Else
            Me.TB_AlrMaqVariable.Text = ram.Variable & " (" & MsgService.GetMsg("Punto") & ")"
          End If
          If ram.Estado = RegAlarmaMaquina.EEstadoAlrMaq.AP_AlrInst Or ram.Estado = RegAlarmaMaquina.EEstadoAlrMaq.AP_AlrTrp Then
            Me.TB_AlrMaqValor.Text = ""
          Else
            Me.TB_AlrMaqValor.Text = Math.Round(ram.Valor * Unidades.GetKUnidad(ram.Unidad), _
                                                Me.GetExactitud(ram.Valor * Unidades.GetKUnidad(ram.Unidad))).ToString & _
                                                " " & MsgService.GetMsg(Unidades.GetStrUnidad(ram.Unidad))
          End If
      End Select

      ' ram.Estado has the machine enum type, so the machine overload of EstadoToString is chosen.
      Me.TB_AlrMaqNivel.Text = Me.EstadoToString(ram.Estado)

      Me.L_AlrInstFalla.Hide()
      Me.L_AlrInstInstrumento.Hide()
      Me.L_AlrInstSensor.Hide()
      Me.TB_AlrInstFalla.Hide()
      Me.TB_AlrInstInstrumento.Hide()
      Me.TB_AlrInstSensor.Hide()

      Me.L_AlrMaqMaquina.Show()
      Me.L_AlrMaqNivel.Show()
      Me.L_AlrMaqValor.Show()
      Me.L_AlrMaqVariable.Show()
      Me.TB_AlrMaqMaquina.Show()
      Me.TB_AlrMaqNivel.Show()
      Me.TB_AlrMaqValor.Show()
      Me.TB_AlrMaqVariable.Show()

    ElseIf TypeOf ra Is RegAlarmaInstrumento Then

      Dim rai As RegAlarmaInstrumento = ra
      Me.TB_AlrInstInstrumento.Text = rai.Instrumento
      Select Case rai.Tipo
        ' The sensor identifier is appended directly after the translated input caption, without a
        ' separator.
        Case RegAlarmaInstrumento.ETipoAlrIst.EntradaAnalogica : Me.TB_AlrInstSensor.Text = MsgService.GetMsg("EntradaAnalogica") & rai.Sensor
        Case RegAlarmaInstrumento.ETipoAlrIst.EntradaDigital : Me.TB_AlrInstSensor.Text = MsgService.GetMsg("EntradaDigital") & rai.Sensor
        Case RegAlarmaInstrumento.ETipoAlrIst.EntradaDinamica : Me.TB_AlrInstSensor.Text = MsgService.GetMsg("EntradaDinamica") & rai.Sensor
        Case RegAlarmaInstrumento.ETipoAlrIst.EntradaRpm : Me.TB_AlrInstSensor.Text = MsgService.GetMsg("EntradaRpm") & rai.Sensor
        Case Else : Me.TB_AlrInstSensor.Text = ""
      End Select
      ' The instrument-state overload is chosen here because rai.Estado has the instrument enum
      ' type.
      Me.TB_AlrInstFalla.Text = Me.EstadoToString(rai.Estado)


      Me.L_AlrInstFalla.Show()
      Me.L_AlrInstInstrumento.Show()
      Me.L_AlrInstSensor.Show()
      Me.TB_AlrInstFalla.Show()
      Me.TB_AlrInstInstrumento.Show()
      Me.TB_AlrInstSensor.Show()

      Me.L_AlrMaqMaquina.Hide()
      Me.L_AlrMaqNivel.Hide()
      Me.L_AlrMaqValor.Hide()
      Me.L_AlrMaqVariable.Hide()
      Me.TB_AlrMaqMaquina.Hide()
      Me.TB_AlrMaqNivel.Hide()
      Me.TB_AlrMaqValor.Hide()
      Me.TB_AlrMaqVariable.Hide()

    End If


    ' For unacknowledged alarms the user box shows a translated "not acknowledged" text and the
    ' comment box is emptied.
    If ra.Reconocida Then
      Me.TB_AlrUsuario.Text = ra.Usuario
      Me.TB_AlrComentarios.Text = ra.Comentario
    Else
      Me.TB_AlrUsuario.Text = MsgService.GetMsg("NORECONOCIDA")
      Me.TB_AlrComentarios.Text = ""
    End If

  End Sub

  ''' <summary>Convierte un Estado a String</summary>
  ''' <param name="Value">Estado a Convertir</param>
  ''' <returns>Estado de la Alarma en string</returns>
  Private Function EstadoToString(ByVal Value As RegAlarmaInstrumento.EEstadoAlrIst) As String

    ' SensorConIndefinidos and SensorDesconectado map to the same message. States not listed end
    ' the function without a Return, so the result is Nothing.
    Select Case Value
      Case RegAlarmaInstrumento.EEstadoAlrIst.AlimentacionBaja : Return MsgService.GetMsg("AlimentacionBaja")
      Case RegAlarmaInstrumento.EEstadoAlrIst.AlimentacionMuyBaja : Return MsgService.GetMsg("AlimentacionMuybaja")
      Case RegAlarmaInstrumento.EEstadoAlrIst.ErrorDeCheckSum : Return MsgService.GetMsg("ErrorDeCheckSum")
      Case RegAlarmaInstrumento.EEstadoAlrIst.EsperandoConexion : Return MsgService.GetMsg("Desconexion")
      Case RegAlarmaInstrumento.EEstadoAlrIst.EstadoVariableFueraDeRango : Return MsgService.GetMsg("ValorFueraDeRango")
      Case RegAlarmaInstrumento.EEstadoAlrIst.ProblemasDeRed : Return MsgService.GetMsg("ProblemasDeRed")
      Case RegAlarmaInstrumento.EEstadoAlrIst.SensorConIndefinidos : Return MsgService.GetMsg("FallaDeSensor")
      Case RegAlarmaInstrumento.EEstadoAlrIst.SensorDesconectado : Return MsgService.GetMsg("FallaDeSensor")
      Case RegAlarmaInstrumento.EEstadoAlrIst.TiempoDeRefrescoAlr : Return MsgService.GetMsg("ProblemasDeTimeOut")
      Case RegAlarmaInstrumento.EEstadoAlrIst.SensorMalConfigurado : Return MsgService.GetMsg("SensorMalConfigurado")
    End Select

  End Function

  ''' <summary>Convierte un Estado a String</summary>
  ''' <param name="Value">Estado a Convertir</param>
  ''' <returns>Estado de la Alarma en string</returns>
  Private Function EstadoToString(ByVal Value As RegAlarmaMaquina.EEstadoAlrMaq) As String

    ' Same pattern for machine states. Any value not listed gives Nothing.
    Select Case Value
      Case RegAlarmaMaquina.EEstadoAlrMaq.AH_High : Return MsgService.GetMsg("High")
      Case RegAlarmaMaquina.EEstadoAlrMaq.AH_HighHigh : Return MsgService.GetMsg("HighHigh")
      Case RegAlarmaMaquina.EEstadoAlrMaq.AH_Low : Return MsgService.GetMsg("Low")
      Case RegAlarmaMaquina.EEstadoAlrMaq.AH_LowLow : Return MsgService.GetMsg("LowLow")
      Case RegAlarmaMaquina.EEstadoAlrMaq.AH_Normal : Return MsgService.GetMsg("Normal")
      Case RegAlarmaMaquina.EEstadoAlrMaq.AP_AlrInst : Return MsgService.GetMsg("InstAlr")
      Case RegAlarmaMaquina.EEstadoAlrMaq.AP_AlrTrp : Return MsgService.GetMsg("InstTrp")
    End Select

  End Function

  ''' <summary>Devuelve la Exactitud a Mostar para una Determinada magnitud de la variable</summary>
  ''' <param name="Value">Valor de la variable que ea a Mostrar</param>
  ''' <returns>La Exactitud Con la que se Mostrara la variable en pantalla</returns>
  Private Function GetExactitud(ByVal Value As Single) As Integer

    ' Larger magnitudes get fewer decimals: 123.4 gives 0, 12.34 gives 1, 1.5 gives 2, 0.25 gives
    ' 3, 0.05 gives 4. Anything below 0.01, including zero and negative values, gives 5.
    If Value >= 100 Then Return 0
    If Value >= 10 Then Return 1
    If Value >= 1 Then Return 2
    If Value >= 0.1 Then Return 3
    If Value >= 0.01 Then Return 4
    Return 5

  End Function

#End Region

#Region " Reconocimiento "

  ''' <summary>DesHabilita el boton de Reconocimiento</summary>
  Private Sub DesHabilitarReconocimiento()

    ' Called whenever a request or acknowledgement starts, so neither button can start a second
    ' operation while one is pending.
    Me.B_ReconocerTodas.Enabled = False
    Me.B_ReconocerAlarma.Enabled = False

  End Sub


  ''' <summary>Habilita el boton de reconocimiento si hay alguna alarma sin reconocer en el gridView</summary>
  Private Sub HabilitarReconocimiento()

    ' Both buttons start disabled. Clearing the selection afterwards means the single-alarm button
    ' is re-enabled only by a later selection, through AckAlarmas_LVAlarmas_SelectedIndexChanged.
    Me.B_ReconocerTodas.Enabled = False
    Me.B_ReconocerAlarma.Enabled = False

    Me.LV_Alarmas.SelectedItems.Clear()

    ' The first unacknowledged row is enough to enable "acknowledge all", so the scan stops there.
    For Each lvi As RegAlarmaItem In Me.LV_Alarmas.Items
      If lvi.Alarma.Reconocida = False Then
        Me.B_ReconocerTodas.Enabled = True
        Exit For
      End If
    Next

  End Sub

  ''' <summary>Habilita el boton de reconocimiento si el usuario selecciono una alarma sin reconocer</summary>
  Private Sub AckAlarmas_LVAlarmas_SelectedIndexChanged(ByVal sender As Object, _
                                                        ByVal e As System.EventArgs) Handles LV_Alarmas.SelectedIndexChanged

    If Me.LV_Alarmas.SelectedItems.Count <> 1 Then
      Me.B_ReconocerAlarma.Enabled = False
    Else
      ' Enabled only when the one selected alarm has not been acknowledged.
      Me.B_ReconocerAlarma.Enabled = (CType(Me.LV_Alarmas.SelectedItems(0), RegAlarmaItem).Alarma.Reconocida = False)
    End If

  End Sub

  ''' <summary>Hace que este formulario maneje el control y reconocimiento de las Alarmas conocidas por el MLServer</summary>
  Private Sub ReconocerAlarmas()

    ' The flag starts False. If it is still False after OnGetPermiso has been raised, nothing is
    ' queued and no dialog is shown.
    Dim oPermiso As Boolean = False
    RaiseEvent OnGetPermiso(m_MTQSrv, oPermiso)
    If oPermiso = False Then Exit Sub

    ' Both queues are reset per batch. AlarmaReconocida consumes m_AlarmasAReconocer, and
    ' m_AlarmasNoReconocidas collects the rows whose acknowledgement failed.
    m_AlarmasAReconocer.Clear()
    m_AlarmasNoReconocidas.Clear()

    ' ALar keeps its own list of the same rows, so the send loop does not depend on
    ' m_AlarmasAReconocer, which AlarmaReconocida shrinks as replies arrive.
    Dim ALar As ArrayList = New ArrayList

    Dim RAI As RegAlarmaInstrumento
    Dim RAM As RegAlarmaMaquina

    Dim Alarma As Object

    For Each lvi As RegAlarmaItem In Me.LV_Alarmas.Items
      If Not lvi.Alarma.Reconocida Then
        m_AlarmasAReconocer.Add(lvi)
        ALar.Add(lvi)
      End If
    Next

    ' With nothing to acknowledge, the method stops before opening the comment dialog.
    If m_AlarmasAReconocer.Count = 0 Then Exit Sub


    Dim FC As FormComentarios = New FormComentarios
    Call TopMostService.SetTopMost(FC)
    ' Cancelling the comment dialog stops here, before the UI is disabled and before any request
    ' is sent.
    If FC.ShowDialog() <> DialogResult.OK Then Exit Sub

    ' The comment is kept in a field because AlarmaReconocida copies it onto the rows when the
    ' server confirms.
    m_Comentario = FC.Comentarios

    Me.Cursor = Cursors.WaitCursor
    Me.P_ToolBar.Enabled = False
    Me.DesHabilitarReconocimiento()

    ' One Ack request is sent per alarm, in the same order as m_AlarmasAReconocer, because replies
    ' are matched to the head of that queue. Alarms of any other subclass are skipped.
    For Each Alarma In ALar
      RAM = Nothing
      RAI = Nothing
      If TypeOf CType(Alarma, RegAlarmaItem).Alarma Is RegAlarmaMaquina Then
        RAM = CType(Alarma, RegAlarmaItem).Alarma
        m_MTQSrv.AckAlarmaMaquina(m_Id, RAM.Fecha, RAM.Maquina, RAM.VarId, RAM.Variable, RAM.Tipo, RAM.Estado, m_Comentario)
      ElseIf TypeOf CType(Alarma, RegAlarmaItem).Alarma Is RegAlarmaInstrumento Then
        RAI = CType(Alarma, RegAlarmaItem).Alarma
        m_MTQSrv.AckAlarmaInstrumento(m_Id, RAI.Fecha, RAI.Instrumento, RAI.EntId, RAI.Sensor, RAI.Tipo, RAI.Estado, m_Comentario)
      End If
    Next

  End Sub

  ''' <summary>
  ''' Acknowledges only the selected alarm, using the same permission and comment steps as
  ''' ReconocerAlarmas. The queue holds a single row, so one AlarmaReconocida reply completes the
  ''' operation.
  ''' </summary>
  Private Sub ReconocerAlarma()

    Dim oPermiso As Boolean = False
    RaiseEvent OnGetPermiso(m_MTQSrv, oPermiso)
    If oPermiso = False Then Exit Sub

    ' The selection is checked again after the permission check, because the permission step may
    ' have run other code.
    If Me.LV_Alarmas.SelectedItems.Count <> 1 Then Exit Sub
    Dim AlmItem As RegAlarmaItem = CType(Me.LV_Alarmas.SelectedItems(0), RegAlarmaItem)
    If AlmItem.Alarma.Reconocida Then Exit Sub

    Dim FC As FormComentarios = New FormComentarios
    Call TopMostService.SetTopMost(FC)
    If FC.ShowDialog() <> DialogResult.OK Then Exit Sub

    m_Comentario = FC.Comentarios

    Me.Cursor = Cursors.WaitCursor
    Me.P_ToolBar.Enabled = False
    Me.DesHabilitarReconocimiento()

    m_AlarmasAReconocer.Clear()
    m_AlarmasNoReconocidas.Clear()
    m_AlarmasAReconocer.Add(AlmItem)

    If TypeOf AlmItem.Alarma Is RegAlarmaMaquina Then
      Dim RAM As RegAlarmaMaquina = AlmItem.Alarma
      m_MTQSrv.AckAlarmaMaquina(m_Id, RAM.Fecha, RAM.Maquina, RAM.VarId, RAM.Variable, RAM.Tipo, RAM.Estado, m_Comentario)
    ElseIf TypeOf AlmItem.Alarma Is RegAlarmaInstrumento Then
      Dim RAI As RegAlarmaInstrumento = AlmItem.Alarma
      m_MTQSrv.AckAlarmaInstrumento(m_Id, RAI.Fecha, RAI.Instrumento, RAI.EntId, RAI.Sensor, RAI.Tipo, RAI.Estado, m_Comentario)
    End If

  End Sub

  ''' <summary>Cambia el stado de la Alarma en el LV</summary>
  Public Sub AlarmaReconocida(ByVal MTQSrv As MTQServidor, ByVal Id As Integer, ByVal Resultado As Boolean)

    ' Replies for another server or request id are ignored. A reply that arrives when the queue is
    ' empty is ignored too.
    If Not MTQSrv Is m_MTQSrv Then Exit Sub
    If Id <> m_Id Then Exit Sub
    If m_AlarmasAReconocer.Count <= 0 Then Exit Sub

    ' Replies are assumed to come in the order the requests were sent, so the oldest pending row
    ' belongs to this reply.
    Dim LVI As RegAlarmaItem = m_AlarmasAReconocer(0)
    If Resultado Then
      ' When the list shows only unacknowledged alarms, an acknowledged row is removed. Otherwise
      ' it is updated in place with the comment, the user holding the permission, and a check
      ' mark.
      If m_Estado = AlrRec.N Then
        Me.LV_Alarmas.Items.Remove(LVI)
      Else
        LVI.Alarma.Comentario = m_Comentario
        LVI.Alarma.Usuario = m_MTQSrv.UsrConPermiso
        LVI.Alarma.Reconocida = True
        ' Reconocida must be set before Checked, because LV_Alarmas_ItemCheck forces the check
        ' state to match Reconocida; in the other order the check would be undone.
        LVI.Checked = True
      End If
    Else
      m_AlarmasNoReconocidas.Add(LVI)
    End If

    m_AlarmasAReconocer.RemoveAt(0)
    ' The UI is restored, and any errors are reported, only after the last queued reply. For
    ' example, with three alarms sent, the first two replies return here.
    If m_AlarmasAReconocer.Count > 0 Then Exit Sub

    Me.Cursor = Cursors.Default
    Me.P_ToolBar.Enabled = True

    Me.HabilitarReconocimiento()

    If m_AlarmasNoReconocidas.Count > 0 Then
      ' All failures in the batch are reported together in one message with their count.
      Call Me.ShowErrorMsg(m_AlarmasNoReconocidas.Count, False)
    End If

  End Sub

  ''' <summary>Procesa la respuesta de las Alarmas a ser Reconocidas</summary>
  ''' <param name="Cantidad">Cantidad de alarmas no Reconocidas</param>
  Public Sub AlarmaInstReconocida(ByVal MTQSrv As MTQServidor, ByVal Id As Integer, ByVal Cantidad As Integer)

    ' Handles a reply that reports only a count of failed acknowledgements. It does not touch the
    ' queue or the rows, and it re-enables the UI straight away.
    If Not MTQSrv Is m_MTQSrv Then Exit Sub
    If Id <> m_Id Then Exit Sub

    Me.Cursor = Cursors.Default
    Me.P_ToolBar.Enabled = True

    Me.HabilitarReconocimiento()

    If Cantidad > 0 Then
      Call Me.ShowErrorMsg(Cantidad, True)
    End If

  End Sub

  ''' <summary>
  ''' The user cannot toggle check boxes; each row's check state always mirrors whether its alarm is
  ''' acknowledged.
  ''' </summary>
  Private Sub LV_Alarmas_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LV_Alarmas.ItemCheck

    e.NewValue = CType(Me.LV_Alarmas.Items(e.Index), RegAlarmaItem).Alarma.Reconocida

  End Sub


#End Region

#Region " Cartel de Error "

  ''' <summary>Emite el Cartel de Error al reconocer permisos</summary>
  ''' <param name="Cantidad">Cantidad de alarmas no Reconocidas</param>
  Private Sub ShowErrorMsg(ByVal Cantidad As Integer, ByVal Inst As Boolean)

    ' The count and kind are passed in fields because the thread entry method takes no arguments.
    m_ErrorCount = Cantidad
    m_ErrorInst = Inst
    ' Showing the message from a separate thread that Invokes back means the box opens once the
    ' form's thread gets to the call, not inside the caller of ShowErrorMsg.
    Dim T As New Threading.Thread(AddressOf Me.ErrorMsgThread)
    T.Start()

  End Sub

  Private Sub ErrorMsgThread()

    ' Invoke blocks this worker thread until ErrorMsgInvoke has run on the form's thread, which
    ' includes the time the message box stays open.
    Me.Invoke(New DErrorMsg(AddressOf Me.ErrorMsgInvoke))

  End Sub

  Private Sub ErrorMsgInvoke()

    ' The form is brought to the front first so the message box appears above it.
    Me.Activate()
    If m_ErrorInst Then
      ' A count of one uses a singular message key. Larger counts build the text from two keys
      ' with the number between them. Instrument and machine failures use separate keys.
      If m_ErrorCount = 1 Then
        MsgService.ShowMsg("AlarmasInstNoReconocidas1", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
      Else
        MsgService.ShowMsg("AlarmasInstNoReconocidas_Pt1", m_ErrorCount.ToString, "AlarmasInstNoReconocidas_Pt2", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
      End If
    Else
      If m_ErrorCount = 1 Then
        MsgService.ShowMsg("AlarmasNoReconocidas1", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
      Else
        MsgService.ShowMsg("AlarmasNoReconocidas_Pt1", m_ErrorCount.ToString, "AlarmasNoReconocidas_Pt2", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
      End If
    End If

  End Sub

#End Region


#Region " Toolbar "

  ''' <summary>Actiba el Form de Filtro de las Alarmas a las que se quiere mostrar</summary>
  Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar.ButtonClick

    ' Only the filter button is handled; other toolbar buttons do nothing here.
    If e.Button Is TBB_FiltraraAlrmas Then

      ' The dialog starts from the current filter. Only on OK are the fields replaced and the list
      ' requested again; cancelling leaves the list and filter unchanged.
      Dim FFA As FormFiltroAlarma = New FormFiltroAlarma(m_MTQSrv)
      Call FFA.AgregarMaquinas(m_MTQSrv.Maquinas)
      FFA.Tipo = m_Tipo
      FFA.Maquina = m_Maquina
      FFA.Estado = m_Estado
      FFA.Desde = m_Desde
      FFA.Hasta = m_Hasta
      FFA.Rango = m_Rango
      Call TopMostService.SetTopMost(FFA)
      If FFA.ShowDialog() = DialogResult.OK Then

        m_Tipo = FFA.Tipo
        m_Maquina = FFA.Maquina
        m_Estado = FFA.Estado
        m_Desde = FFA.Desde
        m_Hasta = FFA.Hasta
        m_Rango = FFA.Rango
        Me.PedirAlarmas()

      End If

    End If

  End Sub

#End Region

#Region " Botones de Reconocimiento "

  ''' <summary>
  ''' The button is enabled only by HabilitarReconocimiento, when at least one listed alarm is
  ''' unacknowledged.
  ''' </summary>
  Private Sub B_ReconocerTodas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ReconocerTodas.Click

    Call Me.ReconocerAlarmas()

  End Sub

  ''' <summary>
  ''' The button is enabled only while exactly one unacknowledged alarm is selected.
  ''' </summary>
  Private Sub B_ReconocerAlarma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ReconocerAlarma.Click

    Call Me.ReconocerAlarma()

  End Sub

#End Region

End Class
