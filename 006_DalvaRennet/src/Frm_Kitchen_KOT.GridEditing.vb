' Handles keyboard and mouse editing of the order grid on the kitchen order form. Column 0 is
' picked through the PBList1 lookup, which is laid over the cell. Column 1 (rate) and column 2
' (quantity) are edited with TBNUmber controls. Their handlers recompute column 3 as the product
' of the two on each keystroke. Column 6 holds "***"-separated option text and column 7 a string
' of per-option flags, and together they fill CheckedListBox1 for the current row. Enter and arrow
' keys step focus from item to rate to quantity to the option list, while Insert passes control to
' FocusControlsF.
Option Compare Text

Imports JalroDex

Partial Public Class Frm_Kitchen_KOT
    Inherits System.Windows.Forms.Form

    Private Sub Grid1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellEnter
        ' Quantity opens its editor as soon as it is entered, rate only when CBFRate allows free
        ' rates, and other columns wait for a keystroke or F2.
        If e.ColumnIndex = 2 Then
            Grid1.EditMode = DataGridViewEditMode.EditOnEnter
        ElseIf e.ColumnIndex = 1 And CBFRate.Checked Then
            Grid1.EditMode = DataGridViewEditMode.EditOnEnter
        Else
            Grid1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        End If

        Try
            ' The cell rectangle is relative to the grid, so the grid's Left and Top are added to
            ' place PBList1 over the cell in the grid's parent, nudged one pixel left.
            If e.ColumnIndex = 0 Then
                If Not IsNothing(Grid1.CurrentRow) Then
                    Dim he As Integer = Grid1.Rows(e.RowIndex).Height
                    Dim Rect As System.Drawing.Rectangle = _
                    Grid1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                    Rect.X += (Grid1.Left - 1)
                    Rect.Y += Grid1.Top
                    PBList1.Visible = True
                    PBList1.Location = New System.Drawing.Point(Rect.X, Rect.Y)
                    PBList1.TXTSelection.Size = New System.Drawing.Size(Rect.Width, Rect.Height)
                    PBList1.Size = New System.Drawing.Size(Rect.Width, Rect.Height)
                    PBList1.Focus()
                End If
            End If
            PanelFinal.Visible = False
            ' This overrides the earlier Visible = True, keeping the lookup shown only while
            ' column 0 is current.
            PBList1.Visible = (e.ColumnIndex = 0)
            ' Runs for every column entered, and any failure in this block is reported in a
            ' message box rather than raised.
            PBList1.TXTSelection.Text = Grid1.CurrentRow.Cells(0).Value
            ' For example, "Less oil***No onion" yields two option items.
            Array1 = Split(Grid1.CurrentRow.Cells(6).Value, "***", -1, CompareMethod.Text)
            CheckedListBox1.Items.Clear()
            CheckedListBox1.Items.AddRange(Array1)
            TextBox4.Visible = False
            If Not (Grid1.CurrentRow.Cells(7).Value Is Nothing) Then
                Dim i As Int16
                ' Flag i sets item i, so "YNY" checks items 0 and 2; under Option Compare Text a
                ' lowercase "y" also counts as checked.
                For i = 0 To Grid1.CurrentRow.Cells(7).Value.ToString.Length - 1
                    CheckedListBox1.SetItemChecked(i, Grid1.CurrentRow.Cells(7).Value.ToString.Substring(i, 1) = "Y")
                Next
            End If
            If e.ColumnIndex = 0 Then PBList1.TXTSelection.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Grid1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        ' The grid can reuse one editing control across columns, so handlers attached for an
        ' earlier column are removed first to stop them firing twice.
        Dim tb0 As TBNUmber = TryCast(e.Control, TBNUmber)
        If tb0 IsNot Nothing Then
            RemoveHandler tb0.KeyDown, AddressOf TBKeyDown
            RemoveHandler tb0.KeyDown, AddressOf TBKeyDown1
            RemoveHandler tb0.TextChanged, AddressOf TBTextChanged
        End If
        If Grid1.CurrentCell.ColumnIndex = 2 Then
            Dim tb1 As TBNUmber = e.Control
            ' Quantity takes whole numbers only, and with auto quantity on an empty cell starts at
            ' 1.
            tb1.NumOnly = TBNUmber.Numonly1.Decreal1
            tb1.DecLen = 0
            If CheckBoxAutoQty.Checked Then
                If tb1.Text = "" Then tb1.Text = "1"
            End If
            Grid1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            AddHandler tb1.KeyDown, AddressOf TBKeyDown
            AddHandler tb1.TextChanged, AddressOf TBTextChanged
        End If

        If Grid1.CurrentCell.ColumnIndex = 1 Then
            Dim tb1 As TBNUmber = e.Control
            tb1.NumOnly = TBNUmber.Numonly1.Decreal1
            ' Rate allows two decimal places.
            tb1.DecLen = 2
            Grid1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            AddHandler tb1.KeyDown, AddressOf TBKeyDown1
            AddHandler tb1.TextChanged, AddressOf TBTextChanged
        End If
    End Sub

    ''' <summary>
    ''' Multiplies the uncommitted editor text by the other column's stored value, so a rate of
    ''' 12.50 with 3 typed as quantity shows 37.5; empty text gives 0 through Val.
    ''' </summary>
    Private Sub TBTextChanged(sender As Object, e As EventArgs)
        If Grid1.CurrentCell.ColumnIndex = 1 Then
            Grid1.CurrentRow.Cells(3).Value = Grid1.CurrentRow.Cells(2).Value * Val(CType(Grid1.EditingControl, TBNUmber).Text)
        Else
            Grid1.CurrentRow.Cells(3).Value = Grid1.CurrentRow.Cells(1).Value * Val(CType(Grid1.EditingControl, TBNUmber).Text)
        End If
    End Sub

    ''' <summary>
    ''' In the quantity editor, Enter moves on to the option list and Left returns to the item
    ''' lookup.
    ''' </summary>
    Private Sub TBKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            CheckedListBox1.Visible = True
            CheckedListBox1.Focus()
        End If
        If e.KeyCode = Keys.Left Then
            Grid1.CurrentCell = Grid1(0, Grid1.CurrentRow.Index)
            PBList1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' In the rate editor, Enter moves on to the quantity cell.
    ''' </summary>
    Private Sub TBKeyDown1(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Grid1.CurrentCell = Grid1(2, Grid1.CurrentRow.Index)
        End If
        If e.KeyCode = Keys.Left Then
            Grid1.CurrentCell = Grid1(0, Grid1.CurrentRow.Index)
            PBList1.Focus()
        End If
    End Sub

    Private Sub Grid1_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid1.KeyDown
        ' Errors such as a missing current cell are ignored so that key handling never interrupts
        ' entry.
        On Error Resume Next
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right) And Grid1.CurrentCell.ColumnIndex = 1 Then
            Grid1.CurrentCell = Grid1(2, Grid1.CurrentRow.Index)
        End If
        ' Leaving the amount column opens the option list with its first entry selected.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right) And Grid1.CurrentCell.ColumnIndex = 3 Then
            CheckedListBox1.Visible = True
            CheckedListBox1.SelectedIndex = 0
            CheckedListBox1.Focus()
        End If
        If e.KeyCode = Keys.Left And Grid1.CurrentCell.ColumnIndex = 2 Then
            Grid1.CurrentCell = Grid1(0, Grid1.CurrentRow.Index)
            PBList1.Focus()
        End If
        If e.KeyCode = Keys.Insert Then
            FocusControlsF()
        End If
    End Sub

    Private Sub Grid1_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellLeave
        ' Committing first makes the recomputed amount use the value just typed rather than the
        ' old one.
        If Grid1.IsCurrentCellDirty Then Grid1.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Grid1.CurrentRow.Cells(3).Value = Grid1.CurrentRow.Cells(2).Value * Grid1.CurrentRow.Cells(1).Value
    End Sub

    Private Sub ListBox1_LocationChanged(sender As Object, e As EventArgs) Handles ListBox1.LocationChanged

    End Sub

    Private Sub ListBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseDown
        ' Ctrl with a left click drags the list box: capture is released and a caption hit-test
        ' mouse-down is sent for its handle, so the window system moves it like a title bar.
        If (e.Button = MouseButtons.Left) And My.Computer.Keyboard.CtrlKeyDown Then
            ListBox1.Cursor = Cursors.SizeAll
            ListBox1.Capture = False
            Dim msg As Message = Message.Create(ListBox1.Handle, WM_NCLBUTTONDOWN, New IntPtr(HTCAPTION), IntPtr.Zero)
            Me.DefWndProc(msg)
        End If
    End Sub

    Private Sub ListBox1_MouseLeave(sender As Object, e As EventArgs) Handles ListBox1.MouseLeave
        ListBox1.Cursor = Cursors.Default
        ' The list box position is saved each time the pointer leaves it, so it reopens where it
        ' was last placed.
        My.Settings.kitchenkotlistbox1 = ListBox1.Location
        My.Settings.Save()
    End Sub

    Public Sub setfocus()
        ' The service type picks the first input: 0 goes to the table number, 1 to PbList2 and 2
        ' to TXTSelection.
        Select Case ComboServiceType.SelectedIndex
            Case 0
                Me.ActiveControl = TBTABLENO
                TBTABLENO.Focus()
            Case 1
                Me.ActiveControl = PbList2
                PbList2.txtSelection.Focus()
            Case 2
                Me.ActiveControl = TXTSelection
                TXTSelection.Focus()
        End Select

    End Sub

    Private Sub Frm_Kitchen_KOT_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        setfocus()
    End Sub

    Private Sub CheckBoxAutoQty_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAutoQty.CheckedChanged
        ' Started prevents the setting being written while the form is still loading its saved
        ' state.
        If Not Started Then Exit Sub
        My.Settings.KOTAutoQty = CheckBoxAutoQty.CheckState
        My.Settings.Save()
    End Sub

    Private Sub CBFRate_CheckedChanged(sender As Object, e As EventArgs) Handles CBFRate.CheckedChanged
        ' The grid is rebuilt before the rate column's read-only state is set, so that state
        ' applies to the new columns.
        InitGrid1()
        UpdateItems()
        Grid1.Columns(1).ReadOnly = Not CBFRate.Checked
    End Sub

    Private Sub PBList1_Load(sender As Object, e As EventArgs) Handles PBList1.Load

    End Sub

    Private Sub WaiterText_SelectedIndexChanged(sender As Object, e As EventArgs) Handles WaiterText.SelectedIndexChanged

    End Sub

    Private Sub TBSC_KeyDown(sender As Object, e As KeyEventArgs) Handles TBSC.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
        If e.KeyCode = Keys.Escape Then WaiterText.Focus()
    End Sub

    Private Sub TBSC_TextChanged(sender As Object, e As EventArgs) Handles TBSC.TextChanged
        ' Totals are recomputed on every change to TBSC's text.
        DoTotal(0)
    End Sub

    Private Sub PbList2_Load(sender As Object, e As EventArgs) Handles PbList2.Load

    End Sub

    ''' <summary>
    ''' Enter on the table number moves focus into the grid to begin item entry.
    ''' </summary>
    Private Sub TBTABLENO_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles TBTABLENO.KeyDown1
        If e.KeyCode = Keys.Enter Then Grid1.Focus()
    End Sub

    Private Sub TBTABLENO_Load(sender As Object, e As EventArgs) Handles TBTABLENO.Load

    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub
End Class
