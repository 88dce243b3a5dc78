' Drives the purchase-order entry grid. As a cell is typed into, its paired cell in the same row
' is recomputed: columns 4 and 6 convert through the factor in column 16, column 8 times column 6
' gives column 9, and each discount or tax rate is turned into an amount and back. The tax bases
' are built from the row's committed line value, its discount and, depending on settings, excise,
' TCS and sales tax. Enter and Escape move focus along a fixed chain (store, date, seller, then
' the grid's column order) and back again. LC lets callers redo one of these row calculations
' outside editing, and every call to it ends with PuTTotal.
Imports System.Data.SqlClient
Imports JalroDex.PBTools
Imports JalroDex
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports System.Runtime.Serialization.Formatters.Binary
Imports Newtonsoft.Json
Partial Public Class Frm_POCreate
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Column indices for each rate and its amount, with every rate directly followed by its
    ''' amount. TBTextChanged writes the other cell of whichever pair is being edited.
    ''' </summary>
    Private Const COLDRATE As Integer = 10
    Private Const COLDAMT As Integer = 11
    Private Const COLCGSTRATE As Integer = 12
    Private Const COLCGSTAMT As Integer = 13
    Private Const COLSGSTRATE As Integer = 17
    Private Const COLSGSTAMT As Integer = 18
    Private Const COLIGSTRATE As Integer = 19
    Private Const COLIGSTAMT As Integer = 20
    Private Const COLSTRATE1 As Integer = 22
    Private Const COLSALETAX As Integer = 23
    Private Const COLCESSRATE As Integer = 24
    Private Const COLCESSAMT As Integer = 25
    Private Const COLEXCISERATE As Integer = 26
    Private Const COLEXCISEAMT As Integer = 27
    Private Const COLTCSRATE As Integer = 28
    Private Const COLTCSAMT As Integer = 29
    ''' <summary>
    ''' Holds the store list as table "1", which is bound to PbCStore on load.
    ''' </summary>
    Private DS As New DataSet
    ''' <summary>
    ''' Numeric value of the text being typed, read again on each change. Val stops at the first
    ''' non-numeric character, so partial input such as "12." reads as 12.
    ''' </summary>
    Private EDVal As Decimal
    ''' <summary>
    ''' Display format for column 4 after rounding. On load it is also shown in LabelFormat.
    ''' </summary>
    Private mFMT As String
    ''' <summary>
    ''' Number of decimal places used when rounding column 4.
    ''' </summary>
    Private Rnd As Integer
    ''' <summary>
    ''' Set only after the store list is bound and its first entry selected, just before FillItems
    ''' runs.
    ''' </summary>
    Private Started As Boolean

    Friend WithEvents LabelFormat As System.Windows.Forms.Label

    ''' <summary>
    ''' Recalculates on every keystroke from the editing control, which is cast to TBNUmber. The
    ''' bases are read from the committed row cells, not from the text being typed; MDVal is the
    ''' line value in column 9 less the discount in column 11. Any exception, such as a failed cast
    ''' or no current row, is swallowed, and the row keeps whatever was written before the failure.
    ''' </summary>
    Private Sub TBTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            EDVal = Val(CType(Grid1.EditingControl, TBNUmber).Text)
            MDVal = Val(Grid1.CurrentRow.Cells(9).Value) - Val(Grid1.CurrentRow.Cells(COLDAMT).Value)
            EXVal = MDVal
            ' Sales-tax base: VATONEXCISE adds excise to it. VATONTCS is checked second, so when
            ' it is set it overrides with excise plus TCS, whatever VATONEXCISE says.
            If RSSETTING("VATONEXCISE") = True Then
                EXVal = Val(Grid1.CurrentRow.Cells(9).Value) + Val(Grid1.CurrentRow.Cells(COLEXCISEAMT).Value) - Val(Grid1.CurrentRow.Cells(COLDAMT).Value)
            End If
            If RSSETTING("VATONTCS") = True Then
                EXVal = Val(Grid1.CurrentRow.Cells(9).Value) + Val(Grid1.CurrentRow.Cells(COLEXCISEAMT).Value) + Val(Grid1.CurrentRow.Cells(COLTCSAMT).Value) - Val(Grid1.CurrentRow.Cells(COLDAMT).Value)
            End If
            ' The TCS base starts from the undiscounted line value, then adds excise and sales tax
            ' as the settings direct.
            TDSVal = Val(Grid1.CurrentRow.Cells(9).Value)
            If RSSETTING("tcsonexcise") = True Then
                TDSVal += Val(Grid1.CurrentRow.Cells(COLEXCISEAMT).Value)
            End If
            If RSSETTING("tcsonvat") = True Then
                TDSVal += Val(Grid1.CurrentRow.Cells(COLSALETAX).Value)
            End If
            ' Columns 4 and 6 convert through column 16. Typing 3 in column 6 with 12 in column 16
            ' gives 36 in column 4, rounded to Rnd places.
            If Me.Grid1.CurrentCell.ColumnIndex = 6 Then
                Grid1.CurrentRow.Cells(4).Value = Format(Math.Round(Val(CType(Grid1.EditingControl, TBNUmber).Text) * Grid1.CurrentRow.Cells(16).Value, Rnd), mFMT)
            End If
            If Me.Grid1.CurrentCell.ColumnIndex = 4 Then Grid1.CurrentRow.Cells(6).Value = Format(Val(CType(Grid1.EditingControl, TBNUmber).Text) / Grid1.CurrentRow.Cells(16).Value, "#0.0000")
            If Me.Grid1.CurrentCell.ColumnIndex = 8 Then
                Grid1.CurrentRow.Cells(9).Value = Format(Val(CType(Grid1.EditingControl, TBNUmber).Text) * Grid1.CurrentRow.Cells(6).Value, "#0.00")
            End If
            If Me.Grid1.CurrentCell.ColumnIndex = 9 Then Grid1.CurrentRow.Cells(8).Value = Format(Val(CType(Grid1.EditingControl, TBNUmber).Text) / Grid1.CurrentRow.Cells(6).Value, "#0.00")
            ' Discount works on the gross line value. A rate of 5 on 2000 in column 9 gives 100.00
            ' in column 11, and typing 100 there gives back 5.00.
            If Me.Grid1.CurrentCell.ColumnIndex = COLDRATE Then
                Grid1.CurrentRow.Cells(COLDAMT).Value = Format(Val(CType(Grid1.EditingControl, TBNUmber).Text) * Grid1.CurrentRow.Cells(9).Value / 100, "#0.00")
            ElseIf Me.Grid1.CurrentCell.ColumnIndex = COLDAMT Then
                Grid1.CurrentRow.Cells(COLDRATE).Value = Format(Val(CType(Grid1.EditingControl, TBNUmber).Text) / Grid1.CurrentRow.Cells(9).Value * 100, "#0.00")
            End If

            ' GST, cess and excise all use MDVal. With 1000 in column 9 and 100 discount, a rate
            ' of 9 gives 9 × 900 / 100 = 81.00, and typing 81 in the amount gives 9.00.
            If Me.Grid1.CurrentCell.ColumnIndex = COLCGSTRATE Then
                Grid1.CurrentRow.Cells(COLCGSTAMT).Value = Format(EDVal * MDVal / 100, "#0.00")
            ElseIf Me.Grid1.CurrentCell.ColumnIndex = COLCGSTAMT Then
                Grid1.CurrentRow.Cells(COLCGSTRATE).Value = Format(EDVal / MDVal * 100, "#0.00")
            End If
            If Me.Grid1.CurrentCell.ColumnIndex = COLSGSTRATE Then
                Grid1.CurrentRow.Cells(COLSGSTAMT).Value = Format(EDVal * MDVal / 100, "#0.00")
            ElseIf Me.Grid1.CurrentCell.ColumnIndex = COLSGSTAMT Then
                Grid1.CurrentRow.Cells(COLSGSTRATE).Value = Format(EDVal / MDVal * 100, "#0.00")
            End If
            If Me.Grid1.CurrentCell.ColumnIndex = COLIGSTRATE Then
                Grid1.CurrentRow.Cells(COLIGSTAMT).Value = Format(EDVal * MDVal / 100, "#0.00")
            ElseIf Me.Grid1.CurrentCell.ColumnIndex = COLIGSTAMT Then
                Grid1.CurrentRow.Cells(COLIGSTRATE).Value = Format(EDVal / MDVal * 100, "#0.00")
            End If
            ' Sales tax uses EXVal, so its base can include excise and TCS, depending on the
            ' settings read above.
            If Me.Grid1.CurrentCell.ColumnIndex = COLSTRATE1 Then
                Grid1.CurrentRow.Cells(COLSALETAX).Value = Format(EDVal * EXVal / 100, "#0.00")
            ElseIf Me.Grid1.CurrentCell.ColumnIndex = COLSALETAX Then
                Grid1.CurrentRow.Cells(COLSTRATE1).Value = Format(EDVal / EXVal * 100, "#0.00")
            End If

            If Me.Grid1.CurrentCell.ColumnIndex = COLCESSRATE Then
                Grid1.CurrentRow.Cells(COLCESSAMT).Value = Format(EDVal * MDVal / 100, "#0.00")
            ElseIf Me.Grid1.CurrentCell.ColumnIndex = COLCESSAMT Then
                Grid1.CurrentRow.Cells(COLCESSRATE).Value = Format(EDVal / MDVal * 100, "#0.00")
            End If
            If Me.Grid1.CurrentCell.ColumnIndex = COLEXCISERATE Then
                Grid1.CurrentRow.Cells(COLEXCISEAMT).Value = Format(EDVal * MDVal / 100, "#0.00")
            ElseIf Me.Grid1.CurrentCell.ColumnIndex = COLEXCISEAMT Then
                Grid1.CurrentRow.Cells(COLEXCISERATE).Value = Format(EDVal / MDVal * 100, "#0.00")
            End If
            ' TCS uses TDSVal, which is never reduced by the discount.
            If Me.Grid1.CurrentCell.ColumnIndex = COLTCSRATE Then
                Grid1.CurrentRow.Cells(COLTCSAMT).Value = Format(EDVal * TDSVal / 100, "#0.00")
            ElseIf Me.Grid1.CurrentCell.ColumnIndex = COLTCSAMT Then
                Grid1.CurrentRow.Cells(COLTCSRATE).Value = Format(EDVal / TDSVal * 100, "#0.00")
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Enter walks a fixed column order, from 20 through the sales tax columns 22 and 23 to cess
    ''' at 24. Columns 2, 3, 5, 7, 14–16 and 21 are skipped.
    ''' </summary>
    Private Sub TBKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        ' Enter stays in the same row until the last column, 29. From there it goes to column 0 of
        ' the next row, or of the new-row position.
        If e.KeyCode = Keys.Enter Then
            Select Case Grid1.CurrentCell.ColumnIndex
                Case 0
                    Grid1.CurrentCell = Grid1.Item(1, Grid1.CurrentRow.Index)
                Case 1
                    Grid1.CurrentCell = Grid1.Item(4, Grid1.CurrentRow.Index)
                Case 4
                    Grid1.CurrentCell = Grid1.Item(6, Grid1.CurrentRow.Index)
                Case 6
                    Grid1.CurrentCell = Grid1.Item(8, Grid1.CurrentRow.Index)
                Case 8
                    Grid1.CurrentCell = Grid1.Item(9, Grid1.CurrentRow.Index)
                Case 9
                    Grid1.CurrentCell = Grid1.Item(COLDRATE, Grid1.CurrentRow.Index)
                Case 10
                    Grid1.CurrentCell = Grid1.Item(COLDAMT, Grid1.CurrentRow.Index)
                Case 11
                    Grid1.CurrentCell = Grid1.Item(COLCGSTRATE, Grid1.CurrentRow.Index)
                Case 12
                    Grid1.CurrentCell = Grid1.Item(COLCGSTAMT, Grid1.CurrentRow.Index)
                Case 13
                    Grid1.CurrentCell = Grid1.Item(COLSGSTRATE, Grid1.CurrentRow.Index)
                Case 17
                    Grid1.CurrentCell = Grid1.Item(COLSGSTAMT, Grid1.CurrentRow.Index)
                Case 18
                    Grid1.CurrentCell = Grid1.Item(COLIGSTRATE, Grid1.CurrentRow.Index)
                Case 19
                    Grid1.CurrentCell = Grid1.Item(COLIGSTAMT, Grid1.CurrentRow.Index)
                Case 20
                    Grid1.CurrentCell = Grid1.Item(COLSTRATE1, Grid1.CurrentRow.Index)
                Case 22
                    Grid1.CurrentCell = Grid1.Item(COLSALETAX, Grid1.CurrentRow.Index)
                Case 23
                    Grid1.CurrentCell = Grid1.Item(COLCESSRATE, Grid1.CurrentRow.Index)
                Case 24
                    Grid1.CurrentCell = Grid1.Item(COLCESSAMT, Grid1.CurrentRow.Index)
                Case 25
                    Grid1.CurrentCell = Grid1.Item(COLEXCISERATE, Grid1.CurrentRow.Index)
                Case 26
                    Grid1.CurrentCell = Grid1.Item(COLEXCISEAMT, Grid1.CurrentRow.Index)
                Case 27
                    Grid1.CurrentCell = Grid1.Item(COLTCSRATE, Grid1.CurrentRow.Index)
                Case 28
                    Grid1.CurrentCell = Grid1.Item(COLTCSAMT, Grid1.CurrentRow.Index)
                Case 29
                    ' Moves down whenever a row exists below the current one. Otherwise it moves
                    ' to NewRowIndex.
                    If Grid1.Rows.Count - 1 > Grid1.CurrentRow.Index Then

                        Grid1.CurrentCell = Grid1.Item(0, Grid1.CurrentRow.Index + 1)
                    Else
                        Grid1.CurrentCell = Grid1.Item(0, Grid1.NewRowIndex)
                    End If
            End Select
        End If
        ' Left mirrors Enter only for columns 1, 4 and 6. From column 8 upward it steps back one
        ' column at a time, including the columns Enter skips.
        If e.KeyCode = Keys.Left Then
            If Me.Grid1.CurrentCell.ColumnIndex = 4 Then
                Me.Grid1.CurrentCell = Me.Grid1.Item(1, Me.Grid1.CurrentCell.RowIndex)
            ElseIf Me.Grid1.CurrentCell.ColumnIndex = 6 Then
                Me.Grid1.CurrentCell = Me.Grid1.Item(4, Me.Grid1.CurrentCell.RowIndex)
            ElseIf Me.Grid1.CurrentCell.ColumnIndex >= 8 Then
                Me.Grid1.CurrentCell = Me.Grid1.Item(Me.Grid1.CurrentCell.ColumnIndex - 1, Me.Grid1.CurrentCell.RowIndex)
            ElseIf Me.Grid1.CurrentCell.ColumnIndex = 1 Then
                Me.Grid1.CurrentCell = Me.Grid1.Item(0, Me.Grid1.CurrentCell.RowIndex)
            End If
        End If

        ' Insert jumps out of the grid to the other-charges box. Escape returns to the seller,
        ' reversing PBCSeller's Enter.
        If e.KeyCode = Keys.Insert Then
            Me.TBOTherCharges.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            PBCSeller.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Maximizes the window each time the form is activated, so a restored or resized window
    ''' returns to full size.
    ''' </summary>
    Private Sub Form_POCreate_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Form_POCreate_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Wires the word list, limits the date to today or earlier, binds the stores and fills the
    ''' items. Focus starts on the store picker.
    ''' </summary>
    Private Sub Form_POCreate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PBList1.LSTWords = ListBox1
        PBList1.SHLSTBOX = False
        ' The list count takes the value of COLIGSTAMT, which is 20.
        PBList1.ListItemsCount = COLIGSTAMT
        ListBox1.Visible = False
        LabelFormat.Text = mFMT
        ' MaxDate set to Now blocks future dates, and Today falls within that bound.
        DateTimePicker1.MaxDate = Now
        DateTimePicker1.Value = Today
        ' Loads every store, sorted by name, into table "1" of DS.
        ExecuteSQLDs(DS, "select * from store order by storename", "1", 10000000, 0, "org")
        With PbCStore
            .DataSource = DS.Tables("1")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
        ' The first store is selected before Started is set.
        SetIndex(PbCStore, 0)
        PbCStore.Refresh()
        Started = True

        FillItems()
        Me.ActiveControl = PbCStore
    End Sub

    Private Sub Buttonclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves forward through store, date, seller and grid. Escape on the date and seller
    ''' steps back one control.
    ''' </summary>
    Private Sub PbCStore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PbCStore.KeyDown
        If e.KeyCode = Keys.Enter Then
            DateTimePicker1.Focus()
        End If
    End Sub
    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then
            PBCSeller.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            PbCStore.Focus()
        End If
    End Sub
    Private Sub PBCSeller_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PBCSeller.KeyDown
        If e.KeyCode = Keys.Enter Then
            Grid1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            DateTimePicker1.Focus()
        End If
    End Sub
    Private Sub PBCSeller_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBCSeller.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Redoes one row calculation for row x, chosen by ccol. It then refreshes totals with PuTTotal
    ''' for every ccol, including values with no case.
    ''' </summary>
    Public Sub LC(ByVal x As Integer, ByVal ccol As Integer)
        Select Case ccol
            Case 3
                ' When cell 16 is zero or blank, cell 6 keeps its existing value.
                If Val(Grid1.Rows(x).Cells(16).Value) <> 0 Then Grid1.Rows(x).Cells(6).Value = Format(Val(Grid1.Rows(x).Cells(4).Value) / Val(Grid1.Rows(x).Cells(16).Value), "#0.0000")
            Case 5
                ' Inverse of case 3. With 4.5 in column 6 and 12 in column 16, column 4 becomes
                ' 54, rounded to Rnd places and formatted with mFMT.
                Grid1.Rows(x).Cells(4).Value = Format(Math.Round(Val(Grid1.Rows(x).Cells(6).Value) * Val(Grid1.Rows(x).Cells(16).Value), Rnd), mFMT)
            Case 8
                ' Only warns when column 8 differs from column 7; no cell value changes.
                If Val(Grid1.Rows(x).Cells(8).Value) <> Val(Grid1.Rows(x).Cells(7).Value) Then MsgBox("Diff.in Rate")

            Case 9
                ' Column 9 is left unchanged when column 6 is zero or blank. Otherwise 4 × 25.5
                ' gives 102, stored without formatting.
                If Val(Grid1.Rows(x).Cells(6).Value) <> 0 Then Grid1.Rows(x).Cells(9).Value = Val(Grid1.Rows(x).Cells(6).Value) * Val(Grid1.Rows(x).Cells(8).Value)

        End Select
        PuTTotal()
    End Sub
End Class
