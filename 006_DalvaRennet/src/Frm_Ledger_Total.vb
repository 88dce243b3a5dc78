' Summarises each account for a company, year and date range: opening, debits, credits and
' closing, optionally limited to one flag. It reuses Frm_Ledger's helpers and the same company,
' year and date chain, guarded by Started. The flag list is filled when the form is shown, with an
' "All" entry of code 0 added at the top. Double-clicking an account opens its transactions in
' Frm_GLTxnDrill. Print sends the entries and balances of every account to the report viewer.
Option Compare Text

Public Class Frm_Ledger_Total
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_Ledger_Total_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Ledger_Total_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Ledger_Total_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        ' These date changes raise On_Changed while Started is False, so Generate runs only once,
        ' at the end of ChangeFY.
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

    Private Sub FORM_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown occurs after Load, so the first Generate runs before ComboBoxFlag has a
        ' DataSource. Its SelectedValue is then Nothing and the flag falls back to 0, which means
        ' all accounts.
        Dim T As DataTable = Frm_Ledger.GetTable("select code,name from glflag order by name")
        Dim R As DataRow = T.NewRow
        ' Code 0 is the value that Generate and Print treat as no flag filter.
        R("code") = 0 : R("name") = "All"
        T.Rows.InsertAt(R, 0)
        With ComboBoxFlag
            .DataSource = T
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
    End Sub

    ''' <summary>
    ''' Each account's opening, debits, credits and closing for the period, for one category or all.
    ''' </summary>
    Sub Generate()
        If Started = False Then Exit Sub
        Dim B As DataTable = Frm_Ledger.BalanceTable(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value)
        Dim T As New DataTable
        T.Columns.Add("Account", GetType(String))
        ' Opening and Closing are text in Cr/Dr form. Debit and Credit stay Decimal so they can be
        ' formatted and aligned as numbers.
        T.Columns.Add("Opening", GetType(String))
        T.Columns.Add("Debit", GetType(Decimal))
        T.Columns.Add("Credit", GetType(Decimal))
        T.Columns.Add("Closing", GetType(String))
        T.Columns.Add("cgp_actno", GetType(Integer))
        Dim Flag As Integer = Val(GiveNull(ComboBoxFlag.SelectedValue, 0, 0))
        For Each R As DataRow In B.Rows
            ' An account is kept when its flag matches, or when All is chosen, and at least one of
            ' opening, debit or credit is nonzero. For example, an account with 0, 0 and 0 is left
            ' out, because its closing must also be 0.
            If (Flag = 0 Or GiveNull(R("flag"), 0, 0) = Flag) And (R("opening") <> 0 Or R("debit") <> 0 Or R("credit") <> 0) Then
                ' The values are given in the same order as the columns added above. cgp_actno is
                ' carried along in a hidden column for the drill-down.
                T.Rows.Add(R("cgp_desc"), Frm_Ledger.CrDr(R("opening")), R("debit"), R("credit"), Frm_Ledger.CrDr(R("closing")), R("cgp_actno"))
            End If
        Next
        DGV1.DataSource = T
        DGV1.Columns("cgp_actno").Visible = False
        DGV1.Columns("Account").Width = 350
        DGV1.Columns("Debit").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Credit").DefaultCellStyle.Format = "#0.00"
    End Sub

    Private Sub ButtonProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProcess.Click
        Generate()
    End Sub

    Private Sub ComboBoxFlag_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFlag.SelectionChangeCommitted
        Generate()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The hidden cgp_actno column identifies the account for Frm_GLTxnDrill, together with the
        ' company and year globals.
        G_GRActno = DGV1.CurrentRow.Cells("cgp_actno").Value
        G_GRCompany = m_Company
        G_GRfy = m_FY
        LoadForm(Frm_GLTxnDrill)
    End Sub

    ''' <summary>
    ''' The ledgers of all the accounts listed, one after another, for continuous printing.
    ''' </summary>
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Dim Flag As Integer = Val(GiveNull(ComboBoxFlag.SelectedValue, 0, 0))
        With G_Cry
            .CryNo = 44
            ' Here the flag filter is applied in SQL, where @flag = 0 keeps every account. Rows
            ' come from vouchers inside the range, so an account with only an opening balance
            ' produces no entry lines.
            .Crystr = Frm_Ledger.CryVars(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value) & "declare @flag int select @flag=" & Flag & _
                " select g.cgp_desc,v.txndt,v.partic,case when v.amttyp='D' then v.amt else 0 end debit,case when v.amttyp='C' then v.amt else 0 end credit,v.grno from vouchers v join glprimld g on g.company=v.company and g.fy=v.fy and g.cgp_actno=v.actnum" & _
                " where v.company=@company and v.fy=@fy and (@flag=0 or g.flag=@flag) and datediff(d,v.txndt,@d1) <= 0 and datediff(d,v.txndt,@d2) >= 0 order by g.cgp_desc,v.txndt,v.grno,v.txnno"
            ' The balances come from the same BalanceSQL as the grid, with CryVars declaring its
            ' variables ahead of it.
            .CryStr1 = Frm_Ledger.CryVars(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value) & Frm_Ledger.BalanceSQL
            .CryTitle = "Ledgers - " & ComboBoxFlag.Text.Trim & " from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            .CryCompany = m_Company
            .CryFy = m_FY
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
