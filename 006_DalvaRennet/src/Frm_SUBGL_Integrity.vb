' Finds bill-wise ledger accounts whose balance disagrees with their open voucher entries, for a
' chosen company and financial year. Changing the company refills the year list; changing the year
' calls Generate, which rebuilds the account grid and then the grid of the selected account's
' entries. The Started flag is cleared while a combo is being refilled, so the selection events
' that the refill raises do not run the chain halfway; the chain then runs once at the end.
' Double-clicking an entry opens the voucher editor on it through shared globals.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_SUBGL_Integrity
    ''' <summary>
    ''' False until the company list is loaded, and again while a combo is being refilled.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Set from the combos; both grid queries and the voucher editor read them.
    ''' </summary>
    Friend m_Company, m_FY As Integer

    Private Sub Frm_SUBGL_Integrity_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_SUBGL_Integrity_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_SUBGL_Integrity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        ' FillFY changes the year combo's index, which would call ChangeFY with the old company,
        ' so the flag is cleared until the list is complete.
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        ' A company with no financial years leaves the index at -1, and nothing is generated.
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
        UPD_DGV2DGv2()
    End Sub

    ''' <summary>
    ''' DGV1: the bill-wise (onac S) accounts whose balance differs from what their open entries
    ''' (totamt_balance, debits less credits) add up to. DGV2: the open entries of the account picked.
    ''' </summary>
    Sub UPD_DGV2DGv2()
        If Started = False Then Exit Sub
        ' The current row's position is kept so the cursor can return to it after the grid is
        ' rebound.
        Dim Row As Integer = 0
        If Not IsNothing(DGV1.CurrentRow) Then Row = DGV1.CurrentRow.Index
        ' Balance is negated so that it compares on the same footing as Outstanding, where debits
        ' count plus and credits minus; for example, balance -500 gives Balance 500, and open
        ' entries of D 700 and C 200 give 500, so the account is not listed.
        DGV1.DataSource = Frm_Ledger.GetTable("select * from (select cgp_actno,cgp_desc Account,-isnull(balance,0) Balance,isnull((select sum(case when amttyp='D' then totamt_balance else -totamt_balance end) from vouchers v where v.company=g.company and v.actnum=g.cgp_actno),0) Outstanding from glprimld g where company=@company and fy=@fy and onac='S') t where Balance <> Outstanding order by Account", _
            New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
        DGV1.Columns("cgp_actno").Visible = False
        DGV1.Columns("Account").Width = 250
        ' If the list has become shorter than the old position, the cursor is left where binding
        ' put it.
        If Row < DGV1.Rows.Count Then DGV1.CurrentCell = DGV1.Item("Account", Row)
        UpdDGV2()
    End Sub

    Sub UpdDGV2()
        ' With no account selected, the entries grid is emptied.
        If IsNothing(DGV1.CurrentRow) Then DGV2.DataSource = Nothing : Exit Sub
        ' There is no year filter, so open entries from every year of the company show, and their
        ' fy goes in a hidden column for the voucher editor.
        DGV2.DataSource = Frm_Ledger.GetTable("select txndt [Date],grno [Jnl.No.],fy,partic Particulars,case when amttyp='D' then 'Dr' else 'Cr' end [Dr/Cr],amt Amount,totamt_balance Outstanding from vouchers where company=@company and actnum=@actnum and isnull(totamt_balance,0) <> 0 order by txndt", _
            New SqlParameter("@company", m_Company), New SqlParameter("@actnum", DGV1.CurrentRow.Cells("cgp_actno").Value))
        DGV2.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV2.Columns("fy").Visible = False
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        UpdDGV2()
    End Sub

    Private Sub DGV2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellDoubleClick
        If IsNothing(DGV2.CurrentRow) Then Exit Sub
        ' The journal number, date, company and the entry's own year are handed to Frm_VCH_Edit
        ' through globals before it is shown.
        G_GRNumber = DGV2.CurrentRow.Cells("Jnl.No.").Value
        G_GrDate = FormatDate(DGV2.CurrentRow.Cells("Date").Value, "dd MMM yyyy")
        G_GRCompany = m_Company
        G_GRfy = DGV2.CurrentRow.Cells("fy").Value
        Frm_VCH_Edit.Owner = Me
        Frm_VCH_Edit.ShowDialog()
    End Sub
End Class
