' Shows one machine of a monitoring server in a user control with three mutually exclusive views:
' a measurement screen drawn over a background image, live trends, and history curves with events.
' SetMaquina binds the server, group, machine and trend collection, assigns a fresh request id and
' asks the server for the background image in chunks. Each chunk is answered through SetImage, and
' the measurement items are built once the image is complete or fails. ActualizarEstado must be
' called periodically to refresh item values and the status bar. Server replies for history and
' events can arrive on another thread, so they are marshalled to the UI thread before they reach
' the history panel.
Option Explicit On
Imports Dalnolix.MTQOnLine
Imports Dalnolix.MTQOnLine.Entity
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO


''' <summary>
''' Holds the server, group, machine and trend collection set by SetMaquina; most methods
''' dereference them, so SetMaquina must run before any refresh, view switch or image reply.
''' </summary>
Public Class PanelMaquina

#Region " Eventos"
    ''' <summary>
    ''' Raised by SetMaquina with True only when the trend collection exists and has at least one
    ''' item, so the host can enable or disable the trend and history buttons.
    ''' </summary>
    Public Event OnShowTrendsHistoryEnabled(ByVal Value As Boolean)
    Public Event OnShowTrendsChanged(ByVal Value As Boolean)
    Public Event OnShowHistoryChanged(ByVal Value As Boolean)
    Public Event OnShowMachineChanged(ByVal Value As Boolean)
    ''' <summary>
    ''' Raised from the alarms menu with the alarm list type chosen from the machine's current alarm
    ''' state.
    ''' </summary>
    Public Event OnVerAlarmas(ByVal Tipo As Dalnolix.MTQOnLine.MTQService.AlrTipo)
    ''' <summary>
    ''' Raised from the measurement screen, its context menu and the trend panel, each carrying the
    ''' machine and the input whose properties should be shown.
    ''' </summary>
    Public Event OnVerPropiedadesEAnl(ByVal M As Dalnolix.MTQOnLine.Entity.Maquina, ByVal EA As Dalnolix.MTQOnLine.Entity.MEntradaAnalogica)
    Public Event OnVerPropiedadesEPar(ByVal M As Dalnolix.MTQOnLine.Entity.Maquina, ByVal Par As Dalnolix.MTQOnLine.Entity.Parametro)
    Public Event OnVerPropiedadesERpm(ByVal M As Dalnolix.MTQOnLine.Entity.Maquina, ByVal ER As Dalnolix.MTQOnLine.Entity.MEntradaRpm)
    Public Event OnVerPropiedadesEPnt(ByVal M As Dalnolix.MTQOnLine.Entity.Maquina, ByVal EP As Dalnolix.MTQOnLine.Entity.MEntradaPunto)
    Public Event OnVerPropiedadesEDig(ByVal M As Dalnolix.MTQOnLine.Entity.Maquina, ByVal ED As Dalnolix.MTQOnLine.Entity.MEntradaDigital)
#End Region

#Region " Variables Privadas"
    ''' <summary>
    ''' Set together by SetMaquina; m_T is also replaced whenever the trend panel reports that its
    ''' collection changed.
    ''' </summary>
    Private m_G As GrupoDeMaquinas
    Private m_M As Maquina
    Private m_T As PanelTendencias.ColeccionDeTrendItems
    ''' <summary>
    ''' Correlates image requests with replies; SetImage drops any chunk whose id differs, so
    ''' replies for a previously bound machine are ignored.
    ''' </summary>
    Private m_Id As Integer

#Region " Variables Publicas"
    Public ReadOnly Property Maquina() As Dalnolix.MTQOnLine.Entity.Maquina
        Get
            Return m_M
        End Get
    End Property

    Public ReadOnly Property Grupo() As Dalnolix.MTQOnLine.Entity.GrupoDeMaquinas
        Get
            Return m_G
        End Get
    End Property

    Public ReadOnly Property Servidor() As MTQServidor
        Get
            Return m_S
        End Get
    End Property

    ''' <summary>
    ''' Builds a display path from server, group and machine names separated by " \ ", for example
    ''' "S1 \ Line A \ Pump 3"; it fails if SetMaquina has not run yet.
    ''' </summary>
    Public ReadOnly Property Path() As String
        Get
            Return m_S.Nombre & " \ " & m_G.Nombre & " \ " & m_M.Nombre
        End Get
    End Property

    ''' <summary>
    ''' Reads from the trends panel but writes to both the trends and history panels, keeping
    ''' variable selection consistent across the two views.
    ''' </summary>
    Public Property TrendVarSelectEnabled() As Boolean
        Get
            Return P_Tendencias.VarSelectEnabled
        End Get
        Set(ByVal Value As Boolean)
            P_Tendencias.VarSelectEnabled = Value
            P_Historicos.VarSelectEnabled = Value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive variable list and event history
    ''' replies from whichever server is currently bound.
    ''' </summary>
    Private WithEvents m_S As MTQServidor

#Region " Variables de Imagenes"
    ''' <summary>
    ''' Largest number of image bytes asked for in one request; GetImageData caps each chunk at this
    ''' size.
    ''' </summary>
    Private Const IMG_MAXSIZE As Integer = 8192

    ''' <summary>
    ''' Chunked download state: m_Offset is the next byte to request, m_TotalLen the full image size
    ''' and m_Size the length of the chunk currently awaited.
    ''' </summary>
    Private m_Offset As Integer = 0
    Private m_TotalLen As Integer
    Private m_Size As Integer
    ''' <summary>
    ''' True when a chunk arrived while the panel was hidden and must be requested again.
    ''' </summary>
    Private m_Pendiente As Boolean = False


#End Region

#End Region

#Region " Indicar que Mostrar"
    ''' <summary>
    ''' The three view flags are kept mutually exclusive by the Show property setters, which clear
    ''' the other two flags directly without raising their change events.
    ''' </summary>
    Private m_ShowTrends As Boolean = False
    Private m_ShowHistory As Boolean = False
    Private m_ShowMachine As Boolean = False
#End Region

#Region " Display Image"
    ''' <summary>
    ''' Receives the image bytes chunk by chunk; it is sized to the full image length in LoadImagen
    ''' before the first request.
    ''' </summary>
    Private m_ImgBuffer As Byte()
#End Region

    'Constructors
    Public Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or _
            ControlStyles.UserPaint, True)
    End Sub

#Region " Funciones Publicas"


#Region " Seteo de Maquina"
    ''' <summary>
    ''' Rebinds the panel to a machine and restarts its loading: trend availability, background
    ''' image, measurement items and history initialisation. It is also called from ActualizarEstado
    ''' when the machine object is replaced on the server.
    ''' </summary>
    Friend Sub SetMaquina(ByVal S As MTQServidor, ByVal G As GrupoDeMaquinas, ByVal M As Maquina, ByVal T As PanelTendencias.ColeccionDeTrendItems)
        m_S = S
        m_G = G
        m_M = M
        m_T = T

        '--- Genera Nuevo ID Para esta Maquina
        m_Id = QuestionId.Next()

        ' With no trend items, both trend and history views are forced off so the panel cannot
        ' stay on a view that has nothing to show.
        If Not (m_T Is Nothing) Then
            If m_T.Count <> 0 Then
                RaiseEvent OnShowTrendsHistoryEnabled(True)
                ' Only called when items exist; it gives a valid colour index to each visible
                ' trend that lacks one.
                SetColores()
            Else
                RaiseEvent OnShowTrendsHistoryEnabled(False)
                ShowTrends = False
                ShowHistory = False
            End If
        Else
            RaiseEvent OnShowTrendsHistoryEnabled(False)
            ShowTrends = False
            ShowHistory = False
        End If

        ' The wait cursor stays until the items are loaded: here when there is no image, otherwise
        ' in MostrarImagen after the last chunk.
        Me.Cursor = Cursors.WaitCursor

        SV_Mediciones.BeginUpdate()
        SV_Mediciones.Items.Clear() '--- Borra Todos los Items
        ' LoadImagen returns True only when the machine has no image; otherwise loading continues
        ' asynchronously and the measurement items are created later by MostrarImagen.
        If LoadImagen() Then
            'Cargar Las Mediciones Completas
            SetVariables()
            P_Cargando.Hide()
            Me.Cursor = Cursors.Default
        End If
        SV_Mediciones.EndUpdate()
        SV_Mediciones.Refresh()

        'Cargar Historicos
        P_Historicos.BeginUpdate()
        ' Histories are initialised on every rebind regardless of which view is visible.
        P_Historicos.Iniciar()
        P_Historicos.EndUpdate()

    End Sub

    ''' <summary>
    ''' The view setters exit early when the value is unchanged, so each active flag is cleared
    ''' first and set again to rerun the setter's side effects (panel loading, showing and hiding)
    ''' for the newly bound machine.
    ''' </summary>
    Friend Sub Init()
        If ShowTrends Then
            m_ShowTrends = False
            ShowTrends = True
        End If
        If ShowHistory Then
            m_ShowHistory = False
            ShowHistory = True
        End If
    End Sub

#End Region

#Region " Zoom"
    Public Sub ZoomLock()
        SV_Mediciones.ZoomEnable = False
    End Sub
    Public Sub ZoomSet(ByVal Value As Single)
        ' Only zoom factors strictly between 0.4 and 5 are applied; 0.4 or 5 themselves are
        ' ignored, and the current zoom is kept.
        If Value > 0.4 And Value < 5 Then
            SV_Mediciones.Zoom = Value
        End If
    End Sub

    Public Function ZoomGet() As Single
        Return SV_Mediciones.Zoom
    End Function

#End Region

#Region " Que Cuadro Mostrar"
    Public Property ShowTrends() As Boolean
        Get
            Return m_ShowTrends
        End Get
        Set(ByVal Value As Boolean)
            ' Skipping unchanged values also suppresses a duplicate OnShowTrendsChanged event.
            If m_ShowTrends = Value Then
                Exit Property
            End If

            m_ShowTrends = Value
            ' Turning trends off only updates the flag and raises the event; panels are switched
            ' when another view is turned on.
            If m_ShowTrends Then
                P_Tendencias.SetTrends(m_S, m_M, m_T)
                P_Tendencias.Show()
                P_Mediciones.Hide()
                P_Historicos.Hide()

                ' The other flags are cleared without their events, so listeners learn of the
                ' switch only from this view's change event.
                m_ShowHistory = False
                m_ShowMachine = False

                ' Opens the trend selection dialog when selection is enabled and no trend is
                ' visible yet.
                CfgTrends()
            End If
            RaiseEvent OnShowTrendsChanged(m_ShowTrends)
        End Set
    End Property

    Public Property ShowHistory() As Boolean
        Get
            Return m_ShowHistory
        End Get
        Set(ByVal Value As Boolean)
            If m_ShowHistory = Value Then
                Exit Property
            End If

            m_ShowHistory = Value
            If m_ShowHistory Then
                ' History curves are rebuilt from the visible trend items before the panel is
                ' shown.
                CargarHistoricos()
                P_Historicos.Show()
                P_Mediciones.Hide()
                P_Tendencias.Hide()

                m_ShowTrends = False
                m_ShowMachine = False

                CfgTrends()
            End If
            RaiseEvent OnShowHistoryChanged(m_ShowHistory)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other views, showing the machine screen needs no loading or trend configuration.
    ''' </summary>
    Public Property ShowMachine() As Boolean
        Get
            Return m_ShowMachine
        End Get
        Set(ByVal Value As Boolean)
            If m_ShowMachine = Value Then
                Exit Property
            End If

            m_ShowMachine = Value
            If m_ShowMachine Then
                P_Mediciones.Show()
                P_Historicos.Hide()
                P_Tendencias.Hide()

                m_ShowTrends = False
                m_ShowHistory = False
            End If
            RaiseEvent OnShowMachineChanged(m_ShowMachine)
        End Set
    End Property

