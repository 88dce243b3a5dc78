Imports DalvaRen.net
Imports Xunit

' The chart's check-ins from a reservation on a room without one say so; rooms entered in Room
' Structure carry their type's name, so Block Rooms in the Reservation Register lists the booking's free rooms of its type;
' Blocked Room Details lists the blocked rooms; Reservation Details names the food plan; the items that wait on a booking's
' arrival day follow it.
Public Class ReservationRegisterTests
    Inherits HotelWindowTest

    <Fact>
    Public Sub CheckInFromReservationOnARoomWithoutOneSaysSo()
        EnterRooms()
        Dim C = ChartAt("101")
        C.CheckInFromReservationToolStripMenuItem.PerformClick()
        C.QuickCheckInTheReservedGuestToolStripMenuItem.PerformClick()
        Assert.Equal(2, Harness.Messages.Where(Function(M) M = "There is no reservation to check in to this room today").Count)
    End Sub

    <Fact>
    Public Sub BlockRoomsListsTheFreeRoomsOfTheBookedTypeAndBlocksThem()
        Assert.Equal({"101", "102"}, BlockBoth())
        Assert.Equal("101,102", CStr(Harness.Scalar("select dbo.getblocks(myctrlno) from sptbrs1")))
    End Sub

    <Fact>
    Public Sub BlockedRoomDetailsListsTheBlockedRooms()
        BlockBoth()
        Dim Rooms As New List(Of String)
        OpenedFormsFrontOfficeTests.FromRegister(Of Frm_Res_ArrRoom)(Function(R) R.BlockedRoomDetailsToolStripMenuItem,
            Sub(D) Rooms.AddRange(D.DGV1.Rows.Cast(Of DataGridViewRow).Select(Function(X) CStr(X.Cells("Room No").Value).Trim)))
        Assert.Equal({"101", "102"}, Rooms)
    End Sub

    <Fact>
    Public Sub ReservationDetailsNameTheFoodPlan()
        EnterRooms()
        Reserve("RAVI KUMAR")
        Dim R As Frm_Reserve_Reg = DalvaRen.net.My.MyProject.Forms.Frm_Reserve_Reg
        LoadForm(R)
        R.RBShowAll.Checked = True
        R.DGV1.CurrentCell = R.DGV1.Rows(0).Cells("Guest Name")
        Dim Plan As String = Nothing
        R.BeginInvoke(New MethodInvoker(Sub()
                                            Dim D = Application.OpenForms.OfType(Of Frm_Res_Details).Single
                                            Plan = CStr(D.DGV1.Rows(0).Cells("Food Plan").Value)
                                            D.Close()
                                        End Sub))
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(R.DGV1, {EventArgs.Empty})
        Assert.Equal("EP", Plan)
    End Sub

    ' Rooms 101 and 102 entered, a booking of two DELUXE rooms arriving today, and both rooms it lists blocked from the
    ' register's Block Rooms: the rooms it listed.
    Private Function BlockBoth() As List(Of String)
        EnterRooms()
        Reserve("RAVI KUMAR", Rooms:=2)
        Dim Listed As New List(Of String)
        OpenedFormsFrontOfficeTests.FromRegister(Of Frm_ResBlock)(Function(R) R.BlockRoomsToolStripMenuItem,
            Sub(B)
                For I As Integer = 0 To B.CLB1.Items.Count - 1
                    Listed.Add(CStr(B.CLB1.Items(I)))
                    B.CLB1.SetItemChecked(I, True)
                Next
                B.ButtonUpdate.PerformClick()
            End Sub)
        Return Listed
    End Function

    ' The Register's menu as it opens on the guest's booking: whether it offers Receive Advance, Block Rooms and Delete.
    Private Function Offers(ByVal R As Frm_Reserve_Reg, ByVal Name As String) As Boolean()
        R.DGV1.CurrentCell = R.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Guest Name").Value) = Name).Cells("Guest Name")
        R.ContextMenuStrip1.Show(R.DGV1, New Point(10, 10))
        R.ContextMenuStrip1.Close()
        Return {R.ReceiveAdvanceToolStripMenuItem.Enabled, R.BlockRoomsToolStripMenuItem.Enabled, R.DeleteToolStripMenuItem.Enabled}
    End Function

    ' (5) The Register reads its bookings' arrival days back from their dd/mm/yy text, as its users run it: day first (en-GB,
    ' as the README starts it and .ci/run runs the tests).
    <Fact>
    Public Sub BookingArrivingTodayIsOfferedAndOneWhoseDayHasPassedIsNot()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.Reserve("RAVI")
        FrontOfficeSteps.Reserve("MEERA", Now.Date.AddDays(-1).AddHours(12))
        Main.ReservationsRegisterToolStripMenuItem.PerformClick()
        Dim R As Frm_Reserve_Reg = DalvaRen.net.My.MyProject.Forms.Frm_Reserve_Reg
        R.RBShowAll.Checked = True
        Assert.Equal({True, True, True}, Offers(R, "RAVI"))
        Assert.Equal({False, False, False}, Offers(R, "MEERA"))
    End Sub
End Class
