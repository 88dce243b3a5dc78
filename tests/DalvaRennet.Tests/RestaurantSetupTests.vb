' Drives restaurant setup screens through their controls, then checks the texts collected in
' Harness.Messages and the rows left in the database. The constructor seeds data that several
' tests depend on, such as outlet BAR as the outlet ticked for LIME SODA and MAIN as a channel
' name already taken. Each form is taken as its My.Forms default instance and passed to LoadForm
' before use. Dispose closes any of the six form types still open.
Imports DalvaRen.net
Imports Xunit

' Menu list (Frm_MenuList), waiters (Frm_Waiter), channels and outlets (Frm_SelectKit), the travel desk's taxi
' chalan (Frm_Chalan1), the configuration window (Frm_Settings) and the touch-screen start (Frm_TSN_Starter).
Public Class RestaurantSetupTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
        ' Renames channel 1 to MAIN, which is the name later refused as a duplicate channel. Adds
        ' outlet BAR with code 2 in channel 1, beside the existing outlet. Also adds groups '1'
        ' SOUPS and '2' DRINKS, plus class and subclass 1.
        Harness.Scalar("update restco set name='MAIN' where channel=1 " &
            "insert into outlet (code,name,company,channel) values (2,'BAR',1,1) " &
            "insert into kitgroup (code,name) values ('1','SOUPS') insert into kitgroup (code,name) values ('2','DRINKS') " &
            "insert into kitclass (code,name) values (1,'VEG') insert into kitclass_2 (code,name) values (1,'HOT')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied with ToList first, because closing a form removes it from that
        ' collection while the loop walks it. Closing these forms makes the next test get a new
        ' default instance rather than one an earlier test filled.
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf F Is Frm_MenuList Or TypeOf F Is Frm_Waiter Or TypeOf F Is Frm_SelectKit Or TypeOf F Is Frm_Chalan1 Or TypeOf F Is Frm_Settings Or TypeOf F Is Frm_TSN_Starter Then F.Close()
        Next
    End Sub

    Private Function OpenMenuList() As Frm_MenuList
        Dim F As Frm_MenuList = DalvaRen.net.My.MyProject.Forms.Frm_MenuList
        LoadForm(F)
        Return F
    End Function

    ''' <summary>
    ''' Fills the New Item tab (index 1) and presses its update button, with tax always 5. With
    ''' AllOutlets False, the item goes only to the outlets ticked in ListView1, as the LIME SODA
    ''' case shows.
    ''' </summary>
    Private Sub AddItem(ByVal F As Frm_MenuList, ByVal Name As String, ByVal Group As String, ByVal Rate As String, ByVal AllOutlets As Boolean)
        F.TabControl1.SelectedIndex = 1
        F.TBName2.Text = Name
        F.ComboBoxGrp2.SelectedValue = Group
        F.TBNewRate.Text = Rate
        F.TBNewTax.Text = "5"
        F.CheckBoxAddAll.Checked = AllOutlets
        F.ButtonUpdate3.PerformClick()
    End Sub

    <Fact>
    Public Sub NewMenuItemsAreSavedWithTheirRatesInTheirOutlets()
        Dim F = OpenMenuList()
        AddItem(F, "TOMATO SOUP", "1", "120", True)
        ' Ticking BAR before the second item, which is added without all outlets, is what sends
        ' LIME SODA to BAR alone.
        F.ListView1.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "BAR").Checked = True
        AddItem(F, "LIME SODA", "2", "40", False)
        Assert.Equal(2, Harness.Messages.Where(Function(M) M = "New Item Added").Count)
        ' Two kitmast rows for TOMATO SOUP, one per outlet (the existing one and BAR), since it
        ' was added to all outlets.
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from kitmast join kitprime on kitprime.icode=kitmast.icode where kitprime.name='TOMATO SOUP' and kitmast.rate=120 and kitmast.status=' '")))
        Assert.Equal("BAR", CStr(Harness.Scalar("select outlet.name from kitmast join outlet on outlet.code=kitmast.outlet where icode=(select icode from kitprime where name='LIME SODA')")))
        ' Group '2' picked in the combo is stored as grp 2 under channel rcode 1.
        Assert.Equal(2, CInt(Harness.Scalar("select grp from kitprime where name='LIME SODA' and rcode=1")))
        ' The item combo offers both new items without the form being reopened.
        Assert.Equal(2, F.ComboBoxItems.Items.Count)
    End Sub

    ' A double click on an outlet's row opens its rates for editing.
    Private Sub PickRate(ByVal F As Frm_MenuList, ByVal Row As Integer)
        F.Grid1.CurrentCell = F.Grid1.Rows(Row).Cells("Rate")
        ' Grid1_DoubleClick is non-public and a grid has no PerformClick, so the handler is found
        ' by reflection and invoked with Grid1 as sender. The current cell set just before picks
        ' the outlet row whose rate is loaded.
        GetType(Frm_MenuList).GetMethod("Grid1_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.Grid1, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub AnItemsRateIsChangedInOneOutletOrInAll()
        Dim F = OpenMenuList()
        AddItem(F, "TOMATO SOUP", "1", "120", True)
        ' On tab 0, picking an item fills TBName and lists one Grid1 row per outlet that carries
        ' it, two here.
        F.TabControl1.SelectedIndex = 0
        F.ComboBoxItems.SelectedIndex = 0
        Assert.Equal("TOMATO SOUP", F.TBName.Text)
        Assert.Equal(2, F.Grid1.Rows.Count)
        PickRate(F, 0)
        F.TBRate.Text = "150"
        F.ButtonUpdate1.PerformClick()
        ' Only the first outlet changed: 150 + 120 = 270.
        Assert.Equal(270D, CDec(Harness.Scalar("select sum(rate) from kitmast")))
        PickRate(F, 1)
        ' The second outlet's row still reads the old 120, shown with two decimals.
        Assert.Equal("120.00", F.TBRate.Text)
        F.TBRate.Text = "160"
        F.CheckBoxUpdateAll.Checked = True
        F.ButtonUpdate1.PerformClick()
        ' With CheckBoxUpdateAll ticked, 160 goes to both outlets: 160 + 160 = 320.
        Assert.Equal(320D, CDec(Harness.Scalar("select sum(rate) from kitmast")))
    End Sub

    <Fact>
    Public Sub AnItemWithoutANameOrWithATakenNameIsRefused()
        Dim F = OpenMenuList()
        AddItem(F, "", "1", "120", True)
        Assert.Contains("Enter the Item Name", Harness.Messages)
        AddItem(F, "TOMATO SOUP", "1", "120", True)
        AddItem(F, "TOMATO SOUP", "1", "90", True)
        Assert.Contains("This Item Name already exists in this Channel", Harness.Messages)
        ' One kitprime row, since neither the nameless item nor the second TOMATO SOUP at 90 was
        ' stored.
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from kitprime")))
    End Sub

    <Fact>
    Public Sub ANewGroupIsAddedOnceAndOffered()
        Dim F = OpenMenuList()
        F.TabControl1.SelectedIndex = 2
        F.TBGroup.Text = "DESSERTS"
        F.Button1.PerformClick()
        F.TBGroup.Text = "DESSERTS"
        F.Button1.PerformClick()
        Assert.Contains("This Name already exists", Harness.Messages)
        ' Codes '1' and '2' were seeded, so DESSERTS gets '3'. The stored code is trimmed before
        ' comparing.
        Assert.Equal("3", CStr(Harness.Scalar("select code from kitgroup where name='DESSERTS'")).Trim)
        ' The group combo on the New Item tab offers the new group at once.
        Assert.Contains("DESSERTS", F.ComboBoxGrp2.Items.Cast(Of DataRowView).Select(Function(R) CStr(R("name"))))
    End Sub

    Private Function OpenSelectKit() As Frm_SelectKit
        Dim F As Frm_SelectKit = DalvaRen.net.My.MyProject.Forms.Frm_SelectKit
        LoadForm(F)
        Return F
    End Function

    ' RAJU opened for editing, then JOSE's row picked before Update: RAJU is the one renamed.
    <Fact>
    Public Sub TheWaiterOpenedForEditingIsRenamedThoughAnotherRowIsPicked()
        Dim W As Frm_Waiter = DalvaRen.net.My.MyProject.Forms.Frm_Waiter
        LoadForm(W)
        For Each Name In {"JOSE", "RAJU"}
            W.ButtonNew.PerformClick()
            W.TbNumber1.Text = Name
            W.ButtonSave.PerformClick()
        Next
        W.ButtonCancel.PerformClick()
        ' Finds a name cell by its trimmed value, so the lookup holds whatever padding the stored
        ' names carry.
        Dim Row = Function(Name As String) W.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells("name").Value).Trim = Name).Cells("name")
        W.DGV1.CurrentCell = Row("RAJU")
        W.ButtonEdit.PerformClick()
        ' Moving to JOSE after Edit must not change which waiter Update writes to.
        W.DGV1.CurrentCell = Row("JOSE")
        W.TbNumber1.Text = "RAJAN"
        W.ButtonUpdate.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from waiter where name='JOSE'")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from waiter where name='RAJAN'")))
    End Sub

    <Fact>
    Public Sub NewChannelAndItsOutletsAreSaved()
        Dim F = OpenSelectKit()
        F.TBChannelName.Text = "HOTEL RESTAURANTS"
        F.TBShName.Text = "HOTREST"
        F.ComboBoxCo.SelectedValue = 1
        F.ButtonUpdate.PerformClick()
        ' The new channel's number is read back rather than assumed, and the outlets below are put
        ' under it.
        Dim Channel As Integer = CInt(Harness.Scalar("select channel from restco where name='HOTEL RESTAURANTS'"))
        F.TabControl1.SelectedIndex = 1
        F.TBOutletName.Text = "COFFEE SHOP"
        F.ComboBoxChannel.SelectedValue = Channel
        F.CheckBoxPriceInclTax.Checked = True
        ' Service tax after discount is stored as stset=1 and scset=0, and the inclusive-price box
        ' as g_staxincl Y or N.
        F.RBSTAfterDiscount.Checked = True
        F.ButtonAddOutlet.PerformClick()
        ' The second outlet reuses the channel and tax-basis choices left on the form; only the
        ' name and the inclusive-tax box change.
        F.TBOutletName.Text = "POOL BAR"
        F.CheckBoxPriceInclTax.Checked = False
        F.ButtonAddOutlet.PerformClick()
        Assert.Equal({"New Channel Opened", "New Outlet Opened", "New Outlet Opened"}, Harness.Messages.ToArray)
        Assert.Equal("Y", CStr(Harness.Scalar("select g_staxincl from outlet where name='COFFEE SHOP' and channel=" & Channel & " and stset=1 and scset=0")))
        Assert.Equal("N", CStr(Harness.Scalar("select g_staxincl from outlet where name='POOL BAR' and channel=" & Channel)))
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from co_rest_ol where rcode=" & Channel & " and cocode=1")))
    End Sub

    <Fact>
    Public Sub AnOutletWithoutANameOrAChannelTwiceIsRefused()
        Dim F = OpenSelectKit()
        F.TabControl1.SelectedIndex = 1
        ' Pressed with an empty name, so it is refused before anything is written.
        F.ButtonAddOutlet.PerformClick()
        F.TabControl1.SelectedIndex = 0
        F.TBChannelName.Text = "MAIN"
        F.ButtonUpdate.PerformClick()
        Assert.Equal({"Enter the Outlet Name", "This Channel already exists"}, Harness.Messages.ToArray)
        ' Still only the two seeded outlets and the one channel.
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from outlet")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from restco")))
    End Sub

    <Fact>
    Public Sub AChannelIsRenamed()
        Dim F = OpenSelectKit()
        F.TabControl1.SelectedIndex = 2
        F.ComboBoxChannelEdit.SelectedValue = 1
        F.TBChannelNEWName.Text = "MAIN HALL"
        F.ButtonUpdateChChange.PerformClick()
        Assert.Equal("MAIN HALL", CStr(Harness.Scalar("select name from restco where channel=1")))
    End Sub

    <Fact>
    Public Sub AnOutletsBillHeadingAndFSSAIAreSaved()
        Dim F = OpenSelectKit()
        F.TabControl1.SelectedTab = F.TBBillTitle
        Dim R As DataGridViewRow = F.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Outlet").Value) = "BAR")
        R.Cells("olname").Value = True
        R.Cells("infoline").Value = True
        R.Cells("infolinedetail").Value = "OPEN TILL MIDNIGHT"
        F.ButtonUpdateSetting.PerformClick()
        F.TabControl1.SelectedTab = F.TBOutletEdit
        ' Outlet 2 is BAR, so both saves land on the same row, which the combined query below
        ' checks.
        F.ComboBoxOutlet.SelectedValue = 2
        F.TBFSSAI.Text = "11223344556677"
        F.ButtonUpdateOutletEdit.PerformClick()
        Assert.Equal({"Bill Print Setting Updated", "Outlet Details Updated"}, Harness.Messages.ToArray)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from outlet where name='BAR' and olname=1 and infoline=1 and coname=0 and infolinedetail='OPEN TILL MIDNIGHT' and fssai='11223344556677'")))
        ' Outlet 1 keeps olname 0, because only the row edited in the grid changed.
        Assert.Equal(0, CInt(Harness.Scalar("select olname from outlet where code=1")))
    End Sub

    Private Function OpenChalan() As Frm_Chalan1
        ' Travel agent 4 is inserted before the form loads, so ComboBoxCustomTA can offer it
        ' later.
        Harness.Scalar("insert into travelagent (code,name,outlet) values (4,'ABC TOURS',1)")
        Dim F As Frm_Chalan1 = DalvaRen.net.My.MyProject.Forms.Frm_Chalan1
        LoadForm(F)
        F.TabControl1.SelectedIndex = 2
        F.TabControl2.SelectedIndex = 0
        Return F
    End Function

    <Fact>
    Public Sub ChalansAreSavedWithTheirFixedAndTimedRates()
        Dim F = OpenChalan()
        F.Tb2Name.Text = "JOHN MATHEW"
        F.Tb2City.Text = "KOCHI"
        ' The first tab of TabControl3 is stored as tttype 1 and the second as tttype 2.
        F.TabControl3.SelectedIndex = 0
        F.TBFixed1GuestRate.Text = "1500"
        F.CBVehicleType.Text = "Car"
        F.TBVehicleNumber.Text = "KL 07 1234"
        F.ButtonUpdate.PerformClick()
        F.Tb2Name.Text = "ANIL KUMAR"
        ' With CB1NT unchecked and agent 4 chosen, the row stores travelagent=4 and
        ' notravelagent=1, against 0 for the first chalan.
        F.CB1NT.Checked = False
        F.ComboBoxCustomTA.SelectedValue = 4
        F.TabControl3.SelectedIndex = 1
        ' Timed rates are typed twice, for the guest and for the agent. The agent's amount of 1700
        ' and per-km rate of 10 are what basicamt_t and perkm_t hold.
        F.TBTimed1MaxKMGuest.Text = "80" : F.TBTimed1MaxHrsGuest.Text = "8" : F.TBTimed1AmountGuest.Text = "2000" : F.TBtimed1RateperKMGuest.Text = "12"
        F.TBTimed1MaxKMTA.Text = "80" : F.TBTimed1MaxHrsTA.Text = "8" : F.TBTimed1AmountTA.Text = "1700" : F.TBTimed1RateperKMTA.Text = "10"
        F.ButtonUpdate.PerformClick()
        ' Chalan numbers run 1 then 2, in the order saved.
        Assert.Equal({"Chalan No. 1 updated succesfully", "Chalan No. 2 updated succesfully"}, Harness.Messages.ToArray)
        Assert.Equal(1500D, CDec(Harness.Scalar("select basicamt from chalan where chlno=1 and tttype=1 and notravelagent=0 and name='JOHN MATHEW' and outlet=1")))
        Assert.Equal("KL 07 1234", CStr(Harness.Scalar("select vehicleno from chalan where chlno=1")))
        Assert.Equal(1700D, CDec(Harness.Scalar("select basicamt_t from chalan where chlno=2 and tttype=2 and travelagent=4 and notravelagent=1 and maxkm=80 and perkm_t=10")))
        Assert.Equal(TT_ChalanNo, CInt(Harness.Scalar("select chctrlno from chalan where chlno=2")))
    End Sub

    <Fact>
    Public Sub AChalanWithoutACustomerOrItsTourLimitsIsRefused()
        Dim F = OpenChalan()
        F.TBFixed1GuestRate.Text = "1500"
        F.ButtonUpdate.PerformClick()
        F.Tb2Name.Text = "JOHN MATHEW"
        F.TabControl3.SelectedIndex = 1
        ' Only the amount is typed, so with no maximum km or hours the save is refused. Neither
        ' attempt writes a chalan row.
        F.TBTimed1AmountGuest.Text = "2000"
        F.ButtonUpdate.PerformClick()
        Assert.Equal({"Enter the Customer Name", "Min.Kms or Min Time limit not specified"}, Harness.Messages.ToArray)
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from chalan")))
    End Sub

    Private Function OpenSettings() As Frm_Settings
        Dim F As Frm_Settings = DalvaRen.net.My.MyProject.Forms.Frm_Settings
        LoadForm(F)
        Return F
    End Function

    <Fact>
    Public Sub AKitchenPrinterIsSavedAndReadBack()
        Dim F = OpenSettings()
        F.TBUsers.SelectedTab = F.TabPagePrinter
        ' Row 1 of the printer grid is the SOUPS group, as the kitgroup check below shows. Button7
        ' puts the text of TBPrinter on that row and ButtonUpdate saves it.
        F.DGV1Printers.CurrentCell = F.DGV1Printers.Rows(1).Cells("name")
        F.TBPrinter.Text = "KITCHEN PRINTER"
        F.Button7.PerformClick()
        F.ButtonUpdate.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Changes Effected Successfully"))
        Assert.Equal("KITCHEN PRINTER", CStr(Harness.Scalar("select prnname from kitgroup where name='SOUPS'")))
        ' Closing and reopening gives a new form instance, so the grid value must come back from
        ' the database.
        F.Close()
        F = OpenSettings()
        Assert.Equal("KITCHEN PRINTER", CStr(F.DGV1Printers.Rows(1).Cells("prnname").Value))
    End Sub

    <Fact>
    Public Sub OnlyOneOfVATOnTCSAndTCSOnVATIsChecked()
        Dim F = OpenSettings()
        ' The two boxes exclude each other in both directions, so checking either one clears the
        ' other.
        F.CB_TCS_ON_VAT.Checked = True
        F.CB_VAT_ON_TCS.Checked = True
        Assert.False(F.CB_TCS_ON_VAT.Checked)
        F.CB_TCS_ON_VAT.Checked = True
        Assert.False(F.CB_VAT_ON_TCS.Checked)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedWithAStoreAndNeitherTCSOptionChecked()
        ' A store row exists before the form loads and neither TCS box is touched, so the save
        ' goes through.
        Harness.Scalar("insert into store (storeno,storename,company) values (1,'MAIN STORE',1)")
        Dim F = OpenSettings()
        F.ButtonUpdate.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Changes Effected Successfully"))
    End Sub

    <Fact>
    Public Sub ATestMailNeedsAnAddress()
        Dim F = OpenSettings()
        F.TBUsers.SelectedTab = F.TabPageMisc
        F.TBTestEmail.Text = ""
        F.Button9.PerformClick()
        Assert.Equal({"Enter the E-Mail Address"}, Harness.Messages.ToArray)
    End Sub

    Private Function OpenTouchStart() As Frm_TSN_Starter
        ' Seeds two tables and two items with three rates each (120/130/140 and 40/45/50). It also
        ' seeds a pending order of 2 TOMATO SOUP held under pend_code '2'.
        Harness.Scalar("insert into kottable (tno) values ('1') insert into kottable (tno) values ('2') " &
            "insert into kitprime (icode,name,grp,class,subclass,rcode) values (1,'TOMATO SOUP',1,'1','1',1) insert into kitprime (icode,name,grp,class,subclass,rcode) values (2,'LIME SODA',2,'1','1',1) " &
            "insert into kitmast (code,icode,outlet,rate,rate1,rate2,tax,status) values (1,1,1,120,130,140,5,' ') insert into kitmast (code,icode,outlet,rate,rate1,rate2,tax,status) values (2,2,1,40,45,50,5,' ') " &
            "insert into currentkot (outlet,kot,code,qty,rate,pend_type,pend_code,bno) values (1,1,1,2,120,1,'2',0)")
        Dim F As Frm_TSN_Starter = DalvaRen.net.My.MyProject.Forms.Frm_TSN_Starter
        LoadForm(F)
        Return F
    End Function

    <Fact>
    Public Sub TouchStartShowsATablesOrderAndTakesItemsAtTheChosenRate()
        Dim F = OpenTouchStart()
        ' Only the BOutlet0 button, labelled RESTAURANT, is expected; Boutlet2 stays hidden.
        Assert.True(F.BOutlet0.Visible)
        Assert.Equal("RESTAURANT", F.BOutlet0.Text)
        Assert.False(F.Boutlet2.Visible)
        Assert.Equal(2, F.LVTables.Items.Count)
        ' Picking the second table, tno '2', shows its pending order in LVBill.
        F.LVTables.Items(1).Selected = True
        Assert.Equal("TOMATO SOUP", F.LVBill.Items(0).SubItems(1).Text)
        Assert.Equal("2", F.LVBill.Items(0).SubItems(2).Text)
        ' Rate type 2 prices from rate1, so TOMATO SOUP is 130 and LIME SODA is 45.
        F.Button2.PerformClick()
        Assert.Equal("Rate Type 2", F.Button2.Text)
        F.Button7.PerformClick()
        Assert.Equal({"LIME SODA", "TOMATO SOUP"}, F.LVItems.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).ToArray)
        F.LVItems.Items(1).Selected = True
        F.TBQty.Text = "3"
        F.ButtonEnter.PerformClick()
        F.LVItems.Items(0).Selected = True
        F.ButtonEnter.PerformClick()
        Assert.Equal(2, F.LVKOT.Items.Count)
        ' 3 × 130 = 390.00 for TOMATO SOUP, which was entered first. LIME SODA's 45.00 is one unit
        ' at 45, so the quantity 3 did not carry over to the second entry.
        Assert.Equal("390.00", F.LVKOT.Items(0).SubItems(6).Text)
        Assert.Equal("45.00", F.LVKOT.Items(1).SubItems(6).Text)
    End Sub

    <Fact>
    Public Sub AnItemWithoutAQuantityIsNotTaken()
        Dim F = OpenTouchStart()
        F.Button7.PerformClick()
        F.LVItems.Items(0).Selected = True
        F.TBQty.Text = ""
        F.ButtonEnter.PerformClick()
        ' A blank quantity is refused and no KOT line is added.
        Assert.Equal({"Enter the Quantity"}, Harness.Messages.ToArray)
        Assert.Equal(0, F.LVKOT.Items.Count)
    End Sub
End Class
