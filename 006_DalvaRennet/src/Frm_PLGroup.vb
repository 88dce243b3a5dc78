''' <summary>
''' Shows the ledger entries of group 7 for a chosen company and fiscal year, and lets the user
''' reassign each entry's subgroup or add new subgroup names. Load fills the company list, selects
''' its first entry and calls MakeDGV, which binds the grid and stores the company in GridCompany.
''' CellEndEdit then writes subgroup changes for that stored company. ButtonADD inserts a subgroup
''' and calls MakeDGV again so the new name appears in the grid's drop-down.
''' </summary>
Public Class Frm_PLGroup
    Private GridCompany As Object
    ''' <summary>
    ''' Binds the subgroup drop-down to glsubgrp with ValueMember "code", so its cells hold codes,
    ''' whereas MakeDGV leaves them holding names.
    ''' </summary>
    Sub SetDGVCB()
        Dim DSGrd As New DataSet
        Dim c2 As New DataGridViewComboBoxColumn
        Call ExecuteSQLDs(DSGrd, "select * from glsubgrp order by name", "it", 10000000, 0, "org")
        c2 = DirectCast(DGV1.Columns("subgrp"), DataGridViewComboBoxColumn)
        c2.DataSource = DSGrd.Tables("it")
        c2.DisplayMember = "name"
        c2.ValueMember = "code"
    End Sub
    Sub MakeDGV()
        On Error GoTo ErrMakeDGV
        Dim DSGrd As New DataSet
        Dim c2 As New DataGridViewComboBoxColumn
        ' The inner joins drop any entry whose flag or subgroup code has no match in glflag or
        ' glsubgrp. The fiscal year comes from GetFY, using the selected company and the current
        ' time.
        Call ExecuteSQLDs(DSGrd, "select *,glflag.name flgname,glsubgrp.name sgname from glprimld join glflag on glprimld.flag=glflag.code join glsubgrp on glprimld.subgrp=glsubgrp.code where grp=7 and fy=" & GetFY(ComboBox1.SelectedValue, Now, "") & " order by cgp_desc", "1", 10000000, 0, "org")
        ' With column generation off, only the designer's columns show, each fed by the
        ' DataPropertyName set below.
        DGV1.AutoGenerateColumns = False
        DGV1.DataSource = DSGrd.Tables("1")
        ' Recorded here so later edits update the company whose rows are shown, even if the combo
        ' box has changed since.
        GridCompany = ComboBox1.SelectedValue
        DGV1.Columns("title").DataPropertyName = "cgp_desc"
        DGV1.Columns("Flag").DataPropertyName = "flgname"
        DGV1.Columns("subgrp").DataPropertyName = "sgname"
        Call ExecuteSQLDs(DSGrd, "select * from glsubgrp order by name", "it", 10000000, 0, "org")
        c2 = DirectCast(DGV1.Columns("subgrp"), DataGridViewComboBoxColumn)
        ' No ValueMember is set, so each cell's value stays the subgroup name bound from sgname,
        ' which is what CellEndEdit looks up.
        c2.DataSource = DSGrd.Tables("it")
        c2.DisplayMember = "name"
        DGV1.Columns("title").SortMode = DataGridViewColumnSortMode.Automatic
        DGV1.Columns("Flag").SortMode = DataGridViewColumnSortMode.Automatic
        DGV1.Columns("subgrp").SortMode = DataGridViewColumnSortMode.Automatic
        Exit Sub
ErrMakeDGV:
        MsgBox(Err.Description)
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_PBGroup_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub Frm_PBGroup_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        MakeDGV()
    End Sub

    Private Sub Frm_PBGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As New DataSet
        Call ExecuteSQLDs(ds, "select * from company order by name", "1", 10000000, 0, "org")
        With ComboBox1
            .DataSource = ds.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        ' MakeDGV reads ComboBox1.SelectedValue, so a company must be selected before it runs.
        SetIndex(ComboBox1, 0)
        Call MakeDGV()
    End Sub

    Private Sub DGV1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        ' Converts the edited name back to a code, taking one row if names repeat. The update
        ' matches every row with this title in the company, for any fiscal year.
        Call ExecuteSQL("update glprimld set subgrp=(select top 1 code from glsubgrp where name='" & DGV1.CurrentRow.Cells("subgrp").Value.ToString.Trim.Replace("'", "''") & "') where cgp_desc = '" & DGV1.CurrentRow.Cells("title").Value.ToString.Trim.Replace("'", "''") & "' and company=" & GridCompany, 0, 999999999, "org")
    End Sub


    Private Sub ButtonADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonADD.Click
        Try
            ' The database checks for the duplicate and raises an error, which the Catch shows as
            ' a message.
            Call ExecuteSQL("if not exists(select * from glsubgrp where name='" & TbNumber1.Text.Replace("'", "''") & "') insert into glsubgrp (name) values ('" & TbNumber1.Text.Replace("'", "''") & "') else raiserror ('Duplicate Name',16,-1) ", 0, 999999999, "org")
            Call MakeDGV()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
