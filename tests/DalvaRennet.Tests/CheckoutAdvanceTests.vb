Imports DalvaRen.net
Imports Xunit

' The check-out asks what the guest still owes, as Guest Dues shows it: the advance received is taken off.
Public Class CheckoutAdvanceTests
    Inherits HotelWindowTest

    <Fact>
    Public Sub CheckOutAsksTheDuesLessTheAdvance()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        ReceiveAdvance("101", "1000")
        Main.FGuestDuesNewToolStripMenuItem.PerformClick()
        Dim D = Application.OpenForms.OfType(Of Frm_GuestDues2).Single
        Dim Owed As Decimal = CDec(D.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Room").Value) = "101").Cells("Balance").Value)
        D.Close()
        ' What the check-out and the settlement ask, as the settlement opens.
        Dim P = DalvaRen.net.My.MyProject.Forms.Frm_FinalPayment, Asked As New List(Of Decimal)
        AddHandler P.Load, Sub() Asked.AddRange({CDec(DalvaRen.net.My.MyProject.Forms.Frm_Checkout.LabelTotal.Text), CDec(P.GridMOP(2, 1).Value)})
        CheckOut("101", False)
        Assert.Equal({Owed, Owed}, Asked)
        Assert.Equal(1000D, CDec(Harness.Scalar("select advance from billhist1")))
        Assert.Equal(Owed, CDec(Harness.Scalar("select total1 from billhist1")))
    End Sub

    ' A receipt moved to Split in house (Advance Details' Main/Split) is settled on a split bill of its own, the
    ' main bill keeps the other receipt, each bill prints to its total and posts its own receipt; moved back from Register
    ' Browsing after check-out, both bills are posted again with their advances and totals brought up to date. Print Bill
    ' prints both bills, and Register Browsing shows the main bill's number (2, the split bill's is 1 as 102's
    ' bill came first).
    <Fact>
    Public Sub AReceiptMovedToSplitMakesItsOwnBill()
        EnterRooms()
        QuickCheckIn("102", "ANIL MENON")
        CheckOut("102", False)
        QuickCheckIn("101", "RAVI KUMAR")
        ReceiveAdvance("101", "300")
        ReceiveAdvance("101", "700")
        Harness.Messages.Clear()
        ChartAt("101").AdvanceDetailsToolStripMenuItem1.PerformClick()
        MoveToOtherSide("700.00")
        Assert.Empty(Harness.Messages)
        Assert.Equal("Y", CStr(Harness.Scalar("select split from advance where amount=700")))
        Dim Rows As New List(Of String), Printed As New List(Of Integer), Tick As Timer = Nothing
        Tick = Screens.BillDrawer(Sub(Failed)
                                      Printed.Add(If(Failed Is Nothing, G_GCNo, 0))
                                      Tick.Start()
                                  End Sub)
        Tick.Start()
        CheckOut("101", False, Sub(P)
                                   Rows.AddRange({CStr(P.GridMOP(0, 0).Value), CStr(P.GridMOP(2, 0).Value), CStr(P.GridMOP(2, 1).Value)})
                                   P.CBBill.Checked = True
                               End Sub)
        Tick.Stop()
        Assert.Equal({2, 3}, Printed.OrderBy(Function(C) C))
        Dim MainBillTotal As Decimal = CDec(Harness.Scalar("select sum(total) from billhist where cno>1")) - 300D
        Assert.Equal({"Split", "-700.00", Format(MainBillTotal, "#0.00")}, Rows)
        Dim Bills As String = "select ltrim(str(m.advance))+' '+convert(varchar,m.total1)+' '+ltrim(str(s.advance))+' '+convert(varchar,s.total1) from billhist1 m, billhist1 s where m.cno>1 and m.split='N' and s.split='Y'"
        Assert.Equal("300 " & Format(MainBillTotal, "0.00") & " 700 -700.00", CStr(Harness.Scalar(Bills)))
        ' Each bill's reprint and its payment voucher come to its total1.
        Dim Agree = Sub()
                        For Each Cno As Integer In {2, 3}
                            Dim DS As New DataSet
                            ExecuteSQLDs(DS, "exec createbill " & Cno, "bill")
                            Dim Total1 As Decimal = CDec(Harness.Scalar("select total1 from billhist1 where cno=" & Cno))
                            Assert.Equal(Total1, DS.Tables("bill").Rows.Cast(Of DataRow).Sum(Function(R) If(CStr(R("amttyp")) = "C", CDec(R("amt")), -CDec(R("amt")))))
                            Assert.Equal(Total1, CDec(Harness.Scalar("select isnull(sum(case when amttyp='D' then amt else -amt end),0) from vouchers where partic like 'BILL NO.%' and txnno2=" & Cno)))
                        Next
                    End Sub
        LoadForm(DalvaRen.net.My.MyProject.Forms.Frm_RentPosting)
        Application.OpenForms.OfType(Of Frm_RentPosting).Single.ButtonShow.PerformClick()
        Agree()
        Dim Receipts As String = "select count(*) from vouchers where partic like 'ADVANCE NO.%' and txnno2=(select cno from billhist1 where cno>1 and split="
        Assert.Equal({1, 1}, {CInt(Harness.Scalar(Receipts & "'N')")), CInt(Harness.Scalar(Receipts & "'Y')"))})
        Harness.Messages.Clear()
        Main.CRegisterBrowsingToolStripMenuItem.PerformClick()
        Dim B = Application.OpenForms.OfType(Of Frm_Browse).Single
        B.ButtonDefault.PerformClick()
        B.DataGrid1.CurrentCell = B.DataGrid1.Rows.Cast(Of DataGridViewRow).Single(Function(R) CStr(R.Cells("Guest Name").Value).Trim.ToUpper = "RAVI KUMAR").Cells("Guest Name")
        Assert.Equal("2", CStr(B.DataGrid1.CurrentRow.Cells("Bill No.").Value).Trim)
        B.AdvanceDetailsToolStripMenuItem.PerformClick()
        MoveToOtherSide("700.00")
        Assert.Empty(Harness.Messages)
        Assert.Equal({2, 0}, {CInt(Harness.Scalar(Receipts & "'N')")), CInt(Harness.Scalar(Receipts & "'Y')"))})
        Assert.Equal("1000 " & Format(MainBillTotal - 700D, "0.00") & " 0 0.00", CStr(Harness.Scalar(Bills)))
        Agree()
    End Sub

    ' Advance Details' Main/Split on the receipt of the amount given; the window is closed after.
    Private Sub MoveToOtherSide(ByVal Amount As String)
        Dim F = Application.OpenForms.OfType(Of Frm_AdvInd).Single
        F.Grid1.CurrentCell = F.Grid1.Rows.Cast(Of DataGridViewRow).Single(Function(R) CStr(R.Cells("Amount").Value) = Amount).Cells("Amount")
        F.MainSplitTSMI.PerformClick()
        F.Close()
    End Sub
End Class
