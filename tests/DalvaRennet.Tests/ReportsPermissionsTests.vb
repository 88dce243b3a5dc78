' Checks three things from the main window: what a newly added user may open, that two on-account
' receipts appear in the ledger and on-account register reports, and the line a local SMS gateway
' receives for the daily info message. The permission test switches the shared User globals to the
' new clerk, so Dispose sets them back to user 1 ADMIN before the base class tears down. The
' report tests collect the printed cells through NextReport around each print click. The SMS tests
' share SendInfoSms, which seeds the gateway tables, sends the message and reads back the logged
' line.
Imports DalvaRen.net
Imports Xunit

' Reports that run their callers' SQL, the daily info SMS, and permissions for a new user, from the hotel's
' main window behind the licence check with the first user (ADMIN) logged in.
Public Class ReportsPermissionsTests
    Inherits HotelWindowTest

    ''' <summary>
    ''' Puts the shared User globals back to ADMIN, because the permission test leaves them on
    ''' CLERK1; this runs before the base disposal.
    ''' </summary>
    Public Overrides Sub Dispose()
        User.Number = 1 : User.Name = "ADMIN"
        MyBase.Dispose()
    End Sub

    <Fact>
    Public Sub NewUserIsGrantedTheCashBookAndRefusedTheTrialBalance()
        Main.UserMaintanenceToolStripMenuItem.PerformClick()
        Dim U As Frm_Users = DalvaRen.net.My.MyProject.Forms.Frm_Users
        U.TBName.Text = "CLERK1" : U.TBPW.Text = "PASS123" : U.TBPW2.Text = "PASS123"
        U.ButtonAdd.PerformClick()
        Main.GrantingPermissionToolStripMenuItem.PerformClick()
        Dim F As Frm_GrantPermission = DalvaRen.net.My.MyProject.Forms.Frm_GrantPermission
        ' Value 2 is the number the test expects the added user to take after ADMIN's 1.
        F.ComboBoxUser.SelectedValue = 2
        Dim Rows = F.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).ToList
        ' Permission row 29 is the one labelled "4 - Cash Book", and its third cell is the grant
        ' check box ticked next.
        Assert.Equal("4 - Cash Book", CStr(Rows.Single(Function(R) CInt(R.Cells(0).Value) = 29).Cells(1).Value))
        Rows.Single(Function(R) CInt(R.Cells(0).Value) = 29).Cells(2).Value = True
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Permissions Updated", Harness.Messages)
        F.Close()
        ' The session is switched to the clerk by setting the globals directly, so the following
        ' clicks are judged by the clerk's grants.
        User.Number = 2 : User.Name = "CLERK1"
        Harness.Messages.Clear()
        Main.TSBCashBook.PerformClick()
        ' ToolStripButton12 was not granted, so no Frm_Trial11 child opens and exactly one refusal
        ' message naming service 30 is left.
        Main.ToolStripButton12.PerformClick()
        Application.DoEvents()
        Assert.Contains(DalvaRen.net.My.MyProject.Forms.Frm_CashBook, Main.MdiChildren)
        Assert.DoesNotContain(Main.MdiChildren, Function(C) TypeOf C Is Frm_Trial11)
        Assert.Contains("Service No.30", Assert.Single(Harness.Messages))
    End Sub
    <Fact>
    Public Sub LedgerAndOnAccountRegisterReportsShowTwoReceipts()
        FrontOfficeSteps.OnAccountReceipts("400", "250")
        Assert.Equal(2, Harness.Messages.Where(Function(M) M.StartsWith("Receipt Posted")).Count)
        Main.LedgersToolStripMenuItem.PerformClick()
        Dim L As Frm_Ledger = DalvaRen.net.My.MyProject.Forms.Frm_Ledger
        ' Account 23 is where the test expects both receipts; the amounts appear in the report
        ' with four decimals, as 400.0000 and 250.0000.
        L.ComboBoxAccount.SelectedValue = 23
        Dim Cells As List(Of String) = NextReport(Sub() L.ButtonPrint.PerformClick())
        Assert.Contains("400.0000", Cells)
        Assert.Contains("250.0000", Cells)
        Main.TSMOnACRegister.PerformClick()
        Dim G As Frm_OnAcReg = DalvaRen.net.My.MyProject.Forms.Frm_OnAcReg
        Cells = NextReport(Sub() G.ButtonPrint.PerformClick())
        Assert.Contains("400.0000", Cells)
        Assert.Contains("250.0000", Cells)
    End Sub
    ' Sends the daily info SMS through the gateway set up with the given info phones, and gives the line the gateway got.
    Private Function SendInfoSms(ByVal Phones As String) As String
        ' The gateway URL is pointed at a local port, and the line the gateway got is read
        ' afterwards from sms.txt in the temp folder's webservices directory.
        MyHTTP = "http://127.0.0.1:8091/"
        ' Phones is pasted into the SQL as a literal, so callers pass it already quoted or as
        ' null. The '91' prefix is put before each number, so 9847000001 goes out as 919847000001.
        Harness.Scalar("insert into smssername (smsusername,smspassword,smssenderid,smsheadernumber,smsflash,g_prefix,smsinfophones,restaurantonly,g_result) " &
            "values ('hotel','pw',55,'HOTELS','0','91'," & Phones & ",0,'message sent') insert into smslink (typename,strvar) values ('id','17')")
        DoInfoSMS()
        ' Sending must raise no message box.
        Assert.Empty(Harness.Messages)
        ' Only the last line containing NightsSold is taken, so earlier lines in the same file do
        ' not count.
        Return IO.File.ReadAllLines(IO.Path.Combine(IO.Path.GetTempPath, "webservices", "sms.txt")).Last(Function(L) L.Contains("NightsSold"))
    End Function

    <Fact>
    Public Sub DailyInfoSmsReachesTheGatewayAndTheDayIsMarkedSent()
        Dim Sent As String = SendInfoSms("'9847000001'")
        Assert.Contains("user=hotel|pass=pw|to=919847000001|sender=55|header=HOTELS|flash=0|text=MY HOTEL-", Sent)
        ' The day marked as sent is yesterday: the infosent row whose txndt is one day before
        ' today must hold Y.
        Assert.Equal("Y", Harness.Scalar("select smssent from infosent where datediff(d,txndt,getdate()-1)=0"))
    End Sub

    <Fact>
    Public Sub DailyInfoSmsKeepsAnAmpersandInTheCompanyName()
        Harness.Scalar("update company set name='SUN & SAND' where company=1")
        ' With no info phone the to field is just the prefix 91, and the & in the company name
        ' reaches the text unchanged.
        Dim Sent As String = SendInfoSms("null")
        Assert.Contains("|to=91|sender=55|header=HOTELS|flash=0|text=SUN & SAND-", Sent)
    End Sub
End Class
