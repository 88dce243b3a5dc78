' Shared state and helpers for a Windows Forms program. It runs SQL Server queries and commands
' through wrappers that open a new connection per call, and keeps a table of temporary tables for
' each computer. It checks passwords and service permissions, sends mail through CDO or
' System.Net.Mail, fetches web pages, and formats dates, text and grids. CnString, CnStringImages
' and CNSTRWEB must be set before any database helper runs. Each must end with ";" because the
' wrappers append "connection timeout=…;" straight onto it. Option Compare Text makes every "="
' string test in the module case-insensitive, such as the "org" and "None" checks.
Option Compare Text
Imports System.Drawing.Printing
Imports System.IO
Imports System.Security.Principal
Imports System.Text
Imports System.Net
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions
Imports System.Net.Mail
Imports System.Net.Mime
Imports RestSharp
Imports JalroDex
Module ModuleJALLELIN
    ''' <summary>
    ''' One codec instance shared by ChkDupPW and DupId. They run stored CODE columns through its
    ''' UNDUMP and FINDPW and compare the result with plain text typed by the user.
    ''' </summary>
    Public PWO As New HMS_Shell.net.PasswordCodec
    ''' <summary>
    ''' Signed-in user record. PWCheck treats Number 0 as "nobody signed in". When OneTime is True
    ''' and a user is present, PWCheck's default call skips the password dialog.
    ''' </summary>
    Structure UserStru
        Dim Name As String
        Dim Number As Integer
        Dim OneTime As Boolean
        Dim FinalBillCopies As Integer
        Dim FinalBillEditDays As Integer
        Dim QCheck As Integer
        Dim RDays As Integer
    End Structure
    ''' <summary>
    ''' PWCheck reads User when G_PWCheckType is 0 and User1 otherwise. The SQL error wrappers put
    ''' the failing SQL text in the message only when User.Number is 1.
    ''' </summary>
    Public User As UserStru
    Public User1 As UserStru
    Public narr_Gno As Integer
    Public co_Grpname As String
    Public CO_Gno As Integer
    Public PB_Companyname As String
    Public PB_address As String
    Public PB_GSTIN As String
    Public PB_Accountno As String
    Public PB_IFSC As String
    Public G_Advance As String
    ''' <summary>
    ''' Private mail settings that SendThis overwrites on every call before building the SmtpClient.
    ''' </summary>
    Dim SMTPServer, SMTPPort, LocalEmailPw As String
    Public G_PWCheckType As Integer = 0
    ''' <summary>
    ''' Both strings must end with ";" because the wrappers append "connection timeout=n;" directly.
    ''' ExecuteSQLDsI and GetDRI use CnStringImages, and everything else defaults to CnString.
    ''' </summary>
    Public CnString, CnStringImages As String
    Public CNSTRWEB As String = "server=203.0.113.10;database=jallelin;Persist Security Info=True;User ID=<DB_USER>;Password=<DB_PASSWORD>;Trusted_Connection=False;"
    Public DatabaseUser, DatabasePassword As String
    ''' <summary>
    ''' Header last clicked in any ListView sorted through SortLVEvent, carrying a "&gt; " or "&lt;
    ''' " prefix. It is shared by all lists, so a click in another list strips the prefix from this
    ''' header.
    ''' </summary>
    Public m_SortingColumn As ColumnHeader
    Public G_GeneralMessage As String
    ''' <summary>
    ''' GetPageAsString2 and GetPageAsString3 return at once when this is False.
    ''' </summary>
    Public InternetOK As Boolean
    ''' <summary>
    ''' Status text left by the mail senders: a success message or the exception text. Callers read
    ''' it after a send.
    ''' </summary>
    Public SendThisError As String
    ''' <summary>
    ''' Export2Excel polls this flag after each cell and stops the export when it turns True.
    ''' </summary>
    Public G_ExportCancel As Boolean
    Public MyHTTP As String = "https://vendor.example/"
    ''' <summary>
    ''' Settings row that SendThis reads for its SecretMail and sslenable columns. It must be loaded
    ''' before any mail goes out through SendThis.
    ''' </summary>
    Public RSSETTING As DataRow
    ''' <summary>
    ''' Saved grid positions keyed by an id string, written by SETDGVPOS and consumed and removed by
    ''' GetDGVPOS.
    ''' </summary>
    Public DGVDICT As New JalroDex.ShortStringDictionary
    ''' <summary>
    ''' A value of 0 makes SendCDOMail and SendMail use a fixed built-in server with credentials
    ''' from G_MailPW. Other values use the G_PEmail* settings.
    ''' </summary>
    Public G_EMailOption As Integer
    ''' <summary>
    ''' G_MailPW carries two parts. The text before the first "#" is the user name, and the second
    ''' piece after splitting on "###" is the password. For "u###p" this gives "u" and "p".
    ''' </summary>
    Public G_PEmail, G_PEmailPW, G_PEmailPort, G_PEmailSMTP, G_MailPW As String
    ''' <summary>
    ''' A value of 0 gives an April–March financial year in BOFY and Eofy. Any other value gives the
    ''' calendar year.
    ''' </summary>
    Public G_FinStart As Short
    Public G_AlphaSet As Integer
    Public G_CashBox, G_ChkCashBox, G_PWDays, G_PWControl As Integer
    Public RAM_PRESENT As Boolean
    ''' <summary>
    ''' Used both as the connection timeout in the connection string and as CommandTimeout, so it is
    ''' read in seconds in both places.
    ''' </summary>
    Public ConnectionTimeOut As Integer = 20000
    Public G_Version As String
    Public ThisComputerName As String
    ''' <summary>
    ''' Returns "localhost\NAME" for the first registered SQL Server instance whose name contains
    ''' sname, ignoring case, or "" when none matches. For example, sname "express" with instance
    ''' "SQLEXPRESS" gives "localhost\SQLEXPRESS". The native registry view is searched before the
    ''' Wow6432Node one.
    ''' </summary>
    Function FindSQLserver(ByVal sname As String) As String
        Dim rk As Microsoft.Win32.RegistryKey
        Dim reg As Microsoft.Win32.RegistryKey
        Dim sv() As String
        rk = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Default)
        ' Under Instance Names\SQL each value name is an instance name, so only the names are read
        ' and not the values.
        reg = rk.OpenSubKey("SOFTWARE\Microsoft\Microsoft SQL Server\Instance Names\SQL")
        If Not reg Is Nothing Then
            sv = reg.GetValueNames()
            For Each soft As String In sv
                If soft.ToUpper.Contains(sname.ToUpper) Then
                    Return "localhost\" & soft.ToUpper
                End If
            Next
            reg.Close()
        End If
        ' Second pass over the 32-bit registry view, where instances installed by 32-bit setups
        ' are recorded on 64-bit Windows.
        reg = rk.OpenSubKey("SOFTWARE\Wow6432Node\Microsoft\Microsoft SQL Server\Instance Names\SQL")
        If Not reg Is Nothing Then
            sv = reg.GetValueNames()
            For Each soft As String In sv
                If soft.ToUpper.Contains(sname.ToUpper) Then
                    Return "localhost\" & soft.ToUpper
                End If
            Next
            reg.Close()
        End If
        rk.Close()
        Return ""
    End Function
    ''' <summary>
    ''' GetProcessesByName includes the current process, so an upper bound above 0 means at least
    ''' two processes share this executable's name. Any failure is treated as "no other instance".
    ''' </summary>
    Public Function PrevInstance() As Boolean
        Try
            If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' The batch always yields one row, cnt 0 or 1, so one Read settles the answer. Only user
    ''' tables (xtype 'U') are searched. Names are bound as string parameters by prefixing "", and
    ''' any error also returns False.
    ''' </summary>
    Public Function IsField(ByVal FieldName, ByVal TableName) As Boolean
        Try
            Dim SQL As String = "set nocount on declare @cnt tinyint if not exists(SELECT * FROM syscolumns WHERE name = @FieldName and id = (SELECT id FROM sysobjects WHERE name = @TableName and xtype='U' ))set @cnt=0 else set @cnt=1 set nocount off select cnt=@cnt"
            Using cn As New SqlClient.SqlConnection(CnString)
                cn.Open()
                Dim cmd As New SqlClient.SqlCommand(SQL, cn)
                cmd.Parameters.AddWithValue("@FieldName", CStr("" & FieldName))
                cmd.Parameters.AddWithValue("@TableName", CStr("" & TableName))
                Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If DR.Read Then
                    If DR("cnt") = 0 Then Return False Else Return True
                End If
            End Using
        Catch ex As Exception
            Return False
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Same single-row cnt pattern as IsField, but it checks only that a user table with this name
    ''' exists.
    ''' </summary>
    Public Function IsTable(ByVal TableName) As Boolean
        Try
            Dim SQL As String = "set nocount on declare @cnt tinyint if not exists(SELECT id FROM sysobjects WHERE name = @TableName and xtype='U' ) set @cnt=0 else set @cnt=1 set nocount off select cnt=@cnt"
            Using cn As New SqlClient.SqlConnection(CnString)
                cn.Open()
                Dim cmd As New SqlClient.SqlCommand(SQL, cn)
                cmd.Parameters.AddWithValue("@TableName", CStr("" & TableName))
                Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If DR.Read Then
                    If DR("cnt") = 0 Then Return False Else Return True
                End If
            End Using
        Catch ex As Exception
            Return False
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Drops every table this computer registered through TempTables. Each DROPfile call also
    ''' deletes the matching temptables row, so a second run finds nothing left to do.
    ''' </summary>
    Public Sub DeleteTempFiles()
        Dim ds As New DataSet
        ExecuteSQLDs(ds, " set nocount on  select * from temptables where computer='" & ThisComputerName & "'", "1")
        For i As Integer = 0 To ds.Tables("1").Rows.Count - 1
            DROPfile(ds.Tables("1").Rows(i)("TName"))
        Next
    End Sub
    ''' <summary>
    ''' Returns DefVal for Nothing or DBNull. With a nonzero DefMoney the value goes through Val,
    ''' which reads leading numeric text only: "12.5kg" gives 12.5 and "abc" gives 0.
    ''' </summary>
    Public Function GiveNull(ByVal Obj, ByVal DefVal, Optional ByVal DefMoney = 0)
        If IsNothing(Obj) Then Return DefVal
        If IsDBNull(Obj) Then
            Return DefVal
        Else

            If DefMoney = 0 Then
                Return Obj
            Else
                Return Val(Obj)
            End If
        End If
    End Function
    ''' <summary>
    ''' Calls the randfile procedure through its output parameter. GetDR yields Nothing when no row
    ''' comes back or the query fails, and that case maps to "".
    ''' </summary>
    Public Function RandFile() As String
        Dim DR As DataRow
        DR = GetDR("declare @ret_val varchar(10)  exec randfile @ret_val out select 'rv' =@ret_val")
        If IsNothing(DR) Then Return ""
        Return DR("Rv")
    End Function
    ''' <summary>
    ''' Blank, Nothing and DBNull names are ignored. A table name cannot be a SQL parameter, so the
    ''' DROP is built as dynamic SQL with quotename bracketing the name. The bookkeeping row is then
    ''' removed whether or not the table existed.
    ''' </summary>
    Public Sub DROPfile(ByVal fname)
        If IsDBNull(fname) Then Return
        If IsNothing(fname) Then Return
        If fname.ToString.Trim = "" Then Return
        Dim tname As String = fname.ToString
        Dim SQL As String = "if exists (select name,xtype from sysobjects where name = @fname and xtype = 'U') begin declare @dropsql nvarchar(max) set @dropsql = N'drop table ' + quotename(@fname) exec sp_executesql @dropsql end"
        ExecuteSQLParams(SQL, New SqlClient.SqlParameter("@fname", tname))
        ExecuteSQLParams("delete from temptables where tname=@fname", New SqlClient.SqlParameter("@fname", tname))
    End Sub
    ''' <summary>
    ''' Runs one parameterised non-query on its own connection with ConnectionTimeOut applied both
    ''' ways. Failures are re-raised with error number 1, carrying the SQL text only for user number
    ''' 1.
    ''' </summary>
    Private Sub ExecuteSQLParams(ByVal sql As String, ByVal ParamArray params() As SqlClient.SqlParameter)
        Try
            Using cn As New SqlClient.SqlConnection(CnString & "connection timeout=" & ConnectionTimeOut & ";")
                cn.Open()
                Using cmd As New SqlClient.SqlCommand(sql, cn)
                    cmd.CommandTimeout = ConnectionTimeOut
                    cmd.Parameters.AddRange(params)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            Dim CMDstr As String = If(User.Number = 1, sql, "")
            Err.Raise(1, , CMDstr & " " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Records a table name against this computer so DeleteTempFiles can drop it later. The "if not
    ''' exists" guard keeps repeated calls from adding duplicate rows, and blank names are skipped.
    ''' </summary>
    Public Sub TempTables(ByVal fname)

        If IsDBNull(fname) Then Return
        If Trim(fname) = "" Then Return
        Dim SQL As String = "if not exists (select * from temptables where computer=@computer and tname = @tname) insert into temptables (computer,tname) values (@computer,@tname)"
        ExecuteSQLParams(SQL, New SqlClient.SqlParameter("@computer", "" & ThisComputerName), New SqlClient.SqlParameter("@tname", CStr("" & fname)))
    End Sub
    ''' <summary>
    ''' Concatenates n1 copies of c1. An n1 of 0 or less leaves the initial "".
    ''' </summary>
    Public Function replicate(ByVal c1 As String, ByVal n1 As Integer) As String
        replicate = ""
        For I As Integer = 1 To n1
            replicate = replicate & c1
        Next
    End Function
    ''' <summary>
    ''' Centres trimmed text in a width of p2. For "ab" and 7: j is 2 and x is Int(2.5) = 2, so "
    ''' ab  " plus the five trailing spaces is cut to "  ab   ". The extra spaces fill the odd
    ''' column. Text as wide as p2 or wider comes back trimmed but not cut, and non-string values
    ''' come back unchanged.
    ''' </summary>
    Public Function PADC(ByVal p1, ByVal p2, Optional ByVal p3 = " ") As String
        On Error Resume Next
        If UCase(TypeName(p1)) <> "STRING" Then
            PADC = p1
        Else
            Dim j = Len(Trim(p1)), x = Int((p2 - j) / 2)
            If x > 0 Then
                PADC = Mid(Space(x) & Trim(p1) & Space(x) & Space(5), 1, p2)
            Else
                PADC = Trim(p1)
            End If
        End If
    End Function
    ''' <summary>
    ''' Pads on the right up to p2, using Space for blanks and replicate for any other fill
    ''' character. Longer values come back as they are, not shortened, and unlike padL the input is
    ''' not trimmed.
    ''' </summary>
    Function padR(ByVal p1 As Object, ByVal p2 As Integer, Optional ByVal c1 As String = " ")
        If Len(p1) < p2 Then
            If c1 = " " Then Return p1 + Space(p2 - Len(p1)) Else Return p1 + replicate(c1, p2 - Len(p1))
        Else
            Return p1
        End If
    End Function
    ''' <summary>
    ''' Trims first, then pads on the left. padL("7", 3, "0") gives "007", and " 12 " with width 2
    ''' gives "12" unchanged.
    ''' </summary>
    Function padL(ByVal p1 As Object, ByVal p2 As Integer, Optional ByVal c1 As String = " ")
        Dim s1 As String
        Dim I As Integer
        p1 = Trim(p1)
        If Len(p1) < p2 Then
            If c1 = " " Then
                Return Space(p2 - Len(p1)) + p1
            Else
                s1 = ""
                For I = 1 To p2 - Len(p1)
                    s1 += c1
                Next
                Return s1 + p1
            End If
        Else
            Return p1
        End If
    End Function
    ''' <summary>
    ''' Scans every row of basic. The row's CODE4, decoded with a fixed key, gives the key used to
    ''' decode that row's code2, and the first decoded value equal to PW returns True.
    ''' </summary>
    Public Function ChkDupPW(ByVal PW As String) As Boolean
        Dim pw1, pw2 As String
        Dim CN As New SqlClient.SqlConnection(CnString)
        Using CN
            CN.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = CN
            cmd.CommandText = "select * from basic"
            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader
            Do While dr.Read
                pw1 = PWO.FINDPW("JALLELIN", PWO.UNDUMP(Trim(dr("CODE4"))))
                pw2 = Trim(PWO.FINDPW(pw1, Trim(PWO.UNDUMP(Trim(dr("code2"))))))
                If pw2 = PW Then Return True
            Loop
        End Using
        Return False
    End Function
    ''' <summary>
    ''' M8 holds entries joined by "bbbbb", the form PWFIFO writes. Each separator is turned into
    ''' "#" for the split, so "p1bbbbbp2bbbbbp3" becomes p1, p2 and p3. Those three are then
    ''' compared with M1, and an empty M8 means no history.
    ''' </summary>
    Public Function PWRepeated(ByVal M8 As String, ByVal M1 As String) As Boolean
        If M8 = "" Then Return False
        M8 = M8.Replace("bbbbb", "#")
        Dim s1 As Array = M8.Split("#")
        Dim i As Int16
        For i = 0 To 2
            If s1(i) = M1 Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Same decoding as ChkDupPW but compares code1. A nonzero userno excludes that user's own row,
    ''' so saving an unchanged id for an existing user does not count as a duplicate.
    ''' </summary>
    Public Function DupId(ByVal id1 As String, Optional ByVal userno As Object = 0) As Boolean
        Dim pw1, pw2 As String
        Dim CN As New SqlClient.SqlConnection(CnString)
        Using CN
            CN.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = CN
            cmd.CommandText = "select * from basic " & IIf(userno <> 0, " where userno<>" & userno, " where 1=1")
            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader
            Do While dr.Read
                pw1 = PWO.FINDPW("JALLELIN", PWO.UNDUMP(Trim(dr("CODE4"))))
                pw2 = PWO.FINDPW(pw1, PWO.UNDUMP(Trim(dr("code1"))))
                If pw2 = id1 Then Return True
            Loop
        End Using
        Return False
    End Function
    ''' <summary>
    ''' A service whose defaultpermittedto is 1 passes with no dialog. Otherwise the PW dialog may
    ''' sign someone in. The permission is then looked up for that user, and the first failing step
    ''' shows a message and returns False. ChkCashBox is stored in G_ChkCashBox before any checks.
    ''' </summary>
    Public Function PWCheck(ByVal ServiceNo As Integer, Optional ByVal Outlet As Integer = 0, Optional ByVal OutletType As Integer = 0, Optional ByVal title As String = "None", Optional ByVal ChkCashBox As Integer = 0) As Boolean
        PWCheck = False
        G_ChkCashBox = ChkCashBox
        Dim userpw As UserStru
        ' UserStru is a structure, so userpw is a copy taken at this moment.
        If G_PWCheckType = 0 Then userpw = User Else userpw = User1
        Using Cn As New SqlClient.SqlConnection(CnString)
            Cn.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Cn
            cmd.CommandText = "select * from servicenumbers where serviceno=" & ServiceNo
            Dim DR As SqlClient.SqlDataReader
            DR = cmd.ExecuteReader
            If DR.Read Then
                If DR("defaultpermittedto") = 1 Then
                    Return True
                End If
            End If
            DR.Close()
            ' With the default title the dialog appears only when nobody is signed in or the
            ' sign-in is not flagged OneTime. A custom title always forces the dialog.
            If title = "None" Then
                If (userpw.Number = 0) Or (userpw.OneTime = False) Then
                    PW.ShowDialog()
                End If
            Else
                PW.Text = title
                PW.ShowDialog()
            End If
            ' Read again because the copy taken before the dialog would not reflect a sign-in made
            ' in it. A Number of 0 here means the dialog ended without a user, and the function
            ' returns False.
            If G_PWCheckType = 0 Then userpw = User Else userpw = User1
            If userpw.Number = 0 Then Exit Function
            ' Service 0 needs only a signed-in user, with no permission row.
            If ServiceNo = 0 Then
                Return True
            End If
            ' Without an outlet type, both queries ask for a 'Y' row for this user and service.
            ' top 1 is used when several rows exist. With an outlet type, the row must match
            ' outlet and type, and its Permission value is checked below instead.
            If OutletType = 0 Then
                cmd.CommandText = "SELECT  count(*) cnt FROM SERVICEPERMISSION WHERE USERNO = " & userpw.Number & " AND SERVICENO = " & ServiceNo
                DR = cmd.ExecuteReader
                If DR.Read Then
                    If DR("cnt") > 1 Then
                        cmd.CommandText = "SELECT  top 1 * FROM SERVICEPERMISSION WHERE USERNO = " & userpw.Number & " AND SERVICENO = " & ServiceNo & " and permission='Y'"
                    Else
                        cmd.CommandText = "SELECT  * FROM SERVICEPERMISSION WHERE USERNO = " & userpw.Number & " AND SERVICENO = " & ServiceNo & " and permission='Y'"
                    End If
                End If
                DR.Close()
            Else
                cmd.CommandText = "select * from servicepermission where userno = " & userpw.Number & " and serviceno = " & ServiceNo & " and outlet = " & Outlet & " and outlettype = " & OutletType
            End If
            DR = cmd.ExecuteReader
            ' No matching row is a refusal. A row whose Permission is "N" or DBNull, which
            ' GiveNull turns into "N", is refused as well.
            If DR.Read = False Then
                MsgBox("Sorry..." & Trim(userpw.Name) & "! You do not seem to have permission for this option . Service No." & ServiceNo, MsgBoxStyle.Critical)
                Exit Function
            Else
                If GiveNull(DR("Permission"), "N") = "N" Then
                    MsgBox("Sorry..." & Trim(userpw.Name) & "! Your are not given permission to access this function . Service No." & ServiceNo, MsgBoxStyle.Critical)
                    Exit Function
                End If
            End If
        End Using
        PWCheck = True
    End Function
    ''' <summary>
    ''' With G_FinStart 0 the year ends on 31 March. 15 May 2023 gives 31 Mar 2024 and 10 Feb 2023
    ''' gives 31 Mar 2023. The 23:59:59 time keeps "&lt;= end" tests true for entries made on the
    ''' last day.
    ''' </summary>
    Function Eofy(ByVal m_date) As Date
        Dim Y As Integer
        If G_FinStart = 0 Then
            If Month(m_date) > 3 Then Y = Year(m_date) + 1 Else Y = Year(m_date)
            Return DateSerial(Y, 3, 31) & " 23:59:59"
        Else
            Return DateSerial(Year(m_date), 12, 31) & " 23:59:59"
        End If
    End Function
    ''' <summary>
    ''' With G_FinStart 0 the year starts on 1 April. 15 May 2023 gives 1 Apr 2023, while 31 Mar
    ''' 2023 gives 1 Apr 2022 because March still belongs to the earlier year.
    ''' </summary>
    Public Function BOFY(ByVal m_date) As Date
        Dim Y As Integer
        If G_FinStart = 0 Then
            If Month(m_date) > 3 Then Y = Year(m_date) Else Y = Year(m_date) - 1
            Return DateSerial(Y, 4, 1)
        Else
            Return DateSerial(Year(m_date), 1, 1)
        End If
    End Function

    ''' <summary>
    ''' Steps one month ahead, takes the first of that month and goes back a day. Only the year and
    ''' month of the shifted date are used. 31 Jan 2024 becomes 29 Feb 2024, then 1 Feb, then 31 Jan
    ''' 2024.
    ''' </summary>
    Public Function EOM(ByVal D1 As Date) As Date
        D1 = DateAdd("m", 1, D1)
        Dim d0 As Date = DateSerial(D1.Year, D1.Month, 1)
        Return DateAdd("d", -1, d0)
    End Function

    Public Function bom(ByVal DT1 As Date) As Date
        Return DateSerial(Year(DT1), Month(DT1), 1)
    End Function

    ''' <summary>
    ''' A new PrinterSettings starts on the system default printer. "" is returned when no printer
    ''' can be queried.
    ''' </summary>
    Public Function DefaultPrinterName() As String
        Dim p As New PrinterSettings
        Dim printername As String
        Try
            printername = p.PrinterName
        Catch ex As Exception
            printername = ""
        Finally
            p = Nothing
        End Try
        Return printername
    End Function
    ''' <summary>
    ''' Sends an HTML mail through late-bound CDO objects over an authenticated SMTP port. The
    ''' result is True with SendThisError set to the success text, or False with the exception
    ''' message in SendThisError.
    ''' </summary>
    Function SendCDOMail(ByVal subject As String, ByVal body As String, ByVal toaddress As String) As Boolean
        Dim ii As Object = 0
        Dim CDOSchema As String
        Dim objCDOMessage, objCDOConfiguration As Object
        Dim smtpServer As String
        Dim smtpPort, smtpTimeout As Integer
        Dim requiredAuthentication As Boolean
        Dim password As String
        Dim cc, bcc As String
        Try
            ii = 1
            CDOSchema = "http://schemas.microsoft.com/cdo/configuration/"
            objCDOMessage = CreateObject("CDO.Message")
            objCDOConfiguration = CreateObject("CDO.Configuration")
            SendThisError = ""
            Dim mailSubject, from, mailBody, attachment As String
            Dim isHtml As Boolean
            Dim username, server, port, mailPassword As String
            ' Option 0 uses a fixed server and port with the user name and password taken from
            ' G_MailPW. Other options use the G_PEmail* settings.
            If G_EMailOption = 0 Then
                username = G_MailPW.Split("#")(0)
                server = "mail.vendor.example"
                port = "26"
                mailPassword = MySplit(G_MailPW, "###")(1)
            Else
                username = G_PEmail
                server = G_PEmailSMTP
                port = G_PEmailPort
                mailPassword = G_PEmailPW
            End If
            smtpServer = server
            smtpPort = port
            smtpTimeout = 10
            requiredAuthentication = True
            password = mailPassword
            mailSubject = subject
            from = ""
            mailBody = body
            attachment = ""
            isHtml = True
            ii = 2
            With objCDOConfiguration
                .Fields(CDOSchema & "sendusing") = 2 '"cdoSendUsingPort"
                .Fields(CDOSchema & "smtpserver") = smtpServer
                .Fields(CDOSchema & "smtpserverport") = smtpPort
                .Fields(CDOSchema & "smtpconnectiontimeout") = smtpTimeout
                If requiredAuthentication Then
                    .Fields(CDOSchema & "sendusername") = username
                    .Fields(CDOSchema & "sendpassword") = password
                    .Fields(CDOSchema & "smtpauthenticate") = 1 ' basic (clear text)
                    .Fields(CDOSchema & "smtpusessl") = False
                End If
                ' CDO fields take effect only after Update, so this must come before the
                ' configuration is attached to the message.
                .Fields.Update()
            End With
            With objCDOMessage
                .Configuration = objCDOConfiguration
                .From = username
                .To = toaddress
                .CC = cc
                .BCC = bcc
                .Subject = subject

                If attachment <> "" Then .AddAttachment(attachment)
                If Not isHtml Then
                    .TextBody = body
                Else
                    .HTMLBody = mailBody

                End If
                ii = 3
                .MIMEFormatted = True
                .Send()
                SendThisError = "EMail sent successfully"
                ii = 4
            End With
            Return True
        Catch ex As Exception
            SendThisError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' CDO send with SSL requested. UseJalleLin 1, when G_EMailOption is not 0, switches to a
    ''' second fixed server with the G_MailPW credentials. The outcome is reported only in
    ''' SendThisError, because the function returns True after either branch of the Try.
    ''' </summary>
    Function SendMail(ByVal SendTO As String, ByVal EMBody As String, ByVal EMSubject As String, Optional ByVal UseJalleLin As Integer = 0) As Boolean
        Dim msg As Object
        msg = CreateObject("CDO.Message")
        Dim cfg As Object
        cfg = CreateObject("CDO.Configuration")
        Dim flds As Object
        flds = cfg.Fields
        Const schema As String = "http://schemas.microsoft.com/cdo/configuration/"
        Dim SMTP_USERNAME As String
        flds.Item(schema & "sendusing") = 2 ' sendusing: cdoSendUsingPort
        Dim SMTP_PORT As String
        Dim SMTP_SERVER, SMTP_PASSWORD As String
        If G_EMailOption = 0 Then
            SMTP_USERNAME = G_MailPW.Split("#")(0)
            SMTP_SERVER = "mail.vendor.example"
            SMTP_PORT = 26
            SMTP_PASSWORD = MySplit(G_MailPW, "###")(1)
        Else
            If UseJalleLin = 1 Then
                SMTP_USERNAME = G_MailPW.Split("#")(0)
                SMTP_SERVER = "Smtp.gmail.com"
                SMTP_PORT = 26
                SMTP_PASSWORD = MySplit(G_MailPW, "###")(1)
            Else
                SMTP_USERNAME = G_PEmail
                SMTP_SERVER = G_PEmailSMTP
                SMTP_PORT = G_PEmailPort
                SMTP_PASSWORD = G_PEmailPW
            End If
        End If
        flds.Item(schema & "smtpserver") = SMTP_SERVER
        flds.Item(schema & "smtpserverport") = SMTP_PORT
        flds.Item(schema & "smtpauthenticate") = 1
        flds.Item(schema & "sendusername") = SMTP_USERNAME
        flds.Item(schema & "sendpassword") = SMTP_PASSWORD
        flds.Item(schema & "smtpusessl") = 2
        flds.Update()
        Try
            With msg
                .To = SendTO
                .From = SMTP_USERNAME
                .Subject = EMSubject
                .HTMLBody = EMBody
                .Configuration = cfg
                ' Lets the form repaint before the blocking Send call.
                Application.DoEvents()
                .Send()
                SendThisError = "EMail sent successfully"
            End With
        Catch ex As Exception
            SendThisError = ex.Message
        End Try
        msg = Nothing
        cfg = Nothing
        flds = Nothing
        Return True
    End Function
    ''' <summary>
    ''' Sends HTML mail through SmtpClient, with the sender from the G_PEmail* settings or a fixed
    ''' account when ForgottenPW is set. It adds optional BCC copies and the SecretMail copy,
    ''' attaches files, and logs the outcome as a row in emailreport.
    ''' </summary>
    Sub SendThis(ByVal SubjectText As String, ByVal BodyText As String, ByVal FromAddress As String, ByVal ToAddress As String, Optional ByVal FileName As Collection = Nothing, Optional ByVal BCCOK As Short = 0, Optional ByVal ForgottenPW As Short = 0)
        Dim m As System.Net.Mail.MailMessage
        Try
            Dim gStrUrl As String
            gStrUrl = "http://" & "google.com"
            If HasInternetConnection(gStrUrl) = False Then
                Err.Raise(0, 0, "Not Connected to Internet")
            End If
        Catch ex As Exception
        End Try
        ToAddress = ToAddress
        SendThisError = ""
        If ForgottenPW = 0 Then
            If G_EMailOption = 0 Then
                FromAddress = G_PEmail
                SMTPServer = G_PEmailSMTP
                SMTPPort = G_PEmailPort
                LocalEmailPw = G_PEmailPW
            Else
                FromAddress = G_PEmail
                SMTPServer = G_PEmailSMTP
                SMTPPort = G_PEmailPort
                LocalEmailPw = G_PEmailPW
            End If
        Else
            FromAddress = "password@vendor.example"
            SMTPServer = "mail.vendor.example"
            SMTPPort = "587"
            LocalEmailPw = "<SMTP_PASSWORD>"
        End If
        Try
            ' An invalid from or to address throws here. The catch below then records that message
            ' in emailreport just as it does for a failed send.
            m = New System.Net.Mail.MailMessage(FromAddress, ToAddress)
            m.Subject = SubjectText
            m.Body = BodyText
            m.IsBodyHtml = True
            If BCCOK = 1 Then
                m.Bcc.Add("info@vendor.example")
                m.Bcc.Add("sales@vendor.example")
            End If
            ' Every mail also goes as a BCC to RSSETTING's SecretMail whenever that column is not
            ' blank.
            If RSSETTING("SecretMail").ToString.Trim <> "" Then m.Bcc.Add(RSSETTING("SecretMail"))
            If FileName Is Nothing = False Then
                ' Each entry of the Collection is a file path. The attachment opens the file here,
                ' so a missing file fails the whole send.
                For Each FILE As String In FileName
                    Dim attachment As System.Net.Mail.Attachment
                    attachment = New System.Net.Mail.Attachment(FILE)
                    m.Attachments.Add(attachment)
                Next
                For Each attachment As System.Net.Mail.Attachment In m.Attachments
                    attachment.TransferEncoding = System.Net.Mime.TransferEncoding.Base64
                Next
            End If
            Dim strmailstr As String = FromAddress & " " & LocalEmailPw & " " & SMTPServer & " " & SMTPPort
            If showmailstr Then
                MsgBox(strmailstr)
            End If
            Dim smtp As SmtpClient
            smtp = New SmtpClient(SMTPServer, SMTPPort)
            smtp.Credentials = New System.Net.NetworkCredential(FromAddress, LocalEmailPw)
            smtp.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            ' The sslenable column is converted to Boolean, so it must hold a value that converts,
            ' such as True or 1.
            smtp.EnableSsl = RSSETTING("sslenable")
            smtp.Send(m)
            ' Single quotes are doubled so that addresses, subjects or user names containing an
            ' apostrophe do not break the string literals in this insert.
            ExecuteSQL("insert into emailreport (txndt,addressee,message,status,usernm) values (getdate(),'" & Replace(ToAddress, "'", "''") & "','" & Replace(SubjectText, "'", "''") & "' , 'Sent Successfully','" & Replace(User.Name, "'", "''") & "')")
            ' Disposing the attachments closes their file streams, so the attached files can be
            ' deleted or rewritten straight after the send.
            For Each attachment As System.Net.Mail.Attachment In m.Attachments
                attachment.Dispose()
            Next
            m.Attachments.Clear()
            m.Attachments.Dispose()
            smtp.Dispose()
            m.Dispose()
            SendThisError = "EMail Sent SeccessFully"
            Application.DoEvents()
        Catch ex As Exception
            ' The failure row stores the exception text in the status column, again with quotes
            ' doubled.
            SendThisError = ex.Message & "-Check CC/BCC/Secretmail Ids"
            ExecuteSQL("insert into emailreport (txndt,addressee,message,status,usernm) values (getdate(),'" & Replace(ToAddress, "'", "''") & "','" & Replace(SubjectText, "'", "''") & "' , '" & Replace(ex.Message, "'", "''") & "','" & Replace(User.Name, "'", "''") & "')")
            If m IsNot Nothing Then
                m.Attachments.Clear()
                m.Attachments.Dispose()
                m.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Formats day 1 of the given month in year 1 with the current culture. FullName 0 gives the
    ''' short name, and any other value gives the full name. A month outside 1–12 throws in the
    ''' constructor and ends as "".
    ''' </summary>
    Public Function GetMonthName(ByVal monthNum As Integer, Optional ByVal FullName As Integer = 0) As String
        Try
            Dim dateinfo As New DateTime(1, monthNum, 1)
            If FullName = 0 Then
                Return dateinfo.ToString("MMM")
            Else
                Return dateinfo.ToString("MMMM")
            End If
        Catch ex As Exception
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Fills DS table STR1 and returns True only when it holds rows, so an empty result and a
    ''' failure both give False. "org" selects CnString, and any other value is taken as a full
    ''' connection string. Both timeout branches produce ConnectionTimeOut. Errors go to a message
    ''' box, or to G_GeneralMessage when ErrDisplay1 is nonzero.
    ''' </summary>
    Public Function ExecuteSQLDs(ByVal DS As DataSet, ByVal SQL As String, ByVal STR1 As String, Optional ByVal cout As Integer = 10000000, Optional ByVal ErrDisplay1 As Short = 0, Optional ByVal ConnStringGroup As String = "org") As Boolean
        Dim cn, [CSTR] As String
        Dim da As SqlClient.SqlDataAdapter
        If ConnStringGroup = "org" Then [CSTR] = CnString Else [CSTR] = ConnStringGroup
        If cout = ConnectionTimeOut Then cn = [CSTR] & "connection timeout=" & cout & ";" Else cn = [CSTR] & "connection timeout=" & ConnectionTimeOut & ";"
        Try
            Using cnection As New SqlClient.SqlConnection(cn)
                cnection.Open()
                da = New SqlClient.SqlDataAdapter(SQL, cnection)
                da.SelectCommand.CommandTimeout = ConnectionTimeOut
                ' Removing the old table first keeps rows from an earlier fill under the same name
                ' from being merged with the new ones.
                DSClear(DS, STR1)
                da.Fill(DS, STR1)
                cnection.Close()
            End Using
            Return DS.Tables(STR1).Rows.Count > 0
        Catch ex As Exception
            STR1 = ex.ToString
            If ErrDisplay1 = 0 Then MsgBox(ex.Message) Else G_GeneralMessage = ex.Message
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Same as ExecuteSQLDs, except "org" builds a connection string to a fixed server from
    ''' Database, DatabaseUser and DatabasePassword.
    ''' </summary>
    Public Function ExecuteSQLDs2(ByVal DS As DataSet, ByVal SQL As String, ByVal STR1 As String, Optional ByVal cout As Integer = 10000000, Optional ByVal ErrDisplay1 As Short = 0, Optional ByVal ConnStringGroup As String = "org") As Boolean
        Dim cn, [CSTR] As String
        Dim da As SqlClient.SqlDataAdapter
        If ConnStringGroup = "org" Then
            [CSTR] = "Server=" & "devhost.example\mssqlserver01;Database=" & Database & ";User ID=" & DatabaseUser & ";Password=" & DatabasePassword & ";Trusted_Connection=False;"
        Else
            [CSTR] = ConnStringGroup
        End If
        If cout = ConnectionTimeOut Then cn = [CSTR] & "connection timeout=" & cout & ";" Else cn = [CSTR] & "connection timeout=" & ConnectionTimeOut & ";"
        Try
            Using cnection As New SqlClient.SqlConnection(cn)
                cnection.Open()
                da = New SqlClient.SqlDataAdapter(SQL, cnection)
                da.SelectCommand.CommandTimeout = ConnectionTimeOut
                DSClear(DS, STR1)
                da.Fill(DS, STR1)
                cnection.Close()
            End Using
            Return DS.Tables(STR1).Rows.Count > 0
        Catch ex As Exception
            STR1 = ex.ToString
            If ErrDisplay1 = 0 Then MsgBox(ex.Message) Else G_GeneralMessage = ex.Message
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Always uses CNSTRWEB, so ConnStringGroup has no effect. Otherwise it follows ExecuteSQLDs.
    ''' </summary>
    Public Function ExecuteSQLDSWEB(ByVal DS As DataSet, ByVal SQL As String, ByVal STR1 As String, Optional ByVal cout As Integer = 10000000, Optional ByVal ErrDisplay1 As Short = 0, Optional ByVal ConnStringGroup As String = "org") As Boolean
        Dim cn, [CSTR] As String
        Dim da As SqlClient.SqlDataAdapter
        [CSTR] = CNSTRWEB
        If cout = ConnectionTimeOut Then cn = [CSTR] & "connection timeout=" & cout & ";" Else cn = [CSTR] & "connection timeout=" & ConnectionTimeOut & ";"
        Try
            Using cnection As New SqlClient.SqlConnection(cn)
                cnection.Open()
                da = New SqlClient.SqlDataAdapter(SQL, cnection)
                da.SelectCommand.CommandTimeout = ConnectionTimeOut
                DSClear(DS, STR1)
                da.Fill(DS, STR1)
                cnection.Close()
            End Using
            Return DS.Tables(STR1).Rows.Count > 0
        Catch ex As Exception
            STR1 = ex.ToString
            If ErrDisplay1 = 0 Then MsgBox(ex.Message) Else G_GeneralMessage = ex.Message
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Reads from the images database through CnStringImages. No CommandTimeout is set here, so
    ''' SqlCommand's 30-second default applies, and every error is shown in a message box.
    ''' </summary>
    Public Function ExecuteSQLDsI(ByVal DS As DataSet, ByVal SQL As String, ByVal STR1 As String, Optional ByVal cout As Integer = 300) As Boolean
        Dim cn As String
        Dim da As SqlClient.SqlDataAdapter
        cn = CnString

        If cout = ConnectionTimeOut Then cn = CnStringImages & "connection timeout=" & cout & ";" Else cn = CnStringImages & "connection timeout=" & ConnectionTimeOut & ";"
        Try
            Using cnection As New SqlClient.SqlConnection(cn)
                cnection.Open()
                da = New SqlClient.SqlDataAdapter(SQL, cnection)
                DSClear(DS, STR1)
                da.Fill(DS, STR1)
                cnection.Close()
            End Using
            Return DS.Tables(STR1).Rows.Count > 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Runs one non-query on a new connection. A COut above ConnectionTimeOut is capped at
    ''' Integer.MaxValue \ 1000 = 2147483 seconds, so the default 999999999 becomes 2147483.
    ''' CommandTimeout comes out as ConnectionTimeOut in both IIf branches. Errors are shown when
    ''' NoMsg is 1 and re-raised otherwise.
    ''' </summary>
    Public Sub ExecuteSQL(ByVal sql As String, Optional ByVal NoMsg As Short = 0, Optional ByVal COut As Integer = 999999999, Optional ByVal Cgroup As String = "org")
        Dim [CSTR], CMDstr, cn As String
        If Cgroup = "org" Then [CSTR] = CnString Else [CSTR] = Cgroup
        ' Mono's SqlClient never returns from Open when the timeout passes Int32.MaxValue milliseconds.
        If COut > ConnectionTimeOut Then cn = CnString & "connection timeout=" & Math.Min(COut, Integer.MaxValue \ 1000) & ";" Else cn = CnString & "connection timeout=" & ConnectionTimeOut & ";"
        Try
            Using CMD As New SqlClient.SqlConnection(cn)
                CMD.Open()
                Dim cmd1 As New SqlClient.SqlCommand(sql, CMD)
                cmd1.CommandTimeout = IIf(COut <> ConnectionTimeOut, ConnectionTimeOut, COut)
                cmd1.ExecuteNonQuery()
                cmd1.Dispose()
                CMD.Close()
            End Using
        Catch ex As Exception
            If User.Number = 1 Then CMDstr = sql Else CMDstr = ""
            If NoMsg = 1 Then
                MessageBox.Show(CMDstr & " " & ex.Message)
            Else
                Err.Raise(1, , CMDstr & " " & ex.Message)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same as ExecuteSQL but always against CNSTRWEB.
    ''' </summary>
    Public Sub ExecuteSQLweb(ByVal sql As String, Optional ByVal NoMsg As Short = 0, Optional ByVal COut As Integer = 999999999, Optional ByVal Cgroup As String = "org")
        Dim [CSTR], CMDstr, cn As String
        [CSTR] = CNSTRWEB
        If COut > ConnectionTimeOut Then cn = [CSTR] & "connection timeout=" & Math.Min(COut, Integer.MaxValue \ 1000) & ";" Else cn = [CSTR] & "connection timeout=" & ConnectionTimeOut & ";"
        Try
            Using CMD As New SqlClient.SqlConnection(cn)
                CMD.Open()
                Dim cmd1 As New SqlClient.SqlCommand(sql, CMD)
                cmd1.CommandTimeout = IIf(COut <> ConnectionTimeOut, ConnectionTimeOut, COut)
                cmd1.ExecuteNonQuery()
                cmd1.Dispose()
                CMD.Close()
            End Using
        Catch ex As Exception
            If User.Number = 1 Then CMDstr = sql Else CMDstr = ""
            If NoMsg = 1 Then
                MessageBox.Show(CMDstr & " " & ex.Message)
            Else
                Err.Raise(1, , CMDstr & " " & ex.Message)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first row of the query, or Nothing when there are no rows or the query fails.
    ''' ExecuteSQLDs already shows its own errors, so this catch sees only other failures.
    ''' </summary>
    Public Function GetDR(ByVal Str1 As String, Optional ByVal nod As Integer = 0, Optional ByVal Cout As Integer = 1000000) As DataRow
        Try
            Dim DS As New DataSet
            If ExecuteSQLDs(DS, Str1, "rs", Cout) Then
                If DS.Tables("rs").Rows.Count > 0 Then
                    Return DS.Tables("rs").Rows(0)
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        Catch ex As Exception
            If nod = 0 Then MsgBox(ex.Message) Else G_GeneralMessage = ex.Message
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Same as GetDR but reads through ExecuteSQLDSWEB and CNSTRWEB.
    ''' </summary>
    Public Function GetDRWEB(ByVal Str1 As String, Optional ByVal nod As Integer = 0, Optional ByVal Cout As Integer = 10000) As DataRow
        Try
            Dim DS As New DataSet
            If ExecuteSQLDSWEB(DS, Str1, "rs", Cout) Then
                If DS.Tables("rs").Rows.Count > 0 Then
                    Return DS.Tables("rs").Rows(0)
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        Catch ex As Exception
            If nod = 0 Then MsgBox(ex.Message) Else G_GeneralMessage = ex.Message
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' First row from the images database. CnStringImages is used as it stands, with no timeout
    ''' suffix added, and errors are shown only when nod is 0.
    ''' </summary>
    Public Function GetDRI(ByVal Str1 As String, Optional ByVal nod As Integer = 0) As DataRow
        Try
            Using CN As New SqlClient.SqlConnection(CnStringImages)
                CN.Open()
                Dim DA As New SqlClient.SqlDataAdapter(Str1, CN)
                Dim DS As New DataSet
                DA.Fill(DS, "rs")
                CN.Close()
                If DS.Tables("rs").Rows.Count > 0 Then
                    Return DS.Tables("rs").Rows(0)
                Else
                    Return Nothing
                End If
            End Using
        Catch ex As Exception
            If nod = 0 Then MsgBox(ex.Message)
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' DataAdapter.Fill adds to a table that already exists, so callers remove it first to get only
    ''' fresh rows.
    ''' </summary>
    Public Sub DSClear(ByVal TDS As DataSet, ByVal TName As String)
        If TDS.Tables.Contains(TName) Then TDS.Tables.Remove(TName)
    End Sub
    ''' <summary>
    ''' Whole seconds since midnight. At 01:02:03 the result is 3723.
    ''' </summary>
    Function Seconds() As Single
        Dim variableName As Single = DateDiff(DateInterval.Second, Now.Date, Now)
        Seconds = variableName
    End Function
    ''' <summary>
    ''' Formats a second count as hh:mm:ss. 3723 gives "01:02:03". Hours do not wrap at 24, so 90000
    ''' gives "25:00:00".
    ''' </summary>
    Function Sec2Time(ByVal tottime) As String
        Sec2Time = Format(Int(tottime / 3600), "#00") & ":" & Format(Int((tottime Mod 3600) / 60), "#00") & ":" & Format(((tottime Mod 3600) Mod 60), "#00")
    End Function
    ''' <summary>
    ''' Any response within three seconds means True. GetResponse throws on HTTP error codes and
    ''' timeouts, and that gives False. The Uri is built outside the Try, so a malformed url raises
    ''' to the caller instead.
    ''' </summary>
    Public Function HasInternetConnection(ByRef url As String) As Boolean
        Dim oUrl As Uri = New Uri(url)
        Dim oWebRequest As WebRequest = WebRequest.Create(oUrl)
        Try
            oWebRequest.Timeout = 3000
            Dim oWebResponse As WebResponse = oWebRequest.GetResponse()
            oWebResponse.Close()
            oWebRequest = Nothing
            oWebResponse.Close()
            oWebRequest = Nothing
            Return True
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' An index outside 1 to Count-1 selects item 0, so Cat 5 on a three-item list selects 0. An
    ''' empty combo box is left alone.
    ''' </summary>
    Sub SetIndex(ByVal CB As ComboBox, ByVal Cat As Integer)
        If CB.Items.Count > 0 Then
            ' Mono selects the first item as soon as the list is bound, while the form's handler is still held back:
            ' the index asked for is then passed on to the handler though it doesn't change.
            If CB.SelectedIndex = IIf(Cat > 0 And Cat < CB.Items.Count, Cat, 0) Then GetType(ComboBox).GetMethod("OnSelectedIndexChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(CB, {EventArgs.Empty})
            If Cat > 0 And Cat < CB.Items.Count Then
                CB.SelectedIndex = Cat
            Else
                CB.SelectedIndex = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Trims and doubles single quotes for use inside a SQL string literal. " O'Neil " becomes
    ''' "O''Neil", and Nothing, DBNull and blank text give "".
    ''' </summary>
    Public Function MkSQLStr(ByVal m_Str) As String
        If IsNothing(m_Str) Then Return ""
        If IsDBNull(m_Str) Then Return ""
        If m_Str.ToString.Trim = "" Then
            Return ""
        Else
            Return Replace(Trim(m_Str), "'", "''").ToString
        End If
    End Function
    ''' <summary>
    ''' The header text prefix records the state. "&gt; " is shown for SortOrder.None and "&lt; "
    ''' for Ascending. A newly clicked column starts at "&gt; ", and each repeat click on the same
    ''' column flips between the two. Substring(2) below depends on every tracked header carrying
    ''' one of these two-character prefixes, which this sub always adds.
    ''' </summary>
    Sub SortLVEvent(ByVal Listview1 As ListView, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' Get the new sorting column.
        Dim new_sorting_column As ColumnHeader = Listview1.Columns(e.Column)
        ' Figure out the new sorting order.
        Dim sort_order As System.Windows.Forms.SortOrder
        If m_SortingColumn Is Nothing Then
            ' New column. Sort ascending.
            sort_order = SortOrder.None
        Else
            ' See if this is the same column.
            If new_sorting_column.Equals(m_SortingColumn) Then
                ' Same column. Switch the sort order.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = SortOrder.Ascending
                Else
                    sort_order = SortOrder.None
                End If
            Else
                ' New column. Sort ascending.
                sort_order = SortOrder.None
            End If
            ' Remove the old sort indicator.
            m_SortingColumn.Text = _
                m_SortingColumn.Text.Substring(2)
        End If
        ' Display the new sort order.
        m_SortingColumn = new_sorting_column
        If sort_order = SortOrder.None Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If
        ' Create a comparer.
        Listview1.ListViewItemSorter = _
            New JalroDex.SortLV(e.Column, sort_order)
        ' Sort.
        Listview1.Sort()
    End Sub
    ''' <summary>
    ''' POSTs STR1 as UTF-8 text/xml when it is not empty, otherwise sends a plain GET. Timeout -1
    ''' waits without limit, so nTimeout is not used. Errors pop up as a tray balloon and return "".
    ''' </summary>
    Public Function GetPageAsString1(ByVal address As String, Optional ByVal STR1 As String = "", Optional ByVal nTimeout As Integer = 60000) As String
        Dim http As HttpWebRequest
        Dim responder As HttpWebResponse = Nothing
        Dim myFileStream As StreamReader
        Dim response As String = ""
        Try
            If STR1 <> "" Then
                Dim XMLBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(STR1)
                http = WebRequest.Create(address)
                http.Method = "POST"
                http.ContentType = "text/xml"
                http.ContentLength = XMLBytes.Length
                http.Timeout = -1
                Dim dataStream As IO.Stream = http.GetRequestStream()
                dataStream.Write(XMLBytes, 0, XMLBytes.Length)
                dataStream.Close()
            Else
                http = WebRequest.Create(address)
            End If
            http.Timeout = -1
            responder = http.GetResponse()
            myFileStream = New StreamReader(responder.GetResponseStream())
            response = myFileStream.ReadToEnd
        Catch ex As Exception
            Dim NI As New NotifyIcon
            NI.Icon = SystemIcons.Information
            NI.Visible = True
            NI.ShowBalloonTip(50, "JalleLin", ex.Message, ToolTipIcon.Info)
            NI.Dispose()

        Finally
            If Not responder Is Nothing Then responder.Close()
        End Try
        Return response
    End Function
    ''' <summary>
    ''' Skipped entirely when InternetOK is False. Sends browser-like headers, accepts gzip or
    ''' deflate, follows redirects and applies nTimeout to the request. The same XML POST is made
    ''' when STR1 is set, and errors appear as a balloon with "" returned.
    ''' </summary>
    Public Function GetPageAsString2(ByVal address As String, Optional ByVal STR1 As String = "", Optional ByVal nTimeout As Integer = 60000) As String
        If InternetOK = False Then Return ""
        Dim http As HttpWebRequest
        Dim responder As HttpWebResponse = Nothing
        Dim response As String = ""
        Try
            http = WebRequest.Create(address)
            http.Method = If(STR1 <> "", "POST", "GET")
            http.UserAgent = "Mozilla/5.0 (Windows NT 10.0; Win64; x64)"
            http.Accept = "text/html,application/xhtml+xml,application/xml;q=0.9,*/*;q=0.8"
            http.Headers.Add(HttpRequestHeader.AcceptLanguage, "en-US,en;q=0.5")
            http.AutomaticDecompression = System.Net.DecompressionMethods.GZip Or System.Net.DecompressionMethods.Deflate
            http.AllowAutoRedirect = True
            http.KeepAlive = False
            http.Timeout = nTimeout
            If STR1 <> "" Then
                Dim XMLBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(STR1)
                http.ContentType = "text/xml"
                http.ContentLength = XMLBytes.Length
                Using dataStream As IO.Stream = http.GetRequestStream()
                    dataStream.Write(XMLBytes, 0, XMLBytes.Length)
                End Using
            End If
            responder = http.GetResponse()
            Using myFileStream As New StreamReader(responder.GetResponseStream())
                response = myFileStream.ReadToEnd()
            End Using
        Catch ex As Exception
            Dim NI As New NotifyIcon()
            NI.Icon = SystemIcons.Information
            NI.Visible = True
            NI.ShowBalloonTip(50, "JalleLin", ex.Message, ToolTipIcon.Info)
            NI.Dispose()
        Finally
            If responder IsNot Nothing Then responder.Close()
        End Try
        Return response
    End Function
    ''' <summary>
    ''' Same flow as GetPageAsString1, waiting without limit and ignoring nTimeout.
    ''' </summary>
    Public Function GetPageAsString(ByVal address As String, Optional ByVal STR1 As String = "", Optional ByVal nTimeout As Integer = 60000) As String
        Dim http As HttpWebRequest
        Dim responder As HttpWebResponse = Nothing
        Dim myFileStream As StreamReader
        Dim response As String = ""
        Try
            If STR1 <> "" Then
                Dim XMLBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(STR1)
                http = WebRequest.Create(address)
                http.Method = "POST"
                http.ContentType = "text/xml"
                http.ContentLength = XMLBytes.Length
                http.Timeout = -1
                Dim dataStream As IO.Stream = http.GetRequestStream()
                dataStream.Write(XMLBytes, 0, XMLBytes.Length)
                dataStream.Close()
            Else
                http = WebRequest.Create(address)
            End If
            http.Timeout = -1
            responder = http.GetResponse()
            myFileStream = New StreamReader(responder.GetResponseStream())
            response = myFileStream.ReadToEnd
        Catch ex As Exception
            Dim NI As New NotifyIcon
            NI.Icon = SystemIcons.Information
            NI.Visible = True
            NI.ShowBalloonTip(50, "JalleLin", ex.Message, ToolTipIcon.Info)
            NI.Dispose()

        Finally
            If Not responder Is Nothing Then responder.Close()
        End Try
        Return response
    End Function
    ''' <summary>
    ''' Like GetPageAsString1, but nTimeout is set just before GetResponse and so governs the wait
    ''' for the reply. response starts unassigned, so a failure returns Nothing rather than "".
    ''' </summary>
    Public Function GetPageAsString3(ByVal address As String, Optional ByVal STR1 As String = "", Optional ByVal nTimeout As Integer = 60000) As String
        If InternetOK = False Then Return ""
        Dim http As HttpWebRequest
        Dim responder As HttpWebResponse = Nothing
        Dim myFileStream As StreamReader
        Dim response As String
        Try
            If STR1 <> "" Then
                Dim XMLBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(STR1)
                http = WebRequest.Create(address)
                http.Method = "POST"
                http.ContentType = "text/xml"
                http.ContentLength = XMLBytes.Length
                http.Timeout = -1
                Dim dataStream As IO.Stream = http.GetRequestStream()
                dataStream.Write(XMLBytes, 0, XMLBytes.Length)
                dataStream.Close()
            Else
                http = WebRequest.Create(address)
            End If
            http.Timeout = nTimeout
            responder = http.GetResponse()
            myFileStream = New StreamReader(responder.GetResponseStream())
            response = myFileStream.ReadToEnd
        Catch ex As Exception
            Dim NI As New NotifyIcon
            NI.Icon = SystemIcons.Information
            NI.Visible = True
            NI.ShowBalloonTip(50, "JalleLin", ex.Message, ToolTipIcon.Info)
            NI.Dispose()

        Finally
            If Not responder Is Nothing Then responder.Close()
        End Try
        Return response
    End Function
    ''' <summary>
    ''' Always POSTs STR1 as an application/xml body through RestSharp with no timeout, even when
    ''' STR1 is empty, and returns the response body text. nTimeout is not used.
    ''' </summary>
    Public Function GETpageString(ByVal address As String, Optional ByVal STR1 As String = "", Optional ByVal nTimeout As Integer = 60000) As String
        Dim client As RestClient
        client = New RestClient(address)
        client.Timeout = -1
        Dim request As New RestRequest(Method.POST)
        Dim Xstr As String = STR1
        request.AddParameter("application/xml", Xstr, ParameterType.RequestBody)
        Dim response As IRestResponse = client.Execute(request)
        Return response.Content

    End Function
    ''' <summary>
    ''' Splits on a separator of several characters. ("a###b###", "###") gives {"a", "b", ""}, and
    ''' text without the separator gives a single element. Str2 must not be empty, because
    ''' IndexOf("") is always 0 and the loop would never end.
    ''' </summary>
    Public Function MySplit(ByVal Str1 As String, ByVal Str2 As String) As String()
        Dim ptr, Count As Integer
        Dim AirWise() As String
        ReDim AirWise(-1)
        Do While Str1.IndexOf(Str2) <> -1
            ptr = Str1.IndexOf(Str2)
            Count = AirWise.GetLength(0)
            ReDim Preserve AirWise(Count)
            AirWise(Count) = Str1.Substring(0, ptr)
            Str1 = Str1.Remove(0, ptr + Str2.Length)
        Loop
        Count = AirWise.GetLength(0)
        ReDim Preserve AirWise(Count)
        AirWise(Count) = Str1
        Return AirWise
    End Function
    ''' <summary>
    ''' Turns off header-click sorting on every column. Errors are ignored.
    ''' </summary>
    Public Sub StopSort(ByVal DGV1 As DataGridView)
        On Error Resume Next
        For I As Integer = 0 To DGV1.Columns.Count() - 1
            DGV1.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
    ''' <summary>
    ''' Copies a screen rectangle at (locX, locY) into a new bitmap of the given size. The caller
    ''' owns the bitmap and must dispose it.
    ''' </summary>
    Public Function captureScreen(ByVal locX As Integer, ByVal locY As Integer, ByVal width As Integer, ByVal height As Integer) As Bitmap
        Dim memoryImage As Bitmap = New Bitmap(width, height)
        Using memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
            memoryGraphics.CopyFromScreen(locX, locY, 0, 0, memoryImage.Size)
        End Using
        Return memoryImage
    End Function
    Public Function ValidEmail(ByVal email As String) As Boolean
        If email <> "" Then
            If email.IndexOf("@") = -1 Then Return False
            If email.Split("@").GetUpperBound(0) > 1 Then Return False
            If Not email.Split("@")(1).Contains(".") Then Return False
            If email.Split("@")(1).Split(".").GetUpperBound(0) < 1 Then Return False
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Overwrites tb.ini in the startup folder with G_AlphaSet. It uses legacy file number 1, so no
    ''' other FileOpen on number 1 may be open at that moment.
    ''' </summary>
    Public Sub BWriteAplha()
        Dim FS As String
        FS = ""
        FileOpen(1, Application.StartupPath & "\tb.ini", OpenMode.Output)
        WriteLine(1, G_AlphaSet)
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Matches full English month names, ignoring case. Anything else, including short names such
    ''' as "Jan", gives 3.
    ''' </summary>
    Public Function GetMonthInt(ByVal opt As String) As Integer
        Select Case opt.ToLower
            Case "january" : Return 1
            Case "february" : Return 2
            Case "march" : Return 3
            Case "april" : Return 4
            Case "may" : Return 5
            Case "june" : Return 6
            Case "july" : Return 7
            Case "august" : Return 8
            Case "september" : Return 9
            Case "october" : Return 10
            Case "november" : Return 11
            Case "december" : Return 12
            Case Else : Return 3
        End Select

    End Function
    ''' <summary>
    ''' Replaces only Nothing. DBNull is passed through, unlike in GiveNull.
    ''' </summary>
    Function Givenothing(ByVal obj, ByVal retval)
        If IsNothing(obj) Then
            Return retval
        Else
            Return obj
        End If
    End Function
    ''' <summary>
    ''' Scrolls the grid so the last row is shown and selected in the first visible column. With 50
    ''' rows and 10 displayed, D is 9, so row 41 becomes the top row before the current cell moves
    ''' to row 49. Errors, such as those from an empty grid, are skipped.
    ''' </summary>
    Public Sub DGVShowLast(ByVal DGV1 As DataGridView)
        On Error Resume Next
        Dim D As Integer = DGV1.DisplayedRowCount(True) - 1
        Dim I As Integer
        For I = 0 To DGV1.Columns.Count - 1
            If DGV1.Columns(I).Visible Then Exit For
        Next
        DGV1.CurrentCell = DGV1(I, DGV1.Rows.Count - D)
        DGV1.FirstDisplayedCell = DGV1.CurrentCell
        DGV1.CurrentCell = DGV1(I, DGV1.Rows.Count - 1)
        DGV1.CurrentCell.Selected = True
    End Sub
    ''' <summary>
    ''' Changes the bitmap in place and returns the same instance. Each pixel becomes the average of
    ''' R, G and B, so (30, 60, 90) becomes (60, 60, 60). The three-argument FromArgb makes every
    ''' pixel opaque.
    ''' </summary>
    Public Function GrayScale(ByVal Bmp As Bitmap) As Bitmap
        Dim G As Long
        Dim CurrentColor As Color
        For Y As Integer = 0 To Bmp.Height - 1
            For X As Integer = 0 To Bmp.Width - 1
                CurrentColor = Bmp.GetPixel(X, Y)
                G = CInt((CInt(CurrentColor.R) + CurrentColor.G + CurrentColor.B) / 3)
                Bmp.SetPixel(X, Y, Color.FromArgb(G, G, G))
            Next
        Next
        Return Bmp
    End Function
    ''' <summary>
    ''' The invariant culture keeps month names and the "/" and ":" separators the same on every
    ''' machine, whatever its regional settings.
    ''' </summary>
    Public Function FormatDate(ByVal ODT As Date, ByVal FSTR As String) As String
        Dim RES_DATE As String
        RES_DATE = ODT.ToString(FSTR, System.Globalization.CultureInfo.InvariantCulture)
        Return RES_DATE
    End Function
    Public Function TRIMEMAIL(ByVal M_EMAIL As String) As String
        If M_EMAIL <> "" Then
            Dim cnt As Integer = 0
            Do
                If M_EMAIL.Substring(M_EMAIL.Length - 1, 1) = "." Or M_EMAIL.Substring(M_EMAIL.Length - 1, 1) = "," Then M_EMAIL = M_EMAIL.Substring(0, M_EMAIL.Length - 1).Trim Else Exit Do
                cnt += 1
                If cnt > 20 Then Exit Do
            Loop
        End If
        Return M_EMAIL
    End Function
    Public Function ValidEMailSTR(ByVal m_Email As String) As String
        Dim m1() As String
        Dim mreturn As String
        m1 = m_Email.Split(",")
        mreturn = ""  'TO MAKE IT WORK FOR BOTH SINGLE AS WELL AS ADDITIONAL EMAILS
        For I As Integer = 0 To m1.GetUpperBound(0)
            If m1(I).Trim <> "" Then
                m1(I) = TRIMEMAIL(m1(I)).Trim
                If ValidEmail(m1(I)) = False Then
                    MsgBox("Invalid Email :" & m1(I))
                    Return "Invalid Email"
                Else
                    TRIMEMAIL(m1(I))
                    mreturn = mreturn & m1(I) & ","
                End If
            End If
        Next
        Return TRIMEMAIL(mreturn)
    End Function
    ''' <summary>
    ''' Selects item ind only when the list holds more than ind items, and refreshes only then. The
    ''' list is hidden whenever SHLSTBOX is True, whether or not the index was applied.
    ''' </summary>
    Public Sub SetPBIndex(ByVal pbl As JalroDex.PBTBList, ByVal ind As Integer)
        If pbl.LSTWords.Items.Count > ind Then
            pbl.LSTWords.SelectedIndex = ind
            pbl.RefreshDRV()
        End If
        If pbl.SHLSTBOX = True Then
            pbl.LSTWords.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Under Windows authentication, returns the text after the backslash, so "DOMAIN\USER" gives
    ''' "USER". Otherwise the name is returned as it is.
    ''' </summary>
    Public Function GetUserName() As String
        If TypeOf My.User.CurrentPrincipal Is WindowsPrincipal Then

            ' The application is using Windows authentication.
            ' The name format is DOMAIN\USERNAME.
            Dim parts As String() = Split(My.User.Name, "\", -1, CompareMethod.Text)
            Dim username As String = parts(1)
            Return username

        Else

            ' The application is using custom authentication.
            Return My.User.Name

        End If
    End Function
    ''' <summary>
    ''' Builds cnt characters from the cryptographic generator. nextRnd maps four random bytes into
    ''' [0, 1), so 26 * r + 1 truncates to 1–26. Adding 64 gives "A"–"Z", adding 96 gives "a"–"z",
    ''' and 1–10 plus 47 gives "0"–"9". Each character first picks one of the three groups with
    ''' equal chance.
    ''' </summary>
    Public Function GenRand(Optional ByVal cnt As Integer = 20) As String
        Dim rnd_char As Integer
        Dim rnd_string As String = ""
        Dim rng As New System.Security.Cryptography.RNGCryptoServiceProvider
        Dim buf(3) As Byte
        Dim nextRnd As Func(Of Double) = Function()
                                             rng.GetBytes(buf)
                                             Return BitConverter.ToUInt32(buf, 0) / 4294967296.0
                                         End Function
        For i As Integer = 1 To cnt
            Select Case Int(3 * nextRnd() + 1)
                Case 1                               ' A --> Z
                    rnd_char = Int(26 * nextRnd() + 1) + 64
                Case 2                               ' a --> z
                    rnd_char = Int(26 * nextRnd() + 1) + 96
                Case 3                               ' 0 --> 9
                    rnd_char = Int(10 * nextRnd() + 1) + 47
            End Select
            rnd_string = rnd_string & Chr(rnd_char)
        Next
        Return rnd_string
    End Function
    ''' <summary>
    ''' Runs SQL into table "1", deletes any existing file, then writes a header row and every cell
    ''' through Excel automation. The label and progress bar update after each row. Setting
    ''' G_ExportCancel leaves with False, and the Finally block still closes the workbook and quits
    ''' Excel without saving.
    ''' </summary>
    Public Function Export2Excel(ByVal SQL As String, ByVal m_FileName As String, ByVal lbl As Label, ByVal PB As ProgressBar) As Boolean
        Dim DS As New DataSet
        If IsNothing(SQL) Then
            MsgBox("You can not export thsi Report through this export option" & vbCr & "Use Report Viewer Export Button")
            Return False
        End If
        Try
            If File.Exists(m_FileName) Then File.Delete(m_FileName)
            ExecuteSQLDs(DS, SQL, "1")
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
        Dim m_xlApp As Microsoft.Office.Interop.Excel.Application
        Dim m_xlbk As Microsoft.Office.Interop.Excel.Workbook
        Dim m_Wks As Microsoft.Office.Interop.Excel.Worksheet
        Dim I, Cnt As Integer
        PB.Maximum = DS.Tables("1").Rows.Count
        PB.Minimum = 0
        PB.Value = 0
        Try
            m_xlApp = New Microsoft.Office.Interop.Excel.Application()
            m_xlbk = m_xlApp.Workbooks.Add()
            m_Wks = m_xlbk.Worksheets.Add
            Dim ColumnNum As Integer = 1
            Dim ExCoumn_Num As Integer = 0
            Dim first, second As String
            first = ""
            second = ""
            For Each dtc As System.Data.DataColumn In DS.Tables("1").Columns
                ' Column letters come from a running counter. The first 26 columns get A–Z, and
                ' after Z the prefix "A" gives AA–AZ for the next 26.
                Dim rnge As String = first & second & Chr(64 + (ColumnNum))
                Dim rngecells As String = rnge & I + (1).ToString
                Dim m_rngecellval = dtc.ColumnName
                m_Wks.Range(rngecells).Value = m_rngecellval
                If (ColumnNum = 26) Then
                    ExCoumn_Num = ExCoumn_Num + 1
                    ColumnNum = 1
                    If ExCoumn_Num = 1 Then
                        first = Chr(64 + (ColumnNum))
                    Else
                        second = Chr(64 + (ColumnNum))
                    End If
                Else
                    ColumnNum = ColumnNum + 1
                End If
            Next
            For I = 0 To DS.Tables("1").Rows.Count - 1
                ColumnNum = 1
                ExCoumn_Num = 0
                first = ""
                second = ""
                For Cnt = 0 To DS.Tables("1").Columns.Count - 1
                    Dim rnge As String = first & second & Chr(64 + (ColumnNum))
                    Dim rngecells As String = rnge & I + (2).ToString
                    Dim m_rngecellval = DS.Tables("1").Rows(I).Item(Cnt)
                    m_Wks.Range(rngecells).Value = m_rngecellval
                    If (ColumnNum = 26) Then
                        ExCoumn_Num = ExCoumn_Num + 1
                        ColumnNum = 1
                        If ExCoumn_Num = 1 Then
                            first = Chr(64 + (ColumnNum))
                        Else
                            second = Chr(64 + (ColumnNum))
                        End If
                    Else
                        ColumnNum = ColumnNum + 1
                    End If
                    If G_ExportCancel Then Exit Function
                Next
                lbl.Text = "Records Processed : " & I + 1 & "/" & DS.Tables("1").Rows.Count
                PB.Value = I
                Application.DoEvents()
            Next
            m_Wks.SaveAs(m_FileName)
        Catch
        Finally
            Try
                m_xlbk.Close()
                m_xlApp.Quit()
                m_xlApp = Nothing
                m_xlbk = Nothing
                m_Wks = Nothing
            Catch ex As Exception
            End Try
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Last cnt characters: ("12345", 2) gives "45". Strings no longer than cnt come back whole.
    ''' </summary>
    Public Function GetRight(ByVal str1 As String, ByVal cnt As Integer) As String
        If str1.Length() > cnt Then
            Return str1.Substring((str1.Length() - cnt), cnt)
        Else
            Return str1
        End If
    End Function
    ''' <summary>
    ''' Saves the grid state under id as "vis,rw,rwf,cs,iss,cso,FR". These are: whether a current
    ''' row exists, its index, the first shown row, the sort column, whether the grid is sorted, the
    ''' direction (0 for ascending) and the horizontal offset. For example "1,12,5,2,1,0,0". Any
    ''' earlier entry for the id is replaced.
    ''' </summary>
    Public Sub SETDGVPOS(ByVal DGV1 As DataGridView, ByVal id As String)
        Dim FR As Integer = DGV1.HorizontalScrollingOffset
        Dim iss As Integer
        Dim cs, cso As Integer
        If IsNothing(DGV1.SortedColumn) Then
            iss = 0
            cs = 0
            cso = 0
        Else
            iss = 1
            cs = DGV1.SortedColumn.Index
            If DGV1.SortOrder = SortOrder.Ascending Then cso = 0 Else cso = 1
        End If
        Dim vis As Integer = 0
        Dim rw, rwf As Integer
        If IsNothing(DGV1.CurrentRow) = False Then
            vis = 1
            rw = DGV1.CurrentRow.Index
            rwf = DGV1.FirstDisplayedScrollingRowIndex
        End If
        If DGVDICT.Contains(id) Then DGVDICT.Remove(id)
        DGVDICT.Add(id, vis & "," & rw & "," & rwf & "," & cs & "," & iss & "," & cso & "," & FR)
    End Sub
    ''' <summary>
    ''' Restores what SETDGVPOS saved for id. The sort is reapplied first so the saved row indexes
    ''' refer to the same order. Row positions are restored only when they still exist after a
    ''' reload, the current cell goes to the first visible column, and the entry is then removed so
    ''' each save is restored once.
    ''' </summary>
    Sub GetDGVPOS(ByVal DGV1 As DataGridView, ByVal id As String)
        Dim ss() = DGVDICT(id).Split(",")
        Dim vis, iss, cs, cso, rw, rwf, FR As Integer
        vis = ss(0)
        rw = ss(1)
        rwf = ss(2)
        cs = ss(3)
        iss = ss(4)
        cso = ss(5)
        FR = ss(6)
        If iss = 1 Then
            DGV1.Columns(cs).SortMode = DataGridViewColumnSortMode.Automatic
            DGV1.Sort(DGV1.Columns(cs), IIf(cso = 0, ComponentModel.ListSortDirection.Ascending, ComponentModel.ListSortDirection.Descending))
        End If
        If vis = 1 Then
            If rwf < DGV1.Rows.Count Then
                DGV1.FirstDisplayedScrollingRowIndex = rwf
                If rw < DGV1.Rows.Count Then
                    DGV1.CurrentCell = DGV1(DGV1.Columns.Cast(Of DataGridViewColumn).First(Function(C) C.Visible).Index, rw)
                End If
                DGV1.HorizontalScrollingOffset = FR
            End If
        End If
        DGVDICT.Remove(id)
    End Sub
    ''' <summary>
    ''' Writes the header texts, then one line per row, skipping the new-row placeholder. Values are
    ''' joined with plain commas and are not quoted. FileClose with no arguments closes every file
    ''' opened through FileOpen.
    ''' </summary>
    Sub Export2CSV(ByVal DGV As DataGridView, ByVal FilePath As String)
        Dim delimiter As String = ","
        Dim sb As New StringBuilder
        For currentRowIndex As Integer = 0 To DGV.Rows.Count - 1
            Dim fields(DGV.Columns.Count - 1) As String
            If currentRowIndex.Equals(0) Then
                For currentCellIndex As Integer = 0 To DGV.Columns.Count - 1
                    fields(currentCellIndex) = DGV.Columns(currentCellIndex).HeaderText
                Next
                sb.AppendLine(String.Join(delimiter, fields))
            End If
            For currentCellIndex As Integer = 0 To DGV.Columns.Count - 1
                If Not DGV.Rows(currentRowIndex).IsNewRow Then fields(currentCellIndex) = DGV(currentCellIndex, currentRowIndex).Value.ToString
            Next
            If Not DGV.Rows(currentRowIndex).IsNewRow Then sb.AppendLine(String.Join(delimiter, fields))
        Next
        System.IO.File.WriteAllText(FilePath, sb.ToString)
        FileClose()
    End Sub
    ''' <summary>
    ''' True when any single character is numeric. "ab3" gives True, and "" exits at once with
    ''' False.
    ''' </summary>
    Public Function HAVEnumeric(ByVal T1) As Boolean
        HAVEnumeric = False
        If Len(T1) = 0 Then Exit Function
        For H As Integer = 1 To Len(T1)
            If IsNumeric(Mid(T1, H, 1)) Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' True when any character, upper-cased, falls between A and Z, so "12b" gives True and "123"
    ''' gives False.
    ''' </summary>
    Public Function HAVEchar(ByVal T1) As Boolean
        HAVEchar = False
        Dim ff As String
        If Len(T1) = 0 Then Exit Function
        Dim g As Int16 = Len(T1)
        For I As Int16 = 1 To g
            ff = Asc(UCase(Mid(T1, I, 1)))
            If Asc(UCase(Mid(T1, I, 1))) >= Asc("A") AndAlso Asc(UCase(Mid(T1, I, 1))) <= Asc("Z") Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Keeps the three most recent entries joined by "bbbbb", dropping the oldest.
    ''' "p1bbbbbp2bbbbbp3" with "p4" becomes "p2bbbbbp3bbbbbp4". When the newest entry already
    ''' equals MPW, the string is returned unchanged. Fewer than three parts starts again as
    ''' "_bbbbb_bbbbb" followed by MPW, with "_" standing in for the empty slots.
    ''' </summary>
    Function PWFIFO(ByVal MSTR, ByVal MPW) As String
        Dim S1() As String
        S1 = Split(MSTR, "bbbbb")
        If UBound(S1) < 2 Then
            PWFIFO = "_bbbbb_bbbbb" & MPW
        ElseIf S1(2) <> MPW Then
            S1(0) = S1(1) : S1(1) = S1(2) : S1(2) = MPW
            PWFIFO = S1(0) & "bbbbb" & S1(1) & "bbbbb" & S1(2)
        Else
            PWFIFO = MSTR
        End If

    End Function
    ''' <summary>
    ''' Arrays of fewer than two bytes, such as the one-byte array Image2Byte writes for Nothing,
    ''' give Nothing. The MemoryStream is left open because an Image created with FromStream needs
    ''' its stream for as long as the image is used.
    ''' </summary>
    Public Sub Byte2Image(ByRef NewImage As Image, ByVal ByteArr() As Byte)
        Try
            If ByteArr.GetUpperBound(0) > 0 Then
                Dim strmImage As New IO.MemoryStream(ByteArr)
                NewImage = Image.FromStream(strmImage)
            Else
                NewImage = Nothing
            End If
        Catch ex As Exception
            NewImage = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Always starts with a one-byte array, so a Nothing image stores as a single byte that
    ''' Byte2Image reads back as Nothing. Images are written as JPEG, so transparency and exact
    ''' pixels are not kept.
    ''' </summary>
    Public Sub Image2Byte(ByVal NewImage As Image, ByRef ByteArr() As Byte)
        Try
            ReDim ByteArr(0)
            If Not NewImage Is Nothing Then
                Dim strmImage As New IO.MemoryStream
                NewImage.Save(strmImage, ImageFormat.Jpeg)
                ReDim ByteArr(strmImage.Length - 1)
                strmImage.Position = 0
                strmImage.Read(ByteArr, 0, strmImage.Length)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Fill opens and closes the connection by itself. Row 1 gets the column names, and each value
    ''' below is written as its ToString text, so numbers and dates arrive as text. After the
    ''' message, Excel is quit and GC.Collect runs to release the COM references so the Excel
    ''' process can end.
    ''' </summary>
    Public Function fncExcelExport(ByVal strSql As String, ByVal strExcelFile As String) As Boolean
        Dim rowCount, colCount As Integer
        Dim objDataSet As New DataSet()
        Dim objSqlDataAdapter As New SqlClient.SqlDataAdapter()
        Dim objExcelApp As New Microsoft.Office.Interop.Excel.Application
        Dim cnt As Int32
        Dim objSqlConn As New SqlClient.SqlConnection()
        objSqlConn = New SqlClient.SqlConnection(CnString)
        objSqlDataAdapter = New SqlClient.SqlDataAdapter(strSql, objSqlConn)
        objSqlDataAdapter.Fill(objDataSet)
        With objExcelApp
            .SheetsInNewWorkbook = 1
            .Workbooks.Add()
            .Worksheets(1).Select()
            For colCount = 0 To objDataSet.Tables(0).Columns.Count - 1
                .Cells(1, colCount + 1).Value = objDataSet.Tables(0).Columns(colCount).ColumnName.ToString()
            Next
            For rowCount = 0 To objDataSet.Tables(0).Rows.Count - 1
                For cnt = 0 To objDataSet.Tables(0).Columns.Count - 1
                    .Cells(rowCount + 2, cnt + 1).Value = objDataSet.Tables(0).Rows(rowCount).ItemArray(cnt).ToString()
                Next cnt
            Next rowCount
            .ActiveWorkbook.SaveAs(strExcelFile)
            .ActiveWorkbook.Close
        End With
        MessageBox.Show("File exported sucessfully.", "Exporting done", MessageBoxButtons.OK, MessageBoxIcon.Information)
        objExcelApp.Quit()
        objExcelApp = Nothing
        GC.Collect()
        Return True
    End Function
    ''' <summary>
    ''' Owner-draw handler for tab headers, and runs only when the TabControl's DrawMode is an
    ''' owner-draw mode. The selected tab is filled with its page's BackColor and lettered in its
    ''' ForeColor, and the others are drawn black on WhiteSmoke. The fill is inset 4 pixels and
    ''' narrowed by 10, and the text is centred 2 pixels lower.
    ''' </summary>
    Public Sub TabHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs, ByVal TabControl1 As TabControl)
        Dim g As Graphics = e.Graphics
        Dim tp As TabPage = TabControl1.TabPages(e.Index)
        Dim br As Brush

        Dim sf As StringFormat = New StringFormat()
        Dim r As RectangleF = New RectangleF(e.Bounds.X, e.Bounds.Y + 2, e.Bounds.Width, e.Bounds.Height - 2)
        Dim rec As Rectangle = e.Bounds
        sf.Alignment = StringAlignment.Center
        rec.Location = New Point(rec.X + 4, rec.Y)
        rec.Size = New Size(rec.Width - 10, rec.Height)
        Dim s As String = tp.Text
        If TabControl1.SelectedIndex = e.Index Then
            br = New SolidBrush(tp.BackColor)
            g.FillRectangle(br, rec)
            br.Dispose()
            br = New SolidBrush(tp.ForeColor)
            g.DrawString(s, TabControl1.Font, br, r, sf)
            br.Dispose()
        Else
            br = New SolidBrush(Color.WhiteSmoke)
            g.FillRectangle(br, rec)
            br.Dispose()
            br = New SolidBrush(Color.Black)
            g.DrawString(s, TabControl1.Font, br, r, sf)
            br.Dispose()
        End If
        sf.Dispose()

    End Sub
    ''' <summary>
    ''' Keeps ASCII letters and digits only, so "A-1 b" gives "A1b".
    ''' </summary>
    Public Function ToAlphaNumericOnly(ByVal input As String) As String
        Dim reg As Regex = New Regex("[^a-zA-Z0-9]")
        Return reg.Replace(input, "")
    End Function
    Public Function ToAlphaOnly(ByVal input As String) As String
        Dim reg As Regex = New Regex("[^a-zA-Z]")
        Return reg.Replace(input, "")
    End Function
    Public Function ToNumericOnly(ByVal input As String) As String
        Dim Reg As Regex = New Regex("[^0-9]")
        Return Reg.Replace(input, "")
    End Function
    ''' <summary>
    ''' Reads the link time stamp of a PE file. Offset 60 holds the position of the "PE" signature.
    ''' The time stamp follows the signature, the 16-bit machine field and the 16-bit section count.
    ''' It counts seconds since 1970 in UTC and is shifted to local time by the current time zone's
    ''' offset.
    ''' </summary>
    Public Function GetPEDate(ByVal filename As String) As DateTime

        Dim i As UInt32

        Using s As Stream = New FileStream(filename, FileMode.Open, FileAccess.Read)
            Using reader As New BinaryReader(s)
                s.Position = 60
                Dim offset As UInt32 = reader.ReadUInt32()
                s.Position = offset
                Dim signature As UInt32 = reader.ReadUInt32()
                Dim word As UInt16 = reader.ReadUInt16()
                word = reader.ReadUInt16()
                i = reader.ReadUInt32()
            End Using
        End Using

        Dim dt As DateTime = New DateTime(1970, 1, 1, 0, 0, 0)
        dt = dt.AddSeconds(i)
        dt = dt.AddHours(TimeZone.CurrentTimeZone.GetUtcOffset(dt).Hours)
        Return dt
    End Function
End Module
