' Maintains the otaaccounts table, where each row pairs a name with a GL account number and is
' keyed by a hidden ctrlno. The form moves between three button states: browse (BCancel), new
' entry (BNew) and editing the selected row (BEdit). Save, Update and Delete each run their SQL
' and then return to browse through BCancel, which reloads everything through BRefresh. The shared
' DS holds table "1" for the grid and table "2" for the account combo.
Option Compare Text
Public Class Frm_OTAAccounts
    ''' <summary>
    ''' Shared by both loads in BRefresh; each reload refills table "1" and table "2" by name.
    ''' </summary>
    Dim DS As New DataSet
    Dim SQL As String
    Dim DR As DataRow
    Dim mFY As Integer
    ''' <summary>
    ''' Runs on every activation, so the form is maximized again whenever it regains focus.
    ''' </summary>
    Private Sub Frm_OTAAccounts_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_OTAAccounts_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub Frm_OTAAccounts_Load(sender As Object, e As EventArgs) Handles Me.Load
        BCancel()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Browse mode: reloads the data first, then locks the entry fields and leaves only the grid
    ''' usable.
    ''' </summary>
    Sub BCancel()
        BRefresh()
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True
        ButtonDelete.Enabled = True
        TBName.Enabled = False
        combo1.Enabled = False
        DGV1.Enabled = True
        DGV1.Focus()

    End Sub
    Sub BNew()
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        ButtonDelete.Enabled = False

        TBName.Text = ""
        ' Needs at least one account in the combo; an empty list leaves no index 0 to select.
        combo1.SelectedIndex = 0
        TBName.Enabled = True
        combo1.Enabled = True
        DGV1.Enabled = False
        TBName.Focus()

    End Sub
    ''' <summary>
    ''' An empty name is ignored. A name already in the table is rejected with a message before any
    ''' insert runs.
    ''' </summary>
    Sub BSave()
        If TBName.Text = "" Then Exit Sub
        ' Apostrophes are doubled for SQL, so O'Neil is sent as 'O''Neil'.
        DR = GetDR("select * from otaaccounts where name='" & TBName.Text.Replace("'", "''") & "'", 0, 1000000)
        If Not IsNothing(DR) Then MsgBox("Duplicate Name") : Exit Sub
        SQL = "insert into otaaccounts(name,glactno) values (" _
            & "'" & TBName.Text.Replace("'", "''") & "'," _
            & combo1.SelectedValue & ")"
        ExecuteSQL(SQL, 0, 999999999, "org")
        ' Reloads the list so the new row appears, then reopens a blank entry for the next record.
        BCancel()
        BNew()

    End Sub
    Sub BEdit()
        ' Without a selected row, the form stays in browse mode.
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        ButtonDelete.Enabled = False

        TBName.Enabled = True
        combo1.Enabled = True
        TBName.Text = DGV1.CurrentRow.Cells("name").Value
        combo1.SelectedValue = DGV1.CurrentRow.Cells("glactno").Value
        TBName.Focus()
        DGV1.Enabled = False

    End Sub
    ''' <summary>
    ''' Checks only the rows loaded in the grid and skips the row being edited. Option Compare Text
    ''' makes the comparison ignore case, so "abc" clashes with "ABC".
    ''' </summary>
    Sub BUpdate()
        For I = 0 To DGV1.Rows.Count - 1
            If DGV1.CurrentRow.Index = I Then Continue For
            If DGV1.Rows(I).Cells("name").Value = TBName.Text Then
                MsgBox("Name Repeated")
                Exit Sub
            End If
        Next
        SQL = "update otaaccounts set name='" & TBName.Text.Replace("'", "''") & "',glactno=" & combo1.SelectedValue _
            & " where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value

        ExecuteSQL(SQL, 0, 999999999, "org")

        BCancel()

    End Sub
    
    Sub BRefresh()
        SETDGVPOS(DGV1, "DGV1")
        SQL = "select Name,Glactno,ctrlno from otaaccounts order by name"
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        With DGV1
            .DataSource = DS.Tables("1")
        End With
        DGV1.Columns("Name").Width = 300
        DGV1.Columns("Glactno").Width = 100
        ' ctrlno is hidden but stays in the grid, because Update and Delete read it as the row
        ' key.
        DGV1.Columns("ctrlno").Visible = False
        mFY = GetFY(1, Now, "")
        ' The account list shows only the glprimld rows for the fiscal year that GetFY returns for
        ' the current date.
        SQL = "select cgp_desc,cgp_actno from glprimld where fy=" & mFY & " order by cgp_desc"
        ExecuteSQLDs(DS, SQL, "2", 10000000, 0, "org")
        With combo1
            .DataSource = DS.Tables("2")
            .DisplayMember = "cgp_Desc"
            .ValueMember = "cgp_actno"
        End With
        SetIndex(combo1, 0)
        GetDGVPOS(DGV1, "DGV1")
    End Sub


    Private Sub ButtonNew_Click(sender As Object, e As EventArgs) Handles ButtonNew.Click
        BNew()
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        BSave()
    End Sub

    Private Sub ButtonEdit_Click(sender As Object, e As EventArgs) Handles ButtonEdit.Click
        BEdit()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        BCancel()
    End Sub

    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            BEdit()
            ' Marks Enter as handled, so the grid does not process the key after it opens the
            ' edit.
            e.Handled = True
        End If
    End Sub
    Private Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub

        ' Deletes by ctrlno, then BCancel reloads the grid and restores browse mode.
        SQL = "delete from otaaccounts where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value
        ExecuteSQL(SQL, 0, 999999999, "org")
        BCancel()

    End Sub

End Class
