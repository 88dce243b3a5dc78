' Drives the program's outbound services (SMTP mail, CDO mail, the SMS gateway, e-invoice requests
' and the network KOT buzzer) against the local HTTP and SMTP endpoints. Each test then checks
' what those endpoints left in the Received folder and what the program wrote back to its own
' tables. The constructor points the program's global endpoint and mail settings at the local
' ports and reloads RSSETTING, so later reads of the setting row see the update. Tests that change
' setting reload it again for the same reason. MailWith finds a captured mail by a subject made
' unique with a GUID.
Imports DalvaRen.net
Imports Xunit

' The outside services, answered by stubs/WebServices (HTTP on 127.0.0.1:8091, SMTP on 127.0.0.1:2525,
' what it receives kept in the temp folder's "webservices") and the CDO.Message stand-in in stubs/CDO.
Public Class OutsideServicesTests
    Implements IDisposable

    ''' <summary>
    ''' The folder is shared across runs, so tests look up their own unique values rather than
    ''' counting files; only the buzzer test counts lines, before and after.
    ''' </summary>
    Private ReadOnly Received As String = IO.Path.Combine(IO.Path.GetTempPath, "webservices")

    Public Sub New()
        Harness.BehindLicence()
        MyHTTP = "http://127.0.0.1:8091/"
        EInvoiceTestAPI = "http://127.0.0.1:8091" : EInvoiceAPI = "http://127.0.0.1:8091"
        G_EMailOption = 1 : G_PEmail = "hotel@example.test" : G_PEmailPW = "secret" : G_PEmailSMTP = "127.0.0.1" : G_PEmailPort = 2525
        ' SSL is turned off to match the plain local SMTP server; RSSETTING is read after this
        ' update, so the program's cached setting row carries it.
        Harness.Scalar("update setting set sslenable=0,secretmail=''")
        RSSETTING = GetDR("select * from setting", 0, 1000000)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Only occupancy charts are closed here; the SMS test opens one with New rather than
            ' through the default form instance.
            If TypeOf F Is Frm_Occupancy Then F.Close()
        Next
    End Sub

    Private Function MailWith(ByVal Subject As String) As String
        ' Every mail-*.eml file is read on each call; Nothing comes back when none has the
        ' subject, so the callers' asserts fail rather than matching an older mail.
        Return IO.Directory.GetFiles(Received, "mail-*.eml").Select(Function(F) IO.File.ReadAllText(F)).FirstOrDefault(Function(T) T.Contains("Subject: " & Subject))
    End Function

    <Fact>
    Public Sub MailWithAnAttachmentReachesTheSmtpServer()
        ' The GUID keeps the subject unique, so both MailWith and the emailreport lookup find this
        ' send only.
        Dim Subject = "Bill " & Guid.NewGuid.ToString("N")
        Dim FileName = IO.Path.Combine(IO.Path.GetTempPath, "bill42.pdf")
        IO.File.WriteAllText(FileName, "%PDF bill 42")
        Dim Files As New Collection
        Files.Add(FileName)
        ' The attachment paths go in a VB Collection; the outcome is read from the SendThisError
        ' global, not from a return value.
        SendThis(Subject, "Bill attached", G_PEmail, "guest@example.test", Files)
        Assert.Equal("EMail Sent SeccessFully", SendThisError)
        Dim Mail = MailWith(Subject)
        Assert.Contains("X-Envelope-To: <guest@example.test>", Mail)
        Assert.Contains("bill42.pdf", Mail)
        ' emailreport is keyed here by message equal to the subject, and the GUID subject contains
        ' no quote that could break the concatenated SQL.
        Assert.Equal("Sent Successfully", Harness.Scalar("select top 1 status from emailreport where message='" & Subject & "'"))
    End Sub

    <Fact>
    Public Sub CdoMailReachesTheSmtpServer()
        Dim Subject = "Statement " & Guid.NewGuid.ToString("N")
        ' SendCDOMail reports success by returning True, and it sets SendThisError to its own
        ' wording, which differs in case from SendThis's.
        Assert.True(SendCDOMail(Subject, "<b>Statement</b>", "guest@example.test"))
        Assert.Equal("EMail sent successfully", SendThisError)
        Assert.Contains("<b>Statement</b>", MailWith(Subject))
    End Sub

    <Fact>
    Public Sub SmsFromTheOccupancyChartReachesTheGatewayWithTheFilledTemplate()
        ' Room 101 is vacant (gno 0) and room 103 holds guest 7 with phone 9847000000; the
        ' occupancy row lays 101 and 103 out in a three-column chart, and smssername supplies the
        ' gateway login and the 91 prefix.
        Harness.Scalar("insert into wings (description,name) values ('DELUXE','DELUXE') " &
            "insert into room (rno,rnoa,roomwing,roomtype,gno,status,code,capacity) values (101,'101',1,'DELUXE',0,' ','000101',2) " &
            "insert into room (rno,rnoa,roomwing,roomtype,gno,status,code,capacity) values (103,'103',1,'DELUXE',7,' ','000103',2) " &
            "insert into guest (gno,rno,name,city,phone,ci_date,expecteddep,male,female,child,rent,nettrent,company,lttype,cno,eno) " &
            "values (7,103,'ANIL MENON','KOCHI','9847000000',getdate()-1,getdate(),1,1,0,2000,2000,0,0,0,5) " &
            "insert into occupancy (c1,c2,c3) values (null,'101','103') update setting set g_occcols=3,netwidth=60,netheight=40 " &
            "insert into smssername (smsusername,smspassword,smssenderid,smsheadernumber,smsflash,g_prefix) values ('hotel','pw',55,'HOTELS','0','91') " &
            "insert into smslink (typename,strvar) values ('id','17')")
        ' The chart reads g_occcols and the cell sizes from RSSETTING, so it is reloaded after the
        ' update above.
        RSSETTING = GetDR("select * from setting", 0, 1000000)
        Dim F As New Frm_Occupancy
        F.Show()
        ' Lets the shown chart finish filling its grid before its cells are searched.
        Application.DoEvents()
        F.Grid1.CurrentCell = F.Grid1.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(C) CStr(C.Value) = "103")
        F.SendSMSToolStripMenuItem.PerformClick()
        Assert.Contains("SMS sent to 9847000000", Harness.Messages)
        ' The last line of sms.txt is this request: the prefix 91 is put before the phone number,
        ' the sender and header come from smssername, and the text carries the guest's name, room
        ' 103 as user ID and 7, his guest number.
        Assert.EndsWith("user=hotel|pass=pw|to=919847000000|sender=55|header=HOTELS|flash=0|text=Dear ANIL MENON, Internet Access for Room 103 : User ID 103 Password 7",
                        IO.File.ReadAllLines(IO.Path.Combine(Received, "sms.txt")).Last)
        Assert.Equal("Y", Harness.Scalar("select inetsmssent from guest where gno=7"))
    End Sub

    ' Company 1's e-invoice credentials for the test API (cno 1) and its QR service (cno 3).
    Private Const EInvoiceHeaders As String =
        "insert into einvoiceheader (company,cno,gstin,source,username,password,customerid,apiid,apisecret,encryption,format,type) values (1,1,'32AAACH1234K1Z5','ERP','u','p','c','a','s','N','','') " &
        "insert into einvoiceheader (company,cno,gstin,source,username,password,customerid,apiid,apisecret,encryption,format,type) values (1,3,'32AAACH1234K1Z5','ERP','u','p','c','a','s','N','text','qr') "

    <Fact>
    Public Sub EInvoiceForARestaurantBillStoresItsIrnAndQrAndACancelClearsIt()
        Harness.Scalar("insert into outlet (code,channel,company,billprefix) values (3,2,1,'R') insert into restco (channel,company) values (2,1) " &
            "insert into kithist1 (bno,outlet,txndt) values (42,3,'2026-12-10') update einvoiceaccess set access=1 where company=1 " &
            EInvoiceHeaders)
        ' These globals gate e-invoicing and choose company 1 for the request.
        einvoiceaccess = 1 : E_INVOICECOMPANY = 1 : m_Company = 1
        CreateRequest(42, 1)
        ' The expected IRN is the lowercase hex SHA-256 of the GSTIN, the year 2026, INV, the
        ' outlet's bill prefix R and bill number 42, run together.
        Dim Irn = BitConverter.ToString(Security.Cryptography.SHA256.Create.ComputeHash(Text.Encoding.UTF8.GetBytes("32AAACH1234K1Z52026INVR42"))).Replace("-", "").ToLower
        Assert.Equal(Irn, Harness.Scalar("select irn from kithistirn where cno=42"))
        Assert.Equal("Y", Harness.Scalar("select einvoice from kithist1 where bno=42"))
        ' The QR data kept with the IRN is also stored in qrcode as type 2 for the same bill.
        Assert.Equal(Harness.Scalar("select qrcode from kithistirn where cno=42"), Harness.Scalar("select data from qrcode where type=2 and cno=42"))
        ' The cancel takes the kithistirn control number, not the bill number, and sets the bill's
        ' einvoice flag back to N.
        CancelRequest(CInt(Harness.Scalar("select ctrlno from kithistirn where cno=42")), 1)
        Assert.Equal("N", Harness.Scalar("select einvoice from kithist1 where bno=42"))
    End Sub
    <Fact>
    Public Sub EInvoiceRefusedForAMissingGstinStoresNothing()
        Harness.Scalar("insert into outlet (code,channel,company) values (3,2,1) insert into restco (channel,company) values (2,1) " &
            "insert into kithist1 (bno,outlet,txndt) values (43,3,'2026-12-10') update einvoiceaccess set access=1 where company=1 " &
            "insert into einvoiceheader (company,cno,gstin,source,username,password,customerid,apiid,apisecret,encryption) values (1,1,'','ERP','u','p','c','a','s','N')")
        einvoiceaccess = 1 : E_INVOICECOMPANY = 1
        ' The header has no GSTIN, so the request is refused with a message and no IRN row is
        ' written.
        CreateRequest(43, 1)
        Assert.Contains(Harness.Messages, Function(M) M.Contains("Gstin is missing"))
        Assert.Equal(0, Harness.Scalar("select count(*) from kithistirn"))
    End Sub

    ' A restaurant bill with no items has no e-invoice lines: it is refused, not sent.
    <Fact>
    Public Sub EInvoiceForARestaurantBillWithNoItemsIsRefused()
        ' No kithist rows are entered for bill 44, so it has no item lines.
        Harness.Scalar("insert into outlet (code,channel,company,billprefix) values (3,2,1,'R') insert into restco (channel,company) values (2,1) " &
            "insert into kithist1 (bno,outlet,txndt,split) values (44,3,'2026-12-10','N') update einvoiceaccess set access=1 where company=1")
        User.OneTime = True
        CreateEinvoiceSERVICEA(44)
        Assert.Contains("No e-invoice template for 0 lines", Harness.Messages)
        Assert.Equal("", CStr(Harness.Scalar("select einvoice from kithist1 where bno=44")).Trim)
    End Sub

    ' A banquet bill's request finds its GST bill number by the bill's date (here with the time it was billed), and stores the IRN it gets back.
    <Fact>
    Public Sub EInvoiceForABanquetBillStoresItsIrn()
        ' billdate carries the billing time 18:30 while edof holds only the date, so the GST bill
        ' number has to be matched on the date alone.
        Harness.Scalar("insert into banqmaster (bnqno,company) values ('5',1) insert into banquet (bnqno,billno,billdate,edof) values (5,61,'2026-12-10 18:30','2026-12-10') " &
            "update einvoiceaccess set access=1 where company=1 " & EInvoiceHeaders)
        einvoiceaccess = 1 : E_INVOICECOMPANY = 1 : m_Company = 1
        ' The banquet request passes the banquet row's ctrlno, with 3 where the restaurant bill
        ' passes 1.
        CreateRequest(CInt(Harness.Scalar("select ctrlno from banquet where billno=61")), 3)
        Assert.Equal("Y", Harness.Scalar("select einvoice from banquet where billno=61"))
        Assert.Equal(1, Harness.Scalar("select count(*) from banquetirn"))
    End Sub

    ' A room bill has an e-invoice line for each rate: one with no line is refused, and six rates go out on six lines.
    <Fact>
    Public Sub EInvoiceForARoomBillHasALineForEachRate()
        ' Bill 81 belongs to B2B guest 71, who has his own GSTIN; there are no billhist lines yet,
        ' so the first CreateEinvoice finds zero lines.
        Harness.Scalar("update einvoiceaccess set access=1 where company=1 update company set gstin='32AAACH1234K1Z5' where company=1 " & EInvoiceHeaders &
            "insert into guest (gno,brno,name,txncat,co_date,gstin) values (71,9,'ANIL MENON','B2B','2026-12-10','32AAACA1111K1Z5') " &
            "insert into billhist1 (brno,split,company,bno,cno,txndt) values ('9','N',1,'15',81,'2026-12-10')")
        User.OneTime = True
        ' These globals select guest 71, an unsplit bill and company 1 for CreateEinvoice.
        G_CO_GNo = 71 : E_INVOICESPLIT = "N" : E_INVOICECOMPANY = 1 : m_Company = 1
        CreateEinvoice(0)
        Assert.Contains("No e-invoice template for 0 lines", Harness.Messages)
        For R = 1 To 6
            ' This adds six lines at rents 1100 to 1600, each at lrate 12.
            Harness.Scalar("insert into billhist (cno,rent,lrate) values (81," & 1000 + R * 100 & ",12)")
        Next
        ' The six-line template ships beside the program (the build copies it beside this test); the program's folder here is the runner's.
        Dim Template = IO.Path.Combine(Application.StartupPath, "json6.json")
        ' The copy overwrites any file a previous run left behind, and the file is deleted once
        ' the request is made.
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(OutsideServicesTests).Assembly.Location), "json6.json"), Template, True)
        CreateEinvoice(0)
        IO.File.Delete(Template)
        Dim Posted = CStr(Harness.Scalar("select jsontext from jsontopost where gcno=81"))
        ' The posted JSON numbers its sixth line and no longer holds the run-together placeholder
        ' text.
        Assert.Contains("""SlNo"":""6""", Posted)
        Assert.DoesNotContain("SLNOSLNOSLNO", Posted)
        Assert.Equal(1, Harness.Scalar("select count(*) from billhistirn where cno=81"))
    End Sub

    ' The e-invoice service's password and API secret are case-sensitive: E-invoice Header Editing keeps them as typed.
    <Fact>
    Public Sub EInvoiceHeaderKeepsThePasswordAndApiSecretAsTyped()
        ' A new instance is opened, not the default form instance.
        Dim H As New Frm_einvoiceheader
        H.Show()
        H.ButtonNew.PerformClick()
        H.TBSource.Text = "ERP" : H.TBGSTIN.Text = "32AAACH1234K1Z5" : H.TBUSERNAME.Text = "HOTEL" : H.TBPassword.Text = "Pw9xQ"
        H.TBCustomerID.Text = "C1" : H.TBAPIID.Text = "A1" : H.TBAPISecret.Text = "sEcr3t" : H.TBEncryption.Text = "N"
        H.ButtonSave.PerformClick()
        H.Close()
        ' Both columns are trimmed on the right, so only the typed characters and their case are
        ' compared.
        Assert.Equal("Pw9xQ sEcr3t", CStr(Harness.Scalar("select rtrim(password) + ' ' + rtrim(apisecret) from einvoiceheader where company=1 and cno=1")))
    End Sub

    <Fact>
    Public Sub PrintingAKotRingsTheNetworkBuzzer()
        ' Ethernet printing is turned on and the buzzer address is pointed at the local HTTP port.
        Harness.Scalar("update setting set g_ethernetprint=1,gbuzzerip='127.0.0.1:8091'")
        RSSETTING = GetDR("select * from setting", 0, 1000000)
        Dim Rings = IO.Path.Combine(Received, "buzzer.txt")
        ' The count starts at 0 when the buzzer file does not exist yet.
        Dim Before = If(IO.File.Exists(Rings), IO.File.ReadAllLines(Rings).Length, 0)
        G_KOTFontName = "Arial"
        ' STRCut and STRCut1 are non-public static fields of Module3dotnet that the page handler
        ' prints from, so they are set through reflection with a KOT header and one item line.
        GetType(Module3dotnet).GetField("STRCut", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, "KOT 12")
        GetType(Module3dotnet).GetField("STRCut1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, "2&&&&&&TEA######no sugar")
        ' A bitmap-backed Graphics lets the print-page handler run without a printer.
        Using Page As New Bitmap(300, 600), G = Graphics.FromImage(Page)
            PrintkotsProc(Nothing, New Printing.PrintPageEventArgs(G, New Rectangle(0, 0, 300, 600), New Rectangle(0, 0, 300, 600), New Printing.PageSettings))
        End Using
        ' Printing one KOT adds exactly one request to the buzzer log.
        Assert.Equal(Before + 1, IO.File.ReadAllLines(Rings).Length)
    End Sub
End Class
