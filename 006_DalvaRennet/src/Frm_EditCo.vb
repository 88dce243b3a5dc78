' Edits a company's details. The combo lists every company by name, with its company number as the
' value. Each change of selection loads that company's row into eleven text boxes, and Update
' writes the eleven values back to the selected company and records the edit through ACCLOG.
' Populating stops the selection handler from loading while the combo is being bound, and Load
' then calls ShowCompany once itself. Enter moves focus down the fields to Update.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_EditCo
    ''' <summary>
    ''' Holds the company list the combo is bound to, for the life of the form.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' True while the combo is being bound. Setting DataSource raises SelectedIndexChanged before
    ''' ValueMember is set, and at that point SelectedValue is still a row view that CInt could not
    ''' convert.
    ''' </summary>
    Dim Populating As Boolean

    Private Sub Frm_EditCo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_EditCo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Populating = True
        ExecuteSQLDs(DS, "select company,name from company order by company", "co")
        ComboBoxCompany.DataSource = DS.Tables("co")
        ComboBoxCompany.DisplayMember = "name"
        ComboBoxCompany.ValueMember = "company"
        Populating = False
        ' The flag is off again, so this explicit call shows the first company; no selection event
        ' follows the binding to do it.
        ShowCompany()
    End Sub

    Private Sub ShowCompany()
        ' An empty company list leaves SelectedValue as Nothing, and nothing is loaded.
        If Populating Or IsNothing(ComboBoxCompany.SelectedValue) Then Exit Sub
        Dim DR As DataRow = GetDRParams("select * from company where company=@company", New SqlParameter("@company", CInt(ComboBoxCompany.SelectedValue)))
        If IsNothing(DR) Then Exit Sub
        TB_name.Text = Trim(GiveNull(DR("name"), ""))
        TB_add1.Text = Trim(GiveNull(DR("add1"), ""))
        TB_add2.Text = Trim(GiveNull(DR("add2"), ""))
        TB_add3.Text = Trim(GiveNull(DR("add3"), ""))
        TB_city.Text = Trim(GiveNull(DR("city"), ""))
        TB_phone.Text = Trim(GiveNull(DR("phone"), ""))
        TB_fax.Text = Trim(GiveNull(DR("fax"), ""))
        TB_email.Text = Trim(GiveNull(DR("email"), ""))
        TB_website.Text = Trim(GiveNull(DR("website"), ""))
        TB_gstin.Text = Trim(GiveNull(DR("gstin"), ""))
        TB_billprefix.Text = Trim(GiveNull(DR("billprefix"), ""))
        ' Focus returns to the name box after each load.
        TB_name.Focus()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        ShowCompany()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' Without a selected company there is no row to update.
        If IsNothing(ComboBoxCompany.SelectedValue) Then Exit Sub
        ' A blank name stops the save before anything is written or logged.
        If TB_name.Text.Trim = "" Then MsgBox("Enter the company name") : TB_name.Focus() : Exit Sub
        ' All eleven columns are overwritten, so a box the user cleared also clears the stored
        ' value.
        ExecuteSQLWithParams("update company set name=@name,add1=@add1,add2=@add2,add3=@add3,city=@city,phone=@phone,fax=@fax,email=@email,website=@website,gstin=@gstin,billprefix=@billprefix where company=@company", _
            New SqlParameter("@name", TB_name.Text.Trim), _
            New SqlParameter("@add1", TB_add1.Text.Trim), _
            New SqlParameter("@add2", TB_add2.Text.Trim), _
            New SqlParameter("@add3", TB_add3.Text.Trim), _
            New SqlParameter("@city", TB_city.Text.Trim), _
            New SqlParameter("@phone", TB_phone.Text.Trim), _
            New SqlParameter("@fax", TB_fax.Text.Trim), _
            New SqlParameter("@email", TB_email.Text.Trim), _
            New SqlParameter("@website", TB_website.Text.Trim), _
            New SqlParameter("@gstin", TB_gstin.Text.Trim), _
            New SqlParameter("@billprefix", TB_billprefix.Text.Trim), _
            New SqlParameter("@company", CInt(ComboBoxCompany.SelectedValue)))
        ' The log entry is written only after the update returns, and it carries the new, trimmed
        ' name.
        ACCLOG("Company " & TB_name.Text.Trim & " details edited", 24)
        MsgBox("Company details updated")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter walks through name, the address lines, city, phone, fax, email, website, gstin and
    ''' bill prefix, then reaches the Update button.
    ''' </summary>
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
        If e.KeyCode = Keys.Enter Then TB_phone.Focus()
    End Sub

    Private Sub TB_phone_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_phone.KeyDown
        If e.KeyCode = Keys.Enter Then TB_fax.Focus()
    End Sub

    Private Sub TB_fax_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_fax.KeyDown
        If e.KeyCode = Keys.Enter Then TB_email.Focus()
    End Sub

    Private Sub TB_email_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_email.KeyDown
        If e.KeyCode = Keys.Enter Then TB_website.Focus()
    End Sub

    Private Sub TB_website_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_website.KeyDown
        If e.KeyCode = Keys.Enter Then TB_gstin.Focus()
    End Sub

    Private Sub TB_gstin_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_gstin.KeyDown
        If e.KeyCode = Keys.Enter Then TB_billprefix.Focus()
    End Sub

    Private Sub TB_billprefix_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_billprefix.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
