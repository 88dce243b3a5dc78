' Drives item entry on a flexi-rate billing form. On load it fills the outlet and waiter lists
' from the database, restores per-form choices saved through GetCatelog, and restores
' per-computer, outlet and payment-mode toggles from the kotcatelog table, then loads the items.
' Rows are typed into Grid1 with the PBList1 picker floating over column 0, and choosing an item
' copies its code, name, tax settings and strings into the row. Insert or Button4 opens the final
' panel, where focus moves through whichever of the KOT, waiter and discount boxes are switched on
' and then MEB_Pax. Changing stops handlers from saving while load sets controls, and CEllPainting
' stops CellEnter and RowEnter from reacting while the picker is being placed or filled.
Option Compare Text
Imports JalroDex
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Frm_FlexiRateBillingNEW
    Inherits System.Windows.Forms.Form

    Private Sub Frm_FlexiRateBilling_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        KitPayment1.Button1.Enabled = PWCheck1(846, 0, 0, 0)
        GroupBox1.Visible = PWCheck1(228, 0, 0, 0)

        ' Changing stays True until the controls are bound and restored, so the ComboBox2,
        ' ComboPaymentMode and CheckBox1 handlers exit early instead of writing the restored
        ' values back or reloading items several times.
        Changing = True
        PBList1.LSTWords = ListBox1
        ListBox1.Location = New Point(608, 92)
        PanelFinal.Location = New Point(579, 79)
        ' Catalog slot 1 holds the outlet index that ComboBox2_SelectedIndexChanged saves, slot 2
        ' the CheckBox1 state as 1 or 0, and slot 3 the payment mode index.
        Dim Outletindex As Integer = CInt(GetCatelog(Me, 1, 0))

        ' Lists only outlets where the current user has permission 'Y' for service 11 with outlet
        ' type 1, so the combo can be empty and m_Outlet then keeps its earlier value.
        Dim SSQL As String = "select * from co_rest_ol where ocode in (select outlet from servicepermission where userno=" & User.Number & " and outlettype=1 and permission='Y' and serviceno=11)"
        ExecuteSQLDs(DS, SSQL, "outlet", 10000000, 0, "org")

        With ComboBox2

            .DataSource = DS.Tables("outlet")

            .DisplayMember = "olname"

            .ValueMember = "ocode"

        End With

        SetIndex(ComboBox2, Outletindex)
        SetIndex(ComboPaymentMode, CInt(GetCatelog(Me, 3, 0)))

        ' KitPayment1 gets the connection string, and its tab index mirrors the payment mode
        ' index, so each mode matches the tab with the same index.
        KitPayment1.CNSTRKP = CnString
        KitPayment1.TabControl1.SelectedIndex = ComboPaymentMode.SelectedIndex

        SSQL = "select * from waiter where name<>'' order by name"
        ExecuteSQLDs(DS, SSQL, "waiter", 10000000, 0, "org")
        WaiterText.DataSource = DS.Tables("waiter")
        WaiterText.DisplayMember = "Name"
        WaiterText.ValueMember = "code"

        Dim PaymentMode As Integer = CInt(GetCatelog(Me, 3, 0))

        ' The saved index is applied only when it is in range. For example, a saved 4 with three
        ' modes (highest index 2) is skipped.
        If PaymentMode <= ComboPaymentMode.Items.Count - 1 Then ComboPaymentMode.SelectedIndex = CInt(GetCatelog(Me, 3, 0))

        CheckBox1.Checked = CInt(GetCatelog(Me, 2, 0)) = 1
        UpDtFree()
        FirstTime = True

        ' These visibilities reflect the designer state. The kotcatelog values loaded below can
        ' change them through the checkbox handlers.
        KotText.Visible = CheckBoxKOT.Checked
        WaiterText.Visible = CheckBoxWaiter.Checked
        DiscountText.Visible = CheckBoxDiscount.Checked

        KOTLabel.Visible = CheckBoxKOT.Checked
        WaiterLabel.Visible = CheckBoxWaiter.Checked
        DiscountLabel.Visible = CheckBoxDiscount.Checked

        If ComboBox2.SelectedItem IsNot Nothing Then
            Dim datarowview As DataRowView = DirectCast(ComboBox2.SelectedItem, DataRowView)
            ' m_Outlet becomes part of every kotcatelog key and is passed to GetKITVATRate, so it
            ' must be set before the query below.
            m_Outlet = datarowview.Item("ocode")
        End If

        ' A kotcatelog row is keyed by computer name, outlet, payment mode index and form name.
        ' With no row, the checkboxes keep their current state.
        Dim drKOT As DataRow = GetDR("select * from kotcatelog where computer='" & ThisComputerName & "' and outlet = " & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Me.Name & "'", 0, 1000000)

        If Not IsNothing(drKOT) Then
            ' The KOT, waiter and discount handlers have no Changing guard. Each assignment here
            ' that changes a box therefore also writes the value back to kotcatelog and updates
            ' the matching visibility.
            CheckBoxKOT.Checked = drKOT("Value")
            CheckBoxWaiter.Checked = drKOT("wcontrol")
            CheckBoxDiscount.Checked = drKOT("Dcontrol")
            CheckBox1.Checked = drKOT("codecontrol") = 1
        End If

        ' Changing is cleared before UpdateItems so later user changes are saved. Initialised is
        ' set only after the first item load.
        Changing = False
        UpdateItems()
        Initialised = True
        Me.ActiveControl = Grid1
        ' The picker is sized to the first column because CellPainting places it exactly over that
        ' column's current cell.
        PBList1.Width = Grid1.Columns(0).Width

        Grid1.Focus()

    End Sub
    ''' <summary>
    ''' Saves the outlet index in catalog slot 1 and reloads the items.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If Changing Then Exit Sub
        SetCatelog(Me, 1, ComboBox2.SelectedIndex, "NIL")
        UpdateItems()
    End Sub
    ''' <summary>
    ''' Each click steps the rate type 1→2→3→1, records it in m_RType, then rebuilds the grid
    ''' columns and items. Any other label text leaves m_RType as it was but still rebuilds.
    ''' </summary>
    Private Sub Label4_Click(sender As Object, e As EventArgs)
        Select Case Label4.Text

            Case "Rate Type 1"
                Label4.Text = "Rate Type 2"
                m_RType = 2

            Case "Rate Type 2"
                Label4.Text = "Rate Type 3"
                m_RType = 3

            Case "Rate Type 3"
                Label4.Text = "Rate Type 1"
                m_RType = 1

        End Select
        InitGrid1()
        UpdateItems()
    End Sub
    Private Sub Grid1_CellContextMenuStripNeeded(sender As Object, e As DataGridViewCellContextMenuStripNeededEventArgs)
    End Sub
    Private Sub Grid1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellEnter
        If CEllPainting Then Exit Sub

        ' Loads the current row's item name into the picker's text box. The picker is shown only
        ' while column 0 is entered.
        PBList1.TXTSelection.Text = Grid1.CurrentRow.Cells("iname").Value
        PBList1.Visible = e.ColumnIndex = 0
    End Sub

    Private Sub Grid1_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellLeave
        ' Leaving column 2 sets column 3 to column 1 times column 2, with blanks counted as 0. For
        ' example, 120 and 3 give 360, and a blank quantity gives 0.
        If e.ColumnIndex = 2 Then Grid1.CurrentRow.Cells(3).Value = GiveNothing(Grid1.CurrentRow.Cells(1).Value, 0) * GiveNothing(Grid1.CurrentRow.Cells(2).Value, 0)
    End Sub

    ''' <summary>
    ''' Places the picker over the current column-0 cell and gives it focus. The flag stays set
    ''' during this, so the focus change does not rerun the CellEnter and RowEnter logic.
    ''' </summary>
    Private Sub Grid1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        CEllPainting = True
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                If Not IsNothing(Grid1.CurrentRow) Then
                    If Grid1.CurrentCell.RowIndex = e.RowIndex And Grid1.CurrentCell.ColumnIndex = 0 Then
                        PBList1.Visible = True
                        PBList1.Location = New Point(Grid1.Location.X + e.CellBounds.X, e.CellBounds.Y + Grid1.Location.Y)
                        PBList1.Height = Grid1.CurrentCell.Size.Height
                        PBList1.Focus()
                    End If
                End If
            End If
        End If
        CEllPainting = False
    End Sub
    Private Sub Grid1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        If Grid1.CurrentCell.ColumnIndex = 2 Or Grid1.CurrentCell.ColumnIndex = 1 Then
            ' The cast requires the editing control of columns 1 and 2 to be a TBNUmber. Entry
            ' there is limited to digits and a decimal point, with two decimal places.
            Dim TXT As TBNUmber = CType(e.Control, TBNUmber)
            TXT.NumOnly = TBNUmber.Numonly1.NumAndDecimalOnly
            TXT.DecLen = 2
        End If

    End Sub
    Private Sub Grid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown

        ' Enter steps columns 0→1→2→3 and then wraps to column 0 of the next row, or of the new
        ' row when on the last row. Beyond column 3 it only swallows the key.
        If e.KeyCode = Keys.Enter Then
            If Grid1.CurrentCell.ColumnIndex <= 3 Then
                If Grid1.CurrentCell.ColumnIndex = 3 Then
                    If Grid1.CurrentCell.RowIndex = Grid1.Rows.Count - 1 Then
                        Grid1.CurrentCell = Grid1(0, Grid1.NewRowIndex)
                    Else
                        Grid1.CurrentCell = Grid1(0, Grid1.CurrentCell.RowIndex + 1)
                    End If
                Else
                    Grid1.CurrentCell = Grid1(Grid1.CurrentCell.ColumnIndex + 1, Grid1.CurrentCell.RowIndex)
                End If
            End If
            e.Handled = True
        ElseIf e.KeyCode = Keys.Left Then
            If Grid1.CurrentCell.ColumnIndex = 0 Then
                ' The jump back to column 3 of the previous row happens only from the second row onward.
                If Grid1.CurrentCell.RowIndex > 0 Then
                    Grid1.CurrentCell = Grid1(3, Grid1.CurrentCell.RowIndex - 1)
                End If
            End If
        ElseIf e.KeyCode = Keys.Insert Then
            FocusControlsF()
        End If
    End Sub

    ''' <summary>
    ''' Saves the payment mode in catalog slot 3 and moves KitPayment1 to the tab with the same
    ''' index.
    ''' </summary>
    Private Sub ComboPaymentMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboPaymentMode.SelectedIndexChanged
        If Changing Then Exit Sub
        SetCatelog(Me, 3, ComboPaymentMode.SelectedIndex, "NIL")
        Me.KitPayment1.TabControl1.SelectedIndex = ComboPaymentMode.SelectedIndex
    End Sub
    Private Sub PBList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBList1.KeyDown1

        ' Enter or Right commits the highlighted item to the current row.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            Dim CurrentRow As Integer = Grid1.CurrentCell.RowIndex
            Grid1(0, CurrentRow).Value = PBList1.LSTWords.Text

            Dim DRV As DataRowView = PBList1.DRV
            ' The old code is kept so str1 and str2 are replaced only when a different item is
            ' chosen. Picking the same item again keeps any edits to those cells.
            Dim OLDKit As Integer = Grid1.Rows(CurrentRow).Cells("code").Value
            Grid1.Rows(CurrentRow).Cells("code").Value = DRV("code")
            Grid1.Rows(CurrentRow).Cells("iname").Value = DRV("name")
            Grid1.Rows(CurrentRow).Cells("taxorgst").Value = DRV("taxorgst")
            Grid1.Rows(CurrentRow).Cells("NOTAX").Value = DRV("NOTAX")

            ' When taxorgst is 0, the rate comes from GetKITVATRate for the item's tax value at
            ' DateTimePicker1's date if CheckBox2 is checked, otherwise at the current time.
            ' Otherwise the item's own tax value is used as is.
            If DRV("taxorgst") = 0 Then
                Grid1.Rows(CurrentRow).Cells("tax").Value = GetKITVATRate(DRV("tax"), IIf(CheckBox2.Checked, DateTimePicker1.Value, Now), m_Outlet)
            Else
                Grid1.Rows(CurrentRow).Cells("tax").Value = DRV("tax")
            End If

            If OLDKit <> Grid1.Rows(CurrentRow).Cells("code").Value Then
                Grid1.Rows(CurrentRow).Cells("str2").Value = DRV("str2")
                Grid1.Rows(CurrentRow).Cells("str1").Value = DRV("str1")
            End If
            ' After a pick, the cursor moves to column 1 of the same row.
            Grid1.CurrentCell = Grid1(1, CurrentRow)
            Grid1.Focus()
        ElseIf e.KeyCode = Keys.Insert Then

            ' Insert jumps to column 2 before opening the final panel, so the grid is left on the
            ' quantity cell.
            Grid1.CurrentCell = Grid1(2, Grid1.CurrentRow.Index)
            Grid1.Focus()
            FocusControlsF()
        ElseIf e.KeyCode = Keys.Left Then
            ' Left from the picker goes to column 2 of the previous row, and beeps on the first
            ' row.
            If Grid1.CurrentCell.RowIndex > 0 Then
                Grid1.CurrentCell = Grid1(2, Grid1.CurrentCell.RowIndex - 1)
            Else
                Beep()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ComboPaymentMode.Focus()
        End If

    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        If Changing Then Exit Sub

        ' Saves the state in slot 2, stores it as codecontrol in kotcatelog, then rebuilds the
        ' grid and items. Any failure is shown in a message box and the rebuild is skipped.
        SetCatelog(Me, 2, IIf(CheckBox1.Checked, 1, 0), "NIL")

        Try
            ' One batch inserts the key row when it is missing and then updates it, so the update
            ' always finds a row. The KOT, waiter and discount handlers use the same pattern.
            ExecuteSQL("if not exists (select * from kotcatelog where computer='" & ThisComputerName & "' and outlet=" & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Me.Name & "') insert into kotcatelog (computer,outlet,mop,cform) values ('" & ThisComputerName & "'," & m_Outlet & "," & ComboPaymentMode.SelectedIndex & ",'" & Me.Name & "') update kotcatelog set codecontrol=" & IIf(CheckBox1.Checked, 1, 0) & " where computer='" & ThisComputerName & "' and outlet = " & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Me.Name & "'", 0, 999999999, "org")
            DiscountText.Visible = CheckBoxDiscount.Checked

            InitGrid1()
            UpdateItems()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub KitPayment1_GLChanged(sender As Object, e As EventArgs)
        KitPayment1.StoreValues()
        ' Loads the GSTIN of the selected ledger account for fiscal year m_Fy and clears the split
        ' GSTIN. When no row matches, both boxes keep their text.
        Dim drgl As DataRow = GetDR("select * from glprimld where fy=" & m_Fy & " and cgp_actno=" & KitPayment1.GLACTNO, 0, 1000000)
        If Not IsNothing(drgl) Then
            TBGSTIN.Text = CStr(drgl("gstin"))
            TBGSTINsplit.Text = ""
        End If
    End Sub

    Private Sub KitPayment1_GotFocus1(sender As Object, e As EventArgs)
        KitPayment1.SetFocus()
    End Sub

    Private Sub KitPayment1_TabChanged1(sender As Object, e As EventArgs)

        ' The tab is forced back to the payment mode index, and the GSTIN boxes are then filled
        ' from the guest record KitPayment1 holds, if one exists.
        KitPayment1.TabControl1.SelectedIndex = ComboPaymentMode.SelectedIndex
        KitPayment1.StoreValues()
        Dim dgst As DataRow = GetDR("select * from guest where gno=" & KitPayment1.mGNO, 0, 1000000)
        If Not IsNothing(dgst) Then
            TBGSTIN.Text = CStr(dgst("gstin"))
            TBGSTINsplit.Text = CStr(dgst("gstinsplit"))
        End If

    End Sub

    ''' <summary>
    ''' Returning to the grid hides the final panel and payment control that FocusControlsF shows.
    ''' </summary>
    Private Sub Grid1_GotFocus(sender As Object, e As EventArgs) Handles Grid1.GotFocus
        PanelFinal.Visible = False
        KitPayment1.Visible = False
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        FocusControlsF()
    End Sub
    ''' <summary>
    ''' Shows the final panel, recomputes totals with DoTotal(0), and focuses the first enabled box
    ''' in the order KOT, waiter, discount, falling back to MEB_Pax. The picker is hidden so it does
    ''' not sit over the panel.
    ''' </summary>
    Public Sub FocusControlsF()
        PanelFinal.Visible = True
        KitPayment1.Visible = True
        DoTotal(0)
        If CheckBoxKOT.Checked Then
            KotText.Focus()
        ElseIf CheckBoxWaiter.Checked Then
            WaiterText.Focus()
        ElseIf CheckBoxDiscount.Checked Then
            DiscountText.Focus()
        Else
            MEB_Pax.Focus()
        End If
        PBList1.Visible = False
    End Sub
    Private Sub CheckBoxKOT_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxKOT.CheckedChanged
        ' CheckState converts to 0 for unchecked and 1 for checked, which is stored in the value
        ' column for this computer, outlet, mode and form.
        ExecuteSQL("if not exists (select * from kotcatelog where computer='" & ThisComputerName & "' and outlet=" & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Me.Name & "') insert into kotcatelog (computer,outlet,mop,cform) values ('" & ThisComputerName & "'," & m_Outlet & "," & ComboPaymentMode.SelectedIndex & ",'" & Me.Name & "') update kotcatelog set value=" & CInt(CheckBoxKOT.CheckState) & " where cform = '" & Me.Name & "' and  computer = '" & ThisComputerName & "' And outlet = " & m_Outlet & " And mop = " & ComboPaymentMode.SelectedIndex, 0, 999999999, "org")
        KotText.Visible = CheckBoxKOT.Checked
    End Sub

    Private Sub CheckBoxWaiter_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxWaiter.CheckedChanged
        ' Stores the waiter toggle in wcontrol, which Load reads back into CheckBoxWaiter.
        ExecuteSQL("if not exists (select * from kotcatelog where computer='" & ThisComputerName & "' and outlet=" & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Me.Name & "') insert into kotcatelog (computer,outlet,mop,cform) values ('" & ThisComputerName & "'," & m_Outlet & "," & ComboPaymentMode.SelectedIndex & ",'" & Me.Name & "') update kotcatelog set wcontrol=" & CInt(CheckBoxWaiter.CheckState) & " where cform = '" & Me.Name & "' and  computer = '" & ThisComputerName & "' And outlet = " & m_Outlet & " And mop = " & ComboPaymentMode.SelectedIndex, 0, 999999999, "org")
        WaiterText.Visible = CheckBoxWaiter.Checked
    End Sub

    Private Sub CheckBoxDiscount_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxDiscount.CheckedChanged
        ' Stores the discount toggle in dcontrol, which Load reads back into CheckBoxDiscount.
        ExecuteSQL("if not exists (select * from kotcatelog where computer='" & ThisComputerName & "' and outlet=" & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Me.Name & "') insert into kotcatelog (computer,outlet,mop,cform) values ('" & ThisComputerName & "'," & m_Outlet & "," & ComboPaymentMode.SelectedIndex & ",'" & Me.Name & "') update kotcatelog set dcontrol=" & CInt(CheckBoxDiscount.CheckState) & " where cform = '" & Me.Name & "' and  computer = '" & ThisComputerName & "' And outlet = " & m_Outlet & " And mop = " & ComboPaymentMode.SelectedIndex, 0, 999999999, "org")
        DiscountText.Visible = CheckBoxDiscount.Checked
    End Sub

    ''' <summary>
    ''' Reloads the item list and returns focus to the grid.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        UpdateItems()
        Grid1.Focus()
    End Sub

    ''' <summary>
    ''' Updates the current row to follow the highlighted item as the picker text changes, without
    ''' moving the cell. Unlike the Enter path, it sets no name, and the tax date is always
    ''' DateTimePicker1's value.
    ''' </summary>
    Private Sub PBList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PBList1.TextChanged1
        CEllPainting = True

        Dim DRV As DataRowView = PBList1.DRV
        ' From here, a failing statement is skipped and the next one runs. A missing row or item
        ' can leave the row partly updated, but CEllPainting is still cleared at the end.
        On Error Resume Next
        Dim OLDKit As Integer = Grid1.CurrentRow.Cells("code").Value
        Grid1.CurrentRow.Cells("code").Value = DRV("code")
        Grid1.CurrentRow.Cells("taxorgst").Value = DRV("taxorgst")

        If DRV("taxorgst") = 0 Then
            Grid1.CurrentRow.Cells("tax").Value = GetKITVATRate(DRV("tax"), DateTimePicker1.Value, m_Outlet)
        Else
            Grid1.CurrentRow.Cells("tax").Value = DRV("tax")
        End If

        If OLDKit <> Grid1.CurrentRow.Cells("code").Value Then
            Grid1.CurrentRow.Cells("str1").Value = DRV("str1")
            Grid1.CurrentRow.Cells("str2").Value = DRV("str2")
        End If
        CEllPainting = False

    End Sub
    ''' <summary>
    ''' Warns when the previous row's quantity in column 2 is blank or zero. It does not stop the
    ''' move, and it is skipped while the picker is being placed or filled.
    ''' </summary>
    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        If Not CEllPainting Then
            If e.RowIndex > 0 Then

                If Givenothing(Grid1.Rows(e.RowIndex - 1).Cells(2).Value, 0) = 0 Then
                    MsgBox("Please enter Quantity before moving to next Row", MsgBoxStyle.Information)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cyan marks the focused KOT box, and LostFocus sets it back to white.
    ''' </summary>
    Private Sub KotText_GotFocus(sender As Object, e As EventArgs) Handles KotText.GotFocus
        KotText.BackColor = Color.Cyan
    End Sub

    Private Sub KotText_KeyDown(sender As Object, e As KeyEventArgs) Handles KotText.KeyDown
        With KotText
            ' When Tag is 1, the first key other than Enter, Right, Left, Escape or Backspace
            ' clears the old text before typing, and Tag is reset to 0 after any key.
            If .Tag = 1 Then
                If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Escape And e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Enter Then .Text = ""
                .Tag = 0
            End If
        End With
        If e.KeyCode = Keys.Escape Then
            Grid1.Focus()
        End If
        ' Enter moves forward through the enabled boxes, waiter then discount, and ends at
        ' MEB_Pax.
        If e.KeyCode = Keys.Enter Then
            If CheckBoxWaiter.Checked Then
                WaiterText.Focus()
            ElseIf CheckBoxDiscount.Checked Then
                DiscountText.Focus()
            Else
                MEB_Pax.Focus()
            End If
        End If
    End Sub

    Private Sub KotText_LostFocus(sender As Object, e As EventArgs) Handles KotText.LostFocus
        KotText.BackColor = Color.White
    End Sub

    Private Sub KotText_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles KotText.MaskInputRejected
    End Sub

    ''' <summary>
    ''' Enter moves forward to discount or MEB_Pax. Escape moves back to the KOT box if enabled,
    ''' otherwise to the grid.
    ''' </summary>
    Private Sub WaiterText_KeyDown(sender As Object, e As KeyEventArgs) Handles WaiterText.KeyDown
        If e.KeyCode = Keys.Enter Then
            If CheckBoxDiscount.Checked Then
                DiscountText.Focus()
            Else
                MEB_Pax.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            If CheckBoxKOT.Checked Then
                KotText.Focus()
            Else
                Grid1.Focus()
            End If
        End If
    End Sub

    Private Sub DiscountText_GotFocus(sender As Object, e As EventArgs) Handles DiscountText.GotFocus
        DiscountText.BackColor = Color.Cyan
    End Sub

    Private Sub DiscountText_KeyDown(sender As Object, e As KeyEventArgs) Handles DiscountText.KeyDown
        With DiscountText
            ' Same clear-on-first-key rule as the KOT box, driven by the discount box's Tag.
            If .Tag = 1 Then
                If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Escape And e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Enter Then .Text = ""
                .Tag = 0
            End If
        End With
        If e.KeyCode = Keys.Enter Then
            MEB_Pax.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            If CheckBoxWaiter.Checked Then
                WaiterText.Focus()
            ElseIf CheckBoxKOT.Checked Then
                KotText.Focus()
            Else
                Grid1.Focus()
            End If
        End If
    End Sub

End Class
