' Shows every account's opening balance for a company and financial year as editable Debit and
' Credit columns, with a running debit and credit difference under the grid. Changed rows can be
' written back. Company and year selection follow a Started guard: the flag is cleared while one
' control refills another, and Generate runs once at the end. Saving turns each changed row's two
' columns into one signed figure and shifts the account's running balance by the change, then
' reloads the grid from the database.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_OpgBal
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_OpgBal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_OpgBal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_OpgBal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

    ''' <summary>
    ''' Every account's opening balance, debit or credit (opgbal: credit positive).
    ''' </summary>
    Sub Generate()
        If Started = False Then Exit Sub
        ' Splits the signed opgbal into two columns: -500 shows as Debit 500, Credit 0, and 500
        ' shows as Debit 0, Credit 500. cgp_actno is fetched and then hidden so the save can find
        ' the account.
        DGV1.DataSource = Frm_Ledger.GetTable("select cgp_actno,cgp_desc Account,case when opgbal < 0 then -opgbal else 0 end Debit,case when opgbal > 0 then opgbal else 0 end Credit from glprimld where company=@company and fy=@fy order by cgp_desc", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
        DGV1.Columns("cgp_actno").Visible = False
        DGV1.Columns("Account").ReadOnly = True
        DGV1.Columns("Account").Width = 400
        DGV1.Columns("Debit").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Credit").DefaultCellStyle.Format = "#0.00"
        ShowDiff()
    End Sub

    Sub ShowDiff()
        Dim Dr, Cr As Decimal
        For Each R As DataGridViewRow In DGV1.Rows
            ' Totals the grid's rows, so it reflects edits already committed from cells; each cell
            ' passes through GiveNull before Val.
            Dr += Val(GiveNull(R.Cells("Debit").Value, 0, 0))
            Cr += Val(GiveNull(R.Cells("Credit").Value, 0, 0))
        Next
        ' A zero difference means the opening balances agree; for example, Debits 1500.00 and
        ' Credits 1000.00 show Difference 500.00.
        LabelDiff.Text = "Debits " & Format(Dr, "#0.00") & "   Credits " & Format(Cr, "#0.00") & "   Difference " & Format(Dr - Cr, "#0.00")
    End Sub

    Private Sub DGV1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        ShowDiff()
    End Sub

    Private Sub DGV1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGV1.DataError
        MsgBox("Please enter an amount")
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter And Not IsNothing(DGV1.CurrentCell) Then
            ' Handled stops the grid's own Enter move down a row. Instead, Enter moves right up to
            ' the Credit column, then to the Debit cell of the next row, and does nothing on the
            ' last row.
            e.Handled = True
            If DGV1.CurrentCell.ColumnIndex < DGV1.Columns("Credit").Index Then
                DGV1.CurrentCell = DGV1.Item(DGV1.CurrentCell.ColumnIndex + 1, DGV1.CurrentCell.RowIndex)
            ElseIf DGV1.CurrentCell.RowIndex < DGV1.Rows.Count - 1 Then
                DGV1.CurrentCell = DGV1.Item("Debit", DGV1.CurrentCell.RowIndex + 1)
            End If
        End If
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' Commits the cell being edited and the current row into the DataTable; without this the
        ' last typed figure would be missing from GetChanges.
        DGV1.EndEdit()
        Me.BindingContext(DGV1.DataSource).EndCurrentEdit()
        Dim T As DataTable = CType(DGV1.DataSource, DataTable).GetChanges
        ' GetChanges returns Nothing when no row was changed, so nothing is written.
        If IsNothing(T) Then Exit Sub
        Try
            For Each R As DataRow In T.Rows
                ' @opg is Credit minus Debit, so a row with both columns filled saves the net
                ' figure. The running balance drops the old opening figure and adds the new one: a
                ' balance of 1200 with opgbal 200 and a new Credit of 300 becomes 1200 - 200 + 300
                ' = 1300.
                ExecuteSQLWithParams("update glprimld set balance=isnull(balance,0)-isnull(opgbal,0)+@opg,opgbal=@opg where company=@company and fy=@fy and cgp_actno=@actnum", _
                    New SqlParameter("@opg", CDec(GiveNull(R("Credit"), 0, 0)) - CDec(GiveNull(R("Debit"), 0, 0))), New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@actnum", R("cgp_actno")))
            Next
            MsgBox("Opening balances saved")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reloading replaces the DataTable, which also clears the changed-row state before the
        ' next save.
        Generate()
    End Sub
End Class
