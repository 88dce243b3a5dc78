' Edits the guest name, phone and GSTIN stored on one restaurant bill in kithist1. The bill number
' comes from the global G_KOTGUESTBNo, which must be set before the form opens. Load fills the
' three boxes from that bill, Enter walks from name to phone to GSTIN to Save, and Save writes the
' trimmed values back and closes.
Imports System.Data.SqlClient
Public Class Frm_GetGuestDetails
    Private Sub Frm_GetGuestDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using CN As New SqlConnection(CnString)
            Dim CMD As New SqlCommand("select name,phone,gstin from kithist1 where bno=@bno", CN)
            CMD.Parameters.AddWithValue("@bno", G_KOTGUESTBNo)
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                ' With no bill of that number, the boxes keep their designed contents; a null
                ' column shows as empty text.
                If RD.Read Then
                    TBName.Text = Trim(GiveNull(RD("name"), "", 0))
                    TBPhone.Text = Trim(GiveNull(RD("phone"), "", 0))
                    TBGSTIN.Text = Trim(GiveNull(RD("gstin"), "", 0))
                End If
            End Using
        End Using
        Me.ActiveControl = TBName
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        Using CN As New SqlConnection(CnString)
            ' Every kithist1 row with this bill number is updated; if none exists, nothing is
            ' written and no error is shown.
            Dim CMD As New SqlCommand("update kithist1 set name=@name,phone=@phone,gstin=@gstin where bno=@bno", CN)
            CMD.Parameters.AddWithValue("@name", TBName.Text.Trim)
            CMD.Parameters.AddWithValue("@phone", TBPhone.Text.Trim)
            CMD.Parameters.AddWithValue("@gstin", TBGSTIN.Text.Trim)
            CMD.Parameters.AddWithValue("@bno", G_KOTGUESTBNo)
            CN.Open()
            CMD.ExecuteNonQuery()
        End Using
        ' Closing here only follows a completed update; the Close button leaves without writing.
        Me.Close()
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then TBPhone.Focus()
    End Sub

    Private Sub TBPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPhone.KeyDown
        If e.KeyCode = Keys.Enter Then TBGSTIN.Focus()
    End Sub

    Private Sub TBGSTIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBGSTIN.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_GetGuestDetails_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
