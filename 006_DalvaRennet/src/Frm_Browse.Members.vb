' Builds and runs the guest browse query, and holds helpers that the form's other handlers call.
' ButtonRetrieve_Click builds one WHERE clause from the active tab and filters and binds the
' values the user entered as parameters of a single SqlCommand. It loads the result into DS as
' "browse" for DataGrid1. SelectGuest is the gate for the menu actions: it stores the current
' row's gno in G_CO_GNo. The remaining handlers open edit dialogs for that guest.
Imports System.Data.SqlClient

Partial Public Class Frm_Browse
    Public Sub ButtonRetrieve_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' In check-out mode the filter and the sort use co_date, otherwise ci_date.
        Dim DateField As String = IIf(RB_Chkout.Checked, "guest.co_date", "guest.ci_date")
        ' "1=1" lets each condition below be appended with a leading " and".
        Dim Where As String = " where 1=1"
        Dim CMD As New SqlCommand
        ' On the bill-number tab the date filter is replaced by the bill number. On the other tabs
        ' RadioButton2 uses the range between the first two pickers and RadioButton3 a single day,
        ' and with neither checked no date condition is added.
        If TabControl1.SelectedIndex = 2 Then
            Where &= " and exists (select * from billhist1 where billhist1.brno=guest.brno and billhist1.bno=@bno)"
            CMD.Parameters.AddWithValue("@bno", TextBox2.Text.Trim)
        ElseIf RadioButton2.Checked Then
            Where &= " and " & DateField & ">=@dt1 and " & DateField & "<@dt2"
            CMD.Parameters.AddWithValue("@dt1", DateTimePicker1.Value.Date)
            ' The end is exclusive, at midnight after the last day, so all times on that day
            ' count: 1 Mar to 3 Mar becomes >= 1 Mar 00:00 and < 4 Mar 00:00.
            CMD.Parameters.AddWithValue("@dt2", DateTimePicker2.Value.Date.AddDays(1))
        ElseIf RadioButton3.Checked Then
            Where &= " and " & DateField & ">=@dt1 and " & DateField & "<@dt2"
            CMD.Parameters.AddWithValue("@dt1", DateTimePicker3.Value.Date)
            CMD.Parameters.AddWithValue("@dt2", DateTimePicker3.Value.Date.AddDays(1))
        End If
        If TabControl1.SelectedIndex = 1 Then
            Where &= " and isnull(guest.name,'')+' '+isnull(guest.add1,'')+' '+isnull(guest.add2,'')+' '+isnull(guest.add3,'')+' '+isnull(guest.city,'')+' '+isnull(guest.phone,'') like @str"
            CMD.Parameters.AddWithValue("@str", "%" & TextBox1.Text.Trim & "%")
        End If
        ' Val of the "All Companies" value 0 skips the company condition.
        If Val(ComboBox1.SelectedValue) <> 0 Then
            Where &= " and exists (select * from billhist1 where billhist1.brno=guest.brno and billhist1.company=@company)"
            CMD.Parameters.AddWithValue("@company", CInt(ComboBox1.SelectedValue))
        End If
        If Check6.Checked Then Where &= " and exists (select * from billhist1 where billhist1.brno=guest.brno and billhist1.split='Y')"
        If Check7.Checked Then Where &= " and guest.rent=0"
        If RB_Chkout.Checked Then Where &= " and guest.co_date is not null"
        ' -1 means no payment-mode condition. The codes 0 to 4 are compared with billhist1.mop.
        Dim MOP As Integer = -1
        If RB_Cash.Checked Then MOP = 0
        If RB_CrCard.Checked Then MOP = 1
        If RB_DDCh.Checked Then MOP = 2
        If RB_GL.Checked Then MOP = 3
        If RB_Room.Checked Then MOP = 4
        If MOP >= 0 Then
            Where &= " and exists (select * from billhist1 where billhist1.brno=guest.brno and billhist1.mop=@mop)"
            CMD.Parameters.AddWithValue("@mop", MOP)
        End If
        If CheckBox1.Checked AndAlso Not CBMktMgr.SelectedValue Is Nothing Then
            Where &= " and guest.mktmgr=@mktmgr"
            CMD.Parameters.AddWithValue("@mktmgr", CBMktMgr.SelectedValue)
        End If
        ' Bill No. is the first non-split bill of the group, the same rule BillCno uses. The gno,
        ' brno and company columns are kept for the handlers and hidden below.
        CMD.CommandText = "select guest.gno,guest.brno,[R.No]=(select rnoa from room where rno=guest.rno),[Guest Name]=guest.name," & _
            "[Check-In]=guest.ci_date,[Check-Out]=guest.co_date,[Bill No.]=(select top 1 bno from billhist1 where billhist1.brno=guest.brno and billhist1.split='N' order by cno),guest.company from guest" & _
            Where & " order by " & IIf(CB_Billnowise.Checked, "[Bill No.]", DateField)
        ' A new DataSet on every run, so printing always uses the latest result.
        DS = New DataSet
        Using CN As New SqlConnection(CnString)
            CMD.Connection = CN
            Dim DA As New SqlDataAdapter(CMD)
            DA.Fill(DS, "browse")
        End Using
        DataGrid1.DataSource = DS.Tables("browse")
        DataGrid1.Columns("gno").Visible = False
        DataGrid1.Columns("brno").Visible = False
        DataGrid1.Columns("company").Visible = False
        LabelTotalCount.Text = DS.Tables("browse").Rows.Count
    End Sub

    Private Sub ButtonRetrieve_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        ButtonRetrieve_Click(sender, e)
    End Sub

    Private Function SelectGuest() As Boolean
        If IsNothing(DataGrid1.CurrentRow) Then Return False
        ' G_CO_GNo is the shared value that the forms opened by the menu actions read afterwards.
        G_CO_GNo = DataGrid1.CurrentRow.Cells("gno").Value
        Return True
    End Function

    Private Sub EditMainBillRentOnlyToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        If Not SelectGuest() Then Exit Sub
        ' The bill number reaches Frm_BillModify4 through its text box, filled before the form is
        ' loaded, and stays empty when the row has no bill.
        Frm_BillModify4.TBBNO.Text = Givenothing(DataGrid1.CurrentRow.Cells("Bill No.").Value, "").ToString
        LoadForm(Frm_BillModify4)
    End Sub

    Private Sub EditNameAddressToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        If Not SelectGuest() Then Exit Sub
        Frm_GuestNameAddress.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem2_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        EditNameAddressToolStripMenuItem_Click_1(sender, e)
    End Sub

    Private Sub GroupServiceBillsToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        If Not SelectGuest() Then Exit Sub
        Frm_GuestServiceBills.ShowDialog()
    End Sub
End Class
