''' <summary>
''' Builds a grid report of sent SMS messages from four sources: confirmations, welcomes, see-offs
''' and reminders. Generate reads the status radio buttons, the date pickers and the type combo box,
''' then assembles one SELECT per source. It runs the chosen query, or the union of all four, and
''' binds the result to DGV1. The load handler sets the combo to its first entry, so a query is
''' chosen before the first run.
''' </summary>
Public Class Frm_SMSReports
    ''' <summary>
    ''' Each of the four SELECTs yields the same six columns in the same order: type label, sent
    ''' time, reference number, name, city and phone. This shared shape is what lets them be joined
    ''' with UNION ALL.
    ''' </summary>
    Sub Generate()
        Dim js As String
        ' js becomes the body of an SQL IN list, so each code is wrapped in quotes and separated
        ' by commas.
        If RadioButton1.Checked Then
            js = "'Y'"
        ElseIf RadioButton2.Checked Then
            js = "'C'"
        Else
            ' With neither radio button checked, a row matches if it has any of the listed status
            ' codes.
            js = "'Y','C','S','C'"
        End If

        Dim S1, S2, S3, S4 As String
        ' Filters on whole-day counts from a fixed base date, so both picker dates are included
        ' regardless of the time stored in smstime.
        S1 = "select 'Confirmation' as [SMS-Type],smstime [SMS Sent on],[Ref.No]=ctrlno,Name,City,phone" & _
            " from sptbrs where smssent in(" & js & ")" & _
            " and datediff(d,'1/1/2009',smstime) between datediff(d,'1/1/2009','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2009','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"

        S2 = "select 'Welcome' as [SMS-Type],sms1time [SMS Sent on],[Ref.No]=ctrlno,Name,City,phone" & _
            " from sptbrs where smssent1 in (" & js & ")" & _
            " and datediff(d,'1/1/2009',sms1time) between datediff(d,'1/1/2009','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2009','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"

        S3 = "select 'See Off' as [SMS-Type],smstime [SMS Sent on],[Ref.No]=Eno,Name,City,phone" & _
            " from guest where smssent in (" & js & ")" & _
            " and datediff(d,'1/1/2009',smstime) between datediff(d,'1/1/2009','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2009','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"


        ' Reminders reuse the Name and City columns. Matter fills Name, and City combines the
        ' schedule type with the status. For example, txntype 'D' with status 'S' gives
        ' "Daily-Stopped". A txntype other than O, D or Y leaves the first CASE null.
        S4 = "select 'Reminder' as [SMS-Type],sentdate [SMS Sent on],[Ref.No]=ctrlno,Matter as name," & _
            "case when txntype='O' then 'One Time' when txntype='D' then 'Daily' when txntype='Y' then 'Yearly' end + case when status='S' then '-Stopped' else '-Active' end as  City" & _
        ",phone " & _
            " from smsreminder where status in (" & js & ")" & _
            " and datediff(d,'1/1/2009',sentdate) between datediff(d,'1/1/2009','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2009','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"

        Dim SS As String
        SS = ""
        ' Index 0 unions all four sources and keeps duplicate rows. Indexes 1 to 4 each select a
        ' single source. Any other index leaves SS empty.
        Select Case ComboBox1.SelectedIndex
            Case 0
                SS = S1 & " Union all " & S2 & " Union all " & S3 & " union all " & S4
            Case 1
                SS = S1
            Case 2
                SS = S2
            Case 3
                SS = S3
            Case 4
                SS = S4
        End Select
        Dim ds As New DataSet
        ' The grid is bound and resized only when ExecuteSQLDs returns True. The result is read
        ' back from the table named "1".
        If ExecuteSQLDs(ds, SS, "1", 10000000, 0, "org") Then
            DGV1.DataSource = ds.Tables("1")
            DGV1.Columns("SMS Sent on").Width = 150
            DGV1.Columns("Ref.No").Width = 80
            ' The Name column is found by its position in the data table, not by the grid column's
            ' name.
            DGV1.Columns(ds.Tables("1").Columns("Name").Ordinal).Width = 150
            DGV1.Columns("phone").Width = 350
        End If
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_SMSReports_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_SMSReports_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Generate()
    End Sub

    Private Sub Frm_SMSReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 0
    End Sub
End Class
