Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports TelraTo

''' <summary>
''' Servers, /Config, /Default, language, zoom, close lock and full screen, driven as a
''' user drives them; Guion answers the windows that show. TelraTo.ini, the preferences key and
''' the shared settings the tests touch are put back after each test.
''' </summary>
Public Class ConfigTests
    Implements IDisposable

    Const BF = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic
    Const PREF = "Software\DALNOLIX\MAINTraq RealTime\Preferencias"
    ReadOnly Ini As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TelraTo.ini")
    ReadOnly IniAntes As String() = If(File.Exists(Ini), File.ReadAllLines(Ini), Nothing)
    ReadOnly PrefAntes As New Dictionary(Of String, Object)
    ReadOnly Und As PropertyInfo() = {"UndAclIdx", "UndVelIdx", "UndEnvIdx", "UndDesIdx", "UndPosIdx"}.Select(Function(N) GetType(Unidades).GetProperty(N, BF)).ToArray()
    ReadOnly UndAntes As Object() = Und.Select(Function(U) U.GetValue(Nothing)).ToArray()
    ReadOnly SrvAntes As Servidor() = ServidorService.Servidores.Cast(Of Servidor).ToArray()
    ReadOnly ClrAntes As Color = Preferencias.ColorFondoAlarma
    ReadOnly Msgs As New List(Of String)
    ReadOnly Relojes As New List(Of Threading.Timer)
    Private Fallo As Exception      ' a step that threw, or a window that never showed

    Public Sub New()
        Using K = Registry.CurrentUser.OpenSubKey(PREF)
            If K IsNot Nothing Then
                For Each N In K.GetValueNames() : PrefAntes(N) = K.GetValue(N) : Next
            End If
        End Using
        ConfigService.SetServerConfigLock(True)     ' no first-run dialog unless a test wants it
        Servidores("N", 1)                           ' a server nobody answers
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each T In Relojes : T.Dispose() : Next
        If IniAntes Is Nothing Then File.Delete(Ini) Else File.WriteAllLines(Ini, IniAntes)
        Registry.CurrentUser.DeleteSubKeyTree(PREF, False)
        If PrefAntes.Count > 0 Then
            Using K = Registry.CurrentUser.CreateSubKey(PREF)
                For Each KV In PrefAntes : K.SetValue(KV.Key, KV.Value) : Next
            End Using
        End If
        For i = 0 To Und.Length - 1 : Und(i).SetValue(Nothing, UndAntes(i)) : Next
        ServidorService.Servidores.Clear()
        For Each S In SrvAntes : ServidorService.Servidores.Add(S) : Next
        Preferencias.ColorFondoAlarma = ClrAntes
        Preferencias.EstiloDivisiones = Drawing2D.DashStyle.Solid
        TopMostService.TopMostEnable = False
        If Fallo IsNot Nothing Then Throw New Exception("A step failed", Fallo)
    End Sub

    Shared Sub Servidores(ParamArray NP() As Object)
        ServidorService.Servidores.Clear()
        For i = 0 To NP.Length - 1 Step 2
            ServidorService.Servidores.Add(New Servidor With {.Nombre = CStr(NP(i)), .Detalle = "", .HostName = "localhost",
                .HostPort = CInt(NP(i + 1)), .Usuario = "u", .Password = "p", .GrupoInicialNombre = "", .MaquinaInicialNombre = ""})
        Next
    End Sub

    Shared Function C(Of T As Control)(Padre As Control, Nombre As String) As T
        Return CType(Padre.Controls.Find(Nombre, True)(0), T)
    End Function

    Shared Sub Clic(F As Form, ParamArray Botones() As String)
        For Each B In Botones : C(Of Button)(F, B).PerformClick() : Next
    End Sub

    Shared Function Llamar(Obj As Object, Metodo As String, ParamArray Args() As Object) As Object
        Return Obj.GetType().GetMethod(Metodo, BF).Invoke(Obj, Args)
    End Function

    Class Paso
        Public Tipo As String, Accion As Action(Of Form), Listo As Func(Of Form, Boolean)
    End Class

    ''' <summary>A step for the next window of type Tipo that shows, run once Listo (if any) holds.</summary>
    Shared Function P(Tipo As String, Accion As Action(Of Form), Optional Listo As Func(Of Form, Boolean) = Nothing) As Paso
        Return New Paso With {.Tipo = Tipo, .Accion = Accion, .Listo = Listo}
    End Function

    ''' <summary>Answers the next message box with Respuesta; its text goes to Msgs.</summary>
    Function R(Respuesta As DialogResult) As Paso
        Return P("MessageBoxForm", Sub(F)
            Msgs.Add(CStr(F.GetType().GetField("msgbox_text", BF).GetValue(F)))
            F.DialogResult = Respuesta
        End Sub)
    End Function

    Function Texto(i As Integer, Id As String) As Boolean
        Return Msgs(i).Contains(MsgService.GetMsg(Id))
    End Function

    ''' <summary>
    ''' Runs each step on the next window of its type that shows, looked for from a thread-pool
    ''' timer. The step runs in the window's message loop (BeginInvoke), so it may open further
    ''' windows for later steps. A step that throws, or whose window does not show within 30 s,
    ''' closes every window (message boxes answered No) and fails the test in Dispose.
    ''' </summary>
    Sub Guion(ParamArray Pasos() As Paso)
        Dim Cola As New Queue(Of Paso)(Pasos), Hechos As New HashSet(Of Form), Reloj = Stopwatch.StartNew()
        Relojes.Add(New Threading.Timer(Sub(o)
            If Not Threading.Monitor.TryEnter(Cola) Then Return
            Try
                If Cola.Count > 0 AndAlso Reloj.Elapsed.TotalSeconds > 30 Then Fallo = New TimeoutException(Cola.Peek().Tipo)
                For Each F In Application.OpenForms.Cast(Of Form).Reverse().ToArray()
                    If Fallo IsNot Nothing Then
                        F.BeginInvoke(New MethodInvoker(Sub() If F.GetType().Name = "MessageBoxForm" Then F.DialogResult = DialogResult.No Else F.Close()))
                    ElseIf Cola.Count > 0 AndAlso F.Visible AndAlso Not Hechos.Contains(F) AndAlso F.GetType().Name = Cola.Peek().Tipo AndAlso
                           (Cola.Peek().Listo Is Nothing OrElse Cola.Peek().Listo(F)) Then
                        Hechos.Add(F)
                        Dim S = Cola.Dequeue()
                        F.BeginInvoke(New MethodInvoker(Sub()
                            Try
                                S.Accion(F)
                            Catch ex As Exception
                                Fallo = ex
                            End Try
                        End Sub))
                        Exit For
                    End If
                Next
            Catch ex As InvalidOperationException      ' the window list changed meanwhile
            Finally
                Threading.Monitor.Exit(Cola)
            End Try
        End Sub, Nothing, 100, 100))
    End Sub

    ''' <summary>
    ''' The first run: with no server, the list opens first; the new server's dialog
    ''' refuses each bad input (Yes keeps it open); the server is saved and connected.
    ''' </summary>
    <Fact>
    Public Sub FirstRunChecksSavesAndConnectsAServer()
        Dim Casos = {"   |h|u|p||Msg_ServidorPropiedadesB1", "N| |u|p||Msg_ServidorPropiedadesB3", "N|h||p||Msg_ServidorPropiedadesB4",
                     "N|h|u|||Msg_ServidorPropiedadesB5", "N|h|u|p|RB_Grupo|Msg_Config5", "N|h|u|p|RB_Maquina|Msg_Config6"}
        Dim Estado As MTQServidor.EstadoDeConexion
        Using Srv As New StandIn
            ConfigService.SetServerConfigLock(False)
            ServidorService.Servidores.Clear()
            Dim Pasos As New List(Of Paso) From {P("FormServidoresConfigurar", Sub(F)
                Llamar(F, "Nuevo")
                Clic(F, "B_Cerrar")
            End Sub), P("FormServidorPropiedades", Sub(F)
                For Each Caso In Casos.Concat({"Planta de prueba|localhost|admin|admin|RB_Total"})
                    Dim V = Caso.Split("|"c)
                    For i = 0 To 3 : C(Of TextBox)(F, {"TB_Nombre", "TB_Host", "TB_Usuario", "TB_Password"}(i)).Text = V(i) : Next
                    If V(4) <> "" Then C(Of RadioButton)(F, V(4)).Checked = True
                    C(Of NumericBox)(F, "NB_Puerto").Value = Srv.Port
                    Clic(F, "B_Aceptar")
                Next
            End Sub)}
            For Each Caso In Casos : Pasos.Add(R(DialogResult.Yes)) : Next
            Pasos.Add(P("FormMain", Sub(F) F.Close(), Function(F)
                Dim L = CType(GetType(FormMain).GetField("m_MTQServidores", BF).GetValue(F), IList)
                If L.Count = 1 Then Estado = CType(L(0), MTQServidor).CxStatus
                Return Estado = MTQServidor.EstadoDeConexion.Conectado
            End Function))
            Guion(Pasos.ToArray())
            FormMain.Main(New String() {})
            Dim D As New ServidorData
            Assert.Equal({1, Srv.Port}, {D.GetCantidadDeServidores(), D.GetServidor(0).HostPort})
            Assert.Equal("Planta de prueba", D.GetServidor(0).Nombre)
            Assert.Equal("admin", D.GetServidor(0).Password)   ' stored encrypted, not as the text
            Assert.DoesNotContain("Password=admin", IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TelraTo.ini")))
        End Using
        For i = 0 To Casos.Length - 1 : Assert.True(Texto(i, Casos(i).Split("|"c)(5)), Msgs(i)) : Next
        Assert.Equal(MTQServidor.EstadoDeConexion.Conectado, Estado)
    End Sub

    ''' <summary>
    ''' Server properties (a repeated name refused, No closes unchanged; then edited), and delete
    ''' refused then confirmed, in the server list.
    ''' </summary>
    <Fact>
    Public Sub ServerListEditsAndDeletes()
        Servidores("Norte", 2500, "Sur", 2500)
        Guion(P("FormServidoresConfigurar", Sub(F)
            Dim LV = C(Of ListView)(F, "LV_Servidores")
            LV.Items(0).Selected = True
            Llamar(F, "VerPropiedades")
            Llamar(F, "VerPropiedades")
            LV.Items(1).Selected = True
            Llamar(F, "Eliminar")
            LV.Items(0).Selected = False
            Llamar(F, "Eliminar")
            Clic(F, "B_Cerrar")
        End Sub), P("FormServidorPropiedades", Sub(F)
            C(Of TextBox)(F, "TB_Nombre").Text = "SUR"
            Clic(F, "B_Aceptar")
        End Sub), R(DialogResult.No), P("FormServidorPropiedades", Sub(F)
            C(Of TextBox)(F, "TB_Detalle").Text = "Sala 2"
            Clic(F, "B_Aceptar")
        End Sub), R(DialogResult.No), R(DialogResult.Yes))
        Assert.Equal(DialogResult.OK, New FormServidoresConfigurar().ShowDialog())
        Assert.True(Texto(0, "Msg_ServidorPropiedadesB2") AndAlso Texto(1, "Msg_Servidores2") AndAlso Texto(2, "Msg_Servidores1") AndAlso Msgs(2).Contains("Sur?"))
        Dim D As New ServidorData
        Assert.Equal(1, D.GetCantidadDeServidores())
        Assert.Equal({"Norte", "Sala 2"}, {D.GetServidor(0).Nombre, D.GetServidor(0).Detalle})
    End Sub

    ''' <summary>The host is picked from NetworkService's list; OK needs a row.</summary>
    <Fact>
    Public Sub HostIsPickedFromTheNetwork()
        Dim Host As String = Nothing
        Guion(P("FormServidorPropiedades", Sub(F)
            Clic(F, "B_CambiarHost")
            Host = C(Of TextBox)(F, "TB_Host").Text
            F.Close()
        End Sub), P("FormNetworks", Sub(F)
            Clic(F, "B_Aceptar")
            C(Of ListView)(F, "LV_Hosts").Items.Cast(Of ListViewItem).First(Function(I) I.Text = Environment.MachineName).Selected = True
            Clic(F, "B_Aceptar")
        End Sub, Function(F) C(Of ListView)(F, "LV_Hosts").Items.Count > 0), R(DialogResult.OK))
        Call New FormServidorPropiedades().ShowDialog()
        Assert.True(Texto(0, "ErrorSeleccionarItem"))
        Assert.Equal(Environment.MachineName, Host)
    End Sub

    ''' <summary>
    ''' /Config's options, units, colours and styles: each unit list needs a choice; the colour and
    ''' style chosen show again; Cancel asks (Cancel stays, Yes saves to TelraTo.ini and the registry).
    ''' </summary>
    <Fact>
    Public Sub ConfigSavesPreferencesUnitsAndColours()
        Dim Listas = {"Aceleracion", "Velocidad", "Envolvente", "Desplazamiento", "Posicion"}
        Dim Pasos As New List(Of Paso) From {P("FormConfig", Sub(F)
            C(Of CheckBox)(F, "ChB_Beep").Checked = True
            C(Of CheckBox)(F, "ChB_PanelAlarmasVisible").Checked = True
            C(Of NumericBox)(F, "NB_CantidadAlarmas").Value = 7
            C(Of CheckBox)(F, "ChB_CloseLock").Checked = True
            C(Of ComboBox)(F, "CB_TrendTime").SelectedIndex = 6
            Clic(F, "B_CfgUnidades", "B_CfgColores", "B_CfgColores", "B_Cancelar", "B_Cancelar")
        End Sub), P("FormUnidadesConfig", Sub(F)
            For Each N In Listas : C(Of ComboBox)(F, "CB_" & N).SelectedIndex = -1 : Next
            For Each N In Listas
                Clic(F, "B_Aceptar")
                C(Of ComboBox)(F, "CB_" & N).SelectedIndex = If(N = "Velocidad", 1, 0)
            Next
            Clic(F, "B_Aceptar")
        End Sub)}
        For Each N In Listas : Pasos.Add(R(DialogResult.OK)) : Next
        Pasos.AddRange({P("FormPreferencias", Sub(F)
            C(Of CtrlColor)(F, "CtrlColor_ColorFondoAlarma").Clr = Color.Orange
            C(Of ComboBox)(F, "CB_EstiloDiv").SelectedIndex = 2
            Clic(F, "B_Aceptar")
        End Sub), P("FormPreferencias", Sub(F)
            Msgs.Add("estilo " & C(Of ComboBox)(F, "CB_EstiloDiv").SelectedIndex)
            Clic(F, "B_Cancelar")
        End Sub), R(DialogResult.Cancel), R(DialogResult.Yes)})
        Guion(Pasos.ToArray())
        Assert.Equal(0, FormMain.Main(New String() {"/Config"}))
        For i = 0 To Listas.Length - 1 : Assert.True(Texto(i, "ErrorUnidad" & Listas(i))) : Next
        Assert.Equal("estilo 2", Msgs(5))
        Assert.True(Texto(6, "Msg_Config8A") AndAlso Texto(6, "Msg_Config8B") AndAlso Msgs.Count = 8)
        Dim D As New ConfigData
        Assert.True(D.GetAlrBeepEnable() AndAlso D.GetPanelAlarmasVisible() AndAlso D.GetCloseLock())
        Assert.Equal({7, 3600, 0, 1}, {D.GetCantidadAlarmas(), D.GetTrendTime(), D.GetUnidadAceleracion(), D.GetUnidadVelocidad()})
        Using K = Registry.CurrentUser.OpenSubKey(PREF)
            Assert.Equal({Color.Orange.ToArgb(), "Puntos"}, {K.GetValue("ClrFondoAlarma"), K.GetValue("EstDiv")})
        End Using
    End Sub

    ''' <summary>FormConfig's checks; No to the unsaved-changes question closes without saving.</summary>
    <Fact>
    Public Sub ConfigChecksRefuseAndNoDiscards()
        Guion(P("FormConfig", Sub(F)
            C(Of CheckBox)(F, "ChB_Sonido").Checked = True
            C(Of ComboBox)(F, "CB_Silenciar").SelectedIndex = -1
            Clic(F, "B_Aceptar")
            C(Of ComboBox)(F, "CB_Silenciar").SelectedIndex = 2
            C(Of ComboBox)(F, "CB_TrendTime").SelectedIndex = -1
            Clic(F, "B_Aceptar")
            F.Close()
        End Sub), R(DialogResult.OK), R(DialogResult.OK), R(DialogResult.No))
        Call New FormConfig().ShowDialog()
        Assert.True(Texto(0, "Msg_Config7") AndAlso Texto(1, "Msg_Config9") AndAlso Texto(2, "Msg_Config8A"))
        Assert.False(ConfigService.GetAlrSoundEnable())
    End Sub

    ''' <summary>
    ''' The settings at the next start: /Default ignores them and saves no zoom; a
    ''' normal start applies them (rows, full screen, close lock, server lock, units, colour, zoom);
    ''' +/- and the wheel zoom, and closing saves it; with the zoom lock nothing zooms or is saved.
    ''' </summary>
    <Fact>
    Public Sub StartAppliesSettingsAndDefaultIgnoresThem()
        Dim S As New ConfigData, V As New ViewData, Zooms As New List(Of Single), Vistas As New List(Of Object)
        S.SetPanelAlarmasVisible(True) : S.SetCantidadAlarmas(4) : S.SetCloseLock(True) : S.SetTopMost(True) : S.SetUnidadVelocidad(1)
        V.SetZoomPlanta(1.5)
        Preferencias.ColorFondoAlarma = Color.Orange
        PrefService.Save()
        Preferencias.ColorFondoAlarma = Color.Yellow
        Dim Zoom = Sub(F As Form, Tecla As Keys, Rueda As Integer)
            Dim PP = C(Of PanelPlanta)(F, "PanelPlanta"), SV = C(Of Control)(PP, "SV_Planta")
            If Tecla <> Keys.None Then Llamar(SV, "ProcessCmdKey", New Message(), Tecla)
            If Rueda <> 0 Then Llamar(SV, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, Rueda))
            Zooms.Add(PP.ZoomGet())
        End Sub
        Guion(P("FormMain", Sub(F)                  ' /Default: designer zoom 2, "+" gives 2.5
            Zoom(F, Keys.Add, 0)
            Vistas.Add(C(Of ToolBar)(F, "TB_Servidores").Visible)
            F.Close()
        End Sub))
        FormMain.Main(New String() {"/Default"})
        Assert.Equal(1.5F, V.GetZoomPlanta())
        Guion(P("FormMain", Sub(F)                  ' 1.5 from [VISTA]; wheel 2, "-" 1.5, "+" 2
            Zoom(F, Keys.None, 0) : Zoom(F, Keys.None, 120) : Zoom(F, Keys.Subtract, 0) : Zoom(F, Keys.Oemplus, 0)
            Dim LV = C(Of DLista)(F, "LV_Alarmas")
            Vistas.AddRange({C(Of Panel)(F, "P_Alarmas").Height = 4 * LV.ItemHeight + LV.AltoEncabezado, F.FormBorderStyle,
                             F.Bounds = Screen.PrimaryScreen.Bounds, C(Of ToolBar)(F, "TB_Servidores").Visible,
                             Unidades.GetStrUnidad("mm/s"), Preferencias.ColorFondoAlarma.ToArgb()})
            F.Close()
            Vistas.Add(F.Visible)                   ' the close lock keeps it open
            GetType(FormMain).GetField("m_CloseLock", BF).SetValue(Nothing, False)
            F.Close()
        End Sub))
        FormMain.Main(New String() {})
        Assert.Equal(2.0F, V.GetZoomPlanta())
        S.SetZoomLock(True) : S.SetCloseLock(False) : V.SetZoomPlanta(9)     ' 9 is ignored at start
        Guion(P("FormMain", Sub(F)
            Zoom(F, Keys.Add, 120)
            F.Close()
        End Sub))
        FormMain.Main(New String() {})
        Assert.Equal(9.0F, V.GetZoomPlanta())
        Assert.Equal({2.5F, 1.5F, 2.0F, 1.5F, 2.0F, 2.0F}, Zooms.ToArray())
        Assert.Equal({True, True, FormBorderStyle.None, True, False, "ips", Color.Orange.ToArgb(), True}, Vistas.ToArray())
    End Sub

    ''' <summary>
    ''' The registry value Idioma (HKLM) sets the UI language, and the program's texts come
    ''' from its en and pt resources (Spanish is the neutral one); another value keeps the language.
    ''' </summary>
    <Fact>
    Public Sub LanguageComesFromIdioma()
        Dim Antes = Threading.Thread.CurrentThread.CurrentUICulture
        Try
            For Each Caso In {"Eng en New server", "Prt pt Novo servidor", "Esp es Nuevo servidor", "Fra es Nuevo servidor"}
                Dim C As String() = Caso.Split(New Char() {" "c}, 3)
                Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MAINTraq RealTime\Idioma", "Idioma", C(0))
                GetType(FormMain).GetMethod("AplicarIdioma", BF).Invoke(Nothing, Nothing)
                Assert.Equal(C(1), Threading.Thread.CurrentThread.CurrentUICulture.Name)
                Assert.Equal(C(2), MsgService.GetMsg("NuevoServidor"))
            Next
        Finally
            Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\MAINTraq RealTime", False)
            Threading.Thread.CurrentThread.CurrentUICulture = Antes
        End Try
    End Sub

End Class
