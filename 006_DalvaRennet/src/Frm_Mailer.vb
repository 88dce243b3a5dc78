' Lists clients that have an email address in a checked list, then mails each checked client an
' HTML message built from the typed subject and body. The list is filled in table row order, so a
' checked index is also that client's row index.
Option Compare Text

Public Class Frm_Mailer
    Dim DS As New DataSet

    Private Sub Frm_Mailer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select ctrlno,name,email from clients where isnull(email,'')<>'' order by name", "clients")
        CLB1.Items.Clear()
        For Each R As DataRow In DS.Tables("clients").Rows
            CLB1.Items.Add(Trim(R("name")) & " <" & Trim(R("email")) & ">")
        Next
    End Sub

    Private Sub ButtonSend_Click(sender As Object, e As EventArgs) Handles ButtonSend.Click
        If CLB1.CheckedIndices.Count = 0 Then MsgBox("Select the clients to mail") : Exit Sub
        If TBSubject.Text.Trim = "" Then MsgBox("Enter the subject") : TBSubject.Focus() : Exit Sub
        Dim Sent As Integer
        For Each I As Integer In CLB1.CheckedIndices
            Try
                ' The body is HTML-encoded before line feeds become <br>, so typed angle brackets
                ' show as text while the inserted breaks survive.
                SendThis(TBSubject.Text.Trim, "<html><body>" & System.Net.WebUtility.HtmlEncode(RTBBody.Text).Replace(vbLf, "<br>") & "</body></html>", G_PEmail, Trim(DS.Tables("clients").Rows(I)("email")))
                Sent += 1
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
        MsgBox(Sent & " mail(s) sent")
    End Sub

    Private Sub ButtonAll_Click(sender As Object, e As EventArgs) Handles ButtonAll.Click
        For I As Integer = 0 To CLB1.Items.Count - 1
            CLB1.SetItemChecked(I, True)
        Next
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Mailer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
