''' <summary>
''' Lists one outlet's chalans within a date range, optionally only those with no finaldate, and
''' opens the selected chalan for editing. Load binds the outlet list and selects the first outlet
''' before it sets Started, so the events raised by binding do not run queries. Changing the outlet,
''' the open-only box or the dates, or pressing Refresh, calls UpdateDGV, which refills the "dgv"
''' table in the form's DS. Edit passes the current row's hidden chctrlno to Frm_ChalanEdit through
''' TT_ChalanNo.
''' </summary>
Public Class Frm_ChalanDP
    Dim DS As New DataSet
    Dim Started As Boolean

    Sub UpdateDGV()
        ' UpdateDGV does nothing before Load finishes or when no outlet is selected.
        If Not Started Or ComboBox1.SelectedIndex < 0 Then Exit Sub
        ' Day counts from a fixed base date compare whole days, so a range of 1 to 3 Mar includes
        ' a chalan at 3 Mar 23:59. An stype of 1 is shown as TT Chalan, and any other value as
        ' Ticketing.
        Dim SQL As String = "select chctrlno,chlno [Chalan No],chldate [Chalan Date],[Type]=case when stype=1 then 'TT Chalan' else 'Ticketing' end,name [Guest Name]," & _
            "destination [Purpose],amt [Guest Amount],finalamt_t [TA Amount],finaldate [Closed On] from chalan where outlet=@outlet" & _
            " and datediff(d,'1/1/90',chldate) between datediff(d,'1/1/90',@sdt) and datediff(d,'1/1/90',@edt)"
        ' The open-only filter keeps only chalans whose finaldate is still null.
        If CheckBoxOpen.Checked Then SQL = SQL & " and finaldate is null"
        SQL = SQL & " order by chldate,chlno"
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter(SQL, CN)
            DA.SelectCommand.Parameters.AddWithValue("@outlet", ComboBox1.SelectedValue)
            DA.SelectCommand.Parameters.AddWithValue("@sdt", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@edt", ActiveDPNet1.DP2.Value.Date)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        ' The column names used below must match the aliases in the query. chctrlno stays in the
        ' table but is hidden.
        DGV1.Columns("chctrlno").Visible = False
        DGV1.Columns("Chalan Date").DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
        DGV1.Columns("Closed On").DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
        DGV1.Columns("Guest Amount").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("TA Amount").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Guest Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("TA Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub Frm_ChalanDP_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The form is maximized each time it becomes active, not only when it first opens.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_ChalanDP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_ChalanDP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Started = False
        ExecuteSQLDs(DS, "select * from toutlet order by name", "ol", 10000000, 0, "org")
        With ComboBox1
            .DataSource = DS.Tables("ol")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        SetIndex(ComboBox1, 0)
        Started = True
        UpdateDGV()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        UpdateDGV()
    End Sub

    Private Sub CheckBoxOpen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxOpen.CheckedChanged
        UpdateDGV()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        UpdateDGV()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub EditChalanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditChalanToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The hidden chctrlno cell still carries the key that identifies the chalan for the edit
        ' form.
        TT_ChalanNo = DGV1.CurrentRow.Cells("chctrlno").Value
        Frm_ChalanEdit.ShowDialog()
    End Sub
End Class
