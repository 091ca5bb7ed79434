' Keeps one connection to an MTQ server alive and polls it: MotorDeConexion counts each call as
' 200 ms, logs in while disconnected and, once connected, runs Actualizar on every fifth call.
' After a successful login the service is loaded, and ActualizarInit then picks the machines to
' follow, builds one trend collection per machine and sends the first requests; the reply to the
' machine-state request is what sets the state to Conectado. Service events either update state
' kept here (server time, trend samples, alarm flag) or are re-raised with this instance as
' sender, while the public methods pass requests straight to the service.
Imports Dalnolix.MTQOnLine
Imports Dalnolix.MTQOnLine.Entity
Public Class MTQServidor
    Enum EstadoDeConexion
        Desconectado
        Conectado
        Conectando
        Desconectando
    End Enum

    ''' <summary>
    ''' Created with the instance, so every Handles m_MTQService handler below is wired from
    ''' construction on.
    ''' </summary>
    Private WithEvents m_MTQService As New MTQService

    ''' <summary>
    ''' Maps a machine's Indice to its trend collection; built by TendenciasInit and read by
    ''' MTQS_OnGetMediciones and TendenciasGet.
    ''' </summary>
    Private m_Tendencias As Hashtable
    ''' <summary>
    ''' Holds the same trend collections as m_Tendencias, in the order of m_Maquinas.
    ''' </summary>
    Private m_MaqTrds As PanelTendencias.ColeccionDeTrendItems()
    ''' <summary>
    ''' Trend span in seconds; TendenciasInit divides it by each machine's measuring period to size
    ''' the sample buffers.
    ''' </summary>
    Private m_TrendTime As Integer = 600 '10 min

    Private m_TrendInitTime As DateTime = Now 'Hora de inicio de las tendencias

    ''' <summary>
    ''' Number of machines in m_Maquinas, and the length of m_MaqCnts and m_MaqPdMs.
    ''' </summary>
    Private m_MaqCant As Integer = 0
    ''' <summary>
    ''' Per-machine count of Actualizar calls since that machine's last measurement request,
    ''' index-aligned with m_Maquinas.
    ''' </summary>
    Private m_MaqCnts As Integer()
    ''' <summary>
    ''' Per-machine measuring period, copied from PeriodoDeMedicion; a request goes out when the
    ''' matching count reaches it.
    ''' </summary>
    Private m_MaqPdMs As Integer()

    ''' <summary>
    ''' Id obtained from QuestionId.Next() and sent with the routine requests, so the time,
    ''' measurement and state handlers can ignore replies tagged with another id.
    ''' </summary>
    Private m_Id As Integer

    Private m_Servidor As Servidor
    Private m_UsrConPermiso As String 'Usuario con permisos para aceptar alarmas
    Private m_PswConPermiso As String

    Private m_UsrPermisos As MTQService.UserPermisos = Nothing
    ''' <summary>
    ''' Stays -1 until the first OnLoggIn reply arrives.
    ''' </summary>
    Private m_LoggInResult As MTQService.LIResultado = -1

    ''' <summary>
    ''' Moves to Conectando when a login is sent, to Conectado on the first machine-state reply, and
    ''' back to Desconectado on logout.
    ''' </summary>
    Private m_CxStatus As EstadoDeConexion = EstadoDeConexion.Desconectado

    ''' <summary>
    ''' Counted down by 200 per MotorDeConexion call; OnLoggOut sets it to 10000, so a new login is
    ''' tried 50 calls later.
    ''' </summary>
    Private m_ReconnectTick As Integer = 0 'Tiempo que tardo en reconectar
    '-----------------------------------------------------------------------
    Private m_UpdateTick As Integer = 0 'Tiempo que tarda en hacer el update
    Private m_ServerTime As DateTime 'Hora del servidor
    ''' <summary>
    ''' Cleared on every disconnected tick and set again by the first server-time reply, so it also
    ''' gates the alarm poll in Actualizar.
    ''' </summary>
    Private m_ValidServerTime As Boolean = False
    '----------------------------------------------------------------------
    Private m_Maquinas As ColeccionDeMaquinas
    Private m_GrupoDeMaquinas As ColeccionDeGrupoDeMaquinas
    '----------------------------------------------------------------------
    Private m_AlarmaStatus As Boolean = False

    ' c( Eventos
    Public Event OnActualizar(ByVal Sender As MTQServidor)
    '
    Public Event OnVariableList(ByVal Sender As MTQServidor, ByVal Valores() As Single, ByVal Tiempos() As DateTime, ByVal MIndex As Short, ByVal Tipo As MTQService.VarTipo, ByVal VarIndex As Short, ByVal VarSubIndex As Short, ByVal Desde As DateTime, ByVal Hasta As DateTime)
    Public Event OnEventoUpdate(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Result As Boolean)
    Public Event OnEventoNuevo(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Result As Boolean, ByVal Fecha As DateTime)
    Public Event OnEventoDesc(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Fecha As DateTime, ByVal Descripcion As String)
    Public Event OnAckAlarma(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Resultado As Boolean) 'Se acepto la recepcion de la alarma
    Public Event OnAlarmasList(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Alarmas As ColeccionDeAlarmas) 'Respuesta del servidor
    Public Event OnSetAlarmas(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Resultado As MTQService.SetResult)
    Public Event OnUsrPermisos(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Permisos As MTQService.UserPermisos)
    Public Event OnGetImagen(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Fuente As MTQService.ImgFuente, ByVal Index As Short, ByVal Imagen() As Byte, ByVal Offset As Integer)

    Public Event OnLoadFinish(ByVal Sender As MTQServidor)
    Public Event OnHistorialEventos(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Eventos As ColeccionDeEventos)
    ' )

    ' c( Set Get
    Public ReadOnly Property TrendInitTime() As DateTime
        Get
            Return m_TrendInitTime
        End Get
    End Property

    Public Property TrendTime() As Integer
        Get
            Return m_TrendTime
        End Get
        Set(ByVal Value As Integer)
            m_TrendTime = Value
        End Set
    End Property
    ' )

    Sub New(ByVal Value As Servidor)
        m_Id = QuestionId.Next()
        m_Servidor = Value
    End Sub

    Public Sub Desconexion()
        m_MTQService.LoggOut()
    End Sub

    ''' <summary>
    ''' Each call stands for 200 ms. While disconnected it waits out m_ReconnectTick and then sends
    ''' the login. While Conectando it does nothing. While connected it subtracts 200 from
    ''' m_UpdateTick and, once the tick reaches zero, adds 1000 back, so Actualizar runs every fifth
    ''' call without drift.
    ''' </summary>
    Public Sub MotorDeConexion()
        If m_CxStatus = EstadoDeConexion.Desconectado Then
            'Reconexion
            If m_ReconnectTick > 0 Then
                ' Right after a logout: 10000 ms / 200 ms per call gives 50 calls before the next
                ' attempt.
                m_ReconnectTick -= 200
            End If

            If m_ReconnectTick <= 0 Then
                ' Set before sending the login, so later ticks stop resending it while the reply
                ' is pending.
                m_CxStatus = EstadoDeConexion.Conectando
                ' The port travels as the 16 bits of a Short: ports above 32767 become negative there.
                m_MTQService.LoggIn(m_Servidor.Usuario, m_Servidor.Password, m_Servidor.HostName, CShort(m_Servidor.HostPort << 16 >> 16))
            End If

            ' Forces the next server-time reply to be taken as the new trend start.
            m_ValidServerTime = False
        ElseIf m_CxStatus = EstadoDeConexion.Conectado Then
            'Actualizar
            m_UpdateTick -= 200
            If m_UpdateTick <= 0 Then
                m_UpdateTick += 1000
                Actualizar()
            End If
        End If
    End Sub

    'Empieza el actualizar
    Public Sub ActualizarInit()
        ' Delays the first Actualizar by five MotorDeConexion calls once the state becomes
        ' Conectado.
        m_UpdateTick = 1000 * 1
        'Traigo las maquinas
        IniciarMaquinas()
        'Inicio las tendencias
        TendenciasInit()
        'Traigo la hora
        m_MTQService.GetServerTime(m_Id)
        'Traigo las ultimas mediciones
        Dim M As Integer
        ' Asks once for every machine's latest measurements, whatever its period.
        For M = 0 To m_MaqCant - 1
            m_MTQService.GetMediciones(m_Id, CShort(m_Maquinas(M).Indice))
        Next
        'Estados de las maquinas
        m_MTQService.GetEstadoDeMaquinas(m_Id)
    End Sub

    'Actualiza los mediciones de las maquinas
    Private Sub Actualizar()
        'Hora del servidor
        m_MTQService.GetServerTime(m_Id)

        'Traigo las ultimas mediciones
        Dim M As Integer
        ' Example: with PeriodoDeMedicion 5, the count goes 1, 2, 3, 4, 5; at 5 it is reset and a
        ' request goes out, so measurements are asked for on every fifth Actualizar. A period of 0
        ' or 1 asks on every call.
        For M = 0 To m_MaqCant - 1
            m_MaqCnts(M) += 1
            If m_MaqCnts(M) >= m_MaqPdMs(M) Then
                m_MaqCnts(M) = 0
                m_MTQService.GetMediciones(m_Id, CShort(m_Maquinas(M).Indice))
            End If
        Next

        'Estados de las maquinas
        m_MTQService.GetEstadoDeMaquinas(m_Id)

        'Traigo alarmas
        If m_PanelDeAlarmasEnable = True AndAlso m_ValidServerTime = True Then
            'Solo traigo las no reconocidas del ultimo mes
            m_MTQService.GetAlarmas(QuestionId.QIdAlarmas, 255, Nothing, 0, m_ServerTime.AddSeconds(1).AddMonths(-1), m_ServerTime.AddSeconds(1), 50)
        End If
    End Sub
    ' )
    Private Sub MTQS_OnLoggIn(ByVal Resultado As Dalnolix.MTQOnLine.MTQService.LIResultado, ByVal Permisos As Dalnolix.MTQOnLine.MTQService.UserPermisos) Handles m_MTQService.OnLoggIn
        ' Kept for LoggInResult and Permisos whatever the outcome; only an OK result continues to
        ' Load, whose completion is re-raised as OnLoadFinish.
        m_LoggInResult = Resultado
        m_UsrPermisos = Permisos

        If Resultado = MTQService.LIResultado.OK Then
            m_MTQService.Load()
        End If
    End Sub
    '
    Private Sub MTQS_OnServerTime(ByVal Id As Integer, ByVal Fecha As System.DateTime) Handles m_MTQService.OnServerTime
        ' Replies to other ids are ignored.
        If Id <> m_Id Then Exit Sub

        m_ServerTime = Fecha

        ' Once the time is valid, later replies only refresh m_ServerTime, so the trend start is
        ' fixed by the first reply after each reconnection.
        If m_ValidServerTime = True Then
            Exit Sub
        End If

        ' Replaces the local Now set by TendenciasInit with the server's clock.
        m_TrendInitTime = Fecha

        m_ValidServerTime = True
    End Sub
    Private Sub MTQS_OnGetMediciones(ByVal Id As Integer, ByVal MIndex As Short) Handles m_MTQService.OnGetMediciones
        If Id <> m_Id Then Exit Sub

        ' Relies on TendenciasInit having built m_Tendencias. The index is widened to Integer
        ' because a Hashtable compares boxed keys by type as well as value, so a boxed Short would
        ' not match a boxed Integer key. Every trend item of that machine then takes one sample.
        If m_Tendencias.Contains(CInt(MIndex)) Then
            Dim C As PanelTendencias.ColeccionDeTrendItems = CType(m_Tendencias.Item(CInt(MIndex)), PanelTendencias.ColeccionDeTrendItems)
            For Each I As PanelTendencias.TrendItem In C
                I.AgregarMedicion()
            Next
        End If

    End Sub
    ''' <summary>
    ''' The first such reply after login is what marks the connection as established; each reply
    ''' also refreshes the alarm flag before listeners are told to refresh.
    ''' </summary>
    Private Sub MTQS_OnGetEstadoDeMaquinas(ByVal Id As Integer) Handles m_MTQService.OnGetEstadoDeMaquinas
        If Id <> m_Id Then Exit Sub

        m_CxStatus = EstadoDeConexion.Conectado

        CheckAlarmas()

        RaiseEvent OnActualizar(Me)
    End Sub

    '
    Private Sub MTQS_OnLoggOut(ByVal Resultado As Dalnolix.MTQOnLine.MTQService.LIResultado) Handles m_MTQService.OnLoggOut
        ' The reconnect delay and the cleared alarm flag take effect before OnActualizar, so
        ' listeners see the disconnected state.
        m_CxStatus = EstadoDeConexion.Desconectado

        m_AlarmaStatus = False
        m_ReconnectTick = 10000
        RaiseEvent OnActualizar(Me)
    End Sub

    ''' <summary>
    ''' Chooses the machines to follow, in order of priority. First comes the initial machine,
    ''' matched by name case-insensitively across all groups, where the first match wins and a new
    ''' group with that group's name and image size is built around it. Next comes the initial
    ''' group, matched by name, whose own object is kept. Otherwise every machine and every group of
    ''' the service is used. Each branch rebuilds the counters, periods and collections together, so
    ''' the arrays stay aligned with m_Maquinas.
    ''' </summary>
    Private Sub IniciarMaquinas()
        If m_Servidor.MaquinaInicialEnable = True Then
            Dim G As GrupoDeMaquinas
            For Each G In m_MTQService.GrupoDeMaquinas
                Dim M As Maquina
                For Each M In G.Maquinas
                    If String.Compare(M.Nombre, m_Servidor.MaquinaInicialNombre, True) = 0 Then
                        m_Maquinas = New ColeccionDeMaquinas
                        m_GrupoDeMaquinas = New ColeccionDeGrupoDeMaquinas

                        m_MaqCant = 1
                        ReDim m_MaqCnts(0)
                        ReDim m_MaqPdMs(0)
                        m_MaqCnts(0) = 0
                        m_MaqPdMs(0) = M.PeriodoDeMedicion
                        m_Maquinas.Add(M)

                        Dim NGm As New GrupoDeMaquinas
                        NGm.ImagenSize = G.ImagenSize
                        NGm.Nombre = G.Nombre

                        NGm.Maquinas.Add(M)
                        m_GrupoDeMaquinas.Add(NGm)

                        ' Leaving here skips the group and fallback branches; if the name is not
                        ' found, the group branch is tried next.
                        Exit Sub
                    End If
                Next
            Next
        End If

        If m_Servidor.GrupoInicialEnable = True Then
            Dim G As GrupoDeMaquinas
            For Each G In m_MTQService.GrupoDeMaquinas
                If String.Compare(G.Nombre, m_Servidor.GrupoInicialNombre, True) = 0 Then
                    m_Maquinas = New ColeccionDeMaquinas
                    m_GrupoDeMaquinas = New ColeccionDeGrupoDeMaquinas

                    m_MaqCant = G.Maquinas.Count
                    ' With an empty group m_MaqCant is 0 and ReDim (-1) gives empty arrays, so the
                    ' polling loops do nothing.
                    ReDim m_MaqCnts(m_MaqCant - 1)
                    ReDim m_MaqPdMs(m_MaqCant - 1)
                    Dim N As Integer
                    For N = 0 To m_MaqCant - 1
                        Dim M As Maquina = G.Maquinas(N)
                        m_MaqCnts(N) = 0
                        m_MaqPdMs(N) = M.PeriodoDeMedicion
                        m_Maquinas.Add(M)
                    Next

                    m_GrupoDeMaquinas.Add(G)
                    Exit Sub
                End If

            Next
        End If

        'Si llego aca es que no uso el maquina o grupo inicial
        m_MaqCant = m_MTQService.Maquinas.Count
        ReDim m_MaqCnts(m_MaqCant - 1)
        ReDim m_MaqPdMs(m_MaqCant - 1)

        m_Maquinas = New ColeccionDeMaquinas
        m_GrupoDeMaquinas = New ColeccionDeGrupoDeMaquinas

        Dim J As Integer
        For J = 0 To m_MaqCant - 1
            Dim M As Maquina = m_MTQService.Maquinas(J)
            m_MaqCnts(J) = 0
            m_MaqPdMs(J) = M.PeriodoDeMedicion
            m_Maquinas.Add(M)
        Next

        Dim GM As GrupoDeMaquinas
        For Each GM In m_MTQService.GrupoDeMaquinas
            m_GrupoDeMaquinas.Add(GM)
        Next

    End Sub

    ''' <summary>
    ''' Builds one trend collection per machine and the index table, and assigns both fields only at
    ''' the end, so the previous table stays in use while the new one is built.
    ''' </summary>
    Private Sub TendenciasInit()
        Dim MTrds As New Hashtable
        Dim MaqTrds As PanelTendencias.ColeccionDeTrendItems() = New PanelTendencias.ColeccionDeTrendItems(m_MaqCant - 1) {}

        Dim M As Integer
        For M = 0 To m_MaqCant - 1
            'Por cada maquina agrego todas sus tendencias
            Dim Maq As Maquina = m_Maquinas(M)

            Dim T As PanelTendencias.TrendItem
            ' Samples kept per item = trend span / measuring period, at least 10. Example: 600 s /
            ' 5 s = 120 samples; 600 s / 7 s = 85.7, rounded by CInt to 86; 600 s / 120 s = 5,
            ' raised to 10. A period of 0 is treated as 1 for the division only.
            Dim CantM As Integer = CInt(m_TrendTime / Math.Max(Maq.PeriodoDeMedicion, 1))
            If CantM < 10 Then CantM = 10
            Dim TCol As New PanelTendencias.ColeccionDeTrendItems(Maq.PeriodoDeMedicion, CantM)

            Dim EP As MEntradaPunto
            ' Each entry point gives one item per dynamic variable and one per parameter; RPM,
            ' analog and digital inputs follow, each giving one item.
            For Each EP In Maq.EntradasPuntos
                Dim MVD As MEntradaPunto.MVariableDinamica
                For Each MVD In EP.Variables
                    T = New PanelTendencias.TrendDyn(EP, MVD, CantM)
                    TCol.Add(T)
                Next
                Dim Ptrn As Parametro
                For Each Ptrn In EP.Parametros
                    T = New PanelTendencias.TrendPar(EP, Ptrn, CantM)
                    TCol.Add(T)
                Next
            Next

            Dim MER As MEntradaRpm
            For Each MER In Maq.EntradasRpms
                T = New PanelTendencias.TrendRpm(MER, CantM)
                TCol.Add(T)
            Next
            Dim MEA As MEntradaAnalogica
            For Each MEA In Maq.EntradasAnalogicas
                T = New PanelTendencias.TrendAnl(MEA, CantM)
                TCol.Add(T)
            Next
            Dim MED As MEntradaDigital
            For Each MED In Maq.EntradasDigitales
                T = New PanelTendencias.TrendDig(MED, CantM)
                TCol.Add(T)
            Next

            ' Hashtable.Add throws on a repeated key, so two machines with the same Indice stop
            ' the build here.
            MTrds.Add(Maq.Indice, TCol)
            MaqTrds(M) = TCol

            ' Runs after the collection is complete, so every item can be matched by name.
            Call TendenciasVisibles(Maq, TCol)
        Next

        m_MaqTrds = MaqTrds
        m_Tendencias = MTrds

        ' Provisional start time; the first valid server-time reply overwrites it.
        m_TrendInitTime = Now() 'Ojo con esto
    End Sub

    ''' <summary>
    ''' Reads the variable names stored for this server name and machine name, 1-based from 1 to
    ''' GetCantDeVariables, and marks matching trend items visible. Items not listed keep their
    ''' current visibility, so this never hides an item.
    ''' </summary>
    Private Sub TendenciasVisibles(ByVal M As Maquina, ByVal T As PanelTendencias.ColeccionDeTrendItems)
        Dim TS As New TrendService(Nombre, M.Nombre)
        Dim CantV As Integer = TS.GetCantDeVariables
        If CantV = 0 Then Exit Sub

        Dim A As New ArrayList
        Dim J As Integer
        For J = 1 To CantV
            A.Add(TS.GetVariable(J))
        Next

        For Each I As PanelTendencias.TrendItem In T
            If A.Contains(I.Nombre) Then
                I.Visible = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets the alarm flag if any followed machine is in alarm and stops at the first one found;
    ''' otherwise clears it.
    ''' </summary>
    Private Sub CheckAlarmas()
        Dim M As Maquina
        For Each M In m_Maquinas
            If AlarmaSts(M) Then
                m_AlarmaStatus = True
                Exit Sub
            End If
        Next

        m_AlarmaStatus = False
    End Sub

    ''' <summary>
    ''' A machine counts as in alarm when it reports an instrument fault or one of the two alarm
    ''' levels checked here; any other alarm value counts as no alarm.
    ''' </summary>
    Private Function AlarmaSts(ByVal M As Maquina) As Boolean
        If M.Estado.FallaInst Then Return True
        If M.Estado.Alarma = MaqStatus.EMaqEdAlarma.BajoSetAlarmas Then Return True
        If M.Estado.Alarma = MaqStatus.EMaqEdAlarma.BajoSetAlariarPeligro Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Returns Nothing before TendenciasInit has run or for a machine that is not followed.
    ''' </summary>
    Friend Function TendenciasGet(ByVal M As Maquina) As PanelTendencias.ColeccionDeTrendItems
        If m_Tendencias IsNot Nothing AndAlso m_Tendencias.Contains(M.Indice) Then
            Return CType(m_Tendencias.Item(M.Indice), PanelTendencias.ColeccionDeTrendItems)
        End If
        Return Nothing
    End Function

    Private Sub MTQS_OnLoadFinish() Handles m_MTQService.OnLoadFinish
        RaiseEvent OnLoadFinish(Me)
    End Sub

    ''' <summary>
    ''' These pass-through handlers do not filter by id, unlike the three above, so each listener
    ''' must check the Id against the one it sent.
    ''' </summary>
    Private Sub MTQS_OnGetImagen(ByVal Id As Integer, ByVal Fuente As Dalnolix.MTQOnLine.MTQService.ImgFuente, ByVal Index As Short, ByVal Imagen() As Byte, ByVal Offset As Integer) Handles m_MTQService.OnGetImagen
        RaiseEvent OnGetImagen(Me, Id, Fuente, Index, Imagen, Offset)
    End Sub

    Private Sub MTQS_OnUsrPermisos(ByVal Id As Integer, ByVal Permisos As Dalnolix.MTQOnLine.MTQService.UserPermisos) Handles m_MTQService.OnUsrPermisos
        RaiseEvent OnUsrPermisos(Me, Id, Permisos)
    End Sub

    Private Sub MTQS_OnAlarmasList(ByVal Id As Integer, ByVal Alarmas As ColeccionDeAlarmas) Handles m_MTQService.OnAlarmasList
        RaiseEvent OnAlarmasList(Me, Id, Alarmas)
    End Sub

    Private Sub MTQS_OnAckAlarma(ByVal Id As Integer, ByVal Resultado As Boolean) Handles m_MTQService.OnAckAlarma
        RaiseEvent OnAckAlarma(Me, Id, Resultado)
    End Sub

    Private Sub MTQS_OnSetAlarmas(ByVal Id As Integer, ByVal MIndex As Short, ByVal Resultado As Dalnolix.MTQOnLine.MTQService.SetResult) Handles m_MTQService.OnSetAlarmas
        RaiseEvent OnSetAlarmas(Me, Id, MIndex, Resultado)
    End Sub

    Private Sub MTQS_OnHistorialEventos(ByVal Id As Integer, ByVal MIndex As Short, ByVal Eventos As ColeccionDeEventos) Handles m_MTQService.OnHistorialEventos
        RaiseEvent OnHistorialEventos(Me, Id, MIndex, Eventos)
    End Sub

    Private Sub MTQS_OnEventoDesc(ByVal Id As Integer, ByVal MIndex As Short, ByVal Fecha As Date, ByVal Descripcion As String) Handles m_MTQService.OnEventoDesc
        RaiseEvent OnEventoDesc(Me, Id, MIndex, Fecha, Descripcion)
    End Sub

    Private Sub MTQS_OnEventoNuevo(ByVal Id As Integer, ByVal MIndex As Short, ByVal Result As Boolean, ByVal Fecha As System.DateTime) Handles m_MTQService.OnEventoNuevo
        RaiseEvent OnEventoNuevo(Me, Id, MIndex, Result, Fecha)
    End Sub

    Private Sub MTQS_OnEventoUpdate(ByVal Id As Integer, ByVal MIndex As Short, ByVal Result As Boolean) Handles m_MTQService.OnEventoUpdate
        RaiseEvent OnEventoUpdate(Me, Id, MIndex, Result)
    End Sub

    ''' <summary>
    ''' This reply carries no request id; listeners match it by machine, variable and time range
    ''' instead.
    ''' </summary>
    Private Sub MTQS_OnVariableList(ByVal Valores() As Single, ByVal Tiempos() As DateTime, ByVal MIndex As Short, ByVal Tipo As MTQService.VarTipo, ByVal VarIndex As Short, ByVal VarSubIndex As Short, ByVal Desde As DateTime, ByVal Hasta As DateTime) Handles m_MTQService.OnVariableList
        RaiseEvent OnVariableList(Me, Valores, Tiempos, MIndex, Tipo, VarIndex, VarSubIndex, Desde, Hasta)
    End Sub

    ''' <summary>
    ''' Requests one chunk of a machine's image, of length Len starting at Offset; the reply comes
    ''' back through OnGetImagen with its offset.
    ''' </summary>
    Public Sub GetImage(ByVal Id As Integer, ByVal M As Maquina, ByVal Offset As Integer, ByVal Len As Integer)
        m_MTQService.GetImagen(Id, MTQService.ImgFuente.Maquina, CShort(M.Indice), Offset, Len)
    End Sub

    Public Sub GetImage(ByVal Id As Integer, ByVal G As GrupoDeMaquinas, ByVal Offset As Integer, ByVal Len As Integer)
        m_MTQService.GetImagen(Id, MTQService.ImgFuente.GrupoDeMaquinas, CShort(G.Indice), Offset, Len)
    End Sub

    Public Sub GetAlarmas(ByVal Id As Integer, ByVal Tipo As MTQService.AlrTipo, ByVal Maquina As String, ByVal Reconocida As MTQService.AlrRec, ByVal Desde As DateTime, ByVal Hasta As DateTime, ByVal CantRegistros As Integer)
        m_MTQService.GetAlarmas(Id, Tipo, Maquina, Reconocida, Desde, Hasta, CantRegistros)
    End Sub

    Public Sub AckAlarmaInstrumento(ByVal Id As Integer, ByVal Fecha As DateTime, ByVal Instrumento As String, ByVal EntId As Integer, ByVal Sensor As String, ByVal Tipo As RegAlarmaInstrumento.ETipoAlrIst, ByVal Estado As RegAlarmaInstrumento.EEstadoAlrIst, ByVal Comentarios As String)
        ' Signs the acknowledgement with UsrConPermiso and PswConPermiso, not with the login
        ' account, so those must be set first. The same holds for AckAlarmaMaquina, SetEventoNuevo
        ' and SetEventoUpdate.
        m_MTQService.AckAlarmaInstrumento(Id, UsrConPermiso, PswConPermiso, Fecha, Instrumento, EntId, Sensor, Tipo, Estado, Comentarios)
    End Sub

    Public Sub AckAlarmaMaquina(ByVal Id As Integer, ByVal Fecha As System.DateTime, ByVal Maquina As String, ByVal VarId As Integer, ByVal Variable As String, ByVal Tipo As RegAlarmaMaquina.ETipoAlrMaq, ByVal Estado As RegAlarmaMaquina.EEstadoAlrMaq, ByVal Comentarios As String)
        m_MTQService.AckAlarmaMaquina(Id, UsrConPermiso, PswConPermiso, Fecha, Maquina, VarId, Variable, Tipo, Estado, Comentarios)
    End Sub

    Public Sub GetPermisos(ByVal Id As Integer, ByVal UserName As String, ByVal PassWord As String)
        m_MTQService.GetUsrPermiso(Id, UserName, PassWord)
    End Sub

    ''' <summary>
    ''' Unlike the acknowledgements, takes its credentials from the caller; the result arrives
    ''' through OnSetAlarmas.
    ''' </summary>
    Public Sub SetAlarmas(ByVal Id As Integer, ByVal UserName As String, ByVal PassWord As String, ByVal M As Maquina, ByVal Tipo As MTQService.VarTipo, ByVal VarIndex As Integer, ByVal AlrCgfs As ColeccionAlrConfig)
        m_MTQService.SetAlarmas(Id, UserName, PassWord, CShort(M.Indice), Tipo, CShort(VarIndex), AlrCgfs)
    End Sub

    Public Sub GetEventos(ByVal Id As Integer, ByVal Tipo As RegEvento.EvtTipo, ByVal M As Maquina, ByVal Desde As DateTime, ByVal Hasta As DateTime, ByVal CantRegistros As Integer)
        m_MTQService.GetEventos(Id, CShort(M.Indice), Tipo, Desde, Hasta, CantRegistros)
    End Sub

    Public Sub GetEventoDesc(ByVal Id As Integer, ByVal Tipo As RegEvento.EvtTipo, ByVal M As Maquina, ByVal Fecha As DateTime)
        m_MTQService.GetEventoDesc(Id, CShort(M.Indice), Fecha)
    End Sub

    Public Sub SetEventoNuevo(ByVal Id As Integer, ByVal M As Maquina, ByVal Tipo As RegEvento.EvtTipo, ByVal Titulo As String, ByVal Descripcion As String)
        m_MTQService.SetEventoNuevo(Id, UsrConPermiso, PswConPermiso, CShort(M.Indice), Tipo, Titulo, Descripcion)
    End Sub

    Public Sub SetEventoUpdate(ByVal Id As Integer, ByVal M As Maquina, ByVal Fecha As DateTime, ByVal Tipo As RegEvento.EvtTipo, ByVal Titulo As String, ByVal Descripcion As String)
        m_MTQService.SetEventoUpdate(Id, UsrConPermiso, PswConPermiso, CShort(M.Indice), Fecha, Tipo, Titulo, Descripcion)
    End Sub

    Public Sub GetVariableList(ByVal MIndex As Short, ByVal Tipo As MTQService.VarTipo, ByVal VarIndex As Short, ByVal VarSubIndex As Short, ByVal Desde As System.DateTime, ByVal Hasta As System.DateTime, ByVal MaxRegistros As Integer)
        m_MTQService.GetVariableList(MIndex, Tipo, VarIndex, VarSubIndex, Desde, Hasta, MaxRegistros)
    End Sub

    ''' <summary>
    ''' Keeps machine alarms whose machine is among the followed ones (names compared
    ''' case-insensitively) and every instrument alarm. Any other alarm type is dropped. The input
    ''' order is kept.
    ''' </summary>
    Public Function FiltrarAlarmas(ByVal Alarmas As ColeccionDeAlarmas) As ColeccionDeAlarmas
        Dim C As New ColeccionDeAlarmas
        Dim R As RegAlarma
        For Each R In Alarmas
            If TypeOf R Is RegAlarmaMaquina Then
                If CheckNombreDeMaquina(CType(R, RegAlarmaMaquina).Maquina) = True Then
                    C.Add(R)
                End If
            ElseIf TypeOf R Is RegAlarmaInstrumento Then
                C.Add(R)
            End If
        Next

        Return C
    End Function

    ''' <summary>
    ''' Scans the current Maquinas list, so the outcome changes whenever IniciarMaquinas picks a
    ''' different set.
    ''' </summary>
    Private Function CheckNombreDeMaquina(ByVal Nombre As String) As Boolean
        Dim M As Maquina
        For Each M In Maquinas
            If String.Compare(Nombre, M.Nombre, True) = 0 Then Return True
        Next

        Return False
    End Function

    ' c( Set Get
    Public ReadOnly Property Usuario() As String
        Get
            Return m_Servidor.Usuario
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return m_Servidor.Password
        End Get
    End Property

    Public Property UsrConPermiso() As String
        Get
            Return m_UsrConPermiso
        End Get
        Set(ByVal Value As String)
            m_UsrConPermiso = Value
        End Set
    End Property

    Public Property PswConPermiso() As String
        Get
            Return m_PswConPermiso
        End Get
        Set(ByVal Value As String)
            m_PswConPermiso = Value
        End Set
    End Property

    Public ReadOnly Property Nombre() As String
        Get
            Return m_Servidor.Nombre
        End Get
    End Property

    Public ReadOnly Property Maquinas() As ColeccionDeMaquinas
        Get
            Return m_Maquinas
        End Get
    End Property
    Public ReadOnly Property GrupoDeMaquinas() As ColeccionDeGrupoDeMaquinas
        Get
            Return m_GrupoDeMaquinas
        End Get
    End Property

    Public ReadOnly Property CxStatus() As EstadoDeConexion
        Get
            Return m_CxStatus
        End Get
    End Property

    Public ReadOnly Property Permisos() As MTQService.UserPermisos
        Get
            Return m_UsrPermisos
        End Get
    End Property

    Public ReadOnly Property LoggInResult() As MTQService.LIResultado
        Get
            Return m_LoggInResult
        End Get
    End Property

    Public ReadOnly Property ValidServerTime() As Boolean
        Get
            Return m_ValidServerTime
        End Get
    End Property

    Public ReadOnly Property ServerTime() As DateTime
        Get
            Return m_ServerTime
        End Get
    End Property

    Public ReadOnly Property AlarmaStatus() As Boolean
        Get
            Return m_AlarmaStatus
        End Get
    End Property

    ''' <summary>
    ''' Shared by all instances: one panel setting turns the alarm poll of every server on or off
    ''' together.
    ''' </summary>
    Public Shared Property PanelDeAlarmasEnable() As Boolean
        Get
            Return m_PanelDeAlarmasEnable
        End Get
        Set(ByVal Value As Boolean)
            m_PanelDeAlarmasEnable = Value
        End Set
    End Property
    ' )

    Private Shared m_PanelDeAlarmasEnable As Boolean = False
End Class
