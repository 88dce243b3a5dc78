''' <summary>
''' Lets the user pick a date range and opens the shared report viewer over either the SMS or the
''' email log, depending on the global G_SMS2 flag. The load handler sets the heading from that
''' flag. The generate button fills the shared G_Cry object with the query, title and column
''' caption, and then shows the viewer modally.
''' </summary>
Public Class Frm_SMSReport2
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Frm_SMSReport2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub Frm_SMSReport2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_SMSReport2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' G_SMS2 equal to 1 selects SMS wording; any other value falls through to email.
        If G_SMS2 = 1 Then
            Label1.Text = "SMS Report"
        Else
            Label1.Text = "EMail Report"
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        With G_Cry
            .CryNo = 102
            ' Dates are compared as whole-day counts from a fixed base date, so both ends of the
            ' range are inclusive whole days. For example, a range of the 5th to the 7th matches
            ' rows whose txndt falls on the 5th, 6th or 7th, whatever the time of day.
            .Crystr = "select * from " & IIf(G_SMS2 = 1, "smsreport", "emailreport") & " where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy 00:00") & "') and datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & " 23:59" & "') order by txndt"
            .CryStr1 = (IIf(G_SMS2 = 1, "SMS", "EMail")) & " Report - For the Period from " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy 00:00") & " To " & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & " 23:59"
            .CryStr2 = IIf(G_SMS2 = 1, "Phone Numers", "EMail Address")
        End With
        ' Shown modally, so this handler returns only after the viewer closes.
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
