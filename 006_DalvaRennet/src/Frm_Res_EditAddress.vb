' Edits the name and contact fields of the reservation in G_RS_CtrlNo. Load copies the sptbrs
' columns into the text boxes, trimmed, with nulls shown as empty text. Enter in each box moves to
' the next one, ending on Update. Update requires a name and writes all seven fields back in one
' statement. It then logs the edit and refreshes the caller named by CalledByReservation.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_Res_EditAddress

    Private Sub Frm_Res_EditAddress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select * from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        ' When the reservation is not found, the boxes stay empty. A later Update then matches no
        ' row in sptbrs.
        If IsNothing(DR) Then Exit Sub
        TB_name.Text = Trim(GiveNull(DR("name"), ""))
        TB_add1.Text = Trim(GiveNull(DR("add1"), ""))
        TB_add2.Text = Trim(GiveNull(DR("add2"), ""))
        TB_city.Text = Trim(GiveNull(DR("city"), ""))
        TB_phone.Text = Trim(GiveNull(DR("phone"), ""))
        TB_email.Text = Trim(GiveNull(DR("email"), ""))
        TB_gstin.Text = Trim(GiveNull(DR("gstin"), ""))
        Me.ActiveControl = TB_name
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' Only the name is required, so the other fields may be saved empty.
        If TB_name.Text.Trim = "" Then MsgBox("Enter the guest name") : TB_name.Focus() : Exit Sub
        ' Every field is saved as trimmed text, so a cleared box stores an empty string, not null.
        ExecuteSQLWithParams("update sptbrs set name=@name,add1=@add1,add2=@add2,city=@city,phone=@phone,email=@email,gstin=@gstin where ctrlno=@ctrlno", _
            New SqlParameter("@name", TB_name.Text.Trim), _
            New SqlParameter("@add1", TB_add1.Text.Trim), _
            New SqlParameter("@add2", TB_add2.Text.Trim), _
            New SqlParameter("@city", TB_city.Text.Trim), _
            New SqlParameter("@phone", TB_phone.Text.Trim), _
            New SqlParameter("@email", TB_email.Text.Trim), _
            New SqlParameter("@gstin", TB_gstin.Text.Trim), _
            New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        ACCLOG("Reservation Entry " & G_RS_CtrlNo & " name/address edited", 204)
        ' Value 1 refreshes the reservation register and 2 refreshes the no-show charges form.
        ' Other values refresh nothing.
        If CalledByReservation = 1 Then Frm_Reserve_Reg.UpDateDGV()
        If CalledByReservation = 2 Then Frm_NoShowCharges.BRefresh()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter steps through name, the two address lines, city, phone, email and GSTIN, and then to
    ''' the Update button.
    ''' </summary>
    Private Sub TB_name_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_name.KeyDown
        If e.KeyCode = Keys.Enter Then TB_add1.Focus()
    End Sub
    Private Sub TB_add1_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_add1.KeyDown
        If e.KeyCode = Keys.Enter Then TB_add2.Focus()
    End Sub
    Private Sub TB_add2_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_add2.KeyDown
        If e.KeyCode = Keys.Enter Then TB_city.Focus()
    End Sub
    Private Sub TB_city_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_city.KeyDown
        If e.KeyCode = Keys.Enter Then TB_phone.Focus()
    End Sub
    Private Sub TB_phone_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_phone.KeyDown
        If e.KeyCode = Keys.Enter Then TB_email.Focus()
    End Sub
    Private Sub TB_email_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_email.KeyDown
        If e.KeyCode = Keys.Enter Then TB_gstin.Focus()
    End Sub
    Private Sub TB_gstin_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_gstin.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Res_EditAddress_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
