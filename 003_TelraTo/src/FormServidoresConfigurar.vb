' Lets the user browse, add, edit and delete the server entries held in
' ServidorService.Servidores, shown as rows of a ListView. Each row is a ServidorItem that keeps
' its Servidor and rewrites its columns through SetItem. Toolbar buttons, context menu items,
' double-click and the Delete key all lead to Nuevo, VerPropiedades or Eliminar, which change the
' shared list and the ListView together and set m_Change. On close the list is saved and
' DialogResult reports whether anything was committed. The chosen view mode lives in a Shared
' field, so a later instance of the form opens with the same view.
Imports System.Text
Imports NORREREXOnLine.Entity


Public Class FormServidoresConfigurar

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' m_Vista is Shared, so a view picked in an earlier instance of this form is applied here;
        ' the first instance starts with Details.
        LV_Servidores.View = m_Vista
        'Add any initialization after the InitializeComponent() call
    End Sub

    Private resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormServidoresConfigurar))

    Private Shared m_Vista As View = View.Details
    ''' <summary>
    ''' Set to True by Nuevo, Eliminar and VerPropiedades once a change is committed; read on close
    ''' to choose between OK and Cancel.
    ''' </summary>
    Private m_Change As Boolean = False
    Private Sub FormServidores_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Servidor As Servidor
        ' Rows follow the order of ServidorService.Servidores, and each row keeps the Servidor it
        ' was built from so handlers can reach it from the selection.
        For Each Servidor In ServidorService.Servidores
            LV_Servidores.Items.Add(New ServidorItem(Servidor))
        Next
    End Sub
    ''' <summary>
    ''' With default enum values, Normal is 0 and Predeterminado is 1, used as image indices for the
    ''' rows.
    ''' </summary>
    Private Enum ServeridorImg
        Normal
        Predeterminado
    End Enum
    Private Class ServidorItem
        Inherits System.Windows.Forms.ListViewItem

        Private m_Servidor As Servidor
        Public Sub New(ByVal Value As Servidor)
            m_Servidor = Value
            ' Three empty subitems are added first so that indices 1 to 3 exist before SetItem
            ' writes them; index 0 is the item text itself.
            Me.SubItems.Add("")
            Me.SubItems.Add("")
            Me.SubItems.Add("")
            SetItem()
            ImageIndex = ServeridorImg.Normal
        End Sub
        ''' <summary>
        ''' Copies Nombre, HostName, HostPort and Detalle into the four columns; called again after
        ''' an edit to refresh the row from the same Servidor.
        ''' </summary>
        Public Sub SetItem()
            Me.Text = m_Servidor.Nombre
            Me.SubItems(1).Text = m_Servidor.HostName
            Me.SubItems(2).Text = m_Servidor.HostPort.ToString
            Me.SubItems(3).Text = m_Servidor.Detalle.ToString
        End Sub
        Public ReadOnly Property Servidor() As Servidor
            Get
                Return m_Servidor
            End Get
        End Property
    End Class

    Private Sub FormServidores_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' The list is saved on every close, whether or not m_Change is set.
        ServidorService.SaveServidores()
        If m_Change = True Then
            DialogResult = DialogResult.OK
        Else
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub Nuevo()
        ' Using disposes the property dialog once ShowDialog returns.
        Using o As New FormServidorPropiedades
            TopMostService.SetTopMost(o)
            If o.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only on OK is the new Servidor added, both to the shared list and as a row; any
                ' other result leaves both unchanged.
                ServidorService.Servidores.Add(o.Servidor)
                LV_Servidores.BeginUpdate()
                LV_Servidores.Items.Add(New ServidorItem(o.Servidor))
                LV_Servidores.EndUpdate()
                m_Change = True
            End If
        End Using
    End Sub
    Private Sub Eliminar()
        ' An empty selection does nothing, so no prompt is shown.
        If LV_Servidores.SelectedItems.Count = 0 Then Exit Sub
        Dim Item As ServidorItem
        ' One selected server is named in the prompt; several are joined one per line, so
        ' selecting A and B appends "A", CrLf, "B", CrLf after two blank lines.
        If LV_Servidores.SelectedItems.Count = 1 Then
            Item = LV_Servidores.SelectedItems.Item(0)
            Me.Activate()
            If MsgService.ShowMsg("Msg_Servidores1", Item.Servidor.Nombre & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            Dim Msg As New StringBuilder
            For Each Item In LV_Servidores.SelectedItems
                Msg.Append(Item.Servidor.Nombre & ControlChars.CrLf)
            Next
            Me.Activate()
            If MsgService.ShowMsg("Msg_Servidores2", ControlChars.CrLf & ControlChars.CrLf & Msg.ToString, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then Exit Sub
        End If
        ' After confirmation each selected row is removed from both the shared list and the
        ' ListView, but only if its Servidor is still in the list; m_Change is set even if no
        ' entry matched.
        LV_Servidores.BeginUpdate()
        For Each Item In LV_Servidores.SelectedItems
            If ServidorService.Servidores.Contains(Item.Servidor) Then
                ServidorService.Servidores.Remove(Item.Servidor)
                Item.Remove()
            End If
        Next
        LV_Servidores.EndUpdate()
        m_Change = True
    End Sub
    Private Sub VerPropiedades()
        ' Acts only on exactly one selection. The dialog is given the row's Servidor, and on OK
        ' SetItem rereads that Servidor to refresh the row.
        If LV_Servidores.SelectedItems.Count = 1 Then
            Dim Item As ServidorItem = LV_Servidores.SelectedItems.Item(0)
            Using o As New FormServidorPropiedades(Item.Servidor)
                TopMostService.SetTopMost(o)
                If o.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    LV_Servidores.BeginUpdate()
                    Item.SetItem()
                    LV_Servidores.EndUpdate()
                    m_Change = True
                End If
            End Using
        End If
    End Sub
#Region " Controles "

    Private Sub LV_Servidores_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Servidores.SelectedIndexChanged
        ' New is always enabled, Properties only for exactly one selected row, and Delete for one
        ' or more.
        If LV_Servidores.SelectedItems.Count = 0 Then
            TBB_Nuevo.Enabled = True
            TBB_Propiedades.Enabled = False
            TBB_Eliminar.Enabled = False
        ElseIf LV_Servidores.SelectedItems.Count = 1 Then
            TBB_Nuevo.Enabled = True
            TBB_Propiedades.Enabled = True
            TBB_Eliminar.Enabled = True
        Else
            TBB_Nuevo.Enabled = True
            TBB_Propiedades.Enabled = False
            TBB_Eliminar.Enabled = True
        End If
    End Sub

    Private Sub TB_Servidores_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TB_Servidores.ButtonClick
        If e.Button Is TBB_Nuevo Then
            Nuevo()
        ElseIf e.Button Is TBB_Propiedades Then
            VerPropiedades()
        ElseIf e.Button Is TBB_Eliminar Then
            Eliminar()
        End If
    End Sub

    Private Sub CM_Servidor_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Servidor.Popup
        ' An empty selection shows only New; one row shows Delete, the separator and Properties;
        ' several rows show only Delete.
        If LV_Servidores.SelectedItems.Count = 0 Then
            MI_Nuevo.Visible = True
            MI_Eliminar.Visible = False
            MI_Separador2.Visible = False
            MI_Propiedades.Visible = False
        ElseIf LV_Servidores.SelectedItems.Count = 1 Then
            MI_Nuevo.Visible = False
            MI_Eliminar.Visible = True
            MI_Separador2.Visible = True
            MI_Propiedades.Visible = True
        Else
            MI_Nuevo.Visible = False
            MI_Eliminar.Visible = True
            MI_Separador2.Visible = False
            MI_Propiedades.Visible = False
        End If
    End Sub

    Private Sub MI_Nuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Nuevo.Click
        Nuevo()
    End Sub

    Private Sub MI_Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Eliminar.Click
        Eliminar()
    End Sub

    Private Sub MI_Propiedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Propiedades.Click
        VerPropiedades()
    End Sub

    Private Sub LV_Servidores_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Servidores.DoubleClick
        If LV_Servidores.SelectedItems.Count = 1 Then VerPropiedades()
    End Sub

    Private Sub FormServidores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Delete pressed on the form removes the selection, and only when something is selected.
        If e.KeyCode = Keys.Delete AndAlso LV_Servidores.SelectedItems.Count > 0 Then
            Eliminar()
        End If
    End Sub


    Private Sub MI_Lista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Lista.Click
        ' Each view menu item switches the ListView and stores the mode in the Shared m_Vista,
        ' which the constructor applies to later instances.
        LV_Servidores.View = View.List
        m_Vista = View.List
    End Sub

    Private Sub MI_Detalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Detalle.Click
        LV_Servidores.View = View.Details
        m_Vista = View.Details
    End Sub

    Private Sub MI_Iconos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Iconos.Click
        LV_Servidores.View = View.SmallIcon
        m_Vista = View.SmallIcon
    End Sub

    Private Sub MI_Mosaicos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Mosaicos.Click
        LV_Servidores.View = View.LargeIcon
        m_Vista = View.LargeIcon
    End Sub

    Private Sub CM_Vistas_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Vistas.Popup
        ' All four checks are cleared, then the one matching the current view is checked, so at
        ' most one of them is checked.
        MI_Detalle.Checked = False
        MI_Lista.Checked = False
        MI_Mosaicos.Checked = False
        MI_Iconos.Checked = False
        Select Case LV_Servidores.View
            Case View.Details : MI_Detalle.Checked = True
            Case View.List : MI_Lista.Checked = True
            Case View.SmallIcon : MI_Iconos.Checked = True
            Case View.LargeIcon : MI_Mosaicos.Checked = True
        End Select
    End Sub


#End Region

End Class
