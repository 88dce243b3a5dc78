' Drives hotel reports through HMSMain's menus on a fresh database. Each test clicks a menu item,
' finds the form it opened with Application.OpenForms.OfType(...).Single, sets dates or options,
' and checks the grid, the cells returned by NextReport, or Harness.Messages against values read
' from the tables with Harness.Scalar. Room data comes from FrontOfficeSteps (rooms, quick
' check-ins, check-outs, charges). Screens.LoggedInOnce runs before each test, and Dispose passes
' HMSMain's type to Screens.DisposeForms, stops the main window's timers and disposes it. The
' Group helper fills a dialog from a timer tick while the menu click that opens it is still
' running.
Imports DalvaRen.net
Imports Xunit

' Group extras, the telephone index, Revenue Reports 2, the GST addon, the guest register and the
' room occupancy rate, on a fresh database with rooms and guests entered through the screens.
Public Class HotelReportsTests
    Implements IDisposable

    ''' <summary>
    ''' The default instance of HMSMain; every test reaches its menu items through this field.
    ''' </summary>
    Private ReadOnly Main As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain

    Public Sub New()
        Screens.LoggedInOnce()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Screens.DisposeForms(GetType(HMSMain))
        Main.Starttimers(False)
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub TelephoneEntryIsEditedAlone()
        Main.TelephoneIndexToolStripMenuItem.PerformClick()
        ' Single fails the test if the menu opened no telephone index or more than one.
        Dim F = Application.OpenForms.OfType(Of Frm_TeleDir).Single
        For Each N In {"ANIL MENON", "RAVI KUMAR"}
            F.BT_New.PerformClick()
            F.TbNumber1.Text = N
            F.TbNumber5.Text = "9847000000"
            F.BT_Save.PerformClick()
        Next
        ' Typing the name in the list's selection box picks RAVI KUMAR as the entry that Edit
        ' loads; the second assert shows that the update changed only that row.
        F.PbList1.txtSelection.Text = "RAVI KUMAR"
        F.BT_Edit.PerformClick()
        F.TbNumber5.Text = "9847111111"
        F.BT_Update.PerformClick()
        Assert.Equal("9847111111", CStr(Harness.Scalar("select phone1 from teledir where name='RAVI KUMAR'")))
        Assert.Equal("9847000000", CStr(Harness.Scalar("select phone1 from teledir where name='ANIL MENON'")))
    End Sub

    <Fact>
    Public Sub GuestRegisterListsTheCheckedOutGuests()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        FrontOfficeSteps.CheckOut("101", False)
        Assert.Contains(Harness.Messages, Function(M) M.Contains("Bill posted"))
        Main.IGuestRegisterToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_GuestRegister).Single
        F.RadioButton2.Checked = True
        ' A period from today to tomorrow covers the check-out that was just made.
        F.ActiveDPNet1.DP1.Value = Now.Date
        F.ActiveDPNet1.DP2.Value = Now.Date.AddDays(1)
        ' NextReport wraps the click and yields the report's cells as strings; no message
        ' containing "Ambiguous" may have been raised while the report ran.
        Dim Cells = NextReport(Sub() F.ButtonProcess.PerformClick())
        Assert.DoesNotContain(Harness.Messages, Function(M) M.Contains("Ambiguous"))
        ' The guest was entered in capitals but is expected in the register as "Ravi Kumar".
        Assert.Contains("Ravi Kumar", Cells)
    End Sub

    ' Puts the room's guest into the group from the chart's "Include/Exclude/Change Group ID".
    Private Sub Group(ByVal Rno As String, ByVal Name As String)
        ' The timer polls every 100 ms for a visible Frm_GroupName, and the tick stops the timer
        ' before filling the dialog, so it acts only once.
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim G = Application.OpenForms.OfType(Of Frm_GroupName).FirstOrDefault
                               If G Is Nothing OrElse Not G.Visible Then Exit Sub
                               T.Stop()
                               G.ComboBoxGrpName.Text = Name
                               G.ButtonUpdate.PerformClick()
                           End Sub
        ' The timer is started before the click, so its tick can fill the dialog while the click
        ' is running; it is stopped afterwards in case no dialog appeared.
        T.Start()
        FrontOfficeSteps.ChartAt(Rno).IncludeExcludeChangeGroupIDToolStripMenuItem.PerformClick()
        T.Stop()
    End Sub

    <Fact>
    Public Sub GroupExtrasListTheGroupedRoomsCharges()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        FrontOfficeSteps.QuickCheckIn("102", "ANIL MENON")
        ' Both rooms join the same group, "TOUR", so the extras opened from room 102's chart also
        ' list the charges posted to room 101.
        Group("101", "TOUR")
        Group("102", "TOUR")
        FrontOfficeSteps.ChargeRoom("101")
        FrontOfficeSteps.ChartAt("102").ExtrasGroupRoomsToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_GrpExtras).Single
        Dim Amounts = F.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("Name").Value) & "=" & Convert.ToString(R.Cells("Amount").Value)).ToList
        Assert.Contains("LOCAL CALLS=250.00", Amounts)
        Assert.Contains("TELEPHONE=12.00", Amounts)
    End Sub

    <Fact>
    Public Sub RevenueReports2TotalsThePeriodsBills()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        FrontOfficeSteps.CheckOut("101", False)
        Main.RevenueReports2ToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_revenue2).Single
        F.ActiveDPNet1.DP1.Value = Now.Date
        F.ActiveDPNet1.DP2.Value = Now.Date.AddDays(1)
        F.ButtonRefresh.PerformClick()
        Assert.DoesNotContain(Harness.Messages, Function(M) M.Contains("aggregate"))
        ' The grid's last row is taken as the totals row; its Total must equal total1 of the bill
        ' that was posted.
        Dim Last = F.DGV1.Rows(F.DGV1.Rows.Count - 1)
        Assert.Equal(CDec(Harness.Scalar("select total1 from billhist1")), CDec(Last.Cells("Total").Value))
        Assert.True(F.ButtonPrint.Enabled)
        ' Column index 12 must carry the RESTAURANT header, so the column order is part of what
        ' the test checks.
        Assert.Equal("RESTAURANT", F.DGV1.Columns(12).HeaderText)
    End Sub

    ' Once every payment mode is unticked the grid is cleared, and Print no longer offers the last fill's report.
    <Fact>
    Public Sub RevenueReports2PrintIsOffOnceNoModeIsTicked()
        Main.RevenueReports2ToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_revenue2).Single
        ' Refresh on an empty database still enables Print; unticking every payment mode
        ' afterwards must clear the DataSource and disable Print.
        F.ButtonRefresh.PerformClick()
        Assert.True(F.ButtonPrint.Enabled)
        For Each I As ListViewItem In F.ListView1.Items
            I.Checked = False
        Next
        Assert.Null(F.DGV1.DataSource)
        Assert.False(F.ButtonPrint.Enabled)
    End Sub

    <Fact>
    Public Sub RoomOccupancyRateEndsWithTheTotalOfAllRooms()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        FrontOfficeSteps.QuickCheckIn("102", "ANIL MENON")
        FrontOfficeSteps.CheckOut("101", False)
        FrontOfficeSteps.CheckOut("102", False)
        ' The report fills its rooms in house on its first activation, as a child of the shown main window.
        G_IdleTime = 999 : G_AutoLogoutTime = 999
        Main.Show()
        Application.DoEvents()
        Main.Starttimers(False)
        Main.RoomOccupancyRateToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Dim F = Application.OpenForms.OfType(Of Frm_RoomFrequency).Single
        F.ButtonRefresh.PerformClick()
        Dim Rows = F.DGV1.Rows.Cast(Of DataGridViewRow).Select(Function(R) Convert.ToString(R.Cells(0).Value).Trim & "=" & Convert.ToString(R.Cells(1).Value)).ToList
        ' Each room was occupied once, so each row reads 1, and the closing Total row sums them to
        ' 2.
        Assert.Equal({"101=1", "102=1", "Total=2"}, Rows)
    End Sub

    <Fact>
    Public Sub GSTAddonListsTheBillsOfThePeriod()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        FrontOfficeSteps.CheckOut("101", False)
        Main.OGSTAddonReportToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_GST1Addon).Single
        F.RBB2C.Checked = True
        F.ActiveDPNet1.DP1.Value = Now.Date
        F.ActiveDPNet1.DP2.Value = Now.Date.AddDays(1)
        Dim Cells = NextReport(Sub() F.Button1.PerformClick())
        Assert.DoesNotContain(Harness.Messages, Function(M) M.Contains("Ambiguous"))
        ' Both sides are brought to two decimals: total1 is formatted "0.00", and each numeric
        ' report cell goes through CDec and the same format, so 1680 and "1680.00" compare equal;
        ' non-numeric cells pass through unchanged.
        Assert.Contains(CDec(Harness.Scalar("select total1 from billhist1")).ToString("0.00"), Cells.Select(Function(C) If(IsNumeric(C), CDec(C).ToString("0.00"), C)))
    End Sub
End Class
