' Shows the wings table so that room-type descriptions can be edited, and saves it back keyed on
' wingno.
Imports System.Data.SqlClient
Public Class Frm_Wings
    Dim DT As New DataTable

    Private Sub Frm_Wings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select wingno,description from wings order by wingno", CN)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
        ' Wing numbers are fixed here, so only descriptions change.
        DGV1.Columns("wingno").ReadOnly = True
        DGV1.Columns("wingno").HeaderText = "No."
        DGV1.Columns("description").HeaderText = "Room Type"
        DGV1.Columns("description").Width = 300
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' EndEdit commits the cell still being edited into DT before it is saved.
        DGV1.EndEdit()
        Try
            Frm_RoomMaster.SaveTable(DT, "wings", "wingno", New String() {"description"}, True)
            MsgBox("Saved")
        Catch ex As Exception
            ' The error is reported, and the form stays open with the edits still present.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Wings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
