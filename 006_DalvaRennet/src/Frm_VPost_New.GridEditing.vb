' Drives keyboard entry, cell painting and amount balancing for Grid1. Grid1_EditingControlShowing
' configures each column's editing control and attaches the key, text and draw handlers below.
' Grid1_KeyDown moves the cursor through columns 0 to 4 and appends rows, returning to column
' SCOL. Keys in the column 0 combo, or MakeRemainder, fill an empty amount with the balance of the
' other rows. Keys in column 3 can open modal dialogs based on the row's cells and ComboBoxType.
' Handlers exit while Initializing1 is set, and Option Compare Text makes every = string
' comparison here case-insensitive.
Option Compare Text

Imports JalroDex
Imports PowerREPORTS
Imports System.Data.SqlClient
Imports Newtonsoft.Json

Partial Public Class Frm_VPost_New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every cell repaint. Column 2 is coloured by its text, column 1 of the current row
    ''' gets the PbList1 overlay, and some column 0 cells are painted by hand.
    ''' </summary>
    Private Sub Grid1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        ' Any runtime error in this painting code is skipped and execution continues with the next
        ' statement, so a bad cell never stops the grid from drawing.
        On Error Resume Next
        If Initializing1 Then Exit Sub
        ' Header cells arrive with RowIndex -1 and have no row to index.
        If e.RowIndex < 0 Then Exit Sub
        If IsNothing(e) Then Exit Sub
        If e.ColumnIndex = 2 Then
            Dim cell As New DataGridViewTextBoxCell
            Dim row As DataGridViewRow
            cell = Grid1.Rows(e.RowIndex).Cells(e.ColumnIndex)
            row = Grid1.Rows(e.RowIndex)
            Dim foreColor As Color = Color.Red
            If Not IsNothing(e.Value) Then

                ' The match ignores case and finds DR anywhere in the text, so "Dr", "DR." and
                ' "ADDR" all turn red and everything else turns blue.
                If e.Value.ToString.ToUpper.Contains("DR") Then
                    foreColor = Color.Red
                Else
                    foreColor = Color.Blue
                End If
                cell.Style.ForeColor = foreColor
            End If
        End If
        If e.ColumnIndex = 1 Then
            ' The list box is shown only over the cell that is both current and in column 1.
            If Grid1.CurrentCell.RowIndex = e.RowIndex And Grid1.CurrentCell.ColumnIndex = 1 Then
                PbList1.Visible = True
                ' CellBounds are relative to the grid, so the grid's own location is added to
                ' place PbList1 in the grid's parent coordinates.
                PbList1.Location = New System.Drawing.Point(Grid1.Location.X + e.CellBounds.X, e.CellBounds.Y + Grid1.Location.Y)
                PbList1.Focus()
            End If
        Else
            If e.ColumnIndex = 0 Then
                ' When this state test passes, the whole cell is drawn here and e.Handled stops
                ' the grid from painting it again.
                If e.State & 32 = 9732 Then
                    Dim cell As New DataGridViewComboBoxCell
                    Dim row As DataGridViewRow
                    cell = Grid1.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    row = Grid1.Rows(e.RowIndex)
                    Dim foreColor As Color = Color.Red

                    Using bsh As New SolidBrush(foreColor)
                        Using sf As StringFormat = New StringFormat()
                            e.Paint(e.ClipBounds, DataGridViewPaintParts.Background)
                            e.Paint(e.ClipBounds, DataGridViewPaintParts.Border)

                            e.Paint(e.ClipBounds, DataGridViewPaintParts.ContentBackground)
                            e.Paint(e.ClipBounds, DataGridViewPaintParts.ErrorIcon)
                            e.Paint(e.ClipBounds, DataGridViewPaintParts.Focus)
                            e.Paint(e.ClipBounds, DataGridViewPaintParts.SelectionBackground)
                            sf.LineAlignment = StringAlignment.Center
                            e.Graphics.FillRectangle(Brushes.Cyan, e.CellBounds)
                            e.Graphics.DrawString(cell.FormattedValue, e.CellStyle.Font, bsh, e.CellBounds, sf)

                            ' The inner border is inset 1 pixel from the top-left and shrunk by 4,
                            ' so it sits inside the grid lines.
                            Dim newRect As New Rectangle(e.CellBounds.X + 1, e.CellBounds.Y + 1, e.CellBounds.Width - 4, e.CellBounds.Height - 4)

                            ' Erase The Old Value By With A Rectangle
                            Dim backColorBrush As New SolidBrush(e.CellStyle.BackColor)
                            Dim gridLineBrush As New SolidBrush(Grid1.GridColor)
                            Dim gridLinePen As New Pen(gridLineBrush)

                            ' Filling with the style's back colour covers everything drawn above,
                            ' including the grid lines inside CellBounds. That is why the bottom
                            ' and right lines are redrawn afterwards.
                            e.Graphics.FillRectangle(backColorBrush, e.CellBounds)
                            e.Graphics.DrawLine(gridLinePen, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                            e.Graphics.DrawLine(gridLinePen, e.CellBounds.Right - 1, e.CellBounds.Top, e.CellBounds.Right - 1, e.CellBounds.Bottom)
                            gridLinePen.Dispose()
                            gridLineBrush.Dispose()
                            backColorBrush.Dispose()
                            e.Graphics.DrawRectangle(Pens.Blue, newRect)
                            ' The raw value is drawn 2 pixels in from the corner, in crimson,
                            ' inside the blue rectangle.
                            If e.Value IsNot Nothing Then
                                ' Draw The Text
                                e.Graphics.DrawString(e.Value, _
                                                      e.CellStyle.Font, _
                                                      Brushes.Crimson, _
                                                      e.CellBounds.X + 2, _
                                                      e.CellBounds.Y + 2, _
                                                      StringFormat.GenericDefault)
                            End If


                            ' Paint Is Done
                            e.Handled = True
                        End Using
                    End Using
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' DataGridView reuses one editing control per cell type. The settings and handlers applied
    ''' here therefore persist onto later edits of the same control.
    ''' </summary>
    Private Sub Grid1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        If Initializing1 Then Exit Sub
        If Grid1.CurrentCell.ColumnIndex = 4 Then
            ' The columns 3 and 4 editors must be TBNUmber, or this CType throws.
            Dim B As TBNUmber = CType(e.Control, TBNUmber)
            B.NumOnly = TBNUmber.Numonly1.Yes
            B.DecLen = 2
            ' Starting an edit in the last row's column 4 appends a row, so there is always a row
            ' to move to after the amount.
            If Grid1.CurrentCell.RowIndex = Grid1.Rows.Count - 1 Then
                Grid1.Rows.Add()
            End If
        End If
        If Grid1.CurrentCell.ColumnIndex = 3 Then
            Dim B As TBNUmber = CType(e.Control, TBNUmber)
            B.NumOnly = TBNUmber.Numonly1.No
            ' Removing before adding keeps exactly one subscription, because the reused control
            ' would otherwise fire each handler once per past edit.
            RemoveHandler B.KeyDown, AddressOf TBKeyDown
            RemoveHandler B.TextChanged, AddressOf TBTextChanged
            AddHandler B.KeyDown, AddressOf TBKeyDown
            AddHandler B.TextChanged, AddressOf TBTextChanged
        End If
        If Grid1.CurrentCell.ColumnIndex = 0 Then
            Dim B As ComboBox = CType(e.Control, ComboBox)
            ' Owner draw makes CBDrawItem render every item of the column 0 list.
            B.DrawMode = DrawMode.OwnerDrawFixed
            RemoveHandler B.KeyDown, AddressOf CBKeyDown
            RemoveHandler B.DrawItem, AddressOf CBDrawItem
            AddHandler B.KeyDown, AddressOf CBKeyDown
            AddHandler B.DrawItem, AddressOf CBDrawItem
        End If
    End Sub
    ''' <summary>
    ''' Copies the column 3 editor's text into TextBox1 on every change, as it is typed.
    ''' </summary>
    Private Sub TBTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim B As TBNUmber = CType(Grid1.EditingControl, TBNUmber)
        Me.TextBox1.Text = B.Text
    End Sub
    ''' <summary>
    ''' Moves to column SCOL of the next row, appending a row first when the current row is the
    ''' last.
    ''' </summary>
    Private Sub TBLostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Grid1.CurrentCell.RowIndex = Grid1.Rows.Count - 1 Then
            Grid1.Rows.Add()
            Grid1.CurrentCell = Grid1.Item(SCOL, Grid1.Rows.Count - 1)
        Else
            Grid1.CurrentCell = Grid1.Item(SCOL, Grid1.CurrentCell.RowIndex + 1)
        End If
        Grid1.Focus()
    End Sub

    ''' <summary>
    ''' Clears the item area, then draws its text with a brush chosen from the draw state.
    ''' </summary>
    Public Sub CBDrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        Try

            e.DrawBackground()
            e.DrawFocusRectangle()
            Dim foreColor As Color
            Dim cmb As ComboBox = TryCast(sender, ComboBox)
            ' Text is white only when the state equals exactly this set of flags; any extra or
            ' missing flag gives black.
            If e.State = (DrawItemState.ComboBoxEdit Or DrawItemState.Focus Or DrawItemState.NoAccelerator Or DrawItemState.NoFocusRect Or DrawItemState.Selected) Then
                foreColor = Color.White
            Else
                foreColor = Color.Black
            End If

            ' Draw the String for Each Item with specified color  
            Using bsh As SolidBrush = New SolidBrush(foreColor)
                ' Index is -1 when there is no item, which makes Items throw. The empty Catch
                ' absorbs that and any other drawing error.
                e.Graphics.DrawString(cmb.Items(e.Index), e.Font, bsh, e.Bounds)
            End Using
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' On a key in the column 0 combo, fills an empty or zero amount from the other rows. Credit
    ''' rows total into DR and all others into CR.
    ''' </summary>
    Private Sub CBKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If IIf(IsNothing(Grid1.CurrentRow.Cells("amount").Value), True, Val(Grid1.CurrentRow.Cells("amount").Value) = 0) Then
            Dim CR As Decimal = 0
            Dim DR As Decimal = 0
            Dim value As Decimal = 0
            For i = 0 To Grid1.Rows.Count - 1
                If Not Grid1.CurrentRow.Index = i Then
                    If Not IsNothing(Grid1.Rows(i)) Then
                        If Not IsNothing(Grid1.Item(0, i).Value) Then
                            If Grid1.Item(0, i).Value.ToUpper = "CREDIT" Then
                                DR += Val(GiveNull(Grid1.Rows(i).Cells("amount").Value, 0, 0))
                            Else
                                CR += Val(GiveNull(Grid1.Rows(i).Cells("amount").Value, 0, 0))
                            End If
                        End If
                    End If
                End If
            Next
            ' KeyData must be exactly C with no modifier. For example, other rows Debit 500 and
            ' Credit 200 give CR 500 and DR 200, so C writes 300.00 and any other key writes 0.00.
            If e.KeyData = Keys.C Then
                If CR - DR > 0 Then
                    value = CR - DR
                End If

            Else
                If DR - CR > 0 Then
                    value = DR - CR
                End If
            End If
            ' Non-positive differences leave value at 0, so the cell always gets a non-negative
            ' two-decimal string.
            Grid1.CurrentRow.Cells("amount").Value = Format(Math.Abs(value), "#0.00")
        End If
    End Sub
    ''' <summary>
    ''' Same balancing as CBKeyDown, but the side comes from the current row's column 0 instead of a
    ''' key. With other rows Debit 500 and Credit 200, a Credit row gets 300.00 and a Debit row gets
    ''' 0.00.
    ''' </summary>
    Sub MakeRemainder()
        If IIf(IsNothing(Grid1.CurrentRow.Cells("amount").Value), True, Val(Grid1.CurrentRow.Cells("amount").Value) = 0) Then
            Dim value As Decimal
            value = 0
            Dim crd As Decimal
            crd = 0
            Dim dr As Decimal
            dr = 0
            For i = 0 To Grid1.Rows.Count - 1
                If Not Grid1.CurrentRow.Index = i Then
                    If Not IsNothing(Grid1.Rows(i)) Then
                        If Not IsNothing(Grid1.Item(0, i).Value) Then
                            If Grid1.Item(0, i).Value.ToUpper = "CREDIT" Then
                                crd += Val(GiveNull(Grid1.Rows(i).Cells("amount").Value, 0, 0))
                            Else
                                dr += Val(GiveNull(Grid1.Rows(i).Cells("amount").Value, 0, 0))
                            End If
                        End If
                    End If
                End If
            Next
            If Grid1.CurrentRow.Cells(0).Value = "Credit" Then
                If dr - crd > 0 Then
                    value = dr - crd
                End If
            Else
                If crd - dr > 0 Then
                    value = crd - dr
                End If
            End If
            Grid1.CurrentRow.Cells("amount").Value = Format(Math.Abs(value), "#0.00")

        End If
    End Sub
    ''' <summary>
    ''' Runs on every key, not only Enter, while column 3 is edited. Each condition is checked in
    ''' turn, so one keystroke can open several modal dialogs one after another.
    ''' </summary>
    Private Sub TBKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim B As TBNUmber = CType(Grid1.EditingControl, TBNUmber)
        If Grid1.CurrentCell.ColumnIndex = 3 Then
            ' A D asset on a credit row, or a C asset on a debit row, opens Frm_Bill2BillNew only
            ' while the row's already cell is blank.
            If (((Grid1.CurrentRow.Cells("asset").Value = "D") And (Grid1.CurrentRow.Cells("crdr").Value = "Credit")) Or ((Grid1.CurrentRow.Cells("asset").Value = "C") And (Grid1.CurrentRow.Cells("crdr").Value = "Debit"))) And GiveNull(Grid1.CurrentRow.Cells("already").Value, "", 0) = "" Then
                Frm_Bill2BillNew.ShowDialog()
            End If
            ' G_VPDateForm is set immediately before Frm_VPayee opens.
            If Grid1.CurrentRow.Cells("flag").Value = 29 And (ComboBoxType.SelectedIndex = 1 Or (ComboBoxType.SelectedIndex = 2 And Grid1.CurrentRow.Cells("crdr").Value = "Credit")) Then
                G_VPDateForm = 4
                Frm_VPayee.ShowDialog()
            End If
            ' For cgp_actno 105 to 110, the account number goes into G_CallerID and G_VCHGST is
            ' reset before Frm_VCHGST opens.
            If Grid1.CurrentRow.Cells("cgp_actno").Value >= 105 And Grid1.CurrentRow.Cells("cgp_actno").Value <= 110 And (ComboBoxType.SelectedIndex = 0 Or Grid1.CurrentRow.Cells("crdr").Value = "Debit") Then
                G_CallerID = Grid1.CurrentRow.Cells("cgp_actno").Value
                G_VCHGST = 0
                Frm_VCHGST.ShowDialog()
            End If
            ' Accounts 104 and 111 both open Frm_VCHTDS, but under different side conditions:
            ' credit for 104, debit for 111.
            If Grid1.CurrentRow.Cells("cgp_actno").Value = 104 And (ComboBoxType.SelectedIndex = 1 Or Grid1.CurrentRow.Cells("crdr").Value = "Credit") Then
                G_VCHGST = 0
                G_CallerID = Grid1.CurrentRow.Cells("cgp_actno").Value
                Frm_VCHTDS.ShowDialog()
            End If
            If Grid1.CurrentRow.Cells("cgp_actno").Value = 111 And (ComboBoxType.SelectedIndex = 1 Or Grid1.CurrentRow.Cells("crdr").Value = "Debit") Then
                G_VCHGST = 0
                G_CallerID = Grid1.CurrentRow.Cells("cgp_actno").Value
                Frm_VCHTDS.ShowDialog()
            End If
        End If
    End Sub
#Region "Combo Functions"
    ''' <summary>
    ''' Delete is handled on its own. The Enter/Left/other chain below still runs for it, so Delete
    ''' also reaches GetPayee(0).
    ''' </summary>
    Private Sub Grid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If Initializing1 Then Exit Sub
        If e.KeyCode = Keys.Delete Then
            If IsNothing(Grid1.CurrentRow) Then Exit Sub
            Try
                ' Removal errors, such as those raised for the uncommitted new row, are ignored.
                Grid1.Rows.Remove(Grid1.CurrentRow)
            Catch ex As Exception

            End Try
        End If
        ' Enter moves right through columns 0 to 2 and calls GetPayee(1) in column 3. In column 4
        ' it wraps to SCOL of the next row, appending one at the end.
        If e.KeyCode = Keys.Enter Then
            If Grid1.CurrentCell.ColumnIndex <= 4 Then
                If Grid1.CurrentCell.ColumnIndex = 4 Then
                    If Grid1.CurrentCell.RowIndex = Grid1.Rows.Count - 1 Then
                        Grid1.Rows.Add()
                        Grid1.CurrentCell = Grid1.Item(SCOL, Grid1.Rows.Count - 1)
                    Else
                        Grid1.CurrentCell = Grid1.Item(SCOL, Grid1.CurrentCell.RowIndex + 1)
                    End If
                Else
                    If Grid1.CurrentCell.ColumnIndex = 3 Then
                        GetPayee(1)
                    Else
                        Grid1.CurrentCell = Grid1.Item(Grid1.CurrentCell.ColumnIndex + 1, Grid1.CurrentCell.RowIndex)
                    End If
                End If
            Else
                If Grid1.CurrentCell.ColumnIndex = 4 Then
                    If Grid1.CurrentCell.RowIndex = Grid1.Rows.Count - 1 Then
                        Grid1.Rows.Add()
                        Grid1.CurrentCell = Grid1.Item(SCOL, Grid1.Rows.Count - 1)
                    Else
                        Grid1.CurrentCell = Grid1.Item(SCOL, Grid1.CurrentCell.RowIndex + 1)
                    End If
                End If
            End If
            ' Marking Enter handled stops the grid's default move to the row below.
            e.Handled = True
        ElseIf e.KeyCode = Keys.Left Then
            ' Left in column 0 wraps to column 4 of the previous row. The first row falls through
            ' to the grid's normal handling.
            If Grid1.CurrentCell.ColumnIndex = 0 Then
                If Grid1.CurrentCell.RowIndex > 0 Then
                    Grid1.CurrentCell = Grid1.Item(4, Grid1.CurrentCell.RowIndex - 1)
                    e.Handled = True
                End If
            End If
        Else
            ' Every other key, including Delete, calls GetPayee(0).
            GetPayee(0)
        End If
    End Sub
#End Region

End Class
