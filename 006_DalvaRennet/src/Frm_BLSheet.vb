Option Compare Text

' The balance sheet for the chosen company, year and dates, in the layout and with the work of Frm_Trial11.
Public Class Frm_BLSheet
    Inherits Frm_Trial11

    Public Sub New()
        Me.Text = "Balance Sheet"
    End Sub

    ''' <summary>
    ''' The balance-sheet accounts summed by group: a group with a credit balance is a liability, one
    ''' with a debit balance an asset; the revenue accounts (al = 'Z') come in as the nett profit or
    ''' loss.
    ''' </summary>
    Overrides Sub Generate()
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

    Protected Overrides ReadOnly Property PrintSQL As String
        Get
            Return "select case when al='Z' then 'Profit & Loss' else isnull(grpname,'Others') end grpname,case when sum(closing) > 0 then sum(closing) else 0 end liabilities,case when sum(closing) < 0 then -sum(closing) else 0 end assets from (" & Frm_Ledger.BalanceSQL & ") t group by case when al='Z' then 'Profit & Loss' else isnull(grpname,'Others') end having sum(closing) <> 0"
        End Get
    End Property

    Protected Overrides ReadOnly Property PrintTitle As String
        Get
            Return "Balance Sheet - " & ComboBoxCompany.Text.Trim & " as at " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End Get
    End Property
End Class
