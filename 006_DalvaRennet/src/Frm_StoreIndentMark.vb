''' <summary>
''' Shows every item of the chosen store with its indent flag as a tick box and writes changed ticks
''' back to storeitems. There, indent='Y' decides which items Frm_StoreIndent considers. Started
''' stays false until the store list is bound, so binding events do not call UpdateDGV early.
''' </summary>
Public Class Frm_StoreIndentMark
    Dim DS As New DataSet
    Dim Started As Boolean

    Sub UpdateDGV()
        If Not Started Or ComboBoxStore.SelectedIndex < 0 Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            ' The flag is cast to bit so the grid draws a check box. Any value other than 'Y'
            ' shows as unticked.
            Dim DA As New SqlClient.SqlDataAdapter("select ctrlno,iname [Item],cast(case when indent='Y' then 1 else 0 end as bit) [Indent] from storeitems where storeno=@storeno order by iname", CN)
            DA.SelectCommand.Parameters.AddWithValue("@storeno", ComboBoxStore.SelectedValue)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("Item").Width = 400
        DGV1.Columns("Item").ReadOnly = True
    End Sub

    Private Sub Frm_StoreIndentMark_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_StoreIndentMark_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        With ComboBoxStore
            .DataSource = DS.Tables("store")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
        Started = True
        UpdateDGV()
    End Sub

    Private Sub ComboBoxStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStore.SelectedIndexChanged
        UpdateDGV()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' Both calls push a pending cell edit into its DataRow, so a tick still being edited
        ' counts as Modified in the loop below.
        DGV1.EndEdit()
        BindingContext(DGV1.DataSource).EndCurrentEdit()
        Try
            For Each R As DataRow In DS.Tables("dgv").Rows
                ' A row counts as Modified once any value is set, even if it is ticked and then
                ' unticked again.
                If R.RowState = DataRowState.Modified Then
                    ExecuteSQLWithParams("update storeitems set indent=@indent where ctrlno=@ctrlno", New SqlClient.SqlParameter("@indent", IIf(R("Indent"), "Y", "N")), New SqlClient.SqlParameter("@ctrlno", R("ctrlno")))
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reloading resets every RowState, so the next save sees only new changes. An error ends
        ' the loop, and the rows before it have already been written.
        UpdateDGV()
        MsgBox("Updated Successfully")
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
