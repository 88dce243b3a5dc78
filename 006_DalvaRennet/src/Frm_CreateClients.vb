' Takes a new client's name, address, contact details, gstin, amount and period, and inserts one
' row into clients. Load fills the period list from the period table. Enter moves through the
' fields in order, and BUpdate checks the name, inserts the row and closes the form. DS is
' Protected and BUpdate is Protected Overridable, so a derived form can reuse the list and replace
' the save.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_CreateClients
    Protected DS As New DataSet

    Private Sub Frm_CreateClients_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select ctrlno,description from period order by ctrlno", "period")
        ' The list shows each period's description and yields its ctrlno.
        ComboBoxPeriod.DataSource = DS.Tables("period")
        ComboBoxPeriod.DisplayMember = "description"
        ComboBoxPeriod.ValueMember = "ctrlno"
        Me.ActiveControl = TB_name
    End Sub

    Protected Overridable Sub BUpdate()
        ' Only the name is required. The other fields are stored trimmed, and blank ones are
        ' stored as empty strings.
        If TB_name.Text.Trim = "" Then MsgBox("Enter the client name") : TB_name.Focus() : Exit Sub
        ' Val reads the amount's leading number, so "12.5x" gives 12.5 and a blank box gives 0.
        ' ptype takes the chosen period's ctrlno, with GiveNull given 0 for the case where no
        ' period is selected.
        ExecuteSQLWithParams("insert into clients (name,add1,add2,add3,city,phone,email,gstin,amount,ptype) values (@name,@add1,@add2,@add3,@city,@phone,@email,@gstin,@amount,@ptype)", _
            New SqlParameter("@name", TB_name.Text.Trim), _
            New SqlParameter("@add1", TB_add1.Text.Trim), _
            New SqlParameter("@add2", TB_add2.Text.Trim), _
            New SqlParameter("@add3", TB_add3.Text.Trim), _
            New SqlParameter("@city", TB_city.Text.Trim), _
            New SqlParameter("@phone", TB_phone.Text.Trim), _
            New SqlParameter("@email", TB_email.Text.Trim), _
            New SqlParameter("@gstin", TB_gstin.Text.Trim), _
            New SqlParameter("@amount", CDec(Val(TB_amount.Text))), _
            New SqlParameter("@ptype", CInt(GiveNull(ComboBoxPeriod.SelectedValue, 0))))
        MsgBox("Client created")
        ' The form closes after each client, so a second client needs the form opened again.
        Me.Close()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub TB_name_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_name.KeyDown
        ' Enter steps through name, the three address lines, city, phone, email, gstin, amount and
        ' period in turn.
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
        If e.KeyCode = Keys.Enter Then TB_phone.Focus()
    End Sub
    Private Sub TB_phone_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_phone.KeyDown
        If e.KeyCode = Keys.Enter Then TB_email.Focus()
    End Sub
    Private Sub TB_email_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_email.KeyDown
        If e.KeyCode = Keys.Enter Then TB_gstin.Focus()
    End Sub
    Private Sub TB_gstin_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_gstin.KeyDown
        If e.KeyCode = Keys.Enter Then TB_amount.Focus()
    End Sub
    Private Sub TB_amount_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_amount.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxPeriod.Focus()
    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_CreateClients_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
