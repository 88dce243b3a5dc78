' Lists reserved rooms whose stays overlap a date window, which starts as today through 30 days
' ahead. The list reloads on Retrieve or when the picker changes.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_BlockStatus

    Private Sub Frm_BlockStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = Today
        ActiveDPNet1.DP2.Value = Today.AddDays(30)
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' A row shows when arrival is on or before @d2 and departure is on or after @d1, both
            ' compared by whole days. So any stay that touches the window counts, including one
            ' that departs on the window's first day. Rooms with status1 'Y' are left out, and
            ' isnull lets a null status through.
            Dim DA As New SqlDataAdapter("select [Room No]=room.rnoa,[Room Type]=room.roomtype,[Reservation No]=sptbrs.ctrlno,[Guest Name]=sptbrs.name,[Arrival]=convert(varchar(20),sptbrs.arrivaldate,103),[Departure]=convert(varchar(20),sptbrs.departuredate,103) " & _
                "from sptbrooms join sptbrs1 on sptbrooms.myctrlno=sptbrs1.myctrlno join sptbrs on sptbrs1.ctrlno=sptbrs.ctrlno join room on room.rno=sptbrooms.rno " & _
                "where isnull(sptbrooms.status1,'')<>'Y' and datediff(d,sptbrs.arrivaldate,@d2)>=0 and datediff(d,@d1,sptbrs.departuredate)>=0 order by room.rnoa,sptbrs.arrivaldate", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ActiveDPNet1_On_Changed(sender As Object, e As EventArgs) Handles ActiveDPNet1.On_Changed
        MakeDGV()
    End Sub

    Private Sub ButtonRetrieve_Click(sender As Object, e As EventArgs) Handles ButtonRetrieve.Click
        MakeDGV()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_BlockStatus_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