#End Region

#Region " Estado Actual"
    'Visualizacion de datos
    Public Sub ActualizarEstado()
        Dim G As GrupoDeMaquinas
        Dim M As Maquina
        Dim encontrado As Boolean

        ' When the server no longer holds this exact machine object, the machine is looked up by
        ' name in every group and rebound; if no match is found, the refresh continues with the
        ' old object.
        If Not m_S.Maquinas.Contains(m_M) Then
            For Each G In m_S.GrupoDeMaquinas
                For Each M In G.Maquinas
                    ' Names are compared case-insensitively, so "Pump1" matches "PUMP1".
                    If String.Compare(m_M.Nombre, M.Nombre, True) = 0 Then
                        SetMaquina(m_S, G, M, m_S.TendenciasGet(M))
                        ' After rebinding, Init restores the active view for the new machine and
                        ' this refresh pass ends; values are refreshed on the next call.
                        Init()
                        Exit Sub
                    End If
                Next
            Next
        End If

        ' Connection state drives every item: when not connected, items show placeholders and
        ' disconnected colours instead of values.
        encontrado = (m_S.CxStatus = MTQServidor.EstadoDeConexion.Conectado)

        ' Exceptions during item refresh are swallowed so one failing item or control cannot stop
        ' the trend and status bar updates that follow.
        Try
            SV_Mediciones.BeginUpdate()
            Try

                Dim Item As ValorItem
                For Each Item In SV_Mediciones.Items
                    ' Every item on the screen implements ValorItem, since SetVariables adds only
                    ' DigItem, VarItem, RpmItem and PntItem.
                    Item.ActualizarValores(encontrado)
                Next
            Catch e As Exception
            End Try
            SV_Mediciones.EndUpdate()
            SV_Mediciones.Refresh()
        Catch e As Exception
        End Try

        Try
            P_Tendencias.Actualizar()
        Catch e As Exception
        End Try

        Try
            SB_Estado.BeginUpdate()
            Try
                If encontrado Then

                    ' The status text combines the machine name with the machine's present or
                    ' absent process text, or "----" when there is no signal.
                    Select Case m_M.Estado.Proceso
                        Case MaqStatus.EMaqEdProceso.Presente
                            SB_Estado.Texto = m_M.Nombre & ": " & m_M.TextoProcesoPresente
                        Case MaqStatus.EMaqEdProceso.Ausente
                            SB_Estado.Texto = m_M.Nombre & ": " & m_M.TextoProcesoAusente
                        Case MaqStatus.EMaqEdProceso.Sin_Senal
                            SB_Estado.Texto = m_M.Nombre & ": ----"
                    End Select

                    ' Colour priority follows the machine alarm: danger is red, attention yellow,
                    ' and normal is grey when an instrument fault is flagged, otherwise green.
                    Select Case m_M.Estado.Alarma
                        Case MaqStatus.EMaqEdAlarma.Peligro
                            SB_Estado.Estado = StatusBarWithProgress.EEstado.Rojo
                        Case MaqStatus.EMaqEdAlarma.Atencion
                            SB_Estado.Estado = StatusBarWithProgress.EEstado.Amarillo
                        Case MaqStatus.EMaqEdAlarma.Normal
                            If m_M.Estado.FallaInst Then
                                SB_Estado.Estado = StatusBarWithProgress.EEstado.Gris
                            Else
                                SB_Estado.Estado = StatusBarWithProgress.EEstado.Verde
                            End If
                    End Select
                Else
                    ' Disconnected servers always show the placeholder text and grey, whatever the
                    ' last known machine state.
                    SB_Estado.Texto = m_M.Nombre & ": ----"
                    SB_Estado.Estado = StatusBarWithProgress.EEstado.Gris
                End If
            Catch e As Exception
            End Try
            SB_Estado.EndUpdate()
            SB_Estado.Refresh()
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only visible trends with an index outside 0 to 9 are given a new one; hidden trends keep
    ''' their index.
    ''' </summary>
    Private Sub SetColores()
        Dim T As PanelTendencias.TrendItem
        For Each T In m_T
            If T.Visible Then
                If T.ColorIdx < 0 OrElse T.ColorIdx >= 10 Then
                    'Buscar Color Libre
                    T.m_ColorIdx = GetFreeColorIdx()
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the lowest index from 0 to 9 not used by a visible trend; for example with visible
    ''' trends on 0 and 2, it returns 1.
    ''' </summary>
    Private Function GetFreeColorIdx() As Integer
        Dim i As Integer
        For i = 0 To 9
            If ColorIdxFree(i) Then
                Return i
            End If
        Next
        ' When all ten indices are taken, 9 is reused, so several trends may share that colour.
        Return 9
    End Function

    ''' <summary>
    ''' Hidden trends never block an index, so a colour freed by hiding a trend can be handed to
    ''' another one.
    ''' </summary>
    Private Function ColorIdxFree(ByVal Index As Integer) As Boolean
        Dim T As PanelTendencias.TrendItem
        For Each T In m_T
            If T.Visible Then
                If T.ColorIdx = Index Then
                    Return False
                End If
            End If
        Next
        Return True
    End Function

