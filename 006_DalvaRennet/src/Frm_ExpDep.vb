' Lists guests not yet checked out whose expected departure falls between the two picked dates,
' both ends included, ordered by departure and then room. The list reloads when either date
' changes or on Retrieve. Print passes the grid's table, with a title giving the date range, to
' the report viewer through G_Cry.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ExpDep

    Private Sub Frm_ExpDep_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both dates start at today, so the first list shows today's expected departures.
        ActiveDPNet1.DP1.Value = Now
        ActiveDPNet1.DP2.Value = Now
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' The two datediff tests compare whole days. With @d1 the 10th and @d2 the 12th, a
            ' departure on the 12th at 18:00 gives datediff 0 and is kept. Style 103 formats the
            ' dates as dd/mm/yyyy text.
            Dim DA As New SqlDataAdapter("select [Room No]=room.rnoa,[Guest Name]=guest.name,[City]=guest.city,[Check In]=convert(varchar(20),guest.ci_date,103),[Expected Departure]=convert(varchar(20),guest.expecteddep,103),[Phone]=guest.phone " & _
                "from guest join room on room.rno=guest.rno where guest.co_date is null and datediff(d,@d1,guest.expecteddep)>=0 and datediff(d,guest.expecteddep,@d2)>=0 order by guest.expecteddep,room.rnoa", Cn)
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

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        If Not TypeOf DGV1.DataSource Is DataTable Then Exit Sub
        G_Cry.CryNo = 510
        G_Cry.CryPara1 = CType(DGV1.DataSource, DataTable)
        G_Cry.CryTitle = "Expected Departures - " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ExpDep_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
