' Shows the bill of checkout G_GCNo read-only: billhist day rows fill DGV1, the first billhist1
' row builds the LabelBill header, and the sum of the Total column fills LabelTotal.
Imports System.Data.SqlClient
Public Class Frm_BillView
    Private Sub Frm_BillView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select (select rnoa from room where rno=billhist.rno) [Room],txndt [Date],rent [Rent],extrabed [Extra Bed],food [Food],discount [Discount],sc [Service Charge],lt [Tax],total [Total] from billhist where cno=@cno order by gno,txndt", CN)
            DA.SelectCommand.Parameters.AddWithValue("@cno", G_GCNo)
            DA.Fill(DT)
            Dim CMD As New SqlCommand("select bno,txndt,crname from billhist1 where cno=@cno", CN)
            CMD.Parameters.AddWithValue("@cno", G_GCNo)
            ' DA.Fill opens and closes the connection on its own, but ExecuteReader needs it open.
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                ' Only the first header row is read. With none, LabelBill keeps its designer text.
                If RD.Read Then LabelBill.Text = "Bill No. " & RD("bno").ToString & "   Dated " & Format(RD("txndt"), "dd/MM/yyyy") & "   " & Trim(GiveNull(RD("crname"), "", 0))
            End Using
        End Using
        DGV1.DataSource = DT
        LabelTotal.Text = "Total " & Format(GiveNull(DT.Compute("sum([Total])", ""), 0, 0), "#0.00")
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_BillView_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
