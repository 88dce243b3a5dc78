' Lets the user block specific rooms for the reservation line in G_RS_myCtrlNo. Load reads the
' line and works out how many rooms are still pending. It then fills CLB1 with rooms of the line's
' type that no other overlapping reservation holds, ticking those this line already has. Update
' checks the tick count against Pending and replaces this line's blocks with the ticked rooms. It
' then logs the change and refreshes Frm_Reserve_Reg.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ResBlock
    Dim Pending As Integer
    ''' <summary>
    ''' The rows of DT are in the same order as CLB1's items, so the update can find a ticked item's
    ''' rno by its index.
    ''' </summary>
    Dim DT As New DataTable

    Private Sub Frm_ResBlock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select sptbrs1.*,sptbrs.name,sptbrs.arrivaldate arr,sptbrs.departuredate dep from sptbrs1 join sptbrs on sptbrs1.ctrlno=sptbrs.ctrlno where sptbrs1.myctrlno=@myctrlno", New SqlParameter("@myctrlno", CInt(G_RS_myCtrlNo)))
        ' When the line is not found, the list stays empty and Pending stays 0.
        If IsNothing(DR) Then Exit Sub
        ' Pending is rooms still to arrive. For example, 5 booked, 2 arrived and 1 cancelled
        ' leaves 2.
        Pending = DR("noofrooms") - DR("arrivedrooms") - DR("cancelledrooms")
        LabelGuest.Text = "Reservation No. " & G_RS_CtrlNo & " : " & Trim(GiveNull(DR("name"), "")) & "   " & Trim(GiveNull(DR("roomtype"), "")) & "   Rooms to block : " & Pending
        Using Cn As New SqlConnection(CnString)
            ' A room is offered unless another line holds it without status1 'Y' on a reservation
            ' whose stay overlaps this one, that is, one arriving before our departure and leaving
            ' after our arrival. blocked is 1 where this line already holds the room.
            Dim DA As New SqlDataAdapter("select rno,rnoa,blocked=case when exists (select * from sptbrooms where rno=room.rno and myctrlno=@myctrlno) then 1 else 0 end from room " & _
                "where roomtype=@roomtype and not exists (select * from sptbrooms join sptbrs1 on sptbrooms.myctrlno=sptbrs1.myctrlno join sptbrs on sptbrs1.ctrlno=sptbrs.ctrlno " & _
                "where sptbrooms.rno=room.rno and sptbrooms.myctrlno<>@myctrlno and isnull(sptbrooms.status1,'')<>'Y' and sptbrs.arrivaldate<@dep and sptbrs.departuredate>@arr) order by rnoa", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@myctrlno", CInt(G_RS_myCtrlNo))
            DA.SelectCommand.Parameters.AddWithValue("@roomtype", "" & DR("roomtype"))
            DA.SelectCommand.Parameters.AddWithValue("@arr", DR("arr"))
            DA.SelectCommand.Parameters.AddWithValue("@dep", DR("dep"))
            DA.Fill(DT)
        End Using
        CLB1.Items.Clear()
        For Each R As DataRow In DT.Rows
            ' Each room's tick comes from its blocked flag.
            CLB1.Items.Add(Trim(R("rnoa")), R("blocked") = 1)
        Next
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' Fewer ticks than Pending, including none, are accepted.
        If CLB1.CheckedItems.Count > Pending Then MsgBox("You have selected more than " & Pending & " room(s)") : Exit Sub
        ' Blocks marked status1 'Y' are kept. All other blocks for this line are deleted, and the
        ' ticked rooms are inserted again as 'N'.
        ExecuteSQLWithParams("delete from sptbrooms where myctrlno=@myctrlno and isnull(status1,'')<>'Y'", New SqlParameter("@myctrlno", CInt(G_RS_myCtrlNo)))
        For I As Integer = 0 To CLB1.Items.Count - 1
            If CLB1.GetItemChecked(I) Then
                ' Uses the same index into DT.Rows, which works only because CLB1 was filled from
                ' DT in order.
                ExecuteSQLWithParams("insert into sptbrooms (myctrlno,rno,status1) values (@myctrlno,@rno,'N')", New SqlParameter("@myctrlno", CInt(G_RS_myCtrlNo)), New SqlParameter("@rno", CInt(DT.Rows(I)("rno"))))
            End If
        Next
        ACCLOG("Reservation Entry " & G_RS_CtrlNo & " " & CLB1.CheckedItems.Count & " room(s) blocked", 204)
        Frm_Reserve_Reg.UpDateDGV()
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ResBlock_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
