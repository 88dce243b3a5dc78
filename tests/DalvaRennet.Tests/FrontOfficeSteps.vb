Imports DalvaRen.net
Imports Xunit

' The front office steps that job tests share, each driven from the program's own menus and screens.
Public Module FrontOfficeSteps
    ' A room type from "Room Types Setting" and rooms 101 and 102 of that type from "Room Structure Edit/Create".
    Public Sub EnterRooms()
        Dim Main = DalvaRen.net.My.MyProject.Forms.HMSMain
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim W = Application.OpenForms.OfType(Of Frm_Wings).FirstOrDefault
                               If W Is Nothing OrElse Not W.Visible Then Exit Sub
                               T.Stop()
                               CType(W.DGV1.DataSource, DataTable).Rows.Add(DBNull.Value, "DELUXE")
                               W.ButtonSave.PerformClick()
                               W.Close()
                           End Sub
        T.Start()
        Main.RoomTypesSettingToolStripMenuItem.PerformClick()
        Main.RoomStructureEditCreateToolStripMenuItem.PerformClick()
        Dim S = Application.OpenForms.OfType(Of Frm_OccStructure).Single
        Dim DT = CType(S.DGV1.DataSource, DataTable)
        Dim Wing As Integer = CInt(Harness.Scalar("select wingno from wings where description='DELUXE'"))
        DT.Rows.Add(101, "101", Wing, 0)
        DT.Rows.Add(102, "102", Wing, 0)
        S.ButtonSave.PerformClick()
        S.Close()
        ' Their rents from the room master, a rent type, and its first period (to a month ahead) from the rent tables.
        Main.RoomMasterUpdationToolStripMenuItem.PerformClick()
        Dim RM = Application.OpenForms.OfType(Of Frm_RoomMaster).Single
        For Each R As DataRow In CType(RM.DGV1.DataSource, DataTable).Rows
            R("rent1") = 1500 : R("rent2") = 1800
        Next
        RM.ButtonSave.PerformClick()
        RM.Close()
        Main.RentTypeTableToolStripMenuItem.PerformClick()
        Dim RT = Application.OpenForms.OfType(Of Frm_RentType).Single
        CType(RT.DGV1.DataSource, DataTable).Rows.Add(DBNull.Value, "RACK")
        RT.ButtonSave.PerformClick()
        RT.Close()
        Main.RentPeriodTableToolStripMenuItem.PerformClick()
        Dim RP = Application.OpenForms.OfType(Of Frm_RentPeriod).Single
        RP.ButtonNew.PerformClick()
        RP.DateTimePicker2.Value = Now.Date.AddDays(30)
        RP.ButtonSave.PerformClick()
        RP.Close()
        ' The hotel's check-out hour from "HMS Configuration", half a day from now but never midnight's hour (quick check-in
        ' departs at the minute before it), so that a stay checked in and out now never crosses it.
        Main.HMSConfigurationToolStripMenuItem.PerformClick()
        Dim C = Application.OpenForms.OfType(Of Frm_Settings).Single
        C.Check12Noon.Checked = True
        C.datetimepicker12Noon.Value = Now.AddHours(If(Now.Hour < 12, 12, -11))
        C.ButtonUpdate.PerformClick()
        C.Close()
    End Sub

    ' The occupancy chart from its menu, on the given room.
    Public Function ChartAt(ByVal Rno As String) As Frm_Occupancy
        DalvaRen.net.My.MyProject.Forms.HMSMain.OccupancyChartToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_Occupancy).Single
        Application.DoEvents()
        For Each R As DataGridViewRow In F.Grid1.Rows
            For Each C As DataGridViewCell In R.Cells
                If CStr(C.Value) = Rno Then F.Grid1.CurrentCell = C
            Next
        Next
        Return F
    End Function

    ' Quick check-in of a new guest from the chart's menu on the room (at the rent given, LT exempted if told), after what Fill
    ' fills in.
    Public Sub QuickCheckIn(ByVal Rno As String, ByVal Name As String, Optional ByVal Rent As String = Nothing, Optional ByVal LTExempt As Boolean = False, Optional ByVal Fill As Action(Of Frm_QCheckUNew) = Nothing)
        ChartAt(Rno).QuickCheckInToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_QCheckUNew).Single
        F.TbNumberNGName.Text = Name
        F.TbNumberNGCity.Text = "KOCHI"
        F.ButtonNGNext1.PerformClick()
        F.TbNumber2Male.Text = "1"
        F.TbNumber2ArrivedFrom.Text = "CHENNAI"
        F.TbNumber2StayPeriodinDays.Text = "2"
        If Rent IsNot Nothing Then F.TbNumber2Rent.Text = Rent
        F.CheckLT.Checked = LTExempt
        F.Button2Next.PerformClick()
        Fill?.Invoke(F)
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonFinish.PerformClick()
    End Sub

    ' A reservation of one DELUXE EP room (or Rooms) at 1500 for a new guest from "Reservations", arriving as Arrival says (else
    ' today), with the room Block blocked for it if given and the advance given paid in cash.
    Public Sub Reserve(ByVal Name As String, Optional ByVal Arrival As Date = Nothing, Optional ByVal Block As String = Nothing, Optional ByVal Rooms As Integer = 1, Optional ByVal Advance As String = "")
        DalvaRen.net.My.MyProject.Forms.HMSMain.ReservationsToolStripMenuItem.PerformClick()
        Dim N As Frm_Reservation = DalvaRen.net.My.MyProject.Forms.Frm_Reservation
        N.TbNumberNGName.Text = Name
        N.Button1Next.PerformClick()
        If Arrival <> Nothing Then N.DateTimePicker1.Value = Arrival
        N.TbNumberBookedBy.Text = "PHONE"
        N.Button2Next.PerformClick()
        N.ButtonNew.PerformClick()
        N.ComboBoxRoomType.Text = "DELUXE"
        N.ComboBoxFoodPlan.Text = "EP"
        N.TbNumberNOR.Text = Rooms
        N.TbNumberRent1.Text = "1500"
        N.ButtonUpdateR.PerformClick()
        If Block IsNot Nothing Then
            N.Button3Next.PerformClick()
            N.Button4Next.PerformClick()
            N.GridBlock.CurrentCell = N.GridBlock.Rows(0).Cells(0)
            GetType(Frm_Reservation).GetMethod("GridBlock_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(N, {N.GridBlock, EventArgs.Empty})
            N.ListView1.Items.Cast(Of ListViewItem).First(Function(I) I.Text.Trim = Block).Checked = True
        End If
        If Advance <> "" Then N.TbNumberAdvance.Text = Advance
        N.TabControl1.SelectedIndex = 4
        Harness.Answers.Enqueue(DialogResult.Yes)
        N.ButtonUpdate.PerformClick()
        N.Close()
    End Sub

    ' An advance received for the room's guest from the chart's "11 - Advance > Receive Advance".
    Public Sub ReceiveAdvance(ByVal Rno As String, ByVal Amount As String)
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim A = Application.OpenForms.OfType(Of Frm_Advance).FirstOrDefault
                               If A Is Nothing OrElse Not A.Visible Then Exit Sub
                               T.Stop()
                               A.TBAmount.Text = Amount
                               Harness.Answers.Enqueue(DialogResult.Yes)
                               A.ButtonUpdate.PerformClick()
                           End Sub
        T.Start()
        ChartAt(Rno).ReceiveAdvanceToolStripMenuItem.PerformClick()
        T.Stop()
    End Sub

    ' The room's guest made a regular guest from the chart's menu, a CORPORATE rent type from the rent type table, and the
    ' guest's EP rents under RACK and CORPORATE from "Guest Information Settings".
    Public Sub RegularGuestRates(ByVal Rno As String, ByVal Name As String, ByVal Rack As String, ByVal Corporate As String)
        Dim Main = DalvaRen.net.My.MyProject.Forms.HMSMain
        Harness.Answers.Enqueue(DialogResult.Yes)
        ChartAt(Rno).CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem.PerformClick()
        Main.RentTypeTableToolStripMenuItem.PerformClick()
        Dim RT = Application.OpenForms.OfType(Of Frm_RentType).Single
        CType(RT.DGV1.DataSource, DataTable).Rows.Add(DBNull.Value, "CORPORATE")
        RT.ButtonSave.PerformClick()
        RT.Close()
        Main.ToolStripMenuItem2.PerformClick()
        Dim F As FrmGuestSet1 = DalvaRen.net.My.MyProject.Forms.FrmGuestSet1
        F.PbList1.LSTWords.SelectedIndex = F.PbList1.LSTWords.FindStringExact(Name)
        F.ComboBoxFoodPlan.SelectedIndex = F.ComboBoxFoodPlan.FindStringExact("EP")
        For Each Rent In {"RACK", "CORPORATE"}
            F.ComboBoxRentType.SelectedIndex = F.ComboBoxRentType.FindStringExact(Rent)
            F.ButtonEditRentSetting.PerformClick()
            F.DGV1.Item(1, 0).Value = If(Rent = "RACK", Rack, Corporate)
            Harness.Answers.Enqueue(DialogResult.Yes)
            F.ButtonSaveToDatabase.PerformClick()
            F.ButtonCancelEdit.PerformClick()
        Next
        F.Close()
    End Sub

    ' On-account receipts in cash from the party account 23, one of each amount, from "On Account Receipt".
    Public Sub OnAccountReceipts(ByVal ParamArray Amounts() As String)
        DalvaRen.net.My.MyProject.Forms.HMSMain.TSMOnAcReceipt.PerformClick()
        Dim R As Frm_OnAcRc = DalvaRen.net.My.MyProject.Forms.Frm_OnAcRc
        For Each Amount In Amounts
            R.ComboBoxParty.SelectedValue = 23
            R.ComboBoxCash.SelectedValue = 1
            R.TBAmount.Text = Amount
            R.ButtonSave.PerformClick()
        Next
    End Sub

    ' Check-out of the room's guest from the chart's menu, settled in cash or by card, after what Settle fills in the settlement.
    Public Sub CheckOut(ByVal Rno As String, ByVal Card As Boolean, Optional ByVal Settle As Action(Of Frm_FinalPayment) = Nothing)
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim C = Application.OpenForms.OfType(Of Frm_Checkout).FirstOrDefault
                               If C Is Nothing OrElse Not C.Visible Then Exit Sub
                               T.Stop()
                               C.DateTimePicker1.Value = Now.AddMinutes(30)
                               C.BeginInvoke(New MethodInvoker(Sub()
                                                                   Dim P = DalvaRen.net.My.MyProject.Forms.Frm_FinalPayment
                                                                   If Card Then
                                                                       P.GridMOP.CurrentCell = P.GridMOP(0, 1)
                                                                       P.TabControl1.SelectedIndex = 1
                                                                       P.CrCardNum.Text = "4111222233334444"
                                                                       P.CrCardHolder.Text = "ANIL MENON"
                                                                       P.CrcardType.Text = "VISA"
                                                                   End If
                                                                   Settle?.Invoke(P)
                                                                   P.ButtonCheckOut.PerformClick()
                                                                   If P.Visible Then P.Close()
                                                               End Sub))
                               C.ButtonOK.PerformClick()
                               If C.Visible Then C.Close()
                           End Sub
        T.Start()
        ChartAt(Rno).TSMCheckout.PerformClick()
        T.Stop()
    End Sub

    ' The Local Calls outlet (Service B) opened from "Service B Outlet Opening" with the GST rate given.
    Public Sub OpenLocalCalls(ByVal Rate As String)
        DalvaRen.net.My.MyProject.Forms.HMSMain.MnAddChannel2.PerformClick()
        Dim O As Frm_PhOutletOpen = Application.OpenForms.OfType(Of Frm_PhOutletOpen).Single
        O.TBSTName.Text = "GST"
        O.TBSTRate.Text = Rate
        O.ButtonLocal.PerformClick()
        O.Close()
    End Sub

    ' A Service B outlet of the name, SAC and GST rate opened on "Service B Outlet Opening"'s new-outlet tab, left open.
    Public Function OpenServiceBOutlet(ByVal Name As String, ByVal SAC As String, ByVal Rate As String) As Frm_PhOutletOpen
        DalvaRen.net.My.MyProject.Forms.HMSMain.MnAddChannel2.PerformClick()
        Dim O = Application.OpenForms.OfType(Of Frm_PhOutletOpen).Single
        O.TabControl1.SelectedIndex = 1
        O.TBChannelName.Text = Name
        O.TBChannelSHName.Text = Name
        O.TBBillPrefix.Text = Left(Name, 3)
        O.TBSACnew.Text = SAC
        O.TBSTName2.Text = "GST"
        O.TBSTRate2.Text = Rate
        O.Button4.PerformClick()
        Return O
    End Function

    ' A laundry bill (Service B, on the outlet given or the first) to the room from its screen, and a call from the exchange
    ' put on the room from the call list.
    Public Sub ChargeRoom(ByVal Rno As String, Optional ByVal Outlet As String = Nothing)
        Dim Main = DalvaRen.net.My.MyProject.Forms.HMSMain
        OpenLocalCalls("0")
        Main.TSMServiceBBilling.PerformClick()
        Dim P As Frm_Phone = Application.OpenForms.OfType(Of Frm_Phone).Single
        If Outlet IsNot Nothing Then P.ComboBoxOutlet.SelectedIndex = P.ComboBoxOutlet.FindStringExact(Outlet)
        P.ComboBoxMOP.SelectedIndex = 1
        P.ComboBoxRoom.SelectedIndex = P.ComboBoxRoom.FindStringExact(Rno)
        CType(P.DGV1.DataSource, DataTable).Rows.Add("SHIRTS", 250)
        P.SaveBill()
        P.Close()
        LogCall(Rno, 12)
        CallToRoom(Rno)
    End Sub

    ' A call of the amount from the extension, written by the exchange's call logger (its stand-in), not from a screen.
    Public Sub LogCall(ByVal Extn As String, ByVal Amount As Decimal)
        Assert.Equal(0, EPBXLogger.Program.Main({Harness.Server, Database, Extn, "9876543210", Amount.ToString(Globalization.CultureInfo.InvariantCulture)}))
    End Sub

    ' The first call of "EPBX Calls" put on the room from its voucher.
    Public Sub CallToRoom(ByVal Rno As String)
        Dim Main = DalvaRen.net.My.MyProject.Forms.HMSMain
        Main.EPBXCallDetailsToolStripMenuItem.PerformClick()
        Dim E As Frm_EPBX = Application.OpenForms.OfType(Of Frm_EPBX).Single
        E.DGV1.CurrentCell = E.DGV1.Rows(0).Cells("ctrlno")
        E.BeginInvoke(New MethodInvoker(Sub()
                                            Dim V = DalvaRen.net.My.MyProject.Forms.Frm_EPBXVou
                                            V.CBRoom.SelectedIndex = V.CBRoom.FindStringExact(Rno)
                                            V.ButtonUpdate1.PerformClick()
                                        End Sub))
        E.GetType.GetMethod("DGV1_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(E, {E.DGV1, New DataGridViewCellEventArgs(0, 0)})
        E.Close()
    End Sub
End Module
