' Builds a day-by-day room availability grid. For each day from DTPFrom, over the number of days
' in TBDays, one query counts all rooms, the rooms held by checked-in guests and the rooms still
' pending on live reservations, and the grid shows what is left. Load, the Retrieve button and
' Enter in TBDays all rebuild the grid through MakeDGV. Double-clicking a row stores that day in
' the public m_DT and opens Frm_ResHourly as a dialog.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ResAV
    ''' <summary>
    ''' Holds the day picked by double-click and is public so the hourly form can read it. It starts
    ''' as today.
    ''' </summary>
    Public m_DT As Date = Today

    Private Sub Frm_ResAV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTPFrom.Value = Today
        TBDays.Text = "15"
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        DT.Columns.Add("Date", GetType(String))
        DT.Columns.Add("Total Rooms", GetType(Integer))
        DT.Columns.Add("Continuing Rooms", GetType(Integer))
        DT.Columns.Add("Reserved Rooms", GetType(Integer))
        DT.Columns.Add("Available Rooms", GetType(Integer))
        DT.Columns.Add("dt", GetType(Date))
        Dim D As Date = DTPFrom.Value.Date
        ' Val gives 0 for empty or non-numeric text, and Math.Max raises that to one day. For
        ' example, "15" gives 15 rows and "abc" gives 1.
        For I As Integer = 1 To Math.Max(1, CInt(Val(TBDays.Text)))
            ' A guest occupies day @d when checked in on or before it and due to leave after it. A
            ' null expecteddep makes the second test 0, so that guest is not counted. Reserved
            ' rooms are pending rooms of uncancelled reservations that span @d, with arrival
            ' counted and departure not.
            Dim DR As DataRow = GetDRParams("select tot=(select count(*) from room)," & _
                "occ=(select count(*) from guest where co_date is null and datediff(d,ci_date,@d)>=0 and datediff(d,@d,isnull(expecteddep,@d))>0)," & _
                "res=isnull((select sum(sptbrs1.noofrooms-sptbrs1.arrivedrooms-sptbrs1.cancelledrooms) from sptbrs1 join sptbrs on sptbrs1.ctrlno=sptbrs.ctrlno " & _
                "where sptbrs.cancelledon is null and datediff(d,sptbrs.arrivaldate,@d)>=0 and datediff(d,@d,sptbrs.departuredate)>0),0)", New SqlParameter("@d", D))
            ' Available is total minus occupied minus reserved, for example 40 - 25 - 6 = 9. It
            ' goes negative when occupied plus reserved exceed the total.
            DT.Rows.Add(Format(D, "ddd dd/MM/yy"), DR("tot"), DR("occ"), DR("res"), DR("tot") - DR("occ") - DR("res"), D)
            D = D.AddDays(1)
        Next
        DGV1.DataSource = DT
        ' The hidden dt column keeps the real Date for the double-click handler, because the shown
        ' Date column is text.
        DGV1.Columns("dt").Visible = False
    End Sub

    Private Sub ButtonRetrieve_Click(sender As Object, e As EventArgs) Handles ButtonRetrieve.Click
        MakeDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        m_DT = DGV1.CurrentRow.Cells("dt").Value
        Frm_ResHourly.ShowDialog()
    End Sub

    Private Sub TBDays_KeyDown(sender As Object, e As KeyEventArgs) Handles TBDays.KeyDown
        If e.KeyCode = Keys.Enter Then MakeDGV()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ResAV_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