#Region " Display Image"

    ''' <summary>
    ''' Clears the current image, then for a non-empty image resets the download state, sizes the
    ''' buffer and asks for the first chunk. The False result tells SetMaquina to wait for SetImage
    ''' instead of loading items now.
    ''' </summary>
    Private Function LoadImagen() As Boolean
        SV_Mediciones.Imagen = Nothing
        If m_M.ImagenSize > 0 Then
            m_TotalLen = m_M.ImagenSize
            m_Offset = 0
            m_Pendiente = False
            ' ReDim with m_TotalLen - 1 gives exactly m_TotalLen bytes, since VB arrays are
            ' declared by upper bound.
            ReDim m_ImgBuffer(m_TotalLen - 1)
            GetImageData()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Computes the next chunk from the remaining bytes and requests it; returns False when the
    ''' whole image has already arrived.
    ''' </summary>
    Private Function GetImageData() As Boolean
        '--- Obtener Si me Quedan Bytes por Pedir
        m_Size = m_TotalLen - m_Offset
        If m_Size > 0 Then
            ' For a 20000 byte image, chunks are 8192, 8192 and 3616 bytes at offsets 0, 8192 and
            ' 16384.
            If m_Size > IMG_MAXSIZE Then
                m_Size = IMG_MAXSIZE
            End If
            P_Cargando.Show()
            m_S.GetImage(m_Id, m_M, m_Offset, m_Size)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Receives one image chunk from the server. Replies from another server or for another request
    ''' id are ignored; a valid chunk is appended and the next one requested, and the last chunk
    ''' triggers decoding and display.
    ''' </summary>
    Public Sub SetImage(ByVal MtqSrv As MTQServidor, ByVal Id As Integer, ByVal Img As Byte(), ByVal Offset As Integer)
        If m_S IsNot MtqSrv Then
            Exit Sub
        End If
        If m_Id <> Id Then
            Exit Sub
        End If
        '--- Valida mi Panel
        If Not Me.Visible Then
            P_Cargando.Show()
            m_Pendiente = True
            Exit Sub
        End If

        ' A chunk is accepted only when its length equals the requested size and its offset
        ' matches the expected one; anything else ends the download.
        If Not (Img Is Nothing) AndAlso Img.Length = m_Size AndAlso Offset = m_Offset Then
            Array.Copy(Img, 0, m_ImgBuffer, m_Offset, m_Size)
            m_Offset += m_Size
            ' GetImageData returning False means no bytes remain, so the buffer now holds the
            ' whole image.
            If Not GetImageData() Then
                Try
                    MostrarImagen(ByteToImagen(m_ImgBuffer))
                    P_Cargando.Hide()
                Catch e As Exception
                    MostrarImagen(Nothing)
                    P_Cargando.Hide()
                End Try
            End If
        Else
            ' An empty, short or misplaced chunk abandons the image but still loads the
            ' measurement items over a blank background.
            MostrarImagen(Nothing)
            P_Cargando.Hide()
        End If
    End Sub


    ''' <summary>
    ''' Decodes the assembled bytes with BinaryFormatter; a decoded object that is not an Image
    ''' yields Nothing.
    ''' </summary>
    Private Function ByteToImagen(ByVal Img As Byte()) As Image
        Dim M As New MemoryStream(Img)
        Dim bF As New BinaryFormatter
        ' The binder is consulted for each type named in the stream, so non-image types stop
        ' deserialisation with an exception.
        bF.Binder = New ImagenBinder
        Dim tmp As Object
        tmp = bF.Deserialize(M)
        If TypeOf (tmp) Is Image Then
            Return DirectCast(tmp, Image)
        Else
            Return Nothing
        End If
    End Function

    '--- Solo permite deserializar tipos de imagen
    Private Class ImagenBinder
        Inherits SerializationBinder

        ''' <summary>
        ''' Resolves the type from its name and assembly and accepts it only when it is Image or
        ''' derives from it; an unresolvable name is rejected the same way.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim T As Type = Type.GetType(typeName & ", " & assemblyName)
            If T Is Nothing OrElse Not GetType(Image).IsAssignableFrom(T) Then
                Throw New SerializationException("Tipo no permitido: " & typeName)
            End If
            Return T
        End Function
    End Class

    ''' <summary>
    ''' Shared end of every image download path, successful or not: it sets the background (possibly
    ''' Nothing), restores the cursor and builds the measurement items.
    ''' </summary>
    Private Sub MostrarImagen(ByVal Img As Image)
        SV_Mediciones.BeginUpdate()
        P_Cargando.Hide()
        Me.Cursor = Cursors.Default
        SV_Mediciones.Imagen = Img
        SetVariables()                 '--Cargar Variables
        SV_Mediciones.EndUpdate()
        SV_Mediciones.Refresh()

    End Sub

    ''' <summary>
    ''' Rebuilds every item from the machine inputs in a fixed order, digital, analog, rpm, then
    ''' points, passing the connection state so each item starts with correct colours.
    ''' </summary>
    Private Sub SetVariables()
        Dim conect As Boolean
        conect = (m_S.CxStatus = MTQServidor.EstadoDeConexion.Conectado)
        SV_Mediciones.BeginUpdate()
        SV_Mediciones.Items.Clear() '--- Borra Todos los Items

        Dim ED As MEntradaDigital
        For Each ED In m_M.EntradasDigitales
            SV_Mediciones.Items.Add(New DigItem(ED, conect))
        Next

        Dim EA As MEntradaAnalogica
        For Each EA In m_M.EntradasAnalogicas
            SV_Mediciones.Items.Add(New VarItem(EA, conect))
        Next

        Dim ER As MEntradaRpm
        For Each ER In m_M.EntradasRpms
            SV_Mediciones.Items.Add(New RpmItem(ER, conect))
        Next

        Dim EP As MEntradaPunto
        For Each EP In m_M.EntradasPuntos
            SV_Mediciones.Items.Add(New PntItem(EP, conect))
        Next

        SV_Mediciones.EndUpdate()
        SV_Mediciones.Refresh()
    End Sub
#End Region

#End Region

#Region " Calculos"
    ''' <summary>
    ''' Opens trend configuration only when selection is enabled, the collection has items and none
    ''' of them is visible; any visible item leaves the selection alone.
    ''' </summary>
    Private Sub CfgTrends()
        If Not TrendVarSelectEnabled Then Exit Sub
        If m_T Is Nothing Then Exit Sub
        If m_T.Count = 0 Then Exit Sub
        Dim Item As PanelTendencias.TrendItem
        For Each Item In m_T
            If Item.Visible Then
                Exit Sub
            End If
        Next
        TenConfig()
    End Sub

    ''' <summary>
    ''' The dialog edits the shared trend collection; only on OK are the history curves rebuilt and
    ''' the trend panel given the updated collection.
    ''' </summary>
    Private Sub TenConfig()
        If Not TrendVarSelectEnabled Then Exit Sub
        Dim F As New FormTendenciasSelect(m_T)
        ' The dialog is made topmost before being shown modally.
        TopMostService.SetTopMost(F)
        If F.ShowDialog = DialogResult.OK Then
            CargarHistoricos()
            P_Tendencias.SetTrends(m_S, m_M, m_T)
        End If
    End Sub
#End Region

#Region " Tendencias"

    ''' <summary>
    ''' Maps the trend item's concrete type to the matching property event; dynamic trends report
    ''' their point input, and any other item type raises nothing.
    ''' </summary>
    Private Sub PT_Mediciones_OnMostrorPropiedades(ByVal Value As PanelTendencias.TrendItem) Handles P_Tendencias.OnMostrarPropiedades
        If TypeOf (Value) Is PanelTendencias.TrendAnl Then
            RaiseEvent OnVerPropiedadesEAnl(m_M, DirectCast(Value, PanelTendencias.TrendAnl).EntradaAnalogica)
        ElseIf TypeOf (Value) Is PanelTendencias.TrendRpm Then
            RaiseEvent OnVerPropiedadesERpm(m_M, DirectCast(Value, PanelTendencias.TrendRpm).EntradaRpm)
        ElseIf TypeOf (Value) Is PanelTendencias.TrendDig Then
            RaiseEvent OnVerPropiedadesEDig(m_M, DirectCast(Value, PanelTendencias.TrendDig).EntradaDigital)
        ElseIf TypeOf (Value) Is PanelTendencias.TrendDyn Then
            RaiseEvent OnVerPropiedadesEPnt(m_M, DirectCast(Value, PanelTendencias.TrendDyn).EntradaPunto)
        ElseIf TypeOf (Value) Is PanelTendencias.TrendPar Then
            RaiseEvent OnVerPropiedadesEPar(m_M, DirectCast(Value, PanelTendencias.TrendPar).EntradaParametro)
        End If
    End Sub

    Private Sub P_Tendencias_OnTendenciasChanged() Handles P_Tendencias.OnTendenciasChanged
        ' Keeps this panel's collection reference equal to the trends panel's, since history
        ' loading and saving read m_T.
        m_T = P_Tendencias.Tendencias
    End Sub

    Private Sub P_Tendencias_OnConfigurarTendencias() Handles P_Tendencias.OnConfigurarTendencias
        TenConfig()
    End Sub

#End Region

#Region " Historicos"

    ''' <summary>
    ''' Lets the host ask the history panel to refresh its events.
    ''' </summary>
    Public Sub PanelHistoricosEventosActualizar()
        P_Historicos.EventosActualizar()
    End Sub
    ''' <summary>
    ''' Syncs the history panel with the trend collection: each visible item is added as a curve
    ''' with its id, unit, colour and range, each hidden item is removed if present, and the visible
    ''' selection is then saved.
    ''' </summary>
    Private Sub CargarHistoricos()
        Dim T As PanelTendencias.TrendItem
        Dim Id As Tendencias.CurvaId
        Dim VD As MEntradaPunto.MVariableDinamica
        Dim EP As MEntradaPunto
        Dim EA As MEntradaAnalogica
        Dim Par As Parametro
        Dim ER As MEntradaRpm
        Dim ED As MEntradaDigital
        Dim Id2 As Tendencias.CurvaId
        Dim EP2 As MEntradaPunto
        Dim VD2 As MEntradaPunto.MVariableDinamica
        Dim Par2 As Parametro

        P_Historicos.BeginUpdate()
        For Each T In m_T
            If T.Visible Then
                ' CurvaId identifies a curve by machine index, variable type, index within the
                ' machine's list of that type and a sub index used only for dynamic variables.
                Id.MIndex = CShort(m_M.Indice)

                If TypeOf (T) Is PanelTendencias.TrendDyn Then

                    EP = DirectCast(T, PanelTendencias.TrendDyn).EntradaPunto
                    VD = DirectCast(T, PanelTendencias.TrendDyn).VariableDinamica
                    ' Indices come from the item's position in the machine's input lists, so the
                    ' same input always maps to the same id; for example the third point input
                    ' with its second variable gives VarIndex 2 and VarSubIndex 1.
                    Id.VarIndex = CShort(m_M.EntradasPuntos.IndexOf(EP))
                    Id.Tipo = MTQService.VarTipo.Dinamica
                    Id.VarSubIndex = CShort(m_M.EntradasPuntos(Id.VarIndex).Variables.IndexOf(VD))
                    ' The curve's range comes from the variable's alarm configuration, and the
                    ' inverted flag is passed when its processing type is Invertida.
                    P_Historicos.AgregarVariable(Id, T.Nombre, T.Unidad, T.KUnidad, T.ColorIdx, VD.AlrCfg.RangoMin, VD.AlrCfg.RangoMax, VD.Procesamiento = MEntradaPunto.MVariableDinamica.Tipo.Invertida, False)

                ElseIf TypeOf (T) Is PanelTendencias.TrendAnl Then

                    EA = DirectCast(T, PanelTendencias.TrendAnl).EntradaAnalogica
                    Id.VarIndex = CShort(m_M.EntradasAnalogicas.IndexOf(DirectCast(T, PanelTendencias.TrendAnl).EntradaAnalogica))
                    Id.Tipo = MTQService.VarTipo.Anl
                    Id.VarSubIndex = 0
                    P_Historicos.AgregarVariable(Id, T.Nombre, T.Unidad, T.KUnidad, T.ColorIdx, EA.AlrCfg.RangoMin, EA.AlrCfg.RangoMax, False, False)

                ElseIf TypeOf (T) Is PanelTendencias.TrendPar Then

                    Par = DirectCast(T, PanelTendencias.TrendPar).EntradaParametro
                    Id.VarIndex = CShort(m_M.Parametros.IndexOf(Par))
                    Id.Tipo = MTQService.VarTipo.Par
                    Id.VarSubIndex = 0
                    P_Historicos.AgregarVariable(Id, T.Nombre, T.Unidad, T.KUnidad, T.ColorIdx, Par.AlrCfg.RangoMin, Par.AlrCfg.RangoMax, False, False)

                ElseIf TypeOf (T) Is PanelTendencias.TrendRpm Then

                    ER = DirectCast(T, PanelTendencias.TrendRpm).EntradaRpm
                    Id.VarIndex = CShort(m_M.EntradasRpms.IndexOf(DirectCast(T, PanelTendencias.TrendRpm).EntradaRpm))
                    Id.Tipo = MTQService.VarTipo.Rpm
                    Id.VarSubIndex = 0
                    P_Historicos.AgregarVariable(Id, T.Nombre, T.Unidad, T.KUnidad, T.ColorIdx, ER.AlrCfg.RangoMin, ER.AlrCfg.RangoMax, False, False)

                ElseIf TypeOf (T) Is PanelTendencias.TrendDig Then

                    ED = DirectCast(T, PanelTendencias.TrendDig).EntradaDigital
                    Id.VarIndex = CShort(m_M.EntradasDigitales.IndexOf(DirectCast(T, PanelTendencias.TrendDig).EntradaDigital))
                    Id.Tipo = MTQService.VarTipo.Dig
                    Id.VarSubIndex = 0
                    ' Digital inputs have no alarm range, so a fixed range of -0.2 to 1.8 is used
                    ' and the final flag is passed as True only for this type.
                    P_Historicos.AgregarVariable(Id, T.Nombre, T.Unidad, T.KUnidad, T.ColorIdx, -0.2, 1.8, False, True)

                End If

            Else

                ' Hidden items need the same id as when they were added, so it is built the same
                ' way as for visible ones.
                Id2.MIndex = CShort(m_M.Indice)

                If TypeOf (T) Is PanelTendencias.TrendDyn Then

                    EP2 = DirectCast(T, PanelTendencias.TrendDyn).EntradaPunto
                    VD2 = DirectCast(T, PanelTendencias.TrendDyn).VariableDinamica
                    Id2.VarIndex = CShort(m_M.EntradasPuntos.IndexOf(EP2))
                    Id2.Tipo = MTQService.VarTipo.Dinamica
                    Id2.VarSubIndex = CShort(m_M.EntradasPuntos(Id2.VarIndex).Variables.IndexOf(VD2))

                ElseIf TypeOf (T) Is PanelTendencias.TrendAnl Then

                    Id2.VarIndex = CShort(m_M.EntradasAnalogicas.IndexOf(DirectCast(T, PanelTendencias.TrendAnl).EntradaAnalogica))
                    Id2.Tipo = MTQService.VarTipo.Anl
                    Id2.VarSubIndex = 0

                ElseIf TypeOf (T) Is PanelTendencias.TrendPar Then

                    Par2 = DirectCast(T, PanelTendencias.TrendPar).EntradaParametro
                    Id2.VarIndex = CShort(m_M.Parametros.IndexOf(Par2))
                    Id2.Tipo = MTQService.VarTipo.Par
                    Id2.VarSubIndex = 0

                ElseIf TypeOf (T) Is PanelTendencias.TrendRpm Then

                    Id2.VarIndex = CShort(m_M.EntradasRpms.IndexOf(DirectCast(T, PanelTendencias.TrendRpm).EntradaRpm))
                    Id2.Tipo = MTQService.VarTipo.Rpm
                    Id2.VarSubIndex = 0

                ElseIf TypeOf (T) Is PanelTendencias.TrendDig Then

                    Id2.VarIndex = CShort(m_M.EntradasDigitales.IndexOf(DirectCast(T, PanelTendencias.TrendDig).EntradaDigital))
                    Id2.Tipo = MTQService.VarTipo.Dig
                    Id2.VarSubIndex = 0

                End If

                ' Removal is skipped when the curve was never added, for example for a trend that
                ' was hidden from the start.
                If P_Historicos.Variables.Contains(Id2) Then
                    P_Historicos.QuitarVariable(Id2)
                End If

            End If
        Next


        P_Historicos.EndUpdate()
        P_Historicos.Refresh()

        ' Saving runs after every history rebuild, so the stored selection follows each dialog
        ' change and view switch.
        GuardarTendencias()

    End Sub

    ''' <summary>
    ''' Stores the names of visible trends for this server and machine, numbered from 1; with five
    ''' items of which the first, third and fourth are visible, names go to slots 1, 2 and 3 and the
    ''' count becomes 3.
    ''' </summary>
    Private Sub GuardarTendencias()
        Dim i As Integer = 0
        Dim lista As New TrendService(m_S.Nombre, m_M.Nombre)
        ' The count is reset before names are written and set to the final number only afterwards.
        lista.SetCantDeVariables(0)
        Dim tend As PanelTendencias.TrendItem

        For Each tend In m_T
            If tend.Visible Then
                i += 1
                lista.SetVariable(i, tend.Nombre)
            End If
        Next
        lista.SetCantDeVariables(i)
    End Sub

    Private Sub P_Historicos_OnPedirVariable(ByVal Id As Tendencias.CurvaId, ByVal Desde As Date, ByVal Hasta As Date, ByVal Cantidad As Integer) Handles P_Historicos.OnPedirVariable
        ' Forwards the history panel's curve request to the server; the answer arrives through
        ' OnVariableList.
        m_S.GetVariableList(Id.MIndex, Id.Tipo, Id.VarIndex, Id.VarSubIndex, Desde, Hasta, Cantidad)
    End Sub

    Private Sub P_Historicos_OnEventosPedirHistorial(ByVal Desde As Date, ByVal Hasta As Date) Handles P_Historicos.OnEventosPedirHistorial
        ' Asks for at most 500 events of this machine in the date range; the request id 3 is what
        ' MTQS_OnHistorialEventos later checks to accept the reply.
        m_S.GetEventos(3, Nothing, m_M, Desde, Hasta, 500)
    End Sub

    Private Sub P_Historicos_OnConfigurarTendencias() Handles P_Historicos.OnConfigurarTendencias
        TenConfig()
    End Sub

    Private Delegate Sub DOnVariableList(ByVal Sender As MTQServidor, ByVal Valores() As Single, ByVal Tiempos() As Date, ByVal MIndex As Short, ByVal Tipo As Dalnolix.MTQOnLine.MTQService.VarTipo, ByVal VarIndex As Short, ByVal VarSubIndex As Short, ByVal Desde As Date, ByVal Hasta As Date)
    ''' <summary>
    ''' Server replies may come from a non-UI thread, so they are marshalled with Invoke; any
    ''' failure, such as the control having no window handle, is swallowed and the reply dropped.
    ''' </summary>
    Private Sub MTQService_OnVariableList(ByVal Sender As MTQServidor, ByVal Valores() As Single, ByVal Tiempos() As Date, ByVal MIndex As Short, ByVal Tipo As Dalnolix.MTQOnLine.MTQService.VarTipo, ByVal VarIndex As Short, ByVal VarSubIndex As Short, ByVal Desde As Date, ByVal Hasta As Date) Handles m_S.OnVariableList
        Try
            Invoke(New DOnVariableList(AddressOf MTQS_OnVariableList), Sender, Valores, Tiempos, MIndex, Tipo, VarIndex, VarSubIndex, Desde, Hasta)
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread; replies from another server are ignored, and the curve id is rebuilt
    ''' from the reply fields so the history panel can match it to the requested curve.
    ''' </summary>
    Private Sub MTQS_OnVariableList(ByVal Sender As MTQServidor, ByVal Valores() As Single, ByVal Tiempos() As Date, ByVal MIndex As Short, ByVal Tipo As Dalnolix.MTQOnLine.MTQService.VarTipo, ByVal VarIndex As Short, ByVal VarSubIndex As Short, ByVal Desde As Date, ByVal Hasta As Date)
        If Sender Is m_S Then
            Dim Id As Tendencias.CurvaId
            Id.MIndex = MIndex
            Id.VarIndex = VarIndex
            Id.Tipo = Tipo
            Id.VarSubIndex = VarSubIndex
            P_Historicos.AgregarCurva(Valores, Tiempos, Id, Desde, Hasta)

        End If

    End Sub

    Private Delegate Sub DOnHistorialEventos(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Eventos As ColeccionDeEventos)
    Private Sub MTQService_OnHistorialEventos(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Eventos As ColeccionDeEventos) Handles m_S.OnHistorialEventos
        Try
            Invoke(New DOnHistorialEventos(AddressOf MTQS_OnHistorialEventos), Sender, Id, MIndex, Eventos)
        Catch e As Exception
        End Try
    End Sub

    Private Sub MTQS_OnHistorialEventos(ByVal Sender As MTQServidor, ByVal Id As Integer, ByVal MIndex As Short, ByVal Eventos As ColeccionDeEventos)
        ' Only replies from the bound server carrying request id 3, the id used by the event
        ' history request, are accepted.
        If Sender Is m_S AndAlso Id = 3 Then
            P_Historicos.EventosAgregar(Eventos)
        End If
    End Sub

