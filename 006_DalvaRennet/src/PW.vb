' Login form. DoLogin upper-cases and trims both fields, passes each through PWO.PWFORTR (with the
' user name as its second argument) and PWO.DUMP, and looks for a basic row whose code1 and code2
' match. With G_PWCheckType 0, a match fills User, records the login through spupdusr and may
' require a cash box; otherwise only User1 is filled. A failed login keeps the form open, with the
' password cleared and focus back on the user name.
Option Compare Text
Imports System.Data.SqlClient

Public Class PW
    Private Sub PW_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        TBUser.Text = ""
        TBPW.Text = ""
        Me.ActiveControl = TBUser
    End Sub

    Public Sub DoLogin()
        Dim UName As String = UCase(Trim(TBUser.Text))
        Dim UPW As String = UCase(Trim(TBPW.Text))
        Dim DR As DataRow = Nothing
        ' Both fields must be non-empty; otherwise DR stays Nothing and the same invalid-login
        ' message appears.
        If UName <> "" And UPW <> "" Then
            DR = GetDRParams("select userno from basic where code1=@code1 and code2=@code2", _
                New SqlParameter("@code1", PWO.DUMP(PWO.PWFORTR(UName, UName))), New SqlParameter("@code2", PWO.DUMP(PWO.PWFORTR(UPW, UName))))
        End If
        If IsNothing(DR) Then
            MsgBox("Invalid User Name or Password", MsgBoxStyle.Critical, Me.Text)
            TBPW.Text = ""
            TBUser.Focus()
            Exit Sub
        End If
        If G_PWCheckType = 0 Then
            User.Name = UName
            User.Number = DR("userno")
            User.OneTime = True
            ExecuteSQLWithParams("exec spupdusr @usernm,@version,0,@userno,0,'',@computer", New SqlParameter("@usernm", UName), _
                New SqlParameter("@version", "" & G_Version), New SqlParameter("@userno", User.Number), New SqlParameter("@computer", "" & ThisComputerName))
            ' With cash boxes in use, a user without an open cash box on this computer opens or joins one first.
            If G_CashBox = 1 AndAlso IsNothing(GetDRParams("select ctrlno from cashboxuser where computername=@computer and usernm=@usernm and status<>'N'", _
                New SqlParameter("@computer", "" & ThisComputerName), New SqlParameter("@usernm", UName))) Then Frm_CashBoxOpen.ShowDialog()
        Else
            ' Only User1 is filled in this branch, with no spupdusr call and no cash-box check.
            User1.Name = UName
            User1.Number = DR("userno")
        End If
        Me.Close()
    End Sub

    Private Sub ButtonLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLogin.Click
        DoLogin()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

    Private Sub TBUser_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TBUser.KeyDown
        If e.KeyCode = Keys.Enter Then TBPW.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub TBPW_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TBPW.KeyDown
        If e.KeyCode = Keys.Enter Then DoLogin()
        ' Escape in the password box returns to the user name, where a second Escape closes the
        ' form.
        If e.KeyCode = Keys.Escape Then TBUser.Focus()
    End Sub
End Class
