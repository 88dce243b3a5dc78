' Drives the accounts forms against the data the constructor writes. Each fact loads a form's
' default instance, sets its controls and clicks its buttons. It then checks grid cells, the
' messages Harness collects, or rows read back by SQL. Debits are stored as negatives and credits
' as positives, so cash's opening of -100 shows as 100.00 Dr and reaches 400.00 Dr after the 300
' debit. Answers to confirmations are queued in Harness.Answers before the click that asks.
' Dispose closes the forms so the next fact gets new instances.
Imports DalvaRen.net
Imports Xunit

' The accounts forms (ledger, trial balance, P&L, balance sheet, accounts, opening balances,
' rewriting, year-end, bank reconciliation) on a fresh database: cash opens at 100 Dr against 100 Cr on
' HOTEL ACCOUNT CREDIT A/C, then cash 300 Dr to MISCELLANEOUS INCOME (a revenue account, al = 'Z').
Public Class AccountsFormsTests
    Implements IDisposable

    ''' <summary>
    ''' Latest financial year of company 1; every insert and check below is scoped to it.
    ''' </summary>
    Dim FY As Integer
    ''' <summary>
    ''' Two months after the year's start as BOFYFY gives it, so the date lies inside the year and
    ''' its month has a fixed row in the monthly views.
    ''' </summary>
    Dim D As Date

    Public Sub New()
        Harness.BehindLicence()
        FY = Harness.Scalar("select max(fy) from finyear where company=1")
        D = BOFYFY(FY).AddMonths(2)
        ' One batch: cash (1) opens at -100, account 25 at 100, account 32 gets al='Z', and
        ' journal grno 1 debits cash 300 and credits account 32 300 on D.
        Harness.Scalar("update glprimld set opgbal=-100,balance=-100 where cgp_actno=1 update glprimld set opgbal=100,balance=100 where cgp_actno=25 update glprimld set al='Z' where cgp_actno=32 " &
            "insert into vouchers (company,fy,actnum,txndt,amt,amttyp,partic,grno,txnno) values (1," & FY & ",1,'" & Format(D, "dd MMM yyyy") & "',300,'D','BY MISC INCOME',1,1) " &
            "insert into vouchers (company,fy,actnum,txndt,amt,amttyp,partic,grno,txnno) values (1," & FY & ",32,'" & Format(D, "dd MMM yyyy") & "',300,'C','TO CASH',1,2)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the collection first, because closing a form removes it from
        ' Application.OpenForms while the loop runs.
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name.StartsWith("Frm_") Then F.Close()
        Next
    End Sub

    Private Function LastRow(ByVal G As DataGridView, ByVal Column As String) As Decimal
        ' Reads the grid's last row, where the trial balance and balance sheet put their totals.
        Return CDec(G.Rows(G.Rows.Count - 1).Cells(Column).Value)
    End Function

    <Fact>
    Public Sub LedgerShowsTheOpeningAndARunningBalance()
        Dim F As Frm_Ledger = DalvaRen.net.My.MyProject.Forms.Frm_Ledger
        LoadForm(F)
        ' Account 1 is cash: row 0 is its 100.00 Dr opening and row 1 adds the 300 debit, 100 +
        ' 300 = 400.00 Dr.
        F.ComboBoxAccount.SelectedValue = 1
        F.ButtonProcess.PerformClick()
        Assert.Equal("Opening Balance", CStr(F.DGV1.Rows(0).Cells("Particulars").Value))
        Assert.Equal("100.00 Dr", CStr(F.DGV1.Rows(0).Cells("Balance").Value))
        Assert.Equal("400.00 Dr", CStr(F.DGV1.Rows(1).Cells("Balance").Value))
    End Sub

    <Fact>
    Public Sub TrialBalanceProfitAndLossAndBalanceSheetAgree()
        Dim T As Frm_Trial11 = DalvaRen.net.My.MyProject.Forms.Frm_Trial11
        LoadForm(T)
        ' Debits are cash's 400; credits are 100 on account 25 plus 300 on account 32, also 400.
        Assert.Equal(400D, LastRow(T.DGV1, "Debit"))
        Assert.Equal(400D, LastRow(T.DGV1, "Credit"))
        Dim P As Frm_PL = DalvaRen.net.My.MyProject.Forms.Frm_PL
        LoadForm(P)
        ' Nett Profit sits on the second-last row, its 300 in the Expenditure column.
        Assert.Equal("Nett Profit", CStr(P.DGV1.Rows(P.DGV1.Rows.Count - 2).Cells("Particulars").Value))
        Assert.Equal(300D, CDec(P.DGV1.Rows(P.DGV1.Rows.Count - 2).Cells("Expenditure").Value))
        Dim B As Frm_BLSheet = DalvaRen.net.My.MyProject.Forms.Frm_BLSheet
        LoadForm(B)
        Assert.Equal(300D, LastRow(B.DGV1, "Liabilities"))
        Assert.Equal(300D, LastRow(B.DGV1, "Assets"))
    End Sub

    <Fact>
    Public Sub AccountTotalsMonthsVouchersAndTheDrillDownShowTheSameEntries()
        Dim L As Frm_Ledger_Total = DalvaRen.net.My.MyProject.Forms.Frm_Ledger_Total
        LoadForm(L)
        ' Single fails unless exactly one CASH row exists; the amounts are compared as
        ' whole-number strings.
        Dim Cash As DataGridViewRow = L.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(R) CStr(R.Cells("Account").Value) = "CASH")
        Assert.Equal({"100.00 Dr", "300", "0", "400.00 Dr"}, {Cash.Cells("Opening").Value, CDec(Cash.Cells("Debit").Value).ToString("0"), CDec(Cash.Cells("Credit").Value).ToString("0"), Cash.Cells("Closing").Value})
        ' Three real rows are expected, the grid's blank new row excluded.
        Assert.Equal(3, L.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
        Dim M As Frm_GLTxn = DalvaRen.net.My.MyProject.Forms.Frm_GLTxn
        LoadForm(M)
        M.ComboBoxAccount.SelectedValue = 1
        M.MakeLedger()
        ' D is two months after the year's start, so its month is row 2; row 11, the twelfth
        ' month, still shows 400.00 Dr.
        Dim June As DataGridViewRow = M.DGV1.Rows(2)
        Assert.Equal(Format(D, "MMM yyyy"), CStr(June.Cells("Month").Value))
        Assert.Equal(300D, CDec(June.Cells("Debit").Value))
        Assert.Equal("400.00 Dr", CStr(M.DGV1.Rows(11).Cells("Balance").Value))
        Dim V As Frm_Vou_View = DalvaRen.net.My.MyProject.Forms.Frm_Vou_View
        LoadForm(V)
        Assert.Equal({"CASH", "MISCELLANEOUS INCOME"}, V.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) CStr(R.Cells("Account").Value)).ToArray)
        Dim T As Frm_Trial11 = DalvaRen.net.My.MyProject.Forms.Frm_Trial11
        LoadForm(T)
        T.DGV1.CurrentCell = T.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(R) CStr(R.Cells("Account").Value) = "CASH").Cells("Account")
        ' The private double-click handler is invoked with no event arguments, so it has to take
        ' the account from CurrentCell, set just above; it opens the drill-down on CASH.
        GetType(Frm_Trial11).GetMethod("DGV1_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(T, {T.DGV1, Nothing})
        Dim Drill As Frm_GLTxnDrill = DalvaRen.net.My.MyProject.Forms.Frm_GLTxnDrill
        Assert.Equal("CASH", Drill.Label1.Text)
        ' Row 1 of the drill-down carries the 300 entry and the running 400.00 Dr.
        Assert.Equal("400.00 Dr", CStr(Drill.DGV1.Rows(1).Cells("Balance").Value))
    End Sub

    <Fact>
    Public Sub NewAccountTakesItsCategorysGroupAndATitleIsUnique()
        Dim F As Frm_GLOpen = DalvaRen.net.My.MyProject.Forms.Frm_GLOpen
        F.ComboBoxCompany.SelectedValue = 1
        LoadForm(F)
        F.TBName.Text = "CAPITAL ACCOUNT"
        F.ComboBoxFlag.SelectedValue = 16
        F.TBCity.Text = "KOCHI"
        ' The new account must take category 16's group, which the join with glflag checks,
        ' together with the city typed.
        F.ButtonSave.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("New Account Opened"))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from glprimld g join glflag f on f.code=g.flag where g.cgp_desc='CAPITAL ACCOUNT' and g.grp=f.[group] and g.city='KOCHI' and g.fy=" & FY)))
        ' Saving again under the existing title CASH is refused.
        F.TBName.Text = "CASH"
        F.ButtonSave.PerformClick()
        Assert.Contains("An account with this title already exists", Harness.Messages)
    End Sub

    <Fact>
    Public Sub NewCategoryNeedsAGroupAndAccountTitlesAreRenamedInBulk()
        Dim C As Frm_GLFlag_Edit = DalvaRen.net.My.MyProject.Forms.Frm_GLFlag_Edit
        LoadForm(C)
        C.TBName.Text = "Bank Charges"
        ' With the group cleared, Add is refused; after group 7 is chosen the category is saved in
        ' upper case.
        C.ComboBoxGroup.SelectedIndex = -1
        C.ButtonAdd.PerformClick()
        Assert.Contains("Enter the name and select the group", Harness.Messages)
        C.ComboBoxGroup.SelectedValue = 7
        C.ButtonAdd.PerformClick()
        Assert.Equal(7, CInt(Harness.Scalar("select [group] from glflag where name='BANK CHARGES'")))
        Dim Q As Frm_GLEditQuarotro = DalvaRen.net.My.MyProject.Forms.Frm_GLEditQuarotro
        LoadForm(Q)
        ' Account 31's title is edited in mixed case and stored in upper case.
        Q.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(R) CInt(R.Cells("No.").Value) = 31).Cells("Account").Value = "Sundry expenses"
        Q.ButtonSave.PerformClick()
        Assert.Contains("Account titles saved", Harness.Messages)
        Assert.Equal("SUNDRY EXPENSES", CStr(Harness.Scalar("select cgp_desc from glprimld where cgp_actno=31")))
    End Sub

    <Fact>
    Public Sub OpeningBalanceAndRewriteRebuildTheBalances()
        Dim F As Frm_OpgBal = DalvaRen.net.My.MyProject.Forms.Frm_OpgBal
        LoadForm(F)
        Dim R As DataGridViewRow = F.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CInt(X.Cells("cgp_actno").Value) = 1)
        ' A 250 debit on cash is stored as opgbal -250.
        R.Cells("Debit").Value = 250D
        F.ButtonSave.PerformClick()
        Assert.Contains("Opening balances saved", Harness.Messages)
        Assert.Equal(-250D, CDec(Harness.Scalar("select opgbal from glprimld where cgp_actno=1")))
        ' All balances and the debit column for D's calendar month are zeroed, so only the rewrite
        ' can restore them.
        Harness.Scalar("update glprimld set balance=0,debit" & D.Month & "=0")
        Dim W As Frm_Rewrite = DalvaRen.net.My.MyProject.Forms.Frm_Rewrite
        LoadForm(W)
        Harness.Answers.Enqueue(DialogResult.Yes)
        W.ButtonRewrite.PerformClick()
        ' Rebuilt from the new opening: -250 - 300 = -550 for cash, 300 back in the month's debit
        ' column, and +300 for account 32's credit.
        Assert.Equal(-550D, CDec(Harness.Scalar("select balance from glprimld where cgp_actno=1")))
        Assert.Equal(300D, CDec(Harness.Scalar("select debit" & D.Month & " from glprimld where cgp_actno=1")))
        Assert.Equal(300D, CDec(Harness.Scalar("select balance from glprimld where cgp_actno=32")))
    End Sub

    <Fact>
    Public Sub NewYearCarriesClosingBalancesAndOnlyAnEarlierYearCanBeDetached()
        ' Closing balances are set directly: cash -400, account 32 +300.
        Harness.Scalar("update glprimld set balance=-400 where cgp_actno=1 update glprimld set balance=300 where cgp_actno=32")
        Dim I As Frm_InitFY = DalvaRen.net.My.MyProject.Forms.Frm_InitFY
        LoadForm(I)
        ' Yes answers the confirmation; the new year must start exactly one year after the old
        ' one.
        Harness.Answers.Enqueue(DialogResult.Yes)
        I.ButtonInit.PerformClick()
        Dim NewFY As Integer = Harness.Scalar("select max(fy) from finyear where company=1")
        Assert.True(NewFY > FY)
        Assert.Equal(BOFYFY(FY).AddYears(1), BOFYFY(NewFY))
        ' Cash carries its -400 forward as the opening, while account 32, marked al='Z', starts
        ' the new year at 0.
        Assert.Equal(-400D, CDec(Harness.Scalar("select opgbal from glprimld where cgp_actno=1 and fy=" & NewFY)))
        Assert.Equal(0D, CDec(Harness.Scalar("select opgbal from glprimld where cgp_actno=32 and fy=" & NewFY)))
        Dim X As Frm_FYDetach = DalvaRen.net.My.MyProject.Forms.Frm_FYDetach
        LoadForm(X)
        ' Before a year is chosen, Detach refuses with the latest-year message; FY is then chosen
        ' and confirmed, which removes its finyear and voucher rows and keeps the new year's
        ' accounts.
        X.ButtonDetach.PerformClick()
        Assert.Contains("The latest financial year can not be detached", Harness.Messages)
        X.ComboBoxFY.SelectedValue = FY
        Harness.Answers.Enqueue(DialogResult.Yes)
        X.ButtonDetach.PerformClick()
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from finyear where fy=" & FY)))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from vouchers where fy=" & FY)))
        Assert.True(CInt(Harness.Scalar("select count(*) from glprimld where fy=" & NewFY)) > 0)
    End Sub

    <Fact>
    Public Sub OnAccountReceiptDebitsCashAndLeavesThePartyOpenInTheRegister()
        Dim F As Frm_OnAcRc = DalvaRen.net.My.MyProject.Forms.Frm_OnAcRc
        LoadForm(F)
        F.ComboBoxParty.SelectedValue = 23
        F.ComboBoxCash.SelectedValue = 1
        F.DateTimePicker1.Value = D
        ' Saving without an amount is refused first.
        F.ButtonSave.PerformClick()
        Assert.Contains("Enter the amount", Harness.Messages)
        F.TBAmount.Text = "400"
        F.ButtonSave.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Receipt Posted - Journal Number"))
        ' The receipt debits cash 400 and credits party 23 on a voucher whose totamt_balance keeps
        ' the full 400 open.
        Assert.Equal(400D, CDec(Harness.Scalar("select sum(amt) from vouchers where actnum=1 and amttyp='D' and amt=400")))
        Assert.Equal(400D, CDec(Harness.Scalar("select totamt_balance from vouchers where actnum=23 and amttyp='C'")))
        Dim R As Frm_OnAcReg = DalvaRen.net.My.MyProject.Forms.Frm_OnAcReg
        LoadForm(R)
        ' Ticking Pending lists that open credit with 400 outstanding.
        R.CheckBoxPending.Checked = True
        Assert.Equal(400D, CDec(R.DGV1.Rows(0).Cells("Outstanding").Value))
    End Sub

    <Fact>
    Public Sub OnlyAnUnusedAccountWithoutBalanceCanBeRemoved()
        ' Account 500 has no balance or voucher, 501 has a balance of 50, and 502 has a voucher in
        ' the previous year; only 500 may be offered, so a voucher from another year must also
        ' count.
        Harness.Scalar("insert into glprimld (company,fy,cgp_actno,cgp_desc,opgbal,balance) values (1," & FY & ",500,'OLD PARTY',0,0) " &
            "insert into glprimld (company,fy,cgp_actno,cgp_desc,opgbal,balance) values (1," & FY & ",501,'PARTY WITH BALANCE',50,50) " &
            "insert into glprimld (company,fy,cgp_actno,cgp_desc,opgbal,balance) values (1," & FY & ",502,'PARTY WITH VOUCHER',0,0) " &
            "insert into vouchers (company,fy,actnum,txndt,amt,amttyp,grno) values (1," & FY - 1 & ",502,'1 Apr 2020',0,'D',9)")
        Dim F As Frm_RemoveGL = DalvaRen.net.My.MyProject.Forms.Frm_RemoveGL
        LoadForm(F)
        Assert.Equal({"OLD PARTY"}, F.DGV1.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("Account").Value)).ToArray)
        ' Delete with nothing ticked is refused; after row 0 is ticked and confirmed, only 500
        ' goes, leaving 501 and 502.
        F.ButtonDelete.PerformClick()
        Assert.Contains("Tick the accounts to delete", Harness.Messages)
        F.DGV1.Rows(0).Cells("Delete").Value = True
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonDelete.PerformClick()
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from glprimld where cgp_actno in (500,501,502)")))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from glprimld where cgp_actno=500")))
    End Sub

    <Fact>
    Public Sub TallyExportWritesTheLedgersAndTheJournals()
        ' A new temporary folder for each run keeps files from earlier runs out of the checks.
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath, "tally" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        Dim M As Frm_TallyExportMasters = DalvaRen.net.My.MyProject.Forms.Frm_TallyExportMasters
        LoadForm(M)
        M.ButtonExport.PerformClick()
        Assert.Contains("Select the folder", Harness.Messages)
        M.TBFolder.Text = Folder
        M.ButtonExport.PerformClick()
        Dim X As XDocument = XDocument.Load(IO.Path.Combine(Folder, "Masters.xml"))
        Dim Cash As XElement = X.Descendants("LEDGER").First(Function(L) L.Attribute("NAME").Value = "CASH")
        ' The opening is written with its stored sign: -100.00 for cash's 100 Dr.
        Assert.Equal("-100.00", Cash.Element("OPENINGBALANCE").Value)
        Dim V As Frm_TallyExportVouchers = DalvaRen.net.My.MyProject.Forms.Frm_TallyExportVouchers
        LoadForm(V)
        V.TBFolder.Text = Folder
        V.ButtonExport.PerformClick()
        ' The journal's two lines are counted as one voucher.
        Assert.Contains("1 vouchers written to " & IO.Path.Combine(Folder, "Vouchers.xml"), Harness.Messages)
        Dim J As XElement = XDocument.Load(IO.Path.Combine(Folder, "Vouchers.xml")).Descendants("VOUCHER").Single
        Assert.Equal(Format(D, "yyyyMMdd"), J.Element("DATE").Value)
        ' Its amounts come out in order as -300.00 and 300.00, the stored signs of debit and
        ' credit.
        Assert.Equal({"-300.00", "300.00"}, J.Descendants("AMOUNT").Select(Function(A) A.Value).ToArray)
    End Sub

    <Fact>
    Public Sub ReconciliationMarksTheClearedEntryAndGivesTheBanksBalance()
        ' Cash gets flag 29 and a zero opening, so the reconciliation form can select account 1
        ' and the bank balance starts from nothing.
        Harness.Scalar("update glprimld set flag=29,opgbal=0 where cgp_actno=1")
        Dim F As Frm_Recon = DalvaRen.net.My.MyProject.Forms.Frm_Recon
        LoadForm(F)
        F.ComboBoxBank.SelectedValue = 1
        F.CheckBoxPending.Checked = True
        ' Only the uncleared 300 debit is pending, with the bank balance at 0.00 Cr.
        Assert.Equal(1, F.DGV1.Rows.Count)
        Assert.Contains("Balance as per bank 0.00 Cr", F.LabelBal.Text)
        F.DGV1.Rows(0).Cells("Cleared On").Value = D.AddDays(3)
        ' Saving a cleared date marks the voucher recon 'Y' with that date and drops it from the
        ' pending list; it then counts in the bank's balance, now 300.00 Dr.
        F.ButtonSave.PerformClick()
        Assert.Equal("Y", CStr(Harness.Scalar("select recon from vouchers where actnum=1")))
        Assert.Equal(D.AddDays(3), CDate(Harness.Scalar("select recondate from vouchers where actnum=1")))
        Assert.Equal(0, F.DGV1.Rows.Count)
        Assert.Contains("Balance as per bank 300.00 Dr", F.LabelBal.Text)
    End Sub
End Class