#End Region

#Region " Contextmenu"
    Private Sub CM_Mediciones_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Mediciones.Popup
        ' The properties entry and its separator are shown only while the mouse is over a screen
        ' item.
        MI_Propiedades.Visible = Not (SV_Mediciones.MouseItem Is Nothing)
        MI_Separador.Visible = MI_Propiedades.Visible
    End Sub

    Private Sub MI_Alarmas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Alarmas.Click
        ' Danger and attention show active alarms; in the normal state an instrument fault shows
        ' the instrument fault list, otherwise active alarms.
        Select Case m_M.Estado.Alarma
            Case MaqStatus.EMaqEdAlarma.Peligro
                RaiseEvent OnVerAlarmas(MTQService.AlrTipo.Activas)
            Case MaqStatus.EMaqEdAlarma.Atencion
                RaiseEvent OnVerAlarmas(MTQService.AlrTipo.Activas)
            Case Else
                If m_M.Estado.FallaInst Then
                    RaiseEvent OnVerAlarmas(MTQService.AlrTipo.FallaInst)
                Else
                    RaiseEvent OnVerAlarmas(MTQService.AlrTipo.Activas)
                End If
        End Select

    End Sub

    Private Sub MI_Propiedades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Propiedades.Click
        ' Only items implementing ValorItem carry an input whose properties can be shown.
        If Not (TypeOf (SV_Mediciones.MouseItem) Is ValorItem) Then Exit Sub

        Dim i As ValorItem
        i = DirectCast(SV_Mediciones.MouseItem, ValorItem)

        If TypeOf (i.Entrada) Is MEntradaAnalogica Then
            RaiseEvent OnVerPropiedadesEAnl(m_M, DirectCast(i.Entrada, MEntradaAnalogica))

        ElseIf TypeOf (i.Entrada) Is MEntradaRpm Then
            RaiseEvent OnVerPropiedadesERpm(m_M, DirectCast(i.Entrada, MEntradaRpm))

        ElseIf TypeOf (i.Entrada) Is MEntradaDigital Then
            RaiseEvent OnVerPropiedadesEDig(m_M, DirectCast(i.Entrada, MEntradaDigital))

        ElseIf TypeOf (i.Entrada) Is MEntradaPunto Then

            ' A point item clicked outside any cell shows the properties of the whole point input.
            If SV_Mediciones.MouseCelda Is Nothing Then
                RaiseEvent OnVerPropiedadesEPnt(m_M, DirectCast(i.Entrada, MEntradaPunto))
                Exit Sub
            End If

            If TypeOf (i) Is PntItem Then

                Dim P As PntItem
                P = DirectCast(i, PntItem)

                Dim Cl As ValorItem
                For Each Cl In P.Celdas
                    ' Cells are matched by reference to the one under the mouse: a parameter cell
                    ' raises the parameter event, and any other cell, such as a dynamic variable,
                    ' raises the point event.
                    If Cl Is SV_Mediciones.MouseCelda Then
                        If TypeOf (Cl.Entrada) Is Parametro Then
                            RaiseEvent OnVerPropiedadesEPar(m_M, DirectCast(Cl.Entrada, Parametro))
                        Else
                            RaiseEvent OnVerPropiedadesEPnt(m_M, DirectCast(i.Entrada, MEntradaPunto))
                        End If
                        Exit Sub
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the context menu, except that Enter forces the point properties even when
    ''' the mouse is over a cell.
    ''' </summary>
    Private Sub SV_Mediciones_OnItemClick(ByVal Item As TelraTo.ScreenViewer.ScreenItem, ByVal Enter As Boolean) Handles SV_Mediciones.OnItemClick
        If Not (TypeOf (Item) Is ValorItem) Then Exit Sub

        Dim i As ValorItem
        i = DirectCast(Item, ValorItem)

        If TypeOf (i.Entrada) Is MEntradaAnalogica Then
            RaiseEvent OnVerPropiedadesEAnl(m_M, DirectCast(i.Entrada, MEntradaAnalogica))

        ElseIf TypeOf (i.Entrada) Is MEntradaRpm Then
            RaiseEvent OnVerPropiedadesERpm(m_M, DirectCast(i.Entrada, MEntradaRpm))

        ElseIf TypeOf (i.Entrada) Is MEntradaDigital Then
            RaiseEvent OnVerPropiedadesEDig(m_M, DirectCast(i.Entrada, MEntradaDigital))

        ElseIf TypeOf (i.Entrada) Is MEntradaPunto Then

            If SV_Mediciones.MouseCelda Is Nothing OrElse Enter Then
                RaiseEvent OnVerPropiedadesEPnt(m_M, DirectCast(i.Entrada, MEntradaPunto))
                Exit Sub
            End If

            If TypeOf (i) Is PntItem Then

                Dim P As PntItem
                P = DirectCast(i, PntItem)

                Dim Cl As ValorItem
                For Each Cl In P.Celdas
                    If Cl Is SV_Mediciones.MouseCelda Then
                        If TypeOf (Cl.Entrada) Is Parametro Then
                            RaiseEvent OnVerPropiedadesEPar(m_M, DirectCast(Cl.Entrada, Parametro))
                        Else
                            RaiseEvent OnVerPropiedadesEPnt(m_M, DirectCast(i.Entrada, MEntradaPunto))
                        End If
                        Exit Sub
                    End If
                Next
            End If

        End If
    End Sub

