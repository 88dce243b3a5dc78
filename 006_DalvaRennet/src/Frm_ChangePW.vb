' Checks a new password typed twice against format rules, a duplicate check and the user's stored
' history. It then writes the encoded password, the change date and the updated history to the
' user's BASIC row and logs the user out. Cancelling through the button or Escape also logs the
' user out.
Option Compare Text
Option Strict Off

Public Class Frm_ChangePW
    Public Sub BUpdate()
        ' Under Option Compare Text this equality ignores case, which fits the password being
        ' uppercased before it is stored.
        If Not (TB1.Text = TB2.Text) Then MsgBox("The Passwords entered are not matching", MsgBoxStyle.OkOnly) : Exit Sub
        If Len(TB1.Text) < 6 Then
            MsgBox("The password should have 6 characters minimum and should contain both alphabets and numericals")
            Exit Sub
        End If
        ' The text must contain both a digit and a letter; the message shown names whichever kind
        ' is missing.
        If HAVEnumeric(TB1.Text) = True Then
            If HAVEchar(TB1.Text) = False Then
                MsgBox("Password should contain ALPHABETS also")
                TB1.Focus()
                Exit Sub
            End If
        Else
            MsgBox("Password should contain NUMBERS also")
            TB1.Focus()
            Exit Sub
        End If
        If ChkDupPW(UCase(TB1.Text)) = True Then
            MsgBox("Duplicate Password .. Not Allowed ..Change your password", vbInformation)
            Exit Sub
        End If
        Dim PW, enPW, PUsr, Uname As String
        PW = UCase(TB1.Text)
        If PW.Contains("#") Then MsgBox("Character # is reserved in DalvaRen Password System..Do not use # in Passwords..please change") : Exit Sub
        enPW = PWO.DUMP(PWO.PWFORTR(Trim(PW), Trim(User.Name)))
        PUsr = PWO.FINDPW("RAM", PWO.UNDUMP(enPW))
        ' The user's BASIC row is found by the user name encoded with itself as key, the same key
        ' the UPDATE below uses.
        Dim dr = GetDR("SELECT * FROM BASIC WHERE CODE1 = '" + PWO.DUMP(PWO.PWFORTR(Trim(User.Name), Trim(User.Name))) + "'", 0, 1000000)
        Uname = PWO.FINDPW(User.Name, PWO.UNDUMP(dr("CODE8")))
        ' InStr is nonzero if the new password appears anywhere in the decoded history string from
        ' CODE8.
        If InStr(Uname, PW) <> 0 Then
            MsgBox("The current password entered in repeated from the last three instances")
            Exit Sub
        End If
        ' InStr follows Option Compare Text here, so the uppercased password still matches this
        ' lowercase word.
        If InStr(PW, "bbbbb") <> 0 Then
            MsgBox("You new passwrod contains a Reserved Key Word " & vbCr & "" _
                   & "Please change it and try")
            Exit Sub
        End If
        ' The new password is merged into the history, which is then encoded with the user name
        ' before it is stored back in code8.
        Uname = PWFIFO(Uname, PW)
        Uname = PWO.DUMP(PWO.PWFORTR(Uname, User.Name))
        ExecuteSQL("UPDATE BASIC SET CODE2 = '" + PWO.DUMP(PWO.PWFORTR(Trim(PW), Trim(User.Name))) _
                   + "',CODE7 = '" + PWO.DUMP(PWO.PWFORTR(FormatDate(Now(), "dd MMM yyyy"), Trim(User.Name))) _
                   + "',code8='" & Uname _
                   & "' WHERE CODE1 = '" + PWO.DUMP(PWO.PWFORTR(User.Name, User.Name)) + "'", 0, 999999999, "org")
        ' The session is cleared only after the update runs, so the user must log in again with
        ' the new password.
        User.Number = 0
        User.Name = "Not Logged In"
        MsgBox("Your password is changed now...Please re-login again")
        Me.Close()
    End Sub

    Private Sub Frm_ChangePW_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_ChangePW_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ActiveControl = TB1
    End Sub
    Sub ExitMe()
        User.Name = "Not Logged In"
        User.Number = 0
        Me.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ExitMe()
    End Sub

    Private Sub TB1_KeyDown(sender As Object, e As KeyEventArgs) Handles TB1.KeyDown
        ' Enter moves from TB1 to TB2, and Enter in TB2 submits.
        If e.KeyCode = Keys.Enter Then TB2.Focus()
        If e.KeyCode = Keys.Escape Then ExitMe()
    End Sub

    Private Sub TB1_TextChanged(sender As Object, e As EventArgs) Handles TB1.TextChanged

    End Sub

    Private Sub TB2_KeyDown(sender As Object, e As KeyEventArgs) Handles TB2.KeyDown
        If e.KeyCode = Keys.Enter Then BUpdate()
        If e.KeyCode = Keys.Escape Then TB1.Focus()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        BUpdate()
    End Sub

   
End Class
