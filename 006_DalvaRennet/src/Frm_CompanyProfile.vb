' Shows the gcompany row for G_ComNo and lets the user edit its free-text profile. Load fills the
' labels from the name, address, contact, phone, email and GSTIN columns. Update writes back only
' the profile column and closes the form.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_CompanyProfile

    Private Sub Frm_CompanyProfile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select * from gcompany where comno=@comno", New SqlParameter("@comno", G_ComNo))
        ' When no row matches, the labels keep their design-time text and the editor stays empty.
        If IsNothing(DR) Then Exit Sub
        LabelName.Text = Trim(GiveNull(DR("name"), ""))
        ' Null parts become empty strings, so missing address parts leave extra spaces rather than
        ' failing.
        LabelAddress.Text = Trim(GiveNull(DR("add1"), "")) & " " & Trim(GiveNull(DR("add2"), "")) & " " & Trim(GiveNull(DR("city"), ""))
        LabelContact.Text = "Contact : " & Trim(GiveNull(DR("contact"), "")) & "   Phone : " & Trim(GiveNull(DR("phone"), "")) & "   E-Mail : " & Trim(GiveNull(DR("email"), ""))
        LabelGSTIN.Text = "GSTIN : " & Trim(GiveNull(DR("gstin"), ""))
        RTB1.Text = GiveNull(DR("profile"), "").ToString
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' RTB1.Text saves plain text, so any rich-text formatting in the box is not kept.
        ExecuteSQLWithParams("update gcompany set profile=@profile where comno=@comno", New SqlParameter("@profile", RTB1.Text), New SqlParameter("@comno", G_ComNo))
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_CompanyProfile_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
