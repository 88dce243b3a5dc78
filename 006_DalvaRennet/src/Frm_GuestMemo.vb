' Shows the memo lines of the guest in GSTSBILL_GNO, taken from that guest's latest gm_master
' entry, with the guest's name in the heading.
Imports System.Data.SqlClient
Public Class Frm_GuestMemo
    Private Sub Frm_GuestMemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' The subquery takes the guest's highest gm_master ctrlno. When the guest has no
            ' gm_master row it yields null, and the grid stays empty.
            Dim DA As New SqlDataAdapter("select details [Details] from guest_memo where ctrlno_ref=(select top 1 ctrlno from gm_master where gno=@gno order by ctrlno desc)", CN)
            DA.SelectCommand.Parameters.AddWithValue("@gno", GSTSBILL_GNO)
            DA.Fill(DT)
            Dim CMD As New SqlCommand("select name from guest where gno=@gno", CN)
            CMD.Parameters.AddWithValue("@gno", GSTSBILL_GNO)
            ' Fill opens and closes a closed connection by itself, so this Open is needed only for
            ' ExecuteScalar.
            CN.Open()
            LabelName.Text = "Memorandum for " & Trim(GiveNull(CMD.ExecuteScalar, "", 0))
        End Using
        DGV1.DataSource = DT
        DGV1.Columns(0).Width = 460
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_GuestMemo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
