' Edits the rent type list in a grid bound to the DT field. The field is filled once on load and
' kept, so the same table, with its row changes, goes to Frm_RoomMaster.SaveTable on save.
Imports System.Data.SqlClient
Public Class Frm_RentType
    Dim DT As New DataTable

    Private Sub Frm_RentType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select ctrlno,name from renttype order by ctrlno", CN)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
        ' ctrlno cannot be edited in the grid; only the name can.
        DGV1.Columns("ctrlno").ReadOnly = True
        DGV1.Columns("ctrlno").HeaderText = "No."
        DGV1.Columns("name").HeaderText = "Rent Type"
        DGV1.Columns("name").Width = 300
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' EndEdit commits the cell being typed in before the table is saved.
        DGV1.EndEdit()
        Try
            Frm_RoomMaster.SaveTable(DT, "renttype", "ctrlno", New String() {"name"}, True)
            MsgBox("Saved")
        Catch ex As Exception
            ' A save error is shown and the form stays open with its edits.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_RentType_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
