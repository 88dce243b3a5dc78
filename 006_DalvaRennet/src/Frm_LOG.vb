''' <summary>
''' Lists, for each computer, its user, version and last check time from comuser. MakeDGV removes
''' the previous "log" table before refilling it, so that Refresh can reload the same DataSet
''' without a clash of table names.
''' </summary>
Public Class Frm_LOG
    Dim DS As New DataSet

    Private Sub Frm_LOG_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_LOG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        If Not IsNothing(DS.Tables("log")) Then DS.Tables.Remove("log")
        ExecuteSQLDs(DS, "select [Computer]=computer,[User]=usernm,[Version]=version_no,[Last Checked]=convert(varchar(20),chktime,113) from comuser order by computer", "log")
        DGV1.DataSource = DS.Tables("log")
    End Sub

    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click
        MakeDGV()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
