' Drives the program's start screens directly: first-time database setup, login with and without a
' cash box, a refused password, and the missing licence. The constructor puts each test behind the
' licence check. Tests that log in first reset User so the result comes from the login alone.
' Because the program ends its process at the licence check, the licence test reruns itself in a
' child mono test runner and reads back the messages the child wrote as it exited.
Imports DalvaRen.net
Imports Xunit

' The start: the database list of Frm_Database, the login form PW and the licence check.
Public Class StartTests
    Public Sub New()
        Harness.BehindLicence()
    End Sub

    <Fact>
    Public Sub FirstTimeSetupLineIsParsedBackIntoTheConnectionStrings()
        Dim Db As String = Database
        ' Without sername.txt the form opens on its setup panel (Panel2); the update writes the
        ' file and switches to the selection panel (Panel1).
        IO.File.Delete(Application.StartupPath & "\sername.txt")
        Dim F As Frm_Database = DalvaRen.net.My.MyProject.Forms.Frm_Database
        F.Show()
        Assert.True(F.Panel2.Visible)
        F.TBServer.Text = Harness.Server
        F.TBDatabase1.Text = Db
        F.TBDatabase2.Text = Db & "images"
        F.TBPath.Text = "/nowhere"
        F.TBDBUser.Text = "sa"
        F.TBDBPassWord.Text = "secret7"
        F.ButtonUpdate.PerformClick()
        Assert.True(F.Panel1.Visible)
        ' The password must not appear in the file as typed, yet DoSelect must rebuild it; both
        ' connection strings are cleared first so only that parse can fill them.
        Assert.DoesNotContain("secret7", IO.File.ReadAllText(Application.StartupPath & "\sername.txt"))
        CnString = "" : CnStringImages = ""
        F.DoSelect()
        Assert.Equal("Server=" & Harness.Server & ";Database=" & Db & ";User ID=sa;Password=secret7;Trusted_Connection=False;", CnString)
        Assert.Equal("Server=" & Harness.Server & ";Database=" & Db & "images;User ID=sa;Password=secret7;Trusted_Connection=False;", CnStringImages)
        Assert.Equal("/nowhere", LicensePath)
        F.Hide()
    End Sub

    <Fact>
    Public Sub LoginWithTheFirstUserFillsUserAndTheMainWindowTitle()
        User.Name = "Not Logged In" : User.Number = 0
        ' Main1 reads the idle and logout minutes from settingcatelog, 0 on a fresh database, and the display here has no
        ' input: HMSMain's Timer1 would close the program at once. NoStop keeps it open.
        NoStop = True
        Dim Main As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain
        Main.Show()
        Dim F As PW = DalvaRen.net.My.MyProject.Forms.PW
        F.Show()
        F.TBUser.Text = "admin"
        F.TBPW.Text = "admin1"
        F.ButtonLogin.PerformClick()
        ' The name was typed in lower case, yet User.Name holds it upper-cased.
        Assert.Equal("ADMIN", User.Name)
        Assert.Equal(1, User.Number)
        Assert.False(F.Visible)
        ' As HMSMain's GotFocus does once the login dialog closes: its Timer1 writes the title.
        Main.Starttimers(True)
        ' Timer1 writes the title on one of its ticks, so messages are pumped for up to ten
        ' seconds until it does. The timers are stopped and NoStop reset before the assert, so a
        ' failure leaves neither running.
        Dim Until As Date = Now.AddSeconds(10)
        While Not Main.Text.Contains("User:ADMIN") AndAlso Now < Until
            Application.DoEvents()
        End While
        Main.Starttimers(False)
        Main.Hide()
        NoStop = False
        Assert.Contains("User:ADMIN", Main.Text)
    End Sub

    <Fact>
    Public Sub WithCashBoxesTheLoginOpensTheUsersCashBoxThatPostingShows()
        User.Name = "Not Logged In" : User.Number = 0
        ' With G_CashBox at 1 the login also opens Frm_CashBoxOpen before it returns.
        G_CashBox = 1
        ' The cash box dialog opens inside the login: it is filled and opened as a user would.
        Dim Opener As New Threading.Timer(Sub(State)
                                              Dim O = Application.OpenForms.OfType(Of Frm_CashBoxOpen).FirstOrDefault
                                              If O IsNot Nothing AndAlso O.Visible Then O.BeginInvoke(New MethodInvoker(Sub()
                                                                                                                          O.TBOpgBal.Text = "500"
                                                                                                                          O.ButtonOpen.PerformClick()
                                                                                                                      End Sub))
                                          End Sub, Nothing, 300, 300)
        Dim F As PW = DalvaRen.net.My.MyProject.Forms.PW
        F.Show()
        F.TBUser.Text = "ADMIN"
        F.TBPW.Text = "ADMIN1"
        F.ButtonLogin.PerformClick()
        ' Disposed once the login returns, so no later tick posts to the closed dialog.
        Opener.Dispose()
        Assert.Equal(500D, CDec(Harness.Scalar("select opgbal from cashbox where ctrlno=(select cashboxno from cashboxuser where usernm='ADMIN' and status='Y')")))
        Dim P As Frm_CashBoxPost = DalvaRen.net.My.MyProject.Forms.Frm_CashBoxPost
        P.Show()
        ' The posting form shows the opened box's balance to two decimals.
        Assert.Equal("Opening Balance : 500.00", P.Label3.Text)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        User.Name = "Not Logged In" : User.Number = 0
        Dim F As PW = DalvaRen.net.My.MyProject.Forms.PW
        F.Show()
        F.TBUser.Text = "ADMIN"
        F.TBPW.Text = "WRONG1"
        F.ButtonLogin.PerformClick()
        Assert.Equal(0, User.Number)
        Assert.Contains("Invalid User Name or Password", Harness.Messages)
        ' A refused login keeps the form visible and leaves User.Number at 0.
        Assert.True(F.Visible)
        F.Close()
    End Sub

    ' End stops the process, so the start runs in a second test runner (this test with START_LICENCE_CHILD set),
    ' which writes the messages it showed as it ends.
    <Fact>
    Public Sub NoLicenceFileEndsTheProgramAtTheLicenceCheck()
        Dim Child As String = Environment.GetEnvironmentVariable("START_LICENCE_CHILD")
        ' In the child run the variable holds the output file path. Messages are written there at
        ' process exit, and the licence is looked for in a new, empty temp folder.
        If Child <> "" Then
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() IO.File.WriteAllLines(Child, Harness.Messages)
            LicensePath = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString("N"))).FullName
            DalvaRen.net.My.MyProject.Forms.Frm_Database.DoOpen()
            ' Reached only if DoOpen returns instead of ending the process; the parent asserts
            ' that this line is absent.
            Harness.Messages.Add("DoOpen returned")
            Return
        End If
        Dim Out As String = IO.Path.GetTempFileName
        ' Reruns this one method under mono, in the same runner and test assembly, without app
        ' domains, so End stops only the child process.
        Dim P As New ProcessStartInfo("mono", """" & Environment.GetCommandLineArgs()(0) & """ """ & New Uri(GetType(StartTests).Assembly.CodeBase).LocalPath & """ -noappdomain -method " & GetType(StartTests).FullName & ".NoLicenceFileEndsTheProgramAtTheLicenceCheck")
        P.UseShellExecute = False
        P.RedirectStandardOutput = True
        P.EnvironmentVariables("START_LICENCE_CHILD") = Out
        Dim Run As Process = Process.Start(P)
        ' Standard output is read to its end before waiting, so a full pipe cannot block the
        ' child; the log becomes the assert's message.
        Dim Log As String = Run.StandardOutput.ReadToEnd()
        ' 300000 ms gives the child five minutes.
        Assert.True(Run.WaitForExit(300000))
        Dim Shown() As String = IO.File.ReadAllLines(Out)
        Assert.True(Shown.Any(Function(M) M.StartsWith("License File not Found in the given path")), Log)
        Assert.DoesNotContain("DoOpen returned", Shown)
    End Sub
End Class
