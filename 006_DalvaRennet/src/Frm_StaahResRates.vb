' Maintains the rows of resrateidtable, each tying a name and rate id to a room type code taken
' from wings rows with a non-empty staahcode. Load fills the room type combo from wings into table
' "2" of the shared DataSet, then BRefresh1 loads the grid into table "1". The form switches
' between browse, new and edit modes by toggling which buttons and inputs are enabled. BSave1
' inserts a row, BEdit1 copies the current grid row into the inputs, and BUpdate1 writes it back
' keyed by ctrlno. Option Compare Text makes string comparisons here ignore case, including the
' name check in BUpdate1.
Option Compare Text

Public Class Frm_StaahResRates
    ''' <summary>
    ''' One DataSet holds both the combo source (table "2") and the grid source (table "1"); DRV
    ''' holds the combo row picked at save or update time.
    ''' </summary>
    Dim DS As New DataSet
    Dim SQL As String
    Dim DRV As DataRowView
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Frm_StaahResRates_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized


    End Sub

    Private Sub Frm_StaahResRates_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_StaahResRates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The combo's value is staahcode, the same code stored in resrateidtable.roomtype, so a
        ' grid row's roomtype can later select its combo entry.
        SQL = "select * from wings where staahcode <> '' order by description"
        ExecuteSQLDs(DS, SQL, "2", 10000000, 0, "org")

        With CBRoomType
            .DataSource = DS.Tables("2")
            .DisplayMember = "description"
            .ValueMember = "staahcode"
        End With

        ' BRefresh1 ends in BCancel1, so the form opens in browse mode with the inputs locked.
        BRefresh1()


    End Sub

    Public Sub BRefresh1()
        ' Description is looked up per row from wings by matching staahcode to roomtype; a
        ' roomtype with no matching wings row gets a null description.
        SQL = "select name,description=(select description from wings where staahcode=resrateidtable.roomtype),roomtype,rentid,resrateidtable.ctrlno from resrateidtable"

        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")

        DGV1.DataSource = DS.Tables("1")
        ' Ctrlno and roomtype are hidden but still read: BUpdate1 keys its update on ctrlno and
        ' BEdit1 uses roomtype to set the combo.
        DGV1.Columns("ctrlno").Visible = False

        DGV1.Columns("name").Width = 343
        DGV1.Columns("description").Width = 184
        DGV1.Columns("roomtype").Visible = False
        BCancel1()


    End Sub

    ''' <summary>
    ''' Browse mode: grid, New, Edit and Refresh active; inputs and Save/Update locked.
    ''' </summary>
    Public Sub BCancel1()
        BCancel.Enabled = False
        BNew.Enabled = True
        BSave.Enabled = False
        BEdit.Enabled = True
        BUpdate.Enabled = False
        BRefresh.Enabled = True
        DGV1.Enabled = True

        TBName.Enabled = False
        CBRoomType.Enabled = False
        TBRateID.Enabled = False
        DGV1.Focus()
    End Sub

    ''' <summary>
    ''' New mode: only here is BSave enabled, which TBRateID_KeyDown uses to route Enter to BSave1
    ''' instead of BUpdate1.
    ''' </summary>
    Public Sub BNew1()
        BCancel.Enabled = True
        BNew.Enabled = False
        BSave.Enabled = True
        BEdit.Enabled = False
        BUpdate.Enabled = False
        BRefresh.Enabled = False
        DGV1.Enabled = False

        TBName.Enabled = True
        CBRoomType.Enabled = True
        TBRateID.Enabled = True
        TBName.Focus()
    End Sub

    Public Sub BSave1()

        ' Only the rate id is checked for empty; a blank name is accepted.
        If TBRateID.Text = "" Then

            MsgBox("Empty Data Invalid")
            Exit Sub
        End If


        ' The combo is bound to a DataTable, so SelectedItem is a DataRowView, or Nothing when no
        ' entry is selected.
        DRV = CBRoomType.SelectedItem
        If IsNothing(DRV) Then
            MsgBox("Empty Data Invalid")
            Exit Sub
        End If


        ' Single quotes are doubled so each value stays inside its SQL string literal.
        SQL = "insert into ResRateidtable (name,roomtype,rentid) values ('" & Replace(TBName.Text, "'", "''") & "','" & Replace(DRV("staahcode").ToString(), "'", "''") & "','" & Replace(TBRateID.Text, "'", "''") & "')"
        ExecuteSQL(SQL, 0, 999999999, "org")

        BRefresh1()

        ' The inputs are not cleared, so the form returns to new mode still showing the values
        ' just saved.
        BCancel1()
        BNew1()
    End Sub

    Public Sub BEdit1()
        ' Without a current grid row there is nothing to edit, so the mode stays unchanged.
        If IsNothing(DGV1.CurrentRow) Then
            Exit Sub
        End If
        BCancel.Enabled = True
        BNew.Enabled = False
        BSave.Enabled = False
        BEdit.Enabled = False
        BUpdate.Enabled = True
        BRefresh.Enabled = False
        DGV1.Enabled = False

        TBName.Enabled = True
        CBRoomType.Enabled = True
        TBRateID.Enabled = True
        TBName.Text = DGV1.CurrentRow.Cells("name").Value
        CBRoomType.SelectedValue = DGV1.CurrentRow.Cells("roomtype").Value
        TBRateID.Text = DGV1.CurrentRow.Cells("rentid").Value

        TBName.Focus()
    End Sub

    Public Sub BUpdate1()

        ' Every other grid row's name is compared with the entered name; e.g. rows "Std" and
        ' "Dlx", editing "Std" to "dlx" matches row 1 and the update is refused.
        For i = 0 To DGV1.Rows.Count - 1
            If i = DGV1.CurrentRow.Index Then
            Else
                If DGV1.Rows(i).Cells("name").Value = TBName.Text Then
                    If DGV1.Rows(i).Index = DGV1.CurrentRow.Index Then
                    Else
                        MsgBox("Duplicate ID")
                        Exit Sub
                    End If
                End If
            End If
        Next

        DRV = CBRoomType.SelectedItem
        If IsNothing(DRV) Then
            MsgBox("Empty Data Invalid")
            Exit Sub
        End If

        ' Ctrlno is appended unquoted, as a numeric key read from the hidden grid column.
        SQL = "Update resrateidtable set name='" & Replace(TBName.Text, "'", "''") & "',roomtype='" & Replace(DRV("staahcode").ToString(), "'", "''") & "',rentid='" & Replace(TBRateID.Text, "'", "''") & "' where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value

        ExecuteSQL(SQL, 0, 999999999, "org")

        BCancel1()


        BRefresh1()
    End Sub

    Private Sub BNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNew.Click
        BNew1()
    End Sub

    Private Sub BSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSave.Click
        BSave1()

    End Sub

    Private Sub BEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEdit.Click
        BEdit1()
    End Sub

    Private Sub BUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUpdate.Click
        BUpdate1()
    End Sub

    Private Sub BCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancel.Click
        BCancel1()
    End Sub

    Private Sub BRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRefresh.Click
        BRefresh1()
    End Sub

    Private Sub CBRoomType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBRoomType.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBRateID.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBName.Focus()
        End If
    End Sub

    Private Sub CBRoomType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBRoomType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' TBRateID is enabled only in new or edit mode, so Enter here saves in new mode and updates in
    ''' edit mode.
    ''' </summary>
    Private Sub TBRateID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRateID.KeyDown
        If e.KeyCode = Keys.Enter Then
            If BSave.Enabled = True Then
                BSave1()
            Else
                BUpdate1()
            End If

        End If
        If e.KeyCode = Keys.Escape Then
            TBName.Focus()
        End If
    End Sub

    Private Sub TBRateID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBRateID.TextChanged

    End Sub

    ''' <summary>
    ''' Enter moves on from name to room type to rate id; Escape on name cancels, while Escape on
    ''' the later fields returns to name.
    ''' </summary>
    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then
            CBRoomType.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            BCancel1()
        End If
    End Sub

    Private Sub TBName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBName.TextChanged

    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid's own Enter action before the current row is
            ' opened for editing.
            e.Handled = True
            BEdit1()
        End If
    End Sub
End Class
