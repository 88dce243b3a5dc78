Option Compare Text

Public Class Frm_PL
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_PL_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_PL_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_PL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
    ''' The revenue accounts (al = 'Z', the ones the balance sheet sums into profit): each account's
    ''' result for the period on the expenditure (debit) or income (credit) side, then the net profit
    ''' or loss.
    ''' </summary>
    Sub Generate()
        If Started = False Then Exit Sub
        Dim B As DataTable = Frm_Ledger.BalanceTable(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value)
        Dim T As New DataTable
        T.Columns.Add("Particulars", GetType(String))
        T.Columns.Add("Expenditure", GetType(Decimal))
        T.Columns.Add("Income", GetType(Decimal))
        T.Columns.Add("cgp_actno", GetType(Integer))
        Dim TotDr, TotCr As Decimal
        For Each R As DataRow In B.Select("al='Z'", "flgname,cgp_desc")
            Dim Amt As Decimal = R("closing")
            If Amt < 0 Then
                T.Rows.Add(R("cgp_desc"), -Amt, DBNull.Value, R("cgp_actno")) : TotDr -= Amt
            ElseIf Amt > 0 Then
                T.Rows.Add(R("cgp_desc"), DBNull.Value, Amt, R("cgp_actno")) : TotCr += Amt
            End If
        Next
        If TotCr >= TotDr Then
            T.Rows.Add("Nett Profit", TotCr - TotDr, DBNull.Value, 0)
        Else
            T.Rows.Add("Nett Loss", DBNull.Value, TotDr - TotCr, 0)
        End If
        T.Rows.Add("Total", Math.Max(TotDr, TotCr), Math.Max(TotDr, TotCr), 0)
        DGV1.DataSource = T
        DGV1.Columns("cgp_actno").Visible = False
        DGV1.Columns("Particulars").Width = 450
        DGV1.Columns("Expenditure").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Income").DefaultCellStyle.Format = "#0.00"
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Generate()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If DGV1.CurrentRow.Cells("cgp_actno").Value = 0 Then Exit Sub
        G_GRActno = DGV1.CurrentRow.Cells("cgp_actno").Value
        G_GRCompany = m_Company
        G_GRfy = m_FY
        LoadForm(Frm_GLTxnDrill)
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        With G_Cry
            .CryNo = 44
            .Crystr = Frm_Ledger.CryVars(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value) & "select flgname,cgp_desc,case when closing < 0 then -closing else 0 end expenditure,case when closing > 0 then closing else 0 end income from (" & Frm_Ledger.BalanceSQL & ") t where al='Z' and closing <> 0 order by flgname,cgp_desc"
            .CryTitle = "Profit & Loss Account - " & ComboBoxCompany.Text.Trim & " from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            .CryCompany = m_Company
            .CryFy = m_FY
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
