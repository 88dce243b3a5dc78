' Queries bills joined to their clients for a chosen date range and shows them in a Crystal report
' on the viewer CV1. Each new report replaces the previous one and closes it. Closing the form
' closes whatever report is still shown.
Imports System.Windows.Forms
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports JalroDex
Public Class Frm__PBACCSTReport
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Frm__BACCSTReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub Frm__BACCSTReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The viewer is detached first so it never points at a closed document.
        Dim OldRPT As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(CV1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        CV1.ReportSource = Nothing
        If OldRPT IsNot Nothing Then
            OldRPT.Close()
            OldRPT.Dispose()
        End If
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim RPT As Cry_PBACCServiceTax
        Dim SQLString As String
        Dim DSX As DataSet
        RPT = New Cry_PBACCServiceTax
        DSX = New DataSet
        ' Dates are compared as whole-day counts from a fixed base date, so times are ignored and
        ' both ends are inclusive: from 5 Jan to 5 Jan picks every bill on 5 Jan.
        SQLString = "select name,* from bills  join clients on bills.custid=clients.ctrlno where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(ADP1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000',' " & Format(ADP1.DP2.Value, "dd MMM yyyy") & "') order by txndt"
        ' The table name "1" must match the lookup on the next line.
        ExecuteSQLDs(DSX, SQLString, "1", 10000000, 0, "org")
        RPT.SetDataSource(DSX.Tables("1"))

        Dim TR As CrystalDecisions.CrystalReports.Engine.TextObject
        TR = RPT.ReportDefinition.ReportObjects("fromdate")
        TR.Text = "From " & Format(ADP1.DP1.Value, "dd MMM yyyy")

        TR = RPT.ReportDefinition.ReportObjects("todate")
        TR.Text = "To " & Format(ADP1.DP2.Value, "dd MMM yyyy")

        ' The old report is captured before the swap so it can be closed once the viewer shows the
        ' new one.
        Dim OldRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(CV1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        CV1.ReportSource = RPT
        If OldRpt IsNot Nothing Then OldRpt.Close() : OldRpt.Dispose()

    End Sub
End Class
