' Keeps paired cells of the current Grid1 row in step while a number is typed, and drives keyboard
' movement through the grid's entry columns. TBTextChanged reads the typed value and derives
' taxable bases from the row's stored cell values and RSSETTING flags. It then writes the partner
' cell of whichever column is being edited. TBKeyDown walks Enter through a fixed column chain,
' steps Left back to the previous entry column, and hands Insert and Escape to other controls.
Imports JalroDex
Partial Public Class Frm_POEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the text of the grid's editing control, read as TBNUmber, so partner cells update on
    ''' every keystroke rather than after the edit is committed. Any exception, such as a failed
    ''' cast or no current row, ends the update silently; cells already written before it keep their
    ''' new values.
    ''' </summary>
    Private Sub TBTextChanged(sender As System.Object, e As System.EventArgs)
        Try
            EDVal = Val(CType(Grid1.EditingControl, TBNUmber).Text)
            ' The bases are computed first, from the cells' stored values, so while column 9
            ' itself is being edited they still use its previous value. MDVal is column 9 less the
            ' discount amount; for example, 1000 less 100 gives 900.
            MDVal = Val(Grid1.CurrentRow.Cells(9).Value) - Val(Grid1.CurrentRow.Cells(COLDAMT).Value)
            ' EXVal, the base for the sale tax pair, starts equal to MDVal and is widened by the
            ' settings below.
            EXVal = MDVal
            If RSSETTING!VATONEXCISE = True Then
                EXVal = Val(Grid1.CurrentRow.Cells(9).Value) + Val(Grid1.CurrentRow.Cells(COLEXCISEAMT).Value) - Val(Grid1.CurrentRow.Cells(COLDAMT).Value)
            End If
            ' Checked after the excise flag and recomputed in full, so when VATONTCS is on it
            ' overrides the excise-only base and always includes excise as well as TCS.
            If RSSETTING!VATONTCS = True Then
                EXVal = Val(Grid1.CurrentRow.Cells(9).Value) + Val(Grid1.CurrentRow.Cells(COLEXCISEAMT).Value) + Val(Grid1.CurrentRow.Cells(COLTCSAMT).Value) - Val(Grid1.CurrentRow.Cells(COLDAMT).Value)
            End If
            ' TDSVal, the base for the TCS pair, starts from column 9 before any discount, then
            ' adds excise and sale tax when the matching flags are on.
            TDSVal = Val(Grid1.CurrentRow.Cells(9).Value)
            If RSSETTING!tcsonexcise = True Then
                TDSVal += Val(Grid1.CurrentRow.Cells(COLEXCISEAMT).Value)
            End If
            If RSSETTING!tcsonvat = True Then
                TDSVal += Val(Grid1.CurrentRow.Cells(COLSALETAX).Value)
            End If

            ' Columns 4 and 6 convert through the factor in column 16: column 4 is column 6 times
            ' that factor, rounded by Math.Round with Rnd and formatted with mFMT. The reverse
            ' keeps four decimals.
            If Grid1.CurrentCell.ColumnIndex = 6 Then
                Grid1.CurrentRow.Cells(4).Value = Format(Math.Round(Val(CType(Grid1.EditingControl, TBNUmber).Text) * Grid1.CurrentRow.Cells(16).Value, Rnd), mFMT)
            End If
            If Grid1.CurrentCell.ColumnIndex = 4 Then
                Grid1.CurrentRow.Cells(6).Value = Format(Val(CType(Grid1.EditingControl, TBNUmber).Text) / Grid1.CurrentRow.Cells(16).Value, "#0.0000")
            End If
            ' Columns 8 and 9 are linked through column 6: column 9 is column 8 times column 6,
            ' and typing in column 9 divides back by column 6.
            If Grid1.CurrentCell.ColumnIndex = 8 Then
                Grid1.CurrentRow.Cells(9).Value = Format(Val(CType(Grid1.EditingControl, TBNUmber).Text) * Grid1.CurrentRow.Cells(6).Value, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = 9 Then
                Grid1.CurrentRow.Cells(8).Value = Format(Val(CType(Grid1.EditingControl, TBNUmber).Text) / Grid1.CurrentRow.Cells(6).Value, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLDRATE Then
                Grid1.CurrentRow.Cells(COLDAMT).Value = Format(Val(CType(Grid1.EditingControl, TBNUmber).Text) * Grid1.CurrentRow.Cells(9).Value / 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLDAMT Then
                Grid1.CurrentRow.Cells(COLDRATE).Value = Format(Val(CType(Grid1.EditingControl, TBNUmber).Text) / Grid1.CurrentRow.Cells(9).Value * 100, "#0.00")
            End If
            ' Each rate column sets its amount as a percentage of the base, and each amount column
            ' sets the rate back. With MDVal 900, typing 18 as the CGST rate writes 162.00, and
            ' typing 162 as the amount writes 18.00.
            If Grid1.CurrentCell.ColumnIndex = COLCGSTRATE Then
                Grid1.CurrentRow.Cells(COLCGSTAMT).Value = Format(EDVal * MDVal / 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLCGSTAMT Then
                Grid1.CurrentRow.Cells(COLCGSTRATE).Value = Format(EDVal / MDVal * 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLSGSTRATE Then
                Grid1.CurrentRow.Cells(COLSGSTAMT).Value = Format(EDVal * MDVal / 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLSGSTAMT Then
                Grid1.CurrentRow.Cells(COLSGSTRATE).Value = Format(EDVal / MDVal * 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLIGSTRATE Then
                Grid1.CurrentRow.Cells(COLIGSTAMT).Value = Format(EDVal * MDVal / 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLIGSTAMT Then
                Grid1.CurrentRow.Cells(COLIGSTRATE).Value = Format(EDVal / MDVal * 100, "#0.00")
            End If
            ' Sale tax uses EXVal rather than MDVal, so excise and TCS can be taxed when the
            ' settings ask for it.
            If Grid1.CurrentCell.ColumnIndex = COLSTRATE1 Then
                Grid1.CurrentRow.Cells(COLSALETAX).Value = Format(EDVal * EXVal / 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLSALETAX Then
                Grid1.CurrentRow.Cells(COLSTRATE1).Value = Format(EDVal / EXVal * 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLCESSRATE Then
                Grid1.CurrentRow.Cells(COLCESSAMT).Value = Format(EDVal * MDVal / 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLCESSAMT Then
                Grid1.CurrentRow.Cells(COLCESSRATE).Value = Format(EDVal / MDVal * 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLEXCISERATE Then
                Grid1.CurrentRow.Cells(COLEXCISEAMT).Value = Format(EDVal * MDVal / 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLEXCISEAMT Then
                Grid1.CurrentRow.Cells(COLEXCISERATE).Value = Format(EDVal / MDVal * 100, "#0.00")
            End If
            ' TCS uses TDSVal, which ignores the discount.
            If Grid1.CurrentCell.ColumnIndex = COLTCSRATE Then
                Grid1.CurrentRow.Cells(COLTCSAMT).Value = Format(EDVal * TDSVal / 100, "#0.00")
            End If
            If Grid1.CurrentCell.ColumnIndex = COLTCSAMT Then
                Grid1.CurrentRow.Cells(COLTCSRATE).Value = Format(EDVal / TDSVal * 100, "#0.00")
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TBKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves along a fixed order of entry columns and skips columns 2, 3, 5, 7, 14 to
            ' 16 and 21. Case labels are literal indexes while most targets are column constants,
            ' so the chain only continues where a target equals a later case label.
            Select Case Grid1.CurrentCell.ColumnIndex
                Case 0
                    Grid1.CurrentCell = Grid1(1, Grid1.CurrentRow.Index)
                Case 1
                    Grid1.CurrentCell = Grid1(4, Grid1.CurrentRow.Index)
                Case 4
                    Grid1.CurrentCell = Grid1(6, Grid1.CurrentRow.Index)
                Case 6
                    Grid1.CurrentCell = Grid1(8, Grid1.CurrentRow.Index)
                Case 8
                    Grid1.CurrentCell = Grid1(9, Grid1.CurrentRow.Index)
                Case 9
                    Grid1.CurrentCell = Grid1(COLDRATE, Grid1.CurrentRow.Index)
                Case 10
                    Grid1.CurrentCell = Grid1(COLDAMT, Grid1.CurrentRow.Index)
                Case 11
                    Grid1.CurrentCell = Grid1(COLCGSTRATE, Grid1.CurrentRow.Index)
                Case 12
                    Grid1.CurrentCell = Grid1(COLCGSTAMT, Grid1.CurrentRow.Index)
                Case 13
                    Grid1.CurrentCell = Grid1(COLSGSTRATE, Grid1.CurrentRow.Index)
                Case 17
                    Grid1.CurrentCell = Grid1(COLSGSTAMT, Grid1.CurrentRow.Index)
                Case 18
                    Grid1.CurrentCell = Grid1(COLIGSTRATE, Grid1.CurrentRow.Index)
                Case 19
                    Grid1.CurrentCell = Grid1(COLIGSTAMT, Grid1.CurrentRow.Index)
                Case 20
                    Grid1.CurrentCell = Grid1(COLSTRATE1, Grid1.CurrentRow.Index)
                Case 22
                    Grid1.CurrentCell = Grid1(COLSALETAX, Grid1.CurrentRow.Index)
                Case 23
                    Grid1.CurrentCell = Grid1(COLCESSRATE, Grid1.CurrentRow.Index)
                Case 24
                    Grid1.CurrentCell = Grid1(COLCESSAMT, Grid1.CurrentRow.Index)
                Case 25
                    Grid1.CurrentCell = Grid1(COLEXCISERATE, Grid1.CurrentRow.Index)
                Case 26
                    Grid1.CurrentCell = Grid1(COLEXCISEAMT, Grid1.CurrentRow.Index)
                Case 27
                    Grid1.CurrentCell = Grid1(COLTCSRATE, Grid1.CurrentRow.Index)
                Case 28
                    Grid1.CurrentCell = Grid1(COLTCSAMT, Grid1.CurrentRow.Index)
                ' Column 29 ends a row: Enter goes to column 0 of the next row, or of the grid's
                ' new row when the current row is the last one.
                Case 29
                    If Grid1.Rows.Count - 1 > Grid1.CurrentRow.Index Then
                        Grid1.CurrentCell = Grid1(0, Grid1.CurrentRow.Index + 1)
                    Else
                        Grid1.CurrentCell = Grid1(0, Grid1.NewRowIndex)
                    End If
            End Select
        End If
        ' Left mirrors the Enter chain for the early columns. From column 8 onward it simply steps
        ' one column back, and column 0 has no move.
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
        ' Insert moves focus out of the grid to TBOTherCharges, and Escape moves it to PBCSeller.
        If e.KeyCode = Keys.Insert Then
            TBOTherCharges.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            PBCSeller.Focus()
        End If
    End Sub
End Class
