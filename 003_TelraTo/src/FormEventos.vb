' Shows the event log of one machine (comments, diagnostics and maintenance records) and lets the
' user edit an event's title and description. Each exchange with MTQServidor is split in two: the
' form calls a Get or Set method tagged with its own m_Id, and the answer arrives later through
' MostrarEventos, MostrarDescripcion or EventoModificado, each of which drops calls whose server
' or id doesn't match. Iniciar must run before the form loads, because the load handler reads
' m_MTQSrv. While a list or an edit is pending, the toolbar and other controls stay disabled, and
' only the matching answer turns them back on.
Imports Dalnolix.MTQOnLine.Entity

Public Class FormEventos

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Takes a fresh QuestionId.Next value as m_Id, so answers meant for another open form of this
    ''' kind fail the id check in the Mostrar and EventoModificado callbacks.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        m_Id = QuestionId.Next

    End Sub


#End Region

    ''' <summary>
    ''' Largest number of events requested from the server per query.
    ''' </summary>
    Private Const MAX_CANT_EVENTOS As Integer = 500
    'Campos__________________________________________________________________________
    Private m_MTQSrv As MTQServidor
    ''' <summary>
    ''' Request tag sent with every server call and compared with the Id of every callback; it stays
    ''' the same for the life of the form.
    ''' </summary>
    Private m_Id As Integer
    Private m_Tipo As RegEvento.EvtTipo
    Private m_Maquina As Maquina
    Private m_Desde As DateTime
    Private m_Hasta As DateTime
    ''' <summary>
    ''' Chosen preset range; it only picks the label in SetDetalleDelFiltro, while m_Desde and
    ''' m_Hasta hold the real bounds.
    ''' </summary>
    Private m_Rango As FormEventoFiltro.RangosDeFechas
    Private m_Eventos As ColeccionDeEventos
    ''' <summary>
    ''' True while an event is shown in the detail panel; a description that arrives after the panel
    ''' was cleared is then ignored.
    ''' </summary>
    Private m_DetalleEnable As Boolean
    ''' <summary>
    ''' Number of description requests still unanswered; MostrarDescripcion shows a description only
    ''' when this drops to zero, so with quick selections only the last answer fills the panel.
    ''' </summary>
    Private m_PedidoDescripcionCounter As Object = 0
    Private m_RegEventoEnDetalle As RegEventoItem
    ''' <summary>
    ''' Title and description sent with the pending update, kept so EventoModificado can apply them
    ''' once the server confirms.
    ''' </summary>
    Private m_Descripcion As String
    Private m_Titulo As String
    ''' <summary>
    ''' Message id handed to the thread started by ShowErrorMsg.
    ''' </summary>
    Private m_ErrorMsgId As String

    'Propiedades______________________________________________________________________
    Public Event OnGetPermiso(ByVal MTQSrv As MTQServidor, ByVal Usuario As String, ByVal Permiso As Dalnolix.MTQOnLine.MTQService.UserPermisos, ByRef Resultado As Boolean)
    'Prodecimientos___________________________________________________________________
    Private Sub FormEventos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Needs Iniciar to have been called already, otherwise m_MTQSrv is Nothing here.
        IniciarPedido()
    End Sub

    ''' <summary>
    ''' Stores the server and the optional starting machine; nothing is requested until the form
    ''' loads.
    ''' </summary>
    Public Sub Iniciar(ByVal MTQSrv As MTQServidor, ByVal MaquinaInicial As Maquina)
        m_MTQSrv = MTQSrv
        m_Maquina = MaquinaInicial
    End Sub

    Private Sub IniciarPedido()
        ' The default query covers the year up to one second past the server's clock, using server
        ' time rather than the local clock.
        m_Hasta = m_MTQSrv.ServerTime.AddSeconds(1)
        m_Desde = m_Hasta.AddYears(-1)
        m_Rango = FormEventoFiltro.RangosDeFechas.Año
        ' Zero is the starting type filter; SetDetalleDelFiltro labels any value other than the
        ' three named types as all.
        m_Tipo = 0
        If m_Maquina Is Nothing Then
            ' With no starting machine, the first machine of the server is used, so the server
            ' must list at least one.
            m_Maquina = m_MTQSrv.Maquinas(0)
        End If
        PedirEventos()
    End Sub

    Private Sub PedirEventos()
        ' Rows are cleared here and not in MostrarEventos, which only appends rows.
        LV_Eventos.Items.Clear()
        Cursor = Cursors.WaitCursor
        ' The toolbar stays disabled, and the wait cursor stays on, until MostrarEventos accepts
        ' the answer.
        P_ToolBar.Enabled = False
        ClearDetalleDeEvento()
        LV_Eventos.SelectedItems.Clear()
        ' Asynchronous: the events come back through MostrarEventos, not as a return value.
        m_MTQSrv.GetEventos(m_Id, m_Tipo, m_Maquina, m_Desde, m_Hasta, MAX_CANT_EVENTOS)
        SetDetalleDelFiltro()
    End Sub

    ''' <summary>
    ''' Fills the summary labels with the current machine, type and date range.
    ''' </summary>
    Private Sub SetDetalleDelFiltro()
        L_Maquina.Text = m_Maquina.Nombre
        Select Case m_Tipo
            Case Dalnolix.MTQOnLine.Entity.RegEvento.EvtTipo.Comentario
                L_Tipo.Text = MsgService.GetMsg("Comentarios")
            Case Dalnolix.MTQOnLine.Entity.RegEvento.EvtTipo.Diagnostico
                L_Tipo.Text = MsgService.GetMsg("Diagnosticos")
            Case Dalnolix.MTQOnLine.Entity.RegEvento.EvtTipo.Mantenimiento
                L_Tipo.Text = MsgService.GetMsg("Mantenimientos")
            Case Else
                L_Tipo.Text = MsgService.GetMsg("Todos")
        End Select
        Select Case m_Rango
            Case FormEventoFiltro.RangosDeFechas.Año
                L_Fecha.Text = MsgService.GetMsg("UltimoAnio")
            Case FormEventoFiltro.RangosDeFechas.Bimestre
                L_Fecha.Text = MsgService.GetMsg("UltimoBimestre")
            Case FormEventoFiltro.RangosDeFechas.Cuatrimestre
                L_Fecha.Text = MsgService.GetMsg("UltimoCuatrimestre")
            Case FormEventoFiltro.RangosDeFechas.Dia
                L_Fecha.Text = MsgService.GetMsg("UltimoDia")
            Case FormEventoFiltro.RangosDeFechas.Mes
                L_Fecha.Text = MsgService.GetMsg("UltimoMes")
            Case FormEventoFiltro.RangosDeFechas.Semana
                L_Fecha.Text = MsgService.GetMsg("UltimaSemana")
            Case FormEventoFiltro.RangosDeFechas.Semestre
                L_Fecha.Text = MsgService.GetMsg("UltimoSemestre")
            Case FormEventoFiltro.RangosDeFechas.Trimestre
                L_Fecha.Text = MsgService.GetMsg("UltimoTrimestre")
            Case FormEventoFiltro.RangosDeFechas.Personalizado
                ' The dates are joined straight to the "del" and "al" texts, so any spacing has to
                ' come from those messages; a range not listed here leaves L_Fecha unchanged.
                L_Fecha.Text = MsgService.GetMsg("del") & m_Desde.ToShortDateString & MsgService.GetMsg("al") & m_Hasta.ToShortDateString
        End Select
    End Sub

    ''' <summary>
    ''' Callback for GetEventos; answers from another server instance or with another id are ignored
    ''' and leave the UI disabled.
    ''' </summary>
    Public Sub MostrarEventos(ByVal MtqSrv As MTQServidor, ByVal Id As Integer, ByVal Eventos As ColeccionDeEventos)
        If m_MTQSrv Is MtqSrv AndAlso m_Id = Id Then
            m_Eventos = Eventos
            Cursor = Cursors.Default
            P_ToolBar.Enabled = True
            Dim Evento As RegEvento
            For Each Evento In m_Eventos
                LV_Eventos.Items.Add(New RegEventoItem(Evento))
            Next
        End If
    End Sub

    Private Sub Detalle_LVEventos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV_Eventos.SelectedIndexChanged
        ' The detail panel is filled only when exactly one row is selected; none or several clear
        ' it.
        If LV_Eventos.SelectedItems.Count = 1 Then
            SetDetalleDeEvento(CType(LV_Eventos.SelectedItems(0), RegEventoItem))
        Else
            ClearDetalleDeEvento()
        End If
    End Sub

    ''' <summary>
    ''' Empties the detail panel and disables editing; setting m_DetalleEnable to False makes
    ''' MostrarDescripcion ignore late answers.
    ''' </summary>
    Private Sub ClearDetalleDeEvento()
        m_DetalleEnable = False
        B_Modificar.Enabled = False
        m_RegEventoEnDetalle = Nothing
        TB_DFecha.Text = ""
        TB_DTipo.Text = ""
        TB_DMaquina.Text = ""
        TB_DTitulo.Text = ""
        TB_DUsuario.Text = ""
        TB_DDescripcion.Text = ""
    End Sub

    ''' <summary>
    ''' Shows the fields the list already holds and asks the server for the description, which
    ''' arrives later in MostrarDescripcion.
    ''' </summary>
    Private Sub SetDetalleDeEvento(ByVal rei As RegEventoItem)
        Dim re As RegEvento = rei.Evento
        m_DetalleEnable = True
        ' Editing stays off until the description has arrived, because the edit dialogs take it
        ' from TB_DDescripcion.
        B_Modificar.Enabled = False
        m_RegEventoEnDetalle = rei
        PedirDescripcion(re)
        TB_DFecha.Text = re.Fecha.ToShortDateString & " " & re.Fecha.ToLongTimeString
        TB_DMaquina.Text = re.Maquina.Nombre
        TB_DTitulo.Text = re.Titulo
        TB_DUsuario.Text = re.Usuario
        Select Case re.Tipo
            Case RegEvento.EvtTipo.Comentario
                TB_DTipo.Text = MsgService.GetMsg("Comentario")
            Case RegEvento.EvtTipo.Diagnostico
                TB_DTipo.Text = MsgService.GetMsg("Diagnostico")
            Case RegEvento.EvtTipo.Mantenimiento
                TB_DTipo.Text = MsgService.GetMsg("Mantenimiento")
            Case Else
                TB_DTipo.Text = ""
        End Select
        TB_DDescripcion.Text = ""
    End Sub

    Private Sub PedirDescripcion(ByVal re As RegEvento)
        m_PedidoDescripcionCounter += 1
        ' The event is identified to the server by its type, machine and date.
        m_MTQSrv.GetEventoDesc(m_Id, re.Tipo, re.Maquina, re.Fecha)
    End Sub

    Public Sub MostrarDescripcion(ByVal MtqSrv As MTQServidor, ByVal Id As Integer, ByVal Descripcion As String)
        If MtqSrv IsNot m_MTQSrv Then Exit Sub
        If Id <> m_Id Then Exit Sub
        ' Each answer, shown or not, lowers the counter, so it returns to zero after the last
        ' pending request.
        m_PedidoDescripcionCounter -= 1
        If m_PedidoDescripcionCounter > 0 Then Exit Sub
        ' For example, two quick selections raise the counter to 2; the first answer drops it to 1
        ' and is discarded, and the second drops it to 0 and is shown.
        If m_DetalleEnable Then
            B_Modificar.Enabled = True
            TB_DDescripcion.Text = Descripcion
        End If
    End Sub

    ''' <summary>
    ''' The button is enabled only after a description has loaded, so m_RegEventoEnDetalle is set
    ''' when this runs.
    ''' </summary>
    Private Sub B_Modificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Modificar.Click
        Dim Resultado As Boolean = False
        Select Case m_RegEventoEnDetalle.Evento.Tipo
            Case RegEvento.EvtTipo.Comentario
                ' Permission is asked through the ByRef Resultado of OnGetPermiso, passing the
                ' event's author; with no handler attached, Resultado stays False and no dialog
                ' opens.
                RaiseEvent OnGetPermiso(m_MTQSrv, m_RegEventoEnDetalle.Evento.Usuario, Dalnolix.MTQOnLine.MTQService.UserPermisos.ModificarEventos, Resultado)
                If Resultado Then
                    Dim F As New FormEvComentario(m_RegEventoEnDetalle.Evento.Maquina.Nombre)
                    F.Titulo = m_RegEventoEnDetalle.Evento.Titulo
                    F.Descripcion = TB_DDescripcion.Text
                    TopMostService.SetTopMost(F)
                    If F.ShowDialog = DialogResult.OK Then
                        ModificarEvento(m_RegEventoEnDetalle, F.Titulo, F.Descripcion)
                    End If
                End If
            Case RegEvento.EvtTipo.Diagnostico
                RaiseEvent OnGetPermiso(m_MTQSrv, m_RegEventoEnDetalle.Evento.Usuario, Dalnolix.MTQOnLine.MTQService.UserPermisos.ModificarEventos, Resultado)
                If Resultado Then
                    Dim F As New FormEvDiagnostico(m_RegEventoEnDetalle.Evento.Maquina.Nombre)
                    F.Titulo = m_RegEventoEnDetalle.Evento.Titulo
                    F.Descripcion = TB_DDescripcion.Text
                    TopMostService.SetTopMost(F)
                    If F.ShowDialog = DialogResult.OK Then
                        ModificarEvento(m_RegEventoEnDetalle, F.Titulo, F.Descripcion)
                    End If
                End If
            Case RegEvento.EvtTipo.Mantenimiento
                RaiseEvent OnGetPermiso(m_MTQSrv, m_RegEventoEnDetalle.Evento.Usuario, Dalnolix.MTQOnLine.MTQService.UserPermisos.ModificarEventos, Resultado)
                If Resultado Then
                    Dim F As New FormEvMantenimiento(m_RegEventoEnDetalle.Evento.Maquina.Nombre)
                    F.Titulo = m_RegEventoEnDetalle.Evento.Titulo
                    F.Descripcion = TB_DDescripcion.Text
                    TopMostService.SetTopMost(F)
                    If F.ShowDialog = DialogResult.OK Then
                        ModificarEvento(m_RegEventoEnDetalle, F.Titulo, F.Descripcion)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Locks the list and controls until EventoModificado reports the outcome.
    ''' </summary>
    Private Sub ModificarEvento(ByVal Rei As RegEventoItem, ByVal titulo As String, ByVal descripcion As String)
        Cursor = Cursors.WaitCursor
        P_ToolBar.Enabled = False
        LV_Eventos.Enabled = False
        B_Modificar.Enabled = False
        m_Titulo = titulo
        m_Descripcion = descripcion
        ' Asynchronous: the outcome arrives in EventoModificado.
        m_MTQSrv.SetEventoUpdate(m_Id, Rei.Evento.Maquina, Rei.Evento.Fecha, Rei.Evento.Tipo, titulo, descripcion)
    End Sub

    ''' <summary>
    ''' Callback for SetEventoUpdate; it re-enables the controls whatever the outcome.
    ''' </summary>
    Public Sub EventoModificado(ByVal MtqSrv As MTQServidor, ByVal Id As Integer, ByVal Resultado As Boolean)
        If m_MTQSrv IsNot MtqSrv Then Exit Sub
        If m_Id <> Id Then Exit Sub
        Cursor = Cursors.Arrow
        P_ToolBar.Enabled = True
        LV_Eventos.Enabled = True
        B_Modificar.Enabled = True
        If Resultado Then
            ' Only the title is stored on the event object, and SetItem redraws its list row; the
            ' new description is kept only in the text box.
            m_RegEventoEnDetalle.Evento.Titulo = m_Titulo
            m_RegEventoEnDetalle.SetItem()
            TB_DTitulo.Text = m_Titulo
            TB_DDescripcion.Text = m_Descripcion
        Else
            ' The failure message depends on the event type; other types show nothing.
            Select Case m_RegEventoEnDetalle.Evento.Tipo
                Case RegEvento.EvtTipo.Comentario
                    ShowErrorMsg("Msg_EventosC")
                Case RegEvento.EvtTipo.Diagnostico
                    ShowErrorMsg("Msg_EventosD")
                Case RegEvento.EvtTipo.Mantenimiento
                    ShowErrorMsg("Msg_EventosM")
            End Select
        End If

    End Sub

    ''' <summary>
    ''' The message box is shown from a separate thread that marshals back to the form with Invoke,
    ''' so this callback returns without waiting for the user to close it.
    ''' </summary>
    Private Sub ShowErrorMsg(ByVal MsgId As String)
        m_ErrorMsgId = MsgId
        Dim T As New Threading.Thread(AddressOf ErrorMsgThread)
        T.Start()
    End Sub

    Public Delegate Sub DErrorMsg()

    Private Sub ErrorMsgThread()
        ' Invoke runs ErrorMsgInvoke on the form's own thread and blocks this worker thread until
        ' it finishes.
        Invoke(New DErrorMsg(AddressOf ErrorMsgInvoke))
    End Sub

    Private Sub ErrorMsgInvoke()
        ' Brings the form to the front before the error message appears.
        Activate()
        MsgService.ShowMsg(m_ErrorMsgId, MsgBoxStyle.Critical)
    End Sub

    Private Sub ToolBar_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar.ButtonClick
        If e.Button Is TBB_FiltrarEventos Then
            ' The filter dialog starts with the current filter values.
            Dim Ff As New FormEventoFiltro(m_MTQSrv)
            Ff.AgregarMaquinas(m_MTQSrv.Maquinas)
            Ff.Tipo = m_Tipo
            Ff.Maquina = m_Maquina
            Ff.Desde = m_Desde
            Ff.Hasta = m_Hasta
            Ff.Rango = m_Rango
            TopMostService.SetTopMost(Ff)
            ' On Cancel nothing changes; on OK the new filter is stored and a new query is sent.
            If Ff.ShowDialog = DialogResult.OK Then
                m_Tipo = Ff.Tipo
                m_Maquina = Ff.Maquina
                m_Desde = Ff.Desde
                m_Hasta = Ff.Hasta
                m_Rango = Ff.Rango
                PedirEventos()
            End If
        End If
    End Sub

    'Clases___________________________________________________________________________

    Private Enum ImgEventos
        ''' <summary>
        ''' Same numbers as the image indices that SetImage assigns for each type.
        ''' </summary>
        Comentario = 0
        Diagnostico = 1
        Mantenimiento = 2
    End Enum

    ''' <summary>
    ''' List row for one event: the item text holds the date, the first subitem holds the type and
    ''' the second the title.
    ''' </summary>
    Private Class RegEventoItem
        Inherits ListViewItem

        Private m_Evento As RegEvento

        Public Sub New(ByVal Evento As RegEvento)
            m_Evento = Evento
            ' Two empty subitems are created first so that SubItems(1) and SubItems(2) exist when
            ' SetItem writes them.
            SubItems.Add("")
            SubItems.Add("")
            SetItem()
            SetImage()
        End Sub

        ''' <summary>
        ''' Rewrites the row from the event; it is called again after a title change.
        ''' </summary>
        Public Sub SetItem()
            Text = m_Evento.Fecha.ToShortDateString
            SubItems(1).Text = TipoToString(m_Evento.Tipo)
            SubItems(2).Text = m_Evento.Titulo
        End Sub

        ''' <summary>
        ''' A type outside the three named ones keeps the default image index.
        ''' </summary>
        Public Sub SetImage()
            Select Case m_Evento.Tipo
                Case RegEvento.EvtTipo.Comentario
                    ImageIndex = 0
                Case RegEvento.EvtTipo.Diagnostico
                    ImageIndex = 1
                Case RegEvento.EvtTipo.Mantenimiento
                    ImageIndex = 2
            End Select
        End Sub

        Public ReadOnly Property Evento() As RegEvento
            Get
                Return m_Evento
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing for any type outside the three named ones.
        ''' </summary>
        Private Function TipoToString(ByVal Value As Dalnolix.MTQOnLine.Entity.RegEvento.EvtTipo) As String
            Select Case Value
                Case RegEvento.EvtTipo.Comentario
                    Return MsgService.GetMsg("Comentario")
                Case RegEvento.EvtTipo.Diagnostico
                    Return MsgService.GetMsg("Diagnostico")
                Case RegEvento.EvtTipo.Mantenimiento
                    Return MsgService.GetMsg("Mantenimiento")
            End Select
        End Function


    End Class

End Class
