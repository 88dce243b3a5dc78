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
