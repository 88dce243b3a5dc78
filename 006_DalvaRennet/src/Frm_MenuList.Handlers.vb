' Maintains a menu catalogue in SQL Server. Items are defined per channel in kitprime, and each
' outlet holds its own copy with rates, tax and status in kitmast. Picking a channel loads its
' outlets and its items, and picking an item fills the edit fields and the rates grid Grid1. A
' rate is edited by choosing a Grid1 row, which opens the rate boxes until an update or LinkLabel1
' closes them again. Enroll is the common path that places an item in an outlet, and it is shared
' by the single-outlet, all-outlets, new-item, missed-items and populate actions. The shared
' DataSet DS keeps the "outlets", "rates" and "items" tables, which later handlers read back
' instead of querying again.
Imports System.Data.SqlClient

Partial Public Class Frm_MenuList

    Sub UpdateOutlets()
        ' With no channel chosen, the outlet table, the combo boxes and ListView1 keep whatever
        ' they held before.
        If ComboBoxChannel.SelectedValue Is Nothing Then Exit Sub
        Using da As New SqlDataAdapter("select code,name from outlet where channel=@channel order by name", CnString)
            da.SelectCommand.Parameters.AddWithValue("@channel", ComboBoxChannel.SelectedValue)
            ' Fill adds rows to an existing table of the same name, so the table is reset first.
            ' Without that, outlets of the previously chosen channel would stay in the list.
            DSClear(DS, "outlets")
            da.Fill(DS, "outlets")
        End Using
        ' Each box gets its own Copy of the table. Boxes bound to the same DataTable share one
        ' binding position, so picking an outlet in one would move the selection in all the
        ' others.
        Dim Combos() As ComboBox = {ComboBoxOutlet, ComboBoxOutlets1, ComboBoxOutlets2, ComboBoxOutlets3}
        For Each CB As ComboBox In Combos
            CB.DataSource = DS.Tables("outlets").Copy
            CB.DisplayMember = "name"
            CB.ValueMember = "code"
        Next
        ' ListView1 lists the same outlets and keeps each outlet's code in the item's Tag.
        ' ButtonUpdate3_Click reads that Tag to enroll a new item in the checked outlets.
        ListView1.Items.Clear()
        For Each R As DataRow In DS.Tables("outlets").Rows
            ListView1.Items.Add(R("name").ToString).Tag = R("code")
        Next
    End Sub

    Sub UpdateRates()
        ' A single space in kitmast.status shows as Available and any other value shows as Off
        ' Sale; for example, 'N' shows Off Sale. The code column is kitmast's own row key, one per
        ' item and outlet.
        Using da As New SqlDataAdapter("select kitmast.code,outlet.name [Outlet],kitmast.rate [Rate],kitmast.rate1 [Rate 1],kitmast.rate2 [Rate 2],kitmast.tax [Tax],case when kitmast.status=' ' then 'Available' else 'Off Sale' end [Status] from kitmast join outlet on outlet.code=kitmast.outlet where kitmast.icode=@icode order by outlet.name", CnString)
            da.SelectCommand.Parameters.AddWithValue("@icode", GiveNull(ComboBoxItems.SelectedValue, 0))
            DSClear(DS, "rates")
            da.Fill(DS, "rates")
        End Using
        ' The code column stays in the grid, only hidden, because ButtonUpdate1_Click reads
        ' Grid1.CurrentRow.Cells("code") to update that one row.
        Grid1.DataSource = DS.Tables("rates")
        Grid1.Columns("code").Visible = False
    End Sub

    ' Enrolls the item in an outlet at rate 0 unless the outlet has it already.
    Sub Enroll(ByVal ICode As Integer, ByVal Outlet As Integer, ByVal Rate As Decimal, ByVal Tax As Decimal)
        ' The existence check means a second call for the same item and outlet inserts nothing and
        ' leaves the existing rates as they are. The new row copies name, grp, class, subclass and
        ' norate from kitprime, and sets all three rates to @rate with a blank status, which shows
        ' as Available. Its code is one above the largest kitmast code (for example 57 gives 58),
        ' or 1 on an empty table. If kitprime has no row for ICode, the select returns nothing and
        ' no row is added.
        ExecuteSQLWithParams("if not exists(select * from kitmast where icode=@icode and outlet=@outlet) " & _
            "insert into kitmast (code,icode,outlet,name,grp,class,subclass,norate,rate,rate1,rate2,tax,status) " & _
            "select isnull((select max(code) from kitmast),0)+1,icode,@outlet,name,grp,class,subclass,norate,@rate,@rate,@rate,@tax,' ' from kitprime where icode=@icode", _
            New SqlParameter("@icode", ICode), New SqlParameter("@outlet", Outlet), New SqlParameter("@rate", Rate), New SqlParameter("@tax", Tax))
    End Sub

    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        TabHeader(sender, e, TabControl1)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Group, class and sub-class lists are reloaded on every tab switch, so names added or
        ' renamed on another tab show up. On the first tab the current item is also read again, so
        ' its fields and rates are current.
        UpdateGroups()
        If TabControl1.SelectedIndex = 0 Then ComboBoxItems_SelectedIndexChanged(ComboBoxItems, e)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ComboBoxChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxChannel.SelectedIndexChanged
        ' Selection changes that fire while the form is still being set up are ignored until
        ' Started is true.
        If Started = False Then Exit Sub
        SetCatelog(Me, 1, ComboBoxChannel.SelectedIndex)
        ' Outlets and items both depend on the channel. Rebinding ComboBoxItems in UpdateItems can
        ' itself raise ComboBoxItems_SelectedIndexChanged, which reloads the item fields.
        UpdateOutlets()
        UpdateItems()
    End Sub

    Private Sub ComboBoxChannel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxChannel.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxItems.Focus()
    End Sub

    Private Sub ComboBoxItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxItems.SelectedIndexChanged
        ' While a DataSource is being bound, SelectedValue can briefly be the DataRowView itself,
        ' before ValueMember takes effect. Calls made in that state are skipped.
        If ComboBoxItems.SelectedValue Is Nothing OrElse TypeOf ComboBoxItems.SelectedValue Is DataRowView Then Exit Sub
        Dim DR As DataRow = GetDRParams("select * from kitprime where icode=@icode", New SqlParameter("@icode", ComboBoxItems.SelectedValue))
        If DR Is Nothing Then Exit Sub
        TBName.Text = GiveNull(DR("name"), "").ToString.Trim
        ComboBoxGrp.SelectedValue = GiveNull(DR("grp"), 0).ToString
        ' Val reads the leading number of the stored value, so a blank or non-numeric class
        ' becomes 0; for example, "12x" becomes 12.
        ComboBoxClass.SelectedValue = CInt(Val(GiveNull(DR("class"), 0)))
        ComboBoxsubClass.SelectedValue = CInt(Val(GiveNull(DR("subclass"), 0)))
        ' Flexi-rate is ticked only when norate is exactly "Y"; any other value leaves it
        ' unticked.
        CheckBoxFlexiRate.Checked = (GiveNull(DR("norate"), "").ToString = "Y")
        ' Rates load last, so Grid1 lists every outlet that holds the item now shown.
        UpdateRates()
    End Sub

    Private Sub ComboBoxItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxItems.KeyDown
        If e.KeyCode = Keys.Enter Then TBName.Focus()
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxGrp.Focus()
    End Sub

    Private Sub ComboBoxGrp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGrp.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxClass.Focus()
    End Sub

    Private Sub ComboBoxClass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxClass.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxsubClass.Focus()
    End Sub

    Private Sub ComboBoxsubClass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxsubClass.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBoxFlexiRate.Focus()
    End Sub

    Private Sub CheckBoxFlexiRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxFlexiRate.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate2.Focus()
    End Sub

    Private Sub CheckBoxFlexiRate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxFlexiRate.GotFocus
        CheckBoxFlexiRate.BackColor = Color.Cyan
    End Sub

    Private Sub CheckBoxFlexiRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxFlexiRate.LostFocus
        CheckBoxFlexiRate.BackColor = Color.Transparent
    End Sub

    Private Sub ButtonUpdate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate2.Click
        If ComboBoxItems.SelectedValue Is Nothing Then Exit Sub
        If Trim(TBName.Text) = "" Then
            MsgBox("Enter the Item Name")
            TBName.Focus()
            Exit Sub
        End If
        ' The selected code is kept because UpdateItems rebinds ComboBoxItems and loses the
        ' selection. It is restored afterwards, so the same item stays selected even when its new
        ' name moves it in the name-sorted list.
        Dim ICode As Integer = ComboBoxItems.SelectedValue
        ' One batch updates the master row and every outlet copy of the item, so all outlets show
        ' the same name and classification. Rates, tax and status are not touched.
        ExecuteSQLWithParams("update kitprime set name=@name,grp=@grp,class=@class,subclass=@subclass,norate=@norate where icode=@icode " & _
            "update kitmast set name=@name,grp=@grp,class=@class,subclass=@subclass,norate=@norate where icode=@icode", _
            New SqlParameter("@name", Trim(TBName.Text)), New SqlParameter("@grp", CInt(Val(GiveNull(ComboBoxGrp.SelectedValue, 0)))), _
            New SqlParameter("@class", GiveNull(ComboBoxClass.SelectedValue, 0).ToString), New SqlParameter("@subclass", GiveNull(ComboBoxsubClass.SelectedValue, 0).ToString), _
            New SqlParameter("@norate", IIf(CheckBoxFlexiRate.Checked, "Y", "N")), New SqlParameter("@icode", ICode))
        UpdateItems()
        ComboBoxItems.SelectedValue = ICode
        MsgBox("Item Updated")
    End Sub

    Private Sub Grid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DoubleClick, Grid1.CellDoubleClick
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        ' "#0.00" always gives two decimals: 45 becomes "45.00" and 0.5 becomes "0.50".
        TBRate.Text = Format(Grid1.CurrentRow.Cells("Rate").Value, "#0.00")
        TBRate1.Text = Format(Grid1.CurrentRow.Cells("Rate 1").Value, "#0.00")
        TBRate2.Text = Format(Grid1.CurrentRow.Cells("Rate 2").Value, "#0.00")
        TBtax.Text = Format(Grid1.CurrentRow.Cells("Tax").Value, "#0.00")
        EditRates(True)
        TBRate.Focus()
    End Sub

    ' The rate boxes are open only while a row picked from Grid1 is being edited.
    Sub EditRates(ByVal Enable As Boolean)
        TBRate.Enabled = Enable
        TBRate1.Enabled = Enable
        TBRate2.Enabled = Enable
        TBtax.Enabled = Enable
        ButtonUpdate1.Enabled = Enable
        LinkLabel1.Enabled = Enable
    End Sub

    Private Sub Grid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid's own Enter handling, which would move to the
            ' next row. That way the row loaded into the boxes is the one the user was on.
            e.Handled = True
            ' The KeyEventArgs is passed on as plain EventArgs; Grid1_DoubleClick never reads it.
            Grid1_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub TBRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRate.KeyDown
        If e.KeyCode = Keys.Enter Then TBRate1.Focus()
    End Sub

    Private Sub TBRate1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRate1.KeyDown
        If e.KeyCode = Keys.Enter Then TBRate2.Focus()
    End Sub

    Private Sub TBRate2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRate2.KeyDown
        If e.KeyCode = Keys.Enter Then TBtax.Focus()
    End Sub

    Private Sub TBtax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBtax.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate1.Focus()
    End Sub

    Private Sub ButtonUpdate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate1.Click
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        ' With CheckBoxUpdateAll ticked, the filter is icode, so the same rates and tax go to this
        ' item in every outlet. Otherwise only the kitmast row in the hidden code column changes.
        ' Both parameters are always supplied, and the statement uses only the one it names.
        SQL = "update kitmast set rate=@rate,rate1=@rate1,rate2=@rate2,tax=@tax where " & IIf(CheckBoxUpdateAll.Checked, "icode=@icode", "code=@code")
        ' Val takes the leading number of each box, so blank or text input saves 0; for example,
        ' "12.5abc" saves 12.5.
        ExecuteSQLWithParams(SQL, New SqlParameter("@rate", CDec(Val(TBRate.Text))), New SqlParameter("@rate1", CDec(Val(TBRate1.Text))), _
            New SqlParameter("@rate2", CDec(Val(TBRate2.Text))), New SqlParameter("@tax", CDec(Val(TBtax.Text))), _
            New SqlParameter("@icode", CInt(ComboBoxItems.SelectedValue)), New SqlParameter("@code", CInt(Grid1.CurrentRow.Cells("code").Value)))
        UpdateRates()
        ' The link handler is reused to clear the boxes, lock them and return focus to Grid1. It
        ' is passed Nothing because it does not read its event args.
        LinkLabel1_LinkClicked(LinkLabel1, Nothing)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        TBRate.Text = ""
        TBRate1.Text = ""
        TBRate2.Text = ""
        TBtax.Text = ""
        EditRates(False)
        Grid1.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ComboBoxItems.SelectedValue Is Nothing Or ComboBoxOutlet.SelectedValue Is Nothing Then Exit Sub
        ' The item enters the outlet at rate and tax 0, to be priced afterwards from Grid1.
        Enroll(ComboBoxItems.SelectedValue, ComboBoxOutlet.SelectedValue, 0, 0)
        UpdateRates()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ComboBoxItems.SelectedValue Is Nothing Then Exit Sub
        ' This loops over the outlets of the current channel as held in DS. Outlets that already
        ' carry the item are skipped by Enroll and keep their rates.
        For Each R As DataRow In DS.Tables("outlets").Rows
            Enroll(ComboBoxItems.SelectedValue, R("code"), 0, 0)
        Next
        UpdateRates()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ComboBoxItems.SelectedValue Is Nothing Or ComboBoxOutlet.SelectedValue Is Nothing Then Exit Sub
        ' A row is deleted only after the user answers Yes; any other answer leaves kitmast
        ' unchanged.
        If MsgBox("Delete " & ComboBoxItems.Text & " from " & ComboBoxOutlet.Text & " ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQLWithParams("delete from kitmast where icode=@icode and outlet=@outlet", New SqlParameter("@icode", CInt(ComboBoxItems.SelectedValue)), New SqlParameter("@outlet", CInt(ComboBoxOutlet.SelectedValue)))
        UpdateRates()
    End Sub

    Private Sub TBName2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName2.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxGrp2.Focus()
    End Sub

    Private Sub ComboBoxGrp2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGrp2.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxClass2.Focus()
    End Sub

    Private Sub ComboBoxClass2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxClass2.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxSubClass2.Focus()
    End Sub

    Private Sub ComboBoxSubClass2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxSubClass2.KeyDown
        If e.KeyCode = Keys.Enter Then TBNewRate.Focus()
    End Sub

    Private Sub TBNewRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBNewRate.KeyDown
        If e.KeyCode = Keys.Enter Then TBNewTax.Focus()
    End Sub

    Private Sub TBNewTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBNewTax.KeyDown
        If e.KeyCode = Keys.Enter Then TBCode.Focus()
    End Sub

    Private Sub TBCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBCode.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate3.Focus()
    End Sub

    Private Sub CheckBoxAddAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAddAll.CheckedChanged
        ' When every outlet is to be used, the checklist is hidden because its checks no longer
        ' matter.
        ListView1.Visible = Not CheckBoxAddAll.Checked
        LabelSelectOutlet.Visible = Not CheckBoxAddAll.Checked
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        If Trim(TBPreference.Text) = "" Then Exit Sub
        RGrid1.Rows.Add(Trim(TBPreference.Text))
        TBPreference.Text = ""
        TBPreference.Focus()
    End Sub

    Private Sub DeleteThisRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisRowToolStripMenuItem.Click
        If RGrid1.CurrentRow IsNot Nothing Then RGrid1.Rows.Remove(RGrid1.CurrentRow)
    End Sub

    Private Sub ButtonUpdate3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate3.Click
        If Trim(TBName2.Text) = "" Then
            MsgBox("Enter the Item Name")
            TBName2.Focus()
            Exit Sub
        End If
        If ComboBoxGrp2.SelectedValue Is Nothing Then
            MsgBox("Select the Group")
            ComboBoxGrp2.Focus()
            Exit Sub
        End If
        ' Item names must be unique within a channel, and kitprime.rcode holds that channel.
        If GetDRParams("select icode from kitprime where rcode=@channel and name=@name", New SqlParameter("@channel", CInt(ComboBoxChannel.SelectedValue)), New SqlParameter("@name", Trim(TBName2.Text))) IsNot Nothing Then
            MsgBox("This Item Name already exists in this Channel")
            TBName2.Focus()
            Exit Sub
        End If
        ' The user code is checked only when one is entered, so several items can have a blank
        ' code.
        If Trim(TBCode.Text) <> "" AndAlso GetDRParams("select icode from kitprime where rcode=@channel and shcodeud=@code", New SqlParameter("@channel", CInt(ComboBoxChannel.SelectedValue)), New SqlParameter("@code", Trim(TBCode.Text))) IsNot Nothing Then
            MsgBox("This Code already exists in this Channel")
            TBCode.Focus()
            Exit Sub
        End If
        ' Preferences are joined in grid order with "***" between them; for example, "Less spicy"
        ' and "No onion" give "Less spicy***No onion". An empty grid gives an empty string.
        Dim Pref As String = String.Join("***", RGrid1.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells(0).Value)))
        ' The new icode is one above the largest in kitprime, or 1 when the table is empty.
        Dim ICode As Integer = CInt(GetDR("select isnull(max(icode),0)+1 from kitprime")(0))
        ExecuteSQLWithParams("insert into kitprime (icode,name,grp,class,subclass,rcode,norate,taxorgst,hsn,preference,shcodeud) values (@icode,@name,@grp,@class,@subclass,@channel,@norate,@taxorgst,@hsn,@preference,@shcodeud)", _
            New SqlParameter("@icode", ICode), New SqlParameter("@name", Trim(TBName2.Text)), New SqlParameter("@grp", CInt(Val(ComboBoxGrp2.SelectedValue))), _
            New SqlParameter("@class", GiveNull(ComboBoxClass2.SelectedValue, 0).ToString), New SqlParameter("@subclass", GiveNull(ComboBoxSubClass2.SelectedValue, 0).ToString), _
            New SqlParameter("@channel", CInt(ComboBoxChannel.SelectedValue)), New SqlParameter("@norate", IIf(CheckBoxNewFlexiRate.Checked, "Y", "N")), _
            New SqlParameter("@taxorgst", IIf(CheckBoxTaxORGST.Checked, 1, 0)), New SqlParameter("@hsn", Trim(TBHSN.Text)), New SqlParameter("@preference", Pref), New SqlParameter("@shcodeud", Trim(TBCode.Text)))
        ' The item is enrolled in the checked outlets, or in all of them when CheckBoxAddAll is
        ' ticked. Its three rates all take TBNewRate's value, and the tax comes from TBNewTax. If
        ' no outlet applies, the item exists only in kitprime.
        For Each LI As ListViewItem In ListView1.Items
            If CheckBoxAddAll.Checked Or LI.Checked Then Enroll(ICode, LI.Tag, CDec(Val(TBNewRate.Text)), CDec(Val(TBNewTax.Text)))
        Next
        UpdateItems()
        MsgBox("New Item Added")
        ' Name, code, HSN and preferences are cleared for the next entry, while group, class,
        ' rate, tax and the check boxes keep their values.
        TBName2.Text = ""
        TBCode.Text = ""
        TBHSN.Text = ""
        RGrid1.Rows.Clear()
        TBName2.Focus()
    End Sub

    Private Sub DGVGroup_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGroup.CellContentClick
        ' A click on the header row gives RowIndex -1, which has no row to copy.
        If e.RowIndex < 0 Then Exit Sub
        ' The box is filled with the clicked name and opened. Pressing Enter in it then calls
        ' Rename for the row that is current in this grid.
        TbnUmber1.Text = DGVGroup.Rows(e.RowIndex).Cells("name").Value.ToString.Trim
        TbnUmber1.Enabled = True
        TbnUmber1.Focus()
    End Sub

    Private Sub DGVClass_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVClass.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        TbnUmber2.Text = DGVClass.Rows(e.RowIndex).Cells("name").Value.ToString.Trim
        TbnUmber2.Enabled = True
        TbnUmber2.Focus()
    End Sub

    Private Sub DGVClass2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVClass2.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        TbnUmber3.Text = DGVClass2.Rows(e.RowIndex).Cells("name").Value.ToString.Trim
        TbnUmber3.Enabled = True
        TbnUmber3.Focus()
    End Sub

    ' Enter in the box under a list renames the row picked in that list.
    Sub Rename(ByVal DGV As DataGridView, ByVal Table As String, ByVal NewName As String)
        ' Nothing changes when no row is current or the new name is blank.
        If DGV.CurrentRow Is Nothing Or Trim(NewName) = "" Then Exit Sub
        ' The table name is written into the statement text because SQL parameters can only carry
        ' values. Every caller passes one of three fixed names.
        ExecuteSQLWithParams("update " & Table & " set name=@name where code=@code", New SqlParameter("@name", Trim(NewName)), New SqlParameter("@code", DGV.CurrentRow.Cells("code").Value))
        ' Reloading pushes the new name into all six combo boxes and the three grids.
        UpdateGroups()
    End Sub

    Private Sub TbnUmber1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbnUmber1.KeyDown
        If e.KeyCode = Keys.Enter Then Rename(DGVGroup, "kitgroup", TbnUmber1.Text)
    End Sub

    Private Sub TbnUmber2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbnUmber2.KeyDown
        If e.KeyCode = Keys.Enter Then Rename(DGVClass, "kitclass", TbnUmber2.Text)
    End Sub

    Private Sub TbnUmber3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbnUmber3.KeyDown
        If e.KeyCode = Keys.Enter Then Rename(DGVClass2, "kitclass_2", TbnUmber3.Text)
    End Sub

    ' Button1, Button2 and Button3 add the name in TBGroup as a group, class or sub-class.
    Sub AddGroup(ByVal Table As String)
        If Trim(TBGroup.Text) = "" Then
            MsgBox("Enter the Name")
            TBGroup.Focus()
            Exit Sub
        End If
        ' A name already in the chosen table is refused, so each list keeps one entry per name.
        If GetDRParams("select code from " & Table & " where name=@name", New SqlParameter("@name", Trim(TBGroup.Text))) IsNot Nothing Then
            MsgBox("This Name already exists")
            TBGroup.Focus()
            Exit Sub
        End If
        ' Codes are compared as integers, so codes "1", "2" and "10" give a next code of 11.
        ' Compared as text, "2" would be the largest and the next code would be 3.
        ExecuteSQLWithParams("insert into " & Table & " (code,name) select isnull(max(cast(code as int)),0)+1,@name from " & Table, New SqlParameter("@name", Trim(TBGroup.Text)))
        TBGroup.Text = ""
        UpdateGroups()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        AddGroup("kitgroup")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        AddGroup("kitclass")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        AddGroup("kitclass_2")
    End Sub

    ' Missed items: the channel's items not yet in the outlet, at rate 0.
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If ComboBoxOutlets1.SelectedValue Is Nothing Then Exit Sub
        ' DS "items" holds every item of the current channel, as loaded by UpdateItems. Items the
        ' outlet already has are skipped by Enroll and keep their rates.
        For Each R As DataRow In DS.Tables("items").Rows
            Enroll(R("icode"), ComboBoxOutlets1.SelectedValue, 0, 0)
        Next
        MsgBox("Missed Items Updated")
    End Sub

    ' Rate and status of the items of ComboBoxOutlets2 from the same items in ComboBoxOutlets3.
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ComboBoxOutlets2.SelectedValue Is Nothing Or ComboBoxOutlets3.SelectedValue Is Nothing Then Exit Sub
        ' Copying an outlet onto itself is refused.
        If CInt(ComboBoxOutlets2.SelectedValue) = CInt(ComboBoxOutlets3.SelectedValue) Then
            MsgBox("Select two different Outlets")
            Exit Sub
        End If
        ' RB1 copies the source status, RB2 sets 'N', which shows as Off Sale, and otherwise a
        ' blank status makes the items Available.
        Dim Status As String = IIf(RB1.Checked, "s.status", IIf(RB2.Checked, "'N'", "' '"))
        ' Only target rows whose item also exists in the source outlet change. Target items
        ' missing from the source keep their values, and source items missing from the target are
        ' not added.
        ExecuteSQLWithParams("update kitmast set rate=(select s.rate from kitmast s where s.icode=kitmast.icode and s.outlet=@source)," & _
            "rate1=(select s.rate1 from kitmast s where s.icode=kitmast.icode and s.outlet=@source)," & _
            "rate2=(select s.rate2 from kitmast s where s.icode=kitmast.icode and s.outlet=@source)," & _
            "tax=(select s.tax from kitmast s where s.icode=kitmast.icode and s.outlet=@source)," & _
            "status=(select " & Status & " from kitmast s where s.icode=kitmast.icode and s.outlet=@source) " & _
            "where outlet=@target and icode in (select icode from kitmast where outlet=@source)", _
            New SqlParameter("@source", CInt(ComboBoxOutlets3.SelectedValue)), New SqlParameter("@target", CInt(ComboBoxOutlets2.SelectedValue)))
        MsgBox("Rates Updated")
    End Sub

    Private Sub CBSourceChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBSourceChannel.SelectedIndexChanged
        ' Source-channel outlets go into a separate "sourceoutlets" table, so the main "outlets"
        ' table and its combo boxes are left alone.
        If Started = False Or CBSourceChannel.SelectedValue Is Nothing Then Exit Sub
        Using da As New SqlDataAdapter("select code,name from outlet where channel=@channel order by name", CnString)
            da.SelectCommand.Parameters.AddWithValue("@channel", CBSourceChannel.SelectedValue)
            DSClear(DS, "sourceoutlets")
            da.Fill(DS, "sourceoutlets")
        End Using
        CBSourceOutlet.DataSource = DS.Tables("sourceoutlets")
        CBSourceOutlet.DisplayMember = "name"
        CBSourceOutlet.ValueMember = "code"
    End Sub

    ' Each item of the source outlet gets an item of the same name in the target channel, enrolled in
    ' every outlet of that channel at the source outlet's rates.
    Private Sub ButtonPopulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPopulate.Click
        If CBSourceOutlet.SelectedValue Is Nothing Or CBTargetChannel.SelectedValue Is Nothing Then Exit Sub
        ' Populating a channel from itself is refused.
        If CInt(CBSourceChannel.SelectedValue) = CInt(CBTargetChannel.SelectedValue) Then
            MsgBox("Select two different Channels")
            Exit Sub
        End If
        Dim Src As New DataSet
        ' Table "i" holds each item of the source outlet, with that outlet's rate and tax as mrate
        ' and mtax.
        Using da As New SqlDataAdapter("select kitprime.*,kitmast.rate mrate,kitmast.tax mtax from kitmast join kitprime on kitprime.icode=kitmast.icode where kitmast.outlet=@outlet", CnString)
            da.SelectCommand.Parameters.AddWithValue("@outlet", CBSourceOutlet.SelectedValue)
            da.Fill(Src, "i")
        End Using
        ' Table "o" holds every outlet of the target channel, and each one receives every source
        ' item.
        Using da As New SqlDataAdapter("select code from outlet where channel=@channel", CnString)
            da.SelectCommand.Parameters.AddWithValue("@channel", CBTargetChannel.SelectedValue)
            da.Fill(Src, "o")
        End Using
        For Each R As DataRow In Src.Tables("i").Rows
            ' Items are matched by name within the target channel, so running this twice reuses
            ' the items it created before instead of duplicating them.
            Dim DR As DataRow = GetDRParams("select icode from kitprime where rcode=@channel and name=@name", New SqlParameter("@channel", CInt(CBTargetChannel.SelectedValue)), New SqlParameter("@name", R("name")))
            Dim ICode As Integer
            If DR Is Nothing Then
                ICode = CInt(GetDR("select isnull(max(icode),0)+1 from kitprime")(0))
                ' The new kitprime row copies the source item's fields under the new icode and the
                ' target channel.
                ExecuteSQLWithParams("insert into kitprime (icode,name,grp,class,subclass,rcode,norate,taxorgst,hsn,preference,shcodeud) select @newicode,name,grp,class,subclass,@channel,norate,taxorgst,hsn,preference,shcodeud from kitprime where icode=@icode", _
                    New SqlParameter("@newicode", ICode), New SqlParameter("@channel", CInt(CBTargetChannel.SelectedValue)), New SqlParameter("@icode", R("icode")))
            Else
                ICode = DR("icode")
            End If
            For Each O As DataRow In Src.Tables("o").Rows
                ' Each target outlet gets the item with all three rates set to the source rate.
                ' Outlets that already have the item keep their own rates.
                Enroll(ICode, O("code"), R("mrate"), R("mtax"))
            Next
        Next
        ' UpdateItems reloads the items of ComboBoxChannel, which is not necessarily the target
        ' channel.
        UpdateItems()
        MsgBox("Target Channel Populated")
    End Sub
End Class
