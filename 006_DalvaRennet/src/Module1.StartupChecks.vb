' Runs the startup checks that decide whether this computer may keep running, mixing reader
' queries on one SQL connection with helper calls such as GetDR and ExecuteSQL. It reads the
' license file and checks its company text against company 1 in the database. It then enforces
' limits on registered systems and concurrent users through the systems and comuser tables, loads
' company logos and registers the session. Menus on HMSMain are shown or hidden from bytes at
' fixed license offsets, and the financial accounting setting must agree with its flag. Several
' checks remove this host's comuser row before exiting, and the method ends by reporting backup
' problems and optionally sending an info SMS.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Management
Imports System.Net.Mail
Imports CrystalDecisions
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Printing
Imports System.Management.ManagementObjectSearcher
Imports System.IO
Imports BillingUtility
Imports PowerPrintKM
Imports System.Security.Cryptography
Imports System.Data.DataTableExtensions
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Data.OleDb

Partial Public Module Module1
    Public Sub Main2()
        ' Without a company, nothing is checked and the connection below is never opened.
        If CompanyExists = False Then
            Exit Sub
        End If
        ' cn and cm serve the reader queries in this method and are closed near its end.
        Dim cn As New SqlConnection(CnString)
        Dim cm As New SqlCommand
        cn.Open()
        cm.Connection = cn
        Dim rs As SqlDataReader
        Dim musr, upd, spno As Object
        Dim outlet As Integer
        Dim spbranch As String
        Dim dr, dr1 As DataRow
        Dim strb1 As String
        Try
            cm.CommandText = "select * from glflag where code=29"
            rs = cm.ExecuteReader
            If rs.Read Then
                ' Option Compare Text already makes InStr ignore case; a GL flag 29 name without
                ' BANK only gives a warning, and startup goes on.
                If InStr(UCase(rs!name), "BANK") = 0 Then
                    MsgBox("Your GL Flag coding is incorrect" & Chr(13) & "Interchage 'Bank Accounts' with '" & rs!name & "'" & Chr(13) & "Or Contact JalleLin Software (India) +91-0000000000")
                End If
            End If
            rs.Close()
            ' arraycalc slots 0 to 4 are reset to zeros and empty strings before the checks run.
            arraycalc(0) = 0
            arraycalc(1) = ""
            arraycalc(2) = ""
            arraycalc(3) = 0
            arraycalc(4) = 0

            ' An empty LicensePath makes the license file be looked for in the program's own
            ' folder.
            tt_outlet = 1 : LicenseFilePath = IIf(LicensePath = "", System.Windows.Forms.Application.StartupPath, LicensePath) + "\license.doc"
            If Not File.Exists(LicenseFilePath) Then
                ' End stops the process at once, whereas Application.Exit, used further down,
                ' returns and lets the statements after it run.
                MsgBox("License File not Found in the given path" & LicenseFilePath) : End
            End If
            Dim fp As New FileStream(LicenseFilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
            Dim br As New BinaryReader(fp)
            Dim buff As String = ""
            ' The loop reads indexes 0 to 2000, so a license file shorter than 2002 bytes throws
            ' here, and the outer Catch ends the program.
            Dim buff1 As Array = br.ReadBytes(FileLen(LicenseFilePath) - 1)
            Dim icnt As Integer
            For icnt = 0 To 2000
                buff = buff & Chr(buff1(icnt))
            Next

            br.Close()
            fp.Close()
            Dim p_comp As String, p_pw0 As Object, p_pw1 As Object, p_pw2 As Object, p_pw3 As Object
            ' Characters 400 to 459 of the license are passed through COLLECT2 and later compared
            ' with company 1's name.
            p_comp = buff.Substring(400, 60)


            p_comp = COLLECT2(p_comp, 0)
            Try
                p_pw0 = Chr(Asc(Chr(buff1(50))) - 150)
                p_pw1 = Chr(Asc(Chr(buff1(51))) - 151)
                p_pw2 = Chr(Asc(Chr(buff1(52))) - 152)
                p_pw3 = Chr(Asc(Chr(buff1(53))) - 153)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            dr = GetDR("select * from company", 0, 1000000)
            ChkSpTbPh(0)
            Try
                dr1 = GetDR("select count(*) cnt from systems", 0, 1000000)
                ' When the systems table holds more rows than G_Allowed, this host's comuser row
                ' is removed before the process ends, so it is not left counted as a user.
                If GiveNull(dr1!cnt, 0, 0) > G_Allowed Then
                    MsgBox("Exceeding Allowed Computers (Total Count " & G_Allowed & ") ")
                    ExecuteSQL("delete from comuser where [host_id]=host_id()", 0, 999999999, "org")
                    End
                End If
            Catch ex As Exception
                MsgBox("Main2:1 : " & ex.Message)
                End
            End Try

            ' gencrypt is set to 1 before each systems cname is rewritten in encoded form, so the
            ' rewrite runs on one start only. Names are trimmed and lowercased first so they line
            ' up with the encoded lowercase name that is later sent to checksystems.
            If RSSETTING("gencrypt") = 0 Then
                Try
                    ExecuteSQL("update setting set gencrypt=1", 0, 999999999, "org")
                    RSSETTING = GetDR("select * from setting", 0, 1000000)
                    Dim dds1 As New DataSet
                    ExecuteSQLDs(dds1, "select * from systems", "1", 10000000, 0, "org")
                    If dds1.Tables("1").Rows.Count > 0 Then
                        For i1 As Integer = 0 To dds1.Tables("1").Rows.Count - 1
                            ExecuteSQL("update systems set cname='" & Replace(PWO.DUMP(CStr(PWO.PWFORTR(dds1.Tables("1").Rows(i1)("cname").ToString.Trim.ToLower, "jallelin"))), "'", "''") & "' where ctrlno=" & dds1.Tables("1").Rows(i1)("ctrlno"), 0, 999999999, "org")
                        Next
                    End If

                Catch ex As Exception
                    ' On failure, this host's session row is removed before exiting, as the later
                    ' checks also do.
                    ExecuteSQL("delete from comuser where [host_id]=host_id()", 0, 999999999, "org")
                    MsgBox("Main2:2 : " & ex.Message)
                    Application.Exit()
                End Try
            End If


            outlet = 0
            If Not rs.IsClosed Then rs.Close()
            cm.CommandText = "select * from company where company=1"
            rs = cm.ExecuteReader
            If rs.Read Then
                outlet = 1
                ' Both sides are trimmed and uppercased, so case and padding do not matter.
                ' Without a company 1 row, outlet stays 0 and no name check is made.
                If rs!name.ToString.Trim.ToUpper <> p_comp.ToUpper.Trim Then
                    ExecuteSQL("delete from comuser where [host_id]=host_id()", 0, 999999999, "org")
                    MsgBox("Hotel Name Invalid-Database" & rs!name.ToString.Trim.ToUpper & " License : " & p_comp.ToUpper.Trim)
                    Application.Exit()
                End If
            End If
            rs.Close()

            GetAllowed()
            ' Rows for this computer name that belong to other connections (a different host_id)
            ' are cleared, so earlier sessions of this computer are not counted.
            ExecuteSQL("delete from comuser where inet=0 and computer = '" & Replace(ThisComputerName, "'", "''") & "' and [host_id]<>host_id()", 0, 999999999, "org")
            Try
                Dim ds As New DataSet
                ExecuteSQLDs(ds, "SELECT * FROM SYSTEMS", "systems", 10000000, 0, "org")
                Dim systems As String = ""
                ' Each cname is decoded back to a plain name and quoted, with its quotes doubled,
                ' giving a list such as 'pc1','pc2'.
                For I As Integer = 0 To ds.Tables("systems").Rows.Count - 1
                    If systems <> "" Then systems = systems & ","
                    systems = systems & "'" & Replace(PWO.FINDPW("jallelin", PWO.UNDUMP(ds.Tables("systems").Rows(I)("cname").ToString.Trim)), "'", "''") & "'"
                Next
                ' The list is tested for emptiness because an empty NOT IN () is a SQL syntax
                ' error; comuser rows for computers not registered in systems are then deleted.
                If systems <> "" Then ExecuteSQL("delete from comuser where computer not in (" & systems & ")", 0, 999999999, "org")
                ' checksystems receives this computer's encoded lowercase name and
                ' G_AllowedatServer. A cnt of 2 means the limit is exceeded and 1 means a blank
                ' name; other values let startup continue.
                dr1 = GetDR("exec checksystems '" & Replace(PWO.DUMP(CStr(PWO.PWFORTR(ThisComputerName.ToLower, "jallelin"))), "'", "''") & "'," & G_AllowedatServer, 0, 1000000)
                If IsNothing(dr1) Then
                    ExecuteSQL("delete from comuser where [host_id]=host_id()", 0, 999999999, "org")
                    MsgBox("Error in System Name Retrieval")
                    Application.Exit()
                End If
                If dr1!cnt = 2 Then
                    ExecuteSQL("delete from comuser where [host_id]=host_id()", 0, 999999999, "org")
                    MsgBox("Exceeds no.of Allowed systems ")
                    Application.Exit()
                End If
                If dr1!cnt = 1 Then
                    ExecuteSQL("delete from comuser where [host_id]=host_id()", 0, 999999999, "org")
                    MsgBox("Error in System Name Retrieval .. blank computer name")
                    Application.Exit()
                End If
            Catch ex As Exception
                ExecuteSQL("delete from comuser where [host_id]=host_id()", 0, 999999999, "org")
                MsgBox(ex.Message)
                Application.Exit()
            End Try
            ' Account 50's description becomes the uppercased g_advance setting followed by
            ' AGAINST ROOM BILLS, in both chart and GLPRIMLD, with quotes doubled.
            ExecuteSQL("update chart set cgp_desc= '" & Replace(RSSETTING("g_advance").ToString.ToUpper(), "'", "''") & " AGAINST ROOM BILLS' where cgp_actno = 50", 0, 999999999, "org")
            ExecuteSQL("update GLPRIMLD set cgp_desc= '" & Replace(RSSETTING("g_advance").ToString.ToUpper(), "'", "''") & " AGAINST ROOM BILLS' where cgp_actno = 50", 0, 999999999, "org")
            If outlet = 1 Then
                If dr1!cnt = 1 Then
                    MsgBox("You are exceeding the number of computer allowed..This systems is not included in the Allowed Computers10")
                    ExecuteSQL("delete from comuser where [host_id]=host_id()", 0, 999999999, "org")
                    Application.Exit()
                End If
            End If
            ' This computer's own inet=0 rows are removed so that the user count below leaves this
            ' computer out.
            cm.CommandText = "declare @cnt numeric if exists(select * from comuser where computer='" & Replace(ThisComputerName, "'", "''") & "') " & _
               "delete from comuser where computer='" & Replace(ThisComputerName, "'", "''") & "' and inet=0"
            cm.ExecuteNonQuery()
            cm.CommandText = "delete from comuser where abs(datediff(hh,chktime,getdate())) > 6 and inet=0"
            cm.CommandText = "select count(*) cnt from comuser where inet=0"
            rs = cm.ExecuteReader
            If rs.Read Then
                ' musr is the number of inet=0 rows left; a value above G_Allowed refuses the
                ' start.
                musr = GiveNull(rs.Item("cnt"), 1, 0)
                rs.Close()
                If musr > G_Allowed Then
                    cm.CommandText = "delete from comuser where inet=0 and computer='" & Replace(ThisComputerName, "'", "''") & "' and host_id=Host_id()"
                    MsgBox("No of users exceeds the admitted level" & vbCr & "Sorry! Try some other Time11", MsgBoxStyle.Information)
                    Application.Exit()
                End If
            End If
            ' Each companylogo row fills LogoPic and FootPic at the index given by its company
            ' number. A bad logo skips that row's footer as well, a bad footer keeps the logo
            ' already loaded, and neither error is shown.
            Using cnlogo As New SqlClient.SqlConnection(CnString)

                cnlogo.Open()
                Dim cmlogo As New SqlClient.SqlCommand
                cmlogo.Connection = cnlogo
                cmlogo.CommandText = "select * from companylogo order by company"
                Dim rslogo As SqlClient.SqlDataReader
                Dim bArr() As Byte
                rslogo = cmlogo.ExecuteReader()
                Dim msg As String = ""
                Do While rslogo.Read()
                    Try
                        msg = "Logo Picture Error"
                        bArr = rslogo.Item("logodata")  ' Read the byte array from the db. 
                        ' Save the byte array to a stream object
                        Dim stLogoPict As New MemoryStream(bArr)
                        LogoPic(rslogo!Company) = Image.FromStream(stLogoPict)
                        bArr = rslogo.Item("footerdata")  ' Read the byte array from the db. 
                        msg = "Footer Picture Error"

                        Dim stFootPict As New MemoryStream(bArr)
                        FootPic(rslogo!Company) = Image.FromStream(stFootPict)

                        ' The streams stay open: an image read from a stream needs it for the image's life.

                    Catch ex As Exception

                    End Try
                Loop
            End Using

            Try
                ' Passes the current user name, G_Version, user number and computer name to
                ' spupdusr; a failure only shows a message.
                ExecuteSQL("exec spupdusr '" & Replace(User.Name, "'", "''") & "','" & G_Version & "',0," & User.Number & ",0,'','" & Replace(ThisComputerName, "'", "''") & "'", 0, 999999999, "org")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Each module flag joins three bytes taken from fixed license offsets into a string
            ' and compares it with a fixed three-character string; a match makes that module's
            ' menu entries visible.
            upd = Chr(Asc(Chr(buff1(64))))
            spno = Chr(Asc(Chr(buff1(111))))
            spbranch = Chr(Asc(Chr(buff1(122))))
            P_TD = upd + spno + spbranch = Chr(165) & Chr(175) + Chr(185)
            HMSMain.MnTD.Visible = P_TD
            HMSMain.ToolStripButton11.Visible = P_TD
            HMSMain.ToolStripButton13.Visible = P_TD
            HMSMain.ToolStripButton15.Visible = P_TD

            upd = Chr(Asc(Chr(buff1(121))))
            spno = Chr(Asc(Chr(buff1(112))))
            spbranch = Chr(Asc(Chr(buff1(77))))
            P_ST = upd + spno + spbranch = Chr(163) & Chr(173) + Chr(183)

            HMSMain.MnStores.Visible = P_ST
            upd = Chr(Asc(Chr(buff1(36))))
            spno = Chr(Asc(Chr(buff1(65))))
            spbranch = Chr(Asc(Chr(buff1(113))))
            P_BQ = upd + spno + spbranch = Chr(164) & Chr(174) + Chr(184)

            HMSMain.MnBanquet.Visible = P_BQ
            upd = Chr(Asc(Chr(buff1(114))))
            spno = Chr(Asc(Chr(buff1(200))))
            spbranch = Chr(Asc(Chr(buff1(66))))
            P_EP = upd + spno + spbranch = Chr(162) & Chr(172) + Chr(182)

            HMSMain.MnEPBX.Visible = P_EP
            HMSMain.MnTD.Visible = P_TD
            upd = Chr(Asc(Chr(buff1(115))))
            spno = Chr(Asc(Chr(buff1(201))))
            spbranch = Chr(Asc(Chr(buff1(67))))
            P_FA = upd + spno + spbranch = Chr(WM_NCLBUTTONDOWN) & Chr(171) + Chr(181)

            HMSMain.MnFA.Visible = P_FA
            ' The portfolio menu is shown only when the financial accounting flag is off.
            HMSMain.TSMPortFolio.Visible = Not P_FA
            ' G_FinAccount 1 needs the license flag on and 0 needs it off; any mismatch exits.
            If (G_FinAccount = 1 And P_FA = False) Or (G_FinAccount = 0 And P_FA = True) Then
                MsgBox("Inconsistant Setting for Financial Accounting")
                Application.Exit()
            End If
            cm.CommandText = "if exists(select * from company) select cnt=1 else select cnt=0"
            rs = cm.ExecuteReader
            ChkSpTbPh(0)
            rs.Close()
            Dim spctr As Integer = 0
            Try

                strb1 = ""
                Dim strb2 As String = ""

                ' Only the first row of the backup status table is read. Each column holding N
                ' adds a numbered line naming that database or the indexing step.
                cm.CommandText = "select top 1 * from jallelin"
                rs = cm.ExecuteReader
                If rs.Read Then
                    If rs!status = "N" Then
                        spctr = spctr + 1
                        strb1 = strb1 & spctr & ". " & DataBaseName.ToUpper & vbCr
                    End If
                    If rs!IMAGES = "N" Then
                        spctr = spctr + 1
                        strb1 = strb1 & spctr & ". " & ImageDataBase.ToUpper & vbCr
                    End If
                    If rs!STOREIMAGES = "N" Then
                        spctr = spctr + 1
                        strb1 = strb1 & spctr & ". " & StoreImageDataBase.ToUpper & vbCr
                    End If
                    If rs!icheck = "N" Then
                        spctr = spctr + 1
                        strb1 = strb1 & spctr & ". INDEXING Failure"
                    End If
                    If strb1 <> "" Then strb1 = "Backup process failed for the following DATABASES...Please inform JalleLin" & vbCr & vbCr & strb1 & vbCr
                    ' Numbering restarts at 1 for the second list. It names each database whose
                    ' last backup date is more than one day old, and the index check if it is more
                    ' than five days old; for example, a txndt three days back gives DateDiff 3
                    ' and is listed.
                    spctr = 0
                    If DateDiff(DateInterval.Day, rs!txndt, Now) > 1 Then
                        spctr = spctr + 1
                        strb2 = strb2 & spctr & "." & DataBaseName.ToUpper & vbCr
                    End If
                    If DateDiff(DateInterval.Day, rs!imageStxndt, Now) > 1 Then
                        spctr = spctr + 1
                        strb2 = strb2 & spctr & "." & ImageDataBase.ToUpper & vbCr
                    End If
                    If DateDiff(DateInterval.Day, rs!storeimagestxndt, Now) > 1 Then
                        spctr = spctr + 1
                        strb2 = strb2 & spctr & "." & StoreImageDataBase.ToUpper & vbCr
                    End If
                    If DateDiff(DateInterval.Day, rs!ichecktxndt, Now) > 5 Then
                        spctr = spctr + 1
                        strb2 = strb2 & spctr & ". INDEXing Failure for several days " & vbCr
                    End If
                    If strb2 <> "" Then strb1 = strb1 & "Last several days the Backup process not done for the following databases...Inform Jallelin" & vbCr & vbCr & strb2
                    ' The combined message appears only when at least one line was added.
                    If strb1 <> "" Then MsgBox(strb1, MsgBoxStyle.Critical, "CAUTION :: BACKUP FAILURE")
                End If
            Catch ex As Exception
                ' Text gathered before the error is still shown along with the exception message.
                MsgBox("BACKUP FAILURE : " & strb1 & vbCr & ex.Message)
            End Try
            cm.Dispose()
            cn.Close()
            cn.Dispose()
            ' DoInfoSMS runs only when P_SMS is Y and the g_inbuiltsms setting is 1, after the
            ' main connection has been closed.
            If P_SMS = "Y" And RSSETTING("g_inbuiltsms") = 1 Then
                DoInfoSMS()
            End If
        Catch ex As Exception
            ' Any error not caught by an inner handler is shown and then ends the program.
            MsgBox("Main2 Error:" & ex.Message) : End
        End Try
    End Sub
End Module
