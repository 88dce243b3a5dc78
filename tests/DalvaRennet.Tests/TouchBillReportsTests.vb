Imports DalvaRen.net
Imports Xunit

' A touch bill in the KOT-wise report and F12's printed sales, and the touch bill window's
' totals for a rate with paise.
Public Class TouchBillReportsTests
    Inherits RestaurantTest

    ' The touch order's bill is listed under the waiter list's first waiter in the KOT-wise report, its print and F12's print.
    <Fact>
    Public Sub ATouchBillIsListedInTheKOTWiseReportAndF12sPrint()
        Dim T = TouchScreenTests.OrderAtTable5()
        TouchScreenTests.GenerateBill(T)
        DalvaRen.net.My.MyProject.Forms.HMSMain.KOTWiseCheckingOfBillsToolStripMenuItem.PerformClick()
        Dim K As Frm_KOTWise = Application.OpenForms.OfType(Of Frm_KOTWise).First
        K.DTP1.Value = Today
        Assert.Equal({"RAJU", "RAJU"}, K.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("Waiter").Value).Trim).ToArray)
        Dim Printed = Screens.NextReport(Sub() K.ButtonPrint.PerformClick())
        Assert.Contains("TOMATO SOUP", Printed)
        Assert.Contains("RAJU", Printed)
        DalvaRen.net.My.MyProject.Forms.RMSMain.DailySalesReportOutletwiseToolStripMenuItem.PerformClick()
        Dim S As Frm_F12Sales = DalvaRen.net.My.MyProject.Forms.Frm_F12Sales
        Printed = Screens.NextReport(Sub() S.Btn_PrintWIN.PerformClick())
        Assert.Contains("RAJU", Printed)
    End Sub

    ' F12's "merged" print of the touch bill (its context menu) adds up the bill's amount columns and prints it with no error box.
    <Fact>
    Public Sub F12sMergedPrintOfATouchBillShowsNoError()
        Dim T = TouchScreenTests.OrderAtTable5()
        TouchScreenTests.GenerateBill(T)
        DalvaRen.net.My.MyProject.Forms.RMSMain.DailySalesReportOutletwiseToolStripMenuItem.PerformClick()
        Dim S As Frm_F12Sales = DalvaRen.net.My.MyProject.Forms.Frm_F12Sales
        Harness.Messages.Clear()
        S.TSMPRint2.PerformClick()
        Assert.Empty(Harness.Messages.Where(Function(M) Not M.StartsWith("c h e c k")))
    End Sub

    ' 2 TOMATO SOUP at 105.50 and a LIME SODA at 60: the bill window shows the total and final amount of the bill it saves.
    <Fact>
    Public Sub TheTouchBillWindowShowsTheBillItSaves()
        Dim T = TouchScreenTests.OrderAtTable5()
        Dim Total As String = "", Final As String = ""
        TouchScreenTests.GenerateBill(T, Sub(F)
                                             Total = F.LabelTotalAmount.Text
                                             Final = F.LabelFinal.Text
                                         End Sub)
        Assert.Equal("271.00", Total)
        Assert.Equal(CDec(Harness.Scalar("select finalamt from kithist1")).ToString("0.00"), Final)
    End Sub
End Class