#End Region

#Region " Mediciones"

#Region " Resize de celdas y de tamaño de control"

    ''' <summary>
    ''' Sets the minimum item size to one twentieth of the screen in each direction, shrunk to keep
    ''' a width-to-height ratio of 1.618. Skipped without a parent form or when it is minimised.
    ''' </summary>
    Private Sub SV_Mediciones_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SV_Mediciones.Resize
        Dim W, H As Single
        Try
            If Me.ParentForm Is Nothing Then Exit Sub
            If Me.ParentForm.WindowState = FormWindowState.Minimized Then Exit Sub

            'Cambia el tamaño de los items
            W = SV_Mediciones.Width / 20
            H = SV_Mediciones.Height / 20

            ' A zero height is skipped, which avoids dividing by it in the ratio test below.
            If H = 0 Then Exit Sub

            ' For an 800 by 400 screen W is 40 and H 20; the ratio 2 exceeds 1.618, so W becomes
            ' 32.36 and the size is 32 by 20. For 400 by 800, H becomes 12.36, giving 20 by 12.
            If W / H > 1.618 Then
                W = H * 1.618
            Else
                H = W / 1.618
            End If

            SV_Mediciones.ItemMinSize = New Size(CInt(W), CInt(H))

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " ItemsV"

#Region " Contenedor de entradas digitales"

    ''' <summary>
    ''' Screen item for one digital input, showing its true text, false text or "----" in a single
    ''' cell coloured by the input's alarm state.
    ''' </summary>
    Private Class DigItem
        Inherits TelraTo.ScreenViewer.ScreenItem
        Implements ValorItem

        Private m_ED As MEntradaDigital
        Private m_Valor As ScreenViewer.ScreenCeldaTextos

        Sub New(ByVal ED As MEntradaDigital, ByVal Conectado As Boolean)
            MyBase.New()

            ' The text cell holds three texts chosen by index: 0 for the true text, 1 for the
            ' false text and 2 for the placeholder.
            m_Valor = New ScreenViewer.ScreenCeldaTextos(3)

            m_ED = ED

            Me.Text = m_ED.Nombre
            Me.PosicionX = m_ED.PosicionX
            Me.PosicionY = m_ED.PosicionY

            m_Valor.FillBackColor = True
            m_Valor(0) = m_ED.TextoVerdadero
            m_Valor(1) = m_ED.TextoFalso
            m_Valor(2) = "----"
            ' Starts on the placeholder until ActualizarValores has a valid connected value.
            m_Valor.TextoIndex = 2

            m_Valor.BackColor = Color.White
            m_Valor.ForeColor = Color.Black
            Me.Celdas.AddCelda(m_Valor)

            ActualizarValores(Conectado)

        End Sub

