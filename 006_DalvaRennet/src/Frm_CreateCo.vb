' Creates a company from the entered details and adds a finyear row for it in the same SQL batch.
' Load sets the year picker and the focus. ButtonUpdate refuses a blank or already used name, asks
' for confirmation, runs the batch, reads the new company number back by name to show it, and logs
' the creation through ACCLOG. Enter moves through the fields and ends on the create button.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_CreateCo

    Private Sub Frm_CreateCo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_CreateCo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTPFY.Value = Bofy(Today)
        Me.ActiveControl = TB_name
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        If TB_name.Text.Trim = "" Then MsgBox("Enter the company name") : TB_name.Focus() : Exit Sub
        ' GetDRParams returning Nothing means no company row has this name, and any returned row
        ' stops the create. Option Compare Text has no effect on this comparison, which runs in
        ' SQL.
        If Not IsNothing(GetDRParams("select company from company where name=@name", New SqlParameter("@name", TB_name.Text.Trim))) Then MsgBox("A company with this name already exists") : Exit Sub
        If MsgBox("Create company " & TB_name.Text.Trim & "?", vbYesNo, "Create Company") <> vbYes Then Exit Sub
        ' The company number is worked out in the batch as the highest company plus one, or 1 on
        ' an empty table. fy is likewise the highest fy in the whole finyear table plus one, not
        ' counted per company, so fy numbers run on across companies. fydesc is the picker's
        ' four-digit year, a dash, and the last two digits of the following year.
        ExecuteSQLWithParams("declare @company int select @company=isnull(max(company),0)+1 from company " & _
            "insert into company (company,name,add1,add2,add3,city,phone,fax,email,website,gstin,billprefix) values (@company,@name,@add1,@add2,@add3,@city,@phone,@fax,@email,@website,@gstin,@billprefix) " & _
            "insert into finyear (company,fy,[date],description) select @company,isnull(max(fy),0)+1,@fydate,@fydesc from finyear", _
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
            New SqlParameter("@fydate", DTPFY.Value.Date), _
            New SqlParameter("@fydesc", Format(DTPFY.Value, "yyyy") & "-" & Format(DTPFY.Value.AddYears(1), "yy")))
        ' The batch does not return the number it chose, so the number is looked up again by the
        ' name just inserted, which the earlier check found unused.
        Dim DR As DataRow = GetDRParams("select company from company where name=@name", New SqlParameter("@name", TB_name.Text.Trim))
        ACCLOG("Company " & TB_name.Text.Trim & " created", 24)
        MsgBox("Company created. Company No. " & DR("company"))
        ' The form closes after one company, so another needs the form opened again.
        Me.Close()
    End Sub

    Private Sub TB_name_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_name.KeyDown
        ' Enter moves through name, address lines, city, phone, fax, email, website, gstin and
        ' billprefix, then to the create button.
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
