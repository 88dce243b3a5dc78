Imports System.IO
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Xunit
Imports PowerReports

Public Class ReportTests

    Private Shared Function Table(ByVal Name As String, ByVal ParamArray Rows()() As Object) As DataTable
        Dim T As New DataTable(Name)
        T.Columns.Add("code", GetType(String))
        T.Columns.Add("amount", GetType(Decimal))
        For Each R In Rows
            T.Rows.Add(R)
        Next
        Return T
    End Function

    Private Shared Function PdfText(ByVal FileName As String) As String
        Dim Reader As New iTextSharp.text.pdf.PdfReader(FileName)
        Dim Text As New StringBuilder
        For P As Integer = 1 To Reader.NumberOfPages
            Text.Append(Encoding.ASCII.GetString(Reader.GetPageContent(P)))
        Next
        Reader.Close()
        Return Text.ToString
    End Function

    ' Frm_GSTHSNReport fills Cry_HSNReport's "command" table and its title, and the bill forms set
    ' parameters by name before ExportToDisk.
    <Fact>
    Public Sub ReportExportsItsRowsTextsAndParametersToPdf()
        Dim RPT As New Cry_HSNReport
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "hsn-" & Guid.NewGuid.ToString & ".pdf")
        RPT.Database.Tables("command").SetDataSource(Table("1", New Object() {"996311", 2500.5D}, New Object() {"996331", 740D}))
        CType(RPT.ReportDefinition.ReportObjects("title"), TextObject).Text = "HSN Report-B2B"
        RPT.SetParameterValue("signature", 1)
        RPT.ExportToDisk(ExportFormatType.PortableDocFormat, FileName)
        Dim Text As String = PdfText(FileName)
        File.Delete(FileName)
        For Each Expected In {"HSN Report-B2B", "signature = 1", "code", "996311", "2500.5", "996331", "740"}
            Assert.Contains("(" & Expected, Text)
        Next
    End Sub

    ' Frm_BSDisplay clears and refills one table for each of Cry_Bs's subreports in turn; each
    ' subreport keeps the rows it was given.
    <Fact>
    Public Sub SubreportsKeepTheRowsGivenToThem()
        Dim RPT As New Cry_Bs
        Dim T As DataTable = Table("a", New Object() {"Capital", 100D})
        RPT.Subreports("Cry_BS_A").SetDataSource(T)
        T.Clear()
        T.Rows.Add("Loans", 200D)
        RPT.Subreports("Cry_BS_B").SetDataSource(T)
        Assert.Equal("Capital", RPT.Subreports("Cry_BS_A").Database.Tables(0).Data.Rows(0)("code"))
        Assert.Equal("Loans", RPT.Subreports("Cry_BS_B").Database.Tables(0).Data.Rows(0)("code"))
    End Sub

    ' Frm_BalanceConfirmation walks Cry_BalanceConfirmation's tables and fills them with table1,
    ' table2 and table3 in that order.
    <Fact>
    Public Sub BalanceConfirmationTablesComeInTheLayoutsOrder()
        Dim Names As New List(Of String)
        For Each T As Table In New Cry_BalanceConfirmation().Database.Tables
            Names.Add(T.Name)
        Next
        Assert.Equal({"table1", "table2", "table3"}, Names)
    End Sub
End Class
