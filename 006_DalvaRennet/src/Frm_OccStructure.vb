' Lets the user edit the room list: each room's display number and its room type, which is picked
' from the wings table. Load fills DT from the room table and binds it to the grid, replacing the
' roomwing column with a combo box. Save passes the same DT to Frm_RoomMaster.SaveTable, then
' rewrites each room's roomtype text, calls MakeOCC and reloads RSSETTING. Deleting a grid row
' whose gno is non-zero is cancelled.
Imports System.Data.SqlClient
Public Class Frm_OccStructure
    Dim DT As New DataTable
    Dim DS As New DataSet

    Private Sub Frm_OccStructure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select rno,rnoa,roomwing,gno from room order by rno", CN)
            DA.Fill(DT)
        End Using
        ' Rows added in the grid start with gno 0, so they are not counted as occupied.
        DT.Columns("gno").DefaultValue = 0
        ExecuteSQLDs(DS, "select wingno,description from wings order by description", "w", 10000000, 0, "org")
        DGV1.DataSource = DT
        ' The bound column is replaced by a combo that has the same name and DataPropertyName. It
        ' edits the same field, but shows the wing description while storing wingno.
        DGV1.Columns.Remove("roomwing")
        Dim CC As New DataGridViewComboBoxColumn
        CC.Name = "roomwing"
        CC.DataPropertyName = "roomwing"
        CC.HeaderText = "Room Type"
        CC.DataSource = DS.Tables("w")
        CC.DisplayMember = "description"
        CC.ValueMember = "wingno"
        CC.Width = 200
        DGV1.Columns.Add(CC)
        DGV1.Columns("gno").Visible = False
        DGV1.Columns("rno").HeaderText = "Room"
        DGV1.Columns("rnoa").HeaderText = "Room No."
    End Sub

    Private Sub DGV1_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles DGV1.UserDeletingRow
        If GiveNull(e.Row.Cells("gno").Value, 0, 0) <> 0 Then
            MsgBox("This room is occupied")
            e.Cancel = True
        End If
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' Commits a cell that is still being edited, so its value reaches DT before the save.
        DGV1.EndEdit()
        Try
            Frm_RoomMaster.SaveTable(DT, "room", "rno", New String() {"rnoa", "roomwing", "gno"}, False)
            ' Every room's roomtype text is set to the description of its wing, so saved type
            ' changes show up in the text column too.
            ExecuteSQL("update room set roomtype=(select description from wings where wingno=room.roomwing)")
            MakeOCC()
            RSSETTING = GetDR("select * from setting", 0, 1000000)
            MsgBox("Saved")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_OccStructure_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
