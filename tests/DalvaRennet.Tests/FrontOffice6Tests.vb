Imports DalvaRen.net
Imports Xunit

' Front office (6), on a fresh database with rooms and guests entered through the screens.
Public Class FrontOffice6Tests
    Inherits HotelWindowTest

    ' Issue 61 (1, 2): guests checked in after a group's and a single room's check-out each get a bill number that no bill
    ' holds and no group; the rooms the group left keep no group name.
    <Fact>
    Public Sub NewGuestsTakeNoOldBillOrGroup()
        GroupCheckOutTests.GroupOfTwoRooms()
        GroupCheckOutTests.CheckOutGroup(Sub(G, P)
                                         End Sub)
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from room where isnull(grpname,'')<>''")))
        Dim InHouseBilledOrGrouped As String = "select count(*) from guest g where co_date is null and (isnull(grpname,'')<>'' or exists (select * from billhist1 b where b.brno=g.brno))"
        QuickCheckIn("101", "ARUN DAS")
        Assert.Equal(0, CInt(Harness.Scalar(InHouseBilledOrGrouped)))
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from dbo.billguests(1)")))
        Harness.Messages.Clear()
        CheckOut("101", False)
        Assert.DoesNotContain(Harness.Messages, Function(M) M.Contains("belongs to Group"))
        QuickCheckIn("102", "MEERA NAIR")
        Assert.Equal(0, CInt(Harness.Scalar(InHouseBilledOrGrouped)))
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from billhist1")))
    End Sub
End Class
