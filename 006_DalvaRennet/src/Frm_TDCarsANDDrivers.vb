' Maintains one of two name-and-number lists through a grid and two text boxes, with G_TDCars
' picking the table: 1 picks tdcars, anything else tddrivers. The form switches between a browse
' state and an entry state by enabling and disabling the buttons, the boxes and the grid. BRefresh
' reloads the grid after each save, update or cancel. BSave and BUpdate reject blank entries and
' duplicates of rows already in the grid before they write. Option Compare Text makes those =
' comparisons case-insensitive, so "Abc" and "ABC" count as duplicates.
Option Compare Text
Public Class Frm_TDCarsANDDrivers
    Dim DS As New DataSet
    Dim SQL As String
    Public Sub BRefresh()
        SETDGVPOS(DGV1, Me.Name)
        ' G_TDCars is read again on every call, so the table shown follows its current value.
        If G_TDCars = 1 Then
            SQL = "select * from tdcars order by name"
        Else
            SQL = "select * from tddrivers order by name"
        End If

        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("1")
        ' The ctrlno column is hidden but stays in the table, because BUpdate reads it from the
        ' current row to build its where clause.
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("name").Width = 261
        DGV1.Columns("number").Width = 273
        GetDGVPOS(DGV1, Me.Name)
        StopSort(DGV1)
        DGV1.Focus()
    End Sub
    ''' <summary>
    ''' Returns to the browse state: New, Edit and Refresh stay enabled, the boxes are locked, and
    ''' the grid is reloaded from the database.
    ''' </summary>
    Public Sub BCancel()
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True

        TBName.Enabled = False
        TBNumber.Enabled = False

        BRefresh()
        DGV1.Enabled = True
        DGV1.Focus()
    End Sub
    ''' <summary>
    ''' Enters the new-record state, where only Save and Cancel can be used and the grid is
    ''' disabled. TBNumber_KeyDown checks whether Save is enabled to tell this state from edit.
    ''' </summary>
    Public Sub BNew()
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False

        TBName.Enabled = True
        TBNumber.Enabled = True
        DGV1.Enabled = False
        TBName.Text = ""
        TBNumber.Text = ""
        TBName.Focus()

    End Sub
    ''' <summary>
    ''' With no selected row there is nothing to edit. Disabling the grid keeps CurrentRow fixed on
    ''' the edited record, which BUpdate relies on both for skipping that row and for its ctrlno.
    ''' </summary>
    Public Sub BEdit()
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False

        TBName.Enabled = True
        TBNumber.Enabled = True
        DGV1.Enabled = False
        TBName.Text = DGV1.CurrentRow.Cells("name").Value
        TBNumber.Text = DGV1.CurrentRow.Cells("number").Value
        TBName.Focus()
    End Sub
    Public Sub BSave()
        If TBName.Text = "" Then
            MsgBox("Name can not be blank")
            Exit Sub
        End If
        If TBNumber.Text = "" Then
            MsgBox("NUmber can not be blank")
            Exit Sub
        End If
        Dim I As Integer
        ' Only rows loaded in the grid are checked. For example, typing "abc" when a row holds
        ' "ABC" stops here with Duplicate Name.
        For I = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(I).Cells("name").Value = TBName.Text Then
                MsgBox("Duplicate Name")
                Exit Sub
            End If
            If DGV1.Rows(I).Cells("number").Value = TBNumber.Text Then
                MsgBox("Duplicate Number")
                Exit Sub
            End If
        Next
        ' Single quotes are doubled, so a name like O'Neil becomes 'O''Neil' inside the SQL
        ' literal. No ctrlno value is supplied.
        ExecuteSQL("insert into " & IIf(G_TDCars = 1, "tDcars", "tddrivers") & " (name,number) " & _
                   "values ('" & Replace(TBName.Text, "'", "''") & "','" & Replace(TBNumber.Text, "'", "''") & "')", 0, 999999999, "org")

        ' BCancel reloads the grid so it includes the new row, and BNew then opens an empty entry,
        ' so records can be added one after another.
        BCancel()
        BNew()
    End Sub
    Public Sub BUpdate()
        If TBName.Text = "" Then
            MsgBox("Name can not be blank")
            Exit Sub
        End If
        If TBNumber.Text = "" Then
            MsgBox("NUmber can not be blank")
            Exit Sub
        End If
        Dim I As Integer
        For I = 0 To DGV1.Rows.Count - 1
            ' The row being edited is skipped, so keeping its own name or number is not reported
            ' as a duplicate.
            If I <> DGV1.CurrentRow.Index Then
                If DGV1.Rows(I).Cells("name").Value = TBName.Text Then
                    MsgBox("Duplicate Name")
                    Exit Sub
                End If
                If DGV1.Rows(I).Cells("number").Value = TBNumber.Text Then
                    MsgBox("Duplicate Number")
                    Exit Sub
                End If
            End If
        Next
        ExecuteSQL("update " & IIf(G_TDCars = 1, "tDcars", "tddrivers") & " set " & _
                   "name='" & Replace(TBName.Text, "'", "''") & "',number='" & Replace(TBNumber.Text, "'", "''") & "' where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value, 0, 999999999, "org")
        BCancel()

    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_TDCars_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub Frm_TDCarsANDDrivers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If G_TDCars = 1 Then
            Me.Text = "Travel Desk Company's CAR Details"
        Else
            Me.Text = "Travel Desk Company's Drivers Details"
        End If
        BRefresh()

    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BNew()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        BSave()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        BEdit()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        BCancel()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        ' Enter moves on to the number box, and Escape abandons the entry.
        If e.KeyCode = Keys.Enter Then TBNumber.Focus()
        If e.KeyCode = Keys.Escape Then BCancel()

    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        BEdit()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            BEdit()
            ' Suppressing the key press stops the grid from also treating Enter as a move to the
            ' next row.
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub TBNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBNumber.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Save is enabled only in the new-record state, so this runs an insert or an update to
            ' match the current mode.
            If ButtonSave.Enabled Then
                BSave()
            Else
                BUpdate()
            End If
        End If
        ' Escape in this box only returns focus to the name box; pressing Escape there cancels the
        ' entry.
        If e.KeyCode = Keys.Escape Then TBName.Focus()

    End Sub
End Class
