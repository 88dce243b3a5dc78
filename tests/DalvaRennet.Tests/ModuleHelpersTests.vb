' Checks the module helpers that accounting code rests on, against a fresh database:
' financial-year lookup and bounds, balance text, per-computer form settings, daily KOT numbering,
' the licence fallback and how ExecuteSQLDs2 treats the shared connection string. Database tests
' call StartWatcher and NewDatabase first. TwoYears then adds two back-to-back years for company
' 1, so the year tests have a boundary to cross.
Imports DalvaRen.net
Imports Xunit

' The helpers the accounting jobs rest on: the financial year of a date, the year's bounds, the balance
' text and the per-computer form settings. Each database test starts on a fresh database (Harness).
Public Class ModuleHelpersTests

    ''' <summary>
    ''' Clears finyear so no other year can match, then gives company 1 fy 11 from 1 Apr 2024 and fy
    ''' 12 from 1 Apr 2025; only start dates are stored. ThisComputerName is fixed so that settings
    ''' rows written later are keyed to a known computer.
    ''' </summary>
    Shared Sub TwoYears()
        StartWatcher()
        NewDatabase()
        ThisComputerName = "TESTPC"
        Scalar("delete from finyear insert into finyear (company,fy,[date],description) values (1,11,'1 Apr 2024','2024-25') insert into finyear (company,fy,[date],description) values (1,12,'1 Apr 2025','2025-26')")
    End Sub

    <Fact>
    Public Sub GetFY_TakesTheYearOnEachSideOfTheBoundary()
        TwoYears()
        ' 11 PM on 31 Mar 2025 is still in fy 11, because the time of day does not carry it into
        ' the next year; midnight on 1 Apr 2025 already belongs to fy 12.
        Assert.Equal(11, GetFY(1, #3/31/2025 11:00:00 PM#, ""))
        Assert.Equal(12, GetFY(1, #4/1/2025#, ""))
        ' A date past the last seeded year, or a company with no years, gives 0 rather than the
        ' nearest year.
        Assert.Equal(0, GetFY(1, #4/1/2026#, ""))
        Assert.Equal(0, GetFY(2, #4/1/2025#, ""))
    End Sub

    <Fact>
    Public Sub BOFYFY_EofyFY_AndChkDate_BoundTheYear()
        TwoYears()
        Assert.Equal(#4/1/2025#, BOFYFY(12))
        ' The year ends one second before midnight on 31 Mar 2026. The next assertion checks that
        ' fy 11's end plus one second is exactly fy 12's start, so the years neither overlap nor
        ' leave a gap.
        Assert.Equal(#3/31/2026 11:59:59 PM#, EofyFY(12))
        Assert.Equal(BOFYFY(12), EofyFY(11).AddSeconds(1))
        ' Midnight on 31 Mar 2026 lies inside fy 12; 1 Apr 2026 is the first day after it.
        Assert.True(ChkDate(#3/31/2026#, 1, 12))
        Assert.False(ChkDate(#4/1/2026#, 1, 12))
    End Sub

    <Fact>
    Public Sub PUTBAL_PadsToTheWidthAndMarksDrCr()
        ' A negative amount is marked Dr and a positive one Cr. The number is right-aligned to the
        ' given width with two decimals, and a space and the marker follow: 5 spaces plus
        ' "1234.50" fill 12 characters.
        Assert.Equal("     1234.50 Dr", PUTBAL(-1234.5D, 12, 0, 0))
        Assert.Equal("    1234.50 Cr", PUTBAL(1234.5D, 11, 0, 0))
        ' DBNull counts as zero and is marked Cr.
        Assert.Equal("       0.00 Cr", PUTBAL(DBNull.Value, 11, 0, 0))
        ' A number wider than the width is not cut: 123456789012.34 is 15 characters and comes out
        ' whole, with no padding.
        Assert.Equal("123456789012.34 Cr", PUTBAL(123456789012.34D, 11, 0, 0))
    End Sub

    <Fact>
    Public Sub Catelog_KeepsAFormsValuesBetweenOpenings()
        TwoYears()
        ' Saving the same form and control twice replaces the value. After 5 and then 7, one row
        ' exists for TESTPC, frm_settings and control 10, and it reads back as 7.
        SetCatelog("frm_settings", 10, 5, "NIL")
        ' A form object can be passed instead of a name; its setting reads back under
        ' "Frm_PowerBrain". Reading with 1 returns the value given in SetCatelog's last argument.
        SetCatelog(New Frm_PowerBrain, 1, Nothing, "srv1")
        SetCatelog("frm_settings", 10, 7, "NIL")
        Assert.Equal(7, CInt(GetCatelog("frm_settings", 10, 0)))
        Assert.Equal(1, CInt(Scalar("select count(*) from settingcatelog where computername='TESTPC' and formname='frm_settings' and controlno=10")))
        Assert.Equal("srv1", GetCatelog("Frm_PowerBrain", 1, 1))
        ' A control with no saved row reads as 0.
        Assert.Equal(0, CInt(GetCatelog("frm_settings", 11, 0)))
        ' Rows are keyed by ThisComputerName, so another computer sees nothing for the same form
        ' and control.
        ThisComputerName = "OTHERPC"
        Assert.Equal(0, CInt(GetCatelog("frm_settings", 10, 0)))
    End Sub

    ' A group's KOT order numbers start again at 1 each day: yesterday's count isn't carried on.
    <Fact>
    Public Sub GetKSNo_StartsAGroupsNumbersAgainEachDay()
        StartWatcher()
        NewDatabase()
        ' Group 7 is seeded with sno 5, dated yesterday in dd MMM yyyy form. Today's first call
        ' must still give 1, not 6.
        Scalar("insert into kitgrpsno (grp,txndt,sno) values (7,'" & Format(Today.AddDays(-1), "dd MMM yyyy") & "',5)")
        Assert.Equal(1, GetKSNo(7, Now))
        ' A second call on the same day continues from the stored count.
        Assert.Equal(2, GetKSNo(7, Now))
    End Sub

    <Fact>
    Public Sub GETLIC_FallsBackToTheLicenceLineWhenTheGstinIsNull()
        StartWatcher()
        NewDatabase()
        ' With the company's gstin cleared, GETLIC has to return lic1 from the companylic row that
        ' starts on 1 Apr 2024.
        Scalar("update company set gstin=null where company=1 insert into companylic (company,fromdate,lic1) values (1,'1 Apr 2024','32AAAAA1111A1Z1')")
        Assert.Equal("32AAAAA1111A1Z1", GETLIC(1, Now))
    End Sub

    ' ExecuteSQLDs2 reads from its own server for the default group and leaves the suite's connection for later queries.
    <Fact>
    Public Sub ExecuteSQLDs2_LeavesTheSuitesConnectionStringAlone()
        ' The connection string and timeout are saved and restored in Finally, so a failing
        ' assertion or an exception cannot leave later tests on another server.
        Dim Old As String = CnString, OldTimeOut As Integer = ConnectionTimeOut
        ConnectionTimeOut = 15
        Try
            ExecuteSQLDs2(New DataSet, "select 1 x", "1", 15, 1)
            Assert.Equal(Old, CnString)
        Finally
            CnString = Old
            ConnectionTimeOut = OldTimeOut
        End Try
    End Sub
End Class
