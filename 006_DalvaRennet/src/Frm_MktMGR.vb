' Maintains a list of marketing managers (name, joining date, active or closed status) shown in a
' grid beside a small edit panel. Retrieve loads every row, sorted by name, into MyDGV1. BNew and
' BEdit unlock the editors and lock the grid. BSave and BUpdate write the entry with SQL and then
' return the form to browse mode through BCancel. The enabled state of the Save button is the only
' record of whether the panel is inserting or editing, and the KeyDown handlers use it to move the
' user through the fields with the keyboard.
Option Compare Text

Public Class Frm_MktMGR

    ''' <summary>
    ''' Browse mode: only New, Edit and Refresh stay enabled, and the editors are locked but keep
    ''' their last text.
    ''' </summary>
    Sub BCancel()
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True
        TBName.Enabled = False
        DTP1.Enabled = False
        CBStatus.Enabled = False
        MyDGV1.Enabled = True
        MyDGV1.Focus()
    End Sub


    ''' <summary>
    ''' Insert mode: clears the name, sets the date to now and selects status index 0, which BSave
    ''' stores as the active status.
    ''' </summary>
    Sub BNew()
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False

        TBName.Enabled = True
        TBName.Text = ""
        DTP1.Enabled = True
        DTP1.Value = Now
        CBStatus.Enabled = True
        CBStatus.SelectedIndex = 0
        MyDGV1.Enabled = False
        TBName.Focus()
    End Sub


    Sub BEdit()
        ' With no current row, for example an empty grid, nothing changes and the form stays in
        ' browse mode.
        If MyDGV1.CurrentRow Is Nothing Then Exit Sub
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False

        TBName.Enabled = True
        TBName.Text = CStr(MyDGV1.CurrentRow.Cells("mgrname").Value)
        DTP1.Enabled = True
        DTP1.Value = CDate(MyDGV1.CurrentRow.Cells("doj").Value)
        CBStatus.Enabled = True
        ' The cell holds the label 'Active' or 'Closed' that Retrieve's CASE produced, not the
        ' stored code.
        CBStatus.Text = CStr(MyDGV1.CurrentRow.Cells("status").Value)
        MyDGV1.Enabled = False
        TBName.Focus()
    End Sub

    Sub BSave()
        If TBName.Text = "" Then
            MsgBox("The name can not be blank")
            Exit Sub
        End If
        ' Index 0 is stored as an empty string and any other index as 'C', which Retrieve maps
        ' back to Active and Closed. Quotes in the name are doubled, so O'Neil is sent as O''Neil,
        ' and the date goes out as text such as 05 Mar 2024.
        ExecuteSQL("insert into mktmgr (name,doj,status) values ('" & Replace(TBName.Text, "'", "''") & "','" & Format(DTP1.Value, "dd MMM yyyy") & "','" & IIf(CBStatus.SelectedIndex = 0, "", "C") & "')", 0, 999999999, "org")
        ' Reloading first, then BCancel followed by BNew, leaves the form cleared and ready for
        ' the next entry.
        Retrieve()
        BCancel()
        BNew()
    End Sub

    Sub BUpdate()
        If TBName.Text = "" Then
            MsgBox("The name can not be blank")
            Exit Sub
        End If
        ' The row being edited is excluded by its ctrlno, so keeping its own name is not a
        ' duplicate. The query returns a single row whose cnt is 1 or 0.
        Dim dr As DataRow = GetDR("if exists (select * from mktmgr where name='" & Replace(TBName.Text, "'", "''") & "' and ctrlno <> " & MyDGV1.CurrentRow.Cells("ctrlno").Value & ") select cnt=1 else select cnt=0", 0, 1000000)
        If dr("cnt") = 1 Then
            MsgBox("Duplicate Marketing Manager Name")
            Exit Sub
        End If
        ' CurrentRow is still the row that BEdit loaded, because the grid stays disabled while
        ' editing.
        ExecuteSQL("update mktmgr set name='" & Replace(TBName.Text, "'", "''") & "',doj='" & Format(DTP1.Value, "dd MMM yyyy") & "',status='" & IIf(CBStatus.SelectedIndex = 0, "", "C") & "' where ctrlno=" & MyDGV1.CurrentRow.Cells("ctrlno").Value, 0, 999999999, "org")
        BCancel()
        Retrieve()

    End Sub


    Sub Retrieve()
        Dim ds As New DataSet
        ' The rows land in a table named "1", which the binding below reads.
        ExecuteSQLDs(ds, "select ctrlno,Name,DOJ,case when status='' then 'Active' else 'Closed' end as Status from mktmgr order by name", "1", 10000000, 0, "org")

        With MyDGV1
            ' Only the designer columns are shown, and each is tied to a query column through
            ' DataPropertyName.
            .AutoGenerateColumns = False
            .DataSource = ds.Tables("1")
            .Columns("ctrlno").DataPropertyName = "ctrlno"
            .Columns("MGRName").DataPropertyName = "name"
            .Columns("Status").DataPropertyName = "status"
            .Columns("doj").DataPropertyName = "doj"
            .Columns("doj").DefaultCellStyle.Format = "dd MMM yyyy"
        End With

    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_MktMGR_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so it is maximised again every time.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_MktMGR_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_MktMGR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Retrieve()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        Retrieve()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        BCancel()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        BEdit()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BNew()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        BSave()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub


    Private Sub MyDGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyDGV1.DoubleClick
        BEdit()
    End Sub

    Private Sub MyDGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyDGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            BEdit()
        End If
        ' In the grid, N starts a new entry, while Enter or a double-click opens the current row
        ' for editing.
        If e.KeyCode = Keys.N Then
            BNew()
        End If

    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then
            DTP1.Focus()
        End If
        ' Escape in the name field cancels the edit, while in the later fields it only moves focus
        ' back one field.
        If e.KeyCode = Keys.Escape Then
            BCancel()
        End If
    End Sub

    Private Sub DTP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP1.KeyDown
        If e.KeyCode = Keys.Enter Then
            CBStatus.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBName.Focus()
        End If
    End Sub

    Private Sub CBStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBStatus.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Save is enabled only after BNew, so this choice tells an insert from an update.
            If (ButtonSave.Enabled) Then
                BSave()
            Else
                BUpdate()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            DTP1.Focus()
        End If
    End Sub

End Class
