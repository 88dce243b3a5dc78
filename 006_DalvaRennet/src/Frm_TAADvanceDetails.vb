''' <summary>
''' Lists the advances received for tour G_TACtrlno with their total. A chosen receipt's number can
''' be passed to PrintTAAdvance, or the receipt can be deleted. Delete needs PWCheck to pass and a
''' confirmation, and the grid is reloaded afterwards whether or not a row was removed.
''' </summary>
Public Class Frm_TAADvanceDetails
    Dim DS As New DataSet

    Sub UpdateDGV()
        Using CN As New SqlClient.SqlConnection(CnString)
            ' mop 1 shows as Cash, 5 as Credit Card with its number, 4 as GL Account, and any
            ' other value as blank.
            Dim DA As New SqlClient.SqlDataAdapter("select ctrlno [Receipt No],txndt [Date],amt [Amount],case when mop=1 then 'Cash' when mop=5 then 'Credit Card : '+isnull(crnum,'') when mop=4 then 'GL Account' else '' end [Mode of Payment],usernm [Entry By] from ta_advance where ictrlno=@ictrlno order by txndt", CN)
            DA.SelectCommand.Parameters.AddWithValue("@ictrlno", G_TACtrlno)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
        DGV1.Columns("Amount").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("Mode of Payment").Width = 200
        ' With no receipts, Compute returns DBNull, which is passed through GiveNull with 0 before
        ' formatting.
        LabelTour.Text = "Tour No. " & G_TACtrlno & "   Total Advance : " & Format(GiveNull(DS.Tables("dgv").Compute("sum(Amount)", ""), 0), "#0.00")
    End Sub

    Private Sub Frm_TAADvanceDetails_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TAADvanceDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateDGV()
    End Sub

    Private Sub PrintDuplicateReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDuplicateReceiptToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        PrintTAAdvance(DGV1.CurrentRow.Cells("Receipt No").Value, 1)
    End Sub

    Private Sub DeleteThisReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisReceiptToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If Not PWCheck(908, 0, 0, "None", 0) Then Exit Sub
        If MsgBox("Are you sure", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "D e l e t i o n") <> MsgBoxResult.Yes Then Exit Sub
        ' The delete's condition also keeps a receipt whose tour row is missing, since the
        ' subquery then yields NULL. When no row matches, nothing is reported and the receipt
        ' stays in the reloaded grid.
        Try
            ' Advances of a billed tour stay, since the bill has taken them into account.
            ExecuteSQLWithParams("delete from ta_advance where ctrlno=@ctrlno and (select isnull(billed,'') from ta_itinerary where ctrlno=ta_advance.ictrlno)<>'Y'", New SqlClient.SqlParameter("@ctrlno", DGV1.CurrentRow.Cells("Receipt No").Value))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
