' Shows the full financial-year ledger of one account, identified by the globals G_GRCompany,
' G_GRfy and G_GRActno, which must be set before the form loads. Load reads the account
' description into Label1, builds the ledger table once into T, binds it and leaves the cursor on
' the last row. Double-click or Enter opens the current voucher through Frm_Ledger.EditVoucher,
' and Escape closes the form.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_GLTxnDrill
    Dim m_Company, m_FY, m_Actnum As Integer
    Dim T As DataTable

    Private Sub Frm_GLTxnDrill_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GLTxnDrill_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GLTxnDrill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_Company = G_GRCompany
        m_FY = G_GRfy
        m_Actnum = G_GRActno
        Dim DR As DataRow = GetDRParams("select cgp_desc from glprimld where fy=@fy and cgp_actno=@actnum", New SqlParameter("@fy", m_FY), New SqlParameter("@actnum", m_Actnum))
        ' If no glprimld row matches, Label1 keeps its designed text, which Print also uses as the
        ' title.
        If Not IsNothing(DR) Then Label1.Text = DR("cgp_desc").ToString.Trim
        MakeLedger()
        Regenerate()
    End Sub

    Sub MakeLedger()
        T = Frm_Ledger.LedgerTable(m_Company, m_FY, m_Actnum, BOFYFY(m_FY), EofyFY(m_FY))
    End Sub

    Sub Regenerate()
        Frm_Ledger.ShowLedger(DGV1, T)
        ' Relies on ShowLedger producing a column named Particulars; an empty ledger leaves no
        ' current cell.
        If DGV1.Rows.Count > 0 Then DGV1.CurrentCell = DGV1.Item("Particulars", DGV1.Rows.Count - 1)
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Frm_Ledger.EditVoucher(Me, DGV1.CurrentRow, m_Company, m_FY)
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Handled keeps the grid from moving down a row, so the voucher opened is the one that was
        ' selected.
        If e.KeyCode = Keys.Enter Then e.Handled = True : Frm_Ledger.EditVoucher(Me, DGV1.CurrentRow, m_Company, m_FY)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Frm_Ledger.PrintLedger(m_Company, m_FY, m_Actnum, BOFYFY(m_FY), EofyFY(m_FY), Label1.Text)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
