' Drives the payment side of a check-out. Each used row of GridMOP is a bill split, and its
' settings are held in the same row of Co_Array. PutArray copies the payment tab and the discount
' boxes into row Cur_ROW. Moving to another grid row saves the old row first, then loads the new
' one with ExecutingGet set, so the change handlers do not write back a half-loaded row.
' ButtonCheckOut validates the used rows, then in one transaction posts the splits, the guests'
' day lines and any room transfers, and closes the stays.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_FinalPayment

    Sub PutArray()
        ' The selected tab is the row's mode of payment: 1 card, 2 cheque, 3 GL account, 4 charge
        ' to another room, as the check-out validation reads it.
        Co_Array(Cur_ROW, 2) = TabControl1.SelectedIndex
        Select Case TabControl1.SelectedIndex
            Case 1
                Co_Array(Cur_ROW, 3) = CrCardHolder.Text.Trim
                Co_Array(Cur_ROW, 4) = CrCardNum.Text.Trim
                Co_Array(Cur_ROW, 5) = CrcardType.Text.Trim
            Case 2
                Co_Array(Cur_ROW, 3) = TbChqDrawer.Text.Trim
                Co_Array(Cur_ROW, 4) = TbChqNo.Text.Trim
                Co_Array(Cur_ROW, 5) = TbChqBank.Text.Trim
            Case 3
                Co_Array(Cur_ROW, 3) = TBGL.Text.Trim
                ' The account number is kept only when G_FinAccount is 1 and the list has a
                ' current row; otherwise column 4 is empty and the posted glactno is empty.
                Co_Array(Cur_ROW, 4) = IIf(G_FinAccount = 1 And Not IsNothing(PbList1.DRV), GiveNull(PbList1.DRV("cgp_actno"), "", 1), "")
            Case 4
                Co_Array(Cur_ROW, 3) = ComboBoxRno.Text.Trim
                ' Stores the combo's selected value; check-out refuses this mode while the value
                ' reads as 0.
                Co_Array(Cur_ROW, 4) = GiveNull(ComboBoxRno.SelectedValue, 0, 0)
        End Select
        ' Val gives 0 for an empty box, so an unused discount or food field adds nothing to the
        ' split's amount.
        Co_Array(Cur_ROW, 10) = Val(TBSplDiscount.Text)
        Co_Array(Cur_ROW, 11) = Val(TBEXFood.Text)
        Co_Array(Cur_ROW, 13) = TBSplDiscReason.Text.Trim
        Co_Array(Cur_ROW, 14) = TBSplDiscAuth.Text.Trim
        UPDTARRAY()
        ' After UPDTARRAY, the label shows column 2 of the current grid row as the final amount.
        LabelFinalAmt.Text = Givenothing(GridMOP(2, Cur_ROW).Value, "")
    End Sub

    Private Sub Fields_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged, CrcardType.SelectedIndexChanged, ComboBoxRno.SelectedIndexChanged, TBGL.TextChanged, TBGL.LostFocus, TBEXFood.TextChanged, TBSplDiscount.TextChanged, TBSplDiscReason.TextChanged, TBSplDiscAuth.TextChanged
        ' The other room's guest name is refreshed before the guard below, so it updates even
        ' while a row is being loaded.
        If sender Is ComboBoxRno And Not IsNothing(ComboBoxRno.SelectedItem) Then LabelOtherRoomGuest.Text = GiveNull(CType(ComboBoxRno.SelectedItem, DataRowView)("name"), "", 0).ToString.Trim
        ' Nothing is written back before the form is initialized or while GETARRAY fills the
        ' fields; otherwise a half-loaded row would overwrite the stored one.
        If Not Initialized Or ExecutingGet Then Exit Sub
        PutArray()
    End Sub

    Private Sub GridMOP_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridMOP.CellEnter, GridMOP.RowEnter
        If Not Initialized Or ExecutingGet Or e.RowIndex = Cur_ROW Then Exit Sub
        ' Rows whose first cell is blank are ignored.
        If Trim(Givenothing(GridMOP(0, e.RowIndex).Value, "").ToString) = "" Then Exit Sub
        ' The row being left is saved while Cur_ROW still points at it. Changing Cur_ROW first
        ' would write that row's fields into the new row.
        PutArray()
        Cur_ROW = e.RowIndex
        ' m_CO is the company of the newly entered split; printing passes it when RBAll is not
        ' checked.
        m_CO = Co_Array(Cur_ROW, 0)
        ExecutingGet = True
        GETARRAY()
        ExecutingGet = False
    End Sub

    Private Sub ButtonCheckOut_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCheckOut.GotFocus
        ButtonCheckOut.BackColor = Color.Yellow
    End Sub

    Private Sub ButtonCheckOut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCheckOut.LostFocus
        ButtonCheckOut.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub CrCardNum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardNum.KeyDown
        If e.KeyCode = Keys.Enter Then CrCardHolder.Focus()
    End Sub

    Private Sub CrCardHolder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardHolder.KeyDown
        If e.KeyCode = Keys.Enter Then CrcardType.Focus()
    End Sub

    ''' <summary>
    ''' Enter in the last field of each tab saves the row and jumps to the check-out button.
    ''' </summary>
    Private Sub CrcardType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrcardType.KeyDown, TbChqDrawer.KeyDown, TBGL.KeyDown, ComboBoxRno.KeyDown
        If e.KeyCode = Keys.Enter Then
            PutArray()
            ButtonCheckOut.Focus()
        End If
    End Sub

    Private Sub TbChqNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbChqNo.KeyDown
        If e.KeyCode = Keys.Enter Then TbChqBank.Focus()
    End Sub

    Private Sub TbChqBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbChqBank.KeyDown
        If e.KeyCode = Keys.Enter Then TbChqDrawer.Focus()
    End Sub

    Private Sub PbList1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles PbList1.Load
        PbList1.CNSTR = CnString
        ' Accounts are limited to the financial year that GetFY returns for the current date.
        PbList1.SQL = "select cgp_actno,cgp_desc from glprimld where fy=" & GetFY(1, Now) & " order by cgp_desc"
        PbList1.DPMember = "cgp_desc"
        PbList1.VALMember = "cgp_actno"
        PbList1.GetData()
    End Sub

    Private Sub PbList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PbList1.TextChanged1
        If Not IsNothing(PbList1.RefreshDRV) Then TBGL.Text = PbList1.DRV("cgp_desc").ToString.Trim
    End Sub

    Private Sub PbList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbList1.KeyDown1
        If e.KeyCode = Keys.Enter Then
            PbList1_TextChanged1(sender, EventArgs.Empty)
            ButtonCheckOut.Focus()
        End If
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        PbList1.GetData()
    End Sub

    Private Sub ButtonOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.Click
        Frm_GLOpen.ShowDialog()
        ' The list is reloaded after the account dialog, so a newly opened account can be picked.
        PbList1.GetData()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox2.Visible = False
        GridMOP.Select()
    End Sub

    Private Sub ButtonMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMemo.Click
        GSTSBILL_GNO = G_CO_GNo
        Frm_GuestMemo.ShowDialog()
    End Sub

    Private Sub ButtonWIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWIN.Click
        ' CryNo 0 marks a single-guest check-out throughout this file; otherwise the group's guest
        ' list m_GNOS and its rooms m_RNOs are used.
        VH.v1 = IIf(G_Cry.CryNo = 0, G_CO_GNo.ToString, m_GNOS)
        VH.v2 = TFile
        ' "0" requests every company when RBAll is checked; otherwise only the current split's
        ' company is printed.
        VH.v3 = IIf(RBAll.Checked, "0", m_CO.ToString)
        ' The value is Y only when the current row is the first grid row, the row that check-out
        ' posts with split Y.
        VH.v4 = IIf(Cur_ROW = 0, "Y", "N")
        VH.v5 = Format(CheckOutDate(), "dd MMM yyyy HH:mm")
        VH.v6 = IIf(G_Cry.CryNo = 0, LabelRno.Text, m_RNOs)
        VBBillPrintType = 1
        If CBPRoforma.Checked Then
            Frm_VBReportViewer.ShowDialog()
        Else
            CreatePF(VH.v1, VH.v2, VH.v3, VH.v4, VH.v5, VH.v6, 1)
        End If
    End Sub

    Function CheckOutDate() As Date
        ' The check-out date comes from whichever check-out form matches the mode, single or
        ' group.
        If G_Cry.CryNo = 0 Then Return Frm_Checkout.DateTimePicker1.Value
        Return Frm_GrpCheckOut.DateTimePicker1.Value
    End Function

    ''' <summary>
    ''' Posts the bill: one billhist1 row for each split in the grid, the day lines of every guest under
    ''' the first main bill, a room transfer as room dues of the other room's guest; then the guests are
    ''' marked checked out under one bill register number and their rooms are freed.
    ''' </summary>
    Private Sub ButtonCheckOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCheckOut.Click
        ' Executing blocks a second run. It is reset only when posting fails, since success closes
        ' the form.
        If Executing Then Exit Sub
        PutArray()
        ' All 20 rows are checked, but only rows flagged Y in column 8 are validated and later
        ' posted.
        For IJ As Integer = 0 To 19
            If Co_Array(IJ, 8) = "Y" Then
                Select Case Val(Co_Array(IJ, 2))
                    Case 1
                        ' Dashes are removed before the check, so a card number made only of
                        ' dashes counts as empty.
                        If Trim(Replace(Co_Array(IJ, 4), "-", "")) = "" Then MsgBox("Enter the Credit Card Number for " & Co_Array(IJ, 1)) : Exit Sub
                    Case 2
                        If Trim(Co_Array(IJ, 4)) = "" Then MsgBox("Enter the Cheque/DD Number for " & Co_Array(IJ, 1)) : Exit Sub
                    Case 3
                        If Trim(Co_Array(IJ, 3)) = "" Then MsgBox("Select the GL Account for " & Co_Array(IJ, 1)) : Exit Sub
                    Case 4
                        If Val(Co_Array(IJ, 4)) = 0 Then MsgBox("Select the Room to which the bill of " & Co_Array(IJ, 1) & " goes") : Exit Sub
                End Select
            End If
        Next
        ' Executing is set only after validation, so a refused check leaves the button usable.
        Executing = True
        Dim Gnos As New List(Of Integer)
        If G_Cry.CryNo = 0 Then
            Gnos.Add(G_CO_GNo)
        Else
            ' A group's guest numbers come as a comma list, e.g. "12,15" gives guests 12 and 15.
            For Each S As String In m_GNOS.Split(",")
                Gnos.Add(CInt(S))
            Next
        End If
        Dim CODate As Date = CheckOutDate()
        Dim Lines As New List(Of Object)
        For Each Gno As Integer In Gnos
            ' Each guest's day lines are worked out before the transaction opens; Lines(I) belongs
            ' to Gnos(I).
            Lines.Add(ChkOut1by1(Gno, G_Cry.CryNo))
        Next
        ' MainCno becomes the cno of the first posted split other than row 0; Cnos collects every
        ' posted cno for printing.
        Dim MainCno As Integer = 0, Cnos As New List(Of Integer)
        ' The bills and calls put on the room go into the bill lines' item1..item10, item k for the k-th outlet as MIS (1) heads them.
        Dim Outlets() As String = GetOutlets(1)
        Try
            Using CN As New SqlConnection(CnString)
                CN.Open()
                Dim TR As SqlTransaction = CN.BeginTransaction
                ' One register number, the highest in guest plus one, is shared by all guests
                ' checked out here.
                Dim CMD As New SqlCommand("select isnull(max(brno),0)+1 from guest", CN, TR)
                Dim BRNo As Integer = CMD.ExecuteScalar
                Dim Head As New DataTable
                CMD.CommandText = "select guest.*,room.rnoa from guest join room on room.rno=guest.rno where guest.gno=@gno"
                CMD.Parameters.AddWithValue("@gno", Gnos(0))
                Dim DA As New SqlDataAdapter(CMD)
                DA.Fill(Head)
                ' The first guest's row supplies rno and rnoa for every billhist1 row. If that
                ' guest is not found, this line throws and nothing is committed.
                Dim HR As DataRow = Head.Rows(0)
                For IJ As Integer = 0 To 19
                    If Co_Array(IJ, 8) <> "Y" Then Continue For
                    Dim Split As String = IIf(IJ = 0, "Y", "N")
                    ' The split's amount plus extra food, minus the special discount: 5000 + 300 -
                    ' 200 gives 5100.
                    Dim Amount As Decimal = Val(Co_Array(IJ, 6)) + Val(Co_Array(IJ, 11)) - Val(Co_Array(IJ, 10))
                    CMD.Parameters.Clear()
                    CMD.Parameters.AddWithValue("@company", CInt(Co_Array(IJ, 0)))
                    CMD.Parameters.AddWithValue("@split", Split)
                    CMD.CommandText = "select isnull(max(cno),0)+1 from billhist1"
                    ' cno is numbered across the whole table, while bno is numbered separately for
                    ' each company and split flag; bno is stored as text, hence the cast below.
                    Dim Cno As Integer = CMD.ExecuteScalar
                    CMD.CommandText = "select isnull(max(cast(bno as int)),0)+1 from billhist1 where company=@company and split=@split"
                    Dim Bno As Integer = CMD.ExecuteScalar
                    Dim Advance As Decimal = 0
                    CMD.Parameters.AddWithValue("@gno", 0)
                    ' The advances of every guest in the group for this company and split are
                    ' added together, e.g. 1000 for guest 12 and 500 for guest 15 give 1500.
                    For Each Gno As Integer In Gnos
                        CMD.Parameters("@gno").Value = Gno
                        CMD.CommandText = "select isnull(sum(amount),0) from advance where gno=@gno and company=@company and split=@split"
                        Advance += CMD.ExecuteScalar
                    Next
                    CMD.Parameters("@gno").Value = Gnos(0)
                    CMD.CommandText = "insert into billhist1 (cno,bno,brno,rno,rnoa,txndt,company,split,mop,crname,crnum,crdetail,glactno,advance,spldiscount,foodbill,total1,spldiscreason,spldiscauth) " &
                        "values (@cno,@bno,@brno,@rno,@rnoa,@txndt,@company,@split,@mop,@crname,@crnum,@crdetail,@glactno,@advance,@spldiscount,@foodbill,@total1,@spldiscreason,@spldiscauth)"
                    CMD.Parameters.AddWithValue("@cno", Cno)
                    CMD.Parameters.AddWithValue("@bno", Bno.ToString)
                    CMD.Parameters.AddWithValue("@brno", BRNo)
                    CMD.Parameters.AddWithValue("@rno", HR("rno"))
                    CMD.Parameters.AddWithValue("@rnoa", Trim(HR("rnoa")))
                    CMD.Parameters.AddWithValue("@txndt", CODate)
                    CMD.Parameters.AddWithValue("@mop", CInt(Val(Co_Array(IJ, 2))))
                    CMD.Parameters.AddWithValue("@crname", Trim(Co_Array(IJ, 3)))
                    CMD.Parameters.AddWithValue("@crnum", Trim(Co_Array(IJ, 4)))
                    CMD.Parameters.AddWithValue("@crdetail", Givenothing(GridMOP(4, IJ).Value, "").ToString)
                    ' glactno is filled only for the GL mode; the other modes store an empty
                    ' value.
                    CMD.Parameters.AddWithValue("@glactno", IIf(Val(Co_Array(IJ, 2)) = 3, Trim(Co_Array(IJ, 4)), ""))
                    CMD.Parameters.AddWithValue("@advance", Advance)
                    CMD.Parameters.AddWithValue("@spldiscount", Val(Co_Array(IJ, 10)))
                    CMD.Parameters.AddWithValue("@foodbill", Val(Co_Array(IJ, 11)))
                    CMD.Parameters.AddWithValue("@total1", Amount)
                    CMD.Parameters.AddWithValue("@spldiscreason", Trim(Co_Array(IJ, 13)))
                    CMD.Parameters.AddWithValue("@spldiscauth", Trim(Co_Array(IJ, 14)))
                    CMD.ExecuteNonQuery()
                    ' A room transfer also books the split's amount as dues of the guest whose
                    ' number the room combo gave in column 4. The company and date parameters
                    ' already on the command are reused.
                    If Val(Co_Array(IJ, 2)) = 4 Then
                        CMD.CommandText = "insert into roomdues (gno,company,amount,txndt) values (@togno,@company,@amount,@txndt)"
                        CMD.Parameters.AddWithValue("@togno", CInt(Co_Array(IJ, 4)))
                        CMD.Parameters.AddWithValue("@amount", Amount)
                        CMD.ExecuteNonQuery()
                    End If
                    ' If no row other than row 0 is posted, MainCno stays 0 and the day lines
                    ' below carry cno 0.
                    If MainCno = 0 And Split = "N" Then MainCno = Cno
                    Cnos.Add(Cno)
                Next
                For I As Integer = 0 To Gnos.Count - 1
                    Dim Arr As Object = Lines(I)
                    ' A guest for whom ChkOut1by1 returned Nothing gets no day lines.
                    If IsNothing(Arr) Then Continue For
                    ' The guest's charges on the room, as the check-out adds them, by outlet (past the tenth outlet in item10), on the guest's first line.
                    Dim Items(10) As Decimal, Bills As New DataTable
                    CMD.Parameters.Clear()
                    CMD.CommandText = "select name,sum(qtyrate+tax+scamt+roamt) amt from kit_room1 where gno=@gno and split not in ('F','C') group by name " &
                        "union all select name,sum(amt) from ph_room1 where gno=@gno and split not in ('F','C') group by name"
                    CMD.Parameters.AddWithValue("@gno", Gnos(I))
                    ' DA was built on CMD, so refilling it runs the command's current text and
                    ' parameters.
                    DA.Fill(Bills)
                    For Each B As DataRow In Bills.Rows
                        Dim K As Integer = Array.IndexOf(Outlets, Trim(GiveNull(B("name"), "", 0)))
                        ' IndexOf gives -1 for an unknown name; both that and index 0 go to
                        ' item10, while a name equal to Outlets(3) adds to item3.
                        Items(IIf(K < 1, 10, K)) += GiveNull(B("amt"), 0, 0)
                    Next
                    ' The last slot of Arr, at its upper bound, is not read.
                    For L As Integer = 0 To Arr.GetUpperBound(0) - 1
                        If IsNothing(Arr(L)) Then Continue For
                        ' The day-line slots read here are 0 date, 1 rent, 2 extra bed, 4 food, 7
                        ' discount, 15 sc and 18 room number.
                        Dim Rent As Decimal = Val(GiveNull(Arr(L)(1), 0, 0))
                        Dim ExBed As Decimal = Val(GiveNull(Arr(L)(2), 0, 0))
                        Dim Food As Decimal = Val(GiveNull(Arr(L)(4), 0, 0))
                        Dim Disc As Decimal = Val(GiveNull(Arr(L)(7), 0, 0))
                        Dim SC As Decimal = Val(GiveNull(Arr(L)(15), 0, 0))
                        ' GetDayTaxes returns four tax amounts and, in slot 4, a rate that is
                        ' stored as lrate but left out of the total.
                        Dim Taxes As Decimal() = GetDayTaxes(Gnos(I), Arr(L))
                        CMD.Parameters.Clear()
                        CMD.CommandText = "insert into billhist (cno,gno,rno,txndt,rent,extrabed,food,discount,sc,total,item1,item2,item3,item4,item5,item6,item7,item8,item9,item10,lt,st,cess,cess2,lrate) values (@cno,@gno,@rno,@txndt,@rent,@extrabed,@food,@discount,@sc,@total,@item1,@item2,@item3,@item4,@item5,@item6,@item7,@item8,@item9,@item10,@lt,@st,@cess,@cess2,@lrate)"
                        CMD.Parameters.AddWithValue("@cno", MainCno)
                        CMD.Parameters.AddWithValue("@gno", Gnos(I))
                        CMD.Parameters.AddWithValue("@rno", CInt(Val(GiveNull(Arr(L)(18), 0, 0))))
                        CMD.Parameters.AddWithValue("@txndt", CDate(Arr(L)(0)))
                        CMD.Parameters.AddWithValue("@rent", Rent)
                        CMD.Parameters.AddWithValue("@extrabed", ExBed)
                        CMD.Parameters.AddWithValue("@food", Food)
                        CMD.Parameters.AddWithValue("@discount", Disc)
                        CMD.Parameters.AddWithValue("@sc", SC)
                        For K As Integer = 1 To 10
                            CMD.Parameters.AddWithValue("@item" & K, Items(K))
                        Next
                        CMD.Parameters.AddWithValue("@lt", Taxes(0))
                        CMD.Parameters.AddWithValue("@st", Taxes(1))
                        CMD.Parameters.AddWithValue("@cess", Taxes(2))
                        CMD.Parameters.AddWithValue("@cess2", Taxes(3))
                        CMD.Parameters.AddWithValue("@lrate", Taxes(4))
                        ' For example, rent 2000, food 300, sc 100, discount 200, outlet charges
                        ' 450 and lt 240 give 2890.
                        CMD.Parameters.AddWithValue("@total", Rent + ExBed + Food + SC - Disc + Items.Sum + Taxes(0) + Taxes(1) + Taxes(2) + Taxes(3))
                        CMD.ExecuteNonQuery()
                        ' Clearing Items after the first written line puts the guest's outlet
                        ' charges on that line only.
                        Items = New Decimal(10) {}
                    Next
                Next
                For Each Gno As Integer In Gnos
                    CMD.Parameters.Clear()
                    ' One batch closes the stay with the date, register number and user, and
                    ' releases the guest's room by clearing its gno and group fields.
                    CMD.CommandText = "update guest set co_date=@co_date,brno=@brno,userchkout=@user where gno=@gno update room set gno=0,qcheck='',grpname='' where gno=@gno"
                    CMD.Parameters.AddWithValue("@co_date", CODate)
                    CMD.Parameters.AddWithValue("@brno", BRNo)
                    CMD.Parameters.AddWithValue("@user", User.Name)
                    CMD.Parameters.AddWithValue("@gno", Gno)
                    CMD.ExecuteNonQuery()
                Next
                TR.Commit()
            End Using
        Catch ex As Exception
            Executing = False
            MsgBox("Check Out not done : " & ex.Message)
            Exit Sub
        End Try
        If CBBill.Checked Then
            VBBillPrintType = 0
            ' The loop variable is the shared G_GCNo itself, so each opening of the viewer sees
            ' the next posted cno.
            For Each G_GCNo In Cnos
                Frm_VBReportViewer.ShowDialog()
            Next
        End If
        G_GCNo = MainCno
        MsgBox("Checked Out. Bill posted")
        Me.Close()
    End Sub
End Class
