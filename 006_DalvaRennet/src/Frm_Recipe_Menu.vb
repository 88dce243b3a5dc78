' Edits the recipe of an item: the store items and quantities it uses. Load fills the item combo
' and the grid's store-item drop-down column from two lookups, then sets Started. FillRecipe
' returns at once until Started is set, and it runs again on each item change. FillRecipe replaces
' the DT field with the selected item's recipe rows. Save rewrites the whole recipe from that
' table inside one transaction.
Imports System.Data.SqlClient
Public Class Frm_Recipe_Menu
    Dim DS As New DataSet
    Dim DT As DataTable
    Dim Started As Boolean

    Private Sub Frm_Recipe_Menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select icode,name from kitprime order by name", "i", 10000000, 0, "org")
        ExecuteSQLDs(DS, "select ctrlno,iname from storeitems order by iname", "s", 10000000, 0, "org")
        ComboBoxItem.DataSource = DS.Tables("i")
        ComboBoxItem.DisplayMember = "name"
        ComboBoxItem.ValueMember = "icode"
        Dim CC As New DataGridViewComboBoxColumn
        CC.Name = "ictrlno"
        CC.DataPropertyName = "ictrlno"
        CC.HeaderText = "Store Item"
        CC.DataSource = DS.Tables("s")
        CC.DisplayMember = "iname"
        CC.ValueMember = "ctrlno"
        CC.Width = 300
        ' Columns are added by hand with AutoGenerateColumns off, so binding DT shows only the
        ' store-item drop-down and the quantity. Each is tied to its recipe column through
        ' DataPropertyName.
        DGV1.AutoGenerateColumns = False
        DGV1.Columns.Add(CC)
        Dim QC As New DataGridViewTextBoxColumn
        QC.Name = "qty"
        QC.DataPropertyName = "qty"
        QC.HeaderText = "Quantity"
        DGV1.Columns.Add(QC)
        ' Binding ComboBoxItem above may raise SelectedIndexChanged. Started stays False until
        ' here, so such calls to FillRecipe return at once, and the recipe is loaded by the
        ' explicit call that follows.
        Started = True
        FillRecipe()
    End Sub

    Public Sub FillRecipe()
        ' Leaves the grid as it is while the form is still loading or when no item is selected.
        If Not Started Or IsNothing(ComboBoxItem.SelectedValue) Then Exit Sub
        DT = New DataTable
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select ictrlno,qty from recipe where icode=@icode", CN)
            DA.SelectCommand.Parameters.AddWithValue("@icode", ComboBoxItem.SelectedValue)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ComboBoxItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxItem.SelectedIndexChanged
        FillRecipe()
    End Sub

    Private Sub ComboBoxItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxItem.KeyDown
        If e.KeyCode = Keys.Enter Then DGV1.Focus()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' EndEdit commits the cell being typed in, so its value is in DT before the rows are read.
        DGV1.EndEdit()
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim TR As SqlTransaction = CN.BeginTransaction
            ' The item's old recipe is deleted and the kept rows inserted again on one
            ' transaction, so the stored recipe is swapped as a whole. An exception before Commit
            ' leaves the transaction uncommitted, and disposing the connection rolls it back.
            Dim CMD As New SqlCommand("delete from recipe where icode=@icode", CN, TR)
            CMD.Parameters.AddWithValue("@icode", ComboBoxItem.SelectedValue)
            CMD.ExecuteNonQuery()
            For Each R As DataRow In DT.Rows
                ' Rows removed in the grid stay in DT with state Deleted, and reading their fields
                ' would throw, so they are skipped first.
                If R.RowState = DataRowState.Deleted Then Continue For
                ' Rows with no store item, or whose quantity comes out as 0, are left out of the
                ' saved recipe.
                If IsDBNull(R("ictrlno")) Or Val(GiveNull(R("qty"), 0, 0)) = 0 Then Continue For
                CMD = New SqlCommand("insert into recipe (icode,ictrlno,qty) values (@icode,@ictrlno,@qty)", CN, TR)
                CMD.Parameters.AddWithValue("@icode", ComboBoxItem.SelectedValue)
                CMD.Parameters.AddWithValue("@ictrlno", R("ictrlno"))
                CMD.Parameters.AddWithValue("@qty", Val(R("qty")))
                CMD.ExecuteNonQuery()
            Next
            TR.Commit()
        End Using
        ' Reloading gives DT fresh Unchanged rows that match what was stored.
        FillRecipe()
        MsgBox("Saved")
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Recipe_Menu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
