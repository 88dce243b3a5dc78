''' <summary>
''' Shows a stock register for one item of one store between two picked dates, with a running
''' balance. On load the store list is bound and LoadItems runs; a store change reloads that store's
''' items, and an item or date change runs BGenerate. BGenerate fetches an opening balance and the
''' period's transactions, converts quantities by the item's luperhu, puts an opening row first and
''' fills the running balance before binding the grid. The Started flag stops BGenerate and
''' LoadItems from running while a combo is being rebound, because setting a DataSource raises
''' SelectedIndexChanged. One DataSet holds the "store", "items" and "dgv" tables, and Print hands
''' "dgv" to the report viewer.
''' </summary>
Public Class Frm_StockRegister
    Dim DS As New DataSet
    Dim Started As Boolean

    Sub LoadItems()
        ' Started is still False when Load binds the store combo, so the change event that binding
        ' raises does nothing here. Clearing it next stops the item combo's rebinding from
        ' starting BGenerate against a half-bound list.
        If Not Started Or ComboBoxStore.SelectedIndex < 0 Then Exit Sub
        Started = False
        Using CN As New SqlClient.SqlConnection(CnString)
            ' Items with luperhu 0 are left out, so the divisor in BGenerate is never zero.
            Dim DA As New SqlClient.SqlDataAdapter("select ctrlno,iname,huname,luperhu from storeitems where storeno=@storeno and luperhu<>0 order by iname", CN)
            DA.SelectCommand.Parameters.AddWithValue("@storeno", ComboBoxStore.SelectedValue)
            DSClear(DS, "items")
            DA.Fill(DS, "items")
        End Using
        With ComboBoxItem
            .DataSource = DS.Tables("items")
            .DisplayMember = "iname"
            .ValueMember = "ctrlno"
        End With
        Started = True
        ' Events were suppressed during the rebind, so the register is built once here for the
        ' first item.
        BGenerate()
    End Sub

    Sub BGenerate()
        If Not Started Or ComboBoxItem.SelectedIndex < 0 Then Exit Sub
        ' Stored quantities are divided by this factor for display: 2500 with luperhu 1000 shows
        ' as 2.500.
        Dim LuPerHu As Decimal = Val(CType(ComboBoxItem.SelectedItem, DataRowView)("luperhu"))
        Dim SDT As Date = ActiveDPNet1.DP1.Value.Date
        Dim FY As Integer = GetFY(GiveNull(CType(ComboBoxStore.SelectedItem, DataRowView)("company"), 0), SDT)
        ' The opening balance is the stock at the end of the day before the period.
        Dim DR As DataRow = GetDRParams("select isnull((select opgbal from storeprimary where ictrlno=@ctrlno and fy=@fy),0)+isnull((select sum(case when amttyp='C' then qty else -qty end) from storehist where ctrlno=@ctrlno and txndt>=@bofy and txndt<@sdt),0) opg", _
            New SqlClient.SqlParameter("@ctrlno", ComboBoxItem.SelectedValue), New SqlClient.SqlParameter("@fy", FY), New SqlClient.SqlParameter("@bofy", BOFYFY(FY)), New SqlClient.SqlParameter("@sdt", SDT))
        ' amttyp 'C' rows count as Received and 'D' rows as Issued. Balance starts at 0 and is
        ' filled in afterwards. datediff(d,...)>=0 keeps rows at any time on the end date.
        ' Ordering by date, then bctrlno, sets the order the balance is accumulated in.
        Dim SQL As String = "select h.txndt [Date],b.chlno [Chalan No],case when h.adjust='Y' then 'Adjustment' when h.amttyp='C' then 'Purchase' " & _
            "when b.issuedtotype=1 then 'Issue - '+isnull((select name from outlet where code=b.issuedtocode),'') else 'Issue - '+isnull((select top 1 iname from hkoutlet where outlet=b.issuedtocode),'') end [Particulars]," & _
            "cast(case when h.amttyp='C' then h.qty else 0 end/@lu as decimal(18,3)) [Received],cast(case when h.amttyp='D' then h.qty else 0 end/@lu as decimal(18,3)) [Issued],cast(0 as decimal(18,3)) [Balance] " & _
            "from storehist h left join storebills b on h.bctrlno=b.bctrlno where h.ctrlno=@ctrlno and h.txndt>=@sdt and datediff(d,h.txndt,@edt)>=0 order by h.txndt,h.bctrlno"
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter(SQL, CN)
            DA.SelectCommand.Parameters.AddWithValue("@ctrlno", ComboBoxItem.SelectedValue)
            DA.SelectCommand.Parameters.AddWithValue("@lu", LuPerHu)
            DA.SelectCommand.Parameters.AddWithValue("@sdt", SDT)
            DA.SelectCommand.Parameters.AddWithValue("@edt", ActiveDPNet1.DP2.Value.Date)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        ' The opening quantity gets the same unit conversion and is rounded to 3 places to match
        ' the cast columns.
        Dim Bal As Decimal = Math.Round(GiveNull(DR("opg"), 0) / LuPerHu, 3)
        ' The opening row has only Particulars and Balance set; its Received and Issued stay null,
        ' which is why the loop starts at 1.
        DS.Tables("dgv").Rows.InsertAt(DS.Tables("dgv").NewRow, 0)
        DS.Tables("dgv").Rows(0)("Particulars") = "Opening Balance"
        DS.Tables("dgv").Rows(0)("Balance") = Bal
        For X As Integer = 1 To DS.Tables("dgv").Rows.Count - 1
            ' Opening 5.000, then Received 2.000 and Issued 1.500, gives a Balance of 5.500.
            Bal = Bal + DS.Tables("dgv").Rows(X)("Received") - DS.Tables("dgv").Rows(X)("Issued")
            DS.Tables("dgv").Rows(X)("Balance") = Bal
        Next
        DGV1.DataSource = DS.Tables("dgv")
        ' Columns are generated when the table is bound, so formats are applied after that each
        ' time.
        DGV1.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("Particulars").Width = 300
        DGV1.Columns("Received").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("Issued").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub Frm_StockRegister_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_StockRegister_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_StockRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        With ComboBoxStore
            .DataSource = DS.Tables("store")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
        Started = True
        LoadItems()
    End Sub

    Private Sub ComboBoxStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStore.SelectedIndexChanged
        LoadItems()
    End Sub

    Private Sub ComboBoxItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxItem.SelectedIndexChanged
        BGenerate()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        BGenerate()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        ' "dgv" exists only after BGenerate has run at least once.
        If Not DS.Tables.Contains("dgv") Then Exit Sub
        With G_Cry
            .CryNo = 79
            .CryPara1 = DS.Tables("dgv")
            ' The title uses the item shown in the combo and both picker dates, matching the
            ' register's period.
            .CryTitle = "Stock Register - " & ComboBoxItem.Text & " - " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " TO " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
