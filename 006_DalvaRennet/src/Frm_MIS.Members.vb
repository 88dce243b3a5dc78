Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Frm_MIS
    Sub PrintWin(ByVal Opt As Integer)
        Dim MDS As New DataSet
        ExecuteSQLDs(MDS, MISSQL, "Command")
        Dim RPT As New ReportDocument
        RPT.SetDataSource(MDS)
        RPT.SetParameterValue("title", G_MisReportName)
        RPT.SetParameterValue("date", G_MISDate)
        Report = RPT
        If Opt = 0 Then
            Frm_CRY_MIS.Text = G_MisReportName
            Frm_CRY_MIS.ShowDialog()
        Else
            Fname = Application.StartupPath & "\MIS" & G_MisReport & "-" & HostID & ".pdf"
            RPT.ExportToDisk(ExportFormatType.PortableDocFormat, Fname)
            ATTCollection.Add(Fname)
        End If
    End Sub

    Sub FillBal(ByVal ActNo As Object, ByVal Company As Object, ByVal BalDate As Date)
        Label4.Text = "Balance of A/c " & ActNo & " (Company " & Company & ") as on " & FormatDate(BalDate, "dd MMM yyyy")
        Application.DoEvents()
    End Sub
End Class
