' Main MDI window of an accounting application. Its menu items and toolbar buttons open child
' forms through LoadForm, and many of them first call PWCheck and stop when it returns False.
' Login state lives in the shared User object: LogOutME resets it and closes every child, and
' Activated shows one menu only to user number 1. Load copies mail settings into globals, Timer1
' turns online responses with status S into bills and mails them, and checkvalidity1 sends the
' company serial number to a server and stores its reply. Option Compare Text makes the = and <>
' string comparisons in this file ignore case, including the "Login", "myhttp" and "###YES###"
' checks.
Option Compare Text

Imports System.Windows.Forms.Form
Imports System.Data.SqlClient
Imports DalvaRen.net.ModulePBACC
Imports DalvaRen.net.ModuleJALLELIN
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml

Public Class PbAccMain
    Dim m_ChildFormNumber As Integer

    ''' <summary>
    ''' One handler serves the New menu item, the New toolbar button and the New Window item. All
    ''' three open Frm_Billing, and only after PWCheck with code 0 returns True.
    ''' </summary>
    Private Sub ShowNewForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton.Click, NewWindowToolStripMenuItem.Click
        ' Create a new instance of the child form.
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_Billing)
    End Sub


    Private Sub OpenFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        ' G_BillINV is a shared flag. It is 0 here before Frm_BillsShow and 1 in ToolStripButton5
        ' before Frm_InvoiceShow. SaveToolStripMenuItem opens Frm_BillsShow without setting it, so
        ' that path keeps whatever value was last assigned.
        G_BillINV = 0
        Call LoadForm(Frm_BillsShow)
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click


    End Sub

    ''' <summary>
    ''' The Copy item opens Frm_TallyNew, the same form that
    ''' UnmatchedJoournalEntriesToolStripMenuItem opens, but this path goes through PWCheck first.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_TallyNew)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub pbaccMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' This handler runs on every activation, so visibility is recalculated whenever the window
        ' comes back to the front. After a login, or after LogOutME sets User.Number to 0, the
        ' menu updates the next time the window is activated.
        Me.WindowState = FormWindowState.Maximized
        TALLYToolStripMenuItem.Visible = (User.Number = 1)

    End Sub

    Private Sub PbAccMain_AutoSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.AutoSizeChanged

    End Sub

    Private Sub pbaccMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' End stops the whole process straight after Dispose, so closing this window quits the
        ' application even if other forms are still open.
        Me.Dispose()
        End


    End Sub

    Private Sub PbAccMain_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

        ' The status strip shows the current DataBaseName each time the window gets focus, which
        ' keeps it current after a database switch made through Frm_Database.
        ToolStripStatusDBName.Text = DataBaseName
        ToolStripStatusDBName.BackColor = Color.PaleTurquoise
        ' Only one database name gets the background picture. ToLower is redundant here, because
        ' Option Compare Text already makes the comparison ignore case.
        If Not DataBaseName.ToLower = "dalvaren" Then
            If Me.BackgroundImage IsNot Nothing Then Me.BackgroundImage.Dispose()
            Me.BackgroundImage = Nothing
        Else
            ' The old image is kept in a local and disposed only after the new one is assigned, so
            ' the form never points at a disposed image and repeated focus changes do not pile up
            ' undisposed images. Image.FromFile reads pbacc1.jpg relative to the current directory
            ' and throws if the file is missing.
            Dim OldImage As Image = Me.BackgroundImage
            Me.BackgroundImage = Image.FromFile("pbacc1.jpg")
            If OldImage IsNot Nothing Then OldImage.Dispose()
        End If
        ' DoEvents lets the status strip and background repaint before the handler returns.
        Application.DoEvents()

    End Sub

    Private Sub pbaccMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Frm_Database is hidden when the main window loads and is shown again from
        ' DatabaseToolStripMenuItem.
        Frm_Database.Hide()

        ' Only the first row of the setting table is read. Its mail fields are copied into the
        ' matching G_ globals for use by other code, and g_emailoption is converted with CInt.
        RSSETTING = GetDR("select top 1 * from setting", 0, 1000000)
        G_EMailOption = CInt(RSSETTING!g_emailoption)
        G_PEmail = RSSETTING!g_pemail
        G_PEmailPW = RSSETTING!g_pemailpw
        G_PEmailPort = RSSETTING!g_pemailport
        G_PEmailSMTP = RSSETTING!g_pemailsmtp


    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Call LoadForm(Frm_BillsShow)
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        ' ShowDialog keeps Frm_CreateClients modal, so this window waits until it closes.
        Frm_CreateClients.ShowDialog()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_VPost_New)

    End Sub

    Private Sub PrintPreviewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripButton.Click
        Call LoadForm(Frm_Ledger)
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Call LoadForm(Frm_GLTxn)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call LoadForm(Frm_Trial11)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Call LoadForm(Frm_BS)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call LoadForm(Frm_TeleDir)
    End Sub

    Private Sub LoginToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNLogin.Click

        ' The menu text doubles as the login state. LogOutME sets it back to "Login", so the same
        ' item either shows the login dialog or logs the user out.
        If MNLogin.Text = "Login" Then
            PW.ShowDialog()
        Else
            LogOutME()
        End If

    End Sub
    ''' <summary>
    ''' Passing a nonzero auto performs a silent logout. The default 0 ends with a message box.
    ''' </summary>
    Sub LogOutME(Optional ByVal auto As Integer = 0)
        ' On Error Resume Next lets every later step run even if the database call or closing a
        ' child fails, so the local user state is always reset.
        On Error Resume Next

        G_LogOUT = 0

        ' This records the logout through spupdusr in mode 2, passing G_Version, the current
        ' User.Number and ThisComputerName. It has to run before User.Number is cleared a few
        ' lines below, or the stored procedure would receive 0.
        ExecuteSQL("exec spupdusr ' ','" & G_Version & "',2," & User.Number & ",0,'','" & ThisComputerName & "'", 0, 999999999, "org")
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        ' User.Number 0 is the not-logged-in value that TSBOnAcRc and the Activated handler test.
        User.Name = "Not Logged In" : User.Number = 0
        MNLogin.Text = "Login"
        If auto = 0 Then
            MsgBox("You are logged out")
        End If

    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_VPost_New)
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click

    End Sub

    Private Sub SearchVouchersByNarrationAmountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchVouchersByNarrationAmountToolStripMenuItem.Click
        Call LoadForm(Frm_SearchVoucher)
    End Sub

    Private Sub BlockingOfFinancialYearTransactionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlockingOfFinancialYearTransactionsToolStripMenuItem.Click
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_BlockFY)
    End Sub

    Private Sub AViewVouchersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AViewVouchersToolStripMenuItem.Click
        Call LoadForm(Frm_Vou_View)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Call LoadForm(Frm_Rewrite)
    End Sub

    Private Sub TSBLedgerTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBLedgerTotal.Click
        Call LoadForm(Frm_Ledger_Total)
    End Sub

    Private Sub TSBPL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBPL.Click
        Call LoadForm(Frm_PL)
    End Sub

    Private Sub TSBBillsClientWise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBBillsClientWise.Click, SaveAsToolStripMenuItem.Click
        Call LoadForm(Frm_BillClientWise)
    End Sub

    Private Sub TSBGLOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBGLOpen.Click
        Call LoadForm(Frm_GLOpen)
    End Sub

    Private Sub TSBOnAcRc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSBOnAcRc.Click, OnAccountReceiptToolStripMenuItem.Click
        ' When no one is logged in (User.Number 0), PWCheck is called with code 1 before the form
        ' loads.
        If User.Number = 0 Then PWCheck(1, 0, 0, "None", 0)
        Call LoadForm(Frm_OnAcRc)
    End Sub

    Private Sub CreateCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateCompanyToolStripMenuItem.Click
        If PWCheck(24, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_CreateCo)

    End Sub

    Private Sub EditCompanyDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditCompanyDetailsToolStripMenuItem.Click
        If PWCheck(24, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_EditCo)
    End Sub

    Private Sub SetLogoForCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetLogoForCompanyToolStripMenuItem.Click
        If PWCheck(25, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_CompanyLogo)
    End Sub

    Private Sub OnACReceiptReversalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnACReceiptReversalToolStripMenuItem.Click
        ' This uses the same code 102 as TSBONACREgister, so both entry points to Frm_OnAcReg are
        ' checked the same way.
        If PWCheck(102, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_OnAcReg)
    End Sub

    Private Sub TSBONACREgister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBONACREgister.Click
        If PWCheck(102, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_OnAcReg)
    End Sub

    Private Sub ChartOfAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartOfAccountsToolStripMenuItem.Click
        Call LoadForm(Frm_Chart)
    End Sub

    Private Sub InititalizeFinAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InititalizeFinAccountToolStripMenuItem.Click
        If PWCheck(700, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_InitFY)
    End Sub

    Private Sub UserAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserAccountsToolStripMenuItem.Click
        Call LoadForm(Frm_Users)
    End Sub

    Private Sub GrantingPermissionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrantingPermissionToolStripMenuItem.Click
        Call LoadForm(Frm_GrantPermission)
    End Sub

    Private Sub TradingPLAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TradingPLAccountsToolStripMenuItem.Click
        Call LoadForm(Frm_PL)
    End Sub

    Private Sub GLAccountOpeningToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLAccountOpeningToolStripMenuItem.Click
        Call LoadForm(Frm_GLOpen)
    End Sub

    Private Sub RemoveGLAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveGLAccountsToolStripMenuItem.Click
        Call LoadForm(Frm_RemoveGL)
    End Sub

    Private Sub LedgerContinuousPrintingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerContinuousPrintingToolStripMenuItem.Click
        Call LoadForm(Frm_Ledger_Total)
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        Call LoadForm(Frm_Settings)
    End Sub

    Private Sub VoucherPostingTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoucherPostingTestToolStripMenuItem.Click

        Call LoadForm(Frm_VPost_New)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        G_BillINV = 1 ' billing invoice
        Call LoadForm(Frm_InvoiceShow)

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' TopMost keeps the calculator above the MDI window, and Show leaves it modeless, so work
        ' can go on underneath it.
        Frm_CALC.TopMost = True
        Frm_CALC.Show()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Frm_Adding_Machine.TopMost = True
        Frm_Adding_Machine.Show()
    End Sub

    Private Sub BalanceTreansferFrom1ToOtherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceTreansferFrom1ToOtherToolStripMenuItem.Click
        Call LoadForm(Frm_BalanceTrFr)
    End Sub

    Private Sub BalanceInGLAccountGroupwiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceInGLAccountGroupwiseToolStripMenuItem.Click
        Call LoadForm(Frm_GLGroupWise)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The table name goes into the shared STTABLENAME global before Frm_STTableR is loaded.
        ' The leading and trailing spaces are part of the stored value.
        STTABLENAME = " stmasterpbacc "
        Call LoadForm(Frm_STTableR)
    End Sub

    Private Sub ServiceTaxReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceTaxReportToolStripMenuItem.Click
        Call LoadForm(Frm__PBACCSTReport)

    End Sub

    Private Sub TaxNumberSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaxNumberSettingsToolStripMenuItem.Click
        Call LoadForm(Frm_LIC)
    End Sub

    Private Sub MailerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailerToolStripMenuItem.Click
        Call LoadForm(Frm_Mailer)
    End Sub

    Private Sub GSTExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GSTExportToolStripMenuItem.Click
        Call LoadForm(Frm_PBACCGST)
    End Sub

    Private Sub GLLINKToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLLINKToolStripMenuItem.Click
        Call LoadForm(Frm_GLLink)
    End Sub

    Private Sub RewriteGLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RewriteGLToolStripMenuItem.Click
        Call LoadForm(Frm_Rewrite)
    End Sub

    Private Sub TrialBalanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrialBalanceToolStripMenuItem.Click
        Call LoadForm(Frm_Trial11)
    End Sub

    Private Sub TrialBalanceType2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrialBalanceType2ToolStripMenuItem.Click
        Call LoadForm(Frm_BLSheet)
    End Sub

    Private Sub BalanceSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceSheetToolStripMenuItem.Click
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_BS)
    End Sub

    Private Sub MasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MasterToolStripMenuItem.Click
        Call LoadForm(Frm_TallyExportMasters)
    End Sub

    Private Sub VoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoucherToolStripMenuItem.Click
        Call LoadForm(Frm_TallyExportVouchers)

    End Sub

    Private Sub SettingPermissibleDaysToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SettingPermissibleDaysToolStripMenuItem.Click
        Call LoadForm(Frm_UserVPDays)
    End Sub

    Private Sub DatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatabaseToolStripMenuItem.Click
        ' This shows again the Frm_Database instance that pbaccMain_Load hid.
        Frm_Database.Show()
    End Sub

    Sub MAINPBACC()
        Dim aa As String
        aa = "1"

    End Sub

    Private Sub UnmatchedJoournalEntriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnmatchedJoournalEntriesToolStripMenuItem.Click

        LoadForm(Frm_TallyNew)
    End Sub

    Private Sub AccessLogAnalyserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccessLogAnalyserToolStripMenuItem.Click
        LoadForm(Frm_AcclogReader)
    End Sub

    Private Sub AEnterOpeningBalanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AEnterOpeningBalanceToolStripMenuItem.Click
        LoadForm(Frm_OpgBal)
    End Sub

    ''' <summary>
    ''' Each tick polls the web-side ONLINEREsPONSE table for rows with STATUS 'S'. For each row it
    ''' finds the matching hr record and local client, builds a one-line bill through billnew,
    ''' optionally mails it, and then flags the response 'Y'. Rows whose hr or client lookup fails
    ''' are left at 'S', so they are tried again on every later tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim ds As New DataSet, conf As Integer, dr As DataRow, dr1 As DataRow, hname As String, amt As Decimal, gst As Decimal, tdt As Date
        ' D is a work table name built from HostID. It is filled with the bill lines and then
        ' handed by name to billnew.
        Dim D As String = "dalvaren" & HostID
        ExecuteSQLDSWEB(ds, "SELECT * FROM ONLINEREsPONSE WHERE STATUS='S'", "1", 10000000, 0, "org")
        For i = 0 To ds.Tables("1").Rows.Count - 1
            conf = ds.Tables("1").Rows(i)("ctrlno1")
            ' The response's ctrlno1 links to an hr row on the web side. If that row is missing,
            ' the response is skipped without any change.
            dr1 = GetDRWEB("select * from hr where ctrlno1=" & conf, 0, 10000)
            If IsNothing(dr1) Then Continue For
            amt = ds.Tables("1").Rows(i)("amt")
            gst = ds.Tables("1").Rows(i)("gst")
            tdt = ds.Tables("1").Rows(i)("txndt")
            ' The hr row's ctrlno is matched against clients.hrsno in the local database to find
            ' the client who will be billed.
            dr = GetDR("select * from clients where hrsno=" & dr1("ctrlno"), 0, 1000000)
            If Not IsNothing(dr) Then
                Dim ClientCtrlNo As Integer = dr("ctrlno")
                Dim ClientName As String = dr("name")
                DROPfile(D)

                ' SELECT INTO fails if a table named D already exists, and DROPfile(D) is called
                ' just before it. The new table copies the columns and any rows of dummybillpbacc.
                ExecuteSQL("select * into " & D & " from dummybillpbacc", 0, 999999999, "org")
                ' A single credit line (amttyp 'C') is added with sno 1. Its narration runs from
                ' the hr row's ddate to the response's ddate, both in dd MMM yyyy format, and its
                ' amount is the pre-tax amt.
                ExecuteSQL("insert into " & D & "(sno,narration,amount,amttyp) values (" & 1 & ",'AMC for For period from " & Format(dr1("ddate"), "dd MMM yyyy") & " to " & Format(ds.Tables("1").Rows(i)("ddate"), "dd MMM yyyy") & "'," & amt & ",'C')", 0, 999999999, "org")

                ' For example, with amt 1000 and gst 180, billnew receives the client ctrlno, the
                ' txndt, 0, the table name D, a total of 1180, then 1000, 180, 0 and 0, and
                ' finally the output @ctrlno. The trailing SELECT returns that bill's ctrlno as
                ' cnt together with its bno.
                Dim sql As String = "set nocount on " &
                   "declare @ctrlno numeric exec billnew " & ClientCtrlNo & ",'" & Format(tdt, "dd MMM yyyy") & "',0," &
                                    "'" & D & "'," & Decimal.Add(amt, gst) & "," & amt & "," & Val(gst) & "," & 0 & "," & 0 & ", @ctrlno out set nocount off select cnt=ctrlno,bno from bills where ctrlno=@ctrlno"

                dr = GetDR(sql, 0, 1000000)

                ' A cnt of 0 means no bill to send, so mailing is skipped. The subject is put in
                ' the shared G_MailSubject before SendMailsToclientNEW runs.
                If dr("CNT") <> 0 Then
                    G_MailSubject = "BILL - " & ClientName
                    SendMailsToclientNEW(CInt(dr("cnt")), 0, 0, Label1, 1, 0)
                End If

                ' The status update runs whether or not a mail was sent, so a processed response
                ' is not billed twice.
                ExecuteSQLweb("update ONLINEREsPONSE set STATUS='Y' where ctrlno=" & ds.Tables("1").Rows(i)("ctrlno"), 0, 999999999, "org")
            End If

        Next

    End Sub

    Private Sub ERewritingFInancialYearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ERewritingFInancialYearToolStripMenuItem.Click
        If PWCheck(103, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_Rewrite)
    End Sub

    Private Sub EditMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMenu.Click

    End Sub

    Private Sub PbAccMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp


    End Sub
    Sub CheckValidity()
        checkvalidity1()
        Dim dr As DataRow

    End Sub
    ''' <summary>
    ''' The flow is: read the serial number of company 1, post it as XML to registeronline.aspx at
    ''' the address held in MyHTTP, and, if the reply starts with ###YES###, store a re-encoded form
    ''' of it and run any SQL scripts the reply carries. Any failure along the way ends the method
    ''' quietly.
    ''' </summary>
    Sub checkvalidity1()
        Dim responsefromserver As String
        Dim m As Integer = 0
        Dim ds As New DataSet
        Dim txtw As XmlTextWriter
        Dim memstream As IO.MemoryStream = New IO.MemoryStream()
        ExecuteSQLDs(ds, "select * from company where company=1 order by company", "company", 10000000, 0, "org")
        ' With no company row, the method returns before any network call.
        If Not ds.Tables("company").Rows.Count > 0 Then
            Exit Sub
        End If
        Dim dr As DataRow = ds.Tables("company").Rows(0)

        ' ###############################################################################
        Dim GMYDATE As String = String.Format("{0}.{1:0}.{2:0}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)

        ' Build the registration request
        txtw = New XmlTextWriter(memstream, System.Text.Encoding.UTF8)
        ' The request comes out as a UTF-8 declaration with standalone="yes", followed by one
        ' element, hotels, whose hotelno attribute holds the SERIALNO value.
        txtw.WriteStartDocument(True)
        txtw.Formatting = System.Xml.Formatting.Indented
        txtw.Indentation = 1

        txtw.WriteStartElement("hotels")

        txtw.WriteStartAttribute("hotelno")
        txtw.WriteString(dr!SERIALNO)
        txtw.WriteEndAttribute()

        txtw.WriteEndElement()

        txtw.WriteEndDocument()
        ' Flush pushes the buffered XML into memstream, and setting Position to 0 is required.
        ' Without it, ReadToEnd would start at the end of the stream and return an empty string.
        txtw.Flush()
        memstream.Position = 0
        Dim strmreader As New IO.StreamReader(memstream)

        Dim myxmldata As String = strmreader.ReadToEnd()

        Try
            Dim h As String
            ' Each config.ini line is split on '=' and only the myhttp key is used. A later myhttp
            ' line overrides an earlier one, and a value containing a second '=' keeps only the
            ' text before it.
            If System.IO.File.Exists(Application.StartupPath & "\" & "config.ini") Then
                FileOpen(1, Application.StartupPath & "\" & "config.ini", OpenMode.Input)

                Do Until EOF(1)
                    Dim p As String
                    p = LineInput(1)
                    Dim lstr() As String

                    ' WriteLine wraps strings in double quotes, so a line it produced, such as
                    ' "myhttp=<address>", has its quotes removed here before splitting. That
                    ' leaves lstr(0) as myhttp and lstr(1) as the address.
                    lstr = p.Replace(Chr(34), "").Split("="c)

                    If lstr(0) = "myhttp" Then
                        MyHTTP = lstr(1)
                    End If

                Loop
                FileClose(1)
            Else
                ' If config.ini is missing, it is created with the current MyHTTP value, in the
                ' quoted form the reading branch expects.
                FileOpen(1, Application.StartupPath & "\" & "config.ini", OpenMode.Output)
                WriteLine(1, "myhttp" & "=" & MyHTTP)
                FileClose(1)
            End If
            ' The page name is appended directly, so MyHTTP has to end with a slash.
            h = MyHTTP + "registeronline.aspx"

            ' The XML request and a 60000 timeout are passed to GetPageAsString. The empty Catch
            ' leaves responsefromserver as Nothing if anything above fails.
            responsefromserver = GetPageAsString(h, myxmldata, 60000)
        Catch ex As Exception

        End Try

        Dim rssplit As XmlReader
        Try
            Dim doc As New XmlDocument
            Dim docresult As New XmlDocument
            Dim errorstr As String = ""
            ' A Nothing response makes the StringReader constructor throw ArgumentNullException,
            ' which the Catch below absorbs, so no settings are touched.
            rssplit = XmlReader.Create(New IO.StringReader(responsefromserver))
            doc.Load(rssplit)

            If doc.HasChildNodes Then
                Dim rs As XmlNodeList = doc.GetElementsByTagName("success")
                ' A reply without a success element ends the method. If the element lacks a
                ' register attribute, the next line throws and the error is absorbed in the same
                ' way.
                If rs.Count = 0 Then Exit Sub
                Dim rslt As String = rs(0).Attributes.Item("register").InnerText
                If Mid(rslt, 1, 9) = "###YES###" Then
                    ' rlt(1) to rlt(3) are used a few lines below. A register value with fewer
                    ' than four pieces therefore raises an index error, the outer Catch absorbs
                    ' it, and nothing is written.
                    Dim rlt() As String = MySplit(rslt, "########")
                    rslt = rlt(0)


                    ' Mid is 1-based, so position 10 is the first character after the
                    ' nine-character ###YES### marker. The fields taken are characters 10 to 13,
                    ' 14 to 15, 16 to 17, then 18 to 23 with characters 30 and 32 appended
                    ' directly, then 24 to 26, and then 27, 28, 29, 31, 33, 34 and 35 one at a
                    ' time. Mid returns an empty string past the end, so a short value gives empty
                    ' fields rather than an error.
                    Dim n As String = Trim(dr!Name) & "&&&" & Mid(rslt, 10, 4) & "#" & Mid(rslt, 14, 2) & "#" & Mid(rslt, 16, 2) & "#" & Mid(rslt, 18, 6) & Mid(rslt, 30, 1) & Mid(rslt, 32, 1) &
                        "#" & Mid(rslt, 24, 3) & "#" & Mid(rslt, 27, 1) & "#" & Mid(rslt, 28, 1) & "#" & Mid(rslt, 29, 1) & "#" & Mid(rslt, 31, 1) & "#" & Mid(rslt, 33, 1) & "#" & Mid(rslt, 34, 1) & "#" & Mid(rslt, 35, 1)
                    ' Characters 36 through 56 each become their own '#'-separated field, which
                    ' adds 21 fields.
                    For k1 = 36 To 56
                        n = n & "#" & Mid(rslt, k1, 1)
                    Next
                    ' rlt(1) and rlt(2) are trimmed, while rlt(3) is appended exactly as received.
                    n = n & "&&&" & rlt(1).Trim & "&&&" & rlt(2).Trim & "&&&" & rlt(3)
                    ' The assembled text is passed through PWO.PWFORTR with a fixed key string,
                    ' and its result is what gets stored.
                    Dim str As String = PWO.PWFORTR(n, "<pwfortr-key>")
                    ' Single quotes are doubled so the value survives as a SQL string literal. The
                    ' two UPDATE statements, on stdisd3 and on sptbph, go to the server as one
                    ' batch.
                    ExecuteSQL("update stdisd3 set rate5=22 " & _
                               " where sno=22 update sptbph set settings2='" & str.Replace("'", "''") & "'", 0, 999999999, "org")
                    ' This leaves systemsdate with exactly one row holding the server's current
                    ' date. More than one row means truncate, no rows means insert, and the final
                    ' UPDATE refreshes the single row.
                    ExecuteSQL(" if (select count(*) from systemsdate) > 1 truncate table systemsdate if not exists(select * from systemsdate)" & _
                               " insert into systemsdate (txndt) values (getdate())" & _
                               " update systemsdate set txndt=getdate()", 0, 999999999, "org")
                    rslt = rs(0).Attributes.Item("scripts").InnerText
                    ' The scripts attribute is split on '#' and each non-empty piece runs as its
                    ' own statement. A statement therefore cannot contain '#', because that
                    ' character is the separator.
                    Dim ssc1() As String = rslt.Split("#"c)
                    For i = 0 To ssc1.GetUpperBound(0)
                        ' The per-statement Try lets the remaining scripts run after one of them
                        ' fails.
                        Try
                            If ssc1(i) <> "" Then
                                ExecuteSQL(ssc1(i), 0, 999999999, "org")
                            End If
                        Catch ex As Exception

                        End Try
                    Next

                End If

            End If


        Catch ex As Exception

        End Try

    End Sub


    Private Sub BAgewiseAnalysisOfSundryDebtorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Click
        Call LoadForm(Frm_AgeAnalysis)
    End Sub

    Private Sub CCollectiveDuesOfSundryDebtorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CCollectiveDuesOfSundryDebtorsToolStripMenuItem.Click
        ' PWCheck code 114 gates Frm_ShiftF12, and the handler below uses code 841 for Frm_BR. A
        ' False result leaves the form unopened.
        If PWCheck(114, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_ShiftF12)
    End Sub

    Private Sub DBillReceivableDueLetterPrintingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DBillReceivableDueLetterPrintingToolStripMenuItem.Click
        If PWCheck(841, 0, 0, "None", 0) = False Then Exit Sub
        Call LoadForm(Frm_BR)
    End Sub

End Class
