' Checks the travel desk's masters and accounts setup. The constructor logs in once and shows the
' travel desk. Dispose closes its MDI children and disposes it, so each test starts from a window
' built afresh. One test enters a city, a hotel and a room type through their own screens. It then
' checks that the rate period and rent screens pick these up on opening and save rows linked to
' them. The other test creates a second company and checks that GL Account Opening shows its
' financial year label.
Imports DalvaRen.net
Imports Xunit

' PowerTA's "4 - Rate Period Setting" and "5 - Rent Settings" list the hotel of the desk and city on
' opening, and a company made from "1-Create Company" has its year's name in GL Account Opening.
Public Class TravelCompanyTests
    Implements IDisposable

    ''' <summary>
    ''' Read from My.Forms when the class instance is built, so the constructor, the test and
    ''' Dispose all work on the same window.
    ''' </summary>
    Private ReadOnly TA As PowerTA = DalvaRen.net.My.MyProject.Forms.PowerTA

    Public Sub New()
        Screens.LoggedInOnce()
        TA.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In TA.MdiChildren
            F.Close()
        Next
        ' After disposal, the next My.Forms access gives a new window for the next test.
        TA.Dispose()
    End Sub

    ' The fresh database's one desk (TRAVEL DESK), with a city, a hotel and a room type entered from their screens.
    <Fact>
    Public Sub TheRatePeriodAndRentScreensListTheHotelAndSaveAPeriodAndARent()
        Dim C = Open(Of Frm_TA_City)(TA.CityMasterToolStripMenuItem)
        C.TBName.Text = "KOCHI"
        C.ButtonSave.PerformClick()
        C.Close()
        Dim H = Open(Of Frm_TA_Hotels)(TA.StatusBarToolStripMenuItem)
        H.TBHotelName.Text = "SEA VIEW"
        H.ButtonSave.PerformClick()
        H.Close()
        Dim T = Open(Of Frm_TA_RoomTypes)(TA.SettingRoomtypeInHotelsToolStripMenuItem)
        T.TBRoomType.Text = "DELUXE"
        T.ButtonSave.PerformClick()
        T.Close()
        Dim R = Open(Of Frm_TA_RatePeriod)(TA.RatePeriodSettingToolStripMenuItem)
        ' The hotel typed in upper case comes back in proper case, and the screen has already
        ' selected it on opening.
        Assert.Equal("Sea View", R.CB_Hotel.Text)
        R.ButtonNew.PerformClick()
        R.DateTimePicker2.Value = #3/31/2027#
        R.ButtonSave.PerformClick()
        ' The subquery expects exactly one hotel. Only the end picker is set, so the start date is
        ' the screen's default.
        Assert.Equal("2000-01-01|2027-03-31", CStr(Harness.Scalar("select convert(varchar(10),sdt,120)+'|'+convert(varchar(10),edt,120) from ta_rateperiod where hotelno=(select ctrlno from ta_hotel)")))
        R.Close()
        Dim S = Open(Of Frm_TA_RentSetting)(TA.RentSettingsToolStripMenuItem)
        Assert.Equal("Sea View", S.CB_Hotel.Text)
        S.ButtonNew.PerformClick()
        Assert.Equal("Deluxe", S.CB_RoomType.Text)
        S.TBRateSingle.Text = "1500"
        S.TBRateSingle1.Text = "1200"
        S.ButtonSave.PerformClick()
        ' Converting through money gives two decimals, so 1500 and 1200 read as "1500.00|1200.00".
        ' Each subquery needs a single room type and rate period.
        Assert.Equal("1500.00|1200.00", CStr(Harness.Scalar("select convert(varchar,convert(money,ratesingle))+'|'+convert(varchar,convert(money,ratesingle1)) from ta_rentperiod where roomtype=(select ctrlno from ta_roomtype) and tableno=(select ctrlno from ta_rateperiod)")))
        Assert.Empty(Harness.Messages)
    End Sub

    <Fact>
    Public Sub ACreatedCompanysYearShowsItsNameInGLAccountOpening()
        Dim F = Open(Of Frm_CreateCo)(TA.CreateCompanyToolStripMenuItem)
        F.TB_name.Text = "SEA TRAVELS"
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Company created. Company No. 2", Harness.Messages)
        Dim G = Open(Of Frm_GLOpen)(TA.GLAccountOpeningToolStripMenuItem)
        G.ComboBoxCompany.SelectedValue = 2
        ' The label is the four-digit year that Bofy(Today) falls in, a dash, and the two-digit
        ' following year.
        Assert.Equal(Format(Bofy(Today), "yyyy") & "-" & Format(Bofy(Today).AddYears(1), "yy"), G.ComboBoxFY.Text)
    End Sub
End Class
