' Exercises the occupancy chart and the quick check-in wizard against a small seeded hotel. It has
' three DELUXE rooms in one chart row: 101 is vacant with lock code 000101, 102 is vacant with no
' code, and 103 holds guest 7, who arrived yesterday and is due to leave today. There is also one
' rent type with a current period and rents for room 101. Each test opens the chart through
' OpenChart or ChartAt and clicks a menu item. It then checks grid colours, labels,
' Harness.Messages and database rows. Modal boxes are answered by timers armed before the click,
' and Harness.Answers queues the replies to confirmations.
Imports DalvaRen.net
Imports Xunit

' The occupancy chart (Frm_Occupancy) and quick check-in (Frm_QCheckUNew).
Public Class OccupancyTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
        ' PRORFL_CARD is pointed at a newly created temporary file, so each test starts with its
        ' own empty file.
        Environment.SetEnvironmentVariable("PRORFL_CARD", IO.Path.GetTempFileName)
        ' The occupancy row puts an empty c1 before '101', '102' and '103', which matches
        ' g_occcols=4, so chart columns 1 to 3 hold rooms 101 to 103. Room 103's gno 7 ties it to
        ' the guest row. The rent period runs from ten days back to ten days ahead, so it covers
        ' today. The rentmaster row gives room 101 rent1 1500 and rent2 1800.
        Harness.Scalar("insert into wings (description,name) values ('DELUXE','DELUXE') " &
            "insert into room (rno,rnoa,roomwing,roomtype,gno,status,code,capacity) values (101,'101',1,'DELUXE',0,' ','000101',2) " &
            "insert into room (rno,rnoa,roomwing,roomtype,gno,status,code,capacity) values (102,'102',1,'DELUXE',0,' ','',2) " &
            "insert into room (rno,rnoa,roomwing,roomtype,gno,status,code,capacity) values (103,'103',1,'DELUXE',7,' ','000103',2) " &
            "insert into guest (gno,rno,name,city,phone,ci_date,expecteddep,male,female,child,rent,nettrent,company,lttype,cno,eno) " &
            "values (7,103,'ANIL MENON','KOCHI','9847000000',getdate()-1,getdate(),1,1,0,2000,2000,0,0,0,5) " &
            "insert into occupancy (c1,c2,c3,c4) values (null,'101','102','103') " &
            "update setting set g_occcols=4,netwidth=60,netheight=40 " &
            "insert into states (name) values ('KERALA') insert into nationality (name) values ('Indian') " &
            "insert into gfoodplan (name,plantype) values ('EP',1) insert into renttype (name) values ('RACK') " &
            "insert into rentperiod (rtype,sdt,edt) values (1,getdate()-10,getdate()+10) " &
            "insert into rentmaster (rno,rtypectrlno,rent1,rent2) values (101,1,1500,1800)")
        ' RSSETTING is reloaded after the setting update, so the forms see the new values rather
        ' than those read before it.
        RSSETTING = GetDR("select * from setting", 0, 1000000)
    End Sub

    ''' <summary>
    ''' Closes only chart and quick check-in windows. The list is copied first because closing a
    ''' form changes Application.OpenForms while the loop runs.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf F Is Frm_Occupancy Or TypeOf F Is Frm_QCheckUNew Then F.Close()
        Next
    End Sub

    ''' <summary>
    ''' Uses the project's default Frm_Occupancy instance, so repeated calls within a test return
    ''' the same chart. DoEvents lets loading finish before tests read the grid.
    ''' </summary>
    Private Function OpenChart() As Frm_Occupancy
        Dim F As Frm_Occupancy = DalvaRen.net.My.MyProject.Forms.Frm_Occupancy
        LoadForm(F)
        Application.DoEvents()
        Return F
    End Function

    ''' <summary>
    ''' Selects the cell in chart row 0 whose text equals Rno; if none matches, the current cell is
    ''' left unchanged.
    ''' </summary>
    Private Function ChartAt(ByVal Rno As String) As Frm_Occupancy
        Dim F = OpenChart()
        For Each C As DataGridViewCell In F.Grid1.Rows(0).Cells
            If CStr(C.Value) = Rno Then F.Grid1.CurrentCell = C
        Next
        Return F
    End Function

    ' Quick check-in opened from the chart's menu on a vacant room.
    Private Function QuickCheckIn(ByVal Rno As String) As Frm_QCheckUNew
        ' The menu click returns while the wizard stays open, so the tests can go on filling its
        ' default instance.
        ChartAt(Rno).QuickCheckInToolStripMenuItem.PerformClick()
        Return DalvaRen.net.My.MyProject.Forms.Frm_QCheckUNew
    End Function

    ' Answers the next InputBox the program shows (a plain Form under Mono) with the given text.
    Public Shared Sub AnswerInputBox(ByVal Text As String)
        Dim T As New Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If Frm.GetType IsNot GetType(Form) Then Continue For
                                   T.Stop()
                                   Dim Controls As New List(Of Control)
                                   Dim Walk As Action(Of Control) = Sub(C)
                                                                        Controls.Add(C)
                                                                        For Each Child As Control In C.Controls : Walk(Child) : Next
                                                                    End Sub
                                   Walk(Frm)
                                   ' The first text box gets the answer. Then the button captioned
                                   ' OK is clicked, ignoring case and the & mnemonic.
                                   Controls.OfType(Of TextBox).First.Text = Text
                                   Controls.OfType(Of Button).First(Function(B) B.Text.Replace("&", "").ToUpper = "OK").PerformClick()
                               Next
                           End Sub
        T.Start()
    End Sub

    ''' <summary>
    ''' Calls a private event handler by name, with the form as sender. Tests use it for events a
    ''' click cannot raise; the handler must be an instance method taking (sender, e).
    ''' </summary>
    Private Sub Invoke(ByVal F As Object, ByVal Name As String, ByVal e As EventArgs)
        F.GetType.GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, e})
    End Sub

    <Fact>
    Public Sub ChartShowsTheRoomsAndTheirCounts()
        Dim F = OpenChart()
        Assert.Equal("101", F.Grid1(1, 0).Value)
        Assert.Equal("103", F.Grid1(3, 0).Value)
        ' Occupied 103 is cyan and vacant 101 is white. The labels match one occupied room and two
        ' free ones.
        Assert.Equal(Color.Cyan, F.Grid1(3, 0).Style.BackColor)
        Assert.Equal(Color.White, F.Grid1(1, 0).Style.BackColor)
        Assert.Equal("1", F.Label1.Text)
        Assert.Equal("2", F.Label2.Text)
        Assert.Equal("2", F.LabelAvailable.Text)
    End Sub

    ' A number in the layout that no room holds stays a plain cell, and the rooms after it are still coloured.
    <Fact>
    Public Sub ChartLeavesANumberWithoutARoomPlain()
        ' The layout now starts with 104, which has no room, and gains a second row of 103 and
        ' 105. Opening must show no message. 104 stays white and 103 in row 0 is still cyan, and
        ' 105 (row 1, column 1) is white.
        Harness.Scalar("update occupancy set c1='104' insert into occupancy (c1,c2) values ('103','105')")
        Dim F = OpenChart()
        Assert.Empty(Harness.Messages)
        Assert.Equal(Color.White, F.Grid1(0, 0).Style.BackColor)
        Assert.Equal(Color.Cyan, F.Grid1(3, 0).Style.BackColor)
        Assert.Equal(Color.White, F.Grid1(1, 1).Style.BackColor)
    End Sub

    <Fact>
    Public Sub QuickCheckInOfANewGuestIsSaved()
        Dim F = QuickCheckIn("101")
        ' The wizard shows the chosen room. After the first page it moves to tab 1, and once heads
        ' are given it fills the rent from rentmaster: two men give rent2, 1800.00.
        Assert.Equal("101", F.LabelRoomNo.Text)
        F.TbNumberNGName.Text = "RAVI KUMAR"
        F.TbNumberNGCity.Text = "KOCHI"
        F.ButtonNGNext1.PerformClick()
        Assert.Equal(1, F.TabControl1.SelectedIndex)
        F.TbNumber2Male.Text = "2"
        Assert.Equal("1800.00", F.TbNumber2Rent.Text)
        F.TbNumber2ArrivedFrom.Text = "CHENNAI"
        F.TbNumber2StayPeriodinDays.Text = "2"
        F.Button2Next.PerformClick()
        ' Yes is queued before Finish for the confirmation it asks. The two-day stay must leave
        ' three crsinv rows dated from today to two days ahead.
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonFinish.PerformClick()
        Assert.Contains("Guest Checked in successfully", Harness.Messages)
        Assert.Equal(3, CInt(Harness.Scalar("select count(*) from crsinv where datediff(d,getdate(),txndt) between 0 and 2")))
    End Sub

    <Fact>
    Public Sub QuickCheckInWithoutAGuestNameIsRefused()
        Dim F = QuickCheckIn("101")
        F.ButtonNGNext1.PerformClick()
        F.TbNumber2Male.Text = "1"
        F.TbNumber2ArrivedFrom.Text = "CHENNAI"
        F.Button2Next.PerformClick()
        ' Finishing without a name shows the message, returns to the first tab and writes no
        ' crsinv rows.
        F.ButtonFinish.PerformClick()
        Assert.Contains("Enter Guest Name", Harness.Messages)
        Assert.Equal(0, F.TabControl1.SelectedIndex)
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from crsinv")))
    End Sub

    <Fact>
    Public Sub QuickCheckInNeedsRentsOfTheRentTypeForTheCurrentPeriod()
        ' WINTER has no rent period or rentmaster rows, so finishing with it selected must produce
        ' the message naming it.
        Harness.Scalar("insert into renttype (name) values ('WINTER')")
        Dim F = QuickCheckIn("101")
        F.ComboBoxRentType.Text = "WINTER"
        F.TbNumberNGName.Text = "RAVI KUMAR"
        F.ButtonNGNext1.PerformClick()
        F.TbNumber2Male.Text = "1"
        F.TbNumber2ArrivedFrom.Text = "CHENNAI"
        F.Button2Next.PerformClick()
        F.ButtonFinish.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.Contains("The Rent Type WINTER you have selected is not containing any data"))
    End Sub

    <Fact>
    Public Sub RegularGuestIsPickedFromTheList()
        ' A regular guest with cno 11. After the refresh, selecting the first entry fills the
        ' labels from guestad and sets G_GCNo to that cno.
        Harness.Scalar("insert into guestad (cno,name,add1,city,state,phone) values (11,'MEERA NAIR','MG ROAD','KOCHI','KERALA','9847111111')")
        Dim F = QuickCheckIn("101")
        F.TabControl2.SelectedIndex = 1
        F.ButtonRefreshNGComboboxGuestName.PerformClick()
        F.ComboBoxRGGuestNames.SelectedIndex = 0
        Assert.Equal("MEERA NAIR", F.LabelGuestName.Text)
        Assert.Equal("MG ROAD", F.LabelAdd1.Text)
        Assert.Equal(11, G_GCNo)
    End Sub

    <Fact>
    Public Sub PackageIsSplitIntoDailyRentAndFood()
        Dim F = QuickCheckIn("101")
        F.ButtonNGNext1.PerformClick()
        F.TbNumber2Male.Text = "2"
        F.TbNumber2StayPeriodinDays.Text = "2"
        F.Button2Next.PerformClick()
        F.CheckBoxIsPackage.Checked = True
        Assert.True(F.GroupBox1.Visible)
        ' 10000 over 2 days is 5000 a day. The asserted rent of 3500 is 5000 less 30% of it, and
        ' the auto bill comes out at 750 and is switched on.
        F.TbNumberPackAmount.Text = "10000"
        F.TbNumberFoodCost.Text = "30"
        F.ButtonPack.PerformClick()
        Assert.Equal("3500", F.TbNumber2Rent.Text)
        Assert.Equal("750", F.TbNumberAutoBillAmount.Text)
        Assert.True(F.CheckBoxAutoBill.Checked)
    End Sub

    <Fact>
    Public Sub CheckOutOpensForTheSelectedGuest()
        ' Checkout opens modally, so the timer records G_CO_GNo when the window appears and closes
        ' it to let the click return. Shown starts at -1, so a window that never appears fails the
        ' test.
        Dim Shown As Integer = -1
        Dim T As New Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If TypeOf Frm Is Frm_Checkout Then Shown = G_CO_GNo : Frm.Close()
                               Next
                           End Sub
        T.Start()
        ChartAt("103").TSMCheckout.PerformClick()
        T.Stop()
        Assert.Equal(7, Shown)
    End Sub

    <Fact>
    Public Sub CheckInIsDeletedAndTheRoomFreed()
        Dim F = ChartAt("103")
        ' Yes confirms the deletion. The room's gno goes back to 0, the guest row is removed, an
        ' acclog line beginning "Check-In deleted" is written, and the chart cell turns white
        ' without reopening.
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.DeleteTheCheckInToolStripMenuItem.PerformClick()
        Assert.Equal(0, CInt(Harness.Scalar("select gno from room where rno=103")))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from guest where gno=7")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from acclog where gno=7 and narration like 'Check-In deleted%'")))
        Assert.Equal(Color.White, F.Grid1(3, 0).Style.BackColor)
    End Sub

    <Fact>
    Public Sub CheckInWithAnAdvanceIsNotDeleted()
        ' An advance row for gno 7 must block the deletion, and room 103 keeps guest 7.
        Harness.Scalar("insert into advance (gno,amount) values (7,500)")
        ChartAt("103").DeleteTheCheckInToolStripMenuItem.PerformClick()
        Assert.Contains("Advance has been received for this Check-In. It can not be deleted", Harness.Messages)
        Assert.Equal(7, CInt(Harness.Scalar("select gno from room where rno=103")))
    End Sub

    <Fact>
    Public Sub GuestCardIsEncodedWithTheRoomLockSetInTheLockNumbers()
        Dim L As Frm_LockNumbers = DalvaRen.net.My.MyProject.Forms.Frm_LockNumbers
        L.Show()
        ' Grid row 2 is room 103, as the following code read confirms. The card issued from the
        ' chart is then read back, and the lock number taken from bufCard must be the new code.
        L.DGV1.Rows(2).Cells("code").Value = "000777"
        L.ButtonSave.PerformClick()
        Assert.Equal("000777", CStr(Harness.Scalar("select code from room where rno=103")))
        ChartAt("103").GuestCardIssueCard.PerformClick()
        Assert.Contains("Guest Card issued for Room 103", Harness.Messages)
        Assert.True(rdCard())
        ' Sized to the six characters of a lock code.
        Dim LockNo As String = Space(6)
        GetGuestLockNoByCardDataStr(HotelID, bufCard, LockNo)
        Assert.Equal("000777", LockNo)
    End Sub

    <Fact>
    Public Sub OccupancyOfAnyDayMovesByTheDay()
        Dim F = OpenChart()
        ' Tab 3 shows one day's occupancy: today, one room is taken and two are free. Button5
        ' moves to the next day, by which time guest 7 is due to have left, giving 0 and 3.
        F.TabControl1.SelectedIndex = 3
        Assert.Equal("1", F.Label46.Text)
        Assert.Equal("2", F.Label47.Text)
        F.Button5.PerformClick()
        Assert.Equal("0", F.Label46.Text)
        Assert.Equal("3", F.Label47.Text)
    End Sub

    <Fact>
    Public Sub CheckOutDueRoomsAreMarkedWhileTheButtonIsHeld()
        Dim F = OpenChart()
        ' The handlers are called directly with a left-button press. Room 103, due out today, is
        ' OrangeRed while the button is held and cyan again after release.
        Dim M As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
        Invoke(F, "BTNCoDue_MouseDown", M)
        Assert.Equal(Color.OrangeRed, F.Grid1(3, 0).Style.BackColor)
        Invoke(F, "BTNCoDue_MouseUp", M)
        Assert.Equal(Color.Cyan, F.Grid1(3, 0).Style.BackColor)
    End Sub

    <Fact>
    Public Sub ServiceBillsAreStoppedForTheRoom()
        ' Yes confirms the change, and guest 7's stopservice becomes 1.
        Harness.Answers.Enqueue(DialogResult.Yes)
        ChartAt("103").AEditSTOPSERVICEBILLSSettingToolStripMenuItem.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select stopservice from guest where gno=7")))
    End Sub

    <Fact>
    Public Sub GuestFormsOpenForTheSelectedGuest()
        Dim F = ChartAt("103")
        ' Each item acts on the selected cell's guest. The memo label names the guest, name and
        ' address editing sets G_CO_GNo to 7 and shows its form, and a walk-in check-in has no
        ' reservation. Both forms are closed here because Dispose closes only chart and check-in
        ' windows.
        F.MemorandumToolStripMenuItem.PerformClick()
        Assert.Equal("Memorandum for ANIL MENON", DalvaRen.net.My.MyProject.Forms.Frm_GuestMemo.LabelName.Text)
        F.EditNameAddressToolStripMenuItem.PerformClick()
        Assert.Equal(7, G_CO_GNo)
        Assert.True(DalvaRen.net.My.MyProject.Forms.Frm_GuestNameAddress.Visible)
        F.ReservationDetailsForThisEntryToolStripMenuItem.PerformClick()
        Assert.Contains("This Check-In is not from a Reservation", Harness.Messages)
        DalvaRen.net.My.MyProject.Forms.Frm_GuestMemo.Close()
        DalvaRen.net.My.MyProject.Forms.Frm_GuestNameAddress.Close()
    End Sub

    <Fact>
    Public Sub OccupancyTableListsTheGuestsAndShowsTheSelectedOne()
        Dim F = OpenChart()
        ' Tab 1 lists the one resident, and the labels show the selected guest's room and city.
        F.TabControl1.SelectedIndex = 1
        Assert.Equal(1, F.Grid2.Rows.Count)
        Assert.Equal("Room 103 : ANIL MENON", F.Label23.Text)
        Assert.Equal("City : KOCHI", F.Label24.Text)
    End Sub

    <Fact>
    Public Sub ReservationArrivingTodayIsCheckedInWithItsGuest()
        ' A reservation arriving today for three nights, with one DELUXE room at rent1 2500.
        ' Checking in from it at 101 fills the name in title case and a stay of 3, and one man
        ' gets 2500.00 instead of room 101's own rates.
        Harness.Scalar("insert into sptbrs (name,city,arrivaldate,departuredate,status) values ('SUNIL DAS','MUMBAI',getdate(),getdate()+3,' ') " &
            "insert into sptbrs1 (ctrlno,roomtype,noofrooms,arrivedrooms,cancelledrooms,rent1,rent2,discount,sc,lttype,fptype) values (1,'DELUXE',1,0,0,2500,2800,0,0,0,1)")
        ChartAt("101").CheckInFromReservationToolStripMenuItem.PerformClick()
        Dim F As Frm_QCheckUNew = DalvaRen.net.My.MyProject.Forms.Frm_QCheckUNew
        Assert.Equal("Sunil Das", F.TbNumberNGName.Text)
        Assert.Equal("3", F.TbNumber2StayPeriodinDays.Text)
        F.ButtonNGNext1.PerformClick()
        F.TbNumber2Male.Text = "1"
        Assert.Equal("2500.00", F.TbNumber2Rent.Text)
    End Sub

    <Fact>
    Public Sub EmailNeedsTheGuestsAddress()
        ' The seeded guest has no e-mail, so sending is refused with a message.
        ChartAt("103").SendEmailToolStripMenuItem.PerformClick()
        Assert.Contains("E-Mail of the guest is not entered properly", Harness.Messages)
    End Sub

    <Fact>
    Public Sub GuestIsShiftedToAnotherRoom()
        ' The shift asks for the target room in a modal box, so the answer is armed before the
        ' click. Guest 7 moves to 102 and 103 is freed.
        AnswerInputBox("102")
        ChartAt("103").ToolStripMenuShift.PerformClick()
        Assert.Equal(7, CInt(Harness.Scalar("select gno from room where rno=102")))
        Assert.Equal(0, CInt(Harness.Scalar("select gno from room where rno=103")))
    End Sub

    <Fact>
    Public Sub GuestIsNotShiftedToAnOccupiedRoom()
        ' Room 102 now holds another gno, so the shift is refused and guest 7 stays in 103.
        Harness.Scalar("update room set gno=9 where rno=102")
        AnswerInputBox("102")
        ChartAt("103").ToolStripMenuShift.PerformClick()
        Assert.Contains("102 is Occupied", Harness.Messages)
        Assert.Equal(7, CInt(Harness.Scalar("select gno from room where rno=103")))
    End Sub

    <Fact>
    Public Sub HeadsAndRegisterNumberAreEdited()
        ' The answer gives male, female, child and eno separated by commas, and it is read back in
        ' the same order.
        AnswerInputBox("2,1,1,55")
        ChartAt("103").EditHeadsAndGRNOToolStripMenuItem.PerformClick()
        Assert.Equal("2,1,1,55", CStr(Harness.Scalar("select convert(varchar(3),male)+','+convert(varchar(3),female)+','+convert(varchar(3),child)+','+convert(varchar(5),eno) from guest where gno=7")))
    End Sub

    <Fact>
    Public Sub CompanyGuestTakesTheCompanyAddress()
        ' mktmgr row 0 is inserted with identity_insert, so the gcompany row's mktmgr 0 has a
        ' matching row.
        Harness.Scalar("set identity_insert mktmgr on insert into mktmgr (ctrlno,name) values (0,'NONE') set identity_insert mktmgr off insert into gcompany (comno,name,add1,city,state,gstin,mktmgr,commeligibility) values (7,'ACME TRAVELS','MG ROAD','KOCHI','KERALA','32AAAAA0000A1Z5',0,0)")
        Dim F = QuickCheckIn("101")
        F.TabControl2.SelectedIndex = 2
        F.ComboBoxCGCompanyName.SelectedValue = 7
        ' Setting SelectedValue does not press Return, so the key handler is called directly. The
        ' address then comes back in title case and the GSTIN unchanged.
        Invoke(F, "ComboBoxCGCompanyName_KeyDown", New KeyEventArgs(Keys.Return))
        Assert.Equal("Mg Road", F.TbNumberCGAdd1.Text)
        Assert.Equal("Kochi", F.TbNumberCGCity.Text)
        Assert.Equal("32AAAAA0000A1Z5", F.TBGSTIN.Text)
    End Sub
End Class
