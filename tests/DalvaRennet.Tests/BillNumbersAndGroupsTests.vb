Imports DalvaRen.net
Imports Xunit

' Bill numbers and groups, on a fresh database with rooms and guests entered through the screens.
Public Class BillNumbersAndGroupsTests
    Inherits HotelWindowTest

    ' Guests checked in after a group's and a single room's check-out each get a bill number that no bill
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

    ' After a bill is settled, a room taken out of a group's bill from Browse's "16 Group Details" (Frm_GroupRed)
    ' gets a bill number that no bill and no other guest holds.
    <Fact>
    Public Sub ARoomTakenOutOfAGroupBillTakesNoBillsNumber()
        EnterRooms()
        QuickCheckIn("101", "ARUN DAS")
        CheckOut("101", False)
        GroupCheckOutTests.GroupOfTwoRooms(True)
        GroupCheckOutTests.CheckOutGroup(Sub(G, P)
                                         End Sub)
        Main.CRegisterBrowsingToolStripMenuItem.PerformClick()
        Dim B = Application.OpenForms.OfType(Of Frm_Browse).Single
        B.ButtonDefault.PerformClick()
        B.DataGrid1.CurrentCell = B.DataGrid1.Rows.Cast(Of DataGridViewRow).Single(Function(R) CStr(R.Cells("Guest Name").Value).Trim.ToUpper = "GUEST 101").Cells("Guest Name")
        B.GroupDetailsToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_GroupRed).Single
        For Each I As ListViewItem In F.ListView1.Items
            I.Checked = I.Text = "101"
        Next
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonExecute.PerformClick()
        Assert.Contains("Process completed succesfully", Harness.Messages)
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from guest g where name='GUEST 101' and (exists (select * from billhist1 b where b.brno=g.brno) or exists (select * from guest o where o.brno=g.brno and o.gno<>g.gno))")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from guest where brno=(select brno from billhist1 where brno<>(select brno from guest where name='ARUN DAS'))")))
    End Sub

    ' Changing Group Name, opened from the chart's "6 - Include/Exclude/Change Group ID" on a guest, shows
    ' the guest's room under Room No., not the guest's number. A guest checked in under the Register Entry Number
    ' of the guest put there in group TOUR shows TOUR in the chart's guest list.
    <Fact>
    Public Sub ChangingGroupNameShowsTheRoom()
        EnterRooms()
        QuickCheckIn("101", "ARUN DAS")
        Dim Shown As String = Nothing
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim G = Application.OpenForms.OfType(Of Frm_GroupName).FirstOrDefault
                               If G Is Nothing OrElse Not G.Visible Then Exit Sub
                               T.Stop()
                               Shown = G.LabelRoomNo.Text
                               G.ComboBoxGrpName.Text = "TOUR"
                               G.ButtonUpdate.PerformClick()
                           End Sub
        T.Start()
        ChartAt("101").IncludeExcludeChangeGroupIDToolStripMenuItem.PerformClick()
        T.Stop()
        Assert.Equal("101", Shown)
        QuickCheckIn("102", "MEERA NAIR", Fill:=Sub(F) F.TbNumber2RegisterEntryNumber.Text = CStr(Harness.Scalar("select eno from guest where rno=101")))
        Dim C = ChartAt("102")
        C.TabControl1.SelectedIndex = 1
        Assert.Equal("TOUR", CStr(C.Grid2.Rows.Cast(Of DataGridViewRow).Single(Function(R) CStr(R.Cells("Room").Value) = "102").Cells("Group").Value).Trim)
    End Sub
End Class
