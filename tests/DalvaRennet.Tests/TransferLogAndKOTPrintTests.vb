Imports DalvaRen.net
Imports Xunit

' Transfer of Entries lists an account's vouchers (ledger), Access Log Analysis switched to
' DUP lists the log (acclogdup) and a running order's bill raised with its KOTs prints them with the items (kititem).
Public Class TransferLogAndKOTPrintTests
    Inherits RestaurantTest

    Private Shared ReadOnly Property Main As RMSMain
        Get
            Return DalvaRen.net.My.MyProject.Forms.RMSMain
        End Get
    End Property

    ' RMS Configuration with "5-Close the KOT on finalising the bill" ticked (and, when Cut, the outlet's CUT-KOT Print).
    Private Shared Sub CloseKOTsOnBilling(Optional ByVal Cut As Boolean = False)
        DalvaRen.net.My.MyProject.Forms.Frm_Settings.Close()
        Main.RMSConfigurationToolStripMenuItem.PerformClick()
        Dim S As Frm_Settings = DalvaRen.net.My.MyProject.Forms.Frm_Settings
        S.Chk_g_closeimmediate.Checked = True
        If Cut Then S.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells("outlet").Value) = "RESTAURANT").Cells("enableautocut").Value = 1
        S.ButtonUpdate.PerformClick()
        S.Close()
    End Sub

    <Fact>
    Public Sub TransferOfEntriesListsAnAccountsVouchersWithDatesAndAmounts()
        Dim FY As Integer = Harness.Scalar("select max(fy) from finyear where company=1")
        Dim D As Date = BOFYFY(FY).AddMonths(2)
        Assert.True(AccountsReportsTests.PostJournal(D, New Object() {"Debit", "MISCELLANEOUS EXPENSES", "OFFICE TEA", 400}, New Object() {"Credit", "MISCELLANEOUS INCOME", "OFFICE TEA", 400}))
        DalvaRen.net.My.MyProject.Forms.PbAccMain.BalanceTreansferFrom1ToOtherToolStripMenuItem.PerformClick()
        Dim F As Frm_BalanceTrFr = DalvaRen.net.My.MyProject.Forms.Frm_BalanceTrFr
        F.ComboBoxGL1.SelectedIndex = F.ComboBoxGL1.FindStringExact("MISCELLANEOUS EXPENSES")
        F.Button1.PerformClick()
        Dim I As ListViewItem = F.ListView1.Items.Cast(Of ListViewItem).Single
        Assert.Equal({Format(D, "dd/MM/yyyy"), "OFFICE TEA"}, {I.Text, I.SubItems(1).Text})
        Assert.Equal({400D, 0D}, {CDec(I.SubItems(2).Text), CDec(I.SubItems(3).Text)})
    End Sub

    <Fact>
    Public Sub AccessLogAnalysisSwitchedToDUPListsTheLog()
        CloseKOTsOnBilling()
        Main.AccessLogAnalysisToolStripMenuItem.PerformClick()
        Dim F As Frm_AcclogReader = DalvaRen.net.My.MyProject.Forms.Frm_AcclogReader
        F.Button1.PerformClick()
        Assert.Equal("DUP", F.Button1.Text)
        Harness.Messages.Clear()
        F.ButtonRefresh.PerformClick()
        Assert.Empty(Harness.Messages)
        Assert.Contains(F.DGV1.Rows.Cast(Of DataGridViewRow), Function(R) CStr(R.Cells("Details").Value).StartsWith("Configuration Settings Changed"))
    End Sub

    ' The KOT printer is set in "A-Set DMP Printers"; the bill is raised with "Do not Print KOT(s)" cleared.
    <Fact>
    Public Sub ABillRaisedWithItsKOTsPrintsTheKOTsWithTheItems()
        RunningOrderTests.SetUpRestaurant()
        CloseKOTsOnBilling(True)
        Dim Kots As String = IO.Path.Combine(Application.StartupPath, "spool", "KOTS.txt")
        IO.File.Delete(Kots)
        Main.ASetDMPPrintersToolStripMenuItem.PerformClick()
        Dim P As Frm_SetPrinter = DalvaRen.net.My.MyProject.Forms.Frm_SetPrinter
        P.LabelPriner3.Text = "BILLS"
        P.LabelPriner4.Text = "KOTS"
        P.ButtonUpdate.PerformClick()
        P.Close()
        RunningOrderTests.Order("5", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final.CheckBox1.Checked = False
        ' With the KOTs closed on billing, the bill's Update shows its payment and Generate raises it (in cash).
        RunningOrderTests.Bill("5", True).ButtonGenerate.PerformClick()
        Dim Printed As String = IO.File.ReadAllText(Kots)
        IO.File.Delete(Kots)
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "spool", "BILLS.txt"))
        Assert.Contains("Collect from : SOUPS", Printed)
        Assert.Matches("TOMATO SOUP +2", Printed)
        Assert.Matches("LIME SODA +1", Printed)
    End Sub

    ' The DMP KOT print of a bill whose lines are missing says so instead of printing nothing without a word.
    <Fact>
    Public Sub TheDmpKOTPrintOfABillWithNoLinesSaysSo()
        Harness.Scalar("insert into kithist1 (bno,outlet,txndt) values (42,1,getdate())")
        printdmpkot(42)
        Assert.Contains("1-Data not available", Harness.Messages)
    End Sub
End Class
