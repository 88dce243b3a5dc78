' Runs the main MDI window: it sets up the toolbar and timers at startup, and routes each menu or
' toolbar click to a child form. Most handlers follow one pattern. A PWCheck call with a numeric
' service number gates the action, then LoadForm opens the target as a child, or ShowDialog opens
' it modally. MdiChildActivate restyles each child as it becomes active, so opened forms share one
' maximized, fixed look. Login state is kept in the shared User fields and G_LogOUT, which
' LoginToolStripMenuItem_Click and LogOutME read and reset. Option Compare Text makes string
' comparisons in this file case-insensitive, including the toolbar Tag checks and the "Login"
' menu-text test.
Option Compare Text
Imports System.Configuration
Imports PowerKOT.net
Imports System.Data.SqlClient
Imports PowerNPW.net
Imports System.Net.Mail
Partial Public Class HMSMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Global keyboard shortcuts. Ctrl+C opens the calculator without blocking. Ctrl+A opens the
    ''' adding machine modally. Ctrl+F12 and Ctrl+F11 set and clear NO2Items, but only while
    ''' P_ONEPERCENT is on.
    ''' </summary>
    Private Sub HMSMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.C And e.Control Then Frm_CALC.Show()
        If e.Control And e.KeyCode = Keys.A Then Frm_Adding_Machine.ShowDialog()
        If P_ONEPERCENT Then
            If e.KeyCode = Keys.F12 And e.Control Then NO2Items = True
            If e.KeyCode = Keys.F11 And e.Control Then NO2Items = False
        End If
        ' Ctrl+Z flips showmailstr between 0 and 1. Any nonzero value becomes 0, so 0 becomes 1,
        ' and 1 or 5 becomes 0.
        If e.KeyCode = Keys.Z And e.Control Then showmailstr = IIf(showmailstr = 0, 1, 0)
    End Sub
    ''' <summary>
    ''' Startup setup. It sets toolbar visibility by feature flag, starts the timers, seeds default
    ''' rows, and then reads per-computer settings. The seeding comes after the timer start, so a
    ''' failed seed does not stop the timers.
    ''' </summary>
    Private Sub HMSMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim j As ToolStripItem
        ' Only items whose Tag is one of the five module keys are changed. Items with any other
        ' Tag, or none, keep the visibility set in the designer. Because of Option Compare Text, a
        ' Tag of "FA" matches "fa".
        For Each j In ToolStrip.Items
            If j.Tag = "fa" Then j.Visible = P_FA
            If j.Tag = "store" Then j.Visible = P_ST
            If j.Tag = "banquet" Then j.Visible = P_BQ
            If j.Tag = "td" Then j.Visible = P_TD
            If j.Tag = "epbx" Then j.Visible = P_EP
        Next
        Timer2.Enabled = True
        ' The Timer1 tick handler is called once directly, so its work happens at load instead of
        ' waiting for a timer interval.
        Timer1_Tick(sender, e)
        Try
            ' Inserts a 'Direct' marketing-manager row dated now, but only when mktmgr is empty.
            ' After a successful startup the table therefore has at least one row, and restarts
            ' never add duplicates.
            ExecuteSQL("if not exists (select * from mktmgr) insert into mktmgr (name,doj) values ('Direct',getdate())", 0, 999999999, "org")
            ' Seeds one doorcust row only when the table is empty. scope_identity picks up the
            ' identity of that insert so doorcust_id can link the phone number to it. Both seeds
            ' share this Try, so if the first one fails the second is not run.
            ExecuteSQL("declare @ctl numeric " & _
            "if not exists(select * from doorcust) " & _
            "begin " & _
                "insert into doorcust(name,add1,area,phone) values ('jallelin','12 Sample Road', 'Sample Colony,Sample City','5550100000') " & _
                "set @ctl=scope_identity() " & _
                "insert into doorcust_id (id,ctrlno) values ('5550100000',@ctl) " & _
                "end", 0, 999999999, "org")
        Catch ex As Exception
            ' A failure in either seed only shows this message. Loading goes on with the timer and
            ' setting checks below.
            MsgBox("DoorCust Insertion failed" & vbCr & ex.Message)
        End Try
        ' Timer4 runs only on the computer named in the G_PDAWatcher setting. Both sides are
        ' trimmed and upper-cased, so a setting of "frontdesk " still matches a machine named
        ' FRONTDESK.
        Timer4.Enabled = (UCase(Trim(RSSETTING("G_PDAWatcher"))) = UCase(Trim(ThisComputerName)))
        ' The same name match, using the mbrprinter setting, decides whether TimerMBR runs on this
        ' computer.
        TimerMBR.Enabled = (UCase(Trim(RSSETTING("mbrprinter"))) = UCase(Trim(ThisComputerName)))
        ' The cash-box menu's visibility comes straight from the G_CASHBOX setting, converted to a
        ' Boolean.
        CashBoxToolStripMenuItem.Visible = RSSETTING("G_CASHBOX")
        ' If catalog entry 10 reads 1, it is rewritten as 999 with text "NIL", and G_IdleTime is
        ' set to 999 at once. The colon puts both statements inside the single-line If, so neither
        ' runs when the entry is not 1. Entry 11 and G_AutoLogoutTime follow the same rule on the
        ' next line.
        If CInt(GetCatelog(Frm_Settings, 10, 0)) = 1 Then SetCatelog(Frm_Settings, 10, 999, "NIL") : G_IdleTime = 999
        If CInt(GetCatelog(Frm_Settings, 11, 0)) = 1 Then SetCatelog(Frm_Settings, 11, 999, "NIL") : G_AutoLogoutTime = 999
        ' The scanner test button is shown only when the logged-in user's number is 1.
        TSBScannerTest.Visible = (User.Number = 1)
    End Sub
    ''' <summary>
    ''' One handler serves two menu items and a toolbar button. None of them checks a permission
    ''' before opening the occupancy chart.
    ''' </summary>
    Private Sub OccupancyChartToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OccupancyChartToolStripMenuItem.Click, OccupancyChartToolStripMenuItem1.Click, TSBOccupancyChart.Click
        LoadForm(Frm_Occupancy)
    End Sub
    ''' <summary>
    ''' Greys out a top-level menu by disabling each of its drop-down items and setting a tooltip.
    ''' The menu item itself stays enabled, so it can still be opened to show its disabled entries.
    ''' A menu with no drop-down items still gets the tooltip and grey text.
    ''' </summary>
    Public Sub DisableMEnu(ByRef mnu As ToolStripMenuItem)
        Dim i As Integer
        For i = 0 To mnu.DropDownItems.Count - 1
            mnu.DropDownItems(i).Enabled = False
            mnu.ToolTipText = "Disabled for Trial Version"
        Next
        mnu.ToolTipText = "Disabled for Trial Version"
        mnu.ForeColor = Color.LightGray
    End Sub
    ''' <summary>
    ''' One menu item does both jobs, switched by its text. While it reads "Login", a click only
    ''' shows the password dialog PW. Any other text leads to the logout path below.
    ''' </summary>
    Private Sub LoginToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoginToolStripMenuItem.Click
        If LoginToolStripMenuItem.Text = "Login" Then PW.ShowDialog() : Exit Sub
        ' From here on, a runtime error does not end the handler. Execution resumes at the next
        ' statement.
        On Error Resume Next
        Dim Drres As DataRow
        ' Returns cnt=1 when this computer has a cash-box session for the current user whose
        ' status is not 'N', and 0 otherwise. Apostrophes are doubled so names that contain them
        ' stay inside the SQL literals.
        Drres = GetDR("if exists (select * from cashboxuser where computername='" & Replace(ThisComputerName, "'", "''") & "' and usernm='" & Replace(User.Name, "'", "''") & "' and status<>'N') select cnt=1 else select cnt=0", 0, 1000000)
        If IsNothing(Drres) Then Exit Sub
        ' While such a cash-box session is open, the click only shows the cash-box close dialog
        ' and does not log out.
        If Drres("cnt") = 1 Then Frm_CashBoxClose.ShowDialog() : Exit Sub
        ' The confirmation prompt appears only when G_LogOUT is 0. Answering No keeps the user
        ' logged in.
        If G_LogOUT = 0 Then
            If MsgBox("Are you Sure", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Log Out !") = MsgBoxResult.No Then Exit Sub
        End If
        LogOutME(0)
    End Sub
    ''' <summary>
    ''' Closes every child window, resets the login menus, and clears the user. It passes auto as 0
    ''' when omitted, because Nothing converts to 0 for an Integer. With 0 it ends with a "logged
    ''' out" message, and any other value logs out silently.
    ''' </summary>
    Public Sub LogOutME(Optional ByVal auto As Integer = Nothing)
        Dim ch As Form
        For Each ch In Me.MdiChildren
            ch.Close()
        Next
        ' Both login menu items revert to "Login", so the next click on LoginToolStripMenuItem
        ' opens the password dialog again.
        LoginToolStripMenuItem.Text = "Login"
        MnLogin.Text = "Login"
        ZMnCashBills.Visible = False
        XSale1ToolStripMenuItem.Visible = False
        WSaleA2ToolStripMenuItem.Visible = False
        YCashBills2ToolStripMenuItem.Visible = False
        ' When nobody is logged in (User.Number is 0), only the user fields are reset. The comuser
        ' update, CashBoxSTATUS, the title change and the message are all skipped.
        If User.Number = 0 Then User.Name = "Not Logged In" : User.Number = 0 : User.QCheck = 0 : Exit Sub
        ' G_LogOUT is reset to 0 so the next manual logout asks for confirmation again.
        G_LogOUT = 0
        ' Marks this computer's comuser row as logged out, with cash box and control set to 'N'.
        ' The row must belong to the leaving user and this host, have inet 0, and have a sessionid
        ' of a single space. Rows that don't match are left as they are.
        ExecuteSQL("update comuser set usernm='Not logged in',userno=0,cashbox='N',control='N' where userno=" & User.Number & " and computer='" & Replace(ThisComputerName, "'", "''") & "' and sessionid= ' ' and [host_id]=host_id() and inet=0  and [host_id]=host_id()", 0, 999999999, "org")
        ' CashBoxSTATUS runs after the comuser row is cleared but before User is reset, so User
        ' still holds the leaving user's number at that point.
        CashBoxSTATUS()
        User.Name = "Not Logged In" : User.Number = 0 : User.QCheck = 0
        ' The title shows the hotel name and "Not Logged In". The cash-box user suffix is added
        ' only when G_CashBox equals 1.
        Me.Text = G_HotelName & "-" & "User:" & User.Name & IIf(G_CashBox = 1, " :: Cash Box User : " & CBUser, "")
        If auto = 0 Then MsgBox("You are logged out")
    End Sub
    ''' <summary>
    ''' Each time a child becomes active, it is forced into a maximized fixed tool window with no
    ''' control box, icon or minimize/maximize buttons. The user therefore cannot resize or minimize
    ''' children from their title bars.
    ''' </summary>
    Private Sub HMSMain_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        Dim ch As Form
        ch = Me.ActiveMdiChild
        ' When the last child closes, ActiveMdiChild is Nothing, and there is nothing to restyle.
        If IsNothing(ch) Then Exit Sub
        ch.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        ch.AutoScaleMode = AutoScaleMode.None
        ch.ControlBox = False : ch.MaximizeBox = False : ch.MinimizeBox = False : ch.ShowIcon = False
        ch.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub HMSMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The stretch layout is set again on every resize, so the background image always fills
        ' the client area.
        Me.BackgroundImageLayout = ImageLayout.Stretch
    End Sub
    Private Sub TSBBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBBrowse.Click, TSBRegisterBrowsing.Click
        'browse
        If PWCheck(18, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Browse)
    End Sub
    ''' <summary>
    ''' Opens the occupancy chart after three gates: a GSTIN check, a stored-procedure run, and a
    ''' permission check. The column setting is checked last.
    ''' </summary>
    Private Sub TSBOccupancy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBOccupancy.Click
        Dim g As String
        g = GETLIC(1, Now())
        ' An empty GETLIC result prompts the user. Only Yes goes on. No, or Cancel (the default
        ' button), leaves without opening anything.
        If g = "" Then
            If MsgBox("You have not updated GSTIN Field", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "Want to Continue") = vbYes Then
            Else
                Exit Sub
            End If
        End If
        Try
            ' checkltontariff runs before the permission check. If it raises an error, its message
            ' is shown and the chart is not opened.
            ExecuteSQL("exec checkltontariff", 0, 999999999, "org")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If Not PWCheck(4, 0, 0, "None", 0) Then Exit Sub
        ' The configured column count must not be above 20. A value of 21 shows this message and
        ' stops, while 20 opens the chart.
        If RSSETTING!g_occcols > 20 Then MsgBox("Occupancy Column numbers for display can not be more than 20..please check your HMS Configuration Settings") : Exit Sub
        LoadForm(Frm_Occupancy)
    End Sub
    Private Sub TSBUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBUsers.Click
        'users Admin
        LoadForm(Frm_Users)
    End Sub
    Private Sub TSBSalesF12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBSalesF12.Click
        'Reports F12
        If PWCheck(117, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_F12Sales)
    End Sub
    Private Sub TSBTeledir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSBTeledir.Click
        LoadForm(Frm_TeleDir)
    End Sub
    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        'Complimentary form
        LoadForm(Frm_CForm)
    End Sub
    Private Sub LTTableMasterCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LTTableMasterCreationToolStripMenuItem.Click
        'LTMasterCreation
        If PWCheck(3, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_LT)
    End Sub
    Private Sub LtOnTariffSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LtOnTariffSettingsToolStripMenuItem.Click
        If PWCheck(3, 0, 0, "None", 0) = False Then Exit Sub
        ' Opens the tariff settings modally, under the same permission 3 used for the LT master
        ' form.
        Frm_LTonTariff.ShowDialog()
    End Sub
    Private Sub ReleasingDeadLockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReleasingDeadLockToolStripMenuItem.Click
        If PWCheck(202, 0, 0, "None", 0) = False Then Exit Sub
        Frm_RelRooms.ShowDialog()
    End Sub
    Private Sub RoomTypesSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoomTypesSettingToolStripMenuItem.Click
        'RoomStructure
        If PWCheck(112, 0, 0, "None", 0) = False Then Exit Sub
        Frm_Wings.ShowDialog()
    End Sub
    Private Sub RoomMasterUpdationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoomMasterUpdationToolStripMenuItem.Click
        ' Unlike most handlers, a failed check here shows an explicit refusal message before
        ' leaving.
        If PWCheck(1, 0, 0, "None", 0) = False Then MsgBox("This option is allowed only to JALLELIN...you can not alter room structure") : Exit Sub
        LoadForm(Frm_RoomMaster)
    End Sub
    Private Sub RoomStructureEditCreateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoomStructureEditCreateToolStripMenuItem.Click
        If PWCheck(112, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_OccStructure)
    End Sub
    Private Sub ReservationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReservationsToolStripMenuItem.Click
        'FrmReserve
        If PWCheck(156, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Reservation)
    End Sub
    Private Sub ReservationsRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReservationsRegisterToolStripMenuItem.Click
        'frmreservation Register
        If PWCheck(157, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Reserve_Reg)
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        'chalan11 (LT)
        If PWCheck(57, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Chalan1)
    End Sub
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        'chalan
        If PWCheck(57, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Chalan2)
    End Sub
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        'LT Register
        If PWCheck(59, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ChalanDP)
    End Sub
    Private Sub ExpectedArrivalsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpectedArrivalsToolStripMenuItem.Click
        LoadForm(Frm_ExpectedArrivals)
    End Sub
    Private Sub ReservationAdvanceRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReservationAdvanceRegisterToolStripMenuItem.Click
    End Sub
    Private Sub ClientCompanyProfileNewEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientCompanyProfileNewEditToolStripMenuItem.Click
    End Sub
    Private Sub GuestInformationWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuestInformationWindowToolStripMenuItem.Click
        LoadForm(Frm_GuestWindow)
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        'guest add
        LoadForm(FrmGuestSet1)
    End Sub
    Private Sub GuestDatabaseMainatenanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuestDatabaseMainatenanceToolStripMenuItem.Click
        If PWCheck(500, 0, 0, "None", 0) = False Then Exit Sub
        ' The save-and-exit button is hidden before this entry point loads the guest search form.
        Frm_GuestSearch.ButtonSaveANDExit.Visible = False
        LoadForm(Frm_GuestSearch)
    End Sub
    Private Sub BillsConsolidatedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillsConsolidatedToolStripMenuItem.Click
        LoadForm(Frm_Bills)
    End Sub
    Private Sub AverageRentAnalysisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AverageRentAnalysisToolStripMenuItem.Click
        If PWCheck(149, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_AverageRent)
    End Sub
    Private Sub RoomOccupancyRateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoomOccupancyRateToolStripMenuItem.Click
        If PWCheck(147, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_RoomFrequency)
    End Sub
    Private Sub ReservationAvailabilityStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReservationAvailabilityStatusToolStripMenuItem.Click
        If PWCheck(166, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ResAV)
    End Sub
    Private Sub FORM2ForLuxuryTaxDepartmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FORM2ForLuxuryTaxDepartmentToolStripMenuItem.Click
        If PWCheck(176, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Form2)
    End Sub
    Private Sub MISReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MISReportsToolStripMenuItem.Click
        If PWCheck(5, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_MIS)
    End Sub
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click, ExitToolStripMenuItem.Click
        ' Timer3 is stopped before the main form closes, so it cannot fire while the window shuts
        ' down. Both exit menu items share this path.
        Timer3.Stop()
        Me.Close()
    End Sub
    Private Sub RevenueReports2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevenueReports2ToolStripMenuItem.Click
        If PWCheck(149, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_revenue2)
    End Sub
    Private Sub GuestVisitStatisticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuestVisitStatisticsToolStripMenuItem.Click
        If PWCheck(149, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GuestFrq)
    End Sub
    Private Sub ClientCompanyBisunessAnalysisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientCompanyBisunessAnalysisToolStripMenuItem.Click
        If PWCheck(149, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_CompBus)
    End Sub
    Private Sub ChannelMaintenanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChannelMaintenanceToolStripMenuItem.Click
        ' Channel maintenance depends only on the user number. Only user 1 gets the kit-selection
        ' form, and everyone else gets the restriction message.
        If User.Number <> 1 Then
            MsgBox("Contact JalleLin....This option is restricted to JalleLin only")
        Else
            LoadForm(Frm_SelectKit)
        End If
    End Sub
    Private Sub LTMastersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LTMastersToolStripMenuItem.Click
    End Sub
    Private Sub BillPrintingMenuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillPrintingMenuToolStripMenuItem.Click
        If PWCheck(164, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BillPrint)
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If PWCheck(152, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_AdvRegister)
    End Sub
    Private Sub OutletPermissionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutletPermissionToolStripMenuItem.Click
        If PWCheck(17, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_OutletAllow)
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If PWCheck(855, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ManagerReport)
    End Sub
    Private Sub BillingForFlexiRateItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillingForFlexiRateItemsToolStripMenuItem.Click
        ' Both billing entries use service 0. They also require CheckWaiter to return True, so
        ' billing cannot open until the waiter list is filled.
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        If CheckWaiter() = False Then MsgBox("Please Update Waiter List") : Exit Sub
        LoadForm(Frm_FlexiRateBillingNEW)
    End Sub
    Private Sub BillingDirectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillingDirectToolStripMenuItem.Click
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        If CheckWaiter() = False Then MsgBox("Please Update Waiter List") : Exit Sub
        LoadForm(Frm_KitchenNEW)
    End Sub
    ''' <summary>
    ''' With nobody logged in, PWCheck for service 11 is called, but its result is ignored. Access
    ''' is decided by the outlet query below.
    ''' </summary>
    Private Sub RunningOrdersTablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunningOrdersTablesToolStripMenuItem.Click
        If User.Number = 0 Then PWCheck(11, 0, 0, "None", 0)
        Using CN As New SqlConnection(CnString)
            CN.Open()
            ' Looks for outlets in co_rest_ol where the current user number has permission 'Y' for
            ' service 11 with outlet type 1. One row is enough, since only the first Read is
            ' tested.
            Dim CMD As New SqlCommand("select * from co_rest_ol where ocode in (select outlet from servicepermission where userno=" & User.Number & " and outlettype=1 and permission='Y' and serviceno=11)", CN)
            Dim RD As SqlDataReader = CMD.ExecuteReader
            If RD.Read Then
                ' Leaving from inside the Using block still disposes the connection. The waiter
                ' check happens only after at least one permitted outlet is found.
                If CheckWaiter() = False Then MsgBox("Please Update Waiter List") : Exit Sub
                LoadForm(Frm_Kitchen_KOT)
            Else : MsgBox("You do not seem to have permission for any of the outlets") : Exit Sub
            End If
        End Using
    End Sub
    Private Sub RunningOrderMultiOutletToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunningOrderMultiOutletToolStripMenuItem.Click
        If PWCheck(99, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_KOT_Final)
    End Sub
    Private Sub HappyHouseDiscountSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HappyHouseDiscountSettingToolStripMenuItem.Click
        If PWCheck(100, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_KOT_Pymt)
    End Sub
    Private Sub CreateEditMenuItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateEditMenuItemsToolStripMenuItem.Click
        If PWCheck(19, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_MenuList)
    End Sub
    Private Sub MenuListPrintingToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuListPrintingToolStripMenuItem1.Click
        If PWCheck(19, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_RateList)
    End Sub
    Private Sub KOTWiseCheckingOfBillsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KOTWiseCheckingOfBillsToolStripMenuItem.Click
        If PWCheck(16, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_KOTWise)
    End Sub
    Private Sub SalesTaxReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesTaxReportToolStripMenuItem.Click
        If PWCheck(15, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_SaleTax)
    End Sub
    ''' <summary>
    ''' Both menu entries share the F12 sales report, under the same permission 117 as the
    ''' TSBSalesF12 toolbar button.
    ''' </summary>
    Private Sub DailySlaesReportOutletwiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DailySlaesReportOutletwiseToolStripMenuItem.Click, RestaurantSalesDailyToolStripMenuItem.Click
        If PWCheck(117, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_F12Sales)
    End Sub
    Private Sub DSalesReportComplementaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DSalesReportComplementaryToolStripMenuItem.Click
        LoadForm(Frm_Complementary)
    End Sub
    Private Sub FSalesReportDaywiseWithTaxDiscountDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FSalesReportDaywiseWithTaxDiscountDetailsToolStripMenuItem.Click
        LoadForm(Frm_F12Full1)
    End Sub
    Private Sub HMSConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HMSConfigurationToolStripMenuItem.Click
        If PWCheck(55, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Settings)
    End Sub
    Private Sub WaiterListAddDeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WaiterListAddDeleteToolStripMenuItem.Click
        LoadForm(Frm_Waiter)
    End Sub
    Private Sub TablesAdditionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TablesAdditionToolStripMenuItem.Click
        ' The tables form opens modally with no permission check.
        Frm_Tables.ShowDialog()
    End Sub
    Private Sub UserMaintanenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserMaintanenceToolStripMenuItem.Click
        LoadForm(Frm_Users)
    End Sub
    Private Sub GrantingPermissionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrantingPermissionToolStripMenuItem.Click
        If PWCheck(106, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GrantPermission)
    End Sub
    ''' <summary>
    ''' Two menu items open the telephone directory, which is the same form as the TSBTeledir
    ''' toolbar button.
    ''' </summary>
    Private Sub TelephoneIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TelephoneIndexToolStripMenuItem.Click, TelephoneIndexBookToolStripMenuItem.Click
        LoadForm(Frm_TeleDir)
    End Sub
    Private Sub CreateCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateCompanyToolStripMenuItem.Click
        ' Company creation follows the same user-1-only rule as channel maintenance.
        If User.Number <> 1 Then
            MsgBox("Contact JalleLin....This option is restricted to JalleLin only")
        Else
            LoadForm(Frm_CreateCo)
        End If
    End Sub
    Private Sub EditCompanyDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditCompanyDetailsToolStripMenuItem.Click
        If PWCheck(24, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_EditCo)
    End Sub
    Private Sub CompanyLogoSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyLogoSettingToolStripMenuItem.Click
        If PWCheck(25, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_CompanyLogo)
    End Sub
    Private Sub GLTxnMonthwiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLTxnMonthwiseToolStripMenuItem.Click
        If PWCheck(28, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GLTxn)
    End Sub
    ''' <summary>
    ''' Two menu entries share the happy-hours form, with no permission check.
    ''' </summary>
    Private Sub HappyHourSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HappyHourSettingToolStripMenuItem.Click, HappyHoursSettingToolStripMenuItem.Click
        LoadForm(Frm_HappyHours)
    End Sub
    Private Sub ECollectiveDuesOfSundryDebtorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Click
        ' Permission 114 gates the sundry-debtors dues report, which opens the Shift+F12 form.
        If PWCheck(114, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ShiftF12)
    End Sub
    Private Sub GLAccountOpeningToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLAccountOpeningToolStripMenuItem.Click
        If PWCheck(36, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GLOpen)
    End Sub
End Class
