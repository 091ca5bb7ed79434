' Hosts the process entry point and the main window's lifetime, reading the command line, UI
' language and stored settings, then building one MTQServidor per configured server and routing
' its worker-thread events onto the UI thread. The /Install and /AdmInstall switches add a
' firewall rule, and Install relaunches the executable elevated with /AdmInstall when the first
' attempt fails. Once the form loads, Conectar wires the servers and starts TimerCx, whose ticks
' drive every connection and the alarm engines. Navigation moves among four panels (servers,
' plant, group, machine), tracked by the single m_PanelVisible field, and skips any level that
' holds only one item. Full-screen and close-lock modes are enforced through WndProc, CreateParams
' and the Closing event.
Imports System.Runtime.InteropServices.Marshal
Imports DalnolixIO.Characteristic
Imports DalnolixFileCfg.FilesOps
Imports Dalnolix.MTQOnLine
Imports Dalnolix.MTQOnLine.Service
Imports Dalnolix.MTQOnLine.Entity
Imports MTQCliente.CPI

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "FirewallConfig"

    ''' <summary>
    ''' Reports a failed firewall setup in a message box owned by the main window if FindWindow
    ''' finds one by title; ErrSubCode is added in parentheses only when it is positive, e.g. (1200,
    ''' 5) gives "Codigo de error: 1200 (5)".
    ''' </summary>
    Private Shared Sub ShowFwMsg(ByVal ErrCode As Integer, Optional ByVal ErrSubCode As Integer = 0)
        ' Visual styles are enabled in a Try because this can run from the /Install paths, outside
        ' the normal form startup.
        Try
            Application.EnableVisualStyles()
        Catch ex As System.Exception
        End Try

        Dim w As Integer = FindWindow(Nothing, AppTitle)
        Dim msg As String = "No se pudo configurar el firewall adecuadamente" + vbCrLf + vbCrLf + _
                            "Codigo de error: " + ErrCode.ToString
        If ErrSubCode > 0 Then
            msg += " (" + ErrSubCode.ToString + ")"
        End If
        MessageBox(w, msg, AppTitle, 48)
    End Sub

    ''' <summary>
    ''' Returns 0 on every path, so a failure is reported only through ShowFwMsg and never through
    ''' the process exit code.
    ''' </summary>
    Private Shared Function Install() As Integer
        If FirewallService.AddApp(RuleName, RuleDesc, Application.ExecutablePath) Then
            Return 0
        End If

        ' The elevated relaunch is tried only when the OS major version is 6 or higher; older
        ' systems get error 1000 straight away.
        If Environment.OSVersion.Version.Major >= 6 Then
            Dim ExitCode As Integer
            ' Relaunches this same executable through the "runas" verb with /AdmInstall, so the
            ' rule is added by the elevated copy whose Main dispatches to AdmInstall.
            Dim info As New SHELLEXECUTEINFO()
            info.hwnd = FindWindow(Nothing, AppTitle)
            info.cbSize = SizeOf(info)
            info.lpVerb = "runas"
            info.lpFile = Application.ExecutablePath
            info.lpParameters = "/AdmInstall"
            info.nShow = 5
            info.fMask = 64
            If ShellExecuteEx(info) Then
                ' Waits with no timeout for the elevated copy to end; the code relies on
                ' ShellExecuteEx having returned its process handle in hProcess, which it waits on
                ' and then closes.
                WaitForSingleObject(info.hProcess, -1)
                If GetExitCodeProcess(info.hProcess, ExitCode) Then
                    CloseHandle(info.hProcess)
                    ' A nonzero exit code comes from the elevated AdmInstall, so a failed AddApp
                    ' there shows up here as error 2000.
                    If ExitCode <> 0 Then
                        ShowFwMsg(ExitCode, 0)
                    End If
                Else
                    CloseHandle(info.hProcess)
                    ' Error 1200 means the child ran but its exit code could not be read; the
                    ' handle is closed in both branches before the message.
                    ShowFwMsg(1200, GetLastError())
                End If
            Else
                ' Error 1100 means the elevated launch itself failed, for instance when the user
                ' turns down elevation, with the Win32 error as sub-code.
                ShowFwMsg(1100, GetLastError())
            End If
        Else
            ShowFwMsg(1000, 0)
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Runs inside the elevated child; its return value becomes that process's exit code, which the
    ''' parent Install reads.
    ''' </summary>
    Private Shared Function AdmInstall() As Integer
        If FirewallService.AddApp(RuleName, RuleDesc, Application.ExecutablePath) Then
            Return 0
        End If
        Return 2000
    End Function

#End Region

#Region "Inicializacion y Fin"

    'Punto de entrada del proceso
    '
    '-----------------------------------------------------------------------------------------
    <STAThread()> _
    Public Shared Function Main(ByVal Args As String()) As Integer
        ' The switches are tested in order and each requires the switch to be the only argument,
        ' so any other command line falls through to the normal window.
        If CmdArgsCheck(Args, "/Install") Then
            Return Install()
        End If

        If CmdArgsCheck(Args, "/AdmInstall") Then
            Return AdmInstall()
        End If

        ' /Config opens only the settings form; FormMain and its server connections are never
        ' created in that case.
        If CmdArgsCheck(Args, "/Config") Then
            AplicarIdioma()
            Application.Run(New FormConfig)
            Return 0
        Else
            AplicarIdioma()
            ' With /Default, m_CloseLock and m_FullScreen are not read from configuration, so no
            ' kiosk behaviour is applied.
            m_Default = CmdArgsCheck(Args, "/Default")
            If Not m_Default Then
                ' These are read before FormMain is constructed because CreateParams reads
                ' m_CloseLock when the window handle is created.
                m_CloseLock = ConfigService.GetCloseLock
                m_FullScreen = ConfigService.GetTopMost
            End If
            ' Any exception escaping the message loop is swallowed and the process still exits
            ' with 0.
            Try
                Application.Run(New FormMain)
            Catch ex As System.Exception
            End Try
        End If
        Return 0
    End Function

    'Comprueba si los argumentos de la aplicacion son los especificados
    'en Cmd
    '
    '-----------------------------------------------------------------------------------------
    Private Shared Function CmdArgsCheck(ByVal Args As String(), ByVal Cmd As String) As Boolean
        ' Matches only when there is exactly one argument equal to Cmd ignoring case, e.g.
        ' {"/install"} matches "/Install", while {"/Install", "x"} and an empty array both return
        ' False.
        If Args Is Nothing Then
            Return False
        End If

        If Args.Length <> 1 Then
            Return False
        End If

        If String.Compare(Args(0), Cmd, True) <> 0 Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Called before any form is constructed so the forms' localized resources load in the chosen
    ''' UI culture.
    ''' </summary>
    Private Shared Sub AplicarIdioma()
        Try
            Dim RegKey As Microsoft.Win32.RegistryKey
            Dim Value As String

            ' If the key is missing OpenSubKey returns Nothing and RegKey.GetValue throws, which
            ' the Catch turns into keeping the system culture.
            RegKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\MAINTraq RealTime\Idioma")
            Using RegKey
                Value = RegKey.GetValue("Idioma")
            End Using
            ' Only "Eng", "Prt" and "Esp" change the culture; any other value, or a missing one,
            ' leaves the thread's current UI culture as it is.
            If Value = "Eng" Then
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
                Exit Sub
            End If
            If Value = "Prt" Then
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("pt")
                Exit Sub
            End If
            If Value = "Esp" Then
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("es")
                Exit Sub
            End If
        Catch ex As System.Exception
            'El lenguaje no esta especificado por lo tanto lo determina el sistema
        End Try
    End Sub

    'Acciones necesarias cuando la ventana es cargada
    '-----------------------------------------------------------------------------------------
    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Configuration must be loaded before the server check below, because ConfiguracionIniciar
        ' sets m_ServerConfigLock.
        PrefService.Load()
        ConfiguracionIniciar()
        AlarmaSonoraInit()

        ' On a first run with no servers and no config lock, the main window is shown and
        ' activated behind a modal server dialog, so Conectar below already sees whatever servers
        ' the user entered.
        If Not m_ServerConfigLock AndAlso ServidorService.Servidores.Count = 0 Then
            Activate()
            Show()
            Dim FConfig As New FormServidoresConfigurar
            TopMostService.SetTopMost(FConfig)
            FConfig.ShowDialog()
        End If

        ' Builds the server objects and starts TimerCx, which performs the actual connection
        ' attempts on each tick.
        Conectar()
    End Sub

    'Acciones necesarias cuando la ventana este siendo cerrada
    '-----------------------------------------------------------------------------------------
    Private Sub FormMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' With the close lock on, every close request is cancelled, so the window stays open.
        e.Cancel = m_CloseLock
    End Sub

    'Acciones necesarias cuando la ventana es cerrada
    '-----------------------------------------------------------------------------------------
    Private Sub FormMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Connections are torn down first so no server event is marshalled to a form that is
        ' closing.
        Desconectar()
        AlarmaSonoraEnd()
        ' Zoom levels are saved only when the form ran with stored configuration and zoom was not
        ' locked, so /Default sessions and locked sessions never overwrite the saved values.
        If Not m_Default And Not m_ZoomLock Then
            ViewService.SetZoomServidores(PanelServidores.ZoomGet)
            ViewService.SetZoomPlanta(PanelPlanta.ZoomGet)
            ViewService.SetZoomGrupo(PanelGrupo.ZoomGet)
            ViewService.SetZoomMaquina(PanelMaquina.ZoomGet)
        End If
    End Sub

#End Region

#Region "Configuracion"

    'Carga la configuracion de la aplicacion para utilizar durante
    'la ejecucion del programa
    '
    '-----------------------------------------------------------------------------------------
    Private Sub ConfiguracionIniciar()
        ' In /Default mode nothing below runs, so panels keep their initial zoom, full screen and
        ' locks stay off and no alarm panel is configured.
        If Not m_Default Then
            m_AlarmaBeepEnable = ConfigService.GetAlrBeepEnable
            m_AlarmaSoundEnable = ConfigService.GetAlrSoundEnable
            m_AlarmaSilenciarTime = ConfigService.GetAlrSilenciar
            m_TrendInitial = ConfigService.GetTrendInitialScreen
            m_TrendVar = ConfigService.GetTrendVarSelectEnable
            m_TrendTime = ConfigService.GetTrendTime
            PanelServidores.ZoomSet(ViewService.GetZoomServidores)
            PanelPlanta.ZoomSet(ViewService.GetZoomPlanta)
            PanelGrupo.ZoomSet(ViewService.GetZoomGrupo)
            PanelMaquina.ZoomSet(ViewService.GetZoomMaquina)

            ' m_ServerConfigLock hides the server toolbar here and also suppresses the first-run
            ' server dialog in FormMain_Load.
            m_ServerConfigLock = ConfigService.GetServerConfigLock()
            m_ZoomLock = ConfigService.GetZoomLock()

            TB_Servidores.Visible = Not m_ServerConfigLock
            ' m_FullScreen was set in Main; it drives TopMostService and the message filtering in
            ' WndProc.
            TopMostService.TopMostEnable = m_FullScreen
            If m_FullScreen Then
                MinimizeBox = False
                MaximizeBox = False
                ' The border change is made while the window is Normal; the window is then
                ' maximized and its bounds forced to cover the whole primary screen.
                WindowState = FormWindowState.Normal
                If m_CloseLock Then
                    FormBorderStyle = Windows.Forms.FormBorderStyle.None
                End If
                WindowState = FormWindowState.Maximized
                Bounds = Screen.PrimaryScreen().Bounds
                TopMostService.SetTopMost(Me)
            End If

            If m_ZoomLock Then
                PanelServidores.ZoomLock()
                PanelPlanta.ZoomLock()
                PanelGrupo.ZoomLock()
                PanelMaquina.ZoomLock()
            End If

            ' Picks which view toolbar button starts pushed; PanelMaquina.ShowTrends is set to the
            ' same flag so button and panel agree.
            If m_TrendInitial Then
                TBB_Tendencias.Pushed = True
            Else
                TBB_Maquinas.Pushed = True
            End If
            PanelMaquina.ShowTrends = m_TrendInitial
            PanelMaquina.TrendVarSelectEnabled = m_TrendVar

            If ConfigService.GetPanelAlarmasVisible Then
                MTQServidor.PanelDeAlarmasEnable = True
                P_Alarmas.Visible = True
                ' Height fits the configured number of alarm rows plus the header, e.g. 5 rows of
                ' 17 pixels with a 20-pixel header gives 5 * 17 + 20 = 105.
                P_Alarmas.Height = ConfigService.GetCantidadAlarmas * LV_Alarmas.ItemHeight + LV_Alarmas.AltoEncabezado
                PanelAlarmasActualizarAnchoColumnas()
            End If

            ' recupero los flags de las unidades
            Unidades.UndAclIdx = ConfigService.GetUnidadAceleracion
            ' Each unit index is copied from configuration into Unidades.
            Unidades.UndVelIdx = ConfigService.GetUnidadVelocidad
            Unidades.UndEnvIdx = ConfigService.GetUnidadEnvolvente
            Unidades.UndDesIdx = ConfigService.GetUnidadDesplazamiento
            Unidades.UndPosIdx = ConfigService.GetUnidadPosicion
        End If
    End Sub

#End Region

#Region "Servidores"

#Region "Conexion"

    'Establece la conexion con los servidores de acuerdo a la configuración
    '
    '-----------------------------------------------------------------------------------------
    Private Sub Conectar()
        Dim MTQS As MTQServidor
        ' Clearing here drops server objects left from a previous Conectar, so Desconectar must
        ' already have run on them.
        m_MTQServidores.Clear()

        For Each S As Servidor In ServidorService.Servidores
            MTQS = New MTQServidor(S)
            AddHandler MTQS.OnLoadFinish, AddressOf MTQS_OnLoadFinish
            AddHandler MTQS.OnActualizar, AddressOf MTQS_OnActualizar
            AddHandler MTQS.OnGetImagen, AddressOf MTQS_OnGetImagen
            AddHandler MTQS.OnUsrPermisos, AddressOf MTQS_OnUsrPermisos
            AddHandler MTQS.OnSetAlarmas, AddressOf MTQS_OnSetAlarmas
            AddHandler MTQS.OnAlarmasList, AddressOf MTQS_OnAlarmasList
            AddHandler MTQS.OnAckAlarma, AddressOf MTQS_OnAckAlarma
            AddHandler MTQS.OnHistorialEventos, AddressOf MTQS_OnHistorialEventos
            AddHandler MTQS.OnEventoDesc, AddressOf MTQS_OnEventoDesc
            AddHandler MTQS.OnEventoNuevo, AddressOf MTQS_OnEventoNuevo
            AddHandler MTQS.OnEventoUpdate, AddressOf MTQS_OnEventoUpdate

            ' Each server gets the configured trend time before it is added and before the timer
            ' starts driving it.
            MTQS.TrendTime = m_TrendTime
            m_MTQServidores.Add(MTQS)
        Next S

        ' The alarm panel and sound state are reset before the server panel is started and shown.
        PanelAlarmasIniciar()
        AlarmaSonoraSetSts(False)

        PanelServidores.Iniciar(m_MTQServidores)
        ShowServidores()

        TimerCx.Start()
    End Sub

    'Corta la conexcion con los servidores
    '
    '-----------------------------------------------------------------------------------------
    Private Sub Desconectar()
        ' The timer is stopped first so no tick drives a server while it is being disconnected.
        TimerCx.Stop()

        ' Removes exactly the handlers added in Conectar; the list itself is left for the next
        ' Conectar to clear.
        For Each MTQS As MTQServidor In m_MTQServidores
            RemoveHandler MTQS.OnLoadFinish, AddressOf MTQS_OnLoadFinish
            RemoveHandler MTQS.OnActualizar, AddressOf MTQS_OnActualizar
            RemoveHandler MTQS.OnGetImagen, AddressOf MTQS_OnGetImagen
            RemoveHandler MTQS.OnUsrPermisos, AddressOf MTQS_OnUsrPermisos
            RemoveHandler MTQS.OnSetAlarmas, AddressOf MTQS_OnSetAlarmas
            RemoveHandler MTQS.OnAlarmasList, AddressOf MTQS_OnAlarmasList
            RemoveHandler MTQS.OnAckAlarma, AddressOf MTQS_OnAckAlarma
            RemoveHandler MTQS.OnHistorialEventos, AddressOf MTQS_OnHistorialEventos
            RemoveHandler MTQS.OnEventoDesc, AddressOf MTQS_OnEventoDesc
            RemoveHandler MTQS.OnEventoNuevo, AddressOf MTQS_OnEventoNuevo
            RemoveHandler MTQS.OnEventoUpdate, AddressOf MTQS_OnEventoUpdate

            MTQS.Desconexion()
        Next MTQS
    End Sub

    'Establece la conexion con los servidores
    '
    '-----------------------------------------------------------------------------------------
    Private Sub MotorDeConexion()
        ' Called on every TimerCx tick; each server object advances its own connection work.
        For Each MTQS As MTQServidor In m_MTQServidores
            MTQS.MotorDeConexion()
        Next MTQS
    End Sub

    'Reinicia la conexion con los servidores
    '
    '-----------------------------------------------------------------------------------------
    Private Sub ServidoresIniciar()
        ' Order matters: the old servers must lose their handlers and disconnect before Conectar
        ' clears the list and builds new ones.
        Desconectar()
        Conectar()
    End Sub

#End Region

#Region "Callback de MTQService"

    'Recepcion de evento OnLoadFinish en el Thread de produccion
    '
    '-----------------------------------------------------------------------------------------
    Private Sub MTQS_OnLoadFinish(ByVal Sender As MTQServidor)
        ' Invoke runs the handler synchronously on the UI thread; exceptions are swallowed, for
        ' example when the form's handle is gone during shutdown.
        Try
            Invoke(New DOnLoadFinish(AddressOf MTQService_OnLoadFinish), New Object() {Sender})
        Catch ex As Exception
        End Try
    End Sub

    'Recepcion de evento OnLoadFinish en el Thread principal
    '
    '-----------------------------------------------------------------------------------------
    Private Sub MTQService_OnLoadFinish(ByVal Sender As MTQServidor)
        ' Runs on the UI thread once a server finishes loading, starting its update cycle.
        Sender.ActualizarInit()
    End Sub

#End Region

#Region "Timer"

    'Llamada cada [TimerCx]
    '-----------------------------------------------------------------------------------------
    Private Sub TimerCx_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCx.Tick
        ' Each tick drives the connections, then the alarm sound and AlarmaRecMotor, and refreshes
        ' the clock as HH:mm:ss.
        MotorDeConexion()
        AlarmaSonoraMotor()
        AlarmaRecMotor()
        SBP_Reloj.Text = Now.ToString("HH:mm:ss")
    End Sub

#End Region

#Region "TB_Servidores"

    'Ejecuta las acciones necesarias cuando algun boton de TBB_Servidores
    'es apretado
    '
    '-----------------------------------------------------------------------------------------
    Private Sub TB_Servidores_ButtonClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TB_Servidores.ButtonClick
        ' Even when the button is visible, nothing opens if m_ServerConfigLock is set, and
        ' connections are rebuilt only when the dialog returns OK.
        If e.Button Is TBB_Servidores Then
            If Not m_ServerConfigLock Then
                Dim FConfig As New FormServidoresConfigurar
                TopMostService.SetTopMost(FConfig)
                If FConfig.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ServidoresIniciar()
                End If
            End If
        End If
    End Sub

#End Region

#Region "WndProc"

    'Ejecuta las acciones de WndProc
    '
    '-----------------------------------------------------------------------------------------
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Filtering applies only in full-screen mode; a filtered message returns before
        ' MyBase.WndProc, so Windows never acts on it.
        If m_FullScreen Then
            Select Case m.Msg
                Case WM_SYSCOMMAND
                    If m.WParam.ToInt32() = SC_MINIMIZE Then
                        Exit Sub
                    End If

                    If m.WParam.ToInt32() = SC_MAXIMIZE Then
                        Exit Sub
                    End If

                    If m.WParam.ToInt32() = SC_RESTORE Then
                        Exit Sub
                    End If

                    If m.WParam.ToInt32() = SC_RESTORE2 Then
                        Exit Sub
                    End If

                    ' Masking WParam makes move commands carrying extra low bits match SC_MOVE as
                    ' well.
                    If (m.WParam.ToInt32() And SC_MOVE_MASK) = SC_MOVE Then
                        Exit Sub
                    End If

                Case WM_INITMENUPOPUP
                    ' A nonzero high word of LParam marks the window menu, whose move and size
                    ' items are changed through EnableMenuItem.
                    If (m.LParam.ToInt32() >> 16) <> 0 Then
                        EnableMenuItem(m.WParam.ToInt32(), SC_MOVE, 3)
                        EnableMenuItem(m.WParam.ToInt32(), SC_SIZE, 3)
                    End If

                Case WM_NCLBUTTONDOWN
                    ' Swallowing a left click on the caption stops the window from being dragged.
                    If m.WParam.ToInt32() = HTCAPTION Then
                        Exit Sub
                    End If
            End Select
        End If

        MyBase.WndProc(m)
    End Sub

#Region "CreateParams"

    'Crea los parametros para la creacion de la ventana en el sistema
    '
    '-----------------------------------------------------------------------------------------
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' Read when the window handle is created, which is why m_CloseLock has to be set in
            ' Main before FormMain is constructed.
            Dim tmp As CreateParams = MyBase.CreateParams
            If m_CloseLock Then
                'disable close
                tmp.ClassStyle = tmp.ClassStyle Or CS_NOCLOSE
            End If
            Return tmp
        End Get
    End Property

#End Region

#End Region

#End Region

#Region "Navegacion"

#Region "Paneles"

    'Propiedades que dan información sobre que panel esta visible teniendo
    'en cuenta que solo uno puede estar visible a la vez
    '
    '-----------------------------------------------------------------------------------------
    Private ReadOnly Property PanelServidoresVisible() As Boolean
        Get
            ' All four properties compare the single field m_PanelVisible, so at most one of them
            ' is true at a time.
            Return m_PanelVisible = EPanelVisible.Servidores
        End Get
    End Property
    Private ReadOnly Property PanelPlantaVisible() As Boolean
        Get
            Return m_PanelVisible = EPanelVisible.Planta
        End Get
    End Property
    Private ReadOnly Property PanelGrupoVisible() As Boolean
        Get
            Return m_PanelVisible = EPanelVisible.Grupo
        End Get
    End Property
    Private ReadOnly Property PanelMaquinaVisible() As Boolean
        Get
            Return m_PanelVisible = EPanelVisible.Maquina
        End Get
    End Property

#End Region

#Region "Botones de Navegacion"

    'Ejecuta las acciones apropiadas al seleccionar un servidor
    '
    '-----------------------------------------------------------------------------------------
    Private Sub PanelServidores_OnServidorSelected(ByVal S As MTQServidor) Handles PanelServidores.OnServidorSelected
        ' A connected server opens its plant view; otherwise the stored login result chooses a
        ' localized error message, and a result not listed here shows nothing.
        If S.CxStatus = MTQServidor.EstadoDeConexion.Conectado Then
            ShowPlanta(S, True)
        Else
            Select Case S.LoggInResult
                Case MTQService.LIResultado.TimeOut
                    ' Activating first brings the main window forward so the message box is not
                    ' hidden.
                    Activate()
                    MsgService.ShowMsg("ComunicacionServidor1A", vbCrLf, "ComunicacionServidor1B", vbCritical)
                Case MTQService.LIResultado.BaseDeDatosInvalida
                    Activate()
                    MsgService.ShowMsg("ComunicacionServidor2", vbCritical)
                Case MTQService.LIResultado.NoPuedeConectar
                    Activate()
                    MsgService.ShowMsg("ComunicacionHostA", vbCrLf, "ComunicacionHostB", vbCritical)
                Case MTQService.LIResultado.NoPuedeEnviarRecibirDatos
                    Activate()
                    MsgService.ShowMsg("ComunicacionEnvioRecepcionA", vbCrLf, "ComunicacionEnvioRecepcionB", vbCritical)
                Case MTQService.LIResultado.UsuarioInvalido
                    Activate()
                    MsgService.ShowMsg("UsuarioInvalido", vbCritical)
                Case MTQService.LIResultado.ConnectionLost
                    Activate()
                    MsgService.ShowMsg("ComunicacionCortada", vbCritical)
            End Select
        End If
    End Sub

    'Ejecuta las acciones apropiadas al seleccionar un grupo
    '
    '-----------------------------------------------------------------------------------------
    Private Sub PanelPlanta_OnGrupoSelected(ByVal S As MTQServidor, ByVal G As GrupoDeMaquinas) Handles PanelPlanta.OnGrupoSelected
        ' Avanzando = True, so a group with a single machine opens that machine directly.
        ShowGrupo(S, G, True)
    End Sub

    'Recepcion del evento OnMaquinaSeleccionada
    '
    '-----------------------------------------------------------------------------------------
    Private Sub PanelGrupo_OnMaquinaSeleccionada(ByVal S As MTQServidor, ByVal G As GrupoDeMaquinas, ByVal M As Maquina) Handles PanelGrupo.OnMaquinaSeleccionada
        ShowMaquina(S, G, M)
    End Sub

    'Recepcion de Evento control TB_Navegador
    '
    '-----------------------------------------------------------------------------------------
    Private Sub TB_Navegador_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TB_Navegacion.ButtonClick
        ' TBB_Atras steps back one level through ShowBack, and TBB_Inicio returns to the server
        ' list, which may itself jump forward when only one server is configured.
        If e.Button Is TBB_Atras Then
            ShowBack()
        ElseIf e.Button Is TBB_Inicio Then
            ShowServidores()
        End If
    End Sub

#End Region

#Region "Visibilidad de Panel"

    'Establece y activa el Panel a mostrar
    '
    '-----------------------------------------------------------------------------------------
    Private Sub ShowServidores()
        ' With exactly one server whose machines are loaded, the server list is skipped and its
        ' plant is shown instead.
        If m_MTQServidores.Count = 1 Then
            Dim MTQS As MTQServidor = m_MTQServidores(0)
            If MTQS.Maquinas IsNot Nothing Then
                ShowPlanta(MTQS, True)
                Exit Sub
            End If
        End If

        ' Layout is suspended while panels are swapped so the form is laid out once in
        ' ResumeLayout.
        SuspendLayout()

        m_PanelVisible = EPanelVisible.Servidores
        PanelServidores.ActualizarEstado()
        PanelServidores.Show()
        PanelServidores.Focus()
        PanelPlanta.Hide()
        PanelGrupo.Hide()
        PanelMaquina.Hide()
        TB_Maquina.Hide()
        ' The server list is the root: the path label is emptied and Back disabled.
        L_Navegacion.Text = ""
        TBB_Atras.Enabled = False

        ResumeLayout()
    End Sub

    'Establece y activa el Panel a mostrar
    '
    '-----------------------------------------------------------------------------------------
    Private Sub ShowPlanta(ByVal S As MTQServidor, ByVal Avanzando As Boolean)
        'Si la coleccion tiene uno solo, en lugar de mostrar el panel mostramos el del grupo
        If S.GrupoDeMaquinas.Count = 1 Then
            If Avanzando Then
                ShowGrupo(S, S.GrupoDeMaquinas(0), True)
            Else
                ShowServidores()
            End If
            Exit Sub
        End If

        SuspendLayout()

        m_PanelVisible = EPanelVisible.Planta
        ' The panel is started with S before its state is refreshed and shown, so ActualizarEstado
        ' works on this server's data.
        PanelPlanta.Iniciar(S)
        PanelServidores.Hide()
        PanelPlanta.ActualizarEstado()
        PanelPlanta.Show()
        PanelPlanta.Focus()
        PanelGrupo.Hide()
        PanelMaquina.Hide()
        TB_Maquina.Hide()

        L_Navegacion.Text = PanelPlanta.Path
        TBB_Atras.Enabled = True

        ResumeLayout()
    End Sub

    'Establece y activa el Panel a mostrar
    '
    '-----------------------------------------------------------------------------------------
    Private Sub ShowGrupo(ByVal S As MTQServidor, ByVal G As GrupoDeMaquinas, ByVal Avanzando As Boolean)
        'Si G tiene una maquina solo, mostramos el panel de la maquina
        If G.Maquinas.Count = 1 Then
            If Avanzando Then
                ShowMaquina(S, G, G.Maquinas(0))
            Else
                ShowPlanta(S, False)
            End If
            Exit Sub
        End If

        SuspendLayout()

        m_PanelVisible = EPanelVisible.Grupo
        PanelGrupo.Iniciar(S, G)
        PanelServidores.Hide()
        PanelPlanta.Hide()
        PanelGrupo.ActualizarEstado()
        PanelGrupo.Show()
        PanelGrupo.Focus()
        PanelMaquina.Hide()
        TB_Maquina.Hide()

        L_Navegacion.Text = PanelGrupo.Path
        TBB_Atras.Enabled = True

        ResumeLayout()
    End Sub

    'Establece y activa el Panel a mostrar
    '
    '-----------------------------------------------------------------------------------------
    Private Sub ShowMaquina(ByVal S As MTQServidor, ByVal G As GrupoDeMaquinas, ByVal M As Maquina)
        ' The trend collection is fetched from the server before layout is suspended and is handed
        ' to the machine panel with S, G and M.
        Dim TC As PanelTendencias.ColeccionDeTrendItems = S.TendenciasGet(M)

        SuspendLayout()

        ' Any error while switching panels is shown to the user, and layout is resumed and
        ' PanelMaquina.Init called in every case.
        Try
            m_PanelVisible = EPanelVisible.Maquina
            PanelMaquina.SetMaquina(S, G, M, TC)
            PanelMaquina.Show()
            PanelMaquina.ActualizarEstado()
            PanelServidores.Hide()
            PanelPlanta.Hide()
            PanelGrupo.Hide()
            ' The machine toolbar is shown only with the machine panel; every other Show method
            ' hides it.
            TB_Maquina.Show()

            L_Navegacion.Text = PanelMaquina.Path
            TBB_Atras.Enabled = True
        Catch ex As Exception
            MsgBox(ex)
        End Try

        ResumeLayout()
        PanelMaquina.Init()
    End Sub

    'Ejecuta las acciones de retroceso al presionar el Boton TBB_Atras
    '
    '-----------------------------------------------------------------------------------------
    Private Sub ShowBack()
        ' Each level returns to its parent using the server and group stored in the visible panel;
        ' with the server list visible nothing happens.
        If PanelPlantaVisible Then
            ShowServidores()
        ElseIf PanelGrupoVisible Then
            ShowPlanta(PanelGrupo.Servidor, False)
        ElseIf PanelMaquinaVisible Then
            ShowGrupo(PanelMaquina.Servidor, PanelMaquina.Grupo, False)
        End If
    End Sub

#End Region

#End Region

#Region "Tendencias"

    'Evento de cambio en la propiedad PuedeMostrarTendencias
    '
    '-----------------------------------------------------------------------------------------
    Private Sub PanelMaquina_OnShowTrendsHistoryEnabled(ByVal Value As Boolean) Handles PanelMaquina.OnShowTrendsHistoryEnabled
        ' The trend and history buttons are enabled or disabled together from the single value the
        ' machine panel raises.
        TBB_Tendencias.Enabled = Value
        TBB_Historicos.Enabled = Value
    End Sub

    'Evento de cambio en la propiedad MostrandoTendencias
    '
    '-----------------------------------------------------------------------------------------
    Private Sub PanelMaquina_OnShowTrendsChanged(ByVal Value As Boolean) Handles PanelMaquina.OnShowTrendsChanged
        ' The three view buttons are kept in step with the panel: the changed view takes Value and
        ' the other two are read back from PanelMaquina.
        TBB_Tendencias.Pushed = Value
        TBB_Historicos.Pushed = PanelMaquina.ShowHistory
        TBB_Maquinas.Pushed = PanelMaquina.ShowMachine
    End Sub

    'Evento de cambio en la propiedad MostrandoHistoricos
    '
    '-----------------------------------------------------------------------------------------
    Private Sub PanelMaquina_OnShowHistoryChanged(ByVal Value As Boolean) Handles PanelMaquina.OnShowHistoryChanged
        ' Same synchronisation as for trends, triggered by a change in the history view.
        TBB_Historicos.Pushed = Value
        TBB_Tendencias.Pushed = PanelMaquina.ShowTrends
        TBB_Maquinas.Pushed = PanelMaquina.ShowMachine
    End Sub

    'Evento de cambio en la propiedad MostrandoMaquinas
    '
    '-----------------------------------------------------------------------------------------
    Private Sub PanelMaquina_OnShowMachineChanged(ByVal Value As Boolean) Handles PanelMaquina.OnShowMachineChanged
        ' Same synchronisation, triggered by a change in the machine view.
        TBB_Maquinas.Pushed = Value
        TBB_Tendencias.Pushed = PanelMaquina.ShowTrends
        TBB_Historicos.Pushed = PanelMaquina.ShowHistory
    End Sub

#End Region

#Region "Recepcion de Imagenes"

    'Recepcion del evento desde el Thred en producción
    '
    '-----------------------------------------------------------------------------------------
    Private Sub MTQS_OnGetImagen(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Fuente As MTQService.ImgFuente, ByVal Index As Short, ByVal Imagen() As Byte, ByVal Offset As Integer)
        ' Index is not forwarded; the object array must match MTQService_OnGetImagen's parameters
        ' in order: Sender, Id, Fuente, Imagen, Offset.
        Try
            Invoke(New DOnGetImagen(AddressOf MTQService_OnGetImagen), New Object() {Sender, Id, Fuente, Imagen, Offset})
        Catch ex As Exception
        End Try
    End Sub
    Private Sub MTQService_OnGetImagen(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal Fuente As MTQService.ImgFuente, ByVal Imagen() As Byte, ByVal Offset As Integer)
        ' Only group and machine images are routed; an image with any other source is ignored.
        If Fuente = MTQService.ImgFuente.Grupo Then
            PanelGrupo.SetImage(Sender, Id, Imagen, Offset)
        ElseIf Fuente = MTQService.ImgFuente.Maquina Then
            PanelMaquina.SetImage(Sender, Id, Imagen, Offset)
        End If
    End Sub

#End Region

#Region "Actualizar Estado"

    'Evento OnActualizar del MTQServidor, se efectua la llamada en el Thread
    'de produccion
    '
    '-----------------------------------------------------------------------------------------
    Private Sub MTQS_OnActualizar(ByVal Sender As MTQServidor)
        Try
            ' Marshals the update onto the UI thread; a failed Invoke is swallowed.
            Invoke(New DOnActualizar(AddressOf MTQService_OnActualizar), New Object() {Sender})
        Catch ex As Exception
        End Try
    End Sub

    'Llamada al evento OnActualizar en el Thread principal del sistema
    '
    '-----------------------------------------------------------------------------------------
    Private Sub MTQService_OnActualizar(ByVal Sender As MTQServidor)
        'Si tengo un solo Servidor y me conecte recientemente establezco el panel de plantas
        If m_MTQServidores.Count = 1 AndAlso PanelServidoresVisible AndAlso Sender.CxStatus = MTQServidor.EstadoDeConexion.Conectado Then
            ShowPlanta(Sender, True)
        End If

        ' The server list is refreshed for any sender, while the other panels refresh only when
        ' they display the server that raised the event.
        If PanelServidoresVisible Then
            PanelServidores.ActualizarEstado()
        End If
        If PanelPlantaVisible AndAlso PanelPlanta.Servidor Is Sender Then
            PanelPlanta.ActualizarEstado()
        End If
        If PanelGrupoVisible AndAlso PanelGrupo.Servidor Is Sender Then
            PanelGrupo.ActualizarEstado()
        End If
        If PanelMaquinaVisible AndAlso PanelMaquina.Servidor Is Sender Then
            PanelMaquina.ActualizarEstado()
        End If

        ' The audible-alarm check runs after every update, and its exceptions are swallowed so
        ' they cannot break the update handler.
        Try
            AlarmaSonoraCheck()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Maquina y tendencias"

    'Menejo del click en uno de los botones
    '
    '-----------------------------------------------------------------------------------------
    Private Sub TB_Maquina_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TB_Maquina.ButtonClick
        ' Dispatches the machine toolbar: alarm and history buttons open dialogs, comment and
        ' maintenance act on the machine shown, and the three view buttons switch PanelMaquina's
        ' view.
        If e.Button Is TBB_AlarmaMaq Then
            VerAlarmasMaquina()
        ElseIf e.Button Is TBB_AlarmaInst Then
            VerAlarmasInstrumentacion()
        ElseIf e.Button Is TBB_Historial Then
            VerHistorial()
        ElseIf e.Button Is TBB_Comentario Then
            NuevoComentario(PanelMaquina.Servidor, PanelMaquina.Maquina)
        ElseIf e.Button Is TBB_Mantenimiento Then
            NuevoMantenimiento(PanelMaquina.Servidor, PanelMaquina.Maquina)
        ElseIf e.Button Is TBB_Maquinas Then
            ' Setting a view property makes the panel raise its change event, and those handlers
            ' update the pushed state of all three buttons.
            PanelMaquina.ShowMachine = True
        ElseIf e.Button Is TBB_Tendencias Then
            PanelMaquina.ShowTrends = True
        ElseIf e.Button Is TBB_Historicos Then
            PanelMaquina.ShowHistory = True
        End If
    End Sub

#End Region

#Region "Alarmas de Maquina e Instrumentacion"

    ''' <summary>
    ''' A new FormAlarmas is stored in FAlarmas before being shown so FAlarmas_OnGetPermiso receives
    ''' its permission requests.
    ''' </summary>
    Private Sub PanelMaquina_OnVerAlarmas(ByVal Tipo As MTQService.AlrTipo) Handles PanelMaquina.OnVerAlarmas
        FAlarmas = New FormAlarmas(PanelMaquina.Servidor, PanelMaquina.Maquina, Tipo)
        TopMostService.SetTopMost(FAlarmas)
        FAlarmas.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as PanelMaquina_OnVerAlarmas, fixed to instrumentation alarms for the machine on
    ''' display.
    ''' </summary>
    Private Sub VerAlarmasInstrumentacion()
        FAlarmas = New FormAlarmas(PanelMaquina.Servidor, PanelMaquina.Maquina, MTQService.AlrTipo.Instrumentacion)
        TopMostService.SetTopMost(FAlarmas)
        FAlarmas.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as PanelMaquina_OnVerAlarmas, fixed to machine alarms for the machine on display.
    ''' </summary>
    Private Sub VerAlarmasMaquina()
        FAlarmas = New FormAlarmas(PanelMaquina.Servidor, PanelMaquina.Maquina, MTQService.AlrTipo.Maquina)
        TopMostService.SetTopMost(FAlarmas)
        FAlarmas.ShowDialog()
    End Sub

    ''' <summary>
    ''' The alarm form asks through a ByRef argument; the answer is the alarm permission from
    ''' GetPermiso for the given server.
    ''' </summary>
    Private Sub FAlarmas_OnGetPermiso(ByVal MTQSrv As MTQServidor, ByRef Permiso As Boolean) Handles FAlarmas.OnGetPermiso
        Permiso = GetPermiso(MTQSrv, MTQService.UserPermisos.Alarma)
    End Sub

#End Region

End Class
