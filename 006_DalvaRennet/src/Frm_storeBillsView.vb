''' <summary>
''' Lists the scanned documents in scanbills that match the global type id and bill control number,
''' and shows the selected one's stored picture. The grid query fetches only control number, date
''' and file name. The picture bytes are read one row at a time in RowEnter, which keeps the grid
''' fill light. A delete asks for confirmation, removes the record by control number, then refills
''' the grid through UpdateDGV.
''' </summary>
Public Class Frm_storeBillsView
    Dim DS As New DataSet

    Sub UpdateDGV()
        ' The picture is blanked first because the row that showed it may be gone after a delete.
        PictureBox1.Image = Nothing
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter("select ctrlno,txndt [Date],filename [File] from scanbills where typeid=@typeid and bctrlno=@bctrlno order by ctrlno", CN)
            DA.SelectCommand.Parameters.AddWithValue("@typeid", G_TypeID)
            DA.SelectCommand.Parameters.AddWithValue("@bctrlno", G_BCtrlno)
            ' The shared "dgv" table is cleared before each fill, so refreshes replace rows
            ' instead of adding to them.
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        ' ctrlno stays in the table while hidden, because the row and delete handlers read it from
        ' the cells.
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy"
    End Sub

    Private Sub Frm_storeBillsView_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_storeBillsView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateDGV()
    End Sub

    Private Sub DGV1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowEnter
        ' The hidden ctrlno of the entered row picks the record. A missing row or a null picdata
        ' blanks the picture.
        Dim DR As DataRow = GetDRParams("select picdata from scanbills where ctrlno=@ctrlno", New SqlClient.SqlParameter("@ctrlno", DGV1.Rows(e.RowIndex).Cells("ctrlno").Value))
        If IsNothing(DR) OrElse IsDBNull(DR("picdata")) Then PictureBox1.Image = Nothing : Exit Sub
        Try
            ' Bytes that do not decode as an image are caught below and leave the picture blank.
            PictureBox1.Image = Image.FromStream(New IO.MemoryStream(CType(DR("picdata"), Byte())))
        Catch ex As Exception
            PictureBox1.Image = Nothing
        End Try
    End Sub

    Private Sub DeleteThisDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisDocumentToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If MsgBox("Are you sure", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "D e l e t i o n") <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQLWithParams("delete from scanbills where ctrlno=@ctrlno", New SqlClient.SqlParameter("@ctrlno", DGV1.CurrentRow.Cells("ctrlno").Value))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
