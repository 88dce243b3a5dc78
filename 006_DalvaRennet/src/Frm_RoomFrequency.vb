''' <summary>
''' Counts how often each room appears in billing rows for a chosen date range and averages its net
''' rent (rent minus discount), reading billhist together with a per-host working table named in
''' M_Temp. Load names and recreates that table, and the first Activated event passes it to
''' ARRExistRoom. After that, date or radio changes rebuild the results through MakeDGV. MakeDGV
''' fills two tables in DS: "dgv1" for the grid and "graph", which loses the total row. Printing
''' reuses the last query text.
''' </summary>
Public Class Frm_RoomFrequency
    Friend DS As New DataSet
    Private SQL As String
    Private SQL1 As String
    Private sql2 As String
    ''' <summary>
    ''' Set after the first activation; the change handlers check it so MakeDGV cannot run before
    ''' ARRExistRoom has been called.
    ''' </summary>
    Dim Started As Boolean
    Dim M_Temp As String
    Dim MDT2 As Date

    Sub MakeDGV()
        Try
            ' Both branches build the same query, and the second only adds an ascending order by
            ' count. WITH CUBE on the single rno column adds one summary row with a null room
            ' number that carries the overall count and average. Rows with zero rent or room 0 are
            ' skipped. For example, two stays at rent 1000 with discount 100 give an average of
            ' 900.
            If RadioButtonRoomWise.Checked Then
                SQL = "select [Room NO]=min(rno)," & _
                "[No.of Times]=count(*)," & _
                "[Average Rent]=convert(varchar(20),avg(rent-discount)) from " & _
                "(select str(rno) rno,rent,discount from billhist where datediff(d,'1/1/1990',txndt) between datediff(d,'1/1/1990','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/1990','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')" & _
                " union all " & _
                " select str(rno),rent,discount from " & M_Temp & " where datediff(d,'1/1/1990',txndt) between datediff(d,'1/1/1990','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/1990','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')) as t where rent<>0 and rno <> 0 group by rno with cube"
            Else
                SQL = "select [Room NO]=min(rno)," & _
                  "[No.of Times]=count(*)," & _
                  "[Average Rent]=convert(varchar(20),avg(rent-discount)) from " & _
                  "(select str(rno) rno ,rent,discount from billhist where datediff(d,'1/1/1990',txndt) between datediff(d,'1/1/1990','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/1990','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')" & _
                  " union all " & _
                  " select str(rno),rent,discount from " & M_Temp & " where datediff(d,'1/1/1990',txndt) between datediff(d,'1/1/1990','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/1990','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')) as t where rent<>0 and rno <> 0 group by rno " & _
                  " with cube order by count(*) "
            End If
            ' The outer query looks up rnoa from room for each room number; the cube row has no
            ' room number, so its R.No comes back null.
            SQL = "select  (select rnoa from room where rno=[Room No]) [R.No],[No.of Times],[Average Rent],[Room No] from (" & SQL & ") a"
            sql2 = SQL
            ' The same query fills two separate tables, so deleting the total row from "graph"
            ' leaves the grid untouched.
            ExecuteSQLDs(DS, SQL, "dgv1", 10000000, 0, "org")
            ExecuteSQLDs(DS, SQL, "graph", 10000000, 0, "org")
            DGV1.DataSource = DS.Tables("dgv1")
            ' The last grid row is taken as the cube summary row. In the ordered branch it has the
            ' largest count, so it sorts last. Setting the cell type to String lets it hold the
            ' label.
            DGV1.Rows(DGV1.Rows.Count - 1).Cells(0).ValueType = GetType(System.String)
            DGV1.Item(0, DGV1.Rows.Count - 1).Value = "Total"
            DGV1.Columns("Room No").Width = 0
            ' Removes the summary row so the graph shows only individual rooms.
            DS.Tables("graph").Rows(DS.Tables("graph").Rows.Count - 1).Delete()
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' Close raises FormClosed, which drops the table again and deletes temp files.
        DROPfile(M_Temp)
        Me.Close()
    End Sub

    Private Sub Frm_RoomFrequency_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
        If Started = False Then ARRExistRoom(M_Temp, MDT2)
        Started = True
    End Sub

    Private Sub Frm_RoomFrequency_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DROPfile(M_Temp)
        DeleteTempFiles()
        MyBase.Dispose()
    End Sub

    Private Sub Frm_RoomFrequency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ActiveDPNet1.DP1.Value = Now.AddDays(-30)
        ActiveDPNet1.DP2.Value = Now
        ' Appending HostID gives each host its own table name. The table is dropped before being
        ' recreated in case an earlier run left it behind.
        M_Temp = "XXxAR" & HostID
        DROPfile(M_Temp)
        TempTables(M_Temp)
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        MakeDGV()
    End Sub

    Private Sub ActiveDPNet1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.Load

    End Sub

    Private Sub ActiveDPNet1_on_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        If Started = True Then MakeDGV()
    End Sub

    Private Sub RadioButtonRoomWise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRoomWise.CheckedChanged
        If Started = True Then MakeDGV()
    End Sub

    Private Sub ButtonGraph_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGraph.Click
        G_GCNo = 2
        Frm_ARRGraph.ShowDialog()
    End Sub

    Private Sub ButtonPrint_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPrint.Click
        G_Cry.CryNo = 17
        ' sql2 holds the query MakeDGV last built, so the report matches the grid's last refresh.
        G_Cry.Crystr = sql2
        G_Cry.CryStr1 = "Room Occupancy Rate " & SQL1
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
