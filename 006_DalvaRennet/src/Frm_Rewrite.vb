' Recomputes the stored ledger figures of one company and financial year from its vouchers.
' Loading fills the company list, and UpDtFY then fills the year list, while ChangeFY sets m_FY.
' Started is cleared while each list is refilled, so the SelectedIndexChanged events raised by the
' fill return at once instead of re-entering halfway. The rewrite button sends one parameterised
' UPDATE built from m_Company and m_FY.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_Rewrite
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_Rewrite_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Rewrite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        ' Started stays False until here, so the company change events fired while FillCompany
        ' loads the list do nothing.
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
        ' With no year in the list (SelectedIndex -1), m_FY keeps its earlier value and Generate
        ' is not reached.
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        Started = True
        Generate()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Sub Generate()
        LabelStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Rewrites every account's balance and its monthly debits and credits (debit1..12, credit1..12
    ''' by calendar month) of the company and year from its opening balance and the vouchers.
    ''' </summary>
    Private Sub ButtonRewrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRewrite.Click
        If ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        If MsgBox("Rewrite the books of " & ComboBoxCompany.Text.Trim & " for " & ComboBoxFY.Text.Trim & "?", MsgBoxStyle.YesNo, "Rewrite") <> MsgBoxResult.Yes Then Exit Sub
        ' Credits add and every other amttyp subtracts. An opening balance of 100 with a 50 credit
        ' and a 30 debit gives 120. isnull makes an account with no vouchers keep its opening
        ' balance, and turns a null opgbal into 0.
        Dim SQL As String = "update glprimld set balance=isnull(opgbal,0)+isnull((select sum(case when amttyp='C' then amt else -amt end) from vouchers v where v.company=glprimld.company and v.fy=glprimld.fy and v.actnum=glprimld.cgp_actno),0)"
        ' Twelve passes append 24 assignments, one debit and one credit column per calendar month.
        ' A voucher dated in March lands in debit3 or credit3 whatever month the year starts in.
        For M As Integer = 1 To 12
            SQL &= ",debit" & M & "=isnull((select sum(amt) from vouchers v where v.company=glprimld.company and v.fy=glprimld.fy and v.actnum=glprimld.cgp_actno and amttyp='D' and month(v.txndt)=" & M & "),0)"
            SQL &= ",credit" & M & "=isnull((select sum(amt) from vouchers v where v.company=glprimld.company and v.fy=glprimld.fy and v.actnum=glprimld.cgp_actno and amttyp='C' and month(v.txndt)=" & M & "),0)"
        Next
        SQL &= " where company=@company and fy=@fy"
        Me.Cursor = Cursors.WaitCursor
        Try
            ExecuteSQLWithParams(SQL, New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
            LabelStatus.Text = "Books rewritten"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
