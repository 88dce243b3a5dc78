''' <summary>
''' Records a stock adjustment for one item of one store and shows that item's stock on the chosen
''' date. Picking a store reloads its items, and picking an item or a date recomputes the stock into
''' m_Stock. Started keeps both steps idle until Load has bound the store combo. Save checks the
''' quantity against m_Stock, posts a one-line bill through Frm_StoreIssue.SaveStoreBill and then
''' shows the new stock.
''' </summary>
Public Class Frm_StoreAdjust
    Dim DS As New DataSet
    Dim Started As Boolean
    ''' <summary>
    ''' Stock of the selected item in its handling unit, as last shown; Save compares a decrease
    ''' against it.
    ''' </summary>
    Dim m_Stock As Decimal

    Sub LoadItems()
        If Not Started Or ComboBoxStore.SelectedIndex < 0 Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            ' Items with luperhu 0 are left out, because the stock figure divides by it.
            Dim DA As New SqlClient.SqlDataAdapter("select ctrlno,iname,huname from storeitems where storeno=@storeno and luperhu<>0 order by iname", CN)
            DA.SelectCommand.Parameters.AddWithValue("@storeno", ComboBoxStore.SelectedValue)
            DSClear(DS, "items")
            DA.Fill(DS, "items")
        End Using
        With ComboBoxItem
            .DataSource = DS.Tables("items")
            .DisplayMember = "iname"
            .ValueMember = "ctrlno"
        End With
    End Sub

    Sub ShowStock()
        If Not Started Or ComboBoxItem.SelectedIndex < 0 Then LabelStock.Text = "" : Exit Sub
        ' The financial year comes from the selected store's company and the picked date; a null
        ' company is passed as 0.
        Dim FY As Integer = GetFY(GiveNull(CType(ComboBoxStore.SelectedItem, DataRowView)("company"), 0), DateTimePicker1.Value)
        ' Stock is the year's opening balance, plus receipts (C) and less issues (D) from the
        ' start of that year up to and including the picked day, all divided by luperhu. For
        ' example, an opening balance of 500 with receipts of 200 and issues of 100 gives 600,
        ' which with luperhu 1000 shows as 0.600.
        Dim DR As DataRow = GetDRParams("select (isnull((select opgbal from storeprimary where ictrlno=storeitems.ctrlno and fy=@fy),0)+isnull((select sum(case when amttyp='C' then qty else -qty end) from storehist where storehist.ctrlno=storeitems.ctrlno and txndt>=@bofy and datediff(d,txndt,@dt)>=0),0))/cast(luperhu as decimal(18,3)) stock from storeitems where ctrlno=@ctrlno", _
            New SqlClient.SqlParameter("@fy", FY), New SqlClient.SqlParameter("@bofy", BOFYFY(FY)), New SqlClient.SqlParameter("@dt", DateTimePicker1.Value.Date), New SqlClient.SqlParameter("@ctrlno", ComboBoxItem.SelectedValue))
        ' A missing or null result counts as zero stock.
        m_Stock = GiveNull(DR("stock"), 0)
        LabelStock.Text = "Stock : " & Format(m_Stock, "#0.000") & " " & CType(ComboBoxItem.SelectedItem, DataRowView)("huname")
    End Sub

    Private Sub Frm_StoreAdjust_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_StoreAdjust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DateTimePicker1.Value = Now
        RBDecrease.Checked = True
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        With ComboBoxStore
            .DataSource = DS.Tables("store")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
        ' Items are loaded and stock is shown only after the store combo is bound and Started is
        ' set.
        Started = True
        LoadItems()
        ShowStock()
        ActiveControl = ComboBoxItem
    End Sub

    Private Sub ComboBoxStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStore.SelectedIndexChanged
        LoadItems()
    End Sub

    Private Sub ComboBoxItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxItem.SelectedIndexChanged
        ShowStock()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ShowStock()
    End Sub

    Private Sub ComboBoxItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxItem.KeyDown
        If e.KeyCode = Keys.Enter Then TBQty.Focus()
    End Sub

    Private Sub TBQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBQty.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxItem.Focus()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If ComboBoxItem.SelectedIndex < 0 Or Val(TBQty.Text) <= 0 Then Exit Sub
        ' When G_StoreMinus is 0, a decrease may not exceed the stock shown; an increase is never
        ' checked.
        If RBDecrease.Checked And G_StoreMinus = 0 And Val(TBQty.Text) > m_Stock Then MsgBox("Not enough stock to reduce") : TBQty.Focus() : Exit Sub
        If MsgBox("Save this Adjustment?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' SaveStoreBill takes its lines as a table of item ctrlno and quantity; an adjustment
        ' always sends exactly one line.
        Dim Rows As New DataTable
        Rows.Columns.Add("ctrlno", GetType(Integer))
        Rows.Columns.Add("Qty", GetType(Decimal))
        Rows.Rows.Add(ComboBoxItem.SelectedValue, Val(TBQty.Text))
        ' An increase enters the store like a purchase (C) and a decrease leaves it like an issue
        ' (D); both are marked adjust='Y' so the reports keep them apart.
        If IsNothing(Frm_StoreIssue.SaveStoreBill(ComboBoxStore.SelectedValue, DateTimePicker1.Value, IIf(RBIncrease.Checked, "C", "D"), "Y", 0, 0, Rows)) Then Exit Sub
        MsgBox("Adjustment Saved")
        TBQty.Text = ""
        ' Recomputed so that the label includes the adjustment just saved.
        ShowStock()
        ComboBoxItem.Focus()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
