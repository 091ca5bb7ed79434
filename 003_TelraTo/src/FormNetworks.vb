' Lets the user pick one network entry from a list that a NetworkService fills on a worker thread.
' Loading starts when the form loads, and the worker calls GetNetwork. On success it runs
' LoadCombo on the UI thread through Invoke, because controls may only be touched there. The
' accept button and a double-click both store the chosen entry's displayed name in Nombre and
' close the dialog with OK.
Imports TelraTo.MsgService

Public Class FormNetworks
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Private Class NetworkListViewItem
        Inherits System.Windows.Forms.ListViewItem
        Private m_NI As NetworkItem

        ''' <summary>
        ''' Shows the item's name with every leading backslash removed, so "\\HOST" becomes "HOST",
        ''' and its comment as a second column.
        ''' </summary>
        Public Sub New(ByVal value As NetworkItem)
            MyBase.New()
            m_NI = value
            Me.Text = m_NI.Name.TrimStart(New Char() {"\"c})
            Me.SubItems.Add(m_NI.Comment)
        End Sub
    End Class

    ''' <summary>
    ''' Filled by GetNetwork on the worker thread, then read through NetworkItems by LoadCombo on
    ''' the UI thread.
    ''' </summary>
    Private m_NS As New NetworkService
    ''' <summary>
    ''' Stays Nothing unless the dialog closes with OK.
    ''' </summary>
    Private m_Nombre As String = Nothing

    Public Property Nombre As String
        Get
            Nombre = m_Nombre
        End Get
        Set(Value As String)
            m_Nombre = Value
        End Set
    End Property

    Private EnumEnd As DEnumEnd
    Private Collec As New CollectionOfNetworkItems

    ''' <summary>
    ''' Lets the worker thread reach LoadCombo through Control.Invoke.
    ''' </summary>
    Private Delegate Sub DEnumEnd()

    Private Sub FormNetworks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim td As New Threading.Thread(AddressOf ThreadStart)

        td.Start()
    End Sub

    Private Sub B_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        If Me.LV_Hosts.SelectedItems.Count <> 1 Then
            ShowMsg("ErrorSeleccionarItem", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The cast holds because LoadCombo adds only NetworkListViewItem entries. The stored name
        ' is the trimmed display text, not the raw NetworkItem.Name.
        m_Nombre = CType(Me.LV_Hosts.SelectedItems(0), NetworkListViewItem).Text
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ThreadStart()
        Try
            ' If the search returns False, the loading indicator stays visible and the list
            ' stays empty. If it fails, the indicator is hidden and the error is shown.
            If m_NS.GetNetwork Then
                Try
                    ' Exceptions from this Invoke call, for example when the form has already
                    ' closed, are ignored.
                    Me.Invoke(New DEnumEnd(AddressOf LoadCombo))
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            Try
                Me.Invoke(New Action(Sub()
                                         CL_Cargando.Hide()
                                         MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                                     End Sub))
            Catch
            End Try
        End Try
    End Sub

    Private Sub LoadCombo()
        ' Clearing first stops entries from appearing twice if the list is loaded again.
        LV_Hosts.Items.Clear()
        Dim mNetItem As NetworkItem
        For Each mNetItem In m_NS.NetworkItems
            Me.LV_Hosts.Items.Add(New NetworkListViewItem(mNetItem))
        Next
        CL_Cargando.Hide()
    End Sub

    Private Sub LV_Hosts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Hosts.SelectedIndexChanged
        ' Accept is enabled only when exactly one item is selected, the same condition its click
        ' handler checks.
        Me.B_Aceptar.Enabled = Me.LV_Hosts.SelectedItems.Count = 1
    End Sub

    Private Sub LV_Hosts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Hosts.DoubleClick
        If Me.LV_Hosts.SelectedItems.Count <> 1 Then
            ShowMsg("ErrorSeleccionarItem", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Gives the same result as the accept button.
        m_Nombre = CType(Me.LV_Hosts.SelectedItems(0), NetworkListViewItem).Text
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
