''' <summary>
''' Lists a store's purchase or issue bills between two dates in the upper grid and the item lines
''' of the selected bill in the lower one. BGenerate refills "dgv1" whenever the store, the bill
''' type or the date range changes. Entering a row of that grid calls ShowLines with the row's
''' hidden bctrlno to refill "dgv2", which Print then passes on through G_Cry. Started holds off
''' BGenerate until Load has set up the combo and the radio button.
''' </summary>
Public Class Frm_StoreTxn
    Dim DS As New DataSet
    Dim Started As Boolean

    Sub BGenerate()
        If Not Started Or ComboBoxStore.SelectedIndex < 0 Then Exit Sub
        ' The party column reads 'Adjustment' for adjustment bills, the supplier for purchases, an
        ' outlet name when issuedtotype is 1, and otherwise the first hkoutlet name for that code.
        ' Amount adds each line's qty × rate / luperhu less damt; for example, qty 24 at rate 60
        ' with luperhu 12 and damt 5 gives 115.00. Comparing day counts from a fixed date drops
        ' the time of day, so both end dates are included whole.
        Dim SQL As String = "select b.bctrlno,b.chlno [Chalan No],b.txndt [Date],case when b.adjust='Y' then 'Adjustment' when b.amttyp='C' then isnull((select name from suppliers where sid=b.supplier),'') " & _
            "when b.issuedtotype=1 then isnull((select name from outlet where code=b.issuedtocode),'') else isnull((select top 1 iname from hkoutlet where outlet=b.issuedtocode),'') end [Supplier / Issued To]," & _
            "cast(isnull((select sum(h.qty*h.rate/cast(i.luperhu as decimal(18,3))-isnull(h.damt,0)) from storehist h join storeitems i on h.ctrlno=i.ctrlno where h.bctrlno=b.bctrlno and i.luperhu<>0),0) as decimal(18,2)) [Amount] " & _
            "from storebills b where b.storeno=@storeno and b.amttyp=@amttyp and datediff(d,'1/1/90',b.txndt) between datediff(d,'1/1/90',@sdt) and datediff(d,'1/1/90',@edt) order by b.txndt,b.chlno"
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter(SQL, CN)
            DA.SelectCommand.Parameters.AddWithValue("@storeno", ComboBoxStore.SelectedValue)
            ' C selects purchase bills and D selects issue bills.
            DA.SelectCommand.Parameters.AddWithValue("@amttyp", IIf(RBPurchase.Checked, "C", "D"))
            DA.SelectCommand.Parameters.AddWithValue("@sdt", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@edt", ActiveDPNet1.DP2.Value.Date)
            DSClear(DS, "dgv1")
            DA.Fill(DS, "dgv1")
        End Using
        DGV1.DataSource = DS.Tables("dgv1")
        DGV1.Columns("bctrlno").Visible = False
        DGV1.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("Supplier / Issued To").Width = 300
        DGV1.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' With no rows, RowEnter never runs, so the lines grid would otherwise keep the previous
        ' bill's lines.
        If DGV1.Rows.Count = 0 Then DGV2.DataSource = Nothing
    End Sub

    Sub ShowLines(ByVal BCtrlno As Integer)
        Using CN As New SqlClient.SqlConnection(CnString)
            ' Each line's Amount uses the same formula that BGenerate sums for the bill, and lines
            ' with luperhu 0 are skipped in both places.
            Dim DA As New SqlClient.SqlDataAdapter("select i.iname [Item],i.huname [Unit],cast(h.qty/cast(i.luperhu as decimal(18,3)) as decimal(18,3)) [Qty],cast(h.rate as decimal(18,2)) [Rate]," & _
                "cast(h.qty*h.rate/cast(i.luperhu as decimal(18,3))-isnull(h.damt,0) as decimal(18,2)) [Amount] from storehist h join storeitems i on h.ctrlno=i.ctrlno where h.bctrlno=@bctrlno and i.luperhu<>0 order by i.iname", CN)
            DA.SelectCommand.Parameters.AddWithValue("@bctrlno", BCtrlno)
            DSClear(DS, "dgv2")
            DA.Fill(DS, "dgv2")
        End Using
        DGV2.DataSource = DS.Tables("dgv2")
        DGV2.Columns("Item").Width = 300
        DGV2.Columns("Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub Frm_StoreTxn_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_StoreTxn_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_StoreTxn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        With ComboBoxStore
            .DataSource = DS.Tables("store")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
        ' This is set while Started is False, so its CheckedChanged does not run a query of its
        ' own.
        RBPurchase.Checked = True
        Started = True
        BGenerate()
    End Sub

    Private Sub ComboBoxStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStore.SelectedIndexChanged
        BGenerate()
    End Sub

    Private Sub RBPurchase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBPurchase.CheckedChanged
        ' Choosing the other radio button unchecks this one, so this single handler covers
        ' switching in both directions.
        BGenerate()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        BGenerate()
    End Sub

    Private Sub DGV1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowEnter
        ShowLines(DGV1.Rows(e.RowIndex).Cells("bctrlno").Value)
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' Reloads the lines of the current row, so the table passed to the viewer belongs to the
        ' bill being titled.
        ShowLines(DGV1.CurrentRow.Cells("bctrlno").Value)
        With G_Cry
            .CryNo = 80
            .CryPara1 = DS.Tables("dgv2")
            .CryTitle = IIf(RBPurchase.Checked, "Purchase", "Issue") & " Chalan No. " & DGV1.CurrentRow.Cells("Chalan No").Value & " - " & DGV1.CurrentRow.Cells("Supplier / Issued To").Value & " - " & FormatDate(DGV1.CurrentRow.Cells("Date").Value, "dd MMM yyyy")
            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