#Region " Actualizar Valor"
        ''' <summary>
        ''' When connected, a valid value selects the true or false text and an invalid one the
        ''' placeholder; when disconnected, the placeholder and disconnected colours are always
        ''' used.
        ''' </summary>
        Public Sub ActualizarValores(ByVal Conectado As Boolean) Implements ValorItem.ActualizarValores
            If Conectado Then
                If m_ED.Estado.ValorValido Then
                    If m_ED.Valor Then
                        m_Valor.TextoIndex = 0
                    Else
                        m_Valor.TextoIndex = 1
                    End If
                Else
                    m_Valor.TextoIndex = 2
                End If

                m_Valor.BackColor = GetBackColor(m_ED.Estado)
                m_Valor.ForeColor = GetForeColor(m_ED.Estado)

                Me.BackColor = Color.Silver
                Me.ForeColor = Color.Black
            Else
                m_Valor.TextoIndex = 2
                m_Valor.BackColor = Preferencias.ColorFondoDesconectado
                m_Valor.ForeColor = Preferencias.ColorFuenteDesconectado
                Me.BackColor = Preferencias.ColorFondoDesconectado
                Me.ForeColor = Preferencias.ColorFuenteDesconectado
            End If

        End Sub
#End Region

#Region " Propiedades"
        Public ReadOnly Property Entrada() As Object Implements ValorItem.Entrada
            Get
                Return m_ED
            End Get
        End Property
#End Region

#Region " Funciones privadas para capturar colores"

        ''' <summary>
        ''' Colour priority is trip, then alarm, then instrument fault, then white; an input in both
        ''' trip and alarm is shown with the trip colour.
        ''' </summary>
        Protected Function GetBackColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFondoPeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFondoAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFondoFalla
            End If
            Return Color.White
        End Function

        Protected Function GetForeColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFuentePeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFuenteAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFuenteFalla
            End If
            Return Color.Black
        End Function
#End Region

    End Class
#End Region

#Region " Contenedor de entradas RPM"

    ''' <summary>
    ''' Screen item for one rpm input, with a single value cell whose unit is fixed to "RPM".
    ''' </summary>
    Private Class RpmItem
        Inherits TelraTo.ScreenViewer.ScreenItem
        Implements ValorItem

        Private m_ER As MEntradaRpm
        Private m_Valor As ScreenViewer.ScreenCeldaValor

        Sub New(ByVal ER As MEntradaRpm, ByVal Conectado As Boolean)
            MyBase.New()

            m_Valor = New ScreenViewer.ScreenCeldaValor("----", "RPM")

            m_ER = ER

            Me.Text = MsgService.GetMsg(m_ER.Nombre)
            Me.PosicionX = m_ER.PosicionX
            Me.PosicionY = m_ER.PosicionY
            m_Valor.BackColor = Color.White
            m_Valor.ForeColor = Color.Black
            Me.Celdas.AddCelda(m_Valor)

            ActualizarValores(Conectado)

        End Sub

#Region " Actualizar Valor"
        Public Sub ActualizarValores(ByVal Conectado As Boolean) Implements ValorItem.ActualizarValores
            If Conectado Then
                ' Rpm values are formatted with 0 decimals, and the validity flag lets the
                ' formatter substitute a placeholder.
                m_Valor.Text = TextoService.ValorToString(CDec(m_ER.Valor), m_ER.Estado.ValorValido, 0)
                m_Valor.BackColor = GetBackColor(m_ER.Estado)
                m_Valor.ForeColor = GetForeColor(m_ER.Estado)
                Me.BackColor = Color.Silver
                Me.ForeColor = Color.Black
            Else
                ' Disconnected items format a zero marked invalid, so they show the same text as
                ' an invalid value.
                m_Valor.Text = TextoService.ValorToString(0, False, 0)
                m_Valor.BackColor = Preferencias.ColorFondoDesconectado
                m_Valor.ForeColor = Preferencias.ColorFuenteDesconectado
                Me.BackColor = Preferencias.ColorFondoDesconectado
                Me.ForeColor = Preferencias.ColorFuenteDesconectado
            End If
        End Sub
#End Region

#Region " Propiedades"
        Public ReadOnly Property Entrada() As Object Implements ValorItem.Entrada
            Get
                Return m_ER
            End Get
        End Property
#End Region

#Region " Funciones privadas para capturar colores"

        Protected Function GetBackColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFondoPeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFondoAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFondoFalla
            End If
            Return Color.White
        End Function

        Protected Function GetForeColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFuentePeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFuenteAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFuenteFalla
            End If
            Return Color.Black
        End Function
