Imports DalvaRen.net
Imports Xunit

' Vouchers posted, edited and reported from the accounts' main window (PbAccMain), behind the licence check
' with the first user (ADMIN) logged in, on accounts opened through the account opening form.
Public Class VoucherPostingTests
    Implements IDisposable

    Private ReadOnly Main As PbAccMain = DalvaRen.net.My.MyProject.Forms.PbAccMain
    Dim FY As Integer

    Public Sub New()
        Screens.LoggedInOnce()
        FY = Harness.Scalar("select max(fy) from finyear where company=1")
        Main.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name.StartsWith("Frm_") Then F.Close()
        Next
        Main.Dispose()
    End Sub

    ' Opens an account from "GL Account Opening" under a category, as a user does.
    Private Sub OpenAccount(ByVal Name As String, ByVal Category As String)
        Main.TSBGLOpen.PerformClick()
        Dim F As Frm_GLOpen = DalvaRen.net.My.MyProject.Forms.Frm_GLOpen
        F.TBName.Text = Name
        F.ComboBoxFlag.SelectedIndex = F.ComboBoxFlag.FindStringExact(Category)
        F.ButtonSave.PerformClick()
        F.Close()
    End Sub

    ' The voucher posting form, opened from the toolbar, with the voucher type chosen (0 payments, 1 receipts, 2 journal).
    Private Function Posting(ByVal Type As Integer) As Frm_VPost_New
        Main.PrintToolStripButton.PerformClick()
        Dim F As Frm_VPost_New = DalvaRen.net.My.MyProject.Forms.Frm_VPost_New
        F.ComboBoxType.SelectedIndex = Type
        F.DateTimePicker1.Value = BOFYFY(FY).AddMonths(2)
        Return F
    End Function

    ' Enters one line: the account picked from the form's account list, the narration and the amount.
    Private Sub Line(ByVal F As Frm_VPost_New, ByVal Row As Integer, ByVal CrDr As String, ByVal Account As String, ByVal Narration As String, ByVal Amount As Decimal)
        Do While F.Grid1.Rows.Count <= Row
            F.Grid1.Rows.Add()
        Loop
        F.Grid1(0, Row).Value = CrDr
        F.Grid1.CurrentCell = F.Grid1(1, Row)
        F.PbList1.TXTSelection.Text = "." & Account
        Assert.Equal("." & Account & ".", F.PbList1.LSTWords.Text)
        GetType(Frm_VPost_New).GetMethod("PbList1_KeyDown1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.PbList1, New KeyEventArgs(Keys.Enter)})
        F.Grid1.Rows(Row).Cells("narration").Value = Narration
        F.Grid1.Rows(Row).Cells("amount").Value = Amount
    End Sub

    Private Sub Save(ByVal F As Frm_VPost_New)
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonSave.PerformClick()
    End Sub

    <Fact>
    Public Sub FirstUserPostsAJournalUnderHisNameAndAnUnbalancedOneIsRefused()
        Dim F As Frm_VPost_New = Posting(2)
        Line(F, 0, "Debit", "MISCELLANEOUS EXPENSES", "OFFICE TEA", 400)
        Line(F, 1, "Credit", "HOTEL ACCOUNT CREDIT A/C", "OFFICE TEA", 300)
        Save(F)
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Contra Entries! Credit(s) and Debit(s) are NOT Equal"))
        F.Grid1.Rows(1).Cells("amount").Value = 400D
        Save(F)
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Vouchers Posted Successfully - Journal Number 1"))
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from vouchers where grno=1 and amt=400 and [user]='ADMIN' and fy=" & FY)))
        Assert.Equal(-400D, CDec(Harness.Scalar("select balance from glprimld where cgp_actno=31")))
    End Sub
    <Fact>
    Public Sub NewAccountIsListedForVouchers()
        OpenAccount("RAVI TRADERS", "SUNDRY DEBTORS")
        Dim F As Frm_VPost_New = Posting(1)
        F.PbList1.TXTSelection.Text = ".RAVI"
        Assert.Equal(".RAVI TRADERS.", F.PbList1.LSTWords.Text)
    End Sub

    ' A receipt of 5000 + 250 and a payment of 1200 + 300, posted as a user does.
    Private Sub ReceiptAndPayment()
        OpenAccount("RAVI TRADERS", "SUNDRY DEBTORS")
        OpenAccount("OFFICE RENT", "EXPENSES")
        Dim F As Frm_VPost_New = Posting(1)
        Line(F, 0, "", "RAVI TRADERS", "BILL 1", 5000)
        Line(F, 1, "", "RAVI TRADERS", "BILL 2", 250)
        Save(F)
        F = Posting(0)
        Line(F, 0, "", "OFFICE RENT", "JUNE RENT", 1200)
        Line(F, 1, "", "OFFICE RENT", "JUNE DEPOSIT", 300)
        Save(F)
        Assert.Equal(2, Harness.Messages.Where(Function(M) M.StartsWith("Vouchers Posted Successfully")).Count)
    End Sub

    <Fact>
    Public Sub ReceiptsAndPaymentsPostTheCashSideAndTheBooksTally()
        ReceiptAndPayment()
        Dim C As Frm_CashBook = DalvaRen.net.My.MyProject.Forms.Frm_CashBook
        LoadForm(C)
        C.DateTimePicker1.Value = BOFYFY(FY).AddMonths(2)
        Assert.Equal({"5250.00", "1500.00"}, {C.Label_CR.Text, C.Label_DR.Text})
        Assert.Equal({"BILL 1", "BILL 2", "JUNE RENT", "JUNE DEPOSIT", "Totals"}, C.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) CStr(R.Cells("Narration").Value)).ToArray)
        Main.ToolStripButton1.PerformClick()
        Dim T As Frm_Trial11 = DalvaRen.net.My.MyProject.Forms.Frm_Trial11
        Dim Total As DataGridViewRow = T.DGV1.Rows(T.DGV1.Rows.Count - 1)
        Assert.Equal(5250D, CDec(Total.Cells("Debit").Value))
        Assert.Equal(5250D, CDec(Total.Cells("Credit").Value))
    End Sub

    <Fact>
    Public Sub UsersVoucherIsEditedFromTheCashBookAndDeleted()
        ReceiptAndPayment()
        Dim C As Frm_CashBook = DalvaRen.net.My.MyProject.Forms.Frm_CashBook
        LoadForm(C)
        C.DateTimePicker1.Value = BOFYFY(FY).AddMonths(2)
        ' The voucher opens as a dialog: it is changed and saved once it shows.
        Dim Edit As Action(Of Frm_VCH_Edit) = Nothing
        Dim T As New Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               Dim E As Frm_VCH_Edit = Application.OpenForms.OfType(Of Frm_VCH_Edit).FirstOrDefault(Function(X) X.Visible)
                               If E Is Nothing Then Exit Sub
                               T.Stop()
                               Try
                                   Edit(E)
                               Finally
                                   If E.Visible Then E.Close()
                               End Try
                           End Sub
        Edit = Sub(E)
                   For Each R As DataGridViewRow In E.Grid1.Rows
                       If Val(R.Cells(4).Value) = 250 Then R.Cells(4).Value = 450D
                   Next
                   Harness.Answers.Enqueue(DialogResult.Yes)
                   E.ButtonUpDate.PerformClick()
               End Sub
        C.DGV1.CurrentCell = C.DGV1.Rows(1).Cells("Narration")
        T.Start()
        GetType(Frm_CashBook).GetMethod("DGV1_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {C.DGV1, EventArgs.Empty})
        Assert.Contains("Vouchers MODIFIED Successfully", Harness.Messages)
        Assert.Equal(5450D, CDec(Harness.Scalar("select sum(amt) from vouchers where actnum=1 and amttyp='D'")))
        Edit = Sub(E)
                   Harness.Answers.Enqueue(DialogResult.Yes)
                   E.ButtonDelete.PerformClick()
               End Sub
        C.DGV1.CurrentCell = C.DGV1.Rows(3).Cells("Narration")
        T.Start()
        GetType(Frm_CashBook).GetMethod("DGV1_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {C.DGV1, EventArgs.Empty})
        Assert.Contains("Journal Entry Deleted Successfully", Harness.Messages)
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from vouchers where amttyp='C' and actnum=1")))
    End Sub

    <Fact>
    Public Sub ProfitAndLossAndBalanceSheetFollowTheAccountsGroups()
        Dim G As Frm_GLFlag_Edit = DalvaRen.net.My.MyProject.Forms.Frm_GLFlag_Edit
        LoadForm(G)
        G.TBName.Text = "RENT"
        G.ComboBoxGroup.SelectedIndex = G.ComboBoxGroup.FindStringExact("PROFIT & LOSS")
        G.ButtonAdd.PerformClick()
        G.Close()
        OpenAccount("RAVI TRADERS", "SUNDRY DEBTORS")
        OpenAccount("OFFICE RENT", "RENT")
        Dim F As Frm_VPost_New = Posting(1)
        Line(F, 0, "", "RAVI TRADERS", "BILL 1", 5000)
        Save(F)
        F = Posting(0)
        Line(F, 0, "", "OFFICE RENT", "JUNE RENT", 1200)
        Save(F)
        Main.TSBPL.PerformClick()
        Dim P As Frm_PL = DalvaRen.net.My.MyProject.Forms.Frm_PL
        Assert.Equal({"OFFICE RENT", "Nett Loss", "Total"}, P.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) CStr(R.Cells("Particulars").Value)).ToArray)
        Assert.Equal(1200D, CDec(P.DGV1.Rows(0).Cells("Expenditure").Value))
        Dim B As Frm_BLSheet = DalvaRen.net.My.MyProject.Forms.Frm_BLSheet
        LoadForm(B)
        Dim Rows = B.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).ToList
        Assert.Equal({"CURRENT ASSETS", "Nett Loss", "Total"}, Rows.Select(Function(R) CStr(R.Cells("Group").Value)).ToArray)
        Assert.Equal(1200D, CDec(Rows(0).Cells("Liabilities").Value))
        Assert.Equal(1200D, CDec(Rows(1).Cells("Assets").Value))
    End Sub
    ' "Save these entries for Recap" keeps the lines that have a narration; "Retrieve Saved Entries" brings them back.
    <Fact>
    Public Sub EntriesSavedForRecapAreRetrieved()
        Dim F As Frm_VPost_New = Posting(1)
        Line(F, 1, "", "MISCELLANEOUS EXPENSES", "OFFICE TEA", 400)
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.Button4.PerformClick()
        F.Button8.PerformClick()
        F.Button5.PerformClick()
        Assert.Empty(Harness.Messages.Where(Function(M) Not M.StartsWith("Are you sure")))
        Assert.Equal({"OFFICE TEA"}, F.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("narration").Value)).ToArray)
    End Sub

    ' Alt+F5 repeats the last journal posted: its empty first line stays empty, not the first line of the journal before.
    <Fact>
    Public Sub AltF5RepeatsTheLastJournalOnly()
        Dim F As Frm_VPost_New = Posting(2)
        Line(F, 0, "Debit", "MISCELLANEOUS EXPENSES", "OFFICE TEA", 400)
        Line(F, 1, "Credit", "HOTEL ACCOUNT CREDIT A/C", "OFFICE TEA", 400)
        Save(F)
        Line(F, 1, "Debit", "MISCELLANEOUS EXPENSES", "COFFEE", 50)
        Line(F, 2, "Credit", "HOTEL ACCOUNT CREDIT A/C", "COFFEE", 50)
        Save(F)
        GetType(Frm_VPost_New).GetMethod("Frm_VPost_New_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, New KeyEventArgs(Keys.F5 Or Keys.Alt)})
        Assert.Equal({"", "COFFEE", "COFFEE"}, F.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(R) "" & R.Cells("narration").Value).ToArray)
    End Sub

    ' A cheque whose bank's format prints the voucher summary, for the first company: it has a companylogo row but no
    ' picture in it. The summary prints without the logo (the company's name heads it), then the cheque.
    <Fact>
    Public Sub ChequeWithTheVoucherSummaryPrintsForACompanyWithoutALogo()
        Harness.Scalar("insert into glprimld (company,fy,cgp_actno,cgp_desc) values (1," & FY & ",9001,'CANARA BANK') " &
            "insert into chqmatch (bankname,chqmodel) values ('CANARA BANK','CNB') " &
            "insert into chqformat (iname,item,itop,ileft,printvou,e1width) values ('CNB','date',700,600,1,400) " &
            "insert into vouchers (company,fy,grno,txnno,txnno2,actnum,amt,amttyp,payee,partic,txndt) values (1," & FY & ",7,7,7,9001,1500,'C','RAVI TRADERS','CHEQUE 7','" & Format(BOFYFY(FY), "dd MMM yyyy") & "')")
        G_KITBILL.BNo = 7
        Using Page As New Bitmap(850, 1100), G = Graphics.FromImage(Page)
            G.Clear(Color.White)
            PrintCHQ1(Nothing, New Printing.PrintPageEventArgs(G, New Rectangle(0, 0, 850, 1100), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings))
            Assert.Contains(True, From X In Enumerable.Range(150, 200), Y In Enumerable.Range(85, 25) Select Page.GetPixel(X, Y).R < 128)
        End Using
    End Sub
End Class
