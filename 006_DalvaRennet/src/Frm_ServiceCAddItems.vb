' Keeps a list of service items, each with a name and a rate, in the servicecitems table. A grid
' shows all items, and two text boxes take the name and rate for adding a new row or changing the
' selected one. BCancel, BAdd and BEdit set which buttons and inputs are enabled for browse, add
' and edit. BSave and BUpdate write through ExecuteSQL, then reload the grid through BRefresh. The
' hidden third grid column holds ctrlno, which BUpdate uses as the row key.
Option Compare Text
Public Class Frm_ServiceCAddItems
    Dim DS As New DataSet, SQL As String
    ''' <summary>
    ''' Stays True until the first BRefresh finishes. That first run calls BEdit and then BCancel,
    ''' so the form ends in browse mode with focus on the grid.
    ''' </summary>
    Dim First As Boolean = True

    Public Sub BRefresh()
        Call SETDGVPOS(DGV1, "1")
        SQL = "select Name,Rate,ctrlno from servicecitems order by name"
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        DGV1.DataSource = Nothing
        DGV1.DataSource = DS.Tables("1")
        DGV1.Columns(0).HeaderText = "Name"
        DGV1.Columns(1).HeaderText = "Rate"
        DGV1.Columns(0).Width = 200
        DGV1.Columns(1).Width = 100
        ' ctrlno must stay the third selected column, because BUpdate reads Cells(2) as the key of
        ' the row it updates.
        DGV1.Columns(2).Width = 5
        DGV1.Columns(1).DefaultCellStyle.Format = "#0.00"
        Call GetDGVPOS(DGV1, "1")

        If First = True Then
            Call BEdit()
            Call BCancel()
            First = False
        End If
    End Sub

    Public Sub BCancel()
        ButtonAdd.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True
        DGV1.Enabled = True
        TbnUmber1.Enabled = False
        TbnUmber2.Enabled = False
        DGV1.Focus()
    End Sub

    Public Sub BAdd()
        ButtonRefresh.Enabled = False
        ButtonAdd.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        TbnUmber1.Enabled = True
        TbnUmber2.Enabled = True
        DGV1.Enabled = False
        TbnUmber1.Focus()
    End Sub

    Public Sub BSave()
        ' A blank name returns without a message. The rate goes through Val, so "12abc" gives 12
        ' and "" gives 0.
        If TbnUmber1.Text = "" Then Exit Sub
        SQL = "insert into servicecitems (name,rate) values ('" &
        Replace(TbnUmber1.Text, "'", "''") & "'" & "," & (Val(TbnUmber2.Text)) & ")"
        ExecuteSQL(SQL, 0, 999999999, "org")

        TbnUmber1.Text = ""
        TbnUmber2.Text = ""
        Call BRefresh()
        ' BAdd runs again after the reload, so the form stays in add mode for the next entry.
        Call BAdd()
    End Sub

    Public Sub BEdit()
        ButtonRefresh.Enabled = False
        ButtonAdd.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        TbnUmber1.Enabled = True
        TbnUmber2.Enabled = True
        DGV1.Enabled = False
        TbnUmber1.Focus()
    End Sub

    Public Sub BUpdate()
        If TbnUmber1.Text = "" Then
            MsgBox("Invalid Name")
            Exit Sub
        End If

        ' Val("abc") is 0, so a non-numeric rate is rejected here, while "2.5x" gives 2.5 and
        ' passes.
        If Val(TbnUmber2.Text) <= 0 Then
            MsgBox("Invalid Rate")
            Exit Sub
        End If

        ' The update needs a selected row, because its ctrlno becomes the WHERE key.
        If IsNothing(DGV1.CurrentRow) Then Exit Sub

        SQL = "update servicecitems set name='" & Replace(TbnUmber1.Text, "'", "''") & "',rate=" & (Val(TbnUmber2.Text)) &
            " where ctrlno=" & DGV1.CurrentRow.Cells(2).Value
        ExecuteSQL(SQL, 0, 999999999, "org")

        Call BRefresh()
        Call BCancel()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ServiceCAddItems_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' A value of 2 maximizes the window, and this is set again on every activation.
        Me.WindowState = 2
    End Sub

    Private Sub Frm_ServiceCAddItems_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_ServiceCAddItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' BCancel runs before BRefresh, so the buttons are already in browse state when the grid
        ' loads.
        Call BCancel()
        Call BRefresh()
    End Sub

    ''' <summary>
    ''' This is how editing picks up the selected item: the current row's name and rate are copied
    ''' into the text boxes whenever the grid gains focus.
    ''' </summary>
    Private Sub DGV1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.Enter
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        TbnUmber1.Text = DGV1.CurrentRow.Cells(0).Value
        TbnUmber2.Text = DGV1.CurrentRow.Cells(1).Value
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        Call BAdd()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        Call BSave()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        Call BEdit()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Call BUpdate()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Call BCancel()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        Call BRefresh()
    End Sub
End Class
