' Maintains channels and outlets: it opens new ones, renames them, edits each outlet's tax and
' service-charge flags, per-outlet bill print settings, and outlet logos. UpdateLists reloads the
' company, channel and outlet tables into DS and rebinds every combo and the settings grid. It
' runs on load, on Reset, on a tab change and after each save except the logo save and a new
' outlet. The outlet and channel-edit combos are bound to copies of their tables, so each keeps
' its own selection. Flags are stored as 1/0 or 'Y'/'N'. Load and save use the same encodings.
Imports System.Data.SqlClient

Partial Public Class Frm_SelectKit

    Private Sub Frm_SelectKit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new DataSet is used each time the form loads.
        DS = New DataSet
        UpdateLists()
    End Sub

    Sub UpdateLists()
        ExecuteSQLDs(DS, "select company,name from company order by company", "co", 10000000, 0, "org")
        With ComboBoxCo
            .DataSource = DS.Tables("co")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        ExecuteSQLDs(DS, "select channel,name,company from restco order by name", "channel", 10000000, 0, "org")
        With ComboBoxChannel
            .DataSource = DS.Tables("channel")
            .DisplayMember = "name"
            .ValueMember = "channel"
        End With
        With ComboBoxChannelEdit
            ' Bound to a copy, because two combos on the same DataTable would share one current
            ' position.
            .DataSource = DS.Tables("channel").Copy
            .DisplayMember = "name"
            .ValueMember = "channel"
        End With
        ' Every column is wrapped in isnull, so the handlers below can trim, compare and format
        ' the values without checking for DBNull.
        ExecuteSQLDs(DS, "select code,name,isnull(coname,0) coname,isnull(chname,0) chname,isnull(olname,0) olname,isnull(infoline,0) infoline,isnull(infolinedetail,'') infolinedetail," & _
            "isnull(greetingline,'') greetingline,isnull(forstamp,0) forstamp,isnull(nokotaddress,0) nokotaddress,isnull(vatname,'') vatname,isnull(billprefix,'') billprefix,isnull(sac,'') sac,isnull(showsc,0) showsc,isnull(fssai,'') fssai," & _
            "isnull(saletaxno,'') saletaxno,isnull(autokot,'') autokot,isnull(stset,0) stset,isnull(scset,0) scset,isnull(lux,'') lux,isnull(scrate,0) scrate,isnull(sc_table,0) sc_table,isnull(sc_room,0) sc_room,isnull(sc_door,0) sc_door," & _
            "isnull((select name from company where company=outlet.company),'') companyname,isnull((select name from restco where channel=outlet.channel),'') channelname from outlet order by name", "outlet", 10000000, 0, "org")
        With ComboBoxOutlet
            .DataSource = DS.Tables("outlet").Copy
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        With ComboBoxOutletLogo
            .DataSource = DS.Tables("outlet").Copy
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        ' Bill print setting: one row an outlet with the heading lines its bill prints.
        If forstamp.Items.Count = 0 Then forstamp.Items.AddRange(0, 1, 2) : SHOWSC.Items.AddRange(0, 1)
        DGV1.Rows.Clear()
        For Each R As DataRow In DS.Tables("outlet").Rows
            ' Values are added by position, in the grid's column order; flags stored as 1 become
            ' True for the checkbox columns, and showsc is made an Integer to match the items 0
            ' and 1.
            DGV1.Rows.Add(R("name"), R("coname") = 1, R("chname") = 1, R("olname") = 1, R("infoline") = 1, R("code"), R("infolinedetail"), R("greetingline"), R("forstamp"), R("nokotaddress") = 1, R("vatname"), R("billprefix"), R("sac"), CInt(R("showsc")))
        Next
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        ' The selection event also fires while the combo is being bound, when there may be no item
        ' yet.
        DRV = ComboBoxOutlet.SelectedItem
        If DRV Is Nothing Then Exit Sub
        TBFSSAI.Text = DRV("fssai")
        TBOutletNewName.Text = Trim(DRV("name"))
        TBSaleTaxNo.Text = Trim(DRV("saletaxno"))
        LabelCompanyName.Text = Trim(DRV("companyname"))
        LabelChannelName.Text = Trim(DRV("channelname"))
        ' autokot and lux are stored as 'Y'/'N', and the other flags as 1/0.
        CheckBoxKOT.Checked = Trim(DRV("autokot")) = "Y"
        CheckBoxST.Checked = DRV("stset") = 1
        CheckBoxSC.Checked = DRV("scset") = 1
        CheckBoxLT_Eligible.Checked = Trim(DRV("lux")) = "Y"
        ' The rate is shown with two decimals; for example, 5 appears as "5.00".
        TBSC.Text = Format(DRV("scrate"), "#0.00")
        CheckBoxTable.Checked = DRV("sc_table") = 1
        CheckBoxRS.Checked = DRV("sc_room") = 1
        CheckBoxDDLY.Checked = DRV("sc_door") = 1
    End Sub

    Private Sub ButtonUpdateOutletEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdateOutletEdit.Click
        If ComboBoxOutlet.SelectedValue Is Nothing Then Exit Sub
        If Trim(TBOutletNewName.Text) = "" Then MsgBox("Enter the New Name") : TBOutletNewName.Focus() : Exit Sub
        ' Val reads only the leading number in the rate box, so text such as "abc" saves 0, and
        ' the checkboxes are written back in the encodings they were read with.
        ExecuteSQLWithParams("update outlet set name=@name,saletaxno=@saletaxno,autokot=@autokot,stset=@stset,scset=@scset,lux=@lux,scrate=@scrate,sc_table=@sc_table,sc_room=@sc_room,sc_door=@sc_door,fssai=@fssai where code=@code", _
            New SqlParameter("@name", Trim(TBOutletNewName.Text)), New SqlParameter("@saletaxno", Trim(TBSaleTaxNo.Text)), New SqlParameter("@autokot", IIf(CheckBoxKOT.Checked, "Y", "N")), _
            New SqlParameter("@stset", IIf(CheckBoxST.Checked, 1, 0)), New SqlParameter("@scset", IIf(CheckBoxSC.Checked, 1, 0)), New SqlParameter("@lux", IIf(CheckBoxLT_Eligible.Checked, "Y", "N")), _
            New SqlParameter("@scrate", CDec(Val(TBSC.Text))), New SqlParameter("@sc_table", IIf(CheckBoxTable.Checked, 1, 0)), New SqlParameter("@sc_room", IIf(CheckBoxRS.Checked, 1, 0)), _
            New SqlParameter("@sc_door", IIf(CheckBoxDDLY.Checked, 1, 0)), New SqlParameter("@fssai", Trim(TBFSSAI.Text)), New SqlParameter("@code", CInt(ComboBoxOutlet.SelectedValue)))
        MsgBox("Outlet Details Updated")
        UpdateLists()
    End Sub

    Private Sub ButtonInfoDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfoDetail.Click
        ' Commits the cell being edited so its text is read below.
        DGV1.EndEdit()
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ExecuteSQLWithParams("update outlet set infolinedetail=@infolinedetail", New SqlParameter("@infolinedetail", Trim(DGV1.CurrentRow.Cells("infolinedetail").Value & "")))
        MsgBox("Bill Print Setting Updated")
        UpdateLists()
    End Sub

    Private Sub ComboBoxOutletLogo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxOutletLogo.SelectedIndexChanged
        DRV = ComboBoxOutletLogo.SelectedItem
        If DRV Is Nothing Then Exit Sub
        LabelCompany.Text = Trim(DRV("companyname"))
        LabelChannel.Text = Trim(DRV("channelname"))
        ' No logo row, or a null logo, clears the picture.
        Dim DR As DataRow = GetDRParams("select logo from outletlogo where outlet=@outlet", New SqlParameter("@outlet", CInt(DRV("code"))))
        If IsNothing(DR) OrElse IsDBNull(DR("logo")) Then
            PictureBox1.Image = Nothing
        Else
            ' The stored bytes are turned back into an image through a memory stream.
            PictureBox1.Image = Image.FromStream(New IO.MemoryStream(CType(DR("logo"), Byte())))
        End If
    End Sub

    Private Sub ButtonLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLogo.Click
        OFD1.Filter = "Picture Files | *.jpg;*.bmp;*.gif;*.png;*.ico"
        OFD1.ShowDialog()
    End Sub

    Private Sub OFD1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OFD1.FileOk
        ' An empty file name cancels the OK, and the dialog stays open.
        If OFD1.FileName = "" Then
            e.Cancel = True
        Else
            Label15.Text = OFD1.FileName
            ' The chosen file is only shown here; Button1 writes it to the database.
            PictureBox1.Image = System.Drawing.Bitmap.FromFile(Label15.Text)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Saving needs both an outlet and a picture.
        If ComboBoxOutletLogo.SelectedValue Is Nothing Or PictureBox1.Image Is Nothing Then Exit Sub
        Image2Byte(PictureBox1.Image, aByte)
        ' The outletlogo row is created if it is missing and then updated, so the same statement
        ' serves a first save and a replacement.
        ExecuteSQLWithParams("if not exists (select * from outletlogo where outlet=@outlet) insert into outletlogo (outlet) values (@outlet) update outletlogo set logo=@pic where outlet=@outlet", _
            New SqlParameter("@outlet", CInt(ComboBoxOutletLogo.SelectedValue)), New SqlParameter("@pic", SqlDbType.Image) With {.Value = aByte})
        MsgBox("Logo Picture Saved to DataBase Successfully")
    End Sub

    Private Sub ButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReset.Click
        UpdateLists()
    End Sub

    Private Sub ButtonUpdateSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdateSetting.Click
        DGV1.EndEdit()
        ' Each grid row is saved with its own update, keyed by the outlet code in its code cell.
        For Each R As DataGridViewRow In DGV1.Rows
            ExecuteSQLWithParams("update outlet set coname=@coname,chname=@chname,olname=@olname,infoline=@infoline,infolinedetail=@infolinedetail,greetingline=@greetingline,forstamp=@forstamp," & _
                "nokotaddress=@nokotaddress,vatname=@vatname,billprefix=@billprefix,sac=@sac,showsc=@showsc where code=@code", _
                New SqlParameter("@coname", IIf(R.Cells("coname").Value, 1, 0)), New SqlParameter("@chname", IIf(R.Cells("chname").Value, 1, 0)), _
                New SqlParameter("@olname", IIf(R.Cells("olname").Value, 1, 0)), New SqlParameter("@infoline", IIf(R.Cells("infoline").Value, 1, 0)), _
                New SqlParameter("@infolinedetail", Trim(R.Cells("infolinedetail").Value & "")), New SqlParameter("@greetingline", Trim(R.Cells("Greetingline").Value & "")), _
                New SqlParameter("@forstamp", CInt(R.Cells("forstamp").Value)), New SqlParameter("@nokotaddress", IIf(R.Cells("nokotaddress").Value, 1, 0)), _
                New SqlParameter("@vatname", Trim(R.Cells("VATName").Value & "")), New SqlParameter("@billprefix", Trim(R.Cells("BillPrefix").Value & "")), _
                New SqlParameter("@sac", Trim(R.Cells("SAC").Value & "")), New SqlParameter("@showsc", CInt(R.Cells("SHOWSC").Value)), New SqlParameter("@code", CInt(R.Cells("code").Value)))
        Next
        MsgBox("Bill Print Setting Updated")
        UpdateLists()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Switching tabs reloads every list, so each tab shows what is in the database.
        UpdateLists()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        If Trim(TBChannelName.Text) = "" Then
            MsgBox("Enter the Channel Name")
            TBChannelName.Focus()
            Exit Sub
        End If
        If ComboBoxCo.SelectedValue Is Nothing Then
            MsgBox("Select the Company")
            ComboBoxCo.Focus()
            Exit Sub
        End If
        ' An existing channel with the same name stops the insert.
        If GetDRParams("select channel from restco where name=@name", New SqlParameter("@name", Trim(TBChannelName.Text))) IsNot Nothing Then
            MsgBox("This Channel already exists")
            TBChannelName.Focus()
            Exit Sub
        End If
        ' The new channel number is one more than the highest; with channels 1 to 4 it is 5, and
        ' with an empty table it is 1.
        ExecuteSQLWithParams("insert into restco (channel,name,shname,company,selfdeal) select isnull(max(channel),0)+1,@name,@shname,@company,'Y' from restco", _
            New SqlParameter("@name", Trim(TBChannelName.Text)), New SqlParameter("@shname", Trim(TBShName.Text)), New SqlParameter("@company", CInt(ComboBoxCo.SelectedValue)))
        MsgBox("New Channel Opened")
        TBChannelName.Text = ""
        TBShName.Text = ""
        UpdateLists()
    End Sub

    Private Sub ButtonAddOutlet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddOutlet.Click
        If Trim(TBOutletName.Text) = "" Then
            MsgBox("Enter the Outlet Name")
            TBOutletName.Focus()
            Exit Sub
        End If
        If ComboBoxChannel.SelectedValue Is Nothing Then
            MsgBox("Open a Channel first")
            Exit Sub
        End If
        If GetDRParams("select code from outlet where name=@name", New SqlParameter("@name", Trim(TBOutletName.Text))) IsNot Nothing Then
            MsgBox("This Outlet already exists")
            TBOutletName.Focus()
            Exit Sub
        End If
        ' The chosen channel's row supplies both the channel and the company of the new outlet.
        DRV = ComboBoxChannel.SelectedItem
        ' The code is worked out first, because the permission copy below needs it again.
        Dim Code As Integer = CInt(GetDR("select isnull(max(code),0)+1 from outlet")(0))
        ' Note that freefoodvouching is inverted: ticking "not vouched" stores 'N'; stset and
        ' scset store 1 when the after-discount option is chosen.
        ExecuteSQLWithParams("insert into outlet (code,name,channel,company,kotdate,autokot,g_staxincl,stset,scset,lux,throco1,scwithhotelbill,freefoodvouching,billprefix,sac) " & _
            "values (@code,@name,@channel,@company,getdate(),'N',@staxincl,@stset,@scset,@lux,@throco1,@scwithhotelbill,@freefoodvouching,@billprefix,@sac)", _
            New SqlParameter("@code", Code), New SqlParameter("@name", Trim(TBOutletName.Text)), New SqlParameter("@channel", CInt(DRV("channel"))), _
            New SqlParameter("@company", CInt(DRV("company"))), New SqlParameter("@staxincl", IIf(CheckBoxPriceInclTax.Checked, "Y", "N")), _
            New SqlParameter("@stset", IIf(RBSTAfterDiscount.Checked, 1, 0)), New SqlParameter("@scset", IIf(RBSCAfterDiscount.Checked, 1, 0)), _
            New SqlParameter("@lux", IIf(CheckBoxLT.Checked, "Y", "N")), New SqlParameter("@throco1", IIf(CheckBoxThroCo1.Checked, "Y", "N")), _
            New SqlParameter("@scwithhotelbill", IIf(CheckBoxSCwithHotelBill.Checked, "Y", "N")), New SqlParameter("@freefoodvouching", IIf(CheckBoxFreeFoodNotVouched.Checked, "N", "Y")), _
            New SqlParameter("@billprefix", Trim(TBBillPrefix.Text)), New SqlParameter("@sac", Trim(TBSACnew.Text)))
        ' The first user gets the new outlet's permissions, as the starting rows give them for outlet 1.
        ExecuteSQLWithParams("insert into servicepermission (userno,serviceno,outlet,outlettype,permission) select userno,serviceno,@code,1,permission from servicepermission where userno=1 and outlet=0 and outlettype=0", New SqlParameter("@code", Code))
        ' The lists are not reloaded here, so the new outlet appears after Reset or a tab change.
        MsgBox("New Outlet Opened")
        TBOutletName.Text = ""
        TBOutletName.Focus()
    End Sub

    Private Sub ButtonUpdateChChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdateChChange.Click
        If ComboBoxChannelEdit.SelectedValue Is Nothing Then Exit Sub
        If Trim(TBChannelNEWName.Text) = "" Then
            MsgBox("Enter the New Name")
            TBChannelNEWName.Focus()
            Exit Sub
        End If
        ' Only the name changes; the channel number, which other rows refer to, stays the same.
        ExecuteSQLWithParams("update restco set name=@name where channel=@channel", New SqlParameter("@name", Trim(TBChannelNEWName.Text)), New SqlParameter("@channel", CInt(ComboBoxChannelEdit.SelectedValue)))
        MsgBox("Channel Name Changed")
        TBChannelNEWName.Text = ""
        UpdateLists()
    End Sub

    ' Enter moves to the next field in tab order.
    Private Sub Field_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBChannelName.KeyDown, TBShName.KeyDown, ComboBoxCo.KeyDown, _
        TBOutletName.KeyDown, ComboBoxChannel.KeyDown, CheckBoxPriceInclTax.KeyDown, CheckBoxLT.KeyDown, CheckBoxThroCo1.KeyDown, CheckBoxSCwithHotelBill.KeyDown, _
        CheckBoxFreeFoodNotVouched.KeyDown, RBSTBeforeDiscount.KeyDown, RBSTAfterDiscount.KeyDown, RBSCBeforeDiscount.KeyDown, RBSCAfterDiscount.KeyDown, _
        TBSC.KeyDown, CheckBoxTable.KeyDown, CheckBoxRS.KeyDown, CheckBoxDDLY.KeyDown
        ' SelectNextControl follows tab order and wraps past the last control.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub Field_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAddOutlet.GotFocus, CheckBoxPriceInclTax.GotFocus, CheckBoxLT.GotFocus, _
        CheckBoxThroCo1.GotFocus, CheckBoxSCwithHotelBill.GotFocus, CheckBoxFreeFoodNotVouched.GotFocus, RBSTBeforeDiscount.GotFocus, RBSTAfterDiscount.GotFocus, _
        RBSCBeforeDiscount.GotFocus, RBSCAfterDiscount.GotFocus, CheckBoxTable.GotFocus, CheckBoxRS.GotFocus, CheckBoxDDLY.GotFocus
        ' The focused control is shown in cyan; BackColor is set through the untyped sender.
        sender.BackColor = Color.Cyan
    End Sub

    Private Sub Field_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAddOutlet.LostFocus, CheckBoxPriceInclTax.LostFocus, CheckBoxLT.LostFocus, _
        CheckBoxThroCo1.LostFocus, CheckBoxSCwithHotelBill.LostFocus, CheckBoxFreeFoodNotVouched.LostFocus, RBSTBeforeDiscount.LostFocus, RBSTAfterDiscount.LostFocus, _
        RBSCBeforeDiscount.LostFocus, RBSCAfterDiscount.LostFocus, CheckBoxTable.LostFocus, CheckBoxRS.LostFocus, CheckBoxDDLY.LostFocus
        ' Restores a transparent back color when the control loses focus.
        sender.BackColor = Color.Transparent
    End Sub
End Class
