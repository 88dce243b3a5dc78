' Builds an HSN summary report for a date range as either B2B or B2CS and shows it in a Crystal
' Reports viewer. Bgenerate first checks both outlet masters for blank sac codes and stops with a
' message if any are found. Otherwise it runs a stored procedure, binds the result to the report,
' sets the company name and title, and swaps the report into the viewer.
Option Compare Text
Imports JalroDex.ModuleForms
Public Class Frm_GSTHSNReport

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_GSTHSNReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Bgenerate()
    End Sub
    Public Sub Bgenerate()

        Dim DR As DataRow
        ' The query returns cnt=1 when any phoutlet row has an empty sac; if no row comes back,
        ' the check is skipped.
        DR = GetDR("if exists(select * from phoutlet where sac='') select cnt=1 else select cnt=0", 0, 1000000)
        If Not IsNothing(DR) Then
            If DR("cnt") = 1 Then
                MsgBox("The HSNCODE is not updated in SERVICE B master")
                Exit Sub
            End If
        End If

        DR = GetDR("if exists(select * from outlet where sac='') select cnt=1 else select cnt=0", 0, 1000000)
        If Not IsNothing(DR) Then
            If DR("cnt") = 1 Then
                MsgBox("The HSNCODE is not updated in SERVICE A master")
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim RPT As New PowerReports.Cry_HSNReport()
        Dim DS As New DataSet
        Dim SQL As String

        ' Both dates are quoted in dd MMM yyyy form, and the third argument is 1 when RadioButton1
        ' is checked, otherwise 0.
        SQL = "exec sphsnocode '" + Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") + "','" + Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") + "'," & IIf(RadioButton1.Checked, "1", "0")

        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")

        Dim crTextObject As CrystalDecisions.CrystalReports.Engine.TextObject
        ' The report's command table reads the result table named 1, which ExecuteSQLDs filled.
        RPT.Database.Tables("command").SetDataSource(DS.Tables("1"))
        crTextObject = RPT.ReportDefinition.ReportObjects("CONAME")
        crTextObject.Text = GetCOName(1)

        crTextObject = RPT.ReportDefinition.ReportObjects("title")
        crTextObject.Text = "HSN Report-" & IIf(RadioButton1.Checked, "B2B", "B2CS") & "-Period : " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        ' The old report stays in the viewer until the new one is assigned, then it is closed and
        ' disposed.
        Dim OldRpt As Object = CrystalReportViewer1.ReportSource
        CrystalReportViewer1.ReportSource = RPT
        If TypeOf OldRpt Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then
            DirectCast(OldRpt, CrystalDecisions.CrystalReports.Engine.ReportDocument).Close()
            DirectCast(OldRpt, CrystalDecisions.CrystalReports.Engine.ReportDocument).Dispose()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Frm_GSTHSNReport_Load() Handles MyBase.Load

    End Sub


    ''' <summary>
    ''' Changing the selection raises this handler and RadioButton2's handler, and each one calls
    ''' Bgenerate.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged() Handles RadioButton1.CheckedChanged
        Bgenerate()
    End Sub

    Private Sub RadioButton2_CheckedChanged() Handles RadioButton2.CheckedChanged
        Bgenerate()
    End Sub
End Class
