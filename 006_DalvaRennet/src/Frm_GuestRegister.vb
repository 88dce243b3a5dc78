''' <summary>
''' Sets the date pickers to the previous calendar month on load. On Process, it builds a query of
''' guests joined to their bills, filtered by check-out date and sorted by the chosen radio option.
''' It stores the query in G_Cry with report number 137, then opens the report viewer modally.
''' </summary>
Public Class Frm_GuestRegister

    Private Sub Frm_GuestRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Dt1, dt2 As Date, mno As Integer
        ' In January mno is 0, and DateSerial rolls this back to 1 December of the previous year.
        mno = Month(Today) - 1
        Dt1 = DateSerial(Year(Today), mno, 1)
        dt2 = EOM(Dt1)
        ActiveDPNet1.DP1.Value = Dt1
        ActiveDPNet1.DP2.Value = dt2
    End Sub

    Private Sub Frm_GuestRegister_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_GuestRegister_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub ButtonProcess_Click(sender As Object, e As EventArgs) Handles ButtonProcess.Click
        Dim ttl As String
        If RadioButton1.Checked Then
            ttl = "datediff(d,'1/1/2000',ci_date)"
        ElseIf RadioButton2.Checked Then
            ttl = "datediff(d,'1/1/2000',co_date)"
        ElseIf RadioButton3.Checked Then
            ttl = "bno"
        End If
        ' Day counts from a fixed base compare calendar days only, so a check-out at any time on
        ' the last day still matches. Only billhist1 rows whose split is 'N' are joined.
        G_Cry.CryNo = 137 : G_Cry.Crystr = "select eno,billhist1.bno bno,ci_date,co_date,name,male,female,child,grpname from guest join billhist1 on billhist1.brno=guest.brno and billhist1.split='N' where " & _
        "datediff(d,'1/1/2000',co_Date) between datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') order by " & ttl
        Frm_Cry_ReportViewer.ShowDialog()
        Exit Sub
    End Sub
End Class
