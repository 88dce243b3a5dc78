' Main MDI window of the application. On load it shows or hides toolbar items by tag. It switches
' between login and logout, and opens nearly every other screen from menu items and toolbar
' buttons. Most handlers first call PWCheck with a number and open the form through LoadForm only
' when it returns True. Several handlers serve a menu item and a toolbar button at once, so both
' share one check. Closing this window ends the whole application.
Option Compare Text

Public Class PowerTA

    ''' <summary>
    ''' Hides the database picker, then shows items tagged "fa" only when P_FA is set and items
    ''' tagged "td" only when P_TD is set. Items with other tags keep their designer visibility.
    ''' </summary>
    Private Sub PowerTA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Frm_Database.Hide()
        ' Mono sizes an AutoSize MDI container down to its children, where Windows shows it maximised: there it keeps its own size.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then AutoSize = False
        Dim j As ToolStripItem
        For Each j In ToolStrip1.Items
            ' Tag is an Object compared with a string under Option Compare Text, so "FA" matches
            ' as well; an item with no tag matches neither.
            If j.Tag = "fa" Then j.Visible = P_FA
            If j.Tag = "td" Then j.Visible = P_TD
        Next
    End Sub

    ''' <summary>
    ''' End stops the application at once, so every other open form goes with this window.
    ''' </summary>
    Private Sub PowerTA_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        End
    End Sub

    ''' <summary>
    ''' User.Number 0 means no one is logged in, and the click opens the login dialog; otherwise the
    ''' click logs the user out.
    ''' </summary>
    Private Sub MNLogin_Click(sender As Object, e As EventArgs) Handles MNLogin.Click
        If User.Number = 0 Then
            PW.ShowDialog()
        Else
            LogOutME()
        End If
    End Sub

    ''' <summary>
    ''' Logs the current user out: records it through spupdusr, closes every child window and resets
    ''' User. On Error Resume Next lets each step run even when an earlier one fails, so a failed
    ''' database call still ends the session here. Passing auto other than 0 skips the message.
    ''' </summary>
    Sub LogOutME(Optional ByVal auto As Integer = 0)
        On Error Resume Next
        G_LogOUT = 0
        ' Apostrophes in the computer name are doubled so it stays one SQL string literal. The
        ' user number is read here, before User is reset below.
        ExecuteSQL("exec spupdusr ' ','" & G_Version & "',2," & User.Number & ",0,'','" & Replace(ThisComputerName, "'", "''") & "'", 0, 999999999, "org")
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        User.Name = "Not Logged In" : User.Number = 0
        If auto = 0 Then MsgBox("You are logged out")
    End Sub

    ''' <summary>
    ''' Serves both the menu Exit and the context-menu Close; both lead through FormClosed and end
    ''' the application.
    ''' </summary>
    Private Sub MNExit_Click(sender As Object, e As EventArgs) Handles MNExit.Click, CMClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the child windows but leaves the user logged in, unlike LogOutME.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseAllToolStripMenuItem.Click
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Hides this main window from its context menu; CMShow brings it back, and the application
    ''' keeps running in between.
    ''' </summary>
    Private Sub CMHide_Click(sender As Object, e As EventArgs) Handles CMHide.Click
        Me.Hide()
    End Sub

    Private Sub CMShow_Click(sender As Object, e As EventArgs) Handles CMShow.Click
        Me.Show()
    End Sub

    ''' <summary>
    ''' Only user number 1 may create a company; any other user gets a message instead.
    ''' </summary>
    Private Sub CreateCompanyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateCompanyToolStripMenuItem.Click
        If User.Number <> 1 Then
            MsgBox("Contact JalleLin....This option is restricted to JalleLin only")
        Else
            LoadForm(Frm_CreateCo)
        End If
    End Sub

    ''' <summary>
    ''' Same user-1 rule. TravelDesk is set on the form's default instance before LoadForm, so the
    ''' value is in place when the form opens.
    ''' </summary>
    Private Sub TravelDeskNewChannelOpeningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TravelDeskNewChannelOpeningToolStripMenuItem.Click
        If User.Number <> 1 Then
            MsgBox("Contact JalleLin....This option is restricted to JalleLin only")
            Exit Sub
        End If
        Frm_PhOutletOpen.TravelDesk = True
        LoadForm(Frm_PhOutletOpen)
    End Sub

    ''' <summary>
    ''' Opens with no PWCheck, as do the printer and access-log analysis screens below.
    ''' </summary>
    Private Sub AccountSettingForTravelDeskVoucherPostingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccountSettingForTravelDeskVoucherPostingToolStripMenuItem.Click
        LoadForm(Frm_TravelDeskAccountSetting)
    End Sub

    Private Sub ABalanceInGLAccountsGroupWiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ABalanceInGLAccountsGroupWiseToolStripMenuItem.Click
        If PWCheck(161, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GLGroupWise)
    End Sub

    Private Sub ASetDMPPrinterForReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ASetDMPPrinterForReportsToolStripMenuItem.Click
        LoadForm(Frm_SetPrinter)
    End Sub

    Private Sub AccessLogAnalysisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccessLogAnalysisToolStripMenuItem.Click
        LoadForm(Frm_AcclogReader)
    End Sub

    ''' <summary>
    ''' The log initializer is guarded by check 216, while the log analysis above is not.
    ''' </summary>
    Private Sub AccessLogInitializerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccessLogInitializerToolStripMenuItem.Click
        If PWCheck(216, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_AccLogInit)
    End Sub

    ''' <summary>
    ''' Shown through Show rather than LoadForm and without a check, like the calculator and the
    ''' database picker further down.
    ''' </summary>
    Private Sub AddingMachineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddingMachineToolStripMenuItem.Click
        Frm_Adding_Machine.Show()
    End Sub

    Private Sub BTradingProfitLossAccountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BTradingProfitLossAccountToolStripMenuItem.Click
        If PWCheck(199, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_PL)
    End Sub

    ''' <summary>
    ''' Check 33 guards both Frm_BLSheet here and Frm_BS below. MnTBDiff opens the same Frm_BLSheet
    ''' under check 30.
    ''' </summary>
    Private Sub BalanceSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BalanceSheetToolStripMenuItem.Click
        If PWCheck(33, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BLSheet)
    End Sub

    Private Sub BankBalanceReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BankBalanceReportToolStripMenuItem.Click
        If PWCheck(34, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BankBalance)
    End Sub

    ''' <summary>
    ''' PWCheck is called with 0 here, in the same way as the other guarded screens.
    ''' </summary>
    Private Sub BlockingOfFinancialYearTransactionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlockingOfFinancialYearTransactionsToolStripMenuItem.Click
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BlockFY)
    End Sub

    Private Sub CBalanceSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CBalanceSheetToolStripMenuItem.Click
        If PWCheck(33, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BS)
    End Sub

    Private Sub CServiceNumberMasterDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CServiceNumberMasterDataToolStripMenuItem.Click
        If PWCheck(107, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ServiceNos)
    End Sub

    ''' <summary>
    ''' Three controls share this handler and check 59.
    ''' </summary>
    Private Sub ChalanViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChalanViewToolStripMenuItem.Click, ToolStripButton15.Click, ToolStripMenuItem9.Click
        If PWCheck(59, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ChalanDP)
    End Sub

    Private Sub ChartOfAccountsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChartOfAccountsToolStripMenuItem.Click
        If PWCheck(39, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Chart)
    End Sub

    Private Sub CompanyLogoSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompanyLogoSettingToolStripMenuItem.Click
        If PWCheck(25, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_CompanyLogo)
    End Sub

    ''' <summary>
    ''' The menu item and TSBTally open the same form with no check.
    ''' </summary>
    Private Sub ContraEntryCheckingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContraEntryCheckingToolStripMenuItem.Click, TSBTally.Click
        LoadForm(Frm_TallyNew)
    End Sub

    Private Sub DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Click
        LoadForm(Frm_AgeAnalysis)
    End Sub

    Private Sub DLoginStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DLoginStatusToolStripMenuItem.Click
        LoadForm(Frm_LOG)
    End Sub

    Private Sub DToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DToolStripMenuItem.Click
        If PWCheck(841, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BR)
    End Sub

    Private Sub DeletionOfUnusedGLAccountsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeletionOfUnusedGLAccountsToolStripMenuItem.Click
        If PWCheck(167, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_RemoveGL)
    End Sub

    Private Sub DetachingFinancialYearsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetachingFinancialYearsToolStripMenuItem.Click
        If PWCheck(701, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_FYDetach)
    End Sub

    Private Sub EBankAccountReconciliationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EBankAccountReconciliationToolStripMenuItem.Click
        If PWCheck(818, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Recon)
    End Sub

    ''' <summary>
    ''' Three controls share this handler and check 114.
    ''' </summary>
    Private Sub ECollectiveDuesOfSundryDebtorsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Click, MnSundryDebtorsCollectiveDues.Click, TSBSundryDR.Click
        If PWCheck(114, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ShiftF12)
    End Sub

    Private Sub EditCompanyDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditCompanyDetailsToolStripMenuItem.Click
        If PWCheck(24, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_EditCo)
    End Sub

    Private Sub EnteringOpeningBalanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnteringOpeningBalanceToolStripMenuItem.Click
        If PWCheck(40, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_OpgBal)
    End Sub

    ''' <summary>
    ''' Journal printing, Ledgers and the total-format ledger all share check 27.
    ''' </summary>
    Private Sub FJournalVoucherContinuousPrintingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FJournalVoucherContinuousPrintingToolStripMenuItem.Click
        If PWCheck(27, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Journal)
    End Sub

    Private Sub GLAccountOpeningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GLAccountOpeningToolStripMenuItem.Click
        If PWCheck(36, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GLOpen)
    End Sub

    Private Sub GLTxnMonthwiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GLTxnMonthwiseToolStripMenuItem.Click, TSBGLTxn.Click
        If PWCheck(28, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GLTxn)
    End Sub

    Private Sub GLedgerOfAccountsTotalNewFormatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GLedgerOfAccountsTotalNewFormatToolStripMenuItem.Click
        If PWCheck(27, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Ledger_Total)
    End Sub

    ''' <summary>
    ''' Check 106 also guards the permissible-days form below.
    ''' </summary>
    Private Sub GrantingPermissionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrantingPermissionToolStripMenuItem.Click, TSBGrandPermission.Click
        If PWCheck(106, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GrantPermission)
    End Sub

    Private Sub HCashFlowStatementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HCashFlowStatementToolStripMenuItem.Click
        If PWCheck(32, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_CashFlow)
    End Sub

    ''' <summary>
    ''' The menu item and its toolbar button share check 55.
    ''' </summary>
    Private Sub HMSConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HMSConfigurationToolStripMenuItem.Click, TSBHMSConfoguration.Click
        If PWCheck(55, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Settings)
    End Sub

    Private Sub ICashFlowStatementPLAccountsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ICashFlowStatementPLAccountsToolStripMenuItem.Click
        LoadForm(Frm_PLCashFlow)
    End Sub

    Private Sub LedgersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LedgersToolStripMenuItem.Click, TSBLedger.Click
        If PWCheck(27, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Ledger)
    End Sub

    Private Sub LinkingAccountsForBalanceReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LinkingAccountsForBalanceReportToolStripMenuItem.Click
        If PWCheck(160, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Linker)
    End Sub

    Private Sub MnCashBook_Click(sender As Object, e As EventArgs) Handles MnCashBook.Click, TSBCashBook.Click
        If PWCheck(29, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_CashBook)
    End Sub

    Private Sub MnPettyCash_Click(sender As Object, e As EventArgs) Handles MnPettyCash.Click, TLSPettyCash.Click
        If PWCheck(101, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_PettyCash_New)
    End Sub

    ''' <summary>
    ''' Opens the same form as BalanceSheet but under check 30, the check also used for Trial11.
    ''' </summary>
    Private Sub MnTBDiff_Click(sender As Object, e As EventArgs) Handles MnTBDiff.Click
        If PWCheck(30, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BLSheet)
    End Sub

    Private Sub NewGLGroupAddtionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewGLGroupAddtionToolStripMenuItem.Click
        If PWCheck(38, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GLFlag_Edit)
    End Sub

    ''' <summary>
    ''' Check 102 guards both the register here and the receipt form below.
    ''' </summary>
    Private Sub OnAcREGTSB_Click(sender As Object, e As EventArgs) Handles OnAcREGTSB.Click, TSMOnACRegister.Click
        If PWCheck(102, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_OnAcReg)
    End Sub

    ''' <summary>
    ''' The rate-period, rent-setting and travel-agent chalan screens open with no PWCheck.
    ''' </summary>
    Private Sub RatePeriodSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RatePeriodSettingToolStripMenuItem.Click
        LoadForm(Frm_TA_RatePeriod)
    End Sub

    Private Sub RentSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RentSettingsToolStripMenuItem.Click
        LoadForm(Frm_TA_RentSetting)
    End Sub

    Private Sub ReportOnTravelAgentWiseChalanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportOnTravelAgentWiseChalanceToolStripMenuItem.Click
        LoadForm(Frm_CHL_TAgent)
    End Sub

    Private Sub RewritingOfBooksOnErrorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RewritingOfBooksOnErrorToolStripMenuItem.Click, TSBRewrite.Click
        If PWCheck(103, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Rewrite)
    End Sub

    Private Sub SMSReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SMSReportToolStripMenuItem.Click
        LoadForm(Frm_SMSReports)
    End Sub

    Private Sub SearchVouchersByNarrationAmountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchVouchersByNarrationAmountToolStripMenuItem.Click
        LoadForm(Frm_SearchVoucher)
    End Sub

    ''' <summary>
    ''' STTABLENAME is set to sttabler, surrounding spaces included, before the form is loaded;
    ''' being global, it keeps that value for any later code that reads it.
    ''' </summary>
    Private Sub ServiceTaxMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceTaxMasterToolStripMenuItem.Click
        STTABLENAME = " sttabler "
        LoadForm(Frm_STTableR)
    End Sub

    Private Sub ServiceTaxSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceTaxSettingToolStripMenuItem.Click, ToolStripMenuItem13.Click
        LoadForm(Frm_TA_STTableNoForHotelBooking)
    End Sub

    Private Sub ServiceTaxTablesSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceTaxTablesSettingToolStripMenuItem.Click
        If PWCheck(833, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_STTable)
    End Sub

    Private Sub ServiceTaxToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ServiceTaxToolStripMenuItem1.Click
        LoadForm(Frm__PBACCSTReport)
    End Sub

    Private Sub SettingPermissibleDaysForVoucherPostingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Click
        If PWCheck(106, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_UserVPDays)
    End Sub

    Private Sub TSBVPost_Click(sender As Object, e As EventArgs) Handles TSBVPost.Click, VoucherPostingToolStripMenuItem.Click
        If PWCheck(26, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_VPost_New)
    End Sub

    Private Sub TSISubGroupingPL_Click(sender As Object, e As EventArgs) Handles TSISubGroupingPL.Click
        LoadForm(Frm_PLGroup)
    End Sub

    Private Sub TSMOnAcReceipt_Click(sender As Object, e As EventArgs) Handles TSMOnAcReceipt.Click, ToolStripButton1.Click
        If PWCheck(102, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_OnAcRc)
    End Sub

    ''' <summary>
    ''' Both chalan-opening forms share check 57.
    ''' </summary>
    Private Sub TTChalanOpeningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TTChalanOpeningToolStripMenuItem.Click, ToolStripButton11.Click
        If PWCheck(57, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Chalan1)
    End Sub

    Private Sub TelephoneIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TelephoneIndexToolStripMenuItem.Click, TSBTeledir.Click
        LoadForm(Frm_TeleDir)
    End Sub

    Private Sub TicketingChalanOpeningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TicketingChalanOpeningToolStripMenuItem.Click, ToolStripButton13.Click
        If PWCheck(57, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Chalan2)
    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click, TrialBalanceDiffFormatToolStripMenuItem.Click
        If PWCheck(30, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Trial11)
    End Sub

    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        LoadForm(Frm_ActivateGL)
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        LoadForm(Frm_Vou_View)
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Check 167 also guards deletion of unused GL accounts.
        If PWCheck(167, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BalanceTrFr)
    End Sub

    ''' <summary>
    ''' Check 700 guards year initialisation, while detaching years uses 701.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        If PWCheck(700, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_InitFY)
    End Sub

    ''' <summary>
    ''' User maintenance opens with no check, from both the menu and TSBUsers.
    ''' </summary>
    Private Sub UserMaintanenceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserMaintanenceToolStripMenuItem.Click, TSBUsers.Click
        LoadForm(Frm_Users)
    End Sub

    ''' <summary>
    ''' The bill-format, sale-adjustment and cash-bill screens below all open with no check.
    ''' </summary>
    Private Sub VBils3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VBils3ToolStripMenuItem.Click
        LoadForm(Frm_BillFormat3)
    End Sub

    Private Sub WSaleA2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WSaleA2ToolStripMenuItem.Click
        LoadForm(Frm_SaleAdjust1)
    End Sub

    Private Sub XSale1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XSale1ToolStripMenuItem.Click
        LoadForm(Frm_SaleAdjust)
    End Sub

    Private Sub YCashBills2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles YCashBills2ToolStripMenuItem.Click
        LoadForm(Frm_Bills2)
    End Sub

    Private Sub ZMnCashBills_Click(sender As Object, e As EventArgs) Handles ZMnCashBills.Click
        LoadForm(Frm_Bills)
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
        LoadForm(Frm_SUBGL_Integrity)
    End Sub

    Private Sub CMMain_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CMMain.Opening

    End Sub

    ''' <summary>
    ''' The travel-agent, rate-list, ticket, SMS-scheduling, hotel, room-type and city screens from
    ''' here down open with no check.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        LoadForm(Frm_TravelAgents)
    End Sub

    Private Sub TTRateListMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TTRateListMasterToolStripMenuItem.Click
        LoadForm(Frm_TTRateList)
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        LoadForm(Frm_TicketMaster)
    End Sub

    Private Sub SMSSchedulingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SMSSchedulingToolStripMenuItem.Click
        LoadForm(Frm_SMSReminders)
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusBarToolStripMenuItem.Click
        LoadForm(Frm_TA_Hotels)
    End Sub

    Private Sub SettingRoomtypeInHotelsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingRoomtypeInHotelsToolStripMenuItem.Click
        LoadForm(Frm_TA_RoomTypes)
    End Sub

    Private Sub CityMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CityMasterToolStripMenuItem.Click
        LoadForm(Frm_TA_City)
    End Sub

    ''' <summary>
    ''' Brings back the database picker that was hidden when this window loaded.
    ''' </summary>
    Private Sub ChangeDatabaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeDatabaseToolStripMenuItem.Click
        Frm_Database.Show()
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Frm_CALC.Show()
    End Sub

    ''' <summary>
    ''' G_AgeWise is reset to 0 before the reversal form opens; the revival form below uses the same
    ''' check 41 and leaves it as it is.
    ''' </summary>
    Private Sub TSMOnAcReverse_Click(sender As Object, e As EventArgs) Handles TSMOnAcReverse.Click
        If PWCheck(41, 0, 0, "None", 0) = False Then Exit Sub
        G_AgeWise = 0
        LoadForm(Frm_SUBGL_Reversal)
    End Sub

    Private Sub TSMOnAcRevive_Click(sender As Object, e As EventArgs) Handles TSMOnAcRevive.Click
        If PWCheck(41, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_SUBGL_Revival)
    End Sub

    Private Sub TourRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TourRegisterToolStripMenuItem.Click
        LoadForm(Frm_TourRegister)
    End Sub
End Class
