Imports DalvaRen.net
Imports Xunit

' Front office rent, on a fresh database with rooms, rent type and rent period entered through the screens.
Public Class FrontOfficeRentTests
    Inherits HotelWindowTest

    ' The room's check-out, its window's day rows (date, rent, extra bed, service charge) as the settlement opens.
    Private Function CheckOutDays(ByVal Rno As String) As List(Of Object())
        Dim Days As New List(Of Object())
        Dim P = DalvaRen.net.My.MyProject.Forms.Frm_FinalPayment
        AddHandler P.Load, Sub() Days.AddRange(CType(DalvaRen.net.My.MyProject.Forms.Frm_Checkout.DGV1.DataSource, DataTable).Rows.Cast(Of DataRow).
            Where(Function(R) IsDate(R("Date"))).Select(Function(R) New Object() {CDate(R("Date")), CDec(R("Rent")), CDec(R("Extra Bed")), CDec(R("Service Charge"))}))
        CheckOut(Rno, False)
        Return Days
    End Function

    ' Items 1 and 4: a check-in moved back to 14:00 three days ago and its rent changed from today (chart 17 > 5 and 4):
    ' MIS Reports (3) shows the moved time and the rent of the night in progress without a warning; the check-out bills
    ' the days before today at the old rent and today's (if the stay reaches today's check-out hour) at the new one, in its
    ' window and the settlement.
    <Fact>
    Public Sub RentChangedDuringTheStayIsBilledFromToday()
        EnterRooms()
        ' The check-out hour on the whole hour (the check-out looks each day up at the hour's first minute).
        Main.HMSConfigurationToolStripMenuItem.PerformClick()
        Dim C = Application.OpenForms.OfType(Of Frm_Settings).Single
        C.datetimepicker12Noon.Value = Now.Date.AddHours(Now.AddHours(If(Now.Hour < 12, 12, -11)).Hour)
        C.ButtonUpdate.PerformClick()
        C.Close()
        Dim CI As Date = Now.Date.AddDays(-3).AddHours(14)
        StayFromWithRentChangedToday(CI)
        Main.MISReportsToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_MIS).Single
        F.DateTimePicker1.Value = CI.Date
        F.ComboBoxReportType.SelectedIndex = 2
        Dim Row = F.Grid1.Rows(0)
        Assert.Equal("14:00:00 1500", CStr(Row.Cells("Check In Time").FormattedValue).Trim & " " & CStr(Row.Cells("Final Rent").FormattedValue))
        Assert.DoesNotContain(Harness.Messages, Function(M) M.StartsWith("Isconsistant"))
        F.Close()
        Dim Days = CheckOutDays("101")
        Assert.True(Days.Count >= 3)
        Assert.Equal(Days.Select(Function(D) If(CDate(D(0)) < Now.Date, 1500D, 2500D)), Days.Select(Function(D) CDec(D(1))))
        Assert.Equal(Days.Sum(Function(D) CDec(D(1))), CDec(Harness.Scalar("select total1 from billhist1")))
    End Sub

    ' RAVI KUMAR checked in to 101 at the time given (Quick Check-In, then the chart's "Change the check-in date"), his rent
    ' changed to 2500 today ("Change in rent during the stay").
    Private Sub StayFromWithRentChangedToday(ByVal CI As Date)
        QuickCheckIn("101", "RAVI KUMAR")
        OccupancyTests.AnswerInputBox(Format(CI, "dd MMM yyyy HH:mm"))
        ChartAt("101").ChangeTheCheckInDateToolStripMenuItem.PerformClick()
        OccupancyTests.AnswerInputBox("2500")
        ChartAt("101").ChangeInRentDuringTheStayToolStripMenuItem.PerformClick()
    End Sub

    ' With the first-half rule on, a guest who came at 06:00 two days ago and whose rent changed today (so has GRENT rows)
    ' gets the half rent on the early arrival's night, the day before check-in, and full rent on the check-in day.
    <Fact>
    Public Sub FirstHalfRentIsKeptOnTheEarlyArrivalsNightWithRentSegments()
        EnterRooms()
        Dim CI As Date = Now.Date.AddDays(-2).AddHours(6)
        StayFromWithRentChangedToday(CI)
        G_FirstHalf = "Y" : G_HalfRent = 700
        Try
            Dim Rows As Object() = ChkOut1by1ORG(Harness.Scalar("select gno from guest where rno=101"), 2, 0)
            Assert.Equal(Format(CI.AddDays(-1), "dd MMM yyyy") & " 700 1500", Rows(0)(0) & " " & Val(Rows(0)(1)) & " " & Val(Rows(1)(1)))
        Finally
            G_FirstHalf = Nothing : G_HalfRent = 0
        End Try
    End Sub

    ' Item 2: with RACK's first period ended yesterday and one from today at 2200 for room 101 (Rent Period Table),
    ' Quick Check-In offers 2200.
    <Fact>
    Public Sub QuickCheckInOffersTheRentOfTheDaysRentPeriod()
        EnterRooms()
        Main.RentPeriodTableToolStripMenuItem.PerformClick()
        Dim RP = Application.OpenForms.OfType(Of Frm_RentPeriod).Single
        RP.ButtonEdit.PerformClick()
        RP.DateTimePicker2.Value = Now.Date.AddDays(-1)
        RP.ButtonUpdate.PerformClick()
        RP.ButtonNew.PerformClick()
        RP.DateTimePicker2.Value = Now.Date.AddDays(30)
        RP.ButtonSave.PerformClick()
        RP.ButtonCancel.PerformClick()
        RP.DGV1.CurrentCell = RP.DGV1(1, 1)
        RP.ButtonRefresh.PerformClick()
        RP.DGV2.CurrentCell = RP.DGV2.Rows.Cast(Of DataGridViewRow).First(Function(R) CInt(R.Cells("rno").Value) = 101).Cells("rent1")
        RP.ButtonEdit2.PerformClick()
        RP.TBRent1.Text = "2200"
        RP.ButtonUpdate2.PerformClick()
        RP.Close()
        ChartAt("101").QuickCheckInToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_QCheckUNew).Single
        F.TbNumberNGName.Text = "RAVI KUMAR"
        F.ButtonNGNext1.PerformClick()
        F.TbNumber2Male.Text = "1"
        Assert.Equal("2200.00", F.TbNumber2Rent.Text)
    End Sub

    ' Item 3: an extra bed of 500 a day (chart 17 > 9) adds 500 to each day of the check-out.
    <Fact>
    Public Sub ExtraBedAddsItsAmountToEachDay()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        OccupancyTests.AnswerInputBox("500")
        ChartAt("101").ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem.PerformClick()
        Dim Days = CheckOutDays("101")
        Assert.NotEmpty(Days)
        Assert.All(Days, Sub(D) Assert.Equal(500D, CDec(D(2))))
    End Sub

    ' With service charge after discount (HMS Configuration), a guest at 1500 with 10% discount and 10% service charge (the
    ' chart's "Edit Rent, Discount etc") pays 135.00 service charge a day at the check-out.
    <Fact>
    Public Sub ServiceChargeAfterDiscountIsTakenOnTheDiscountedRent()
        EnterRooms()
        Main.HMSConfigurationToolStripMenuItem.PerformClick()
        Dim C = Application.OpenForms.OfType(Of Frm_Settings).Single
        C.CHK_SC_AfterDISC.Checked = True
        C.ButtonUpdate.PerformClick()
        C.Close()
        QuickCheckIn("101", "RAVI KUMAR")
        OccupancyTests.AnswerInputBox("1500,10,10")
        ChartAt("101").EditRentDiscountEtcToolStripMenuItem.PerformClick()
        Dim Days = CheckOutDays("101")
        Assert.NotEmpty(Days)
        Assert.All(Days, Sub(D) Assert.Equal(135D, CDec(D(3))))
    End Sub

    ' Quick Check-In's Rent + Other Charges (LT option 2) takes the room's tariff for the guests entered: rent2 for two.
    <Fact>
    Public Sub RentPlusOtherChargesTakesTheTariffForTheGuests()
        EnterRooms()
        ChartAt("101").QuickCheckInToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_QCheckUNew).Single
        F.TbNumberNGName.Text = "RAVI KUMAR"
        F.ButtonNGNext1.PerformClick()
        F.TbNumber2Male.Text = "2"
        F.TbNumber2Rent.Text = "1800"
        F.ComboBoxLT.SelectedIndex = 2
        Assert.Equal(1800D, CDec(F.Label2NettRent.Text))
    End Sub
End Class
