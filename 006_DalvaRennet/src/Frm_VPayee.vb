' Edits the payee of the current row in a voucher grid, offering each distinct non-empty payee
' already stored in vouchers as a suggestion.
Option Compare Text

Public Class Frm_VPayee
    Dim Grid As DataGridView

    Private Sub Frm_VPayee_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_VPayee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DS As New DataSet
        ' Only 1 takes Frm_VCH_Edit's grid. The voucher posting form sets 4, which takes
        ' Frm_VPost_New's.
        If G_VPDateForm = 1 Then Grid = Frm_VCH_Edit.Grid1 Else Grid = Frm_VPost_New.Grid1
        ExecuteSQLDs(DS, "select distinct payee from vouchers where isnull(payee,'') <> '' order by payee", "py")
        For Each R As DataRow In DS.Tables("py").Rows
            ComboBoxPayee.Items.Add(R("payee").ToString.Trim)
        Next
        ' The combo's text, not its selection, carries the value, so a new name can be typed.
        ComboBoxPayee.Text = GiveNull(Grid.CurrentRow.Cells("payee").Value, "", 0).ToString.Trim
        Me.ActiveControl = ComboBoxPayee
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Whatever is typed, even blank, replaces the cell, and the caret then moves to column 4
        ' of the row.
        Grid.CurrentRow.Cells("payee").Value = ComboBoxPayee.Text.Trim
        Grid.CurrentCell = Grid.Item(4, Grid.CurrentRow.Index)
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

    Private Sub ComboBoxPayee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxPayee.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonOK_Click(sender, e)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
