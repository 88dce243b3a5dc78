' Lists the rows of the systems table in DGV1 and lets user number 1 rename, delete, or mark one
' row as the online system. UpdateDGV reloads the grid on load, on refresh, and after every change
' made from a button cell. It numbers the rows, converts each stored cname to readable uppercase
' text, and restores the previous selection and scroll position. CellContentClick writes edits
' back through the matching PWO routines in reverse order, and the Change button also recomputes
' the shared OnlineSystem flags. Text comparison makes string equality in this file ignore case.
Option Compare Text

Imports System.Windows.Forms

Public Class Frm_Systems
    Sub UpdateDGV()
        ' currentrow becomes 1 only when a cell was selected before reloading; the jump to label1
        ' skips saving a position when there is none.
        Dim currentrow As Integer = 0
        Dim row, colindex, firstdispindex As Integer
        If IsNothing(DGV1.CurrentRow) Then GoTo label1
        currentrow = 1
        row = DGV1.CurrentRow.Index
        firstdispindex = DGV1.FirstDisplayedScrollingRowIndex
        colindex = DGV1.CurrentCell.ColumnIndex
label1:
        Dim DsDvSites As New DataSet
        ExecuteSQLDs(DsDvSites, "select 0 as SNo,rtrim(cname) cname,ltxndt,ctrlno,'Update' as button, 'Delete' as  delete1,'Change' as Change ,online into #temp from systems order by ctrlno select * from #temp order by sno", "1", 10000000, 0, "org")

        DGV1.AutoGenerateColumns = False
        DGV1.DataSource = DsDvSites.Tables("1")
        DGV1.Columns("SNo").DataPropertyName = "sno"
        DGV1.Columns("CName").DataPropertyName = "cname"
        DGV1.Columns("ltxndt").DataPropertyName = "ltxndt"
        DGV1.Columns("ctrlno").DataPropertyName = "ctrlno"
        DGV1.Columns("button").DataPropertyName = "button"
        DGV1.Columns("Delete").DataPropertyName = "Delete1"
        DGV1.Columns("Online").DataPropertyName = "Online"
        DGV1.Columns("Change").DataPropertyName = "Change"

        Dim i As Integer = 0
        For i = 0 To DGV1.Rows.Count - 1
            DGV1.Rows(i).Cells("SNO").Value = i + 1
            ' Each stored cname is passed through PWO.UNDUMP, then PWO.FINDPW, and shown in upper
            ' case. The save path in CellContentClick applies PWO.PWFORTR, then PWO.DUMP, with the
            ' same key string.
            DGV1.Rows(i).Cells("cname").Value = PWO.FINDPW("ENCRYPTION_KEY_PLACEHOLDER", PWO.UNDUMP(DGV1.Rows(i).Cells("cname").Value)).ToUpper

        Next
        StopSort(DGV1)
        Label1.Text = "Maximum Allowed Computers : " & G_Allowed

        If currentrow = 1 Then
            ' The old position is restored only where it still fits the reloaded rows. For
            ' example, if the first displayed row was 1, the current row was 3, and 3 rows remain,
            ' the scroll position is set but the current cell is not.
            If firstdispindex < DGV1.Rows.Count Then
                DGV1.FirstDisplayedScrollingRowIndex = firstdispindex
                If row < DGV1.Rows.Count Then DGV1.CurrentCell = DGV1(colindex, row)
            End If
        End If

        ' Only user number 1 may edit names or see the three action button columns.
        DGV1.Columns("CName").ReadOnly = Not (User.Number = 1)
        DGV1.Columns("button").Visible = User.Number = 1
        DGV1.Columns("Delete").Visible = User.Number = 1
        DGV1.Columns("Change").Visible = User.Number = 1


    End Sub


    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Systems_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_Systems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        UpdateDGV()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        If e.ColumnIndex = DGV1.Columns("button").Index Then
            ' The edited name is trimmed and lowercased before being encoded, so any case typed in
            ' the grid is not kept. Single quotes are doubled so the value fits inside the SQL
            ' string literal.
            ExecuteSQL("update systems set cname = '" & CStr(PWO.DUMP(PWO.PWFORTR(DGV1.Rows(e.RowIndex).Cells("cname").Value.ToString().Trim().ToLower(), "ENCRYPTION_KEY_PLACEHOLDER"))).Replace("'", "''") & "' where ctrlno=" & DGV1.Rows(e.RowIndex).Cells("ctrlno").Value, 0, 999999999, "org")
            UpdateDGV()
        End If
        If e.ColumnIndex = DGV1.Columns("Delete").Index Then
            ' Both No and Cancel leave without deleting.
            If MsgBox("Are you sure to Delete this Row", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                ExecuteSQL("delete from systems where ctrlno=" & DGV1.Rows(e.RowIndex).Cells("ctrlno").Value, 0, 999999999, "org")
                UpdateDGV()
            Else
                Exit Sub
            End If
        End If


        If e.ColumnIndex = DGV1.Columns("Change").Index Then
            ' Clearing online on every row before setting it on the chosen ctrlno leaves that row
            ' as the only one marked online.
            ExecuteSQL("update systems set online=0 update systems set online=1 where ctrlno=" & DGV1.Rows(e.RowIndex).Cells("ctrlno").Value, 0, 999999999, "org")

            Dim c As DataRow = GetDR("select * from systems where online=1", 0, 1000000)
            OnlineSystemNoSetting = False
            OnlineSystem = False
            ' When no row is online, OnlineSystemNoSetting is set. Otherwise OnlineSystem is true
            ' only when the online row's converted name equals this computer's name in upper case.
            If Not IsNothing(c) Then
                Dim sCName As String = PWO.FINDPW("ENCRYPTION_KEY_PLACEHOLDER", PWO.UNDUMP(c.Item("cname").ToString.Trim())).ToUpper
                If sCName = ThisComputerName.ToUpper.Trim Then
                    OnlineSystem = True
                Else
                    OnlineSystem = False
                End If
            Else
                OnlineSystemNoSetting = True
            End If

            UpdateDGV()

        End If
    End Sub

    Private Sub DGV1_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DGV1.CellPainting
        If DGV1.Columns("Online").Index = e.ColumnIndex AndAlso e.RowIndex >= 0 Then
            ' Rows whose Online value is 1 are drawn in red, and all others in black.
            If e.Value = 1 Then
                DGV1.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
            Else
                DGV1.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub DGV1_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
    End Sub
End Class
