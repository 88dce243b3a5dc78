' Lets the user edit one existing reservation, chosen by G_RS_CtrlNo, across a set of tabs: guest
' details, stay dates, room lines, advance and tentative status, and room blocking. The Load
' handler fills the lookup combos, then the guest fields, then one row per reservation line in
' both DGV1 and GridBlock, so row i of each grid describes the same line. Room lines are changed
' through New, Edit, Update and Cancel, which share EditRow to decide between appending and
' overwriting. On the blocking tab, PickRooms calls CellClick to list the rooms of the selected
' line's type, and ListView1_ItemChecked writes the checked rooms back into that GridBlock row.
' Started holds off departure recalculation until loading ends, and ReFreshing stops check events
' from writing back while CellClick rebuilds the list.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_ReserveEdit

    ''' <summary>
    ''' The order of steps matters here. Lookups are bound before the stored values are assigned, so
    ''' that SelectedValue and Text can find a matching item. Started becomes True only on the last
    ''' line, so assigning the stored dates and days does not fire SetDeparture and overwrite the
    ''' saved departure.
    ''' </summary>
    Private Sub Frm_ReserveEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' One DataSet holds the wings, foodplan, rtype and lines tables that are filled below.
        DS = New DataSet
        m_Temp = "RS" & RandFile()
        ' Columns and items are cleared so that the ones added below are the only ones present.
        DGV1.Columns.Clear()
        GridBlock.Columns.Clear()
        ComboBoxNGAddress.Items.Clear()
        ComboBoxHours.Items.Clear()
        ' Room types are bound by their wing description, and FindGCom and CellClick later use
        ' this description text to look up rooms.
        ExecuteSQLDs(DS, "select * from wings order by description", "wings", 10000000, 0, "org")
        ComboBoxRoomType.DataSource = DS.Tables("wings")
        ComboBoxRoomType.DisplayMember = "description"
        ExecuteSQLDs(DS, "select * from gfoodplan order by name", "foodplan", 10000000, 0, "org")
        ComboBoxFoodPlan.DataSource = DS.Tables("foodplan")
        ComboBoxFoodPlan.DisplayMember = "name"
        ExecuteSQLDs(DS, "select * from renttype order by name", "rtype", 10000000, 0, "org")
        ' ValueMember is ctrlno, so SelectedValue is the key that FindGCom passes as @renttype and
        ' that is restored from the stored renttype.
        ComboBoxRentType.DataSource = DS.Tables("rtype")
        ComboBoxRentType.DisplayMember = "name"
        ComboBoxRentType.ValueMember = "ctrlno"
        ComboBoxNGAddress.Items.AddRange(New Object() {"Mr", "Mrs", "Ms", "Dr"})
        ' Date.Today is midnight, so this adds the 24 whole hours, e.g. I = 14 gives "14:00";
        ' SetDeparture appends whichever of these is chosen to the departure date.
        For I As Integer = 0 To 23
            ComboBoxHours.Items.Add(Format(Date.Today.AddHours(I), "HH:mm"))
        Next
        With TBNumberNGState
            .LSTWords = ListBox1
            .SHLSTBOX = True
            .CNSTR = CnString
            ' The display column name1 is the state name wrapped in dots, with ctrlno as the
            ' value.
            .SQL = "select '.' + name + '.' name1, * from states order by name"
            .DPMember = "name1"
            .VALMember = "ctrlno"
            .GetData()
        End With
        ' DGV1 column positions 0 to 10 must stay in this order, because ButtonEdit_Click reads
        ' the cells by index and ButtonUpdateR_Click builds its Values array in the same order.
        DGV1.Columns.Add("roomtype", "Room Type")
        DGV1.Columns.Add("foodplan", "Food Plan")
        DGV1.Columns.Add("noofrooms", "Rooms")
        DGV1.Columns.Add("rent1", "Rent Single")
        DGV1.Columns.Add("rent2", "Rent Double")
        DGV1.Columns.Add("discount", "Discount")
        DGV1.Columns.Add("sc", "Ser.Charges")
        DGV1.Columns.Add("lttype", "GST")
        DGV1.Columns.Add("food", "Food Amt")
        DGV1.Columns.Add("extrabed", "Extra Bed")
        DGV1.Columns.Add("autobillamt", "Auto Bill Amt")
        ' GridBlock columns hold the room type (0), the room count (1) and the comma-separated
        ' blocked room numbers (2); CellClick and ListView1_ItemChecked use these by index.
        GridBlock.Columns.Add("roomtype", "Room Type")
        GridBlock.Columns.Add("noofrooms", "Rooms")
        GridBlock.Columns.Add("blocked", "Blocked")

        ' If no header row exists, the form stays empty, and Started stays False, so changing the
        ' dates never recalculates the departure.
        Dim DR As DataRow = GetDRParams("select * from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        If IsNothing(DR) Then Exit Sub
        ' Each text column is read through Givenothing with an empty-string default before it is
        ' trimmed.
        ComboBoxNGAddress.Text = Givenothing(DR("address"), "").ToString.Trim
        TbNumberNGName.Text = Givenothing(DR("name"), "").ToString.Trim
        TbNumberNGAdd1.Text = Givenothing(DR("add1"), "").ToString.Trim
        TbNumberNGAdd2.Text = Givenothing(DR("add2"), "").ToString.Trim
        TbNumberNGadd3.Text = Givenothing(DR("add3"), "").ToString.Trim
        TbNumberNGCity.Text = Givenothing(DR("city"), "").ToString.Trim
        ' The state is written into the lookup's inner text box, and the control is then
        ' refreshed.
        TBNumberNGState.TXTSelection.Text = Givenothing(DR("state"), "").ToString.Trim
        TBNumberNGState.RefreshDRV()
        TbNumberNGPIN.Text = Givenothing(DR("pin"), "").ToString.Trim
        TbNumberNGPhone.Text = Givenothing(DR("phone"), "").ToString.Trim
        TbNumberNGFax.Text = Givenothing(DR("fax"), "").ToString.Trim
        TbNumberNGEMail.Text = Givenothing(DR("email"), "").ToString.Trim
        TBGSTIN.Text = Givenothing(DR("gstin"), "").ToString.Trim
        DateTimePicker1.Value = DR("arrivaldate")
        DateTimePicker2.Value = DR("departuredate")
        ' Days are counted from the date parts only, so an arrival at 22:00 on the 10th and a
        ' departure at 11:00 on the 12th give 2.
        TbNumberDays.Text = DateDiff(DateInterval.Day, CDate(DR("arrivaldate")).Date, CDate(DR("departuredate")).Date)
        ' The stored departure time goes into the hours box, and SetDeparture reuses this text as
        ' the time of day.
        ComboBoxHours.Text = Format(DR("departuredate"), "HH:mm")
        TbNumberBookedBy.Text = Givenothing(DR("bookedby"), "").ToString.Trim
        ' With Option Compare Text, the = comparison ignores case, so "y" also counts as checked.
        ' Setting Checked also fires CheckedChanged, which shows or hides the pickup group.
        CheckBoxPickUp.Checked = Givenothing(DR("pickup"), "").ToString.Trim = "1" Or Givenothing(DR("pickup"), "").ToString.Trim = "Y"
        TbNumberPickUp.Text = Givenothing(DR("pickupinstrn"), "").ToString.Trim
        ' Null pickup and tentative dates leave the pickers at their existing values.
        If Not IsDBNull(DR("pickuptime")) Then DateTimePicker3.Value = DR("pickuptime")
        ComboBoxPickup.Text = Givenothing(DR("pickupstation"), "").ToString.Trim
        TbNumberPickUpFlightno.Text = Givenothing(DR("pickupfltno"), "").ToString.Trim
        Chk_Tent.Checked = Givenothing(DR("tentative"), "").ToString.Trim = "Y" Or Givenothing(DR("tentative"), "").ToString.Trim = "1"
        If Not IsDBNull(DR("tent_upto")) Then DTTent.Value = DR("tent_upto")
        TbNumberMemo.Text = Givenothing(DR("details"), "").ToString.Trim
        ' A null renttype becomes 0. If no item has the stored ctrlno, nothing is selected, so the
        ' next line falls back to the first rent type.
        ComboBoxRentType.SelectedValue = CInt(Val(Givenothing(DR("renttype"), 0).ToString))
        If ComboBoxRentType.SelectedIndex < 0 And ComboBoxRentType.Items.Count > 0 Then ComboBoxRentType.SelectedIndex = 0
        ' Val turns the text into a Double, so non-numeric text becomes 0 and "12.5" stays 12.5.
        TBExtraBeds.Text = Val(Givenothing(DR("extrabeds"), 0).ToString)
        TBExtraBedCharges.Text = Val(Givenothing(DR("extrabedcharges"), 0).ToString)
        TBStaahID.Text = Givenothing(DR("staahid"), "").ToString.Trim
        TBCommRate.Text = Val(Givenothing(DR("commrate"), 0).ToString)
        TBGSTRate.Text = Val(Givenothing(DR("commgstrate"), 0).ToString)
        TBTCSRate.Text = Val(Givenothing(DR("commtcsrate"), 0).ToString)
        TBTDSRate.Text = Val(Givenothing(DR("commtdsrate"), 0).ToString)
        TBCommAmt.Text = Val(Givenothing(DR("commission"), 0).ToString)
        TBGSTAmt.Text = Val(Givenothing(DR("commgst"), 0).ToString)
        TBTCSAmt.Text = Val(Givenothing(DR("commtcs"), 0).ToString)
        TBTDSAmt.Text = Val(Givenothing(DR("commtds"), 0).ToString)
        ' The OTA commission box is derived from a non-zero rate, not read from a stored flag.
        CheckBoxOTACommission.Checked = Val(TBCommRate.Text) <> 0

        ' Each line's food plan name is taken from the first gfoodplan row with a matching
        ' plantype, and its blocked rooms come from dbo.getblocks. Ordering by myctrlno keeps the
        ' grid rows in a stable order.
        Using da As New SqlDataAdapter("select sptbrs1.*,(select top 1 name from gfoodplan where plantype=sptbrs1.fptype) fpname,dbo.getblocks(myctrlno) blockedrooms from sptbrs1 where ctrlno=@ctrlno order by myctrlno", CnString)
            da.SelectCommand.Parameters.AddWithValue("@ctrlno", CInt(G_RS_CtrlNo))
            da.Fill(DS, "lines")
        End Using
        For Each R As DataRow In DS.Tables("lines").Rows
            ' The stored lttype is used as an index into ComboBoxLT.Items, so 1 shows the item at
            ' position 1.
            DGV1.Rows.Add(R("roomtype").ToString.Trim, Givenothing(R("fpname"), "").ToString, R("noofrooms"), Val(Givenothing(R("rent1"), 0).ToString), Val(Givenothing(R("rent2"), 0).ToString), _
                Val(Givenothing(R("discount"), 0).ToString), Val(Givenothing(R("sc"), 0).ToString), ComboBoxLT.Items(CInt(Val(Givenothing(R("lttype"), 0).ToString))), _
                Val(Givenothing(R("food"), 0).ToString), Val(Givenothing(R("extrabed"), 0).ToString), Val(Givenothing(R("autobillamt"), 0).ToString))
            ' Spaces are removed so the blocked list takes the comma-separated form that CellClick
            ' splits. Adding this row in the same loop as DGV1 keeps the two grids row-aligned.
            GridBlock.Rows.Add(R("roomtype").ToString.Trim, R("noofrooms"), Givenothing(R("blockedrooms"), "").ToString.Replace(" ", ""))
        Next
        ' EditRow = -1 means the next Update appends a line. Started now lets date and day changes
        ' recompute the departure.
        EditRow = -1
        Started = True
    End Sub

    ''' <summary>
    ''' Switches the room-line panel between entry mode and browse mode. While editing, New and Edit
    ''' are disabled, so EditRow cannot change until Update or Cancel.
    ''' </summary>
    Sub RoomFields(ByVal Editing As Boolean)
        ComboBoxRoomType.Enabled = Editing
        ComboBoxFoodPlan.Enabled = Editing
        TbNumberNOR.Enabled = Editing
        TbNumberRent1.Enabled = Editing
        TbNumberRent2.Enabled = Editing
        TbNumberDiscount.Enabled = Editing
        TbNumberSC.Enabled = Editing
        TBFood.Enabled = Editing
        ComboBoxLT.Enabled = Editing
        TBExtraBed.Enabled = Editing
        TBAutoBillAmt.Enabled = Editing
        ButtonUpdateR.Enabled = Editing
        ButtonCancel.Enabled = Editing
        ButtonNew.Enabled = Not Editing
        ButtonEdit.Enabled = Not Editing
    End Sub

    ''' <summary>
    ''' Builds the departure from the arrival date plus the day count, formatted with a trailing
    ''' space and followed by the hours text, then parsed with CDate. For example, arrival on the
    ''' 10th, days "3" and hours "12:00" give the 13th at 12:00. The arrival's time of day is
    ''' dropped, and non-numeric days count as 0.
    ''' </summary>
    Sub SetDeparture()
        If ComboBoxHours.Text = "" Then Exit Sub
        DateTimePicker2.Value = CDate(FormatDate(DateTimePicker1.Value.AddDays(Val(TbNumberDays.Text)), "dd MMM yyyy ") & ComboBoxHours.Text)
    End Sub

    ''' <summary>
    ''' A negative index, such as a header click, is ignored. ReFreshing is set while CellClick
    ''' checks items, so ListView1_ItemChecked exits instead of writing a partly rebuilt list into
    ''' the GridBlock row and the label.
    ''' </summary>
    Sub PickRooms(ByVal RowIndex As Integer)
        If RowIndex < 0 Then Exit Sub
        ReFreshing = True
        CellClick(RowIndex)
        ReFreshing = False
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Each Next button moves to the following tab, and TabControl1_SelectedIndexChanged then puts
    ''' the focus on that tab's first field.
    ''' </summary>
    Private Sub Button1Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1Next.Click
        TabControl1.SelectedIndex = 1
    End Sub

    Private Sub Button2Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2Next.Click
        TabControl1.SelectedIndex = 2
    End Sub

    Private Sub Button3Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3Next.Click
        TabControl1.SelectedIndex = 3
    End Sub

    Private Sub Button4Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4Next.Click
        TabControl1.SelectedIndex = 4
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedIndex
            Case 0
                ComboBoxNGAddress.Focus()
            Case 1
                DateTimePicker1.Focus()
            Case 2
                ButtonNew.Focus()
            Case 3
                ' The summary labels are refilled each time tab 3 is shown, so they reflect any
                ' edits made on earlier tabs.
                LBL_Name.Text = TbNumberNGName.Text
                LBL_Date.Text = FormatDate(DateTimePicker1.Value, "dd MMM yyyy hh:mm tt")
                LBL_Days.Text = TbNumberDays.Text & " Day(s)"
                Chk_Tent.Focus()
            Case 4
                GridBlock.Focus()
                ' The room list is rebuilt on entry, because the room type of the current line may
                ' have changed on tab 2.
                If Not IsNothing(GridBlock.CurrentRow) Then PickRooms(GridBlock.CurrentRow.Index)
        End Select
    End Sub

    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        ComboBoxNGAddress.Focus()
    End Sub

    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        ' Tab headers are owner-drawn by the shared TabHeader routine.
        ModuleJALLELIN.TabHeader(sender, e, TabControl1)
    End Sub

    Private Sub TabControl2_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl2.DrawItem
        ModuleJALLELIN.TabHeader(sender, e, TabControl2)
    End Sub

    Private Sub TabControlAdvance_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControlAdvance.SelectedIndexChanged
        If TabControlAdvance.SelectedIndex = 0 Then TbNumberAdvance.Focus() Else TbNumberHoldAmount.Focus()
    End Sub

    Private Sub TabControlAdvanceMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControlAdvanceMode.SelectedIndexChanged
        ' Focus goes to the first field of the selected advance mode: the amount, the card number,
        ' the cheque number or the GL combo.
        Select Case TabControlAdvanceMode.SelectedIndex
            Case 0 : TbNumberAdvance.Focus()
            Case 1 : CrCardNo.Focus()
            Case 2 : TbChqNumber.Focus()
            Case 3 : ComboBoxGL.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' In the key handlers that follow, Enter moves forward and Escape moves back through a fixed
    ''' field order. The guest chain passes through the state lookup and ends at Button1Next.
    ''' </summary>
    Private Sub ComboBoxNGAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxNGAddress.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberNGName.Focus()
    End Sub

    Private Sub TbNumberNGName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGName.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberNGAdd1.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxNGAddress.Focus()
    End Sub

    Private Sub TbNumberNGAdd1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGAdd1.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberNGAdd2.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGName.Focus()
    End Sub

    Private Sub TbNumberNGAdd2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGAdd2.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberNGadd3.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGAdd1.Focus()
    End Sub

    Private Sub TbNumberNGadd3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGadd3.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberNGCity.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGAdd2.Focus()
    End Sub

    Private Sub TbNumberNGCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGCity.KeyDown
        If e.KeyCode = Keys.Enter Then TBNumberNGState.TXTSelection.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGadd3.Focus()
    End Sub

    Private Sub TbNumberNGPIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGPIN.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberNGPhone.Focus()
        If e.KeyCode = Keys.Escape Then TBNumberNGState.TXTSelection.Focus()
    End Sub

    Private Sub TbNumberNGPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGPhone.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberNGFax.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGPIN.Focus()
    End Sub

    Private Sub TbNumberNGFax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGFax.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberNGEMail.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGPhone.Focus()
    End Sub

    Private Sub TbNumberNGEMail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGEMail.KeyDown
        If e.KeyCode = Keys.Enter Then Button1Next.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGFax.Focus()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' The Started guard keeps the load's own assignment of the arrival date from resetting the
        ' departure.
        If Started Then SetDeparture()
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberDays.Focus()
    End Sub

    Private Sub TbNumberDays_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbNumberDays.TextChanged
        ' Retyping the day count moves the departure by the same number of days, keeping the
        ' chosen hour.
        If Started Then SetDeparture()
    End Sub

    Private Sub TbNumberDays_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberDays.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxHours.Focus()
        If e.KeyCode = Keys.Escape Then DateTimePicker1.Focus()
    End Sub

    Private Sub ComboBoxHours_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxHours.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberBookedBy.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberDays.Focus()
    End Sub

    Private Sub TbNumberBookedBy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberBookedBy.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBoxPickUp.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxHours.Focus()
    End Sub

    Private Sub CheckBoxPickUp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxPickUp.CheckedChanged
        ' The pickup details are visible only while pickup is checked; this also runs when Load
        ' restores the flag.
        GroupBox1.Visible = CheckBoxPickUp.Checked
    End Sub

    Private Sub CheckBoxPickUp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxPickUp.GotFocus
        ' A checkbox shows no caret, so the cyan back colour marks focus while it is held.
        CheckBoxPickUp.BackColor = Color.Cyan
    End Sub

    Private Sub CheckBoxPickUp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxPickUp.LostFocus
        CheckBoxPickUp.BackColor = Color.Transparent
    End Sub

    Private Sub CheckBoxPickUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxPickUp.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter skips the pickup fields when no pickup is requested.
            If CheckBoxPickUp.Checked Then TbNumberPickUp.Focus() Else Button2Next.Focus()
        End If
        If e.KeyCode = Keys.Escape Then TbNumberBookedBy.Focus()
    End Sub

    Private Sub TbNumberPickUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberPickUp.KeyDown
        If e.KeyCode = Keys.Enter Then DateTimePicker3.Focus()
        If e.KeyCode = Keys.Escape Then CheckBoxPickUp.Focus()
    End Sub

    Private Sub DateTimePicker3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker3.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxPickup.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberPickUp.Focus()
    End Sub

    Private Sub ComboBoxPickup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxPickup.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberPickUpFlightno.Focus()
        If e.KeyCode = Keys.Escape Then DateTimePicker3.Focus()
    End Sub

    Private Sub TbNumberPickUpFlightno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberPickUpFlightno.KeyDown
        If e.KeyCode = Keys.Enter Then Button2Next.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxPickup.Focus()
    End Sub

    ''' <summary>
    ''' Prepares a new line. EditRow = -1 makes Update append it. FindGCom fills both rents from the
    ''' current room type, food plan and rent type. It uses the reservation's gcomset rate if one
    ''' exists, and otherwise GetTariff for the first room of that type on the arrival date. If
    ''' FindGCom exits early, the rent boxes keep their previous text.
    ''' </summary>
    Private Sub ButtonNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        EditRow = -1
        TbNumberNOR.Text = "1"
        TbNumberDiscount.Text = "0"
        TbNumberSC.Text = "0"
        TBFood.Text = "0"
        TBExtraBed.Text = "0"
        TBAutoBillAmt.Text = "0"
        RoomFields(True)
        FindGCom()
        ComboBoxRoomType.Focus()
    End Sub

    ''' <summary>
    ''' Copies the current line into the entry fields by column index and remembers its row, so
    ''' Update overwrites that row in both grids.
    ''' </summary>
    Private Sub ButtonEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        EditRow = DGV1.CurrentRow.Index
        With DGV1.CurrentRow
            ComboBoxRoomType.Text = Givenothing(.Cells(0).Value, "")
            ComboBoxFoodPlan.Text = Givenothing(.Cells(1).Value, "")
            TbNumberNOR.Text = Givenothing(.Cells(2).Value, "")
            TbNumberRent1.Text = Givenothing(.Cells(3).Value, "")
            TbNumberRent2.Text = Givenothing(.Cells(4).Value, "")
            TbNumberDiscount.Text = Givenothing(.Cells(5).Value, "")
            TbNumberSC.Text = Givenothing(.Cells(6).Value, "")
            ComboBoxLT.Text = Givenothing(.Cells(7).Value, "")
            TBFood.Text = Givenothing(.Cells(8).Value, "")
            TBExtraBed.Text = Givenothing(.Cells(9).Value, "")
            TBAutoBillAmt.Text = Givenothing(.Cells(10).Value, "")
        End With
        RoomFields(True)
        TbNumberNOR.Focus()
    End Sub

    Private Sub ButtonUpdateR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUpdateR.Click
        ' With Option Compare Text, these comparisons ignore case; an empty room type or food plan
        ' is rejected before any grid changes.
        If ComboBoxRoomType.Text = "" Or ComboBoxFoodPlan.Text = "" Then
            MsgBox("Please select the Room Type and the Food Plan")
            ComboBoxRoomType.Focus()
            Exit Sub
        End If
        ' Val gives 0 for empty or non-numeric text, so "" is rejected here, and "2 rooms" is
        ' accepted as 2.
        If Val(TbNumberNOR.Text) <= 0 Then
            MsgBox("No.of Rooms can not be zero")
            TbNumberNOR.Focus()
            Exit Sub
        End If
        ' The order here must match DGV1's columns, because the array is passed to Rows.Add and
        ' SetValues.
        Dim Values() As Object = {ComboBoxRoomType.Text, ComboBoxFoodPlan.Text, Val(TbNumberNOR.Text), Val(TbNumberRent1.Text), Val(TbNumberRent2.Text), Val(TbNumberDiscount.Text), _
            Val(TbNumberSC.Text), ComboBoxLT.Text, Val(TBFood.Text), Val(TBExtraBed.Text), Val(TBAutoBillAmt.Text)}
        If EditRow < 0 Then
            DGV1.Rows.Add(Values)
            ' A new line gets an empty blocked list, and appending to both grids keeps their row
            ' indices aligned.
            GridBlock.Rows.Add(ComboBoxRoomType.Text, Val(TbNumberNOR.Text), "")
        Else
            DGV1.Rows(EditRow).SetValues(Values)
            ' If the room type changes, the blocked rooms are cleared, because they belong to the
            ' old type. The comparison ignores case, so "deluxe" changed to "Deluxe" keeps them.
            If GridBlock.Rows(EditRow).Cells(0).Value <> ComboBoxRoomType.Text Then GridBlock.Rows(EditRow).Cells(2).Value = ""
            GridBlock.Rows(EditRow).Cells(0).Value = ComboBoxRoomType.Text
            GridBlock.Rows(EditRow).Cells(1).Value = Val(TbNumberNOR.Text)
        End If
        ' The panel returns to browse mode, so the next Update needs a fresh New or Edit.
        EditRow = -1
        RoomFields(False)
        ButtonNew.Focus()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        EditRow = -1
        RoomFields(False)
        ButtonNew.Focus()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' A double-click edits whichever row is current.
        ButtonEdit_Click(sender, e)
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' On a single-line If, both statements after the colon run only on Enter. Handled stops
        ' the grid's own Enter from moving to the next row before the edit reads CurrentRow.
        If e.KeyCode = Keys.Enter Then e.Handled = True : ButtonEdit_Click(sender, e)
    End Sub

    Private Sub ComboBoxRoomType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRoomType.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxFoodPlan.Focus()
        ' Escape from the first entry field goes to Cancel rather than out of the panel.
        If e.KeyCode = Keys.Escape Then ButtonCancel.Focus()
    End Sub

    Private Sub ComboBoxFoodPlan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxFoodPlan.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberNOR.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxRoomType.Focus()
    End Sub

    Private Sub TbNumberNOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNOR.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberRent1.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxFoodPlan.Focus()
    End Sub

    Private Sub TbNumberRent1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberRent1.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberRent2.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNOR.Focus()
    End Sub

    Private Sub TbNumberRent2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberRent2.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberDiscount.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberRent1.Focus()
    End Sub

    Private Sub TbNumberDiscount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumberSC.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberRent2.Focus()
    End Sub

    Private Sub TbNumberSC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberSC.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxLT.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberDiscount.Focus()
    End Sub

    Private Sub ComboBoxLT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxLT.KeyDown
        If e.KeyCode = Keys.Enter Then TBFood.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberSC.Focus()
    End Sub

    Private Sub TBFood_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBFood.KeyDown
        If e.KeyCode = Keys.Enter Then TBExtraBed.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxLT.Focus()
    End Sub

    Private Sub GridBlock_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridBlock.CellClick
        ' Both a click and RowEnter rebuild the list, so keyboard moves between rows also refresh
        ' it.
        PickRooms(e.RowIndex)
    End Sub

    Private Sub GridBlock_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridBlock.RowEnter
        PickRooms(e.RowIndex)
    End Sub

    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        ' The handler does nothing while CellClick is rebuilding the list, or when no GridBlock
        ' row is current.
        If ReFreshing Or IsNothing(GridBlock.CurrentRow) Then Exit Sub
        Dim Picked As String = ""
        Dim Checked As Integer = 0
        For Each itm As ListViewItem In ListView1.Items
            ' The whole list is rebuilt from every checked item in list order, e.g. checking 101
            ' and 103 gives "101,103". Checked is counted within the same If.
            If itm.Checked Then Picked = Picked & IIf(Picked = "", "", ",") & itm.Text.Trim : Checked += 1
        Next
        GridBlock.CurrentRow.Cells(2).Value = Picked
        ' The label shows checked over listed rooms, e.g. "2 / 5", in the same format CellClick
        ' writes.
        LabelSelection.Text = Checked & " / " & ListView1.Items.Count
    End Sub

    Private Sub TbNumberAdvance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberAdvance.KeyDown
        ' Enter goes to the first field of the selected payment mode; mode 0 has no further fields
        ' and goes straight to the tentative box.
        If e.KeyCode = Keys.Enter Then
            Select Case TabControlAdvanceMode.SelectedIndex
                Case 1 : CrCardNo.Focus()
                Case 2 : TbChqNumber.Focus()
                Case 3 : ComboBoxGL.Focus()
                Case Else : Chk_Tent.Focus()
            End Select
        End If
    End Sub

    Private Sub CrCardNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardNo.KeyDown
        ' The card, cheque and GL chains each end at Chk_Tent, and Escape from their first field
        ' returns to the advance amount.
        If e.KeyCode = Keys.Enter Then CrCardHolder.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberAdvance.Focus()
    End Sub

    Private Sub CrCardHolder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardHolder.KeyDown
        If e.KeyCode = Keys.Enter Then CrCardType.Focus()
        If e.KeyCode = Keys.Escape Then CrCardNo.Focus()
    End Sub

    Private Sub CrCardType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardType.KeyDown
        If e.KeyCode = Keys.Enter Then Chk_Tent.Focus()
        If e.KeyCode = Keys.Escape Then CrCardHolder.Focus()
    End Sub

    Private Sub TbChqNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbChqNumber.KeyDown
        If e.KeyCode = Keys.Enter Then TbChequeBank.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberAdvance.Focus()
    End Sub

    Private Sub TbChequeBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbChequeBank.KeyDown
        If e.KeyCode = Keys.Enter Then TbDrawer.Focus()
        If e.KeyCode = Keys.Escape Then TbChqNumber.Focus()
    End Sub

    Private Sub TbDrawer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbDrawer.KeyDown
        If e.KeyCode = Keys.Enter Then Chk_Tent.Focus()
        If e.KeyCode = Keys.Escape Then TbChequeBank.Focus()
    End Sub

    Private Sub ComboBoxGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGL.KeyDown
        If e.KeyCode = Keys.Enter Then TbGLACTEXT.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberAdvance.Focus()
    End Sub

    Private Sub TbGLACTEXT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbGLACTEXT.KeyDown
        If e.KeyCode = Keys.Enter Then Chk_Tent.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxGL.Focus()
    End Sub

    Private Sub Chk_Tent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Tent.CheckedChanged
        ' The tentative-until date can be changed only while the booking is marked tentative; this
        ' also runs when Load restores the flag.
        DTTent.Enabled = Chk_Tent.Checked
    End Sub

    Private Sub Chk_Tent_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Tent.GotFocus
        Chk_Tent.BackColor = Color.Cyan
    End Sub

    Private Sub Chk_Tent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Tent.LostFocus
        Chk_Tent.BackColor = Color.Transparent
    End Sub

    Private Sub Chk_Tent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Chk_Tent.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter visits the tentative date only when it is enabled.
            If Chk_Tent.Checked Then DTTent.Focus() Else TbNumberMemo.Focus()
        End If
        ' Escape leaves this tab for the room lines tab.
        If e.KeyCode = Keys.Escape Then TabControl1.SelectedIndex = 2
    End Sub
End Class
