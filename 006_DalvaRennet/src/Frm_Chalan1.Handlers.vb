' Saves a new chalan for a room guest, a registered guest, a typed-in customer or an itinerary
' entry, using rates that are either typed in or taken from a predefined table. Load binds the
' outlet and room lists into the shared DS. GetOutlet then loads that outlet's travel agents into
' both agent combos and calls GetRates, which fills the predefined-rate list. The Starting flag
' holds back these reloads while Load binds the controls. ButtonUpdate_Click takes the customer
' from the current tab of TabControl1 and the rates from TabControl2 and TabControl3. It then
' inserts, numbers and reads back the chalan in a single SQL batch.
Imports System.Data.SqlClient

Partial Public Class Frm_Chalan1

    Private Sub Frm_Chalan1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binding a ComboBox's DataSource raises SelectedIndexChanged. Starting stays True until
        ' binding ends so GetOutlet and the rate handlers do not run against half-bound controls.
        Starting = True
        DS = New DataSet
        ExecuteSQLDs(DS, "select * from toutlet", "outlet", 10000000, 0, "org")
        With ComboBoxOutlet
            .DataSource = DS.Tables("outlet")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        ' Each row of the room list supplies the gno, name and address columns that
        ' ButtonUpdate_Click reads when the first customer tab is in use.
        ExecuteSQLDs(DS, "select * from " & Room_guest & " order by rno", "room", 10000000, 0, "org")
        With ComboBoxRoom
            .DataSource = DS.Tables("room")
            .DisplayMember = "rnoA"
            .ValueMember = "gno"
        End With
        ' First makes the registered-guest list load only once, the first time the second tab of
        ' TabControl1 is opened.
        First = True
        ' Setting these boxes raises CheckedChanged, which hides the agent groups. CB2NOTA's
        ' handler skips GetRates here because Starting is still True.
        CB1NT.Checked = True
        CB2NOTA.Checked = True
        Starting = False
        ' Restores the outlet index saved by GetOutlet on an earlier visit. GetOutlet is then
        ' called directly, so agents and rates load even when the index does not change.
        TempIndex = GetCatelog(Me, 1, 0)
        SetIndex(ComboBoxOutlet, TempIndex)
        GetOutlet()
        Me.ActiveControl = ComboBoxRoom
    End Sub

    Sub GetOutlet()
        ' GetOutlet does nothing while binding is in progress or when no outlet is selected.
        If Starting = True Or ComboBoxOutlet.SelectedValue Is Nothing Then Exit Sub
        TT_Outlet = ComboBoxOutlet.SelectedValue
        ' Saves the selected index so that the next Load can restore the same outlet.
        SetCatelog(Me, 1, ComboBoxOutlet.SelectedIndex, "NIL")
        ExecuteSQLDs(DS, "select * from travelagent where outlet=" & TT_Outlet & " order by name", "ta", 10000000, 0, "org")
        With ComboBoxCustomTA
            .DataSource = DS.Tables("ta")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        With ComboBoxPreDefinedTA
            ' Giving the second combo a copy of the agent table gives it its own currency manager.
            ' Without it, choosing an agent in one combo would move the other.
            .DataSource = DS.Tables("ta").Copy
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        ' Rates are reloaded because the agent list has just been replaced.
        GetRates()
    End Sub

    ' Pre-defined rates: ttmaster_nt without a travel agent, else the agent's ttmaster rows.
    Sub GetRates()
        ' With CB2NOTA unchecked and no agent selected, the null SelectedValue becomes tacode 0 in
        ' the query below.
        If CB2NOTA.Checked Then
            ExecuteSQLDs(DS, "select * from ttmaster_nt order by description", "rates", 10000000, 0, "org")
        Else
            Using da As New SqlDataAdapter("select * from ttmaster where tacode=@tacode order by description", CnString)
                da.SelectCommand.Parameters.AddWithValue("@tacode", CInt(GiveNull(ComboBoxPreDefinedTA.SelectedValue, 0)))
                DSClear(DS, "rates")
                da.Fill(DS, "rates")
            End Using
        End If
        ' DisplayMember is set and ValueMember is not, because ButtonUpdate_Click reads the whole
        ' selected row.
        CBPredefinedRates.DataSource = DS.Tables("rates")
        CBPredefinedRates.DisplayMember = "description"
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        GetOutlet()
    End Sub

    Private Sub ComboBoxRoom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRoom.SelectedIndexChanged
        ' DRV is a form-level variable shared by several handlers. Each one assigns it before
        ' reading, so no handler relies on a value left by another.
        DRV = ComboBoxRoom.SelectedItem
        If DRV IsNot Nothing Then LabelGuestName.Text = GiveNull(DRV("name"), "").ToString
    End Sub

    Private Sub ComboBoxRG_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRG.SelectedIndexChanged
        DRV = ComboBoxRG.SelectedItem
        If DRV Is Nothing Then Exit Sub
        ' The address boxes are filled from the row but stay editable. ButtonUpdate_Click saves
        ' the boxes for this tab, not the row.
        TB1Add1.Text = GiveNull(DRV.Item("add1"), "")
        TB1Add2.Text = GiveNull(DRV.Item("add2"), "")
        TB1Add3.Text = GiveNull(DRV.Item("add3"), "")
        TB1City.Text = GiveNull(DRV.Item("city"), "")
        TB1Phone.Text = GiveNull(DRV.Item("phone"), "")
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The registered-guest list loads lazily, the first time its tab is shown.
        If TabControl1.SelectedIndex = 1 And First = True Then
            ExecuteSQLDs(DS, "select * from guestad order by name", "guest", 10000000, 0, "org")
            With ComboBoxRG
                .DataSource = DS.Tables("guest")
                .DisplayMember = "name"
                .ValueMember = "cno"
            End With
            First = False
        End If
    End Sub

    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        ' Rates reload every time the predefined-rate tab opens, so they follow the latest outlet
        ' and agent choice.
        If TabControl2.SelectedIndex = 1 Then GetRates()
    End Sub

    Private Sub TabControl3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl3.SelectedIndexChanged
        Select Case TabControl3.SelectedIndex
            Case 0 : TBFixed1GuestRate.Focus()
            Case 1 : TBTimed1MaxKMGuest.Focus()
            Case 2 : TB3GuestMin.Focus()
        End Select
    End Sub

    Private Sub CB1NT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB1NT.CheckedChanged
        ' All four groups are hidden when CB1NT is checked and shown when it is cleared.
        GB1TA.Visible = Not CB1NT.Checked
        GroupBox5.Visible = Not CB1NT.Checked
        GroupBox2.Visible = Not CB1NT.Checked
        GroupBox4.Visible = Not CB1NT.Checked
    End Sub

    Private Sub CB2NOTA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB2NOTA.CheckedChanged
        GB2TA.Visible = Not CB2NOTA.Checked
        ' During Load, Starting blocks this call. Load's own GetOutlet call loads the rates once
        ' binding is done.
        If Starting = False Then GetRates()
    End Sub

    Private Sub ComboBoxPreDefinedTA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPreDefinedTA.SelectedIndexChanged
        ' A new agent matters only when predefined rates are tied to an agent, so the call is
        ' skipped when CB2NOTA is checked.
        If Starting = False And CB2NOTA.Checked = False Then GetRates()
    End Sub

    ' Enter moves to the next field in tab order.
    Private Sub Field_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRoom.KeyDown, ComboBoxRG.KeyDown, _
        Tb2Name.KeyDown, Tb2Add1.KeyDown, TB2Add2.KeyDown, Tb2Add3.KeyDown, Tb2City.KeyDown, Tb2Phone.KeyDown, TBDriverName.KeyDown, CBVehicleMake.KeyDown, _
        CBVehicleType.KeyDown, TBMeterReading.KeyDown, TBChalanNo.KeyDown, CB1NT.KeyDown, ComboBoxCustomTA.KeyDown, TBTourDetails.KeyDown, _
        TBFixed1GuestRate.KeyDown, TBFixed1TARate.KeyDown, TBTimed1MaxKMGuest.KeyDown, TBTimed1MaxHrsGuest.KeyDown, TBTimed1AmountGuest.KeyDown, _
        TBtimed1RateperKMGuest.KeyDown, TBTimed1RateperHourGuest.KeyDown, TBTimed1DriverBataGuest.KeyDown, TBTimed1MaxKMTA.KeyDown, TBTimed1MaxHrsTA.KeyDown, _
        TBTimed1AmountTA.KeyDown, TBTimed1RateperKMTA.KeyDown, TBTimed1RateperHourTA.KeyDown, TBTimed1DriverBataTA.KeyDown, TB3GuestMin.KeyDown, _
        TB3RateperKMGuest.KeyDown, TB3BataGuest.KeyDown, TB3TAMin.KeyDown, TB3RateperKMTA.KeyDown, TB3BataTA.KeyDown, CB2NOTA.KeyDown, _
        ComboBoxPreDefinedTA.KeyDown, CBPredefinedRates.KeyDown, TBAdditionalInfo.KeyDown
        ' SelectNextControl moves forward in tab order, only to tab stops, into nested containers,
        ' and wraps from the last control back to the first.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub ButtonUpdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonUpdate.KeyDown
        ' Escape on the Update button sends focus back to the manual chalan number field.
        If e.KeyCode = Keys.Escape Then TBChalanNo.Focus()
    End Sub

    Private Sub Field_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB1NT.GotFocus, CB2NOTA.GotFocus, ComboBoxCustomTA.GotFocus
        ' BackColor is set through late binding on sender. ComboBoxCustomTA's focus is cleared by
        ' its own LostFocus handler, which sets White.
        sender.BackColor = Color.Cyan
    End Sub

    Private Sub Field_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB1NT.LostFocus, CB2NOTA.LostFocus
        sender.BackColor = Color.Transparent
    End Sub

    Private Sub ComboBoxCustomTA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCustomTA.LostFocus
        ComboBoxCustomTA.BackColor = Color.White
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        ' TT_Outlet is set only by GetOutlet, so 0 or less means no outlet has been picked on this
        ' form.
        If TT_Outlet <= 0 Then
            MsgBox("You have not selected any Travel Desk Outlet")
            Exit Sub
        End If
        Dim GName As String = "", Add1 As String = "", Add2 As String = "", Add3 As String = "", City As String = "", Phone As String = ""
        Dim GuestNo As Integer = 0
        ' TabControl1's tab selects the customer source: 0 is a room guest, 1 a registered guest,
        ' 2 typed details, 3 an itinerary entry. GuestNo stays 0 unless tab 0 is used.
        Select Case TabControl1.SelectedIndex
            Case 0
                DRV = ComboBoxRoom.SelectedItem
                If DRV Is Nothing Then
                    MsgBox("Select the Room")
                    Exit Sub
                End If
                GuestNo = DRV("gno") : GName = GiveNull(DRV("name"), "") : Add1 = GiveNull(DRV("add1"), "") : Add2 = GiveNull(DRV("add2"), "")
                Add3 = GiveNull(DRV("add3"), "") : City = GiveNull(DRV("city"), "") : Phone = GiveNull(DRV("phone"), "")
            Case 1
                If ComboBoxRG.SelectedItem Is Nothing Then
                    MsgBox("Select the Guest")
                    Exit Sub
                End If
                GName = ComboBoxRG.Text : Add1 = TB1Add1.Text : Add2 = TB1Add2.Text : Add3 = TB1Add3.Text : City = TB1City.Text : Phone = TB1Phone.Text
            Case 2
                GName = Tb2Name.Text : Add1 = Tb2Add1.Text : Add2 = TB2Add2.Text : Add3 = Tb2Add3.Text : City = Tb2City.Text : Phone = Tb2Phone.Text
            Case 3
                If Val(TBINo.Text) = 0 Then
                    MsgBox("Please select an Itinerary Entry")
                    Exit Sub
                End If
                ' For example, TBINo "12" gives the name "ITINERARY 12". Address and phone stay
                ' empty for this tab.
                GName = "ITINERARY " & Val(TBINo.Text)
        End Select
        ' This check catches an empty typed name on tab 2, and also a room or registered guest
        ' whose name is blank.
        If Trim(GName) = "" Then
            MsgBox("Enter the Customer Name")
            Tb2Name.Focus()
            Exit Sub
        End If

        ' Guest rate, agent rate: basic amount, max km, max hours, per km, per hour, bata, min km.
        Dim R(13) As Decimal
        Dim TTType As Integer
        Dim NoTA As Boolean
        Dim TA As Integer
        Dim Destination As String
        ' Tab 0 of TabControl2 uses typed rates. TTType is the TabControl3 tab index plus 1, so
        ' the three typed layouts give types 1, 2 and 3.
        If TabControl2.SelectedIndex = 0 Then
            NoTA = CB1NT.Checked
            TA = IIf(NoTA, 0, GiveNull(ComboBoxCustomTA.SelectedValue, 0))
            Destination = Trim(TBTourDetails.Text)
            TTType = TabControl3.SelectedIndex + 1
            If TTType = 1 Then
                ' Type 1 fills only the guest and agent basic amounts. Every other slot stays 0.
                R(0) = Val(TBFixed1GuestRate.Text) : R(7) = Val(TBFixed1TARate.Text)
            ElseIf TTType = 2 Then
                R(0) = Val(TBTimed1AmountGuest.Text) : R(1) = Val(TBTimed1MaxKMGuest.Text) : R(2) = Val(TBTimed1MaxHrsGuest.Text)
                R(3) = Val(TBtimed1RateperKMGuest.Text) : R(4) = Val(TBTimed1RateperHourGuest.Text) : R(5) = Val(TBTimed1DriverBataGuest.Text)
                R(7) = Val(TBTimed1AmountTA.Text) : R(8) = Val(TBTimed1MaxKMTA.Text) : R(9) = Val(TBTimed1MaxHrsTA.Text)
                R(10) = Val(TBTimed1RateperKMTA.Text) : R(11) = Val(TBTimed1RateperHourTA.Text) : R(12) = Val(TBTimed1DriverBataTA.Text)
                ' Type 2 needs the guest's max km and max hours. The agent's limits are checked
                ' only when an agent is used, so NoTA with R(8) = 0 still passes.
                If R(1) = 0 Or R(2) = 0 Or (Not NoTA And (R(8) = 0 Or R(9) = 0)) Then
                    MsgBox("Min.Kms or Min Time limit not specified")
                    Exit Sub
                End If
            Else
                ' Type 3 leaves the max km and max hours slots at 0. The min-km slots 6 and 13 are
                ' filled only from a predefined rate row.
                R(0) = Val(TB3GuestMin.Text) : R(3) = Val(TB3RateperKMGuest.Text) : R(5) = Val(TB3BataGuest.Text)
                R(7) = Val(TB3TAMin.Text) : R(10) = Val(TB3RateperKMTA.Text) : R(12) = Val(TB3BataTA.Text)
            End If
            ' Only the guest amount is required. An agent amount of 0 is accepted.
            If R(0) = 0 Then
                MsgBox("Enter the Rate for the Guest")
                Exit Sub
            End If
        Else
            NoTA = CB2NOTA.Checked
            TA = IIf(NoTA, 0, GiveNull(ComboBoxPreDefinedTA.SelectedValue, 0))
            DRV = CBPredefinedRates.SelectedItem
            If DRV Is Nothing Then
                MsgBox("Select the Pre-Defined Rate")
                Exit Sub
            End If
            Destination = DRV("description").ToString.Trim
            R(0) = GiveNull(DRV("basic"), 0) : R(1) = GiveNull(DRV("maxkm"), 0) : R(2) = GiveNull(DRV("maxhrs"), 0) : R(3) = GiveNull(DRV("perkm"), 0)
            R(4) = GiveNull(DRV("perhour"), 0) : R(5) = GiveNull(DRV("bata"), 0) : R(6) = GiveNull(DRV("minkm"), 0)
            R(7) = GiveNull(DRV("basic_t"), 0) : R(8) = GiveNull(DRV("maxkm_t"), 0) : R(9) = GiveNull(DRV("maxhrs_t"), 0) : R(10) = GiveNull(DRV("perkm_t"), 0)
            R(11) = GiveNull(DRV("perhour_t"), 0) : R(12) = GiveNull(DRV("bata_t"), 0) : R(13) = GiveNull(DRV("minkm_t"), 0)
            ' The type is worked out from the row: a nonzero maxhrs gives 2, otherwise a nonzero
            ' perkm gives 3, otherwise 1. For example, maxhrs 0 with perkm 12 gives type 3.
            TTType = IIf(R(2) <> 0, 2, IIf(R(3) <> 0, 3, 1))
            ' Any additional text is appended after the rate description, then the whole is cut to
            ' 100 characters when saved.
            If Trim(TBAdditionalInfo.Text) <> "" Then Destination = Destination & " " & Trim(TBAdditionalInfo.Text)
        End If

        ' If TBChalanNo is 0 or not numeric, the number is the outlet's highest chlno plus 1
        ' (highest 41 gives 42); otherwise the typed number is used as is. The batch writes gno
        ' into both gno and ogno and stype 1. It then copies the new identity ctrlno into chctrlno
        ' and selects that row back. @notravelagent is saved as 0 when no agent is used and 1
        ' otherwise.
        Dim DR As DataRow = GetDRParams("declare @chlno int set @chlno=@manual " & _
            "if @chlno=0 set @chlno=isnull((select max(chlno) from chalan where outlet=@outlet),0)+1 " & _
            "insert into chalan (outlet,chldate,chlno,name,add1,add2,add3,city,phone,gno,ogno,notravelagent,travelagent,destination,stype,tttype," & _
            "basicamt,maxkm,maxhours,perkm,perhour,bata,minkm,basicamt_t,maxkm_t,maxhours_t,perkm_t,perhour_t,bata_t,minkm_t," & _
            "vehicletype,vehiclemake,vehicleno,drivername,driverno,meterreading) values " & _
            "(@outlet,@chldate,@chlno,@name,@add1,@add2,@add3,@city,@phone,@gno,@gno,@notravelagent,@travelagent,@destination,1,@tttype," & _
            "@r0,@r1,@r2,@r3,@r4,@r5,@r6,@r7,@r8,@r9,@r10,@r11,@r12,@r13,@vehicletype,@vehiclemake,@vehicleno,@drivername,@driverno,@meterreading) " & _
            "update chalan set chctrlno=ctrlno where ctrlno=@@identity " & _
            "select chctrlno,chlno from chalan where ctrlno=@@identity", _
            New SqlParameter("@manual", CInt(Val(TBChalanNo.Text))), New SqlParameter("@outlet", TT_Outlet), New SqlParameter("@chldate", DateTimePicker1.Value), _
            New SqlParameter("@name", Mid(Trim(GName), 1, 100)), New SqlParameter("@add1", Trim(Add1)), New SqlParameter("@add2", Trim(Add2)), _
            New SqlParameter("@add3", Trim(Add3)), New SqlParameter("@city", Trim(City)), New SqlParameter("@phone", Trim(Phone)), _
            New SqlParameter("@gno", GuestNo), New SqlParameter("@notravelagent", IIf(NoTA, 0, 1)), New SqlParameter("@travelagent", TA), _
            New SqlParameter("@destination", Mid(Destination, 1, 100)), New SqlParameter("@tttype", TTType), _
            New SqlParameter("@r0", R(0)), New SqlParameter("@r1", R(1)), New SqlParameter("@r2", R(2)), New SqlParameter("@r3", R(3)), _
            New SqlParameter("@r4", R(4)), New SqlParameter("@r5", R(5)), New SqlParameter("@r6", R(6)), New SqlParameter("@r7", R(7)), _
            New SqlParameter("@r8", R(8)), New SqlParameter("@r9", R(9)), New SqlParameter("@r10", R(10)), New SqlParameter("@r11", R(11)), _
            New SqlParameter("@r12", R(12)), New SqlParameter("@r13", R(13)), New SqlParameter("@vehicletype", CBVehicleType.Text), _
            New SqlParameter("@vehiclemake", CBVehicleMake.Text), New SqlParameter("@vehicleno", Trim(TBVehicleNumber.Text)), _
            New SqlParameter("@drivername", Trim(TBDriverName.Text)), New SqlParameter("@driverno", Trim(TBDriverPhoneNO.Text)), _
            New SqlParameter("@meterreading", CDec(Val(TBMeterReading.Text))))
        ' TT_ChalanNo keeps the control number of the chalan just saved. The number box is cleared
        ' so the next save numbers automatically.
        TT_ChalanNo = DR("chctrlno")
        MsgBox("Chalan No. " & DR("chlno") & " updated succesfully")
        TBChalanNo.Text = ""
    End Sub
End Class
