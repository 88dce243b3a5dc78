' Tests that drive the administration forms and tax reports by filling their controls and clicking
' their buttons, then check the outcome through the message texts collected in Harness.Messages
' and through Harness.Scalar queries on the database. Each test starts behind the licence check,
' and Dispose puts ADMIN back as user 1 and closes the Frm_ forms left open, so the next test
' starts clean. Before any click that asks a question, a Yes is queued in Harness.Answers. Steps
' inside a test depend on their order, such as adding user 2 before granting it permissions.
Imports DalvaRen.net
Imports Xunit

' The administration forms (users, permissions, voucher-posting days, service numbers,
' companies, connection timeout, calculator) and the tax reports, opened as the main window's menu
' items open them, behind the licence check with the first user (ADMIN) logged in.
Public Class AdminFormsTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
    End Sub

    ''' <summary>
    ''' User is reset here because tests switch User.Number to 2 to check that user's permissions
    ''' and may fail before switching back.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        User.Number = 1
        User.Name = "ADMIN"
        ' ToList copies the list first, because closing a form removes it from
        ' Application.OpenForms while the loop is still running.
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name.StartsWith("Frm_") Then F.Close()
        Next
    End Sub

    ''' <summary>
    ''' Both password boxes get the same text, so only the form's own rules (unique name, digits in
    ''' the password) decide whether the user is added.
    ''' </summary>
    Private Sub AddUser(ByVal F As Frm_Users, ByVal Name As String, ByVal PW As String)
        F.TBName.Text = Name
        F.TBPW.Text = PW
        F.TBPW2.Text = PW
        F.ButtonAdd.PerformClick()
    End Sub

    <Fact>
    Public Sub NewUserIsSavedUnderItsNameAndAPasswordNeedsNumbers()
        Dim F As Frm_Users = DalvaRen.net.My.MyProject.Forms.Frm_Users
        LoadForm(F)
        ' PASSWORD has no digits, so it is refused and basic still holds its single row.
        AddUser(F, "clerk1", "PASSWORD")
        Assert.Contains("Password should contain NUMBERS also", Harness.Messages)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from basic")))
        AddUser(F, "clerk1", "PASS123")
        ' The stored code4 is passed through PWO.UNDUMP and PWO.FINDPW, and the result must equal
        ' CLERK1. Because clerk1 was typed in lower case, names are stored in upper case, which is
        ' why CLERK1 clashes with it below.
        Dim Code4 As String = Harness.Scalar("select code4 from basic where userno=2")
        Assert.Equal("CLERK1", PWO.FINDPW("JALLELIN", PWO.UNDUMP(Code4.Trim)))
        ' Row 1 is the new user, after ADMIN in row 0.
        Assert.Equal("CLERK1", CStr(F.DGV1.Rows(1).Cells(1).Value))
        AddUser(F, "CLERK1", "OTHER99")
        Assert.Contains("This user name already exists", Harness.Messages)
    End Sub

    <Fact>
    Public Sub GrantedServiceLetsTheUserThroughAndPostingDaysAreKept()
        ' Service 204 starts with defaultpermittedto 0, so user 2 is refused it until
        ' Frm_ServiceNos ticks it below.
        Harness.Scalar("insert into servicenumbers (serviceno,servicename,defaultpermittedto,outlettype) values (204,'RESERVATIONS',0,0)")
        Dim U As Frm_Users = DalvaRen.net.My.MyProject.Forms.Frm_Users
        LoadForm(U)
        AddUser(U, "CLERK1", "PASS123")
        Dim F As Frm_GrantPermission = DalvaRen.net.My.MyProject.Forms.Frm_GrantPermission
        LoadForm(F)
        ' Value 2 picks the user just added. Column 2 of service 106's row is the tick that grants
        ' it.
        F.ComboBoxUser.SelectedValue = 2
        F.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(R) CInt(R.Cells(0).Value) = 106).Cells(2).Value = True
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Permissions Updated", Harness.Messages)
        ' PWCheck1 checks the current User.Number, so the test switches to user 2 and back to 1
        ' for the admin forms that follow.
        User.Number = 2
        Assert.True(PWCheck1(106))
        Assert.False(PWCheck1(204))
        User.Number = 1
        Dim V As Frm_UserVPDays = DalvaRen.net.My.MyProject.Forms.Frm_UserVPDays
        LoadForm(V)
        ' Row 1 is user 2 again, and column 2 holds its posting days, which are read back from
        ' basic.vpdays.
        V.DGV1.Rows(1).Cells(2).Value = 5
        V.ButtonUpdate.PerformClick()
        Assert.Equal(5, CInt(Harness.Scalar("select vpdays from basic where userno=2")))
        Dim S As Frm_ServiceNos = DalvaRen.net.My.MyProject.Forms.Frm_ServiceNos
        LoadForm(S)
        S.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(R) CInt(R.Cells(0).Value) = 204).Cells(2).Value = True
        S.ButtonUpdate.PerformClick()
        User.Number = 2
        Assert.True(PWCheck1(204))
    End Sub

    <Fact>
    Public Sub NewCompanyGetsItsYearAndCanBeEditedButNotDuplicated()
        Dim F As Frm_CreateCo = DalvaRen.net.My.MyProject.Forms.Frm_CreateCo
        LoadForm(F)
        ' MY HOTEL already exists in the harness database, so the first click only shows the
        ' duplicate message.
        F.TB_name.Text = "MY HOTEL"
        F.ButtonUpdate.PerformClick()
        Assert.Contains("A company with this name already exists", Harness.Messages)
        F.TB_name.Text = "B LTD"
        F.TB_city.Text = "KOCHI"
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Company created. Company No. 2", Harness.Messages)
        Dim FY As Integer = Harness.Scalar("select fy from finyear where company=2")
        ' The year stored for company 2, converted by BOFYFY, must match Bofy(Today).
        Assert.Equal(Bofy(Today), BOFYFY(FY))
        Dim E As Frm_EditCo = DalvaRen.net.My.MyProject.Forms.Frm_EditCo
        LoadForm(E)
        ' Selecting company 2 loads its fields. The name check afterwards shows that editing the
        ' city left the name unchanged.
        E.ComboBoxCompany.SelectedValue = 2
        Assert.Equal("KOCHI", E.TB_city.Text)
        E.TB_city.Text = "ALUVA"
        E.ButtonUpdate.PerformClick()
        Assert.Equal("ALUVA", CStr(Harness.Scalar("select city from company where company=2")))
        Assert.Equal("B LTD", CStr(Harness.Scalar("select name from company where company=2")))
    End Sub

    <Fact>
    Public Sub NewClientNeedsANameIsEditedAndItsBillsAndInvoicesAreListed()
        Dim F As Frm_CreateClients = DalvaRen.net.My.MyProject.Forms.Frm_CreateClients
        LoadForm(F)
        ' Clicking with no name only shows the prompt and saves nothing.
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Enter the client name", Harness.Messages)
        F.TB_name.Text = "ACME SOFTWARE"
        F.TB_gstin.Text = "32CCCCC3333C1Z3"
        F.TB_amount.Text = "2500"
        F.ButtonUpdate.PerformClick()
        Dim Client As Integer = Harness.Scalar("select ctrlno from clients where name='ACME SOFTWARE' and amount=2500")
        ' Frm_EditClients loads the client held in G_ClientID, so the global is set to the new
        ' row's ctrlno before the form opens.
        G_ClientID = Client
        Dim E As Frm_EditClients = DalvaRen.net.My.MyProject.Forms.Frm_EditClients
        LoadForm(E)
        Assert.Equal("32CCCCC3333C1Z3", E.TB_gstin.Text)
        E.TB_city.Text = "KOCHI"
        E.ButtonUpdate.PerformClick()
        Assert.Equal(1, Harness.Scalar("select count(*) from clients where city='KOCHI'"))
        ' One bill and one invoice for the client give each of the three listings exactly one row
        ' to check.
        Harness.Scalar("insert into bills (bno,custid,amount,txndt) values (41," & Client & ",2950,getdate()) insert into invoice (custid,amount,txndt) values (" & Client & ",2950,getdate())")
        Dim My = DalvaRen.net.My.MyProject.Forms
        For Each G As Form In New Form() {My.Frm_BillsShow, My.Frm_PBACCGST, My.Frm_InvoiceShow}
            LoadForm(G)
            ' The loop variable is typed Form, so the grid is found by name through Controls.Find,
            ' searching child controls too.
            Dim R As DataGridViewRow = CType(G.Controls.Find("DGV1", True)(0), DataGridView).Rows(0)
            Assert.Equal("ACME SOFTWARE", CStr(R.Cells("Client").Value))
        Next
        Assert.Equal("32CCCCC3333C1Z3", CStr(My.Frm_PBACCGST.DGV1.Rows(0).Cells("GSTIN").Value))
    End Sub

    <Fact>
    Public Sub CompanysTaxNumberTakesEffectFromItsDate()
        Dim F As Frm_LIC = DalvaRen.net.My.MyProject.Forms.Frm_LIC
        LoadForm(F)
        ' The first number takes effect 10 days ago and the second 5 days ahead. The box keeps the
        ' one in force today, the grid lists both, and dbo.getlic1 six days ahead returns the
        ' second.
        F.DTPFrom.Value = Today.AddDays(-10)
        F.TBLic1.Text = "32AAAAA1111A1Z1"
        F.ButtonUpdate.PerformClick()
        F.DTPFrom.Value = Today.AddDays(5)
        F.TBLic1.Text = "32BBBBB2222B1Z2"
        F.ButtonUpdate.PerformClick()
        Assert.Equal("32AAAAA1111A1Z1", F.TBLic1.Text)
        Assert.Equal(2, F.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
        Assert.Equal("32BBBBB2222B1Z2", CStr(Harness.Scalar("select dbo.getlic1(1,dateadd(d,6,getdate()))")))
    End Sub

    <Fact>
    Public Sub ServiceABillsBeforeTheDateAreRemovedAndLaterOnesKept()
        ' Bill 1 is dated 800 days back, before the year start named in the message, and bill 2 is
        ' dated today. After Yes, only bill 2 remains in both tables.
        Harness.Scalar("insert into kithist1 (bno,outlet,finalamt,txndt) values (1,1,100,dateadd(d,-800,getdate())) insert into kithist (bno,qty) values (1,2) " &
            "insert into kithist1 (bno,outlet,finalamt,txndt) values (2,1,200,getdate()) insert into kithist (bno,qty) values (2,1)")
        Dim F As Frm_InitServiceA = DalvaRen.net.My.MyProject.Forms.Frm_InitServiceA
        F.Show()
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        Assert.Contains("1 SERVICE A bill(s) dated before " & FormatDate(BOFY(Today), "dd MMM yyyy") & " will be removed. Are you sure", Harness.Messages)
        Assert.Equal(2, CInt(Harness.Scalar("select bno from kithist1")))
        Assert.Equal(2, CInt(Harness.Scalar("select bno from kithist")))
    End Sub

    <Fact>
    Public Sub TimeoutIsKeptForTheComputerAndTheCalculatorWorksOutAnExpression()
        ' ConnectionTimeOut is shared state, so it is saved here and restored once the check is
        ' done.
        Dim Old As Integer = ConnectionTimeOut
        Dim T As Frm_Timeout = DalvaRen.net.My.MyProject.Forms.Frm_Timeout
        T.Show()
        ' 5 is below the 15-second minimum and is refused. 60 is then kept both in memory and in
        ' the catalog entry for Frm_Timeout.
        T.TBTimeout.Text = "5"
        T.ButtonUpdate.PerformClick()
        Assert.Contains("The timeout should be 15 seconds or more", Harness.Messages)
        T.TBTimeout.Text = "60"
        T.ButtonUpdate.PerformClick()
        Assert.Equal(60, ConnectionTimeOut)
        Assert.Equal(60, CInt(GetCatelog("Frm_Timeout", 1, 0)))
        ConnectionTimeOut = Old
        Dim C As Frm_CALC = DalvaRen.net.My.MyProject.Forms.Frm_CALC
        C.Show()
        ' x is read as multiplication and applied before addition: 3×4=12, 2+12=14, shown with two
        ' decimals.
        C.TBExpr.Text = "2+3x4"
        C.ButtonEquals.PerformClick()
        Assert.Equal("14.00", C.LabelResult.Text)
    End Sub

    <Fact>
    Public Sub TaxReportsListTheDaysBillAndVoucher()
        ' The data set up here is one bill (1050 with 50 tax) on outlet 1, given SAC 996331, plus
        ' an input-GST account 40 with one 180 debit voucher in the latest year. Each of the five
        ' reports must then list exactly one row, and the form's name is the failure message.
        Harness.Scalar("update outlet set sac='996331' where code=1 " &
            "insert into kithist1 (bno,outlet,name,finalamt,servicetax,pmode,txndt) values (11,1,'WALK IN',1050,50,6,getdate()) " &
            "insert into gstactnum (actnum,name) values (40,'INPUT GST') " &
            "insert into vouchers (company,fy,actnum,txndt,amt,amttyp,partic,grno) values (1,(select max(fy) from finyear),40,getdate(),180,'D','GST ON PURCHASE',1)")
        Dim My = DalvaRen.net.My.MyProject.Forms
        For Each F As Form In New Form() {My.Frm_GST1, My.Frm_CForm, My.Frm_SACReport, My.Frm_GSTSERVicevb, My.Frm_INPUTReport}
            LoadForm(F)
            Dim G As DataGridView = F.Controls.Find("DGV1", True)(0)
            Assert.True(1 = G.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow), F.Name)
        Next
        ' GST1 shows the bill's finalamt of 1050, and INPUTReport shows the voucher's 180 as
        ' outstanding.
        Assert.Equal(1050D, CDec(My.Frm_GST1.DGV1.Rows(0).Cells("Amount").Value))
        Assert.Equal(180D, CDec(My.Frm_INPUTReport.DGV1.Rows(0).Cells("Outstanding").Value))
    End Sub
End Class
