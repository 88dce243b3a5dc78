' Event handlers for a reservation-editing form: room-block selection, a select-all toggle for the
' room list, row deletion, time-of-day selection for a date picker, and keyboard navigation
' between input fields. GridBlock holds room-block rows whose second cell gives a room count, and
' that count drives which ListView1 rooms are checked. ButtonDelete removes the same row index
' from GridBlock and DGV1, so the two grids must stay row-aligned. In the navigation handlers,
' Enter moves focus forward and Escape moves it back.
Imports PowerReports
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports JalroDex.system_configuration
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class Frm_ReserveEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the first N rooms in ListView1 and unchecks the rest, where N is the count in cell 1
    ''' of the selected block row. With a count of 3 and 5 items, items 0 to 2 are checked and 3 and
    ''' 4 are cleared. The counter keeps falling below zero, which only keeps the later items
    ''' unchecked.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If IsNothing(GridBlock.CurrentRow) Then Exit Sub
        Dim NumRooms As Integer = GridBlock.CurrentRow.Cells(1).Value

        For I = 0 To ListView1.Items.Count - 1 Step 1
            ListView1.Items(I).Checked = False
            If NumRooms > 0 Then ListView1.Items(I).Checked = True
            NumRooms = NumRooms - 1
        Next
    End Sub

    Private Sub GridBlock_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridBlock.CellContentClick

    End Sub

    ''' <summary>
    ''' The index comes from DGV1's current row but is applied to GridBlock first, because removing
    ''' the DGV1 row moves its CurrentRow and would change the index.
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        GridBlock.Rows.RemoveAt(DGV1.CurrentRow.Index)
        DGV1.Rows.Remove(DGV1.CurrentRow)
    End Sub

    ''' <summary>
    ''' Passes the clicked row's index to CellClick, and does nothing when no row is current.
    ''' </summary>
    Private Sub GridBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridBlock.Click
        If IsNothing(GridBlock.CurrentRow) Then Exit Sub
        CellClick(GridBlock.CurrentRow.Index)
    End Sub

    Private Sub ComboBoxHours_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxHours.SelectedIndexChanged
        ' Keeps the picker's date but swaps in the time chosen in the combo box. The date is
        ' formatted as day, abbreviated month and year followed by the combo text, then parsed
        ' back with CDate, so the combo text must be a time CDate accepts.
        DateTimePicker2.Value = CDate(FormatDate(DateTimePicker2.Value, "dd MMM yyyy " & ComboBoxHours.Text))
    End Sub

    ''' <summary>
    ''' Custom KeyDown1 event that takes its arguments ByRef; Enter goes on to the PIN field and
    ''' Escape returns to City.
    ''' </summary>
    Private Sub TBNumberNGState_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles TBNumberNGState.KeyDown1
        If e.KeyCode = Keys.Enter Then TbNumberNGPIN.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGCity.Focus()
    End Sub

    Private Sub TBNumberNGState_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBNumberNGState.Load

    End Sub

    ''' <summary>
    ''' Sets every room in ListView1 to match this box, as a select-all or clear-all toggle.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        For I = 0 To ListView1.Items.Count - 1 Step 1
            ListView1.Items(I).Checked = CheckBox2.Checked
        Next
    End Sub

    Private Sub TbNumberNOR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumberNOR.TextChanged

    End Sub

    ''' <summary>
    ''' Escape leaves this field by switching the tab control to its third page, not by focusing an
    ''' earlier field.
    ''' </summary>
    Private Sub TBExtraBeds_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBExtraBeds.KeyDown
        If e.KeyCode = Keys.Enter Then TBExtraBedCharges.Focus()
        If e.KeyCode = Keys.Escape Then TabControl1.SelectedIndex = 2
    End Sub

    Private Sub TBExtraBedCharges_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBExtraBedCharges.KeyDown
        If e.KeyCode = Keys.Enter Then Chk_Tent.Focus()
        If e.KeyCode = Keys.Escape Then TBExtraBeds.Focus()
    End Sub

    Private Sub TabPageRoomBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageRoomBlock.Click

    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    Private Sub TbNumberAutoBillAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBFood.TextChanged

    End Sub

    ''' <summary>
    ''' Part of the chain TBFood, then TBExtraBed, then TBAutoBillAmt, then ButtonUpdateR.
    ''' </summary>
    Private Sub TBExtraBed_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBExtraBed.KeyDown
        If e.KeyCode = Keys.Enter Then TBAutoBillAmt.Focus()
        If e.KeyCode = Keys.Escape Then TBFood.Focus()
    End Sub

    Private Sub TbNumberAdvance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumberAdvance.TextChanged

    End Sub

    Private Sub TBExtraBed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBExtraBed.TextChanged

    End Sub

    Private Sub TBAutoBillAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAutoBillAmt.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdateR.Focus()
        If e.KeyCode = Keys.Escape Then TBExtraBed.Focus()
    End Sub

    ''' <summary>
    ''' The OTA commission inputs are shown only while this box is checked.
    ''' </summary>
    Private Sub CheckBoxOTACommission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxOTACommission.CheckedChanged
        GroupBoxOTA.Visible = CheckBoxOTACommission.Checked
    End Sub

    Private Sub TabPageNewGuest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageNewGuest.Click

    End Sub

End Class
