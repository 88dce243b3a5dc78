' Drives a touch-screen ordering form. Load binds the channel combo, restores the saved channel
' and its outlet buttons, lays out the list panels and opens the tables view. The three service
' buttons set mPendType (1 tables, 2 rooms, 3 door delivery) and fill the matching list. In the
' room and delivery lists, column 1 is 2 when a billed currentkot line exists and 1 otherwise, and
' that value sets the bill button's caption. The group, class, sub-class and item buttons narrow
' the item list step by step. Picking an item shows the keypad, Enter adds a line to LVKOT, and
' Generate KOT writes all those lines to currentkot in one transaction and prints them. The
' handlers share their choices through form fields such as mPendType, m_Table, m_Outlet and
' mGroup, and through G_TouchTNO.
Imports System.Data.SqlClient

Partial Public Class Frm_TSN_Starter

    Private Sub Frm_TSN_Starter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DS As New DataSet
        ExecuteSQLDs(DS, "select channel,name from restco order by name", "channel", 10000000, 0, "org")
        ComboBox1.DataSource = DS.Tables("channel")
        ComboBox1.DisplayMember = "name"
        ComboBox1.ValueMember = "channel"
        ' Reads the channel back with the same arguments Button3 uses to store it. A result of 0
        ' counts as nothing stored.
        M_Channel = CInt(GetCatelog(Me, 1, 0))
        ' With nothing stored, the channel is taken from the combo's current selection, or 0 if
        ' the combo is empty.
        If M_Channel <> 0 Then ComboBox1.SelectedValue = M_Channel Else M_Channel = CInt(GiveNull(ComboBox1.SelectedValue, 0))
        ' Shows the channel's outlets and selects the first one, which sets m_Outlet before any
        ' item list is built.
        SetOutlets()
        PbList1.CNSTR = CnString
        ' The search list's columns are read back by name (name, add1, area, phone, ctrlno) in the
        ' PbList1 handlers.
        PbList1.SQL = "select name,add1,area,phone,ctrlno from doorcust order by name"
        PbList1.DPMember = "name"
        PbList1.VALMember = "ctrlno"
        ' The lists' panels keep their design-time sizes in the designer: each fills the middle of the screen, its list under its title.
        For Each P As Panel In {PanelTable, PanelRooms, PanelDDLY, PanelGroup, PanelClass, PanelSubClass, PanelItems}
            P.Dock = DockStyle.Fill
        Next
        For Each LV As ListView In {LVTables, LVRooms, LVGroup, LVClass, LVSubClass, LVItems}
            ' Each panel's first control is docked on top as the title. BringToFront puts the
            ' filling list last in the docking order, so it takes only the space left under the
            ' title.
            LV.Parent.Controls(0).Dock = DockStyle.Top
            LV.Dock = DockStyle.Fill
            LV.BringToFront()
        Next
        ' From here on, channel combo changes update M_Channel. Events raised while binding at
        ' Load are ignored.
        Started = True
        ' Starts in the tables view.
        BService1_Click(BService1, e)
    End Sub

    ' Fills a list with the first column of each row as its text and the others as subitems.
    Sub FillLV(ByVal LV As ListView, ByVal SQL As String, ByVal ParamArray P() As Object)
        ' Parameters are named @p0, @p1 and so on, in the order passed. For example, Button6
        ' passes mGroup as @p0 and mClass as @p1, and the SQL must use those names.
        Dim DS As New DataSet
        Using da As New SqlDataAdapter(SQL, CnString)
            For I As Integer = 0 To P.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & I, P(I))
            Next
            da.Fill(DS, "t")
        End Using
        ' The list is cleared even when the query returns no rows, so an empty result shows an
        ' empty list.
        LV.Items.Clear()
        For Each R As DataRow In DS.Tables("t").Rows
            ' Column 0 becomes the item text and the later columns become subitems 1, 2 and
            ' onward. Nulls become "" and every value is trimmed.
            Dim LVI As ListViewItem = LV.Items.Add(GiveNull(R(0), "").ToString.Trim)
            For I As Integer = 1 To R.ItemArray.Length - 1
                LVI.SubItems.Add(GiveNull(R(I), "").ToString.Trim)
            Next
        Next
    End Sub

    ' The first three outlets of the channel go on the outlet buttons.
    Sub SetOutlets()
        Dim DS As New DataSet
        Using da As New SqlDataAdapter("select code,name from outlet where channel=@channel order by code", CnString)
            da.SelectCommand.Parameters.AddWithValue("@channel", M_Channel)
            da.Fill(DS, "o")
        End Using
        Dim Buttons() As Button = {BOutlet0, BOutlet1, Boutlet2}
        ' ReDim without Preserve resets all three slots on each call.
        ReDim Outlet(2)
        For I As Integer = 0 To 2
            ' Only as many buttons as there are outlets show. With two outlets, BOutlet0 and
            ' BOutlet1 show and Boutlet2 is hidden.
            Buttons(I).Visible = I < DS.Tables("o").Rows.Count
            If Buttons(I).Visible Then
                Outlet(I) = DS.Tables("o").Rows(I)("code")
                Buttons(I).Text = DS.Tables("o").Rows(I)("name").ToString.Trim
            End If
        Next
        ' Selects the first outlet. With no outlets no click runs, and m_Outlet keeps its previous
        ' value.
        If BOutlet0.Visible Then BOutlet_Click(BOutlet0, EventArgs.Empty)
    End Sub

    Private Sub BOutlet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BOutlet0.Click, BOutlet1.Click, Boutlet2.Click
        Dim Buttons() As Button = {BOutlet0, BOutlet1, Boutlet2}
        ' The clicked button's position in the array picks the slot in Outlet, and G_TouchOutlet
        ' publishes the outlet to other forms.
        m_outletpos = Array.IndexOf(Buttons, sender)
        m_Outlet = Outlet(m_outletpos)
        G_TouchOutlet = m_Outlet
        For I As Integer = 0 To 2
            Buttons(I).BackColor = IIf(I = m_outletpos, Color.LightGreen, Color.White)
        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Only records the channel. The outlet buttons change when Button3 is pressed.
        If Started Then M_Channel = CInt(GiveNull(ComboBox1.SelectedValue, 0))
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Stores the channel for the next Load, then rebuilds the outlet buttons for it.
        SetCatelog(Me, 1, M_Channel)
        SetOutlets()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cycles through 0, 1 and 2, and the caption shows 1 to 3. Button7 picks rate1 for 1,
        ' rate2 for 2 and rate for 0, and a KOT stores G_RateType + 1.
        G_RateType = (G_RateType + 1) Mod 3
        Button2.Text = "Rate Type " & G_RateType + 1
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        LabelTime.Text = Format(Now, "HH:mm")
    End Sub

    Private Sub BService1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BService1.Click
        mPendType = 1
        LabelPendType.Text = mPendType
        ' Clearing the bill list keeps the previous view's lines from showing under the new
        ' service.
        LVBill.Items.Clear()
        LoadTables()
        ShowPanel(CTables)
    End Sub

    Private Sub BService2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BService2.Click
        mPendType = 2
        LabelPendType.Text = mPendType
        LVBill.Items.Clear()
        ' Only rooms with gno other than 0 are listed. The columns are rnoa, status, rno and gno,
        ' and the room handler reads rno from column 2 and gno from column 3 as G_TouchTNO.
        FillLV(LVRooms, "select rnoa,case when exists(select * from currentkot where pend_type=2 and pend_code=room.gno and bno<>0) then 2 else 1 end,rno,gno from room where gno<>0 order by rno")
        ShowPanel(CRS)
    End Sub

    Private Sub BService3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BService3.Click
        mPendType = 3
        LabelPendType.Text = mPendType
        LVBill.Items.Clear()
        ' Only customers who already have delivery lines in currentkot are listed. A new customer
        ' is added to the list only locally, through the search list's Enter.
        FillLV(LVDDLY, "select name,case when exists(select * from currentkot where pend_type=3 and pend_code=doorcust.ctrlno and bno<>0) then 2 else 1 end,phone,ctrlno from doorcust where ctrlno in (select pend_code from currentkot where pend_type=3) order by name")
        ShowPanel(CDDLY)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Lists only the groups that have items at the current outlet.
        FillLV(LVGroup, "select name,code from kitgroup where code in (select grp from kitprime where icode in (select icode from kitmast where outlet=@p0)) order by name", m_Outlet)
        ShowPanel(CGRP)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Without a selection, the class list uses the previous mGroup and the group label keeps
        ' its text.
        If LVGroup.SelectedItems.Count > 0 Then mGroup = CInt(LVGroup.SelectedItems(0).SubItems(1).Text) : LabelGroup.Text = LVGroup.SelectedItems(0).Text
        FillLV(LVClass, "select name,code from kitclass where code in (select class from kitprime where grp=@p0) order by name", mGroup)
        ShowPanel(CCLASS)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If LVClass.SelectedItems.Count > 0 Then mClass = CInt(LVClass.SelectedItems(0).SubItems(1).Text) : LabelClass.Text = LVClass.SelectedItems(0).Text
        FillLV(LVSubClass, "select name,code from kitclass_2 where code in (select subclass from kitprime where grp=@p0 and class=@p1) order by name", mGroup, mClass)
        ShowPanel(CSUBCLASS)
    End Sub

    ' The outlet's available items within the picked group, class and sub-class, at the chosen rate type.
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Without a selection the previous sub-class is kept.
        If LVSubClass.SelectedItems.Count > 0 Then mSubClass = CInt(LVSubClass.SelectedItems(0).SubItems(1).Text) : LabelSubClass.Text = LVSubClass.SelectedItems(0).Text
        ' A 0 in @p1, @p2 or @p3 drops that filter. For example, with mClass 0 the items of every
        ' class in the group are listed. Only kitmast rows whose status is a single space are
        ' shown.
        FillLV(LVItems, "select kitprime.name,kitmast.code,case @p4 when 1 then kitmast.rate1 when 2 then kitmast.rate2 else kitmast.rate end,kitmast.tax from kitmast join kitprime on kitprime.icode=kitmast.icode " & _
            "where kitmast.outlet=@p0 and kitmast.status=' ' and (@p1=0 or kitprime.grp=@p1) and (@p2=0 or kitprime.class=@p2) and (@p3=0 or kitprime.subclass=@p3) order by kitprime.name", _
            m_Outlet, mGroup, mClass, mSubClass, G_RateType)
        ShowPanel(CITEMS)
    End Sub

    Private Sub LVItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVItems.SelectedIndexChanged
        If LVItems.SelectedItems.Count = 0 Then Exit Sub
        With LVItems.SelectedItems(0)
            Labelitem.Text = .Text
            LabelCode.Text = .SubItems(1).Text
            LabelRate.Text = .SubItems(2).Text
            LabelSTrate.Text = .SubItems(3).Text
        End With
        ' Item code comes from column 1. mItem stays non-zero until Enter adds the line.
        mItem = CInt(LabelCode.Text)
        mItemName = Labelitem.Text
        ' The quantity starts at 1, and the keypad edits TBQty.
        TBQty.Text = "1"
        GroupBox1.Visible = True
        TBQty.Visible = True
        TBQty.Focus()
    End Sub

    ' The key pad shows while an item is picked; its Enter puts the item with the quantity typed into the KOT list.
    Private Sub ButtonEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnter.Click
        ' After a line is added mItem is 0, so a second Enter does nothing until another item is
        ' picked.
        If mItem = 0 Then Exit Sub
        ' Val gives 0 for blank or non-numeric text, so both are rejected here.
        If Val(TBQty.Text) <= 0 Then
            MsgBox("Enter the Quantity")
            Exit Sub
        End If
        ' Line layout: 0 number, 1 name, 2 qty, 3 rate, 4 code, 5 tax rate, 6 amount, 7 tax, 8
        ' "X". Generate KOT reads columns 2, 3, 4 and 5. With qty 2, rate 150 and tax rate 5, the
        ' amount is 300.00 and the tax 15.00.
        Dim LVI As ListViewItem = LVKOT.Items.Add(LVKOT.Items.Count + 1)
        LVI.SubItems.Add(mItemName)
        LVI.SubItems.Add(Val(TBQty.Text))
        LVI.SubItems.Add(LabelRate.Text)
        LVI.SubItems.Add(mItem)
        LVI.SubItems.Add(LabelSTrate.Text)
        LVI.SubItems.Add(Format(Val(TBQty.Text) * Val(LabelRate.Text), "#0.00"))
        LVI.SubItems.Add(Format(Val(TBQty.Text) * Val(LabelRate.Text) * Val(LabelSTrate.Text) / 100, "#0.00"))
        LVI.SubItems.Add("X")
        mItem = 0
        TBQty.Text = ""
        GroupBox1.Visible = False
        TBQty.Visible = False
    End Sub

    Private Sub ButtonBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack.Click
        ' Removes the last typed character, and does nothing on an empty box.
        If TBQty.Text.Length > 0 Then TBQty.Text = TBQty.Text.Substring(0, TBQty.Text.Length - 1)
    End Sub

    Private Sub LVTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVTables.SelectedIndexChanged
        If LVTables.SelectedItems.Count = 0 Then Exit Sub
        ' Tables are identified by the item text, which is kept as m_Table. G_TouchTNO is set to
        ' its numeric value.
        m_Table = LVTables.SelectedItems(0).Text
        LabelTNO.Text = m_Table
        G_TouchTNO = CInt(Val(m_Table))
        ButtonBill.Text = IIf(LVTables.SelectedItems(0).SubItems(1).Text = "2", "Settle Bill", "Generate Bill")
        LoadBill()
    End Sub

    Private Sub LVRooms_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVRooms.SelectedIndexChanged
        If LVRooms.SelectedItems.Count = 0 Then Exit Sub
        ' Rooms use rno from column 2 for m_rno and gno from column 3 for G_TouchTNO.
        m_rno = CInt(Val(LVRooms.SelectedItems(0).SubItems(2).Text))
        LabelTNO.Text = LVRooms.SelectedItems(0).Text
        G_TouchTNO = CInt(LVRooms.SelectedItems(0).SubItems(3).Text)
        ButtonBill.Text = IIf(LVRooms.SelectedItems(0).SubItems(1).Text = "2", "Settle Bill", "Generate Bill")
        LoadBill()
    End Sub

    Private Sub LVDDLY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVDDLY.SelectedIndexChanged
        If LVDDLY.SelectedItems.Count > 0 Then
            m_DDLY = CInt(LVDDLY.SelectedItems(0).SubItems(3).Text)
            G_TouchTNO = m_DDLY
        End If
        ' Runs even when nothing is selected, so the bill caption resets and the bill list
        ' empties.
        LoadBillDDLY()
    End Sub

    ' The door-delivery customer under the search list's cursor is shown; Enter picks him.
    Private Sub PbList1_TextChanged1(ByRef sender As Object, ByRef e As EventArgs) Handles PbList1.TextChanged1
        Dim DRV As DataRowView = PbList1.DRV
        ' Nothing is shown until the search list has a current row.
        If DRV Is Nothing Then Exit Sub
        TextBox1.Text = GiveNull(DRV("name"), "")
        TextBox3.Text = GiveNull(DRV("add1"), "")
        TextBox4.Text = GiveNull(DRV("area"), "")
        TextBox2.Text = GiveNull(DRV("phone"), "")
    End Sub

    Private Sub PbList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbList1.KeyDown1
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim DRV As DataRowView = PbList1.DRV
        If DRV Is Nothing Then Exit Sub
        ' Looks for the customer by ctrlno in column 3, so the same customer is never listed
        ' twice.
        Dim LVI As ListViewItem = LVDDLY.Items.Cast(Of ListViewItem).FirstOrDefault(Function(I) I.SubItems(3).Text = DRV("ctrlno").ToString)
        If LVI Is Nothing Then
            LVI = LVDDLY.Items.Add(DRV("name").ToString.Trim)
            ' A newly added customer has no bill yet, so the status is 1.
            LVI.SubItems.Add("1")
            LVI.SubItems.Add(GiveNull(DRV("phone"), "").ToString)
            LVI.SubItems.Add(DRV("ctrlno").ToString)
        End If
        ' Selecting the row raises SelectedIndexChanged, which sets G_TouchTNO and loads the
        ' customer's bill.
        LVI.Selected = True
    End Sub

    ' The items put in the KOT list go to the kitchen as one KOT of the chosen table, room or delivery customer.
    Private Sub ButtonGenerateKOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerateKOT.Click
        If LVKOT.Items.Count = 0 Then Exit Sub
        ' G_TouchTNO is 0 until a table, room or customer has been chosen.
        If G_TouchTNO = 0 Then MsgBox("Please select a table") : Exit Sub
        ' Tables keep the table text as pend_code. Rooms and deliveries use the number in
        ' G_TouchTNO.
        Dim PendCode As String = IIf(mPendType = 1, Trim("" & m_Table), G_TouchTNO.ToString)
        Dim KOTConst As Integer
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim TR As SqlTransaction = CN.BeginTransaction
            ' One new kotconstant marks every line of this order. PrintKOT later prints the order
            ' by it.
            Dim CMD As New SqlCommand("select isnull(max(kotconstant),0)+1 from currentkot", CN, TR)
            KOTConst = CMD.ExecuteScalar
            ' One order is one KOT: each line takes its outlet's next KOT number as it stood before the order's first line.
            ' The touch screen has no waiter to choose, so the lines take the waiter list's first waiter (the lowest code).
            CMD.CommandText = "select isnull(max(kotctrlno),0) from currentkot"
            ' For example, if the outlet's highest kot before this order is 41, every line of the
            ' order gets kot 42.
            Dim LastLine As Integer = CMD.ExecuteScalar
            ' The tax is rounded to 2 places, and bno 0 marks the line as not billed. A code
            ' missing from kitmast selects no row, so that line inserts nothing.
            CMD.CommandText = "insert into currentkot (outlet,kot,code,qty,rate,strate,tax,pend_type,pend_code,bno,waiter,ratetype,txndt,kotconstant) " & _
                "select outlet,(select isnull(max(kot),0)+1 from currentkot where outlet=kitmast.outlet and kotctrlno<=@lastline),code,@qty,@rate,@strate,round(@qty*@rate*@strate/100,2),@pendtype,@pendcode,0,(select min(code) from waiter),@ratetype,getdate(),@kotconstant from kitmast where code=@code"
            For Each LVI As ListViewItem In LVKOT.Items
                ' The command is reused for every line, so the previous line's parameters are
                ' cleared first.
                CMD.Parameters.Clear()
                CMD.Parameters.AddWithValue("@code", CInt(LVI.SubItems(4).Text))
                CMD.Parameters.AddWithValue("@qty", CDec(Val(LVI.SubItems(2).Text)))
                CMD.Parameters.AddWithValue("@rate", CDec(Val(LVI.SubItems(3).Text)))
                CMD.Parameters.AddWithValue("@strate", CDec(Val(LVI.SubItems(5).Text)))
                CMD.Parameters.AddWithValue("@pendtype", mPendType)
                CMD.Parameters.AddWithValue("@pendcode", PendCode)
                CMD.Parameters.AddWithValue("@ratetype", G_RateType + 1)
                CMD.Parameters.AddWithValue("@kotconstant", KOTConst)
                CMD.Parameters.AddWithValue("@lastline", LastLine)
                CMD.ExecuteNonQuery()
            Next
            ' All the lines are committed together. If an exception occurs before this point,
            ' disposing the connection rolls back the uncommitted transaction.
            TR.Commit()
        End Using
        ' Printing happens only after the commit, and the KOT list is cleared only after printing.
        PrintKOT(KOTConst)
        LVKOT.Items.Clear()
        LoadTables()
        LoadBill()
    End Sub

    ' The bills raised for the chosen table, room or delivery customer are printed again.
    Private Sub ButtonKOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKOT.Click
        Dim DS As New DataSet
        ' Uses the same pend_code rule as Generate KOT. Only billed lines (bno not 0) are found,
        ' and each bill is printed once.
        Using da As New SqlDataAdapter("select distinct bno from currentkot where pend_type=@pendtype and pend_code=@pendcode and bno<>0", CnString)
            da.SelectCommand.Parameters.AddWithValue("@pendtype", mPendType)
            da.SelectCommand.Parameters.AddWithValue("@pendcode", IIf(mPendType = 1, Trim("" & m_Table), G_TouchTNO.ToString))
            da.Fill(DS, "b")
        End Using
        For Each R As DataRow In DS.Tables("b").Rows
            PrintKit(R("bno"), 0, 0, 0, 1)
        Next
    End Sub

    Private Sub LV_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles LVTables.DrawItem, LVRooms.DrawItem, LVDDLY.DrawItem, _
        LVGroup.DrawItem, LVClass.DrawItem, LVSubClass.DrawItem, LVItems.DrawItem
        ' Lets the system draw each item as usual.
        e.DrawDefault = True
    End Sub
End Class
