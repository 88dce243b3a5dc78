' Runs the start-up of the database setup form. It repairs a corrupt user settings file, checks
' that the program folder can be written, reads or creates config.ini, and reads sername.txt to
' choose between the server entry panel (Panel2) and the database selection panel (Panel1).
' ButtonUpdate_Click saves a single new entry to sername.txt and the settings, and
' ButtonSelect_Click rewrites the list with the chosen entry first; both then hand over to
' InitCombo, or to DoSelect and DoOpen. DoDemo restores the two demo databases from .bak files in
' the program folder when they are missing, points the shared connection strings at them and opens
' them. Shared globals such as SQL, CnString, ServerName and DatabasePassword carry state between
' these steps and the rest of the program.
Option Compare Text
Imports System.Security.AccessControl
Imports System.Configuration
Imports System.IO
Imports System.Net


Partial Public Class Frm_Database
    Inherits System.Windows.Forms.Form

    Private Sub Frm_Database_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must run before any other My.Settings read, because a corrupt user settings file
        ' makes checksetting1 delete that file and restart the application.
        checksetting1()
        Beep()
        TbnUmber1.Text = My.Settings.CloudName

        ' The literal """""" is a string of two double-quote characters, so a stored cloud name
        ' that is only those two quotes is cleared before use.
        If TbnUmber1.Text = """""" Then TbnUmber1.Text = Nothing : My.Settings.Save()
        Label14.Visible = False
        ' Every environment variable whose name contains "client" is shown in a message box.
        ' String.Contains is case-sensitive, so Option Compare Text does not apply here.
        For Each row As DictionaryEntry In Environment.GetEnvironmentVariables()
            If row.Key.ToString().Contains("client") Then
                MsgBox(row.Key & "=" & row.Value)
            End If
        Next

        SQL = HostID

        ClientName = TbnUmber1.Text


        ThisComputerName = Environment.MachineName.ToUpper.Trim
        If Not IsNothing(ClientName) Then ThisComputerName = ClientName


        TBSetupPath.Text = My.Settings.setuppath
        FindSQLserver("pbs")
        If My.Computer.Info.OSFullName.ToLower.Contains("ultimate") Then
            MsgBox(My.Computer.Info.OSFullName & vbCr & "Our software may not work as it is supposed to do  in Windows 7 Ultimate Operating System..if you are using Windows 7 Ultmate then please think of changing it to Windows 7 Professional or Windows 10 Pro")
        End If
        Dim dInfo As New DirectorySecurity()
        Dim psUserName As String = GetUserName()
        psUserName = "Everyone"

        ' Grants Everyone full control of the program folder, inherited by its subfolders and
        ' files. A PlatformNotSupportedException is ignored, and any other error is only reported,
        ' so start-up continues either way.
        Try
            Dim directoryInfo As New DirectoryInfo(Application.StartupPath)
            dInfo = directoryInfo.GetAccessControl()
            dInfo.AddAccessRule(New FileSystemAccessRule(psUserName, _
                    FileSystemRights.FullControl, _
                    InheritanceFlags.ContainerInherit Or _
                            InheritanceFlags.ObjectInherit, _
                    PropagationFlags.None, _
                    AccessControlType.Allow))
            directoryInfo.SetAccessControl(dInfo)
        Catch ex As PlatformNotSupportedException
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        ' The build date shown next to the assembly version comes from the executable file itself
        ' through GetPEDate.
        Dim Pedt As Date = GetPEDate(Application.ExecutablePath)

        Label16.Text = "PRO Version : " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & vbCr & " Build " & My.Application.Info.Version.Build & vbCr & "Dt : " & Format(Pedt, "dd MMM yyyy HH:mm")

        ButtonEdit.Visible = False
        ' Only the user named ADMINUSER gets the edit button, and under Option Compare Text this
        ' name check ignores case.
        If User.Name = "ADMINUSER" Then ButtonEdit.Visible = True
        TBServer.Text = My.Settings.servername
        TBDatabase1.Text = My.Settings.databasename
        TBDatabase2.Text = My.Settings.databaseimage

        ' The license path is shown without a trailing file name or backslash:
        ' "C:\App\license.doc" and "C:\App\" both become "C:\App". This Contains check is
        ' case-sensitive.
        If My.Settings.licensepath.Contains("license.doc") Then
            TBPath.Text = My.Settings.licensepath.Replace("\license.doc", "")
        Else
            If My.Settings.licensepath.Substring(My.Settings.licensepath.Length - 1, 1) = "\" Then
                TBPath.Text = My.Settings.licensepath.Substring(0, My.Settings.licensepath.Length - 1)
            Else
                TBPath.Text = My.Settings.licensepath
            End If
        End If
        TBDBUser.Text = My.Settings.databaseuser
        TBDBPassWord.Text = My.Settings.databasepassword

        ' Creating, writing and deleting test.txt proves the program folder is writable, and any
        ' failure ends the application after asking to run it as administrator. FileClose(1)
        ' before each delete releases file number 1 in case it is still open.
        Try
            If System.IO.File.Exists(Application.StartupPath & "\test.txt") Then
                FileClose(1)
                System.IO.File.Delete(Application.StartupPath & "\test.txt")
            End If
            FileOpen(1, Application.StartupPath & "\test.txt", OpenMode.Append)
            WriteLine(1, "JalleLin Test")
            FileClose(1)

            If System.IO.File.Exists(Application.StartupPath & "\test.txt") Then
                FileClose(1)
                System.IO.File.Delete(Application.StartupPath & "\test.txt")
            End If
        Catch ex As Exception
            MsgBox("Start this application as Administrator (for windows 7 : Change in the properties to open as Adminstrator")
            End
        End Try

        ' Every panel is docked to fill the form and hidden here, and the sername.txt check below
        ' decides which one becomes visible.
        Label8.Visible = False

        Panel1.Visible = True
        Me.Size = New Size(660, 300)
        Me.Text = Application.ProductName & "- Select Database"
        Panel1.Dock = DockStyle.Fill
        Panel1.Visible = False

        Panel2.Dock = DockStyle.Fill
        Panel2.Visible = False

        Panel3.Dock = DockStyle.Fill
        Panel3.Visible = False
        Try

            ' config.ini holds key=value lines. Quotes are stripped because VB WriteLine wraps
            ' strings in quotes, and Select Case matches keys without regard to case under Option
            ' Compare Text. Unknown keys are ignored.
            If System.IO.File.Exists(Application.StartupPath & "\config.ini") Then
                FileOpen(1, Application.StartupPath & "\config.ini", OpenMode.Input)
                While Not EOF(1)
                    Dim line As String = LineInput(1)
                    Dim Spline() = line.Replace("""", "").Split("=")
                    Select Case Spline(0)
                        Case "myhttp" : MyHTTP = Spline(1)
                        Case "einvoicetest" : EInvoiceTestAPI = Spline(1)
                        Case "einvoice" : EInvoiceAPI = Spline(1)
                        ' Only the server part of CNSTRWEB is replaced, and everything from its
                        ' first ";" is kept. For example, "server=a;database=b" with webserver=x
                        ' becomes "server=x;database=b".
                        Case "webserver" : CNSTRWEB = "server=" & Spline(1) & CNSTRWEB.Substring(CNSTRWEB.IndexOf(";"))
                    End Select
                End While
                FileClose(1)
            Else
                ' A missing config.ini is created from the current MyHTTP and from the CNSTRWEB
                ' server value (the text between its first "=" and first ";"), so later starts
                ' read the same values back.
                FileOpen(1, Application.StartupPath & "\config.ini", OpenMode.Output)
                WriteLine(1, "myhttp=" & MyHTTP)
                WriteLine(1, "webserver=" & CNSTRWEB.Split(";")(0).Split("=")(1))
                FileClose(1)
            End If


            ' sername.txt holds one comma-separated database entry per line, and its first line
            ' decides the flow. Fewer than five fields (upper bound below 4) leads to the server
            ' entry panel.
            If System.IO.File.Exists(Application.StartupPath & "\sername.txt") Then
                Dim line As String
                FileOpen(1, Application.StartupPath & "\sername.txt", OpenMode.Input)
                If Not EOF(1) Then
                    line = LineInput(1)
                    If line.Split(",").GetUpperBound(0) < 4 Then
                        FileClose(1)
                        Panel1.Visible = False
                        Panel2.Visible = True
                        Panel2.Dock = DockStyle.Fill
                        TBServer.Focus()

                    Else
                        ' With exactly five fields, every line is rewritten with ",sa," and the
                        ' encoded default password appended, giving seven fields. A first line
                        ' with more than five fields leaves the file unchanged.
                        If line.Split(",").GetUpperBound(0) = 4 Then
                            ' rightfiles starts empty (upper bound -1) and grows by one slot per
                            ' line. GetLength returns the next free index before each ReDim
                            ' Preserve.
                            Dim rightfiles(-1) As String
                            Dim rightfiles_ub As Integer
                            rightfiles_ub = rightfiles.GetLength(0)
                            ReDim Preserve rightfiles(rightfiles_ub)
                            rightfiles(rightfiles_ub) = line & ",sa," & PWO1.DUMP(PWO1.PWFORTR("<DEFAULT_SA_PASSWORD>", "jallelin").ToString).ToString
                            While Not EOF(1)
                                line = LineInput(1).Replace("""", "")
                                rightfiles_ub = rightfiles.GetLength(0)
                                ReDim Preserve rightfiles(rightfiles_ub)
                                rightfiles(rightfiles_ub) = line & ",sa," & PWO1.DUMP(PWO1.PWFORTR("<DEFAULT_SA_PASSWORD>", "jallelin").ToString).ToString
                            End While
                            FileClose(1)
                            FileOpen(1, Application.StartupPath & "\sername.txt", OpenMode.Output)
                            For K As Integer = 0 To rightfiles.GetUpperBound(0)
                                WriteLine(1, rightfiles(K))
                            Next
                            FileClose(1)

                        End If
                    End If
                    ' These steps run for every non-empty list, whichever branch above was taken:
                    ' they fill the selection combo and show Panel1.
                    FileClose(1)

                    InitCombo()
                    Panel2.Visible = False
                    Panel1.Visible = True
                    Panel1.Dock = DockStyle.Fill
                Else
                    ' An empty sername.txt ends the application.
                    FileClose(1)
                    MsgBox("Error in opening Database List. Contact JalleLin")
                    End
                End If
            Else
                ' When there is no sername.txt, the server entry panel is shown for first-time
                ' setup.
                Panel1.Visible = False
                Panel2.Visible = True
                Panel2.Dock = DockStyle.Fill
                TBServer.Focus()
            End If


        Catch ex As Exception

            MsgBox(ex.Message)
        Finally
            ' Centering runs even when the try block failed, so the form opens in the middle of
            ' the screen either way.
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.WindowState = FormWindowState.Normal
            CenterToScreen()
        End Try
        Exit Sub

    End Sub
    ''' <summary>
    ''' Reading any setting forces the user config file to load. A ConfigurationErrorsException
    ''' means that file is unreadable, so it is deleted, the settings are reset to defaults and
    ''' saved, and the application restarts.
    ''' </summary>
    Public Sub checksetting1()
        Try
            Dim avg = My.Settings.avgrent

        Catch ex As ConfigurationErrorsException
            MsgBox("The settings file is corrupted and will be reset.", MsgBoxStyle.Critical)

            Dim configFile As String = GetConfigFilePath1()

            If System.IO.File.Exists(configFile) Then
                System.IO.File.Delete(configFile)
            End If

            My.Settings.Reset()
            My.Settings.Save()

            Application.Restart()

        End Try
    End Sub

    ''' <summary>
    ''' Returns the path of the per-user local config file, which is the file checksetting1 deletes.
    ''' </summary>
    Private Function GetConfigFilePath1() As String

        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
        Return config.FilePath

    End Function
    ''' <summary>
    ''' Appends a line stamped with day, month and time to the second to the progress box, then
    ''' scrolls to the end so the newest message stays visible.
    ''' </summary>
    Sub Msg(ByVal sString As String)
        RTB.Text &= vbNewLine & Format(Now, "dd MMM HH:mm:ss") & " " & sString
        RTB.SelectionStart = RTB.Text.Length
        RTB.SelectionLength = 0
        RTB.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Installs and opens the demo in three steps. It first compares the PC clock with a web time
    ''' service, then restores the two demo databases on ServerName as sa when they are missing,
    ''' then points every connection global at them and calls DoOpen. Any failure during
    ''' installation shows a message and ends the application.
    ''' </summary>
    Public Sub DoDemo()
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim NologicalNameL As String
        Dim NologicalNameD As String
        Dim Bakfile As String
        Dim Bakfileimage As String
        Dim client As New WebClient
        Try
            Msg("Your system time is being verified")

            Application.DoEvents()
            Dim idate As String
            idate = "http://timecheck.example/time.aspx"
            Dim res As String
            res = client.DownloadString(idate)

            Dim sidate As Date
            ' The reply is read by position: characters 0-10 are the date, 12-13 the hour and
            ' 15-16 the minute, and the assembled string is converted to Date implicitly. A gap of
            ' more than one whole day ends the program, while a download or parse error only logs
            ' a hint and continues.
            sidate = res.Substring(0, 11) & " " & res.Substring(12, 2) & ":" & res.Substring(15, 2)
            If Math.Abs(DateDiff(DateInterval.Day, Now, sidate)) > 1 Then
                MsgBox("It seems that your clock goes wrong...Please correct Your Server Date and then continue", , "Yours : " & Format(Now, "dd MMM yyyy HH:mm") & " IST : " & Format(sidate, "dd MMM yyyy HH:mm"))
                End

            End If

        Catch exx As Exception
            Msg("Check Your internet Connection")
        End Try

        Try

            Msg("Database Installation is going on......")
            Application.DoEvents()
            ' The connection goes to master first, because the demo databases may not exist yet.
            CnString = "Server=" & ServerName & ";Database=master;User ID=sa;Password=" & DatabasePassword & ";Trusted_Connection=False;"
            ' The query always returns one row with cnt set to 1 or 0, so dr("cnt") tells whether
            ' the main demo database is already present.
            dr = GetDR("IF EXISTS(SELECT * FROM master..sysdatabases WHERE name='jallelin') select cnt=1 else select cnt=0 ", 0, 1000000)
            Bakfile = Application.StartupPath & "\demopb2012.bak"
            Bakfileimage = Application.StartupPath & "\demopbi2012.bak"
            If dr("cnt") = 0 Then
                Msg("Restoring JalleLin Database")
                Application.DoEvents()


                ' RESTORE FILELISTONLY lists the backup's logical file names. The first row is
                ' moved to the .mdf file and the second to the .ldf file in the program folder,
                ' and any further rows are ignored.
                SQL = "RESTORE FILELISTONLY FROM DISK='" & Replace(Bakfile, "'", "''") & "'"
                ExecuteSQLDs(ds, SQL, "1", 10000000, 0, "org")
                For K As Integer = 0 To ds.Tables("1").Rows.Count - 1
                    If K = 0 Then
                        NologicalNameL = ds.Tables("1").Rows(K).Item("logicalname")
                    ElseIf K = 1 Then
                        NologicalNameD = ds.Tables("1").Rows(K).Item("logicalname")
                    End If

                Next
                ' Restore Database
                SQL = "restore database jallelin from disk='" & Replace(Bakfile, "'", "''") & "' with move '" & Replace(NologicalNameL, "'", "''") & "' to '" & Replace(Application.StartupPath, "'", "''") & "\jallelin.mdf',move '" & Replace(NologicalNameD, "'", "''") & "' to '" & Replace(Application.StartupPath, "'", "''") & "\jallelin_log.ldf'"
                ' Every value placed between quotes has its single quotes doubled, so a path
                ' containing an apostrophe stays a valid T-SQL literal.
                ExecuteSQL(SQL, 0, 999999999, "org")
                ' G_DemoNew = 1 marks a freshly created demo. It is also set when the image
                ' database is restored or company 1 is missing.
                G_DemoNew = 1

            End If
            dr = GetDR("IF EXISTS(SELECT * FROM master..sysdatabases WHERE name='jallelinimages') select cnt=1 else select cnt=0 ", 0, 1000000)
            If dr("cnt") = 0 Then
                Msg("Restoring JalleLinImages Database")
                Application.DoEvents()
                G_DemoNew = 1

                ' The image database follows the same restore steps as the main one, with its own
                ' .mdf and .ldf names.
                SQL = "RESTORE FILELISTONLY FROM DISK='" & Replace(Bakfileimage, "'", "''") & "'"
                ExecuteSQLDs(ds, SQL, "1", 10000000, 0, "org")
                For K As Integer = 0 To ds.Tables("1").Rows.Count - 1
                    If K = 0 Then
                        NologicalNameL = ds.Tables("1").Rows(K).Item("logicalname")
                    ElseIf K = 1 Then
                        NologicalNameD = ds.Tables("1").Rows(K).Item("logicalname")
                    End If

                Next
                ' Restore Database
                SQL = "restore database jallelinimages from disk='" & Replace(Bakfileimage, "'", "''") & "' with move '" & Replace(NologicalNameL, "'", "''") & "' to '" & Replace(Application.StartupPath, "'", "''") & "\jallelinimage.mdf',move '" & Replace(NologicalNameD, "'", "''") & "' to '" & Replace(Application.StartupPath, "'", "''") & "\jallelinimage_log.ldf'"
                ExecuteSQL(SQL, 0, 999999999, "org")

            End If

            ' From here on, every shared connection setting points at the demo databases, using
            ' the sa login and the DatabasePassword already in use.
            Database = "jallelin"
            DataBaseName = "jallelin"
            ImageDataBase = "jallelinimages"
            DatabaseUser = "sa"
            LicenseFilePath = Application.StartupPath
            LicensePath = LicenseFilePath
            CnString = "Server=" & ServerName & ";Database=" & Database & ";User ID=" & DatabaseUser & ";Password=" & DatabasePassword & ";Trusted_Connection=False;"
            CnStringImages = "Server=" & ServerName & ";Database=" & ImageDataBase & ";User ID=" & DatabaseUser & ";Password=" & DatabasePassword & ";Trusted_Connection=False;"
            ' An existing demo database without company 1 is also treated as new.
            dr = GetDR("if exists (select * from company where company=1) select cnt=1 else select cnt=0", 0, 1000000)
            If dr("cnt") = 0 Then
                G_DemoNew = 1

            End If
            ChkSpTbPh(1)
            Label15.Text = "Trial Version - Valid till : " & Format(m_KILLDate, "")
            Application.DoEvents()
            DoOpen()

        Catch ex As Exception
            MsgBox("There seems to be some problem in the installation" & Chr(13) & ex.Message & Chr(13) & "Contact JalleLin Software (India)" & Chr(13) & "Phone Number 0000000000 Skype support.desk", MsgBoxStyle.SystemModal)
            End
        End Try

    End Sub

    ''' <summary>
    ''' Required fields are checked in order, and the first blank one stops the save. The path and
    ''' the password may be left blank.
    ''' </summary>
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        If TBServer.Text = "" Then
            MsgBox("The Server Name should no tbe blank")
            Exit Sub
        End If
        If TBDatabase1.Text = "" Then
            MsgBox("The Database Name should no tbe blank")
            Exit Sub

        End If
        If TBDatabase2.Text = "" Then
            MsgBox("The Image Database Name should no tbe blank")
            Exit Sub

        End If
        If TBDBUser.Text = "" Then
            MsgBox("Database user name can not be blank")
            Exit Sub

        End If

        ' sername.txt is overwritten (append = False) with one seven-field line
        ' "Current,server,db,imagedb,path,user,encoded password", so any other saved entries are
        ' dropped. My.Settings receives the same values, with the password as typed.
        Dim objWriter As New System.IO.StreamWriter(Application.StartupPath & "\sername.txt", False, System.Text.Encoding.Default)

        Dim rstr As String
        rstr = "Current," & TBServer.Text & "," & TBDatabase1.Text & "," & TBDatabase2.Text & "," & TBPath.Text & "," & TBDBUser.Text & "," & PWO.DUMP(PWO.PWFORTR(TBDBPassWord.Text, "jallelin").ToString)
        objWriter.WriteLine(rstr)
        objWriter.Close()
        With My.Settings
            .servername = TBServer.Text
            .databasename = TBDatabase1.Text
            .databaseimage = TBDatabase2.Text
            .licensepath = TBPath.Text
            .databaseuser = TBDBUser.Text
            .databasepassword = TBDBPassWord.Text

        End With
        My.Settings.Save()

        ' InitCombo reloads the list from the file just written before the selection panel is
        ' shown.
        InitCombo()
        Panel1.Visible = True

        Panel2.Visible = False

        ComboBox1.Focus()

    End Sub

    Private Sub ButtonFBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFBD.Click
        If FBD1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TBPath.Text = FBD1.SelectedPath

        End If

    End Sub

    ''' <summary>
    ''' Enter moves to the next field and Escape to the previous one, giving the keyboard order
    ''' Server, Database, Image Database, Path, User.
    ''' </summary>
    Private Sub TBServer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBServer.KeyDown
        If e.KeyCode = Keys.Enter Then TBDatabase1.Focus()
    End Sub

    Private Sub TBServer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBServer.TextChanged

    End Sub

    Private Sub TBDatabase1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBDatabase1.KeyDown
        If e.KeyCode = Keys.Enter Then TBDatabase2.Focus()
        If e.KeyCode = Keys.Escape Then TBServer.Focus()

    End Sub

    Private Sub TBDatabase2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBDatabase2.KeyDown
        If e.KeyCode = Keys.Enter Then TBPath.Focus()
        If e.KeyCode = Keys.Escape Then TBDatabase1.Focus()
    End Sub

    Private Sub TBPath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPath.KeyDown
        If e.KeyCode = Keys.Enter Then TBDBUser.Focus()
        If e.KeyCode = Keys.Escape Then TBDatabase2.Focus()
    End Sub

    Private Sub ButtonBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack.Click
        End
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSelect.Focus()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Rewrites sername.txt with the chosen entry on the first line, followed by every other combo
    ''' item, so the next start offers the last choice first. Under Option Compare Text the
    ''' comparison ignores case, so an item differing from the choice only in case is left out.
    ''' </summary>
    Private Sub ButtonSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelect.Click
        InternetOK = My.Computer.Network.IsAvailable
        Dim CurPath As String = ""
        CurPath = PWO1.PWFORTR("<DEFAULT_SA_PASSWORD>", "jallelin")

        SW_Started = True
        FileOpen(1, Application.StartupPath & "\sername.txt", OpenMode.Output)
        Dim Cur As String = ComboBox1.Text.Trim
        WriteLine(1, Cur)
        For K As Integer = 0 To ComboBox1.Items.Count - 1


            If Cur <> ComboBox1.Items(K) Then
                CurPath = ComboBox1.Items(K)

                WriteLine(1, CurPath)
            End If
        Next
        FileClose(1)
        ' DoSelect runs before DoOpen, and only after the reordered list has been saved.
        DoSelect()
        DoOpen()

    End Sub


    Private Sub ButtonQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQuit.Click
        End
    End Sub
End Class
