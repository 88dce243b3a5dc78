' Runs a screen for pending KOTs: loading fills the room, company, GL-account and party lists, and
' SetCombo then picks the company and financial year and drives UpdateGrid1. Grid1 lists unbilled
' currentkot rows (bno=0), grouped by pending code, for the chosen service type, where pend_type
' is the combo index plus one (1 table, 2 room, 3 door delivery). Selecting a Grid1 row fills
' Grid2 with its items, and fills Grid3 with its outlets, their discounts and the packing charge.
' The delete buttons copy a whole order or a single item into currentkotdeleted before removing
' it, and then log the deletion. Methods hand results to each other through shared fields such as
' DS, SQL, m_Company, M_FY, m_ol and Table_No, so each refresh overwrites tables that other
' methods read.
Option Compare Text
Imports System.Math
Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo

Imports JalroDex.JalroDex
Imports PowerReports

Imports RestSharp
Imports RestSharp.Newtonsoft.Json

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class Frm_KOT_Final
    Inherits System.Windows.Forms.Form


    Private Sub Frm_KOT_Final_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RTBClient.Location = New Point(225, 48)
        RTBClient.Size = New Size(521, 386)
        RTBClient.Visible = False

        GroupBox1.Location = New Point(237, 172)
        GroupBox1.Size = New Size(767, 333)
        Btn_New.Enabled = PWCheck1(846, 0, 0, 0)


        ' Prepares PPC slots 1 to 9, which match the 1-based PPCCaller index that Grid3_CellClick
        ' sets for each outlet row.
        For IX = 1 To 9
            ReDim PPC(IX)(1)
            ReDim PPC(IX)(0)(5)
        Next


        ' The room list is loaded into two separate tables so the two combos get separate currency
        ' managers. Bound to one table, picking a room in one combo would move the other.
        ExecuteSQLDs(DS, "select rno,gno from room where  gno <> 0 order by rno ", "r1", 10000000, 0, "org")
        ExecuteSQLDs(DS, "select rno,gno from room where  gno <> 0 order by rno ", "r2", 10000000, 0, "org")

        With CBFromRoom
            .DataSource = DS.Tables("r1")
            .DisplayMember = "rno"
            .ValueMember = "gno"
        End With
        With CBToROOM
            .DataSource = DS.Tables("r2")
            .DisplayMember = "rno"
            .ValueMember = "gno"
        End With

        updateCrCards(CrCardType)

        ' Slot 1 is redimensioned again here with a sixth index, replacing the shape the loop gave
        ' it.
        ReDim PPC(1)(0)
        ReDim PPC(1)(0)(6)
        SQL = "SELECT * FROM COmpany wHERE company IN "
        ' Limits companies to those owning an outlet that is mapped to this computer's name in
        ' COMPUTEROL.
        SQL1 = " (select cocode from co_rest_ol1 where ocode in (SELECT OUTLET FROM COMPUTEROL WHERE COMPUTER = '" & ThisComputerName & "'))"

        ExecuteSQLDs(DS, SQL & SQL1, "co", 10000000, 0, "org")

        ComboBoxCo.DataSource = DS.Tables("co")
        ComboBoxCo.DisplayMember = "name"
        ComboBoxCo.ValueMember = "company"

        SetIndex(ComboBoxCo, 0)
        m_Company = ComboBoxCo.SelectedValue


        ' With no company selected, the room, GL, party and grid setup below is skipped entirely,
        ' and started stays False.
        If m_Company = 0 Then Exit Sub

        SQL = "select guest.gstin,room.rnoa,room.rno,room.gno,guest.name,guest.foodplan food,gfoodplan.description foodplan from room join guest on room.gno=guest.gno join gfoodplan on guest.foodplan=gfoodplan.plantype where room.gno <> 0 order by room.rno"
        ' The room_guest table is filled from Room_guest1. The SQL text built just above is not
        ' what runs here.
        ExecuteSQLDs(DS, Room_guest1, "room_guest", 10000000, 0, "org")


        RoomCombo.DataSource = DS.Tables("ROOM_GUEST")
        RoomCombo.DisplayMember = "rnoa"
        RoomCombo.ValueMember = "name"
        If RoomCombo.Items.Count > 0 Then RoomCombo.SelectedIndex = 0

        ComboServiceType.SelectedIndex = 0
        updtGLAcs()
        UpDtFree()

        ' started is set only now, so index changes raised by the data bindings above do not reach
        ' SetCombo. Changes made from here on reload everything.
        started = True
        SetCombo()
        ' Restores the company index saved in catalog slot 1. An index beyond the list is ignored.
        ' Setting SelectedIndex raises ComboBoxCo_SelectedIndexChanged, which saves the index and
        ' calls SetCombo again.
        Dim CIX As Integer = GetCatelog(Me, 1, 0)

        If CIX <= ComboBoxCo.Items.Count - 1 Then
            ComboBoxCo.SelectedIndex = GetCatelog(Me, 1, 0)
        End If


    End Sub

    Sub UpDtFree()
        ' Party names are upper-cased in SQL, so both the list and its name ordering use the
        ' upper-case form.
        ExecuteSQLDs(DS, "select code,name=upper(name) from comparty order by name", "free", 10000000, 0, "org")
        ComParty.DataSource = DS.Tables("free")
        ComParty.DisplayMember = "name"
        ComParty.ValueMember = "code"
    End Sub

    Public Sub updtGLAcs()
        ' With no financial year resolved, neither the GL list nor KitPayment1 is refreshed.
        If M_FY = 0 Then Exit Sub
        Cursor = Cursors.WaitCursor

        SQL = "Select cgp_actno,cgp_Desc,gstin from glprimld where fy=" & M_FY & " order by cgp_Desc "
        ExecuteSQLDs(DS, SQL, "GLACS", 10000000, 0, "org")
        GLACCombo.DataSource = DS.Tables("GLACS")
        GLACCombo.DisplayMember = "cgp_desc"
        GLACCombo.ValueMember = "cgp_actno"
        GLACCombo.SelectedIndex = 0

        With KitPayment1

            .Button1.Enabled = PWCheck1(846, 0, 0, 0)

            ' Removes the TPRS and TPCRCD pages from the payment control's tabs whenever they are
            ' present, so those payment modes cannot be chosen on this screen.
            If .TabControl1.Contains(.TPRS) = True Then .TabControl1.TabPages.Remove(.TPRS)
            If .TabControl1.Contains(.TPCRCD) = True Then .TabControl1.TabPages.Remove(.TPCRCD)

            .CNSTRKP = CnString
            .mFY = M_FY
            ' Getdata runs after CNSTRKP and mFY are set, so it reads with the current connection
            ' and year.
            .Getdata()
        End With
        Cursor = Cursors.Default
    End Sub

    Public Sub UpdateGrid1()

        ' Grid2 is unbound first so it does not keep showing items of the previous selection while
        ' Grid1 reloads.
        Grid2.DataSource = Nothing


        ' Amount comes from dbo.spkblnewfunction for each pending code. The customer text is the
        ' door-delivery name for type 3, "rno-name" from the room-guest source for type 2, and a
        ' blank otherwise.
        SQL = "select Pend_code, dbo.spkblnewfunction(min(outlet),min(pend_type),min(pend_code),0) as Amount,case when min(pend_type)=3 then (select name from doorcust where ctrlno=pend_code) when min(pend_type)=2 then (select ltrim(rtrim(str(rno)))+ '-' + name from " & ROOM_GUEST & "  where gno=pend_code) else ' ' end as [DDLY Customer], pend_type  from currentkot where outlet in (select ocode from co_rest_ol1 where cocode=" & m_Company & ") and bno=0 and pend_type=" & ComboServiceType.SelectedIndex + 1 & " group by pend_type,pend_code order by pend_code"
        ExecuteSQLDs(DS, SQL, "grid1", 10000000, 0, "org")
        Grid1.DataSource = DS.Tables("grid1")

        ' The header and alignment below treat index 1 as the pending code and index 2 as the
        ' amount. These indices therefore rely on one grid column standing before the query's
        ' columns.
        Grid1.Columns(0).Width = 70
        Grid1.Columns(1).Width = 70
        Grid1.Columns(2).Width = 80
        Grid1.Columns(3).Width = 150


        Grid1.Columns("pend_type").Visible = False


        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Only the header is relabelled per service type. The column always holds pend_code.
        Select Case ComboServiceType.SelectedIndex
            Case 0
                Grid1.Columns(1).HeaderText = "Table No"
            Case 1
                Grid1.Columns(1).HeaderText = "Room No"
            Case 2
                Grid1.Columns(1).HeaderText = "DDly Guest No"
        End Select

        ActiveControl = TBTableNo
        TBTableNo.Focus()
        ' Grid2 and the table list are refreshed for whatever row Grid1 makes current after
        ' rebinding.
        UpDateGrid2()
        FillTables()


    End Sub

    Sub UpDateGrid2()
        Dim KeepPosition As Integer
        Dim OldRowIndex As Integer
        Dim OldFirstRowIndex As Integer
        Dim DR_tax As DataRow

        ' UpDateGrid3 is also skipped when Grid1 has no row, so Grid3 keeps its old outlets.
        If Grid1.CurrentRow Is Nothing Then Exit Sub

        UpDateGrid3()
        KeepPosition = 0
        ' Records the selected Grid2 row and the top visible row, so that a rebind after a +/-
        ' click or a deletion can scroll back to the same place.
        If IsNothing(Grid2.CurrentRow) = False Then
            KeepPosition = 1
            OldRowIndex = Grid2.CurrentRow.Index
            OldFirstRowIndex = Grid2.FirstDisplayedScrollingRowIndex
        End If

        ' Only the pend_type value is concatenated into the query. The pending code goes in as the
        ' @pendcode parameter through FillPendTable.
        SQL = "select KOT,Name,Qty,CAST(qty*rate AS decimal(14,2)) as [Amount],cast(Tax as decimal(12,2)) as Tax,kotctrlno,'+' AS '+','-' AS '-',kotconstant from currentkot_V11 where pend_code = @pendcode and pend_type = " & ComboServiceType.SelectedIndex + 1 & " ORDER BY KOT"

        FillPendTable("grid2", SQL, Grid1.CurrentRow.Cells("pend_code").Value)

        Grid2.DataSource = DS.Tables("grid2")

        Grid2.Width = 500


        ' As in Grid1, the widths fit the query's columns shifted by one index: 1 KOT, 2 Name, 3
        ' Qty, 4 Amount, 5 Tax, 6 kotctrlno (hidden), and 7 and 8 the + and - markers.
        Grid2.Columns(1).Width = 60
        Grid2.Columns(2).Width = 160
        Grid2.Columns(3).Width = 50
        Grid2.Columns(4).Width = 70
        Grid2.Columns(5).Width = 70

        Grid2.Columns(6).Visible = False

        Grid2.Columns(7).Width = 20
        Grid2.Columns(8).Width = 20

        Grid2.Columns("kotconstant").Visible = False

        Grid2.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid2.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        If KeepPosition = 1 Then 'Post Click SYC

            ' The old position is restored only while it still exists. If rows 0 to 9 were shown
            ' from row 4 and the reload returns 3 rows, neither the scroll nor the current cell is
            ' restored.
            If OldFirstRowIndex < Grid2.Rows.Count Then
                Grid2.FirstDisplayedScrollingRowIndex = OldFirstRowIndex
                If OldRowIndex < Grid2.Rows.Count Then Grid2.CurrentCell = Grid2(If(Grid2.FirstDisplayedCell Is Nothing, 0, Grid2.FirstDisplayedCell.ColumnIndex), OldRowIndex)
            End If
        End If
        If ComboServiceType.SelectedIndex = 2 Then 'For updating Door delivery GSTIN
            ' For door delivery, the GSTIN box is filled from the customer's doorcust row, keyed
            ' by the same pending code.
            DR_tax = GetPendRow("select * from doorcust where ctrlno=@pendcode", Grid1.CurrentRow.Cells("pend_code").Value)
            TBGSTIN.Text = DR_tax("gstin").ToString()
        End If
    End Sub

    Sub UpDateGrid3()
        Dim DRX As DataRow
        Dim DRXN As DataRow
        Dim DRH As DataRow
        Dim DRP As DataRow

        Dim IX As Integer
        If IsNothing(Grid1.CurrentRow) = True Then Exit Sub

        Grid3.DataSource = Nothing
        ' Lists only outlets that both hold pending KOTs for this code and belong to the current
        ' company.
        SQL = "select Code,Name from outlet where code in (select outlet from currentkot where pend_code=@pendcode and pend_type=" & ComboServiceType.SelectedIndex + 1 & " and outlet in (select ocode from co_rest_ol1 where cocode=" & m_Company & "))"
        FillPendTable("ol", SQL, Grid1.CurrentRow.Cells("pend_code").Value)

        ' Grid3 rows are rebuilt by hand, one per outlet, rather than bound, so the discount and
        ' coupon columns stay editable.
        Grid3.Rows.Clear()
        For IX = 0 To DS.Tables("ol").Rows.Count - 1
            DRX = DS.Tables("ol").Rows(IX)
            ' m_ol ends the loop holding the last outlet's code, and the packing charge after the
            ' loop uses that outlet. With no outlets it keeps its earlier value.
            m_ol = DRX("code")
            Grid3.Rows.Add(1)
            Grid3.CurrentCell = Grid3(1, Grid3.Rows.Count - 1)
            Grid3.CurrentRow.Cells("code").Value = DRX("code")
            Grid3.CurrentRow.Cells("outletname").Value = DRX("name")


            ' A happy-hour row applies when today falls between sdt and edt by day count, and the
            ' minutes since midnight fall between stime and etime. For example, 14:30 gives 870,
            ' which lies inside 12:00 to 15:00 (720 to 900).
            DRH = GetDR("select * from happyhours where outlet=" & DRX("code") & " and datediff(d,'1 jan 2000',getdate()) between datediff(d,'1 jan 2000',sdt) and datediff(d,'1 jan 2000',edt) and datediff(n,'" & Format(Now, "dd MMM yyyy") & "','" & Format(Now, "dd MMM yyyy HH:mm") & "') between datediff(n,'1/1/2000','1 jan 2000 ' + stime) and  datediff(n,'1 jan 2000','1 jan 2000 ' + etime)", 0, 1000000)

            If IsNothing(DRH) = False Then
                Grid3.CurrentRow.Cells("discount").Value = DRH("drate")
            Else
                Dim DRC As DataRow
                If Grid1.CurrentRow.Cells("pend_type").Value = 2 Then 'Room
                    DRXN = GetPendRow("select  * from guest where gno=@pendcode", Grid1.CurrentRow.Cells("pend_code").Value)
                    ' Only room orders (pend_type 2) whose guest has a non-zero company get that
                    ' company's discount for this outlet. A FoodDiscount of zero leaves the
                    ' discount cell untouched and shows no message.
                    If GiveNull(DRXN("company"), 0, 0) <> 0 Then
                        DRC = GetDR("select * from gcompanyfooddiscount where comno=" & DRXN("company") & " and outlet=" & DRX("code"), 0, 1000000)
                        If IsNothing(DRC) = False Then
                            If DRC("FoodDiscount") <> 0 Then
                                Dim DRCm As DataRow
                                DRCm = GetDR("select * from gcompany where comno=" & DRXN("company"), 0, 1000000)
                                MsgBox("The company " & DRCm("name").ToString.Trim & " default discount is going to be applied on this bill")
                                Grid3.CurrentRow.Cells("discount").Value = DRC("fooddiscount")
                            End If
                        End If
                    End If
                End If
            End If
        Next IX
        DRP = GetDR("select  * from outlet where code=" & m_ol, 0, 1000000)
        ' Packing-charge name and default amount are looked up for today against the outlet's
        ' sttableno.
        LabelPkgChgsName.Text = GetPkgChgsName(Format(Now, "dd MMM yyyy"), DRP("sttableno"), "sttabler")
        TBPackingChgs.Text = GetPkgChgsDefaultAmt(Format(Now, "dd MMM yyyy"), DRP("sttableno"), "sttabler")
    End Sub

    Sub SetCombo()
        If ComboBoxCo.SelectedIndex < 0 Then SetIndex(ComboBoxCo, 0)

        m_Company = ComboBoxCo.SelectedValue
        ' The financial year is resolved for today's date. A result of 0 makes updtGLAcs return
        ' without refreshing.
        M_FY = GetFY(m_Company, Today, "")

        updtGLAcs()
        UpdateGrid1()
        With KitPayment1

            .CNSTRKP = CnString

            .mFY = M_FY


            .Getdata()
            ' KitPayment1 gets the GL form only when permission check 846 passes. The same check
            ' enables Btn_New on load.
            If PWCheck1(846, 0, 0, 0) = True Then
                .GLForm = Frm_GLOpen1
            Else
                .GLForm = Nothing
            End If

            ' Hands the packing-charge box and the generate button to KitPayment1, which is given
            ' references to these controls.
            .OBJ = TBPackingChgs
            .BTN = ButtonGenerate

        End With

    End Sub

    Private Sub ComboBoxCo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCo.SelectedIndexChanged

        ' Skips the events raised while the form loads and binds, before started is set.
        If Started = False Then Exit Sub
        ' Saves the chosen index so the next load can restore it through GetCatelog.
        SetCatelog(Me, 1, ComboBoxCo.SelectedIndex, "NIL")

        SetCombo()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click

        UpdateGrid1()

    End Sub
    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub ComboServiceType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboServiceType.SelectedIndexChanged
        UpdateGrid1()

    End Sub

    Private Sub ButtonDeleteKOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteKOT.Click

        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        Table_No = Grid1.CurrentRow.Cells("pend_code").Value

        Dim OL As Integer
        Dim PT As Integer
        Dim IX As Integer

        PT = ComboServiceType.SelectedIndex + 1
        ' Collects every outlet that holds lines for this pending code. Permission 231 must pass
        ' for each one, and a single failure cancels the whole delete.
        FillPendTable("table", "select distinct outlet  from currentkot where pend_type=" & PT & " and pend_code=@pendcode", Table_No)

        For IX = 0 To DS.Tables("table").Rows.Count - 1
            OL = DS.Tables("table").Rows(IX)("outlet")
            If PWCheck(231, OL, 1, "None", 0) = False Then Exit Sub
        Next IX


        ' The confirmation is asked only after the permission checks, and any answer but Yes
        ' leaves all data as it was.
        If MsgBox("A r e   y o u   s u r e", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete the Table No " & Table_No) <> MsgBoxResult.Yes Then Return

        Dim servicename As String

        servicename = ""
        Select Case ComboServiceType.SelectedIndex
            Case "0"
                servicename = "Table No."
            Case "1"
                servicename = "Sys. No."
            Case "2"
                servicename = "Door Dly Cust. No."
        End Select

        ' One batch does the work. It totals qty*rate+tax for the order, copies the lines to
        ' currentkotdeleted, deletes them, and writes an acclog entry of type 504 that ends with
        ' that total.
        SQL = "declare @kot numeric declare @amt money  set @kot=0 select @kot=max(kot),@amt=sum((isnull(qty,0)*isnull(rate,0))+isnull(tax,0)) from currentkot where pend_code=@pendcode and Pend_type=" & PT & " insert into currentkotdeleted (kotctrlno,OUTLET,KOT,CODE,QTY,RATE,STRATE,TAX,PEND_TYPE,PEND_CODE,BNO,BILLTIME,WAITER,DRATE,DAMT,SCRATE,SCAMT,ROAMT,ratetype,sno,nett,txndt,preference,servicetax,cess,ppcouponamt,st1,cess1,sc1,sqno,cess2,cess21,packingchgs,kotconstant,GSTIN)"
        ' Example: lines of 2×50 with tax 5 and 1×100 with tax 10 make @amt 215, so the narration
        ' ends "For Amount 215.00".
        SQL = SQL & " select kotctrlno,OUTLET,KOT,CODE,QTY,RATE,STRATE,TAX,PEND_TYPE,PEND_CODE,BNO,BILLTIME,WAITER,DRATE,DAMT,SCRATE,SCAMT,ROAMT,ratetype,sno,nett,txndt,preference,servicetax,cess,ppcouponamt,st1,cess1,sc1,sqno,cess2,cess21,packingchgs,kotconstant,GSTIN from currentkot where  pend_code=@pendcode and Pend_type=" & PT & " Delete from currentkot where pend_code=@pendcode and pend_type=" & PT & " declare @usernm varchar(50) select @usernm=usernm from comuser where [host_id]=host_id() insert into acclog (usernm,narration,txntype,gno) values (@usernm,@narration +  convert(varchar(20),isnull(@amt,0)) ,504,@gno)"

        Using CnX As New SqlConnection(CnString)
            CnX.Open()
            Dim QuerySQL As New SqlCommand(SQL, CnX)
            QuerySQL.Parameters.AddWithValue("@pendcode", Table_No)
            QuerySQL.Parameters.AddWithValue("@narration", "Pending KOT Deleted - Company: " & Trim(ComboBoxCo.Text) & " Outlet:" & Trim(ComboServiceType.Text) & servicename & " " & Table_No & " For Amount ")
            ' gno is logged only for room service; other service types log 0.
            QuerySQL.Parameters.AddWithValue("@gno", IIf(ComboServiceType.Text = "Room Service", Table_No, 0))
            QuerySQL.ExecuteNonQuery()
            CnX.Close()
        End Using

        UpdateGrid1()
        MsgBox("~~~~~~D o n e~~~~~~")
    End Sub
    Private Sub ButtonDeleteItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteItems.Click
        If Grid2.CurrentRow Is Nothing Then Exit Sub
        G_KOTCtrlNO = Grid2.CurrentRow.Cells("kotctrlno").Value
        ' The outlet is read from the stored KOT line, so permission 231 is checked against the
        ' outlet that owns the item.
        DR = GetDR("select * from currentkot where kotctrlno=" & G_KOTCtrlNO, 0, 1000000)
        Dim OL As Integer
        OL = DR("outlet")
        If PWCheck(231, OL, 1, "None", 0) = False Then Exit Sub

        DeleteItem()

    End Sub

    Public Sub DeleteItem()

        ' Table_No is taken from the Grid1 row and serves only the confirmation caption and the
        ' shared field.
        Table_No = Grid1.CurrentRow.Cells("pend_code").Value

        If MsgBox("A r e    y o u    s u r e", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete the selected Item from Table No " & Table_No) <> MsgBoxResult.Yes Then Return


        ' The line is copied to currentkotdeleted before it is deleted, both in one command,
        ' matched by kotctrlno.
        SQL = "insert into currentkotdeleted (kotctrlno,OUTLET,KOT,CODE,QTY,RATE,STRATE,TAX,PEND_TYPE,PEND_CODE,BNO,BILLTIME,WAITER,DRATE,DAMT,SCRATE,SCAMT,ROAMT,ratetype,sno,nett,txndt,preference,servicetax,cess,ppcouponamt,st1,cess1,sc1,sqno,cess2,cess21,packingchgs,kotconstant,GSTIN)"
        SQL = SQL & " select kotctrlno,OUTLET,KOT,CODE,QTY,RATE,STRATE,TAX,PEND_TYPE,PEND_CODE,BNO,BILLTIME,WAITER,DRATE,DAMT,SCRATE,SCAMT,ROAMT,ratetype,sno,nett,txndt,preference,servicetax,cess,ppcouponamt,st1,cess1,sc1,sqno,cess2,cess21,packingchgs,kotconstant,GSTIN from currentkot where kotctrlno=@kotctrlno Delete from currentkot where kotctrlno=@kotctrlno"

        Using CnX As New SqlConnection(CnString)
            CnX.Open()
            Dim QuerySQL As New SqlCommand(SQL, CnX)
            QuerySQL.Parameters.AddWithValue("@kotctrlno", Grid2.CurrentRow.Cells("kotctrlno").Value)
            QuerySQL.ExecuteNonQuery()
            CnX.Close()
        End Using
        ' The name and quantity are read from Grid2 before UpDateGrid2 reloads it, while the grid
        ' still shows the deleted line.
        ACCLOG("Item Deleted Before Billing - Item : " & Grid2.CurrentRow.Cells("name").Value & " QTY : " & Grid2.CurrentRow.Cells("qty").Value, 506, 0)

        UpDateGrid2()
        MsgBox("~~~~~~D o n e~~~~~~")
    End Sub
    Private Sub TbNumberSurName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBTableNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim ix As Integer
            ' Ticks the Check cell of every Grid1 row whose pending code matches the typed number,
            ' so duplicates are all ticked. Text comparison follows Option Compare Text.
            For ix = 0 To Grid1.Rows.Count - 1
                If Grid1.Rows(ix).Cells("pend_code").Value = TBTableNo.Text Then
                    Grid1.Rows(ix).Cells("Check").Value = True
                End If
            Next
            ' Outlets are reloaded for Grid1's current row. Ticking a row does not make it
            ' current.
            UpDateGrid3()
            ' Only errors in selecting the first outlet row are skipped. Grid3 may have no row 0 to select.
            On Error Resume Next
            Grid3.CurrentCell = Grid3(1, 0)
            Grid3.Focus()

        ElseIf e.KeyCode = Keys.Escape Then
            Grid1.Focus()
        End If
    End Sub

    Private Sub Grid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEnter
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        UpDateGrid3()
    End Sub

    Private Sub Grid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid1.Click
        UpDateGrid2()

    End Sub

    Private Sub Grid1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid1.Enter
    End Sub

    Private Sub Grid1_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.RowEnter

    End Sub


    Private Sub Grid3_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid3.CellClick

        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        ' Only clicks on the addcoupon column open the coupon dialog. Header clicks (row -1) are
        ' ignored.
        If e.ColumnIndex <> Grid3.Columns("addcoupon").Index Then Exit Sub

        ' Coupon slots are 1-based, so outlet row 0 uses slot 1 of PPCBillAmt and PPC.
        PPCCaller = e.RowIndex + 1

        Dim DRA As DataRow
        Dim PT As Integer
        Dim PC As String
        PC = Grid1.CurrentRow.Cells("pend_code").Value
        PT = ComboServiceType.SelectedIndex + 1
        ' The bill amount passed to the coupon dialog is qty*rate for this outlet and pending
        ' code, without tax.
        DRA = GetPendRow("select sum(qty*rate) amt from currentkot where outlet=" & Grid3.CurrentRow.Cells("code").Value & " and pend_type=" & PT & " and pend_code=@pendcode", PC)
        PPCBillAmt(PPCCaller) = DRA("amt")
        Frm_Coupon.ShowDialog()

    End Sub

    Private Sub Grid3_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid3.EditingControlShowing
        Dim TB As JalroDex.TBNUmber

        ' Column 1, the cell focused when outlets load, gets a numeric-only editor limited to 2
        ' decimal places.
        If Grid3.CurrentCell.ColumnIndex = 1 Then
            TB = e.Control
            TB.NumOnly = JalroDex.TBNUmber.Numonly1.NumOnly
            TB.DecLen = 2
        End If
    End Sub
    Private Sub Grid3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid3.KeyDown
        If IsNothing(Grid3.CurrentRow) Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            ' Enter keeps editing in column 1 of the outlet rows. On the last row it moves on to
            ' the pax box.
            If Grid3.CurrentRow.Index < Grid3.Rows.Count - 1 Then
                Grid3.CurrentCell = Grid3(1, Grid3.CurrentRow.Index)
            Else
                TBPax.Focus()
            End If
        End If
    End Sub

    Private Sub FillPendTable(ByVal TableName As String, ByVal CommandText As String, ByVal PendCode As Object)
        ' The old table is dropped because Fill appends to an existing table. Without this, every
        ' refresh would add the new rows to the old ones.
        If DS.Tables.Contains(TableName) Then DS.Tables.Remove(TableName)
        Using CnX As New SqlConnection(CnString)
            Using Cmd As New SqlCommand(CommandText, CnX)
                ' Every query passed in refers to @pendcode, and the parameter's SQL type is
                ' inferred from the value's runtime type.
                Cmd.Parameters.AddWithValue("@pendcode", PendCode)
                Using DA As New SqlDataAdapter(Cmd)
                    ' Fill opens and closes the connection on its own, so no explicit Open is
                    ' needed.
                    DA.Fill(DS, TableName)
                End Using
            End Using
        End Using
    End Sub

    Private Function GetPendRow(ByVal CommandText As String, ByVal PendCode As Object) As DataRow
        Dim DT As New DataTable
        Using CnX As New SqlConnection(CnString)
            Using Cmd As New SqlCommand(CommandText, CnX)
                Cmd.Parameters.AddWithValue("@pendcode", PendCode)
                Using DA As New SqlDataAdapter(Cmd)
                    DA.Fill(DT)
                End Using
            End Using
        End Using
        If DT.Rows.Count = 0 Then Return Nothing
        Return DT.Rows(0)
    End Function

End Class
