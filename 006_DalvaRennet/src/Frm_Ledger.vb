' Shows one account's ledger for a chosen company, financial year and date range. The class also
' holds shared helpers used by Frm_Ledger_Total, Frm_LinkCo and Frm_Linker: parameterized table
' queries, the balance query and its report variables, Cr/Dr formatting and the company and year
' combo fillers. The form works as a chain: UpDtFY fills the years and calls ChangeFY, which
' resets the dates, fills the accounts and calls MakeLedger. Started is cleared while a combo is
' being rebound, so the events raised by the binding do not re-enter the chain. Double-clicking a
' line opens its voucher, and Print sends the same selection to the report viewer.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_Ledger
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    ''' <summary>
    ''' The connection is opened and closed by Fill inside the Using block. Callers may pass no
    ''' parameters at all.
    ''' </summary>
    Friend Shared Function GetTable(ByVal sql As String, ByVal ParamArray P() As SqlParameter) As DataTable
        Dim DT As New DataTable
        Using cn As New SqlConnection(CnString)
            Dim da As New SqlDataAdapter(sql, cn)
            ' A SqlParameter can belong to only one command's collection, so every caller builds
            ' new parameters for each call.
            da.SelectCommand.Parameters.AddRange(P)
            da.Fill(DT)
        End Using
        Return DT
    End Function

    ''' <summary>
    ''' Every account of the company and year with its opening balance at @d1, its debits and credits
    ''' from @d1 to @d2 and its closing balance (Cr positive, as glprimld.balance).
    ''' </summary>
    Friend Const BalanceSQL As String = "select *,opening+credit-debit closing from (select g.cgp_actno,g.cgp_desc,g.grp,g.flag,g.al,g.asset,glgroup.name grpname,glflag.name flgname," & _
        "isnull(g.opgbal,0)+isnull((select sum(case when amttyp='C' then amt else -amt end) from vouchers v where v.company=g.company and v.fy=g.fy and v.actnum=g.cgp_actno and datediff(d,v.txndt,@d1) > 0),0) opening," & _
        "isnull((select sum(amt) from vouchers v where v.company=g.company and v.fy=g.fy and v.actnum=g.cgp_actno and amttyp='D' and datediff(d,v.txndt,@d1) <= 0 and datediff(d,v.txndt,@d2) >= 0),0) debit," & _
        "isnull((select sum(amt) from vouchers v where v.company=g.company and v.fy=g.fy and v.actnum=g.cgp_actno and amttyp='C' and datediff(d,v.txndt,@d1) <= 0 and datediff(d,v.txndt,@d2) >= 0),0) credit " & _
        "from glprimld g left join glgroup on glgroup.code=g.grp left join glflag on glflag.code=g.flag where g.company=@company and g.fy=@fy) b"

    Friend Shared Function BalanceTable(ByVal Company As Integer, ByVal FY As Integer, ByVal D1 As Date, ByVal D2 As Date) As DataTable
        ' Opening is opgbal plus credits minus debits dated before @d1. Debit and credit cover @d1
        ' to @d2, both days included. For example, opgbal 100 and a credit of 50 the day before
        ' @d1 give an opening of 150; a debit of 30 within the range then gives a closing of 120.
        ' The order by is appended after the derived table b.
        Return GetTable(BalanceSQL & " order by cgp_desc", New SqlParameter("@company", Company), New SqlParameter("@fy", FY), New SqlParameter("@d1", D1.Date), New SqlParameter("@d2", D2.Date))
    End Function

    ''' <summary>
    ''' Puts the values of BalanceSQL's variables ahead of a query handed to the report viewer as text.
    ''' </summary>
    Friend Shared Function CryVars(ByVal Company As Integer, ByVal FY As Integer, ByVal D1 As Date, ByVal D2 As Date) As String
        ' Company and FY are pasted in as numbers. The dates are pasted in as quoted text in the
        ' dd MMM yyyy pattern, which SQL Server converts when it assigns them to the datetime
        ' variables.
        Return "declare @company int,@fy int,@d1 datetime,@d2 datetime select @company=" & Company & ",@fy=" & FY & ",@d1='" & FormatDate(D1, "dd MMM yyyy") & "',@d2='" & FormatDate(D2, "dd MMM yyyy") & "' "
    End Function

    Friend Shared Function CrDr(ByVal Amt As Decimal) As String
        ' The sign picks the suffix and the absolute value is shown. For example, -45.5 becomes
        ' "45.50 Dr", and 0 becomes "0.00 Cr".
        Return Format(Math.Abs(Amt), "#0.00") & IIf(Amt >= 0, " Cr", " Dr")
    End Function

    Friend Shared Sub FillCompany(ByVal CB As ComboBox)
        With CB
            .DataSource = GetTable("select * from company order by name")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
    End Sub

    Friend Shared Sub FillFY(ByVal CB As ComboBox, ByVal Company As Integer)
        With CB
            .DataSource = GetTable("select * from finyear where company=@company order by fy desc", New SqlParameter("@company", Company))
            .DisplayMember = "description"
            .ValueMember = "fy"
        End With
    End Sub

    ''' <summary>
    ''' An account's entries from D1 to D2 after an opening row, with a running balance. Credits add
    ''' and debits subtract, as in glprimld.balance: a positive balance is Cr.
    ''' </summary>
    Friend Shared Function LedgerTable(ByVal Company As Integer, ByVal FY As Integer, ByVal Actnum As Integer, ByVal D1 As Date, ByVal D2 As Date) As DataTable
        Dim Opg As Decimal = 0
        ' This computes the same opening as BalanceSQL for one account. If the account has no
        ' glprimld row, no row comes back and Opg stays 0.
        Dim T As DataTable = GetTable("select isnull(opgbal,0) + isnull((select sum(case when amttyp='C' then amt else -amt end) from vouchers where company=@company and fy=@fy and actnum=@actnum and datediff(d,txndt,@d1) > 0),0) opg from glprimld where company=@company and fy=@fy and cgp_actno=@actnum", _
            New SqlParameter("@company", Company), New SqlParameter("@fy", FY), New SqlParameter("@actnum", Actnum), New SqlParameter("@d1", D1.Date))
        If T.Rows.Count > 0 Then Opg = GiveNull(T.Rows(0)("opg"), 0, 0)
        ' Entries are ordered by date, then grno, then txnno, so lines of one voucher on the same
        ' day stay together.
        T = GetTable("select txndt [Date],partic Particulars,case when amttyp='D' then amt else 0 end Debit,case when amttyp='C' then amt else 0 end Credit,grno from vouchers where company=@company and fy=@fy and actnum=@actnum and datediff(d,txndt,@d1) <= 0 and datediff(d,txndt,@d2) >= 0 order by txndt,grno,txnno", _
            New SqlParameter("@company", Company), New SqlParameter("@fy", FY), New SqlParameter("@actnum", Actnum), New SqlParameter("@d1", D1.Date), New SqlParameter("@d2", D2.Date))
        ' Balance is text because it holds the Cr/Dr form produced by CrDr.
        T.Columns.Add("Balance", GetType(String))
        Dim R As DataRow = T.NewRow
        ' The opening row has zero Debit and Credit, so the first pass of the loop leaves Opg
        ' unchanged and shows the opening balance. A grno of 0 makes EditVoucher ignore this row.
        R("Date") = D1.Date : R("Particulars") = "Opening Balance" : R("Debit") = 0 : R("Credit") = 0 : R("grno") = 0
        T.Rows.InsertAt(R, 0)
        ' The running balance goes credit minus debit row by row. Starting from 100, a debit of 30
        ' gives "70.00 Cr", and a following credit of 10 gives "80.00 Cr".
        For Each R In T.Rows
            Opg += R("Credit") - R("Debit")
            R("Balance") = CrDr(Opg)
        Next
        Return T
    End Function

    ''' <summary>
    ''' Opens the voucher of the clicked line for editing; Frm_VCH_Edit calls back through its
    ''' Owner to refresh this display.
    ''' </summary>
    Friend Shared Sub EditVoucher(ByVal Owner As Form, ByVal Row As DataGridViewRow, ByVal Company As Integer, ByVal FY As Integer)
        If Row Is Nothing Then Exit Sub
        ' Rows with an empty or zero grno, such as the opening row, have no voucher to open.
        If GiveNull(Row.Cells("grno").Value, 0, 0) = 0 Then Exit Sub
        ' These globals carry the voucher's identity to Frm_VCH_Edit, and they must be set before
        ' it is shown.
        G_GRNumber = Row.Cells("grno").Value
        G_GrDate = FormatDate(Row.Cells("Date").Value, "dd MMM yyyy")
        G_GRCompany = Company
        G_GRfy = FY
        Frm_VCH_Edit.Owner = Owner
        Frm_VCH_Edit.ShowDialog()
    End Sub

    Friend Shared Sub ShowLedger(ByVal DGV As DataGridView, ByVal T As DataTable)
        DGV.DataSource = T
        DGV.Columns("grno").Visible = False
        DGV.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV.Columns("Particulars").Width = 400
        DGV.Columns("Debit").DefaultCellStyle.Format = "#0.00"
        DGV.Columns("Credit").DefaultCellStyle.Format = "#0.00"
        DGV.Columns("Debit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV.Columns("Credit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV.Columns("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Friend Shared Sub PrintLedger(ByVal Company As Integer, ByVal FY As Integer, ByVal Actnum As Integer, ByVal D1 As Date, ByVal D2 As Date, ByVal Title As String)
        With G_Cry
            .CryNo = 44
            ' Uses the same selection and ordering as LedgerTable, with the variables declared
            ' ahead of it by CryVars. CryStr1 supplies the account's glprimld row.
            .Crystr = CryVars(Company, FY, D1, D2) & "declare @actnum int select @actnum=" & Actnum & " select txndt,partic,case when amttyp='D' then amt else 0 end debit,case when amttyp='C' then amt else 0 end credit,grno from vouchers where company=@company and fy=@fy and actnum=@actnum and datediff(d,txndt,@d1) <= 0 and datediff(d,txndt,@d2) >= 0 order by txndt,grno,txnno"
            .CryStr1 = "select * from glprimld where company=" & Company & " and fy=" & FY & " and cgp_actno=" & Actnum
            .CryTitle = "Ledger of " & Title & " from " & FormatDate(D1, "dd MMM yyyy") & " to " & FormatDate(D2, "dd MMM yyyy")
            .CryCompany = Company
            .CryFy = FY
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub Frm_Ledger_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Ledger_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Ledger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Started is still False while the company list binds, so SelectedIndexChanged does
        ' nothing until UpDtFY is called explicitly.
        FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        ' Setting the dates can raise On_Changed. Started is False here, so MakeLedger returns
        ' early and runs only once, at the end of ChangeFY.
        ActiveDPNet1.DP1.Value = BOFYFY(m_FY)
        ActiveDPNet1.DP2.Value = EofyFY(m_FY)
        With ComboBoxAccount
            .DataSource = GetTable("select cgp_actno,cgp_desc from glprimld where company=@company and fy=@fy order by cgp_desc", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
        Started = True
        MakeLedger()
    End Sub

    Sub MakeLedger()
        If Started = False Or ComboBoxAccount.SelectedIndex < 0 Then Exit Sub
        ShowLedger(DGV1, LedgerTable(m_Company, m_FY, ComboBoxAccount.SelectedValue, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value))
    End Sub

    Public Sub ButtonProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProcess.Click
        MakeLedger()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        MakeLedger()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()
    End Sub

    Private Sub ComboBoxAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxAccount.KeyDown
        ' Enter reloads the ledger for the typed or selected account and then moves focus to the
        ' grid.
        If e.KeyCode = Keys.Enter Then MakeLedger() : DGV1.Focus()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's choice, not when ChangeFY rebinds the list.
    ''' </summary>
    Private Sub ComboBoxAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxAccount.SelectionChangeCommitted
        MakeLedger()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        EditVoucher(Me, DGV1.CurrentRow, m_Company, m_FY)
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        If ComboBoxAccount.SelectedIndex < 0 Then Exit Sub
        PrintLedger(m_Company, m_FY, ComboBoxAccount.SelectedValue, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value, ComboBoxAccount.Text.Trim)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
