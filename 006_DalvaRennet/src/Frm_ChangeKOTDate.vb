' Changes the transaction date of the kithist1 bill chosen by the global G_KBno. Load shows that
' bill's sno and txndt in the label and puts txndt in the picker. Save writes the picker value to
' every kithist1 row with that bno and then closes. If no row matches, the label and picker keep
' their design-time values.
Imports System.Data.SqlClient
Public Class Frm_ChangeKOTDate
    Private Sub Frm_ChangeKOTDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using CN As New SqlConnection(CnString)
            Dim CMD As New SqlCommand("select sno,txndt from kithist1 where bno=@bno", CN)
            CMD.Parameters.AddWithValue("@bno", G_KBno)
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                If RD.Read Then
                    ' The label shows sno as the bill number, while the rows are found by bno.
                    LabelBill.Text = "Bill No. " & RD("sno").ToString & "   Dated " & Format(RD("txndt"), "dd/MM/yyyy HH:mm")
                    DTP1.Value = RD("txndt")
                End If
            End Using
        End Using
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        Using CN As New SqlConnection(CnString)
            ' Every row with this bno gets the new txndt, including the time part from the picker.
            Dim CMD As New SqlCommand("update kithist1 set txndt=@dt where bno=@bno", CN)
            CMD.Parameters.AddWithValue("@dt", DTP1.Value)
            CMD.Parameters.AddWithValue("@bno", G_KBno)
            CN.Open()
            CMD.ExecuteNonQuery()
        End Using
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ChangeKOTDate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
