' Handles entry of a store purchase order. Picking a store loads its items and suppliers. Each
' grid row is filled by choosing an item in the PBList1 overlay that sits on column 0, and the
' quantity, rate and tax cells are typed into numeric editors. Posting writes one
' storepurchaseorder header and one storepohist line per usable row inside a single transaction,
' then clears the form. The grid can also be saved to and reloaded from a caret-separated text
' file per database and store, and the header text boxes feed a running total. Cells are addressed
' by fixed column numbers shared across these handlers, so the literal numbers and the COL
' constants must move together.
Option Compare Text
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Frm_POCreate

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Column holding the item's control number, which is set when an item is chosen and posted as
    ''' ctrlno. A zero here marks a row that will not be posted.
    ''' </summary>
    Private Const COLCTRLNO As Integer = 14
    ''' <summary>
    ''' Column holding the item's tax rate from strate, which is halved into the CGST and SGST rate
    ''' cells when those cells are entered.
    ''' </summary>
    Private Const COLSTRATE As Integer = 15
    ''' <summary>
    ''' Column keeping the item's HSN as loaded, while column 1 holds a copy that can be edited.
    ''' </summary>
    Private Const COLORGHSN As Integer = 21

    ''' <summary>
    ''' PuTTotal runs first so the totals reflect the grid before the supplier and rows are checked.
    ''' </summary>
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        PuTTotal()
        If PBCSeller.SelectedIndex < 0 Then
            MsgBox("Select the Supplier")
            PBCSeller.Focus()
            Exit Sub
        End If
        ' A row is posted only with a nonzero control number and a quantity above zero in column
        ' 4. For example, a row with ctrlno 57 and quantity 0 is skipped without a message.
        Dim Rows As New List(Of DataGridViewRow)
        For Each R As DataGridViewRow In Grid1.Rows
            If Not R.IsNewRow AndAlso Val(R.Cells(COLCTRLNO).Value) <> 0 AndAlso Val(R.Cells(4).Value) > 0 Then Rows.Add(R)
        Next
        If Rows.Count = 0 Then
            MsgBox("Nothing to post with")
            Grid1.Focus()
            Exit Sub
        End If
        Using CN As New SqlConnection(CnString)
            CN.Open()
            ' Header and lines share one transaction, so an exception before Commit leaves nothing
            ' committed, and the open transaction is rolled back when the connection is disposed.
            Dim TR As SqlTransaction = CN.BeginTransaction
            ' The next number is the highest existing pono plus one, read inside the same
            ' transaction. With orders up to 41 it gives 42, and with no orders isnull makes it 1.
            Dim CMD As New SqlCommand("select isnull(max(pono),0)+1 from storepurchaseorder", CN, TR)
            ' G_PONO is shared state: the message below reports it, and Frm_PODisplay uses it to
            ' pass an order to the edit form.
            G_PONO = CMD.ExecuteScalar
            ' Status is stored empty, which the display form reports as Pending.
            CMD.CommandText = "insert into storepurchaseorder (pono,storeno,seller,txndt,saletax,discount,otherchgs,status,usernm) values (@pono,@storeno,@seller,@txndt,@saletax,@discount,@otherchgs,'',@usernm)"
            CMD.Parameters.AddWithValue("@pono", G_PONO)
            CMD.Parameters.AddWithValue("@storeno", PbCStore.SelectedValue)
            CMD.Parameters.AddWithValue("@seller", PBCSeller.SelectedValue)
            CMD.Parameters.AddWithValue("@txndt", DateTimePicker1.Value.Date)
            CMD.Parameters.AddWithValue("@saletax", Val(TBSaleTax.Text))
            CMD.Parameters.AddWithValue("@discount", Val(TBDiscount.Text))
            CMD.Parameters.AddWithValue("@otherchgs", Val(TBOTherCharges.Text))
            CMD.Parameters.AddWithValue("@usernm", "" & User.Name)
            CMD.ExecuteNonQuery()
            ' The same command is reused, so @pono, @storeno and @seller keep their header values
            ' for every line. Only the three parameters added below change per row.
            CMD.CommandText = "insert into storepohist (pono,storeno,seller,ctrlno,qty,rate) values (@pono,@storeno,@seller,@ctrlno,@qty,@rate)"
            CMD.Parameters.Add("@ctrlno", SqlDbType.Int)
            CMD.Parameters.Add("@qty", SqlDbType.Decimal)
            CMD.Parameters.Add("@rate", SqlDbType.Money)
            For Each R As DataGridViewRow In Rows
                CMD.Parameters("@ctrlno").Value = CInt(Val(R.Cells(COLCTRLNO).Value))
                CMD.Parameters("@qty").Value = CDec(Val(R.Cells(4).Value))
                ' The rate comes from column 8, which starts as the item rate but may have been
                ' edited.
                CMD.Parameters("@rate").Value = CDec(Val(R.Cells(8).Value))
                CMD.ExecuteNonQuery()
            Next
            TR.Commit()
        End Using
        MsgBox("Purchase Order No. " & G_PONO & " created")
        Grid1.Rows.Clear()
        TBDiscount.Text = ""
        TBOTherCharges.Text = ""
        TBSaleTax.Text = ""
        PuTTotal()
        PbCStore.Focus()
    End Sub

    ''' <summary>
    ''' Choosing a store reloads the item list and the supplier list for it through FillItems.
    ''' </summary>
    Private Sub PbCStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PbCStore.SelectedIndexChanged
        FillItems()
    End Sub

    Private Sub Grid1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid1.CellEndEdit
        ' Errors from moving the current cell are ignored. After the item name the cursor goes to
        ' column 1, and after column 1 it skips to the quantity in column 4.
        On Error Resume Next
        Select Case Grid1.CurrentCell.ColumnIndex
            Case 0
                Grid1.CurrentCell = Grid1(1, Grid1.CurrentRow.Index)
            Case 1
                Grid1.CurrentCell = Grid1(4, Grid1.CurrentRow.Index)
        End Select
    End Sub

    Private Sub Grid1_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid1.CellEnter
        Dim RI As Integer = Grid1.CurrentCell.RowIndex
        Select Case Grid1.CurrentCell.ColumnIndex
            Case COLCGSTRATE
                ' On entering the CGST or SGST rate cell, an empty or zero rate is filled with
                ' half the item tax rate, so a rate of 18 gives 9 in each. A rate already typed is
                ' kept.
                If Val(Grid1.Rows(RI).Cells(COLSTRATE).Value) <> 0 And GiveNull(Grid1.Rows(RI).Cells(COLCGSTRATE).Value, 0, 0) = 0 Then Grid1.Rows(RI).Cells(COLCGSTRATE).Value = Val(Grid1.Rows(RI).Cells(COLSTRATE).Value) / 2
            Case COLSGSTRATE
                If Val(Grid1.Rows(RI).Cells(COLSTRATE).Value) <> 0 And GiveNull(Grid1.Rows(RI).Cells(COLSGSTRATE).Value, 0, 0) = 0 Then Grid1.Rows(RI).Cells(COLSGSTRATE).Value = Val(Grid1.Rows(RI).Cells(COLSTRATE).Value) / 2
        End Select
        ' PBList1 is visible only while column 0 is current. It starts from the cell's text, so
        ' the search begins at the item already chosen.
        PBList1.Visible = Grid1.CurrentCell.ColumnIndex = 0
        If Grid1.CurrentCell.ColumnIndex = 0 Then
            PBList1.TXTSelection.Text = Givenothing(Grid1.CurrentRow.Cells(0).Value, "")
            PBList1.Focus()
        End If
    End Sub

    Private Sub Grid1_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid1.CellLeave
        ' Header-row events carry a row index of -1 and are not passed to LC.
        If e.RowIndex < 0 Then Exit Sub
        LC(e.RowIndex, e.ColumnIndex)
    End Sub

    Private Sub Grid1_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        ' Keeps the PBList1 overlay placed and sized over column 0 of the current row, using the
        ' bounds of the cell being painted offset by the grid's own location.
        If e.RowIndex < 0 Or e.ColumnIndex <> 0 Or IsNothing(Grid1.CurrentCell) Then Exit Sub
        If Grid1.CurrentCell.RowIndex = e.RowIndex And Grid1.CurrentCell.ColumnIndex = 0 Then
            PBList1.Location = New System.Drawing.Point(Grid1.Location.X + e.CellBounds.X, e.CellBounds.Y + Grid1.Location.Y)
            PBList1.Size = New System.Drawing.Size(e.CellBounds.Width, e.CellBounds.Height)
        End If
    End Sub

    Private Sub Grid1_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        ' Quantity column 4 and every column from 6 on get the numeric editor, with 3 decimals for
        ' columns 4 and 6 and 2 for the rest. The cast expects those columns to host a TBNUmber
        ' editor.
        If Grid1.CurrentCell.ColumnIndex = 4 Or Grid1.CurrentCell.ColumnIndex >= 6 Then
            Dim tb As JalroDex.TBNUmber = CType(e.Control, JalroDex.TBNUmber)
            tb.NumOnly = JalroDex.TBNUmber.Numonly1.Numdecimals
            tb.DecLen = IIf(Grid1.CurrentCell.ColumnIndex = 4 Or Grid1.CurrentCell.ColumnIndex = 6, 3, 2)
            ' The grid reuses editing controls, so removing the handlers before adding them keeps
            ' each keystroke from reaching TBKeyDown or TBTextChanged twice.
            RemoveHandler tb.KeyDown, AddressOf TBKeyDown
            RemoveHandler tb.TextChanged, AddressOf TBTextChanged
            AddHandler tb.KeyDown, AddressOf TBKeyDown
            AddHandler tb.TextChanged, AddressOf TBTextChanged
        End If
    End Sub

    Private Sub PBList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBList1.KeyDown1
        ' Enter accepts the item and moves to column 1. Left goes to the COLIGSTAMT cell of the
        ' previous row, or beeps on the first row.
        If e.KeyCode = Keys.Enter Then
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
        If e.KeyCode = Keys.Insert Then TBOTherCharges.Focus()
        If e.KeyCode = Keys.Escape Then PBCSeller.Focus()
    End Sub

    Private Sub PBList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PBList1.TextChanged1
        On Error Resume Next
        ' Copies the selected item's data into the current grid row, and On Error Resume Next lets
        ' the remaining assignments run if one fails. Column 2 shows balance divided by luperhu to
        ' two decimals, so 250 over 10 gives 25.00. Column 16 also keeps luperhu.
        Dim DRV As DataRowView = PBList1.DRV
        Grid1.CurrentRow.Cells(0).Value = DRV("iname1")
        Grid1.CurrentRow.Cells(2).Value = Format(GiveNull(DRV("balance"), 0, 0) / GiveNull(DRV("luperhu"), 0, 0), "#0.00")
        Grid1.CurrentRow.Cells(3).Value = DRV("luname")
        Grid1.CurrentRow.Cells(5).Value = DRV("huname")
        Grid1.CurrentRow.Cells(7).Value = DRV("rate")
        Grid1.CurrentRow.Cells(8).Value = DRV("rate")
        Grid1.CurrentRow.Cells(COLCTRLNO).Value = DRV("ctrlno")
        Grid1.CurrentRow.Cells(COLSTRATE).Value = DRV("strate")
        Grid1.CurrentRow.Cells(16).Value = DRV("luperhu")
        Grid1.CurrentRow.Cells(COLORGHSN).Value = DRV("hsn")
        Grid1.CurrentRow.Cells(1).Value = DRV("hsn")
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' Ctrl plus the left button drags ListBox1. Releasing capture and sending WM_NCLBUTTONDOWN
        ' with HTCAPTION makes Windows treat the press as a grab on a caption.
        If e.Button = Windows.Forms.MouseButtons.Left And My.Computer.Keyboard.CtrlKeyDown Then
            ListBox1.Cursor = System.Windows.Forms.Cursors.SizeAll
            ListBox1.Capture = False
            Dim m As System.Windows.Forms.Message = System.Windows.Forms.Message.Create(ListBox1.Handle, WM_NCLBUTTONDOWN, New System.IntPtr(HTCAPTION), System.IntPtr.Zero)
            Me.DefWndProc(m)
        End If
    End Sub

    Private Sub ListBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.MouseLeave
        ListBox1.Cursor = System.Windows.Forms.Cursors.Default
        ' The new position is saved to the StorePurchase setting each time the pointer leaves.
        My.Settings.StorePurchase = ListBox1.Location
    End Sub

    Private Sub TBSaleTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBSaleTax.KeyDown
        ' Enter walks from sale tax to other charges, then to discount and the update button.
        ' Escape steps back.
        If e.KeyCode = Keys.Enter Then TBOTherCharges.Focus()
        If e.KeyCode = Keys.Escape Then Grid1.Focus()
    End Sub

    Private Sub TBOTherCharges_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBOTherCharges.KeyDown
        If e.KeyCode = Keys.Enter Then TBDiscount.Focus()
        If e.KeyCode = Keys.Escape Then Grid1.Focus()
    End Sub

    Private Sub TBDiscount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
        If e.KeyCode = Keys.Escape Then TBOTherCharges.Focus()
    End Sub

    Private Sub Totals_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDiscount.TextChanged, TBOTherCharges.TextChanged, TBSaleTax.TextChanged
        ' The grand total is amount plus CGST, SGST, IGST, sale tax, excise and TCS, less
        ' discount, plus other charges. For example, 1000 + 90 + 90 - 50 + 20 gives 1150.00.
        TBTotalAmount.Text = Format(Val(TBAmount.Text) + Val(TBCGST.Text) + Val(TBSGST.Text) + Val(TBIGST.Text) + Val(TBSaleTax.Text) + Val(TBEXCISE.Text) + Val(TBTCS.Text) - Val(TBDiscount.Text) + Val(TBOTherCharges.Text), "#0.00")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Only a Yes answer saves. No and Cancel both leave.
        If MsgBox("Are you sure to save the entries in this form?" & Chr(13) & "Please note : The previous entries stored, if any, will be deleted", MsgBoxStyle.Critical + MsgBoxStyle.YesNoCancel, "WARNING") <> MsgBoxResult.Yes Then Exit Sub
        ' There is one file per database and store in the startup folder, and creating the writer
        ' overwrites any earlier file.
        Using W As New StreamWriter(Path.Combine(Application.StartupPath, "POC" & DataBaseName.Trim & PbCStore.SelectedValue & ".txt"))
            For X As Integer = 0 To Grid1.Rows.Count - 1
                If Grid1.Rows(X).IsNewRow Then Continue For
                For Y As Integer = 0 To Grid1.Columns.Count - 1
                    ' Each cell is trimmed and followed by a caret, including the last one, so
                    ' every line ends with ^.
                    W.Write(Givenothing(Grid1.Item(Y, X).Value, "").ToString.Trim & "^")
                Next
                W.WriteLine()
            Next
        End Using
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim F As String = Path.Combine(Application.StartupPath, "POC" & DataBaseName.Trim & PbCStore.SelectedValue & ".txt")
        If Not File.Exists(F) Then Exit Sub
        Grid1.Rows.Clear()
        For Each sLine As String In File.ReadAllLines(F)
            Dim arr() As String = sLine.Split("^"c)
            Dim R As Integer = Grid1.Rows.Add()
            ' Because each line ends with a caret, Split returns one empty element too many, and
            ' stopping one short of the upper bound drops it. For example, a^b^c^ splits into four
            ' elements with upper bound 3, so columns 0 to 2 are filled. Empty fields are left
            ' unset.
            For Y As Integer = 0 To Math.Min(arr.GetUpperBound(0) - 1, Grid1.Columns.Count - 1)
                If arr(Y) <> "" Then Grid1.Item(Y, R).Value = arr(Y)
            Next
        Next
        ' Totals are recomputed after the reload.
        PuTTotal()
    End Sub
End Class
