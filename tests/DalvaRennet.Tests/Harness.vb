Imports System.Threading
Imports DalvaRen.net
Imports Xunit

' What the suite's tests share: a fresh database built by the upgrader's own code on the SQL Server stand-in
' (127.0.0.1, or DALVAREN_SERVER), what Main1 and Main2 set behind the licence check, and a watcher that
' closes every message box the program shows, records its text and answers it.
' The program keeps its state in module globals, so its tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Harness
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Server As String = If(Environment.GetEnvironmentVariable("DALVAREN_SERVER"), "127.0.0.1")
    Private Watcher As Timer

    ' Builds a fresh database with the upgrader and points the program at it as Frm_Database.DoSelect does.
    Public Function NewDatabase() As String
        Dim Name As String = "t" & Guid.NewGuid.ToString("N").Substring(0, 12)
        Dim Up As New PhTopUP.net.Form1
        Up.TextBox1.Text = Server
        Up.TextBox2.Text = Name
        Up.TextBox3.Text = Name & "images"
        Up.TextBox4.Text = "sa"
        Up.CheckBox1.Checked = True
        Assert.True(Up.DoUpgrade(), String.Join(vbLf, Up.ListView1.Items.Cast(Of ListViewItem).Select(Function(I) I.Text)))
        Up.Dispose()
        ServerName = Server
        Database = Name
        DataBaseName = Name
        ImageDataBase = Name & "images"
        DatabaseUser = "sa"
        DatabasePassword = ""
        CnString = "Server=" & ServerName & ";Database=" & Database & ";User ID=" & DatabaseUser & ";Password=" & DatabasePassword & ";Trusted_Connection=False;"
        CnStringImages = "Server=" & ServerName & ";Database=" & ImageDataBase & ";User ID=" & DatabaseUser & ";Password=" & DatabasePassword & ";Trusted_Connection=False;"
        Return Name
    End Function

    ' A fresh database, and the program as it stands once the licence check has let it through:
    ' the first user logged in, Main1's settings loaded, every module enabled.
    Public Sub BehindLicence()
        StartWatcher()
        NewDatabase()
        User.Name = "ADMIN"
        User.Number = 1
        ThisComputerName = Environment.MachineName.ToUpper.Trim
        Main1()
        P_TD = True : P_ST = True : P_BQ = True : P_EP = True : P_FA = True
        Messages.Clear()
    End Sub

    ' Closes each message box the program opens, answering it with the next queued answer (else its default).
    Public Sub StartWatcher()
        If Watcher IsNot Nothing Then Exit Sub
        ' The program's configuration file gives its settings' defaults, and the runner's process doesn't read it: without them
        ' Mono saves a setting that was never read as empty. Reading each once keeps its default through a save.
        For Each P As Configuration.SettingsProperty In DalvaRen.net.My.MySettings.Default.Properties
            DalvaRen.net.My.MySettings.Default(P.Name).ToString()
        Next
        ' Without a handler Mono answers an exception inside an event handler with Application.Exit, which closes the
        ' main window and ends the process; the exception is recorded among the messages instead.
        AddHandler Application.ThreadException, Sub(Sender, E)
                                                    SyncLock Messages
                                                        Messages.Add("Exception: " & E.Exception.Message)
                                                    End SyncLock
                                                End Sub
        Watcher = New Timer(Sub(State)
                                ' Mono adds and removes the open forms under the collection's lock (a form's finalizer too): read
                                ' here without it, a change in between ends the runner with exit code 1 ("Collection was modified").
                                Dim Forms As List(Of Form)
                                SyncLock Application.OpenForms
                                    Forms = Application.OpenForms.Cast(Of Form).ToList
                                End SyncLock
                                For Each F As Form In Forms
                                    If F.GetType.Name <> "MessageBoxForm" OrElse F.Tag IsNot Nothing Then Continue For
                                    F.Tag = "answered"
                                    Dim Text = F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                    SyncLock Messages
                                        Messages.Add(CStr(Text?.GetValue(F)))
                                    End SyncLock
                                    Dim Answer As DialogResult = DialogResult.None
                                    SyncLock Answers
                                        If Answers.Count > 0 Then Answer = Answers.Dequeue
                                    End SyncLock
                                    F.BeginInvoke(New MethodInvoker(Sub()
                                                                        If Answer <> DialogResult.None Then F.DialogResult = Answer Else F.Close()
                                                                    End Sub))
                                Next
                                ' Mono's modal loop looks whether its dialog has closed only after the next message: one is posted
                                ' each round, so a dialog that a test's handler closes ends without a user's mouse or keys.
                                Try
                                    Dim First As Form = Forms.FirstOrDefault(Function(F) F.IsHandleCreated)
                                    If First IsNot Nothing Then First.BeginInvoke(New MethodInvoker(AddressOf Wake))
                                Catch
                                End Try
                            End Sub, Nothing, 200, 200)
        ' Stopped when the runner ends, so that no round runs on while Mono shuts the process down.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Watcher.Dispose()
    End Sub

    Private Sub Wake()
    End Sub

    ' Runs a scalar query on the program's database.
    Public Function Scalar(ByVal SQL As String) As Object
        Using cn As New SqlClient.SqlConnection(CnString)
            cn.Open()
            Return New SqlClient.SqlCommand(SQL, cn).ExecuteScalar()
        End Using
    End Function
End Module
