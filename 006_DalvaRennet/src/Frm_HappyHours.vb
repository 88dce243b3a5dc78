' Maintains happy-hour discount periods per outlet: the outlet combo box picks which happyhours
' rows the grid shows, and the grid's current row feeds the date, time and rate editors. The form
' switches between a browse state, restored by CancelEdit, and two edit states: ButtonNew leads to
' an insert through Save, and EditDGV1 leads to a change through Update, each enabling a different
' set of buttons. Save, Update and Delete each run one SQL statement and then call UpdateDGV to
' reload the grid. The Started flag keeps UpdateDGV idle until the load handler has bound the
' outlet list.
Imports DalvaRen.net.ModuleJALLELIN


Public Class Frm_HappyHours
    Dim SQl As String
    Dim DS As New DataSet
    Dim DRV As DataRowView
    ''' <summary>
    ''' Stays False until Load has bound the outlets, so selection events raised while the combo box
    ''' is being bound do not query with an unset outlet value.
    ''' </summary>
    Dim Started As Boolean

    Sub UpdateDGV()
        If Not Started Then Exit Sub
        ' The hidden ctrlno column at index 5 identifies the row for Update and Delete, and the
        ' column widths below rely on this select order.
        ExecuteSQLDs(DS, "select sdt as 'From Date',edt 'Ending Date', stime as 'From Time', etime as 'End Time',drate 'Discount Rate',ctrlno from happyhours where outlet=" & ComboBoxOutlets.SelectedValue.ToString & " order by sdt desc", "happy", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("happy")
        DGV1.Columns(0).Width = 80
        DGV1.Columns(1).Width = 80
        DGV1.Columns(2).Width = 60
        DGV1.Columns(3).Width = 60
        DGV1.Columns(4).Width = 80
        DGV1.Columns(5).Visible = False
    End Sub
    Private Sub Frm_HappyHours_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_HappyHours_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The outlet table shares DS with the grid's happy table, and its code column becomes the
        ' combo value used in every happyhours query and insert.
        ExecuteSQLDs(DS, "select * from outlet order by name", "outlet", 10000000, 0, "org")
        ComboBoxOutlets.DataSource = DS.Tables("outlet")
        ComboBoxOutlets.DisplayMember = "name"
        ComboBoxOutlets.ValueMember = "code"
        SetIndex(Me.ComboBoxOutlets, 0)
        Me.Started = True
        UpdateDGV()

    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()

    End Sub

    Private Sub ComboBoxOutlets_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxOutlets.SelectedIndexChanged
        UpdateDGV()
    End Sub

    ''' <summary>
    ''' Returns to the browse state: the grid and outlet list are usable again, the editors are
    ''' locked, and only New, Edit and Delete can be clicked.
    ''' </summary>
    Sub CancelEdit()
        ButtonDelete.Enabled = True
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        DTPS.Enabled = False
        DTPE.Enabled = False
        Time1.Enabled = False
        Time2.Enabled = False
        TBDRate.Enabled = False
        DGV1.Enabled = True
        ComboBoxOutlets.Enabled = True
        DGV1.Focus()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        CancelEdit()
    End Sub

    Private Sub ButtonNew_Click(sender As Object, e As EventArgs) Handles ButtonNew.Click
        ButtonDelete.Enabled = False
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        DGV1.Enabled = False
        DTPS.Enabled = True
        DTPE.Enabled = True
        Time1.Enabled = True
        Time2.Enabled = True
        TBDRate.Enabled = True
        DTPS.Focus()
    End Sub

    Private Sub ButtonEdit_Click(sender As Object, e As EventArgs) Handles ButtonEdit.Click
        EditDGV1()
    End Sub

    ''' <summary>
    ''' Copies the current row into the editors and switches to update mode, locking the outlet list
    ''' so the row that Update targets stays in place.
    ''' </summary>
    Sub EditDGV1()
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        DTPS.Value = DGV1.CurrentRow.Cells(0).Value
        DTPE.Value = DGV1.CurrentRow.Cells(1).Value
        ' Time cells are read as hh:mm text, with characters 0-1 giving the hour and 3-4 the
        ' minute, so 18:30 becomes 18 and 30. The fixed calendar date does not matter because only
        ' the time part is written back.
        Time1.Value = New Date(2011, 1, 1, Val(DGV1.CurrentRow.Cells(2).Value.ToString.Substring(0, 2)), Val(DGV1.CurrentRow.Cells(2).Value.ToString.Substring(3, 2)), 0)
        Time2.Value = New Date(2011, 1, 1, Val(DGV1.CurrentRow.Cells(3).Value.ToString.Substring(0, 2)), Val(DGV1.CurrentRow.Cells(3).Value.ToString.Substring(3, 2)), 0)
        TBDRate.Text = DGV1.CurrentRow.Cells(4).Value
        DTPS.Enabled = True
        DTPE.Enabled = True
        Time1.Enabled = True
        Time2.Enabled = True
        TBDRate.Enabled = True
        ButtonDelete.Enabled = False
        ButtonCancel.Enabled = True
        ButtonEdit.Enabled = False
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonUpdate.Enabled = True
        DGV1.Enabled = False
        ComboBoxOutlets.Enabled = False
        DTPS.Focus()
    End Sub


    Private Sub DGV1_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.DoubleClick
        EditDGV1()
    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then EditDGV1()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Try
            ' Dates and times use the same text formats that EditDGV1 parses back. Val takes the
            ' leading number of the rate text, so 12.5% gives 12.5 and non-numeric text gives 0.
            ExecuteSQL("update happyhours set sdt='" & Format(DTPS.Value, "dd MMM yyyy") & "',edt='" & Format(DTPE.Value, "dd MMM yyyy") & "',drate=" & Val(TBDRate.Text) & ",stime='" & Format(Time1.Value, "HH:mm") & "',etime='" & Format(Time2.Value, "HH:mm") & "' where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value.ToString, 0, 999999999, "org")
            UpdateDGV()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Try
            ' The new row belongs to the selected outlet, and ctrlno is not in the column list, so
            ' this statement does not set it.
            SQl = "insert into happyhours (outlet,sdt,edt,stime,etime,drate) values (" & ComboBoxOutlets.SelectedValue & ",'" & Format(DTPS.Value, "dd MMM yyyy") & "','" & Format(DTPE.Value, "dd MMM yyyy") & "','" & Format(Time1.Value, "HH:mm") & "','" & Format(Time2.Value, "HH:mm") & "'," & Val(TBDRate.Text) & ")"
            ExecuteSQL(SQl, 0, 999999999, "org")
            UpdateDGV()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click
        Try
            ' Targets the grid's current row by its hidden ctrlno. If the statement throws, the
            ' message is shown and the grid is not reloaded.
            ExecuteSQL("delete from happyhours where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value.ToString, 0, 999999999, "org")
            UpdateDGV()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves through the editors in the order start date, end date, start time, end time,
    ''' rate. Escape steps back one field, and it cancels editing only from the start date.
    ''' </summary>
    Private Sub DTPS_KeyDown(sender As Object, e As KeyEventArgs) Handles DTPS.KeyDown
        If e.KeyCode = Keys.Enter Then DTPE.Focus()
        If e.KeyCode = Keys.Escape Then CancelEdit()
    End Sub

    Private Sub DTPS_ValueChanged(sender As Object, e As EventArgs) Handles DTPS.ValueChanged

    End Sub

    Private Sub DTPE_KeyDown(sender As Object, e As KeyEventArgs) Handles DTPE.KeyDown
        If e.KeyCode = Keys.Enter Then Time1.Focus()
        If e.KeyCode = Keys.Escape Then DTPS.Focus()
    End Sub

    Private Sub Time1_KeyDown(sender As Object, e As KeyEventArgs) Handles Time1.KeyDown
        If e.KeyCode = Keys.Enter Then Time2.Focus()
        If e.KeyCode = Keys.Escape Then DTPE.Focus()
    End Sub

    Private Sub Time2_KeyDown(sender As Object, e As KeyEventArgs) Handles Time2.KeyDown
        If e.KeyCode = Keys.Enter Then TBDRate.Focus()
        If e.KeyCode = Keys.Escape Then Time1.Focus()
    End Sub

    Private Sub TBDRate_KeyDown(sender As Object, e As KeyEventArgs) Handles TBDRate.KeyDown
        ' Update is enabled only while editing an existing row, so Enter sends focus to Update in
        ' that mode and to Save when a new row is being entered.
        If e.KeyCode = Keys.Enter Then
            If ButtonUpdate.Enabled Then
                ButtonUpdate.Focus()
            Else
                ButtonSave.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then Time2.Focus()
    End Sub
End Class
