' Checks that a touch order of two items at table 5 goes to the kitchen as a single KOT, and that
' once billed, the waiter-wise sales report for outlet 1 lists exactly one waiter.
Imports DalvaRen.net
Imports Xunit

' A touch order's KOT and waiter (the waiter list's first waiter).
Public Class TouchOrderKOTTests
    Inherits RestaurantTest

    Private ReadOnly Main As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain

    <Fact>
    Public Sub ATouchOrderOfTwoItemsIsOneKOTUnderTheFirstWaiter()
        Dim T = TouchScreenTests.OrderAtTable5()
        ' Counting distinct kot values counts KOT numbers, not lines, so both item lines sharing
        ' one KOT give 1.
        Assert.Equal(1, CInt(Harness.Scalar("select count(distinct kot) from currentkot where pend_type=1 and pend_code='5'")))
        TouchScreenTests.GenerateBill(T)
        Main.ESalesReportWaiterwiseToolStripMenuItem.PerformClick()
        Dim W As Frm_WaiterWiseSale = Application.OpenForms.OfType(Of Frm_WaiterWiseSale).First
        W.ComboBoxOutlet.SelectedValue = 1
        Assert.Equal({"RAJU"}, W.ReportTable().Rows.Cast(Of DataRow).Select(Function(R) CStr(R("Waiter")).Trim).ToArray)
    End Sub
End Class
