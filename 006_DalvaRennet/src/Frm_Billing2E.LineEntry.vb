' Manages the per-day charge rows of a billing form: a DataGridView (Grid1) is filled from a date
' picker and seventeen text boxes, and its selected row can be loaded back into them. The New,
' Edit, Cancel and Save handlers move the form between an idle state, an add state and an edit
' state by toggling six buttons and calling EnableAll. Save writes the inputs into a new grid row
' through UpDtGrid1, which drops back to idle, and then goes straight into add mode again for the
' next day. The KeyDown handlers chain focus so that Enter moves to the next field and Escape
' moves to the previous one. The header fields run from ComboBoxAddress to TBMOP and then hand off
' to ButtonNew.
Imports JalroDex

Partial Public Class Frm_Billing2E
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Add mode leaves only Cancel and Save usable. The text boxes are not cleared, so a new entry
    ''' starts with the values of the last one shown.
    ''' </summary>
    Private Sub ButtonNew_Click(sender As Object, e As EventArgs) Handles ButtonNew.Click
        ButtonNew.Enabled = False
        ButtonEdit.Enabled = False
        ButtonCancel.Enabled = True
        ButtonDelete.Enabled = False
        ButtonSave.Enabled = True
        ButtonUpdate.Enabled = False
        EnableAll()
    End Sub
    ''' <summary>
    ''' With OPT True (the default) all eighteen entry controls are enabled; with False they are all
    ''' disabled. The controls follow the same order as grid columns 0 to 17.
    ''' </summary>
    Public Sub EnableAll(Optional ByVal OPT As Boolean = True)
        DateTimePicker1.Enabled = OPT
        TBRent.Enabled = OPT
        TBDiscount.Enabled = OPT
        TBLT.Enabled = OPT
        TBSC.Enabled = OPT
        TBST.Enabled = OPT
        TBCESS.Enabled = OPT
        TBCEss2.Enabled = OPT
        TBItem1.Enabled = OPT
        TBItem2.Enabled = OPT
        TBItem3.Enabled = OPT
        TBItem4.Enabled = OPT
        TBItem5.Enabled = OPT
        TBItem6.Enabled = OPT
        TBItem7.Enabled = OPT
        TBItem8.Enabled = OPT
        TBItem9.Enabled = OPT
        TBItem10.Enabled = OPT
        ' This runs for both values of OPT. When OPT is False the picker has just been disabled,
        ' so Focus does nothing.
        DateTimePicker1.Focus()
    End Sub
    ''' <summary>
    ''' Edit mode leaves only Cancel and Update usable. It copies the selected row back into the
    ''' inputs using the column order that UpDtGrid1 writes.
    ''' </summary>
    Private Sub ButtonEdit_Click(sender As Object, e As EventArgs) Handles ButtonEdit.Click
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        ButtonEdit.Enabled = False
        ButtonNew.Enabled = False
        ButtonCancel.Enabled = True
        ButtonDelete.Enabled = False
        ButtonSave.Enabled = False
        ButtonUpdate.Enabled = True
        ' Needs a selected row: CurrentRow is Nothing on an empty grid, and the handler then
        ' returns at its first line.
        Dim Row As Integer = Grid1.CurrentRow.Index
        ' Cell 0 holds the text written by UpDtGrid1 in "dd MMM yyyy" form. Assigning it to Value
        ' relies on VB's implicit conversion from that text back to a Date.
        DateTimePicker1.Value = Grid1.Rows(Row).Cells(0).Value
        TBRent.Text = Grid1.Rows(Row).Cells(1).Value
        TBDiscount.Text = Grid1.Rows(Row).Cells(2).Value
        TBLT.Text = Grid1.Rows(Row).Cells(3).Value
        TBSC.Text = Grid1.Rows(Row).Cells(4).Value
        TBST.Text = Grid1.Rows(Row).Cells(5).Value
        TBCESS.Text = Grid1.Rows(Row).Cells(6).Value
        TBCEss2.Text = Grid1.Rows(Row).Cells(7).Value
        TBItem1.Text = Grid1.Rows(Row).Cells(8).Value
        TBItem2.Text = Grid1.Rows(Row).Cells(9).Value
        TBItem3.Text = Grid1.Rows(Row).Cells(10).Value
        TBItem4.Text = Grid1.Rows(Row).Cells(11).Value
        TBItem5.Text = Grid1.Rows(Row).Cells(12).Value
        TBItem6.Text = Grid1.Rows(Row).Cells(13).Value
        TBItem7.Text = Grid1.Rows(Row).Cells(14).Value
        TBItem8.Text = Grid1.Rows(Row).Cells(15).Value
        TBItem9.Text = Grid1.Rows(Row).Cells(16).Value
        TBItem10.Text = Grid1.Rows(Row).Cells(17).Value
        EnableAll()
    End Sub
    ''' <summary>
    ''' Returns the form to idle: New, Edit and Delete are on, Save and Update are off, and every
    ''' entry control is disabled.
    ''' </summary>
    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        ButtonNew.Enabled = True
        ButtonEdit.Enabled = True
        ButtonCancel.Enabled = False
        ButtonDelete.Enabled = True
        ButtonSave.Enabled = False
        ButtonUpdate.Enabled = False
        EnableAll(False)
    End Sub
    ''' <summary>
    ''' The order matters. The row is filled from the current picker date before the date is
    ''' advanced, and UpDtGrid1's switch to idle is undone by the final call to ButtonNew_Click.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        ' Started is set on every save, before the grid changes.
        Started = True
        ' Rows.Add(1) appends one empty row and returns its index. That index is then filled in
        ' place.
        Dim Row As Integer = Grid1.Rows.Add(1)
        UpDtGrid1(Row)
        ' Moves the picker one day on, so consecutive saves produce consecutive dates. For
        ' example, the last day of a month becomes the first day of the next month.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        ' Re-enters add mode and refocuses the picker, ready for the next row.
        ButtonNew_Click(sender, e)
    End Sub
    ''' <summary>
    ''' x must be an existing row index in Grid1. Column 0 gets the formatted date, columns 1 to 7
    ''' get the seven charge boxes and columns 8 to 17 get TBItem1 to TBItem10.
    ''' </summary>
    Sub UpDtGrid1(ByVal x As Integer)
        ' The date is stored as text, not as a Date, so the cell sorts and compares as a string.
        Grid1.Rows(x).Cells(0).Value = FormatDate(DateTimePicker1.Value, "dd MMM yyyy")
        Grid1.Rows(x).Cells(1).Value = TBRent.Text
        Grid1.Rows(x).Cells(2).Value = TBDiscount.Text
        Grid1.Rows(x).Cells(3).Value = TBLT.Text
        Grid1.Rows(x).Cells(4).Value = TBSC.Text
        Grid1.Rows(x).Cells(5).Value = TBST.Text
        Grid1.Rows(x).Cells(6).Value = TBCESS.Text
        Grid1.Rows(x).Cells(7).Value = TBCEss2.Text
        Grid1.Rows(x).Cells(8).Value = TBItem1.Text
        Grid1.Rows(x).Cells(9).Value = TBItem2.Text
        Grid1.Rows(x).Cells(10).Value = TBItem3.Text
        Grid1.Rows(x).Cells(11).Value = TBItem4.Text
        Grid1.Rows(x).Cells(12).Value = TBItem5.Text
        Grid1.Rows(x).Cells(13).Value = TBItem6.Text
        Grid1.Rows(x).Cells(14).Value = TBItem7.Text
        Grid1.Rows(x).Cells(15).Value = TBItem8.Text
        Grid1.Rows(x).Cells(16).Value = TBItem9.Text
        Grid1.Rows(x).Cells(17).Value = TBItem10.Text
        ' Switches the form to idle after writing. The second identical call sets the same values
        ' again, so the end state is the same as after one call.
        ButtonCancel_Click(Grid1, New EventArgs)
        ButtonCancel_Click(Grid1, New EventArgs)
    End Sub
    ''' <summary>
    ''' Enter moves into the rent field. Escape abandons the entry through the Cancel handler
    ''' instead of moving focus.
    ''' </summary>
    Private Sub DateTimePicker1_KeyDown(sender As Object, e As KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBRent.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Call ButtonCancel_Click(sender, e)
        End If
    End Sub
    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Each charge field from here on steps to the next field on Enter and back to the previous one
    ''' on Escape.
    ''' </summary>
    Private Sub TBRent_KeyDown(sender As Object, e As KeyEventArgs) Handles TBRent.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBDiscount.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            DateTimePicker1.Focus()
        End If
    End Sub
    Private Sub TBDiscount_KeyDown(sender As Object, e As KeyEventArgs) Handles TBDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBLT.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBRent.Focus()
        End If
    End Sub
    Private Sub TBLT_KeyDown(sender As Object, e As KeyEventArgs) Handles TBLT.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBSC.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBDiscount.Focus()
        End If
    End Sub
    Private Sub TBSC_KeyDown(sender As Object, e As KeyEventArgs) Handles TBSC.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBST.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBLT.Focus()
        End If
    End Sub
    Private Sub TBST_KeyDown(sender As Object, e As KeyEventArgs) Handles TBST.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBCESS.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBSC.Focus()
        End If
    End Sub
    Private Sub TBCESS_KeyDown(sender As Object, e As KeyEventArgs) Handles TBCESS.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBCEss2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBST.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Escape from the first item box returns to TBCESS, not to TBCEss2, which comes between them
    ''' in the Enter chain.
    ''' </summary>
    Private Sub TBItem1_KeyDown(sender As Object, e As KeyEventArgs) Handles TBItem1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBItem2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBCESS.Focus()
        End If
    End Sub
    Private Sub TBItem2_KeyDown(sender As Object, e As KeyEventArgs) Handles TBItem2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBItem3.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBItem1.Focus()
        End If
    End Sub
    Private Sub TBItem3_KeyDown(sender As Object, e As KeyEventArgs) Handles TBItem3.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBItem4.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBItem2.Focus()
        End If
    End Sub
    Private Sub TBItem4_KeyDown(sender As Object, e As KeyEventArgs) Handles TBItem4.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBItem5.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBItem3.Focus()
        End If
    End Sub
    Private Sub TBItem5_KeyDown(sender As Object, e As KeyEventArgs) Handles TBItem5.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBItem6.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBItem4.Focus()
        End If
    End Sub
    Private Sub TBItem6_KeyDown(sender As Object, e As KeyEventArgs) Handles TBItem6.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBItem7.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBItem5.Focus()
        End If
    End Sub
    Private Sub TBItem7_KeyDown(sender As Object, e As KeyEventArgs) Handles TBItem7.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBItem8.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBItem6.Focus()
        End If
    End Sub
    Private Sub TBItem8_KeyDown(sender As Object, e As KeyEventArgs) Handles TBItem8.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBItem9.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBItem7.Focus()
        End If
    End Sub
    Private Sub TBItem9_KeyDown(sender As Object, e As KeyEventArgs) Handles TBItem9.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBItem10.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBItem8.Focus()
        End If
    End Sub
    Private Sub TBItem10_KeyDown(sender As Object, e As KeyEventArgs) Handles TBItem10.KeyDown
        ' This runs for Enter only. Focus goes to Save when adding and to Update
        ' when editing.
        If e.KeyCode = Keys.Enter Then
            If ButtonSave.Enabled Then
                ButtonSave.Focus()
            Else
                ButtonUpdate.Focus()
            End If
        End If
        ' Escape sends focus back to TBItem9.
        If e.KeyCode = Keys.Escape Then
            TBItem9.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Starts the header chain. Enter moves to the name box.
    ''' </summary>
    Private Sub ComboBoxAddress_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            TBName.Focus()
        End If
        ' Escape at the start of the header chain closes the whole form.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Maximizes the window every time the form is activated, not only the first time.
    ''' </summary>
    Private Sub Frm_Billing2_Activated(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Disposes the form as soon as it has closed.
    ''' </summary>
    Private Sub Frm_Billing2_FormClosed(sender As Object, e As FormClosedEventArgs)
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' The name and address boxes form a linear chain from ComboBoxAddress through TBAdd3 to
    ''' TBCity.
    ''' </summary>
    Private Sub TBName_KeyDown(sender As Object, e As KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBAdd1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxAddress.Focus()
        End If
    End Sub
    Private Sub TBAdd1_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAdd1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBAdd2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBName.Focus()
        End If
    End Sub
    Private Sub TBAdd2_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAdd2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBAdd3.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdd1.Focus()
        End If
    End Sub
    Private Sub TBAdd3_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAdd3.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBCity.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdd2.Focus()
        End If
    End Sub
    Private Sub TBCity_KeyDown(sender As Object, e As KeyEventArgs) Handles TBCity.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBBNo.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdd3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter passes focus to the first of the two date pickers, DTP1 and DTP2, which sit between
    ''' TBBNo and TBRNo.
    ''' </summary>
    Private Sub TBBNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TBBNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            DTP1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBCity.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter goes on to DTP2, and Escape goes back to TBBNo.
    ''' </summary>
    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            DTP2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBBNo.Focus()
        End If
    End Sub
    Private Sub dtp2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            TBRNo.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            DTP1.Focus()
        End If
    End Sub
    Private Sub TBRNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TBRNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBEno.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            DTP2.Focus()
        End If
    End Sub
    Private Sub TBEno_KeyDown(sender As Object, e As KeyEventArgs) Handles TBEno.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBMale.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBRNo.Focus()
        End If
    End Sub
    Private Sub TBMale_KeyDown(sender As Object, e As KeyEventArgs) Handles TBMale.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBFemale.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBEno.Focus()
        End If
    End Sub
    Private Sub TBFemale_KeyDown(sender As Object, e As KeyEventArgs) Handles TBFemale.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBChild.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBMale.Focus()
        End If
    End Sub
    Private Sub TBChild_KeyDown(sender As Object, e As KeyEventArgs) Handles TBChild.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBAdvance.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBFemale.Focus()
        End If
    End Sub
    Private Sub TBAdvance_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAdvance.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBSplDiscount.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBChild.Focus()
        End If
    End Sub
    Private Sub TBSplDiscount_KeyDown(sender As Object, e As KeyEventArgs) Handles TBSplDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBMOP.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdvance.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter at the last header field moves focus to ButtonNew, where line entry begins.
    ''' </summary>
    Private Sub TBMOP_KeyDown(sender As Object, e As KeyEventArgs) Handles TBMOP.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonNew.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBSplDiscount.Focus()
        End If
    End Sub
End Class
