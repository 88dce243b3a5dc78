''' <summary>
''' Shows every epbx row, ordered by ctrlno, in DGV1. The grid loads when the form opens and again
''' on Refresh. Double-clicking a row puts its ctrlno into the shared G_BCtrlno before Frm_EPBXVou
''' opens modally, so the value is already in place when that dialog loads. Closing the form
''' disposes it.
''' </summary>
Public Class Frm_EPBX
    Private Sub Frm_EPBX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MakeDGv()
    End Sub

    Public Sub MakeDGv()
        Dim DS As New DataSet
        ExecuteSQLDs(DS, "select * from epbx order by ctrlno", "1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("1")
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' A double-click with no current row, as on an empty grid, does nothing.
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        G_BCtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        Frm_EPBXVou.ShowDialog()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        MakeDGv()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_EPBX_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
