' Handles keys and check-in data entry for the guest-details part of the check-in form. Enter
' usually moves focus forward and Escape moves it back. Leaving the guest grid goes to the
' co-occupants tab, the passport tab or the voucher field, chosen by a setting and the nationality
' combo. Two paths fill the company address fields: SETCoAddress reads the selected company row,
' and UpdateLabels1 reads the guestad row picked through G_SCNo. Option Compare Text makes string
' tests such as G_LTInclusive = "Y" case-insensitive.
Option Compare Text

Imports JalroDex
Imports System.Windows.Forms
Imports iTextSharp.text.pdf

Partial Public Class Frm_QCheckUNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While the current cell is in column 1 and already holds more than four characters, every key
    ''' is swallowed with a beep, Enter and Insert included. For example, "1234" still accepts keys
    ''' but "12345" does not. A Nothing value equals "" in VB, so an empty cell passes the check.
    ''' </summary>
    Private Sub GGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles GGrid.KeyDown
        If IsNothing(GGrid.CurrentRow) Then Exit Sub
        If GGrid.CurrentCell.ColumnIndex = 1 Then
            If Not GGrid.CurrentCell.Value = "" Then
                If GGrid.CurrentCell.Value.ToString.Length > 4 Then
                    e.Handled = True
                    Beep()
                    Exit Sub
                End If
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            If GGrid.CurrentCell.ColumnIndex = 8 Then
                ' Enter in column 8 moves to column 0 of the next row while the row index is below
                ' Rows.Count - 1. For example, with 3 rows, Enter on row 1 goes to row 2, and
                ' Enter on row 2 leaves the grid.
                If GGrid.CurrentRow.Index < ((GGrid.Rows.Count - 1)) Then
                    GGrid.CurrentCell = GGrid.Item(0, GGrid.CurrentRow.Index + 1)
                Else
                    ' A setting of 1 sends focus to co-occupants. Otherwise any nationality past
                    ' the first entry (index > 0) opens the passport tab, and index 0 or no
                    ' selection goes to the travel agent voucher.
                    If RSSETTING("g_guestdetails") = 1 Then
                        TabControl3.SelectedTab = TabPageCoOccupants
                    Else
                        If ComboBoxNationality.SelectedIndex > 0 Then
                            TabControl3.SelectedTab = TabPagePassportDetails
                        Else
                            TbNumberTravelAgentVoucher.Focus()
                        End If
                    End If
                End If
            End If
        ElseIf e.KeyCode = Keys.Insert Then
            If RSSETTING("g_guestdetails") = 1 Then
                TabControl3.SelectedTab = TabPageCoOccupants
            Else
                If ComboBoxNationality.SelectedIndex > 0 Then
                    TabControl3.SelectedTab = TabPagePassportDetails
                Else
                    TbNumberTravelAgentVoucher.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills an empty grno cell when a row is entered. Row 0 takes the register entry number, and
    ''' each later row copies the row above. For example, with register text "57", row 0 gets 57,
    ''' and row 1 entered with no grno also gets 57. Val turns non-numeric text into 0, so such a
    ''' cell counts as unset and is overwritten. On Error Resume Next means a failed lookup or
    ''' assignment is skipped silently.
    ''' </summary>
    Private Sub GGrid_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles GGrid.RowEnter
        On Error Resume Next
        If e.ColumnIndex < 0 Then Exit Sub
        If e.RowIndex = 0 Then
            If Val(Givenothing(GGrid.Rows(e.RowIndex).Cells("grno").Value, 0)) = 0 Then
                GGrid.Rows(e.RowIndex).Cells("grno").Value = Val(TbNumber2RegisterEntryNumber.Text)
            End If
        Else
            If Val(Givenothing(GGrid.Rows(e.RowIndex).Cells("grno").Value, 0)) = 0 Then
                GGrid.Rows(e.RowIndex).Cells("grno").Value = Val(GGrid.Rows(e.RowIndex - 1).Cells("grno").Value)
            End If
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Dim j As Integer
        ' Every split-outlet item follows the master checkbox, whether it is being checked or
        ' cleared.
        For j = 0 To (ListView1SplitOutlets.Items.Count - 1)
            ListView1SplitOutlets.Items.Item(j).Checked = CheckBox2.Checked
        Next
    End Sub

    Private Sub CheckBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles CheckBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button2Next.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxNationality.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The KeyDown1 event takes its arguments ByRef. Enter goes forward to the PIN field and Escape
    ''' goes back to the city field.
    ''' </summary>
    Private Sub TBNumberNGState_KeyDown1(ByRef sender As Object, ByRef e As KeyEventArgs) Handles TBNumberNGState.KeyDown1
        If e.KeyCode = Keys.Enter Then
            TbNumberNGPIN.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TbNumberNGCity.Focus()
        End If
    End Sub

    Private Sub TBNumberNGState_Load(sender As Object, e As EventArgs) Handles TBNumberNGState.Load

    End Sub

    Private Sub Label33_Click(sender As Object, e As EventArgs) Handles Label33.Click

    End Sub

    ''' <summary>
    ''' Each date picker can be edited only while its checkbox is ticked.
    ''' </summary>
    Private Sub CBDOB_CheckedChanged(sender As Object, e As EventArgs) Handles CBDOB.CheckedChanged
        DTPDOB.Enabled = CBDOB.Checked
    End Sub

    Private Sub CBDOM_CheckedChanged(sender As Object, e As EventArgs) Handles CBDOM.CheckedChanged
        DTPDOM.Enabled = CBDOM.Checked
    End Sub

    Private Sub PbList1_Resize(sender As Object, e As EventArgs)
    End Sub

    Private Sub PbtbListCGState_KeyDown1(ByRef sender As Object, ByRef e As KeyEventArgs) Handles PbtbListCGState.KeyDown1
        If e.KeyCode = Keys.Enter Then
            TbNumberCGPin.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TbNumberCGCity.Focus()
        End If
    End Sub

    Private Sub PbtbListCGState_Load(sender As Object, e As EventArgs) Handles PbtbListCGState.Load
    End Sub

    Private Sub TbNumber2RegisterEntryNumber_TextChanged(sender As Object, e As EventArgs) Handles TbNumber2RegisterEntryNumber.TextChanged

    End Sub

    Private Sub Label49_Click(sender As Object, e As EventArgs) Handles Label49.Click

    End Sub

    Private Sub TBFood_KeyDown(sender As Object, e As KeyEventArgs) Handles TBFood.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumber2SC.Focus()
        If e.KeyCode = Keys.Escape Then TBExtraBed.Focus()
    End Sub

    Private Sub TBFood_TextChanged(sender As Object, e As EventArgs) Handles TBFood.TextChanged

    End Sub

    ''' <summary>
    ''' Escape walks back to the first enabled field among LT (only when G_LTInclusive is "Y"), rent
    ''' and food plan. The child field is the fallback.
    ''' </summary>
    Private Sub TBExtraBed_KeyDown(sender As Object, e As KeyEventArgs) Handles TBExtraBed.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBFood.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            If G_LTInclusive = "Y" Then
                If ComboBoxLT.Enabled Then
                    ComboBoxLT.Focus()
                Else
                    If TbNumber2Rent.Enabled Then
                        TbNumber2Rent.Focus()
                    Else
                        If ComboBoxFoodPlan.Enabled Then
                            ComboBoxFoodPlan.Focus()
                        Else
                            TbNumber2Child.Focus()
                        End If
                    End If
                End If
            Else
                If TbNumber2Rent.Enabled Then
                    TbNumber2Rent.Focus()
                Else
                    If ComboBoxFoodPlan.Enabled Then
                        ComboBoxFoodPlan.Focus()
                    Else
                        TbNumber2Child.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub TbNumber2AddlFood_TextChanged(sender As Object, e As EventArgs) Handles TbNumber2AddlFood.TextChanged

    End Sub

    Private Sub CBADDCareOf_CheckedChanged(sender As Object, e As EventArgs) Handles CBADDCareOf.CheckedChanged
        ' Returns while Started is False, so setting the checkbox before the form is ready neither
        ' saves the setting nor rewrites the address. Otherwise the check state is saved to
        ' My.Settings and the company address is rebuilt.
        If Started = False Then Exit Sub
        My.Settings.addcareoff = CBADDCareOf.CheckState
        SETCoAddress()
    End Sub
    ''' <summary>
    ''' Copies the company row selected in ComboBoxCGCompanyName into the company-guest fields
    ''' through the shared DRV. Any exception is swallowed. If the selection is missing or a column
    ''' fails, the fields set before the failure keep their new values and focus does not move to
    ''' the name field.
    ''' </summary>
    Sub SETCoAddress()
        Try
            DRV = ComboBoxCGCompanyName.SelectedItem
            If (CBADDCareOf.Checked) Then
                TbNumberCGAdd1.Text = "C/O" & DRV("name")
                TbNumberCGAdd2.Text = DRV("add1")
                ' In care-of mode each address line moves down one, and add2 and add3 are joined
                ' with a space. For example, "Main Rd" and "Sector 5" become "Main Rd Sector
                ' 5".
                TbNumberCGAdd3.Text = (DRV("add2").ToString.Trim & " " & DRV("add3").ToString.Trim).Trim
            Else
                ' Without care-of, the three address lines map one to one, trimmed.
                TbNumberCGAdd1.Text = DRV("add1").ToString.Trim
                TbNumberCGAdd2.Text = DRV("add2").ToString.Trim
                TbNumberCGAdd3.Text = DRV("add3").ToString.Trim
            End If
            TbNumberCGCity.Text = DRV("city").ToString.Trim
            PbtbListCGState.TXTSelection.Text = DRV("state").ToString.Trim
            TbNumberCGPin.Text = DRV("pin").ToString.Trim
            TbNumberCGPhone.Text = DRV("phone").ToString.Trim
            TbNumberCGFax.Text = DRV("fax").ToString.Trim
            TbNumberCGEmail.Text = DRV("email").ToString.Trim
            ' The state is written a second time, here from the "STATE" column.
            PbtbListCGState.TXTSelection.Text = DRV("STATE").ToString.Trim
            TbNumberCGName.Focus()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub CBMGR_GotFocus(sender As Object, e As EventArgs) Handles CBMGR.GotFocus
        ' Label71 is shown only while CBMGR has focus and is hidden again on LostFocus.
        Label71.Visible = True
    End Sub

    Private Sub CBMGR_KeyDown(sender As Object, e As KeyEventArgs) Handles CBMGR.KeyDown

        If e.KeyCode = Keys.Enter Then
            TBGSTIN.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ' Escape leaves this tab for the rent-discount tab instead of moving to a field.
            TabControl1.SelectedTab = TabPageRentDiscount
        End If

    End Sub

    Private Sub CBMGR_LostFocus(sender As Object, e As EventArgs) Handles CBMGR.LostFocus

        Label71.Visible = False
    End Sub

    Private Sub CBMGR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBMGR.SelectedIndexChanged

    End Sub

    Private Sub TBGSTIN_KeyDown(sender As Object, e As KeyEventArgs) Handles TBGSTIN.KeyDown
        If e.KeyCode = Keys.Enter Then
            TbNumberTravelAgentVoucher.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            CBMGR.Focus()
        End If

    End Sub

    Private Sub PbList1_Load_1(sender As Object, e As EventArgs) Handles PbList1.Load
    End Sub

    ''' <summary>
    ''' Copies the record held by PbList1.DRV into the new-guest fields. The first ten fields are
    ''' assigned without GiveNull, so a DBNull there raises an error that is shown in a message box.
    ''' The fields filled before it stay filled and GroupBox4 stays visible.
    ''' </summary>
    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Try
            TbNumberNGName.Text = PbList1.DRV("name")
            TbNumberNGAdd1.Text = PbList1.DRV("add1")
            TbNumberNGAdd2.Text = PbList1.DRV("add2")
            TbNumberNGAdd3.Text = PbList1.DRV("add3")
            TbNumberNGCity.Text = PbList1.DRV("city")
            TBNumberNGState.Text = PbList1.DRV("state")
            TbNumberNGPIN.Text = PbList1.DRV("pin")
            TbNumberNGPhone.Text = PbList1.DRV("phone")
            TbNumberNGFax.Text = PbList1.DRV("fax")
            TbNumberNGEmail.Text = PbList1.DRV("email")
            ComboBoxIDType.Text = GiveNull(PbList1.DRV("idtype"), "", 0)
            TbNumberIDProofNumber.Text = GiveNull(PbList1.DRV("idno"), "", 0)
            TbNumberVehicleNumber.Text = GiveNull(PbList1.DRV("carno"), "", 0)
            ' A nonzero month rebuilds the date in the current year and enables the checkbox.
            ' Whether the picker can be edited still follows CBDOB.Checked. DateSerial rolls
            ' invalid days over, so month 2, day 29 in a non-leap year gives 1 March.
            If GiveNull(PbList1.DRV("dobm"), 0, 0) <> 0 Then
                CBDOB.Enabled = True
                DTPDOB.Value = DateSerial(Year(Now), PbList1.DRV("dobm"), PbList1.DRV("dobd"))
            End If
            ' The anniversary uses the same current-year rebuild as the birthday.
            If GiveNull(PbList1.DRV("domm"), 0, 0) <> 0 Then
                CBDOM.Enabled = True
                DTPDOM.Value = DateSerial(Year(Now), PbList1.DRV("domm"), PbList1.DRV("domd"))
            End If
            ' The lookup panel is hidden and focus moves to the next button only after every field
            ' has loaded.
            GroupBox4.Visible = False
            ButtonNGNext1.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBoxOTACommission_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxOTACommission.CheckedChanged
        GroupBoxOTA.Visible = CheckBoxOTACommission.Checked
    End Sub

    Private Sub TabPageFinish_Click(sender As Object, e As EventArgs) Handles TabPageFinish.Click

    End Sub

    Private Sub CheckBoxExpectedDepartureDate_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxExpectedDepartureDate.CheckedChanged
        DateTimePickerDepartureDate.Enabled = CheckBoxExpectedDepartureDate.Checked
    End Sub

    Private Sub TBCommRate_TextChanged(sender As Object, e As EventArgs) Handles TBCommRate.TextChanged

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The search dialog is modal, so UpdateLabels1 reads G_SCNo only after the dialog closes.
        ' The duplicate button is hidden for this use.
        Frm_GuestSearch.ButtonDuplicate.Visible = False
        Frm_GuestSearch.ShowDialog()
        UpdateLabels1()
    End Sub
    ''' <summary>
    ''' Fills the company-guest fields from the guestad row whose cno is G_SCNo, and records that
    ''' number in G_GCNo. There is no Try here, so a failed lookup or a DBNull field raises out
    ''' through Button3_Click.
    ''' </summary>
    Sub UpdateLabels1()

        ' A G_SCNo of 0 means no guest was chosen, so the fields and G_GCNo are left unchanged.
        If G_SCNo = 0 Then
            MsgBox("Not selected any guest")
            Exit Sub
        End If

        G_GCNo = G_SCNo

        Dim DR As DataRow = GetDR("select  * from guestad where cno=" & G_GCNo, 0, 1000000)

        TbNumberCGName.Text = DR("name")
        TbNumberCGAdd1.Text = DR("add1")
        TbNumberCGAdd2.Text = DR("add2")
        TbNumberCGAdd3.Text = DR("add3")
        TbNumberCGCity.Text = DR("city")
        PbtbListCGState.Text = DR("state").ToString.Trim
        TbNumberCGPin.Text = DR("pin")
        TbNumberCGPhone.Text = DR("phone")
        TbNumberCGFax.Text = DR("fax")
        TbNumberCGEmail.Text = DR("email")
        ComboBoxCGAddress.Text = DR("address")
    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub
End Class
