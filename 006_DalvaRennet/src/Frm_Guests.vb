''' <summary>
''' Builds two guest summaries over a check-in date range: Indian guests grouped by state, and all
''' other guests grouped by nationality. Both queries go into G_Cry with report number 98 before the
''' report viewer opens modally.
''' </summary>
Public Class Frm_Guests

    Private Sub ButtonGenerate_Click(sender As Object, e As EventArgs) Handles ButtonGenerate.Click
        ' The dates are formatted as text and placed directly inside the SQL string literals.
        Dim dt1 As String = Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy")
        Dim dt2 As String = Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        G_Cry.CryNo = 98
        ' grno adds up stay lengths, so a guest checking in on the 3rd and out on the 5th adds 2.
        ' eno counts guest rows.
        G_Cry.Crystr = "select state,count(*) eno,sum( datediff(d,ci_date,co_date)) grno,sum(male) male,sum(female) female,sum(child) child,sum(male+female+child) cno  from guest where nationality='Indian' and " & _
        "datediff(d,'1/1/2000',ci_date) between datediff(d,'1/1/2000','" & dt1 & "') and datediff(d,'1/1/2000','" & dt2 & "') group by state "

        ' The outer select renames the per-nationality totals to billno, cno, minpax, maxpax and
        ' chargedpax.
        G_Cry.CryStr1 = "select nationality name,eno billno,grno,male cno,female minpax,child maxpax,cno chargedpax from " & _
                     "(select nationality,count(*) eno,sum( datediff(d,ci_date,co_date)) grno,sum(male) male,sum(female) female," & _
                     "sum(child) child,sum(male+female+child) cno from guest where nationality<>'Indian' and " & _
            "datediff(d,'1/1/2000',ci_date) between datediff(d,'1/1/2000','" & dt1 & "') and datediff(d,'1/1/2000','" & dt2 & "') group by nationality) a "
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
    Private Sub ButtonEXit_Click(sender As Object, e As EventArgs) Handles ButtonEXit.Click
        Me.Close()
    End Sub


    Private Sub Frm_Guests_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Guests_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class
