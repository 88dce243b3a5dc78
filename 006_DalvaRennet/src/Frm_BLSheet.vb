Option Compare Text

Public Class Frm_BLSheet
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_BLSheet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_BLSheet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_BLSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
    ''' The balance-sheet accounts summed by group: a group with a credit balance is a liability, one
    ''' with a debit balance an asset; the revenue accounts (al = 'Z') come in as the nett profit or
    ''' loss.
    ''' </summary>
    Sub Generate()
        If Started = False Then Exit Sub
        Dim B As DataTable = Frm_Ledger.BalanceTable(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value)
        Dim T As New DataTable
        T.Columns.Add("Group", GetType(String))
        T.Columns.Add("Liabilities", GetType(Decimal))
        T.Columns.Add("Assets", GetType(Decimal))
        Dim Grp As New SortedDictionary(Of String, Decimal)
        Dim PL, TotL, TotA As Decimal
        For Each R As DataRow In B.Rows
            If R("al").ToString = "Z" Then
                PL += R("closing")
            Else
                Dim G As String = GiveNull(R("grpname"), "Others", 0).ToString.Trim
                If Not Grp.ContainsKey(G) Then Grp(G) = 0
                Grp(G) += R("closing")
            End If
        Next
        For Each G As String In Grp.Keys
            If Grp(G) > 0 Then
                T.Rows.Add(G, Grp(G), DBNull.Value) : TotL += Grp(G)
            ElseIf Grp(G) < 0 Then
                T.Rows.Add(G, DBNull.Value, -Grp(G)) : TotA -= Grp(G)
            End If
        Next
        If PL >= 0 Then
            T.Rows.Add("Nett Profit", PL, DBNull.Value) : TotL += PL
        Else
            T.Rows.Add("Nett Loss", DBNull.Value, -PL) : TotA -= PL
        End If
        T.Rows.Add("Total", TotL, TotA)
        DGV1.DataSource = T
        DGV1.Columns("Group").Width = 450
        DGV1.Columns("Liabilities").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Assets").DefaultCellStyle.Format = "#0.00"
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Generate()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        With G_Cry
            .CryNo = 44
            .Crystr = Frm_Ledger.CryVars(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value) & "select case when al='Z' then 'Profit & Loss' else isnull(grpname,'Others') end grpname,case when sum(closing) > 0 then sum(closing) else 0 end liabilities,case when sum(closing) < 0 then -sum(closing) else 0 end assets from (" & Frm_Ledger.BalanceSQL & ") t group by case when al='Z' then 'Profit & Loss' else isnull(grpname,'Others') end having sum(closing) <> 0"
            .CryTitle = "Balance Sheet - " & ComboBoxCompany.Text.Trim & " as at " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            .CryCompany = m_Company
            .CryFy = m_FY
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
