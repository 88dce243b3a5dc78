Imports DalvaRen.net
Imports Xunit

' PowerTA's Hotels menu, "2 - Hotel Master" (Frm_TA_Hotels) and "3 - Setting Roomtype in Hotels" (Frm_TA_RoomTypes),
' in the city that "6 - City Master" (Frm_TA_City) adds.
Public Class TravelHotelsMastersTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
        Dim C As Frm_TA_City = DalvaRen.net.My.MyProject.Forms.Frm_TA_City
        LoadForm(C)
        C.TBName.Text = "KOCHI"
        C.ButtonSave.PerformClick()
        C.Close()
    End Sub

    ' SEA VIEW, a hotel of the travel desk in the first city; and its rate period, with the food plan CP.
    Private Const SeaView As String = "insert into ta_hotel (hotelname,toutlet,citycode,notravelagent,travelagent) values ('SEA VIEW',1,1,0,0)"
    Private Const PeriodAndCP As String = "insert into ta_rateperiod (hotelno,sdt,edt) select ctrlno,'01 Jan 2000','31 Mar 2027' from ta_hotel insert into gfoodplan (plantype,name) values (1,'CP')"

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf F Is Frm_TA_Hotels Or TypeOf F Is Frm_TA_RoomTypes Or TypeOf F Is Frm_TA_RatePeriod Or TypeOf F Is Frm_TA_RentSetting Then F.Close()
        Next
    End Sub

    <Fact>
    Public Sub AHotelIsAddedAndTheRatePeriodsOfferIt()
        Dim F As Frm_TA_Hotels = DalvaRen.net.My.MyProject.Forms.Frm_TA_Hotels
        LoadForm(F)
        F.ButtonSave.PerformClick()
        Assert.Equal({"Hotel Name cannot be blank"}, Harness.Messages.ToArray)
        F.TBHotelName.Text = "SEA VIEW"
        F.TBAdd1.Text = "BEACH ROAD"
        F.ButtonSave.PerformClick()
        Assert.Equal("Sea View|Beach Road|1|1|0", CStr(Harness.Scalar("select hotelname+'|'+add1+'|'+convert(varchar,toutlet)+'|'+convert(varchar,citycode)+'|'+convert(varchar,convert(int,notravelagent)) from ta_hotel")))
        Assert.Equal(1, F.DGV1.Rows.Count)
        Dim R As Frm_TA_RatePeriod = DalvaRen.net.My.MyProject.Forms.Frm_TA_RatePeriod
        LoadForm(R)
        R.GetHotels()
        Assert.Equal("Sea View", R.CB_Hotel.Text)
        Assert.Single(Harness.Messages)
    End Sub

    ' Edit on a hotel with no rate periods yet does not begin an edit; New then offers the first period.
    <Fact>
    Public Sub EditOnAHotelWithNoPeriodsLeavesNewToStart()
        Harness.Scalar(SeaView)
        Dim R As Frm_TA_RatePeriod = DalvaRen.net.My.MyProject.Forms.Frm_TA_RatePeriod
        LoadForm(R)
        R.GetHotels()
        R.ButtonEdit.PerformClick()
        Assert.False(R.ButtonUpdate.Enabled)
        R.ButtonNew.PerformClick()
        Assert.Equal(#1/1/2000#, R.DateTimePicker1.Value.Date)
    End Sub

    <Fact>
    Public Sub ARoomTypeIsAddedOnceAndTheRentSettingsOfferIt()
        Harness.Scalar(SeaView)
        Dim F As Frm_TA_RoomTypes = DalvaRen.net.My.MyProject.Forms.Frm_TA_RoomTypes
        LoadForm(F)
        Assert.Equal("SEA VIEW", F.CB_Hotel.Text)
        F.TBRoomType.Text = "DELUXE"
        F.ButtonSave.PerformClick()
        F.TBRoomType.Text = "deluxe"
        F.ButtonSave.PerformClick()
        Assert.Equal({"This Room Type is already there for the Hotel"}, Harness.Messages.ToArray)
        Assert.Equal("Deluxe", CStr(Harness.Scalar("select roomtype from ta_roomtype where hotelno=(select ctrlno from ta_hotel)")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from ta_roomtype")))
        Harness.Scalar(PeriodAndCP)
        Dim R As Frm_TA_RentSetting = DalvaRen.net.My.MyProject.Forms.Frm_TA_RentSetting
        LoadForm(R)
        R.GetHotels()
        Assert.Equal("Deluxe", R.CB_RoomType.Text)
        Assert.Single(Harness.Messages)
    End Sub

    ' A city with no hotels, chosen after a hotel's: neither form keeps the hotel's periods, and a rent typed is saved nowhere.
    <Fact>
    Public Sub ACityWithNoHotelsShowsNoPeriodsOfAnother()
        Harness.Scalar(SeaView & " " & PeriodAndCP)
        Dim T As Frm_TA_RoomTypes = DalvaRen.net.My.MyProject.Forms.Frm_TA_RoomTypes
        LoadForm(T)
        T.TBRoomType.Text = "DELUXE"
        T.ButtonSave.PerformClick()
        T.Close()
        Dim C As Frm_TA_City = DalvaRen.net.My.MyProject.Forms.Frm_TA_City
        LoadForm(C)
        C.TBName.Text = "MUNNAR"
        C.ButtonSave.PerformClick()
        C.Close()
        Dim P As Frm_TA_RatePeriod = DalvaRen.net.My.MyProject.Forms.Frm_TA_RatePeriod
        LoadForm(P)
        P.GetHotels()
        P.BRefresh()
        Assert.Equal(1, P.DGV1.Rows.Count)
        P.CB_City.SelectedIndex = P.CB_City.FindStringExact("MUNNAR")
        Assert.Equal(0, P.DGV1.Rows.Count)
        Dim R As Frm_TA_RentSetting = DalvaRen.net.My.MyProject.Forms.Frm_TA_RentSetting
        LoadForm(R)
        R.GetHotels()
        Assert.Equal(1, R.DGV1.Rows.Count)
        R.CB_City.SelectedIndex = R.CB_City.FindStringExact("MUNNAR")
        Assert.Equal(0, R.DGV1.Rows.Count)
        R.ButtonNew.PerformClick()
        R.TBRateSingle.Text = "2500"
        R.ButtonSave.PerformClick()
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from ta_rentperiod")))
    End Sub

    ' A food plan chosen while a rent is open for editing: Update writes the rent that was opened, not one of the other plan.
    <Fact>
    Public Sub UpdateWritesTheRentOpenedAfterTheFoodPlanIsChanged()
        Harness.Scalar(SeaView & " " & PeriodAndCP & " " &
            "insert into gfoodplan (plantype,name) values (2,'MAP') insert into ta_roomtype (hotelno,roomtype) select ctrlno,'DELUXE' from ta_hotel " &
            "insert into ta_rentperiod (tableno,roomtype,foodplan,ratesingle) select p.ctrlno,r.ctrlno,f.plantype,1000*f.plantype from ta_rateperiod p,ta_roomtype r,gfoodplan f")
        Dim R As Frm_TA_RentSetting = DalvaRen.net.My.MyProject.Forms.Frm_TA_RentSetting
        LoadForm(R)
        R.GetHotels()
        R.ButtonEdit.PerformClick()
        R.CB_Foodplan.SelectedIndex = R.CB_Foodplan.FindStringExact("MAP")
        R.TBRateSingle.Text = "1500"
        R.ButtonUpdate.PerformClick()
        Assert.Equal({1500D, 2000D}, {1, 2}.Select(Function(P) CDec(Harness.Scalar("select ratesingle from ta_rentperiod where foodplan=" & P))).ToArray)
    End Sub
End Class
