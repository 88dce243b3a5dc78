' Lists every user from basic with an editable vpdays value, and lets users allowed by
' PWCheck1(106, 0, 0, 1) save them. The name column is code4 passed through PWO.UNDUMP and then
' PWO.FINDPW. Update writes every row, changed or not, with blank or non-numeric text saved as 0,
' then closes.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_UserVPDays
    Dim DS As New DataSet

    Private Sub Frm_UserVPDays_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_UserVPDays_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ButtonUpdate.Enabled = PWCheck1(106, 0, 0, 1)
        DGV1.Rows.Clear()
        ExecuteSQLDs(DS, "select userno,code4,vpdays=isnull(vpdays,0) from basic order by userno", "users")
        For Each DR As DataRow In DS.Tables("users").Rows
            DGV1.Rows.Add(DR("userno"), PWO.FINDPW("JALLELIN", PWO.UNDUMP(Trim(DR("code4")))), DR("vpdays"))
        Next
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' EndEdit commits a cell still being edited, so its typed value is saved too.
        DGV1.EndEdit()
        For Each R As DataGridViewRow In DGV1.Rows
            ExecuteSQLWithParams("update basic set vpdays=@vpdays where userno=@userno", _
                New SqlParameter("@vpdays", CInt(Val(GiveNull(R.Cells(2).Value, 0)))), New SqlParameter("@userno", CInt(R.Cells(0).Value)))
        Next
        MsgBox("Permissible days updated")
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
