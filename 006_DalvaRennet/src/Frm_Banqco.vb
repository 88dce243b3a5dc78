''' <summary>
''' Lets the user view and edit the organisation details held in the banqco table. On load, the
''' first row returned by a query of all columns fills eleven text boxes. Button2 asks for
''' confirmation, writes every box back in a single update statement, and closes the form. The
''' update has no WHERE clause, so it writes the same values to every row of banqco, in step with
''' the load, which shows only one row. The KeyDown handlers make a chain: Enter moves to the next
''' field and finally to Button2, while Escape steps back one field.
''' </summary>
Public Class Frm_Banqco

    ''' <summary>
    ''' Closes the form without writing anything, so any edits are discarded.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Frm_Banqco_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated runs every time the form regains focus, so the window is maximized again
        ' whenever the user returns to it.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Banqco_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_Banqco_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Only the returned row is read; the company column is later saved as a number, unlike the
        ' text columns.
        Dim dr As DataRow = GetDR("select * from banqco", 0, 1000000)
        TBCompany.Text = dr!company
        TBName.Text = dr!bnqname
        TBAdd1.Text = dr!add1
        TBAdd2.Text = dr!add2
        TBAdd3.Text = dr!add3
        TBCity.Text = dr!city
        TBState.Text = dr!state
        TBPhone.Text = dr!phone
        TBEmail.Text = dr!email
        TBWebsite.Text = dr!website
        TBInfo1.Text = dr!info1
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' With YesNoCancel, choosing No or Cancel, or dismissing the box, leaves the method before
        ' anything is written.
        If MsgBox("Can these changes be effected?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' Company goes through Val unquoted, so "12abc" is saved as 12 and non-numeric text as 0.
        ' Each text field has its single quotes doubled, so O'Neil becomes 'O''Neil' inside the
        ' literal.
        Dim s As String = "update banqco set company=" & Val(TBCompany.Text) & ",bnqname='" & Replace(TBName.Text, "'", "''") & "',add1='" & Replace(TBAdd1.Text, "'", "''") & "',add2='" & Replace(TBAdd2.Text, "'", "''") & "',add3='" & Replace(TBAdd3.Text, "'", "''") & "',city='" & Replace(TBCity.Text, "'", "''") _
        & "',state='" & Replace(TBState.Text, "'", "''") & "',phone='" & Replace(TBPhone.Text, "'", "''") & "',email='" & Replace(TBEmail.Text, "'", "''") & "',website='" & Replace(TBWebsite.Text, "'", "''") & "',info1='" & Replace(TBInfo1.Text, "'", "''") & "'"
        ExecuteSQL(s, 0, 999999999, "org")
        MsgBox("Updated Successfully")
        Me.Close()
    End Sub

    Private Sub TBCompany_KeyDown(sender As Object, e As KeyEventArgs) Handles TBCompany.KeyDown
        If e.KeyCode = Keys.Enter Then TBName.Focus()
        ' Only the first field closes the form on Escape; the other fields move focus back
        ' instead.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub TBName_KeyDown(sender As Object, e As KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then TBAdd1.Focus()
        If e.KeyCode = Keys.Escape Then TBCompany.Focus()
    End Sub

    Private Sub TBAdd1_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAdd1.KeyDown
        If e.KeyCode = Keys.Enter Then TBAdd2.Focus()
        If e.KeyCode = Keys.Escape Then TBName.Focus()
    End Sub

    Private Sub TBAdd2_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAdd2.KeyDown
        If e.KeyCode = Keys.Enter Then TBAdd3.Focus()
        If e.KeyCode = Keys.Escape Then TBAdd1.Focus()
    End Sub

    Private Sub TBAdd3_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAdd3.KeyDown
        If e.KeyCode = Keys.Enter Then TBCity.Focus()
        If e.KeyCode = Keys.Escape Then TBAdd2.Focus()
    End Sub

    Private Sub TBCity_KeyDown(sender As Object, e As KeyEventArgs) Handles TBCity.KeyDown
        If e.KeyCode = Keys.Enter Then TBState.Focus()
        If e.KeyCode = Keys.Escape Then TBAdd3.Focus()
    End Sub

    Private Sub TBState_KeyDown(sender As Object, e As KeyEventArgs) Handles TBState.KeyDown
        If e.KeyCode = Keys.Enter Then TBPhone.Focus()
        If e.KeyCode = Keys.Escape Then TBCity.Focus()
    End Sub

    Private Sub TBPhone_KeyDown(sender As Object, e As KeyEventArgs) Handles TBPhone.KeyDown
        If e.KeyCode = Keys.Enter Then TBEmail.Focus()
        If e.KeyCode = Keys.Escape Then TBState.Focus()
    End Sub

    Private Sub TBEmail_KeyDown(sender As Object, e As KeyEventArgs) Handles TBEmail.KeyDown
        If e.KeyCode = Keys.Enter Then TBWebsite.Focus()
        If e.KeyCode = Keys.Escape Then TBPhone.Focus()
    End Sub

    Private Sub TBWebsite_KeyDown(sender As Object, e As KeyEventArgs) Handles TBWebsite.KeyDown
        If e.KeyCode = Keys.Enter Then TBInfo1.Focus()
        If e.KeyCode = Keys.Escape Then TBEmail.Focus()
    End Sub

    Private Sub TBInfo1_KeyDown(sender As Object, e As KeyEventArgs) Handles TBInfo1.KeyDown
        ' Moving focus to Button2 means a second Enter presses it and starts the save prompt.
        If e.KeyCode = Keys.Enter Then Button2.Focus()
        If e.KeyCode = Keys.Escape Then TBWebsite.Focus()
    End Sub
End Class
