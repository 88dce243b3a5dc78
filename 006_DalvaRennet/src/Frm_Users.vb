' Manages users in basic: it lists them, and enables adding and deleting only for users passing
' PWCheck1(106, 0, 0, 1). BAdd validates the name and password, then inserts a row whose code
' columns are built from the name, password, current date and "N" through PWO.PWFORTR and
' PWO.DUMP, and logs it with ACCLOG. BDelete removes the user with their servicepermission rows
' and logs that too. Both end with MakeDGV to reload the grid.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_Users
    Dim DS As New DataSet

    Private Sub Frm_Users_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Users_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Allowed As Boolean = PWCheck1(106, 0, 0, 1)
        ButtonAdd.Enabled = Allowed
        ButtonDelete.Enabled = Allowed
        MakeDGV()
        Me.ActiveControl = TBName
    End Sub

    Public Sub MakeDGV()
        DGV1.Rows.Clear()
        ExecuteSQLDs(DS, "select userno,code4 from basic order by userno", "users")
        For Each DR As DataRow In DS.Tables("users").Rows
            DGV1.Rows.Add(DR("userno"), PWO.FINDPW("JALLELIN", PWO.UNDUMP(Trim(DR("code4")))))
        Next
        ' The grid holds copied values, so the users table is no longer needed and is removed
        ' before the next reload.
        DS.Tables.Remove("users")
    End Sub

    Private Sub BAdd()
        ' Name and password are upper-cased before every check and before storage, so "abc123" and
        ' "ABC123" count as the same password; the confirmation is upper-cased too, so the match
        ' ignores case.
        Dim UName As String = UCase(Trim(TBName.Text))
        Dim PW As String = UCase(TBPW.Text)
        If UName = "" Then MsgBox("Enter the user name") : TBName.Focus() : Exit Sub
        If PW <> UCase(TBPW2.Text) Then MsgBox("The Passwords entered are not matching") : TBPW.Focus() : Exit Sub
        ' The checks run in order and stop at the first failure: confirmation match, at least 6
        ' characters, HAVEnumeric, HAVEchar, no "#", a name not already used (DupId), then a
        ' password not already used (ChkDupPW).
        If Len(PW) < 6 Then MsgBox("The password should have 6 characters minimum and should contain both alphabets and numericals") : TBPW.Focus() : Exit Sub
        If HAVEnumeric(PW) = False Then MsgBox("Password should contain NUMBERS also") : TBPW.Focus() : Exit Sub
        If HAVEchar(PW) = False Then MsgBox("Password should contain ALPHABETS also") : TBPW.Focus() : Exit Sub
        If PW.Contains("#") Or UName.Contains("#") Then MsgBox("Character # is reserved in DalvaRen Password System..Do not use # in Passwords") : Exit Sub
        If DupId(UName) Then MsgBox("This user name already exists") : TBName.Focus() : Exit Sub
        If ChkDupPW(PW) Then MsgBox("Duplicate Password .. Not Allowed ..Change the password", vbInformation) : TBPW.Focus() : Exit Sub
        ' The new userno is one above the current highest, so users 1 to 4 give 5. code4 is built
        ' with "JALLELIN" as PWFORTR's second argument, the same value MakeDGV passes to FINDPW to
        ' show the name; every other column uses the user name there.
        ExecuteSQLWithParams("insert into basic (userno,code1,code2,code4,code7,code8,code9) select isnull(max(userno),0)+1,@code1,@code2,@code4,@code7,@code8,@code9 from basic", _
            New SqlParameter("@code1", PWO.DUMP(PWO.PWFORTR(UName, UName))), _
            New SqlParameter("@code2", PWO.DUMP(PWO.PWFORTR(PW, UName))), _
            New SqlParameter("@code4", PWO.DUMP(PWO.PWFORTR(UName, "JALLELIN"))), _
            New SqlParameter("@code7", PWO.DUMP(PWO.PWFORTR(FormatDate(Now(), "dd MMM yyyy"), UName))), _
            New SqlParameter("@code8", PWO.DUMP(PWO.PWFORTR(PWFIFO("", PW), UName))), _
            New SqlParameter("@code9", PWO.DUMP(PWO.PWFORTR("N", UName))))
        ACCLOG("User " & UName & " created", 106)
        TBName.Text = "" : TBPW.Text = "" : TBPW2.Text = ""
        MakeDGV()
        TBName.Focus()
    End Sub

    Private Sub BDelete()
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        Dim UserNo As Integer = DGV1.CurrentRow.Cells(0).Value
        If UserNo = 1 Then MsgBox("The first user can not be deleted") : Exit Sub
        If UserNo = User.Number Then MsgBox("You can not delete yourself") : Exit Sub
        If MsgBox("Delete user " & DGV1.CurrentRow.Cells(1).Value & "? Are you sure", vbYesNo, "Delete User") <> vbYes Then Exit Sub
        ' Both deletes run in one batch with the same @userno, servicepermission rows first.
        ExecuteSQLWithParams("delete from servicepermission where userno=@userno delete from basic where userno=@userno", New SqlParameter("@userno", UserNo))
        ' The name for the log is read from CurrentRow before MakeDGV rebuilds the grid.
        ACCLOG("User " & DGV1.CurrentRow.Cells(1).Value & " deleted", 106)
        MakeDGV()
    End Sub

    Private Sub ButtonAdd_Click(sender As Object, e As EventArgs) Handles ButtonAdd.Click
        BAdd()
    End Sub

    Private Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click
        BDelete()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub TBName_KeyDown(sender As Object, e As KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then TBPW.Focus()
    End Sub

    Private Sub TBPW_KeyDown(sender As Object, e As KeyEventArgs) Handles TBPW.KeyDown
        If e.KeyCode = Keys.Enter Then TBPW2.Focus()
    End Sub

    Private Sub TBPW2_KeyDown(sender As Object, e As KeyEventArgs) Handles TBPW2.KeyDown
        If e.KeyCode = Keys.Enter Then BAdd()
    End Sub
End Class
