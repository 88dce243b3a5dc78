''' <summary>
''' Builds an issue chalan of store items for an outlet or HK outlet and saves it, lowering stock.
''' Choosing a store loads its items and empties the pending lines, and choosing an item shows its
''' stock as at the picked date. Add checks that stock and appends a line to the in-memory issue
''' table bound to the grid. Save passes that table to SaveStoreBill and clears it when a chalan
''' number comes back. Started stays false in Load until the issue table exists, because LoadItems
''' clears that table.
''' </summary>
Public Class Frm_StoreIssue
    Dim DS As New DataSet
    Dim Started As Boolean

    ''' <summary>
    ''' Returns stock on the picked date in handling units: the year's opening balance plus C
    ''' quantities minus all others, from the start of the year through that date, divided by
    ''' luperhu. Example: opening 240, 120 in, 60 out and luperhu 12 give 300 / 12 = 25. An unknown
    ''' ctrlno gives 0.
    ''' </summary>
    Function StockOf(ByVal ItemNo As Integer) As Decimal
        Dim FY As Integer = GetFY(GiveNull(CType(ComboBoxStore.SelectedItem, DataRowView)("company"), 0), DateTimePicker1.Value)
        Dim DR As DataRow = GetDRParams("select (isnull((select opgbal from storeprimary where ictrlno=storeitems.ctrlno and fy=@fy),0)+isnull((select sum(case when amttyp='C' then qty else -qty end) from storehist where storehist.ctrlno=storeitems.ctrlno and txndt>=@bofy and datediff(d,txndt,@dt)>=0),0))/cast(luperhu as decimal(18,3)) stock from storeitems where ctrlno=@ctrlno", _
            New SqlClient.SqlParameter("@fy", FY), New SqlClient.SqlParameter("@bofy", BOFYFY(FY)), New SqlClient.SqlParameter("@dt", DateTimePicker1.Value.Date), New SqlClient.SqlParameter("@ctrlno", ItemNo))
        If IsNothing(DR) Then Return 0
        Return GiveNull(DR("stock"), 0)
    End Function

    Sub LoadItems()
        If Not Started Or ComboBoxStore.SelectedIndex < 0 Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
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
        ' Pending lines belong to the previous store's items, so they are dropped.
        DS.Tables("issue").Rows.Clear()
    End Sub

    Sub LoadOutlets()
        ' Index 0 reads outlet. Otherwise hkoutlet is read, with its columns renamed to code and
        ' name so the same DisplayMember and ValueMember fit both.
        If ComboBoxType.SelectedIndex = 0 Then
            ExecuteSQLDs(DS, "select code,name from outlet order by name", "ol", 10000000, 0, "org")
        Else
            ExecuteSQLDs(DS, "select outlet code,iname name from hkoutlet order by iname", "ol", 10000000, 0, "org")
        End If
        With ComboBoxOutlet
            .DataSource = DS.Tables("ol")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
    End Sub

    Private Sub Frm_StoreIssue_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_StoreIssue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Started = False
        DateTimePicker1.Value = Now
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        With ComboBoxStore
            .DataSource = DS.Tables("store")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
        ComboBoxType.Items.AddRange(New Object() {"Outlet", "HK Outlet"})
        ' Setting the index raises SelectedIndexChanged, which loads the outlet list.
        ComboBoxType.SelectedIndex = 0
        DS.Tables.Add("issue")
        DS.Tables("issue").Columns.Add("ctrlno", GetType(Integer))
        DS.Tables("issue").Columns.Add("Item", GetType(String))
        DS.Tables("issue").Columns.Add("Unit", GetType(String))
        ' Qty is in handling units, the unit shown in the Unit column.
        DS.Tables("issue").Columns.Add("Qty", GetType(Decimal))
        DGV1.DataSource = DS.Tables("issue")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("Item").Width = 400
        DGV1.Columns("Item").ReadOnly = True
        DGV1.Columns("Unit").ReadOnly = True
        DGV1.AllowUserToDeleteRows = True
        Started = True
        LoadItems()
        ActiveControl = ComboBoxItem
    End Sub

    Private Sub ComboBoxStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStore.SelectedIndexChanged
        LoadItems()
    End Sub

    Private Sub ComboBoxType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxType.SelectedIndexChanged
        LoadOutlets()
    End Sub

    Private Sub ComboBoxItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxItem.SelectedIndexChanged
        If Not Started Or ComboBoxItem.SelectedIndex < 0 Then LabelStock.Text = "" : Exit Sub
        LabelStock.Text = "Stock : " & Format(StockOf(ComboBoxItem.SelectedValue), "#0.000") & " " & CType(ComboBoxItem.SelectedItem, DataRowView)("huname")
    End Sub

    Private Sub ComboBoxItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxItem.KeyDown
        If e.KeyCode = Keys.Enter Then TBQty.Focus()
    End Sub

    Private Sub TBQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBQty.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonAdd.PerformClick()
        If e.KeyCode = Keys.Escape Then ComboBoxItem.Focus()
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        ' Val gives 0 for blank or non-numeric text, so such a quantity is ignored just like a
        ' negative one.
        If ComboBoxItem.SelectedIndex < 0 Or Val(TBQty.Text) <= 0 Then Exit Sub
        Dim DRV As DataRowView = ComboBoxItem.SelectedItem
        ' Without G_StoreMinus the issue may not take the item below nil, counting what is already
        ' on this chalan.
        If G_StoreMinus = 0 AndAlso Val(TBQty.Text) + GiveNull(DS.Tables("issue").Compute("sum(Qty)", "ctrlno=" & DRV("ctrlno")), 0) > StockOf(DRV("ctrlno")) Then
            ' Example: with stock 25 and 20 already on the chalan, a further 6 is refused, since 6
            ' + 20 = 26 exceeds 25.
            MsgBox("Not enough stock of " & DRV("iname")) : TBQty.Focus() : Exit Sub
        End If
        ' The same item may be added more than once, and each addition becomes its own line.
        DS.Tables("issue").Rows.Add(DRV("ctrlno"), DRV("iname"), DRV("huname"), Val(TBQty.Text))
        TBQty.Text = ""
        ComboBoxItem.Focus()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If DS.Tables("issue").Rows.Count = 0 Or ComboBoxOutlet.SelectedIndex < 0 Then Exit Sub
        If MsgBox("Save this Issue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' D with Adjust N makes an issue (txntyp I). The type passed is 1 for Outlet and 2 for HK
        ' Outlet.
        Dim ChlNo As Object = SaveStoreBill(ComboBoxStore.SelectedValue, DateTimePicker1.Value, "D", "N", ComboBoxType.SelectedIndex + 1, ComboBoxOutlet.SelectedValue, DS.Tables("issue"))
        ' On failure SaveStoreBill has already shown the error, and the lines stay for another
        ' attempt.
        If IsNothing(ChlNo) Then Exit Sub
        MsgBox("Issue Chalan No. " & ChlNo & " Saved")
        DS.Tables("issue").Rows.Clear()
        ComboBoxItem.Focus()
    End Sub

    ''' <summary>
    ''' Writes one store chalan (storebills) and its lines (storehist) in one transaction and
    ''' returns the chalan number. Quantities in Rows are in handling units; storehist keeps them
    ''' in base units (times luperhu) at the item's rate, and the items' stock balances (storeprimary)
    ''' go up (C) or down (D) by them, as a purchase's do.
    ''' </summary>
    Public Shared Function SaveStoreBill(ByVal StoreNo As Integer, ByVal TxnDt As Date, ByVal AmtTyp As String, ByVal Adjust As String, ByVal IssuedToType As Integer, ByVal IssuedToCode As Integer, ByVal Rows As DataTable) As Object
        Dim CMD As New SqlClient.SqlCommand
        ' xact_abort rolls back the whole batch on any error. tablockx keeps storebills locked
        ' until commit, so two saves cannot take the same numbers. bctrlno is the next number over
        ' the whole table, while chlno counts per store and AmtTyp. For example, it is 42 when
        ' that store's highest D chalan is 41.
        Dim SQL As String = "set xact_abort on begin tran declare @b int,@c int select @b=isnull(max(bctrlno),0)+1 from storebills with (tablockx) " & _
            "select @c=isnull(max(chlno),0)+1 from storebills where storeno=@storeno and amttyp=@amttyp " & _
            "insert into storebills (bctrlno,storeno,chlno,txndt,amttyp,adjust,txntyp,issuedtotype,issuedtocode) values (@b,@storeno,@c,@txndt,@amttyp,@adjust,@txntyp,@type,@code) "
        For X As Integer = 0 To Rows.Rows.Count - 1
            ' Each row gets its own numbered parameters (@i0, @q0, @i1, ...). Qty is multiplied by
            ' luperhu, so 2.5 with luperhu 12 stores 30. The balance row updated is the one for
            ' the year that dbo.findfy gives for the store's company and date. C adds, and any
            ' other AmtTyp subtracts.
            SQL = SQL & "insert into storehist (ctrlno,bctrlno,qty,rate,damt,amttyp,adjust,txndt) select ctrlno,@b,@q" & X & "*cast(luperhu as decimal(18,3)),isnull(rate,0),0,@amttyp,@adjust,@txndt from storeitems where ctrlno=@i" & X & " " & _
                "update storeprimary set balance=isnull(balance,0)" & IIf(AmtTyp = "C", "+", "-") & "@q" & X & "*(select cast(luperhu as decimal(18,3)) from storeitems where ctrlno=@i" & X & ") where ictrlno=@i" & X & " and fy=dbo.findfy((select company from store where storeno=@storeno),@txndt) "
            CMD.Parameters.AddWithValue("@i" & X, Rows.Rows(X)("ctrlno"))
            CMD.Parameters.AddWithValue("@q" & X, Rows.Rows(X)("Qty"))
        Next
        ' select @c runs after commit, so ExecuteScalar returns the chalan number.
        CMD.CommandText = SQL & "commit select @c"
        CMD.Parameters.AddWithValue("@storeno", StoreNo)
        CMD.Parameters.AddWithValue("@txndt", TxnDt)
        CMD.Parameters.AddWithValue("@amttyp", AmtTyp)
        CMD.Parameters.AddWithValue("@adjust", Adjust)
        ' Adjust Y marks the chalan as an adjustment (A), and anything else marks it as an issue
        ' (I).
        CMD.Parameters.AddWithValue("@txntyp", IIf(Adjust = "Y", "A", "I"))
        CMD.Parameters.AddWithValue("@type", IssuedToType)
        CMD.Parameters.AddWithValue("@code", IssuedToCode)
        Try
            Using CN As New SqlClient.SqlConnection(CnString)
                CN.Open()
                CMD.Connection = CN
                Return CMD.ExecuteScalar()
            End Using
        Catch ex As Exception
            ' Any failure is shown here and Nothing is returned, which ButtonSave_Click takes as
            ' no chalan saved.
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
