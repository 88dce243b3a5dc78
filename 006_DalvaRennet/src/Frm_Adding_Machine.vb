' Runs an adding machine: amounts typed into the first column of DGV1 are summed into Label1, and
' a cell with red text counts as a subtraction. NUD1 sets the decimal places. DoTotal and
' CellFormatting build their format pattern from it, and txtEdit_Keypress uses it to limit digits
' after the point. That filter runs only after EditingControlShowing attaches it to the cell's
' editing TextBox.
Option Compare Text

Public Class Frm_Adding_Machine
    ''' <summary>
    ''' Set on each cell entry and used once by the keypress filter to let one digit past the
    ''' decimal limit.
    ''' </summary>
    Dim entered As Boolean
    ''' <summary>
    ''' Stays False until the form is first activated, so NUD1 changes made during loading do not
    ''' refresh or total.
    ''' </summary>
    Dim Started As Boolean
    Private Sub NumericUpDown1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NUD1.ValueChanged

        If Started = False Then
            Exit Sub
        End If

        DGV1.Refresh()
        DoTotal()

    End Sub

    Private Sub DGV1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Public Sub DoTotal()

        Dim GrandTotal As Decimal = 0.0
        ' With NUD1 at 0 the pattern is just "#0", so the total prints as a whole number.
        Dim FormatFixed As String = "#0" & IIf(NUD1.Value = 0, "", "." & replicate("0", NUD1.Value))

        For C1 = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(C1).Cells(0).Value <> Nothing Then
                ' The sign is held in the cell's colour, not its value. The "-" and "+" keys set
                ' red or black.
                If DGV1.Rows(C1).Cells(0).Style.ForeColor = Color.Red Then
                    ' Val reads only the leading number of the text, so an unparsable entry adds
                    ' 0.
                    GrandTotal -= Val(DGV1.Rows(C1).Cells(0).Value.ToString)
                Else
                    GrandTotal += Val(DGV1.Rows(C1).Cells(0).Value.ToString)
                End If
            End If
        Next

        Label1.Text = Format(GrandTotal, FormatFixed)

    End Sub

    Private Sub DGV1_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        DoTotal()
    End Sub

    Private Sub DGV1_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEnter
        entered = True
    End Sub

    Private Sub DGV1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV1.CellFormatting
        Dim FormatFixed As String = "#0" & IIf(NUD1.Value = 0, "", "." & replicate("0", NUD1.Value))
        ' Only the displayed text is formatted. DoTotal reads the stored value.
        e.Value = Format(Val(e.Value), FormatFixed)
    End Sub

    Private Sub DGV1_CellLeave(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellLeave

    End Sub

    Private Sub DGV1_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Dim tb As TextBox = CType(e.Control, TextBox)
        If tb.SelectedText = tb.Text Then

        End If

        ' Removing first keeps a single handler on a TextBox that the grid reuses for each edit.
        RemoveHandler tb.KeyPress, AddressOf txtEdit_Keypress
        AddHandler tb.KeyPress, AddressOf txtEdit_Keypress
    End Sub

    Private Sub txtEdit_Keypress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Dim st As String = DGV1.CurrentCell.GetEditedFormattedValue(DGV1.CurrentRow.Index, DataGridViewDataErrorContexts.ClipboardContent).ToString
        If IsNumeric(e.KeyChar.ToString) Then
            If st.Contains(".") Then
                ' With two decimals, st "3.45" gives ".45", length 3 minus 1 = 2 ≥ 2. A digit
                ' after the point is then rejected unless the value is zero or the cell was just
                ' entered.
                If New Decimal(st.Substring(st.LastIndexOf(".")).Length - 1) >= NUD1.Value AndAlso CType(sender, TextBox).SelectionStart > st.LastIndexOf(".") Then
                    If Val(st) = 0 Then
                        e.Handled = False
                    Else

                        If entered = True Then
                            entered = False
                            e.Handled = False
                        Else
                            e.Handled = True
                        End If
                    End If
                Else
                    e.Handled = False
                End If
            Else
                e.Handled = False
            End If
        ElseIf e.KeyChar = Chr(Windows.Forms.Keys.Back) Then
            e.Handled = False
        ElseIf e.KeyChar = "." Then
            If NUD1.Value = 0 Then
                e.Handled = True
                Beep()
            Else
                If DGV1.CurrentCell.GetEditedFormattedValue(DGV1.CurrentRow.Index, DataGridViewDataErrorContexts.ClipboardContent).ToString.Contains(".") Then
                    e.Handled = True
                    Beep()
                Else
                    e.Handled = False
                End If
            End If
        ElseIf e.KeyChar = "-" Then
            ' The key is swallowed and only recolours the cell. DoTotal applies the sign at
            ' CellEndEdit.
            DGV1.CurrentCell.Style.ForeColor = Color.Red
            e.Handled = True
        ElseIf e.KeyChar = "+" Then
            DGV1.CurrentCell.Style.ForeColor = Color.Black
            e.Handled = True
        Else
            ' Letters and any other keys are refused with a beep.
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_Adding_Machine_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Started = True
    End Sub

    Private Sub Frm_Adding_Machine_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F9 Then
            Me.Hide()
        End If
        If e.KeyCode = Keys.F10 Then
            DGV1.Rows.Clear()
            ' Unlike LLClear, this shows zero in the current decimal format.
            DoTotal()
        End If
    End Sub

    Private Sub LLClose_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLClose.LinkClicked
        Me.Hide()
    End Sub

    Private Sub LLClear_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLClear.LinkClicked
        DGV1.Rows.Clear()
        ' A plain "0" is shown, not the decimal format DoTotal would give.
        Label1.Text = 0
        DGV1.Focus()
    End Sub

End Class
