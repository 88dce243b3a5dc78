' Runs front-office screens in order: a guest is checked in, made a regular guest from the chart,
' and later checked into another room through quick check-in's regular-guest tab. The new stay
' must carry his guestad cno, the reservation on file must count no arrival, and visit statistics
' must show one visit after check-out. A second test checks that a guest checked in without a
' phone never opens the guest-likes form. Each step reads what the previous one left, so the steps
' cannot be reordered.
Imports DalvaRen.net
Imports Xunit

' A regular guest's quick check-in from the regular-guest tab is his visit (guest.cno), not another guest's
' reservation arriving.
Public Class RegularGuestTests
    Inherits HotelWindowTest

    <Fact>
    Public Sub RegularGuestsCheckInIsHisVisitAndLeavesReservationsAlone()
        FrontOfficeSteps.EnterRooms()
        ' This reservation arrives three days ahead; its arrivedrooms must stay zero after the
        ' check-in below.
        FrontOfficeSteps.Reserve("ARJUN PILLAI", Now.Date.AddDays(3).AddHours(12))
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        ' Answers Yes to the confirmation the conversion asks for.
        Harness.Answers.Enqueue(DialogResult.Yes)
        FrontOfficeSteps.ChartAt("101").CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem.PerformClick()
        FrontOfficeSteps.ChartAt("102").QuickCheckInToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_QCheckUNew).Single
        F.TabControl2.SelectedIndex = 1
        ' The combo is refreshed so that the guest just converted appears in it.
        F.ButtonRefreshNGComboboxGuestName.PerformClick()
        F.ComboBoxRGGuestNames.SelectedIndex = F.ComboBoxRGGuestNames.FindStringExact("RAVI KUMAR")
        F.ButtonNGNext1.PerformClick()
        F.TbNumber2Male.Text = "1"
        F.TbNumber2ArrivedFrom.Text = "CHENNAI"
        F.Button2Next.PerformClick()
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonFinish.PerformClick()
        Dim Cno As Integer = CInt(Harness.Scalar("select cno from guestad where name='RAVI KUMAR'"))
        Assert.Equal(Cno, CInt(Harness.Scalar("select cno from guest where rno=102")))
        ' isnull counts reservations with no arrivedrooms value as zero arrived.
        Assert.Equal(0, CInt(Harness.Scalar("select sum(isnull(arrivedrooms,0)) from sptbrs1")))
        FrontOfficeSteps.CheckOut("102", False)
        Dim Q = Screens.Open(Of Frm_GuestFrq)(Main.GuestVisitStatisticsToolStripMenuItem)
        Q.ButtonRefresh.PerformClick()
        ' The grid's blank new row is skipped, so Single demands exactly one guest row.
        Dim R = Q.Grid1.Rows.Cast(Of DataGridViewRow).Single(Function(X) Not X.IsNewRow)
        ' The name entered in capitals comes back in title case.
        Assert.Equal("Ravi Kumar", CStr(R.Cells("Name").Value).Trim)
        Assert.Equal(1, CInt(R.Cells("Visits").Value))
    End Sub

    ' A guest checked in without a phone number is shown no regular guest's likes: an empty phone matches no one.
    <Fact>
    Public Sub AGuestWithoutAPhoneIsShownNoOtherGuestsLikes()
        FrontOfficeSteps.EnterRooms()
        Harness.Scalar("insert into guestad (cno,name,phone,likes) values (9,'ARJUN PILLAI','9847000000','SEA VIEW')")
        Dim Shown As Boolean = False
        Dim L = DalvaRen.net.My.MyProject.Forms.Frm_GuestLikes
        ' Load records the showing, and BeginInvoke defers Close until Load has finished, so a
        ' modal show cannot block the test.
        AddHandler L.Load, Sub()
                               Shown = True
                               L.BeginInvoke(New MethodInvoker(AddressOf L.Close))
                           End Sub
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        ' guestad holds ARJUN PILLAI's phone, and RAVI KUMAR is checked in with none.
        Assert.False(Shown)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from guest where rno=101")))
    End Sub
End Class
