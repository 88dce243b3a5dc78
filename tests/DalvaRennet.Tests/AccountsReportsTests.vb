' Checks the accounts reports against accounts and journals entered through the forms themselves.
' OpenAccount drives GL Account Opening and PostJournal drives Voucher Posting, so every fact
' starts from screen-made data on top of what the constructor sets up. Results are read from grid
' cells, Harness's collected messages, SQL or written files. Reflection calls private grid
' handlers where a fact needs an event that a click can't raise. Queued calls or a timer act on
' windows that open while a click is still running. Dispose closes both Frm_ and FRM_ forms
' between facts.
Imports DalvaRen.net
Imports Xunit

' The accounts' outstanding bills, age analysis, collective dues, bank reconciliation, cash flow,
' P/L sub-groups, year blocking and Excel export on a fresh database, the masters entered through their forms.
Public Class AccountsReportsTests
    Implements IDisposable

    Dim FY As Integer

    Public Sub New()
        Harness.BehindLicence()
        ' Latest financial year of company 1; OpenAccount's lookup and the dates below are based
        ' on it.
        FY = Harness.Scalar("select max(fy) from finyear where company=1")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            ' FRM_ is checked too, since FRM_SundryCreditors uses that prefix.
            If F.GetType.Name.StartsWith("Frm_") OrElse F.GetType.Name.StartsWith("FRM_") Then F.Close()
        Next
    End Sub

    ' Opens an account through GL Account Opening and gives its number.
    Private Function OpenAccount(ByVal Name As String, ByVal Flag As Integer, Optional ByVal Asset As Integer = 0, Optional ByVal OnAc As Integer = 0) As Integer
        Dim F As Frm_GLOpen = DalvaRen.net.My.MyProject.Forms.Frm_GLOpen
        F.ComboBoxCompany.SelectedValue = 1
        LoadForm(F)
        ' New clears the form first, because the same default instance serves every call within a
        ' fact.
        F.ButtonNew.PerformClick()
        F.TBName.Text = Name
        F.ComboBoxFlag.SelectedValue = Flag
        F.ComboBoxAsset.SelectedIndex = Asset
        F.ComboBoxOnAc.SelectedIndex = OnAc
        F.ButtonSave.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("New Account Opened"))
        ' Cleared so that a later check cannot match this account's message.
        Harness.Messages.Clear()
        Return CInt(Harness.Scalar("select cgp_actno from glprimld where company=1 and cgp_desc='" & Name & "' and fy=" & FY))
    End Function

    <Fact>
    Public Sub ABankOpenedAsABankIsListedAndItsEntriesReconcile()
        Dim Bank As Integer = OpenAccount("STATE BANK", 29)
        Dim D As Date = BOFYFY(FY).AddMonths(2)
        ' 4000 is debited to the new bank against MISCELLANEOUS INCOME; selecting the bank by its
        ' number must then show its title.
        Assert.True(PostJournal(D, New Object() {"Debit", "STATE BANK", "CHEQUE 1234", 4000}, New Object() {"Credit", "MISCELLANEOUS INCOME", "CHEQUE 1234", 4000}))
        Dim F As Frm_Recon = DalvaRen.net.My.MyProject.Forms.Frm_Recon
        LoadForm(F)
        F.ComboBoxBank.SelectedValue = Bank
        Assert.Equal("STATE BANK", F.ComboBoxBank.Text)
        F.CheckBoxPending.Checked = True
        ' Row 0 is the single pending entry; clearing it three days later and saving puts the
        ' whole 4000 in the bank's balance as Dr.
        F.DGV1.Rows(0).Cells("Cleared On").Value = D.AddDays(3)
        F.ButtonSave.PerformClick()
        Assert.Equal("Y", CStr(Harness.Scalar("select recon from vouchers where actnum=" & Bank)))
        Assert.Contains("Balance as per bank 4000.00 Dr", F.LabelBal.Text)
    End Sub

    <Fact>
    Public Sub TwoProfitAndLossSubGroupsTakeTheirAccounts()
        Dim F As Frm_PLGroup = DalvaRen.net.My.MyProject.Forms.Frm_PLGroup
        LoadForm(F)
        For Each Name As String In {"ROOMS DIVISION", "F&B DIVISION"}
            F.TbNumber1.Text = Name
            F.ButtonADD.PerformClick()
        Next
        ' The end-edit handler is private, so it is fetched once and invoked after each edit, with
        ' CurrentCell and the event's column and row all on the edited cell.
        Dim Handler = GetType(Frm_PLGroup).GetMethod("DGV1_CellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each Pair As String() In {New String() {"MISCELLANEOUS EXPENSES", "ROOMS DIVISION"}, New String() {"F&B VEGETABLES", "F&B DIVISION"}}
            Dim R As DataGridViewRow = F.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(X) CStr(X.Cells("title").Value) = Pair(0))
            F.DGV1.CurrentCell = R.Cells("subgrp")
            R.Cells("subgrp").Value = Pair(1)
            Handler.Invoke(F, {F.DGV1, New DataGridViewCellEventArgs(R.Cells("subgrp").ColumnIndex, R.Index)})
        Next
        ' The checks by number rely on those two titles being accounts 31 and 3 in the new
        ' database.
        Assert.Equal("ROOMS DIVISION", CStr(Harness.Scalar("select s.name from glprimld g join glsubgrp s on s.code=g.subgrp where g.cgp_actno=31 and g.fy=" & FY)))
        Assert.Equal("F&B DIVISION", CStr(Harness.Scalar("select s.name from glprimld g join glsubgrp s on s.code=g.subgrp where g.cgp_actno=3 and g.fy=" & FY)))
    End Sub

    <Fact>
    Public Sub CashFlowStatementShowsTheMonthsFlows()
        Dim D As Date = BOFYFY(FY).AddMonths(2)
        Dim R As Frm_OnAcRc = DalvaRen.net.My.MyProject.Forms.Frm_OnAcRc
        LoadForm(R)
        ' A 400 on-account receipt from party 23 into cash, dated D.
        R.ComboBoxParty.SelectedValue = 23
        R.ComboBoxCash.SelectedValue = 1
        R.DateTimePicker1.Value = D
        R.TBAmount.Text = "400"
        R.ButtonSave.PerformClick()
        Dim F As Frm_CashFlow = DalvaRen.net.My.MyProject.Forms.Frm_CashFlow
        LoadForm(F)
        F.ButtonGenerate.PerformClick()
        Assert.DoesNotContain(Harness.Messages, Function(M) M.StartsWith("Exception"))
        Dim Cash As DataGridViewRow = F.Grid1.Rows.Cast(Of DataGridViewRow).Single(Function(X) CStr(X.Cells("Title of Account").Value) = "CASH")
        ' Cash's column for D's month, named by the full month name, shows -400, the debit's
        ' stored sign; the next month shows 0.
        Assert.Equal(-400D, CDec(Cash.Cells(Format(D, "MMMM")).Value))
        Assert.Equal(0D, CDec(Cash.Cells(Format(D.AddMonths(1), "MMMM")).Value))
    End Sub

    <Fact>
    Public Sub AJournalDatedBeforeTheBlockIsRefused()
        Dim B As Frm_BlockFY = DalvaRen.net.My.MyProject.Forms.Frm_BlockFY
        LoadForm(B)
        ' Blocking up to three months into the year makes a journal dated two months in fail with
        ' the out-of-year message, and no voucher is written.
        B.DateTimePicker1.Value = BOFYFY(FY).AddMonths(3)
        B.ButtonBlock.PerformClick()
        Assert.False(PostJournal(BOFYFY(FY).AddMonths(2), New Object() {"Debit", "MISCELLANEOUS EXPENSES", "TEA", 400}, New Object() {"Credit", "CASH", "TEA", 400}))
        Assert.Contains("Transaction Date beyond the Financial Year", Harness.Messages)
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from vouchers")))
    End Sub

    <Fact>
    Public Sub ExportWritesTheChosenRowsToAnExcelFile()
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath, "export" & Guid.NewGuid.ToString("N") & ".xlsx")
        Dim F As Frm_Export2Excel = DalvaRen.net.My.MyProject.Forms.Frm_Export2Excel
        LoadForm(F)
        F.ComboBoxTABLES.SelectedValue = "glflag"
        F.ButtonGETField.PerformClick()
        For I As Integer = 0 To F.CLB1.Items.Count - 1
            ' Only the code and name fields are ticked.
            If {"code", "name"}.Contains(CStr(F.CLB1.Items(I)("name"))) Then F.CLB1.SetItemChecked(I, True)
        Next
        ' The filter keeps codes 1 and 29, ordered by code.
        F.TBNumber2.Text = "code in (1,29)"
        F.TbnUmber3.Text = "code"
        F.TbnUmber1.Text = File
        F.Button1.PerformClick()
        Assert.Contains(">>>>>> Export Completed <<<<<<", Harness.Messages)
        ' An .xlsx file is a zip archive; its shared strings must hold the kept rows' names and
        ' not one from outside the filter.
        Using Z As New IO.Compression.ZipArchive(IO.File.OpenRead(File))
            Dim Strings As String = New IO.StreamReader(Z.GetEntry("xl/sharedStrings.xml").Open).ReadToEnd
            Assert.Contains("CASH", Strings)
            Assert.Contains("BANK ACCOUNTS", Strings)
            Assert.DoesNotContain("SUNDRY DEBTORS", Strings)
        End Using
    End Sub

    ' A journal from Voucher Posting (opened from the accounts window's toolbar) dated D: each line is the account picked
    ' from the form's account list, Debit or Credit, its narration and amount; a line with a bill number settles that
    ' bill, picked in the bill-to-bill list the form opens on the line's narration. True when it is posted.
    Friend Shared Function PostJournal(ByVal D As Date, ByVal ParamArray Lines()() As Object) As Boolean
        Dim Main As PbAccMain = DalvaRen.net.My.MyProject.Forms.PbAccMain
        User.OneTime = True
        Main.Show()
        ' The toolbar button opens Voucher Posting, which is then reached through its default
        ' instance.
        Main.PrintToolStripButton.PerformClick()
        Dim F As Frm_VPost_New = DalvaRen.net.My.MyProject.Forms.Frm_VPost_New
        F.ComboBoxType.SelectedIndex = 2
        F.DateTimePicker1.Value = D
        For Row As Integer = 0 To Lines.Length - 1
            ' Rows are added until the grid has one for this line.
            Do While F.Grid1.Rows.Count <= Row
                F.Grid1.Rows.Add()
            Loop
            F.Grid1(0, Row).Value = Lines(Row)(0)
            F.Grid1.CurrentCell = F.Grid1(1, Row)
            ' Typing '.' plus the title must highlight exactly '.' + title + '.', which shows the
            ' account was found before Enter picks it into the line.
            F.PbList1.TXTSelection.Text = "." & CStr(Lines(Row)(1))
            Assert.Equal("." & CStr(Lines(Row)(1)) & ".", F.PbList1.LSTWords.Text)
            GetType(Frm_VPost_New).GetMethod("PbList1_KeyDown1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.PbList1, New KeyEventArgs(Keys.Enter)})
            ' A fifth element is the index of the bill to settle in the bill-to-bill list.
            If Lines(Row).Length > 4 Then
                F.Grid1.CurrentCell = F.Grid1(3, Row)
                Dim Bill As Integer = Lines(Row)(4)
                ' BeginInvoke queues the pick instead of running it now, so it runs from the
                ' message loop after GetPayee(0) has brought the bill list up; it then selects the
                ' bill and presses OK.
                F.BeginInvoke(New MethodInvoker(Sub()
                                                    Dim B As Frm_Bill2BillNew = DalvaRen.net.My.MyProject.Forms.Frm_Bill2BillNew
                                                    B.ListViewSubGL.Items(Bill).Selected = True
                                                    B.ButtonOK.PerformClick()
                                                End Sub))
                F.GetPayee(0)
            End If
            F.Grid1.Rows(Row).Cells("narration").Value = Lines(Row)(2)
            F.Grid1.Rows(Row).Cells("amount").Value = CDec(Lines(Row)(3))
        Next
        ' Cleared so the result reflects only this save; Yes is queued for its confirmation, and
        ' closing the form gives the next call a new instance.
        Harness.Messages.Clear()
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonSave.PerformClick()
        F.Close()
        Return Harness.Messages.Any(Function(M) M.StartsWith("Vouchers Posted Successfully"))
    End Function

    <Fact>
    Public Sub ABillToADebtorIsOutstandingUntilAReceiptAgainstItReducesIt()
        OpenAccount("ABC TRAVELS", 3, 1, 2)
        Dim D As Date = BOFYFY(FY).AddMonths(2)
        Assert.True(PostJournal(D, New Object() {"Debit", "ABC TRAVELS", "BILL 101", 5000}, New Object() {"Credit", "MISCELLANEOUS INCOME", "BILL 101", 5000}))
        ' The receipt's fifth value, 0, settles the first bill listed: 5000 - 4000 leaves 1000
        ' outstanding.
        Assert.True(PostJournal(D.AddDays(5), New Object() {"Credit", "ABC TRAVELS", "CHEQUE", 4000, 0}, New Object() {"Debit", "CASH", "CHEQUE", 4000}))
        Dim F As FRM_SundryCreditors = DalvaRen.net.My.MyProject.Forms.FRM_SundryCreditors
        LoadForm(F)
        F.ComboBoxType.SelectedIndex = 0
        Dim R As DataGridViewRow = F.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(X) CStr(X.Cells("Account").Value) = "ABC TRAVELS")
        Assert.Equal(1000D, CDec(R.Cells("Outstanding").Value))
    End Sub

    <Fact>
    Public Sub AgeAnalysisPutsEachBillInTheBandOfItsDays()
        OpenAccount("CITY TOURS", 3, 1, 2)
        For Each Bill As Integer() In {New Integer() {10, 5000}, New Integer() {120, 2000}, New Integer() {45, 3000}}
            ' Bills of 5000, 2000 and 3000 dated 10, 120 and 45 days ago land under 30, above 91
            ' and 31 to 60 days, leaving 61 to 90 at 0.
            Assert.True(PostJournal(Today.AddDays(-Bill(0)), New Object() {"Debit", "CITY TOURS", "BILL", Bill(1)}, New Object() {"Credit", "MISCELLANEOUS INCOME", "BILL", Bill(1)}))
        Next
        Dim F As Frm_AgeAnalysis = DalvaRen.net.My.MyProject.Forms.Frm_AgeAnalysis
        LoadForm(F)
        F.CB1.SelectedIndex = 0
        F.ButtonRefresh.PerformClick()
        Dim R As DataGridViewRow = F.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(X) "" & X.Cells("TITLE OF THE ACCOUNT").Value = "CITY TOURS")
        Assert.Equal({5000D, 3000D, 0D, 2000D}, {"LESS THAN 30 DAYS", "Between 31 to 60 days", "Between 61 to 90 days", "above 91 days"}.Select(Function(C) CDec(R.Cells(C).Value)).ToArray)
        ' The consolidated view, opened and closed, leaves the main grid's Print its own query.
        Dim PrintSQL As Reflection.FieldInfo = GetType(Frm_AgeAnalysis).GetField("PrintSQL", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim Before As String = PrintSQL.GetValue(F)
        F.ButtonCollective.PerformClick()
        F.ButtonClose.PerformClick()
        Assert.Equal(Before, PrintSQL.GetValue(F))
    End Sub

    ' A right-click on a bill-to-bill debtor clears its travel desk's on-account balance (no screen writes tdmaster or an
    ' account's travel desk number, so they are set here by SQL).
    <Fact>
    Public Sub AgeAnalysisRightClickOnABillToBillDebtorClearsItsTravelDesksOnAccountBalance()
        OpenAccount("CITY TOURS", 3, 1, 2)
        Assert.True(PostJournal(Today.AddDays(-10), New Object() {"Debit", "CITY TOURS", "BILL", 5000}, New Object() {"Credit", "MISCELLANEOUS INCOME", "BILL", 5000}))
        ' CITY TOURS gets travel desk 7 with 1500 on account; desk 8's 800 must stay untouched.
        Harness.Scalar("update glprimld set tdno=7 where company=1 and cgp_desc='CITY TOURS' insert into tdmaster (company,onacbal,tdno) values (1,1500,7) insert into tdmaster (company,onacbal,tdno) values (1,800,8)")
        Dim F As Frm_AgeAnalysis = DalvaRen.net.My.MyProject.Forms.Frm_AgeAnalysis
        LoadForm(F)
        F.CB1.SelectedIndex = 0
        F.ButtonRefresh.PerformClick()
        Dim R As DataGridViewRow = F.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(X) "" & X.Cells("TITLE OF THE ACCOUNT").Value = "CITY TOURS")
        ' The header, the totals row, then the account.
        For Each Row As Integer In {-1, F.DGV1.Rows.Count - 1, R.Index}
            ' Right-clicks on the header (row -1) and on the totals row must change nothing; only
            ' the right-click on the account row clears desk 7.
            GetType(Frm_AgeAnalysis).GetMethod("DGV1_CellMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.DGV1, New DataGridViewCellMouseEventArgs(0, Row, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))})
        Next
        Assert.Equal(0D, CDec(Harness.Scalar("select onacbal from tdmaster where tdno=7")))
        Assert.Equal(800D, CDec(Harness.Scalar("select onacbal from tdmaster where tdno=8")))
    End Sub

    ' The letter text that a click opens the report window with (the window clears G_Cry as it closes).
    Friend Shared Function LetterText(ByVal Click As Action) As Object
        Dim Text As Object = Nothing
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing while the click waits
        ' on the report window.
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim V = Application.OpenForms.OfType(Of Frm_Cry_ReportViewer).FirstOrDefault(Function(X) X.Visible)
                               If V Is Nothing Then Exit Sub
                               T.Stop()
                               ' CryPara1 is read before Close because closing clears G_Cry, and
                               ' closing the viewer lets the click return.
                               Text = G_Cry.CryPara1
                               V.Close()
                           End Sub
        T.Start()
        Click()
        ' Stopped again in case no viewer ever appeared, in which case Text stays Nothing.
        T.Stop()
        Return Text
    End Function

    ' The due letter from a debtor's balance puts the days since his newest open bill for the letter text's "xxxxx"
    ' (which the settings box saves in proper case).
    <Fact>
    Public Sub TheDueLetterCountsTheDaysSinceTheNewestBill()
        OpenAccount("ABC TRAVELS", 3, 1, 2)
        ' Bills 60 and 40 days old; the newer one sets the count at 40.
        For Each Days As Integer In {60, 40}
            Assert.True(PostJournal(Today.AddDays(-Days), New Object() {"Debit", "ABC TRAVELS", "BILL", 1000}, New Object() {"Credit", "MISCELLANEOUS INCOME", "BILL", 1000}))
        Next
        Dim S As Frm_Settings = DalvaRen.net.My.MyProject.Forms.Frm_Settings
        LoadForm(S)
        S.TBTEXT.Text = "Unpaid for more than xxxxx days."
        S.ButtonUpdate.PerformClick()
        S.Close()
        Dim F As Frm_ShiftF12 = DalvaRen.net.My.MyProject.Forms.Frm_ShiftF12
        LoadForm(F)
        ' The current cell goes on the debtor's row, whose balance the letter is built from.
        F.DGV1.CurrentCell = F.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(R) ("" & R.Cells(0).Value).Trim = "ABC TRAVELS").Cells(4)
        ' xxxxx becomes 40 in the proper-cased text the settings saved.
        Assert.Equal("Unpaid For More Than 40 Days.", LetterText(Sub() F.DueLetterPrint.PerformClick()))
    End Sub

    <Fact>
    Public Sub CollectiveDuesListTheSundryDebtorsWithTheirBalances()
        OpenAccount("ABC TRAVELS", 3, 1, 2)
        OpenAccount("CITY TOURS", 3, 1, 2)
        ' One journal debits 5000 and 1200 to the two debtors against 6200 of income, so the rows
        ' are 5000.00 Dr, 1200.00 Dr and a 6200.00 Dr total.
        Assert.True(PostJournal(BOFYFY(FY).AddMonths(2), New Object() {"Debit", "ABC TRAVELS", "BILL", 5000}, New Object() {"Debit", "CITY TOURS", "BILL", 1200}, New Object() {"Credit", "MISCELLANEOUS INCOME", "BILLS", 6200}))
        Dim F As Frm_ShiftF12 = DalvaRen.net.My.MyProject.Forms.Frm_ShiftF12
        LoadForm(F)
        Dim Shown = F.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) ("" & R.Cells(0).Value).Trim & " " & ("" & R.Cells(1).Value).Trim).ToArray
        Assert.Equal({"ABC TRAVELS 5000.00 Dr", "CITY TOURS 1200.00 Dr", "Total 6200.00 Dr"}, Shown)
    End Sub
End Class
