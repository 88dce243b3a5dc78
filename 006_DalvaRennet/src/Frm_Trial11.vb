' A trial balance screen. For the chosen company, financial year and date range, it lists each
' account's closing balance from Frm_Ledger.BalanceTable (negative closings under Debit, positive
' under Credit) with a total row, and prints the same through the report viewer. A company change
' refills the years, a year change resets the dates to that year's bounds, and each path ends in
' Generate; date changes and the Generate button call it directly. Started also works as a guard:
' each step sets it false while it changes combos or dates, so the events those changes raise do
' nothing, then sets it true and makes one explicit call.
Option Compare Text

Public Class Frm_Trial11
    Protected Started As Boolean
    ''' <summary>
    ''' These are copied from the combos and passed on to the drill-down globals and the print
    ''' settings.
    ''' </summary>
    Friend m_Company, m_FY As Integer

    Private Sub Frm_Trial11_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Trial11_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Trial11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        ' With Started false, refilling the year combo does not run ChangeFY for each intermediate
        ' selection; it runs once, two lines below.
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        ' A company with no years leaves SelectedIndex at -1, so nothing is generated.
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        ' Setting the dates may raise On_Changed, but its Generate exits while Started is false,
        ' leaving only the call at the end.
        ActiveDPNet1.DP1.Value = BOFYFY(m_FY)
        ActiveDPNet1.DP2.Value = EofyFY(m_FY)
        Started = True
        Generate()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        Generate()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing balance of every account with one, debit balances left and credit balances right,
    ''' and a total line.
    ''' </summary>
    Overridable Sub Generate()
        If Started = False Then Exit Sub
        Dim B As DataTable = Frm_Ledger.BalanceTable(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value)
        Dim T As New DataTable
        T.Columns.Add("Account", GetType(String))
        T.Columns.Add("Debit", GetType(Decimal))
        T.Columns.Add("Credit", GetType(Decimal))
        T.Columns.Add("cgp_actno", GetType(Integer))
        Dim TotDr, TotCr As Decimal
        For Each R As DataRow In B.Rows
            ' A closing below zero is a debit shown as positive: -1500 adds Debit 1500 and raises
            ' TotDr by 1500, and 800 adds Credit 800. A zero closing gets no row.
            If R("closing") < 0 Then
                T.Rows.Add(R("cgp_desc"), -R("closing"), DBNull.Value, R("cgp_actno")) : TotDr -= R("closing")
            ElseIf R("closing") > 0 Then
                T.Rows.Add(R("cgp_desc"), DBNull.Value, R("closing"), R("cgp_actno")) : TotCr += R("closing")
            End If
        Next
        ' The total row carries account 0, which the double-click handler treats as not drillable.
        T.Rows.Add("Total", TotDr, TotCr, 0)
        DGV1.DataSource = T
        DGV1.Columns("cgp_actno").Visible = False
        DGV1.Columns("Account").Width = 450
        DGV1.Columns("Debit").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Credit").DefaultCellStyle.Format = "#0.00"
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Generate()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) OrElse Not DGV1.Columns.Contains("cgp_actno") Then Exit Sub
        ' For any other row, the account, company and year are put into the G_GR globals before
        ' Frm_GLTxnDrill is loaded.
        If DGV1.CurrentRow.Cells("cgp_actno").Value = 0 Then Exit Sub
        G_GRActno = DGV1.CurrentRow.Cells("cgp_actno").Value
        G_GRCompany = m_Company
        G_GRfy = m_FY
        LoadForm(Frm_GLTxnDrill)
    End Sub

    ' The printed report's query on the balances and its title; the profit & loss account and the balance
    ' sheet, in this layout, give theirs.
    Protected Overridable ReadOnly Property PrintSQL As String
        Get
            ' The same split as Generate, done in SQL: negative closings become debit, positive
            ' become credit, and zero rows are dropped, except that the empty side here is 0
            ' rather than blank.
            Return "select cgp_desc,case when closing < 0 then -closing else 0 end debit,case when closing > 0 then closing else 0 end credit from (" & Frm_Ledger.BalanceSQL & ") t where closing <> 0 order by cgp_desc"
        End Get
    End Property

    Protected Overridable ReadOnly Property PrintTitle As String
        Get
            Return "Trial Balance - " & ComboBoxCompany.Text.Trim & " as at " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End Get
    End Property

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        With G_Cry
            .CryNo = 44
            ' The report string is the CryVars prefix followed by PrintSQL, so an override of
            ' PrintSQL changes what is printed without touching this handler.
            .Crystr = Frm_Ledger.CryVars(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value) & PrintSQL
            .CryTitle = PrintTitle
            .CryCompany = m_Company
            .CryFy = m_FY
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
