' Handles the screen that edits one saved store purchase, identified by G_BCtrlno. Load reads the
' bill header and its storehist lines into the fields and Grid1, with Initialising set so the
' totals and cell handlers stay quiet meanwhile; PBList1 is an item picker laid over the grid's
' name cell. Update copies the usable grid lines into a temporary table and runs one transaction.
' That transaction takes back the old purchase, posts the edited one through spstpur and moves the
' result back to the old bill and challan numbers. Option Compare Text makes the string
' comparisons here ignore case, so a cashpurchase of y reads as cash.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_StoreEditPurchase

    Private Sub Frm_StoreEditPurchase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A fresh DataSet is created on each load, so the lines table starts empty.
        DS = New DataSet
        ' The picker shows its matches in ListBox1, which starts hidden.
        PBList1.LSTWords = ListBox1
        PBList1.SHLSTBOX = False
        ListBox1.Visible = False
        LabelMSG.Visible = False
        ' Only the purchase row of the bill is read, meaning amttyp C and txntyp P.
        Dim DR As DataRow = GetDRParams("select * from storebills where bctrlno=@bctrlno and amttyp='C' and txntyp='P'", New SqlParameter("@bctrlno", G_BCtrlno))
        ' Without that row, Load stops here and the form stays open with nothing filled in.
        If IsNothing(DR) Then
            MsgBox("Purchase not found")
            Exit Sub
        End If
        ' Keeps the TextChanged and grid cell handlers from recalculating while the fields are
        ' being filled.
        Initialising = True
        m_StoreNo = DR("storeno")
        ' The original date is kept apart from the picker because the update reverses stock in
        ' this date's financial year, even if the date is changed.
        mORGDATE = DR("txndt")
        DateTimePicker1.Value = mORGDATE
        FillItems()
        PBList1.SQL = SQLPBLIST
        PBList1.CNSTR = CnString
        ' The picker shows iname1 and returns the item's ctrlno.
        PBList1.DPMember = "iname1"
        PBList1.VALMember = "ctrlno"
        PBList1.GetData()
        ' Anything other than Y marks a credit purchase, including a null value, which is read as
        ' an empty string.
        RBCredit.Checked = GiveNull(DR("cashpurchase"), "", 0).ToString <> "Y"
        RBCash.Checked = Not RBCredit.Checked
        ' The supplier is restored only for credit purchases; cash purchases keep the seller's
        ' name and GSTIN instead.
        If RBCredit.Checked Then ComboBoxSuppliers.SelectedValue = DR("supplier")
        TBInvoice.Text = GiveNull(DR("invoice"), "", 0).ToString.Trim
        TBSupplierName.Text = GiveNull(DR("sellername"), "", 0).ToString.Trim
        TBGSIN.Text = GiveNull(DR("sellergstin"), "", 0).ToString.Trim
        CBGSTRegistered.Checked = GiveNull(DR("gstregistered"), 0, 1) <> 0
        TBOTherCharges.Text = Format(GiveNull(DR("othercharges"), 0, 1), "#0.00")
        TBDiscount.Text = Format(GiveNull(DR("discount"), 0, 1), "#0.00")
        Grid1.Rows.Clear()
        ' Lines are read in hctrlno order.
        Using da As New SqlDataAdapter("select h.ctrlno,h.qty,h.price,h.damt,h.strate,h.saletax,i.iname,i.luname,i.huname,i.luperhu,i.hsn from storehist h join storeitems i on i.ctrlno=h.ctrlno where h.bctrlno=@bctrlno and h.amttyp='C' order by h.hctrlno", CnString)
            da.SelectCommand.Parameters.AddWithValue("@bctrlno", G_BCtrlno)
            DSClear(DS, "lines")
            da.Fill(DS, "lines")
        End Using
        For Each L As DataRow In DS.Tables("lines").Rows
            Dim R As Integer = Grid1.Rows.Add()
            ' Stored quantities are in lower units; dividing by luperhu gives handling units, with
            ' 0 or null taken as 1. For example, 2500 with luperhu 1000 gives 2.5000.
            Dim HUQty As Decimal = GiveNull(L("qty"), 0, 1) / IIf(GiveNull(L("luperhu"), 0, 1) = 0, 1, L("luperhu"))
            Grid1.Rows(R).Cells(COLNAME).Value = L("iname")
            Grid1.Rows(R).Cells(COLLU).Value = L("luname")
            Grid1.Rows(R).Cells(COLLUQTY).Value = L("qty")
            Grid1.Rows(R).Cells(COLHU).Value = L("huname")
            Grid1.Rows(R).Cells(COLHUQTY).Value = Format(HUQty, "#0.0000")
            ' The rate per handling unit is the line price divided by that quantity, so a price of
            ' 125 for 2.5 gives 50.00. A zero quantity gives 0 instead of dividing.
            Grid1.Rows(R).Cells(COLOLDRATE).Value = Format(IIf(HUQty = 0, 0, GiveNull(L("price"), 0, 1) / HUQty), "#0.00")
            Grid1.Rows(R).Cells(COLRATE).Value = Grid1.Rows(R).Cells(COLOLDRATE).Value
            Grid1.Rows(R).Cells(COLCTRLNO).Value = L("ctrlno")
            Grid1.Rows(R).Cells(COLLUPERHU).Value = L("luperhu")
            Grid1.Rows(R).Cells(COLORGHSN).Value = L("hsn")
            Grid1.Rows(R).Cells(COLSTRATE1).Value = L("strate")
            ' The original quantity and item are kept in their own columns and sent to the posting
            ' as OLDQTY and OLDCTRLNO, even if the line's item or quantity is changed later.
            Grid1.Rows(R).Cells(COLORGQTY).Value = L("qty")
            Grid1.Rows(R).Cells(COLORGCTRLNO).Value = L("ctrlno")
            Grid1.Rows(R).Cells(COLORGNAME).Value = L("iname")
        Next
        ' Totals are worked out once from the filled grid before the handlers are enabled again.
        PuTTotal()
        Initialising = False
        Me.ActiveControl = DateTimePicker1
    End Sub

    ''' <summary>
    ''' Takes the purchase back (its stock, lines, bill and vouchers) and posts the edited one through
    ''' spstpur under the same bill and challan numbers, all in one transaction.
    ''' </summary>
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        ' Totals are recomputed first so that the posted figures match the grid as it stands.
        PuTTotal()
        If RBCredit.Checked And ComboBoxSuppliers.SelectedIndex < 0 Then
            MsgBox("Select the Supplier")
            ComboBoxSuppliers.Focus()
            Exit Sub
        End If
        ' A cash purchase from a GST-registered seller needs the seller's name.
        If RBCash.Checked And CBGSTRegistered.Checked And TBSupplierName.Text.Trim = "" Then
            MsgBox("Cash Purchase Seller Name must be provided")
            TBSupplierName.Focus()
            Exit Sub
        End If
        ' The lines reach spstpur through a temporary table with this name, and each exit path
        ' below drops it.
        Dim NTB As String = "xxxIT" & RandFile()
        Try
            DROPfile(NTB)
            TempTables(NTB)
            ' Creating the table as a copy of DUMMYSP gives it the columns that the insert below
            ' fills.
            ExecuteSQL("SELECT * INTO " & NTB & " FROM DUMMYSP", 0, 999999999, "org")
            Dim Lines As Integer = 0
            For X = 0 To Grid1.Rows.Count - 1
                If Grid1.Rows(X).IsNewRow Then Continue For
                ' Rows without an item or a lower-unit quantity are skipped. sno still follows the
                ' grid position, so skipped rows leave gaps in the numbering.
                If Val(Grid1.Rows(X).Cells(COLCTRLNO).Value) = 0 Or Val(Grid1.Rows(X).Cells(COLLUQTY).Value) = 0 Then Continue For
                ExecuteSQLWithParams("insert into " & NTB & " (sno,ctrlno,qty,price,glactno,drate,damt,CGSTrate,CGSTAMT,SGSTRATE,SGSTAMT,IGSTRATE,IGSTAMT,STRATE,SALETAX,cessrate,cessamt,OLDQTY,OLDCTRLNO,exciserate,exciseamt,tcsrate,tcsamt) values (@sno,@ctrlno,@qty,@price,0,@drate,@damt,@cgstrate,@cgstamt,@sgstrate,@sgstamt,@igstrate,@igstamt,@strate,@saletax,@cessrate,@cessamt,@oldqty,@oldctrlno,@exciserate,@exciseamt,@tcsrate,@tcsamt)",
                    New SqlParameter("@sno", X + 1), New SqlParameter("@ctrlno", CInt(Val(Grid1.Rows(X).Cells(COLCTRLNO).Value))), New SqlParameter("@qty", Val(Grid1.Rows(X).Cells(COLLUQTY).Value)),
                    New SqlParameter("@price", Val(Grid1.Rows(X).Cells(COLPRICE).Value)), New SqlParameter("@drate", Val(Grid1.Rows(X).Cells(COLDRATE).Value)), New SqlParameter("@damt", Val(Grid1.Rows(X).Cells(COLDAMT).Value)),
                    New SqlParameter("@cgstrate", Val(Grid1.Rows(X).Cells(COLCGSTRATE).Value)), New SqlParameter("@cgstamt", Val(Grid1.Rows(X).Cells(COLCGSTAMT).Value)),
                    New SqlParameter("@sgstrate", Val(Grid1.Rows(X).Cells(COLSGSTRATE).Value)), New SqlParameter("@sgstamt", Val(Grid1.Rows(X).Cells(COLSGSTAMT).Value)),
                    New SqlParameter("@igstrate", Val(Grid1.Rows(X).Cells(COLIGSTRATE).Value)), New SqlParameter("@igstamt", Val(Grid1.Rows(X).Cells(COLIGSTAMT).Value)),
                    New SqlParameter("@strate", Val(Grid1.Rows(X).Cells(COLSTRATE1).Value)), New SqlParameter("@saletax", Val(Grid1.Rows(X).Cells(COLSALETAX).Value)),
                    New SqlParameter("@cessrate", Val(Grid1.Rows(X).Cells(COLCESSRATE).Value)), New SqlParameter("@cessamt", Val(Grid1.Rows(X).Cells(COLCESSAMT).Value)),
                    New SqlParameter("@oldqty", Val(Grid1.Rows(X).Cells(COLORGQTY).Value)), New SqlParameter("@oldctrlno", CInt(Val(Grid1.Rows(X).Cells(COLORGCTRLNO).Value))),
                    New SqlParameter("@exciserate", Val(Grid1.Rows(X).Cells(COLEXCISERATE).Value)), New SqlParameter("@exciseamt", Val(Grid1.Rows(X).Cells(COLEXCISEAMT).Value)),
                    New SqlParameter("@tcsrate", Val(Grid1.Rows(X).Cells(COLTCSRATE).Value)), New SqlParameter("@tcsamt", Val(Grid1.Rows(X).Cells(COLTCSAMT).Value)))
                Lines += 1
            Next
            ' With no usable line, nothing in the database is changed.
            If Lines = 0 Then
                MsgBox("Nothing to post with")
                DROPfile(NTB)
                Exit Sub
            End If
            Dim StmPrate As Integer
            ' Sets the payment mode for posting: 0 for cash in hand, 2 for petty cash, and the
            ' supplier's own stmode for a credit purchase.
            If RBCash.Checked Then StmPrate = IIf(RBCashInHand.Checked, 0, 2) Else StmPrate = CType(ComboBoxSuppliers.SelectedItem, DataRowView)("stmode")
            Using CN As New SqlConnection(CnString)
                CN.Open()
                ' If any statement fails, Commit is never reached and disposing the connection
                ' rolls the transaction back, which leaves the old purchase intact.
                Dim TR As SqlTransaction = CN.BeginTransaction
                ' Order matters. The old challan number and company are read before the bill is
                ' deleted. The stock balance for the original date's year is reduced by the old
                ' lines before those lines are deleted. spstpur then posts the edit under a new
                ' bill number returned in @new, and the last three updates move the bill, its
                ' lines and its vouchers back to the original bctrlno and chlno.
                Dim CMD As New SqlCommand("declare @chlno int, @company int, @new numeric " &
                    "select @chlno=chlno from storebills where bctrlno=@bctrlno and amttyp='C' " &
                    "select @company=company from store where storeno=@storeno " &
                    "update storeprimary set balance=isnull(balance,0)-isnull((select sum(h.qty) from storehist h where h.bctrlno=@bctrlno and h.amttyp='C' and h.ctrlno=storeprimary.ictrlno),0) where fy=dbo.findfy(@company,@orgdt) and ictrlno in (select ctrlno from storehist where bctrlno=@bctrlno and amttyp='C') " &
                    "delete from vouchers where txnno2=@bctrlno and txntype='SP' " &
                    "delete from storehist where bctrlno=@bctrlno and amttyp='C' " &
                    "delete from storebills where bctrlno=@bctrlno and amttyp='C' " &
                    "exec spstpur @storeno,@txndt,@table,@saletax,@gstregistered,0,@supplier,@invoice,@usernm,@othercharges,@discount,@prate,@new out,@credit,'N',@gstreglist,@sellername,@sellergstin " &
                    "update storebills set bctrlno=@bctrlno,chlno=@chlno where bctrlno=@new and amttyp='C' " &
                    "update storehist set bctrlno=@bctrlno where bctrlno=@new and amttyp='C' " &
                    "update vouchers set txnno2=@bctrlno,billno=@chlno where txnno2=@new and txntype='SP'", CN, TR)
                CMD.Parameters.AddWithValue("@bctrlno", G_BCtrlno)
                CMD.Parameters.AddWithValue("@storeno", m_StoreNo)
                ' The old date is used for reversing the stock year, while the picker's date goes
                ' to spstpur as @txndt.
                CMD.Parameters.AddWithValue("@orgdt", mORGDATE)
                CMD.Parameters.AddWithValue("@txndt", DateTimePicker1.Value.Date)
                CMD.Parameters.AddWithValue("@table", NTB)
                CMD.Parameters.AddWithValue("@saletax", Val(TBSaleTax.Text))
                ' Passed as 1 for credit and 0 for cash; the cash seller's own GST registration
                ' goes in @gstreglist instead.
                CMD.Parameters.AddWithValue("@gstregistered", IIf(RBCash.Checked, 0, 1))
                CMD.Parameters.AddWithValue("@supplier", IIf(RBCredit.Checked, GiveNull(ComboBoxSuppliers.SelectedValue, 0, 1), 0))
                CMD.Parameters.AddWithValue("@invoice", TBInvoice.Text.Trim)
                ' Concatenating with an empty string turns a missing user name into an empty
                ' string.
                CMD.Parameters.AddWithValue("@usernm", "" & User.Name)
                CMD.Parameters.AddWithValue("@othercharges", Val(TBOTherCharges.Text))
                CMD.Parameters.AddWithValue("@discount", Val(TBDiscount.Text))
                CMD.Parameters.AddWithValue("@prate", StmPrate)
                CMD.Parameters.AddWithValue("@credit", IIf(RBCashInHand.Checked, 0, 1))
                CMD.Parameters.AddWithValue("@gstreglist", IIf(RBCash.Checked And CBGSTRegistered.Checked, 1, 0))
                CMD.Parameters.AddWithValue("@sellername", IIf(RBCash.Checked, TBSupplierName.Text.Trim, ""))
                CMD.Parameters.AddWithValue("@sellergstin", IIf(RBCash.Checked, TBGSIN.Text.Trim, ""))
                CMD.ExecuteNonQuery()
                TR.Commit()
            End Using
            ' The temporary table is dropped once the transaction has committed.
            DROPfile(NTB)
            MsgBox("Purchase updated")
            Me.Close()
        Catch ex As Exception
            ' The table is also dropped on failure, and the form stays open with the edits for
            ' another try.
            DROPfile(NTB)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub DeleteTheSelectedRowsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteTheSelectedRowsToolStripMenuItem.Click
        ' The grid's new row cannot be removed, so it is passed over.
        For Each R As DataGridViewRow In Grid1.SelectedRows
            If Not R.IsNewRow Then Grid1.Rows.Remove(R)
        Next
        PuTTotal()
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If RBCash.Checked Then RBCash.Focus() Else RBCredit.Focus()
        End If
    End Sub

    Private Sub RBCash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBCash.CheckedChanged, RBCredit.CheckedChanged
        ' Cash enables the cash and seller groups; credit enables only the supplier list.
        GroupBox2.Enabled = RBCash.Checked
        GroupBox5.Enabled = RBCash.Checked
        ComboBoxSuppliers.Enabled = RBCredit.Checked
    End Sub

    Private Sub RBCash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RBCash.KeyDown, RBCredit.KeyDown
        ' Enter walks the header in order: from cash to cash in hand or petty cash, from credit to
        ' the supplier, then on to tax, the invoice and the grid. Escape steps back.
        If e.KeyCode = Keys.Enter Then
            If RBCash.Checked Then
                If RBCashInHand.Checked Then RBCashInHand.Focus() Else RBPEttyCash.Focus()
            Else
                ComboBoxSuppliers.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then DateTimePicker1.Focus()
    End Sub

    Private Sub RBCashInHand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RBCashInHand.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBoxCalculateTax.Focus()
        If e.KeyCode = Keys.Escape Then RBCash.Focus()
    End Sub

    Private Sub ComboBoxSuppliers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxSuppliers.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBoxCalculateTax.Focus()
        If e.KeyCode = Keys.Escape Then RBCredit.Focus()
    End Sub

    Private Sub CheckBoxCalculateTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxCalculateTax.KeyDown
        If e.KeyCode = Keys.Enter Then TBInvoice.Focus()
        If e.KeyCode = Keys.Escape Then
            If RBCash.Checked Then RBCash.Focus() Else ComboBoxSuppliers.Focus()
        End If
    End Sub

    Private Sub TBInvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBInvoice.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the invoice opens the name cell of the grid's new row, which brings up the
            ' picker.
            Grid1.CurrentCell = Grid1(COLNAME, Grid1.NewRowIndex)
            Grid1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then CheckBoxCalculateTax.Focus()
    End Sub

    Private Sub TBSaleTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBSaleTax.KeyDown
        If e.KeyCode = Keys.Enter Then TBOTherCharges.Focus()
        If e.KeyCode = Keys.Escape Then Grid1.Focus()
    End Sub

    Private Sub TBOTherCharges_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBOTherCharges.KeyDown
        If e.KeyCode = Keys.Enter Then TBDiscount.Focus()
        If e.KeyCode = Keys.Escape Then Grid1.Focus()
    End Sub

    Private Sub TBDiscount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
        If e.KeyCode = Keys.Escape Then TBOTherCharges.Focus()
    End Sub

    Private Sub TBOTherCharges_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBOTherCharges.GotFocus
        TBOTherCharges.SelectAll()
    End Sub

    Private Sub Totals_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDiscount.TextChanged, TBOTherCharges.TextChanged, TBSaleTax.TextChanged
        If Initialising Then Exit Sub
        ' The grand total is the amount plus all taxes and other charges, less the discount. For
        ' example, an amount of 1000 with CGST 25, SGST 25, other charges 10 and a discount of 50
        ' gives 1010.00.
        TBTotalAmount.Text = Format(Val(TBAmount.Text) + Val(TBCGST.Text) + Val(TBSGST.Text) + Val(TBIGST.Text) + Val(TBSaleTax.Text) + Val(TBEXCISE.Text) + Val(TBTCS.Text) - Val(TBDiscount.Text) + Val(TBOTherCharges.Text), "#0.00")
    End Sub

    Private Sub Field_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCalculateTax.GotFocus, RBCash.GotFocus, RBCredit.GotFocus, RBCashInHand.GotFocus, RBPEttyCash.GotFocus
        ' sender is an Object, so BackColor is resolved at run time on whichever control raised
        ' the event.
        sender.BackColor = Color.Cyan
    End Sub

    Private Sub Field_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCalculateTax.LostFocus, RBCash.LostFocus, RBCredit.LostFocus, RBCashInHand.LostFocus, RBPEttyCash.LostFocus
        sender.BackColor = Color.Transparent
    End Sub

    Private Sub Grid1_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid1.CellEnter
        ' The picker is shown only while the name column is current, and it starts with the cell's
        ' present name.
        PBList1.Visible = Grid1.CurrentCell.ColumnIndex = COLNAME
        If Grid1.CurrentCell.ColumnIndex = COLNAME Then
            PBList1.TXTSelection.Text = Givenothing(Grid1.CurrentRow.Cells(COLNAME).Value, "")
            PBList1.Focus()
        End If
    End Sub

    Private Sub Grid1_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid1.CellLeave
        If e.RowIndex < 0 Or Initialising Then Exit Sub
        ' LC runs for each cell that is left, except for the header row and while loading.
        LC(e.RowIndex, e.ColumnIndex)
    End Sub

    Private Sub Grid1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid1.CellEndEdit
        If Initialising Then Exit Sub
        PuTTotal()
    End Sub

    Private Sub Grid1_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        If e.RowIndex < 0 Or e.ColumnIndex <> COLNAME Or IsNothing(Grid1.CurrentCell) Then Exit Sub
        If Grid1.CurrentCell.RowIndex = e.RowIndex And Grid1.CurrentCell.ColumnIndex = COLNAME Then
            ' Each time the current name cell is painted, the picker is placed exactly over it,
            ' offset by the grid's position on the form.
            PBList1.Location = New System.Drawing.Point(Grid1.Location.X + e.CellBounds.X, e.CellBounds.Y + Grid1.Location.Y)
            PBList1.Size = New System.Drawing.Size(e.CellBounds.Width, e.CellBounds.Height)
        End If
    End Sub

    Private Sub Grid1_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        If TypeOf e.Control Is JalroDex.TBNUmber Then
            Dim tb As JalroDex.TBNUmber = CType(e.Control, JalroDex.TBNUmber)
            tb.NumOnly = JalroDex.TBNUmber.Numonly1.Numdecimals
            ' Quantity columns take three decimals and other numeric columns take two.
            tb.DecLen = IIf(Grid1.CurrentCell.ColumnIndex = COLLUQTY Or Grid1.CurrentCell.ColumnIndex = COLHUQTY, 3, 2)
        End If
    End Sub

    Private Sub Grid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        ' Insert jumps past the grid to the charges, and Escape goes back to the invoice.
        If e.KeyCode = Keys.Insert Then TBOTherCharges.Focus()
        If e.KeyCode = Keys.Escape Then TBInvoice.Focus()
    End Sub

    Private Sub PBList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBList1.KeyDown1
        If e.KeyCode = Keys.Enter Then
            ' Choosing an item moves straight to its lower-unit quantity in the same row.
            Grid1.CurrentCell = Grid1(COLLUQTY, Grid1.CurrentRow.Index)
            Grid1.Focus()
        End If
        If e.KeyCode = Keys.Insert Then TBOTherCharges.Focus()
        If e.KeyCode = Keys.Escape Then TBInvoice.Focus()
    End Sub

    Private Sub PBList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PBList1.TextChanged1
        ' Any assignment below that fails is skipped, and the remaining ones still run.
        On Error Resume Next
        DRV = PBList1.DRV
        Grid1.CurrentRow.Cells(COLNAME).Value = DRV("iname1")
        ' Stock in handling units is the balance divided by luperhu.
        Grid1.CurrentRow.Cells(COLSTOCK).Value = Format(GiveNull(DRV("balance"), 0, 0) / GiveNull(DRV("luperhu"), 0, 0), "#0.00")
        Grid1.CurrentRow.Cells(COLLU).Value = DRV("luname")
        Grid1.CurrentRow.Cells(COLHU).Value = DRV("huname")
        ' The picked item's rate fills both the old rate and the current rate.
        Grid1.CurrentRow.Cells(COLOLDRATE).Value = DRV("rate")
        Grid1.CurrentRow.Cells(COLRATE).Value = DRV("rate")
        Grid1.CurrentRow.Cells(COLCTRLNO).Value = DRV("ctrlno")
        Grid1.CurrentRow.Cells(COLSTRATE).Value = DRV("strate")
        Grid1.CurrentRow.Cells(COLLUPERHU).Value = DRV("luperhu")
        Grid1.CurrentRow.Cells(COLORGHSN).Value = DRV("hsn")
    End Sub
End Class
