' Keeps a list of master items (table ffmaster) and their individual unit rows (table ffitems).
' The grid DGV1 lists masters by name. BNew, BSave and BCancel switch the form between entry mode
' and browse mode by toggling buttons and the two group boxes. BAdd appends units to the selected
' master. Double-clicking a row passes its ctrlno through G_FFCtrlno before Frm_FFItems opens
' modally. The SQL field is a shared scratch string that BAdd and BSave rebuild for each
' statement.
Option Compare Text
Public Class Frm_FFMaster
    Dim SQL As String
    ''' <summary>
    ''' After confirmation, inserts one ffitems row per unit in TBQty2 for the selected master's
    ''' ctrlno. Every row gets the same date, rate and values, a blank status, the current user and
    ''' zero depreciation, so a quantity of 3 gives three identical rows. Val turns non-numeric text
    ''' into 0, so nothing is inserted then.
    ''' </summary>
    Public Sub BAdd()
        If MsgBox("Are you sure to add the quantity entered", MsgBoxStyle.YesNo, "Attention") = MsgBoxResult.Yes Then
            If Val(TBQty2.Text) > 0 Then
                For I As Integer = 1 To Val(TBQty2.Text)
                    SQL = "insert into ffitems (ctrlno,pdate,status,pvalue,dp,cvalue,usernm,depreciation) values (" & DGV1.CurrentRow.Cells("ctrlno").Value & ",'" & Format(DP2.Value, "dd MMM yyyy") & "',' ',"
                    ' Single quotes in the user name are doubled so the text stays a valid SQL
                    ' string literal.
                    SQL = SQL & Val(TBPvalue2.Text) & "," & Val(TBRate2.Text) & "," & Val(TBCValue2.Text) & ",'" & Replace(User.Name, "'", "''") & "',0)"
                    ExecuteSQL(SQL, 0, 999999999, "org")
                Next
            End If
        End If
    End Sub
    Public Sub BRefresh()
        ' pos flags whether a row was selected before the reload. vrow and ctr save the current
        ' row index and the first visible row so both can be restored afterwards.
        Dim ds As New DataSet, pos, ctr, vrow As Integer
        pos = 0 : vrow = Nothing : ctr = Nothing
        If Not IsNothing(DGV1.CurrentRow) Then pos = 1 : vrow = DGV1.CurrentRow.Index : ctr = DGV1.FirstDisplayedScrollingRowIndex
        SQL = "select ctrlno,name as [Item Name] from ffmaster order by name"
        ExecuteSQLDs(ds, SQL, "1", 10000000, 0, "org")
        DGV1.DataSource = ds.Tables("1")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("Item Name").Width = 300
        If pos = 1 Then
            ' Restores only indexes that still exist, because the reloaded list may be shorter.
            ' Column 1 is used because column 0 (ctrlno) is hidden and cannot become the current
            ' cell.
            If ctr < DGV1.Rows.Count Then
                DGV1.FirstDisplayedScrollingRowIndex = ctr
                If vrow < DGV1.Rows.Count Then DGV1.CurrentCell = DGV1.Item(1, vrow)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the form to browse mode: the name box and the entry group are disabled or hidden,
    ''' and New, Edit and Refresh become available.
    ''' </summary>
    Public Sub BCancel()
        TBName.Enabled = False
        GroupBox2.Visible = False
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True
        DGV1.Focus()
    End Sub
    Public Sub BDelete()
        Dim dr As DataRow
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The T-SQL returns cnt = 1 when any ffitems row still references this master, and that
        ' blocks deletion.
        dr = GetDR("if exists(select * from ffitems where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value & ") select cnt=1 else select cnt=0", 0, 1000000)
        If dr("cnt") = 1 Then
            MsgBox("There are some items exitsing for this Master Item." & Chr(13) & "Deletion not allowed")
        Else
            If MsgBox("Are you sure to delete " & DGV1.CurrentRow.Cells("item name").Value & "?", MsgBoxStyle.YesNo, "Caution") = MsgBoxResult.Yes Then

            End If
        End If

    End Sub
    ''' <summary>
    ''' Enters entry mode. It clears and zeroes the new-item fields, hides the add-to-existing panel
    ''' (GroupBox1) and leaves only Save and Cancel usable.
    ''' </summary>
    Public Sub BNew()
        GroupBox2.Visible = True
        GroupBox1.Visible = False
        TBName.Enabled = True
        TBName.Text = ""
        TBQty1.Text = 0
        DP1.Value = Today
        TBRate1.Text = 0
        TBPValue1.Text = 0
        TBCValue1.Text = 0
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        ButtonDelete.Enabled = False
        TBName.Focus()
    End Sub
    Public Sub BSave()
        Try
            Dim dr As DataRow
            ' One batch inserts the master and returns its new identity as cnt. With nocount on,
            ' that select is the result GetDR reads. The unit rows below use it as their ctrlno.
            dr = GetDR("set nocount on insert into ffmaster (name) values ('" & Replace(TBName.Text, "'", "''") & "') select cnt=scope_identity()", 0, 1000000)
            If Not IsNothing(dr) Then
                If Val(TBQty1.Text) > 0 Then
                    For I As Integer = 1 To Val(TBQty1.Text)
                        SQL = "insert into ffitems (ctrlno,pdate,status,pvalue,dp,cvalue,usernm,depreciation) values (" & dr("cnt") & ",'" & Format(DP1.Value, "dd MMM yyyy") & "',' ',"
                        SQL = SQL & Val(TBPValue1.Text) & "," & Val(TBRate1.Text) & "," & Val(TBCValue1.Text) & ",'" & Replace(User.Name, "'", "''") & "',0)"
                        ExecuteSQL(SQL, 0, 999999999, "org")
                    Next
                End If
            End If
            ' The grid is reloaded, then BNew runs again, so the form stays ready for the next
            ' item. Any exception only shows its message, and rows inserted before the failure
            ' remain.
            BRefresh()
            BNew()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_FFMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_FFMaster_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BNew()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        BSave()
    End Sub

    Private Sub DGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.DoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The global carries the selected master's ctrlno to Frm_FFItems, which opens modally.
        G_FFCtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        Frm_FFItems.ShowDialog()
    End Sub

    Private Sub DGV1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowEnter
        ' Header rows report a negative index. After this check, Delete is always enabled and
        ' GroupBox1 is always shown.
        If e.RowIndex < 0 Then Exit Sub
        Dim adgv1row As DataGridViewRow
        adgv1row = DGV1.Rows(e.RowIndex)
        ButtonDelete.Enabled = IIf(e.RowIndex < 0, False, True)
        GroupBox1.Visible = IIf(e.RowIndex < 0, False, True)
        LabelItemName.Text = adgv1row.Cells("item name").Value
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        BCancel()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    Private Sub Frm_FFMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the grid on first load. No row is selected yet, so nothing is restored.
        BRefresh()
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonAdd.Click
        BAdd()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub
End Class
