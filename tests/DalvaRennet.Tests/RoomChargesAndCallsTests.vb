' Runs room stays through the HMSMain menus and checks where the charges end up. A checked-out
' bill must match the day's MIS collections and the debit that the rent posting writes. A logged
' call, listed in EPBX Calls and put on the room, must show in the guest dues. The constructor
' logs in, and Dispose disposes the screens and then the main form.
Imports DalvaRen.net
Imports Xunit

' The charges on the room in the bill's lines, and a call from the exchange's call logger
' (its stand-in) listed in EPBX Calls, put on a guest and owed by the guest.
Public Class RoomChargesAndCallsTests
    Implements IDisposable

    Private ReadOnly Main As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain

    Public Sub New()
        Screens.LoggedInOnce()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Screens.DisposeForms()
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub ChargesOnTheRoomReachTheDaysCollectionsAndTheRentPosting()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        ChargeRoom("101")
        CheckOut("101", False)
        ' The bill total in billhist1 is the figure that the report and voucher checks below
        ' compare against.
        Dim Bill As Decimal = CDec(Harness.Scalar("select total1 from billhist1"))
        Main.MISReportsToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_MIS).Single
        F.ComboBoxReportType.SelectedIndex = 1
        ' In report type 1 the bill's row is found by its caption in column 1, with its amount in
        ' column 3.
        Dim Row = F.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(R) Convert.ToString(R.Cells(1).Value) = "CO Main Bill")
        Assert.Equal(Bill, CDec(Row.Cells(3).Value))
        ' The rent posting, as Revenue Reports 2's button opens it.
        LoadForm(DalvaRen.net.My.MyProject.Forms.Frm_RentPosting)
        Dim P = Application.OpenForms.OfType(Of Frm_RentPosting).Single
        P.ButtonShow.PerformClick()
        Assert.Contains("1 bill(s) posted", Harness.Messages)
        ' The HB debit to account 1 equals the bill.
        Assert.Equal(Bill, CDec(Harness.Scalar("select sum(amt) from vouchers where txntype='HB' and actnum=1 and amttyp='D'")))
        Assert.Equal(262D, CDec(Harness.Scalar("select sum(amt) from vouchers where txntype='HB' and actnum=18 and amttyp='C'")))
    End Sub

    <Fact>
    Public Sub LoggedCallIsListedPutOnTheGuestAndOwed()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        LogCall("101", 40)
        Main.EPBXCallDetailsToolStripMenuItem.PerformClick()
        Dim E = Application.OpenForms.OfType(Of Frm_EPBX).Single
        ' Exactly one call row besides the grid's new-entry row.
        Dim LoggedCall = E.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(R) Not R.IsNewRow)
        Assert.Equal("101 9876543210 40.00", Trim(LoggedCall.Cells("e_extn").Value) & " " & Trim(LoggedCall.Cells("phone_num").Value) & " " & Format(LoggedCall.Cells("amount").Value, "#0.00"))
        E.Close()
        CallToRoom("101")
        Main.FGuestDuesNewToolStripMenuItem.PerformClick()
        Dim D = Application.OpenForms.OfType(Of Frm_GuestDues2).Single
        Dim Guest = D.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Room").Value) = "101")
        ' The 40 logged for extension 101 shows as bills on the room.
        Assert.Equal(40D, CDec(Guest.Cells("Bills on Room").Value))
    End Sub
End Class
