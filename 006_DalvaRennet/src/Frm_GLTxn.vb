' Shows one account's general-ledger activity for a company and financial year in two linked
' grids: DGV1 has a row for each month of the year, and DGV2 lists the transactions of the month
' selected in DGV1. Choosing a company refills the year list, choosing a year refills the account
' list, and choosing an account rebuilds the month grid; each step calls the next one itself. The
' Started flag is cleared while a control is refilled in code, so the change events that refill
' raises do nothing. m_Month carries the selected month across rebuilds.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_GLTxn
    ''' <summary>
    ''' Cleared while a combo or grid is refilled in code so the handlers it triggers exit early; it
    ''' starts False, so the events raised by Load's company fill are ignored.
    ''' </summary>
    Dim Started As Boolean
    Dim m_Month As Integer
    Friend m_Company, m_FY As Integer

    Private Sub Frm_GLTxn_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GLTxn_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GLTxn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    ''' <summary>
    ''' On a company change, the year combo is refilled with Started off, and ChangeFY is then
    ''' called once directly rather than through the year combo's index-changed event.
    ''' </summary>
    Sub UpDtFY()
        If Started = False Then Exit Sub
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        ' Exits when no year is selected, for example for a company that has no financial years.
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        With ComboBoxAccount
            .DataSource = Frm_Ledger.GetTable("select cgp_actno,cgp_desc from glprimld where company=@company and fy=@fy order by cgp_desc", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
        Started = True
        ' A new year or company always opens on the first month of the year.
        m_Month = 0
        MakeLedger()
        Regenerate()
    End Sub

    ''' <summary>
    ''' One row a month of the financial year: debits, credits and the closing balance (Cr positive).
    ''' </summary>
    Sub MakeLedger()
        If Started = False Or ComboBoxAccount.SelectedIndex < 0 Then Exit Sub
        Dim P() As SqlParameter = {New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@actnum", ComboBoxAccount.SelectedValue)}
        Dim DR As DataRow = GetDRParams("select isnull(opgbal,0) opg from glprimld where company=@company and fy=@fy and cgp_actno=@actnum", P)
        Dim Bal As Decimal = 0
        ' An account with no glprimld row starts from a zero opening balance.
        If Not IsNothing(DR) Then Bal = DR("opg")
        Dim S As DataTable = Frm_Ledger.GetTable("select year(txndt) y,month(txndt) m,sum(case when amttyp='D' then amt else 0 end) dr,sum(case when amttyp='C' then amt else 0 end) cr from vouchers where company=@company and fy=@fy and actnum=@actnum group by year(txndt),month(txndt)", _
            New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@actnum", ComboBoxAccount.SelectedValue))
        Dim T As New DataTable
        T.Columns.Add("Month", GetType(String))
        T.Columns.Add("Debit", GetType(Decimal))
        T.Columns.Add("Credit", GetType(Decimal))
        T.Columns.Add("Balance", GetType(String))
        Dim D1 As Date = BOFYFY(m_FY)
        For i As Integer = 0 To 11
            Dim Md As Date = D1.AddMonths(i)
            Dim MDr As Decimal = 0, MCr As Decimal = 0
            ' Vouchers are grouped by calendar year and month, so at most one summary row matches
            ' each month; a month with no vouchers keeps 0 and 0 and carries the balance forward.
            For Each R As DataRow In S.Select("y=" & Md.Year & " and m=" & Md.Month)
                MDr = GiveNull(R("dr"), 0, 0) : MCr = GiveNull(R("cr"), 0, 0)
            Next
            ' Credits raise and debits lower the running balance: an opening balance of 1000 with
            ' a month's debit of 300 and credit of 100 gives 800, which CrDr formats for display.
            Bal += MCr - MDr
            T.Rows.Add(Format(Md, "MMM yyyy"), MDr, MCr, Frm_Ledger.CrDr(Bal))
        Next
        ' Binding DGV1 raises SelectionChanged; with Started off, Regenerate is not called before
        ' the month row is restored below.
        Started = False
        DGV1.DataSource = T
        DGV1.Columns("Debit").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Credit").DefaultCellStyle.Format = "#0.00"
        ' Reselects the month that was showing, so changing the account keeps the same month;
        ' m_Month always indexes one of the 12 rows built above.
        DGV1.CurrentCell = DGV1.Item(0, m_Month)
        Started = True
    End Sub

    Sub Regenerate()
        If Started = False Or ComboBoxAccount.SelectedIndex < 0 Or IsNothing(DGV1.CurrentRow) Then Exit Sub
        m_Month = DGV1.CurrentRow.Index
        ' The row index counts months from the start of the year. For a year beginning on the
        ' first of April, row 2 spans the first to the last day of June, the end being the next
        ' month's first day minus one.
        Dim D1 As Date = BOFYFY(m_FY).AddMonths(m_Month)
        Frm_Ledger.ShowLedger(DGV2, Frm_Ledger.LedgerTable(m_Company, m_FY, ComboBoxAccount.SelectedValue, D1, D1.AddMonths(1).AddDays(-1)))
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's choice, not when ChangeFY rebinds the
    ''' DataSource, so the rebuild does not run twice.
    ''' </summary>
    Private Sub ComboBoxAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxAccount.SelectionChangeCommitted
        MakeLedger()
        Regenerate()
    End Sub

    Private Sub ComboBoxAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxAccount.KeyDown
        If e.KeyCode = Keys.Enter Then
            MakeLedger()
            Regenerate()
            DGV1.Focus()
        End If
    End Sub

    Private Sub DGV1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.SelectionChanged
        Regenerate()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Handled stops the grid from moving down a row before focus passes to the transactions
        ' grid.
        If e.KeyCode = Keys.Enter Then e.Handled = True : DGV2.Focus()
    End Sub

    Private Sub DGV2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellDoubleClick
        Frm_Ledger.EditVoucher(Me, DGV2.CurrentRow, m_Company, m_FY)
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        If ComboBoxAccount.SelectedIndex < 0 Then Exit Sub
        ' Prints the whole financial year for the account, titled with the account text shown in
        ' the combo.
        Frm_Ledger.PrintLedger(m_Company, m_FY, ComboBoxAccount.SelectedValue, BOFYFY(m_FY), EofyFY(m_FY), ComboBoxAccount.Text.Trim)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
