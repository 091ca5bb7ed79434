Public Class PanelGrupo

    '*********************************************************************************
    '******************************* MAQUINA ITEM ************************************
    '*********************************************************************************
    Private Class MaquinaItem
        Inherits ScreenViewer.ScreenItem

        '************************ VARIABLES PRIVADAS *********************************
        Private m_M As Dalnolix.MTQOnLine.Entity.Maquina
        Private m_CdP As ScreenViewer.ScreenCeldaTextos

        '************************ CONSTRUCTOR ****************************************
        Public Sub New(ByVal S As MTQServidor, ByVal M As Dalnolix.MTQOnLine.Entity.Maquina)
            m_M = M
            MyBase.Text = m_M.Nombre
            MyBase.PosicionX = m_M.PosicionX
            MyBase.PosicionY = m_M.PosicionY

            If m_M.CondicionesDeProceso.Count > 0 Then

                m_CdP = _
                New ScreenViewer.ScreenCeldaTextos( _
                    m_M.TextoProcesoPresente, _
                    m_M.TextoProcesoAusente, _
                    "----" )

                Me.Celdas.AddCelda(m_CdP)

            End If

            Me.ActualizarEstado(S.CxStatus = MTQServidor.EstadoDeConexion.Conectado)

        End Sub

        '************************ MAQUINA ********************************************
        Public ReadOnly Property Maquina() As Dalnolix.MTQOnLine.Entity.Maquina
            Get
                Return m_M
            End Get
        End Property

        '************************ ACTUALIZAR ESTADO **********************************
        Public Sub ActualizarEstado( _
                    ByVal Conectado As Boolean)


            '========================== ESTADO DE CONECCION:  CONECTADO =============
            If Conectado Then

                '-------------------------- ESTADO DE PROCESO -------------------------
                If Not m_CdP Is Nothing Then

                    Select Case m_M.Estado.Proceso
                        Case Dalnolix.MTQOnLine.Entity.MaqStatus.EMaqEdProceso.Si
                            m_CdP.TextoIndex = 0

                        Case Dalnolix.MTQOnLine.Entity.MaqStatus.EMaqEdProceso.No
                            m_CdP.TextoIndex = 1

                        Case Else
                            m_CdP.TextoIndex = 2

                    End Select

                End If
                '--------------------- ESTADO DE ALARMA AUDIBLE -----------------------
                Select Case Me.m_M.Estado.Alarma

                    Case Dalnolix.MTQOnLine.Entity.MaqStatus.EMaqEdAlarma.Inteligente
                        Me.BackColor = Preferencias.ColorFondoPeligro
                        Me.ForeColor = Preferencias.ColorFuentePeligro
                        If Not Me.m_CdP Is Nothing Then
                            Me.m_CdP.ForeColor = Preferencias.ColorFuentePeligro
                        End If

                    Case Dalnolix.MTQOnLine.Entity.MaqStatus.EMaqEdAlarma.Si
                        Me.BackColor = Preferencias.ColorFondoAlarma
                        Me.ForeColor = Preferencias.ColorFuenteAlarma
                        If Not Me.m_CdP Is Nothing Then
                            Me.m_CdP.ForeColor = Preferencias.ColorFuenteAlarma
                        End If
                    Case Else
                        If Me.m_M.Estado.FallaInst Then
                            Me.BackColor = Preferencias.ColorFondoFalla
                            Me.ForeColor = Preferencias.ColorFuenteFalla
                            If Not Me.m_CdP Is Nothing Then
                                Me.m_CdP.ForeColor = Preferencias.ColorFuenteFalla
                            End If
                        Else
                            Me.BackColor = Preferencias.ColorFondoNormal
                            Me.ForeColor = Preferencias.ColorFuenteNormal
                            If Not Me.m_CdP Is Nothing Then
                                Me.m_CdP.ForeColor = Preferencias.ColorFuenteNormal
                            End If
                        End If
                End Select  'SELECT ALARMA
                '-----------------------  FIN DEL ESTADO DE CONECCION: COECTADO --------
            Else
                '========================== ESTADO DE CONECCION: NO-CONECTADO ==========
                Me.BackColor = Preferencias.ColorFondoDesconectado
                Me.ForeColor = Preferencias.ColorFuenteDesconectado
                If Not Me.m_CdP Is Nothing Then
                    Me.m_CdP.TextoIndex = 2
                    Me.m_CdP.ForeColor = Preferencias.ColorFuenteDesconectado
                End If
            End If  'SI ESTA CONECTADO
        End Sub
    End Class

    '*********************** BINDER PARA DESERIALIZAR SOLO IMAGENES ******************
    Private NotInheritable Class ImagenBinder
        Inherits Runtime.Serialization.SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim T As Type = Type.GetType(typeName & ", " & assemblyName, False)
            If T Is Nothing OrElse Not GetType(Image).IsAssignableFrom(T) Then
                Throw New Runtime.Serialization.SerializationException("Tipo no permitido: " & typeName)
            End If
            Return T
        End Function
    End Class

    '********************** DELEGO Y EVENTO -> ON-MAQUINA-SELECCIONADA ***************
    Public Event OnMaquinaSeleccionada( _
                    ByVal S As MTQServidor, _
                    ByVal G As Dalnolix.MTQOnLine.Entity.GrupoDeMaquinas, _
                    ByVal M As Dalnolix.MTQOnLine.Entity.Maquina)

    '********************* VARIABLES PRIVADAS ****************************************
    Private m_S As MTQServidor
    Private m_G As Dalnolix.MTQOnLine.Entity.GrupoDeMaquinas
    Private m_Id As Integer

    'SETEOS PARA EL BUFFER DE IMAGENES
    Private Const IMG_MAXSIZE As Integer = 8192
    Private m_Offset As Integer
    Private m_TotalLen As Integer
    Private m_Size As Integer
    Private m_ImgBuffer() As Byte

    '********************* INICIAR ***************************************************
    Public Sub Iniciar( _
                ByVal S As MTQServidor, _
                ByVal Grupo As Dalnolix.MTQOnLine.Entity.GrupoDeMaquinas)

        'TRABAJO CON LA INSTANCIA DE LA CLASE ACTUAL
        m_G = Grupo
        m_S = S

        'CREO UN NUEVO IDENTIFICADOR DE CONSULTA
        m_Id = QuestionId.Next

        'LIMPIO COMPONENTES PARA EL TRABAJO
        Me.Cursor = Cursors.WaitCursor
        Me.SV_Grupo.BeginUpdate()
        'VACIO A LOS ITEMS DEL CTRL
        Me.SV_Grupo.Items.Clear()

        'VERIFICO LA DISPONIBILIDAD DE LA IMAGEN
        If Me.LoadImagen Then
            Me.SetMaquinas()
            Me.P_Cargando.Hide()
            Me.Cursor = Cursors.Default
        End If

        Me.SV_Grupo.EndUpdate()
        Me.SV_Grupo.Refresh()

    End Sub

    '************************ SERVIDOR           *********************************
    Public ReadOnly Property Servidor() As MTQServidor
        Get
            Return m_S
        End Get
    End Property

    '************************ GRUPO DE MAQUINAS  *********************************
    Public ReadOnly Property Grupo() As Dalnolix.MTQOnLine.Entity.GrupoDeMaquinas
        Get
            Return m_G
        End Get
    End Property

    '************************ LUGAR   ********************************************
    Public ReadOnly Property Path() As String
        Get
            Return m_S.Nombre & " \ " & m_G.Nombre
        End Get
    End Property

    '************************ ZOOM ENABLE LOCK ***********************************
    Public Sub ZoomLock()
        Me.SV_Grupo.ZoomEnable = False
    End Sub

    '************************ ZOOM SET **************************************
    Public Sub ZoomSet(ByVal Value As Single)

        If CDec(Value) > 0.4D And Value < 5 Then
            Me.SV_Grupo.Zoom = Value
        End If

    End Sub

    '************************ ZOOM GET ***********************************
    Public Function ZoomGet() As Single
        Return Me.SV_Grupo.Zoom
    End Function

    '************************ CARGAR LA IMAGEN *******************************
    Private Function LoadImagen() As Boolean

        'LIBERO EL BUFFER
        Me.SV_Grupo.Imagen = Nothing

        'SI HAY IMAGEN
        If m_G.ImagenSize > 0 Then

            'INICIALIZO EL BUFFER
            m_TotalLen = m_G.ImagenSize
            m_Offset = 0
            ReDim m_ImgBuffer(0 To m_TotalLen - 1)

            'PIDO LA IMAGEN
            GetImageData()

            'SI TIENE IMAGEN LO REFLEJO
            Return False
        End If

        Return True
    End Function

    '************************ PEDIR DATOS DE LA IMAGEN ***************************
    Private Function GetImageData() As Boolean

        'CALCULO EL OFFSET XQ LO LEI 20/05/2013
        m_Size = m_TotalLen - m_Offset

        'SI HAY ALGO PARA PEDIR
        If m_Size > 0 Then

            'SI ES MAYOR => ACOTE
            If m_Size > IMG_MAXSIZE Then
                m_Size = IMG_MAXSIZE
            End If

            Me.P_Cargando.Show()
            m_S.GetImage(m_Id, m_G, m_Offset, m_Size)

            Return True
        End If

        Return False

    End Function

    '************************ RECEPCION DEL BUFFER DE LA IMAGEN ******************
    Public Sub SetImage( _
                ByVal MtqSrv As MTQServidor, _
                ByVal Id As Integer, _
                ByVal Img As Byte(), _
                ByVal Offset As Integer)


        If Not Me.m_S Is MtqSrv Then
            Exit Sub
        End If

        If Me.m_Id <> Id Then
            Exit Sub
        End If

        'SI NO ENTRO EL CTRL -> ENTRARA POR V.I.S.I.B.L.E
        If Not Me.Visible Then
            Me.P_Cargando.Show()
            Exit Sub
        End If

        If Not Img Is Nothing AndAlso Img.Length = m_Size AndAlso Offset = m_Offset Then

            Array.Copy(Img, 0, m_ImgBuffer, m_Offset, m_Size)

            m_Offset = m_Offset + m_Size

            If Not GetImageData() Then
                'RECONSTRUYO LA IMAGEN
                Try
                    Me.MostrarImagen(ByteToImagen(m_ImgBuffer))

                    Me.P_Cargando.Hide()

                Catch ex As Exception
                    'LA IMAGEN SE CORROMPIO
                    Me.MostrarImagen(Nothing)
                    Me.P_Cargando.Hide()
                End Try
            End If

        Else

            Me.MostrarImagen(Nothing)
            Me.P_Cargando.Hide()

        End If

    End Sub

    '************************ PASAR DE FORMATO BYTE A IMG FORMAT *****************
    Private Function ByteToImagen(ByVal Img As Byte()) As Image
        Dim MemStrm As New IO.MemoryStream(Img)
        Dim BinForm As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
        BinForm.Binder = New ImagenBinder

        Dim ImgObj As Object = BinForm.Deserialize(MemStrm)

        If TypeOf ImgObj Is Image Then
            Return DirectCast(ImgObj, Image)
        End If

        Return Nothing
    End Function

    '************************ MOSTRAR IMAGEN *********************************
    Private Sub MostrarImagen(ByVal Img As Image)

        Me.SV_Grupo.BeginUpdate()

        Me.P_Cargando.Hide()
        Me.Cursor = Cursors.Default
        'CARGO EL MAPA EN EL CTRL
        Me.SV_Grupo.Imagen = Img

        'CARGO LAS MAQUINAS EN EL CTRL
        Me.SetMaquinas()

        Me.SV_Grupo.EndUpdate()
        Me.SV_Grupo.Refresh()

    End Sub

    '************************ SETEO LAS MAQUINAS DEL GRUPO ***********************
    Private Sub SetMaquinas()

        'ACTIVO MODO CALL-BACK -> OCULTO REPAINT
        Me.SV_Grupo.BeginUpdate()
        'VACIO A LOS ITEMS DEL CTRL
        Me.SV_Grupo.Items.Clear()

        'CARGO LOS ITEMS
        Dim M As Dalnolix.MTQOnLine.Entity.Maquina
        For Each M In m_G.Maquinas
            Me.SV_Grupo.Items.Add(New MaquinaItem(m_S, M))
        Next

        'DESACTIVO EL MODO CALL-BACK = REPAINT
        Me.SV_Grupo.EndUpdate()
        Me.SV_Grupo.Refresh()

    End Sub

    '************************ ACTUALIZAR EL ESTADO ( CMD = ON-D2 ) ***************
    Public Sub ActualizarEstado()

        If Not Me.Visible Then Exit Sub

        '================= 02/08/2014 ANTES DE NADA => ROTACION DE GRUPOS ==========
        'SI EL GRUPO DE MAQUINAS YA NO EXISTE
        If Not m_S.GrupoDeMaquinas.Contains(m_G) Then
            'LO BUSCO POR NOMBRE => AL QUE LE QUEDO A CARGO LO ACTUALIZARE
            For Each G As Dalnolix.MTQOnLine.Entity.GrupoDeMaquinas In m_S.GrupoDeMaquinas

                'LO ACTUALIZO POR NOMBRE CON EL GRUPO DESDE EL QUE COPIE
                If String.Compare(G.Nombre, m_G.Nombre, True) = 0 Then
                    Me.Iniciar(m_S, G)
                    Exit For
                End If

            Next    'BUSCO AL APUNTADO POR NOMBRE
        End If      'YA NO EXISTE = > NO LO ACTUALIZO

        'VARIABLE INTERNA
        Dim Conectado As Boolean = m_S.CxStatus = MTQServidor.EstadoDeConexion.Conectado

        'ACTIVO EL MODO CALL-BACK TO UPDATE VIEWER
        Me.SV_Grupo.BeginUpdate()

        'ACTUALIZO EL ESTADO DE LOS ITEMS Y LOS COLORES 
        Dim mi As MaquinaItem
        For Each mi In Me.SV_Grupo.Items
            mi.ActualizarEstado(Conectado)
        Next

        'DESACTIVO EL MODO CALL-BACK TO UPDATE VIEWER
        Me.SV_Grupo.EndUpdate()
        Me.SV_Grupo.Refresh()

    End Sub

    '************************ RESPONDER AL EVENTO - ITEM CLICK *******************
    Private Sub SV_Grupo_OnItemClick( _
                ByVal Item As TelraTo.ScreenViewer.ScreenItem, _
                ByVal Enter As Boolean) Handles SV_Grupo.OnItemClick

        If TypeOf Item Is MaquinaItem Then
            RaiseEvent OnMaquinaSeleccionada(m_S, m_G, DirectCast(Item, MaquinaItem).Maquina)
        End If

    End Sub

    '************************ RESIZE DEL CTRL GRUPO ******************************
    Private Sub SV_Grupo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SV_Grupo.Resize

        Try
            'SI NO TIENE EL FORM CORRECTO -> SALGO
            If Me.ParentForm Is Nothing Then Exit Sub

            'SI ES CHICO ->  SALGO
            If Me.ParentForm.WindowState = FormWindowState.Minimized Then Exit Sub

            Dim A As Single 'Alto de la celda
            Dim B As Single 'Ancho de la celda

            'DEFINO EL ANCHO DE LA CELDA EN RELACION AL CTRL
            B = Me.SV_Grupo.Width / 20

            'DEFINO EL ALTO DE LA CELDA EN RELACION AL CTRL
            A = Me.SV_Grupo.Height / 20

            If Not A = 0 Then
                'AJUSTO LA RELACION ANCHO:ALTO (1.618:1)
                If CDec(B / A) > 1.618D Then
                    B = A * 1.618F
                Else
                    A = B / 1.618F
                End If

                Me.SV_Grupo.ItemMinSize = New Size(B, A)

            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub PanelGrupo_Load( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles Me.Load

        Me.P_Cargando.Location = _
        New Point( _
            ((Me.Width - Me.P_Cargando.Width) / 2), _
            ((Me.Height - Me.P_Cargando.Height) / 2))

    End Sub

    Private Sub PanelGrupo_Resize( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles Me.Resize

        Me.P_Cargando.Location = _
        New Point( _
            ((Me.Width - Me.P_Cargando.Width) / 2), _
            ((Me.Height - Me.P_Cargando.Height) / 2))

    End Sub

End Class    'FIN DE LA CLASE
