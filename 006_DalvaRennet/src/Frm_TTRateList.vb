Public Class Frm_TTRateList
    Dim DS As New DataSet
    ''' <summary>
    ''' Stays False until Load has bound the outlet list, so selection events raised while binding
    ''' do not run the agent and grid queries before loading finishes.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Description of the row loaded from the grid, used as the key for update and delete; an empty
    ''' string means the boxes hold a new entry.
    ''' </summary>
    Dim m_Key As String = ""
    ''' <summary>
    ''' Database column names in the same order as the boxes returned by RateBoxes; the _t names
    ''' pair with the boxes whose names end in TA.
    ''' </summary>
    Dim RateColumns() As String = {"basic", "maxkm", "maxhrs", "perkm", "perhour", "bata", "minkm", "basic_t", "maxkm_t", "maxhrs_t", "perkm_t", "perhour_t", "bata_t", "minkm_t"}

    ''' <summary>
    ''' A new array is built on each call, and loops index it as RateBoxes()(I) so that it lines up
    ''' with RateColumns(I).
    ''' </summary>
    Function RateBoxes() As JalroDex.TBNUmber()
        Return {TBBasic, TBMaxKM, TBMaxHrs, TBPerKM, TBPerHour, TBBata, TBMinKM, TBBasicTA, TBMaxKMTA, TBMaxHrsTA, TBPerKMTA, TBPerHourTA, TBBataTA, TBMinKMTA}
    End Function

    ''' <summary>
    ''' The table name is concatenated into every statement, so each query follows the current state
    ''' of CBNOTA.
    ''' </summary>
    Function RateTable() As String
        Return IIf(CBNOTA.Checked, "ttmaster_nt", "ttmaster")
    End Function

    ''' <summary>
    ''' Builds the one parameter set shared by the duplicate check, the insert and the update:
    ''' description, key, agent code and one parameter per rate column, 17 in all. A statement that
    ''' does not mention a parameter leaves it unused.
    ''' </summary>
    Function RateParams() As SqlClient.SqlParameter()
        Dim P As New List(Of SqlClient.SqlParameter)
        P.Add(New SqlClient.SqlParameter("@description", Trim(TBDescription.Text)))
        P.Add(New SqlClient.SqlParameter("@key", m_Key))
        P.Add(New SqlClient.SqlParameter("@tacode", GiveNull(ComboBoxTA.SelectedValue, 0)))
        Dim I As Integer
        For I = 0 To RateColumns.Length - 1
            ' Val reads the leading number of the text and gives 0 for blank text, so "12.5"
            ' becomes 12.5 and an empty box is saved as 0.
            P.Add(New SqlClient.SqlParameter("@" & RateColumns(I), CDec(Val(RateBoxes()(I).Text))))
        Next
        Return P.ToArray
    End Function

    Sub UpdateDGV()
        If Not Started Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            ' Without CBNOTA the rows are filtered to the selected agent; with it the whole
            ' no-agent table is shown and @tacode goes unused.
            Dim DA As New SqlClient.SqlDataAdapter("select description," & Join(RateColumns, ",") & " from " & RateTable() & IIf(CBNOTA.Checked, "", " where tacode=@tacode") & " order by description", CN)
            DA.SelectCommand.Parameters.AddWithValue("@tacode", GiveNull(ComboBoxTA.SelectedValue, 0))
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("description").Width = 200
        ' Clearing here resets m_Key, so after every save, delete or filter change the boxes
        ' return to new-entry mode.
        BClear()
    End Sub

    Sub BClear()
        m_Key = ""
        TBDescription.Text = ""
        For Each TB As JalroDex.TBNUmber In RateBoxes()
            TB.Text = ""
        Next
        TBDescription.Focus()
    End Sub

    Sub GetTravelAgents()
        If Not Started Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter("select code,name from travelagent where outlet=@outlet order by name", CN)
            DA.SelectCommand.Parameters.AddWithValue("@outlet", GiveNull(ComboBoxOutlet.SelectedValue, 0))
            DSClear(DS, "ta")
            DA.Fill(DS, "ta")
        End Using
        With ComboBoxTA
            .DataSource = DS.Tables("ta")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        ' The grid is refreshed for whichever agent the rebound list now shows.
        UpdateDGV()
    End Sub

    Private Sub Frm_TTRateList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TTRateList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select outlet,name from toutlet order by name", "outlet", 10000000, 0, "org")
        With ComboBoxOutlet
            .DataSource = DS.Tables("outlet")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        ' Set only after the outlet list is bound; the agent list and grid are then loaded once
        ' explicitly.
        Started = True
        GetTravelAgents()
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        GetTravelAgents()
    End Sub

    Private Sub ComboBoxTA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTA.SelectedIndexChanged
        UpdateDGV()
    End Sub

    Private Sub CBNOTA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBNOTA.CheckedChanged
        ' Agents apply only to ttmaster, so both pickers are disabled while the no-agent table is
        ' in use.
        ComboBoxOutlet.Enabled = Not CBNOTA.Checked
        ComboBoxTA.Enabled = Not CBNOTA.Checked
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' Header clicks arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim R As DataGridViewRow = DGV1.Rows(e.RowIndex)
        m_Key = GiveNull(R.Cells("description").Value, "")
        TBDescription.Text = m_Key
        Dim I As Integer
        For I = 0 To RateColumns.Length - 1
            ' Each rate is shown with two decimals, so a stored 5 appears as "5.00".
            RateBoxes()(I).Text = Format(GiveNull(R.Cells(RateColumns(I)).Value, 0), "#0.00")
        Next
        TBDescription.Focus()
    End Sub

    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxOutlet.KeyDown, ComboBoxTA.KeyDown, TBDescription.KeyDown, _
        TBBasic.KeyDown, TBMaxKM.KeyDown, TBMaxHrs.KeyDown, TBPerKM.KeyDown, TBPerHour.KeyDown, TBBata.KeyDown, TBMinKM.KeyDown, _
        TBBasicTA.KeyDown, TBMaxKMTA.KeyDown, TBMaxHrsTA.KeyDown, TBPerKMTA.KeyDown, TBPerHourTA.KeyDown, TBBataTA.KeyDown, TBMinKMTA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter steps through the fields in tab order; from the last rate box it jumps to Save
            ' instead.
            If sender Is TBMinKMTA Then ButtonSave.Focus() Else Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BClear()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Trim(TBDescription.Text) = "" Then MsgBox("Description cannot be blank") : TBDescription.Focus() : Exit Sub
        If Not CBNOTA.Checked And ComboBoxTA.SelectedValue Is Nothing Then MsgBox("Select the Travel Agent") : Exit Sub
        Dim TA As String = IIf(CBNOTA.Checked, "", " and tacode=@tacode")
        Try
            ' The duplicate check runs only when the description differs from the loaded key, so
            ' saving an edited row under its own name passes. Renaming a row, or saving a new
            ' entry, fails if that description already exists for the same agent, or anywhere in
            ' the no-agent table.
            If Trim(TBDescription.Text) <> m_Key AndAlso Not IsNothing(GetDRParams("select description from " & RateTable() & " where description=@description" & TA, RateParams())) Then
                MsgBox("Duplicate Description")
                Exit Sub
            End If
            ' An empty key means nothing was loaded from the grid, so a new row is inserted.
            ' Otherwise the row whose description equals the key is updated, which also lets it be
            ' renamed.
            If m_Key = "" Then
                ' For ttmaster the agent code is stored as an extra column; the no-agent table has
                ' none.
                ExecuteSQLWithParams("insert into " & RateTable() & " (description," & Join(RateColumns, ",") & IIf(CBNOTA.Checked, "", ",tacode") & ") values (@description,@" & Join(RateColumns, ",@") & IIf(CBNOTA.Checked, "", ",@tacode") & ")", RateParams())
            Else
                ExecuteSQLWithParams("update " & RateTable() & " set description=@description," & String.Join(",", RateColumns.Select(Function(C) C & "=@" & C)) & " where description=@key" & TA, RateParams())
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Reached only when the statement succeeded; a failure exits above and leaves the boxes as
        ' typed.
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ' Nothing is deleted unless a row was first loaded by double-clicking the grid.
        If m_Key = "" Then Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQLWithParams("delete from " & RateTable() & " where description=@key" & IIf(CBNOTA.Checked, "", " and tacode=@tacode"), New SqlClient.SqlParameter("@key", m_Key), New SqlClient.SqlParameter("@tacode", GiveNull(ComboBoxTA.SelectedValue, 0)))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
