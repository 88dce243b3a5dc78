' Maintains the waiter table through a grid and a single name box. Button states mark the mode:
' CancelProcess is the idle state and reloads the grid, BNew opens entry for a new name, and
' EditWaiter loads the current row's name and code for renaming. SaveData and UpdateData check for
' a duplicate and write in one SQL batch, then return to idle through CancelProcess. Keys in the
' box and grid drive the same paths as the buttons.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_Waiter
    Dim SQL As String
    Dim DS As New DataSet
    ' The code of the waiter that Edit opened, which Update renames whatever row is current then.
    Dim EditCode As Object
#Region "Refresh Grid..................."
    Public Sub RefreshGrid()
        ' The current row and scroll position are read before rebinding so they can be restored;
        ' with no current row both stay 0 and the first row is selected.
        Dim RIndex, FDIndex As Integer
        If DGV1.CurrentRow Is Nothing = False Then
            RIndex = DGV1.CurrentRow.Index
            FDIndex = DGV1.FirstDisplayedScrollingRowIndex
        End If
        Using Cn As New SqlConnection(CnString)
            Cn.Open()
            ' Rows with an empty name are deleted in the same batch before the select, so they
            ' never reach the grid.
            Dim DA As New SqlDataAdapter("delete from waiter where name = '' select code,name from waiter order by name", Cn)
            DSClear(DS, "waiter")
            DA.Fill(DS, "waiter")
            DGV1.DataSource = DS.Tables("waiter")
            DGV1.Focus()
            ' Column 0 is the code; it stays in the grid, hidden, because EditWaiter reads it from
            ' the current row.
            DGV1.Columns(0).Visible = False
            DGV1.Columns(1).Width = 200
            ' The saved indexes may no longer exist; with rows 0 to 4 left and RIndex 5, Item
            ' throws and the exception is swallowed, leaving the default selection.
            Try
                DGV1.FirstDisplayedScrollingRowIndex = FDIndex : DGV1.CurrentCell = DGV1.Item(1, RIndex)
            Catch ex As Exception
            End Try
        End Using
    End Sub
#End Region

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    Private Sub Frm_Waiter_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_Waiter_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
#Region "Cancel Protocol......."
    ''' <summary>
    ''' Idle state: the box is cleared and locked, only New and Edit are enabled, and the grid is
    ''' reloaded. Load runs this to build the first view.
    ''' </summary>
    Public Sub CancelProcess()
        TbNumber1.Text = ""
        TbNumber1.Enabled = False
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        RefreshGrid()
    End Sub
#End Region
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        CancelProcess()

    End Sub
#Region "New Floor"
    Public Sub BNew()
        TbNumber1.Enabled = True
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        TbNumber1.Focus()
    End Sub
#End Region
    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BNew()
    End Sub
#Region "Edit Waiter"
    Public Sub EditWaiter()
        ' Only the grid's current row is read, so an empty grid leaves the form unchanged.
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        TbNumber1.Enabled = True
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        TbNumber1.Text = DGV1.CurrentRow.Cells("name").Value.ToString.Trim
        EditCode = DGV1.CurrentRow.Cells("code").Value
        TbNumber1.Focus()
    End Sub
#End Region
    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        EditWaiter()
    End Sub
    Private Sub Frm_Waiter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CancelProcess()
    End Sub
#Region "Save Waiter"
    Public Sub SaveData()
        ' Only an exact empty string is rejected here, and the early exit leaves the form in entry
        ' mode.
        If TbNumber1.Text = "" Then MsgBox("Empty Name not allowed") : Exit Sub
        Try
            Using CN As New SqlConnection(CnString)
                CN.Open()
                ' A duplicate runs raiserror at severity 16, which ExecuteNonQuery surfaces as an
                ' exception whose message is shown below. New rows always get outlet 0.
                Dim CMD As New SqlCommand("if not exists (select * from waiter where name=@name) insert into waiter (outlet,name) values (0,@name) else raiserror('Duplicate Name Not Allowed',16,-1)", CN)
                CMD.Parameters.AddWithValue("@name", TbNumber1.Text)
                CMD.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after success and failure alike, so the box is cleared and the grid reloaded either
        ' way.
        CancelProcess()

    End Sub
#End Region
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' SaveData ends in the idle state, so BNew reopens entry for the next name.
        SaveData()
        BNew()
    End Sub
#Region "Update Waiter"
    Public Sub UpdateData()
        If TbNumber1.Text = "" Then MsgBox("Empty Name not allowed") : Exit Sub
        Try
            Using CN As New SqlConnection(CnString)
                CN.Open()
                ' Rows carrying the edited waiter's own code are excluded, so saving an unchanged
                ' name is not reported as a duplicate.
                Dim CMD As New SqlCommand("if not exists (select * from waiter where name=@name and code<>@code)" & "Update waiter set name=@name where code=@rowcode else raiserror('Duplicate Name not allowed',16,-1)", CN)
                CMD.Parameters.AddWithValue("@name", TbNumber1.Text)
                CMD.Parameters.AddWithValue("@code", EditCode)
                ' The same code is bound twice: @code drives the duplicate check and @rowcode
                ' picks the row to rename.
                CMD.Parameters.AddWithValue("@rowcode", EditCode)
                CMD.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        CancelProcess()

    End Sub
#End Region
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        UpdateData()
    End Sub
    Private Sub TbNumber1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Save is tested first; after SaveData and BNew, Update is disabled, so one Enter
            ' never runs both writes.
            If ButtonSave.Enabled = True Then SaveData() : BNew()
            If ButtonUpdate.Enabled = True Then UpdateData()
        End If
        If e.KeyCode = Keys.Escape Then CancelProcess()
    End Sub

    Private Sub TbNumber1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbNumber1.TextChanged
        ' This also runs when code sets Text, as in EditWaiter and CancelProcess.
        SetCase(TbNumber1)
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentDoubleClick
        EditWaiter()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Marking the key handled stops the grid's own Enter move to the next row, so EditWaiter
        ' reads the row the user was on.
        If e.KeyCode = Keys.Enter Then e.Handled = True : EditWaiter()

    End Sub
End Class
