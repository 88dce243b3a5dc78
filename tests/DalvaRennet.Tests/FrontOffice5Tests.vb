Imports DalvaRen.net
Imports Xunit

' Front office (5) and Schema (2), on a fresh database with rooms and guests entered through the screens.
Public Class FrontOffice5Tests
    Inherits HotelWindowTest

    ' Issue 55 (4): a guest is shifted from the chart to a room just made in "Room Structure Edit/Create".
    <Fact>
    Public Sub GuestIsShiftedToANewRoom()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        Dim Gno As Integer = CInt(Harness.Scalar("select gno from room where rno=101"))
        OccupancyTests.AnswerInputBox("102")
        ChartAt("101").ToolStripMenuShift.PerformClick()
        Assert.DoesNotContain("102 is not ready", Harness.Messages)
        Assert.Equal({Gno, 0}, {CInt(Harness.Scalar("select gno from room where rno=102")), CInt(Harness.Scalar("select gno from room where rno=101"))})
    End Sub
End Class
