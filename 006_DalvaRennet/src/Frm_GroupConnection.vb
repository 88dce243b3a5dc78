' Maintains the groupconnection table's rows, each holding a server, database, user and password,
' through a grid and four text boxes. Loading the form calls BRefresh, which fills the grid and
' ends in browse mode through BCancel. New and Edit switch to entry mode, and Save and Update
' validate the input, write one SQL statement, then refresh. The DS and SQL fields are shared by
' every routine, and BUpdate depends on the grid's current row, which Edit holds fixed by
' disabling the grid.
Option Compare Text

Public Class Frm_GroupConnection
    ''' <summary>
    ''' Shared DataSet whose table "1" is bound to the grid on every refresh.
    ''' </summary>
    Dim DS As New DataSet
    Dim SQL As String
    Sub BRefresh()
        SQL = "select * from groupconnection order by groupservername"
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")

        DGV1.DataSource = (DS.Tables("1"))
        ' ctrlno is hidden but still read from its cell by BUpdate to target the row.
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("grouppassword").Visible = False

        DGV1.Columns("groupservername").Width = 200
        DGV1.Columns("groupdatabasename").Width = 200
        DGV1.Columns("groupusername").Width = 170

        ' Every refresh ends in browse mode, so callers that want another mode must switch after
        ' it.
        BCancel()
    End Sub
    ''' <summary>
    ''' Browse mode enables the grid, New, Edit and Refresh, and locks the text boxes without
    ''' clearing them.
    ''' </summary>
    Sub BCancel()
        DGV1.Enabled = True
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True

        TBSERVER.Enabled = False
        TBDATABASE.Enabled = False
        TBUSER.Enabled = False
        TBPW.Enabled = False

        DGV1.Focus()
    End Sub
    Sub BNew()
        ' The grid is disabled so the selection cannot move while a row is being entered.
        DGV1.Enabled = False
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False

        TBSERVER.Enabled = True
        TBDATABASE.Enabled = True
        TBUSER.Enabled = True
        TBPW.Enabled = True
        TBSERVER.Text = ""
        TBDATABASE.Text = ""
        TBUSER.Text = ""
        TBPW.Text = ""
        TBSERVER.Focus()
    End Sub
    Sub BSave()
        Try
            ' All four fields are required, and if any is empty nothing is written.
            If TBSERVER.Text = "" Or TBDATABASE.Text = "" Or TBUSER.Text = "" Or TBPW.Text = "" Then
                MsgBox("Invalid Input") : Exit Sub
            End If

            ' Doubling single quotes keeps a value such as a'b inside its SQL literal as a''b.
            SQL = "insert into groupconnection (groupservername,groupdatabasename,groupusername,grouppassword) values " +
                "('" & Replace(TBSERVER.Text, "'", "''") & "','" & Replace(TBDATABASE.Text, "'", "''") & "','" & Replace(TBUSER.Text, "'", "''") & "','" & Replace(TBPW.Text, "'", "''") & "')"
            ExecuteSQL(SQL, 0, 999999999, "org")
            BRefresh()
            ' After the insert, BNew clears the boxes and returns to entry mode for the next row.
            BNew()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub BEdit()
        ' Edit does nothing when no row is selected.
        If IsNothing(DGV1.CurrentRow) = True Then Exit Sub

        ' Disabling the grid keeps CurrentRow on the edited row, which BUpdate uses in its WHERE
        ' clause.
        DGV1.Enabled = False
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False

        TBSERVER.Enabled = True
        TBDATABASE.Enabled = True
        TBUSER.Enabled = True
        TBPW.Enabled = True
        TBSERVER.Text = DGV1.CurrentRow.Cells("groupservername").Value
        TBDATABASE.Text = DGV1.CurrentRow.Cells("groupdatabasename").Value
        TBUSER.Text = DGV1.CurrentRow.Cells("groupusername").Value
        TBPW.Text = DGV1.CurrentRow.Cells("grouppassword").Value
        TBSERVER.Focus()
    End Sub
    Sub BUpdate()
        Try
            If TBSERVER.Text = "" Or TBDATABASE.Text = "" Or TBUSER.Text = "" Or TBPW.Text = "" Then
                MsgBox("Invalid Input") : Exit Sub
            End If

            ' The row is chosen by the hidden ctrlno cell of the current row, appended unquoted.
            SQL = "update groupconnection set groupservername='" & Replace(TBSERVER.Text, "'", "''") & "',groupdatabasename='" & Replace(TBDATABASE.Text, "'", "''") & "'," &
                "groupusername='" & Replace(TBUSER.Text, "'", "''") & "',grouppassword='" & Replace(TBPW.Text, "'", "''") & "' where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value
            ExecuteSQL(SQL, 0, 999999999, "org")
            BRefresh()
            ' BRefresh already ends in browse mode, so this call repeats that state.
            BCancel()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

    Private Sub Frm_GroupConnection_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The window is maximized again each time the form is activated.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GroupConnection_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_GroupConnection_Load(sender As Object, e As EventArgs) Handles Me.Load
        BRefresh()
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
End Class
