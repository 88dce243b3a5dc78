' Shows one kitchen bill read-only, selected by the bill number already stored in G_KBno before
' the form opens. On load, one parameterised query fills the grid with the bill's item lines, and
' a second reads the bill header into the two labels. Closing the form disposes it.
Imports System.Data.SqlClient
Public Class Frm_KitchenBill
    Private Sub Frm_KitchenBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' Amount is worked out in the query as qty times rate, for example 2 at 45.00 gives
            ' 90.00, and lines are grouped by KOT number.
            Dim DA As New SqlDataAdapter("select kitprime.name [Item],kithist.qty [Qty],kithist.rate [Rate],kithist.qty*kithist.rate [Amount],kithist.kot [KOT] from kithist join kitmast on kitmast.code=kithist.code join kitprime on kitprime.icode=kitmast.icode where kithist.bno=@bno order by kithist.kot", CN)
            DA.SelectCommand.Parameters.AddWithValue("@bno", G_KBno)
            DA.Fill(DT)
            Dim CMD As New SqlCommand("select kithist1.sno,kithist1.txndt,kithist1.finalamt,outlet.name from kithist1 left join outlet on outlet.code=kithist1.outlet where kithist1.bno=@bno", CN)
            CMD.Parameters.AddWithValue("@bno", G_KBno)
            ' Fill opens and closes a closed connection by itself, so this Open is needed only for
            ' the reader below.
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                ' Only the first header row is used; if none matches, both labels keep their
                ' current text.
                If RD.Read Then
                    ' The outlet join is a left join, so a bill with no matching outlet still
                    ' shows its number and date.
                    LabelBill.Text = Trim(GiveNull(RD("name"), "", 0)) & "   Bill No. " & RD("sno").ToString & "   Dated " & Format(RD("txndt"), "dd/MM/yyyy")
                    LabelTotal.Text = "Bill Amount " & Format(GiveNull(RD("finalamt"), 0, 0), "#0.00")
                End If
            End Using
        End Using
        DGV1.DataSource = DT
        ' "Item" is the column alias set in the query above, so renaming that alias breaks this
        ' line.
        DGV1.Columns("Item").Width = 250
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_KitchenBill_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
