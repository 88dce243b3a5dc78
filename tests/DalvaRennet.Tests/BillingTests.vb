' Drives the check-out, settlement, register browser, bill modification and MIS forms through
' their default instances against a seeded database, and checks what they write to the billing
' tables. The constructor seeds three rooms, two of them held by two guests of one group who
' checked in two days ago at 14:00. The browser, bill-modify and MIS helpers each add their own
' checked-out guests and bills before opening their form. CheckOut shows a check-out form, queues
' the test's settlement steps and clicks OK, so those steps run while the settlement is up.
' Dispose closes these forms after each test so the next test gets fresh instances.
Imports DalvaRen.net
Imports Xunit

' Settlement at check-out (Frm_FinalPayment), the guest register browser (Frm_Browse),
' bill modification (Frm_BillModify4) and the MIS reports (Frm_MIS).
Public Class BillingTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the forms these tests open are closed. The list is copied first because closing a
        ' form removes it from OpenForms while the loop is still running.
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf F Is Frm_Checkout Or TypeOf F Is Frm_GrpCheckOut Or TypeOf F Is Frm_FinalPayment Or TypeOf F Is Frm_Browse Or TypeOf F Is Frm_BillModify4 Or TypeOf F Is Frm_MIS Then F.Close()
        Next
    End Sub

    Public Sub New()
        Harness.BehindLicence()
        ' Check-in is two days ago at 14:00. With check-out set to 11:00 today, the settlement
        ' tests expect two nights at rent 1000, which is 2000.
        Dim CI As String = Format(Now.Date.AddDays(-2).AddHours(14), "dd MMM yyyy HH:mm")
        ' Room 103 stays free (gno 0) and is later used by the helpers' checked-out guests. Both
        ' in-house guests share the group name TOUR, which the group check-out selects.
        Harness.Scalar("insert into room (rno,rnoa,gno,rent1,rent2,drent,dset) values (101,'101',1,1000,1200,0,0) " &
            "insert into room (rno,rnoa,gno,rent1,rent2,drent,dset) values (102,'102',2,1000,1200,0,0) " &
            "insert into room (rno,rnoa,gno,rent1,rent2,drent,dset) values (103,'103',0,1000,1200,0,0) " &
            "insert into guest (gno,eno,rno,name,ci_date,rent,food,male,female,grpname,stopextra,qcheck) values (1,1,101,'RAVI KUMAR','" & CI & "',1000,0,1,0,'TOUR',0,'N') " &
            "insert into guest (gno,eno,rno,name,ci_date,rent,food,male,female,grpname,stopextra,qcheck) values (2,2,102,'ANIL MENON','" & CI & "',1000,0,1,0,'TOUR',0,'N')")
    End Sub

    ' Opens the check-out of one guest (or of the group) and, once Frm_FinalPayment is up, lets Settle fill it in.
    Private Sub CheckOut(ByVal Gno As Integer, ByVal Settle As Action(Of Frm_FinalPayment), Optional ByVal Group As Boolean = False)
        Dim F As Form
        If Group Then
            ' This must match the grpname seeded for guests 1 and 2, so that the group check-out
            ' takes both rooms.
            co_Grpname = "TOUR"
            F = DalvaRen.net.My.MyProject.Forms.Frm_GrpCheckOut
        Else
            G_CO_GNo = Gno
            F = DalvaRen.net.My.MyProject.Forms.Frm_Checkout
        End If
        F.Show()
        ' The check-out time is fixed at 11:00 today so that the night count does not depend on
        ' when the test runs.
        CType(F.Controls.Find("DateTimePicker1", True)(0), DateTimePicker).Value = Now.Date.AddHours(11)
        ' The delegate is queued before the click, so it runs the next time a message loop pumps,
        ' which is while the settlement that ButtonOK opens is up. If Settle's steps leave the
        ' settlement open, it is closed so the click can return.
        F.BeginInvoke(New MethodInvoker(Sub()
                                            Dim P = DalvaRen.net.My.MyProject.Forms.Frm_FinalPayment
                                            Settle(P)
                                            If P.Visible Then P.Close()
                                        End Sub))
        CType(F.Controls.Find("ButtonOK", True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub CheckOutByCardPostsTheBillAndFreesTheRoom()
        CheckOut(1, Sub(P)
                        ' Row 1 of the mode-of-payment grid is selected before the tab is picked.
                        ' The tab index becomes the bill's mop: tab 1 gives 1 here, tab 4 gives 4
                        ' for a transfer, and the untouched tab 0 gives 0.
                        P.GridMOP.CurrentCell = P.GridMOP(0, 1)
                        P.TabControl1.SelectedIndex = 1
                        P.CrCardNum.Text = "4111222233334444"
                        P.CrCardHolder.Text = "RAVI KUMAR"
                        P.CrcardType.Text = "VISA"
                        P.ButtonCheckOut.PerformClick()
                    End Sub)
        Assert.Contains(Harness.Messages, Function(M) M.Contains("Bill posted"))
        Assert.Equal(1, CInt(Harness.Scalar("select mop from billhist1 where brno=(select brno from guest where gno=1)")))
        ' The sixteen digits typed are stored in four groups of four, joined by hyphens.
        Assert.Equal("4111-2222-3333-4444", CStr(Harness.Scalar("select crnum from billhist1 where brno=(select brno from guest where gno=1)")).Trim)
        ' The bill is reached through the guest's brno and then the bill's cno. Its lines sum to
        ' two nights at 1000, which is 2000.
        Assert.Equal(2000D, CDec(Harness.Scalar("select sum(total) from billhist where cno=(select cno from billhist1 where brno=(select brno from guest where gno=1))")))
        ' Room 101 is freed (its gno goes back to 0), and the guest gets a check-out date and a
        ' bill reference.
        Assert.Equal(0, CInt(Harness.Scalar("select gno from room where rno=101")))
        Assert.NotNull(Harness.Scalar("select co_date from guest where gno=1 and brno>0"))
    End Sub

    <Fact>
    Public Sub GroupCheckOutPostsOneBillForAllItsRooms()
        ' Gno is not used for a group, because the group name picks the guests. No payment tab is
        ' chosen, so the bill keeps mop 0.
        CheckOut(0, Sub(P)
                        P.GridMOP.CurrentCell = P.GridMOP(0, 1)
                        P.ButtonCheckOut.PerformClick()
                    End Sub, True)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from billhist1")))
        Assert.Equal(0, CInt(Harness.Scalar("select mop from billhist1")))
        ' One billhist1 row carries lines for both guests. Both guests get the same brno, and
        ' every room ends up free, including room 103, which was free already.
        Assert.Equal(2, CInt(Harness.Scalar("select count(distinct gno) from billhist where cno=(select cno from billhist1)")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(distinct brno) from guest where co_date is not null")))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from room where gno<>0")))
    End Sub

    <Fact>
    Public Sub TransferToAnotherRoomPutsTheBillOnThatRoomsDues()
        CheckOut(1, Sub(P)
                        P.GridMOP.CurrentCell = P.GridMOP(0, 1)
                        ' Tab 4 with room value 2 transfers the bill to the guest seeded in room
                        ' 102 (gno 2). The bill gets mop 4, and that guest's room dues take its
                        ' 2000.
                        P.TabControl1.SelectedIndex = 4
                        P.ComboBoxRno.SelectedValue = 2
                        P.ButtonCheckOut.PerformClick()
                    End Sub)
        Assert.Equal(4, CInt(Harness.Scalar("select mop from billhist1 where brno=(select brno from guest where gno=1)")))
        Assert.Equal(2000D, CDec(Harness.Scalar("select sum(amount) from roomdues where gno=2")))
    End Sub

    <Fact>
    Public Sub CardWithoutNumberIsRefusedAndNothingIsPosted()
        CheckOut(1, Sub(P)
                        P.GridMOP.CurrentCell = P.GridMOP(0, 1)
                        P.TabControl1.SelectedIndex = 1
                        ' The card tab is chosen but no number is typed, so the settlement
                        ' refuses. No bill row is written, and room 101 stays held by guest 1.
                        P.ButtonCheckOut.PerformClick()
                    End Sub)
        Assert.Contains(Harness.Messages, Function(M) M.Contains("Enter the Credit Card Number"))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from billhist1")))
        Assert.Equal(1, CInt(Harness.Scalar("select gno from room where rno=101")))
    End Sub
    ' Two guests checked out today, one paid in cash and one by card, with their bills.
    Private Function OpenBrowser() As Frm_Browse
        ' Both helper guests check in and out at 10:00 today in room 103, so the browser's default
        ' listing of the day shows them.
        Dim CO As String = Format(Now.Date.AddHours(10), "dd MMM yyyy HH:mm")
        ' Bill 11 (cno 1, brno 1) is paid in cash, mop 0. Bill 12 (cno 2, brno 2) is paid by card,
        ' mop 1. Each guest's brno ties the guest to their bill.
        Harness.Scalar("insert into guest (gno,eno,rno,name,city,ci_date,co_date,rent,brno) values (3,3,103,'SUNIL DAS','KOCHI','" & CO & "','" & CO & "',1000,1) " &
            "insert into guest (gno,eno,rno,name,city,ci_date,co_date,rent,brno) values (4,4,103,'MARY JOSEPH','CHENNAI','" & CO & "','" & CO & "',1000,2) " &
            "insert into billhist1 (cno,bno,brno,company,split,mop,txndt) values (1,'11',1,1,'N',0,'" & CO & "') " &
            "insert into billhist1 (cno,bno,brno,company,split,mop,txndt) values (2,'12',2,1,'N',1,'" & CO & "')")
        Dim F As Frm_Browse = DalvaRen.net.My.MyProject.Forms.Frm_Browse
        LoadForm(F)
        F.ButtonDefault.PerformClick()
        Return F
    End Function

    Private Function Names(ByVal F As Frm_Browse) As String()
        ' Names are trimmed and sorted so that the assertions do not depend on the grid's row
        ' order or on padding.
        Return CType(F.DataGrid1.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(R) CStr(R("Guest Name")).Trim).OrderBy(Function(N) N).ToArray
    End Function

    <Fact>
    Public Sub BrowserListsTheDaysCheckOutsAndFiltersByModeOfPayment()
        Dim F = OpenBrowser()
        Assert.Equal({"MARY JOSEPH", "SUNIL DAS"}, Names(F))
        ' Choosing the card radio button leaves only the guest of the mop 1 bill.
        F.RB_CrCard.Checked = True
        Assert.Equal({"MARY JOSEPH"}, Names(F))
        F.Button1.PerformClick()
        Assert.Empty(Names(F))
    End Sub

    <Fact>
    Public Sub BrowserFindsAGuestByAddressStringAndByBillNumber()
        Dim F = OpenBrowser()
        F.TabControl1.SelectedIndex = 1
        ' Lower-case text finds the upper-case city, so the address search ignores case.
        F.TextBox1.Text = "chennai"
        F.ButtonSearch.PerformClick()
        Assert.Equal({"MARY JOSEPH"}, Names(F))
        F.TabControl1.SelectedIndex = 2
        ' Bill number 11 is cno 1 with brno 1, so the search lands on guest 3.
        F.TextBox2.Text = "11"
        F.ButtonSearch1.PerformClick()
        Assert.Equal({"SUNIL DAS"}, Names(F))
    End Sub

    <Fact>
    Public Sub BrowserSearchWithoutAStringIsRefused()
        Dim F = OpenBrowser()
        F.TabControl1.SelectedIndex = 1
        F.ButtonSearch.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.Contains("Enter the string to search"))
        ' The refused search leaves the earlier default listing of two guests in place.
        Assert.Equal(2, Names(F).Length)
    End Sub
    ' Guest 3's bill No. 11: two nights at 1000.
    Private Function OpenBillModify() As Frm_BillModify4
        Dim CO As String = Format(Now.Date.AddHours(10), "dd MMM yyyy HH:mm")
        ' Check-in is a bare date two days ago. The two bill lines are dated two days ago and
        ' yesterday, one per night at rent 1000, so the bill totals 2000 before any change.
        Harness.Scalar("insert into guest (gno,eno,rno,name,ci_date,co_date,rent,male,brno) values (3,3,103,'SUNIL DAS','" & Format(Now.Date.AddDays(-2), "dd MMM yyyy") & "','" & CO & "',1000,1,1) " &
            "insert into billhist1 (cno,bno,brno,company,split,mop,txndt,foodbill,spldiscount) values (1,'11',1,1,'N',0,'" & CO & "',0,0) " &
            "insert into billhist (cno,gno,rno,txndt,rent,total) values (1,3,103,'" & Format(Now.Date.AddDays(-2), "dd MMM yyyy") & "',1000,1000) " &
            "insert into billhist (cno,gno,rno,txndt,rent,total) values (1,3,103,'" & Format(Now.Date.AddDays(-1), "dd MMM yyyy") & "',1000,1000)")
        Dim F As Frm_BillModify4 = DalvaRen.net.My.MyProject.Forms.Frm_BillModify4
        LoadForm(F)
        Return F
    End Function

    <Fact>
    Public Sub BillModifyChangesTheRentOfOneNightAndTheBillsFoodBill()
        Dim F = OpenBillModify()
        F.TBBNO.Text = "11"
        F.ButtonSubmit.PerformClick()
        ' Loading bill 11 shows its two night lines and the name of the guest on cno 1.
        Assert.Equal(2, F.Gride.Rows.Count)
        Assert.Equal("SUNIL DAS", F.LabelGuestName.Text)
        F.TbRent.Text = "800"
        F.TBFood.Text = "150"
        F.ButtonSingle.PerformClick()
        Assert.Equal(1950D, CDec(Harness.Scalar("select sum(total) from billhist where cno=1")))
        Assert.Equal(150D, CDec(Harness.Scalar("select sum(food) from billhist where cno=1")))
        Assert.Equal("-50.00", F.LabelDifference.Text)
        F.TBFoodBill.Text = "200"
        ' Button1 stores the food bill figure on the bill's billhist1 row, not on a night line.
        F.Button1.PerformClick()
        Assert.Equal(200D, CDec(Harness.Scalar("select foodbill from billhist1 where cno=1")))
    End Sub

    ' A night without a taxable amount (NULL) is modified like any other.
    <Fact>
    Public Sub BillModifyChangesTheRentOfANightWithoutATaxableAmount()
        Dim F = OpenBillModify()
        ' Taxable is cleared after the form has loaded but before the bill is fetched, so the
        ' fetched night lines carry NULL.
        Harness.Scalar("update billhist set taxable=null where cno=1")
        F.TBBNO.Text = "11"
        F.ButtonSubmit.PerformClick()
        ' Messages from loading the bill are dropped, so that only messages raised by the
        ' modification are counted.
        Harness.Messages.Clear()
        F.TbRent.Text = "800"
        F.ButtonSingle.PerformClick()
        Assert.Empty(Harness.Messages)
        ' No food is entered, so the changed night is 800 and the bill is 800 + 1000 = 1800.
        Assert.Equal(1800D, CDec(Harness.Scalar("select sum(total) from billhist where cno=1")))
    End Sub

    <Fact>
    Public Sub BillModifyUpdatesAllNightsOfTheSameRent()
        Dim F = OpenBillModify()
        F.TBBNO.Text = "11"
        F.ButtonSubmit.PerformClick()
        F.TbRent.Text = "900"
        ' Button2 applies the new rent to every night that has the same rent, here both nights at
        ' 1000: 2 × 900 = 1800.
        F.Button2.PerformClick()
        Assert.Equal(1800D, CDec(Harness.Scalar("select sum(rent) from billhist where cno=1")))
    End Sub

    <Fact>
    Public Sub BillModifyWithAnUnknownBillNumberSaysSo()
        Dim F = OpenBillModify()
        F.TBBNO.Text = "99"
        F.ButtonSubmit.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.Contains("Bill No. 99 not found"))
        Assert.Equal(0, F.Gride.Rows.Count)
    End Sub
    ' Two bills of today: No. 11 in cash and No. 12 by card.
    Private Function OpenMIS() As Frm_MIS
        ' Bill 12 carries a special discount of 20 as well as its line total of 1500.
        Dim CO As String = Format(Now.Date.AddHours(10), "dd MMM yyyy HH:mm")
        Harness.Scalar("insert into guest (gno,eno,rno,name,ci_date,co_date,rent,brno) values (3,3,103,'SUNIL DAS','" & CO & "','" & CO & "',1000,1) " &
            "insert into guest (gno,eno,rno,name,ci_date,co_date,rent,brno) values (4,4,103,'MARY JOSEPH','" & CO & "','" & CO & "',1000,2) " &
            "insert into billhist1 (cno,bno,brno,company,split,mop,txndt,advance,spldiscount) values (1,'11',1,1,'N',0,'" & CO & "',0,0) " &
            "insert into billhist1 (cno,bno,brno,company,split,mop,txndt,advance,spldiscount) values (2,'12',2,1,'N',1,'" & CO & "',0,20) " &
            "insert into billhist (cno,gno,rno,txndt,rent,total) values (1,3,103,'" & CO & "',1000,1000) " &
            "insert into billhist (cno,gno,rno,txndt,rent,total) values (2,4,103,'" & CO & "',1500,1500)")
        Dim F As Frm_MIS = DalvaRen.net.My.MyProject.Forms.Frm_MIS
        LoadForm(F)
        Return F
    End Function

    <Fact>
    Public Sub MISShowsTheDaysCheckOutBillsWithTheirTotal()
        Dim F = OpenMIS()
        Dim DT = CType(F.Grid1.DataSource, DataTable)
        ' The grid has two bill rows plus a total row. The total row is the third (index 2) and
        ' holds 1000 + 1500 = 2500, so the discount of 20 on bill 12 is not taken off it.
        Assert.Equal(3, DT.Rows.Count)
        Assert.Equal(2500D, CDec(DT.Rows(2)("Total")))
        F.Button1.PerformClick()
        Assert.Equal(1, CType(F.Grid1.DataSource, DataTable).Rows.Count)
    End Sub

    <Fact>
    Public Sub MISSendsTheCheckedReportsByMail()
        Dim F = OpenMIS()
        ' Item 9 is the tenth report, and its PDF is written to the startup folder as MIS10
        ' followed by the host id. Label4's text is shown as the failure message if the file is
        ' missing.
        F.ListView1.Items(9).Checked = True
        F.TBEMail.Text = "accounts@hotel.example"
        F.ButtonSend.PerformClick()
        Assert.True(IO.File.Exists(Application.StartupPath & "/MIS10-" & HostID & ".pdf"), F.Label4.Text)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from emailreport where addressee='accounts@hotel.example'")))
        F.Close()
        ' The address is read back from the catalogue only after Close, so the form stores it when
        ' it closes.
        Assert.Equal("accounts@hotel.example", CStr(GetCatelog("Frm_MIS", 1, 1)), ignoreCase:=True)
    End Sub

    <Fact>
    Public Sub MISPrintWithoutReportItemsIsRefused()
        Dim F = OpenMIS()
        F.Button3.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.Contains("Select the Report Items To Print"))
    End Sub
End Class
