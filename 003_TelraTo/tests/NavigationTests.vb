Imports System.Drawing
Imports System.Windows.Forms
Imports Dalnolix.MTQOnLine
Imports Dalnolix.MTQOnLine.Entity
Imports TelraTo
Imports Cx = TelraTo.MTQServidor.EstadoDeConexion
Imports LI = Dalnolix.MTQOnLine.MTQService.LIResultado

''' <summary>The start, the tiles, the group map and the machine panel: FormMain shown against the
''' stand-in (StandIn, in AlarmTests.vb), tiles opened as the keyboard opens them; then the rules
''' the screens rest on.</summary>
Public Class NavigationTests
    Implements IClassFixture(Of StandIn)

    Private ReadOnly Srv As StandIn
    ''' <summary>
    ''' Texts of the boxes that Cajas_Tick closed, in the order they were read.
    ''' </summary>
    Private ReadOnly Msgs As New List(Of String)
    ''' <summary>
    ''' Declared WithEvents so that Handles wires up Cajas_Tick; it is started only around steps
    ''' that may raise a box.
    ''' </summary>
    Private WithEvents Cajas As New Timer With {.Interval = 50}

    Public Sub New(S As StandIn)
        Srv = S
    End Sub

    ''' <summary>Reads and closes each message box.</summary>
    Private Sub Cajas_Tick(sender As Object, e As EventArgs) Handles Cajas.Tick
        ' The open forms are copied to a list before the loop walks them.
        For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' Tag marks a box that has already been read, so a box still open on the next tick is
            ' not counted twice.
            If F.GetType().Name = "MessageBoxForm" AndAlso F.Visible AndAlso F.Tag Is Nothing Then
                F.Tag = Msgs.Count
                Msgs.Add(CStr(EventTests.Campo(F, "msgbox_text")))
                ' Setting DialogResult closes the box; BeginInvoke defers it to the box's message
                ' loop, after this tick returns.
                F.BeginInvoke(New MethodInvoker(Sub() F.DialogResult = DialogResult.OK))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Polls every 20 ms while pumping messages, and fails the test after 20 seconds.
    ''' </summary>
    Private Shared Sub Esperar(Cond As Func(Of Boolean))
        Dim Fin = Date.Now.AddSeconds(20)
        Do Until Cond()
            Assert.True(Date.Now < Fin, "timed out")
            Application.DoEvents() : Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>FormMain shown (Load: settings, Conectar) with these servers of the stand-in, as admin.</summary>
    Private Function Iniciar(ParamArray Servidores() As Servidor) As FormMain
        ' The shared server list is emptied, so FormMain loads only this test's servers.
        ServidorService.Servidores.Clear()
        For Each S In Servidores
            S.HostName = "localhost" : S.HostPort = Srv.Port : S.Usuario = "admin"
            ' A server given its own password keeps it; Caido's wrong password gets its login
            ' refused.
            If S.Password = "" Then S.Password = "admin"
            ServidorService.Servidores.Add(S)
        Next
        Dim F As New FormMain
        ' Showing the form runs Load, which reads the servers and connects.
        F.Show()
        Return F
    End Function

    ''' <summary>The panel shown and the path bar.</summary>
    Private Shared Function Donde(F As FormMain) As String
        ' For example, "Grupo: Planta \ Molienda" is the panel, then the path bar's text.
        Return EventTests.Campo(F, "m_PanelVisible").ToString() & ": " & CType(EventTests.Campo(F, "L_Navegacion"), Label).Text
    End Function

    ''' <summary>
    ''' Follows a chain of private fields, for example from F to PanelPlanta to SV_Planta.
    ''' </summary>
    Private Shared Function Vista(O As Object, ParamArray Nombres() As String) As ScreenViewer
        For Each N In Nombres : O = EventTests.Campo(O, N) : Next
        Return O
    End Function

    Private Shared Function Item(V As ScreenViewer, Texto As String) As ScreenViewer.ScreenItem
        Return V.Items.Cast(Of ScreenViewer.ScreenItem)().First(Function(I) I.Text = Texto)
    End Function

    ''' <summary>Opens a tile as the keyboard does: the focus on it, then Enter.</summary>
    Private Shared Sub Abrir(V As ScreenViewer, Texto As String)
        ' Only the item whose text matches keeps the focus.
        For Each I As ScreenViewer.ScreenItem In V.Items : I.Focus = I.Text = Texto : Next
        ' &H100 is WM_KEYDOWN; PreProcessMessage sends Enter down the same path a key press takes.
        V.PreProcessMessage(Message.Create(V.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero))
    End Sub

    ''' <summary>The stand-in keeps Molino de bolas 1 in alarm: a tile holding it is Alarma, or Peligro while a machine is.</summary>
    Private Shared Function Peor(Maquinas As IEnumerable) As Color
        ' Returns the Peligro colour if any machine is in Peligro, and the Alarma colour
        ' otherwise.
        Return If(Maquinas.Cast(Of Maquina)().Any(Function(M) M.Estado.Alarma = MaqStatus.EMaqEdAlarma.Peligro), Preferencias.ColorFondoPeligro, Preferencias.ColorFondoAlarma)
    End Function

    <Fact>
    Public Sub StartShowsServerTilesAndAClickOpensThePlantOrTellsWhy()
        Dim F = Iniciar(New Servidor With {.Nombre = "Planta"}, New Servidor With {.Nombre = "Caido", .Password = "mala"})
        Dim Ss As ColeccionDeMTQServidores = EventTests.Campo(F, "m_MTQServidores"), SV = Vista(F, "PanelServidores", "SV_Servidores")
        Try
            ' Waits until Planta is connected and Caido's login has been rejected as an invalid
            ' user.
            Esperar(Function() Ss(0).CxStatus = Cx.Conectado AndAlso Ss(1).LoggInResult = LI.UsuarioInvalido)
            Esperar(Function() Item(SV, "Planta").BackColor = Peor(Ss(0).Maquinas))
            Assert.Equal(Preferencias.ColorFondoDesconectado, Item(SV, "Caido").BackColor)
            Cajas.Start()
            Abrir(SV, "Caido")
            ' The refused server leaves the list on screen, with an empty path.
            Assert.Equal("Servidores: ", Donde(F))
            Abrir(SV, "Planta")
            Assert.Equal("Planta: Planta", Donde(F))
            Dim SP = Vista(F, "PanelPlanta", "SV_Planta")
            ' The plant's group tiles, in this order.
            Assert.Equal({"Molienda", "Bombeo"}, SP.Items.Cast(Of ScreenViewer.ScreenItem)().Select(Function(I) I.Text))
            Esperar(Function() Item(SP, "Molienda").BackColor = Peor(Ss(0).GrupoDeMaquinas(0).Maquinas))
        Finally
            Cajas.Stop() : F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OneServerOpensItsPlantThenGroupMapMachineBackAndHome()
        Dim F = Iniciar(New Servidor With {.Nombre = "Planta"})
        Try
            ' With only one server, its plant opens without a click.
            Esperar(Function() Donde(F) = "Planta: Planta")
            Abrir(Vista(F, "PanelPlanta", "SV_Planta"), "Molienda")
            Assert.Equal("Grupo: Planta \ Molienda", Donde(F))
            Dim PG As PanelGrupo = EventTests.Campo(F, "PanelGrupo"), SG = Vista(PG, "SV_Grupo")
            Esperar(Function() SG.Imagen IsNot Nothing)
            Assert.True(PG.Grupo.ImagenSize > 8192)   ' asked for in several GetImagen chunks
            ' The picture has the size of the file in the img folder next to the test binaries.
            Assert.Equal(Image.FromFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "img", "molienda.png")).Size, SG.Imagen.Size)
            Dim M1 = Item(SG, "Molino de bolas 1"), M2 = Item(SG, "Molino de bolas 2")
            ' Tile positions are fractions of the picture.
            Assert.Equal({0.3F, 0.47F, 0.73F, 0.47F}, {M1.PosicionX, M1.PosicionY, M2.PosicionX, M2.PosicionY})
            Esperar(Function() M1.BackColor = Preferencias.ColorFondoAlarma)
            Assert.Equal("En marcha", M1.Celdas(0).Text)   ' its motor always runs
            Abrir(SG, "Molino de bolas 1")
            Assert.Equal("Maquina: Planta \ Molienda \ Molino de bolas 1", Donde(F))
            EventTests.Boton(F, "TB_Navegacion", "TBB_Atras")
            Assert.Equal("Grupo: Planta \ Molienda", Donde(F))
            EventTests.Boton(F, "TB_Navegacion", "TBB_Inicio")   ' the only server's list is skipped
            Assert.Equal("Planta: Planta", Donde(F))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MachineShowsEachValueInTheChosenUnitsColouredAndRefreshed()
        ' The speed unit is a saved setting; it is restored in Finally.
        Dim Antes = ConfigService.GetUnidadVelocidad()
        ConfigService.SetUnidadVelocidad(1)   ' ips
        ' The initial machine opens straight away, so the panel fills without any navigation.
        Dim F = Iniciar(New Servidor With {.Nombre = "Planta", .MaquinaInicialEnable = True, .MaquinaInicialNombre = "Molino de bolas 1"})
        Try
            Dim SM = Vista(F, "PanelMaquina", "SV_Mediciones")
            Esperar(Function() SM.Items.Count > 0)   ' its only group and machine open by themselves, then the picture comes in
            Dim M = CType(EventTests.Campo(F, "PanelMaquina"), PanelMaquina).Maquina
            ' One tile per input, across all four kinds.
            Assert.Equal(M.EntradasDigitales.Count + M.EntradasAnalogicas.Count + M.EntradasRpms.Count + M.EntradasPuntos.Count, SM.Items.Count)
            Dim EP = M.EntradasPuntos(0), P = Item(SM, EP.Nombre)
            ' A point tile has one cell for each of its variables and parameters.
            Assert.Equal(EP.Variables.Count + EP.Parametros.Count, P.Celdas.Count)
            Dim Vel As ScreenViewer.ScreenCeldaValor = P.Celdas(0), VD = EP.Variables(0)
            Assert.Equal("ips", Vel.Unidad)
            ' The cell shows the value times 0.03937008, formatted with two decimals by
            ' TextoService.
            Esperar(Function() Vel.Text = TextoService.ValorToString(CDec(VD.Valor * 0.03937008!), True, 2))
            Dim T = Item(SM, "Temperatura cojinete").Celdas(0), Primero = T.Text
            Esperar(Function() T.BackColor = Preferencias.ColorFondoAlarma)   ' above its High limit
            ' A change of text shows that the values are refreshed.
            Esperar(Function() T.Text <> Primero)
        Finally
            F.Close() : ConfigService.SetUnidadVelocidad(Antes)
        End Try
    End Sub

    Private Shared Sub Poner(O As Object, Nombre As String, Valor As Object)
        O.GetType().GetField(Nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(O, Valor)
    End Sub

    ''' <summary>A loaded server, unconnected: groups G0, G1.. of machines G0M0.. in these states
    ''' (bits 0-1: 1 Alarma, 2 Peligro; bit 2: fault; bits 3-4: process).</summary>
    Private Shared Function Servidor(Nombre As String, Conectado As Boolean, ParamArray Grupos As Byte()()) As MTQServidor
        ' The server never connects; its machines, groups and status are written straight into
        ' private fields.
        Dim S As New MTQServidor(New Servidor With {.Nombre = Nombre})
        Dim Ms As New ColeccionDeMaquinas, Gs As New ColeccionDeGrupoDeMaquinas
        For Each Estados In Grupos
            Dim G As New GrupoDeMaquinas With {.Nombre = "G" & Gs.Count}
            For Each E In Estados
                Dim M As New Maquina With {.Nombre = G.Nombre & "M" & G.Maquinas.Count}
                M.Estado.SetEstado(E) : G.Maquinas.Add(M) : Ms.Add(M)
            Next
            Gs.Add(G)
        Next
        Poner(S, "m_Maquinas", Ms) : Poner(S, "m_GrupoDeMaquinas", Gs)
        ' This flag only sets the status; it opens no connection.
        Poner(S, "m_CxStatus", If(Conectado, Cx.Conectado, Cx.Desconectado))
        Return S
    End Function

    ''' <summary>Disconnected first, then the worst machine state: Peligro, Alarma, fault, normal.</summary>
    <Fact>
    Public Sub ServerAndGroupTilesTakeTheWorstStateOfTheirMachines()
        Dim PS As New PanelServidores, PP As New PanelPlanta
        ' A disconnected server beats an alarm; {1,2,4} gives Peligro, {4,1} Alarma and {0,4}
        ' fault, while {16,0} has only process bits set and stays normal.
        For Each C In {(False, New Byte() {2}, Preferencias.ColorFondoDesconectado), (True, New Byte() {1, 2, 4}, Preferencias.ColorFondoPeligro),
                       (True, New Byte() {4, 1}, Preferencias.ColorFondoAlarma), (True, New Byte() {0, 4}, Preferencias.ColorFondoFalla),
                       (True, New Byte() {16, 0}, Preferencias.ColorFondoNormal)}
            Dim S = Servidor("S", C.Item1, C.Item2)
            ' The same server feeds both panels, so the server tile and the group tile must agree.
            PS.Iniciar(New ColeccionDeMTQServidores From {S})
            PP.Iniciar(S)
            Assert.Equal(C.Item3, Item(Vista(PS, "SV_Servidores"), "S").BackColor)
            Assert.Equal(C.Item3, Item(Vista(PP, "SV_Planta"), "G0").BackColor)
        Next
    End Sub

    <Fact>
    Public Sub DisconnectedServerTellsWhyByItsLoginResult()
        ' Each space-separated key is looked up with GetMsg, and the lines are joined with CrLf in
        ' a single box; an empty value means no box.
        Dim Esperado As New Dictionary(Of LI, String) From {
            {LI.TimeOut, "ComunicacionServidor1A ComunicacionServidor1B"},
            {LI.BaseDeDatosInvalida, "ComunicacionServidor2"},
            {LI.NoPuedeConectar, "ComunicacionHostA ComunicacionHostB"},
            {LI.NoPuedeEnviarRecibirDatos, "ComunicacionEnvioRecepcionA ComunicacionEnvioRecepcionB"},
            {LI.UsuarioInvalido, "UsuarioInvalido"}, {LI.ConnectionLost, "ComunicacionCortada"},
            {LI.OK, ""}, {CType(-1, LI), ""}}   ' -1: no reply yet
        ' The form only gets a handle and is never shown.
        Dim F As New FormMain, H = F.Handle, PS As PanelServidores = EventTests.Campo(F, "PanelServidores")
        Cajas.Start()
        For Each R In Esperado
            ' A fresh unconnected server for each login result.
            Dim S = Servidor("S", False)
            Poner(S, "m_LoggInResult", R.Key)
            PS.Iniciar(New ColeccionDeMTQServidores From {S})
            Msgs.Clear()
            Abrir(Vista(PS, "SV_Servidores"), "S")
            Assert.Equal(If(R.Value = "", New String() {}, {String.Join(vbCrLf, R.Value.Split(" "c).Select(AddressOf MsgService.GetMsg))}), Msgs)
        Next
        Cajas.Stop()
    End Sub

    <Fact>
    Public Sub SingleGroupsAndMachinesAreSkippedBothWays()
        Dim F As New FormMain, H = F.Handle
        Dim Ss As ColeccionDeMTQServidores = EventTests.Campo(F, "m_MTQServidores"), SV = Vista(F, "PanelServidores", "SV_Servidores")
        ' Uno has one group of one machine; Dos has a group of one machine and a group of two.
        Ss.Add(Servidor("Uno", True, {0})) : Ss.Add(Servidor("Dos", True, {0}, {0, 0}))
        CType(EventTests.Campo(F, "PanelServidores"), PanelServidores).Iniciar(Ss)
        Dim Ir = Function(Boton As String) As String
                     EventTests.Boton(F, "TB_Navegacion", Boton)
                     Return Donde(F)
                 End Function
        Cajas.Start()
        ' With two servers, Inicio shows the server list.
        Assert.Equal("Servidores: ", Ir("TBB_Inicio"))
        Abrir(SV, "Uno")
        Assert.Equal("Maquina: Uno \ G0 \ G0M0", Donde(F))   ' its one group of one machine
        ' Going back from Uno's machine skips its single group and plant as well.
        Assert.Equal("Servidores: ", Ir("TBB_Atras"))
        Abrir(SV, "Dos")
        ' G0 of Dos holds one machine, so it opens directly.
        Abrir(Vista(F, "PanelPlanta", "SV_Planta"), "G0")
        Assert.Equal("Maquina: Dos \ G0 \ G0M0", Donde(F))
        ' Dos has two groups, so going back stops at its plant.
        Assert.Equal("Planta: Dos", Ir("TBB_Atras"))
        ' Removing Dos leaves Uno as the only server.
        Ss.RemoveAt(1)
        Assert.Equal("Maquina: Uno \ G0 \ G0M0", Ir("TBB_Inicio"))   ' one server: its list, plant and group skipped
        Cajas.Stop()
        ' No step in this test raised a message box.
        Assert.Empty(Msgs)
    End Sub

End Class
