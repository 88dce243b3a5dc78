' These tests drive the front office through its own screens. GroupOfTwoRooms checks two rooms in
' and joins them in one group, and CheckOutGroup checks that group out from room 101. The facts
' then compare the dues report, the group check-out window, the settlement and the bill tables.
' Windows that open modally are filled in by timers that poll Application.OpenForms, or by work
' posted with BeginInvoke, because the click that opens such a window does not return until it
' closes. Each question the program will ask is answered by queuing Harness.Answers before the
' click, since the watcher takes answers in order.
Imports DalvaRen.net
Imports Xunit

' A group made on the chart is checked out from the chart's check-out in one go, with the charges on
' its rooms, and its bill prints; Edit This Chalan lists the occupied rooms (room_guest).
Public Class GroupCheckOutTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Screens.DisposeForms()
        ' HMSMain is a My.Forms default instance, so disposing it makes the next test's access
        ' build a new main window instead of reusing this one.
        DalvaRen.net.My.MyProject.Forms.HMSMain.Dispose()
    End Sub

    ' Rooms 101 and 102 (entered first unless Entered) checked in and put in group TOUR from the chart's "6 - Include/Exclude/Change Group ID".
    Public Shared Sub GroupOfTwoRooms(Optional ByVal Entered As Boolean = False)
        If Not Entered Then EnterRooms()
        For Each Rno In {"101", "102"}
            QuickCheckIn(Rno, "GUEST " & Rno)
            ' The group window opens modally from the menu click below, so this timer is started
            ' first and fills the window in from inside that modal loop.
            Dim T As New Timer With {.Interval = 100}
            AddHandler T.Tick, Sub()
                                   Dim G = Application.OpenForms.OfType(Of Frm_GroupName).FirstOrDefault
                                   If G Is Nothing OrElse Not G.Visible Then Exit Sub
                                   T.Stop()
                                   G.ComboBoxGrpName.Text = "TOUR"
                                   G.ButtonUpdate.PerformClick()
                               End Sub
            T.Start()
            ChartAt(Rno).IncludeExcludeChangeGroupIDToolStripMenuItem.PerformClick()
            ' The timer is stopped again in case the window never appeared, so the handler does
            ' not fire during a later step.
            T.Stop()
        Next
    End Sub

    ' Check-out of 101 from the chart, for the whole group; Settle sees the group check-out and its settlement before it checks out.
    Public Shared Sub CheckOutGroup(ByVal Settle As Action(Of Frm_GrpCheckOut, Frm_FinalPayment))
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               ' The room's own check-out, if it opens instead, is closed.
                               Dim C = Application.OpenForms.OfType(Of Frm_Checkout).FirstOrDefault
                               ' If the single room's check-out opens instead, it is closed and
                               ' the timer stops, so the test's assertions fail rather than hang.
                               If C IsNot Nothing AndAlso C.Visible Then T.Stop() : C.Close() : Exit Sub
                               Dim G = Application.OpenForms.OfType(Of Frm_GrpCheckOut).FirstOrDefault
                               If G Is Nothing OrElse Not G.Visible Then Exit Sub
                               T.Stop()
                               G.DateTimePicker1.Value = Now.AddMinutes(30)
                               ' ButtonOK opens the settlement modally, so this work is posted
                               ' first and runs once that dialog's loop pumps messages; Settle
                               ' sees both windows before the check-out click.
                               G.BeginInvoke(New MethodInvoker(Sub()
                                                                   Dim P = DalvaRen.net.My.MyProject.Forms.Frm_FinalPayment
                                                                   Settle(G, P)
                                                                   P.ButtonCheckOut.PerformClick()
                                                                   If P.Visible Then P.Close()
                                                               End Sub))
                               G.ButtonOK.PerformClick()
                               If G.Visible Then G.Close()
                           End Sub
        T.Start()
        ' This answers the question the check-out asks first; it is queued before the click
        ' because the watcher dequeues answers in order.
        Harness.Answers.Enqueue(DialogResult.Yes)
        ChartAt("101").TSMCheckout.PerformClick()
        T.Stop()
    End Sub

    <Fact>
    Public Sub AGroupChecksOutFromTheChartWithTheChargesOnItsRooms()
        Using R As New RestaurantOutletsTests
            GroupOfTwoRooms()
            ReceiveAdvance("101", "500")
            R.AddWaiter("RAJU")
            R.AddItemAndSettings("TOMATO SOUP", "80")
            ' On the room, not as the guest's free food (AP).
            R.Bill(1, 2, "", 1, Sub(K)
                                    K.PbList3.txtSelection.Text = "102"
                                    Harness.Answers.Enqueue(DialogResult.No)
                                End Sub)
            ChargeRoom("102")
            DalvaRen.net.My.MyProject.Forms.HMSMain.FGuestDuesNewToolStripMenuItem.PerformClick()
            Dim D = Application.OpenForms.OfType(Of Frm_GuestDues2).Single
            Dim Rows = D.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(X) {"101", "102"}.Contains(CStr(X.Cells("Room").Value))).ToDictionary(Function(X) CStr(X.Cells("Room").Value))
            ' Two soups (160), the laundry (250) and the call (12).
            Assert.Equal(422D, CDec(Rows("102").Cells("Bills on Room").Value))
            ' Each room's balance is taken before check-out and compared below with the group
            ' window's fourth column, and its sum with the amount in the settlement grid's column
            ' 2, row 1.
            Dim Dues = Rows.ToDictionary(Function(X) X.Key, Function(X) CDec(X.Value.Cells("Balance").Value))
            D.Close()
            Dim Window As New Dictionary(Of String, Decimal), Asked As Decimal
            CheckOutGroup(Sub(G, P)
                              For Each I As ListViewItem In G.ListView1.Items
                                  Window(I.Text) = CDec(I.SubItems(3).Text)
                              Next
                              Asked = CDec(P.GridMOP(2, 1).Value)
                          End Sub)
            Assert.Contains(Harness.Messages, Function(M) M.Contains("Bill posted"))
            Assert.Equal(Dues, Window)
            Assert.Equal(Dues.Values.Sum, Asked)
            Assert.Equal(Asked, CDec(Harness.Scalar("select total1 from billhist1")))
            ' The 500 advance received on 101 is also in billhist, so the sum of the bill totals
            ' exceeds the amount asked by exactly that advance.
            Assert.Equal(Asked + 500D, CDec(Harness.Scalar("select sum(total) from billhist")))
            Assert.Equal(Dues("102"), CDec(Harness.Scalar("select sum(total) from billhist where gno=(select gno from guest where rno=102)")))
        End Using
    End Sub

    <Fact>
    Public Sub TheGroupsBillPrintsWithTheGroupsName()
        Screens.LoggedInOnce()
        GroupOfTwoRooms()
        ' Drawn starts as an exception, so Assert.Null passes only if the bill drawer's callback
        ' is called with Nothing.
        Dim Drawn As Exception = New Exception("no preview")
        Dim Tick = Screens.BillDrawer(Sub(Failed) Drawn = Failed)
        CheckOutGroup(Sub(G, P)
                          P.CBBill.Checked = True
                          ' The drawer is started inside Settle, just before the check-out click
                          ' that prints, so it watches only for this bill's preview.
                          Tick.Start()
                      End Sub)
        Tick.Stop()
        Assert.Null(Drawn)
        ' The group's name is printed unless the bill says otherwise (nogroupname).
        Assert.Equal(0, CInt(Harness.Scalar("select nogroupname from billhist1")))
        Assert.Equal("TOUR", CStr(Harness.Scalar("select top 1 grpname from guest where brno=(select brno from billhist1)")).Trim)
        ' Its Entry No(s) and Room No(s) (getgrprooms, as the bill reads them) list both rooms.
        Assert.Equal("1,2 101,102", CStr(Harness.Scalar("set nocount on declare @eno varchar(5000) declare @rno varchar(5000) exec getgrprooms " & G_GCNo & ",@eno out,@rno out select @eno+' '+@rno")))
    End Sub

    <Fact>
    Public Sub EditThisChalanListsTheOccupiedRooms()
        Using T As New TravelDeskJobsTests
            EnterRooms()
            QuickCheckIn("101", "RAVI KUMAR")
            QuickCheckIn("102", "ANIL MENON")
            T.TTChalan("Anil Kumar", "Munnar Trip")
            Dim R = T.Register()
            R.DGV1.CurrentCell = R.DGV1.Rows(0).Cells("Guest Name")
            Dim Rooms As New List(Of String)
            ' The timer collects the rno of each item in the chalan editor's room list, then
            ' closes the editor. ToList copies OpenForms first because closing a form changes that
            ' collection.
            Dim Editor As New Timer With {.Interval = 200}
            AddHandler Editor.Tick, Sub()
                                        For Each E As Frm_ChalanEdit In Application.OpenForms.OfType(Of Frm_ChalanEdit).ToList
                                            Editor.Stop()
                                            Rooms.AddRange(E.ComboBoxRoom.Items.Cast(Of DataRowView).Select(Function(X) CStr(X("rno"))))
                                            E.Close()
                                        Next
                                    End Sub
            Editor.Start()
            R.EditChalanToolStripMenuItem.PerformClick()
            Editor.Stop()
            ' Assert.Equal compares the two sequences item by item, so the rooms must come in this
            ' order.
            Assert.Equal({"101", "102"}, Rooms)
        End Using
    End Sub
End Class
