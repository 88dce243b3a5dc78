' Lets the user edit SMS texts. Each smslink row except typename 'id' becomes a grid row holding a
' name and a text. Update writes every row's text back by its name, then closes the form.
Imports System.Data.SqlClient

Public Class Frm_SMSEditing
    Dim DS As New DataSet

    Private Sub Frm_SMSEditing_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_SMSEditing_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select typename,strvar from smslink where typename<>'id' order by typename", "sms")
        DGV1.Rows.Clear()
        For Each DR As DataRow In DS.Tables("sms").Rows
            ' Both cells are trimmed here, so Update stores each text without leading or trailing
            ' spaces.
            DGV1.Rows.Add(Trim(DR("typename")), Trim(GiveNull(DR("strvar"), "")))
        Next
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        DGV1.EndEdit()
        For Each R As DataGridViewRow In DGV1.Rows
            ' Prefixing "" turns an empty cell's Nothing into an empty string.
            ExecuteSQLWithParams("update smslink set strvar=@strvar where typename=@typename", _
                New SqlParameter("@strvar", "" & R.Cells(1).Value), New SqlParameter("@typename", "" & R.Cells(0).Value))
        Next
        MsgBox("SMS texts updated")
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
