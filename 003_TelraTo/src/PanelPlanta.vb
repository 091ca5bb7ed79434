' Shows one server's machine groups as coloured tiles in the SV_Planta viewer and raises
' OnGrupoSelected when a tile is clicked. Iniciar must run first. It stores the server in m_Srv,
' which Path, Servidor, ActualizarEstado and the click handler all read, and it fills the viewer
' with one GrupoItem per group. ActualizarEstado is then called repeatedly to recolour the tiles,
' and it rebuilds them first whenever the viewer's items no longer match the server's group
' collection. Resizing the viewer keeps the minimum tile size at a 1.618 width-to-height shape.
Imports Dalnolix.MTQOnLine.Entity

Public Class PanelPlanta

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Turns zoom off on the viewer; this panel has no member that turns it back on.
    ''' </summary>
    Public Sub ZoomLock()
        Me.SV_Planta.ZoomEnable = False
    End Sub

    ''' <summary>
    ''' Only values strictly between 0.4 and 5 are applied, so 0.5 or 4.9 change the zoom while 0.4,
    ''' 5 or anything outside are ignored without error.
    ''' </summary>
    Public Sub ZoomSet(ByVal Value As Single)
        If CDec(Value) > 0.4D And Value < 5 Then
            Me.SV_Planta.Zoom = Value
        End If
    End Sub

    Public Function ZoomGet() As Single
        Return Me.SV_Planta.Zoom
    End Function

    Private m_Srv As MTQServidor
    ''' <summary>
    ''' Reads the stored server's name, so it fails with a null reference before Iniciar has run.
    ''' </summary>
    Public ReadOnly Property Path() As String
        Get
            Return m_Srv.Nombre
        End Get
    End Property
    Public ReadOnly Property Servidor() As MTQServidor
        Get
            Return m_Srv
        End Get
    End Property

    Public Event OnGrupoSelected(ByVal S As MTQServidor, ByVal G As GrupoDeMaquinas)

    ''' <summary>
    ''' One tile per machine group; it keeps the group so clicks and the membership check in
    ''' GruposValidos can map the tile back to it.
    ''' </summary>
    Private Class GrupoItem
        Inherits ScreenViewer.ScreenItem

        Private m_G As GrupoDeMaquinas
        Public ReadOnly Property Grupo() As GrupoDeMaquinas
            Get
                Return m_G
            End Get
        End Property

        Public Sub New(ByVal S As MTQServidor, ByVal G As GrupoDeMaquinas)
            m_G = G
            Me.Text = m_G.Nombre
            ' The first colours come from the server's connection state at the moment the tile is
            ' built.
            Me.ActualizarEstado(S.CxStatus = MTQServidor.EstadoDeConexion.Conectado)
        End Sub

        ''' <summary>
        ''' Disconnected colours override everything. Otherwise the highest alarm value across the
        ''' group's machines decides, and only when that is neither Alarma nor Peligro does any
        ''' machine with FallaInst switch the tile from normal to fault colours. An empty group
        ''' stays at Ok with no faults and shows normal colours.
        ''' </summary>
        Public Sub ActualizarEstado(ByVal Conectado As Boolean)

            If Conectado Then

                Dim Alarmas As MaqStatus.EMaqEdAlarma = MaqStatus.EMaqEdAlarma.Ok
                Dim Fallas As Boolean = False
                Dim M As Maquina
                For Each M In m_G.Maquinas
                    Alarmas = Me.GetMaximo(Alarmas, M.Estado.Alarma)
                    If M.Estado.FallaInst Then Fallas = True
                Next

                Select Case Alarmas
                    Case MaqStatus.EMaqEdAlarma.Alarma
                        Me.BackColor = Preferencias.ColorFondoAlarma
                        Me.ForeColor = Preferencias.ColorFuenteAlarma

                    Case MaqStatus.EMaqEdAlarma.Peligro
                        Me.BackColor = Preferencias.ColorFondoPeligro
                        Me.ForeColor = Preferencias.ColorFuentePeligro

                    Case Else
                        If Fallas Then
                            Me.BackColor = Preferencias.ColorFondoFalla
                            Me.ForeColor = Preferencias.ColorFuenteFalla
                        Else
                            Me.BackColor = Preferencias.ColorFondoNormal
                            Me.ForeColor = Preferencias.ColorFuenteNormal
                        End If
                End Select

            Else
                Me.BackColor = Preferencias.ColorFondoDesconectado
                Me.ForeColor = Preferencias.ColorFuenteDesconectado
            End If

        End Sub

        ''' <summary>
        ''' Compares by the enum's underlying value, so the loop ends with the numerically largest
        ''' alarm among the machines, or Ok if there are none.
        ''' </summary>
        Private Function GetMaximo(ByVal V1 As MaqStatus.EMaqEdAlarma, ByVal V2 As MaqStatus.EMaqEdAlarma) As MaqStatus.EMaqEdAlarma
            If V1 > V2 Then
                Return V1
            Else
                Return V2
            End If
        End Function

    End Class

    ''' <summary>
    ''' Replaces every tile with fresh ones for S's groups, in collection order, between BeginUpdate
    ''' and EndUpdate.
    ''' </summary>
    Public Sub Iniciar(ByVal S As MTQServidor)

        m_Srv = S
        Me.SV_Planta.BeginUpdate()
        Me.SV_Planta.Items.Clear()

        Dim G As GrupoDeMaquinas
        For Each G In m_Srv.GrupoDeMaquinas
            Me.SV_Planta.Items.Add(New GrupoItem(m_Srv, G))
        Next

        Me.SV_Planta.EndUpdate()

    End Sub

    Public Sub ActualizarEstado()

        ' Rebuilds the tiles when groups were added, removed or swapped on the server since the
        ' last Iniciar; this needs m_Srv to be set already.
        If Me.GruposValidos = False Then
            Me.Iniciar(m_Srv)
        End If

        Me.SV_Planta.BeginUpdate()

        Dim I As GrupoItem

        Try
            ' Connection state is read once and applied to every tile. An exception in the loop is
            ' swallowed, so tiles after the failing one keep their old colours, but EndUpdate and
            ' Refresh still run.
            Dim Conectado As Boolean = m_Srv.CxStatus = MTQServidor.EstadoDeConexion.Conectado
            For Each I In Me.SV_Planta.Items
                I.ActualizarEstado(Conectado)
            Next
        Catch ex As Exception
        End Try

        Me.SV_Planta.EndUpdate()
        Me.SV_Planta.Refresh()
    End Sub

    ''' <summary>
    ''' The count is compared first so a mismatch returns early; after that, each tile's group must
    ''' still be in the server's collection.
    ''' </summary>
    Private Function GruposValidos() As Boolean
        'Tengo la misma cantidad?
        If Me.SV_Planta.Items.Count <> m_Srv.GrupoDeMaquinas.Count Then Return False

        'Tengo los mismos grupos?
        Dim I As GrupoItem
        For Each I In Me.SV_Planta.Items
            If Not m_Srv.GrupoDeMaquinas.Contains(I.Grupo) Then Return False
        Next

        Return True
    End Function

    ''' <summary>
    ''' Clicks on any item that is not a GrupoItem raise nothing.
    ''' </summary>
    Private Sub SV_Planta_OnItemClick(ByVal Item As ScreenViewer.ScreenItem, ByVal Enter As Boolean) Handles SV_Planta.OnItemClick
        If TypeOf Item Is GrupoItem Then
            RaiseEvent OnGrupoSelected(m_Srv, DirectCast(Item, GrupoItem).Grupo)
        End If
    End Sub

    Private Sub SV_Planta_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SV_Planta.Resize

        Try
            If Me.ParentForm Is Nothing Then Exit Sub
            If Me.ParentForm.WindowState = FormWindowState.Minimized Then Exit Sub

            ' The minimum tile is a tenth of the viewer, trimmed to a 1.618 ratio. An 800x300
            ' viewer gives 80x30, a ratio of 2.67, so the width becomes 30*1.618 = 48.5. A 300x400
            ' viewer gives 30x40, a ratio of 0.75, so the height becomes 30/1.618 = 18.5.
            Dim W As Single = Me.SV_Planta.Width / 10
            Dim H As Single = Me.SV_Planta.Height / 10
            ' Skips a zero-height viewer so the ratio below never divides by zero.
            If H = 0 Then Exit Sub

            If CDec(W / H) > 1.618D Then
                W = H * 1.618F
            Else
                H = W / 1.618F
            End If

            ' The Single values are narrowed to integers when the Size is built; any exception
            ' here is swallowed and leaves the previous minimum in place.
            Me.SV_Planta.ItemMinSize = New Size(W, H)

        Catch ex As Exception

        End Try

    End Sub

End Class
