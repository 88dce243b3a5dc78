' Handles keyboard navigation across the bill-settlement tabs, the company-party list,
' running-order item changes in Grid2, table and room transfers, and GL account and room lookups.
' Grid2 actions read the selected row's kotctrlno into the shared G_KOTCtrlNO and look up its
' currentkot row to get the outlet. They check PWCheck with an action code for that outlet, change
' currentkot, then call UpDateGrid2. DR, DRV and SQL are shared form-level fields that each
' handler overwrites. Option Compare Text makes string comparisons case-insensitive, including the
' table-name check in Button2_Click_1.
Option Compare Text

Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Media
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Partial Public Class Frm_KOT_Final
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tab index moves focus to that tab's first input. On tab 3, GLACCombo gets focus only
    ''' when G_FinAccount is 1; otherwise focus stays where it was.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedIndex
            Case 0
                ButtonGenerate.Focus()
            Case 1
                RoomCombo.Focus()
            Case 2
                BillRecText.Focus()
            Case 3
                If G_FinAccount = 1 Then GLACCombo.Focus()
            Case 4
                CrCardNo.Focus()
            Case 5
                ComParty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' The payment inputs follow one pattern: Enter or End moves toward ButtonGenerate, and Escape
    ''' steps back to the previous field or to ButtonBack.
    ''' </summary>
    Private Sub RoomCombo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RoomCombo.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBoxFreeFood.Focus()
        If e.KeyCode = Keys.Escape Then ButtonBack.Focus()
    End Sub

    ''' <summary>
    ''' The check box uses End rather than Enter to jump to ButtonGenerate.
    ''' </summary>
    Private Sub CheckBoxFreeFood_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxFreeFood.KeyDown
        If e.KeyCode = Keys.End Then ButtonGenerate.Focus()
        If e.KeyCode = Keys.Escape Then RoomCombo.Focus()
    End Sub

    Private Sub BillRecText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BillRecText.KeyDown
        If e.KeyCode = Keys.End Then ButtonGenerate.Focus()
        If e.KeyCode = Keys.Escape Then ButtonBack.Focus()
    End Sub

    Private Sub GLACCombo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GLACCombo.KeyDown
        If e.KeyCode = Keys.End Then ButtonGenerate.Focus()
        If e.KeyCode = Keys.Escape Then ButtonBack.Focus()
    End Sub

    ''' <summary>
    ''' Hides the settlement group and returns focus to the table number box.
    ''' </summary>
    Private Sub ButtonBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack.Click
        GroupBox1.Visible = False
        TBTableNo.Focus()

    End Sub

    ''' <summary>
    ''' Card entry runs CrCardNo, CrCardHolder, CrCardType, then ButtonGenerate on Enter, and Escape
    ''' walks the same chain backwards.
    ''' </summary>
    Private Sub CrCardNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardNo.KeyDown
        If e.KeyCode = Keys.Enter Then CrCardHolder.Focus()
        If e.KeyCode = Keys.Escape Then ButtonBack.Focus()
    End Sub

    Private Sub CrCardHolder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardHolder.KeyDown
        If e.KeyCode = Keys.Enter Then CrCardType.Focus()
        If e.KeyCode = Keys.Escape Then CrCardNo.Focus()
    End Sub

    Private Sub CrCardType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardType.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonGenerate.Focus()
        If e.KeyCode = Keys.Escape Then CrCardHolder.Focus()
    End Sub

    Private Sub ComParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComParty.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonGenerate.Focus()
        If e.KeyCode = Keys.Escape Then ButtonBack.Focus()
    End Sub

    ''' <summary>
    ''' Enter moves from pax to packing charges, then on to ButtonUpdate; Escape goes back to Grid3.
    ''' </summary>
    Private Sub TBPax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPax.KeyDown
        If e.KeyCode = Keys.Enter Then TBPackingChgs.Focus()
        If e.KeyCode = Keys.Escape Then Grid3.Focus()
    End Sub

    Private Sub TBPax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBPax.KeyPress
    End Sub

    Private Sub TBCoupon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
        If e.KeyCode = Keys.Escape Then TBPax.Focus()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        BillSettle()


    End Sub

    ''' <summary>
    ''' Opens Panel7, where new company parties are typed into TBCompName.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel7.Visible = True
        TBCompName.Focus()


    End Sub

    ''' <summary>
    ''' The selected index is captured before the delete so that the same position can be reselected
    ''' after UpDtFree runs.
    ''' </summary>
    Private Sub Btn_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Del.Click
        If ComParty.SelectedItem Is Nothing Then Exit Sub
        Dim indx As Long = ComParty.SelectedIndex
        Dim DRV As DataRowView = ComParty.SelectedItem
        ExecuteSQL("delete from comparty where code=" & DRV("code"))
        UpDtFree()
        ' The old index is selected again only when Count-1 is at least it. For example, index
        ' 2 is kept when 3 items remain, but not when 2 remain.
        If ComParty.Items.Count - 1 >= indx Then ComParty.SelectedIndex = indx
        ComParty.Focus()


    End Sub

    ''' <summary>
    ''' Any failure in the insert jumps to label x and is shown as a message. Single quotes in the
    ''' name are doubled so the SQL literal stays intact.
    ''' </summary>
    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        On Error GoTo x
        If TBCompName.Text = ("") Then MsgBox("Empty name not allowed") : Exit Sub
        ExecuteSQL("insert into comparty (name) values ('" & Replace(TBCompName.Text, "'", "''") & "')")
        UpDtFree()
        TBCompName.Text = ""
        TBCompName.Focus()
        Exit Sub
