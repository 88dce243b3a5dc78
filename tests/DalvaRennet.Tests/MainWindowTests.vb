' Shows HMSMain or PowerTA and clicks their menu and toolbar items, checking which forms become
' MDI children and which messages Harness.Messages records. The constructor runs
' Harness.BehindLicence, sets User.OneTime and raises the idle and auto-logout times to 999.
' ShowMain shows the window, lets it process pending messages with DoEvents and then calls
' Starttimers(False). Dispose closes every MDI child, calls Starttimers(False), disables Timer2
' and disposes the main window, so the next test's default instance of HMSMain is a new one.
Imports DalvaRen.net
Imports Xunit

' The main windows' menus and toolbars (HMSMain, PowerTA).
Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly Main As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain

    Public Sub New()
        Harness.BehindLicence()
        User.OneTime = True
        G_IdleTime = 999 : G_AutoLogoutTime = 999
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Main.MdiChildren
            F.Close()
        Next
        Main.Starttimers(False)
        Main.Timer2.Enabled = False
        Main.Dispose()
    End Sub

    Private Sub ShowMain()
        Main.Show()
        Application.DoEvents()
        Main.Starttimers(False)
    End Sub

    <Fact>
    Public Sub MenuAndToolbarOpenTheirFormsAsChildrenAndCloseAllClosesThem()
        ShowMain()
        Main.TSBGLTxn.PerformClick()
        Main.RentTypeTableToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Assert.Contains(DalvaRen.net.My.MyProject.Forms.Frm_GLTxn, Main.MdiChildren)
        Assert.Contains(DalvaRen.net.My.MyProject.Forms.Frm_RentType, Main.MdiChildren)
        ' Each entry pairs a menu item with the form type it must open; the check below matches by
        ' type, so an item whose form has a different name (DVAT31 opening Frm_DVAT30) is still
        ' covered.
        Dim Items As New Dictionary(Of ToolStripItem, Type) From {
            {Main.ChannelManagerRatesToolStripMenuItem, GetType(Frm_StaahResRateTable)}, {Main.DVAT31VARReportToolStripMenuItem, GetType(Frm_DVAT30)},
            {Main.EmailReportToolStripMenuItem, GetType(Frm_SMSReport2)}, {Main.GB2BAccountsReportToolStripMenuItem, GetType(Frm_GST1Addon)},
            {Main.TSMServiceBSalesReport4, GetType(Frm_ServiceBSalesReport)}, {Main.ToolStripMenuItem17, GetType(Frm_SaleTax)},
            {Main.ToolStripMenuItem18, GetType(Frm_SUBGL_Integrity)}}
        For Each Item In Items
            Item.Key.PerformClick()
            Application.DoEvents()
            Assert.Contains(Main.MdiChildren, Function(F) F.GetType Is Item.Value)
        Next
        Main.CloseAllToolStripMenuItem.PerformClick()
        ' Close All must leave no child open and raise no message along the way.
        Assert.Empty(Main.MdiChildren)
        Assert.Empty(Harness.Messages)
    End Sub

    <Fact>
    Public Sub RevokedPermissionRefuses()
        ' Permission for service 29 is set to 'N' for user 1 before the window shows; the cash
        ' book button must then open nothing and raise exactly one message that names the service.
        Harness.Scalar("update servicepermission set permission='N' where userno=1 and serviceno=29")
        ShowMain()
        Main.TSBCashBook.PerformClick()
        Application.DoEvents()
        Assert.Empty(Main.MdiChildren)
        Assert.Contains("Service No.29", Assert.Single(Harness.Messages))
    End Sub

    <Fact>
    Public Sub IdleUserIsLoggedOut()
        ShowMain()
        ' With the auto-logout time at -1 and Timer2 started, the loop pumps messages every 50 ms
        ' until User.Number drops to 0 or five seconds pass; after that the menu item must read
        ' "Login" and no message may have been shown.
        G_AutoLogoutTime = -1
        Main.Timer2.Start()
        Dim Until As Date = Now.AddSeconds(5)
        Do While User.Number <> 0 And Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Assert.Equal(0, User.Number)
        Assert.Equal("Login", Main.LoginToolStripMenuItem.Text)
        Assert.Empty(Harness.Messages)
    End Sub

    <Fact>
    Public Sub LicenceItemsRefuseWithoutALicence()
        ShowMain()
        Main.TSMRenewLicense.PerformClick()
        Main.TSMRegdEmail.PerformClick()
        Main.TSMPowerBrain.PerformClick()
        Application.DoEvents()
        Assert.Empty(Main.MdiChildren)
        ' Each of the three items must refuse on its own, so exactly three messages start with the
        ' licence text.
        Assert.Equal(3, Harness.Messages.Where(Function(M) M.StartsWith("This option needs a valid License")).Count)
    End Sub

    <Fact>
    Public Sub TravelDeskOpensItsFormsAndRefusesChannelOpeningToOtherUsers()
        Dim TA As PowerTA = DalvaRen.net.My.MyProject.Forms.PowerTA
        TA.Show()
        Application.DoEvents()
        TA.RatePeriodSettingToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Dim F As Form = DalvaRen.net.My.MyProject.Forms.Frm_TA_RatePeriod
        ' The child check goes through the form's own MdiParent rather than assuming the parent is
        ' TA.
        Assert.Contains(F, F.MdiParent.MdiChildren)
        TA.ToolStripMenuItem18.PerformClick()
        Assert.Contains(DalvaRen.net.My.MyProject.Forms.Frm_SUBGL_Integrity, TA.MdiChildren)
        ' Switching to user number 2 before the channel opening item must produce exactly one
        ' message, the restriction text asserted below.
        User.Number = 2
        TA.TravelDeskNewChannelOpeningToolStripMenuItem.PerformClick()
        Assert.Equal("Contact JalleLin....This option is restricted to JalleLin only", Assert.Single(Harness.Messages))
        TA.Dispose()
    End Sub
End Class
