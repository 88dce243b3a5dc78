Imports DalvaRen.net
Imports Xunit

' A guest shifted to a new room and a bill's special discount, on a fresh database with rooms and guests entered
' through the screens.
Public Class RoomShiftAndDiscountTests
    Inherits HotelWindowTest

    ' A guest is shifted from the chart to a room just made in "Room Structure Edit/Create".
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

    ' MIS Reports (10) lists a bill settled with a special discount, its reason and who allowed it.
    <Fact>
    Public Sub SpecialDiscountIsListedWithItsReasonAndAuthoriser()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        CheckOut("101", False, Sub(P)
                                   P.GridMOP.CurrentCell = P.GridMOP(0, 1)
                                   P.TBSplDiscount.Text = "100"
                                   P.TBSplDiscReason.Text = "LONG STAY"
                                   P.TBSplDiscAuth.Text = "MANAGER"
                               End Sub)
        Main.MISReportsToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_MIS).Single
        F.ComboBoxReportType.SelectedIndex = 9
        Assert.DoesNotContain(Harness.Messages, Function(M) M.Contains("spldisc"))
        Dim R As DataRow = CType(F.Grid1.DataSource, DataTable).Rows.Cast(Of DataRow).Single
        Assert.Equal("101 100.00 LONG STAY MANAGER", Trim(R("Room No")) & " " & Format(R("Spl.Discount"), "#0.00") & " " & Trim(R("Reason")) & " " & Trim(R("Auth.by")))
    End Sub
End Class
