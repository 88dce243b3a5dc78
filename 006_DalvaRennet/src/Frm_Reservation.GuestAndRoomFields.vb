' Fills the guest, company and new-guest fields of the reservation form from the rows the user
' picks, and steers keyboard focus through the entry fields. Picking a guest or a company copies
' columns from the selected DataRowView into labels and text boxes and sets the rent type, so
' whichever of the two combos changes last decides the rent type and GSTIN. Changing the room
' type, food plan or rent type re-runs one of three lookups, chosen by the page selected in
' TabControl2. The form-level DRV field is reused by several handlers, and handlers that check
' Started do nothing until that flag is set.
Imports JalroDex.Method
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Frm_Reservation
    Inherits System.Windows.Forms.Form

#Region "DATASOUECEDECLARATION925"

#End Region

    ''' <summary>
    ''' Return moves to the second page of TabControl1 (index 1); Escape sends focus back to
    ''' ComboBoxRGFields.
    ''' </summary>
    Private Sub ComboBoxRGGuestNames_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRGGuestNames.KeyDown
        If e.KeyCode = Keys.Return Then TabControl1.SelectedIndex = 1
        If e.KeyCode = Keys.Escape Then ComboBoxRGFields.Focus()
    End Sub

    ''' <summary>
    ''' Label68 shows the raw selected index, which is -1 when nothing is selected. With no
    ''' selection the cast yields Nothing and the labels keep their old text.
    ''' </summary>
    Private Sub ComboBoxRGGuestNames_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxRGGuestNames.SelectedIndexChanged
        Label68.Text = ComboBoxRGGuestNames.SelectedIndex.ToString()
        DRV = CType(ComboBoxRGGuestNames.SelectedItem, DataRowView)
        If Not IsNothing(DRV) Then
            LabelAddress.Text = DRV("address").ToString()
            LabelGuestName.Text = DRV("name").ToString()
            LabelAdd1.Text = DRV("add1").ToString()
            LabelAdd2.Text = DRV("add2").ToString()
            LabelAdd3.Text = DRV("add3").ToString()
            LabelCity.Text = DRV("city").ToString()
            LabelState.Text = DRV("state").ToString()
            LabelPin.Text = DRV("pin").ToString()
            LabelPhone.Text = DRV("phone").ToString()
            LabelFax.Text = DRV("fax").ToString()
            LabelEmail.Text = DRV("email").ToString()
            ' The rent type goes through ModuleJALLELIN.GiveNull with arguments 0, 0, while the
            ' company handler passes 1, 0 for the same column.
            ComboBoxRentType.SelectedValue = ModuleJALLELIN.GiveNull(DRV("renttype1"), 0, 0)
            TBGSTIN.Text = DRV("gstin").ToString()
        End If
    End Sub

    ''' <summary>
    ''' The button image swaps between two keys of its image list as focus arrives and leaves.
    ''' </summary>
    Private Sub ButtonUpdate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUpdate.GotFocus
        ButtonUpdate.ImageKey = "Green-Off.gif"
    End Sub

    Private Sub ButtonUpdate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUpdate.LostFocus
        ButtonUpdate.ImageKey = "Red-On.gif"
    End Sub

    ''' <summary>
    ''' Label33 is hidden once the user leaves the booked-by box.
    ''' </summary>
    Private Sub TbNumberBookedBy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbNumberBookedBy.LostFocus
        Label33.Visible = False
    End Sub

    Private Sub TbNumberBookedBy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbNumberBookedBy.TextChanged
    End Sub

    Private Sub ComboBoxNGAddress_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxNGAddress.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Overwrites the rent type and GSTIN that a guest selection may already have set. The mktmgr
    ''' value is assigned to SelectedValue without conversion.
    ''' </summary>
    Private Sub ComboBoxCGCompanyName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCGCompanyName.SelectedIndexChanged
        DRV = CType(ComboBoxCGCompanyName.SelectedItem, DataRowView)
        If Not IsNothing(DRV) Then
            ComboBoxRentType.SelectedValue = ModuleJALLELIN.GiveNull(DRV("renttype1"), 1, 0)
            TBGSTIN.Text = DRV("gstin").ToString()
            ComboBoxMktMGR.SelectedValue = DRV("mktmgr")
        End If
    End Sub

    ''' <summary>
    ''' The room type, food plan and rent type combos share this dispatch. A TabControl2 index above
    ''' 2 runs no lookup, so the figures are not refreshed.
    ''' </summary>
    Private Sub ComboBoxRoomType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxRoomType.SelectedIndexChanged
        If TabControl2.SelectedIndex = 0 Then FindGGen()
        If TabControl2.SelectedIndex = 1 Then FindGSet()
        If TabControl2.SelectedIndex = 2 Then FindGCom()
    End Sub

    Private Sub ComboBoxFoodPlan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFoodPlan.SelectedIndexChanged
        If TabControl2.SelectedIndex = 0 Then FindGGen()
        If TabControl2.SelectedIndex = 1 Then FindGSet()
        If TabControl2.SelectedIndex = 2 Then FindGCom()
    End Sub

    Private Sub ComboBoxRentType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxRentType.SelectedIndexChanged
        If TabControl2.SelectedIndex = 0 Then FindGGen()
        If TabControl2.SelectedIndex = 1 Then FindGSet()
        If TabControl2.SelectedIndex = 2 Then FindGCom()
    End Sub

    ''' <summary>
    ''' Return runs the update handler directly and passes the key arguments as its EventArgs.
    ''' Escape goes to the fourth page of TabControl1 (index 3) and focuses Chk_Tent.
    ''' </summary>
    Private Sub ComboBoxMktMGR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxMktMGR.KeyDown
        If e.KeyCode = Keys.Return Then ButtonUpdate_Click(sender, e)
        If e.KeyCode = Keys.Escape Then
            TabControl1.SelectedIndex = 3
            Chk_Tent.Focus()
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        SETCoAddress()
    End Sub

    ''' <summary>
    ''' Copies the selected company's address into the company-guest text boxes. In care-of mode,
    ''' line one becomes "C/O" plus the trimmed name and every address line moves down one. Add2 and
    ''' add3 are then joined by a comma, so "MG Road" and "Sector 5" give "MG Road,Sector 5", and an
    ''' empty add3 gives "MG Road,". Any exception, such as no company being selected, is swallowed,
    ''' and fields already written keep their new text.
    ''' </summary>
    Public Sub SETCoAddress()
        Try
            DRV = CType(ComboBoxCGCompanyName.SelectedItem, DataRowView)
            If CBADDCareOf.Checked Then
                TbNumberCGAdd1.Text = "C/O" & DRV("name").ToString().Trim()
                TbNumberCGAdd2.Text = DRV("add1").ToString().Trim()
                TbNumberCGAdd3.Text = DRV("add2").ToString().Trim() & "," & DRV("add3").ToString().Trim()
            Else
                TbNumberCGAdd1.Text = DRV("add1").ToString().Trim()
                TbNumberCGAdd2.Text = DRV("add2").ToString().Trim()
                TbNumberCGAdd3.Text = DRV("add3").ToString().Trim()
            End If
            TbNumberCGCity.Text = DRV("city").ToString().Trim()
            TBNumberCGState.Text = DRV("state").ToString().Trim()
            TbNumberCGPin.Text = DRV("pin").ToString().Trim()
            TbNumberCGPhone.Text = DRV("phone").ToString().Trim()
            TbNumberCGFax.Text = DRV("fax").ToString().Trim()
            TbNumberCGEmail.Text = DRV("email").ToString().Trim()
            TBNumberCGState.Text = DRV("state").ToString().Trim()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each tick empties SearchSTR, so any search text built up between ticks is dropped.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        SearchSTR = ""
    End Sub

    ''' <summary>
    ''' Sets every ListView1 item to match the state of the master check box.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        For i As Integer = 0 To ListView1.Items.Count - 1
            ListView1.Items(i).Checked = CheckBox2.Checked
        Next
    End Sub

    ''' <summary>
    ''' Checks the first N items of ListView1, where N is cell 1 of the current GridBlock row, and
    ''' unchecks the rest. For example, N = 3 with 5 items checks items 0 to 2 and clears items 3
    ''' and 4. N of zero or less clears every item, and N above the item count checks every item.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If IsNothing(GridBlock.CurrentRow) Then Exit Sub
        Dim remaining As Integer = CInt(GridBlock.CurrentRow.Cells(1).Value)
        For i As Integer = 0 To ListView1.Items.Count - 1
            ListView1.Items(i).Checked = False
            If remaining > 0 Then ListView1.Items(i).Checked = True
            remaining = remaining - 1
        Next
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        BEDIT()
    End Sub

    ''' <summary>
    ''' Ignored until Started is set. The picker keeps its day but takes the time from the combo
    ''' text: the value is formatted as "dd MMM yyyy " followed by the hour text, then parsed back
    ''' with CDate. FindStatus then runs for the new moment.
    ''' </summary>
    Private Sub ComboBoxHours_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxHours.SelectedIndexChanged
        If Not Started Then Exit Sub
        DateTimePicker2.Value = CDate(ModuleJALLELIN.FormatDate(DateTimePicker2.Value, "dd MMM yyyy " & ComboBoxHours.Text))
        FindStatus()
    End Sub

    ''' <summary>
    ''' Clears only the new-guest name and address fields; the other guest fields are left as they
    ''' are.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        TbNumberNGName.Text = ""
        TbNumberNGAdd1.Text = ""
        TbNumberNGAdd2.Text = ""
        TbNumberNGadd3.Text = ""
        TbNumberNGCity.Text = ""
        TbNumberNGEMail.Text = ""
        TbNumberNGFax.Text = ""
        TbNumberNGPhone.Text = ""
        TbNumberNGPIN.Text = ""
        TBNumberNGState.Text = ""
    End Sub

    Private Sub PbList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBList1.KeyDown1
        If e.KeyCode = Keys.Return Then Button1Next.Focus()
    End Sub

    ''' <summary>
    ''' Copies the PBList1 row into the new-guest fields. The state goes into the state control's
    ''' TXTSelection, and RefreshDRV makes that control resolve its own row from the new text.
    ''' </summary>
    Private Sub PbList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PBList1.TextChanged1
        TbNumberNGName.Text = PBList1.DRV("name").ToString()
        TbNumberNGAdd1.Text = PBList1.DRV("add1").ToString()
        TbNumberNGAdd2.Text = PBList1.DRV("add2").ToString()
        TbNumberNGadd3.Text = PBList1.DRV("add3").ToString()
        TbNumberNGCity.Text = PBList1.DRV("city").ToString()
        TBNumberNGState.TXTSelection.Text = PBList1.DRV("state").ToString().Trim()
        TBNumberNGState.RefreshDRV()
        TbNumberNGPIN.Text = PBList1.DRV("pin").ToString()
        TbNumberNGPhone.Text = PBList1.DRV("phone").ToString()
        TbNumberNGFax.Text = PBList1.DRV("fax").ToString()
        TbNumberNGEMail.Text = PBList1.DRV("email").ToString()
    End Sub

    ''' <summary>
    ''' The state control is disabled whether the list is shown or hidden. It is enabled again only
    ''' when PBList1 raises LostFocus1.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        PBList1.Visible = CheckBox1.Checked
        TBNumberNGState.Enabled = False
        If CheckBox1.Checked Then PBList1.TXTSelection.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        DeleteROW()
    End Sub

    ''' <summary>
    ''' Does nothing when DGV1 has no current row.
    ''' </summary>
    Public Sub DeleteROW()
        If Not IsNothing(DGV1.CurrentRow) Then DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
    End Sub

    Private Sub TBNumberNGState_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Return Then TbNumberNGPIN.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGCity.Focus()
    End Sub

    ''' <summary>
    ''' Each date picker can be edited only while its check box is ticked.
    ''' </summary>
    Private Sub CBDOB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBDOB.CheckedChanged
        DTPDOB.Enabled = CBDOB.Checked
    End Sub

    Private Sub CBDOM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBDOM.CheckedChanged
        DTPDOM.Enabled = CBDOM.Checked
    End Sub

    ''' <summary>
    ''' Return and Escape walk the chain TbNumberAdvance, TBExtraBeds, TBExtraBedCharges, Chk_Tent
    ''' forward and back.
    ''' </summary>
    Private Sub TBExtraBeds_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBExtraBeds.KeyDown
        If e.KeyCode = Keys.Return Then TBExtraBedCharges.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberAdvance.Focus()
    End Sub

    Private Sub TBExtraBedCharges_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBExtraBedCharges.KeyDown
        If e.KeyCode = Keys.Return Then Chk_Tent.Focus()
        If e.KeyCode = Keys.Escape Then TBExtraBeds.Focus()
    End Sub

    ''' <summary>
    ''' Uses the state control's custom KeyDown1 event, whose arguments are passed ByRef, to move
    ''' between city and PIN.
    ''' </summary>
    Private Sub TBNumberCGState_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles TBNumberCGState.KeyDown1
        If e.KeyCode = Keys.Return Then TbNumberCGPin.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGCity.Focus()
    End Sub

    Private Sub TBNumberNGState_KeyDown11(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles TBNumberNGState.KeyDown1
        If e.KeyCode = Keys.Return Then TbNumberNGPIN.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGCity.Focus()
    End Sub

    ''' <summary>
    ''' Walks the chain TbNumberFood, TBExtraBed, TBNumberAutoBillAmt, ButtonUpdateR.
    ''' </summary>
    Private Sub TBExtraBed_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBExtraBed.KeyDown
        If e.KeyCode = Keys.Return Then TBNumberAutoBillAmt.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberFood.Focus()
    End Sub

    Private Sub TBNumberNGState_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBNumberNGState.Load
    End Sub

    Private Sub PBList1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles PBList1.Load
    End Sub

    Private Sub TbNumberNGCity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbNumberNGCity.TextChanged
    End Sub

    Private Sub PBList1_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PBList1.LostFocus1
        TBNumberNGState.Enabled = True
    End Sub

    ''' <summary>
    ''' Ignored until Started is set. Stores the CheckState as an integer (0 unchecked, 1 checked, 2
    ''' indeterminate) in the addcareoff setting, then rebuilds the company address in the new mode.
    ''' </summary>
    Private Sub CBADDCareOf_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBADDCareOf.CheckedChanged
        If Not Started Then Exit Sub
        My.Settings.addcareoff = CInt(CBADDCareOf.CheckState)
        SETCoAddress()
    End Sub

    Private Sub TBExtraBed_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBExtraBed.TextChanged
    End Sub

    Private Sub TBNumberAutoBillAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBNumberAutoBillAmt.KeyDown
        If e.KeyCode = Keys.Return Then ButtonUpdateR.Focus()
        If e.KeyCode = Keys.Escape Then TBExtraBed.Focus()
    End Sub

    Private Sub TbNumberNOR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbNumberNOR.TextChanged
    End Sub

    Private Sub TabPageNoofRooms_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageNoofRooms.Click
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so this file attaches it to no event.
    ''' </summary>
    Private Sub GroupBoxOTA_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The OTA group box is shown only while the commission box is ticked.
    ''' </summary>
    Private Sub CheckBoxOTACommission_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxOTACommission.CheckedChanged
        GroupBoxOTA.Visible = CheckBoxOTACommission.Checked
    End Sub

    Private Sub TBCommRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Clicks on GridBlock cells do nothing here; LinkLabel2 reads the current GridBlock row
    ''' instead.
    ''' </summary>
    Private Sub GridBlock_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridBlock.CellContentClick
    End Sub

End Class
