' Drives HMSMain's menus to check three things. The revenue report refreshes with no message. A
' regular guest's stored rates are offered by rent type at Quick Check-In. A Service B bill's GST
' reaches both the printed slip and Guest Dues.
Imports DalvaRen.net
Imports Xunit

' Revenue Reports 2 refreshes without a message, a regular guest's rate follows the rent type chosen at
' check-in, and a Service B bill carries its outlet's GST to its print and to the room.
Public Class FrontOfficeRatesAndGstTests
    Inherits HotelWindowTest

    <Fact>
    Public Sub RevenueReports2RefreshesWithoutAMessage()
        Main.RevenueReports2ToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_revenue2).Single
        ' Yesterday is chosen as the report date. The refresh must leave Harness.Messages empty
        ' and enable printing.
        F.ActiveDPNet1.DP1.Value = Now.Date.AddDays(-1)
        F.ButtonRefresh.PerformClick()
        Assert.Empty(Harness.Messages)
        Assert.True(F.ButtonPrint.Enabled)
    End Sub

    <Fact>
    Public Sub RegularGuestIsOfferedTheRateOfTheChosenRentType()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        ' The regular guest is stored with rates 2000 and 1600. Choosing CORPORATE later expects
        ' 1600 in the rent box.
        FrontOfficeSteps.RegularGuestRates("101", "RAVI KUMAR", "2000", "1600")
        FrontOfficeSteps.ChartAt("102").QuickCheckInToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_QCheckUNew).Single
        F.TabControl2.SelectedIndex = 1
        F.ButtonRefreshNGComboboxGuestName.PerformClick()
        F.ComboBoxRGGuestNames.SelectedIndex = F.ComboBoxRGGuestNames.FindStringExact("RAVI KUMAR")
        F.ComboBoxFoodPlan.SelectedIndex = F.ComboBoxFoodPlan.FindStringExact("EP")
        F.ComboBoxRentType.SelectedIndex = F.ComboBoxRentType.FindStringExact("CORPORATE")
        F.ButtonNGNext1.PerformClick()
        F.TbNumber2Male.Text = "1"
        Assert.Equal("1600.00", F.TbNumber2Rent.Text)
    End Sub

    <Fact>
    Public Sub ServiceBBillCarriesItsOutletsGSTToItsPrintAndTheRoom()
        FrontOfficeSteps.OpenLocalCalls("12")
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        G_KOTBILLPRINTER = IO.Path.GetTempFileName
        Main.TSMServiceBBilling.PerformClick()
        Dim P = Application.OpenForms.OfType(Of Frm_Phone).Single
        P.ComboBoxMOP.SelectedIndex = 1
        P.ComboBoxRoom.SelectedIndex = P.ComboBoxRoom.FindStringExact("101")
        ' The row is added straight to the grid's DataTable, with values in column order: item,
        ' then amount.
        CType(P.DGV1.DataSource, DataTable).Rows.Add("SHIRTS", 44.5D)
        Harness.Answers.Enqueue(DialogResult.OK)
        P.ButtonSave.PerformClick()
        P.Close()
        Dim Printed As String = IO.File.ReadAllText(G_KOTBILLPRINTER)
        IO.File.Delete(G_KOTBILLPRINTER)
        ' 6% CGST and 6% SGST of 44.50 are 2.67 each, so stamt is 5.34 and the bill is 44.50 +
        ' 5.34 = 49.84. That same total appears on the print and under Bills on Room.
        Assert.Equal(5.34D, CDec(Harness.Scalar("select stamt from phone")))
        Assert.Matches("SHIRTS +44\.50[\s\S]*CGST @6\.00% +2\.67[\s\S]*SGST @6\.00% +2\.67[\s\S]* 49\.84", Printed)
        Main.FGuestDuesNewToolStripMenuItem.PerformClick()
        Dim D = Application.OpenForms.OfType(Of Frm_GuestDues2).Single
        Dim R = D.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Room").Value) = "101")
        Assert.Equal(49.84D, CDec(R.Cells("Bills on Room").Value))
    End Sub
End Class
