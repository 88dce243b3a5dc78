Imports DalvaRen.net
Imports Xunit

' Under Mono the travel desk's window (PowerTA) opens at its designed size with its menus in reach, and the
' accounts' due-letter printing (Frm_BR) lists a debtor linked to another company's account and prints his dues.
Public Class TravelAccountsMonoTests
    Implements IDisposable

    Public Sub New()
        Screens.LoggedInOnce()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Screens.CloseForms()
    End Sub

    <Fact>
    Public Sub TheTravelDeskOpensAtItsDesignedSizeAndItsMenuOpensAForm()
        Dim TA As PowerTA = DalvaRen.net.My.MyProject.Forms.PowerTA
        TA.Show()
        Application.DoEvents()
        Assert.True(TA.ClientSize.Width >= 1008 AndAlso TA.ClientSize.Height >= 662, TA.ClientSize.ToString)
        Assert.True(TA.ClientRectangle.Contains(TA.MenuStrip.Bounds) AndAlso TA.ClientRectangle.Contains(TA.ToolStrip1.Bounds))
        Open(Of Frm_TA_City)(TA.CityMasterToolStripMenuItem)
    End Sub

    ' Opens a sundry debtor with an e-mail in the company chosen, from GL Account Opening.
    Private Shared Sub Debtor(ByVal Main As PbAccMain, ByVal Company As Integer)
        Dim F = Open(Of Frm_GLOpen)(Main.GLAccountOpeningToolStripMenuItem)
        F.ComboBoxCompany.SelectedValue = Company
        F.TBName.Text = "RAVI TRADERS"
        F.ComboBoxFlag.SelectedIndex = F.ComboBoxFlag.FindStringExact("SUNDRY DEBTORS")
        F.ComboBoxAsset.SelectedIndex = 1
        F.TBEmail.Text = "ravi@example.com"
        F.ButtonSave.PerformClick()
        F.Close()
    End Sub

    ' The accounts' window, with company 1's debtor RAVI TRADERS linked to company 2's and debited today for a tour.
    Private Shared Function LinkedDebtorsTour() As PbAccMain
        Dim Main As PbAccMain = DalvaRen.net.My.MyProject.Forms.PbAccMain
        Main.Show()
        Application.DoEvents()
        Dim C = Open(Of Frm_CreateCo)(Main.CreateCompanyToolStripMenuItem)
        C.TB_name.Text = "SEA TRAVELS"
        Harness.Answers.Enqueue(DialogResult.Yes)
        C.ButtonUpdate.PerformClick()
        C.Close()
        Debtor(Main, 2)
        Debtor(Main, 1)
        Dim L = Open(Of Frm_GLLink)(Main.GLLINKToolStripMenuItem)
        L.ComboBoxCompany.SelectedValue = 1
        L.ComboBoxAccount.SelectedIndex = L.ComboBoxAccount.FindStringExact("RAVI TRADERS")
        L.ComboBoxCompany2.SelectedValue = 2
        L.ComboBoxAccount2.SelectedIndex = L.ComboBoxAccount2.FindStringExact("RAVI TRADERS")
        L.ButtonLink.PerformClick()
        L.Close()
        ' A journal: the debtor debited for a tour, income credited.
        Main.PrintToolStripButton.PerformClick()
        Dim V As Frm_VPost_New = DalvaRen.net.My.MyProject.Forms.Frm_VPost_New
        V.ComboBoxType.SelectedIndex = 2
        For Each Row In {Tuple.Create("Debit", "RAVI TRADERS"), Tuple.Create("Credit", "MISCELLANEOUS INCOME")}
            Dim R As Integer = V.Grid1.Rows.Add()
            V.Grid1(0, R).Value = Row.Item1
            V.Grid1.CurrentCell = V.Grid1(1, R)
            V.PbList1.TXTSelection.Text = "." & Row.Item2
            GetType(Frm_VPost_New).GetMethod("PbList1_KeyDown1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(V, {V.PbList1, New KeyEventArgs(Keys.Enter)})
            V.Grid1.Rows(R).Cells("narration").Value = "MUNNAR TOUR"
            V.Grid1.Rows(R).Cells("amount").Value = 4500D
        Next
        Harness.Answers.Enqueue(DialogResult.Yes)
        V.ButtonSave.PerformClick()
        V.Close()
        Return Main
    End Function

    <Fact>
    Public Sub TheDueLetterListsALinkedDebtorAndPrintsHisDues()
        Dim Main = LinkedDebtorsTour()
        Dim B = Open(Of Frm_BR)(Main.DBillReceivableDueLetterPrintingToolStripMenuItem)
        Dim Actno = Harness.Scalar("select cgp_actno from glprimld where company=1 and cgp_desc='RAVI TRADERS'")
        ' The e-mail box (TBNUmber) gives its text in proper case.
        Assert.Equal({"RAVI TRADERS", "ravi@example.com", CStr(Actno)}, {"CName", "Email", "cgp_actno"}.Select(Function(N) Convert.ToString(B.DGV1.Rows(0).Cells(N).Value).Trim), StringComparer.OrdinalIgnoreCase)
        Harness.Messages.Clear()
        Dim Printed = Screens.NextReport(Sub() B.Button3.PerformClick())
        Assert.Contains("MUNNAR TOUR", Printed)
        Assert.Empty(Harness.Messages)
    End Sub

    ' The letter puts its day count, from the date chosen (today), for the letter text's "xxxxx", which the settings box
    ' saves in proper case.
    <Fact>
    Public Sub TheDueLetterPutsItsDaysForTheTextsPlaceholder()
        Dim Main = LinkedDebtorsTour()
        Dim S As Frm_Settings = DalvaRen.net.My.MyProject.Forms.Frm_Settings
        LoadForm(S)
        S.TBTEXT.Text = "Unpaid for more than xxxxx days."
        S.ButtonUpdate.PerformClick()
        S.Close()
        Dim B = Open(Of Frm_BR)(Main.DBillReceivableDueLetterPrintingToolStripMenuItem)
        Assert.Equal("Unpaid For More Than 0 Days.", AccountsReportsTests.LetterText(Sub() B.Button3.PerformClick()))
    End Sub
End Class
