' Drives keyboard entry through the billing form's covers box, packing-charge percent box,
' packing-charge amount box and payment control, and recalculates totals through DoTotal when the
' packing or discount inputs change. The percent and fixed-amount boxes are kept mutually
' exclusive using the ChangingPC flag. setPC turns whichever one is set into PackingCharges and
' shows it. Initialised blocks the discount handlers from totalling before setup. Ctrl+left-drag
' on ListBox1 moves the window, and the list's location is saved to settings when the pointer
' leaves it.
Option Compare Text

Imports JalroDex
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing
Imports RestSharp
Imports Newtonsoft.Json

Partial Public Class Frm_FlexiRateBillingNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last packing charge worked out by setPC, either from the percent or from the fixed amount.
    ''' </summary>
    Dim PackingCharges As Decimal
    ''' <summary>
    ''' DoTotal(1) from the discount boxes only runs when this is True; nothing in this file sets
    ''' it.
    ''' </summary>
    Dim Initialised As Boolean
    ''' <summary>
    ''' Set only while one packing box is clearing the other, so the cleared box's TextChanged
    ''' handler exits at once.
    ''' </summary>
    Dim ChangingPC As Boolean

    Private Sub MEB_Pax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MEB_Pax.GotFocus
        MEB_Pax.BackColor = Color.Cyan
    End Sub

    Private Sub MEB_Pax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MEB_Pax.KeyDown
        With MEB_Pax
            ' Tag 1 marks a box that has just been entered. The first key that is not Enter, Left,
            ' Right, Escape or Backspace clears the old text, so typing replaces it. Tag then
            ' returns to 0, so later keys edit normally.
            If .Tag = 1 Then
                If Not e.KeyCode = Keys.Enter And Not e.KeyCode = Keys.Right And Not (e.KeyCode) = Keys.Left And _
                    Not e.KeyCode = Keys.Escape And Not (e.KeyCode) = Keys.Back And Not e.KeyCode = Keys.Enter Then
                    .Text = ""
                End If
                .Tag = 0
            End If
        End With
        ' Enter moves forward to the packing percent. Escape moves back to the first checked
        ' option box, checking discount, then waiter, then KOT, and falls back to the grid.
        If e.KeyCode = Keys.Enter Then
            TBPCP.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            If CheckBoxDiscount.Checked Then
                DiscountText.Focus()
            ElseIf CheckBoxWaiter.Checked Then
                WaiterText.Focus()
            ElseIf CheckBoxKOT.Checked Then
                KotText.Focus()
            Else
                Grid1.Focus()
            End If
        End If
    End Sub

    Private Sub KitPayment1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub BtnGenerate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnGenerate.Click
        DoFinal()
    End Sub

    Private Sub DiscountText_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiscountText.LostFocus
        DiscountText.BackColor = Color.White
    End Sub

    Private Sub DiscountText_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles DiscountText.MaskInputRejected

    End Sub

    Private Sub MEB_Pax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MEB_Pax.LostFocus
        MEB_Pax.BackColor = Color.White
    End Sub

    Private Sub MEB_Pax_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles MEB_Pax.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Both the check box and the text box raise this handler, but the label always copies the text
    ''' box's visibility.
    ''' </summary>
    Private Sub KotText_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxKOT.VisibleChanged, KotText.VisibleChanged
        KOTLabel.Visible = KotText.Visible
    End Sub


    Private Sub DiscountText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiscountText.TextChanged
        ' Skipped until Initialised is set, so loading the discount text does not total the bill
        ' early.
        If Initialised Then DoTotal(1)
    End Sub

    Private Sub DiscountText_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxDiscount.VisibleChanged, DiscountText.VisibleChanged
        DiscountLabel.Visible = DiscountText.Visible
    End Sub

    Private Sub WaiterText_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxWaiter.VisibleChanged, WaiterText.VisibleChanged
        WaiterLabel.Visible = WaiterText.Visible
    End Sub

    Private Sub Label20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    Private Sub Label20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label20.TextChanged
        ' Val reads the leading number in the label and gives 0 for text that is not numeric, so
        ' the payment control's amount always follows the shown total.
        KitPayment1.mAMT = Val(Label20.Text)
    End Sub

    Private Sub Label35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label35.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        'Standard code, moves window
        If e.Button = Windows.Forms.MouseButtons.Left And My.Computer.Keyboard.CtrlKeyDown Then
            ListBox1.Cursor = Cursors.SizeAll
            ' Capture is released so the default window procedure can take over the drag. WM_NCLBUTTONDOWN
            ' on HTCAPTION makes the press act as a title-bar drag, moving the window with Ctrl+left
            ' button.
            ListBox1.Capture = False
            Dim m As Message = Message.Create(ListBox1.Handle, WM_NCLBUTTONDOWN, New IntPtr(HTCAPTION), IntPtr.Zero)
            Me.DefWndProc(m)
        End If
    End Sub

    Private Sub ListBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.MouseLeave
        ' Runs at the end of any hover, not only after a drag, so the current position is always
        ' what is saved.
        My.Settings.FlexiRateBilling = ListBox1.Location
        ListBox1.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' The check type is 1 only for the duration of PWCheck, and the current user is cleared
        ' first. The discount box becomes editable only when the check passes.
        G_PWCheckType = 1
        User1.Number = 0 : User1.Name = ""
        If PWCheck(831, 0, 0, "None", 0) Then
            TBDiscount.ReadOnly = False
        End If
        G_PWCheckType = 0
    End Sub

    Private Sub TBDiscount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBDiscount.TextChanged
        If Initialised Then DoTotal(1)
    End Sub

    Private Sub TBPCP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPCP.KeyDown
        ' Forward to the fixed packing amount, back to the covers box.
        If e.KeyCode = Keys.Enter Then TBPCAmt.Focus()
        If e.KeyCode = Keys.Escape Then
            MEB_Pax.Focus()
        End If
    End Sub

    Private Sub TBPCAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPCAmt.KeyDown
        ' Enter hands focus to the payment control, ending the keyboard chain.
        If e.KeyCode = Keys.Enter Then KitPayment1.SetFocus()
        If e.KeyCode = Keys.Escape Then
            TBPCP.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Percent and fixed amount are exclusive: a positive percent clears the amount. ChangingPC
    ''' stops the cleared box's own handler from clearing this one back. A value of zero or less
    ''' leaves the other box alone, and a negative value is reset to 0.
    ''' </summary>
    Private Sub TBPCP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBPCP.TextChanged
        If ChangingPC = True Then Exit Sub
        If Val(TBPCP.Text) <= 0 Then
            ' Resetting the text raises this handler again, and the nested call sees 0 and totals
            ' too.
            If Val(TBPCP.Text) < 0 Then TBPCP.Text = 0
            DoTotal(0) : Exit Sub
        End If

        ChangingPC = True
        TBPCAmt.Text = "0.00"
        ChangingPC = False

        DoTotal(0)
    End Sub

    ''' <summary>
    ''' Mirror of the percent handler: a positive amount clears the percent under the ChangingPC
    ''' guard, and a negative amount is reset to 0.
    ''' </summary>
    Private Sub TBPCAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBPCAmt.TextChanged
        If ChangingPC = True Then Exit Sub
        If Val(TBPCAmt.Text) <= 0 Then
            If Val(TBPCAmt.Text) < 0 Then TBPCAmt.Text = 0
            DoTotal(0) : Exit Sub
        End If

        ChangingPC = True
        TBPCP.Text = "0.00"
        ChangingPC = False

        DoTotal(0)
    End Sub

    ''' <summary>
    ''' The percent is applied to Label21's value and rounded to 2 places. For example, 1250 at 5
    ''' gives 62.50. A nonzero fixed amount is checked second, so it wins if both boxes hold values.
    ''' </summary>
    Public Sub setPC()
        PackingCharges = 0

        If Val(TBPCP.Text) <> 0 Then
            PackingCharges = Math.Round(Val(Label21.Text) * Val(TBPCP.Text) / 100, 2)
        End If
        If Val(TBPCAmt.Text) <> 0 Then
            PackingCharges = Val(TBPCAmt.Text)
        End If

        ' Always shown with two decimals, for example 62.5 shows as 62.50.
        LabelPackingChgs.Text = Format(CDec(PackingCharges), "#0.00")
    End Sub

    ''' <summary>
    ''' Any toggle of CheckBox2 rebuilds the items through UpdateItems.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        UpdateItems()

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub KitPayment1_ROOMChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KitPayment1.ROOMChanged

        ' Values are stored first, so the GSTIN fields read below reflect the room just chosen
        ' before they pass through GiveNull into the text boxes.
        KitPayment1.StoreValues()
        TBGSTIN.Text = GiveNull(KitPayment1.mGSTIN, "", 0)
        TBGSTINsplit.Text = GiveNull(KitPayment1.mGSTINSPLIT, "", 0)

    End Sub

    Private Sub PBList1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBList1.Load

    End Sub


End Class