x:
        ' Strips everything up to the "[SQL Server]" marker, which is 12 characters long. If the
        ' marker starts at position 20, Mid starts at 32. If the marker is absent, InStr gives 0
        ' and Mid starts at 1, so the whole text is shown.
        MsgBox(Mid(Err.Description, IIf(InStr(Err.Description, "[SQL Server]", vbTextCompare) <> 0, InStr(Err.Description, "[SQL Server]", vbTextCompare) + 12, 1)))
    End Sub

    Private Sub ButtonHidePanel7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonHidePanel7.Click
        Panel7.Visible = False
    End Sub


    ''' <summary>
    ''' Double-clicking a row reprints the KOT identified by that row's KOTconstant.
    ''' </summary>
    Private Sub Grid2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.DoubleClick
        If Grid2.CurrentRow Is Nothing Then Exit Sub
        Printkot(Grid2.CurrentRow.Cells("KOTconstant").Value)
    End Sub

    Private Sub Grid2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid2.CellContentClick
        ' Clicks on the header row arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If IsNothing(Grid2.CurrentRow) Then Exit Sub
        G_KOTCtrlNO = Grid2.CurrentRow.Cells("kotctrlno").Value
        DR = GetDR("select * from currentkot where kotctrlno=" & G_KOTCtrlNO)
        Dim OUTLET As Integer = DR("outlet")

        ' Column 7 raises and column 8 lowers the quantity. Both need permission 256 for the row's
        ' outlet.
        If e.ColumnIndex = 7 Then
            If PWCheck(256, OUTLET) = False Then Exit Sub
            ' One batch raises qty, reads back the new qty and KOT number, and logs a txntype 503
            ' entry. For example, qty 2 becomes 3 and the log reads "from 2 to 3".
            ExecuteSQL("update currentkot set qty=qty+1 " & _
             "where kotctrlno=" & G_KOTCtrlNO & _
             " declare @kot numeric" & _
             " declare @cnt numeric" & _
             " select @kot=kot,@cnt=qty from currentkot where kotctrlno=" & G_KOTCtrlNO & _
             " insert into acclog (narration,txntype) values ('" & _
             "Running Order KOT Quantity modified Item : " & Replace(Grid2.CurrentRow.Cells("name").Value & "", "'", "''") & " from ' + ltrim(str(@cnt-1))+'  to ' + ltrim(str(@cnt)) + ' KOT number ' + ltrim(str(@kot)),503)")


        ElseIf e.ColumnIndex = 8 Then
            If PWCheck(256, OUTLET) = False Then Exit Sub
            ' The decrement runs only while qty > 1. The batch returns cnt=0 after a decrement and
            ' cnt=1 when nothing changed, so quantities never drop below 1 on this path.
            DR = GetDR("set nocount on " & _
            "if exists (select  * from currentkot where kotctrlno=" & G_KOTCtrlNO & " and qty > 1)" & _
            " begin " & _
            " update currentkot set qty=qty-1 where kotctrlno=" & G_KOTCtrlNO & " and qty > 1 " & _
            " declare @kot numeric" & _
            " declare @cnt numeric" & _
            " select @kot=kot,@cnt=qty from currentkot where kotctrlno=" & G_KOTCtrlNO & _
            " insert into acclog (narration,txntype) values ('" & _
            "Running Order KOT Quantity modified  Item : " & Replace(Grid2.CurrentRow.Cells("name").Value & "", "'", "''") & " from ' + ltrim(str(@cnt+1))+'  to ' + ltrim(str(@cnt)) + ' KOT number ' + ltrim(str(@kot)),503)" & _
            "  select cnt=0 " & _
            "   end " & _
            "else" & _
            " select cnt=1")
            ' For example, clicking minus on a qty-1 row returns cnt=1 and shows this warning.
            If DR("cnt") = 1 Then MsgBox("You can not reduce the quantity below 1...instead delete this item", vbExclamation)
        End If
        ' The grid is reloaded after any content click, whichever column was hit.
        UpDateGrid2()


    End Sub

    Private Sub EditThisItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditThisItemToolStripMenuItem.Click
        If Grid2.CurrentRow Is Nothing Then Exit Sub
        G_KOTCtrlNO = Grid2.CurrentRow.Cells("kotctrlno").Value
        DR = GetDR("select * from currentkot where kotctrlno=" & G_KOTCtrlNO)
        Dim OUTLET As Integer = DR("outlet")

        ' Editing needs permission 257, a different code from quantity changes.
        If PWCheck(257, OUTLET) = False Then Exit Sub
        EditItem()

    End Sub

    Private Sub PrintThisKToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintThisKToolStripMenuItem.Click
        If Grid2.CurrentRow Is Nothing Then Exit Sub
        Printkot(Grid2.CurrentRow.Cells("KOTconstant").Value)
    End Sub

    ''' <summary>
    ''' Button2 moves all table orders from one table to another. Both tables must be chosen and
    ''' must differ; because of Option Compare Text, "t1" and "T1" count as the same. Only a Yes
    ''' answer proceeds; No and Cancel both abort.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If CBFromTable.SelectedIndex < 0 Then MsgBox("Select the table to transfer") : Exit Sub
        If CBToTable.SelectedIndex < 0 Then MsgBox("Select the table to transfer to") : Exit Sub
        If CBToTable.Text = CBFromTable.Text Then MsgBox("Select a different table to transfer to") : Exit Sub


        If MsgBox("Are you sure to transfer Items from " & CBFromTable.Text & " to " & CBToTable.Text, vbQuestion + vbYesNoCancel, "Transfer Table") <> vbYes Then Exit Sub
        ' Table orders are stored with pend_type=1 and text codes, so both names are quoted with
        ' their single quotes doubled.
        SQL = "update currentkot set pend_code='" & Replace(CBToTable.Text, "'", "''") & "' where pend_type=1 and pend_code='" & Replace(CBFromTable.Text, "'", "''") & "'  DELETE FROM CURRENTKOT WHERE PEND_TYPE=1 AND PEND_CODE='" & Replace(CBFromTable.Text, "'", "''") & "'"

        ExecuteSQL(SQL)
        UpdateGrid1()

    End Sub

    Private Sub TBPackingChgs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPackingChgs.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
        If e.KeyCode = Keys.Escape Then TBPax.Focus()
    End Sub

    Private Sub DeleteThisItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisItemToolStripMenuItem.Click
        If Grid2.CurrentRow Is Nothing Then Exit Sub
        G_KOTCtrlNO = Grid2.CurrentRow.Cells("kotctrlno").Value
        DR = GetDR("select * from currentkot where kotctrlno=" & G_KOTCtrlNO)
        Dim OUTLET As Integer = DR("outlet")
        ' Deletion needs permission 231. When the PRINTDELETED setting is 1, the deletion slip
        ' prints before the row is removed.
        If PWCheck(231, OUTLET) = False Then Exit Sub
        If RSSETTING("PRINTDELETED") = 1 Then Printdeleted(G_KOTCtrlNO)
        DeleteItem()

    End Sub
    ''' <summary>
    ''' Both globals are set before the modal editor opens, and the call blocks until it closes.
    ''' </summary>
    Sub EditItem()
        G_KOTEditor = 1
        G_KOTCtrlNO = Grid2.CurrentRow.Cells("kotctrlno").Value
        Frm_EditKOTItem.ShowDialog()

    End Sub

    Private Sub Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid2.KeyDown
        If IsNothing(Grid2.CurrentRow) Then Exit Sub
        G_KOTCtrlNO = Grid2.CurrentRow.Cells("kotctrlno").Value
        DR = GetDR("select * from currentkot where kotctrlno=" & G_KOTCtrlNO)
        Dim OUTLET As Integer = DR("outlet")

        G_KOTCtrlNO = Grid2.CurrentRow.Cells("kotctrlno").Value
        ' Plus on the numeric keypad or the main keyboard raises qty without writing a log entry.
        If e.KeyCode = Keys.Add Or e.KeyCode = Keys.Oemplus Then
            If PWCheck(256, OUTLET) = False Then Exit Sub
            ExecuteSQL("update currentkot set qty=qty+1 where kotctrlno=" & G_KOTCtrlNO)
        ElseIf e.KeyCode = Keys.Subtract Or e.KeyCode = Keys.OemMinus Then
            If PWCheck(256, OUTLET) = False Then Exit Sub
            ' Unlike the column-8 path, minus here can take qty to 0, and then the row is deleted.
            ' For example, qty 1 goes to 0 and the item disappears.
            ExecuteSQL("update currentkot set qty=qty-1 where kotctrlno=" & G_KOTCtrlNO & " if exists (select * from currentkot where kotctrlno=" & G_KOTCtrlNO & " and qty=0) delete from currentkot where kotctrlno=" & G_KOTCtrlNO)

        End If
        ' The grid is refreshed for every key, but a failed permission check exits before this.
        UpDateGrid2()

    End Sub

    Private Sub ShiftThisItemToOtherTableRoomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftThisItemToOtherTableRoomToolStripMenuItem.Click
        If IsNothing(Grid2.CurrentRow) Then Exit Sub
        G_KOTCtrlNO = Grid2.CurrentRow.Cells("kotctrlno").Value
        ' The selected item's control number is stored before the transfer dialog opens modally.
        Frm_KOTTransfer.ShowDialog()

    End Sub

    Private Sub TbnUmber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbnUmber1.TextChanged
        ' Val reads the leading number and gives 0 for non-numeric text. So "abc" hides the
        ' payment panel and "12x" shows it.
        KitPayment1.Visible = Val(TbnUmber1.Text) > 0
    End Sub

    Private Sub Btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_New.Click
        Frm_GLOpen1.ShowDialog()

    End Sub

    Private Sub Btn_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Refresh.Click
        updtGLAcs()

    End Sub


    Private Sub GLACCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GLACCombo.SelectedIndexChanged
        ' Copies the selected account's GSTIN into the text box; DRV is the shared field reused by
        ' the room combo.
        DRV = GLACCombo.SelectedItem
        TBGSTINGLAC.Text = DRV("gstin")

    End Sub

    Private Sub RoomCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoomCombo.SelectedIndexChanged
        ' Fills the guest name, the company resolved by GetClientCo from the gno column, and the
        ' room GSTIN.
        DRV = RoomCombo.SelectedItem
        Label6.Text = DRV("name")
        LabelCo.Text = GetClientCo(DRV("gno"))
        TBGSTINRoom.Text = DRV("gstin")
    End Sub
    Private Sub ButtonShiftRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShiftRoom.Click
        ' Moves all room orders from one room to another. Both rooms must be chosen, and only a
        ' Yes answer proceeds.
        If CBFromRoom.SelectedIndex < 0 Then MsgBox("Select the ROOM to transfer") : Exit Sub
        If CBToROOM.SelectedIndex < 0 Then MsgBox("Select the ROOM to transfer to") : Exit Sub


        If MsgBox("Are you sure to transfer Items from " & CBFromRoom.Text & " to " & CBToROOM.Text, vbQuestion + vbYesNoCancel, "Transfer Room") <> vbYes Then Exit Sub
        ' Rooms are stored as numeric codes under pend_type=2, so the values go in unquoted. Both
        ' room selections are checked before this runs.
        ExecuteSQL("update currentkot set pend_code=" & Val(CBToROOM.SelectedValue) & " where pend_type=2 and pend_code=" & CBFromRoom.SelectedValue)

        ' Refreshes Grid1 so the moved orders show under the new room.
        UpdateGrid1()

    End Sub
    Private Sub TBTableNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBTableNo.TextChanged

    End Sub

    Private Sub Grid1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.SelectionChanged
        ' Mono's grid clears its selection as FormClosed disposes the form, after Grid3 is disposed: nothing to reload then.
        If IsNothing(Grid1.CurrentRow) OrElse Disposing Then Exit Sub
        ' Unchecks every row and then checks only the current one, so the "check" column marks
        ' exactly one order before Grid3 reloads it.
        For Each R As DataGridViewRow In Grid1.Rows
            R.Cells("check").Value = False
        Next
        Grid1.CurrentRow.Cells("check").Value = True
        UpDateGrid3()
    End Sub

    ''' <summary>
    ''' Turning off UseItemStyleForSubItems lets the subitems keep their own colours. The item needs
    ''' at least four subitems, or indexing SubItems(3) throws.
    ''' </summary>
    Sub ADDLV(ByVal LV As ListViewItem)
        LV.UseItemStyleForSubItems = False
        LV.SubItems(2).BackColor = Color.Yellow
        LV.SubItems(3).BackColor = Color.LightGreen
        RTBClient.Items.Add(LV)
    End Sub

End Class
