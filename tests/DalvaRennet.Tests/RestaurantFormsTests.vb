' Opens restaurant forms directly on seeded data and on the module globals they read. It covers
' touch ordering on table 5, prepaid coupons against a bill, moving a room-charged bill to cash,
' changing an ordered item's quantity, and the waiter-wise sales report. The constructor names
' outlet 1 MAIN and adds tables 5 and 6, group SOUPS, and TOMATO SOUP at 80 in outlet 1 under menu
' code 100. Each test sets the globals its form reads (G_TouchMode, the PPC arrays, G_KOT_CM_Bno,
' G_KOTCtrlNO) before showing it.
Imports DalvaRen.net
Imports Xunit

' The restaurant's touch-screen order taking and the prepaid coupons of a bill.
Public Class RestaurantFormsTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
        Harness.Scalar("update outlet set name='MAIN' where code=1 " &
            "insert into kottable (tno) values ('5') insert into kottable (tno) values ('6') insert into kitgroup (code,name) values ('1','SOUPS') " &
            "insert into kitprime (icode,name,grp,class,subclass) values (10,'TOMATO SOUP',1,'0','0') " &
            "insert into kitmast (code,icode,outlet,rate,status) values (100,10,1,80,' ')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name <> "MessageBoxForm" Then F.Close()
        Next
    End Sub

    <Fact>
    Public Sub TappingAnItemOrdersItForTheChosenTable()
        G_TouchMode = 1
        G_TouchCompany = 1
        Dim F As Frm_TouchTable = DalvaRen.net.My.MyProject.Forms.Frm_TouchTable
        F.Show()
        ' Selecting an item is what orders it; with no table chosen the order is refused and no
        ' KOT row is written.
        F.LVItems.Items(0).Selected = True
        Assert.Contains("Please select a table", Harness.Messages)
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from currentkot")))
        F.LVTables.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "5").Selected = True
        ' Each of the two selections writes its own qty-1 row, both under one KOT number. The KOT
        ' list shows them as one item: 2 × 80 = 160.
        F.LVItems.Items(0).Selected = True
        F.LVItems.Items(0).Selected = True
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from currentkot where pend_type=1 and pend_code=5 and code=100 and qty=1 and rate=80 and outlet=1")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(distinct kot) from currentkot")))
        Assert.Equal("TOMATO SOUP", F.LVKOT.Items(0).Text)
        Assert.Equal(2D, CDec(F.LVKOT.Items(0).SubItems(1).Text))
        Assert.Equal(160D, CDec(F.LVKOT.Items(0).SubItems(2).Text))
    End Sub

    Private Function TakeCoupons(ByVal ParamArray Coupons() As Object) As Boolean
        ' Caller 1 is the index into the coupon arrays: a bill of 100 with nothing taken yet.
        PPCCaller = 1
        PPCBillAmt(1) = 100
        PPCAmt(1) = 0
        ' Each coupon gets a six-slot row with its number first and its amount fifth. With four
        ' arguments, ReDim gives indices 0 to 2: two coupon rows and one left Nothing.
        ReDim PPC(1)(Coupons.Length \ 2)
        For I As Integer = 0 To Coupons.Length - 1 Step 2
            PPC(1)(I \ 2) = New Object() {Coupons(I), "", "", "", Coupons(I + 1), ""}
        Next
        Dim F As Frm_Coupon = DalvaRen.net.My.MyProject.Forms.Frm_Coupon
        F.Show()
        F.ButtonOK.PerformClick()
        ' OK hides the form only when the coupons are accepted, so whether it is still visible
        ' after the click is the result.
        Dim Taken As Boolean = Not F.Visible
        If F.Visible Then F.Close()
        Return Taken
    End Function

    <Fact>
    Public Sub CouponsAreTakenUpToTheBillOnceEachAndNotAfterEncashment()
        ' 40 + 30 = 70 fits within the bill of 100.
        Assert.True(TakeCoupons("C001", 40, "C002", 30))
        Assert.Equal(70D, PPCAmt(1))
        Assert.Equal("C002", PPC(1)(1)(0))
        Harness.Scalar("insert into prepaidhist (couponno,amt) values ('C003',20)")
        ' C003 has a row in prepaidhist, so it counts as already encashed.
        Assert.False(TakeCoupons("C001", 40, "C003", 20))
        Assert.Contains("Coupon C003 is already encashed", Harness.Messages)
        Assert.False(TakeCoupons("C001", 40, "C001", 40))
        Assert.Contains("Coupon C001 is entered twice", Harness.Messages)
        ' 80 + 30 = 110 exceeds the bill of 100; a refused set leaves PPCAmt at 0.
        Assert.False(TakeCoupons("C001", 80, "C002", 30))
        Assert.Contains("Coupons exceed the bill amount", Harness.Messages)
        Assert.Equal(0D, PPCAmt(1))
    End Sub

    <Fact>
    Public Sub BillChargedToARoomIsMovedToCash()
        ' Bill 7 has pmode 2, is charged to guest 1 in room 101, and comes to 300.
        Harness.Scalar("insert into room (rno,rnoa,gno) values (101,'101',1) " &
            "insert into kithist1 (bno,sno,outlet,txndt,pmode,gno,rno,finalamt) values (7,7,1,getdate(),2,1,101,300)")
        G_KOT_CM_Bno = 7
        Dim F As Frm_KOTEditMOP = DalvaRen.net.My.MyProject.Forms.Frm_KOTEditMOP
        F.Show()
        ' The dialog opens on the bill's current mode: index 1 shows for pmode 2. Choosing index 0
        ' stores pmode 1 and clears gno to 0.
        Assert.Equal(1, F.ComboBoxMOP.SelectedIndex)
        F.ComboBoxMOP.SelectedIndex = 0
        F.ButtonSave.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select pmode from kithist1 where bno=7")))
        Assert.Equal(0, CInt(Harness.Scalar("select gno from kithist1 where bno=7")))
    End Sub

    <Fact>
    Public Sub OrderedItemsQuantityIsChangedButNotToNil()
        ' No kotctrlno is given; the row is expected to get 1, which is the value the form is
        ' pointed at.
        Harness.Scalar("insert into currentkot (outlet,kot,code,qty,rate,pend_type,pend_code) values (1,1,100,1,80,1,5)")
        G_KOTCtrlNO = 1
        Dim F As Frm_EditKOTItem = DalvaRen.net.My.MyProject.Forms.Frm_EditKOTItem
        F.Show()
        Assert.Equal("TOMATO SOUP", F.LabelItem.Text)
        ' Zero is refused with a message; the row keeps its quantity until 3 is saved.
        F.TBQty.Text = "0"
        F.ButtonSave.PerformClick()
        Assert.Contains("Enter the quantity", Harness.Messages)
        F.TBQty.Text = "3"
        F.ButtonSave.PerformClick()
        Assert.Equal(3D, CDec(Harness.Scalar("select qty from currentkot where kotctrlno=1")))
    End Sub

    <Fact>
    Public Sub WaiterwiseSalesShowTheMonthsBillsInTheViewer()
        ' Waiter code 3 is inserted with identity_insert switched on; bill 8 is dated 40 days
        ' back.
        Harness.Scalar("set identity_insert waiter on insert into waiter (code,name) values (3,'JOSE') set identity_insert waiter off " &
            "insert into kithist1 (bno,sno,outlet,txndt,pmode,wno,finalamt) values (7,7,1,getdate(),1,3,300) " &
            "insert into kithist1 (bno,sno,outlet,txndt,pmode,wno,finalamt) values (8,8,1,getdate()-40,1,3,900)")
        Dim F As Frm_WaiterWiseSale = DalvaRen.net.My.MyProject.Forms.Frm_WaiterWiseSale
        F.Show()
        ' With the range starting ten days ago, the 40-day-old bill of 900 falls outside, leaving
        ' only JOSE's 300.
        F.ActiveDPNet1.DP1.Value = Today.AddDays(-10)
        Dim Report As DataTable = F.ReportTable()
        Assert.Equal(1, Report.Rows.Count)
        Assert.Equal("JOSE", CStr(Report.Rows(0)("Waiter")).Trim)
        Assert.Equal(300D, CDec(Report.Rows(0)("Amount")))
        Dim Viewed As Boolean = False
        ' A WinForms timer ticks on the UI thread's message loop, so it can find and close the
        ' viewer while the Show click is still running, and it records that the viewer appeared.
        Dim Closer As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler Closer.Tick, Sub()
                                    For Each V As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If TypeOf V Is Frm_Cry_ReportViewer Then Viewed = True : V.Close()
                                    Next
                                End Sub
        Closer.Start()
        F.ButtonShow.PerformClick()
        Closer.Stop()
        Assert.True(Viewed)
    End Sub
End Class
