Imports System.Data.SqlClient

Partial Public Class Frm_SelectKit

    Private Sub Frm_SelectKit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
            .DataSource = DS.Tables("channel").Copy
            .DisplayMember = "name"
            .ValueMember = "channel"
        End With
        ExecuteSQLDs(DS, "select code,name,isnull(coname,0) coname,isnull(chname,0) chname,isnull(olname,0) olname,isnull(infoline,0) infoline,isnull(infolinedetail,'') infolinedetail," & _
            "isnull(greetingline,'') greetingline,isnull(forstamp,0) forstamp,isnull(nokotaddress,0) nokotaddress,isnull(vatname,'') vatname,isnull(billprefix,'') billprefix,isnull(sac,'') sac,isnull(showsc,0) showsc,isnull(fssai,'') fssai from outlet order by name", "outlet", 10000000, 0, "org")
        With ComboBoxOutlet
            .DataSource = DS.Tables("outlet").Copy
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        ' Bill print setting: one row an outlet with the heading lines its bill prints.
        If forstamp.Items.Count = 0 Then forstamp.Items.AddRange(0, 1, 2) : SHOWSC.Items.AddRange(0, 1)
        DGV1.Rows.Clear()
        For Each R As DataRow In DS.Tables("outlet").Rows
            DGV1.Rows.Add(R("name"), R("coname") = 1, R("chname") = 1, R("olname") = 1, R("infoline") = 1, R("code"), R("infolinedetail"), R("greetingline"), R("forstamp"), R("nokotaddress") = 1, R("vatname"), R("billprefix"), R("sac"), CInt(R("showsc")))
        Next
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        DRV = ComboBoxOutlet.SelectedItem
        If DRV IsNot Nothing Then TBFSSAI.Text = DRV("fssai")
    End Sub

    Private Sub ButtonUpdateOutletEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdateOutletEdit.Click
        If ComboBoxOutlet.SelectedValue Is Nothing Then Exit Sub
        ExecuteSQLWithParams("update outlet set fssai=@fssai where code=@code", New SqlParameter("@fssai", Trim(TBFSSAI.Text)), New SqlParameter("@code", CInt(ComboBoxOutlet.SelectedValue)))
        MsgBox("Outlet Details Updated")
        UpdateLists()
    End Sub

    Private Sub ButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReset.Click
        UpdateLists()
    End Sub

    Private Sub ButtonUpdateSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdateSetting.Click
        DGV1.EndEdit()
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
        If GetDRParams("select channel from restco where name=@name", New SqlParameter("@name", Trim(TBChannelName.Text))) IsNot Nothing Then
            MsgBox("This Channel already exists")
            TBChannelName.Focus()
            Exit Sub
        End If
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
        DRV = ComboBoxChannel.SelectedItem
        Dim Code As Integer = CInt(GetDR("select isnull(max(code),0)+1 from outlet")(0))
        ExecuteSQLWithParams("insert into outlet (code,name,channel,company,kotdate,autokot,g_staxincl,stset,scset,lux,throco1,scwithhotelbill,freefoodvouching,billprefix,sac) " & _
            "values (@code,@name,@channel,@company,getdate(),'N',@staxincl,@stset,@scset,@lux,@throco1,@scwithhotelbill,@freefoodvouching,@billprefix,@sac)", _
            New SqlParameter("@code", Code), New SqlParameter("@name", Trim(TBOutletName.Text)), New SqlParameter("@channel", CInt(DRV("channel"))), _
            New SqlParameter("@company", CInt(DRV("company"))), New SqlParameter("@staxincl", IIf(CheckBoxPriceInclTax.Checked, "Y", "N")), _
            New SqlParameter("@stset", IIf(RBSTAfterDiscount.Checked, 1, 0)), New SqlParameter("@scset", IIf(RBSCAfterDiscount.Checked, 1, 0)), _
            New SqlParameter("@lux", IIf(CheckBoxLT.Checked, "Y", "N")), New SqlParameter("@throco1", IIf(CheckBoxThroCo1.Checked, "Y", "N")), _
            New SqlParameter("@scwithhotelbill", IIf(CheckBoxSCwithHotelBill.Checked, "Y", "N")), New SqlParameter("@freefoodvouching", IIf(CheckBoxFreeFoodNotVouched.Checked, "N", "Y")), _
            New SqlParameter("@billprefix", Trim(TBBillPrefix.Text)), New SqlParameter("@sac", Trim(TBSACnew.Text)))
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
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub Field_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAddOutlet.GotFocus, CheckBoxPriceInclTax.GotFocus, CheckBoxLT.GotFocus, _
        CheckBoxThroCo1.GotFocus, CheckBoxSCwithHotelBill.GotFocus, CheckBoxFreeFoodNotVouched.GotFocus, RBSTBeforeDiscount.GotFocus, RBSTAfterDiscount.GotFocus, _
        RBSCBeforeDiscount.GotFocus, RBSCAfterDiscount.GotFocus, CheckBoxTable.GotFocus, CheckBoxRS.GotFocus, CheckBoxDDLY.GotFocus
        sender.BackColor = Color.Cyan
    End Sub

    Private Sub Field_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAddOutlet.LostFocus, CheckBoxPriceInclTax.LostFocus, CheckBoxLT.LostFocus, _
        CheckBoxThroCo1.LostFocus, CheckBoxSCwithHotelBill.LostFocus, CheckBoxFreeFoodNotVouched.LostFocus, RBSTBeforeDiscount.LostFocus, RBSTAfterDiscount.LostFocus, _
        RBSCBeforeDiscount.LostFocus, RBSCAfterDiscount.LostFocus, CheckBoxTable.LostFocus, CheckBoxRS.LostFocus, CheckBoxDDLY.LostFocus
        sender.BackColor = Color.Transparent
    End Sub
End Class
