' Records service charges for a checked-in guest and prints a bill. Load fills a combo box with
' room rows and a popup item list with service items. Each grid row holds item name, rate and
' quantity. The popup sits over the item column of the current row and copies the chosen name and
' rate into it. On the Insert key or Button1, UpdateData writes one bill header and one line for
' each row with a positive quantity, then prints that bill. The doing flag and the shared DRV
' field are state that several handlers share.
Imports System.Data.SqlClient
Imports JALLELIN
Public Class FrmServiceCBilling
    ''' <summary>
    ''' Set while a deferred jump out of the quantity column is pending. DGV1_KeyDown ignores keys
    ''' while it is set, so one Enter cannot move the cell twice.
    ''' </summary>
    Private doing As Boolean
    Dim DS As New DataSet
    Dim SQL As String

    ''' <summary>
    ''' Holds the selected room row in the combo handler and in UpdateData, but holds the popup's
    ''' item row in PbList1_KeyDown1. Its meaning is whatever the last handler stored.
    ''' </summary>
    Dim DRV As DataRowView
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub FrmServiceCBilling_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub FrmServiceCBilling_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub FrmServiceCBilling_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PbList1.LSTWords = ListBox1
        ' Table "1" of DS becomes the combo's source: rnoa is shown and gno is the value that
        ' UpdateData stores as the bill's guest.
        SQL = "select * from " & Room_guest & " order by rnoa"
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        With PbCombobox1
            .DataSource = DS.Tables("1")
            .DisplayMember = "rnoa"
            .ValueMember = "gno"
        End With
        SetIndex(PbCombobox1, 0)
        PbList1.CNSTR = CnString
        PbList1.SQL = "select *  from servicecitems order by name"
        PbList1.DPMember = "name"
        PbList1.VALMember = "rate"
        PbList1.GetData()
        ' The grid starts with one empty row. Putting the current cell on (0,0) raises CellEnter,
        ' which opens the popup over that cell.
        DGV1.Rows.Add(1)
        Me.ActiveControl = DGV1
        DGV1.CurrentCell = DGV1.Item(0, 0)
        DGV1.Focus()

    End Sub

    Private Sub PbCombobox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PbCombobox1.SelectedIndexChanged
        DRV = PbCombobox1.SelectedItem
        LabelName.Text = DRV("name")
        ' The bill date may run from the guest's ci_date up to one day after now, and it resets to
        ' now on every room change.
        DateTimePicker1.MinDate = DRV("ci_date")
        DateTimePicker1.MaxDate = Now.AddDays(1)
        DateTimePicker1.Value = Now

    End Sub

    Private Sub PbList1_KeyDown1(ByRef sender As System.Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbList1.KeyDown1
        Dim R As Integer = DGV1.CurrentCell.RowIndex
        Dim C As Integer = DGV1.CurrentCell.ColumnIndex
        ' Enter or Right accepts the highlighted item. Its name and rate fill columns 0 and 1,
        ' then focus goes to the quantity column of the same row. If nothing is highlighted,
        ' nothing changes.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            DRV = PbList1.DRV
            If IsNothing(DRV) Then Exit Sub
            DGV1.CurrentRow.Cells(0).Value = DRV("name")
            DGV1.CurrentRow.Cells(1).Value = DRV("rate")
            DGV1.CurrentCell = DGV1.Item(2, R)
            PbList1.Visible = False
            DGV1.Focus()
        ElseIf e.KeyCode = Keys.Insert Then
            UpdateData()
        End If
    End Sub
    Sub UpdateData()
        Dim DRR As DataRow
        Dim flag As Boolean
        Dim I As Integer
        ' This pass only checks that some row has a quantity. Val turns blank or non-numeric text
        ' into 0, so those rows count as empty.
        For I = 0 To DGV1.Rows.Count - 1
            If Val(DGV1.Rows(I).Cells(2).Value) > 0 Then
                flag = True
                Exit For
            End If
        Next
        If Not flag Then
            MsgBox("NO ENTRY IS MADE")
            Exit Sub
        End If
        DRV = PbCombobox1.SelectedItem
        ' The header insert and the identity select run in one batch. The returned row's cnt is
        ' the new bill number, used as bctrlno on every line and passed to printcchalan.
        SQL = "insert into servicecbill( txndt,usernm,gno) values ('" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "','" & Replace(User.Name, "'", "''") & "'," & DRV("gno") & ") select cnt=@@identity"
        DRR = GetDR(SQL, 0, 1000000)
        For I = 0 To DGV1.Rows.Count - 1
            If Val(DGV1.Rows(I).Cells(2).Value) > 0 Then
                ' Only rows with quantity above 0 are saved. Str always writes a period as the
                ' decimal mark, so "12.5" is written as 12.5 in the SQL whatever the culture.
                SQL = "insert into servicechist (bctrlno,name,rate,QTY) values (" & DRR("cnt") & ",'" & Replace(CStr(DGV1.Rows(I).Cells(0).Value), "'", "''") _
                    & "'," & Str(Val(DGV1.Rows(I).Cells(1).Value)) & "," & Str(Val(DGV1.Rows(I).Cells(2).Value)) & ")"
                ExecuteSQL(SQL, 0, 999999999, "org")
            End If
        Next
        printcchalan(DRR("CNT"))
        MsgBox(". . . . D o n e . . . .")
        ' The grid goes back to one empty row for the next bill.
        DGV1.Rows.Clear()
        DGV1.Rows.Add(1)
        DGV1.Focus()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        UpdateData()
    End Sub

    Private Sub DGV1_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellLeave
        If DGV1.CurrentCell.ColumnIndex = 2 Then
            If Not doing Then
                doing = True

                Dim leftRow As Integer = DGV1.CurrentCell.RowIndex
                ' The cell change is posted with BeginInvoke because the grid does not allow
                ' CurrentCell to be set inside its own CellLeave. Leaving row 1 of 3 rows goes to
                ' item column of row 2. Leaving the last row stays on that row's item column.
                Me.BeginInvoke(New MethodInvoker(Sub()
                                                     Try
                                                         Dim nextRow As Integer = leftRow + 1
                                                         If leftRow = DGV1.RowCount - 1 Then
                                                             nextRow = DGV1.RowCount - 1
                                                         End If
                                                         DGV1.CurrentCell = DGV1.Item(0, nextRow)

                                                     Catch ex As Exception
                                                         MessageBox.Show("Error setting cell: " & ex.Message)
                                                     Finally
                                                         doing = False
                                                     End Try
                                                 End Sub))


            End If
        End If
    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        If doing Then Return
        ' Enter in the rate column goes to quantity. Enter in quantity on the last row first adds
        ' a row, so row index + 1 always exists.
        If e.KeyValue = Keys.Enter Then
            If DGV1.CurrentCell.ColumnIndex = 1 Then
                DGV1.CurrentCell = DGV1(DGV1.CurrentCell.ColumnIndex + 1, DGV1.CurrentCell.RowIndex)
            ElseIf DGV1.CurrentCell.ColumnIndex = 2 Then
                If DGV1.RowCount - 1 = DGV1.CurrentCell.RowIndex Then
                    DGV1.Rows.Add(1)
                End If
                Dim nextRow As Integer = DGV1.CurrentCell.RowIndex + 1
                DGV1.CurrentCell = DGV1.Item(0, nextRow)
            End If

        ElseIf e.KeyCode = Keys.Left Then
            ' Left in the item column and Up both go to the quantity cell of the row above.
            ' Nothing happens on row 0.
            If DGV1.CurrentCell.ColumnIndex = 0 Then
                If DGV1.CurrentCell.RowIndex > 0 Then
                    DGV1.CurrentCell = DGV1.Item(2, DGV1.CurrentCell.RowIndex - 1)
                End If
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If DGV1.CurrentCell.RowIndex > 0 Then
                DGV1.CurrentCell = DGV1.Item(2, DGV1.CurrentCell.RowIndex - 1)
            End If
        ElseIf e.KeyCode = Keys.Insert Then
            UpdateData()
        End If
    End Sub

    Private Sub PbList1_Load(sender As Object, e As EventArgs) Handles PbList1.Load

    End Sub


    Private Sub PbList1_TextChanged1(ByRef sender As Object, ByRef e As EventArgs) Handles PbList1.TextChanged1
        Dim DRV1 As DataRowView = PbList1.DRV
        ' As the user types, the current row shows the highlighted item. Errors are skipped, such
        ' as when no item is highlighted and DRV1 is Nothing.
        On Error Resume Next
        DGV1.CurrentRow.Cells("itemname").Value = DRV1("name")
        DGV1.CurrentRow.Cells("rate").Value = DRV1("rate")

    End Sub

    Private Sub DGV1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)

    End Sub

    Private Sub DGV1_CellErrorTextChanged(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub DGV1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellEnter
        If e.ColumnIndex = 0 Then
            If Not IsNothing(DGV1.CurrentRow) Then
                Dim h As Integer = DGV1.Rows(e.RowIndex).Height
                Dim RC As Rectangle = DGV1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                ' The cell rectangle is relative to the grid. Adding the grid's Left and Top puts
                ' the popup over the cell, as long as both controls share a parent.
                RC.X += (DGV1.Left - 1)
                RC.Y += DGV1.Top
                PbList1.Visible = True
                PbList1.Location = New Point(RC.X, RC.Y)
                PbList1.TXTSelection.Size = New Size(RC.Width, RC.Height)
                PbList1.Size = New Size(RC.Width, RC.Height)
                PbList1.Focus()
            End If
        End If
    End Sub
End Class
