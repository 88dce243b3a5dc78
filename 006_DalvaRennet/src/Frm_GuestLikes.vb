' Loads one guestad row, chosen by the shared G_LCNo, into labels and a rich text box. The Edit
' button unlocks that box, and Update writes its likes text back to the same row. The box is
' locked again after the write.
Imports System.Data.SqlClient

Public Class Frm_GuestLikes

    'This form is used for Show Likes of Guest  

    Private Sub Frm_GuestLikes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GuestLikes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DRs As DataRow
        DRs = GetDR("select * from guestad where cno=" & G_LCNo, 0, 1000000)

        If IsNothing(DRs) = False Then

            Label1.Text = DRs.Item("name").ToString
            ' Both address parts are trimmed and joined with a comma, so if both are empty the
            ' label shows a lone ",".
            Label2.Text = DRs.Item("add1").ToString.Trim & "," & DRs.Item("add2").ToString.Trim
            Label3.Text = DRs.Item("city").ToString.Trim
            Label4.Text = DRs.Item("phone").ToString
            RTB1.Text = DRs.Item("likes").ToString
        End If

    End Sub

   
    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        RTB1.ReadOnly = False
        RTB1.Focus()
    End Sub


    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        ' Single quotes are doubled so the edited text stays inside the SQL string literal. The
        ' row is matched by G_LCNo, the same key the load used.
        ExecuteSQL("update guestad set likes='" & RTB1.Text.Replace("'", "''") & "' where cno=" & G_LCNo, 0, 999999999, "org")
        RTB1.ReadOnly = True
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

End Class
