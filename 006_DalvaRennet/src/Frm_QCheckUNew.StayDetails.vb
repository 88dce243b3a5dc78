' Drives the stay, rent and guest-detail part of a guest entry form: keyboard movement between
' fields, rent recalculation when counts or tax options change, the departure time, and company
' commission details. Enter moves focus forward and Escape moves it back through a fixed chain
' that skips a field by testing the Enabled flag of each candidate in turn. Count, rent-type, tax
' and grid-cell edits call FindRent/FindRent1, CalCulateNettRent or SetRent and then
' FillGrid1/FillGrid2; in group mode (IsGroup) SetRent runs per GGrid row instead of the
' single-guest calculation. Modal forms are fed through shared globals such as G_PPRow,
' G_Passport_Type, G_GCNo, G_VCNo and G_ComNo, which are set before each ShowDialog. Option
' Compare Text makes string comparisons here case-insensitive, so G_LTInclusive = "Y" also matches
' "y".
Option Compare Text
Imports JalroDex
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports DalvaRen.net.ModuleJALLELIN
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.drawing
Imports Microsoft.VisualBasic
Imports System.Collections.Generic
Imports System.Math
Imports DalvaRen.net.Module1
Imports DalvaRen.net.ModuleKIT
Imports System.Linq

Partial Public Class Frm_QCheckUNew
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Declared without a return type, so it returns Object; when GetDR yields no row the result is
   ''' never assigned and the caller receives Nothing.
   ''' </summary>
   Public Function Getmanualgrno()
       Dim Dt2 As DataRow
       ' One batch both increments the counter and reads it back, so every call uses up a number:
       ' if manualgno holds 41, this call returns 42 and the next returns 43.
       Dim SQLST As String = "update setting set manualgno=manualgno+1 select cnt=manualgno from setting"
       dt2 = GetDR(SQLST, 0, 1000000)
       If Not IsNothing(dt2) Then
           Getmanualgrno = dt2.Item("cnt")
       Else
       End If
   End Function
   ''' <summary>
   ''' Escape from the Finish button steps back to the travel agent voucher, the field before it in
   ''' the chain.
   ''' </summary>
   Private Sub ButtonFinish_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonFinish.KeyDown
       If e.KeyCode = Keys.Escape Then
           TbNumberTravelAgentVoucher.Focus()
       End If

   End Sub
   Private Sub ButtonFinish_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonFinish.LostFocus
       ' Clears any background image so the button does not keep its highlighted look after focus
       ' leaves it.
       ButtonFinish.BackgroundImage = Nothing
   End Sub
   Private Sub TbNumber2Male_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2Male.KeyDown
       If e.KeyCode = Keys.Enter Then
           TbNumber2Female.Focus()
       End If
       If e.KeyCode = Keys.Escape Then
           ' The male count is the first field of this tab, so Escape leaves the tab and returns
           ' to the first page.
           TabControl1.SelectedIndex = 0
       End If
   End Sub

   Private Sub TbNumber2Male_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber2Male.TextChanged
       ' Runs on every keystroke: each digit typed repeats the rent lookup and net-rent
       ' calculation and rebuilds both grids, in this fixed order.
       FindRent()
       CalCulateNettRent()
       FillGrid2()
       FillGrid1()
   End Sub
   Private Sub TbNumber2Female_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber2Female.TextChanged
       FindRent()
       CalCulateNettRent()
       FillGrid2()
       FillGrid1()
   End Sub
   Private Sub TbNumber2Female_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2Female.KeyDown
       If e.KeyCode = Keys.Enter Then
           TbNumber2Child.Focus()

       End If
       If e.KeyCode = Keys.Escape Then

           TbNumber2Male.Focus()
       End If
   End Sub

   Private Sub TbNumber2Child_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2Child.KeyDown
       ' Enter goes to the first enabled field of food plan, rent, LT, SC and discount, ending at
       ' ArrivedFrom, which is focused without an Enabled test.
       If e.KeyCode = Keys.Enter Then
           If ComboBoxFoodPlan.Enabled = True Then
               ComboBoxFoodPlan.Focus()
           Else
               If TbNumber2Rent.Enabled = True Then
                   TbNumber2Rent.Focus()
               Else
                   If ComboBoxLT.Enabled = True Then
                       ComboBoxLT.Focus()
                   Else
                       If TbNumber2SC.Enabled = True Then
                           TbNumber2SC.Focus()
                       Else
                           If TbNumber2Discount.Enabled = True Then
                               TbNumber2Discount.Focus()
                           Else
                               TbNumber2ArrivedFrom.Focus()
                           End If

                       End If
                   End If
               End If
           End If

       End If
       If e.KeyCode = Keys.Escape Then

           TbNumber2Female.Focus()
       End If
   End Sub

   Private Sub ComboBoxFoodPlan_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxFoodPlan.KeyDown
       If e.KeyCode = Keys.Enter Then
           ' Enter always goes to the additional-food field; its handler continues the chain from
           ' there.
           TbNumber2AddlFood.Focus()

       End If
       If e.KeyCode = Keys.Escape Then

           TbNumber2Child.Focus()
       End If
   End Sub

   Private Sub TbNumber2AddlFood_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2AddlFood.KeyDown
       If e.KeyCode = Keys.Enter Then
           ' Walks rent, LT, extra bed and food in order; SC is the fallback and is focused
           ' without checking Enabled.
           If TbNumber2Rent.Enabled = True Then
               TbNumber2Rent.Focus()
           Else
               If ComboBoxLT.Enabled = True Then
                   ComboBoxLT.Focus()
               Else
                   If TBExtraBed.Enabled = True Then
                       TBExtraBed.Focus()
                   Else
                       If TBFood.Enabled = True Then
                           TBFood.Focus()
                       Else
                           TbNumber2SC.Focus()
                       End If

                   End If

               End If
           End If

       End If
       If e.KeyCode = Keys.Escape Then

           ComboBoxFoodPlan.Focus()
       End If
   End Sub

   Private Sub TbNumber2Rent_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2Rent.KeyDown
       If e.KeyCode = Keys.Enter Then

           ' With G_LTInclusive "Y" (any case, because of Option Compare Text) the chain goes
           ' through the LT, SC and discount fields; otherwise focus jumps straight to the
           ' extra-bed box with no Enabled check.
           If G_LTInclusive = "Y" Then
               If ComboBoxLT.Enabled = True Then
                   ComboBoxLT.Focus()
               Else
                   If TbNumber2SC.Enabled = True Then
                       TbNumber2SC.Focus()
                   Else
                       If TbNumber2Discount.Enabled = True Then
                           TbNumber2Discount.Focus()
                       Else
                           TbNumber2ArrivedFrom.Focus()
                       End If

                   End If
               End If
           Else
               TBExtraBed.Focus()
           End If

       End If
       If e.KeyCode = Keys.Escape Then
           ' Escape walks back to the nearest enabled field before rent: additional food, then
           ' food plan, then the child count.
           If TbNumber2AddlFood.Enabled = True Then
               TbNumber2AddlFood.Focus()
           Else
               If ComboBoxFoodPlan.Enabled = True Then
                   ComboBoxFoodPlan.Focus()
               Else
                   TbNumber2Child.Focus()
               End If
           End If

       End If
   End Sub
   Private Sub TbNumber2SC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2SC.KeyDown
       If e.KeyCode = Keys.Enter Then
           If TbNumber2Discount.Enabled = True Then
               TbNumber2Discount.Focus()
           Else
               TbNumber2ArrivedFrom.Focus()
           End If

       End If
       If e.KeyCode = Keys.Escape Then
           ' Escape retraces the forward chain in reverse: food, extra bed, LT, rent, and finally
           ' additional food.
           If TBFood.Enabled = True Then
               TBFood.Focus()
           Else
               If TBExtraBed.Enabled = True Then
                   TBExtraBed.Focus()
               Else
                   If ComboBoxLT.Enabled = True Then
                       ComboBoxLT.Focus()
                   Else
                       If TbNumber2Rent.Enabled = True Then
                           TbNumber2Rent.Focus()
                       Else
                           TbNumber2AddlFood.Focus()
                       End If
                   End If
               End If
           End If
       End If

   End Sub

   Private Sub TbNumber2Discount_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2Discount.KeyDown
       If e.KeyCode = Keys.Enter Then
           TbNumber2ArrivedFrom.Focus()
       End If
       If e.KeyCode = Keys.Escape Then
           ' Steps back over SC, LT, rent and food plan, falling back to the child count when all
           ' are disabled.
           If TbNumber2SC.Enabled = True Then
               TbNumber2SC.Focus()
           Else
               If ComboBoxLT.Enabled = True Then
                   ComboBoxLT.Focus()
               Else
                   If TbNumber2Rent.Enabled = True Then
                       TbNumber2Rent.Focus()
                   Else
                       If ComboBoxFoodPlan.Enabled = True Then
                           ComboBoxFoodPlan.Focus()
                       Else
                           TbNumber2Child.Focus()
                       End If
                   End If
               End If
           End If
       End If
   End Sub

   Private Sub TbNumber2ArrivedFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2ArrivedFrom.KeyDown
       If e.KeyCode = Keys.Enter Then
           TbNumber2Destination.Focus()
       End If
       If e.KeyCode = Keys.Escape Then
           ' Same backward walk as from discount, but starting one field later at the discount box
           ' itself.
           If TbNumber2Discount.Enabled = True Then
               TbNumber2Discount.Focus()
           Else
               If TbNumber2SC.Enabled = True Then
                   TbNumber2SC.Focus()
               Else
                   If ComboBoxLT.Enabled = True Then
                       ComboBoxLT.Focus()
                   Else
                       If TbNumber2Rent.Enabled = True Then
                           TbNumber2Rent.Focus()
                       Else
                           If ComboBoxFoodPlan.Enabled = True Then
                               ComboBoxFoodPlan.Focus()
                           Else
                               TbNumber2Child.Focus()
                           End If

                       End If

                   End If

               End If
           End If


       End If

   End Sub

   Private Sub TbNumber2Destination_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2Destination.KeyDown
       If e.KeyCode = Keys.Enter Then
           TbNumber2StayPeriodinDays.Focus()

       End If
       If e.KeyCode = Keys.Escape Then

           TbNumber2ArrivedFrom.Focus()
       End If

   End Sub

   Private Sub TbNumber2StayperiodinDays_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2StayPeriodinDays.KeyDown
       If e.KeyCode = Keys.Enter Then
           ' A setting value of 0 adds the register entry number to the chain; any other value
           ' skips it and goes to the arrival date if it is enabled, else to nationality.
           If RSSETTING.Item("enoisgno") = 0 Then
               TbNumber2RegisterEntryNumber.Focus()
           Else
               If DateTimePickerArrivalDate.Enabled = True Then
                   DateTimePickerArrivalDate.Focus()
               Else
                   ComboBoxNationality.Focus()
               End If

           End If

       End If
       If e.KeyCode = Keys.Escape Then

           TbNumber2Destination.Focus()
       End If
   End Sub

   Private Sub TbNumber2RegisterEntryNumber_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2RegisterEntryNumber.KeyDown
       If e.KeyCode = Keys.Enter Then
           If DateTimePickerArrivalDate.Enabled = True Then
               DateTimePickerArrivalDate.Focus()
           Else
               ComboBoxNationality.Focus()
           End If

       End If
       If e.KeyCode = Keys.Escape Then

           TbNumber2StayPeriodinDays.Focus()
       End If
   End Sub
   Private Sub TbNumber2Child_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber2Child.TextChanged
       ' A child count change only rebuilds the grids; unlike the adult counts it does not repeat
       ' the rent lookup.
       FillGrid2()
       FillGrid1()
   End Sub
   Private Sub Grid2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid2.Click
       ' The row index and passport type go into globals before the passport dialog opens modally,
       ' so that form works on the clicked row.
       G_PPRow = Grid2.CurrentCell.RowIndex
       G_Passport_Type = 1
       Frm_PassPort.ShowDialog()
   End Sub
   ''' <summary>
   ''' Computes the departure date from the arrival date plus the stay length; Val turns empty or
   ''' non-numeric text into 0, giving a same-day departure.
   ''' </summary>
   Public Sub SetDepDate()
       Dim dd As Date = DateTimePickerArrivalDate.Value
       ' Example: a stay of "2" on arrival day D gives day D+2; "2.5" adds two and a half days
       ' before the time is dropped below.
       Dim Newdate As Date = dd.AddDays(Val(TbNumber2StayPeriodinDays.Text))
       ' DateSerial rebuilds the date from year, month and day only, dropping the arrival
       ' time-of-day so the departure starts from midnight.
       Newdate = DateSerial(Newdate.Year, Newdate.Month, Newdate.Day)
       Newdate = Newdate.AddHours(11)
       Dim newnewdate As Date = Newdate.AddMinutes(59)
       ' Builds the checkout time from the first three characters of G_12NoonSTR minus one hour at
       ' minute 59: a value starting "12" gives 11:59 and one starting "10" gives "09:59" after
       ' padding to two digits.
       Mstr = (Val(Mid(G_12NoonSTR, 1, 3)) - 1).ToString.Trim.PadLeft(2, "0") + ":59"
       ' Mstr sits in the format pattern as literal digits, so the time shown comes from
       ' G_12NoonSTR rather than from the fixed 11:59 added above.
       DateTimePickerDepartureDate.Value = FormatDate(newnewdate, "dd MMM yyyy " & Mstr)


   End Sub
   Private Sub TbNumber2StayPeriodinDays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber2StayPeriodinDays.TextChanged
       ' Both the stay length and the arrival date feed SetDepDate, so changing either one moves
       ' the departure date.
       SetDepDate()

   End Sub

   Private Sub DateTimePickerArrivalDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerArrivalDate.ValueChanged
       SetDepDate()
   End Sub

   Private Sub TabPageRentDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageRentDiscount.Click

   End Sub

   Private Sub ComboBoxRentType_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRentType.KeyDown
       If e.KeyCode = Keys.Enter Then
           If TbNumber2Rent.Enabled = True Then
               TbNumber2Rent.Focus()
           Else
               If ComboBoxLT.Enabled = True Then
                   ComboBoxLT.Focus()
               Else
                   TbNumber2SC.Focus()
               End If

           End If


       End If
       If e.KeyCode = Keys.Escape Then

           TbNumber2AddlFood.Focus()
       End If
   End Sub

   Private Sub ComboBoxRentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRentType.SelectedIndexChanged
       ' Started and NoChange suppress recalculation while the form is loading or the combo is
       ' being set from code.
       If Not Started Then Exit Sub
       If NoChange Then Exit Sub
       ' In group mode each GGrid row gets its own rent; otherwise the single-guest rent is looked
       ' up again.
       If IsGroup Then
           For X = 0 To GGrid.Rows.Count - 1
               SetRent(X)
           Next
       Else
           FindRent()
       End If
       SetCatelog(Me, 1, ComboBoxRentType.SelectedIndex, "NIL")

   End Sub

   Private Sub ComboBoxFoodPlan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFoodPlan.SelectedIndexChanged

       ' A food plan change only repeats the rent lookup; it does not itself recompute net rent or
       ' rebuild the grids.
       FindRent()
   End Sub

   Private Sub Grid2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid2.CellContentClick

   End Sub

   Private Sub Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid2.KeyDown
       If e.KeyCode = Keys.Enter Then
           ' Marking the key handled keeps the grid from also acting on Enter, so CurrentCell
           ' still points at the row the user chose when it is read.
           e.Handled = True
           G_PPRow = Grid2.CurrentCell.RowIndex
           G_Passport_Type = 1
           Frm_PassPort.ShowDialog()
       End If

   End Sub

   Private Sub TbNumber2SC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber2SC.TextChanged

       ' Same recalculation split as rent type and LT: per-row SetRent for groups,
       ' CalCulateNettRent for a single guest.
       If IsGroup Then
           For X = 0 To GGrid.Rows.Count - 1
               SetRent(X)
           Next
       Else
           CalCulateNettRent()
       End If
   End Sub

   Private Sub ComboBoxLT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxLT.GotFocus
       ' The label serves as a focus marker shown only while the LT combo has focus; LostFocus
       ' hides it again.
       LabelLTVisible.Visible = True
   End Sub

   Private Sub ComboBoxLT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxLT.KeyDown
       If e.KeyCode = Keys.Enter Then
           ' Enter continues to extra bed, then food, with SC as the unchecked fallback.
           If TBExtraBed.Enabled = True Then
               TBExtraBed.Focus()
           Else
               If TBFood.Enabled = True Then
                   TBFood.Focus()
               Else
                   TbNumber2SC.Focus()
               End If
           End If

       End If
       If e.KeyCode = Keys.Escape Then
           If TbNumber2Rent.Enabled = True Then
               TbNumber2Rent.Focus()
           Else
               TbNumber2AddlFood.Focus()
           End If
       End If


   End Sub

   Private Sub ComboBoxLT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxLT.LostFocus
       LabelLTVisible.Visible = False
   End Sub
   Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLT.SelectedIndexChanged
       If IsGroup Then
           For X = 0 To GGrid.Rows.Count - 1
               SetRent(X)
           Next
       Else
           CalCulateNettRent()
       End If
       ' The NREXST check box is shown only when LT option 1 is selected; hiding it does not
       ' change its Checked state.
       NREXST.Visible = ComboBoxLT.SelectedIndex = 1
   End Sub

   Private Sub LabelRoomNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRoomNo.Click

   End Sub


   Private Sub TabControl3_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl3.DrawItem
       ' Tab headers are owner-drawn by the shared TabHeader routine, which receives the control
       ' to paint.
       ModuleJALLELIN.TabHeader(sender, e, TabControl3)
   End Sub
   Private Sub DateTimePickerDepartureDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerDepartureDate.ValueChanged


   End Sub

   Private Sub ListView1SplitOutlets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1SplitOutlets.SelectedIndexChanged

   End Sub

   Private Sub ComboBoxNationality_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxNationality.GotFocus
       LabelNationalityFocus.Visible = True
   End Sub
   Private Sub ComboBoxNationality_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxNationality.KeyDown
       If e.KeyCode = Keys.Enter Then

           ' Nationality is the last field before the split-outlets list in the forward chain.
           ListView1SplitOutlets.Focus()

       End If
       If e.KeyCode = Keys.Escape Then

           If DateTimePickerArrivalDate.Enabled = True Then
               DateTimePickerArrivalDate.Focus()
           Else
               ' Escape skips a disabled arrival date and then uses the same enoisgno test as the
               ' forward path to pick the field before it.
               If RSSETTING.Item("enoisgno") = 0 Then
                   TbNumber2RegisterEntryNumber.Focus()
               Else
                   TbNumber2StayPeriodinDays.Focus()
               End If
           End If

       End If
   End Sub
   Private Sub ComboBoxNationality_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxNationality.LostFocus
       LabelNationalityFocus.Visible = False
   End Sub
   Private Sub ComboBoxNationality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxNationality.SelectedIndexChanged
       ' Index 0 is treated as the no-passport choice: any later entry adds the passport tab once
       ' and refreshes Grid2, while 0 or no selection removes the tab.
       If ComboBoxNationality.SelectedIndex > 0 Then
           If Not TabControl3.Contains(TabPagePassportDetails) Then
               TabControl3.TabPages.Add(TabPagePassportDetails)
           End If
           FillGrid2()
       Else
           TabControl3.TabPages.Remove(TabPagePassportDetails)
       End If

   End Sub

   Private Sub CheckLT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckLT.KeyDown
       If e.KeyCode = Keys.Enter Then
           ComboBoxLT.Focus()
       End If
       If e.KeyCode = Keys.Escape Then
           ComboBoxRentType.Focus()
       End If
   End Sub

   Private Sub CheckLT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckLT.CheckedChanged

   End Sub

   Private Sub CheckBox1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NREXST.CheckedChanged
       ' Checking or clearing NREXST reruns the same rent path as an SC or LT change.
       If IsGroup Then
           For X = 0 To GGrid.Rows.Count - 1
               SetRent(X)
           Next
       Else
           CalCulateNettRent()
       End If
   End Sub

   Private Sub Grid1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

   End Sub

   Private Sub TbNumberTravelAgentVoucher_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberTravelAgentVoucher.KeyDown
       If e.KeyCode = Keys.Enter Then
           ' The voucher field sits between GSTIN and the Finish button in the chain.
           ButtonFinish.Focus()

       End If
       If e.KeyCode = Keys.Escape Then
           TBGSTIN.focus()
       End If
   End Sub

   Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
       SETCoAddress()
   End Sub

   Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
       ' Clears every name, address and contact box of the NG block, including the state box.
       TbNumberNGName.Text = ""
       TbNumberNGAdd1.Text = ""
       TbNumberNGAdd2.Text = ""
       TbNumberNGAdd3.Text = ""
       TbNumberNGCity.Text = ""
       TbNumberNGEmail.Text = ""
       TbNumberNGFax.Text = ""
       TbNumberNGPhone.Text = ""
       TbNumberNGPIN.Text = ""

       TBNumberNGState.Text = ""
   End Sub

   Private Sub CheckBox1_CheckedChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
       ' The picker and its group box are shown or hidden together, following the check box.
       PbList1.Visible = CheckBox1.Checked
       GroupBox4.Visible = CheckBox1.Checked
   End Sub

   ''' <summary>
   ''' PbList1 raises its own KeyDown1 event with ByRef arguments; Enter moves on to the NG Next
   ''' button.
   ''' </summary>
   Private Sub PbList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbList1.KeyDown1
       If e.KeyCode = Keys.Enter Then
           ButtonNGNext1.Focus()
       End If
   End Sub

   Private Sub PbList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PbList1.TextChanged1

   End Sub

   Private Sub PbList1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

   End Sub

   Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
       ' A G_GCNo of 0 means no guest has been picked, so the visits form is not opened.
       If G_GCNo = 0 Then
           MsgBox("You have not seleted any guest")
       Else
           ' The visits form receives the selected guest through G_VCNo, which is copied from
           ' G_GCNo just before it opens.
           G_VCNo = G_GCNo
           Frm_GuestVisitsNew.ShowDialog()
       End If

   End Sub

   Private Sub TabPageRegularGuest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageRegularGuest.Click
   End Sub

   Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
       If G_GCNo = 0 Then
           MsgBox("You have not seleted any guest")
       Else
           ' The guest settings form is resized and its Close button moved before every showing,
           ' so this layout applies each time it is opened from here.
           FrmGuestSet1.Size = New Size(822, 582)
           FrmGuestSet1.ButtonClose.Location = New Point(720, 504)
           FrmGuestSet1.ShowDialog()
       End If

   End Sub
   Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
       ' The profile opens only when a company is selected and GiveNull does not turn G_ComNo into
       ' 0.
       If IsNothing(G_ComNo) Then Exit Sub
       If GiveNull(G_ComNo, 0, 0) = 0 Then Exit Sub

       Frm_CompanyProfile.ShowDialog()
   End Sub
   Private Sub ComboBoxCGCompanyName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCGCompanyName.SelectedIndexChanged
       ' Populating blocks this handler while the company list is being filled, when SelectedItem
       ' may not be a real choice.
       If Populating Then Exit Sub
       ' The selected company number is kept in G_ComNo and Guest_Company, where other handlers
       ' and forms read it.
       G_ComNo = ComboBoxCGCompanyName.SelectedValue
       Guest_Company = G_ComNo
       DRV = ComboBoxCGCompanyName.SelectedItem
       ' The commeligibility field of the company row sets both the commission check box and
       ' whether it is visible.
       CheckBoxOTACommission.CheckState = CInt(DRV.Item("commeligibility"))
       CheckBoxOTACommission.Visible = DRV.Item("commeligibility")
       Guest_Company_CommEligibility = DRV.Item("commeligibility")
       If DRV.Item("COMMELIGIBILITY") Then
           DRV = ComboBoxCGCompanyName.SelectedItem
           ' Each rate is looked up through GetServiceTax on a base of 100 at the current time,
           ' using a different rate-table column of the company row, and the first result element
           ' fills the matching rate box.
           MST = GetServiceTax("sttabler", 100, Now(), DRV.Item("COMMRATETABLE"), 0, 0)
           TBCommRate.Text = MST(0)
           MST = GetServiceTax("sttabler", 100, Now(), DRV.Item("COMMGSTrateTABLE"), 0, 0)
           TBGSTRate.Text = MST(0)
           MST = GetServiceTax("sttabler", 100, Now(), DRV.Item("COMMTCSrateTABLE"), 0, 0)
           TBTCSRate.Text = MST(0)
           MST = GetServiceTax("sttabler", 100, Now(), DRV.Item("COMMTdSrateTABLE"), 0, 0)
           TBTDSRate.Text = MST(0)
           ' Commission is recalculated only after all four rate boxes have been filled.
           DoCalculateCommission()
       End If

       TBGSTIN.Text = DRV.Item("gstin").ToString()
       ' The marketing manager is read by its control number; when no row comes back the label is
       ' cleared instead of showing an old name.
       Dim DRMgr As DataRow = GetDR("select * from mktmgr where ctrlno=" & DRV.Item("mktmgr"), 0, 1000000)
       If IsNothing(DRMgr) Then
           LabelMKTMGR.Text = ""
       Else
           LabelMKTMGR.Text = DRMgr("name")
       End If
       CBMGR.SelectedValue = DRV.Item("mktmgr")
   End Sub

   Private Sub Grid1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing

       ' Relies on the column 4 editor being a TBNUmber; it accepts digits with a decimal point,
       ' two decimals, and at most two characters.
       If Grid1.CurrentCell.ColumnIndex = 4 Then
           Dim x2 As TBNUmber = e.Control
           x2.NumOnly = TBNUmber.Numonly1.NumericWithDot
           x2.DecLen = 2
           x2.MaxLength = 2
       End If
   End Sub

   Private Sub Grid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
       If e.KeyCode = Keys.Enter Then
           ' Enter on the last row in column 5 leaves the grid: to the passport tab when a
           ' nationality above index 0 is chosen, otherwise to Finish.
           If Grid1.CurrentRow.Index = Grid1.Rows.Count - 1 And Grid1.CurrentCell.ColumnIndex = 5 Then

               If ComboBoxNationality.SelectedIndex > 0 Then
                   TabControl3.SelectedTab = TabPagePassportDetails
               Else
                   ButtonFinish.Focus()
               End If

           End If
       End If
   End Sub

   Private Sub GGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GGrid.CellContentClick

   End Sub

   Private Sub GGrid_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles GGrid.EditingControlShowing
       ' Columns 1 to 5 get numeric editing; CurrCell records the column so TBTEXTCHANGED knows
       ' which recalculation to run.
       Select Case GGrid.CurrentCell.ColumnIndex
           Case 1 To 5
               CurrCell = GGrid.CurrentCell.ColumnIndex
               Dim X1 As TBNUmber = e.Control
               X1.NumOnly = TBNUmber.Numonly1.NumericWithDot
               ' Column 5 allows two decimals; columns 1 to 4 accept whole numbers only.
               If GGrid.CurrentCell.ColumnIndex = 5 Then
                   X1.DecLen = 2
               Else
                   X1.DecLen = 0
               End If
               ' DataGridView reuses one editing control for many cells, so old handlers are
               ' removed before adding new ones; without this each edit would attach another copy
               ' and TBTEXTCHANGED would fire several times per keystroke.
               RemoveHandler X1.KeyDown, AddressOf TBKEYDOWN
               RemoveHandler X1.TextChanged, AddressOf TBTEXTCHANGED
               AddHandler X1.KeyDown, AddressOf TBKEYDOWN
               AddHandler X1.TextChanged, AddressOf TBTEXTCHANGED
               If GGrid.CurrentCell.ColumnIndex <= 3 Then X1.MaxLength = 3
       End Select
   End Sub
   ''' <summary>
   ''' Has no parameters yet is attached to TextChanged through VB's relaxed delegate conversion.
   ''' </summary>
   Sub TBTEXTCHANGED()
       ' Copies the editor text into the cell straight away, so the grid fill and rent routines
       ' see the value being typed before the edit is committed.
       GGrid.CurrentCell.Value = CType(GGrid.EditingControl, TBNUmber).Text
       FillGrid1()
       FillGrid2()
       ' Trace: a column 2 edit runs FindRent1 and SetRent; a column 5 edit runs SetRent only; a
       ' column 4 edit skips both and only rebuilds the grids and commission.
       If CurrCell < 4 Then
           FindRent1()
       End If
       Select Case CurrCell
           Case 1 To 3, 5
               SetRent(GGrid.CurrentRow.Index)
       End Select
       ' Commission is recalculated after every grid edit, whichever column changed.
       DoCalculateCommission()
   End Sub
   Sub TBKEYDOWN(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
       ' Enter is not marked handled here, so the grid still moves to the next cell as usual.
       If e.KeyCode = Keys.Enter Then

           Dim X = 9
       End If
   End Sub
   Private Sub GGrid_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles GGrid.HelpRequested

   End Sub
End Class
