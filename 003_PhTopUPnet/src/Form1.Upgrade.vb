' Upgrades a main SQL Server database and its companion images database to the schema and seed
' data carried in embedded SQL scripts, either from this form or unattended from the command line.
' SetConnection turns the text boxes into three connection strings, and DoConnect checks or
' creates both databases. DoUpgrade then runs tables, routines, ledger setup, seed rows and the
' first user, in that order. ScriptBlocks cuts each script into batches, and each batch goes to
' ExecuteSQL through the shared SQL member, with OPT 0 for the main scripts and 1 for Images.sql.
' Progress and errors collect in ListView1 through AddList.
Imports System.Data.SqlClient

<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("PhTopUP.Tests")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("DalvaRennet.Tests")>

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are the initial login that MakeFirstUser writes when the basic table has no rows. Both
    ''' are public and are read when MakeFirstUser runs, so a change made before DoUpgrade takes
    ''' effect.
    ''' </summary>
    Public FirstUser As String = "ADMIN"
    Public FirstPassword As String = "ADMIN1"

    ''' <summary>
    ''' LColor is assigned late-bound onto ForeColor, so it has to be a Color; Nothing keeps the
    ''' list's default colour. Each message also replaces LabelMessage's text.
    ''' </summary>
    Public Sub AddList(ByVal Msg As String, Optional ByVal LColor As Object = Nothing)
        Dim LVI As ListViewItem = ListView1.Items.Add(Msg)
        If Not IsNothing(LColor) Then LVI.ForeColor = LColor
        LVI.EnsureVisible()
        LabelMessage.Text = Msg
    End Sub

    ''' <summary>
    ''' Returns the first row of the first result set, or Nothing when there are no rows or an error
    ''' occurs (the error is logged in red). OPT 0 reads through CnString, and any other value, e.g.
    ''' 1, reads the images database through CnStrimages.
    ''' </summary>
    Public Function GetDR(ByVal Str1 As String, Optional ByVal OPT As Integer = 0) As DataRow
        Dim _cnStr As String
        If OPT = 0 Then _cnStr = CnString Else _cnStr = CnStrimages
        Try
            Using cn As New SqlConnection(_cnStr)
                cn.Open()
                Dim DA As New SqlDataAdapter(Str1, cn)
                ' The timeout is in seconds, so 20000 lets a query run for about five and a half
                ' hours.
                DA.SelectCommand.CommandTimeout = 20000
                Dim DS As New DataSet
                DA.Fill(DS, "rs")
                If DS.Tables.Count > 0 AndAlso DS.Tables("rs").Rows.Count > 0 Then Return DS.Tables("rs").Rows(0)
            End Using
        Catch ex As Exception
            AddList(ex.Message, Color.Red)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' The action text is stored only when the code is not yet present, so a later call with the
    ''' same code and new text keeps the first text. Errors are logged uncoloured and not rethrown.
    ''' </summary>
    Public Sub acclog(ByVal Code As Integer, ByVal Action As String)
        Try
            Using cn As New SqlConnection(CnString)
                cn.Open()
                Dim cmd As New SqlCommand("if not exists(select * from acclogaction where code=@code) insert into acclogaction (code,action) values (@code,@action)", cn)
                cmd.Parameters.AddWithValue("@code", Code)
                cmd.Parameters.AddWithValue("@action", Action)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            AddList(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' All three strings share server, user and password: CnStr1 targets master, CnString the
    ''' TextBox2 database and CnStrimages the TextBox3 one. The password is used untrimmed. This
    ''' must run again after the text boxes change.
    ''' </summary>
    Public Sub SetConnection()
        UserName = TextBox4.Text.Trim
        PassWord = TextBox6.Text
        CnStr1 = "Server=" & TextBox1.Text.Trim & ";Database=master;User ID=" & UserName & ";Password=" & PassWord & ";Trusted_Connection=False;"
        CnString = "Server=" & TextBox1.Text.Trim & ";Database=" & TextBox2.Text.Trim & ";User ID=" & UserName & ";Password=" & PassWord & ";Trusted_Connection=False;"
        CnStrimages = "Server=" & TextBox1.Text.Trim & ";Database=" & TextBox3.Text.Trim & ";User ID=" & UserName & ";Password=" & PassWord & ";Trusted_Connection=False;"
    End Sub

    Public Function DoConnect() As Boolean
        ' A blank images name defaults to the main name plus images, so shop gives shopimages. It
        ' is set before SetConnection so that CnStrimages picks it up.
        If TextBox3.Text.Trim = "" Then TextBox3.Text = TextBox2.Text.Trim & "images"
        SetConnection()
        Try
            Using cn As New SqlConnection(CnStr1)
                cn.Open()
                Dim cmd As New SqlCommand("", cn)
                For Each DBName As String In New String() {TextBox2.Text.Trim, TextBox3.Text.Trim}
                    cmd.CommandText = "select count(*) from master..sysdatabases where name=@name"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@name", DBName)
                    If cmd.ExecuteScalar() = 0 Then
                        ' In a single-line If, both statements after Then belong to the condition,
                        ' so the method returns False only when CheckBox1 forbids creating the
                        ' database.
                        If Not CheckBox1.Checked Then AddList("Database " & DBName & " does not exist", Color.Red) : Return False
                        ' Doubling ] keeps the name inside the brackets, e.g. a]b becomes [a]]b].
                        cmd.CommandText = "create database [" & Replace(DBName, "]", "]]") & "]"
                        cmd.ExecuteNonQuery()
                        AddList("Created Database " & DBName, Color.DarkGreen)
                    End If
                Next
                cmd.CommandText = "select name from master..sysdatabases order by name"
                cmd.Parameters.Clear()
                Dim DT As New DataTable
                DT.Load(cmd.ExecuteReader())
                ComboBox1.DataSource = DT
                ComboBox1.DisplayMember = "name"
            End Using
            ' Opening each target database confirms that the login reaches it and not just master;
            ' any failure falls to the Catch and returns False.
            Using cn As New SqlConnection(CnString)
                cn.Open()
            End Using
            Using cn As New SqlConnection(CnStrimages)
                cn.Open()
            End Using
        Catch ex As Exception
            AddList(ex.Message, Color.Red)
            Return False
        End Try
        AddList("Connected to " & TextBox2.Text.Trim & " and " & TextBox3.Text.Trim)
        ButtonUpGrade.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Relies on connection strings that are already built, as ButtonVersion_Click ensures. The
    ''' database version comes from a top 1 row of hmsfolder and shows None when the table is
    ''' missing or empty.
    ''' </summary>
    Public Sub ShowVersion()
        MyVersion = My.Application.Info.Version.ToString
        G_Version = ""
        If IsTable("hmsfolder") Then
            Dim DR As DataRow = GetDR("select top 1 version_no from hmsfolder")
            If Not IsNothing(DR) Then G_Version = DR("version_no").ToString.Trim
        End If
        AddList("Database Version : " & IIf(G_Version = "", "None", G_Version) & "   Upgrader Version : " & MyVersion)
    End Sub

    ''' <summary>
    ''' The resource is looked up by exactly the name passed. If no resource has that name,
    ''' GetManifestResourceStream returns Nothing and the StreamReader constructor throws.
    ''' </summary>
    Public Function ReadScript(ByVal Name As String) As String
        Using SR As New IO.StreamReader(GetType(Form1).Assembly.GetManifestResourceStream(Name))
            Return SR.ReadToEnd
        End Using
    End Function

    ''' <summary>
    ''' Splits on lines that are GO in any case, because GO is a tool separator and not T-SQL.
    ''' Carriage returns are removed so CRLF and LF split alike. Lines starting with -- are dropped,
    ''' blank batches are skipped, and text after the last GO forms a final batch.
    ''' </summary>
    Public Function ScriptBlocks(ByVal Name As String) As List(Of String)
        Dim Blocks As New List(Of String)
        Dim Block As New System.Text.StringBuilder
        For Each Line As String In ReadScript(Name).Replace(vbCr, "").Split(vbLf)
            If Line.Trim.ToUpper = "GO" Then
                If Block.ToString.Trim <> "" Then Blocks.Add(Block.ToString.Trim)
                Block.Clear()
            ElseIf Not Line.Trim.StartsWith("--") Then
                Block.AppendLine(Line)
            End If
        Next
        If Block.ToString.Trim <> "" Then Blocks.Add(Block.ToString.Trim)
        Return Blocks
    End Function

    ''' <summary>
    ''' A missing table is created from its block, and an existing one only gains the columns it
    ''' lacks; no column is dropped or altered. A block that is not a single CREATE TABLE runs
    ''' unchanged.
    ''' </summary>
    Public Sub MakeTables(ByVal Name As String, ByVal OPT As Integer)
        For Each Block As String In ScriptBlocks(Name)
            ' Singleline with a greedy .* takes group 2 to the last ) of the block. \w+ admits
            ' only a bare table name, so [x] or dbo.x falls to the run-as-is path.
            Dim M = System.Text.RegularExpressions.Regex.Match(Block, "^CREATE TABLE\s+(\w+)\s*\((.*)\)\s*$", System.Text.RegularExpressions.RegexOptions.Singleline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not M.Success Then SQL = Block : ExecuteSQL(OPT) : Continue For
            TLName = M.Groups(1).Value
            If Not IsTable(TLName, OPT) Then
                SQL = Block
                ExecuteSQL(OPT)
                Continue For
            End If
            If TLName.ToUpper = "DUMMYSP" Then Continue For
            ' Each line inside the parentheses must begin with a bracketed name. For example,
            ' [price] money NULL, loses its comma, and IndexOf("]") = 6 gives Substring(1, 5) =
            ' price.
            For Each ColDef As String In M.Groups(2).Value.Split(vbLf)
                ColDef = ColDef.Trim.TrimEnd(",")
                If ColDef = "" Then Continue For
                FLName = ColDef.Substring(1, ColDef.IndexOf("]") - 1)
                If Not IsField(FLName, TLName, OPT) Then
                    ' An added column keeps its script definition except the text NOT NULL PRIMARY
                    ' KEY.
                    SQL = "alter table " & TLName & " add " & ColDef.Replace(" NOT NULL PRIMARY KEY", "")
                    ExecuteSQL(OPT)
                End If
            Next
        Next
    End Sub

    Public Sub MakeRoutines(ByVal Name As String)
        For Each Block As String In ScriptBlocks(Name)
            Dim M = System.Text.RegularExpressions.Regex.Match(Block, "^CREATE\s+(PROCEDURE|FUNCTION|TRIGGER|VIEW)\s+(\w+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            If M.Success Then
                Try
                    Using cn As New SqlConnection(CnString)
                        cn.Open()
                        Dim cmd As New SqlCommand("if object_id(@name) is not null drop " & M.Groups(1).Value & " " & M.Groups(2).Value, cn)
                        cmd.Parameters.AddWithValue("@name", M.Groups(2).Value)
                        cmd.ExecuteNonQuery()
                    End Using
                Catch ex As Exception
                    AddList(ex.Message)
                End Try
            End If
            SQL = Block
            ExecuteSQL(0)
        Next
    End Sub

    Public Sub MakeGLFlags()
        UpDtGLFlag(1, "CASH", 2, "A")
        UpDtGLFlag(3, "SUNDRY DEBTORS", 2, "A")
        UpDtGLFlag(4, "EXPENSES", 7, "E")
        UpDtGLFlag(11, "STOCK-IN-HAND", 6, "A")
        UpDtGLFlag(13, "ADVANCES RECEIVED", 3, "L")
        UpDtGLFlag(16, "PROFIT & LOSS ACCOUNT", 1, "L")
        UpDtGLFlag(20, "INCOME", 7, "I")
        UpDtGLFlag(22, "CONTROL ACCOUNTS", 2, "A")
        UpDtGLFlag(23, "DUTIES & TAXES", 3, "L")
        UpDtGLFlag(29, "BANK ACCOUNTS", 2, "A")
        UpDtGLFlag(30, "OPENING STOCK", 7, "E")
        UpDtGLFlag(31, "SALES", 7, "I")
        UpDtGLFlag(36, "CLOSING STOCK", 7, "I")
        UpDtGLFlag(37, "PURCHASES", 7, "E")
        UpDtGLFlag(59, "COMMISSION", 7, "E")
    End Sub

    ''' <summary>
    ''' The insert happens only while basic is completely empty, so reruns leave existing users
    ''' untouched. code2 and code8 receive the same encoded password, and code7 encodes today's date
    ''' as dd MMM yyyy. Exceptions are not caught here.
    ''' </summary>
    Public Sub MakeFirstUser()
        Dim PWO As New HMS_Shell.net.PasswordCodec
        Dim UName As String = FirstUser
        Dim PW As String = FirstPassword
        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim cmd As New SqlCommand("if not exists(select * from basic) insert into basic (userno,code1,code2,code4,code7,code8,code9) values (1,@code1,@code2,@code4,@code7,@code8,@code9)", cn)
            cmd.Parameters.AddWithValue("@code1", PWO.DUMP(PWO.PWFORTR(UName, UName)))
            cmd.Parameters.AddWithValue("@code2", PWO.DUMP(PWO.PWFORTR(PW, UName)))
            cmd.Parameters.AddWithValue("@code4", PWO.DUMP(PWO.PWFORTR(UName, "JALLELIN")))
            cmd.Parameters.AddWithValue("@code7", PWO.DUMP(PWO.PWFORTR(Format(Now, "dd MMM yyyy"), UName)))
            cmd.Parameters.AddWithValue("@code8", PWO.DUMP(PWO.PWFORTR(PW, UName)))
            cmd.Parameters.AddWithValue("@code9", PWO.DUMP(PWO.PWFORTR("Y", UName)))
            If cmd.ExecuteNonQuery() > 0 Then AddList("First user " & UName & " created", Color.DarkGreen)
            cmd.CommandText = "update setting set cloud=@cloud"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@cloud", IIf(CheckBoxCloudbased.Checked, 1, 0))
            cmd.ExecuteNonQuery()
            ' Leaves exactly one hmsfolder row, which ShowVersion reads back. MyVersion must
            ' already be set, as DoUpgrade does before calling this.
            cmd.CommandText = "delete from hmsfolder insert into hmsfolder (version_no,folder) values (@version,@folder)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@version", MyVersion)
            cmd.Parameters.AddWithValue("@folder", TextBox5.Text.Trim)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Returns False only when DoConnect fails. Because MakeFirstUser runs last, an exception
    ''' escaping an earlier step ends the run before hmsfolder's version is rewritten.
    ''' </summary>
    Public Function DoUpgrade() As Boolean
        ListView1.Items.Clear()
        If Not DoConnect() Then Return False
        MyVersion = My.Application.Info.Version.ToString
        AddList("Upgrading Tables")
        MakeTables("Main.sql", 0)
        MakeTables("Images.sql", 1)
        AddList("Upgrading Procedures, Functions and Triggers")
        MakeRoutines("Procedures.sql")
        MakeChart()
        MakeAccLog()
        MakeGLFlags()
        Dim DR As DataRow = GetDR("select cnt=count(*) from colorform")
        ' Colour rows are seeded only when colorform is empty; a failed count yields Nothing and
        ' skips the seeding.
        If Not IsNothing(DR) AndAlso DR("cnt") = 0 Then UpdtColorForm()
        AddList("Starting Rows")
        For Each Block As String In ScriptBlocks("Data.sql")
            SQL = Block
            ExecuteSQL(0)
        Next
        SQL = "exec spcu"
        ExecuteSQL(0)
        MakeFirstUser()
        AddList("Upgrade Completed", Color.Blue)
        Return True
    End Function

    Private Sub ButtonConnect_Click(sender As Object, e As EventArgs) Handles ButtonConnect.Click
        ListView1.Items.Clear()
        DoConnect()
    End Sub

    Private Sub ButtonVersion_Click(sender As Object, e As EventArgs) Handles ButtonVersion.Click
        SetConnection()
        ShowVersion()
    End Sub

    Private Sub ButtonUpGrade_Click(sender As Object, e As EventArgs) Handles ButtonUpGrade.Click
        ButtonUpGrade.Enabled = False
        DoUpgrade()
        ButtonUpGrade.Enabled = True
    End Sub

    Private Sub ButtonFolder_Click(sender As Object, e As EventArgs) Handles ButtonFolder.Click
        Using FB As New FolderBrowserDialog
            FB.SelectedPath = TextBox5.Text
            If FB.ShowDialog = DialogResult.OK Then TextBox5.Text = FB.SelectedPath
        End Using
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        SetConnection()
        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim cmd As New SqlCommand("update company set serialno=@serial where company=1", cn)
            cmd.Parameters.AddWithValue("@serial", TBSerial.Text.Trim)
            cmd.ExecuteNonQuery()
        End Using
        AddList("Serial No Updated")
    End Sub

    ''' <summary>
    ''' This event fires only on a user's pick, not when DoConnect binds the list. Picking shop sets
    ''' TextBox2 to shop and TextBox3 to shopimages.
    ''' </summary>
    Private Sub ComboBox1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox1.SelectionChangeCommitted
        TextBox2.Text = ComboBox1.Text
        TextBox3.Text = ComboBox1.Text & "images"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 0 holds the program path, so more than two arguments mean a server and a database are
    ''' given. CheckBox1 is set so missing databases are created, the exit code is 0 or 1, and the
    ''' log is printed to the console before closing.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox5.Text = Application.StartupPath
        ShowVersionLabel()
        Dim Args() As String = Environment.GetCommandLineArgs
        If Args.Length > 2 Then
            TextBox1.Text = Args(1)
            TextBox2.Text = Args(2)
            If Args.Length > 3 Then TextBox3.Text = Args(3)
            CheckBox1.Checked = True
            Environment.ExitCode = IIf(DoUpgrade(), 0, 1)
            For Each LVI As ListViewItem In ListView1.Items
                Console.WriteLine(LVI.Text)
            Next
            Me.Close()
        End If
    End Sub

    Private Sub ShowVersionLabel()
        LabelMessage.Text = "Version " & My.Application.Info.Version.ToString
    End Sub
End Class
