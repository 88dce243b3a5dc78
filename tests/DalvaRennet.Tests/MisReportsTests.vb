Imports DalvaRen.net
Imports Xunit

' MIS Reports' Check Ins, Occupancy Chart and Business Today, on a fresh database with two guests
' checked in today through the screens.
Public Class MisReportsTests
    Implements IDisposable

    Private ReadOnly Main As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain

    Public Sub New()
        Screens.LoggedInOnce()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Screens.DisposeForms()
        Main.Dispose()
    End Sub

    ' Rooms entered and two quick check-ins; with Out, both checked out again the same day.
    Private Function TwoCheckInsAndMIS(ByVal Out As Boolean) As Frm_MIS
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        FrontOfficeSteps.QuickCheckIn("102", "ANIL MENON")
        If Out Then
            FrontOfficeSteps.CheckOut("101", False)
            FrontOfficeSteps.CheckOut("102", False)
        End If
        Main.MISReportsToolStripMenuItem.PerformClick()
        Return Application.OpenForms.OfType(Of Frm_MIS).Single
    End Function

    ' The grid's rows, each as its cells in the named columns, as shown, joined by "/".
    Private Function Rows(ByVal G As DataGridView, ByVal ParamArray Names() As String) As IEnumerable(Of String)
        Return G.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) String.Join("/", Names.Select(Function(C) Convert.ToString(R.Cells(C).FormattedValue).Trim)))
    End Function

    ' The chart lists who is in house at the day's end (23:59:59), and the day's own stays under SAME DAY CHECKOUTS.
    <Fact>
    Public Sub CheckInsAndOccupancyChartListTodaysGuests()
        Dim F = TwoCheckInsAndMIS(True)
        F.ComboBoxReportType.SelectedIndex = 2
        Assert.Equal({"Anil Menon/102", "Ravi Kumar/101"}, Rows(F.Grid1, "Guest Name", "Room No").OrderBy(Function(N) N))
        Assert.Equal({"1500", "1500"}, Rows(F.Grid1, "Final Rent"))
        Assert.DoesNotContain(Harness.Messages, Function(M) M.StartsWith("Isconsistant"))
        F.ComboBoxReportType.SelectedIndex = 4
        Assert.Equal({"Anil Menon/102", "Ravi Kumar/101", "SAME DAY CHECKOUTS/"}, Rows(F.Grid1, "Guest Name", "Room No").OrderBy(Function(N) N))
    End Sub

    ' The chart for a past night lists the guests in house that night, with their rooms.
    <Fact>
    Public Sub OccupancyChartOfYesterdayListsTheGuestsWhoStayed()
        Dim F = TwoCheckInsAndMIS(False)
        For Each Rno In {"101", "102"}
            OccupancyTests.AnswerInputBox(Format(Now.AddDays(-1), "dd MMM yyyy HH:mm"))
            FrontOfficeSteps.ChartAt(Rno).ChangeTheCheckInDateToolStripMenuItem.PerformClick()
        Next
        F.DateTimePicker1.Value = Now.Date.AddDays(-1)
        F.ComboBoxReportType.SelectedIndex = 4
        Assert.Equal({"Anil Menon/102", "Ravi Kumar/101", "SAME DAY CHECKOUTS/"}, Rows(F.Grid1, "Guest Name", "Room No").OrderBy(Function(N) N))
    End Sub

    ' B - Collection Report MIS2 lists the day's on-account receipt, whose room and complimentary columns
    ' read 0, and the totals row (no banquet in the range gives no banquet row).
    <Fact>
    Public Sub CollectionReportMIS2ListsAnOnAccountReceipt()
        FrontOfficeSteps.OnAccountReceipts("1250.50")
        Main.BCollectionReportMIS2ToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of frm_mis2).Single
        F.ButtonGenerate.PerformClick()
        Assert.Equal({"ON A/C Receipt/1250.50/0.00/0.00", "/1250.50/0.00/0.00"}, Rows(F.DGV1, "TYPE", "cash", "roomac", "complimentary"))
    End Sub

    <Fact>
    Public Sub BusinessTodayListsTheDaysRooms()
        ' The room tax slab and the luxury tax's on-tariff period of the month, from "Service Tax" (the cells not typed left
        ' blank, On Tariff too) and "LT On Tariff Settings".
        Main.ServiceTaxToolStripMenuItem.PerformClick()
        Dim S = Application.OpenForms.OfType(Of Frm_STTable).Single
        Dim R = CType(S.DGV1.DataSource, DataTable).Rows.Add()
        R("sdt") = Now.Date.AddDays(-1) : R("edt") = Now.Date.AddDays(30) : R("samt") = 0 : R("eamt") = 99999 : R("rate") = 12
        Harness.Answers.Enqueue(DialogResult.Yes)
        S.ButtonUpdate.PerformClick()
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim L = Application.OpenForms.OfType(Of Frm_LTonTariff).FirstOrDefault
                               If L Is Nothing OrElse Not L.Visible Then Exit Sub
                               T.Stop()
                               L.ButtonNew.PerformClick()
                               L.DateTimePicker1.Value = Now.Date.AddDays(-1) : L.DateTimePicker2.Value = Now.Date.AddDays(30)
                               L.ComboBox1.SelectedIndex = 1 : L.ComboBox2.SelectedIndex = 1
                               L.ButtonOK.PerformClick()
                               L.Close()
                           End Sub
        T.Start()
        Main.LtOnTariffSettingsToolStripMenuItem.PerformClick()
        T.Stop()
        Dim F = BusinessTodayOfTwoGuestsInSinceYesterday()
        ' Rent 1500 and its 12% tax for each room, then their total.
        Assert.Equal({"Ravi Kumar/101/1680.00", "Anil Menon/102/1680.00", "//3360.00"}, Rows(F.Grid1, "Guest Name", "Room No.", "Final Amount").Take(3))
    End Sub

    ' The guests in since yesterday afternoon and the report for yesterday: a day's night is counted once its noon is past.
    Private Function BusinessTodayOfTwoGuestsInSinceYesterday() As Frm_MIS
        FrontOfficeSteps.EnterRooms()
        For Each G In {({"101", "RAVI KUMAR"}), ({"102", "ANIL MENON"})}
            FrontOfficeSteps.QuickCheckIn(G(0), G(1))
            OccupancyTests.AnswerInputBox(Format(Now.Date.AddDays(-1).AddHours(14), "dd MMM yyyy HH:mm"))
            FrontOfficeSteps.ChartAt(G(0)).ChangeTheCheckInDateToolStripMenuItem.PerformClick()
        Next
        Main.MISReportsToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_MIS).Single
        F.DateTimePicker1.Value = Now.Date.AddDays(-1)
        F.ComboBoxReportType.SelectedIndex = 7
        Return F
    End Function

    ' The same report on a day that "LT On Tariff Settings" has no period for: the rooms are still listed.
    <Fact>
    Public Sub BusinessTodayListsTheDaysRoomsWithoutAnLTOnTariffPeriod()
        Main.ServiceTaxToolStripMenuItem.PerformClick()
        Dim S = Application.OpenForms.OfType(Of Frm_STTable).Single
        Dim R = CType(S.DGV1.DataSource, DataTable).Rows.Add()
        R("sdt") = Now.Date.AddDays(-1) : R("edt") = Now.Date.AddDays(30) : R("samt") = 0 : R("eamt") = 99999 : R("rate") = 12
        Harness.Answers.Enqueue(DialogResult.Yes)
        S.ButtonUpdate.PerformClick()
        Dim F = BusinessTodayOfTwoGuestsInSinceYesterday()
        Assert.Equal({"Ravi Kumar/101/1680.00", "Anil Menon/102/1680.00", "//3360.00"}, Rows(F.Grid1, "Guest Name", "Room No.", "Final Amount").Take(3))
    End Sub

    ' The same report on a day that "Service Tax" has no slab for: the rooms are listed at their rent alone.
    <Fact>
    Public Sub BusinessTodayListsTheDaysRoomsWithoutAServiceTaxSlab()
        Dim F = BusinessTodayOfTwoGuestsInSinceYesterday()
        Assert.Equal({"Ravi Kumar/101/1500.00", "Anil Menon/102/1500.00", "//3000.00"}, Rows(F.Grid1, "Guest Name", "Room No.", "Final Amount").Take(3))
    End Sub

    ' A slab's cess of 1% (not on the tax, no discount) is charged beside its 12%: 1500 and 13% for each room.
    <Fact>
    Public Sub BusinessTodayAddsTheSlabsCess()
        Main.ServiceTaxToolStripMenuItem.PerformClick()
        Dim S = Application.OpenForms.OfType(Of Frm_STTable).Single
        Dim R = CType(S.DGV1.DataSource, DataTable).Rows.Add()
        R("sdt") = Now.Date.AddDays(-1) : R("edt") = Now.Date.AddDays(30) : R("samt") = 0 : R("eamt") = 99999 : R("rate") = 12 : R("cess") = 1
        Harness.Answers.Enqueue(DialogResult.Yes)
        S.ButtonUpdate.PerformClick()
        Dim F = BusinessTodayOfTwoGuestsInSinceYesterday()
        Assert.Equal({"Ravi Kumar/101/1695.00", "Anil Menon/102/1695.00", "//3390.00"}, Rows(F.Grid1, "Guest Name", "Room No.", "Final Amount").Take(3))
    End Sub
End Class
