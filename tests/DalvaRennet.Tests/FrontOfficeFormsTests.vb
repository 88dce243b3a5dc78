' Each test opens a front-office form's default instance against a reservation the constructor
' seeds, with the globals those forms read already set. It fills the form's boxes, clicks its
' buttons, and checks the recorded messages and the table rows left behind. A DialogResult is
' queued in Harness.Answers before each click that is expected to ask for confirmation. A click
' meant to fail validation gets no answer. xUnit runs the constructor before every test, so each
' test starts from a new reservation. Dispose closes every open Frm_ form, so later tests get
' fresh default instances.
Imports DalvaRen.net
Imports Xunit

' The reservation register's forms (cancellation, advance, refund, room blocking, availability)
' and the guest forms (advance at the occupancy chart, duplicates in the guest archive, archive edits),
' opened with the globals their callers set. A reservation of two DELUXE rooms from today for two
' nights is seeded; rooms 101 and 102 are DELUXE.
Public Class FrontOfficeFormsTests
    Implements IDisposable

    ''' <summary>
    ''' CtrlNo identifies the seeded reservation in sptbrs. MyCtrlNo identifies its single DELUXE
    ''' line in sptbrs1, which both reservation tables share through ctrlno.
    ''' </summary>
    Dim CtrlNo, MyCtrlNo As Integer

    Public Sub New()
        Harness.BehindLicence()
        ' dateadd(d,datediff(d,0,getdate()),0) truncates now to today's midnight, and adding 2
        ' days makes the departure two nights later.
        Harness.Scalar("insert into room (rno,rnoa,roomtype,roomwing,gno) values (101,'101','DELUXE',1,0) insert into room (rno,rnoa,roomtype,roomwing,gno) values (102,'102','DELUXE',1,0) " &
            "insert into sptbrs (name,arrivaldate,departuredate,advancerecd,advanceadjd,refundamount,bookedby) values ('RAVI KUMAR',dateadd(d,datediff(d,0,getdate()),0),dateadd(d,datediff(d,0,getdate())+2,0),0,0,0,'PHONE')")
        ' The largest ctrlno is taken as the row just inserted. It is then used to link the
        ' sptbrs1 line.
        CtrlNo = Harness.Scalar("select max(ctrlno) from sptbrs")
        Harness.Scalar("insert into sptbrs1 (ctrlno,roomtype,noofrooms,arrivedrooms,cancelledrooms,rent) values (" & CtrlNo & ",'DELUXE',2,0,0,1500)")
        MyCtrlNo = Harness.Scalar("select max(myctrlno) from sptbrs1")
        ' The reservation forms opened later read these globals to know which reservation and line
        ' to show.
        G_RS_CtrlNo = CtrlNo
        G_RS_myCtrlNo = MyCtrlNo
        CalledByReservation = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies OpenForms first, because closing a form removes it from that collection
        ' while the loop walks it.
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name.StartsWith("Frm_") Then F.Close()
        Next
    End Sub

    <Fact>
    Public Sub CancellingOneOfTwoRoomsKeepsTheReservationAndRevivingUndoesIt()
        Dim F As Frm_ResCancell = DalvaRen.net.My.MyProject.Forms.Frm_ResCancell
        F.Show()
        ' The form shows the two booked rooms as the most that can be cancelled.
        Assert.Equal("2", F.TBRooms.Text)
        ' Entering 3 is outside 1..2, so the click only reports the range. No answer is queued
        ' because no confirmation is expected.
        F.TBRooms.Text = "3"
        F.TBReason.Text = "CHANGE OF PLAN"
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Rooms to cancel should be between 1 and 2", Harness.Messages)
        F.TBRooms.Text = "1"
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select cancelledrooms from sptbrs1 where myctrlno=" & MyCtrlNo)))
        Assert.Equal("CHANGE OF PLAN", CStr(Harness.Scalar("select reason from sptbrs_can where cancelrooms=1 and ctrlno=" & CtrlNo)))
        ' With one room still booked, the reservation itself keeps a null cancelledon.
        Assert.True(IsDBNull(Harness.Scalar("select cancelledon from sptbrs where ctrlno=" & CtrlNo)))
        ' The revive form lists the cancellation with its reason. Reviving sets cancelledrooms
        ' back to 0 and removes the sptbrs_can row.
        Dim R As Frm_ResRevive = DalvaRen.net.My.MyProject.Forms.Frm_ResRevive
        R.Show()
        Assert.Equal("CHANGE OF PLAN", CStr(R.DGV1.Rows(0).Cells("Reason").Value))
        Harness.Answers.Enqueue(DialogResult.Yes)
        R.ButtonUpdate.PerformClick()
        Assert.Equal(0, CInt(Harness.Scalar("select cancelledrooms from sptbrs1 where myctrlno=" & MyCtrlNo)))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from sptbrs_can")))
    End Sub

    <Fact>
    Public Sub AdvanceRaisesTheReservationsAdvanceAndARefundIsHeldToWhatIsOutstanding()
        Dim A As Frm_ResADV = DalvaRen.net.My.MyProject.Forms.Frm_ResADV
        A.Show()
        A.TBAmount.Text = "500"
        Harness.Answers.Enqueue(DialogResult.Yes)
        A.ButtonUpdate.PerformClick()
        Assert.Equal(500D, CDec(Harness.Scalar("select advancerecd from sptbrs where ctrlno=" & CtrlNo)))
        Assert.Equal(500D, CDec(Harness.Scalar("select amount from sptbrs_ad where mop=1 and ctrlno=" & CtrlNo)))
        Dim R As Frm_ResRefund = DalvaRen.net.My.MyProject.Forms.Frm_ResRefund
        R.Show()
        ' The refund form opens with the whole 500 advance as the amount outstanding. That makes
        ' 600 too much and 200 acceptable.
        Assert.Equal("500.00", R.TBAmount.Text)
        R.TBAmount.Text = "600"
        R.ButtonUpdate.PerformClick()
        Assert.Contains("The refund should be more than 0 and not more than 500.00", Harness.Messages)
        R.TBAmount.Text = "200"
        R.TBReason.Text = "TWO NIGHTS LESS"
        Harness.Answers.Enqueue(DialogResult.Yes)
        R.ButtonUpdate.PerformClick()
        Assert.Equal(200D, CDec(Harness.Scalar("select refundamount from sptbrs where ctrlno=" & CtrlNo)))
        Assert.Equal(200D, CDec(Harness.Scalar("select amount from sptbrs_refund where ctrlno=" & CtrlNo)))
        ' After the refund, the form sets the G_Res_Refund global to 1.
        Assert.Equal(1, CInt(G_Res_Refund))
    End Sub

    <Fact>
    Public Sub BlockingRoomsRecordsThemAndNoMoreThanThePendingRooms()
        ' Room 103 is added and one of the two rooms is marked cancelled, leaving one pending
        ' room. The list still offers all three DELUXE rooms.
        Harness.Scalar("insert into room (rno,rnoa,roomtype,roomwing,gno) values (103,'103','DELUXE',1,0) update sptbrs1 set cancelledrooms=1")
        Dim F As Frm_ResBlock = DalvaRen.net.My.MyProject.Forms.Frm_ResBlock
        F.Show()
        Assert.Equal(3, F.CLB1.Items.Count)
        ' Checking two rooms is over the one pending room and is rejected. Unchecking index 0
        ' leaves index 2, which the asserts show is room 103.
        F.CLB1.SetItemChecked(0, True)
        F.CLB1.SetItemChecked(2, True)
        F.ButtonUpdate.PerformClick()
        Assert.Contains("You have selected more than 1 room(s)", Harness.Messages)
        F.CLB1.SetItemChecked(0, False)
        F.ButtonUpdate.PerformClick()
        Assert.Equal(103, CInt(Harness.Scalar("select rno from sptbrooms where myctrlno=" & MyCtrlNo)))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from sptbrooms")))
    End Sub

    <Fact>
    Public Sub AvailabilityIsRoomsLessContinuingGuestsLessPendingReservations()
        ' ANIL in 103 leaves tomorrow and SUNIL in 104 leaves today.
        Harness.Scalar("insert into room (rno,rnoa,roomtype,roomwing,gno) values (103,'103','DELUXE',1,9) insert into room (rno,rnoa,roomtype,roomwing,gno) values (104,'104','DELUXE',1,10) " &
            "insert into guest (gno,rno,name,ci_date,expecteddep) values (9,103,'ANIL',getdate(),dateadd(d,1,getdate())) " &
            "insert into guest (gno,rno,name,city,ci_date,expecteddep) values (10,104,'SUNIL','MUMBAI',dateadd(d,-2,getdate()),getdate())")
        Dim F As Frm_ResAV = DalvaRen.net.My.MyProject.Forms.Frm_ResAV
        F.Show()
        ' On today's row, 4 rooms minus 1 continuing (ANIL only, since SUNIL departs today) minus
        ' 2 reserved leaves 1 available. On row 2, all 4 are free.
        Dim R As DataGridViewRow = F.DGV1.Rows(0)
        Assert.Equal(4, CInt(R.Cells("Total Rooms").Value))
        Assert.Equal(1, CInt(R.Cells("Continuing Rooms").Value))
        Assert.Equal(2, CInt(R.Cells("Reserved Rooms").Value))
        Assert.Equal(1, CInt(R.Cells("Available Rooms").Value))
        Assert.Equal(4, CInt(F.DGV1.Rows(2).Cells("Available Rooms").Value))
        Dim E As Frm_ExpDep = DalvaRen.net.My.MyProject.Forms.Frm_ExpDep
        E.Show()
        ' Expected departures lists only the guest whose expecteddep is today.
        Assert.Equal({"104 SUNIL"}, E.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(X) Not X.IsNewRow).Select(Function(X) X.Cells("Room No").Value & " " & X.Cells("Guest Name").Value).ToArray)
    End Sub

    <Fact>
    Public Sub ReservationsAddressCompanyAndMarketingManagerAreChanged()
        Harness.Scalar("insert into gcompany (comno,name) values (7,'ACME TRAVELS') insert into mktmgr (name) values ('VINOD')")
        CalledByReservation = 0
        Dim A As Frm_Res_EditAddress = DalvaRen.net.My.MyProject.Forms.Frm_Res_EditAddress
        A.Show()
        Assert.Equal("RAVI KUMAR", A.TB_name.Text)
        A.TB_city.Text = "THRISSUR"
        A.ButtonUpdate.PerformClick()
        Dim C As Frm_Res_ChgCompany = DalvaRen.net.My.MyProject.Forms.Frm_Res_ChgCompany
        C.Show()
        C.ComboBoxCompany.SelectedValue = 7
        C.ButtonUpdate.PerformClick()
        ' These two globals point the marketing-manager form at the reservation rather than at
        ' another caller's record.
        G_MktMGR = CtrlNo
        G_MktMGREditCaller = 1
        Dim M As Frm_MktMGRChange = DalvaRen.net.My.MyProject.Forms.Frm_MktMGRChange
        M.Show()
        M.ComboBoxMktMGR.Text = "VINOD"
        M.ButtonUpdate.PerformClick()
        Assert.Equal("THRISSUR", CStr(Harness.Scalar("select city from sptbrs where ctrlno=" & CtrlNo)))
        Assert.Equal(7, CInt(Harness.Scalar("select company from sptbrs where ctrlno=" & CtrlNo)))
        ' The reservation stores the manager's ctrlno from mktmgr, not the name.
        Assert.Equal(CInt(Harness.Scalar("select ctrlno from mktmgr where name='VINOD'")), CInt(Harness.Scalar("select mktmgr from sptbrs where ctrlno=" & CtrlNo)))
    End Sub

    <Fact>
    Public Sub GuestsAdvanceIsSavedAgainstTheRoom()
        Harness.Scalar("update room set gno=9 where rno=101 insert into guest (gno,rno,name,ci_date) values (9,101,'ANIL',getdate())")
        ' G_CO_GNo selects guest 9, so the advance form shows room 101 and ANIL.
        G_CO_GNo = 9
        Dim F As Frm_Advance = DalvaRen.net.My.MyProject.Forms.Frm_Advance
        F.Show()
        Assert.Equal("Room 101 : ANIL", F.LabelGuest.Text)
        ' The first click has no amount and only gives the prompt. The second click, with a queued
        ' Yes, saves the advance.
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Enter the advance amount", Harness.Messages)
        F.TBAmount.Text = "1000"
        F.TBNarration.Text = "AT CHECK-IN"
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        Assert.Equal(1000D, CDec(Harness.Scalar("select amount from advance where gno=9 and rnoa='101' and company=1")))
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Advance received. Receipt No. "))
        ' The edit form finds the advance by the cno saved with it, so G_GCNo is read back from
        ' that row.
        G_GCNo = Harness.Scalar("select cno from advance where gno=9")
        G_EditAdvCaller = 0
        Dim E As Frm_AdvEdit = DalvaRen.net.My.MyProject.Forms.Frm_AdvEdit
        E.Show()
        Assert.Equal("1000.00", E.TBAmount.Text)
        E.TBAmount.Text = "1200"
        E.ButtonUpdate.PerformClick()
        Assert.Equal(1200D, CDec(Harness.Scalar("select amount from advance where gno=9")))
    End Sub

    <Fact>
    Public Sub CardHeldForAReservationIsListedAndReleased()
        ' The hold is tied to the reservation through G_HoldGno and hold type 2. The release check
        ' later filters crcardhold on that gno.
        G_HoldGno = CtrlNo
        G_HoldType = 2
        Dim F As Frm_CRCardHold = DalvaRen.net.My.MyProject.Forms.Frm_CRCardHold
        F.Show()
        F.TBName.Text = "RAVI KUMAR"
        F.TBNumber.Text = "4111"
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Enter the amount held", Harness.Messages)
        F.TBAmount.Text = "5000"
        F.ButtonUpdate.PerformClick()
        Dim L As Frm_CrCardHoldList = DalvaRen.net.My.MyProject.Forms.Frm_CrCardHoldList
        L.Show()
        Assert.Equal("Held", CStr(L.DGV1.Rows(0).Cells("Status").Value))
        ' A cell in row 0 is made current so that the release applies to that hold. Afterwards,
        ' both the table status "R" and the grid's "Released" are checked.
        L.DGV1.CurrentCell = L.DGV1.Rows(0).Cells("Card Holder")
        Harness.Answers.Enqueue(DialogResult.Yes)
        L.ButtonRelease.PerformClick()
        Assert.Equal("R", CStr(Harness.Scalar("select status from crcardhold where crnum='4111' and amount=5000 and gno=" & CtrlNo)))
        Assert.Equal("Released", CStr(L.DGV1.Rows(0).Cells("Status").Value))
    End Sub

    <Fact>
    Public Sub NoShowChargesAreNotedAgainstTheReservation()
        Dim F As Frm_ResNSEdit = DalvaRen.net.My.MyProject.Forms.Frm_ResNSEdit
        F.Show()
        ' An amount without a reason is refused. No answer is queued before that click.
        F.TBAmount.Text = "1500"
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Enter the reason", Harness.Messages)
        F.TBReason.Text = "DID NOT ARRIVE"
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        Assert.Equal(1500D, CDec(Harness.Scalar("select amount from sptbrs_noshow where myctrlno=" & MyCtrlNo & " and ctrlno=" & CtrlNo)))
    End Sub

    <Fact>
    Public Sub DuplicateGuestsAreMergedIntoTheFirstEntryAndAnEntryCanBeEdited()
        ' Entries 4 and 6 match on name, phone and city, so they form the one duplicate group.
        ' Entry 7 has another phone and city and stays separate. Guest 9 points at entry 6.
        Harness.Scalar("insert into guestad (cno,name,phone,city) values (4,'MEERA NAIR','98470','KOLLAM') insert into guestad (cno,name,phone,city) values (6,'MEERA NAIR','98470','KOLLAM') " &
            "insert into guestad (cno,name,phone,city) values (7,'MEERA NAIR','11111','KOCHI') insert into guest (gno,cno,name) values (9,6,'MEERA NAIR')")
        Dim F As Frm_GuestAdDuplicates = DalvaRen.net.My.MyProject.Forms.Frm_GuestAdDuplicates
        F.Show()
        Assert.Equal(1, F.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
        Harness.Answers.Enqueue(DialogResult.Yes)
        ' The merge keeps the first entry, 4, deletes 6 (so 3 entries become 2), and moves guest 9
        ' to cno 4.
        F.ButtonMerge.PerformClick()
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from guestad where name='MEERA NAIR'")))
        Assert.Equal(4, CInt(Harness.Scalar("select cno from guest where gno=9")))
        ' G_SECno picks entry 7, the one left outside the merge, for editing.
        G_SECno = 7
        Dim E As Frm_EditArchive = DalvaRen.net.My.MyProject.Forms.Frm_EditArchive
        E.Show()
        Assert.Equal("KOCHI", E.TB_city.Text)
        E.TB_city.Text = "ALUVA"
        E.ButtonUpdate.PerformClick()
        Assert.Equal("ALUVA", CStr(Harness.Scalar("select city from guestad where cno=7")))
    End Sub
End Class
