' Read-only view of one reservation, chosen through G_ResDetailsCno and not through G_RS_CtrlNo.
' Load fills labels for the guest, address, dates and advance figures from sptbrs. MakeDGV then
' lists the reservation's room lines.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_Res_Details

    Private Sub Frm_Res_Details_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' G_ResDetailsCno is passed as it is, without CInt. When the reservation is not found,
        ' neither the labels nor the grid are filled.
        Dim DR As DataRow = GetDRParams("select * from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", G_ResDetailsCno))
        If IsNothing(DR) Then Exit Sub
        LabelGuest.Text = "Reservation No. " & G_ResDetailsCno & " : " & Trim(GiveNull(DR("name"), ""))
        LabelAddress.Text = Trim(GiveNull(DR("add1"), "")) & " " & Trim(GiveNull(DR("add2"), "")) & " " & Trim(GiveNull(DR("city"), "")) & "   Phone : " & Trim(GiveNull(DR("phone"), ""))
        LabelDates.Text = "Booked On " & FormatDate(DR("bookingdate"), "dd/MM/yy") & "   Arrival " & FormatDate(DR("arrivaldate"), "dd/MM/yy") & "   Departure " & FormatDate(DR("departuredate"), "dd/MM/yy") & "   Booked By " & Trim(GiveNull(DR("bookedby"), ""))
        ' Null amounts show as 0.00.
        LabelAdvance.Text = "Advance Received " & Format(GiveNull(DR("advancerecd"), 0), "#0.00") & "   Adjusted " & Format(GiveNull(DR("advanceadjd"), 0), "#0.00") & "   Refunded " & Format(GiveNull(DR("refundamount"), 0), "#0.00")
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' Gives one grid row per sptbrs1 line, in myctrlno order. The food plan is the first
            ' gfoodplan name whose plantype matches fptype, and Blocked Rooms comes from
            ' dbo.getblocks for that line.
            Dim DA As New SqlDataAdapter("select [Room Type]=roomtype,[Rooms]=noofrooms,[Arrived]=arrivedrooms,[Cancelled]=cancelledrooms,[Rent]=convert(varchar(20),isnull(rent,0)),[Food Plan]=(select top 1 name from gfoodplan where plantype=sptbrs1.fptype),[Blocked Rooms]=dbo.getblocks(myctrlno) from sptbrs1 where ctrlno=@ctrlno order by myctrlno", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@ctrlno", G_ResDetailsCno)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Res_Details_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
