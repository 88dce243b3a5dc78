' Shows one day's bills for a chosen outlet in a grid split into payment-mode columns, with column
' totals, and offers printing, deletion and follow-up actions on the selected bills. Load fills
' the outlet list from the user's permissions and then calls BtnRefresh_Click. The outlet, date,
' bill-type and complementary controls also call BtnRefresh_Click, so the grid and totals follow
' the current filters. The Changing flag holds refreshes off while Load is binding the combo
' boxes. The selected outlet is copied into the shared g_outlet, and most context-menu actions put
' the current row's hidden bno into shared variables before opening another form or routine.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class Frm_F12Sales
    ''' <summary>
    ''' Row of co_rest_ol for the outlet selected in ComboBox1; handlers re-read it from
    ''' SelectedItem before use so it matches the current selection.
    ''' </summary>
    Dim drv As DataRowView
    ''' <summary>
    ''' Starts True so that events raised while Load binds controls do nothing. While it is True,
    ''' BtnRefresh_Click and Btn_PrintWIN_Click return at once and ComboBox1 does not save its
    ''' index.
    ''' </summary>
    Dim Changing As Boolean = True
    ''' <summary>
    ''' Outlet code used by the last refresh; Activated writes it back to g_outlet and the GRNO
    ''' action uses it for its lookups.
    ''' </summary>
    Dim M_Outlet As Integer
    ''' <summary>
    ''' Company found through the outlet's channel in the GRNO action; zero or less stops that
    ''' action.
    ''' </summary>
    Dim M_Company As Integer
    ''' <summary>
    ''' User ID of the current row, read by the GRNO action; IDs of two characters or fewer make
    ''' that action do nothing.
    ''' </summary>
    Dim m_Usernm As String
    ''' <summary>
    ''' Steps the date back one day; the ValueChanged event that follows reloads the grid.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
    End Sub

    ''' <summary>
    ''' Steps the date forward one day, which reloads the grid through ValueChanged.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(+1)
    End Sub

    Private Sub Frm_F12Sales_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
        ' Puts this form's last refreshed outlet back into the shared g_outlet each time the form
        ' is activated, so later actions reading g_outlet use it again.
        g_outlet = M_Outlet
    End Sub

    Private Sub Frm_F12Sales_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form once closed, so the next opening builds a fresh instance with Changing
        ' reset to True.
        Dispose()
    End Sub

    Private Sub Frm_F12Sales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under On Error Resume Next any failing statement below is skipped and execution carries
        ' on with the next one.
        On Error Resume Next
        ' The voucher posting and e-invoice detail items are shown only to user number 1; the
        ' voucher posting handler repeats that check itself.
        If User.Number = 1 Then
            VoucherPostingWODeletionToolStripMenuItem.Visible = True
            EINVOICEDETAILSToolStripMenuItem.Visible = True
        Else
            VoucherPostingWODeletionToolStripMenuItem.Visible = False
            EINVOICEDETAILSToolStripMenuItem.Visible = False
        End If
        ' Option Compare Text makes this comparison case-insensitive, so a name stored as
        ' "superuser" also shows the item.
        GenBRNOToolStripMenuItem.Visible = If(User.Name = "SUPERUSER", True, False)
        Changing = True
        ' Lists only the outlets for which servicepermission gives this user 'Y' on the service
        ' number and outlet type named in the query.
        Dim SQls As String = "select * from co_rest_ol where ocode in (select outlet from servicepermission where userno=" & User.Number & " and outlettype=1 and permission='Y' and serviceno=117)"
        Dim DS As New DataSet
        ExecuteSQLDs(DS, SQls, "Codes", 10000000, 0, "org")

        If DS.Tables("Codes").Rows.Count <= 0 Then
            MsgBox("There is no outlet permission for this computer")
            ' With no permitted outlet the form closes before any refresh runs.
            Close()
        Else
            ComboBox1.DataSource = DS.Tables("Codes")
            ComboBox1.DisplayMember = "olname"
            ComboBox1.ValueMember = "ocode"
            ' Restores the outlet index saved by SetCatelog under key 1 in
            ' ComboBox1_SelectedIndexChanged, while that index is still in the list.
            If GetCatelog(Me, 1, 0) < ComboBox1.Items.Count Then ComboBox1.SelectedIndex = GetCatelog(Me, 1, 0)
            ' g_outlet is set here before the first refresh so it already holds the restored
            ' outlet.
            drv = ComboBox1.SelectedItem
            g_outlet = drv.Item("ocode")
            ' Selecting "all types" raises ComboBox2_SelectedIndexChanged, but Changing is still
            ' True so that refresh returns at once; the one real load is the explicit call two
            ' lines below.
            ComboBox2.SelectedIndex = 0
            Changing = False
            BtnRefresh_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the selected outlet, date and bill type, restyles its columns,
    ''' recomputes the totals into Label1 to Label7 and restores the previous current cell and
    ''' scroll position. It is Friend so other code in the assembly can trigger a reload.
    ''' </summary>
    Friend Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        ' ReportPermission is consulted for the chosen date before the Changing guard, so it runs
        ' even during Load.
        If Not ReportPermission(Me, DateTimePicker1.Value, 0) Then Exit Sub
        If Changing = True Then Exit Sub
        Dim DS As New DataSet
        Dim SQls, SQLs1, SQLs2 As String
        Dim CurroW, CurroWcell, FVRowIndex As Integer
        ' Defaults to column 1 of row 0 when the grid has no current cell yet.
        CurroW = 0 : CurroWcell = 1
        FVRowIndex = Grid1.FirstDisplayedScrollingRowIndex
        If IsNothing(Grid1.CurrentCell) = False Then
            CurroW = Grid1.CurrentCell.RowIndex
            CurroWcell = Grid1.CurrentCell.ColumnIndex
        End If

        SQLs1 = ""
        ' Index 0 keeps every bill; indexes 1 to 3 keep the matching ptype. Each fragment ends in
        ' "and" so it joins the outlet condition in SQLs2.
        Select Case ComboBox2.SelectedIndex
            Case 0 : SQLs1 = " 1=1 and "
            Case 1 : SQLs1 = " ptype = 1 and  "
            Case 2 : SQLs1 = " ptype = 2 and  "
            Case 3 : SQLs1 = " ptype = 3 and  "
        End Select

        ' Re-read here because the selection may have changed since drv was last set.
        drv = ComboBox1.SelectedItem
        g_outlet = drv.Item("ocode")
        ' Records the outlet this refresh used, for Activated and the GRNO action.
        M_Outlet = g_outlet


        ' Derived table aview holds one row per KITHIST1 bill of the outlet on the chosen day.
        ' Left joins keep bills that have no waiter or room. amt is finalamt minus any part
        ' payment, so finalamt 500 with partpayment 200 gives 300, and a null ppcouponamt becomes
        ' 0. The datediff(d,...)=0 test matches any time on that calendar date.
        SQLs2 = "(SELECT PARTPAYMENT,PMODE1,ppcouponamt=isnull(kithist1.ppcouponamt,0),kithist1.strbno,dbo.KITHIST1.BNO, dbo.KITHIST1.TXNDT, dbo.KITHIST1.PMODE AS MOP,kithist1.finalamt-isnull(kithist1.partpayment,0) amt, dbo.KITHIST1.usernm, dbo.KITHIST1.txntime,dbo.WAITER.NAME AS WNAME, dbo.KITHIST1.SNO,dbo.getkots(kithist1.bno) kot, dbo.KITHIST1.ROAMT, dbo.KITHIST1.OUTLET, dbo.KITHIST1.RNO, ltrim(rtrim(dbo.room.rnoa)) RNOA,dbo.KITHIST1.SPLIT,dbo.KITHIST1.Ptype,kithist1.crname,GSTIN,kithist1.einvoice FROM dbo.KITHIST1 LEFT OUTER JOIN dbo.WAITER ON dbo.KITHIST1.WNO = dbo.WAITER.CODE left join room on room.rno=kithist1.rno where " & SQLs1 & " kithist1.outlet=" & g_outlet & " and datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 ) aview"


        ' When checked, room-service bills whose split is C or F move out of Room Service into
        ' Complementary; when unchecked they stay in Room Service and Complementary holds mop 6
        ' only.
        If CheckBox1.Checked = True Then

            ' A payment column takes the part payment when pmode1 equals its mode, otherwise the
            ' remaining amt when mop equals it; Cash adds both. Example: partpayment 200 with
            ' pmode1=1 and amt 300 with mop=5 gives Cash Sales 200 and Credit Card 300. The select
            ' order fixes the grid indexes used below: 1 to 6 are amounts, 8 is CouponAmt, 12 is
            ' strbno and 14 is GSTIN.
            SQls = "select [Bill No]=sno,[Cash Sales]=case when pmode1=1 then partpayment else 0 end + case when mop=1 then amt else 0 end ,[Room Service]=case when mop=2 and split not in ('C','F') then amt else 0 end,[Bills Rec.]=case when pmode1=3 then partpayment else case when mop=3 then amt else 0 end end, [GL A/C]=case when pmode1=4 then partpayment else case when mop=4 then amt else 0 end end,[Credit Card]=case when pmode1=5 then partpayment else case when mop=5 then amt else 0 end end,[Complementary]=case when mop=6 or (mop=2 and split in ('C','F') ) then amt else 0 end,case when mop=4 then crname else '' end GLACCT,CouponAmt=ppcouponamt,[Time]=txntime,[Room No]=rnoa,bno,strbno,KOT,GSTIN,[UserID]=usernm,[Waiter]=wname,einvoice  from " & SQLs2 & " order by sno"

        Else
            SQls = "select [Bill No]=sno,[Cash Sales]=case when pmode1=1 then partpayment else 0 end + case when mop=1 then amt else 0 end ,[Room Service]=case when mop=2 then amt else 0 end,[Bills Rec.]=case when pmode1=3 then partpayment else case when mop=3 then amt else 0 end end, [GL A/C]=case when pmode1=4 then partpayment else case when mop=4 then amt else 0 end end, [Credit Card]=case when pmode1=5 then partpayment else case when mop=5 then amt else 0 end end,[Complementary]=case when mop=6 then amt else 0 end,case when mop=4 then crname else '' end GLACCT,CouponAmt=ppcouponamt,[Time]=txntime,[Room No]=rnoa,bno,strbno,KOT,GSTIN,[UserID]=usernm,[Waiter]=wname,einvoice  from " & SQLs2 & "  order by sno"
        End If

        ExecuteSQLDs(DS, SQls, "SALE", 10000000, 0, "org")
        Grid1.DataSource = DS.Tables("SALE")
        ' The styling below uses column positions from the select list, so adding or reordering
        ' query columns shifts every numeric index.
        Grid1.Columns(0).Width = 60
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Dim I As Int16
        ' Columns 1 to 7 get two-decimal formatting and alternating shades: even indexes
        ' AliceBlue, odd ones Azure.
        For I = 1 To 7
            Grid1.Columns(I).Width = 80
            Grid1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Grid1.Columns(I).DefaultCellStyle.Format = "#0.00"
            If I Mod 2 = 0 Then
                Grid1.Columns(I).DefaultCellStyle.BackColor = Color.AliceBlue
            Else
                Grid1.Columns(I).DefaultCellStyle.BackColor = Color.Azure
            End If
        Next
        Grid1.Columns(0).DefaultCellStyle.BackColor = Color.Beige
        Grid1.Columns(8).DefaultCellStyle.BackColor = Color.Beige
        Grid1.Columns(9).DefaultCellStyle.BackColor = Color.Beige
        Grid1.Columns(10).DefaultCellStyle.BackColor = Color.Beige
        Grid1.Columns(11).DefaultCellStyle.BackColor = Color.Beige
        Grid1.Columns(13).DefaultCellStyle.BackColor = Color.Beige
        Grid1.Columns(8).Width = 100 : Grid1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(9).Width = 60 : Grid1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(10).Width = 60 : Grid1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' bno stays in the grid but hidden, because the delete, print and edit actions read it
        ' from the current row.
        Grid1.Columns("bno").Visible = False
        Grid1.Columns("strbno").Visible = False
        Grid1.Columns("Room No").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns("KOT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns("Room No").Width = 50
        Grid1.Columns("Time").Width = 35
        Grid1.Columns("Time").Width = 40
        Grid1.Columns("CouponAmt").Width = 60

        Grid1.Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        Dim GrandCash, GrandRoomSrv, GrandBillRec, GrandGL, GrandCC, GrandComplementary, GrandCoupon As Decimal

        GrandCash = 0 : GrandRoomSrv = 0 : GrandBillRec = 0 : GrandGL = 0 : GrandCC = 0 : GrandComplementary = 0 : GrandCoupon = 0

        ' Totals are summed from the loaded grid cells; GiveNull is given 0 as the fallback for
        ' empty cells before Val converts them, and column 8 is CouponAmt.
        For RowIndex As Integer = 0 To Grid1.Rows.Count - 1
            GrandCash = GrandCash + Val(GiveNull(Grid1(1, RowIndex).Value, 0, 0))
            GrandRoomSrv = GrandRoomSrv + Val(GiveNull(Grid1(2, RowIndex).Value, 0, 0))
            GrandBillRec = GrandBillRec + Val(GiveNull(Grid1(3, RowIndex).Value, 0, 0))
            GrandGL = GrandGL + Val(GiveNull(Grid1(4, RowIndex).Value, 0, 0))
            GrandCC = GrandCC + Val(GiveNull(Grid1(5, RowIndex).Value, 0, 0))
            GrandComplementary = GrandComplementary + Val(GiveNull(Grid1(6, RowIndex).Value, 0, 0))
            GrandCoupon = GrandCoupon + Val(GiveNull(Grid1(8, RowIndex).Value, 0, 0))
        Next

        Label1.Text = Format(GrandCash, "#0.00")
        Label2.Text = Format(GrandRoomSrv, "#0.00")
        Label3.Text = Format(GrandBillRec, "#0.00")
        Label4.Text = Format(GrandGL, "#0.00")
        Label5.Text = Format(GrandCC, "#0.00")
        Label6.Text = Format(GrandComplementary, "#0.00")
        Label7.Text = Format(GrandCoupon, "#0.00")
        ' The saved position is skipped when its column was 0. Restoring it can fail when the new
        ' day has fewer rows; the exception is swallowed and the grid keeps its default position.
        Try
            If CurroWcell <> 0 Then Grid1.CurrentCell = Grid1.Item(CurroWcell, CurroW)
            If FVRowIndex >= 0 Then Grid1.FirstDisplayedScrollingRowIndex = FVRowIndex

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The index is saved under key 1 only after Load, so binding the list in Load cannot overwrite
    ''' the saved outlet; the grid is then reloaded.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Changing = False Then
            SetCatelog(Me, 1, ComboBox1.SelectedIndex, "NIL")
        End If
        BtnRefresh_Click(sender, e)
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        BtnRefresh_Click(sender, e)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        BtnRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adjusts the items for the current row each time the menu opens; with no current row they
    ''' keep their previous state.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        drv = ComboBox1.SelectedItem
        ' All three print items depend on the same PWCheck1 result for the current g_outlet.
        TSMPrint.Visible = PWCheck1(806, g_outlet, 1, 0)
        ToolStripMenuItem1.Visible = PWCheck1(806, g_outlet, 1, 0)
        TSMPRint2.Visible = PWCheck1(806, g_outlet, 1, 0)


        ' Column 12 is strbno, so this print option is enabled only for bills that have one.
        TSMPRint2.Enabled = Grid1(12, Grid1.CurrentRow.Index).Value.ToString.Trim <> ""

        ' Driven by the outlet row's guestdetails column, so guest details are allowed per outlet.
        TSMGuestDetails.Enabled = drv.Item("guestdetails")
        ' Shows e-invoice generation only for bills with a GSTIN while P_EInvoice is set; VB's And
        ' evaluates both sides.
        GENERATEEINVOICEToolStripMenuItem.Visible = If(Grid1("GSTIN", Grid1.CurrentRow.Index).Value.ToString.Trim <> "" And P_EInvoice, True, False)

    End Sub

    ''' <summary>
    ''' Deletes bills through procedure pbpk1508, passing bno, the user name with single quotes
    ''' doubled, and the user number. One selected row needs one confirmation; several need two, run
    ''' the procedure once per row and refresh once at the end. Errors are shown, and Finally
    ''' restores the cursor.
    ''' </summary>
    Private Sub TSMDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMDelete.Click
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        Try
            Dim Cmdstr As String
            Dim cid As Boolean = False
            Dim BNo As Integer
            If Grid1.SelectedRows.Count = 1 Then
                BNo = Grid1.CurrentRow.Cells("bno").Value
                Dim Bno1 As Integer = BNo
                ' The confirmation title shows the visible Bill No (sno), while the procedure
                ' receives the hidden bno.
                If MsgBox("Are you sure", MsgBoxStyle.YesNo, "DELETE-Bill No " & Grid1(0, Grid1.CurrentRow.Index).Value) = MsgBoxResult.Yes Then
                    Cursor = Cursors.WaitCursor
                    Cmdstr = "EXEC pbpk1508 " & Str(BNo) & ",'" & Replace(User.Name, "'", "''") & "'," & Str(User.Number)
                    ExecuteSQL(Cmdstr, 0, 999999999, "org")
                    BtnRefresh_Click(sender, e)
                    Cursor = Cursors.Default
                    MsgBox("BILL DELETED SUCCESSFULLY", MsgBoxStyle.OkOnly)
                End If
            Else
                If MsgBox("Delete all the selected bills", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Multiple Delete") = MsgBoxResult.No Then
                    Exit Sub
                End If
                If MsgBox("Are you sure to delete all the bills", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Caution") = MsgBoxResult.No Then
                    Exit Sub
                End If
                Cursor = Cursors.WaitCursor
                ' Rows are processed in SelectedRows order; an exception midway leaves the earlier
                ' bills already deleted and skips the refresh.
                For RowIndex As Integer = 0 To Grid1.SelectedRows.Count - 1
                    Dim selectedrow As DataGridViewRow = Grid1.SelectedRows(RowIndex)
                    BNo = selectedrow.Cells("bno").Value
                    Cmdstr = "EXEC pbpk1508 " & Str(BNo) & ",'" & Replace(User.Name, "'", "''") & "'," & Str(User.Number)
                    ExecuteSQL(Cmdstr, 0, 999999999, "org")
                Next
                BtnRefresh_Click(sender, e)
                Cursor = Cursors.Default
                MsgBox("All the selected bills deleted", MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' room complementary in complementary column
        BtnRefresh_Click(sender, e)
    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick
    End Sub

    Private Sub Grid1_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentDoubleClick
    End Sub

    ''' <summary>
    ''' Prints the day's report as text on G_GENERALPRINTER, 50 bills per page with a header on each
    ''' page, then column totals and two grand totals. Its query reads finalamt by pmode directly,
    ''' without the part-payment split or the bill-type filter used in the grid.
    ''' </summary>
    Private Sub BTNPrintDMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNPrintDMP.Click
        If Not ReportPermission(Me, DateTimePicker1.Value, 0) Then Exit Sub

        Dim Total, RoomSrv, BillsRec, GLAC, CreditCard, Complementary As Decimal
        Dim pc As Integer
        If MsgBox("C h e c k  t h e   p r i n t e r   f o r   o n l i n e", MsgBoxStyle.OkCancel, G_GENERALPRINTER) = MsgBoxResult.Cancel Then Exit Sub
        Print.Open(G_GENERALPRINTER)

        ' From here on, any runtime error jumps to L0, which closes the printer before showing the
        ' message.
        On Error GoTo L0
        Dim K, R As DataRow
        Dim SQLs As String
        Dim DS As New DataSet
        ' Same complementary switch as the grid: when checked, pmode 2 bills with split C or F go
        ' to Complementary.
        If CheckBox1.Checked Then
            SQLs = "select (select name from waiter where code=kithist1.wno) waiter,sno,[CashSales]=case when pmode=1 then finalamt else 0 end,[RoomService]=case when pmode=2 and split not in ('C','F') then finalamt else 0 end,[BillsRec]=case when pmode=3 then finalamt else 0 end , [GLAC]=case when pmode=4 then finalamt else 0 end,[CreditCard]=case when pmode=5 then finalamt else 0 end ,[Complementary]=case when pmode=6 or (pmode=2 and split in ('C','F') ) then finalamt else 0 end,[Time]=txntime,[UserID]=usernm,[RoomNo]=rno  from kithist1 where datediff(d,'1/1/80',txndt) = datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') AND OUTLET = " & Str(g_outlet) & " order by sno"
        Else
            SQLs = "select (select name from waiter where code=kithist1.wno) waiter,sno,[CashSales]=case when pmode=1 then finalamt else 0 end,[RoomService]=case when pmode=2 then finalamt else 0 end,[BillsRec]=case when pmode=3 then finalamt else 0 end , [GLAC]=case when pmode=4 then finalamt else 0 end,[CreditCard]=case when pmode=5 then finalamt else 0 end ,[Complementary]=case when pmode=6 then finalamt else 0 end,[Time]=txntime,[UserID]=usernm,[RoomNo]=rno,bno  from kithist1 where datediff(d,'1/1/80',txndt) = datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') AND OUTLET = " & Str(g_outlet) & " order by sno"
        End If
        ExecuteSQLDs(DS, SQLs, "1", 10000000, 0, "org")
        ' The outlet row supplies the name printed in every page heading; it is read once before
        ' the page loop.
        R = GetDR("select * from co_rest_ol where ocode = " & Str(g_outlet), 0, 1000000)
        Dim RowNo As Integer = 0
        With DS.Tables("1")
            ' Each pass prints one page: a header with outlet name, date and page number, then up
            ' to 50 rows. Example: 120 bills print 50, 50 and 20 rows on pages 1 to 3, with
            ' "Contd.." and a form feed after the first two. With exactly 100 bills no "Contd.."
            ' follows page 2, and with no bills only the zero totals print.
            While RowNo <= .Rows.Count - 1
                pc = pc + 1
                Print.Write(Chr(27) & "@" & Chr(27) & Chr(14) & PADC(Trim(R.Item("olname")), 14, " ") & Chr(18))
                Print.Write(PADC("Sales Report on " & FormatDate(DateTimePicker1.Value, "dd/MM/yy"), 80, " "))
                Print.Write(Space(60) & "page : " & Trim(Str(pc)))
                Print.Write(Chr(18) & replicate("-", 80))
                Print.Write(Chr(27) & "G" & Chr(15) & "  B. No   Cash Sales Room Service   Bill Recv.      GL Acct  Credit Card   Complement  Time Waiter   User ID   Time  Room No." & Chr(27) & "H")
                Print.Write(Chr(18) & replicate("-", 80))

                Dim X As Integer = 0

                ' X counts rows on the current page; the loop ends when 50 are printed or the rows
                ' run out.
                Do While X < 50
                    K = DS.Tables("1").Rows.Item(RowNo)
                    X = X + 1
                    Print.Write(Chr(15) & GetNoStr(K.Item("sno"), 7, 0) & " " & GetNoStr(K.Item("cashsales"), 12, 2) & " " & GetNoStr(K.Item("RoomService"), 12, 2) & " " & GetNoStr(K.Item("billsrec"), 12, 2) & " " & GetNoStr(K.Item("glac"), 12, 2) & " " & GetNoStr(K.Item("CreditCard"), 12, 2) & " " & GetNoStr(K.Item("Complementary"), 12, 2) & " " & K.Item("Time") & " " & Mid(padR(Trim(K.Item("waiter")), 20, " "), 1, 10) & " " & Mid(padR(Trim(K.Item("userid")), 20, " "), 1, 10) & " " & GetNoStr(K.Item("rOOMno"), 4, 0))
                    ' The running totals carry across every page and feed the footer.
                    Total = Total + GiveNull(K.Item("cashsales"), 0, 0)
                    RoomSrv = RoomSrv + GiveNull(K.Item("RoomService"), 0, 0)
                    BillsRec = BillsRec + GiveNull(K.Item("billsrec"), 0, 0)
                    GLAC = GLAC + GiveNull(K.Item("glac"), 0, 0)
                    CreditCard = CreditCard + GiveNull(K.Item("CreditCard"), 0, 0)
                    Complementary = Complementary + GiveNull(K.Item("Complementary"), 0, 0)
                    RowNo = RowNo + 1
                    If X < 50 Then
                        If RowNo <= .Rows.Count - 1 Then
                        Else
                            Exit Do
                        End If
                    Else
                        If RowNo <= .Rows.Count - 1 Then
                            Print.Write(padL("Contd..", 132, " "))
                            Print.Write(Chr(12))
                        End If
                    End If
                    If RowNo > .Rows.Count - 1 Then
                        Exit Do
                    End If
                Loop
            End While
            Print.Write(Chr(18) & replicate("-", 80))
            Print.Write(Chr(15) & Space(8) & GetNoStr(Total, 12, 2) & " " & GetNoStr(RoomSrv, 12, 2) & " " & GetNoStr(BillsRec, 12, 2) & " " & GetNoStr(GLAC, 12, 2) & " " & GetNoStr(CreditCard, 12, 2) & " " & GetNoStr(Complementary, 12, 2))
            Print.Write(Chr(18) & replicate("-", 80))

            ' The first grand total includes Complementary and the second leaves it out; for
            ' example 1000 across the paying columns plus 200 complementary prints 1200 and 1000.
            Print.Write(Chr(18) & "Total Sales : " & GetNoStr(Total + RoomSrv + BillsRec + GLAC + CreditCard + Complementary, 12, 2))
            Print.Write(Chr(18) & "Total Sales (LESS Comp) : " & GetNoStr(Total + RoomSrv + BillsRec + GLAC + CreditCard, 12, 2))
            Print.Write(Chr(12))
        End With
        Print.Close()
        Exit Sub
L0:
        Print.Close()
        ' When "[SQL Server]" appears in the error text, shows the text starting just after it
        ' (its position plus its 12 characters); otherwise shows the whole description.
        MsgBox(Mid(Err.Description, IIf(InStr(Err.Description, "[SQL Server]", CompareMethod.Text) <> 0, (InStr(Err.Description, "[SQL Server]", CompareMethod.Text) + 12), 1)))
    End Sub


    ''' <summary>
    ''' Sets the shared G_KBno to the row's bno and clears G_KBNOEMail before calling PrintKit with
    ''' that bill.
    ''' </summary>
    Private Sub TSMPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMPrint.Click
        G_KBno = Grid1.CurrentRow.Cells("bno").Value
        G_KBNOEMail = 0

        PrintKit(G_KBno, 1, 0, 0, 0)
    End Sub

    Private Sub TSMPRint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMPRint2.Click
        If IsNothing(Grid1.CurrentRow.Index) Then Exit Sub
        Dim Total As Decimal = 0
        Try
            ' Sums the six amount columns of the current row; a Total of 0 makes the last PrintKit
            ' argument 1. A conversion error is shown, and the print still runs with the partial
            ' total.
            For I As Int16 = 1 To 6

                Total = Total + Grid1(I, Grid1.CurrentRow.Index).Value

            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        PrintKit(Grid1.CurrentRow.Cells("bno").Value, 1, 0, 1, IIf(Total = 0, 1, 0))
    End Sub

    Private Sub BTN_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Sets the shared ChModeKit to 1 and G_KOT_CM_Bno to the current bill before opening the
    ''' payment-mode dialog modally.
    ''' </summary>
    Private Sub TSMCM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMCM.Click
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        ChModeKit = 1
        G_KOT_CM_Bno = Grid1.CurrentRow.Cells("bno").Value
        Frm_KOTEditMOP.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets the same two shared values as the payment-mode item, then opens the KOT edit dialog
    ''' modally.
    ''' </summary>
    Private Sub TSMEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMEdit.Click
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        ChModeKit = 1
        G_KOT_CM_Bno = Grid1.CurrentRow.Cells("bno").Value
        Frm_EditKOT.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends the day's report to the report viewer: the query goes in G_F12(0), the title in
    ''' G_F12(1), 4 in G_Cry.CryNo and the outlet's cocode in G_Cry.CryCompany, then the viewer
    ''' opens modally.
    ''' </summary>
    Private Sub Btn_PrintWIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_PrintWIN.Click
        If Not ReportPermission(Me, DateTimePicker1.Value, 0) Then Exit Sub
        If Changing = True Then Exit Sub
        Dim Cn As New SqlConnection(CnString)
        Dim SQls As String
        Dim DS As New DataSet
        Dim SQLs1 As String = ""
        Cn.Open()
        Select Case ComboBox2.SelectedIndex
            Case 0 : SQLs1 = " 1=1 and "
            Case 1 : SQLs1 = " ptype = 1 and  "
            Case 2 : SQLs1 = " ptype = 2 and  "
            Case 3 : SQLs1 = " ptype = 3 and  "

        End Select

        drv = ComboBox1.SelectedItem
        g_outlet = drv.Item("ocode")
        G_Cry.CryCompany = drv.Item("cocode")

        Dim SQLs2 As String = "(SELECT  kithist1.ppcouponamt, kithist1.strbno,dbo.KITHIST1.BNO, dbo.KITHIST1.TXNDT, dbo.KITHIST1.PMODE AS MOP,(select sum((qty*rate)+tax-discount) from kithist where bno=kithist1.bno)  + dbo.KITHIST1.ROAMT + dbo.KITHIST1.SCAMT + dbo.KITHIST1.Servicetax + dbo.KITHIST1.cess - dbo.kithist1.ppcouponamr AS amt, dbo.KITHIST1.usernm, dbo.KITHIST1.txntime,dbo.WAITER.NAME AS WNAME, dbo.KITHIST1.SNO,dbo.getkots(kithist1.bno) kot, dbo.KITHIST1.ROAMT, dbo.KITHIST1.OUTLET, dbo.KITHIST1.RNO, dbo.KITHIST1.SPLIT,dbo.KITHIST1.Ptype FROM dbo.KITHIST1 LEFT OUTER JOIN dbo.WAITER ON dbo.KITHIST1.WNO = dbo.WAITER.CODE where " & SQLs1 & " kithist1.outlet=" & g_outlet & " and datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 ) aview"
        If CheckBox1.Checked Then
            SQls = "select ppcouponamt,sno,finalamt,Cash=case when pmode=1 then finalamt else 0 end,rs=case when pmode=2 and split not in ('C','F') then finalamt else 0 end,br=case when pmode=3 then finalamt else 0 end , gl=case when pmode=4 then finalamt else 0 end,cc=case when pmode=5 then finalamt else 0 end ,co=case when pmode=6 or (pmode=2 and split in ('C','F') ) then finalamt else 0 end,txntime,waiter.name wname,usernm,rno=case when rno > 0 then str(rno) else '' end,bno,kot=dbo.getkots(bno) from kithist1 join waiter on kithist1.wno=waiter.code where datediff(d,'1/1/80',txndt) = datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') AND kithist1.OUTLET = " & Str(g_outlet) & " order by sno"
        Else
            SQls = "select ppcouponamt,sno,finalamt,Cash=case when pmode=1 then finalamt else 0 end,rs=case when pmode=2 then finalamt else 0 end,br=case when pmode=3 then finalamt else 0 end , gl=case when pmode=4 then finalamt else 0 end,cc=case when pmode=5 then finalamt else 0 end ,co=case when pmode=6 then finalamt else 0 end,txntime,waiter.name wname,usernm,rno=case when rno > 0 then str(rno) else '' end,bno,kot=dbo.getkots(bno) from kithist1 join waiter on kithist1.wno=waiter.code where datediff(d,'1/1/80',txndt) = datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') AND kithist1.OUTLET = " & Str(g_outlet) & " order by sno"
        End If
        ' The part-payment split here matches the grid: finalamt 500 with partpayment 200,
        ' pmode1=1 and PMODE=5 gives Cash 200 and CC 300, while CO always takes the full finalamt.
        If CheckBox1.Checked Then
            SQls = "select ppcouponamt,sno,Cash=case when pmode1=1 then partpayment else 0 end + case when PMODE=1 then FINALamt-PARTPAYMENT else 0 end ,rs=case when PMODE=2 and split not in ('C','F') then FINALamt-PARTPAYMENT else 0 end,BR=case when pmode1=3 then partpayment else case when PMODE=3 then FINALamt-PARTPAYMENT else 0 end end,GL=case when pmode1=4 then partpayment else case when PMODE=4 then FINALamt-PARTPAYMENT else 0 end end,CC=case when pmode1=5 then partpayment else case when PMODE=5 then FINALamt-PARTPAYMENT else 0 end end,CO=case when PMODE=6 or (PMODE=2 and split in ('C','F') ) then FINALamt else 0 end,txntime,waiter.name wname,usernm,rno=case when rno > 0 then str(rno) else '' end,bno,kot=dbo.getkots(bno),finalamt   from kithist1 join waiter on kithist1.wno=waiter.code where datediff(d,'1/1/80',txndt) = datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') AND kithist1.OUTLET = " & Str(g_outlet) & " order by sno"
        Else
            SQls = "select ppcouponamt,sno,Cash=case when pmode1=1 then partpayment else 0 end + case when PMODE=1 then FINALAMT-PARTPAYMENT else 0 end ,rs=case when PMODE=2 then FINALamt-PARTPAYMENT else 0 end,br=case when pmode1=3 then partpayment else case when PMODE=3 then FINALamt-PARTPAYMENT else 0 end end, GL=case when pmode1=4 then partpayment else case when PMODE=4 then FINALamt-PARTPAYMENT else 0 end end, CC=case when pmode1=5 then partpayment else case when PMODE=5 then FINALamt-PARTPAYMENT else 0 end end,CO=case when PMODE=6 then FINALamt else 0 end,txntime,waiter.name wname,usernm,rno=case when rno > 0 then str(rno) else '' end,bno,kot=dbo.getkots(bno),finalamt   from  kithist1 join waiter on kithist1.wno=waiter.code where datediff(d,'1/1/80',txndt) = datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') AND kithist1.OUTLET = " & Str(g_outlet) & " order by sno"
        End If

        G_F12(0) = SQls
        ' GETOLNAME supplies the outlet name for the report title.
        G_F12(1) = "Sales Report as on " & FormatDate(DateTimePicker1.Value, "dd/MM/yy") & "-Outet : " & GETOLNAME(g_outlet)
        G_Cry.CryNo = 4
        Frm_Cry_ReportViewer.ShowDialog()

    End Sub
    ''' <summary>
    ''' Colours each row cyan when einvoice is "Y" (any case under Option Compare Text) and white
    ''' otherwise; it runs for every painted cell and skips header cells, whose row index is -1.
    ''' </summary>
    Private Sub Grid1_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        If e.RowIndex >= 0 Then

            If (Grid1.Rows(e.RowIndex).Cells("EINVOICE").Value = "Y") Then
                Grid1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Cyan
            Else
                Grid1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the double-clicked row's bno into G_KBno and opens the bill form; errors such as no
    ''' current row are passed over by On Error Resume Next.
    ''' </summary>
    Private Sub Grid1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid1.DoubleClick
        On Error Resume Next
        G_KBno = Grid1.CurrentRow.Cells("bno").Value
        Frm_KitchenBill.ShowDialog()
    End Sub

    ''' <summary>
    ''' Passes the current bill through G_KOTGUESTBNo before opening the guest details dialog.
    ''' </summary>
    Private Sub TSMGuestDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMGuestDetails.Click
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        G_KOTGUESTBNo = Grid1.CurrentRow.Cells("bno").Value
        Frm_GetGuestDetails.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Label8 shows the sum of the six amount columns over all selected rows; two rows with Cash
    ''' 100 and Credit Card 250 give 350.
    ''' </summary>
    Private Sub Grid1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Grid1.SelectionChanged
        Dim Total As Decimal
        For J As Integer = 0 To Grid1.SelectedRows.Count - 1
            For I As Integer = 1 To 6
                Total = Total + CDec(GiveNull(Grid1.SelectedRows(J).Cells(I).Value, 0, 0))
            Next
        Next
        Label8.Text = Format(Total, "#0.00")
    End Sub


    ''' <summary>
    ''' Creates a GRNO for the GL takings of the current row's user on the chosen date. The checks
    ''' run in order: the row has a GL amount, the user ID is longer than two characters (otherwise
    ''' nothing happens), and a serviceagrno row exists for that outlet, user and date whose grnogl
    ''' is still 0. Last, the company found through the outlet's channel must be positive.
    ''' </summary>
    Private Sub GenBRNOToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenBRNOToolStripMenuItem.Click
        m_Usernm = Grid1.CurrentRow.Cells("userid").Value
        If Grid1.CurrentRow.Cells("GL A/C").Value = 0 Then
            MsgBox("This is not a GL entry")
            Exit Sub
        End If
        If m_Usernm.Length > 2 Then
            Dim SQLS As String, DR As DataRow
            ' M_Outlet is the outlet of the last refresh, which matches ComboBox1 because every
            ' outlet change refreshes.
            DR = GetDR("select company from restco where channel=(select channel from outlet where code=" & M_Outlet & ")", 0, 1000000)
            M_Company = DR.Item("company")
            DR = GetDR("select grnogl from serviceagrno where outlet=" & M_Outlet & " and usernm='" & Replace(m_Usernm, "'", "''") & "' and datediff(d,txndt,'" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "')=0", 0, 1000000)
            If IsNothing(DR) = False Then
                If DR.Item("grnogl") <> 0 Then
                    MsgBox("The GRNO is already avaialble")
                    Exit Sub
                End If
            Else
                MsgBox("Error in getting Details")
                Exit Sub
            End If
            If M_Company <= 0 Then
                MsgBox("The company is not found")
                Exit Sub
            End If
            ' One batch: getgrp returns a number for the date and company in @grno, and the update
            ' writes it to grnogl for the same outlet, user and date checked above; set nocount on
            ' keeps row counts out of the result.
            SQLS = " set nocount on declare @grno int" & vbTab & "exec getgrp '" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "'," & M_Company & ",@grno out  update serviceagrno set grnogl=@grno where outlet=" & M_Outlet & " and usernm='" & Replace(m_Usernm, "'", "''") & "' and datediff(d,txndt,'" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "')=0"
            ExecuteSQL(SQLS, 0, 999999999, "org")
            MsgBox("GRNO Created")

        End If
    End Sub

    ''' <summary>
    ''' Runs serviceavouching for the current bill, for user number 1 only; the grid is not reloaded
    ''' afterwards.
    ''' </summary>
    Private Sub VoucherPostingWODeletionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VoucherPostingWODeletionToolStripMenuItem.Click
        Dim sqls As String
        If User.Number <> 1 Then
            MsgBox("This is for JalleLin Only")
            Exit Sub
        End If
        G_KBno = Grid1.CurrentRow.Cells("bno").Value

        Cursor = Cursors.WaitCursor
        sqls = "exec serviceavouching " & G_KBno
        ExecuteSQL(sqls, 0, 999999999, "org")

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Also limited to user number 1; puts the bill in G_KBno and opens the date change dialog.
    ''' </summary>
    Private Sub ChangeKOTDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeKOTDateToolStripMenuItem.Click
        If User.Number <> 1 Then
            MsgBox("This is for JalleLin Only")
            Exit Sub
        End If
        G_KBno = Grid1.CurrentRow.Cells("bno").Value
        Frm_ChangeKOTDate.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stops if the row's einvoice is already "Y"; otherwise it copies bno into G_GCNo and passes
    ''' it to CreateEinvoiceSERVICEA.
    ''' </summary>
    Private Sub GENERATEEINVOICEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GENERATEEINVOICEToolStripMenuItem.Click
        G_KBno = Grid1.CurrentRow.Cells("bno").Value
        If Grid1.CurrentRow.Cells("einvoice").Value.ToString.Trim = "Y" Then
            MsgBox("E-invoice already generated")
            Exit Sub
        End If
        G_GCNo = G_KBno
        CreateEinvoiceSERVICEA(G_GCNo)


    End Sub

    ''' <summary>
    ''' Re-reads the bill from kithist1 rather than the grid, so G_Done is 1 when the stored
    ''' einvoice is "Y" and 0 otherwise; G_KOTEDit is set to 1 before the address dialog opens.
    ''' </summary>
    Private Sub EDITNAMEANDADDRESSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EDITNAMEANDADDRESSToolStripMenuItem.Click
        G_KBno = Grid1.CurrentRow.Cells("bno").Value
        G_Done = 0
        Dim dr As DataRow = GetDR("select * from kithist1 where bno=" & G_KBno, 0, 1000000)
        If dr("einvoice").ToString.Trim = "Y" Then
            G_Done = 1
        End If
        G_KOTEDit = 1
        Frm_editKOTaddress.ShowDialog()
    End Sub

    ''' <summary>
    ''' Finds the company through the bill's outlet and the RESTCO channel and stores it in
    ''' E_INVOICECOMPANY before calling CreateRequest with the bill and 1.
    ''' </summary>
    Private Sub EINVOICEDETAILSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EINVOICEDETAILSToolStripMenuItem.Click
        G_KBno = Grid1.CurrentRow.Cells("bno").Value
        Dim dr As DataRow = GetDR("select * from kithist1 where bno=" & G_KBno, 0, 1000000)
        Dim DR1 As DataRow = GetDR("SELECT *  FROM RESTCO WHERE CHANNEL = (SELECT CHANNEL FROM OUTLET WHERE CODE = " & dr("OUTLET") & ")", 0, 1000000)
        E_INVOICECOMPANY = DR1("COMPANY")

        CreateRequest(G_KBno, 1)
    End Sub

    ''' <summary>
    ''' Fills G_KITBILL for the current bill with Dup, AddAmt, PrintKOTs and KOTIntrim all 0, and
    ''' sets G_KBNOEMail to 1 (TSMPrint sets it to 0), then calls printkitchenbill(0).
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        G_KBno = Grid1.CurrentRow.Cells("bno").Value
        G_KITBILL.BNo = G_KBno
        G_KITBILL.Dup = 0
        G_KITBILL.AddAmt = 0
        G_KITBILL.PrintKOTs = 0
        G_KITBILL.KOTIntrim = 0
        G_KBNOEMail = 1
        printkitchenbill(0)
    End Sub

    Private Sub ToolStripMenuItem1_CheckStateChanged(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.CheckStateChanged


    End Sub
End Class
