' Reads the list of database connections from sername.txt beside the program, lets the user pick
' one and open the program on it, and offers an editor for that list. InitCombo fills ComboBox1
' from the file. DoSelect splits the chosen line into the global server, database, user and
' password values and builds CnString and CnStringImages from them. DoOpen then runs the start-up
' steps and shows the main window. Closing this form ends the whole program.
Option Compare Text

Partial Public Class Frm_Database
    Inherits System.Windows.Forms.Form

    Public Sub InitCombo()
        ComboBox1.Items.Clear()
        ' File number 1 is held for the whole read and released by FileClose. A missing file makes
        ' FileOpen raise an error.
        FileOpen(1, Application.StartupPath & "\sername.txt", OpenMode.Input)
        While Not EOF(1)
            ' Double quotes are removed and blank lines are skipped, so an empty line never
            ' becomes an entry.
            Dim line As String = LineInput(1).Replace("""", "").Trim
            If line <> "" Then ComboBox1.Items.Add(line)
        End While
        FileClose(1)
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The chosen line is Label,Server,Database,ImageDatabase,LicensePath,DBUser,encoded password.
    ''' </summary>
    Public Sub DoSelect()
        ' Split returns at most seven fields, so any commas after the sixth stay inside the
        ' password field. A line with fewer than seven fields fails at the first missing index.
        Dim Fld() As String = ComboBox1.Text.Trim.Split(New Char() {","c}, 7)
        ServerName = Fld(1).Trim
        Database = Fld(2).Trim
        DataBaseName = Database
        ImageDataBase = Fld(3).Trim
        LicensePath = Fld(4).Trim
        DatabaseUser = Fld(5).Trim
        DatabasePassword = PWO1.FINDPW("jallelin", PWO1.UNDUMP(Fld(6)))
        CnString = "Server=" & ServerName & ";Database=" & Database & ";User ID=" & DatabaseUser & ";Password=" & DatabasePassword & ";Trusted_Connection=False;"
        ' The image connection differs from CnString only in its database name.
        CnStringImages = "Server=" & ServerName & ";Database=" & ImageDataBase & ";User ID=" & DatabaseUser & ";Password=" & DatabasePassword & ";Trusted_Connection=False;"
    End Sub

    ''' <summary>
    ''' StartWindow (the program's first argument) names the main window; the hotel's by default.
    ''' Every product passes the licence check in Maina first.
    ''' </summary>
    Public Sub DoOpen()
        GetThisComputerName()
        Dim TimeOut As Integer = GetCatelog("Frm_Timeout", 1)
        ' When GetCatelog gives 0, ConnectionTimeOut keeps its current value.
        If TimeOut <> 0 Then ConnectionTimeOut = TimeOut
        Maina()
        ' The form is hidden rather than closed, because closing it ends the program.
        Me.Hide()
        Select Case StartWindow
            Case "RMSMain" : RMSMain.Show()
            ' PbAccMain is shown only after PBACC_Main has run.
            Case "PbAccMain" : PBACC_Main() : PbAccMain.Show()
            Case "PowerTA" : PowerTA.Show()
            Case Else : HMSMain.Show()
        End Select
    End Sub

    Private Sub Frm_Database_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' g_firsttime limits the focus setting to the first activation, so later activations leave
        ' the focus where the user put it.
        If Not g_firsttime Then Exit Sub
        g_firsttime = False
        If Panel1.Visible Then ComboBox1.Focus()
        If Panel2.Visible Then TBServer.Focus()
    End Sub

    ''' <summary>
    ''' End stops the whole application, not just this form.
    ''' </summary>
    Private Sub Frm_Database_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub Frm_Database_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape quits the program only while the connection list panel is showing.
        If Panel1.Visible And e.KeyCode = Keys.Escape Then End
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ButtonSelect.Enabled = CheckBox1.Checked
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Cancel returns to the unticked state with the first connection selected.
        CheckBox1.Checked = False
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
        ComboBox1.Focus()
    End Sub

    Private Sub TBPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPath.TextChanged

    End Sub

    Private Sub TBDBUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBDBUser.KeyDown
        ' In this and the other editing key handlers, Enter moves forward one field and Escape
        ' moves back.
        If e.KeyCode = Keys.Enter Then TBDBPassWord.Focus()
        If e.KeyCode = Keys.Escape Then TBPath.Focus()
    End Sub

    Private Sub TBDBPassWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBDBPassWord.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
        If e.KeyCode = Keys.Escape Then TBDBUser.Focus()
    End Sub

    ' The list editor (Panel3) keeps the lines of sername.txt in DSS, one row a line, with the
    ' password decoded; ButtonEWrite writes them back.
    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        ' A fresh DataSet is built each time, so the table always starts from the combo's current
        ' lines.
        DSS = New DataSet
        DSS.Tables.Add("1")
        For Each Col As String In New String() {"ID", "Server", "Database", "ImageDatabase", "LicensePath", "DBUser", "DBPassword"}
            DSS.Tables("1").Columns.Add(Col)
        Next
        For K As Integer = 0 To ComboBox1.Items.Count - 1
            Dim Fld() As String = ComboBox1.Items(K).ToString.Split(New Char() {","c}, 7)
            ' Lines with fewer than seven fields are left out of the editor, and so they are also
            ' left out of the file the next time it is written.
            If Fld.GetUpperBound(0) < 6 Then Continue For
            Fld(6) = PWO1.FINDPW("jallelin", PWO1.UNDUMP(Fld(6)))
            DSS.Tables("1").Rows.Add(Fld)
        Next
        DGV1.DataSource = DSS.Tables("1")
        DGV1.Location = New Point(0, 0)
        DGV1.Size = New Size(653, 187)
        ' The password stays in the table but is hidden. The widths below cover the first six
        ' columns in order.
        DGV1.Columns("DBPassword").Visible = False
        Dim I As Integer = 0
        For Each W As Integer In New Integer() {60, 90, 90, 90, 143, 90}
            DGV1.Columns(I).Width = W
            I += 1
        Next
        ' The editor opens in browse mode, with the grid and list buttons on and the input boxes
        ' off.
        EditMode(False)
        Panel1.Visible = False
        Panel3.Visible = True
        Panel3.Dock = DockStyle.Fill
        DGV1.Focus()
    End Sub

    Private Sub EditMode(ByVal Editing As Boolean)
        ' Editing and browsing are exclusive: each control in one set is enabled exactly when the
        ' controls in the other set are disabled.
        For Each C As Control In New Control() {TBEID, TBEServer, TBEDatabase, TBEImageDatabase, TBEPath, TBEDBUser, TBEDBPassWord, ButtonBrowse, ButtonECancel}
            C.Enabled = Editing
        Next
        ' ButtonENew puts -1 in X and ButtonEEdit puts a row index there, so Save is offered for a
        ' new row and Update for an existing one.
        ButtonESave.Enabled = Editing And X = -1
        ButtonEUpdate.Enabled = Editing And X <> -1
        For Each C As Control In New Control() {DGV1, ButtonENew, ButtonEEdit, ButtonEDelete, ButtonEWrite, ButtonEBack}
            C.Enabled = Not Editing
        Next
    End Sub

    Private Sub ButtonENew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonENew.Click
        For Each C As Control In New Control() {TBEID, TBEServer, TBEDatabase, TBEImageDatabase, TBEPath, TBEDBUser, TBEDBPassWord}
            C.Text = ""
        Next
        X = -1
        EditMode(True)
        TBEID.Focus()
    End Sub

    Private Sub ButtonEEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEEdit.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The grid's row index is used as the table row index to find DR3.
        X = DGV1.CurrentRow.Index
        DR3 = DSS.Tables("1").Rows(X)
        TBEID.Text = DR3("ID")
        TBEServer.Text = DR3("Server")
        ' The database is set before the image database because its TextChanged handler overwrites
        ' the image box. Setting the stored image name afterwards keeps the stored value.
        TBEDatabase.Text = DR3("Database")
        TBEImageDatabase.Text = DR3("ImageDatabase")
        TBEPath.Text = DR3("LicensePath")
        TBEDBUser.Text = DR3("DBUser")
        TBEDBPassWord.Text = DR3("DBPassword")
        EditMode(True)
        TBEID.Focus()
    End Sub

    Private Sub ButtonESave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonESave.Click
        ' The blank row is added before the checks so that ButtonEUpdate can fill DR3 the same way
        ' as an edited row. If the checks fail, ButtonEUpdate removes the row again because X is
        ' -1.
        DR3 = DSS.Tables("1").NewRow
        DSS.Tables("1").Rows.Add(DR3)
        ButtonEUpdate_Click(sender, e)
    End Sub

    Private Sub ButtonEUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEUpdate.Click
        ' The image database, licence path and password may be left blank.
        If TBEID.Text.Trim = "" Or TBEServer.Text.Trim = "" Or TBEDatabase.Text.Trim = "" Or TBEDBUser.Text.Trim = "" Then
            MsgBox("Name, Server, Database and Database User can not be blank")
            If X = -1 Then DSS.Tables("1").Rows.Remove(DR3)
            Exit Sub
        End If
        ' Commas in the name become spaces, because a comma would add an extra field to the line
        ' when it is written.
        DR3("ID") = TBEID.Text.Trim.Replace(",", " ")
        DR3("Server") = TBEServer.Text.Trim
        DR3("Database") = TBEDatabase.Text.Trim
        DR3("ImageDatabase") = TBEImageDatabase.Text.Trim
        DR3("LicensePath") = TBEPath.Text.Trim
        DR3("DBUser") = TBEDBUser.Text.Trim
        ' The password is stored untrimmed, so leading and trailing spaces are kept.
        DR3("DBPassword") = TBEDBPassWord.Text
        ' Changes live only in DSS until ButtonEWrite writes them to the file.
        EditMode(False)
        DGV1.Focus()
    End Sub

    Private Sub ButtonECancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonECancel.Click
        ' Cancel discards the boxes, and DR3 and the table stay as they were.
        EditMode(False)
        DGV1.Focus()
    End Sub

    Private Sub ButtonEDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEDelete.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If MsgBox("Delete " & DGV1.CurrentRow.Cells("ID").Value & " from the list?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        ' The row leaves sername.txt only when the list is next written.
        DSS.Tables("1").Rows.RemoveAt(DGV1.CurrentRow.Index)
    End Sub

    Private Sub ButtonEWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEWrite.Click
        ' False makes the writer overwrite sername.txt, and the file is written in the system's
        ' default encoding.
        Dim objWriter As New System.IO.StreamWriter(Application.StartupPath & "\sername.txt", False, System.Text.Encoding.Default)
        For Each R As DataRow In DSS.Tables("1").Rows
            ' Each row becomes one line of seven comma-separated fields, in the order DoSelect
            ' reads them, with the password passed through PWFORTR and DUMP.
            objWriter.WriteLine(R("ID") & "," & R("Server") & "," & R("Database") & "," & R("ImageDatabase") & "," & R("LicensePath") & "," & R("DBUser") & "," & PWO.DUMP(PWO.PWFORTR(R("DBPassword"), "jallelin").ToString))
        Next
        objWriter.Close()
        ' Reloading the combo makes the new list available for selection at once.
        InitCombo()
        MsgBox("The Database List is written")
    End Sub

    Private Sub ButtonEBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEBack.Click
        Panel3.Visible = False
        Panel1.Visible = True
        Panel1.Dock = DockStyle.Fill
        ComboBox1.Focus()
    End Sub

    Private Sub ButtonBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrowse.Click
        If FBD.ShowDialog = Windows.Forms.DialogResult.OK Then TBEPath.Text = FBD.SelectedPath
    End Sub

    Private Sub DGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.DoubleClick
        ButtonEEdit_Click(sender, e)
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Setting Handled stops the grid's own Enter handling, which would move to the next row
        ' before the edit reads the current one.
        If e.KeyCode = Keys.Enter Then e.Handled = True : ButtonEEdit_Click(sender, e)
        If e.KeyCode = Keys.Delete Then ButtonEDelete_Click(sender, e)
        If e.KeyCode = Keys.Escape Then ButtonEBack_Click(sender, e)
    End Sub

    Private Sub TBEID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBEID.KeyDown
        If e.KeyCode = Keys.Enter Then TBEServer.Focus()
        If e.KeyCode = Keys.Escape Then ButtonECancel_Click(sender, e)
    End Sub

    Private Sub TBEServer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBEServer.KeyDown
        If e.KeyCode = Keys.Enter Then TBEDatabase.Focus()
        If e.KeyCode = Keys.Escape Then TBEID.Focus()
    End Sub

    Private Sub TBEDatabase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBEDatabase.KeyDown
        ' Enter skips the image database box, because the TextChanged handler below fills it.
        If e.KeyCode = Keys.Enter Then TBEPath.Focus()
        If e.KeyCode = Keys.Escape Then TBEServer.Focus()
    End Sub

    Private Sub TBEDatabase_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBEDatabase.TextChanged
        ' The image database follows the name with "images" added: "hotel" gives "hotelimages",
        ' and a blank name leaves it blank.
        TBEImageDatabase.Text = TBEDatabase.Text.Trim & IIf(TBEDatabase.Text.Trim = "", "", "images")
    End Sub

    Private Sub TBEImageDatabase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBEImageDatabase.KeyDown
        If e.KeyCode = Keys.Enter Then TBEPath.Focus()
        If e.KeyCode = Keys.Escape Then TBEDatabase.Focus()
    End Sub

    Private Sub TBEPath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBEPath.KeyDown
        If e.KeyCode = Keys.Enter Then TBEDBUser.Focus()
        If e.KeyCode = Keys.Escape Then TBEDatabase.Focus()
    End Sub

    Private Sub TBEPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBEPath.TextChanged

    End Sub

    Private Sub TBEDBUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBEDBUser.KeyDown
        If e.KeyCode = Keys.Enter Then TBEDBPassWord.Focus()
        If e.KeyCode = Keys.Escape Then TBEPath.Focus()
    End Sub

    Private Sub TBEDBPassWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBEDBPassWord.KeyDown
        ' Enter goes to Save for a new row and to Update for an edited one, using the same X test
        ' as EditMode.
        If e.KeyCode = Keys.Enter Then If X = -1 Then ButtonESave.Focus() Else ButtonEUpdate.Focus()
        If e.KeyCode = Keys.Escape Then TBEDBUser.Focus()
    End Sub
End Class
