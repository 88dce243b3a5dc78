Imports DalvaRen.net
Imports Xunit

' Quick check-in from the chart and the night's auto billing, on a fresh database with rooms and guests entered
' through the screens.
Public Class QuickCheckInAndAutoBillingTests
    Inherits HotelWindowTest

    ' The chart right-clicked on the room: its menu's items as the chart enables them there.
    Private Function RightClick(ByVal Rno As String) As Frm_Occupancy
        Dim F = ChartAt(Rno)
        F.GetType.GetMethod("Grid1_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.Grid1, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
        Return F
    End Function

    ' The room marked Unclean from the chart's "Status Marking".
    Private Sub MarkUnclean(ByVal Rno As String)
        ChartAt(Rno).StatusMarkingToolStripMenuItem.PerformClick()
        Dim S = Application.OpenForms.OfType(Of Frm_RoomStatusClear).Single
        For Each R As DataGridViewRow In S.Grid1.Rows
            R.Cells("check").Value = CStr(R.Cells(4).Value).Trim = Rno
        Next
        S.RadioButtonunclean.Checked = True
        S.Button2.PerformClick()
        S.Close()
    End Sub

    ' The right-click offers Quick Check-In on a vacant ready room, not on one blocked for today's
    ' reservation nor on one marked Unclean.
    <Fact>
    Public Sub QuickCheckInIsOfferedOnAVacantReadyRoomOnly()
        EnterRooms()
        Reserve("SUNIL DAS", Block:="101")
        Assert.True(RightClick("102").QuickCheckInToolStripMenuItem.Enabled)
        Assert.False(RightClick("101").QuickCheckInToolStripMenuItem.Enabled)
        MarkUnclean("102")
        Assert.False(RightClick("102").QuickCheckInToolStripMenuItem.Enabled)
    End Sub

    ' Quick Check-In on a room not ready answers so and checks no one in.
    <Fact>
    Public Sub QuickCheckInRefusesARoomNotReady()
        EnterRooms()
        MarkUnclean("102")
        ChartAt("102").QuickCheckInToolStripMenuItem.PerformClick()
        Assert.Contains("102 is not ready", Harness.Messages)
        Assert.Empty(Application.OpenForms.OfType(Of Frm_QCheckUNew))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from guest")))
    End Sub

    ' The night's auto billing puts the day's bill of a guest checked in with auto billing and of one given it
    ' from the chart's "Auto Billing Details Update/Edit" on the room: their check-outs, settlements and printed bills carry it.
    <Fact>
    Public Sub NightsAutoBillingReachesTheGuestsBills()
        EnterRooms()
        Dim M = Open(Of Frm_MenuList)(Main.CreateEditMenuItemsToolStripMenuItem)
        M.TabControl1.SelectedIndex = 2
        M.TBGroup.Text = "FOOD"
        M.Button1.PerformClick()
        M.TabControl1.SelectedIndex = 1
        M.TBName2.Text = "BREAKFAST"
        M.ComboBoxGrp2.SelectedIndex = 0
        M.TBNewRate.Text = "0"
        M.CheckBoxNewFlexiRate.Checked = True
        M.CheckBoxAddAll.Checked = True
        M.ButtonUpdate3.PerformClick()
        M.Close()
        Main.HMSConfigurationToolStripMenuItem.PerformClick()
        Dim C = Application.OpenForms.OfType(Of Frm_Settings).Single
        C.ComboBoxOutlets.SelectedValue = 1
        C.ButtonUpdate.PerformClick()
        C.Close()
        QuickCheckIn("101", "RAVI KUMAR", Fill:=Sub(Q)
                                               Q.CheckBoxAutoBill.Checked = True
                                               Q.ComboBoxAutoBillItem.SelectedIndex = 0
                                               Q.TbNumberAutoBillQuantity.Text = "2"
                                               Q.TbNumberAutoBillAmount.Text = "250"
                                           End Sub)
        QuickCheckIn("102", "ANIL MENON")
        OccupancyTests.AnswerInputBox("BREAKFAST,1,300")
        ChartAt("102").AutoBillingDetailsUpdateEditToolStripMenuItem.PerformClick()
        ' The night's auto billing: spautobill for each guest, as the main window's timer calls it.
        For Each Rno In {"101", "102"}
            ExecuteSQL("exec spautobill " & CInt(Harness.Scalar("select gno from room where rnoa='" & Rno & "'")) & ",'" & Format(Now, "dd MMM yyyy") & "'", 1, 999999999, "org")
        Next
        Dim Breakfast As Integer = CInt(Harness.Scalar("select code from kitmast_v where name='BREAKFAST'"))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from kithist where code=" & Breakfast & " and qty=1 and rate=300")))
        For Each Room In {Tuple.Create("101", 500D), Tuple.Create("102", 300D)}
            Dim Lines = BillPrintTests.PrintedBill(Room.Item1).Tables("bill").Rows.Cast(Of DataRow)
            Assert.Contains(Lines, Function(R) CStr(R("narration")).StartsWith("RESTAURANT Bill No.") And CDec(R("amt")) = Room.Item2)
            Dim Printed As Decimal = Lines.Sum(Function(R) If(CStr(R("amttyp")) = "C", CDec(R("amt")), -CDec(R("amt"))))
            Assert.Equal(CDec(Harness.Scalar("select top 1 total1 from billhist1 order by cno desc")), Printed)
        Next
    End Sub
End Class
