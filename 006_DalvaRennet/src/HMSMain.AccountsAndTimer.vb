' Handles the main window's menu and toolbar clicks and runs its periodic housekeeping timer. Most
' menu handlers follow one pattern: PWCheck with a service number gates the action, and LoadForm
' opens the target form. Billing entries must also pass CheckWaiter. Login and logout share one
' menu item, and in cash box mode logout goes through closing the cash box before LogOutME.
' Timer1_Tick refreshes the status bar and enforces idle exit and auto-logout; on designated
' computers it also watches two heartbeat counters in comtest1 and posts extra-bed and auto-bill
' charges late in the evening, with a static flag keeping those checks from overlapping. Option
' Compare Text makes = and <> string comparisons in this file case-insensitive, so autobill = "Y"
' also matches "y".
Option Compare Text
Imports JalroDex.MenuCls
Imports JalroDex.Printing
Imports System.Data.SqlClient
Partial Public Class HMSMain
    Inherits System.Windows.Forms.Form

    Private Sub LoginToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnLogin.Click
        ' The item's caption decides the action: a caption containing "Login" opens the password
        ' dialog, and any other caption is treated as a logged-in session to end.
        If MnLogin.Text.Contains("Login") Then
            PW.ShowDialog()
        Else
            If G_CashBox = 1 Then
                ' Checks whether this computer and user still have a cashboxuser row whose status
                ' is not 'N'. The query always returns one row, with cnt 1 or 0. Quotes in the
                ' names are doubled so they stay inside the SQL string literals.
                Dim ABCD As DataRow = GetDR("if exists (select * from cashboxuser where computername='" & Replace(ThisComputerName, "'", "''") & "' and usernm='" & Replace(User.Name, "'", "''") & "' and status<>'N') select cnt=1 else select cnt=0", 0, 1000000)
                If ABCD("cnt") = 1 Then
                    ' An open cash box has to go through the closing form rather than a direct
                    ' logout.
                    Frm_CashBoxClose.ShowDialog()
                Else
                    LogOutME(0)
                End If
            Else
                ' Without cash box mode, any open cashboxuser rows for this computer and user are
                ' set to 'N' before logging out. If there are none, the statement changes nothing.
                ExecuteSQL("if exists (select * from cashboxuser where computername='" & Replace(ThisComputerName, "'", "''") & "' and usernm='" & Replace(User.Name, "'", "''") & "' and status<>'N') update cashboxuser set status='N' where status <>'N' and computername='" & Replace(ThisComputerName, "'", "''") & "' and usernm='" & Replace(User.Name, "'", "''") & "'", 0, 999999999, "org")
                LogOutME(0)
            End If
        End If
    End Sub
    Private Sub SalesReportCategorywiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReportCategorywiseToolStripMenuItem.Click
        ' Report and tool entries are gated by PWCheck with their own service number. When the
        ' check fails the handler returns and the form is never opened.
        If Not PWCheck(145, 0, 0, "None", 0) Then Return
        LoadForm(Frm_SalesRpt_Cat)
    End Sub

    Private Sub SalesReportConsolidatedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReportConsolidatedToolStripMenuItem.Click
        If Not PWCheck(159, 0, 0, "None", 0) Then Return
        LoadForm(Frm_F12Total)
    End Sub

    Private Sub CSalesReportTimewiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSalesReportTimewiseToolStripMenuItem.Click
        ' Opens without a PWCheck gate, unlike most entries here.
        LoadForm(Frm_SaleTimeWise)
    End Sub

    Private Sub ESalesReportWaiterwiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ESalesReportWaiterwiseToolStripMenuItem.Click
        If Not PWCheck(233, 0, 0, "None", 0) Then Return
        LoadForm(Frm_WaiterWiseSale)
    End Sub

    Private Sub GSalesReportDoorDeliveryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GSalesReportDoorDeliveryToolStripMenuItem.Click
        LoadForm(Frm_DDly)
    End Sub

    Private Sub MenuListPrintingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuListPrintingToolStripMenuItem.Click
        LoadForm(Frm_Recipe_Menu)
    End Sub

    Private Sub MizaStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MizaStockToolStripMenuItem.Click
        LoadForm(Frm_MizaStock)
    End Sub

    Private Sub MnCashBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnCashBook.Click
        If Not PWCheck(29, 0, 0, "None", 0) Then Return
        LoadForm(Frm_CashBook)
    End Sub
    ''' <summary>
    ''' One handler serves two menu items, so both open petty cash under the same service number
    ''' 101.
    ''' </summary>
    Private Sub MnPettyCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnPettyCash.Click, PettyCashToolStripMenuItem.Click
        If Not PWCheck(101, 0, 0, "None", 0) Then Return
        LoadForm(Frm_PettyCash_New)
    End Sub
    ''' <summary>
    ''' Two menu items share this handler and the voucher posting service number 26.
    ''' </summary>
    Private Sub VoucherPostingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoucherPostingToolStripMenuItem.Click, VoucherPostingToolStripMenuItem1.Click
        If Not PWCheck(26, 0, 0, "None", 0) Then Return
        LoadForm(Frm_VPost_New)
    End Sub

    Private Sub ChangeDataBaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeDataBaseToolStripMenuItem.Click
        Frm_Database.Show()
    End Sub

    Private Sub LedgersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgersToolStripMenuItem.Click
        If Not PWCheck(27, 0, 0, "None", 0) Then Return
        LoadForm(Frm_Ledger)
    End Sub
    Private Sub MnSundryDebtorsCollectiveDues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnSundryDebtorsCollectiveDues.Click
        If Not PWCheck(114, 0, 0, "None", 0) Then Return
        LoadForm(Frm_ShiftF12)
    End Sub

    Private Sub TrialBalanceDiffFormatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrialBalanceDiffFormatToolStripMenuItem.Click
        If Not PWCheck(30, 0, 0, "None", 0) Then Return
        LoadForm(Frm_Trial11)
    End Sub

    Private Sub BalanceSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceSheetToolStripMenuItem.Click
        If Not PWCheck(33, 0, 0, "None", 0) Then Return
        LoadForm(Frm_BLSheet)
    End Sub

    Private Sub BankBalanceReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankBalanceReportToolStripMenuItem.Click
        If Not PWCheck(34, 0, 0, "None", 0) Then Return
        LoadForm(Frm_BankBalance)
    End Sub
    Private Sub ABalanceInGLAccountsGroupWiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABalanceInGLAccountsGroupWiseToolStripMenuItem.Click
        If Not PWCheck(161, 0, 0, "None", 0) Then Return
        LoadForm(Frm_GLGroupWise)
    End Sub
    Private Sub BTradingProfitLossAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTradingProfitLossAccountToolStripMenuItem.Click
        If Not PWCheck(199, 0, 0, "None", 0) Then Return
        LoadForm(Frm_PL)
    End Sub

    ''' <summary>
    ''' Uses the same service number 33 as the balance sheet item above but opens Frm_BS, so one
    ''' permission governs both balance sheet forms.
    ''' </summary>
    Private Sub CBalanceSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBalanceSheetToolStripMenuItem.Click
        If Not PWCheck(33, 0, 0, "None", 0) Then Return
        LoadForm(Frm_BS)
    End Sub

    Private Sub FJournalVoucherContinuousPrintingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FJournalVoucherContinuousPrintingToolStripMenuItem.Click
        ' Journal printing and the ledger total format both reuse the ledger's service number 27.
        If Not PWCheck(27, 0, 0, "None", 0) Then Return
        LoadForm(Frm_Journal)
    End Sub

    Private Sub GLedgerOfAccountsTotalNewFormatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLedgerOfAccountsTotalNewFormatToolStripMenuItem.Click
        If Not PWCheck(27, 0, 0, "None", 0) Then Return
        LoadForm(Frm_Ledger_Total)
    End Sub

    Private Sub HCashFlowStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HCashFlowStatementToolStripMenuItem.Click
        If Not PWCheck(32, 0, 0, "None", 0) Then Return
        LoadForm(Frm_CashFlow)
    End Sub

    Private Sub SettingPermissibleDaysForVoucherPostingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Click
        If Not PWCheck(106, 0, 0, "None", 0) Then Return
        LoadForm(Frm_UserVPDays)
    End Sub

    Private Sub AddingMachineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddingMachineToolStripMenuItem.Click
        Frm_Adding_Machine.Show()
    End Sub

    Private Sub AccessLogAnalysisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccessLogAnalysisToolStripMenuItem.Click
        LoadForm(Frm_AcclogReader)
    End Sub

    Private Sub ServiceARenumberingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceARenumberingToolStripMenuItem.Click
        If Not PWCheck(193, 0, 0, "None", 0) Then Return
        LoadForm(Frm_KitRenumbering)
    End Sub

    Private Sub ASetDMPPrinterForReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ASetDMPPrinterForReportsToolStripMenuItem.Click
        LoadForm(Frm_SetPrinter)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click, TSMDirectBilling.Click
        ' Direct billing is wired to two menu items. It passes service number 0 to PWCheck and
        ' then refuses to open unless CheckWaiter succeeds.
        If Not PWCheck(0, 0, 0, "None", 0) Then Return
        If Not CheckWaiter() Then
            MsgBox("Please Update Waiter List")
            Return
        End If
        LoadForm(Frm_KitchenNEW)
    End Sub

    Private Sub FlexiRateBillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexiRateBillingToolStripMenuItem.Click
        ' Same gate as direct billing: PWCheck with service 0, then the waiter list check.
        If Not PWCheck(0, 0, 0, "None", 0) Then Return
        If Not CheckWaiter() Then
            MsgBox("Please Update Waiter List")
            Return
        End If
        LoadForm(Frm_FlexiRateBillingNEW)
    End Sub
    '' Running Orders
    Private Sub RunningOrdersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunningOrdersToolStripMenuItem.Click
        'check permission on top
        If User.Number = 0 Then PWCheck(11, 0, 0, "None", 0)
        Using cn As New SqlConnection(CnString)
            cn.Open()
            ' Lists type 1 outlets for which servicepermission grants this user service 11 with
            ' permission 'Y'. Reading the first row is enough to know that at least one outlet
            ' exists.
            Dim sql As SqlCommand = New SqlCommand("select * from co_rest_ol where ocode in (select outlet from servicepermission where userno=" & User.Number & " and outlettype=1 and permission='Y' and serviceno=11)", cn)
            Dim dr As SqlDataReader = sql.ExecuteReader
            If dr.Read Then
                If Not CheckWaiter() Then
                    MsgBox("Please Update Waiter List")
                    Return
                End If
                ' The kitchen order form opens only when the user has a permitted outlet and the
                ' waiter list check passes.
                LoadForm(Frm_Kitchen_KOT)
            Else
                MsgBox("You do not seem to have permission for any of the outlets")
                Return
            End If
        End Using
    End Sub
    Private Sub TSBRunningOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBRunningOrder.Click
        ' Toolbar twin of the Running Orders menu item with identical logic, so a change to one
        ' has to be repeated in the other.
        If User.Number = 0 Then PWCheck(11, 0, 0, "None", 0)
        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim sql As SqlCommand = New SqlCommand("select * from co_rest_ol where ocode in (select outlet from servicepermission where userno=" & User.Number & " and outlettype=1 and permission='Y' and serviceno=11)", cn)
            Dim dr As SqlDataReader = sql.ExecuteReader
            If dr.Read Then
                If Not CheckWaiter() Then
                    MsgBox("Please Update Waiter List")
                    Return
                End If
                LoadForm(Frm_Kitchen_KOT)
            Else
                MsgBox("You do not seem to have permission for any of the outlets")
                Return
            End If

        End Using
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMRunningOrderBill.Click
        ' Menu entry for the running order bill. The toolbar button below opens the same form
        ' under the same service number 99.
        If Not PWCheck(99, 0, 0, "None", 0) Then Return
        LoadForm(Frm_KOT_Final)
    End Sub

    Private Sub TSBRunningBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBRunningBill.Click
        If Not PWCheck(99, 0, 0, "None", 0) Then Return
        LoadForm(Frm_KOT_Final)
    End Sub

    Private Sub RunningOrderSettlementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunningOrderSettlementToolStripMenuItem.Click
        If Not PWCheck(100, 0, 0, "None", 0) Then Return
        LoadForm(Frm_KOT_Pymt)
    End Sub

    Private Sub TSBRunningOrderSettlement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBRunningOrderSettlement.Click
        ' Toolbar twin of the settlement menu item, gated by the same service number 100.
        If Not PWCheck(100, 0, 0, "None", 0) Then Return
        LoadForm(Frm_KOT_Pymt)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Static locals keep their values between ticks. EPBXWacth and CNTCHKFile count
        ' consecutive failed heartbeat checks, and CHKAUTOCHEQ keeps the watcher blocks off while
        ' one of them is posting or showing a warning.
        Static RL As Integer = 6000000
        Static EPBXWacth As Integer
        Static CHKAUTOCHEQ As Boolean
        Static LATDOWNLOAD As DateTime = Now
        Static CNTCHKFile As Integer
        Dim BalanceRoom As Integer
        Dim EXTBED As DataSet = New DataSet
        Dim li As LASTINPUTINFO
        Dim IleTimeL As Long
        Dim IdleTime As Integer = 1800
        Dim SMSWatchers() As String
        'Code for Idle Time 
        TSSLDate.Text = Now.ToShortDateString
        TSSLTime.Text = Now.ToShortTimeString
        li.cbSize = Len(li)
        ' GetLastInputInfo puts the tick count of the last keyboard or mouse input into li.dwTime;
        ' the structure size has to be set in cbSize before the call.
        GetLastInputInfo(li)
        ' Show Idle time in seconds
        IleTimeL = (FormatNumber((GetTickCount() - li.dwTime) / 1000, 2))
        ' Shows idle time as minutes and seconds joined by a period. For 125 seconds,
        ' Int(125/60)=2 is padded to "002" and 125 Mod 60 = 5 to "05", giving "002.05".
        TSSLIdleTime.Text = Format(Int(IleTimeL / 60), "#000") & Chr(46) & Format(IleTimeL Mod 60, "#00")
        ' G_Exit is cleared on every tick and set only just before an idle-triggered
        ' Application.Exit.
        G_Exit = False
        If Not NoStop Then
            ' The backup computer is exempt from the idle exit; the names are compared upper-cased
            ' and trimmed. G_IdleTime is in minutes, hence the multiplication by 60.
            If UCase(G_BackupComputer) <> UCase(Trim(ThisComputerName)) Then
                If IleTimeL > (G_IdleTime * 60) Then
                    G_Exit = True
                    Application.Exit()
                End If
            End If

            ' Auto-logout covers every computer, the backup included, unless NoStop is set. For
            ' example, G_AutoLogoutTime 10 triggers once idle time passes 600 seconds.
            If IleTimeL > (G_AutoLogoutTime * 60) Then LogOutME(1)
        End If
        If Not CHKAUTOCHEQ Then
            ' Only the computer named in the G_EPBXWatcher setting runs the EPBX heartbeat check.
            If Trim(UCase(RSSETTING!G_EPBXWatcher)) = UCase(Trim(ThisComputerName)) Then
                ' The batch returns cnt 0 when a comtest1 row has epbx equal to system, and then
                ' also advances system by one, resetting it to 0 once it exceeds 5000; otherwise
                ' cnt is 1. Because of that advance, a later check returns 0 only if something
                ' else has brought epbx up to the new system value.
                Dim ABCD As DataRow = GetDR("set nocount on declare @cnt int if exists (select * from comtest1 where epbx=system) begin select @cnt=system from comtest1 if @cnt > 5000 update comtest1 set system=0 else update comtest1 set system=system+1 set @cnt=0  end else  begin set @cnt=1 end set nocount off select cnt=@cnt", 0, 1000000)
                ' If no row comes back, the counter is left unchanged rather than counted as a
                ' failure.
                If Not IsNothing(ABCD) Then
                    If ABCD("cnt") = 0 Then
                        EPBXWacth = 0
                    Else
                        EPBXWacth = EPBXWacth + 1
                    End If
                End If
                ' The warning appears after 21 consecutive failed checks, and the count restarts
                ' at 0. The flag is held for the modal dialog because the form's timer keeps
                ' ticking while the dialog is open.
                If EPBXWacth > 20 Then
                    CHKAUTOCHEQ = True
                    EPBXWacth = 0
                    Frm_EPBXWarning.ShowDialog()
                    CHKAUTOCHEQ = False
                End If
            End If
        End If
        If Not CHKAUTOCHEQ Then
            ' SMSWatcher is a comma-separated list of computer names, matched here by substring,
            ' so this computer takes part if its name appears anywhere in the list.
            If Trim(UCase(SMSWatcher)).Contains(UCase(Trim(ThisComputerName))) Then
                SMSWatchers = SMSWatcher.Split(",")
                ' Returns cnt 0 when a comtest1 row has sms equal to systemsms and 1 otherwise,
                ' without changing any data.
                Dim ABCD As DataRow = GetDR("set nocount on declare @cnt int if exists (select * from comtest1 where sms=systemsms) begin set @cnt=0  end else  begin set @cnt=1 end set nocount off select cnt=@cnt", 0, 1000000)
                If Not IsNothing(ABCD) Then
                    If ABCD("cnt") = 0 Then
                        CNTCHKFile = 0
                    Else
                        CNTCHKFile = CNTCHKFile + 1
                    End If
                End If
                ' Eleven consecutive mismatches raise the SMS warning, guarded by the flag in the
                ' same way as the EPBX warning.
                If CNTCHKFile > 10 Then
                    CHKAUTOCHEQ = True
                    CNTCHKFile = 0
                    Frm_SMSWarning.ShowDialog()
                    CHKAUTOCHEQ = False
                End If
                ' Only the first name in the list advances systemsms on each tick, resetting it to
                ' 0 once it passes 5000. That makes a single computer the driver of the counter
                ' that the sms column is compared with.
                If SMSWatchers(0).ToString.ToUpper.Trim = ThisComputerName.Trim.ToUpper Then
                    ExecuteSQL("set nocount on declare @cnt int  select @cnt=systemsms from comtest1 if @cnt > 5000 update comtest1 set systemsms=0 else update comtest1 set systemsms=systemsms+1", 0, 999999999, "org")
                End If
            End If

        End If
        If Not CHKAUTOCHEQ Then
            ' Extra-bed and auto-bill posting runs only on computers whose names appear in the
            ' EXBEDWatcher setting.
            If Trim(UCase(RSSETTING!EXBEDWatcher)).Contains(UCase(Trim(ThisComputerName))) Then
                ' Minutes since midnight. The window 1411 to 1428 covers 23:31 through 23:48; for
                ' example, 23:40 gives 1420.
                BalanceRoom = DateDiff(DateInterval.Minute, Today, Now)
                If BalanceRoom > 1410 And BalanceRoom < 1429 Then
                    ' Loads occupied rooms (gno not 0) whose guest has autobill 'Y' into the
                    ' exbroom table, with head computed as the male plus female count.
                    If ExecuteSQLDs(EXTBED, "select room.*,guest.male+guest.female head,autobill,stopextra,capacity from room join guest on room.gno=guest.gno and guest.autobill='Y' where room.gno<>0", "exbroom", 10000000, 0, "org") Then

                        ' Held true for the whole loop so the other watcher blocks stay off while
                        ' postings run.
                        CHKAUTOCHEQ = True
                        Try
                            For i As Integer = 0 To EXTBED.Tables("exbroom").Rows.Count - 1
                              ' Each row has its own Try, so a failed posting is logged and the
                              ' remaining rooms are still processed.
                              Try
                                ' Extra-bed charges need the global g_exbed setting on and
                                ' stopextra off for the room. For example, capacity 2 with 2 males
                                ' and 1 female gives head 3, which exceeds capacity and posts.
                                If RSSETTING!g_exbed And Not EXTBED.Tables("exbroom").Rows(i)!stopextra Then
                                    If EXTBED.Tables("exbroom").Rows(i)!head > EXTBED.Tables("exbroom").Rows(i)!capacity Then
                                        ' spexro receives the guest number, today's date as day,
                                        ' short month name and four-digit year, the head count and
                                        ' the room number.
                                        ExecuteSQL("exec spexro " & EXTBED.Tables("exbroom").Rows(i)!gno & ",'" & Format(Now, "dd MMM yyyy") & "'," & EXTBED.Tables("exbroom").Rows(i)!head & "," & EXTBED.Tables("exbroom").Rows(i)!rno, 0, 999999999, "org")
                                    End If
                                End If
                                ' The query already restricts rows to autobill 'Y', so each row
                                ' whose extra-bed step did not throw also calls spautobill with
                                ' the guest number and date.
                                If EXTBED.Tables("exbroom").Rows(i)!autobill = "Y" Then ExecuteSQL("exec spautobill " & EXTBED.Tables("exbroom").Rows(i)!gno & ",'" & Format(Now, "dd MMM yyyy") & "'", 1, 999999999, "org")
                              Catch rowEx As Exception
                                System.Diagnostics.Trace.TraceError("Room posting failed for row " & i & ": " & rowEx.Message)
                              End Try
                            Next
                            ' The flag is reset on the normal path here and in the outer Catch, so
                            ' a failure never leaves the watchers switched off.
                            CHKAUTOCHEQ = False
                        Catch ex As Exception
                            System.Diagnostics.Trace.TraceError("Room posting failed: " & ex.Message)
                            CHKAUTOCHEQ = False
                        End Try
                    End If
                End If
            End If
        End If
        ' The low bit of GetKeyState is the key's toggle state, so each status label is enabled
        ' while its key is toggled on.
        TSSLNum.Enabled = (JalroDex.Win32API.GetKeyState(144) And 1) = 1
        TSSLINS.Enabled = (JalroDex.Win32API.GetKeyState(45) And 1) = 1
        TSSLCAPS.Enabled = (JalroDex.Win32API.GetKeyState(20) And 1) = 1
        ' The title bar is rebuilt on every tick from the hotel name and user, with the cash box
        ' user added only when G_CashBox is 1.
        Me.Text = G_HotelName & "-" & "User:" & User.Name & IIf(G_CashBox = 1, " :: Cash Box User : " + CBUser, "")

    End Sub

    Private Sub HideDalvaRenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideDalvaRenToolStripMenuItem.Click
        ' Hiding keeps the application running with the window hidden; the resume item shows it
        ' again.
        Me.Hide()
    End Sub

    Private Sub ResumeDalvaRenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResumeDalvaRenToolStripMenuItem.Click
        Me.Show()
    End Sub

    Private Sub ExitDalvaRenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitDalvaRenToolStripMenuItem.Click
        ' Closes the main form, in contrast with the idle path, which calls Application.Exit.
        Me.Close()
    End Sub

    Private Sub ServiceTaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceTaxToolStripMenuItem.Click
        If Not PWCheck(833, 0, 0, "None", 0) Then Return
        LoadForm(Frm_STTable)
    End Sub

    Private Sub MnAddChannel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnAddChannel2.Click
        ' Only user number 1 may open this; anyone else gets the message and the handler returns.
        If User.Number <> 1 Then
            MsgBox("Contact JalleLin....This option is restricted to JalleLin only")
            Return
        End If
        ' TravelDesk is cleared on the shared form before LoadForm opens it.
        Frm_PhOutletOpen.TravelDesk = False
        LoadForm(Frm_PhOutletOpen)
    End Sub

    Private Sub TSMServiceBBilling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMServiceBBilling.Click
        ' Billing here uses the service 0 gate without the waiter list check that the restaurant
        ' billing entries require.
        If Not PWCheck(0, 0, 0, "None", 0) Then Return
        LoadForm(Frm_Phone)
    End Sub

    Private Sub TSMServiceBSelesReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMServiceBSelesReports.Click
        If Not PWCheck(46, 0, 0, "None", 0) Then Return
        LoadForm(Frm_ServiceBSalesReport)
    End Sub

    Private Sub BussinessTodayDiffFormatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BussinessTodayDiffFormatToolStripMenuItem.Click
    End Sub

    Private Sub FreeFoodCouponsIssueDuplicateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreeFoodCouponsIssueDuplicateToolStripMenuItem.Click
        If Not PWCheck(182, 0, 0, "None", 0) Then Return
        LoadForm(Frm_FoodCoupon1)
    End Sub

    Private Sub NewGLGroupAddtionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGLGroupAddtionToolStripMenuItem.Click
        ' Each chart-of-accounts maintenance entry has its own service number: 38, 39 and 40 in
        ' turn.
        If Not PWCheck(38, 0, 0, "None", 0) Then Return
        LoadForm(Frm_GLFlag_Edit)
    End Sub

    Private Sub ChartOfAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartOfAccountsToolStripMenuItem.Click
        If Not PWCheck(39, 0, 0, "None", 0) Then Return
        LoadForm(Frm_Chart)
    End Sub

    Private Sub EnteringOpeningBalanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnteringOpeningBalanceToolStripMenuItem.Click
        If Not PWCheck(40, 0, 0, "None", 0) Then Return
        LoadForm(Frm_OpgBal)
    End Sub

    Private Sub LinkingAccountsForBalanceReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkingAccountsForBalanceReportToolStripMenuItem.Click
        If Not PWCheck(160, 0, 0, "None", 0) Then Return
        LoadForm(Frm_Linker)
    End Sub

    Private Sub RewritingOfBooksOnErrorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RewritingOfBooksOnErrorToolStripMenuItem.Click
        If Not PWCheck(103, 0, 0, "None", 0) Then Return
        LoadForm(Frm_Rewrite)
    End Sub
    Private Sub DeletionOfUnusedGLAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeletionOfUnusedGLAccountsToolStripMenuItem.Click
        If Not PWCheck(167, 0, 0, "None", 0) Then Return
        LoadForm(Frm_RemoveGL)
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Shares service number 167 with the deletion of unused GL accounts, so one permission
        ' controls both.
        If Not PWCheck(167, 0, 0, "None", 0) Then Return
        LoadForm(Frm_BalanceTrFr)
    End Sub

    Private Sub DetachingFinancialYearsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetachingFinancialYearsToolStripMenuItem.Click
        ' Detaching financial years has its own service number, 701.
        If Not PWCheck(701, 0, 0, "None", 0) Then Return
        LoadForm(Frm_FYDetach)
    End Sub

    Private Sub TSMOnAcReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMOnAcReceipt.Click
        ' The on-account receipt and the on-account register below share service number 102.
        If Not PWCheck(102, 0, 0, "None", 0) Then Return
        LoadForm(Frm_OnAcRc)
    End Sub

    Private Sub TSMOnACRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMOnACRegister.Click
        If Not PWCheck(102, 0, 0, "None", 0) Then Return
        LoadForm(Frm_OnAcReg)
    End Sub

End Class
