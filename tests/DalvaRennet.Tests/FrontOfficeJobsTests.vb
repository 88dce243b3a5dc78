' Runs front-office jobs through HMSMain's menus after a login done once by Screens, starting from
' rooms entered in each test. Each test enters rooms, then checks in, charges, checks out or opens
' reports. It checks grid cells, recorded messages and billhist1. Dispose disposes the forms and
' HMSMain, so the next access through My.Forms builds a new main form.
Imports DalvaRen.net
Imports Xunit

' The front office on a fresh database: rooms entered from their menus reach the chart, check-in, charges on the
' room, check-out and the MIS.
Public Class FrontOfficeJobsTests
    Implements IDisposable

    Public Sub New()
        Screens.LoggedInOnce()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Screens.DisposeForms()
        DalvaRen.net.My.MyProject.Forms.HMSMain.Dispose()
    End Sub

    <Fact>
    Public Sub RoomsEnteredFromTheirMenusAppearOnTheChart()
        EnterRooms()
        DalvaRen.net.My.MyProject.Forms.HMSMain.OccupancyChartToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_Occupancy).Single
        ' DoEvents lets queued window messages run before the grid cells are read.
        Application.DoEvents()
        Dim Cells = F.Grid1.Rows.Cast(Of DataGridViewRow).SelectMany(Function(R) R.Cells.Cast(Of DataGridViewCell)).Select(Function(C) CStr(C.Value)).ToList
        Assert.Contains("101", Cells)
        Assert.Contains("102", Cells)
        ' Label2 shows 2 because the two rooms entered are on the chart.
        Assert.Equal("2", F.Label2.Text)
        Assert.DoesNotContain(Harness.Messages, Function(M) M.StartsWith("Exception"))
    End Sub

    <Fact>
    Public Sub QuickCheckInWorksOnANewDatabase()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        Assert.Contains("Guest Checked in successfully", Harness.Messages)
        Assert.Equal("Ravi Kumar", CStr(Harness.Scalar("select guest.name from room join guest on guest.gno=room.gno where room.rno=101")))
    End Sub

    <Fact>
    Public Sub BlankCardReadsAsBlankOnTheChart()
        ' A new empty file in PRORFL_CARD gives the read a blank card. The lock number is expected
        ' to be reported as 000000, followed by a carriage return.
        Environment.SetEnvironmentVariable("PRORFL_CARD", IO.Path.GetTempFileName)
        EnterRooms()
        ChartAt("101").ReadCardToolStripMenuItem.PerformClick()
        Assert.DoesNotContain(Harness.Messages, Function(M) M.StartsWith("Exception"))
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Lock No. : 000000" & vbCr))
    End Sub

    <Fact>
    Public Sub DaysCollectionsShowTheCardBill()
        EnterRooms()
        QuickCheckIn("101", "ANIL MENON")
        CheckOut("101", True)
        DalvaRen.net.My.MyProject.Forms.HMSMain.MISReportsToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_MIS).Single
        F.ComboBoxReportType.SelectedIndex = 1
        ' Convert.ToString turns DBNull or Nothing cells into empty strings, so the StartsWith
        ' search below does not fail on blank cells.
        Dim Cells = F.Grid1.Rows.Cast(Of DataGridViewRow).SelectMany(Function(R) R.Cells.Cast(Of DataGridViewCell)).Select(Function(C) Convert.ToString(C.Value)).ToList
        Assert.DoesNotContain(Harness.Messages, Function(M) M.Contains("Conversion failed"))
        Assert.Contains(Cells, Function(C) C.StartsWith("4111-2222-3333-4444 ANIL MENON"))
    End Sub

    <Fact>
    Public Sub ChargesOnTheRoomReachGuestDuesAndTheCheckOutBill()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        ChargeRoom("101")
        DalvaRen.net.My.MyProject.Forms.HMSMain.FGuestDuesNewToolStripMenuItem.PerformClick()
        Dim D = Application.OpenForms.OfType(Of Frm_GuestDues2).Single
        Dim R = D.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Room").Value) = "101")
        ' ChargeRoom puts 262 on room 101, and Guest Dues shows it apart from the room charges.
        Assert.Equal(262D, CDec(R.Cells("Bills on Room").Value))
        Dim Rent As Decimal = CDec(R.Cells("Room Charges").Value)
        D.Close()
        CheckOut("101", False)
        Assert.Contains(Harness.Messages, Function(M) M.Contains("Bill posted"))
        ' The room charges are read before check-out, so the bill total can be checked as rent
        ' plus the 262.
        Assert.Equal(Rent + 262D, CDec(Harness.Scalar("select total1 from billhist1")))
    End Sub

    <Fact>
    Public Sub ModifiedBillKeepsItsNewTotal()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        CheckOut("101", False)
        Dim Before As Decimal = CDec(Harness.Scalar("select total1 from billhist1"))
        DalvaRen.net.My.MyProject.Forms.HMSMain.UBills4ToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_BillModify4).Single
        F.TBBNO.Text = CStr(Harness.Scalar("select bno from billhist1")).Trim
        ' Submitting the bill number loads the bill. Entering a food bill of 300 then raises
        ' total1 by exactly 300.
        F.ButtonSubmit.PerformClick()
        F.TBFoodBill.Text = "300"
        F.Button1.PerformClick()
        Assert.Equal(Before + 300D, CDec(Harness.Scalar("select total1 from billhist1")))
        Assert.Equal(300D, CDec(Harness.Scalar("select foodbill from billhist1")))
    End Sub
End Class
