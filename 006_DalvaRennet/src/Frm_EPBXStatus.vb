''' <summary>
''' Lists the rows of epbxstatus in a grid, filtered by radio buttons to all extensions, only those
''' found in the room table, or only those not found there. BRefresh builds the query into the
''' shared SQL field, binds the result, sizes the columns and sets the "as of" label. The print
''' button hands that same SQL to the report, so the report matches the last loaded filter.
''' </summary>
Public Class Frm_EPBXStatus
    Dim SQL As String

    Sub BRefresh()
        Dim DR As DataRow
        Dim DS1 As New DataSet
        ' S.No is a constant 0. The CASE expressions turn codes into text: for example, callset
        ' '2' becomes 'Local/STD Enabled', and any unlisted code shows 'Unknown'.
        SQL = "select [S.No]=0,extn [Extension],GuestName,[Occupancy Status]= Case when occupancy=1 then 'checked-In' else 'Not Checked-In' end," & _
            "[Clean Status]=case when clean=3 then 'Clean' else 'Dirty-' + clean end,[One Time Alarm]=alarm1,[Daily Alarm]=alarm2,[Reminder Alarm]=alarm3," & _
            "[Call Previlege]=case when callset='0' then 'Internal Only' when callset='1' then 'Local Calls only' when callset='2' then 'Local/STD Enabled' " & _
            "when callset='3' then 'Local/STD/ISD Enabled' else 'Unknown'  end,Message,GuestGroup,DND,ctrlno from epbxstatus"


        If RBAll.Checked = True Then
            SQL = SQL
        ElseIf RBRoom.Checked = True Then
            SQL = SQL & " where extn in (select extn from room)"
        Else
            ' The final Else covers the third radio button and keeps only extensions absent from
            ' room.
            SQL = SQL & " where extn not in (select extn from room)"
        End If
        Call ExecuteSQLDs(DS1, SQL, "1", 10000000, 0, "org")
        With DGV1
            .DataSource = DS1.Tables("1")
            ' Widths are set by position, so the SELECT column order must stay as written. Index
            ' 12 is ctrlno, which is hidden.
            .Columns(0).Width = 60
            .Columns(1).Width = 80
            .Columns(2).Width = 160
            .Columns(3).Width = 160
            .Columns(4).Width = 80
            .Columns(5).Width = 90
            .Columns(6).Width = 90
            .Columns(7).Width = 120
            .Columns(8).Width = 120
            .Columns(9).Width = 60
            .Columns(10).Width = 60
            .Columns(11).Width = 60
            .Columns(12).Visible = False
        End With
        ' The timestamp comes from whichever row returns first. On an empty table the label keeps
        ' its old text.
        DR = GetDR("select top 1 * from epbxstatus", 0, 1000000)
        If IsNothing(DR) = False Then
            Label1.Text = "Status as of " & Format(DR("txndt"), "dd MMM yyyy HH:mm")
        End If
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_EPBXStatus_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_EPBXStatus_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        Call BRefresh()
    End Sub

    Private Sub SplitContainer1_Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel2.Paint
        ' Each repaint of the panel reruns the query and rebinds the grid.
        Call BRefresh()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Report 68 gets the SQL last built by BRefresh, along with the label text.
        With G_Cry
            .CryNo = 68
            .Crystr = SQL
            .CryPara1 = Label1.Text
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
