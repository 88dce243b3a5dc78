Option Compare Text

' The trading / profit & loss account for the chosen company, year and dates, in the layout and with the work of Frm_Trial11.
Public Class Frm_PL
    Inherits Frm_Trial11

    Public Sub New()
        Me.Text = "Trading / Profit & Loss Account"
    End Sub

    ''' <summary>
    ''' The revenue accounts (al = 'Z', the ones the balance sheet sums into profit): each account's
    ''' result for the period on the expenditure (debit) or income (credit) side, then the net profit
    ''' or loss.
    ''' </summary>
    Overrides Sub Generate()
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

    Protected Overrides ReadOnly Property PrintSQL As String
        Get
            Return "select flgname,cgp_desc,case when closing < 0 then -closing else 0 end expenditure,case when closing > 0 then closing else 0 end income from (" & Frm_Ledger.BalanceSQL & ") t where al='Z' and closing <> 0 order by flgname,cgp_desc"
        End Get
    End Property

    Protected Overrides ReadOnly Property PrintTitle As String
        Get
            Return "Profit & Loss Account - " & ComboBoxCompany.Text.Trim & " from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End Get
    End Property
End Class
