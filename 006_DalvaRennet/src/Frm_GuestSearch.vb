' Searches guest address records by a user-chosen field and shows each match with its visit count
' and total nights, so the user can pick, edit, delete or inspect a guest. BSearch builds the
' query from the field combo box and search box, loads it into table "1" of DS and binds that
' table to DGV1. The other handlers read the hidden cno of the current row into a shared variable
' (G_SCNo, G_SECno, G_VCNo or G_LCNo) before opening another form. After an edit or a delete,
' BSearch runs again so the grid reflects the change.
Option Compare Text

Public Class Frm_GuestSearch
    Dim SQL As String
    Dim DS As New DataSet
    Private Sub Frm_GuestSearch_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub Frm_GuestSearch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_GuestSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared on every load, so it stays 0 unless the select-and-exit button sets it.
        G_SCNo = 0
        ' Default search column; BSearch puts this text into both the WHERE and ORDER BY clauses.
        ComboBoxRGFields.Text = "Name"

    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Public Sub BDelete()
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If PWCheck1(500, 0, 0, 0) = False Then Exit Sub
        G_SECno = DGV1.CurrentRow.Cells("cno").Value
        ' When CBDelete is ticked, the confirmation prompt is skipped.
        If CBDelete.Checked = False Then
            If MsgBox("Are you sure to Delete this Guest Info", vbYesNo, "Deleting Guest : " & DGV1.CurrentRow.Cells("cno").Value.ToString.Trim) <> MsgBoxResult.Yes Then Exit Sub
        End If
        ' The row is read before the delete so its name, address and phone can still go into the
        ' log narration.
        Dim NRow As DataRow = GetDR("select * from guestad where cno=" & G_SECno, 0, 1000000)
        Dim guestinfo As String = NRow.Item("name").ToString.Trim & "," & NRow.Item("add1").ToString.Trim & "," & NRow.Item("add2").ToString.Trim & "," & NRow.Item("city").ToString.Trim & " Phone:" & NRow.Item("phone").ToString.Trim
        ExecuteSQL("delete from guestad where cno=" & G_SECno, 0, 999999999, "org")
        ' Apostrophes in the guest text are doubled so they cannot end the SQL string literal.
        ExecuteSQL("insert into acclog (narration,txntype) values ('Guest Archive Deleted for Guest : " & guestinfo.Replace("'", "''") & "',257)", 0, 999999999, "org")
        BSearch()
    End Sub

    Sub BSearch()
        ' With an empty search box nothing is queried and the grid keeps its current rows,
        ' including after a delete or an edit.
        If TbnUmber1.Text = "" Then Exit Sub
        Try
            ' The grid position is saved here and restored by GetDGVPOS after the rebind.
            SETDGVPOS(DGV1, Me.Name)
            ' The search is a substring match, so "ram" finds "Sriram". For each guest stay,
            ' Nights counts the days from check-in to check-out, and a same-day stay counts as 1;
            ' stays of 3 days and 0 days give 3 + 1 = 4.
            SQL = "select cno,rtrim(Name) Name,convert(varchar(20),lastvisit,106) LastVisit,rtrim(add1) ADD1,rtrim(add2) ADD2,rtrim(city) CITY,rtrim(pin) PIN,rtrim(phone) PHONE,rtrim(email) EMAIL,GSTIN,(select count(*) from guest where cno=guestad.cno) as Visits,(select sum(case when datediff(d,ci_date,co_date)=0 then 1 else datediff(d,ci_date,co_date) end)  from guest where cno=guestad.cno)  as 'Nights' from guestad where " & ComboBoxRGFields.Text & " like '%" & TbnUmber1.Text.Replace("'", "''") & "%' order by " & ComboBoxRGFields.Text
            ' The grid is unbound before the tables are cleared, so it never shows a removed
            ' table.
            DGV1.DataSource = Nothing
            DS.Tables.Clear()
            ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
            DGV1.DataSource = DS.Tables("1")
            ' The column is hidden from view, but the handlers still read the guest key from it.
            DGV1.Columns("cno").Visible = False
            GetDGVPOS(DGV1, Me.Name)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        BSearch()
    End Sub

    Private Sub ButtonSaveANDExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSaveANDExit.Click
        ' Without a row the form stays open and G_SCNo keeps its 0.
        If IsNothing(DGV1.CurrentRow) Then MsgBox("No ROW selected") : Exit Sub
        G_SCNo = DGV1.CurrentRow.Cells("cno").Value
        Me.Close()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        G_SECno = DGV1.CurrentRow.Cells("cno").Value
        ' After the edit dialog closes, the grid is re-queried.
        Frm_EditArchive.ShowDialog()
        BSearch()
    End Sub

    Private Sub EditDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDetailsToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        G_SECno = DGV1.CurrentRow.Cells("cno").Value
        Frm_EditArchive.ShowDialog()
        BSearch()
    End Sub

    Private Sub VisitDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitDetailsToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        G_VCNo = DGV1.CurrentRow.Cells("cno").Value
        Frm_GuestVisitsNew.ShowDialog()
    End Sub

    Private Sub TbnUmber1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbnUmber1.KeyDown
        If e.KeyCode = Keys.Enter Then BSearch()
    End Sub

    Private Sub ComboBoxRGFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRGFields.SelectedIndexChanged
        ' Changing the field reruns the search with the current text.
        BSearch()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The Delete key follows the same path as the context-menu delete, including the
            ' password check.
            BDelete()
        End If
    End Sub

    Private Sub DeleteThisGuestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteThisGuestToolStripMenuItem.Click
        BDelete()
    End Sub

    Private Sub LikesDislikesAndMemoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LikesDislikesAndMemoToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        G_LCNo = DGV1.CurrentRow.Cells("cno").Value
        Frm_GuestLikes.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles ButtonDuplicate.Click
        Frm_GuestAdDuplicates.ShowDialog()
    End Sub
End Class
