Imports DalvaRen.net
Imports Xunit

' Issue 29: vouchers posted, edited and reported from the accounts' main window (PbAccMain), behind the licence check
' with the first user (ADMIN) logged in, on accounts opened through the account opening form.
Public Class VoucherPostingTests
    Implements IDisposable

    Private ReadOnly Main As PbAccMain = DalvaRen.net.My.MyProject.Forms.PbAccMain
    Dim FY As Integer

    Public Sub New()
        Harness.BehindLicence()
        User.OneTime = True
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
End Class
