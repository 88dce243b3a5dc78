' Shows one phone bill chosen by the shared G_KBno: its line items from phhist fill the grid, and
' the first matching phone row, joined to its outlet, fills the header and total labels.
Imports System.Data.SqlClient
Public Class Frm_DispPhoneBill
    Private Sub Frm_DispPhoneBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' Fill opens and closes the connection itself when it is closed, so it can run before
            ' CN.Open, which the reader needs.
            Dim DA As New SqlDataAdapter("select partic [Particulars],amount [Amount] from phhist where cno=@cno", CN)
            DA.SelectCommand.Parameters.AddWithValue("@cno", G_KBno)
            DA.Fill(DT)
            Dim CMD As New SqlCommand("select phone.sno,phone.txndt,phone.finalamt,phone.stamt,phoutlet.name from phone join phoutlet on phoutlet.outlet=phone.outlet where phone.cno=@cno", CN)
            CMD.Parameters.AddWithValue("@cno", G_KBno)
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                ' Only the first row is used, and when there is no row the labels keep their
                ' existing text.
                If RD.Read Then
                    LabelBill.Text = Trim(GiveNull(RD("name"), "", 0)) & "   Bill No. " & RD("sno").ToString & "   Dated " & Format(RD("txndt"), "dd/MM/yyyy")
                    LabelTotal.Text = "Tax " & Format(GiveNull(RD("stamt"), 0, 0), "#0.00") & "   Total " & Format(GiveNull(RD("finalamt"), 0, 0), "#0.00")
                End If
            End Using
        End Using
        DGV1.DataSource = DT
        ' Column 0 is Particulars, widened to 340 pixels.
        DGV1.Columns(0).Width = 340
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_DispPhoneBill_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
