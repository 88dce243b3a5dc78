''' <summary>
''' Lists the cash boxes whose status is not N, with the computer, the user and the time each was
''' opened, and closes them all on request. Init marks every open cashbox row as ended now and every
''' cashboxuser row as N in one batch. It then reloads the list, and the closed rows no longer match
''' its filter.
''' </summary>
Public Class Frm_InitCashBox
    Private Sub Frm_InitCashBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub

    Public Sub FillGrid()
        Dim DS As New DataSet
        ExecuteSQLDs(DS, "select cashboxno [Cash Box],computername [Computer],usernm [User],txndt [Opened] from cashboxuser where status<>'N' order by cashboxno", "1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("1")
    End Sub

    Private Sub ButtonInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInit.Click
        If MsgBox("Close all the open cash boxes?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ExecuteSQL("update cashbox set enddate=getdate(),status='N' where status<>'N' update cashboxuser set status='N' where status<>'N'", 0, 999999999, "org")
        FillGrid()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_InitCashBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
