' Shows, for the reservation in G_RS_CtrlNo, either the rooms blocked for it or the guests who
' arrived against it. The public Blocked flag chooses which, so the caller must set it before the
' form loads.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_Res_ArrRoom
    ''' <summary>
    ''' True lists blocked rooms and False lists arrived guests.
    ''' </summary>
    Public Blocked As Boolean

    Private Sub Frm_Res_ArrRoom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select sptbrs.name,sptbrs.arrivaldate,sptbrs.departuredate,sptbrs.advancerecd,sptbrs.advanceadjd,sptbrs.refundamount from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        If Not IsNothing(DR) Then LabelGuest.Text = "Reservation No. " & G_RS_CtrlNo & " : " & Trim(GiveNull(DR("name"), "")) & "   Arrival " & FormatDate(DR("arrivaldate"), "dd/MM/yy") & "   Departure " & FormatDate(DR("departuredate"), "dd/MM/yy")
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' The blocked view lists sptbrooms rooms for any line of the reservation, leaving out
            ' status1 'Y'. The arrivals view lists guest rows whose reserve_ref is one of the
            ' reservation's line numbers. It shows dates as dd/mm/yyyy and the adjusted advance as
            ' text, with null as 0.
            Dim DA As New SqlDataAdapter(If(Blocked, "select [Room No]=room.rnoa,[Room Type]=sptbrs1.roomtype from sptbrooms join sptbrs1 on sptbrs1.myctrlno=sptbrooms.myctrlno join room on room.rno=sptbrooms.rno where sptbrs1.ctrlno=@ctrlno and isnull(sptbrooms.status1,'')<>'Y' order by room.rnoa",
                "select [Room No]=(select rnoa from room where rno=guest.rno),[Guest Name]=name,[Check In]=convert(varchar(20),ci_date,103),[Check Out]=convert(varchar(20),co_date,103),[Advance Adjusted]=convert(varchar(20),isnull(reserve_adv,0)) from guest where reserve_ref in (select myctrlno from sptbrs1 where ctrlno=@ctrlno) order by ci_date"), Cn)
            DA.SelectCommand.Parameters.AddWithValue("@ctrlno", CInt(G_RS_CtrlNo))
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Res_ArrRoom_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
