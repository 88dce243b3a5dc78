''' <summary>
''' Lists the purchase orders of the chosen store that are dated within the picker's range in DGV1,
''' and shows the lines of whichever order row is entered in DGV2. BGenerate reruns when the store
''' or dates change and after an edit. Started keeps it idle until Load has bound the store list.
''' The context menu prints the current order or, only for a pending order, hands its number to
''' Frm_POEdit through G_PONO.
''' </summary>
Public Class Frm_PODisplay
    ''' <summary>
    ''' Holds the store, dgv1 and dgv2 tables. Each query clears its table before Fill, because Fill
    ''' adds rows to an existing table.
    ''' </summary>
    Dim DS As New DataSet
    Dim Started As Boolean

    Sub BGenerate()
        ' Returns until Load has finished and a store is selected.
        If Not Started Or ComboBoxStore.SelectedIndex < 0 Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            ' Status Y shows as Purchased and D as Deleted. Any other value, including the empty
            ' status a new order gets, shows as Pending. Dates are compared as day counts from a
            ' fixed day, so the time of day on txndt does not exclude an order on the end date.
            Dim DA As New SqlClient.SqlDataAdapter("select p.pono [PO No],p.txndt [Date],isnull((select name from suppliers where sid=p.seller),'') [Supplier]," & _
                "case p.status when 'Y' then 'Purchased' when 'D' then 'Deleted' else 'Pending' end [Status],p.usernm [Entry By] from storepurchaseorder p " & _
                "where p.storeno=@storeno and datediff(d,'1/1/90',p.txndt) between datediff(d,'1/1/90',@sdt) and datediff(d,'1/1/90',@edt) order by p.pono", CN)
            DA.SelectCommand.Parameters.AddWithValue("@storeno", ComboBoxStore.SelectedValue)
            DA.SelectCommand.Parameters.AddWithValue("@sdt", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@edt", ActiveDPNet1.DP2.Value.Date)
            DSClear(DS, "dgv1")
            DA.Fill(DS, "dgv1")
        End Using
        DGV1.DataSource = DS.Tables("dgv1")
        DGV1.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("Supplier").Width = 300
        ' With no orders there is no row to enter, so the lines grid is cleared here instead.
        If DGV1.Rows.Count = 0 Then DGV2.DataSource = Nothing
    End Sub

    Sub ShowLines(ByVal PONo As Integer)
        Using CN As New SqlClient.SqlConnection(CnString)
            ' Quantity is the stored qty divided by the item's luperhu to three decimals, so 120
            ' over 12 gives 10.000. Items whose luperhu is zero are left out.
            Dim DA As New SqlClient.SqlDataAdapter("select i.iname [Item],i.huname [Unit],cast(h.qty/cast(i.luperhu as decimal(18,3)) as decimal(18,3)) [Qty],cast(h.rate as decimal(18,2)) [Rate] " & _
                "from storepohist h join storeitems i on h.ctrlno=i.ctrlno where h.pono=@pono and i.luperhu<>0 order by i.iname", CN)
            DA.SelectCommand.Parameters.AddWithValue("@pono", PONo)
            DSClear(DS, "dgv2")
            DA.Fill(DS, "dgv2")
        End Using
        DGV2.DataSource = DS.Tables("dgv2")
        DGV2.Columns("Item").Width = 300
    End Sub

    Private Sub Frm_PODisplay_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_PODisplay_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_PODisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        With ComboBoxStore
            .DataSource = DS.Tables("store")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
        ' Started is set only after the store list is bound, so binding cannot run BGenerate
        ' early. The call that follows then loads the first store.
        Started = True
        BGenerate()
    End Sub

    Private Sub ComboBoxStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStore.SelectedIndexChanged
        BGenerate()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        BGenerate()
    End Sub

    Private Sub DGV1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowEnter
        ShowLines(DGV1.Rows(e.RowIndex).Cells("PO No").Value)
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If IsNothing(DGV1.CurrentRow) Then e.Cancel = True : Exit Sub
        ' Only a pending order can still be edited.
        EditPOToolStripMenuItem.Enabled = DGV1.CurrentRow.Cells("Status").Value = "Pending"
    End Sub

    Private Sub PrintPOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPOToolStripMenuItem.Click
        POPRINT(DGV1.CurrentRow.Cells("PO No").Value)
    End Sub

    Private Sub EditPOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditPOToolStripMenuItem.Click
        ' The order number goes to the edit form through the shared G_PONO, and the list is
        ' regenerated after the dialog closes to show any change.
        G_PONO = DGV1.CurrentRow.Cells("PO No").Value
        Frm_POEdit.ShowDialog()
        BGenerate()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
