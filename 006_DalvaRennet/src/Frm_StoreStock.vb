''' <summary>
''' Shows a store's closing stock on a chosen date, item by item, valued at each item's rate, with a
''' grand total row. Choosing a store, changing the date or pressing Generate all call BGenerate,
''' which rebuilds the "dgv" table in DS; Print hands that same table to Frm_Cry_ReportViewer
''' through G_Cry. Started stays False through Load, so the events raised while the combo and the
''' date picker are being filled do nothing until the first full run.
''' </summary>
Public Class Frm_StoreStock
    Dim DS As New DataSet
    Dim Started As Boolean

    Sub BGenerate()
        If Not Started Or ComboBoxStore.SelectedIndex < 0 Then Exit Sub
        ' The year is taken from the company column of the selected store row and the picked date;
        ' BOFYFY(FY) below becomes @bofy, the earliest transaction date the query counts.
        Dim FY As Integer = GetFY(GiveNull(CType(ComboBoxStore.SelectedItem, DataRowView)("company"), 0), DateTimePicker1.Value)
        ' Stock = (opening balance for the year + receipts 'C' − every other movement up to the
        ' end of the picked day) / luperhu. For example, opening 10, received 50 and issued 20
        ' with luperhu 12 gives 40 / 12 = 3.333 in huname units, and Value = 3.333 × rate. Items
        ' with luperhu 0 are left out, so the division never meets zero.
        Dim SQL As String = "select iname [Item],huname [Unit],cast(stock as decimal(18,3)) [Stock],cast(rate as decimal(18,2)) [Rate],cast(stock*rate as decimal(18,2)) [Value] from " & _
            "(select iname,huname,isnull(rate,0) rate,(isnull((select opgbal from storeprimary where ictrlno=storeitems.ctrlno and fy=@fy),0)+isnull((select sum(case when amttyp='C' then qty else -qty end) from storehist where storehist.ctrlno=storeitems.ctrlno and txndt>=@bofy and datediff(d,txndt,@dt)>=0),0))/cast(luperhu as decimal(18,3)) stock " & _
            "from storeitems where storeno=@storeno and luperhu<>0) a order by iname"
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter(SQL, CN)
            DA.SelectCommand.Parameters.AddWithValue("@fy", FY)
            DA.SelectCommand.Parameters.AddWithValue("@bofy", BOFYFY(FY))
            DA.SelectCommand.Parameters.AddWithValue("@dt", DateTimePicker1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@storeno", ComboBoxStore.SelectedValue)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        ' The total row leaves Stock and Rate empty and sums only Value; with no items the sum is
        ' DBNull and the row still appears.
        DS.Tables("dgv").Rows.Add(New Object() {"Total", "", Nothing, Nothing, DS.Tables("dgv").Compute("sum([Value])", "")})
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("Item").Width = 300
        DGV1.Columns("Stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("Value").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The last grid row is the total row added above, coloured so it stands apart.
        DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan
    End Sub

    Private Sub Frm_StoreStock_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_StoreStock_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_StoreStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DateTimePicker1.Value = Now
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        With ComboBoxStore
            .DataSource = DS.Tables("store")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
        Started = True
        BGenerate()
    End Sub

    Private Sub ComboBoxStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStore.SelectedIndexChanged
        BGenerate()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        BGenerate()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        BGenerate()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        ' Nothing is printed until BGenerate has filled the table at least once.
        If Not DS.Tables.Contains("dgv") Then Exit Sub
        With G_Cry
            .CryNo = 78
            .CryPara1 = DS.Tables("dgv")
            .CryTitle = "Stock Statement - " & ComboBoxStore.Text & " as on " & FormatDate(DateTimePicker1.Value, "dd MMM yyyy")
            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
