' Reuses the layout of Frm_CreateClients for editing. Load retitles the form and its button, then
' fills the boxes from the clients row whose ctrlno is G_ClientID. The override of BUpdate writes
' the boxes back as an update of that row. Option Compare Text makes string comparisons
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

' The client's details in the layout of Frm_CreateClients, read from and written back to the client G_ClientID.
Public Class Frm_EditClients
    Inherits Frm_CreateClients

    Private Sub Frm_EditClients_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Edit Client"
        ' The ampersand makes Alt+U the button's access key.
        ButtonUpdate.Text = "&Update"
        Dim DR As DataRow = GetDRParams("select * from clients where ctrlno=@ctrlno", New SqlParameter("@ctrlno", G_ClientID))
        ' With no matching client the boxes stay as designed, but the caption change above still
        ' applies.
        If IsNothing(DR) Then Exit Sub
        TB_name.Text = Trim(GiveNull(DR("name"), ""))
        TB_add1.Text = Trim(GiveNull(DR("add1"), ""))
        TB_add2.Text = Trim(GiveNull(DR("add2"), ""))
        TB_add3.Text = Trim(GiveNull(DR("add3"), ""))
        TB_city.Text = Trim(GiveNull(DR("city"), ""))
        TB_phone.Text = Trim(GiveNull(DR("phone"), ""))
        TB_email.Text = Trim(GiveNull(DR("email"), ""))
        TB_gstin.Text = Trim(GiveNull(DR("gstin"), ""))
        TB_amount.Text = Trim(GiveNull(DR("amount"), ""))
        ComboBoxPeriod.SelectedValue = CInt(GiveNull(DR("ptype"), 0))
    End Sub

    Protected Overrides Sub BUpdate()
        ' A blank name stops the save before anything is written.
        If TB_name.Text.Trim = "" Then MsgBox("Enter the client name") : TB_name.Focus() : Exit Sub
        ExecuteSQLWithParams("update clients set name=@name,add1=@add1,add2=@add2,add3=@add3,city=@city,phone=@phone,email=@email,gstin=@gstin,amount=@amount,ptype=@ptype where ctrlno=@ctrlno", _
            New SqlParameter("@name", TB_name.Text.Trim), _
            New SqlParameter("@add1", TB_add1.Text.Trim), _
            New SqlParameter("@add2", TB_add2.Text.Trim), _
            New SqlParameter("@add3", TB_add3.Text.Trim), _
            New SqlParameter("@city", TB_city.Text.Trim), _
            New SqlParameter("@phone", TB_phone.Text.Trim), _
            New SqlParameter("@email", TB_email.Text.Trim), _
            New SqlParameter("@gstin", TB_gstin.Text.Trim), _
            New SqlParameter("@amount", CDec(Val(TB_amount.Text))), _
            New SqlParameter("@ptype", CInt(GiveNull(ComboBoxPeriod.SelectedValue, 0))), _
            New SqlParameter("@ctrlno", G_ClientID))
        MsgBox("Client details updated")
        Me.Close()
    End Sub
End Class
