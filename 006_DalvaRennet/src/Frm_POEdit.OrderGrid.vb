' Option Compare Text makes string comparisons here case-insensitive, so a status of "d" or "y" is
' caught like "D" or "Y". This partial form edits an existing purchase order. On load it reads the
' order header into the form-level DR and stops with a message if the order is deleted or
' processed. Otherwise it binds the store list and calls BRetrieve, which fills Grid1 with the
' saved lines and puts the cursor on a blank row. While editing, the PBList1 picker sits over
' column 0 and fills the row from the chosen item, and CellEndEdit moves focus to the next column.
' The methods share DR, DS, mrow and G_PONO, so Load must set DR before BRetrieve reads it.
Option Compare Text

Imports JalroDex
Imports PowerReports
Imports DalvaRen.net.Module_MouseWheel

Partial Public Class Frm_POEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the Pre_Vou array reference while SaveCurrentPosting runs so it can be put back
    ''' afterwards; only the reference is copied, not the inner arrays.
    ''' </summary>
    Dim Pre_Vou1()() As Object

    Sub BRetrieve()
        ' The order's saved lines go into table "x" of the shared DS, beside table "1" that
        ' PbCStore is bound to, so the combo's source is not replaced.
        ExecuteSQLDs(DS, "select * from storepohist where pono=" & G_PONO, "x", 10000000)

        ' DR here is still the form-level header row read in Load; the DR declared inside the loop
        ' hides it only within the loop.
        PbCStore.SelectedValue = DR("storeno")
        PBCSeller.SelectedValue = DR("seller")

        TBSaleTax.Text = DR("saletax")
        TBDiscount.Text = DR("discount")
        TBOTherCharges.Text = DR("otherchgs")

        With DS.Tables("x")
            For I = 0 To .Rows.Count - 1

                ' Rows.Add returns the new row's index; mrow keeps the last one so the code after
                ' the loop can find the blank row that follows it.
                mrow = Grid1.Rows.Add
                ' The balance comes from the
                ' stock row for m_FY only.
                SQL = "select '.' + rtrim(iname) + '.' iname1,*,(select balance from storeprimary where ictrlno=storeitems.ctrlno and fy=" & m_FY & ") balance from storeitems where ctrlno = " & DS.Tables("x").Rows(I).Item("ctrlno") & " order by iname"
                Dim DR As DataRow = GetDR(SQL)

                Grid1.Rows(mrow).Cells(COLCTRLNO).Value = DS.Tables("x").Rows(I).Item("ctrlno")
                Grid1.Rows(mrow).Cells(0).Value = DR("iname")
                Grid1.Rows(mrow).Cells(1).Value = "."
                If I = 7 Then DR = DR
                Grid1.Rows(mrow).Cells(3).Value = DR("LUNAME")
                Grid1.Rows(mrow).Cells(5).Value = DR("HUNAME")
                Grid1.Rows(mrow).Cells(16).Value = DR("LUPERHU")
                ' Stock balance is held in the lower unit and shown in the higher unit, e.g.
                ' balance 36 with LUPERHU 12 gives 3.
                Grid1.Rows(mrow).Cells(2).Value = GiveNull(DR("BALANCE"), 0, 0) / DR("LUPERHU")
                Grid1.Rows(mrow).Cells(4).Value = DS.Tables("x").Rows(I).Item("qty")
                ' The saved rate goes into both column 7 and column 8.
                Grid1.Rows(mrow).Cells(7).Value = DS.Tables("x").Rows(I).Item("rate")
                Grid1.Rows(mrow).Cells(8).Value = DS.Tables("x").Rows(I).Item("rate")
                ' Quantity is divided by the same factor for column 6, e.g. qty 24 with LUPERHU 12
                ' gives 2.
                Grid1.Rows(mrow).Cells(6).Value = DS.Tables("x").Rows(I).Item("qty") / DR("LUPERHU")
                Grid1.Rows(mrow).Cells(9).Value = DS.Tables("x").Rows(I).Item("price")
                Grid1.Rows(mrow).Cells(COLDRATE).Value = DS.Tables("x").Rows(I).Item("drate")
                Grid1.Rows(mrow).Cells(COLDAMT).Value = DS.Tables("x").Rows(I).Item("damt")
                Grid1.Rows(mrow).Cells(COLCGSTRATE).Value = DS.Tables("x").Rows(I).Item("cgstrate")
                Grid1.Rows(mrow).Cells(COLCGSTAMT).Value = DS.Tables("x").Rows(I).Item("cgstamt")
                Grid1.Rows(mrow).Cells(COLSGSTRATE).Value = DS.Tables("x").Rows(I).Item("sgstrate")
                Grid1.Rows(mrow).Cells(COLSGSTAMT).Value = DS.Tables("x").Rows(I).Item("sgstamt")
                Grid1.Rows(mrow).Cells(COLIGSTRATE).Value = DS.Tables("x").Rows(I).Item("igstrate")
                Grid1.Rows(mrow).Cells(COLIGSTAMT).Value = DS.Tables("x").Rows(I).Item("igstamt")

            Next I

        End With

        ' A blank row is added after the loaded lines, so MR = mrow + 1 is its index; with three
        ' loaded lines, mrow is 2 and MR is 3.
        Grid1.Rows.Add()
        Dim MC, MR As Integer
        MC = 0
        MR = mrow + 1

        Grid1.CurrentCell = Grid1(MC, MR)
        Grid1.Focus()
        Dim rowheight = Grid1.Rows(MR).Height
        ' The cell rectangle is relative to the grid, so the grid's Left and Top, one row height
        ' and a further 70 pixels down are added before the point is used as the cursor position.
        Dim RECT As Rectangle = Grid1.GetCellDisplayRectangle(MC, MR, False)
        RECT.X += Grid1.Left
        RECT.Y += Grid1.Top + rowheight

        Cursor.Position = New Point(RECT.X, RECT.Y + 70)
        Grid1.CurrentCell = Grid1(MC, MR)

        ' The pair of calls with &H2 and &H4 is made twice at the placed cursor, followed by two
        ' Enter keystrokes; the cursor must be moved first, so the order of these steps matters.
        apimouse_event(&H2, 0, 0, 0, 0)
        apimouse_event(&H4, 0, 0, 0, 0)
        apimouse_event(&H2, 0, 0, 0, 0)
        apimouse_event(&H4, 0, 0, 0, 0)
        My.Computer.Keyboard.SendKeys("{ENTER}")
        My.Computer.Keyboard.SendKeys("{ENTER}")

    End Sub
    ''' <summary>
    ''' Repeats the blank-row placement at the end of BRetrieve, using whatever mrow holds at call
    ''' time. It reads CurrentRow.Height, so a current row must exist, and it sets CurrentCell only
    ''' after moving the cursor.
    ''' </summary>
    Sub FINDGRID1PLACE()


        Grid1.Rows.Add()
        Dim MC, MR As Integer
        MC = 0
        MR = mrow + 1
        Dim rowheight = Grid1.CurrentRow.Height
        Dim RECT As Rectangle = Grid1.GetCellDisplayRectangle(MC, MR, False)
        RECT.X += Grid1.Left
        RECT.Y += Grid1.Top + rowheight

        Cursor.Position = New Point(RECT.X, RECT.Y + 70)
        Grid1.CurrentCell = Grid1(MC, MR)

        apimouse_event(&H2, 0, 0, 0, 0)
        apimouse_event(&H4, 0, 0, 0, 0)
        apimouse_event(&H2, 0, 0, 0, 0)
        apimouse_event(&H4, 0, 0, 0, 0)
        My.Computer.Keyboard.SendKeys("{ENTER}")
        My.Computer.Keyboard.SendKeys("{ENTER}")

    End Sub

    Private Sub Frm_POEdit_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form returns to maximized whenever it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_POEdit_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Frm_POEdit_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        PBList1.LSTWords = ListBox1
        PBList1.SHLSTBOX = False

        ' The picker is given COLIGSTAMT as its item count, tying its width to the grid's column
        ' layout.
        PBList1.ListItemsCount = COLIGSTAMT
        ListBox1.Visible = False

        LabelFormat.Text = mFMT

        ' Fills the form-level DR that BRetrieve reads for store, seller, sales tax, discount and
        ' other charges.
        DR = GetDR("select * from storepurchaseorder where pono=" & G_PONO)
        If DR("status") = "D" Then
            MsgBox("This is deleted Purchae Ordeer")
        ElseIf DR("status") = "Y" Then
            MsgBox("This is processed Purchae Ordeer")
        Else

            ExecuteSQLDs(DS, "select * from store order by storename", "1", 10000000)
            With PbCStore

                .DataSource = DS.Tables("1")
                .DisplayMember = "storename"
                .ValueMember = "storeno"

            End With

            ' The store combo is bound and indexed before BRetrieve sets its SelectedValue;
            ' Started and FillItems come before the lines are loaded.
            SetIndex(PbCStore, 0)
            Started = True
            FillItems()

            BRetrieve()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Toggles the display format: Rnd 0 becomes 3 with "#0.0000", and any other value becomes
        ' 0 with "#0".
        If Rnd = 0 Then
            Rnd = 3
            mFMT = "#0.0000"
        Else
            Rnd = 0
            mFMT = "#0"
        End If

        LabelFormat.Text = mFMT
    End Sub

    Private Sub Grid1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEndEdit
        ' Errors are ignored, so if moving the current cell fails, the cell stays wherever the
        ' grid placed it.
        On Error Resume Next
        Select Case Grid1.CurrentCell.ColumnIndex
            Case 0
                Grid1.CurrentCell = Grid1(1, Grid1.CurrentRow.Index)
            Case 1
                Grid1.CurrentCell = Grid1(3, Grid1.CurrentRow.Index)
            Case 4
                Grid1.CurrentCell = Grid1(5, Grid1.CurrentRow.Index)

            Case 6
                Grid1.CurrentCell = Grid1(7, Grid1.CurrentRow.Index)
            ' Columns 8 and 9 map to themselves, so focus stays on the same cell after editing
            ' them.
            Case 8
                Grid1.CurrentCell = Grid1(8, Grid1.CurrentRow.Index)
            Case 9
                Grid1.CurrentCell = Grid1(9, Grid1.CurrentRow.Index)

            Case 10
                Grid1.CurrentCell = Grid1(COLDRATE, Grid1.CurrentRow.Index)
            Case 11
                Grid1.CurrentCell = Grid1(COLDAMT, Grid1.CurrentRow.Index)
            Case 12
                Grid1.CurrentCell = Grid1(COLCGSTRATE, Grid1.CurrentRow.Index)
            Case 13
                Grid1.CurrentCell = Grid1(COLCGSTAMT, Grid1.CurrentRow.Index)
            Case 17
                Grid1.CurrentCell = Grid1(COLSGSTRATE, Grid1.CurrentRow.Index)
            Case 18
                Grid1.CurrentCell = Grid1(COLSGSTAMT, Grid1.CurrentRow.Index)
            Case 19
                Grid1.CurrentCell = Grid1(COLIGSTRATE, Grid1.CurrentRow.Index)
            Case 20
                Grid1.CurrentCell = Grid1(COLIGSTAMT, Grid1.CurrentRow.Index)
            Case 15
                Grid1.CurrentCell = Grid1(COLSTRATE, Grid1.CurrentRow.Index)
            Case 23
                Grid1.CurrentCell = Grid1(COLSALETAX, Grid1.CurrentRow.Index)

            Case 24
                Grid1.CurrentCell = Grid1(COLCESSRATE, Grid1.CurrentRow.Index)
            Case 25
                Grid1.CurrentCell = Grid1(COLCESSAMT, Grid1.CurrentRow.Index)
            Case 26
                Grid1.CurrentCell = Grid1(COLEXCISERATE, Grid1.CurrentRow.Index)
            Case 27
                Grid1.CurrentCell = Grid1(COLEXCISEAMT, Grid1.CurrentRow.Index)
            Case 28
                Grid1.CurrentCell = Grid1(COLTCSRATE, Grid1.CurrentRow.Index)
            Case 29
                Grid1.CurrentCell = Grid1(COLTCSAMT, Grid1.CurrentRow.Index)

        End Select
    End Sub

    Private Sub Grid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEnter
        Dim I As Long
        Dim IndexI As Integer

        I = Grid1.CurrentCell.ColumnIndex
        IndexI = Grid1.CurrentCell.RowIndex

        Select Case I
            ' In columns 12 and 17, an empty CGST or SGST rate defaults to half of COLSTRATE, e.g.
            ' 18 gives 9; a rate already entered or a zero COLSTRATE leaves the cell alone.
            Case 12
                If Val(Grid1.Rows(IndexI).Cells(COLSTRATE).Value) = 0 Then
                ElseIf GiveNull(Grid1.Rows(IndexI).Cells(COLCGSTRATE).Value, 0, 0) = 0 Then
                    Grid1.Rows(IndexI).Cells(COLCGSTRATE).Value = Val(Grid1.Rows(IndexI).Cells(COLSTRATE).Value) / 2
                End If
            Case 17
                If Val(Grid1.Rows(IndexI).Cells(COLSTRATE).Value) = 0 Then
                ElseIf GiveNull(Grid1.Rows(IndexI).Cells(COLSGSTRATE).Value, 0, 0) = 0 Then
                    Grid1.Rows(IndexI).Cells(COLSGSTRATE).Value = Val(Grid1.Rows(IndexI).Cells(COLSTRATE).Value) / 2
                End If
        End Select

        ' The picker is shown only in column 0 and starts with that cell's text, so typing
        ' searches from the current item name.
        PBList1.Visible = Grid1.CurrentCell.ColumnIndex = 0
        If Grid1.CurrentCell.ColumnIndex = 0 Then

            PBList1.TXTSelection.Text = Givenothing(Grid1.CurrentRow.Cells(0).Value, "")
            PBList1.Focus()
        End If
    End Sub

    Private Sub Grid1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellLeave
        ' Also fires when code moves CurrentCell, such as the moves in CellEndEdit and the
        ' picker's key handler.
        LC(e.RowIndex, e.ColumnIndex)
    End Sub

    Private Sub Grid1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                ' CurrentRow is checked before CurrentCell is read, which avoids the case where
                ' the grid has no current cell yet.
                If Not IsNothing(Grid1.CurrentRow) Then
                    If Grid1.CurrentCell.RowIndex = e.RowIndex And Grid1.CurrentCell.ColumnIndex = 0 Then
                        ' Repainting column 0 of the current cell keeps the picker laid exactly
                        ' over that cell after scrolling or resizing.
                        PBList1.Location = New System.Drawing.Point(Grid1.Location.X + e.CellBounds.X, e.CellBounds.Y + Grid1.Location.Y)
                        PBList1.Size = New Size(e.CellBounds.Width, e.CellBounds.Height)

                    End If
                End If
            End If
        End If
    End Sub


    Private Sub Grid1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        If Grid1.CurrentCell.ColumnIndex = 4 Or Grid1.CurrentCell.ColumnIndex >= 6 Then
            Dim TXtb As TBNUmber

            ' The editing control is cast to TBNUmber for column 4 and every column from 6 on, so
            ' those columns must use that control.
            TXtb = e.Control
            TXtb.NumOnly = TBNUmber.Numonly1.OnlyNum
            If Grid1.CurrentCell.ColumnIndex = 4 Then
                ' Columns 4 and 6 allow three decimals; the other numeric columns allow two.
                TXtb.DecLen = 3
            ElseIf Grid1.CurrentCell.ColumnIndex = 6 Then
                TXtb.DecLen = 3
            Else
                TXtb.DecLen = 2
            End If

            ' The grid reuses its editing control, so handlers are removed before being added;
            ' otherwise each edit would attach another copy and the events would fire several
            ' times.
            RemoveHandler TXtb.KeyDown, AddressOf TBKeyDown
            RemoveHandler TXtb.TextChanged, AddressOf TBTextChanged
            AddHandler TXtb.KeyDown, AddressOf TBKeyDown
            AddHandler TXtb.TextChanged, AddressOf TBTextChanged


        End If
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' Only the Pre_Vou reference is restored, so a new array assigned by SaveCurrentPosting is
        ' undone, but changes made inside the existing array are kept.
        Pre_Vou1 = Pre_Vou
        SaveCurrentPosting()
        Pre_Vou = Pre_Vou1
    End Sub

    Private Sub ListBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.MouseLeave
        ListBox1.Cursor = Cursors.Default
        ' The list box position is written to My.Settings.StorePurchase each time the mouse leaves
        ' it.
        My.Settings.StorePurchase = ListBox1.Location
    End Sub

    Private Sub PBList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBList1.KeyDown1
        If e.KeyCode = Keys.Enter Then
            ' Enter moves from the picker to column 1 of the same row; Left wraps to the
            ' COLIGSTAMT column of the previous row and beeps on the first row.
            Grid1.CurrentCell = Grid1(1, Grid1.CurrentRow.Index)
            Grid1.Focus()

        ElseIf e.KeyCode = Keys.Left Then
            If Grid1.CurrentRow.Index > 0 Then
                Grid1.CurrentCell = Grid1(COLIGSTAMT, Grid1.CurrentRow.Index - 1)
                Grid1.Focus()

            Else
                Beep()
            End If
        End If

        ' Insert and Escape are checked separately from Enter and Left and send focus to the
        ' footer fields.
        If e.KeyCode = Keys.Insert Then
            TBOTherCharges.Focus()
            TBOTherCharges.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            PBCSeller.Focus()
        End If
    End Sub

    Private Sub PBList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PBList1.TextChanged1
        ' If the picker has no selected row, each failing line is skipped and the row keeps its
        ' earlier values.
        On Error Resume Next

        PBList1.RefreshDRV()
        Dim DRV As DataRowView = PBList1.DRV

        Dim ictr = DRV("iname1")
        Grid1.CurrentRow.Cells(0).Value = DRV("iname1")

        ' Unlike BRetrieve, column 2 gets a formatted string here, e.g. balance 50 with luperhu 4
        ' gives "12.50".
        Grid1.CurrentRow.Cells(2).Value = Format(GiveNull(DRV("balance"), 0, 0) / GiveNull(DRV("luperhu"), 0, 0), "#0.00")

        Grid1.CurrentRow.Cells(3).Value = DRV("luname")
        Grid1.CurrentRow.Cells(5).Value = DRV("huname")


        Grid1.CurrentRow.Cells(7).Value = DRV("rate")
        Grid1.CurrentRow.Cells(8).Value = DRV("rate")
        Grid1.CurrentRow.Cells(COLCTRLNO).Value = DRV("ctrlno")

        Grid1.CurrentRow.Cells(COLSTRATE).Value = DRV("strate")
        Grid1.CurrentRow.Cells(16).Value = DRV("luperhu")

        Grid1.CurrentRow.Cells(COLORGHSN).Value = DRV("hsn")
        ' The HSN code goes into both COLORGHSN and column 1, where BRetrieve writes "." for
        ' loaded lines.
        Grid1.CurrentRow.Cells(1).Value = DRV("hsn")
    End Sub

End Class
