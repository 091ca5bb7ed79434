' Shows every server as a coloured tile in the SV_Servidores viewer and raises OnServidorSelected
' with the clicked tile's server. Iniciar fills the viewer with one ServidorItem per server.
' ActualizarEstado then recolours the existing tiles from each server's current state but never
' adds or removes tiles, so a changed server list needs another Iniciar call. Resizing keeps the
' minimum tile size at a 1.618 shape.
Imports Dalnolix.MTQOnLine.Entity

Public Class PanelServidores

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Public Sub ZoomLock()
        Me.SV_Servidores.ZoomEnable = False
    End Sub

    ''' <summary>
    ''' Applies only values strictly between 0.4 and 5; anything else, including both bounds, is
    ''' silently ignored.
    ''' </summary>
    Public Sub ZoomSet(ByVal Value As Single)
        If CDec(Value) > 0.4D And Value < 5 Then
            Me.SV_Servidores.Zoom = Value
        End If
    End Sub

    Public Function ZoomGet() As Single
        Return Me.SV_Servidores.Zoom
    End Function

    Public Event OnServidorSelected(ByVal MtqSrv As MTQServidor)

    ''' <summary>
    ''' Tile for one server; it keeps the server so its state can be re-read on each refresh and
    ''' handed out on click.
    ''' </summary>
    Private Class ServidorItem
        Inherits ScreenViewer.ScreenItem

        Private m_Srv As MTQServidor

        Public Sub New(ByVal Value As MTQServidor)
            m_Srv = Value
            Me.Text = m_Srv.Nombre
            Me.ActualizarEstado()
        End Sub

        Public ReadOnly Property Servidor() As MTQServidor
            Get
                Return m_Srv
            End Get
        End Property

        ''' <summary>
        ''' A server that is not connected gets the disconnected colours, and its machines are not
        ''' examined. Otherwise the highest alarm value across all the server's machines picks
        ''' Alarma or Peligro colours, and only below those do machines with FallaInst give fault
        ''' colours. A server with no machines shows normal colours.
        ''' </summary>
        Public Sub ActualizarEstado()

            If m_Srv.CxStatus <> MTQServidor.EstadoDeConexion.Conectado Then
                Me.BackColor = Preferencias.ColorFondoDesconectado
                Me.ForeColor = Preferencias.ColorFuenteDesconectado
                Exit Sub
            End If

            Dim Alarmas As MaqStatus.EMaqEdAlarma = MaqStatus.EMaqEdAlarma.Ok
            Dim Fallas As Boolean = False
            Dim M As Maquina
            For Each M In m_Srv.Maquinas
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

        End Sub

        ''' <summary>
        ''' Compares by underlying enum value, so the loop ends with the numerically largest alarm
        ''' among the machines, or Ok if there are none.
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
    ''' Discards the existing tiles and creates one per server in collection order.
    ''' </summary>
    Public Sub Iniciar(ByVal Servidores As ColeccionDeMTQServidores)

        Me.SV_Servidores.BeginUpdate()
        Me.SV_Servidores.Items.Clear()

        Dim S As MTQServidor
        For Each S In Servidores
            Me.SV_Servidores.Items.Add(New ServidorItem(S))
        Next

        Me.SV_Servidores.EndUpdate()

    End Sub

    Public Sub ActualizarEstado()

        Me.SV_Servidores.BeginUpdate()

        ' An exception from any tile stops the loop and is swallowed, so later tiles keep their
        ' old colours, while EndUpdate and Refresh still run.
        Try
            Dim I As ServidorItem
            For Each I In Me.SV_Servidores.Items
                I.ActualizarEstado()
            Next
        Catch ex As Exception
        End Try

        Me.SV_Servidores.EndUpdate()
        Me.SV_Servidores.Refresh()
    End Sub

    Private Sub SV_Servidores_OnItemClick(ByVal Item As ScreenViewer.ScreenItem, ByVal Enter As Boolean) Handles SV_Servidores.OnItemClick
        If TypeOf Item Is ServidorItem Then
            RaiseEvent OnServidorSelected(DirectCast(Item, ServidorItem).Servidor)
        End If
    End Sub

    Private Sub SV_Servidores_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SV_Servidores.Resize

        Try
            If Me.ParentForm Is Nothing Then Exit Sub
            If Me.ParentForm.WindowState = FormWindowState.Minimized Then Exit Sub

            ' A tenth of the viewer is trimmed to a 1.618 ratio. A 1000x500 viewer gives 100x50, a
            ' ratio of 2, so the width becomes 80.9. A 400x600 viewer gives 40x60, so the height
            ' becomes 24.7.
            Dim W As Single = Me.SV_Servidores.Width / 10
            Dim H As Single = Me.SV_Servidores.Height / 10
            ' A zero height would make the ratio divide by zero, so sizing is skipped.
            If H = 0 Then Exit Sub

            If CDec(W / H) > 1.618D Then
                W = H * 1.618F
            Else
                H = W / 1.618F
            End If

            ' The Single sizes are narrowed to integers here; any exception is swallowed and
            ' leaves the previous minimum.
            Me.SV_Servidores.ItemMinSize = New Size(W, H)

        Catch ex As Exception

        End Try

    End Sub

End Class
