' Handles keys, clicks and text changes for a kitchen order form's item grid and its final billing
' panel. Keys in the item check list and the description box either move between grid rows or open
' the final panel through FocusControlsF, which shows the panel and payment control, calls
' DoTotal(0) and focuses the first field in use. Enter and Escape in each panel field walk a fixed
' chain (KOT, waiter, discount, service charge, pax, packing percentage, packing amount, payment,
' generate), skipping fields whose check box is off. The packing percentage and packing amount
' boxes clear each other under the ChangingPC flag, and setPC turns whichever is nonzero into
' PackingCharges. Check box choices are stored per computer, outlet, payment mode and form in
' kotcatelog, and the guest name choice in My.Settings.
Option Compare Text
Imports JalroDex

Partial Public Class Frm_KitchenNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set while PBList1_TextChanged1 writes the chosen item into the current row, so
    ''' Grid1_RowEnter skips its quantity warning during those writes.
    ''' </summary>
    Private CEllPainting As Boolean
    ''' <summary>
    ''' DiscountText and TBDiscount changes call DoTotal(1) only while this is True.
    ''' </summary>
    Private Initialised As Boolean
    ''' <summary>
    ''' TBDiscount_TextChanged skips its recalculation while this is True.
    ''' </summary>
    Private Processing As Boolean
    ''' <summary>
    ''' Set while one packing charge box clears the other, so the other box's TextChanged handler
    ''' returns at once instead of clearing the first one back.
    ''' </summary>
    Private ChangingPC As Boolean
    ''' <summary>
    ''' Passed with "sttabler" to GetPkgChgsDefaultAmt when the default packing charge is fetched.
    ''' </summary>
    Private m_STTableNo As Integer

    ''' <summary>
    ''' Enter moves to the next row, or to the new row from the last one. Left or Esc return to
    ''' column 2 of the grid. Insert opens the final panel.
    ''' </summary>
    Private Sub CheckedListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedListBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The target is always column 0: the grid's new row when the current row is the last
            ' one in Rows, otherwise the next row.
            If Grid1.CurrentCell.RowIndex = Grid1.Rows.Count - 1 Then
                Grid1.CurrentCell = Grid1.Item(0, Grid1.NewRowIndex)
            Else
                Grid1.CurrentCell = Grid1.Item(0, Grid1.CurrentCell.RowIndex + 1)
            End If
        ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Escape Then
            ' Column 2 is the cell Grid1_RowEnter reads as quantity.
            Grid1.CurrentCell = Grid1.Item(2, Grid1.CurrentCell.RowIndex)
            Grid1.Focus()
        ElseIf e.KeyCode = Keys.Insert Then
            ' The default packing charge is fetched only when neither an amount nor a percentage
            ' is entered, so a typed one is kept.
            If Val(TBPCAmt.Text) = 0 And Val(TBPCP.Text) = 0 Then
                TBPCAmt.Text = GetPkgChgsDefaultAmt(Format(Now, "dd MMM yyyy"), m_STTableNo, "sttabler")
            End If
            FocusControlsF()
        End If
    End Sub
    Private Sub CheckedListBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.LostFocus
        CheckedListBox1.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Any return to the grid, including each Escape chain that ends here, closes the final panel
    ''' and payment control opened by FocusControlsF.
    ''' </summary>
    Private Sub Grid1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.GotFocus
        PanelFinal.Visible = False
        KitPayment1.Visible = False
        BtnGenerate.Enabled = True
    End Sub
    ''' <summary>
    ''' Does the same as Insert in the check list: fetches the default packing charge only when both
    ''' packing boxes are zero, then opens the final panel.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Val(TBPCAmt.Text) = 0 And Val(TBPCP.Text) = 0 Then
            TBPCAmt.Text = GetPkgChgsDefaultAmt(Format(Now, "dd MMM yyyy"), m_STTableNo, "sttabler")
        End If
        FocusControlsF()
    End Sub
    ''' <summary>
    ''' Shows the final panel and recalculates, then focuses the first field in use: KOT, waiter,
    ''' discount, then service charge when G_SHOWSC is set, otherwise pax. The picking list and
    ''' check list are hidden last, so they no longer cover the panel.
    ''' </summary>
    Sub FocusControlsF()
        BtnGenerate.Enabled = True
        PanelFinal.Visible = True
        KitPayment1.Visible = True
        ' Totals are refreshed before any field gets focus, so the panel opens with figures from
        ' the current grid.
        DoTotal(0)
        If CheckBoxKOT.Checked Then
            KOTText.Focus()
        ElseIf CheckBoxWaiter.Checked Then
            WaiterText.Focus()
        ElseIf CheckBoxDiscount.Checked Then
            DiscountText.Focus()
        Else
            If G_SHOWSC Then
                TBSC.Focus()
            Else
                MEB_Pax.Focus()
            End If
        End If
        PBList1.Visible = False
        CheckedListBox1.Visible = False
    End Sub
    Private Sub CheckBoxKOT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxKOT.CheckedChanged
        ' One batch inserts a kotcatelog row for this computer, outlet, payment mode index and
        ' form name when none exists, then writes the check state into value (0 unchecked, 1
        ' checked, 2 indeterminate). The setting is therefore kept separately for each payment
        ' mode.
        ExecuteSQL("if not exists (select * from kotcatelog where computer='" & ThisComputerName & "' and outlet=" & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Name & "') insert into kotcatelog (computer,outlet,mop,cform) values ('" & ThisComputerName & "'," & m_Outlet & "," & ComboPaymentMode.SelectedIndex & ",'" & Name & "') update kotcatelog set value=" & CheckBoxKOT.CheckState & " where cform = '" & Name & "' and  computer = '" & ThisComputerName & "' And outlet = " & m_Outlet & " And mop = " & ComboPaymentMode.SelectedIndex, 0, 999999999, "org")
        ' The KOT box and label are shown only while the box is checked, which is also what the
        ' Enter and Escape chains test.
        KOTText.Visible = CheckBoxKOT.Checked
        KOTLabel.Visible = CheckBoxKOT.Checked
    End Sub
    Private Sub CheckBoxWaiter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxWaiter.CheckedChanged
        ' Same insert-then-update batch as for KOT, but the waiter check state goes into wcontrol.
        ExecuteSQL("if not exists (select * from kotcatelog where computer='" & ThisComputerName & "' and outlet=" & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Name & "') insert into kotcatelog (computer,outlet,mop,cform) values ('" & ThisComputerName & "'," & m_Outlet & "," & ComboPaymentMode.SelectedIndex & ",'" & Name & "') update kotcatelog set wcontrol=" & CheckBoxWaiter.CheckState & " where cform = '" & Name & "' and  computer = '" & ThisComputerName & "' And outlet = " & m_Outlet & " And mop = " & ComboPaymentMode.SelectedIndex, 0, 999999999, "org")
        WaiterText.Visible = CheckBoxWaiter.Checked
        WaiterLabel.Visible = CheckBoxWaiter.Checked
    End Sub
    Private Sub CheckBoxDiscount_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxDiscount.CheckedChanged
        ' Same insert-then-update batch, with the discount check state stored in dcontrol.
        ExecuteSQL("if not exists (select * from kotcatelog where computer='" & ThisComputerName & "' and outlet=" & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Name & "') insert into kotcatelog (computer,outlet,mop,cform) values ('" & ThisComputerName & "'," & m_Outlet & "," & ComboPaymentMode.SelectedIndex & ",'" & Name & "') update kotcatelog set dcontrol=" & CheckBoxDiscount.CheckState & " where cform = '" & Name & "' and  computer = '" & ThisComputerName & "' And outlet = " & m_Outlet & " And mop = " & ComboPaymentMode.SelectedIndex, 0, 999999999, "org")
        DiscountText.Visible = CheckBoxDiscount.Checked
        DiscountLabel.Visible = CheckBoxDiscount.Checked
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Focusing the grid afterwards also hides the final panel through Grid1_GotFocus.
        UpdateItems()
        Grid1.Focus()
    End Sub
    Private Sub PBList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PBList1.TextChanged1
        Dim DRV As DataRowView
        CEllPainting = True
        DRV = PBList1.DRV
        ' With Resume Next a failed assignment is passed over and the following ones still run, so
        ' CEllPainting is still reset at the end.
        On Error Resume Next
        Grid1.CurrentRow.Cells("rate").Value = DRV("rate")
        ' Holds the row's code before it is overwritten, so the check below can tell whether a
        ' different item was chosen.
        Dim G_KITCODE As Integer = Grid1.CurrentRow.Cells("code").Value
        Grid1.CurrentRow.Cells("code").Value = DRV("code")
        ' When taxorgst is 0 the tax cell gets GetKITVATRate for the item's tax value, dated from
        ' DateTimePicker1 when CheckBox2 is checked or now otherwise, for this outlet; any other
        ' taxorgst copies the item's tax value as it is.
        If DRV("taxorgst") = 0 Then
            Grid1.CurrentRow.Cells("tax").Value = GetKITVATRate(DRV("tax"), IIf(CheckBox2.Checked, DateTimePicker1.Value, Now()), m_Outlet)
        Else
            Grid1.CurrentRow.Cells("tax").Value = DRV("tax")
        End If

        ' Forcing the old code to 128 makes it differ from 8, so code 8 always gets its
        ' descriptions copied. Example: old 8, new 8 gives 128 vs 8, str1 and str2 replaced; old
        ' 5, new 5 keeps the typed descriptions.
        If DRV("CODE") = 8 Then
            G_KITCODE = 128
        End If
        If G_KITCODE <> DRV("code") Then
            Grid1.CurrentRow.Cells("str1").Value = DRV("str1")
            Grid1.CurrentRow.Cells("str2").Value = DRV("str2")
        End If
        ' rate1 gets the same list rate as rate.
        Grid1.CurrentRow.Cells("rate1").Value = DRV("rate")
        Grid1.CurrentRow.Cells("taxorgst").Value = DRV("taxorgst")
        Grid1.CurrentRow.Cells("NOTAX").Value = DRV("NOTAX")
        CEllPainting = False
    End Sub
    Private Sub Grid1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.RowEnter
        ' Warns when a row is entered while the row above has an empty or zero column 2; the move
        ' itself goes ahead. Row 0 has no row above and is never checked.
        If Changing Then Exit Sub
        If Not CEllPainting Then
            If e.RowIndex > 0 Then
                If Givenothing(Grid1.Rows(e.RowIndex - 1).Cells(2).Value, 0) = 0 Then
                    MsgBox("Please enter Quantity before moving to next Row", MsgBoxStyle.Information)
                Else

                End If
            Else

            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' Like the check list's handler, except that Left or Escape go to column 3 without calling
    ''' Grid1.Focus, and Insert opens the final panel without fetching the default packing charge.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Grid1.CurrentCell.RowIndex = Grid1.Rows.Count - 1 Then
                Grid1.CurrentCell = Grid1.Item(0, Grid1.NewRowIndex)
            Else
                Grid1.CurrentCell = Grid1.Item(0, Grid1.CurrentCell.RowIndex + 1)
            End If
        ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Escape Then
            Grid1.CurrentCell = Grid1.Item(3, Grid1.CurrentCell.RowIndex)
        ElseIf e.KeyCode = Keys.Insert Then
            FocusControlsF()
        End If
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' The first check list entry mirrors the typed text.
        CheckedListBox1.Items(0) = TextBox4.Text
        Dim str1 As String = Convert.ToString(Grid1.CurrentRow.Cells("str1").Value)
        ' The text before the first "***" in str1 is replaced by the typed text, and the rest is
        ' kept. Without "***" (or in an empty cell) the typed text is the whole value.
        If str1.IndexOf("***") >= 0 Then str1 = TextBox4.Text + str1.Substring(str1.IndexOf("***")) Else str1 = TextBox4.Text
        Grid1.CurrentRow.Cells("str1").Value = str1
    End Sub
    Private Sub KotText_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        KOTText.BackColor = Color.Cyan
    End Sub
    Private Sub KotText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles KOTText.KeyDown
        With KOTText
            ' When Tag is 1 the first key that is not Enter, an arrow, Escape or Backspace clears
            ' the old text, so typing replaces it; Tag goes back to 0 after any key.
            If ((.Tag = 1)) Then
                If Not (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Back Or e.KeyCode = Keys.Enter) Then
                    .Text = ""
                End If
                .Tag = 0
            End If
        End With
        ' Escape from KOT goes back to the grid, which hides the final panel.
        If e.KeyCode = Keys.Escape Then
            Grid1.Focus()
        End If
        ' Enter moves forward to the next field that is shown: waiter, discount, service charge, then pax.
        If e.KeyCode = Keys.Enter Then
            If CheckBoxWaiter.Checked Then
                WaiterText.Focus()
            ElseIf CheckBoxDiscount.Checked Then
                DiscountText.Focus()
            ElseIf G_SHOWSC Then
                TBSC.Focus()
            Else
                MEB_Pax.Focus()
            End If
        End If
    End Sub
    Private Sub KotText_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        KOTText.BackColor = Color.White
    End Sub
    Private Sub WaiterText_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles WaiterText.GotFocus
        LabelWaiterBorder.Visible = True
    End Sub
    Private Sub WaiterText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles WaiterText.KeyDown
        ' Enter skips forward to discount, service charge or pax, whichever comes first in use;
        ' Escape goes back to KOT when it is in use, otherwise to the grid.
        If e.KeyCode = Keys.Enter Then
            If CheckBoxDiscount.Checked Then
                DiscountText.Focus()
            ElseIf G_SHOWSC Then
                TBSC.Focus()
            Else
                MEB_Pax.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            If CheckBoxKOT.Checked Then
                KOTText.Focus()
            Else
                Grid1.Focus()
            End If
        End If
    End Sub
    Private Sub DiscountText_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiscountText.GotFocus
        DiscountText.BackColor = Color.Cyan
    End Sub
    Private Sub DiscountText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DiscountText.KeyDown
        With DiscountText
            ' Same clear-on-first-key rule through Tag as the KOT box.
            If ((.Tag = 1)) Then
                If Not (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Back Or e.KeyCode = Keys.Enter) Then
                    .Text = ""
                End If
                .Tag = 0
            End If
        End With
        ' Enter moves on to service charge when G_SHOWSC is set, otherwise pax; Escape steps back
        ' through waiter and KOT to the grid.
        If e.KeyCode = Keys.Enter Then
            If G_SHOWSC Then
                TBSC.Focus()
            Else
                MEB_Pax.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            If CheckBoxWaiter.Checked Then
                WaiterText.Focus()
            ElseIf CheckBoxKOT.Checked Then
                KOTText.Focus()
            Else
                Grid1.Focus()
            End If
        End If
    End Sub
    Private Sub MEB_Pax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MEB_Pax.GotFocus
        MEB_Pax.BackColor = Color.Cyan
    End Sub
    Private Sub MEB_Pax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MEB_Pax.KeyDown
        With MEB_Pax
            ' Same clear-on-first-key rule through Tag as the KOT box.
            If ((.Tag = 1)) Then
                If Not (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Back Or e.KeyCode = Keys.Enter) Then
                    .Text = ""
                End If
                .Tag = 0
            End If
        End With
        ' Pax is the last field before the packing charge boxes, so Enter always goes to the
        ' packing percentage.
        If e.KeyCode = Keys.Enter Then
            TBPCP.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape goes back to service charge when it is shown; otherwise back through
            ' discount, waiter and KOT to the grid.
            If G_SHOWSC Then
                TBSC.Focus()
            Else
                If CheckBoxDiscount.Checked Then
                    DiscountText.Focus()
                ElseIf CheckBoxWaiter.Checked Then
                    WaiterText.Focus()
                ElseIf CheckBoxKOT.Checked Then
                    KOTText.Focus()
                Else
                    Grid1.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGenerate.Click
        DoFinal()
    End Sub
    Private Sub DiscountText_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiscountText.LostFocus
        DiscountText.BackColor = Color.White
    End Sub
    Private Sub MEB_Pax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MEB_Pax.LostFocus
        MEB_Pax.BackColor = Color.White
    End Sub
    Private Sub KotText_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        KOTLabel.Visible = KOTText.Visible
    End Sub
    Private Sub DiscountText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiscountText.TextChanged
        ' Each edit recalculates with DoTotal(1) once the form is initialised.
        If Initialised Then
            DoTotal(1)
        End If
    End Sub
    Private Sub DiscountText_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiscountText.VisibleChanged
        DiscountLabel.Visible = DiscountText.Visible
    End Sub
    Private Sub WaiterText_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WaiterText.VisibleChanged
        WaiterLabel.Visible = WaiterText.Visible
    End Sub
    Private Sub Label20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label20.TextChanged
        ' Val reads the leading number of the label text, so "250.00" gives 250 as the amount the
        ' payment control works with.
        KitPayment1.mAMT = Val(Label20.Text)
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' Ctrl plus the left button drags the list box. Mouse capture is released, then the
        ' non-client button-down message (WM_NCLBUTTONDOWN) is sent with the caption hit-test (HTCAPTION). Windows
        ' then moves the control as if its title bar were dragged.
        If e.Button = MouseButtons.Left And My.Computer.Keyboard.CtrlKeyDown Then
            ListBox1.Cursor = Cursors.SizeAll
            ListBox1.Capture = False
            Dim m As Message = Message.Create(ListBox1.Handle, WM_NCLBUTTONDOWN, New IntPtr(HTCAPTION), IntPtr.Zero)
            Me.DefWndProc(m)
        End If
    End Sub
    ''' <summary>
    ''' The list box position is saved on every mouse leave, whether or not it was dragged, so it
    ''' reopens where it was left.
    ''' </summary>
    Private Sub ListBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.MouseLeave
        ListBox1.Cursor = Cursors.Default
        My.Settings.KITCHENDIRECTLISTBOX1 = ListBox1.Location
        My.Settings.Save()
    End Sub
    Private Sub TBDiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDiscount.TextChanged
        ' Recalculates with DoTotal(1) only when not processing and already initialised.
        If Not Processing Then
            If Initialised Then
                DoTotal(1)
            End If
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' G_PWCheckType is 1 only around the PWCheck call and goes back to 0 afterwards; User1 is
        ' cleared first. TBDiscount is enabled only when PWCheck returns True, and nothing here
        ' disables it again.
        G_PWCheckType = 1
        User1.Number = 0
        User1.Name = ""
        If PWCheck(831, 0, 0, "None", 1) Then
            TBDiscount.Enabled = True
        End If
        G_PWCheckType = 0
    End Sub
    Private Sub CBGuestName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBGuestName.CheckedChanged
        ' Skipped while Changing; otherwise the check state is saved to settings at once.
        If Changing Then Exit Sub
        My.Settings.CBGuestName = CBGuestName.CheckState
        My.Settings.Save()
        LabelGuestName.Visible = CBGuestName.Checked
        TBGuestName.Visible = CBGuestName.Checked
        ' KitPayment1.BTN points at the guest name box while it is shown, otherwise at
        ' BtnGenerate; from the guest name box Enter goes on to BtnGenerate.
        If CBGuestName.Checked Then
            KitPayment1.BTN = TBGuestName
        Else
            KitPayment1.BTN = BtnGenerate
        End If
    End Sub
    Private Sub TBGuestName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBGuestName.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnGenerate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            KitPayment1.Focus()
        End If
    End Sub
    Private Sub TBPCP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPCP.KeyDown
        ' Enter goes on to the packing amount; Escape goes back to pax.
        If e.KeyCode = Keys.Enter Then
            TBPCAmt.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            MEB_Pax.Focus()
        End If
    End Sub
    Private Sub TBPCP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPCP.TextChanged
        ' Percentage and amount are exclusive. A zero, negative or non-numeric percentage is
        ' written back as 0. A positive one sets the amount to "0.00" under ChangingPC so the
        ' amount handler leaves the percentage alone. Example: typing 5 clears the amount, then
        ' DoTotal(0) runs.
        If ChangingPC Then Exit Sub
        If Val(TBPCP.Text) <= 0 Then
            TBPCP.Text = 0
            DoTotal(0)
        Else
            ChangingPC = True
            TBPCAmt.Text = "0.00"
            ChangingPC = False
            DoTotal(0)
        End If

    End Sub

    Private Sub TBPCAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPCAmt.KeyDown
        ' Enter hands focus to the payment control; Escape goes back to the packing percentage.
        If e.KeyCode = Keys.Enter Then
            KitPayment1.SetFocus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBPCP.Focus()
        End If
    End Sub
    Private Sub TBPCAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPCAmt.TextChanged
        ' Mirror of TBPCP_TextChanged: a positive amount sets the percentage to "0.00" under
        ' ChangingPC, anything else is written back as 0, and totals are recalculated in both
        ' cases.
        If ChangingPC Then Exit Sub
        If Val(TBPCAmt.Text) <= 0 Then
            TBPCAmt.Text = 0
            DoTotal(0)
        Else
            ChangingPC = True
            TBPCP.Text = "0.00"
            ChangingPC = False
            DoTotal(0)
        End If
    End Sub
    ''' <summary>
    ''' The percentage applies to Label21's value, rounded to 2 places, and a nonzero amount then
    ''' overrides it. Example: Label21 "1200" and TBPCP "5" give 60.00; TBPCAmt "75" gives 75.00
    ''' whatever the percentage.
    ''' </summary>
    Sub setPC()
        PackingCharges = 0
        If Val(TBPCP.Text) <> 0 Then
            PackingCharges = Math.Round(Val(Label21.Text) * Val(TBPCP.Text) / 100, 2)
        End If
        If Val(TBPCAmt.Text) <> 0 Then
            PackingCharges = Val(TBPCAmt.Text)
        End If
        LabelPackingChgs.Text = Format(PackingCharges, "#0.00")
    End Sub
    Private Sub WaiterText_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WaiterText.LostFocus
        LabelWaiterBorder.Visible = False
    End Sub
    Private Sub TBSC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBSC.KeyDown
        ' Enter goes to pax; Escape steps back through discount, waiter and KOT to the grid.
        If e.KeyCode = Keys.Enter Then
            MEB_Pax.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            If CheckBoxDiscount.Checked Then
                DiscountText.Focus()
            ElseIf CheckBoxWaiter.Checked Then
                WaiterText.Focus()
            ElseIf CheckBoxKOT.Checked Then
                KOTText.Focus()
            Else
                Grid1.Focus()
            End If
        End If
    End Sub
    Private Sub TBSC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBSC.TextChanged
        ' Recalculates on every edit, with no Initialised or Processing check.
        DoTotal(0)
    End Sub
    Private Sub Label30_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label30.MouseEnter
        Labelhelp.Visible = True
    End Sub
    Private Sub Label30_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label30.MouseLeave
        Labelhelp.Visible = False
    End Sub

    Private Sub KitPayment1_GLChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles KitPayment1.GLChanged
        ' Each payment ledger change is stored in the payment control right away.
        KitPayment1.StoreValues()
    End Sub

    Private Sub KitPayment1_ROOMChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KitPayment1.ROOMChanged
        KitPayment1.StoreValues()
        ' After storing values the room's GSTIN fields are copied into the form, with GiveNull
        ' giving "" for null.
        TBGSTIN.Text = GiveNull(KitPayment1.mGSTIN, "", 0)
        TBGSTINsplit.Text = GiveNull(KitPayment1.mGSTINSPLIT, "", 0)
    End Sub
    Private Sub KitPayment1_TabChanged11(ByVal sender As Object, ByVal e As System.EventArgs) Handles KitPayment1.TabChanged1
        ' Whenever the payment tab changes it is set back to the index of ComboPaymentMode.
        KitPayment1.TabControl1.SelectedIndex = ComboPaymentMode.SelectedIndex
    End Sub
    Private Sub KitPayment1_GotFocus11(ByVal sender As Object, ByVal e As System.EventArgs) Handles KitPayment1.GotFocus1
        KitPayment1.SetFocus()
    End Sub

    Private Sub PBList1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles PBList1.Load
    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick
    End Sub

    Private Sub KitPayment1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KitPayment1.KeyPress
    End Sub
    Private Sub KitPayment1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles KitPayment1.KeyDown
        ' Enter in the payment control moves to BtnGenerate, whose click runs DoFinal.
        If e.KeyCode = Keys.Enter Then BtnGenerate.Focus()
    End Sub
End Class
