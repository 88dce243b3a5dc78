Imports System.Data.SqlClient
Imports PhTopUP.net
Imports Xunit

' The SQL Server stand-in (stubs/SqlServer) must listen on PHTOPUP_SERVER (default 127.0.0.1, port 1433); .ci/run starts it.
Public Class UpgradeTests

    Shared Function NewForm(ByVal DBName As String) As Form1
        Dim F As New Form1
        F.TextBox1.Text = If(Environment.GetEnvironmentVariable("PHTOPUP_SERVER"), "127.0.0.1")
        F.TextBox2.Text = DBName
        F.TextBox3.Text = DBName & "images"
        F.CheckBox1.Checked = True
        Return F
    End Function

    Shared Function Upgraded(ByVal DBName As String) As Form1
        Dim F As Form1 = NewForm(DBName)
        Assert.True(F.DoUpgrade(), String.Join(vbLf, Log(F)))
        Return F
    End Function

    Shared Function NewName() As String
        Return "pht" & Guid.NewGuid.ToString("N").Substring(0, 10)
    End Function

    Shared Function Scalar(ByVal F As Form1, ByVal SQL As String, ParamArray Values() As Object) As Object
        Using cn As New SqlConnection(F.CnString)
            cn.Open()
            Dim cmd As New SqlCommand(SQL, cn)
            For I As Integer = 0 To Values.Length - 1
                cmd.Parameters.AddWithValue("@p" & I, Values(I))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Shared Function Log(ByVal F As Form1) As List(Of String)
        Return F.ListView1.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).ToList
    End Function

    <Fact>
    Public Sub UpgradeBuildsEmptyDatabaseWithStartingRows()
        Dim F As Form1 = Upgraded(NewName())
        Assert.True(F.IsTable("setting"))
        Assert.True(F.IsTable("gimages", 1))
        Assert.Equal(1, CInt(Scalar(F, "select count(*) from setting")))
        Assert.Equal("MY HOTEL", Scalar(F, "select name from company where company=1").ToString.Trim)
        Assert.Equal(1, CInt(Scalar(F, "select count(*) from finyear where company=1")))
        Assert.Equal(1, CInt(Scalar(F, "select count(*) from basic")))
        Assert.Equal(117, CInt(Scalar(F, "select count(*) from chart")))
        Assert.Equal(1, CInt(Scalar(F, "select count(*) from sysobjects where name='updtbal'")))
        Dim PWO As New HMS_Shell.net.PasswordCodec
        Dim Code2 As String = Scalar(F, "select code2 from basic").ToString
        Assert.Equal(F.FirstPassword, PWO.FINDPW(F.FirstUser, PWO.UNDUMP(Code2.Trim)).Trim)
    End Sub

    <Fact>
    Public Sub SecondRunChangesNothingAndReportsNoError()
        Dim DBName As String = NewName()
        Dim F As Form1 = Upgraded(DBName)
        Dim Rows As Integer = CInt(Scalar(F, "select count(*) from servicepermission")) + CInt(Scalar(F, "select count(*) from colorform"))
        Dim F2 As Form1 = Upgraded(DBName)
        Assert.Equal(New String() {"Connected to " & DBName & " and " & DBName & "images", "Upgrading Tables", "Upgrading Procedures, Functions and Triggers", "Starting Rows", "Upgrade Completed"}, Log(F2).ToArray)
        Assert.Equal(Rows, CInt(Scalar(F2, "select count(*) from servicepermission")) + CInt(Scalar(F2, "select count(*) from colorform")))
    End Sub

    <Fact>
    Public Sub SecondCompanyDatabaseUpgradesIndependently()
        Dim A As Form1 = Upgraded(NewName())
        Scalar(A, "update company set name='FIRST' where company=1")
        Dim B As Form1 = Upgraded(NewName())
        Assert.Equal("MY HOTEL", Scalar(B, "select name from company where company=1").ToString.Trim)
        Assert.Equal("FIRST", Scalar(A, "select name from company where company=1").ToString.Trim)
    End Sub

    <Fact>
    Public Sub VouchersPostedChangeLedgerBalanceThroughUpdtbal()
        Dim F As Form1 = Upgraded(NewName())
        Dim FY As Integer = CInt(Scalar(F, "select fy from finyear where company=1"))
        Scalar(F, "insert into vouchers (company,fy,actnum,amt,amttyp,txndt) values (1,@p0,1,100,'D',getdate())", FY)
        Scalar(F, "insert into vouchers (company,fy,actnum,amt,amttyp,txndt) values (1,@p0,1,30,'C',getdate())", FY)
        Assert.Equal(-70D, CDec(Scalar(F, "select balance from glprimld where company=1 and fy=@p0 and cgp_actno=1", FY)))
        Scalar(F, "delete from vouchers where amttyp='D'")
        Assert.Equal(30D, CDec(Scalar(F, "select balance from glprimld where company=1 and fy=@p0 and cgp_actno=1", FY)))
    End Sub

    <Fact>
    Public Sub VoucherGroupPostedByPbpv1uMovesBalances()
        Dim F As Form1 = Upgraded(NewName())
        Scalar(F, "select * into vchwork from dummyvch")
        Scalar(F, "insert into vchwork (company,actnum,amt,amttyp,txndt,partic) values (1,51,250,'D',getdate(),'PETTY CASH')")
        Scalar(F, "insert into vchwork (company,actnum,amt,amttyp,txndt,partic) values (1,1,250,'C',getdate(),'CASH')")
        Dim GRNo As Integer = CInt(Scalar(F, "declare @ogrno numeric exec pbpv1u 'vchwork','',0,@ogrno out,1 select grno=@ogrno"))
        Assert.Equal(2, CInt(Scalar(F, "select count(*) from vouchers where grno=@p0", GRNo)))
        Assert.Equal(-250D, CDec(Scalar(F, "select balance from glprimld where company=1 and cgp_actno=51")))
        Assert.Equal(250D, CDec(Scalar(F, "select balance from glprimld where company=1 and cgp_actno=1")))
    End Sub

    <Fact>
    Public Sub ChartEntryReachesLedgerThroughSpcu()
        Dim F As Form1 = Upgraded(NewName())
        F.UpDtChart(500, "NEW EXPENSE HEAD", 4, 0, " ", " ", 7, "Y")
        Assert.Equal("NEW EXPENSE HEAD", Scalar(F, "select cgp_desc from glprimld where company=1 and cgp_actno=500").ToString.Trim)
    End Sub

    <Fact>
    Public Sub UserUpdateRaisesErrorForBlankComputerAndTheLogShowsIt()
        Dim F As Form1 = Upgraded(NewName())
        F.ListView1.Items.Clear()
        Assert.Null(F.GetDR("exec spupdusr 'ADMIN','1',0,1,0,'',''"))
        Assert.Contains(Log(F), Function(L) L.Contains("Computer name is blank"))
    End Sub

    <Fact>
    Public Sub IsFieldLooksForImagesColumnsInTheImagesDatabase()
        Dim F As Form1 = Upgraded(NewName())
        Assert.True(F.IsField("pctrlno", "gimageref", 1))
        Assert.False(F.IsField("imagenote", "gimageref", 1, 1))
    End Sub
End Class
