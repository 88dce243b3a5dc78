' Lists and edits the pending kitchen-order lines of the table, room or delivery entry selected on
' the touch starter form. LoadBillDDLY reads the delivery row's status and code, sets the bill
' button's caption, and fills LVBill with each matching currentkot row plus clickable "-", "+" and
' "X" cells. Clicks on those cells change currentkot directly and then call LoadBill to redraw the
' list. ButtonBill_Click uses mPendType and the button's caption to choose between the final-bill
' and settle dialogs. Option Compare Text makes every "=" string test here case-insensitive, so
' "x" also matches "X".
Option Compare Text
Partial Public Class Frm_TSN_Starter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption depends on the delivery row's second column: "1" gives Generate Bill and "2"
    ''' gives Settle Bill. Any other value leaves the caption as it was. With no selection the
    ''' caption falls back to Generate Bill.
    ''' </summary>
    Public Sub LoadBillDDLY()
        If LVDDLY.SelectedItems.Count > 0 Then
            If LVDDLY.SelectedItems.Item(0).SubItems(1).Text = "1" Then
                ButtonBill.Text = "Generate Bill"
            ElseIf LVDDLY.SelectedItems.Item(0).SubItems(1).Text = "2" Then
                ButtonBill.Text = "Settle Bill"
            End If
        Else
            ButtonBill.Text = "Generate Bill"
        End If
        ' The list is cleared even when nothing is selected, so an empty selection shows an empty
        ' bill.
        LVBill.Items.Clear()
        If LVDDLY.SelectedItems.Count > 0 Then
            Dim ds As New DataSet()
            ' The pending code comes from the row's fourth column. Val followed by CLng turns
            ' non-numeric text into 0 rather than raising an error, so "12A" becomes 12. Each
            ' line's display name is looked up from kitprime through the line's code in kitmast.
            SQL = "select *,(select name from kitprime where icode=(select icode from kitmast where code=currentkot.code)) name from currentkot where pend_type=3 and pend_code = " & CLng(Val(LVDDLY.SelectedItems(0).SubItems(3).Text))
            ExecuteSQLDs(ds, SQL, "t", 10000000, 0, "org")
            Dim ItemX As ListViewItem
            LVBill.Items.Clear()
            If ds.Tables("t").Rows.Count > 0 Then
                For B As Integer = 0 To ds.Tables("t").Rows.Count - 1
                    ' Column 0 holds a running line number: 1, 2, 3 in load order.
                    ItemX = LVBill.Items.Add(LVBill.Items.Count + 1)
                    ItemX.SubItems.Add(ds.Tables("t").Rows(B)("name"))
                    ItemX.SubItems.Add(ds.Tables("t").Rows(B)("Qty"))
                    ItemX.SubItems.Add(ds.Tables("t").Rows(B)("KOTCTRLNO"))
                    ' The last three columns are action cells. The mouse handlers tell them apart
                    ' by their text alone.
                    ItemX.SubItems.Add("-")
                    ItemX.SubItems.Add("+")
                    ItemX.SubItems.Add("X")
                Next
            End If
            For Each Item As ListViewItem In LVBill.Items
                ' Each sub-item keeps its own colours and font only when this is False; otherwise
                ' the row's style would override the action-cell styling below.
                Item.UseItemStyleForSubItems = False
                Item.SubItems(4).BackColor = Color.LightPink
                Item.SubItems(4).ForeColor = Color.Blue
                Item.SubItems(4).Font = New Font(Item.Font.Name, Item.Font.Size, FontStyle.Underline)
                Item.SubItems(5).BackColor = Color.LightGreen
                Item.SubItems(5).ForeColor = Color.Blue
                Item.SubItems(5).Font = New Font(Item.Font.Name, Item.Font.Size, FontStyle.Underline)
                Item.SubItems(6).BackColor = Color.Red
                Item.SubItems(6).ForeColor = Color.White
                Item.SubItems(6).Font = New Font(Item.Font.Name, Item.Font.Size, FontStyle.Underline)
            Next
        End If
    End Sub

    ''' <summary>
    ''' mPendType picks the source list: 1 tables, 2 rooms, 3 deliveries. The caption set by the
    ''' loader then picks the dialog. With no selection, or any other mPendType, no dialog opens.
    ''' </summary>
    Private Sub ButtonBill_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonBill.Click
        G_Touch = 2
        If mPendType = 1 Then
            If LVTables.SelectedItems.Count > 0 Then
                If ButtonBill.Text = "Generate Bill" Then
                    ' Tables take their number from the item's own text, while rooms and
                    ' deliveries read it from the fourth column. CInt raises an error if that text
                    ' is not numeric.
                    G_TouchTNO = CInt(LVTables.SelectedItems.Item(0).Text)
                    Frm_TouchFinal.ShowDialog()
                Else
                    G_TouchTNO = CInt(LVTables.SelectedItems.Item(0).Text)
                    Frm_TouchSettle.ShowDialog()
                End If
            Else
                Exit Sub
            End If
        ElseIf mPendType = 2 Then
            If LVRooms.SelectedItems.Count > 0 Then
                If ButtonBill.Text = "Generate Bill" Then
                    G_TouchTNO = CInt(LVRooms.SelectedItems.Item(0).SubItems(3).Text)
                    Frm_TouchFinal.ShowDialog()
                Else
                    G_TouchTNO = CInt(LVRooms.SelectedItems.Item(0).SubItems(3).Text)
                    Frm_TouchSettle.ShowDialog()
                End If
            Else
                Exit Sub
            End If
        ElseIf mPendType = 3 Then
            If LVDDLY.SelectedItems.Count > 0 Then
                If ButtonBill.Text = "Generate Bill" Then
                    G_TouchTNO = CInt(LVDDLY.SelectedItems.Item(0).SubItems(3).Text)
                    Frm_TouchFinal.ShowDialog()
                Else
                    G_TouchTNO = CInt(LVDDLY.SelectedItems.Item(0).SubItems(3).Text)
                    Frm_TouchSettle.ShowDialog()
                End If
            Else
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' The cursor shows a hand only over the "-", "+" and "X" cells and the default cursor
    ''' elsewhere.
    ''' </summary>
    Private Sub LVBill_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LVBill.MouseMove
        Dim lvsi As ListViewItem.ListViewSubItem
        Dim lvhti As ListViewHitTestInfo
        lvhti = LVBill.HitTest(e.Location)
        lvsi = lvhti.SubItem
        If lvsi Is Nothing Then
            LVBill.Cursor = Cursors.Default
        Else
            If lvsi.Text = "-" Or lvsi.Text = "+" Or lvsi.Text = "X" Then
                LVBill.Cursor = Cursors.Hand
            Else
                LVBill.Cursor = Cursors.Default
            End If
        End If
    End Sub



    Private Sub LVBill_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LVBill.MouseUp
        Dim lvi As ListViewItem
        Dim lvsi As ListViewItem.ListViewSubItem
        Dim lvhti As ListViewHitTestInfo
        lvhti = LVBill.HitTest(e.Location)
        lvsi = lvhti.SubItem
        lvi = lvhti.Item
        ' Clicks outside any sub-item do nothing. A click on a plain text cell still reaches
        ' LoadBill below.
        If Not lvsi Is Nothing Then
            If lvsi.Text = "-" Then
                ' The "-" action lowers the quantity by one only when it is above 1; otherwise it
                ' deletes the line. For example, qty 3 becomes 2, but qty 1 removes the line.
                SQL = " if exists (select * from currentkot where kotctrlno=" & CLng(Val(lvi.SubItems(3).Text)) & " and qty > 1) update currentkot set qty=qty - 1 where kotctrlno = " & CLng(Val(lvi.SubItems(3).Text)) & " else delete from currentkot where kotctrlno=" & CLng(Val(lvi.SubItems(3).Text))
                ExecuteSQL(SQL, 0, 999999999, "org")
            ElseIf lvsi.Text = "+" Then
                ' The "+" action has no upper limit.
                SQL = "update currentkot set qty=qty + 1 where kotctrlno = " & CLng(Val(lvi.SubItems(3).Text))
                ExecuteSQL(SQL, 0, 999999999, "org")
            ElseIf lvsi.Text = "X" Then
                SQL = "delete from currentkot where kotctrlno = " & CLng(Val(lvi.SubItems(3).Text))
                ExecuteSQL(SQL, 0, 999999999, "org")
            End If
            ' The list is rebuilt after every click on a sub-item, so LVBill reflects the database
            ' rather than a local edit.
            LoadBill()
        End If
    End Sub

    Private Sub LVBill_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub LVKOT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    ''' <summary>
    ''' Only the "X" cell gets the hand cursor in the KOT list.
    ''' </summary>
    Private Sub LVKOT_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LVKOT.MouseMove
        Dim lvsi As ListViewItem.ListViewSubItem
        Dim lvhti As ListViewHitTestInfo
        lvhti = LVKOT.HitTest(e.Location)
        lvsi = lvhti.SubItem
        If lvsi Is Nothing Then
            LVKOT.Cursor = Cursors.Default
        Else
            If lvsi.Text = "X" Then
                LVKOT.Cursor = Cursors.Hand
            Else
                LVKOT.Cursor = Cursors.Default
            End If
        End If
    End Sub


    Private Sub LVKOT_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LVKOT.MouseUp
        Dim lvi As ListViewItem
        Dim lvsi As ListViewItem.ListViewSubItem
        Dim lvhti As ListViewHitTestInfo
        lvhti = LVKOT.HitTest(e.Location)
        lvsi = lvhti.SubItem
        lvi = lvhti.Item
        If Not lvsi Is Nothing Then
            If lvsi.Text = "X" Then
                ' This removes the row from the list only; no database statement runs here, unlike
                ' the bill list.
                lvi.Remove()
            End If
        End If
    End Sub

    Private Sub LVDDLY_FontChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LVDDLY.FontChanged

    End Sub

    Private Sub PbList1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles PbList1.Load

    End Sub

End Class
