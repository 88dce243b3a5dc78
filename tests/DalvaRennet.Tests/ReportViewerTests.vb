Imports DalvaRen.net
Imports Xunit

' The report window: callers fill G_Cry and open Frm_Cry_ReportViewer, which runs their SQL and shows
' the rows in the Crystal stand-in's viewer.
Public Class ReportViewerTests
    Public Sub New()
        Harness.BehindLicence()
    End Sub

    Shared Function Shown(ByVal CryNo As Integer, ByVal SQL As String, Optional ByVal Para1 As Object = Nothing) As List(Of String)
        G_Cry = New G_CRY1
        G_Cry.CryNo = CryNo
        G_Cry.Crystr = SQL
        G_Cry.CryPara1 = Para1
        G_Cry.CryTitle = "Test Report"
        Dim F As New Frm_Cry_ReportViewer
        F.Show()
        Application.DoEvents()
        Dim Cells As List(Of String) = Screens.ReportCells(F)
        F.Close()
        Return Cells
    End Function

    <Fact>
    Public Sub RegisterBillAndLedgerReportsShowTheRowsTheirSQLReturned()
        ' A register: the tabular list family (44) with its SQL in Crystr.
        Assert.Contains("MY HOTEL", Shown(44, "select name from company where company=1"))
        ' A bill: the reservation slip (132) takes its row by control number.
        Harness.Scalar("insert into sptbrs (name,arrivaldate,departuredate) values ('SLIP GUEST',getdate(),getdate()+1)")
        Dim CtrlNo As Integer = CInt(Harness.Scalar("select max(ctrlno) from sptbrs"))
        Assert.Contains("SLIP GUEST", Shown(132, Nothing, CtrlNo))
        ' A ledger: the chart's accounts with their opening balances.
        Assert.Contains("CASH", Shown(44, "select cgp_desc,opgbal from glprimld where cgp_desc like 'CASH%'"))
    End Sub
End Class
