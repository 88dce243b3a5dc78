' Undoes every cancellation of a reservation. Load lists its sptbrs_can rows. Update runs when
' there is at least one row and the user confirms. It resets the cancelled rooms, deletes the
' history, clears cancelledon, then logs and refreshes Frm_Reserve_Reg.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ResRevive

    Private Sub Frm_ResRevive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select sptbrs.name,sptbrs.arrivaldate,sptbrs.departuredate,sptbrs.advancerecd,sptbrs.advanceadjd,sptbrs.refundamount from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        If Not IsNothing(DR) Then LabelGuest.Text = "Reservation No. " & G_RS_CtrlNo & " : " & Trim(GiveNull(DR("name"), "")) & "   Arrival " & FormatDate(DR("arrivaldate"), "dd/MM/yy") & "   Departure " & FormatDate(DR("departuredate"), "dd/MM/yy")
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' Style 113 shows the full date and time, down to milliseconds.
            Dim DA As New SqlDataAdapter("select [Rooms Cancelled]=cancelrooms,[Reason]=reason,[Cancelled By]=usernm,[On]=convert(varchar(20),txndt,113) from sptbrs_can where ctrlno=@ctrlno order by txndt", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@ctrlno", CInt(G_RS_CtrlNo))
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' The grid's row count stands in for whether any cancellation exists. It is the only check
        ' made before reviving.
        If DGV1.Rows.Count = 0 Then MsgBox("There is no cancellation to revive") : Exit Sub
        If MsgBox("Revive the cancelled rooms of this reservation? Are you sure", vbYesNo, "Revive Reservation") <> vbYes Then Exit Sub
        ' Revival is all or nothing: every line of the reservation goes back to 0 cancelled rooms,
        ' however many cancellations there were. The sptbrs_can history is deleted, so those
        ' records are gone afterwards.
        ExecuteSQLWithParams("update sptbrs1 set cancelledrooms=0 where ctrlno=@ctrlno delete from sptbrs_can where ctrlno=@ctrlno update sptbrs set cancelledon=null where ctrlno=@ctrlno", _
            New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        ACCLOG("Reservation Entry " & G_RS_CtrlNo & " revived", 204)
        Frm_Reserve_Reg.UpDateDGV()
        MsgBox("Reservation revived")
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ResRevive_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
