' Revises a posted room bill. ButtonSubmit finds the bill's newest unsplit header in billhist1,
' loads the guest, and fills Gride with the bill's daily lines from billhist. GetLine copies the
' selected line into the edit boxes. Edits raise Line_Changed, which recalculates through
' UpDateRent, and Bill_Changed, which recomputes the new bill amount. Initializing is set around
' every programmatic fill so those handlers do not fire part-way. SaveLine writes one line and
' shifts the header's total1 by the change.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_BillModify4
    ''' <summary>
    ''' The header cno of the retrieved bill; it stays 0 until a bill is retrieved, which Button1
    ''' checks.
    ''' </summary>
    Dim M_Cno As Integer
    ''' <summary>
    ''' The sum of billhist.total for the bill as last read. SaveLine needs it to be the total from
    ''' before the save, to measure the change.
    ''' </summary>
    Dim M_Lines As Decimal

    Private Sub ButtonSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSubmit.Click
        ' Several unsplit headers may share a bill number; ordering by cno descending picks the
        ' newest.
        Dim BH As DataRow = GetDRParams("select top 1 * from billhist1 where bno=@bno and split='N' order by cno desc", New SqlParameter("@bno", TBBNO.Text.Trim))
        If IsNothing(BH) Then MsgBox("Bill No. " & TBBNO.Text.Trim & " not found") : Exit Sub
        M_Cno = BH("cno")
        M_Co = GiveNull(BH("company"), 0, 0)
        b_bno = Val(BH("bno"))
        b_mop = GiveNull(BH("mop"), 0, 0)
        b_postdate = GiveNull(BH("txndt"), Now, 0)
        ' The first guest by gno is used. When none matches, the guest labels and fields keep
        ' their earlier values.
        Dim G As DataRow = GetDRParams("select guest.*,room.rnoa from guest left join room on room.rno=guest.rno where guest.brno=@brno order by guest.gno", New SqlParameter("@brno", BH("brno")))
        If Not IsNothing(G) Then
            m_GNo = G("gno")
            LabelGuestName.Text = GiveNull(G("name"), "", 0).ToString.Trim
            LabelRNo.Text = GiveNull(G("rnoa"), "", 0).ToString.Trim
            LabelChkIn.Text = Format(G("ci_date"), "dd/MM/yyyy HH:mm")
            LabelChkOut.Text = Format(GiveNull(G("co_date"), b_postdate, 0), "dd/MM/yyyy HH:mm")
            ' Heads are male plus female; GetLine shows this count in TBHeads.
            NR_Head = GiveNull(G("male"), 0, 0) + GiveNull(G("female"), 0, 0)
            mRentType = GiveNull(G("renttype1"), 0, 0)
        End If
        LabelMop.Text = MOPF(b_mop)
        LabelAdvance.Text = Format(GiveNull(BH("advance"), 0, 0), "#0.00")
        Initializing = True
        TBFoodBill.Text = Format(GiveNull(BH("foodbill"), 0, 0), "#0.00")
        TBSplDiscount.Text = Format(GiveNull(BH("spldiscount"), 0, 0), "#0.00")
        FillLines()
        BillDifference()
        ' The stored amount is set to the computed one, so the difference starts at 0.00.
        LabelBillAmt.Text = TBNewAmt.Text
        LabelDifference.Text = "0.00"
        Initializing = False
        If Gride.Rows.Count > 0 Then
            Gride.CurrentCell = Gride(0, 0)
            GetLine()
        End If
    End Sub

    Sub FillLines()
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select * from billhist where cno=@cno order by txndt,ctrlno", CN)
            DA.SelectCommand.Parameters.AddWithValue("@cno", M_Cno)
            DA.Fill(DT)
        End Using
        Gride.Rows.Clear()
        M_Lines = 0
        For Each R As DataRow In DT.Rows
            ' The values must follow Gride's column order. The last column is exbedgst plus
            ' foodgst.
            Gride.Rows.Add(Format(R("txndt"), "dd MMM yyyy"), R("rent"), R("extrabed"), R("food"), R("discount"), R("lt"), R("sc"), R("st"), R("ctrlno"), R("otherchgs"), R("lrate"), R("exbedgst"), R("foodgst"), GiveNull(R("exbedgst"), 0, 0) + GiveNull(R("foodgst"), 0, 0))
            ' total includes charges not shown in the grid, so M_Lines can exceed the sum of the
            ' visible columns.
            M_Lines += GiveNull(R("total"), 0, 0)
        Next
    End Sub

    Sub GetLine()
        If IsNothing(Gride.CurrentRow) Then Exit Sub
        Initializing = True
        With Gride.CurrentRow
            Dim Rent As Decimal = GiveNull(.Cells("rent").Value, 0, 0)
            LabelTxndt.Text = .Cells("txndt").Value
            TbRent.Text = Format(Rent, "#0.00")
            LabelNettRent.Text = Format(Rent, "#0.00")
            TBExtraBED.Text = Format(GiveNull(.Cells("extrabed").Value, 0, 0), "#0.00")
            TBFood.Text = Format(GiveNull(.Cells("food").Value, 0, 0), "#0.00")
            TBDiscAmt.Text = Format(GiveNull(.Cells("discount").Value, 0, 0), "#0.00")
            ' The percentage comes from the amounts; a 200 discount on 2000 rent gives 10.00. Rent
            ' 0 gives 0, which avoids dividing by zero.
            TBDiscount.Text = IIf(Rent = 0, 0, Format(GiveNull(.Cells("discount").Value, 0, 0) * 100 / Rent, "#0.00"))
            TBLTAmt.Text = Format(GiveNull(.Cells("lt").Value, 0, 0), "#0.00")
            TbSCAmt.Text = Format(GiveNull(.Cells("sc").Value, 0, 0), "#0.00")
            TBSC.Text = IIf(Rent = 0, 0, Format(GiveNull(.Cells("sc").Value, 0, 0) * 100 / Rent, "#0.00"))
            TBGSTEXBED.Text = Format(GiveNull(.Cells("exbedgst").Value, 0, 0), "#0.00")
            TBGSTFood.Text = Format(GiveNull(.Cells("foodgst").Value, 0, 0), "#0.00")
            ' The line amount leaves out the GST columns.
            LabelLineAmt.Text = Format(Rent - Val(TBDiscAmt.Text) + Val(TBLTAmt.Text) + Val(TbSCAmt.Text) + Val(TBFood.Text) + Val(TBExtraBED.Text), "#0.00")
        End With
        TBHeads.Text = NR_Head
        Initializing = False
        ' Runs after Initializing is cleared, so the modified amount and rent difference are based
        ' on the loaded line.
        FillModifiedRent()
    End Sub

    Private Sub Gride_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Gride.CellEnter
        If Initializing Then Exit Sub
        GetLine()
    End Sub

    Private Sub Gride_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gride.DoubleClick
        LabelNettRent_Click(sender, e)
    End Sub

    Private Sub Gride_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Gride.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            LabelNettRent_Click(sender, e)
        End If
    End Sub

    Private Sub LabelNettRent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelNettRent.Click
        If IsNothing(Gride.CurrentRow) Then Exit Sub
        ' InputBox returns an empty string on Cancel, so Cancel and a blank entry both keep the
        ' rent.
        Dim NewRent As String = InputBox("New Rent for " & LabelTxndt.Text, "Rent", LabelNettRent.Text)
        If NewRent.Trim = "" Then Exit Sub
        ' Setting TbRent updates LabelNettRent, and its TextChanged raises Line_Changed, which
        ' runs UpDateRent.
        TbRent.Text = Format(Val(NewRent), "#0.00")
    End Sub

    Private Sub LabelNettRent1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelNettRent1.Click
        Dim NewRent As String = InputBox("New Rent", "Rent", LabelNettRent1.Text)
        If NewRent.Trim = "" Then Exit Sub
        TBRent1.Text = Format(Val(NewRent), "#0.00")
    End Sub

    Private Sub TbRent_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbRent.TextChanged
        If Initializing Then Exit Sub
        LabelNettRent.Text = Format(Val(TbRent.Text), "#0.00")
    End Sub

    Private Sub TBRent1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBRent1.TextChanged
        If Initializing Then Exit Sub
        LabelNettRent1.Text = Format(Val(TBRent1.Text), "#0.00")
    End Sub

    Private Sub Line_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelNettRent.TextChanged, LabelNettRent1.TextChanged, TBFood.TextChanged, TBExtraBED.TextChanged, TBFood1.TextChanged, TBEXTRABED1.TextChanged, TBCNT.TextChanged
        If Initializing Then Exit Sub
        UpDateRent()
    End Sub

    Private Sub Bill_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBFoodBill.TextChanged, TBSplDiscount.TextChanged
        If Initializing Then Exit Sub
        BillDifference()
    End Sub

    Sub BillDifference()
        ' The new amount is lines plus food bill less special discount; for example, 5000 + 300 -
        ' 100 gives 5200.00. The difference is taken against LabelBillAmt.
        TBNewAmt.Text = Format(M_Lines + Val(TBFoodBill.Text) - Val(TBSplDiscount.Text), "#0.00")
        LabelDifference.Text = Format(Val(TBNewAmt.Text) - Val(LabelBillAmt.Text), "#0.00")
    End Sub

    Sub SaveLine(ByVal CtrlNo As Object)
        ' total is the modified amount plus the two GST amounts plus the stored st, otherchgs and
        ' item1 to item10 values. The second statement adds the new line sum minus @lines to
        ' total1. For example, lines going from 5000 to 5200 raise total1 by 200.
        ExecuteSQLWithParams("update billhist set rent=@rent,discount=@discount,extrabed=@extrabed,food=@food,lt=@lt,sc=@sc,exbedgst=@exbedgst,foodgst=@foodgst," &
            "total=@total+isnull(st,0)+isnull(otherchgs,0)+isnull(item1,0)+isnull(item2,0)+isnull(item3,0)+isnull(item4,0)+isnull(item5,0)+isnull(item6,0)+isnull(item7,0)+isnull(item8,0)+isnull(item9,0)+isnull(item10,0) where ctrlno=@ctrlno " &
            "update billhist1 set total1=isnull(total1,0)+(select isnull(sum(total),0) from billhist where cno=@cno)-@lines where cno=@cno",
            New SqlParameter("@rent", Val(LabelNettRent.Text)), New SqlParameter("@discount", Val(TBDiscAmt.Text)), New SqlParameter("@extrabed", Val(TBExtraBED.Text)),
            New SqlParameter("@food", Val(TBFood.Text)), New SqlParameter("@lt", Val(TBLTAmt.Text)), New SqlParameter("@sc", Val(TbSCAmt.Text)),
            New SqlParameter("@exbedgst", Val(TBGSTEXBED.Text)), New SqlParameter("@foodgst", Val(TBGSTFood.Text)),
            New SqlParameter("@total", Val(LabelModifiedamt.Text) + Val(TBGSTEXBED.Text) + Val(TBGSTFood.Text)), New SqlParameter("@ctrlno", CtrlNo),
            New SqlParameter("@cno", M_Cno), New SqlParameter("@lines", M_Lines))
        ' Re-reading the sum lets the next SaveLine, as in Button2's loop, measure its change from
        ' this save.
        M_Lines = GiveNull(GetDRParams("select isnull(sum(total),0) t from billhist where cno=@cno", New SqlParameter("@cno", M_Cno))("t"), 0, 0)
    End Sub

    Sub RefreshBill()
        ' RefreshBill needs a current row; FillLines rebuilds every row, so the index is kept and
        ' restored.
        Dim R As Integer = Gride.CurrentRow.Index
        Initializing = True
        FillLines()
        Initializing = False
        If R < Gride.Rows.Count Then Gride.CurrentCell = Gride(0, R)
        GetLine()
        BillDifference()
    End Sub

    Private Sub ButtonSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSingle.Click
        If IsNothing(Gride.CurrentRow) Then MsgBox("Retrieve the bill and select the entry first") : Exit Sub
        SaveLine(Gride.CurrentRow.Cells("ctrlno").Value)
        RefreshBill()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If IsNothing(Gride.CurrentRow) Then MsgBox("Retrieve the bill and select the entry first") : Exit Sub
        ' Every row whose rent equals the current row's rent is saved with the same edit-box
        ' values. For example, three nights at 2000 all take the new figures.
        Dim OldRent As Object = Gride.CurrentRow.Cells("rent").Value
        For Each R As DataGridViewRow In Gride.Rows
            If R.Cells("rent").Value = OldRent Then SaveLine(R.Cells("ctrlno").Value)
        Next
        RefreshBill()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If M_Cno = 0 Then MsgBox("Retrieve the bill first") : Exit Sub
        ' SQL Server evaluates every right side of the SET with the old column values. Moving
        ' foodbill from 300 to 500 and spldiscount from 100 to 150 therefore changes total1 by
        ' +200 - 50 = +150.
        ExecuteSQLWithParams("update billhist1 set total1=isnull(total1,0)+@foodbill-isnull(foodbill,0)-@spldiscount+isnull(spldiscount,0),foodbill=@foodbill,spldiscount=@spldiscount where cno=@cno",
            New SqlParameter("@foodbill", Val(TBFoodBill.Text)), New SqlParameter("@spldiscount", Val(TBSplDiscount.Text)), New SqlParameter("@cno", M_Cno))
        MsgBox("Bill No. " & b_bno & " modified")
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
