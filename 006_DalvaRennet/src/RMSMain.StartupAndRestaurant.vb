' Main MDI window of the application. It handles start-up, shutdown, idle and heartbeat polling,
' and sends restaurant, report, accounting and store menu clicks to child forms. Most menu
' handlers call PWCheck with a permission number and open their form through LoadForm only when it
' returns True; some also require CheckWaiter or an outlet permission row. Timer1_Tick drives the
' background work: it measures idle time, can force an exit or a logout, tracks SMS counters,
' refreshes this computer's comuser row and starts tablet printing. G_Exit links the timer to
' FormClosing. Option Compare Text makes this file's string comparisons case-insensitive.
Option Compare Text

Imports System.Windows.Forms

Imports System.Collections.Generic
Imports System.Runtime.ExceptionServices
Imports System.Threading

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Microsoft.Win32
Imports Newtonsoft.Json
Imports Newtonsoft
Imports DalvaRen.net.ModuleJALLELIN

Partial Public Class RMSMain
    Inherits System.Windows.Forms.Form

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Close goes through RMSmaIN_FormClosing, so the exit confirmation still applies here.
        Call Me.Close()
    End Sub


    ''' <summary>
    ''' MdiChildren returns an array snapshot, so closing forms inside the loop does not disturb the
    ''' enumeration. A child that cancels its own FormClosing stays open.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As Form

        For Each frm In Me.MdiChildren
            frm.Close()
        Next
    End Sub
    Private Sub ChannelMaintanenceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChannelMaintanenceToolStripMenuItem.Click
        ' Only user number 1 gets past this check. Every other user, including 0 when nobody is
        ' logged in, gets the message and no form opens.
        If User.Number <> 1 Then
            MsgBox("Contact JalleLin....This option is restricted to JalleLin only")
            Exit Sub
        End If

        LoadForm(Frm_SelectKit)
    End Sub
    ''' <summary>
    ''' Runs on every activation, not just once. The window is re-maximised and the status labels
    ''' are rebuilt from DataBaseName and ServerName, so changes to those globals show on the next
    ''' activation.
    ''' </summary>
    Private Sub RMSmaIN_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
        BringToFront()
        TSSLDatabase.Text = "DB:" & DataBaseName
        TSSLServer.Text = "Server:" & ServerName

    End Sub


    Private Sub RMSmaIN_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' End stops the whole process at once after disposal, so nothing queued after the main
        ' form closes gets to run.
        Dispose()
        End
    End Sub


    Private Sub RMSmaIN_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' G_Exit is True only in the timer tick that forces an idle exit, and then the Yes/No
        ' prompt is skipped.
        If Not G_Exit Then
            If MsgBox("Are Sure", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exit Application") = MsgBoxResult.No Then
                ' On No the close is cancelled and Timer1 is switched back on, because
                ' mnExit_Click turns it off before calling Close and the idle and heartbeat checks
                ' depend on it.
                e.Cancel = True
                Timer1.Enabled = True
                Exit Sub
            End If
        End If

        ' The icon is cleared and hidden before disposal, and DoEvents lets the shell handle that,
        ' so the tray icon goes away before End ends the process.
        NotifyIcon1.Icon = Nothing
        NotifyIcon1.Visible = False

        Application.DoEvents()
        NotifyIcon1.Dispose()
        End
    End Sub


    Private Sub RMSmaIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+C opens the calculator. Ctrl+F12 and Ctrl+F11 set and clear the shared NO2Items
        ' flag, which keeps its value until the other combination is pressed.
        If e.KeyCode = Keys.C And e.Control Then
            Frm_CALC.Show()
        End If
        If e.KeyCode = Keys.F12 And e.Control Then
            NO2Items = True
        End If
        If e.KeyCode = Keys.F11 And e.Control Then
            NO2Items = False
        End If

    End Sub


    Private Sub RMSmaIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TALLYToolStripMenuItem15.Visible = False
        Try
            ' Adds one default door-delivery customer only when doorcust is empty. scope_identity
            ' of the new row is stored as ctrlno in doorcust_id, keyed by the same phone value, so
            ' later loads change nothing.
            ExecuteSQL("declare @ctl numeric " &
                       "if not exists(select * from doorcust) begin " &
                       "insert into doorcust(name,add1,area,phone) " &
                       "values ('jallelin','12 Sample Street', 'Sample Town,Sample City','5550100100') " &
                       "set @ctl=scope_identity() insert into doorcust_id (id,ctrlno) values ('5550100100',@ctl) end", 0, 999999999, "org")
        Catch ex As Exception
            ' A failed insert is only reported; the main form still finishes loading.
            MsgBox("DoorCust Insertion failed" & ControlChars.Cr & ex.Message)
        End Try

    End Sub


    Private Sub MnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnLogin.Click
        ' The caption holds the login state. "5-Login" means nobody is logged in, so the password
        ' dialog opens; any other caption means a user is logged in, so this click logs them out
        ' with a message.
        If MnLogin.Text = "5-Login" Then
            Call PW.ShowDialog()
        Else
            MnLogin.Text = "5-Login"
            Call LogOutME(0)
        End If
    End Sub

    Private Sub mnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnExit.Click
        ' The timer is stopped first so no tick fires while the exit confirmation is open.
        ' FormClosing turns it back on if the user declines.
        Timer1.Enabled = False
        Call Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Static locals keep their values between ticks. cnt starts at 21, so the first tick
        ' already passes the "> 20" test and writes the comuser heartbeat at once instead of after
        ' 21 ticks.
        Static cnt As Integer = 21
        Static smscnt As Integer
        Static System_sms_data As Integer
        Static sms_sending As Boolean
        Dim dtaskc As New DataSet
        Dim pdayi As Boolean
        Dim idleTime As Long
        Dim aLastTP As LASTINPUTINFO
        cnt += 1
        ' GetLastInputInfo needs cbSize set to the structure size before the call.
        aLastTP.cbSize = Len(aLastTP)
        GetLastInputInfo(aLastTP)
        ' The tick count minus the last input time gives milliseconds of idle, which become
        ' seconds. For example, 125000 minus 5000 gives 120 seconds.
        idleTime = FormatNumber((GetTickCount - aLastTP.dwTime) / 1000, 2)

        ' G_Exit is reset on every tick, so it stays True only in the tick that calls
        ' Application.Exit.
        G_Exit = False
        ' Shows minutes and seconds. 125 idle seconds shows as "002.05", and 120 shows as
        ' "002.00".
        TSSLIdleTime.Text = Format(Int(idleTime / 60), "#000") & "." & Format(idleTime Mod 60, "#00")

        If CompanyExists Then
            ' The computer named in G_BackupComputer is never closed for idleness; the comparison
            ' ignores case and spaces around the name.
            If UCase(G_BackupComputer) <> UCase(Trim(ThisComputerName)) Then
                ' G_IdleTime and G_AutoLogoutTime are in minutes and idleTime is in seconds, so
                ' both are multiplied by 60. An auto-logout time of 15 triggers LogOutME(1), which
                ' shows no message, after 900 idle seconds.
                If idleTime > G_IdleTime * 60 Then
                    G_Exit = True
                    Application.Exit()
                End If
            End If
            If idleTime > G_AutoLogoutTime * 60 Then LogOutME(1)
        End If

        ' sms_sending stops the SMS block from running again while the warning dialog is open.
        ' ShowDialog keeps pumping messages, so timer ticks still arrive during it.
        If sms_sending = False Then
            ' SMSWatcher is a comma-separated list of computer names. Contains is a substring test
            ' on the whole list, so any listed machine enters this block.
            If Trim(UCase(SMSWatcher)).Contains(UCase(Trim(ThisComputerName))) Then
                'Process SMS if sms_sending flag is false

                Dim sw() As String = SMSWatcher.Split(",")
                Dim drr As DataRow
                ' The query returns cnt 0 when comtest1.sms equals systemsms and 1 when they
                ' differ.
                drr = GetDR("set nocount on declare @cnt int " &
                   "if exists (select * from comtest1 where sms=systemsms) begin set @cnt=0  end else  " &
                   "begin set @cnt=1 end set nocount off select cnt=@cnt", 0, 1000000)

                If IsNothing(drr) = False Then
                    ' System_sms_data counts consecutive ticks with a mismatch and resets on a
                    ' match. When no row comes back, the count is left unchanged.
                    If drr.Item("cnt") = 0 Then
                        System_sms_data = 0
                    Else
                        System_sms_data += 1
                    End If
                End If

                ' On the sixth mismatched tick in a row the warning is shown modally, and the
                ' counter restarts at 0.
                If System_sms_data > 5 Then
                    sms_sending = True
                    System_sms_data = 0
                    Frm_SMSWarning.ShowDialog()
                    sms_sending = False
                End If

                ' Only the first name in SMSWatcher advances systemsms, so every watcher compares
                ' against a value driven by that one machine.
                If sw(0).ToString.ToUpper.Trim = ThisComputerName.Trim.ToUpper Then
                    smscnt += 1

                    ' systemsms goes up by one per tick and drops back to 0 on the tick after it
                    ' has passed 5000.
                    ExecuteSQL("set nocount on declare @cnt int  " &
                               "select @cnt=systemsms from comtest1 " &
                               "if @cnt > 5000 update comtest1 set systemsms=0 else " &
                               "update comtest1 set systemsms=systemsms+1", 0, 999999999, "org")
                    TSSLStatus.Text = CStr(smscnt)
                    ' smscnt shows 1 through 9 in the status strip, then starts again from 1 after
                    ' being reset.
                    If smscnt > 8 Then smscnt = 0
                End If
            End If
        End If

        ' After the first tick this runs every 21 ticks, because cnt counts from 0 and fires when
        ' it reaches 21.
        If cnt > 20 Then
            cnt = 0
            ' Adds a presence row for this computer only if it has none with inet=0. Single quotes
            ' in the names are doubled so the SQL literal stays intact.
            ExecuteSQL("if not exists(select * from comuser where computer='" & Replace(ThisComputerName, "'", "''") & "' " &
                       "and inet=0) insert into comuser (computer,usernm,version_no,userno,[host_id]) " &
                       "values ('" & Replace(ThisComputerName, "'", "''") & "','" & Replace(User.Name, "'", "''") & "','" &
                       G_Version & "'," & User.Number & ",host_id())", 0, 999999999, "org")

            ' Stamps chktime on this session's row, matched by host_id and computer with an empty
            ' sessionid. It then deletes rows with control 'N' that have not been refreshed for
            ' more than 120 minutes.
            ExecuteSQL("update comuser set chktime=getdate() where [host_id]=host_id() " &
                       "and computer='" & Replace(ThisComputerName, "'", "''") & "' and sessionid='' " &
                       "  delete from comuser where datediff(n,chktime,getdate()) > 120  and control = 'N' ", 0, 999999999, "org")
        End If

        'to read PDA data
        If UCase(Trim(RSSETTING("G_PDAWatcher"))) = UCase(Trim(ThisComputerName)) Then
            If Not pdayi Then
                pdayi = True
                ' Counts pending tablet orders, meaning rows whose status is empty, and starts
                ' printing only when there is at least one.
                If ExecuteSQLDs(dtaskc, "select count(*) as cnt from currentkotsqno where status=''", "pda", 10000000, 0, "org") Then
                    If GiveNull(dtaskc.Tables("PDA").Rows(0).Item("cnt"), 0, 0) <> 0 Then
                        doPrintTablet()
                    End If
                End If
                ' Does the same for pending tablet bills, using a separate table name in the same
                ' DataSet.
                If ExecuteSQLDs(dtaskc, "select count(*) as cnt from currentkotbill where status=''", "pdabill", 10000000, 0, "org") Then
                    If GiveNull(dtaskc.Tables("pdabill").Rows(0).Item("cnt"), 0, 0) <> 0 Then
                        doPrintBillTablet()
                    End If
                End If
                pdayi = False
            End If
        End If
    End Sub
    Public Sub LogOutME(Optional ByVal auto As Integer = 0)
        ' On Error Resume Next skips any failing step and goes on, so the user globals and the
        ' menu state are reset even if the database calls fail.
        On Error Resume Next
        G_LogOUT = 0
        ' Runs before User.Number is cleared, because spupdusr is given the number of the user who
        ' is logging out.
        ExecuteSQL("exec spupdusr ' ','" & G_Version & "',2," & User.Number & ",0,'','" & Replace(ThisComputerName, "'", "''") & "'", 0, 999999999, "org")
        For Each frm As Form In Me.MdiChildren
            frm.Close()
        Next

        User.Name = "Not Logged In"
        User.Number = 0
        ' Setting the caption back makes the next MnLogin click open the login dialog.
        MnLogin.Text = "5-Login"


        ' In cash-box mode, CBUser is set from the first active cashboxuser row for this computer.
        ' If there is no such row, CBUser keeps its earlier value.
        If G_CashBox = 1 Then
            Using con As New SqlClient.SqlConnection(CnString)
                con.Open()
                Dim cmd As New SqlClient.SqlCommand
                cmd.CommandText = "select * from cashboxuser where computername=@computername and status<>'N'"
                cmd.Connection = con
                cmd.Parameters.AddWithValue("@computername", ThisComputerName)

                Dim dr As SqlClient.SqlDataReader
                dr = cmd.ExecuteReader

                If dr.Read Then
                    CBUser = (dr("usernm"))
                End If
            End Using
        End If
        XSale1ToolStripMenuItem.Visible = False
        WSaleA2ToolStripMenuItem.Visible = False


        ' The timer passes 1, so automatic logouts happen without a message box.
        If auto = 0 Then MsgBox("You are logged out")
    End Sub


    Private Sub HidepowerrmsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HidepowerrmsToolStripMenuItem.Click
        ' Hiding keeps the form and its timer running, so idle checks and polling go on while the
        ' window is hidden.
        Hide()
    End Sub

    Private Sub ResumepowerrmsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResumepowerrmsToolStripMenuItem.Click
        Show()
    End Sub

    Private Sub ExitpowerrmsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitpowerrmsToolStripMenuItem.Click
        ' Exit from the tray menu also goes through the close confirmation.
        Call Me.Close()
    End Sub


    Private Sub GSalesReportDoorDelivaeryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GSalesReportDoorDelivaeryToolStripMenuItem.Click
        LoadForm(Frm_DDly)
    End Sub

    Private Sub DirectBillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirectBillingToolStripMenuItem.Click
        ' Direct billing needs PWCheck with permission 0 and a non-empty waiter list from
        ' CheckWaiter. TSBDirect_Click opens the same form under the same two checks.
        If Not PWCheck(0, 0, 0, "None", 0) Then Exit Sub
        If Not CheckWaiter() Then
            MsgBox("Please Update Waiter List")
            Exit Sub
        End If
        LoadForm(Frm_KitchenNEW)
    End Sub

    Private Sub FlexiRateBillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexiRateBillingToolStripMenuItem.Click
        If Not PWCheck(0, 0, 0, "None", 0) Then Exit Sub
        If Not CheckWaiter() Then
            MsgBox("Please Update Waiter List")
            Exit Sub
        End If
        LoadForm(Frm_FlexiRateBillingNEW)
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        If Not CheckWaiter() Then
            MsgBox("Please Update Waiter List")
            Exit Sub
        End If

        Using con As New SqlClient.SqlConnection(CnString)
            con.Open()
            Dim cmd As New SqlClient.SqlCommand
            ' Opens the KOT form only if the user has a 'Y' permission for service 11 on at least
            ' one outlet of type 1. A single row is enough for dr.Read to succeed.
            cmd.CommandText = "select * from co_rest_ol where ocode in (select outlet from servicepermission where userno=" & User.Number & " and outlettype=1 and permission='Y' and serviceno=11)"
            cmd.Connection = con

            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader

            If dr.Read Then
                LoadForm(Frm_Kitchen_KOT)
            Else
                MsgBox("You do not seem to have permission for any of the outlets")
                Exit Sub
            End If
        End Using
    End Sub

    Private Sub RunningOrderBillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunningOrderBillingToolStripMenuItem.Click
        ' Permission 99 guards closing running orders; TSBRunningORderClose_Click uses the same
        ' check.
        If Not PWCheck(99, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_KOT_Final)
    End Sub


    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ' Permission 100 guards order settlement here and in TSBRunningOrderSettlement_Click.
        If Not PWCheck(100, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_KOT_Pymt)
    End Sub

    Private Sub HappyHoursSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HappyHoursSettingToolStripMenuItem.Click
        LoadForm(Frm_HappyHours)
    End Sub

    Private Sub ManagersReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManagersReportToolStripMenuItem.Click
        ' Permission 117 is shared by this report, the outlet-wise daily sales report, the
        ' day-wise tax report and the toolbar sales button.
        If Not PWCheck(117, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_ManagerReport)
    End Sub

    Private Sub SaleTaxReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleTaxReportToolStripMenuItem.Click
        If Not PWCheck(15, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_SaleTax)
    End Sub

    Private Sub KOTWiseCheckingOfBillsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KOTWiseCheckingOfBillsToolStripMenuItem.Click
        If Not PWCheck(16, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_KOTWise)
    End Sub


    Private Sub DailySalesReportOutletwiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DailySalesReportOutletwiseToolStripMenuItem.Click
        If Not PWCheck(117, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_F12Sales)
    End Sub

    Private Sub SalesReportCategorywiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReportCategorywiseToolStripMenuItem.Click
        If Not PWCheck(145, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_SalesRpt_Cat)
    End Sub

    Private Sub DSalesReportComplemetaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DSalesReportComplemetaryToolStripMenuItem.Click
        LoadForm(Frm_Complementary)
    End Sub

    Private Sub FSalesReportDaywisewithTaxDisocuntDetailesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FSalesReportDaywisewithTaxDisocuntDetailesToolStripMenuItem.Click
        If Not PWCheck(117, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_F12Full1)
    End Sub

    Private Sub RMSConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RMSConfigurationToolStripMenuItem.Click
        If Not PWCheck(55, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Settings)
    End Sub

    ''' <summary>
    ''' No PWCheck is made before opening user maintenance, while granting permissions needs
    ''' permission 106.
    ''' </summary>
    Private Sub UserMaintanenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserMaintanenceToolStripMenuItem.Click
        LoadForm(Frm_Users)
    End Sub

    ''' <summary>
    ''' Has no Handles clause. GrantingPermissionsToolStripMenuItem_Click_1 is the handler attached
    ''' to the menu item, and it makes the same 106 check.
    ''' </summary>
    Private Sub GrantingPermissionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not PWCheck(106, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_GrantPermission)
    End Sub

    Private Sub SettingPermissibleDaysForVoucherPostingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Click
        If Not PWCheck(106, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_UserVPDays)
    End Sub

    Private Sub TelephoneIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TelephoneIndexToolStripMenuItem.Click
        LoadForm(Frm_TeleDir)
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If Not PWCheck(17, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_OutletAllow)
    End Sub

    Private Sub WaiterListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WaiterListToolStripMenuItem.Click
        If Not PWCheck(23, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Waiter)

    End Sub

    Private Sub TableListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableListToolStripMenuItem.Click
        LoadForm(Frm_Tables)
    End Sub

    Private Sub ASetDMPPrintersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ASetDMPPrintersToolStripMenuItem.Click
        LoadForm(Frm_SetPrinter)
    End Sub

    Private Sub CreateEditItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateEditItemsToolStripMenuItem.Click
        If Not PWCheck(19, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_MenuList)
    End Sub

    Private Sub MenuListPrintingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuListPrintingToolStripMenuItem.Click
        If Not PWCheck(19, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_RateList)
    End Sub
    Private Sub VoucherPostingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoucherPostingToolStripMenuItem.Click
        If Not PWCheck(26, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_VPost_New)
    End Sub

    Private Sub LedgersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgersToolStripMenuItem.Click
        If Not PWCheck(27, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Ledger)
    End Sub

    Private Sub GLTxnMonthwiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLTxnMonthwiseToolStripMenuItem.Click
        If Not PWCheck(28, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_GLTxn)
    End Sub

    Private Sub SundryDebtorsCollectiveDuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SundryDebtorsCollectiveDuesToolStripMenuItem.Click
        ' Permission 114 guards this form from two menu items and the toolbar button.
        If Not PWCheck(114, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_ShiftF12)
    End Sub

    Private Sub ECollectiveDuesOfSundryDebtorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Click
        If Not PWCheck(114, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_ShiftF12)
    End Sub

    Private Sub TSBRunningOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBRunningOrder.Click
        ' PWCheck is called only when nobody is logged in, and its result is not used. The outlet
        ' query below decides access using whatever User.Number holds afterwards.
        If User.Number = 0 Then
            PWCheck(11, 0, 0, "None", 0)
        End If
        If Not CheckWaiter() Then
            MsgBox("Please Update Waiter List")
            Exit Sub
        End If
        Using con As New SqlClient.SqlConnection(CnString)
            con.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandText = "select * from co_rest_ol where ocode in (select outlet from servicepermission where userno=" & User.Number & " and outlettype=1 and permission='Y' and serviceno=11)"
            cmd.Connection = con

            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader

            If dr.Read Then
                LoadForm(Frm_Kitchen_KOT)
            Else
                MsgBox("You do not seem to have permission for any of the outlets")
                Exit Sub
            End If
        End Using
    End Sub

    Private Sub TSBRunningORderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBRunningORderClose.Click
        If Not PWCheck(99, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_KOT_Final)
    End Sub

    Private Sub TSBRunningOrderSettlement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBRunningOrderSettlement.Click
        If Not PWCheck(100, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_KOT_Pymt)
    End Sub

    Private Sub TSBSalesReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBSalesReport.Click
        If Not PWCheck(117, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_F12Sales)
    End Sub

    Private Sub TSBTeldir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBTeldir.Click
        LoadForm(Frm_TeleDir)
    End Sub

    Private Sub TSBShiftF12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBShiftF12.Click
        If Not PWCheck(114, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_ShiftF12)
    End Sub

    Private Sub TSBDirect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBDirect.Click
        If Not PWCheck(0, 0, 0, "None", 0) Then Exit Sub
        If Not CheckWaiter() Then
            MsgBox("Please Update Waiter List")
            Exit Sub
        End If
        LoadForm(Frm_KitchenNEW)

    End Sub

    Private Sub CreateNewCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateNewCompanyToolStripMenuItem.Click
        ' Creating and editing company details both use permission 24.
        If Not PWCheck(24, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_CreateCo)
    End Sub

    Private Sub EditCompanyDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditCompanyDetailsToolStripMenuItem.Click
        If Not PWCheck(24, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_EditCo)
    End Sub


    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        If Not PWCheck(25, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_CompanyLogo)
    End Sub

    Private Sub GrantingPermissionsToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrantingPermissionsToolStripMenuItem.Click
        If Not PWCheck(106, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_GrantPermission)
    End Sub


    Private Sub GLAccountOpeningEditingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLAccountOpeningEditingToolStripMenuItem.Click
        If Not PWCheck(36, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_GLOpen)
    End Sub

    Private Sub SalesReportConsolidatedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReportConsolidatedToolStripMenuItem.Click
        ' This is the only handler here that passes g_outlet and 1 as the second and third PWCheck
        ' arguments; all the others pass 0 and 0.
        If Not PWCheck(159, g_outlet, 1, "None", 0) Then Exit Sub
        LoadForm(Frm_F12Total)
    End Sub

    Private Sub CSalesReportTimewiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSalesReportTimewiseToolStripMenuItem.Click
        LoadForm(Frm_SaleTimeWise)
    End Sub

    Private Sub ESalesReportWaiterwiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ESalesReportWaiterwiseToolStripMenuItem.Click
        If Not PWCheck(233, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_WaiterWiseSale)
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        LoadForm(Frm_Recipe_Menu)
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        LoadForm(Frm_MizaStock)
    End Sub

    Private Sub StoreItemsIssueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoreItemsIssueToolStripMenuItem.Click
        ' Issuing and purchasing store items use separate permissions, 76 and 77.
        If Not PWCheck(76, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StoreIssue)
    End Sub

    Private Sub StoreItemsPurchaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoreItemsPurchaseToolStripMenuItem.Click
        If Not PWCheck(77, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StorePurchase)
    End Sub
End Class
