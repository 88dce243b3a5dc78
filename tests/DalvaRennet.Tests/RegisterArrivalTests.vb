Imports DalvaRen.net
Imports Xunit

' Issue 67 (5): the Reservation Register reads its bookings' arrival days back from their dd/mm/yy text, as its users
' run it: day first (en-GB, as the README starts it and .ci/run runs the tests).
Public Class RegisterArrivalTests
    Inherits HotelWindowTest

    ' The Register's menu as it opens on the guest's booking: whether it offers Receive Advance, Block Rooms and Delete.
    Private Function Offers(ByVal R As Frm_Reserve_Reg, ByVal Name As String) As Boolean()
        R.DGV1.CurrentCell = R.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Guest Name").Value) = Name).Cells("Guest Name")
        R.ContextMenuStrip1.Show(R.DGV1, New Point(10, 10))
        R.ContextMenuStrip1.Close()
        Return {R.ReceiveAdvanceToolStripMenuItem.Enabled, R.BlockRoomsToolStripMenuItem.Enabled, R.DeleteToolStripMenuItem.Enabled}
    End Function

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
