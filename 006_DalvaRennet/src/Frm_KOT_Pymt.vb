' Settles pending restaurant bills. Grid1 lists open bills per type and code, and entering a row
' makes UpDtDGV1 load that bill's items into DGV1 and its totals into DGV2. The payment-mode combo
' drives the tab page, and GenerateBill passes the chosen mode, any part payment taken through
' KitPayment1, and the selected bill to a stored procedure, then optionally prints and reloads the
' list. Load must run first: it fills the company list, sets Started and loads GL accounts, rooms
' and complementary parties. All grids and combos bind to named tables inside the one shared DS,
' so the handlers depend on each other's table names.
Option Compare Text
Imports System.Data.SqlClient
Imports JalroDex

Public Class Frm_KOT_Pymt
    ''' <summary>
    ''' Shared by every loader on the form. It holds tables "1", "2", "grid1", "GLACS", "c9", "free"
    ''' and "bills", so a new table name must not reuse one of these.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    Dim SQL1 As String
    ''' <summary>
    ''' Stays False until Load has found a company. ComboBoxCo_SelectedIndexChanged does nothing
    ''' while it is False, so binding the company combo during Load does not trigger GL and bill
    ''' reloads early.
    ''' </summary>
    Dim Started As Boolean
    Dim m_Company As Integer
    ''' <summary>
    ''' Starts at 1 Jan 1900 and is then set in Load to the earliest txndt in currentkot, or to the
    ''' server date when that table is empty. GetFY uses it to pick the financial year.
    ''' </summary>
    Dim m_LowestDate As Date
    Dim m_Fy As Integer
    ''' <summary>
    ''' Rebuilds the item grid for the bill selected in Grid1, keeping DGV1's scroll position and
    ''' current row where they still exist. It reads Grid1.CurrentRow without checking it, so
    ''' callers must make sure Grid1 has a current row.
    ''' </summary>
    Public Sub UpDtDGV1()
        Dim I As Integer
        Dim R As DataRow
        Dim T As Decimal
        Dim K As Integer
        Dim P1 As String
        Dim P2 As Integer
        Dim RowID As Integer
        Dim SRowID As Integer
        Dim Gotit As Integer = 0
        If Not IsNothing(DGV1.CurrentRow) Then
            Gotit = 1
            RowID = DGV1.CurrentRow.Index
            SRowID = DGV1.FirstDisplayedScrollingRowIndex
        End If
        P1 = Grid1.CurrentRow.Cells("pend_Code").Value
        P2 = Grid1.CurrentRow.Cells("pend_type").Value
        ' Line total = rate*qty + tax + scamt - damt + sc1 + st1 + cess1 + cess21. For example,
        ' qty 2, rate 50, tax 5, scamt 3, damt 10 and the other parts 0 give 100 + 5 + 3 - 10 =
        ' 98.
        SQL = "select name,qty,rate,qty*rate amt,tax,damt,scamt,st1+cess1+cess21 st,(rate*qty)+tax+scamt-damt+sc1+st1+cess1+cess21 amount,kotctrlno,kotconstant " _
        & " from currentkot_v11 where pend_code='" & P1 & "' and pend_type=" & P2
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        ' The inner query takes one round-off, service tax and cess value per outlet. The outer
        ' query keeps the largest round-off and sums the taxes across outlets. For example,
        ' outlets with round-off 0.20 and -0.30 give roamt 0.20.
        SQL = "select max(isnull(roamt,0)) roamt,sum(isnull(servicetax,0)) servicetax,sum(isnull(cess,0)) cess " _
        & "from (select min(roamt) roamt,min(servicetax) servicetax,min(cess) cess from currentkot_v11" _
        & " where pend_code='" & Grid1.CurrentRow.Cells("pend_Code").Value _
        & "' and pend_type=" & Grid1.CurrentRow.Cells("pend_type").Value & " group by outlet) a"
        R = GetDR(SQL, 0, 1000000)
        ' Compute returns DBNull when table "1" has no rows, so the sum goes through GiveNull
        ' before use. The sum is taken before the padding rows below are added.
        T = GiveNull(DS.Tables("1").Compute("sum([amount])", ""), 0, 0)
        ' This is the same column list as table "1", so table "2" has identical columns and DGV2's
        ' columns line up under DGV1's.
        SQL = "select name,qty,rate,qty*rate amt,tax,damt,scamt,st1+cess1+cess21 st,(rate*qty)+tax+scamt-damt+sc1+st1+cess1+cess21 amount,kotctrlno,kotconstant " _
        & " from currentkot_v11 where pend_code='0' and pend_type=5"
        ExecuteSQLDs(DS, SQL, "2", 10000000, 0, "org")
        For I = DS.Tables("1").Rows.Count To 12
            DS.Tables("1").Rows.Add("")
        Next I
        K = 1
        DS.Tables("2").Rows.Add("Total")
        DS.Tables("2").Rows(DS.Tables("2").Rows.Count - 1)("amount") = GiveNull(T, 0, 0)
        K = K + 1
        DS.Tables("2").Rows.Add("Round Off")
        ' The round-off line shows the size of roamt without its sign, while Final Amount adds the
        ' signed value. For example, T = 98.40 and roamt = -0.40 show 0.40 here and 98.00 on the
        ' final line.
        DS.Tables("2").Rows(DS.Tables("2").Rows.Count - 1)("amount") = Math.Abs(GiveNull(R("roamt"), 0, 0))
        K = K + 1
        DS.Tables("2").Rows.Add("Final Amount")
        ' Final Amount is the last row of DGV2. GenerateBill compares the part payment against
        ' this cell.
        DS.Tables("2").Rows(DS.Tables("2").Rows.Count - 1)("amount") = GiveNull(T, 0, 0) + GiveNull(R("roamt"), 0, 0)

        ' Column names below must match the aliases in the item query; a renamed alias throws
        ' here.
        DGV1.DataSource = DS.Tables("1")
        DGV1.Columns("kotconstant").Visible = False
        DGV1.Columns("name").HeaderText = "Item Name"
        DGV1.Columns("qty").HeaderText = "Quantity"
        DGV1.Columns("amt").HeaderText = "Price"
        DGV1.Columns("tax").HeaderText = "VAT"
        DGV1.Columns("damt").HeaderText = "Discount"
        DGV1.Columns("scamt").HeaderText = "Service Charges"
        DGV1.Columns("amount").HeaderText = "Total"
        DGV1.Columns("st").HeaderText = "ST+CESS"
        DGV1.Columns("name").Width = 170
        DGV1.Columns("qty").Width = 45
        DGV1.Columns("rate").Width = 45
        DGV1.Columns("amt").Width = 45
        DGV1.Columns("tax").Width = 40
        DGV1.Columns("damt").Width = 40
        DGV1.Columns("scamt").Width = 40
        DGV1.Columns("st").Width = 40
        DGV1.Columns("amount").Width = 75
        DGV1.Columns("qty").DefaultCellStyle.Format = "#0.000"
        DGV1.Columns("amt").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("rate").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("tax").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("damt").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("scamt").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("st").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("amount").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("tax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("damt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("scamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("st").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DGV1.Columns("name").DefaultCellStyle.BackColor = Color.LightCyan
        DGV1.Columns("qty").DefaultCellStyle.BackColor = Color.Yellow
        DGV1.Columns("rate").DefaultCellStyle.BackColor = Color.LightCoral
        DGV1.Columns("amt").DefaultCellStyle.BackColor = Color.LightGreen
        DGV1.Columns("tax").DefaultCellStyle.BackColor = Color.LightPink
        DGV1.Columns("damt").DefaultCellStyle.BackColor = Color.LightSalmon
        DGV1.Columns("scamt").DefaultCellStyle.BackColor = Color.LightSeaGreen
        DGV1.Columns("st").DefaultCellStyle.BackColor = Color.LightBlue
        DGV1.Columns("amount").DefaultCellStyle.BackColor = Color.Cyan

        DGV2.DataSource = DS.Tables("2")
        DGV2.Columns("name").Width = 170
        DGV2.Columns("qty").Width = 45
        DGV2.Columns("rate").Width = 45
        DGV2.Columns("amt").Width = 45
        DGV2.Columns("tax").Width = 40
        DGV2.Columns("damt").Width = 40
        DGV2.Columns("scamt").Width = 40
        DGV2.Columns("st").Width = 40
        DGV2.Columns("amount").Width = 75
        DGV2.Columns("qty").DefaultCellStyle.Format = "#0.000"
        DGV2.Columns("amt").DefaultCellStyle.Format = "#0.00"
        DGV2.Columns("rate").DefaultCellStyle.Format = "#0.00"
        DGV2.Columns("tax").DefaultCellStyle.Format = "#0.00"
        DGV2.Columns("damt").DefaultCellStyle.Format = "#0.00"
        DGV2.Columns("scamt").DefaultCellStyle.Format = "#0.00"
        DGV2.Columns("st").DefaultCellStyle.Format = "#0.00"
        DGV2.Columns("amount").DefaultCellStyle.Format = "#0.00"
        DGV2.Columns("qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns("rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns("amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns("tax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns("damt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns("scamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns("st").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns("amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns("amount").DefaultCellStyle.BackColor = Color.Cyan

        ' Uses DGV1's column count for DGV2 too, which holds because both tables come from the
        ' same select list.
        For I = 0 To DGV1.Columns.Count - 1
            DGV1.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            DGV2.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next I

        ' Scrolls first and then sets the current cell in the first visible column (or column 0).
        ' Rows that no longer exist after the reload are skipped by the bounds checks.
        If Gotit = 1 Then
            If SRowID < DGV1.Rows.Count Then
                DGV1.FirstDisplayedScrollingRowIndex = SRowID
                If RowID < DGV1.Rows.Count Then
                    DGV1.CurrentCell = DGV1(If(DGV1.FirstDisplayedCell Is Nothing, 0, DGV1.FirstDisplayedCell.ColumnIndex), RowID)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The payment combo and the tab control share the same index order: 0 Cash, 1 Room, 2 Bill
    ''' Receivable, 3 GL, 4 Credit Card, 5 Complementary.
    ''' </summary>
    Private Sub ComboPaymentMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboPaymentMode.SelectedIndexChanged
        TabControl1.SelectedIndex = ComboPaymentMode.SelectedIndex
    End Sub

    ''' <summary>
    ''' Forces the tab back to the combo's index, so the visible tab can only be changed through the
    ''' combo or F3.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        TabControl1.SelectedIndex = ComboPaymentMode.SelectedIndex
    End Sub

    ''' <summary>
    ''' Reloads the list of open bills for the selected company's channel. It does nothing when no
    ''' company is selected.
    ''' </summary>
    Public Sub updateGrid1()
        Dim SQL As String
        If IsNothing(ComboBoxCo.SelectedValue) Then
            Exit Sub
        End If
        SQL1 = "select ' ' as Marked, 0 as pend_code,0 as [Bill No.], '***Blank Line***' as 'Total Amount',0 as ctrlno,' ' as DDLYCUST,0 as pend_type union"
        Dim T As String
        ' The derived table groups currentkot by bill type, code and outlet, with netamt =
        ' sum(qty*rate + tax - damt + scamt). Only outlets whose channel belongs to the selected
        ' company are included. A guest joins when its number, as trimmed text, equals pend_code.
        T = "(select min(currentkot.bno) bno,pend_code,min(sno) as sno,min(cast(roamt as decimal(14,2))) as roamt," _
        & "cast(min(servicetax) as decimal(14,2)) servicetax, cast(min(cess) as decimal(14,2)) cess," _
        & "cast(Sum( (qty*rate)+tax-damt+scamt) as decimal(14,2)) as netamt,min(kotctrlno) as ctrlno,min(pend_type) as pend_type," _
        & "min(guest.rno) rno,outlet from currentkot left join guest on ltrim(rtrim(str(guest.gno)))=pend_code where currentkot.outlet in (select code from outlet where " _
        & " channel in (select channel from restco where company=" & ComboBoxCo.SelectedValue & ")) group by pend_type,pend_code,outlet ) a "
        ' Sums netamt, round-off, service tax and cess over all outlets of a bill, as text with 2
        ' decimals. The display code is pend_code for type 1, the guest's room number for type 2
        ' (for example pend_code 57 staying in room 104 shows 104), and 'DDLY' otherwise. Rows
        ' with bno 0 are left out.
        SQL = " select ltrim(rtrim(case when pend_type=1 then pend_code when pend_type=2 then str(max(rno)) else 'DDLY' end)) pend_code1,pend_Code,min(Sno) as [Bill No.], CONVERT(VARCHAR(20),CAST ((sum(netamt)+sum(roamt)+sum(servicetax)+sum(cess)) AS decimal(14,2)),0) as 'Total Amount',min(ctrlno) ctrlno," _
        & "case when pend_type=3 then (select name from doorcust where ctrlno=pend_code) else ' ' end as DDLYCUST,pend_type,min(bno) bno from " & T & " where bno<>0 group by pend_type,pend_code order by pend_type,pend_code"
        ' The item and total grids are cleared, because they still point at the previous bill's
        ' tables. Grid1's CellEnter handler fills them again through UpDtDGV1.
        DGV1.DataSource = Nothing
        DGV2.DataSource = Nothing
        ExecuteSQLDs(DS, SQL, "grid1", 10000000, 0, "org")
        Grid1.DataSource = DS.Tables("grid1")
        Grid1.Columns("pend_Code").Visible = False
        Grid1.Columns("pend_code1").Width = 60
        Grid1.Columns("Bill No.").Width = 60
        Grid1.Columns("Total Amount").Width = 70

        Grid1.Columns("Total Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns("DDLYCUST").Width = 140
        Grid1.Columns("ctrlno").Visible = False
        Grid1.Columns("pend_type").Visible = False
        Grid1.Columns("ctrlno").Visible = False
        Grid1.Columns("bno").Visible = False
        Grid1.Columns("pend_code1").HeaderText = "Table/Rno"
        Grid1.Columns("pend_code1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        updateGrid1()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_KOT_Pymt_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
        Try
            ' The list is filled again on each activation, the return from this window's own confirmations too: the bill
            ' and the item picked stay picked, for the settlement or deletion that the confirmation goes on with.
            Dim Bill As String = If(Grid1.CurrentRow Is Nothing, "", Grid1.CurrentRow.Cells("pend_type").Value & "," & Grid1.CurrentRow.Cells("pend_Code").Value)
            ' DGV1's row index is captured before updateGrid1 clears and rebinds the item grid.
            Dim Item As Integer = If(DGV1.CurrentRow Is Nothing, -1, DGV1.CurrentRow.Index)
            updateGrid1()
            For Each R As DataGridViewRow In Grid1.Rows
                ' Bills are matched on "pend_type,pend_code" text, since row positions can change
                ' after the reload.
                If R.Cells("pend_type").Value & "," & R.Cells("pend_Code").Value = Bill Then Grid1.CurrentCell = R.Cells("pend_code1")
            Next
            ' The bounds check covers a bill that now has fewer item rows. Any exception in this
            ' block is ignored.
            If Item >= 0 AndAlso Item < DGV1.Rows.Count Then DGV1.CurrentCell = DGV1(0, Item)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Frm_KOT_Pymt_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the GL accounts for the selected company's financial year and configures the
    ''' KitPayment1 control. When GetFY returns 0, it returns before any of this and leaves the
    ''' cursor as it was.
    ''' </summary>
    Public Sub updtGLAcs()
        m_Company = ComboBoxCo.SelectedValue
        m_Fy = GetFY(m_Company, m_LowestDate, "")
        If m_Fy = 0 Then
            Exit Sub
        End If
        SQL = "Select cgp_actno,cgp_Desc,gstin from glprimld where fy=" & m_Fy & " order by cgp_Desc "
        ExecuteSQLDs(DS, SQL, "GLACS", 10000000, 0, "org")
        GLACCombo.DataSource = DS.Tables("GLACS")
        GLACCombo.DisplayMember = "cgp_desc"
        GLACCombo.ValueMember = "cgp_actno"
        ' Selecting the first account fires GLACCombo_SelectedIndexChanged, which fills the GL
        ' GSTIN box.
        GLACCombo.SelectedIndex = 0
        With KitPayment1
            .CNSTRKP = CnString
            .mFY = m_Fy
            .Getdata()
            ' KitPayment1 gets Frm_GLOpen1 as its GL form only when PWCheck1 with these arguments
            ' passes; otherwise it gets Nothing.
            If PWCheck1(846, 0, 0, 0) Then
                .GLForm = Frm_GLOpen1
            Else
                .GLForm = Nothing
            End If
            .OBJ = ButtonBack
            .BTN = ButtonGenerate
        End With
        Cursor = Cursors.Default
    End Sub

    Private Sub Frm_KOT_Pymt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 cycles the payment mode through indexes 0 to 5 and wraps from 5 back to 0.
            ' Because of the tab handlers, the tab follows.
            If ComboPaymentMode.SelectedIndex < 5 Then
                ComboPaymentMode.SelectedIndex += 1
            Else
                ComboPaymentMode.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub Frm_KOT_Pymt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GroupBox1.Location = New Point(237, 172)
        GroupBox1.Size = New Size(767, 333)
        ' This local hides the m_Company field inside Load. It holds the saved combo index, while
        ' the field itself is set by updtGLAcs.
        Dim m_Company As Integer
        Dim Dsr As DataSet, R As DataRow
        With KitPayment1
            .Button1.Enabled = PWCheck1(846, 0, 0, 0)
            ' After the first removal the later pages shift down one place, so RemoveAt(4) removes
            ' the page that was originally at index 5.
            .TabControl1.TabPages.RemoveAt(1)
            .TabControl1.TabPages.RemoveAt(4)
        End With
        m_LowestDate = #1/1/1900#
        SQL = "SELECT * FROM COmpany wHERE company IN "
        ' Only companies linked to outlets assigned to this computer's name are offered.
        SQL1 = " (select distinct cocode from co_rest_ol1 where ocode in (SELECT OUTLET FROM COMPUTEROL WHERE COMPUTER = '" & ThisComputerName & "'))"
        ExecuteSQLDs(DS, SQL & SQL1, "c9", 10000000, 0, "org")
        ComboBoxCo.DataSource = DS.Tables("c9")
        ComboBoxCo.DisplayMember = "name"
        ComboBoxCo.ValueMember = "company"
        SetIndex(ComboBoxCo, 0)
        ' With no company, only a message is shown. Started stays False, so later company-combo
        ' changes stay inert.
        If ComboBoxCo.SelectedIndex < 0 Then
            MsgBox("No company selected")
            MyBase.Show()
        Else
            ' Restores the index saved under catalog key 2, which ComboBoxCo_SelectedIndexChanged
            ' writes through SetCatelog.
            m_Company = GetCatelog(Me, 2, 0)
            If m_Company > 0 Then
                SetIndex(ComboBoxCo, m_Company)
            End If
            Dsr = New DataSet
            ' Lists occupied rooms (gno not 0) with the guest's name, food flag, food-plan
            ' description and GSTIN. RoomCombo_SelectedIndexChanged and GenerateBill read these
            ' columns from the selected row.
            SQL = "select rno,gno,(select name from guest where room.gno = guest.gno) name," _
            & "(select food from guest where guest.gno=room.gno) food," _
            & "(select description from gfoodplan where plantype=(select foodplan from guest " _
            & "where guest.gno=room.gno)) foodplan" _
            & ",(select gstin from guest where guest.gno=room.gno) gstin from room " _
            & " where room.gno<>0 oRDER BY RNO"
            ExecuteSQLDs(Dsr, SQL, "room_guest", 10000000, 0, "org")
            RoomCombo.DataSource = Dsr.Tables("ROOM_GUEST")
            RoomCombo.DisplayMember = "rno"
            RoomCombo.ValueMember = "name"
            SetIndex(RoomCombo, 0)
            ' isnull gives the server's current date when currentkot has no rows, so R("txndt") is
            ' never null here.
            SQL = "select isnull(min(txndt),getdate()) txndt  from currentkot"
            R = GetDR(SQL, 0, 1000000)
            m_LowestDate = Now
            m_LowestDate = R("txndt")
            ' Set before updtGLAcs and the other loads, so any company change from here on reloads
            ' GL accounts and bills.
            Started = True
            updateCrCards(CrCardType)
            UpDtFree()
            updtGLAcs()
            ComboPaymentMode.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads complementary parties with their names upper-cased into table "free". This is called
    ''' again after each add or delete.
    ''' </summary>
    Sub UpDtFree()
        SQL = "select code,name=upper(name) from comparty order by name"
        ExecuteSQLDs(DS, SQL, "free", 10000000, 0, "org")
        ComParty.DataSource = DS.Tables("free")
        ComParty.DisplayMember = "name"
        ComParty.ValueMember = "code"
    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick
        If IsNothing(Grid1.CurrentCell) Then Exit Sub
        ' Only column 0, the "Marked" column, toggles on click.
        If Grid1.CurrentCell.ColumnIndex = 0 Then
            Grid1.CurrentCell.Value = Not (Grid1.CurrentCell.Value)
        End If
    End Sub

    Private Sub ComboBoxCo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCo.SelectedIndexChanged
        If Not Started Then
            Exit Sub
        End If
        ' The combo index is saved under catalog key 2, which Load reads back. updtGLAcs then
        ' recomputes the financial year for the new company before the bill list reloads.
        SetCatelog(Me, 2, ComboBoxCo.SelectedIndex, "NIL")
        m_Company = ComboBoxCo.SelectedValue
        m_Fy = GetFY(m_Company, m_LowestDate, "")
        updtGLAcs()
        updateGrid1()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        GenerateBill()
    End Sub
    ''' <summary>
    ''' Settles the selected bill in this order: read any part payment, confirm, collect the fields
    ''' for the chosen mode, check the part-payment rules, call the procedure, then print and reset.
    ''' </summary>
    Sub GenerateBill()
        Dim RNO As Integer
        Dim gno As Integer
        Dim OUT As Integer
        Dim P1 As String = ""
        Dim P2 As String = ""
        Dim P3 As String = ""
        Dim P2X As Integer = 0
        Dim RnameX As String = ""
        Dim RnumX As String = ""
        Dim RTypeX As String = ""
        Dim PART_AMOUNT As Decimal
        Dim GNOMOP As Integer = 0
        Dim GSTIN As String = ""
        If IsNothing(Grid1.CurrentRow) Then
            MsgBox("Please select any one bill to settle")
            Return
        End If
        Try
            ' OUT is the combo index plus one, so 1 Cash, 2 Room, 3 Bill Receivable, 4 GL, 5
            ' Credit Card, 6 Complementary.
            OUT = ComboPaymentMode.SelectedIndex + 1
            ' The part amount is the typed number without its sign: "-250" gives 250, while "" or
            ' text that is not a number gives 0.
            PART_AMOUNT = Math.Abs(Val(TbnUmber1.Text))
            If PART_AMOUNT > 0 Then
                ' KitPayment1 values are read only when there is a part payment; otherwise P2X,
                ' the card fields and GNOMOP stay 0 or "".
                KitPayment1.StoreValues()
                P2X = KitPayment1.MOP
                RnameX = KitPayment1.CRName
                RnumX = KitPayment1.CRNum
                RTypeX = KitPayment1.CRType
                GNOMOP = KitPayment1.mGNO
            End If
            ' No and Cancel both abandon the settlement.
            If MsgBox("Can this Bill be entered", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "Final !") <> MsgBoxResult.Yes Then
                Exit Sub
            End If
            gno = 0
            P1 = ""
            P2 = ""
            P3 = ""
            RNO = 0
            Select Case OUT
                Case 2
                    DRV = RoomCombo.SelectedItem
                    RNO = DRV("rno")
                    gno = DRV("gno")
                    ' CheckStopService can veto charging this room, which stops the settlement.
                    If Not CheckStopService(RNO, "0") Then Exit Sub
                    P1 = IIf(CheckBoxFreeFood.Checked, "YES", "NO")
                    GSTIN = TBGSTINRoom.Text
                Case 3
                    P1 = BillRecText.Text
                Case 4
                    P1 = GLACCombo.Text
                    ' The GL account number and GSTIN are sent only when G_FinAccount is 1;
                    ' otherwise gno stays 0 and only the account's text goes as P1.
                    If G_FinAccount = 1 Then
                        gno = GLACCombo.SelectedValue
                        If gno = 0 Then
                            MsgBox("You have not selected any GL Account")
                            Exit Sub
                        End If
                        GSTIN = TBGSTINGLAC.Text
                    End If
                Case 5
                    P1 = CrCardHolder.Text
                    P2 = CrCardNo.Text
                    P3 = CrCardType.Text
                Case 6
                    P1 = ComParty.Text
                    If P1.Trim = "" Then
                        MsgBox("Blank Complementary Guest Name not Valid")
                        Exit Sub
                    End If
            End Select
            ' Part-payment rules: neither the part mode nor the final mode may be room account
            ' (2), the two modes must differ, and the part amount must be strictly below Final
            ' Amount. For example, with a final amount of 500, a part payment of 500 is refused
            ' and 499.99 passes.
            If PART_AMOUNT <> 0 Then
                If P2X = 2 Then
                    MsgBox("Mode of Payment for Part Payment can not be Room Account")
                    Exit Sub
                End If
                If OUT = 2 Then
                    MsgBox("Mode of Payment can not be Room Account if part payment is there")
                    Exit Sub
                End If
                If OUT = P2X Then
                    MsgBox("Mode of payment for Part Payment and Final Payment Can not be same")
                    Exit Sub
                End If
                If DGV2.Rows(DGV2.Rows.Count - 1).Cells("amount").Value <= PART_AMOUNT Then
                    MsgBox("Part Payment must be lesser than the Bill Amount")
                    Exit Sub
                End If
            End If
            Dim RowNO As Integer
            RowNO = Grid1.CurrentRow.Index
            ' The bill numbers are captured into table "bills" before the procedure runs, and the
            ' print loop below uses them.
            ExecuteSQLDs(DS, "select bno from currentkot where pend_code='" & Grid1.Rows(RowNO).Cells("pend_Code").Value & "' and pend_type=" _
            & Grid1.Rows(RowNO).Cells("pend_type").Value & " group by bno", "bills", 10000000, 0, "org")
            Using cn As New SqlConnection(CnString)
                cn.Open()
                ' Arguments are positional; the two literals fill fixed slots between @ptype and
                ' @pamt.
                Dim cmd As New SqlCommand("exec spkblp @pcode,@out,@gno,@p1,@p2,@p3,@ptype,'',0,@pamt,@rname,@rnum,@rtype,@gnomop,@mop,@gstin", cn)
                ' A CommandTimeout of 0 lets the procedure run without a time limit.
                cmd.CommandTimeout = 0
                cmd.Parameters.AddWithValue("@pcode", CStr(Grid1.Rows(RowNO).Cells("pend_Code").Value))
                cmd.Parameters.AddWithValue("@out", OUT)
                cmd.Parameters.AddWithValue("@gno", gno)
                cmd.Parameters.AddWithValue("@p1", If(P1, ""))
                cmd.Parameters.AddWithValue("@p2", If(P2, ""))
                cmd.Parameters.AddWithValue("@p3", If(P3, ""))
                cmd.Parameters.AddWithValue("@ptype", Grid1.Rows(RowNO).Cells("pend_type").Value)
                cmd.Parameters.AddWithValue("@pamt", PART_AMOUNT)
                cmd.Parameters.AddWithValue("@rname", If(RnameX, ""))
                cmd.Parameters.AddWithValue("@rnum", If(RnumX, ""))
                cmd.Parameters.AddWithValue("@rtype", If(RTypeX, ""))
                cmd.Parameters.AddWithValue("@gnomop", GNOMOP)
                cmd.Parameters.AddWithValue("@mop", P2X)
                cmd.Parameters.AddWithValue("@gstin", If(GSTIN, ""))
                cmd.ExecuteNonQuery()
            End Using
            CheckTB2()
            ' When the kotsettlementbill setting is 1, each captured bill number is printed.
            If RSSETTING("kotsettlementbill") = 1 Then
                Dim I As Integer
                For I = 0 To DS.Tables("bills").Rows.Count - 1
                    PrintKit(DS.Tables("bills").Rows(I)("bno"), 0, 0D, 0, 0)
                Next I
            End If
            TbnUmber1.Text = 0
            InitPayment()
            GroupBox1.Visible = False
            updateGrid1()
            Grid1.Focus()
        Catch ex As Exception
            Grid1.Focus()
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub
    Sub InitPayment()
        ' The card number box is reset to its masked blank pattern.
        CrCardNo.Text = "____ ____ ____ ____"
        CrCardHolder.Text = ""
        BillRecText.Text = ""
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        ' Opens the payment panel and focuses the first input of the current mode. The KeyDown
        ' handlers below move Enter forward toward ButtonGenerate and Escape back toward
        ' ButtonBack.
        GroupBox1.Visible = True
        Select Case TabControl1.SelectedIndex
            Case 0 ' Cash
                ButtonGenerate.Focus()
            Case 1  ' Room Account
                RoomCombo.Focus()
            Case 2 'Bill Receivable
                BillRecText.Focus()
            Case 3
                If G_FinAccount = 1 Then GLACCombo.Focus()
            Case 4  'Credit Cards
                CrCardNo.Focus()
            Case 5  'Complementary
                ComParty.Focus()
        End Select
    End Sub

    Private Sub RoomCombo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RoomCombo.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckBoxFreeFood.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ButtonBack.Focus()
        End If
    End Sub

    Private Sub CheckBoxFreeFood_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxFreeFood.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonGenerate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            RoomCombo.Focus()
        End If
    End Sub

    Private Sub BillRecText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BillRecText.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonGenerate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ButtonBack.Focus()
        End If
    End Sub

    Private Sub GLACCombo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GLACCombo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonGenerate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ButtonBack.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Card entry steps through number, holder, type and ButtonGenerate on Enter; Escape steps back
    ''' one field.
    ''' </summary>
    Private Sub CrCardNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            CrCardHolder.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ButtonBack.Focus()
        End If
    End Sub

    Private Sub CrCardType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardType.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonGenerate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            CrCardHolder.Focus()
        End If
    End Sub

    Private Sub CrCardHolder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardHolder.KeyDown
        If e.KeyCode = Keys.Escape Then
            CrCardNo.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            CrCardType.Focus()
        End If
    End Sub

    Private Sub ComParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComParty.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonGenerate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ButtonBack.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected complementary party by its code, reloads the list and reselects the
    ''' same position if it still exists. For example, with 5 parties, deleting index 2 leaves 4,
    ''' and since 3 &gt; 2, index 2 (the next party) is selected; deleting index 4 leaves the
    ''' default selection.
    ''' </summary>
    Private Sub Btn_Del_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Del.Click
        Dim X As Long
        Using cn As New SqlConnection(CnString)
            cn.Open()
            X = ComParty.SelectedIndex
            Dim DRV As DataRowView = ComParty.SelectedItem
            Dim cmd1 As SqlCommand
            cmd1 = New SqlCommand("delete from comparty where code=@code", cn)
            cmd1.Parameters.AddWithValue("@code", DRV("code"))
            cmd1.ExecuteNonQuery()
            cn.Close()
        End Using
        UpDtFree()
        If ComParty.Items.Count - 1 > X Then ComParty.SelectedIndex = X
        ComParty.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel7.Visible = True
        TBCompName.Focus()
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        ' Any error jumps to L0, including failures inside the Using block.
        On Error GoTo L0
        If TBCompName.Text = "" Then
            MsgBox("Empty name not allowed")
            Exit Sub
        End If

        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim cmd As SqlCommand
            cmd = New SqlCommand("insert into comparty (name) values (@name)", cn)
            cmd.Parameters.AddWithValue("@name", TBCompName.Text)
            cmd.ExecuteNonQuery()
        End Using
        UpDtFree()
        TBCompName.Text = ""
        TBCompName.Focus()
        Exit Sub
L0:
        ' Shows the text after the "[SQL Server]" marker. The marker is 12 characters long, so its
        ' start plus 12 is the first character after it; without the marker, the whole description
        ' is shown.
        MsgBox(Mid(Err.Description, IIf(InStr(Err.Description, "[SQL Server]") <> 0, InStr(Err.Description, "[SQL Server]") + 12, 1)))
    End Sub

    Private Sub ButtonHidePanel7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHidePanel7.Click
        Panel7.Visible = False
    End Sub

    Private Sub ButtonBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack.Click
        ' Hides the payment panel and returns to the bill list. Grid1_GotFocus hides the panel
        ' again too.
        GroupBox1.Visible = False
        Grid1.Focus()
    End Sub

    Private Sub Grid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEnter
        ' Fires on every cell entered, including moves across columns of the same row, and each
        ' time the bill's items are reloaded.
        UpDtDGV1()
    End Sub

    Private Sub Grid1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.GotFocus
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes all rows of the selected bill from currentkot, removes their kithist1 entries and
    ''' writes a log line with the company, outlet, bill code and amount. It needs PWCheck with
    ''' these arguments to pass and a Yes to the confirmation.
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        If Not PWCheck(603, 0, 0, "None", 0) Then Exit Sub
        If MsgBox("A r e   y o u   s u r e", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete the Table Entries") <> MsgBoxResult.Yes Then Exit Sub
        Dim CO As String = ""
        Dim OL As String = ""
        Dim KType As Integer
        Dim a As String = ""
        SQL = " select min(pend_type) cnt,min(outlet) ol from currentkot where pend_code=@pcode and pend_type=@ptype"
        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim cmd As New SqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@pcode", CStr(Grid1.CurrentRow.Cells("pend_Code").Value))
            cmd.Parameters.AddWithValue("@ptype", Grid1.CurrentRow.Cells("pend_type").Value)
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            ' When the bill has no rows any more, nothing is deleted and the list is not
            ' refreshed.
            If reader.Read() Then
                KType = reader("cnt")
                ' The label word placed in the log text depends on the bill type (1, 2 or 3);
                ' other types leave it empty.
                Select Case KType
                    Case "1"
                        a = "pend_Code."
                    Case "2"
                        a = "Sys. No."
                    Case "3"
                        a = "Door Dly Cust. No."
                End Select
                SQL = "select * from co_rest_ol1 where ocode=@ocode"
                cmd.Parameters.AddWithValue("@ocode", reader("ol"))
                ' The reader is closed before the command is reused, since the connection allows
                ' only one open reader. The @pcode and @ptype parameters stay on the command for
                ' the later batch.
                reader.Close()
                cmd.CommandText = SQL
                reader = cmd.ExecuteReader()
                If reader.Read() Then
                    CO = reader("CoName")
                    OL = reader("olname")
                End If
                reader.Close()
                ' The amount, kot and bill number are read before the deletes, because the rows
                ' are gone afterwards. The log's gno is the bill code only for type 2 and 0
                ' otherwise.
                SQL = "declare @bno numeric declare @kot numeric declare @amt money set @bno=0 set @kot=0 select @kot=max(kot),@amt=sum((qty*rate)+tax),@bno=max(bno) from currentkot where pend_code=@pcode and pend_type=@ptype" _
                & " delete from kithist1 where bno in (select bno from  currentkot where pend_code=@pcode and pend_type=@ptype) Delete from currentkot where pend_code=@pcode and pend_type=@ptype" _
                & " declare @usernm varchar(50) select @usernm=usernm from comuser where computer=@computer" _
                & " insert into acclog (usernm,narration,txntype,gno) values (@usernm,'Finalised KOT Deleted - Company: ' + @co + ' Outlet:' + @ol + ' " & a & " ' + @pcode" _
                & " + ' For Amount ' +  convert(varchar(20),@amt) ,3," & IIf(KType = 2, "@pcode", "0") & ")"
                cmd.Parameters.AddWithValue("@computer", ThisComputerName)
                cmd.Parameters.AddWithValue("@co", Trim(CO))
                cmd.Parameters.AddWithValue("@ol", Trim(OL))
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                updateGrid1()
            End If
            cn.Close()
        End Using

    End Sub

    Private Sub Btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_GLOpen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prints each bill number of the selected entry. Each print gets the running total of the
    ''' earlier bills' amounts; for example, bills of 300 and 200 print with 0 and then 300.
    ''' </summary>
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        If IsNothing(DGV1.CurrentRow) Then
            Exit Sub
        End If
        If Not PWCheck1(851, 0, 0, 0) Then
            MsgBox("You are not permitted to use this option'")
            Exit Sub
        End If
        Dim dsx As New DataSet
        Dim Total As Decimal = 0

        Dim Amount As Decimal
        Amount = 0.0
        Dim RowZ, RowX As DataRow

        SQL = " select distinct bno from currentkot where pend_code='" & Grid1.CurrentRow.Cells("pend_Code").Value & "' and pend_type=" & Grid1.CurrentRow.Cells("pend_type").Value
        ExecuteSQLDs(dsx, SQL, "1", 10000000, 0, "org")
        Dim bnox As Integer
        For I As Integer = 0 To dsx.Tables("1").Rows.Count - 1
            ' The bill number is converted through Str before CInt.
            bnox = CInt(Str(dsx.Tables("1").Rows(I)("bno")))
            RowZ = GetDR("select sum((qty*rate)+tax-damt+st1+cess1+sc1+cess21) amt,max(roamt) roamt,sum(scamt) scamt" _
                         & " ,max(servicetax) servicetax,max(cess) cess from currentkot where bno = " & bnox, 0, 1000000)
            RowX = GetDR("select ppcouponamt ppc,packingchgs from kithist1 where bno=" & bnox, 0, 1000000)
            ' Amount = item lines (without scamt) + round-off + scamt - prepaid coupon + packing
            ' charges. Missing coupon or packing values count as 0.
            Amount = RowZ("amt") + RowZ("roamt") + RowZ("scamt") - GiveNull(RowX("ppc"), 0, 0) + GiveNull(RowX("packingchgs"), 0, 0)
            ' The fourth argument is 1 when CheckBox1 is ticked and 0 otherwise.
            PrintKit(bnox, 0, Total, IIf(CheckBox1.Checked, 1, 0), 1)
            Total = Amount + Total
        Next I
    End Sub
    Private Sub PrintThisKToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintThisKToolStripMenuItem.Click
        If DGV1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' Prints the KOT that the current item row belongs to, using its kotconstant value.
        PrintKOT(DGV1.CurrentRow.Cells("KOTconstant").Value)
    End Sub

    Private Sub DeleteThisItemToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteThisItemToolStripMenuItem.Click
        If DGV1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        If Not PWCheck(248, 0, 0, "None", 0) Then
            Exit Sub
        End If
        DeleteItem()
    End Sub
    ''' <summary>
    ''' Moves the current item to currentkotdeleted and removes it from currentkot in one batch,
    ''' then logs and refreshes.
    ''' </summary>
    Sub DeleteItem()
        Dim PCODE As String = Grid1.CurrentRow.Cells("pend_Code").Value
        If MsgBox("A r e    y o u    s u r e", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete the selected Item from pend_Code " & PCODE) _
        <> MsgBoxResult.Yes Then Exit Sub
        SQL = "insert into currentkotdeleted select * from currentkot where kotctrlno=@kotctrlno" _
        & " Delete from currentkot where kotctrlno=@kotctrlno"
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim cmd1 As New SqlCommand(SQL, CN)
            cmd1.Parameters.AddWithValue("@kotctrlno", DGV1.CurrentRow.Cells("kotctrlno").Value)
            cmd1.ExecuteNonQuery()
            CN.Close()
        End Using
        ' The log reads the item's name and quantity from DGV1 before UpDtDGV1 reloads it, so it
        ' still shows the deleted row.
        ACCLOG("Item Deleted AFTER Billing - Item : " & DGV1.CurrentRow.Cells("name").Value & " QTY : " & DGV1.CurrentRow.Cells("qty").Value, 507, 0)
        UpDtDGV1()
        MsgBox("~~~~~~D o n e~~~~~~")
    End Sub
    Private Sub EditThisItemToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditThisItemToolStripMenuItem.Click
        If DGV1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        If Not PWCheck(258, 0, 0, "None", 0) Then
            Exit Sub
        End If
        EditItem()
    End Sub
    ''' <summary>
    ''' Hands the item to Frm_EditKOTItem through the globals G_KOTEditor (set to 2) and
    ''' G_KOTCtrlNo. Any exception is ignored.
    ''' </summary>
    Sub EditItem()
        Try
            G_KOTEditor = 2
            G_KOTCtrlNo = DGV1.CurrentRow.Cells("kotctrlno").Value
            Frm_EditKOTItem.ShowDialog()
        Catch EX As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Plus keys add one to the current item's quantity. Minus keys take one away and delete the
    ''' row once it reaches 0. For example, qty 1 in a bill of 3 rows becomes 0 and the row is
    ''' removed.
    ''' </summary>
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        Dim RowZ As DataRow
        If e.KeyCode = Keys.Oemplus Or e.KeyCode = Keys.Add Then
            G_KOTCtrlNo = DGV1.CurrentRow.Cells("kotctrlno").Value
            ExecuteSQL("update currentkot set qty=qty+1 where kotctrlno=" & G_KOTCtrlNo, 0, 999999999, "org")
        ElseIf e.KeyCode = Keys.OemMinus Or e.KeyCode = Keys.Subtract Then
            G_KOTCtrlNo = DGV1.CurrentRow.Cells("kotctrlno").Value
            ' A quantity of 1 may not drop when the row is the only one with its pend_type and
            ' pend_code; the whole bill has to be deleted instead.
            If DGV1.CurrentRow.Cells("qty").Value = 1 Then
                RowZ = GetDR("select count(*) cnt from currentkot where pend_type=(select pend_type from currentkot where kotctrlno=" & G_KOTCtrlNo & ")" _
                             & " and pend_code=(select pend_code from currentkot where kotctrlno=" & G_KOTCtrlNo & ")", 0, 1000000)
                If RowZ("cnt") = 1 Then
                    MsgBox("You can not reduce the Quantity below 1 when the Bill contains only one item" & vbCr & "Instead try deleting the entire bill", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            ExecuteSQL("update currentkot set qty=qty-1 where kotctrlno=" & G_KOTCtrlNo & " if exists (select * from currentkot" _
            & " where kotctrlno=" & G_KOTCtrlNo & " and qty=0) delete from currentkot where kotctrlno=" & G_KOTCtrlNo, 0, 999999999, "org")
        End If
        ' Runs after every key press, not only plus and minus.
        UpDtDGV1()
    End Sub

    Private Sub TbnUmber1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbnUmber1.TextChanged
        ' Visible only when the text parses to a number above zero: "250" shows it, while "0", ""
        ' or "abc" hide it.
        KitPayment1.Visible = Val(TbnUmber1.Text) > 0
    End Sub

    Private Sub Btn_New_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_New.Click
        Frm_GLOpen1.ShowDialog()
    End Sub

    Private Sub Btn_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Refresh.Click
        updtGLAcs()
    End Sub

    Private Sub GLACCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GLACCombo.SelectedIndexChanged
        ' GenerateBill sends this GSTIN box for GL-account settlements.
        DRV = GLACCombo.SelectedItem
        TBGSTINGLAC.Text = DRV.Item("gstin")
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub RoomCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RoomCombo.SelectedIndexChanged
        ' Fills the room GSTIN, guest name and client company from the selected room row.
        ' GenerateBill uses the GSTIN box and the row's rno and gno.
        DRV = RoomCombo.SelectedItem
        TBGSTINRoom.Text = DRV.Item("gstin")
        Label6.Text = DRV.Item("name")
        LabelCo.Text = GetClientCo(DRV.Item("gno"))
    End Sub

End Class
