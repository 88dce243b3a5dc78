''' <summary>
''' Maintains travel agents per outlet: the combo lists outlets from toutlet, the grid shows the
''' chosen outlet's agents, and a text box holds the name. m_Key is the code of the agent loaded by
''' a double-click, or 0 for a new one. Save inserts or renames accordingly, and Delete needs a
''' loaded agent. UpdateDGV runs on load and on each outlet change and ends in BClear, so each save,
''' delete or outlet switch returns the panel to new-entry mode.
''' </summary>
Public Class Frm_TravelAgents
    Dim DS As New DataSet
    Dim Started As Boolean
    Dim m_Key As Integer
    Sub UpdateDGV()
        ' Binding the combo's DataSource on load can raise SelectedIndexChanged before ValueMember
        ' is set; Started keeps the grid from loading until binding is finished.
        If Not Started Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter("select code,name [Travel Agent] from travelagent where outlet=@outlet order by name", CN)
            DA.SelectCommand.Parameters.AddWithValue("@outlet", GiveNull(ComboBoxOutlet.SelectedValue, 0))
            ' DataAdapter.Fill adds rows to an existing table, so the dgv table is cleared first;
            ' otherwise the previous outlet's agents would remain alongside the new ones.
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("code").Visible = False
        DGV1.Columns(1).Width = 300
        BClear()
    End Sub

    Sub BClear()
        m_Key = 0
        TBName.Text = ""
        TBName.Focus()
    End Sub

    Private Sub Frm_TravelAgents_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TravelAgents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select outlet,name from toutlet order by name", "outlet", 10000000, 0, "org")
        With ComboBoxOutlet
            .DataSource = DS.Tables("outlet")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        Started = True
        UpdateDGV()
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim R As DataGridViewRow = DGV1.Rows(e.RowIndex)
        m_Key = R.Cells("code").Value
        TBName.Text = GiveNull(R.Cells(1).Value, "")
        TBName.Focus()
    End Sub

    Private Sub ComboBoxOutlet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxOutlet.KeyDown
        If e.KeyCode = Keys.Enter Then TBName.Focus()
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BClear()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Trim(TBName.Text) = "" Then MsgBox("Travel Agent Name cannot be blank") : TBName.Focus() : Exit Sub
        Try
            If m_Key = 0 Then
                ' The new code is one above the highest in the whole travelagent table, not per
                ' outlet. With codes 1 to 7 spread over outlets, the next agent gets 8; an empty
                ' table gives 1.
                ExecuteSQLWithParams("insert into travelagent (code,name,outlet) select isnull(max(code),0)+1,@name,@outlet from travelagent", New SqlClient.SqlParameter("@name", Trim(TBName.Text)), New SqlClient.SqlParameter("@outlet", ComboBoxOutlet.SelectedValue))
            Else
                ' An update changes only the name, so the agent keeps the outlet it was created
                ' under.
                ExecuteSQLWithParams("update travelagent set name=@name where code=@key", New SqlClient.SqlParameter("@key", m_Key), New SqlClient.SqlParameter("@name", Trim(TBName.Text)))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If m_Key = 0 Then Exit Sub
        ' If the code turns up as ttmaster.tacode, or as chalan.travelagent on a chalan row with
        ' notravelagent=1, the delete is refused before any confirmation is asked.
        If Not IsNothing(GetDRParams("select tacode from ttmaster where tacode=@key union select travelagent from chalan where notravelagent=1 and travelagent=@key", New SqlClient.SqlParameter("@key", m_Key))) Then MsgBox("This entry is in use and cannot be deleted") : Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQLWithParams("delete from travelagent where code=@key", New SqlClient.SqlParameter("@key", m_Key))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
