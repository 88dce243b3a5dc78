Imports DalvaRen.net
Imports Xunit

' The bill printed at check-out shows the dues of a room checked out to it and the calls put on it, and
' with Bill Consolidation on, its consolidation list lists the booking's bills with their amounts and modes.
Public Class BillPrintTests
    Inherits HotelWindowTest

    <Fact>
    Public Sub PrintedBillShowsTheRoomDuesAndTheCallAndWhatTheSettlementTook()
        Dim Bill = TransferAndPrint(False)
        Dim Lines = Bill.Tables("bill").Rows.Cast(Of DataRow)
        Assert.Contains(Lines, Function(R) CStr(R("narration")) = "Other Room Dues")
        Assert.Contains(Lines, Function(R) CStr(R("narration")).StartsWith("Telephone Call") And CDec(R("amt")) = 45.5D)
        Dim Printed As Decimal = Lines.Sum(Function(R) If(CStr(R("amttyp")) = "C", CDec(R("amt")), -CDec(R("amt"))))
        Assert.Equal(CDec(Harness.Scalar("select total1 from billhist1 where mop=0")), Printed)
        Assert.Equal(CDec(Harness.Scalar("select total1 from billhist1 where mop=4")), CDec(Harness.Scalar("select sum(amount) from roomduesvcon where split='N'")))
    End Sub

    <Fact>
    Public Sub ConsolidationListsTheBillsWithAmountsAndModes()
        Dim Bill = TransferAndPrint(True)
        Dim Row As DataRow = Bill.Tables("sr1").Rows.Cast(Of DataRow).Single
        Assert.Equal("Main", CStr(Row("supp")))
        Assert.Equal(CDec(Harness.Scalar("select total1 from billhist1 where mop=0")), CDec(Row("finaldue")))
        Assert.Equal("Cash", CStr(Row("payment1")))
    End Sub

    ' A Service B bill on the room prints under its outlet's name and SAC; the call stays a telephone call.
    <Fact>
    Public Sub ServiceBBillPrintsUnderItsOutletsNameAndSAC()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        OpenServiceBOutlet("LAUNDRY", "999712", "0").Close()
        ChargeRoom("101", "LAUNDRY")
        Dim Lines = PrintedBill("101").Tables("bill").Rows.Cast(Of DataRow)
        Assert.Contains(Lines, Function(R) CStr(R("narration")).StartsWith("LAUNDRY Bill No.") And CStr(R("HSN CODE")) = "999712" And CDec(R("amt")) = 250D)
        Assert.Contains(Lines, Function(R) CStr(R("narration")).StartsWith("Telephone Call") And CStr(R("HSN CODE")) = "998413")
    End Sub

    ' A special discount (its reason and who allowed it) and a food bill taken at the settlement print as a
    ' credit and a debit line, at check-out and again from Register Browsing's "4 Show Bill"; the payment is what was taken,
    ' and Rent Posting posts it, the food bill to its own ledger (58).
    <Fact>
    Public Sub PrintedBillShowsTheSpecialDiscountAndTheFoodBill()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        Dim Bill = PrintedBill("101", Sub(P)
                                          P.TBSplDiscount.Text = "150"
                                          P.TBSplDiscReason.Text = "REPEAT GUEST"
                                          P.TBSplDiscAuth.Text = "GM RAJAN"
                                          P.TBEXFood.Text = "200"
                                      End Sub)
        Main.CRegisterBrowsingToolStripMenuItem.PerformClick()
        Dim B = Application.OpenForms.OfType(Of Frm_Browse).Single
        B.ButtonDefault.PerformClick()
        B.DataGrid1.CurrentCell = B.DataGrid1.Rows.Cast(Of DataGridViewRow).Single(Function(R) CStr(R.Cells("Guest Name").Value).Trim.ToUpper = "RAVI KUMAR").Cells("Guest Name")
        For Each Printed In {Bill, Drawn(Sub() B.ShowBillToolStripMenuItem.PerformClick())}
            Dim Lines = Printed.Tables("bill").Rows.Cast(Of DataRow)
            Assert.Contains(Lines, Function(R) CStr(R("narration")).StartsWith("Special Discount") And CStr(R("amttyp")) = "D" And CDec(R("amt")) = 150D)
            Assert.Contains(Lines, Function(R) CStr(R("amttyp")) = "C" And CDec(R("amt")) = 200D)
            Assert.Equal(CDec(Harness.Scalar("select total1 from billhist1")), Lines.Sum(Function(R) If(CStr(R("amttyp")) = "C", CDec(R("amt")), -CDec(R("amt")))))
        Next
        LoadForm(DalvaRen.net.My.MyProject.Forms.Frm_RentPosting)
        Application.OpenForms.OfType(Of Frm_RentPosting).Single.ButtonShow.PerformClick()
        Assert.Equal(CDec(Harness.Scalar("select total1 from billhist1")), CDec(Harness.Scalar("select amt from vouchers where partic like 'BILL NO.%' and amttyp='D'")))
        Assert.Equal(200D, CDec(Harness.Scalar("select sum(amt) from vouchers where actnum=58 and amttyp='C'")))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from vouchers where actnum=18")))
    End Sub

    ' Rooms 101 and 102 checked in, a call put on 101, Bill Consolidation set as given in HMS Configuration, 102 checked out
    ' to room 101, and 101 checked out in cash with Print Bill: the lines and consolidation list its page was drawn from.
    Private Function TransferAndPrint(ByVal Consolidate As Boolean) As DataSet
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        QuickCheckIn("102", "ANIL MENON")
        LogCall("101", 45.5D)
        CallToRoom("101")
        Main.HMSConfigurationToolStripMenuItem.PerformClick()
        Dim C = Application.OpenForms.OfType(Of Frm_Settings).Single
        C.Chk_Billconsolidation.Checked = Consolidate
        C.ButtonUpdate.PerformClick()
        C.Close()
        CheckOut("102", False, Sub(P)
                                   P.GridMOP.CurrentCell = P.GridMOP(0, 1)
                                   P.TabControl1.SelectedIndex = 4
                                   P.ComboBoxRno.SelectedIndex = P.ComboBoxRno.FindStringExact("101")
                               End Sub)
        Return PrintedBill("101")
    End Function

    ' The room checked out in cash with Print Bill, after what Settle fills in: the bill its preview drew.
    Friend Shared Function PrintedBill(ByVal Rno As String, Optional ByVal Settle As Action(Of Frm_FinalPayment) = Nothing) As DataSet
        Return Drawn(Sub() CheckOut(Rno, False, Sub(P)
                                                    Settle?.Invoke(P)
                                                    P.CBBill.Checked = True
                                                End Sub))
    End Function

    ' What Show does opens the bill's preview: its page is drawn (Screens.BillDrawer); what it drew from is the bill print's
    ' data set.
    Private Shared Function Drawn(ByVal Show As Action) As DataSet
        Dim Bill As DataSet = Nothing
        Dim Tick = Screens.BillDrawer(Sub(Failed) If Failed Is Nothing Then Bill = CType(GetType(ModuleCreateBill).GetField("DS", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), DataSet).Copy)
        Tick.Start()
        Show()
        Tick.Stop()
        Assert.NotNull(Bill)
        Return Bill
    End Function
End Class
