' Records a store purchase. Grid rows with a nonzero quantity (column 4) and a nonzero column 6
' are copied into a scratch table cloned from DUMMYSP. One SQL batch then runs spstpur with that
' table's name and the header fields, and reads back the new bill's control number. That number
' drives printing and the optional immediate issue, after which the form resets and the scratch
' table is dropped. The grid handlers move the cursor between columns after each edit, default the
' CGST and SGST rates to half of the COLSTRATE value, and keep the PBList1 picker over column 0 of
' the current row.
Option Compare Text
Partial Public Class Frm_StorePurchase
    Inherits System.Windows.Forms.Form

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        PuTTotal()
        Try
            Dim bGstRegistered As Short
            Dim nGstReglist As Integer
            Dim sSupplierName As String
            Dim sSupplierGSTIN As String
            Dim StmPrate As Integer
            ' StmPrate is 0 for cash in hand and 2 for other cash purchases. For credit purchases
            ' it is the stmode column of the selected supplier's row.
            If RBCash.Checked = True Then
                If RBCashInHand.Checked Then
                    StmPrate = 0
                Else
                    StmPrate = 2
                End If
            Else
                drv = ComboBoxSuppliers.SelectedItem
                StmPrate = drv.Item("stmode")
            End If
            ' The table name is "xxxIT" plus RandFile's result, so each posting works in its own
            ' table. DROPfile runs first because SELECT INTO fails when the target table already
            ' exists.
            Dim NTB As String = "xxxIT" & RandFile()
            DROPfile(NTB)
            TempTables(NTB)
            Dim flage As Boolean = False
            ExecuteSQL("SELECT * INTO " & NTB & " FROM DUMMYSP", 0, 999999999, "org")
            ' Rows that are blank or zero in column 4 or column 6 are skipped. sno is X + 1, so
            ' grid row 0 is stored as 1. glactno, OLDQTY and OLDCTRLNO are always written as 0.
            For X = 0 To Grid1.Rows.Count - 1
                If GiveNull(Grid1.Rows(X).Cells(4).Value, 0, 1) <> 0 And GiveNull(Grid1.Rows(X).Cells(6).Value, 0, 1) <> 0 Then
                    ' Str(Val(...)) always writes a period as the decimal point whatever the
                    ' culture, which the SQL literal needs. Val gives 0 for text that does not
                    ' start with a number.
                    ExecuteSQL("insert into " & NTB & " (sno,ctrlno,qty,price,glactno,drate,damt,CGSTrate,CGSTAMT,SGSTRATE,SGSTAMT,IGSTRATE,IGSTAMT,STRATE,SALETAX,cessrate,cessamt,OLDQTY,OLDCTRLNO,exciserate,exciseamt,tcsrate,tcsamt) values (" & X + 1 & "," & Str(Val(Grid1.Rows(X).Cells(COLCTRLNO).Value)) & "," & Str(Val(Grid1.Rows(X).Cells(4).Value)) & "," & Str(Val(Grid1.Rows(X).Cells(9).Value)) & ",0," & Str(Val(Grid1.Rows(X).Cells(COLDRATE).Value)) & "," & Str(Val(Grid1.Rows(X).Cells(COLDAMT).Value)) & "," & Val(Grid1.Rows(X).Cells(COLCGSTRATE).Value) & "," & Val(Grid1.Rows(X).Cells(COLCGSTAMT).Value) & "," & Val(Grid1.Rows(X).Cells(COLSGSTRATE).Value) & "," & Val(Grid1.Rows(X).Cells(COLSGSTAMT).Value) & "," & Val(Grid1.Rows(X).Cells(COLIGSTRATE).Value) & "," & Val(Grid1.Rows(X).Cells(COLIGSTAMT).Value) & "," & Val(Grid1.Rows(X).Cells(COLSTRATE1).Value) & "," & Val(Grid1.Rows(X).Cells(COLSALETAX).Value) & "," & Val(Grid1.Rows(X).Cells(COLCESSRATE).Value) & "," & Val(Grid1.Rows(X).Cells(COLCESSAMT).Value) & ",0,0," & Val(Grid1.Rows(X).Cells(COLEXCISERATE).Value) & "," & Val(Grid1.Rows(X).Cells(COLEXCISEAMT).Value) & "," & Val(Grid1.Rows(X).Cells(COLTCSRATE).Value) & "," & Val(Grid1.Rows(X).Cells(COLTCSAMT).Value) & ")", 0, 999999999, "org")

                    SQL = (GiveNull(Grid1.Rows(X).Cells(COLORGHSN).Value, "", 0).ToString.Trim)
                    SQL = Givenothing(Grid1.Rows(X).Cells(1).Value, "").ToString.Trim
                    ' When the HSN in column 1 differs from the item's original HSN in COLORGHSN,
                    ' the item master is updated to the new value, with single quotes doubled.
                    If (GiveNull(Grid1.Rows(X).Cells(COLORGHSN).Value, "", 0).ToString.Trim) <> Givenothing(Grid1.Rows(X).Cells(1).Value, "").ToString.Trim Then ExecuteSQL("update storeitems set hsn='" & Replace(Grid1.Rows(X).Cells(1).Value & "", "'", "''") & "' where ctrlno=" & Str(Val(Grid1.Rows(X).Cells(COLCTRLNO).Value)), 0, 999999999, "org")
                    ' flage turns True at the first included row with a positive quantity and
                    ' stays True, so one such row is enough to post.
                    If Not flage Then flage = Val(Grid1.Rows(X).Cells(4).Value) > 0
                End If
            Next
            ' The raised error is caught below, and only its message is shown.
            If flage = False Then Err.Raise(vbObjectError + 513, "MyProj.MyObject", "Nothing to post with")
            ' 0 marks a cash purchase and 1 a credit purchase. The same value is passed to
            ' spstpur.
            bGstRegistered = IIf(RBCash.Checked = True, 0, 1)
            If bGstRegistered = 0 Then
                sSupplierName = TBSupplierName.Text
                sSupplierGSTIN = TBGSIN.Text
                nGstReglist = CBGSTRegistered.CheckState
                ' The seller name and GSTIN are only required when CBGSTRegistered is not
                ' unchecked. Each failed check exits before anything is posted.
                If nGstReglist <> 0 Then

                    If sSupplierName = "" Then
                        MsgBox("Cash Purchase Seller Name must be provided")
                        Exit Sub
                    End If


                    If sSupplierGSTIN = "" Then
                        MsgBox("Cash Purchase sellers GSTIN must be provided")
                        Exit Sub
                    End If

                    If sSupplierGSTIN.Length < COLSTRATE Then
                        MsgBox("Cash Purchase sellers GSTIN is invalid")
                        Exit Sub
                    End If
                End If
            Else
                ' Credit purchases send an empty seller name, an empty GSTIN and a registration
                ' flag of 0.
                sSupplierGSTIN = ""
                sSupplierName = ""
                nGstReglist = 0
            End If


            Dim nPartyctrlno As Integer = 0
            Dim nDebtorctrlno As Integer = 0
            ' Only credit purchases pass the supplier combo's SelectedValue as the debtor. The
            ' party number is 0 in every case.
            If RBCredit.Checked Then
                nDebtorctrlno = ComboBoxSuppliers.SelectedValue
                nPartyctrlno = 0
            End If
            Dim sToBeCharged As String = IIf(CheckBoxImmediateIssue.Checked, "Y", "N")
            ' The batch declares @bctrlno and, when the form was filled from a purchase order,
            ' sets that order's status to 'Y'. It then runs spstpur with positional arguments, so
            ' their order must match the procedure's parameters.
            SQL = "declare @bctrlno numeric " & IIf(mPurchaseOrder, "update storepurchaseorder set status='Y' where pono=" & Val(TBPONO.Text), "") & "  exec spstpur " & ComboBoxStores.SelectedValue.ToString & ",'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "',"
            SQL = SQL & NTB & "," & Val(TBSaleTax.Text) & "," & bGstRegistered & "," & nPartyctrlno & ","
            ' The flag after @bctrlno is 0 only for cash in hand, so credit also sends 1. The
            ' closing select returns @bctrlno as a one-row result named bctrlno.
            SQL = SQL & nDebtorctrlno & ",'" & Replace(TBInvoice.Text.Trim, "'", "''") & "','" & User.Name & "'," & Val(TBOTherCharges.Text) & "," & Val(TBDiscount.Text) & "," & Str(StmPrate) & ",@bctrlno out," & IIf(RBCashInHand.Checked, 0, 1) & ",'" & sToBeCharged & "'," & nGstReglist & ",'" & Replace(sSupplierName, "'", "''") & "','" & Replace(sSupplierGSTIN, "'", "''") & "' select bctrlno=@bctrlno"
            ' If no row comes back, the method exits with the grid still filled.
            Dim k As DataRow = GetDR(SQL, 0, 1)
            If Not IsNothing(k) Then
                ' The new bill number is kept in G_BCtrlno. When CBPrinter is ticked it is passed
                ' to PrintPchln; otherwise StorePurchaseBillPrint runs.
                G_BCtrlno = k("bctrlno")
                If CBPrinter.Checked Then
                    PrintPchln(G_BCtrlno, 1)
                Else
                    StorePurchaseBillPrint()
                End If
            Else
                Exit Sub
            End If
            If CheckBoxImmediateIssue.Checked Then
                IssueImmediate()
            End If
            ' The form resets only after a successful post. Clearing mPurchaseOrder stops the next
            ' posting from updating the purchase order again.
            TBInvoice.Text = ""
            mPurchaseOrder = False
            Grid1.Rows.Clear()
            Grid1.Focus()
            TBOTherCharges.Text = ""
            PuTTotal()
            RBCash.Focus()
            ' The scratch table is dropped last, after printing and issue have run.
            DROPfile(NTB)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FillItems()
    End Sub

    Private Sub TBDiscount_KeyDown(sender As Object, e As KeyEventArgs) Handles TBDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves on to the outlet combo when immediate issue is ticked, and otherwise to
            ' the update button. Escape steps back to other charges.
            If CheckBoxImmediateIssue.Checked Then ComboBoxOutlet.Focus() Else ButtonUpdate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then TBOTherCharges.Focus()
    End Sub


    Private Sub TBDiscount_TextChanged(sender As Object, e As EventArgs) Handles TBDiscount.TextChanged
        PuTTotal()
    End Sub

    ''' <summary>
    ''' The picker's keys work as follows. Enter returns to column 1 of the same row. Left jumps to
    ''' the IGST amount of the row above, or beeps on row 0. Insert goes to other charges, and
    ''' Escape goes to the invoice box.
    ''' </summary>
    Private Sub PBList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBList1.KeyDown1
        If e.keycode = Keys.Enter Then
            Grid1.currentcell = Grid1.Item(1, Grid1.CurrentRow.Index)
            Grid1.Focus()
            Exit Sub
        End If

        If e.keycode = Keys.Left Then
            If Grid1.CurrentRow.Index > 0 Then
                Grid1.currentcell = Grid1.Item(COLIGSTAMT, Grid1.CurrentRow.Index - 1)
                Grid1.Focus()
            Else
                Beep()
                Exit Sub
            End If
        End If


        If e.keycode = Keys.Insert Then
            TBOTherCharges.Focus()
            TBOTherCharges.Focus()

        End If

        If e.keycode = Keys.Escape Then
            TBInvoice.Focus()
        End If
    End Sub

    Private Sub Grid1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellEndEdit
        ' Any failure while moving the current cell is ignored.
        On Error Resume Next
        ' The switch reads CurrentCell, which at this point is still the cell just edited. Each
        ' case picks the column that receives the cursor next.
        Select Case Grid1.Currentcell.ColumnIndex
            Case 0
                Grid1.currentcell = Grid1.Item(1, Grid1.CurrentRow.Index)
            Case 1
                Grid1.currentcell = Grid1.Item(3, Grid1.CurrentRow.Index)
            Case 4
                Grid1.currentcell = Grid1.Item(5, Grid1.CurrentRow.Index)
            Case 6
                Grid1.currentcell = Grid1.Item(7, Grid1.CurrentRow.Index)
            Case 8
                Grid1.currentcell = Grid1.Item(8, Grid1.CurrentRow.Index)
            Case 9
                Grid1.currentcell = Grid1.Item(9, Grid1.CurrentRow.Index)
            Case 10
                Grid1.currentcell = Grid1.Item(COLDRATE, Grid1.CurrentRow.Index)
            Case 11
                Grid1.currentcell = Grid1.Item(COLDAMT, Grid1.CurrentRow.Index)
            Case 12
                Grid1.currentcell = Grid1.Item(COLCGSTRATE, Grid1.CurrentRow.Index)
            Case 13
                Grid1.currentcell = Grid1.Item(COLCGSTAMT, Grid1.CurrentRow.Index)
            Case 17
                Grid1.currentcell = Grid1.Item(COLSGSTRATE, Grid1.CurrentRow.Index)
            Case 18
                Grid1.currentcell = Grid1.Item(COLSGSTAMT, Grid1.CurrentRow.Index)
            Case 19
                Grid1.currentcell = Grid1.Item(COLIGSTRATE, Grid1.CurrentRow.Index)
            Case 20
                Grid1.currentcell = Grid1.Item(COLIGSTAMT, Grid1.CurrentRow.Index)
            Case 15
                Grid1.currentcell = Grid1.Item(COLSTRATE, Grid1.CurrentRow.Index)
            Case 23
                Grid1.currentcell = Grid1.Item(COLSALETAX, Grid1.CurrentRow.Index)
            Case 24
                Grid1.currentcell = Grid1.Item(COLCESSRATE, Grid1.CurrentRow.Index)
            Case 25
                Grid1.currentcell = Grid1.Item(COLCESSAMT, Grid1.CurrentRow.Index)
            Case 26
                Grid1.currentcell = Grid1.Item(COLEXCISERATE, Grid1.CurrentRow.Index)
            Case 27
                Grid1.currentcell = Grid1.Item(COLEXCISEAMT, Grid1.CurrentRow.Index)
            Case 28
                Grid1.currentcell = Grid1.Item(COLTCSRATE, Grid1.CurrentRow.Index)
            Case 29
                Grid1.currentcell = Grid1.Item(COLTCSAMT, Grid1.CurrentRow.Index)
        End Select
    End Sub

    Private Sub Grid1_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEnter
        ' Rates are filled in as each column is entered rather than after it is edited.
        Dim col As Long = Grid1.CurrentCell.ColumnIndex
        Dim RI As Integer = Grid1.CurrentCell.RowIndex
        Select Case col
            Case 12
                ' An empty or zero CGST rate is filled with half the COLSTRATE rate, so 18 becomes
                ' 9. A nonzero rate that is already there is kept.
                If Val(Grid1.Rows(RI).Cells(COLSTRATE).Value) <> 0 Then
                    If GiveNull(Grid1.Rows(RI).Cells(COLCGSTRATE).Value, 0, 0) = 0 Then Grid1.Rows(RI).Cells(COLCGSTRATE).Value = Val(Grid1.Rows(RI).Cells(COLSTRATE).Value) / 2
                End If
            Case 17
                ' The same halving fills the SGST rate, so a COLSTRATE of 18 gives CGST 9 and SGST
                ' 9.
                If Val(Grid1.Rows(RI).Cells(COLSTRATE).Value) <> 0 Then
                    If GiveNull(Grid1.Rows(RI).Cells(COLSGSTRATE).Value, 0, 0) = 0 Then Grid1.Rows(RI).Cells(COLSGSTRATE).Value = Val(Grid1.Rows(RI).Cells(COLSTRATE).Value) / 2
                End If
        End Select

        ' The picker shows only on column 0. It starts with the cell's current text and takes the
        ' focus.
        PBList1.Visible = Grid1.CurrentCell.ColumnIndex = 0
        If Grid1.CurrentCell.ColumnIndex = 0 Then
            PBList1.TXTSelection.Text = (Givenothing(Grid1.CurrentRow.Cells(0).Value, ""))
            PBList1.Focus()
        End If
    End Sub

    Private Sub Grid1_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellLeave
        ' LC receives the row and column of the cell being left.
        LC(e.RowIndex, e.ColumnIndex)
    End Sub


    Private Sub Grid1_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        ' The header row paints with index -1 and is skipped.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 0 Then
            If Not IsNothing(Grid1.CurrentRow) Then
                ' The picker is placed only while the current cell's own column 0 is painted.
                ' Adding the grid's location converts the cell bounds into the form's coordinates,
                ' so scrolling or resizing keeps it over the cell.
                If Grid1.CurrentCell.RowIndex = e.RowIndex And Grid1.CurrentCell.ColumnIndex = 0 Then
                    PBList1.Location = New System.Drawing.Point(Grid1.Location.X + e.CellBounds.X, e.CellBounds.Y + Grid1.Location.Y)
                    PBList1.Size = New System.Drawing.Size(e.CellBounds.Width, e.CellBounds.Height)
                End If
            End If
        End If
    End Sub

End Class
