''' <summary>
''' Picker form that lists open itinerary entries matching the typed guest name and returns the one
''' chosen. The list is requeried on load and on every change to the search text. Keys lead from the
''' search box to the grid, and from the grid to selection. Selecting stores the entry number in
''' G_INo; when G_TACallingForm is "Frm_Chalan2", it also writes the number into that form's entry
''' box. Escape or Exit closes the form without setting G_INo.
''' </summary>
Public Class Frm_SearchItinerary
    Dim DS As New DataSet

    Sub UpdateDGV()
        ' Lists the itinerary entries of the type the calling form asked for (G_TATypeId) that
        ' have no chalan yet, of tours neither cancelled nor closed.
        Using CN As New SqlClient.SqlConnection(CnString)
            ' The name is matched with % on both sides, so any part of the name matches, and an
            ' empty box lists every entry whose name is not null.
            Dim DA As New SqlClient.SqlDataAdapter("select l.ctrlno [Entry No],l.ictrlno [Tour No],i.name [Guest Name],l.txndt [Date] from ta_itlist l join ta_itinerary i on l.ictrlno=i.ctrlno " & _
                "where l.typeid=@typeid and isnull(i.status,'') not in ('C','D') and not exists (select * from ta_chalan where ino=l.ctrlno) and i.name like @name order by l.txndt", CN)
            DA.SelectCommand.Parameters.AddWithValue("@typeid", G_TATypeId)
            DA.SelectCommand.Parameters.AddWithValue("@name", "%" & TBSearch.Text & "%")
            ' Fill adds rows to a table that already exists, so the previous result is cleared
            ' first, through DSClear.
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("Guest Name").Width = 300
        DGV1.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
    End Sub

    Private Sub Frm_SearchItinerary_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_SearchItinerary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateDGV()
        ' Focus starts in the search box so the user can type at once.
        ActiveControl = TBSearch
    End Sub

    Private Sub TBSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBSearch.TextChanged
        UpdateDGV()
    End Sub

    Private Sub TBSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBSearch.KeyDown
        ' Enter moves into the grid to pick a row; Escape closes without choosing.
        If e.KeyCode = Keys.Enter Then DGV1.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Marking the key handled stops the grid's own Enter handling before the row is selected.
        If e.KeyCode = Keys.Enter Then e.Handled = True : ButtonSelect.PerformClick()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' A double-click on the header row (index -1) is ignored.
        If e.RowIndex >= 0 Then ButtonSelect.PerformClick()
    End Sub

    Private Sub ButtonSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelect.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The chosen entry goes back into the itinerary entry box of the form that opened this one.
        If G_TACallingForm = "Frm_Chalan2" Then Frm_Chalan2.TBINo.Text = DGV1.CurrentRow.Cells("Entry No").Value
        ' G_INo is set whichever form called, after the optional write into Frm_Chalan2.
        G_INo = DGV1.CurrentRow.Cells("Entry No").Value
        Me.Close()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
