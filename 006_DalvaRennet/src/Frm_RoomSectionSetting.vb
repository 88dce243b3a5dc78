' Assigns each room to a section through a drop-down column. Load reads the rooms and the
' roomsection list. It then replaces the plain section column with a combo column that shows a
' section's name while storing its ctrlno. Save writes only the section column back through
' Frm_RoomMaster.SaveTable.
Imports System.Data.SqlClient
Public Class Frm_RoomSectionSetting
    Dim DT As New DataTable
    Dim DS As New DataSet

    Private Sub Frm_RoomSectionSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select rno,rnoa,section from room order by rno", CN)
            DA.Fill(DT)
        End Using
        ExecuteSQLDs(DS, "select ctrlno,name from roomsection order by ctrlno", "s", 10000000, 0, "org")
        DGV1.AllowUserToAddRows = False
        DGV1.AllowUserToDeleteRows = False
        DGV1.DataSource = DT
        ' The combo column is added after removal, so Section becomes the last grid column.
        ' DataPropertyName keeps it bound to DT's section field.
        DGV1.Columns.Remove("section")
        Dim CC As New DataGridViewComboBoxColumn
        CC.Name = "section"
        CC.DataPropertyName = "section"
        CC.HeaderText = "Section"
        CC.DataSource = DS.Tables("s")
        CC.DisplayMember = "name"
        CC.ValueMember = "ctrlno"
        CC.Width = 250
        DGV1.Columns.Add(CC)
        DGV1.Columns("rno").ReadOnly = True
        DGV1.Columns("rnoa").ReadOnly = True
        DGV1.Columns("rno").HeaderText = "Room"
        DGV1.Columns("rnoa").HeaderText = "Room No."
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        DGV1.EndEdit()
        Try
            ' rno is the key and is not an identity; with adding and deleting off, only changed
            ' rows are written.
            Frm_RoomMaster.SaveTable(DT, "room", "rno", New String() {"section"}, False)
            MsgBox("Saved")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_RoomSectionSetting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
