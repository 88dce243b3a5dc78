' Lists the accounts of one company and financial year in a grid where only the title can be typed
' over, then writes changed titles back. Picking a company refills the year list, and picking a
' year reloads the grid. The Started flag is cleared while a combo is being refilled, so its
' change events stop early, and UpDtFY then calls ChangeFY itself.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_GLEditQuarotro
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_GLEditQuarotro_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GLEditQuarotro_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GLEditQuarotro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Started is still False here, so change events raised while the companies load do nothing
        ' until UpDtFY runs below.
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
        ' When the year list is empty, the grid is left as it was.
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
        If Started = False Then Exit Sub
        DGV1.DataSource = Frm_Ledger.GetTable("select cgp_actno [No.],cgp_desc Account from glprimld where company=@company and fy=@fy order by cgp_desc", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
        DGV1.Columns("No.").ReadOnly = True
        DGV1.Columns("Account").Width = 500
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter And Not IsNothing(DGV1.CurrentCell) Then
            e.Handled = True
            ' Enter moves to the Account cell of the next row instead of leaving the cell; on the
            ' last row it stays put.
            If DGV1.CurrentCell.RowIndex < DGV1.Rows.Count - 1 Then DGV1.CurrentCell = DGV1.Item("Account", DGV1.CurrentCell.RowIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Saves the changed titles to the account in every year of the company.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' Both calls commit an edit still open in a cell, so GetChanges also sees the title being
        ' typed. GetChanges returns Nothing when no row changed.
        DGV1.EndEdit()
        Me.BindingContext(DGV1.DataSource).EndCurrentEdit()
        Dim T As DataTable = CType(DGV1.DataSource, DataTable).GetChanges
        If IsNothing(T) Then Exit Sub
        Try
            For Each R As DataRow In T.Rows
                ' Blanked titles are skipped, and saved titles are trimmed and upper-cased.
                If R("Account").ToString.Trim <> "" Then
                    ExecuteSQLWithParams("update glprimld set cgp_desc=@desc where company=@company and cgp_actno=@actnum", _
                        New SqlParameter("@desc", R("Account").ToString.Trim.ToUpper), New SqlParameter("@company", m_Company), New SqlParameter("@actnum", R("No.")))
                End If
            Next
            MsgBox("Account titles saved")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The grid is reloaded from the database after success or error, which drops any unsaved
        ' edits left in it.
        Generate()
    End Sub
End Class
