Imports DalvaRen.net
Imports Xunit

' Issue 56 (1, 2): the bill printed at check-out shows the dues of a room checked out to it and the calls put on it, and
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

    ' Issue 61 (3): a Service B bill on the room prints under its outlet's name and SAC; the call stays a telephone call.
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

    ' The room checked out in cash with Print Bill: the preview's page is drawn (Screens.BillDrawer); what it drew from is
    ' the bill print's data set.
    Friend Shared Function PrintedBill(ByVal Rno As String) As DataSet
        Dim Bill As DataSet = Nothing
        Dim Tick = Screens.BillDrawer(Sub(Failed) If Failed Is Nothing Then Bill = CType(GetType(ModuleCreateBill).GetField("DS", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), DataSet).Copy)
        Tick.Start()
        CheckOut(Rno, False, Sub(P) P.CBBill.Checked = True)
        Tick.Stop()
        Assert.NotNull(Bill)
        Return Bill
    End Function
End Class