#End Region

    End Class
#End Region

#Region " Contenedor de entradas de V"

    ''' <summary>
    ''' Screen item for one analog input, with a single value cell carrying the input's unit.
    ''' </summary>
    Private Class VarItem
        Inherits TelraTo.ScreenViewer.ScreenItem
        Implements ValorItem

        Private m_EA As MEntradaAnalogica
        Private m_Valor As ScreenViewer.ScreenCeldaValor

        Sub New(ByVal EA As MEntradaAnalogica, ByVal Conectado As Boolean)
            MyBase.New()

            m_Valor = New ScreenViewer.ScreenCeldaValor("----", "")

            m_EA = EA

            Me.Text = MsgService.GetMsg(m_EA.Nombre)
            Me.PosicionX = m_EA.PosicionX
            Me.PosicionY = m_EA.PosicionY

            m_Valor.Unidad = m_EA.Unidad
            m_Valor.BackColor = Color.White
            m_Valor.ForeColor = Color.Black

            Me.Celdas.AddCelda(m_Valor)

            ActualizarValores(Conectado)

        End Sub

#Region " Actualizar Valor"
        Public Sub ActualizarValores(ByVal Conectado As Boolean) Implements ValorItem.ActualizarValores
            If Conectado Then

                ' Analog values use 2 decimals and are coloured by the input's own state with the
                ' trip, alarm, fault priority.
                m_Valor.Text = TextoService.ValorToString(CDec(m_EA.Valor), m_EA.Estado.ValorValido, 2)
                m_Valor.BackColor = GetBackColor(m_EA.Estado)
                m_Valor.ForeColor = GetForeColor(m_EA.Estado)

                Me.BackColor = Color.Silver
                Me.ForeColor = Color.Black
            Else
                m_Valor.Text = TextoService.ValorToString(0, False, 2)
                m_Valor.BackColor = Preferencias.ColorFondoDesconectado
                m_Valor.ForeColor = Preferencias.ColorFuenteDesconectado
                Me.BackColor = Preferencias.ColorFondoDesconectado
                Me.ForeColor = Preferencias.ColorFuenteDesconectado
            End If

        End Sub
#End Region

#Region " Metodos Privados Para Conocer Color"

        Protected Function GetBackColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFondoPeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFondoAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFondoFalla
            End If
            Return Color.White
        End Function

        Protected Function GetForeColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFuentePeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFuenteAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFuenteFalla
            End If
            Return Color.Black
        End Function
#End Region

#Region " Propiedades"
        Public ReadOnly Property Entrada() As Object Implements ValorItem.Entrada
            Get
                Return m_EA
            End Get
        End Property
#End Region

    End Class
#End Region

#Region " Contenedor de entradas de Puntos"

    ''' <summary>
    ''' Screen item for one measurement point, holding a cell for each dynamic variable followed by
    ''' one for each parameter; it only colours its frame and delegates value refresh to those
    ''' cells.
    ''' </summary>
    Private Class PntItem
        Inherits TelraTo.ScreenViewer.ScreenItem
        Implements ValorItem

        Private m_EP As MEntradaPunto

#Region "Constructor"

        Sub New(ByVal EP As MEntradaPunto, ByVal Conectado As Boolean)
            MyBase.New()

            m_EP = EP

            Dim D As MEntradaPunto.MVariableDinamica
            ' Without a name, the label is the point number plus an orientation letter, for
            ' example point 3 axial becomes "3A"; an unknown orientation leaves the bare number.
            If m_EP.Nombre Is Nothing OrElse m_EP.Nombre.Length <= 0 Then
                Select Case m_EP.Direccion
                    Case MEntradaPunto.Orientacion.Axial
                        Me.Text = m_EP.Numero.ToString & "A"
                    Case MEntradaPunto.Orientacion.Horizontal
                        Me.Text = m_EP.Numero.ToString & "H"
                    Case MEntradaPunto.Orientacion.Vertical
                        Me.Text = m_EP.Numero.ToString & "V"
                    Case Else
                        Me.Text = m_EP.Numero.ToString()
                End Select
            Else
                Me.Text = m_EP.Nombre
            End If

            Me.PosicionX = m_EP.PosicionX
            Me.PosicionY = m_EP.PosicionY


            Dim PRm As Parametro
            ' Cell order is fixed, dynamic variables first, then parameters; the click handlers
            ' find a cell by reference, not by position.
            For Each D In EP.Variables
                Me.Celdas.AddCelda(New DynItem(D, Conectado))
            Next
            For Each PRm In EP.Parametros
                Me.Celdas.AddCelda(New ParItem(PRm, Conectado))
            Next

            'CONFIGURAR CELDAS
            ActualizarValores(Conectado)

        End Sub



#End Region

#Region " Actualizar Valor"

        ''' <summary>
        ''' The frame colour follows connection state only, while each cell computes its own colour
        ''' from its state.
        ''' </summary>
        Public Sub ActualizarValores(ByVal Conectado As Boolean) Implements ValorItem.ActualizarValores
            If Conectado Then
                Me.BackColor = Color.Silver
                Me.ForeColor = Color.Black
            Else
                Me.BackColor = Preferencias.ColorFondoDesconectado
                Me.ForeColor = Preferencias.ColorFuenteDesconectado
            End If

            Dim Cel As ValorItem
            ' Every cell added in the constructor is a DynItem or ParItem, both implementing
            ' ValorItem, so this loop can treat each cell that way.
            For Each Cel In Me.Celdas
                Cel.ActualizarValores(Conectado)
            Next
        End Sub

#End Region

#Region "Propiedades"

        Public ReadOnly Property Entrada() As Object Implements ValorItem.Entrada
            Get
                Return m_EP
            End Get
        End Property

#End Region

#Region "Metodos privados para devolver color del estado"

        ''' <summary>
        ''' Maps a severity from CEstadoToInt to a background: 3 trip, 2 alarm, 1 fault, anything
        ''' else white.
        ''' </summary>
        Private Function GetBackColorFromInt(ByVal Estado As Integer) As Color
            Select Case Estado
                Case 3
                    Return Preferencias.ColorFondoPeligro
                Case 2
                    Return Preferencias.ColorFondoAlarma
                Case 1
                    Return Preferencias.ColorFondoFalla
                Case Else
                    Return Color.White
            End Select
        End Function

        Private Function GetForeColorFromInt(ByVal Estado As Integer) As Color
            Select Case Estado
                Case 3
                    Return Preferencias.ColorFuentePeligro
                Case 2
                    Return Preferencias.ColorFuenteAlarma
                Case 1
                    Return Preferencias.ColorFuenteFalla
                Case Else
                    Return Color.Black
            End Select
        End Function

        ''' <summary>
        ''' Converts a status to a severity from 3 for trip down to 0 for normal, so several
        ''' statuses can be combined with Math.Max.
        ''' </summary>
        Private Function CEstadoToInt(ByVal Estado As VarStatus) As Integer
            If Estado.StsTrp Then
                Return 3
            End If
            If Estado.StsAlr Then
                Return 2
            End If
            If Estado.FallaInst Then
                Return 1
            End If
            Return 0
        End Function

        Protected Function GetBackColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFondoPeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFondoAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFondoFalla
            End If
            Return Color.White
        End Function

        Protected Function GetForeColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFuentePeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFuenteAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFuenteFalla
            End If
            Return Color.Black
        End Function
#End Region

    End Class
#End Region

