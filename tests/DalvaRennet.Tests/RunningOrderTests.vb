Imports DalvaRen.net
Imports Xunit

' The restaurant's running orders from the restaurant's main window (RMSMain): this computer's outlet
' settings and GST (RMS Configuration), the order (Frm_Kitchen_KOT), its bill (Frm_KOT_Final) and settlement (Frm_KOT_Pymt).
Public Class RunningOrderTests
    Inherits RestaurantTest

    Private Shared ReadOnly Property Main As RMSMain
        Get
            Return DalvaRen.net.My.MyProject.Forms.RMSMain
        End Get
    End Property

    ' RMS Configuration: this computer's settings of outlet 1, with GST and round-off.
    Private Shared Function SaveOutletSettings() As Frm_Settings
        Main.RMSConfigurationToolStripMenuItem.PerformClick()
        Dim S As Frm_Settings = DalvaRen.net.My.MyProject.Forms.Frm_Settings
        Dim R As DataGridViewRow = S.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("outlet").Value) = "RESTAURANT")
        R.Cells("roundoff").Value = 1
        R.Cells("attractservicetax").Value = 1
        S.ButtonUpdate.PerformClick()
        Return S
    End Function

    ' What a new restaurant enters before its first order, each from its own screen: this computer's outlet with GST and
    ' round-off, GST at 5 % in the tax table the outlet takes, a waiter, table 5, a soup at 105.50 and a soda at 60.
    Friend Shared Sub SetUpRestaurant()
        SaveOutletSettings()
        Main.ServiceTaxMasterTableToolStripMenuItem.PerformClick()
        Dim T As Frm_STTableR = DalvaRen.net.My.MyProject.Forms.Frm_STTableR
        Dim GST As DataTable = CType(T.DGV1.DataSource, DataTable)
        Dim R As DataRow = GST.NewRow
        R("company") = 1 : R("sttableno") = 0 : R("taxname") = "GST" : R("rate") = 5 : R("samt") = 0 : R("eamt") = 9999999
        R("sdt") = Now.Date.AddYears(-1) : R("edt") = Now.Date.AddYears(5)
        GST.Rows.Add(R)
        Harness.Answers.Enqueue(DialogResult.Yes)
        T.ButtonUpdate.PerformClick()
        Main.WaiterListToolStripMenuItem.PerformClick()
        Dim W As Frm_Waiter = DalvaRen.net.My.MyProject.Forms.Frm_Waiter
        W.ButtonNew.PerformClick()
        W.TbNumber1.Text = "RAJU"
        W.ButtonSave.PerformClick()
        W.Close()
        Main.TableListToolStripMenuItem.PerformClick()
        Dim Tb As Frm_Tables = DalvaRen.net.My.MyProject.Forms.Frm_Tables
        ' Mono's grid shows a row added to its table once the next one is added.
        CType(Tb.DGV1.DataSource, DataTable).Rows.Add("5")
        CType(Tb.DGV1.DataSource, DataTable).Rows.Add("")
        Tb.ButtonSave.PerformClick()
        Tb.Close()
        Main.CreateEditItemsToolStripMenuItem.PerformClick()
        Dim M As Frm_MenuList = DalvaRen.net.My.MyProject.Forms.Frm_MenuList
        M.TabControl1.SelectedIndex = 2
        M.TBGroup.Text = "SOUPS"
        M.Button1.PerformClick()
        For Each Item In {Tuple.Create("TOMATO SOUP", "105.50"), Tuple.Create("LIME SODA", "60")}
            M.TabControl1.SelectedIndex = 1
            M.TBName2.Text = Item.Item1
            M.ComboBoxGrp2.SelectedIndex = 0
            M.TBNewRate.Text = Item.Item2
            M.TBNewTax.Text = "0"
            M.CheckBoxAddAll.Checked = True
            M.ButtonUpdate3.PerformClick()
        Next
        M.Close()
        ' The outlets billed on this computer.
        Main.ToolStripMenuItem5.PerformClick()
        Dim A As Frm_OutletAllow = DalvaRen.net.My.MyProject.Forms.Frm_OutletAllow
        A.ListView1.Items(0).Checked = True
        A.ButtonSave.PerformClick()
        A.Close()
        ' "3-Running Orders" takes this computer's orders for outlet 1 (its outlets' dialog), then opens again with its items.
        Main.ToolStripMenuItem7.PerformClick()
        Dim K As Frm_Kitchen_KOT = DalvaRen.net.My.MyProject.Forms.Frm_Kitchen_KOT
        K.BeginInvoke(New MethodInvoker(Sub()
                                            Dim D As Frm_SelectMultiOutlet = DalvaRen.net.My.MyProject.Forms.Frm_SelectMultiOutlet
                                            D.ListView1.Items(0).Checked = True
                                            D.ButtonUpdate.PerformClick()
                                            D.Close()
                                        End Sub))
        K.Button1.PerformClick()
        K.Close()
        Harness.Messages.Clear()
    End Sub

    ' An order of the table's items, picked in the item list of the grid's rows, with their quantities typed in.
    Friend Shared Function Order(ByVal Table As String, ByVal Kot As String, ByVal ParamArray Items() As Tuple(Of String, Integer)) As Frm_Kitchen_KOT
        Return Order(0, Table, Kot, Items)
    End Function

    ' As Order, of Service 0 (Table Service) or 2 (Door Delivery: Table is the customer's phone).
    Friend Shared Function Order(ByVal Service As Integer, ByVal Table As String, ByVal Kot As String, ByVal ParamArray Items() As Tuple(Of String, Integer)) As Frm_Kitchen_KOT
        Main.ToolStripMenuItem7.PerformClick()
        Dim K As Frm_Kitchen_KOT = DalvaRen.net.My.MyProject.Forms.Frm_Kitchen_KOT
        K.ComboServiceType.SelectedIndex = Service
        If Service = 2 Then
            K.TXTSelection.Text = Table
        Else
            K.TBTABLENO.txtSelection.Text = Table
        End If
        For I As Integer = 0 To Items.Length - 1
            If I > 0 Then K.Grid1.Rows.Add(1)
            K.Grid1.CurrentCell = K.Grid1(0, I)
            K.PBList1.txtSelection.Text = ""
            K.PBList1.txtSelection.Text = "." & Items(I).Item1
            K.Grid1.CurrentCell = K.Grid1(2, I)
            K.Grid1.EditingControl.Text = Items(I).Item2.ToString
            K.Grid1.EndEdit()
        Next
        K.Button2.PerformClick()
        K.KOTText.Text = Kot
        K.ButtonUpdate.PerformClick()
        Return K
    End Function

    <Fact>
    Public Sub ARunningOrderIsSavedForThePickedTable()
        SetUpRestaurant()
        Order("5", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        Assert.DoesNotContain("Select the Table Service", Harness.Messages)
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from currentkot where pend_type=1 and pend_code='5' and bno=0 and waiter=(select code from waiter where name='RAJU')")))
        Assert.Equal(271D, CDec(Harness.Scalar("select sum(qty*rate) from currentkot")))
    End Sub

    ' "4-Running Order - Billing": the table's bill, for two (Printed: the printer is online when the print asks; GSTIN: the buyer's).
    Friend Shared Function Bill(ByVal Table As String, Optional ByVal Printed As Boolean = False, Optional ByVal GSTIN As String = "") As Frm_KOT_Final
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        Dim F As Frm_KOT_Final = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final
        Dim R As DataGridViewRow = F.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("pend_code").Value).Trim = Table)
        F.Grid1.CurrentCell = R.Cells("pend_code")
        R.Cells("check").Value = True
        F.TBPax.Text = "2"
        F.TBGSTIN.Text = GSTIN
        Harness.Answers.Enqueue(DialogResult.Yes)
        If Printed Then Harness.Answers.Enqueue(DialogResult.OK)
        F.ButtonUpdate.PerformClick()
        Return F
    End Function

    <Fact>
    Public Sub ARunningOrdersBillCarriesItsGSTAndRoundOffAndPrints()
        SetUpRestaurant()
        Dim K = Order("5", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        Bill("5")
        Assert.Empty(Harness.Messages.Where(Function(M) M.StartsWith("Exception") Or M.StartsWith("Conversion")))
        ' The bill is what the order screen showed.
        Assert.Equal({"13.55", "0.45", "285.00"}, {K.Labelst.Text, K.Label25.Text, K.Label20.Text})
        ' 211 + 60 with GST at 5 % (10.55 + 3.00) is 284.55, rounded to 285.00.
        Assert.Equal(13.55D, CDec(Harness.Scalar("select sum(st) from kithist")))
        Assert.Equal(285D, CDec(Harness.Scalar("select finalamt from kithist1")))
        Assert.Equal(0.45D, CDec(Harness.Scalar("select roamt from kithist1")))
    End Sub

    <Fact>
    Public Sub ABilledRunningOrderIsSettledInCashAndInTheDailySales()
        SetUpRestaurant()
        Order("5", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        Bill("5")
        Main.ToolStripMenuItem8.PerformClick()
        Dim P As Frm_KOT_Pymt = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Pymt
        ' The list is filled as the window is activated (no window manager activates it here).
        GetType(Frm_KOT_Pymt).GetMethod("Frm_KOT_Pymt_Activated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(P, {P, EventArgs.Empty})
        Dim R As DataGridViewRow = P.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("pend_code1").Value).Trim = "5")
        Assert.Equal("285.00", CStr(R.Cells("Total Amount").Value).Trim)
        P.Grid1.CurrentCell = R.Cells("pend_code1")
        P.ComboPaymentMode.SelectedIndex = 0
        P.ButtonUpdate.PerformClick()
        Harness.Answers.Enqueue(DialogResult.Yes)
        P.ButtonGenerate.PerformClick()
        Assert.Equal({"Can this Bill be entered"}, Harness.Messages.Skip(2).ToArray)
        Assert.Equal(1, CInt(Harness.Scalar("select pmode from kithist1")))
        Main.DailySalesReportOutletwiseToolStripMenuItem.PerformClick()
        Dim S As Frm_F12Sales = DalvaRen.net.My.MyProject.Forms.Frm_F12Sales
        Assert.Equal(285D, CDec(S.Grid1.Rows(0).Cells("Cash Sales").Value))
    End Sub

    ' '+' on an item of the table's running order (Frm_KOT_Final) raises its quantity and the order is shown again.
    <Fact>
    Public Sub ARunningOrdersQuantityIsRaisedWithPlus()
        SetUpRestaurant()
        Order("5", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        Dim F As Frm_KOT_Final = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final
        F.Grid1.CurrentCell = F.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("pend_code").Value).Trim = "5").Cells("pend_code")
        Dim R As DataGridViewRow = F.Grid2.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Name").Value).Trim = "TOMATO SOUP")
        F.Grid2.CurrentCell = R.Cells("Name")
        GetType(Frm_KOT_Final).GetMethod("Grid2_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.Grid2, New DataGridViewCellEventArgs(7, R.Index)})
        Assert.Empty(Harness.Messages)
        Assert.Equal(3, CInt(Harness.Scalar("select qty from currentkot where code=(select min(code) from kitmast where icode=(select icode from kitprime where name='TOMATO SOUP'))")))
        Assert.Equal("3", CStr(F.Grid2.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Name").Value).Trim = "TOMATO SOUP").Cells("Qty").Value))
    End Sub

    <Fact>
    Public Sub TheSaleTaxReportShowsARunningOrdersBillWithItsGST()
        SetUpRestaurant()
        Order("5", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        Bill("5")
        Main.SaleTaxReportToolStripMenuItem.PerformClick()
        Dim S As Frm_SaleTax = DalvaRen.net.My.MyProject.Forms.Frm_SaleTax
        S.ButtonGenerate.PerformClick()
        Dim Total As DataGridViewRow = S.Grid1.Rows(S.Grid1.Rows.Count - 1)
        Assert.Equal(13.55D, CDec(Total.Cells("Service Tax").Value))
        Assert.Equal(0.45D, CDec(Total.Cells("Round Off").Value))
        Assert.Equal(285D, CDec(Total.Cells("Final Amount").Value))
    End Sub

    <Fact>
    Public Sub RMSConfigurationSavesThisComputersOutletWithItsGST()
        SaveOutletSettings()
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Changes Effected Successfully"))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from outletcomputersetting where code=1 and computer=upper(host_name())")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from outlet where code=1 and servicetax='Y' and roundoff='Y' and sttableno=0")))
    End Sub
    ' "5-Running Order - Settlement": the table's bill, in the mode picked (the list is filled as the window is activated).
    Friend Shared Function Settle(ByVal Table As String, ByVal Mode As Integer) As Frm_KOT_Pymt
        Main.ToolStripMenuItem8.PerformClick()
        Dim P As Frm_KOT_Pymt = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Pymt
        GetType(Frm_KOT_Pymt).GetMethod("Frm_KOT_Pymt_Activated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(P, {P, EventArgs.Empty})
        P.Grid1.CurrentCell = P.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("pend_code1").Value).Trim = Table).Cells("pend_code1")
        P.ComboPaymentMode.SelectedIndex = Mode
        P.ButtonUpdate.PerformClick()
        Harness.Answers.Enqueue(DialogResult.Yes)
        Return P
    End Function

    <Fact>
    Public Sub ARunningOrdersBillIsSettledByCard()
        SetUpRestaurant()
        Order("5", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        Bill("5")
        Dim P = Settle("5", 4)
        P.CrCardNo.Text = "4111222233334444"
        P.CrCardHolder.Text = "ANIL MENON"
        P.CrCardType.Text = "VISA"
        P.ButtonGenerate.PerformClick()
        ' The bill keeps the holder that its print shows, is posted to the card account and leaves the list.
        Assert.Equal("ANIL MENON", CStr(Harness.Scalar("select crname from kithist1 where pmode=5")).Trim)
        Assert.Equal(285D, CDec(Harness.Scalar("select amt from vouchers where actnum=22 and amttyp='D'")))
        Assert.Equal(0, P.Grid1.Rows.Count)
    End Sub

    <Fact>
    Public Sub ARunningOrdersBillIsSettledToACheckedInGuestsRoom()
        GuestAt101()
        Order("5", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        Bill("5")
        Dim P = Settle("5", 1)
        P.RoomCombo.SelectedIndex = P.RoomCombo.FindStringExact("101")
        P.ButtonGenerate.PerformClick()
        Assert.Equal(285D, CDec(Harness.Scalar("select amt from vouchers where actnum=24 and amttyp='D'")))
        Assert.Equal(0, P.Grid1.Rows.Count)
        ' The bill is the guest's: it shows in Guest Dues.
        DalvaRen.net.My.MyProject.Forms.HMSMain.FGuestDuesNewToolStripMenuItem.PerformClick()
        Dim D = Application.OpenForms.OfType(Of Frm_GuestDues2).Single
        Assert.Equal(285D, CDec(D.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Room").Value) = "101").Cells("Bills on Room").Value))
    End Sub

    ' A VAT period of the outlet, from today to a year ahead with VAT on, saved from "VAT Table Setting".
    Private Function SaveVATPeriod() As Frm_VATTABLER
        Main.BVATTableSettingToolStripMenuItem.PerformClick()
        Dim V As Frm_VATTABLER = DalvaRen.net.My.MyProject.Forms.Frm_VATTABLER
        V.ButtonNEW.PerformClick()
        V.DateTimePicker2.Value = Now.Date.AddYears(1)
        V.ComboBoxVAT.SelectedIndex = 1
        V.ButtonSAVE.PerformClick()
        Return V
    End Function

    ' With VAT on for the outlet (its VAT table), a cold coffee at 60 with VAT 12 %, ordered twice and raised to three
    ' with '+', is billed with the VAT of three: 180 + 21.60 + GST 9.00 = 210.60, rounded to 211.
    <Fact>
    Public Sub ARaisedQuantityIsBilledWithItsVAT()
        SetUpRestaurant()
        Dim V As Frm_VATTABLER = SaveVATPeriod()
        V.Close()
        Main.CreateEditItemsToolStripMenuItem.PerformClick()
        Dim M As Frm_MenuList = DalvaRen.net.My.MyProject.Forms.Frm_MenuList
        M.TabControl1.SelectedIndex = 1
        M.TBName2.Text = "COLD COFFEE"
        M.ComboBoxGrp2.SelectedIndex = 0
        M.TBNewRate.Text = "60"
        M.TBNewTax.Text = "12"
        M.CheckBoxAddAll.Checked = True
        M.ButtonUpdate3.PerformClick()
        M.Close()
        Order("5", "1", Tuple.Create("COLD COFFEE", 2))
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        Dim F As Frm_KOT_Final = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final
        F.Grid1.CurrentCell = F.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("pend_code").Value).Trim = "5").Cells("pend_code")
        F.Grid2.CurrentCell = F.Grid2.Rows(0).Cells("Name")
        GetType(Frm_KOT_Final).GetMethod("Grid2_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.Grid2, New DataGridViewCellEventArgs(7, 0)})
        Bill("5")
        Assert.Equal(21.6D, CDec(Harness.Scalar("select tax from kithist where qty=3")))
        Assert.Equal(211D, CDec(Harness.Scalar("select finalamt from kithist1")))
    End Sub

    ' The VAT table's Delete key asks first: answered No the period stays, answered Yes it goes and is logged.
    <Fact>
    Public Sub AVATPeriodIsDeletedOnlyWhenConfirmed()
        Dim V As Frm_VATTABLER = SaveVATPeriod()
        Dim KeyDown = GetType(Frm_VATTABLER).GetMethod("DGV1_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        V.DGV1.CurrentCell = V.DGV1.Rows(0).Cells("sdt")
        Harness.Answers.Enqueue(DialogResult.No)
        KeyDown.Invoke(V, {V.DGV1, New KeyEventArgs(Keys.Delete)})
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from vattabler")))
        Harness.Answers.Enqueue(DialogResult.Yes)
        KeyDown.Invoke(V, {V.DGV1, New KeyEventArgs(Keys.Delete)})
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from vattabler")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from acclog where txntype=302 and narration like '%Deleted%'")))
    End Sub

    ' Table T7 added from "Table List", beside table 5.
    Private Sub AddTableT7()
        Main.TableListToolStripMenuItem.PerformClick()
        Dim Tb As Frm_Tables = DalvaRen.net.My.MyProject.Forms.Frm_Tables
        CType(Tb.DGV1.DataSource, DataTable).Rows.Add("T7")
        CType(Tb.DGV1.DataSource, DataTable).Rows.Add("")
        Tb.ButtonSave.PerformClick()
        Tb.Close()
    End Sub

    ' 4 - Running Order - Billing opened again after it was closed with an order unbilled.
    ' Table T7's order: closed unbilled, the window opens again as a new one.
    <Fact>
    Public Sub TheBillingWindowClosedWithAnOrderUnbilledOpensAgainAndBillsIt()
        SetUpRestaurant()
        AddTableT7()
        Order("T7", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final.Close()
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        Dim F As Frm_KOT_Final = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final
        F.Grid1.CurrentCell = F.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("pend_code").Value).Trim = "T7").Cells("pend_code")
        Assert.Equal({"TOMATO SOUP", "LIME SODA"}, F.Grid2.Rows.Cast(Of DataGridViewRow).Select(Function(X) CStr(X.Cells("Name").Value).Trim).ToArray)
        Bill("T7")
        Settle("T7", 0).ButtonGenerate.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select pmode from kithist1")))
        DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final.Close()
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        Assert.Equal(0, DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final.Grid1.Rows.Count)
        Assert.Empty(Harness.Messages.Where(Function(M) M.StartsWith("Exception")))
    End Sub

    ' Tables 5 and T7 billed; T7's bill picked in the settlement list and settled in cash while the window is activated
    ' again (as it is when its confirmation closes): T7's bill is the one settled.
    <Fact>
    Public Sub TheBillPickedIsSettledWhenTheWindowIsActivatedOnTheConfirmation()
        SetUpRestaurant()
        AddTableT7()
        Order("5", "1", Tuple.Create("TOMATO SOUP", 2))
        Order("T7", "2", Tuple.Create("LIME SODA", 1))
        Bill("5")
        Bill("T7")
        Dim P = Settle("T7", 0)
        P.BeginInvoke(New MethodInvoker(Sub() GetType(Frm_KOT_Pymt).GetMethod("Frm_KOT_Pymt_Activated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(P, {P, EventArgs.Empty})))
        P.ButtonGenerate.PerformClick()
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from currentkot where pend_code='T7'")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from currentkot where pend_code='5'")))
    End Sub

    ' A guest checked in to room 101, and the restaurant set up.
    Friend Shared Sub GuestAt101()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name <> "MessageBoxForm" AndAlso Not TypeOf F Is HMSMain Then F.Close() : F.Dispose()
        Next
        SetUpRestaurant()
    End Sub

    ' A guest checked in to room 101 and the restaurant set up; the guest's soda ordered to the room, unbilled. Returns the
    ' guest's number, the room order's pend_code.
    Private Shared Function RoomOrderAt101() As String
        GuestAt101()
        Main.ToolStripMenuItem7.PerformClick()
        Dim K As Frm_Kitchen_KOT = DalvaRen.net.My.MyProject.Forms.Frm_Kitchen_KOT
        K.ComboServiceType.SelectedIndex = 1
        K.PbList2.txtSelection.Text = "101"
        K.Grid1.CurrentCell = K.Grid1(0, 0)
        K.PBList1.txtSelection.Text = ""
        K.PBList1.txtSelection.Text = ".LIME SODA"
        K.Grid1.CurrentCell = K.Grid1(2, 0)
        K.Grid1.EditingControl.Text = "1"
        K.Grid1.EndEdit()
        K.Button2.PerformClick()
        K.KOTText.Text = "1"
        K.ButtonUpdate.PerformClick()
        K.Close()
        Dim Gno As String = CStr(Harness.Scalar("select gno from room where rno='101'")).Trim
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from currentkot where pend_type=2 and pend_code='" & Gno & "'")))
        Return Gno
    End Function

    ' The table of the room guest's number orders a soup and is billed. Printing the table's bill again from the settlement
    ' list prints the table's bill alone, and deleting it leaves the room's order.
    <Fact>
    Public Sub PrintingAndDeletingATablesBillLeaveTheRoomOrderOfTheSameNumber()
        Dim Gno As String = RoomOrderAt101()
        Main.TableListToolStripMenuItem.PerformClick()
        Dim Tb As Frm_Tables = DalvaRen.net.My.MyProject.Forms.Frm_Tables
        CType(Tb.DGV1.DataSource, DataTable).Rows.Add(Gno)
        CType(Tb.DGV1.DataSource, DataTable).Rows.Add("")
        Tb.ButtonSave.PerformClick()
        Tb.Close()
        Order(Gno, "2", Tuple.Create("TOMATO SOUP", 2))
        Bill(Gno)
        Main.ToolStripMenuItem8.PerformClick()
        Dim P As Frm_KOT_Pymt = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Pymt
        GetType(Frm_KOT_Pymt).GetMethod("Frm_KOT_Pymt_Activated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(P, {P, EventArgs.Empty})
        P.Grid1.CurrentCell = P.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("pend_code1").Value).Trim = Gno).Cells("pend_code1")
        G_KOTBILLPRINTER = IO.Path.GetTempFileName
        Harness.Answers.Enqueue(DialogResult.OK)
        P.ButtonPrint.PerformClick()
        Dim Printed As String = IO.File.ReadAllText(G_KOTBILLPRINTER)
        IO.File.Delete(G_KOTBILLPRINTER)
        Assert.Contains("TOMATO SOUP", Printed)
        Assert.DoesNotContain("LIME SODA", Printed)
        Harness.Answers.Enqueue(DialogResult.Yes)
        P.ButtonDelete.PerformClick()
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from currentkot where pend_type=1")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from currentkot where pend_type=2 and pend_code='" & Gno & "'")))
    End Sub

    ' Transfer Room from room 101 with no room to transfer to picked (Frm_KOT_Final) is refused and leaves the room's order.
    <Fact>
    Public Sub ARoomTransferWithNoRoomToTransferToIsRefused()
        Dim Gno As String = RoomOrderAt101()
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        Dim F As Frm_KOT_Final = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final
        F.CBFromRoom.SelectedIndex = F.CBFromRoom.FindStringExact("101")
        F.CBToROOM.SelectedIndex = -1
        Harness.Answers.Enqueue(DialogResult.Yes)
        GetType(Frm_KOT_Final).GetMethod("ButtonShiftRoom_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.ButtonShiftRoom, EventArgs.Empty})
        Assert.Contains("Select the ROOM to transfer to", Harness.Messages)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from currentkot where pend_type=2 and pend_code='" & Gno & "'")))
    End Sub

    ' Transfer Table from table 5 to table 5 (Frm_KOT_Final) leaves the table's order as it was.
    <Fact>
    Public Sub ATableTransferredToItselfKeepsItsOrder()
        SetUpRestaurant()
        Order("5", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        Dim F As Frm_KOT_Final = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final
        F.CBFromTable.SelectedIndex = F.CBFromTable.FindStringExact("5")
        F.CBToTable.SelectedIndex = F.CBToTable.FindStringExact("5")
        Harness.Answers.Enqueue(DialogResult.Yes)
        GetType(Frm_KOT_Final).GetMethod("Button2_Click_1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.Button2, EventArgs.Empty})
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from currentkot where pend_type=1 and pend_code='5'")))
    End Sub
End Class
