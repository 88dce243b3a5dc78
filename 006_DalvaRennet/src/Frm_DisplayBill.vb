' Shows the day-by-day bill of the guest in G_CO_GNo. billhist rows in date order fill the grid,
' one header query fills the name, room and bill labels, and the total label sums the grid's Total
' column.
Imports System.Data.SqlClient
Public Class Frm_DisplayBill
    Private Sub Frm_DisplayBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select txndt [Date],rent [Rent],extrabed [Extra Bed],food [Food],discount [Discount],sc [Service Charge],lt [Tax],total [Total] from billhist where gno=@gno order by txndt", CN)
            DA.SelectCommand.Parameters.AddWithValue("@gno", G_CO_GNo)
            DA.Fill(DT)
            ' The left join keeps the guest row even when no bill with split='N' exists, so bno
            ' can be null and goes through GiveNull with an empty fallback.
            Dim CMD As New SqlCommand("select guest.name,guest.ci_date,guest.co_date,room.rnoa,billhist1.bno,billhist1.txndt from guest join room on room.rno=guest.rno left join billhist1 on billhist1.brno=guest.brno and billhist1.split='N' where guest.gno=@gno", CN)
            CMD.Parameters.AddWithValue("@gno", G_CO_GNo)
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                If RD.Read Then
                    LabelName.Text = Trim(GiveNull(RD("name"), "", 0)) & "  Room " & Trim(RD("rnoa"))
                    ' A null co_date goes through GiveNull with Nothing as its fallback before
                    ' formatting, while ci_date is formatted directly.
                    LabelBill.Text = "Bill No. " & GiveNull(RD("bno"), "", 0).ToString & "   Check In " & Format(RD("ci_date"), "dd/MM/yyyy HH:mm") & "   Check Out " & Format(GiveNull(RD("co_date"), Nothing, 0), "dd/MM/yyyy HH:mm")
                End If
            End Using
        End Using
        DGV1.DataSource = DT
        ' DT.Compute sums the Total column over all rows. On an empty table it yields DBNull,
        ' which goes through GiveNull with 0 as its fallback.
        LabelTotal.Text = "Total " & Format(GiveNull(DT.Compute("sum([Total])", ""), 0, 0), "#0.00")
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_DisplayBill_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
