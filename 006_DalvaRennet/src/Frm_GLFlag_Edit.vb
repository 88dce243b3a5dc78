' Maintains the category list, where each category belongs to a group, through a name box, a group
' combo and a grid of all categories. Clicking a grid row copies its name and hidden group code
' into the fields. Add inserts a new category from the fields, and Save writes the fields over the
' row that is current in the grid; both then reload the grid.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_GLFlag_Edit

    Private Sub Frm_GLFlag_Edit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GLFlag_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ComboBoxGroup
            .DataSource = Frm_Ledger.GetTable("select code,name from glgroup order by name")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        UpDtGrid()
        Me.ActiveControl = TBName
    End Sub

    Sub UpDtGrid()
        ' The left join keeps categories that have no group, showing them with an empty Group. grp
        ' holds the raw group code that CellClick puts into the combo.
        DGV1.DataSource = Frm_Ledger.GetTable("select glflag.code Code,glflag.name Category,glgroup.name [Group],glflag.[group] grp from glflag left join glgroup on glgroup.code=glflag.[group] order by glflag.name")
        DGV1.Columns("grp").Visible = False
        DGV1.Columns("Category").Width = 200
        DGV1.Columns("Group").Width = 180
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        TBName.Text = DGV1.CurrentRow.Cells("Category").Value.ToString.Trim
        ComboBoxGroup.SelectedValue = GiveNull(DGV1.CurrentRow.Cells("grp").Value, 0, 0)
    End Sub

    ''' <summary>
    ''' A new category (glflag) under the group chosen, numbered after the last one.
    ''' </summary>
    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        If TBName.Text.Trim = "" Or ComboBoxGroup.SelectedIndex < 0 Then MsgBox("Enter the name and select the group") : Exit Sub
        ' The existing-name check uses the name as typed, while the insert stores it upper-cased.
        If Not IsNothing(GetDRParams("select code from glflag where name=@name", New SqlParameter("@name", TBName.Text.Trim))) Then MsgBox("This category already exists") : Exit Sub
        ' The new code is one past the highest in the table, or 1 when the table is empty; with
        ' codes 1 to 5 the new category gets 6.
        ExecuteSQLWithParams("insert into glflag (code,name,[group]) select isnull(max(code),0)+1,@name,@grp from glflag", New SqlParameter("@name", TBName.Text.Trim.ToUpper), New SqlParameter("@grp", ComboBoxGroup.SelectedValue))
        TBName.Text = ""
        UpDtGrid()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' Save needs a grid row chosen, normally by a click that also filled the fields from that
        ' row.
        If IsNothing(DGV1.CurrentRow) Or TBName.Text.Trim = "" Or ComboBoxGroup.SelectedIndex < 0 Then Exit Sub
        ExecuteSQLWithParams("update glflag set name=@name,[group]=@grp where code=@code", New SqlParameter("@name", TBName.Text.Trim.ToUpper), New SqlParameter("@grp", ComboBoxGroup.SelectedValue), New SqlParameter("@code", DGV1.CurrentRow.Cells("Code").Value))
        UpDtGrid()
    End Sub

    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown, ComboBoxGroup.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves from the name box to the group combo, and from there to the Add button.
            If sender Is ComboBoxGroup Then ButtonAdd.Focus() Else ComboBoxGroup.Focus()
        End If
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