#Region " Contenedor de Variables Dinamicas de Puntos"
    ''' <summary>
    ''' Value cell for one dynamic variable of a point, scaled to its display unit and coloured by
    ''' the worst state of the variable and its analyses.
    ''' </summary>
    Private Class DynItem
        Inherits ScreenViewer.ScreenCeldaValor
        Implements ValorItem

        Private m_ED As MEntradaPunto.MVariableDinamica
        ''' <summary>
        ''' Unit scale factor, 1 until the constructor reads it from the variable's unit.
        ''' </summary>
        Private m_KUnidad As Single = 1

        Sub New(ByVal ED As MEntradaPunto.MVariableDinamica, ByVal Conectado As Boolean)
            MyBase.New("----", MsgService.GetMsg(ED.Unidad), MsgService.GetMsg(ED.Nombre))

            m_ED = ED

            ' The unit text and scale are replaced from the unit table after the base constructor
            ' received the translated unit name.
            Me.Unidad = Unidades.GetStrUnidad(m_ED.Unidad)
            m_KUnidad = Unidades.GetKUnidad(m_ED.Unidad)

            MyBase.BackColor = Color.White
            MyBase.ForeColor = Color.Black

            ActualizarValores(Conectado)

        End Sub

#Region "ActualizarValores"
        Public Sub ActualizarValores(ByVal Conectado As Boolean) Implements ValorItem.ActualizarValores
            If Conectado Then
                Dim Estado As Integer
                Dim A As MAnalisis

                ' The worst state wins: a variable in fault (1) with one analysis in alarm (2) is
                ' shown in alarm colours.
                Estado = CEstadoToInt(m_ED.Estado)
                For Each A In m_ED.Analisis
                    Estado = Math.Max(Estado, CEstadoToInt(A.Estado))
                Next

                ' The raw value is multiplied by the unit factor before formatting; for a value of
                ' 2.5 and a factor of 1000, 2500 is formatted with 2 decimals. Validity comes from
                ' the variable's own status only.
                MyBase.Text = TextoService.ValorToString(CDec(m_ED.Valor * m_KUnidad), m_ED.Estado.ValorValido, 2)
                MyBase.BackColor = GetBackColorFromInt(Estado)
                MyBase.ForeColor = GetForeColorFromInt(Estado)
            Else
                MyBase.Text = TextoService.ValorToString(0, False, 2)
                MyBase.BackColor = Preferencias.ColorFondoDesconectado
                MyBase.ForeColor = Preferencias.ColorFuenteDesconectado
            End If
        End Sub

#End Region

#Region " Metodos Privados Para Conocer Color"

        Private Function GetBackColorFromInt(ByVal Estado As Integer) As Color
            Select Case Estado
                Case 3
                    Return Preferencias.ColorFondoPeligro
                Case 2
                    Return Preferencias.ColorFondoAlarma
                Case 1
                    Return Preferencias.ColorFondoFalla
                Case Else
                    Return Color.White
            End Select
        End Function

        Private Function GetForeColorFromInt(ByVal Estado As Integer) As Color
            Select Case Estado
                Case 3
                    Return Preferencias.ColorFuentePeligro
                Case 2
                    Return Preferencias.ColorFuenteAlarma
                Case 1
                    Return Preferencias.ColorFuenteFalla
                Case Else
                    Return Color.Black
            End Select
        End Function

        Private Function CEstadoToInt(ByVal Estado As VarStatus) As Integer
            If Estado.StsTrp Then
                Return 3
            End If
            If Estado.StsAlr Then
                Return 2
            End If
            If Estado.FallaInst Then
                Return 1
            End If
            Return 0
        End Function

        Protected Function GetBackColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFondoPeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFondoAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFondoFalla
            End If
            Return Color.White
        End Function

        Protected Function GetForeColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFuentePeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFuenteAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFuenteFalla
            End If
            Return Color.Black
        End Function
#End Region

#Region " Propiedades"
        Public ReadOnly Property Entrada() As Object Implements ValorItem.Entrada
            Get
                Return m_ED
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' Value cell for one point parameter, scaled and coloured like a dynamic variable but from the
    ''' parameter's own state alone.
    ''' </summary>
    Private Class ParItem
        Inherits ScreenViewer.ScreenCeldaValor
        Implements ValorItem

        Private m_EPar As Parametro
        Private m_KUnidad As Single = 1

        Sub New(ByVal EPar As Parametro, ByVal Conectado As Boolean)
            MyBase.New("----", MsgService.GetMsg(EPar.Unidad), MsgService.GetMsg(EPar.Nombre))

            m_EPar = EPar

            Me.Unidad = Unidades.GetStrUnidad(m_EPar.Unidad)
            m_KUnidad = Unidades.GetKUnidad(m_EPar.Unidad)

            MyBase.BackColor = Color.White
            MyBase.ForeColor = Color.Black

            ActualizarValores(Conectado)

        End Sub

#Region "ActualizarValores"
        Public Sub ActualizarValores(ByVal Conectado As Boolean) Implements ValorItem.ActualizarValores
            If Conectado Then
                Dim Estado As Integer

                ' Parameters have no analyses, so the severity is taken from the parameter status
                ' directly.
                Estado = CEstadoToInt(m_EPar.Estado)

                MyBase.Text = TextoService.ValorToString(CDec(m_EPar.Valor * m_KUnidad), m_EPar.Estado.ValorValido, 2)
                MyBase.BackColor = GetBackColorFromInt(Estado)
                MyBase.ForeColor = GetForeColorFromInt(Estado)
            Else
                MyBase.Text = TextoService.ValorToString(0, False, 2)
                MyBase.BackColor = Preferencias.ColorFondoDesconectado
                MyBase.ForeColor = Preferencias.ColorFuenteDesconectado
            End If
        End Sub

#End Region

#Region " Metodos Privados Para Conocer Color"

        Private Function GetBackColorFromInt(ByVal Estado As Integer) As Color
            Select Case Estado
                Case 3
                    Return Preferencias.ColorFondoPeligro
                Case 2
                    Return Preferencias.ColorFondoAlarma
                Case 1
                    Return Preferencias.ColorFondoFalla
                Case Else
                    Return Color.White
            End Select
        End Function

        Private Function GetForeColorFromInt(ByVal Estado As Integer) As Color
            Select Case Estado
                Case 3
                    Return Preferencias.ColorFuentePeligro
                Case 2
                    Return Preferencias.ColorFuenteAlarma
                Case 1
                    Return Preferencias.ColorFuenteFalla
                Case Else
                    Return Color.Black
            End Select
        End Function

        ''' <summary>
        ''' Same severity scale as in DynItem: 3 trip, 2 alarm, 1 fault, 0 normal.
        ''' </summary>
        Private Function CEstadoToInt(ByVal Estado As VarStatus) As Integer
            If Estado.StsTrp Then
                Return 3
            End If
            If Estado.StsAlr Then
                Return 2
            End If
            If Estado.FallaInst Then
                Return 1
            End If
            Return 0
        End Function

        Protected Function GetBackColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFondoPeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFondoAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFondoFalla
            End If
            Return Color.White
        End Function

        Protected Function GetForeColor(ByVal Estado As VarStatus) As Color
            If Estado.StsTrp Then
                Return Preferencias.ColorFuentePeligro
            End If
            If Estado.StsAlr Then
                Return Preferencias.ColorFuenteAlarma
            End If
            If Estado.FallaInst Then
                Return Preferencias.ColorFuenteFalla
            End If
            Return Color.Black
        End Function
#End Region

#Region " Propiedades"
        Public ReadOnly Property Entrada() As Object Implements ValorItem.Entrada
            Get
                Return m_EPar
            End Get
        End Property
#End Region

    End Class

#End Region

#Region "Interface de Items de maquinas"

    ''' <summary>
    ''' Common contract for screen items and point cells: refreshing against a connection state, and
    ''' exposing the input whose properties the click and menu handlers report.
    ''' </summary>
    Private Interface ValorItem
        Sub ActualizarValores(ByVal Conectado As Boolean)
        ReadOnly Property Entrada() As Object
    End Interface

#End Region

#End Region

#End Region

    Private Sub PanelMaquina_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Centres the loading panel: for a 600 wide control and a 200 wide loader, its left edge
        ' is at 200; the measurement screen is brought to the front when the control loads.
        P_Cargando.Location = New Point(CInt((Me.Width - P_Cargando.Width) / 2), CInt((Me.Height - P_Cargando.Height) / 2))
        SV_Mediciones.BringToFront()
    End Sub

    Private Sub PanelMaquina_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the loading panel centred whenever the control changes size.
        P_Cargando.Location = New Point(CInt((Me.Width - P_Cargando.Width) / 2), CInt((Me.Height - P_Cargando.Height) / 2))
    End Sub

    Private Sub PanelMaquina_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' A chunk skipped while hidden is requested again once the panel is shown.
        If Me.Visible AndAlso m_Pendiente Then
            m_Pendiente = False
            ' The offset was not advanced while hidden, so this asks again for exactly the chunk
            ' that was discarded.
            GetImageData()
        End If
    End Sub

    ''' <summary>
    ''' Gives the history panel the server clock when the server reports a valid time, otherwise the
    ''' local clock, so time ranges follow the server when possible.
    ''' </summary>
    Private Sub P_Historicos_OnGetTime(ByRef Ahora As Date) Handles P_Historicos.OnGetTime
        If Not (m_S Is Nothing) AndAlso m_S.ValidServerTime Then
            Ahora = m_S.ServerTime
        Else
            Ahora = Now()
        End If
    End Sub

#End Region

End Class
