' Loads the guestad record whose cno is the shared G_SECno into twelve text boxes. Update writes
' all twelve values back to that same record. Enter in each box moves focus down the field order
' to the Update button, so the data can be keyed without the mouse. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_EditArchive

    Private Sub Frm_EditArchive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select * from guestad where cno=@cno", New SqlParameter("@cno", G_SECno))
        ' With no matching record the boxes keep their designed text and nothing else is loaded;
        ' an Update would then match no row.
        If IsNothing(DR) Then Exit Sub
        ' Each value is trimmed for display, and Update trims again, so leading or trailing spaces
        ' never reach the stored value from this form.
        TB_name.Text = Trim(GiveNull(DR("name"), ""))
        TB_add1.Text = Trim(GiveNull(DR("add1"), ""))
        TB_add2.Text = Trim(GiveNull(DR("add2"), ""))
        TB_add3.Text = Trim(GiveNull(DR("add3"), ""))
        TB_city.Text = Trim(GiveNull(DR("city"), ""))
        TB_state.Text = Trim(GiveNull(DR("state"), ""))
        TB_pin.Text = Trim(GiveNull(DR("pin"), ""))
        TB_phone.Text = Trim(GiveNull(DR("phone"), ""))
        TB_email.Text = Trim(GiveNull(DR("email"), ""))
        TB_gstin.Text = Trim(GiveNull(DR("gstin"), ""))
        TB_idtype.Text = Trim(GiveNull(DR("idtype"), ""))
        TB_idno.Text = Trim(GiveNull(DR("idno"), ""))
        ' Focus starts on the name box, the only field that Update requires.
        Me.ActiveControl = TB_name
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' A blank or space-only name stops the save and returns focus to that box; every other
        ' field may be empty.
        If TB_name.Text.Trim = "" Then MsgBox("Enter the guest name") : TB_name.Focus() : Exit Sub
        ' Every column is overwritten from the boxes, so a box the user cleared also clears the
        ' stored value. The row is chosen by G_SECno, the same key used on load.
        ExecuteSQLWithParams("update guestad set name=@name,add1=@add1,add2=@add2,add3=@add3,city=@city,state=@state,pin=@pin,phone=@phone,email=@email,gstin=@gstin,idtype=@idtype,idno=@idno where cno=@cno", _
            New SqlParameter("@name", TB_name.Text.Trim), _
            New SqlParameter("@add1", TB_add1.Text.Trim), _
            New SqlParameter("@add2", TB_add2.Text.Trim), _
            New SqlParameter("@add3", TB_add3.Text.Trim), _
            New SqlParameter("@city", TB_city.Text.Trim), _
            New SqlParameter("@state", TB_state.Text.Trim), _
            New SqlParameter("@pin", TB_pin.Text.Trim), _
            New SqlParameter("@phone", TB_phone.Text.Trim), _
            New SqlParameter("@email", TB_email.Text.Trim), _
            New SqlParameter("@gstin", TB_gstin.Text.Trim), _
            New SqlParameter("@idtype", TB_idtype.Text.Trim), _
            New SqlParameter("@idno", TB_idno.Text.Trim), _
            New SqlParameter("@cno", G_SECno))
        ' The form closes right after the update, with no confirmation message.
        Me.Close()
    End Sub

    Private Sub TB_name_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_name.KeyDown
        If e.KeyCode = Keys.Enter Then TB_add1.Focus()
    End Sub
    Private Sub TB_add1_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_add1.KeyDown
        If e.KeyCode = Keys.Enter Then TB_add2.Focus()
    End Sub
    Private Sub TB_add2_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_add2.KeyDown
        If e.KeyCode = Keys.Enter Then TB_add3.Focus()
    End Sub
    Private Sub TB_add3_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_add3.KeyDown
        If e.KeyCode = Keys.Enter Then TB_city.Focus()
    End Sub
    Private Sub TB_city_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_city.KeyDown
        If e.KeyCode = Keys.Enter Then TB_state.Focus()
    End Sub
    Private Sub TB_state_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_state.KeyDown
        If e.KeyCode = Keys.Enter Then TB_pin.Focus()
    End Sub
    Private Sub TB_pin_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_pin.KeyDown
        If e.KeyCode = Keys.Enter Then TB_phone.Focus()
    End Sub
    Private Sub TB_phone_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_phone.KeyDown
        If e.KeyCode = Keys.Enter Then TB_email.Focus()
    End Sub
    Private Sub TB_email_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_email.KeyDown
        If e.KeyCode = Keys.Enter Then TB_gstin.Focus()
    End Sub
    Private Sub TB_gstin_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_gstin.KeyDown
        If e.KeyCode = Keys.Enter Then TB_idtype.Focus()
    End Sub
    Private Sub TB_idtype_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_idtype.KeyDown
        If e.KeyCode = Keys.Enter Then TB_idno.Focus()
    End Sub
    Private Sub TB_idno_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_idno.KeyDown
        ' The last box hands focus to the Update button instead of saving straight away.
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_EditArchive_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close means a later default-instance reference builds a new form, whose
        ' Load reads the record again.
        Me.Dispose()
    End Sub

End Class
