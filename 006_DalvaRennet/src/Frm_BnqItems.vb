''' <summary>
''' Keeps banqfood items in step with a grid and an editor of name, food type and veg check box.
''' Load fills the food type choices, sets Started and loads the grid, and a double-click copies a
''' row into the editor and sets m_Key. Save inserts when m_Key is 0 and otherwise updates that row,
''' then UpdateDGV reloads the grid and BClear resets the editor. Delete runs only after checking
''' that no banquet2 row uses the item.
''' </summary>
Public Class Frm_BnqItems
    Dim DS As New DataSet
    Dim Started As Boolean
    ''' <summary>
    ''' Control number of the item being edited; 0 means a new item.
    ''' </summary>
    Dim m_Key As Integer
    Sub UpdateDGV()
        If Not Started Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            ' Column order matters: the double-click reads name, food type and veg as cells 1, 2
            ' and 3.
            Dim DA As New SqlClient.SqlDataAdapter("select ctrlno,name [Item Name], foodtype [Food Type], veg [Non-Veg] from banqfood order by name", CN)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns(1).Width = 300
        BClear()
    End Sub

    Sub BClear()
        m_Key = 0
        TBName.Text = ""
        ' Returns to the first food type when the list has entries, and leaves the box alone while
        ' it is empty.
        If ComboBoxFoodtype.Items.Count > 0 Then ComboBoxFoodtype.SelectedIndex = 0
        CheckBoxVeg.Checked = False
        TBName.Focus()
    End Sub

    Private Sub Frm_BnqItems_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_BnqItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filled before Started is set, so the first UpdateDGV and BClear find an entry at index
        ' 0.
        ComboBoxFoodtype.Items.AddRange(New Object() {"Starter", "Appetizers", "Main Course", "Desserts"})
        Started = True
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim R As DataGridViewRow = DGV1.Rows(e.RowIndex)
        m_Key = R.Cells("ctrlno").Value
        TBName.Text = GiveNull(R.Cells(1).Value, "")
        ComboBoxFoodtype.Text = GiveNull(R.Cells(2).Value, "")
        ' A null veg counts as 0 and leaves the box unchecked, while a stored 1 checks it.
        CheckBoxVeg.Checked = GiveNull(R.Cells(3).Value, 0) = 1
        TBName.Focus()
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxFoodtype.Focus()
    End Sub

    Private Sub ComboBoxFoodtype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxFoodtype.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBoxVeg.Focus()
    End Sub

    Private Sub CheckBoxVeg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxVeg.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BClear()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Trim(TBName.Text) = "" Then MsgBox("Item Name cannot be blank") : TBName.Focus() : Exit Sub
        Try
            If m_Key = 0 Then
                ' The check box is written as 1 or 0, the same values the double-click reads back.
                ExecuteSQLWithParams("insert into banqfood (name,foodtype,veg) values (@name,@foodtype,@veg)", New SqlClient.SqlParameter("@name", TBName.Text), New SqlClient.SqlParameter("@foodtype", ComboBoxFoodtype.Text), New SqlClient.SqlParameter("@veg", IIf(CheckBoxVeg.Checked, 1, 0)))
            Else
                ExecuteSQLWithParams("update banqfood set name=@name,foodtype=@foodtype,veg=@veg where ctrlno=@key", New SqlClient.SqlParameter("@key", m_Key), New SqlClient.SqlParameter("@name", TBName.Text), New SqlClient.SqlParameter("@foodtype", ComboBoxFoodtype.Text), New SqlClient.SqlParameter("@veg", IIf(CheckBoxVeg.Checked, 1, 0)))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Runs only after a successful save, and the reload resets the editor.
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If m_Key = 0 Then Exit Sub
        ' Refuses the delete while any banquet2 row has this item as its foodcode.
        If Not IsNothing(GetDRParams("select top 1 ctrlno from banquet2 where foodcode=@key", New SqlClient.SqlParameter("@key", m_Key))) Then MsgBox("This entry is in use and cannot be deleted") : Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQLWithParams("delete from banqfood where ctrlno=@key", New SqlClient.SqlParameter("@key", m_Key))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
