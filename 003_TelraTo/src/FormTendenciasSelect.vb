''' <summary>
''' A dialog lists each trend item as a row whose tick mirrors its visibility, caps the ticked rows
''' at ten, and on accept copies every tick back to its trend. It then gives each visible trend
''' whose colour index is negative the lowest index from 0 to 9 that no visible trend already has.
''' Both the ten-row cap and the colour search count over the rows, so they only see the trends
''' passed to the constructor.
''' </summary>
Friend Class FormTendenciasSelect
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal Value As PanelTendencias.ColeccionDeTrendItems)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_Trends = Value
    End Sub

    Private m_Trends As PanelTendencias.ColeccionDeTrendItems

    Private Sub FormTendenciasSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TrdItm As PanelTendencias.TrendItem

        For Each TrdItm In m_Trends
            LV_Vars.Items.Add(New VarItem(TrdItm))
        Next
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        Dim Itm As VarItem

        ' Every trend's visibility is written before colours are picked, so unticked trends have
        ' already dropped their index to -1 and ColorIdxFree only sees trends that stay visible.
        For Each Itm In LV_Vars.Items
            Itm.Set()
        Next

        'Asignar colores libres a las tendencias visibles.
        For Each Itm In LV_Vars.Items
            If Itm.Trend.Visible AndAlso Itm.Trend.m_ColorIdx < 0 Then
                Itm.Trend.m_ColorIdx = GetFreeColorIdx()
            End If
        Next
    End Sub

    Private Function GetFreeColorIdx() As Integer
        Dim i As Integer

        For i = 0 To 9
            If ColorIdxFree(i) Then
                Return i
            End If
        Next

        ' Falls back to 9 when indexes 0 through 9 are all held by visible trends.
        Return 9
    End Function

    Private Function ColorIdxFree(ByVal Index As Integer) As Boolean
        Dim Itm As VarItem

        For Each Itm In LV_Vars.Items
            If Itm.Trend.Visible AndAlso Itm.Trend.ColorIdx = Index Then
                Return False
            End If
        Next

        Return True
    End Function

    Private Sub LV_Vars_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LV_Vars.ItemCheck
        If e.NewValue = CheckState.Checked Then
            ' ItemCheck fires before the row's Checked value changes, so the count leaves out the
            ' row being ticked; ten means this tick would be the eleventh.
            If GetCantidadDeItems() >= 10 Then
                e.NewValue = CheckState.Unchecked
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' ItemChecked fires after the change, so the count already includes the new tick, hence
    ''' greater than 10 here.
    ''' </summary>
    Private Sub LV_Vars_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LV_Vars.ItemChecked
        ' Mono's ListView ignores a NewValue changed in ItemCheck, so an eleventh tick is undone here.
        If e.Item.Checked AndAlso GetCantidadDeItems() > 10 Then e.Item.Checked = False
    End Sub

    Private Function GetCantidadDeItems() As Integer
        Dim Itm As VarItem

        GetCantidadDeItems = 0
        For Each Itm In LV_Vars.Items
            If Itm.Checked Then
                GetCantidadDeItems = GetCantidadDeItems + 1
            End If
        Next Itm
    End Function

    Private Class VarItem
        Inherits ListViewItem

        Private m_Trd As PanelTendencias.TrendItem

        Public Sub New(ByVal Trd As PanelTendencias.TrendItem)
            m_Trd = Trd
            Text = m_Trd.Nombre
            Checked = m_Trd.Visible
        End Sub

        Public ReadOnly Property Trend() As PanelTendencias.TrendItem
            Get
                Return m_Trd
            End Get
        End Property

        Public Function [Set]() As Object
            m_Trd.Visible = Checked
            ' A hidden trend gives up its colour, and a later accept treats -1 on a visible trend
            ' as needing a free index.
            If Not m_Trd.Visible Then m_Trd.m_ColorIdx = -1
        End Function
    End Class

End Class
