' Handles cell editing, key navigation and item lookup for the purchase grid Grid1, plus moving
' ListBox1. When a numeric editor opens in column 4 or any column from 6 on, it is configured and
' wired to TBTextChanged and TBKeyDown. Each keystroke then recomputes the paired cell on the
' current row (column 4 with 6, 8 with 9, each rate with its amount) from bases built from column
' 9 and RSSETTING flags. Picking an item in PBList1 fills the row, including column 16, the factor
' linking columns 4 and 6. A Ctrl+left press on ListBox1 is handed to the default window procedure
' as a caption press, and its location is stored on mouse leave.
Partial Public Class Frm_StorePurchase
    Inherits System.Windows.Forms.Form

    Friend WithEvents hsn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents strate As JalroDex.NumericDGVColumn

    ''' <summary>
    ''' Column indexes in Grid1. Columns 0 to 9 and 16 have no constant and are addressed by literal
    ''' index, which is why COLSGSTRATE jumps from 15 to 17.
    ''' </summary>
    Const COLDRATE As Integer = 10
    Const COLDAMT As Integer = 11
    Const COLCGSTRATE As Integer = 12
    Const COLCGSTAMT As Integer = 13
    Const COLCTRLNO As Integer = 14
    Const COLSTRATE As Integer = 15
    Const COLSGSTRATE As Integer = 17
    Const COLSGSTAMT As Integer = 18
    Const COLIGSTRATE As Integer = 19
    Const COLIGSTAMT As Integer = 20
    Const COLORGHSN As Integer = 21
    Const COLSTRATE1 As Integer = 22
    Const COLSALETAX As Integer = 23
    Const COLCESSRATE As Integer = 24
    Const COLCESSAMT As Integer = 25
    Const COLEXCISERATE As Integer = 26
    Const COLEXCISEAMT As Integer = 27
    Const COLTCSRATE As Integer = 28
    Const COLTCSAMT As Integer = 29

    ''' <summary>
    ''' Bases rebuilt by TBTextChanged on every keystroke: EDVal is the typed value, MDVal is column
    ''' 9 less COLDAMT, and EXVal is MDVal or, under the VAT settings, a larger base.
    ''' </summary>
    Dim MDVal, EDVal, EXVal As Decimal
    ''' <summary>
    ''' Base for COLTCSRATE and COLTCSAMT: column 9 plus, under the tcs settings, the excise amount
    ''' and COLSALETAX, with no discount deducted.
    ''' </summary>
    Dim TDSVal As Decimal
    ''' <summary>
    ''' Format string and digit count used only when a column 6 edit rounds and writes column 4.
    ''' </summary>
    Dim mFMT As String
    Dim Rnd As Integer
    Dim DRV As DataRowView

    Private Sub Grid1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        ' CType assumes the editing control for these columns is a JalroDex.TBNUmber; any other
        ' control type makes the cast throw.
        If Grid1.CurrentCell.ColumnIndex = 4 Or Grid1.CurrentCell.ColumnIndex >= 6 Then
            Dim tb As JalroDex.TBNUmber = CType(e.Control, JalroDex.TBNUmber)
            tb.NumOnly = JalroDex.TBNUmber.Numonly1.Numdecimals
            ' Columns 4 and 6 accept three decimals, every other numeric column two.
            If Grid1.CurrentCell.ColumnIndex = 4 Then
                tb.DecLen = 3
            ElseIf Grid1.CurrentCell.ColumnIndex = 6 Then
                tb.DecLen = 3
            Else
                tb.DecLen = 2
            End If
            ' The grid reuses its editing control across cells, so removing before adding keeps
            ' exactly one subscription; without it each edit would stack another handler and
            ' recompute several times per keystroke.
            RemoveHandler tb.KeyDown, AddressOf TBKeyDown
            RemoveHandler tb.TextChanged, AddressOf TBTextChanged
            AddHandler tb.KeyDown, AddressOf TBKeyDown
            AddHandler tb.TextChanged, AddressOf TBTextChanged
        End If
    End Sub
    Private Sub TBTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Val reads the leading number of the text, so an empty or partly typed entry gives 0
            ' rather than an error.
            EDVal = Val(CType(Grid1.EditingControl, JalroDex.TBNUmber).Text)
            ' The edited cell's Value is not committed while typing, so bases read here use the
            ' values the row held before this edit. Example: column 9 = 1000 and COLDAMT = 50 give
            ' MDVal = 950.
            MDVal = Val(Grid1.CurrentRow.Cells(9).Value) - Val(Grid1.CurrentRow.Cells(COLDAMT).Value)

            EXVal = MDVal
            If RSSETTING.Item("VATONEXCISE") Then
                EXVal = Val(Grid1.CurrentRow.Cells(9).Value) + Val(Grid1.CurrentRow.Cells(COLEXCISEAMT).Value) - Val(Grid1.CurrentRow.Cells(COLDAMT).Value)
            End If
            ' When VATONTCS is set this replaces the VATONEXCISE result, always including both
            ' excise and TCS amounts. Example: 1000 + 20 + 5 - 50 = 975.
            If RSSETTING.Item("VATONTCS") Then
                EXVal = Val(Grid1.CurrentRow.Cells(9).Value) + Val(Grid1.CurrentRow.Cells(COLEXCISEAMT).Value) + Val(Grid1.CurrentRow.Cells(COLTCSAMT).Value) - Val(Grid1.CurrentRow.Cells(COLDAMT).Value)
            End If
            TDSVal = Val(Grid1.CurrentRow.Cells(9).Value)
            If RSSETTING.Item("tcsonexcise") Then TDSVal += Val(Grid1.CurrentRow.Cells(COLEXCISEAMT).Value)
            If RSSETTING.Item("tcsonvat") Then TDSVal += Val(Grid1.CurrentRow.Cells(COLSALETAX).Value)

            ' Example: typing 2 in column 6 with column 16 = 12 writes 24 into column 4, rounded
            ' to Rnd digits and shaped by mFMT.
            If Grid1.CurrentCell.ColumnIndex = 6 Then
                Grid1.CurrentRow.Cells(4).Value = Format(Math.Round(Val(CType(Grid1.EditingControl, JalroDex.TBNUmber).Text) * Grid1.CurrentRow.Cells(16).Value, Rnd), mFMT)
            ElseIf Grid1.CurrentCell.ColumnIndex = 4 Then
                ' A zero or empty factor in column 16 leaves column 6 unchanged instead of
                ' dividing.
                If Val(Grid1.CurrentRow.Cells(16).Value) <> 0 Then Grid1.CurrentRow.Cells(6).Value = Format(Val(CType(Grid1.EditingControl, JalroDex.TBNUmber).Text) / Val(Grid1.CurrentRow.Cells(16).Value), "#0.0000")
            ElseIf Grid1.CurrentCell.ColumnIndex = 8 Then
                ' Example: typing 2 in column 8 with column 6 = 150 writes 300.00 into column 9.
                Grid1.CurrentRow.Cells(9).Value = Format(Val(CType(Grid1.EditingControl, JalroDex.TBNUmber).Text) * Grid1.CurrentRow.Cells(6).Value, "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = 9 Then
                Grid1.CurrentRow.Cells(8).Value = Format(Val(CType(Grid1.EditingControl, JalroDex.TBNUmber).Text) / Grid1.CurrentRow.Cells(6).Value, "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLDRATE Then
                ' Example: rate 5 on column 9 = 1000 writes 50.00 into COLDAMT; COLDAMT back to
                ' COLDRATE inverts this against the same column 9.
                Grid1.CurrentRow.Cells(COLDAMT).Value = Format(Val(CType(Grid1.EditingControl, JalroDex.TBNUmber).Text) * Grid1.CurrentRow.Cells(9).Value / 100, "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLDAMT Then
                Grid1.CurrentRow.Cells(COLDRATE).Value = Format(Val(CType(Grid1.EditingControl, JalroDex.TBNUmber).Text) / Grid1.CurrentRow.Cells(9).Value * 100, "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLCGSTRATE Then
                ' Rate times MDVal over 100: 9 on 950 gives 85.50. The amount-to-rate branches
                ' divide by MDVal with Decimal.Divide, so a zero base throws, the Catch below
                ' swallows it and the rate cell keeps its value.
                Grid1.CurrentRow.Cells(COLCGSTAMT).Value = Format(Decimal.Divide(Decimal.Multiply(EDVal, MDVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLCGSTAMT Then
                Grid1.CurrentRow.Cells(COLCGSTRATE).Value = Format(Decimal.Multiply(Decimal.Divide(EDVal, MDVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLSGSTRATE Then
                Grid1.CurrentRow.Cells(COLSGSTAMT).Value = Format(Decimal.Divide(Decimal.Multiply(EDVal, MDVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLSGSTAMT Then
                Grid1.CurrentRow.Cells(COLSGSTRATE).Value = Format(Decimal.Multiply(Decimal.Divide(EDVal, MDVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLIGSTRATE Then
                Grid1.CurrentRow.Cells(COLIGSTAMT).Value = Format(Decimal.Divide(Decimal.Multiply(EDVal, MDVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLIGSTAMT Then
                Grid1.CurrentRow.Cells(COLIGSTRATE).Value = Format(Decimal.Multiply(Decimal.Divide(EDVal, MDVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLSTRATE1 Then
                ' COLSTRATE1 and COLSALETAX use EXVal, so with either VAT setting on, the excise
                ' and TCS amounts enter the base.
                Grid1.CurrentRow.Cells(COLSALETAX).Value = Format(Decimal.Divide(Decimal.Multiply(EDVal, EXVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLSALETAX Then
                Grid1.CurrentRow.Cells(COLSTRATE1).Value = Format(Decimal.Multiply(Decimal.Divide(EDVal, EXVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLCESSRATE Then
                Grid1.CurrentRow.Cells(COLCESSAMT).Value = Format(Decimal.Divide(Decimal.Multiply(EDVal, MDVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLCESSAMT Then
                Grid1.CurrentRow.Cells(COLCESSRATE).Value = Format(Decimal.Multiply(Decimal.Divide(EDVal, MDVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLEXCISERATE Then
                Grid1.CurrentRow.Cells(COLEXCISEAMT).Value = Format(Decimal.Divide(Decimal.Multiply(EDVal, MDVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLEXCISEAMT Then
                Grid1.CurrentRow.Cells(COLEXCISERATE).Value = Format(Decimal.Multiply(Decimal.Divide(EDVal, MDVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLTCSRATE Then
                ' Example: rate 1 on TDSVal = 1100 writes 11.00 into COLTCSAMT.
                Grid1.CurrentRow.Cells(COLTCSAMT).Value = Format(Decimal.Divide(Decimal.Multiply(EDVal, TDSVal), 100), "#0.00")
            ElseIf Grid1.CurrentCell.ColumnIndex = COLTCSAMT Then
                Grid1.CurrentRow.Cells(COLTCSRATE).Value = Format(Decimal.Multiply(Decimal.Divide(EDVal, TDSVal), 100), "#0.00")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs for both Grid1.KeyDown and the editor's KeyDown wired above, so Enter follows the same
    ''' order while typing and while merely selecting a cell.
    ''' </summary>
    Private Sub TBKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case Grid1.CurrentCell.ColumnIndex
                ' Enter walks 0, 1, 4, 6, 8, 9, then each rate followed by its amount, skipping
                ' columns 2, 3, 5 and 7.
                Case 0
                    Grid1.CurrentCell = Grid1(1, Grid1.CurrentRow.Index)
                Case 1
                    Grid1.CurrentCell = Grid1(4, Grid1.CurrentRow.Index)
                Case 4
                    Grid1.CurrentCell = Grid1(6, Grid1.CurrentRow.Index)
                Case 6
                    Grid1.CurrentCell = Grid1.Item(8, Grid1.CurrentRow.Index)
                Case 8
                    Grid1.CurrentCell = Grid1.Item(9, Grid1.CurrentRow.Index)
                Case 9
                    Grid1.CurrentCell = Grid1(COLDRATE, Grid1.CurrentRow.Index)
                Case COLDRATE
                    Grid1.CurrentCell = Grid1(COLDAMT, Grid1.CurrentRow.Index)
                Case COLDAMT
                    Grid1.CurrentCell = Grid1(COLCGSTRATE, Grid1.CurrentRow.Index)
                Case COLCGSTRATE
                    Grid1.CurrentCell = Grid1(COLCGSTAMT, Grid1.CurrentRow.Index)
                Case COLCGSTAMT
                    Grid1.CurrentCell = Grid1(COLSGSTRATE, Grid1.CurrentRow.Index)
                Case COLSGSTRATE
                    Grid1.CurrentCell = Grid1(COLSGSTAMT, Grid1.CurrentRow.Index)
                Case COLSGSTAMT
                    Grid1.CurrentCell = Grid1(COLIGSTRATE, Grid1.CurrentRow.Index)
                Case COLIGSTRATE
                    Grid1.CurrentCell = Grid1(COLIGSTAMT, Grid1.CurrentRow.Index)
                ' From COLIGSTAMT Enter goes straight to COLCESSRATE, so COLSTRATE1 and COLSALETAX
                ' are not reached this way; once in them, Enter continues to COLCESSRATE.
                Case COLIGSTAMT
                    Grid1.CurrentCell = Grid1(COLCESSRATE, Grid1.CurrentRow.Index)
                Case COLSTRATE1
                    Grid1.CurrentCell = Grid1(COLSALETAX, Grid1.CurrentRow.Index)
                Case COLSALETAX
                    Grid1.CurrentCell = Grid1(COLCESSRATE, Grid1.CurrentRow.Index)
                Case COLCESSRATE
                    Grid1.CurrentCell = Grid1(COLCESSAMT, Grid1.CurrentRow.Index)
                Case COLCESSAMT
                    Grid1.CurrentCell = Grid1(COLEXCISERATE, Grid1.CurrentRow.Index)
                Case COLEXCISERATE
                    Grid1.CurrentCell = Grid1(COLEXCISEAMT, Grid1.CurrentRow.Index)
                Case COLEXCISEAMT
                    Grid1.CurrentCell = Grid1(COLTCSRATE, Grid1.CurrentRow.Index)
                Case COLTCSRATE
                    Grid1.CurrentCell = Grid1(COLTCSAMT, Grid1.CurrentRow.Index)
                Case COLTCSAMT
                    ' After COLTCSAMT the next existing row's column 0 is chosen; on the last row
                    ' focus goes to the new-row line.
                    If Grid1.Rows.Count - 1 > Grid1.CurrentRow.Index Then
                        Grid1.CurrentCell = Grid1(0, Grid1.CurrentRow.Index + 1)
                    Else
                        Grid1.CurrentCell = Grid1(0, Grid1.NewRowIndex)
                    End If
            End Select
        End If
        ' Left mirrors Enter for the leading columns (4 to 1, 6 to 4, 1 to 0), but from column 8
        ' onward it steps one column back, so column 8 lands on 7.
        If e.KeyCode = Keys.Left Then
            If Grid1.CurrentCell.ColumnIndex = 4 Then
                Grid1.CurrentCell = Grid1(1, Grid1.CurrentCell.RowIndex)
            ElseIf Grid1.CurrentCell.ColumnIndex = 6 Then
                Grid1.CurrentCell = Grid1(4, Grid1.CurrentCell.RowIndex)
            ElseIf Grid1.CurrentCell.ColumnIndex >= 8 Then
                Grid1.CurrentCell = Grid1(Grid1.CurrentCell.ColumnIndex - 1, Grid1.CurrentCell.RowIndex)
            ElseIf Grid1.CurrentCell.ColumnIndex = 1 Then
                Grid1.CurrentCell = Grid1(0, Grid1.CurrentCell.RowIndex)
            End If
        End If
        ' Insert leaves the grid for the other-charges box and Escape for the invoice box.
        If e.KeyCode = Keys.Insert Then
            Me.TBOTherCharges.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.TBInvoice.Focus()
        End If
    End Sub
    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' Only a left press with Ctrl held starts the move; a plain click keeps normal list
        ' behaviour.
        If e.Button = Windows.Forms.MouseButtons.Left And My.Computer.Keyboard.CtrlKeyDown Then
            ListBox1.Cursor = System.Windows.Forms.Cursors.SizeAll
            ' Releasing capture lets the default window procedure take over the mouse for the
            ' caption-style drag.
            ListBox1.Capture = False
            ' WM_NCLBUTTONDOWN on HTCAPTION: the default window procedure treats
            ' the press as a title-bar drag.
            Dim m As System.Windows.Forms.Message = System.Windows.Forms.Message.Create(ListBox1.Handle, WM_NCLBUTTONDOWN, New System.IntPtr(HTCAPTION), System.IntPtr.Zero)
            Me.DefWndProc(m)
        End If
    End Sub
    Private Sub ListBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.MouseLeave
        ListBox1.Cursor = System.Windows.Forms.Cursors.Default
        ' Stored on every mouse leave, so the last position after a drag is what ends up in
        ' My.Settings.StorePurchase.
        My.Settings.StorePurchase = ListBox1.Location
    End Sub
    Private Sub PBList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PBList1.TextChanged1
        ' Resume Next lets each remaining assignment run even if one fails, such as a missing
        ' column or a row with no current cell.
        On Error Resume Next
        DRV = PBList1.DRV
        Grid1.CurrentRow.Cells(0).Value = DRV.Item("iname1")
        ' Stock in higher units: balance over luperhu, e.g. 120 / 12 gives 10.00.
        Grid1.CurrentRow.Cells(2).Value = Format(GiveNull(DRV.Item("balance"), 0, 0) / GiveNull(DRV.Item("luperhu"), 0, 0), "#0.00")
        Grid1.CurrentRow.Cells(3).Value = DRV.Item("luname")
        Grid1.CurrentRow.Cells(5).Value = DRV.Item("huname")
        ' The item rate goes into column 7 and also seeds column 8, which the user can then
        ' change.
        Grid1.CurrentRow.Cells(7).Value = DRV.Item("rate")
        Grid1.CurrentRow.Cells(8).Value = DRV.Item("rate")
        Grid1.CurrentRow.Cells(COLCTRLNO).Value = DRV.Item("ctrlno")
        Grid1.CurrentRow.Cells(COLSTRATE).Value = DRV.Item("strate")
        ' Column 16 is the factor TBTextChanged uses between columns 4 and 6.
        Grid1.CurrentRow.Cells(16).Value = DRV.Item("luperhu")
        ' HSN is kept in COLORGHSN as loaded and copied into column 1, which Enter visits and the
        ' user may overwrite.
        Grid1.CurrentRow.Cells(COLORGHSN).Value = DRV.Item("hsn")
        Grid1.CurrentRow.Cells(1).Value = DRV.Item("hsn")
    End Sub
End Class
