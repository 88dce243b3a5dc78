' Event handlers of the guest browse form. Filter controls rerun the guest query in
' ButtonRetrieve_Click, and a context menu on DataGrid1 acts on the selected guest. Most menu
' actions first call SelectGuest, which copies the row's gno into the shared G_CO_GNo, and then
' open another form or run a query keyed by that gno or by the row's brno. DefaultChanging holds
' back the cascade of change events while ButtonDefault_Click resets every filter, after which one
' retrieve runs. Guest pictures are read and written in gimages and gimageref over the separate
' CnStringImages connection. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Frm_Browse

    Private Sub Filter_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_All.CheckedChanged, RB_Cash.CheckedChanged, RB_CrCard.CheckedChanged, RB_DDCh.CheckedChanged, RB_GL.CheckedChanged, RB_Room.CheckedChanged, RB_CheckIn.CheckedChanged, RB_Chkout.CheckedChanged, RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, DateTimePicker1.ValueChanged, DateTimePicker2.ValueChanged, DateTimePicker3.ValueChanged, Check6.CheckedChanged, Check7.CheckedChanged, ComboBox1.SelectedIndexChanged, CBMktMgr.SelectedIndexChanged
        ' During a reset each control assignment raises its own change event, and DefaultChanging
        ' stops each from querying. Not Visible stops queries raised while the form is being set
        ' up or is hidden.
        If DefaultChanging Or Not Me.Visible Then Exit Sub
        ' Switching radio buttons raises CheckedChanged on both the unchecked and the checked one.
        ' Only the checked one passes, so one switch gives one query.
        If TypeOf sender Is RadioButton AndAlso Not CType(sender, RadioButton).Checked Then Exit Sub
        ButtonRetrieve_Click(sender, e)
    End Sub

    Private Sub ButtonDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDefault.Click
        DefaultChanging = True
        DS1 = New DataSet
        ' The row company=0 "All Companies" heads the list, and ButtonRetrieve_Click adds no
        ' company condition when the selected value is 0.
        ExecuteSQLDs(DS1, "select company=0,name='All Companies' union all select company,name from company", "co")
        ComboBox1.DataSource = DS1.Tables("co")
        ComboBox1.DisplayMember = "name"
        ComboBox1.ValueMember = "company"
        ' Defaults: every payment mode, check-out dates, a single day (today), no split-bill,
        ' zero-rent or manager filter, and the first tab.
        RB_All.Checked = True
        RB_Chkout.Checked = True
        RadioButton3.Checked = True
        DateTimePicker1.Value = Today
        DateTimePicker2.Value = Today
        DateTimePicker3.Value = Today
        Check6.Checked = False
        Check7.Checked = False
        CheckBox1.Checked = False
        TabControl1.SelectedIndex = 0
        ' Cleared before the explicit retrieve below, so that retrieve runs once with all defaults
        ' in place.
        DefaultChanging = False
        ButtonRetrieve_Click(sender, e)
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The manager list is loaded only the first time the box is ticked and is kept afterwards.
        If CheckBox1.Checked And IsNothing(CBMktMgr.DataSource) Then
            Dim DSM As New DataSet
            ExecuteSQLDs(DSM, "select ctrlno,name from mktmgr order by name", "mgr")
            CBMktMgr.DataSource = DSM.Tables("mgr")
            CBMktMgr.DisplayMember = "name"
            CBMktMgr.ValueMember = "ctrlno"
        End If
        CBMktMgr.Enabled = CheckBox1.Checked
        ' Goes through Filter_Changed rather than straight to the retrieve, so the DefaultChanging
        ' and visibility guards still apply when ButtonDefault_Click unticks the box.
        Filter_Changed(sender, e)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Changing the value raises DateTimePicker3.ValueChanged, so the single-day view requeries
        ' through Filter_Changed.
        DateTimePicker3.Value = DateTimePicker3.Value.AddDays(-1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DateTimePicker3.Value = DateTimePicker3.Value.AddDays(1)
    End Sub

    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        ' A blank string would become the pattern %%, which matches every guest.
        If TextBox1.Text.Trim = "" Then MsgBox("Enter the string to search") : Exit Sub
        ButtonRetrieve_Click(sender, e)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' ChrW(13) is the Enter key.
        If e.KeyChar = ChrW(13) Then ButtonSearch.PerformClick()
    End Sub

    Private Sub ButtonSearch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch1.Click
        ' Val gives 0 for empty or non-numeric text. The query itself is given the trimmed text,
        ' not this number.
        If Val(TextBox2.Text) = 0 Then MsgBox("Enter the Bill Number") : Exit Sub
        ButtonRetrieve_Click(sender, e)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Tab 1 is the text search and tab 2 the bill-number search, matching the tab checks in
        ' ButtonRetrieve_Click.
        If TabControl1.SelectedIndex = 1 Then TextBox1.Focus()
        If TabControl1.SelectedIndex = 2 Then TextBox2.Focus()
    End Sub

    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        TabHeader(sender, e, Me.TabControl1)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' There is nothing to print until a retrieve has built the "browse" table.
        If IsNothing(DS) OrElse Not DS.Tables.Contains("browse") Then Exit Sub
        PrintTable(DS.Tables("browse"), "Guest Register")
    End Sub

    Sub PrintTable(ByVal DT As DataTable, ByVal Title As String)
        ' The report number, the table and the title go to the viewer through the shared G_Cry
        ' fields, so they are set before ShowDialog.
        G_Cry.CryNo = 164
        G_Cry.CryPara1 = DT
        G_Cry.CryTitle = Title
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonBills2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBills2.Click
        LoadForm(Frm_Bills2)
    End Sub

    Private Sub ButtonCRCardList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCRCardList.Click
        LoadForm(Frm_CrCardHoldList)
    End Sub

    Private Sub ButtonCompanyWise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCompanyWise.Click
        LoadForm(Frm_CompBus)
    End Sub

    Private Sub ButtonFoodPlanReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFoodPlanReport.Click
        LoadForm(Frm_OccupancyFoodPlan)
    End Sub

    Private Sub ButtonRevenue3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRevenue3.Click
        LoadForm(Frm_Revenue3)
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' The menu opens only when a row is current, and SelectGuest stores that row's gno for
        ' whichever item is picked.
        e.Cancel = Not SelectGuest()
    End Sub

    Private Sub DataGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        ' Double-click and Enter both open the bill display for the current row.
        DisplayBillToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub DataGrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGrid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marks the key as handled so the grid does not also act on Enter.
            e.Handled = True
            DisplayBillToolStripMenuItem_Click(sender, e)
        End If
    End Sub

    Private Sub DataGrid1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.RowEnter
        ' Uses e.RowIndex because CurrentRow may still be the previous row while RowEnter runs.
        If CBDisplayImage.Checked Then ShowPicture(DataGrid1.Rows(e.RowIndex).Cells("gno").Value)
    End Sub

    Private Sub CBDisplayImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBDisplayImage.CheckedChanged
        PictureBox1.Visible = CBDisplayImage.Checked
        If CBDisplayImage.Checked And Not IsNothing(DataGrid1.CurrentRow) Then ShowPicture(DataGrid1.CurrentRow.Cells("gno").Value)
    End Sub

    Sub ShowPicture(ByVal Gno As Object)
        ' Cleared first so a guest without a picture shows an empty box, not the last guest's
        ' image.
        PictureBox1.Image = Nothing
        Using CN As New SqlConnection(CnStringImages)
            ' Only the image flagged priority 'Y' in gimageref is shown, and top 1 picks one if
            ' several are flagged.
            Dim CMD As New SqlCommand("select top 1 picdata from gimages where ctrlno in (select pctrlno from gimageref where gno=@gno and priority='Y')", CN)
            CMD.Parameters.AddWithValue("@gno", Gno)
            CN.Open()
            Dim Pic As Object = CMD.ExecuteScalar
            ' ExecuteScalar gives Nothing when no row matches and DBNull when picdata is null;
            ' both leave the box empty.
            If Not IsNothing(Pic) AndAlso Not IsDBNull(Pic) Then PictureBox1.Image = Image.FromStream(New MemoryStream(CType(Pic, Byte())))
        End Using
    End Sub

    Private Sub ShowPictureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowPictureToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        ShowPicture(G_CO_GNo)
        PictureBox1.Visible = True
        ' Depends on ShowPicture leaving Image as Nothing when it found no picture.
        If IsNothing(PictureBox1.Image) Then MsgBox("No Picture for this guest")
    End Sub

    Private Sub CaptureWebCamPictureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaptureWebCamPictureToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        Dim OFD As New OpenFileDialog
        OFD.Filter = "Pictures|*.jpg;*.jpeg;*.bmp;*.png;*.gif"
        If OFD.ShowDialog <> DialogResult.OK Then Exit Sub
        Using CN As New SqlConnection(CnStringImages)
            ' One batch inserts the image, clears priority on all the guest's earlier references,
            ' then links the new image with priority 'Y', so the newest picture is the one
            ' ShowPicture finds. scope_identity() returns the identity generated by the gimages
            ' insert of this batch.
            Dim CMD As New SqlCommand("insert into gimages (company,eno,rno,picdata) values (@company,0,@rno,@pic) " & _
                "update gimageref set priority='' where gno=@gno insert into gimageref (gno,pctrlno,priority) values (@gno,scope_identity(),'Y')", CN)
            CMD.Parameters.AddWithValue("@company", G_Company)
            ' The room is stored as the trimmed text of the grid's R.No column.
            CMD.Parameters.AddWithValue("@rno", DataGrid1.CurrentRow.Cells("R.No").Value.ToString.Trim)
            CMD.Parameters.Add("@pic", SqlDbType.Image).Value = File.ReadAllBytes(OFD.FileName)
            CMD.Parameters.AddWithValue("@gno", G_CO_GNo)
            CN.Open()
            CMD.ExecuteNonQuery()
        End Using
        ShowPicture(G_CO_GNo)
    End Sub

    Function BillCno() As Integer
        ' Looks in billhist1 for the first non-split bill (split='N', lowest cno) of the row's
        ' bill group; the row's brno goes through GiveNull with 0 as the default.
        Dim DR As DataRow = GetDRParams("select top 1 cno from billhist1 where brno=@brno and split='N' order by cno", New SqlParameter("@brno", GiveNull(DataGrid1.CurrentRow.Cells("brno").Value, 0, 0)))
        ' Returns 0 when there is no bill, and every caller treats 0 as a signal to stop.
        If IsNothing(DR) Then MsgBox("No Bill for this entry") : Return 0
        Return DR("cno")
    End Function

    Private Sub DisplayBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayBillToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        LoadForm(Frm_DisplayBill)
    End Sub

    Private Sub ServiceBillIDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceBillIDetailsToolStripMenuItem.Click
        GroupServiceBillsToolStripMenuItem_Click_1(sender, e)
    End Sub

    Private Sub ShowBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowBillToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        G_GCNo = BillCno()
        If G_GCNo = 0 Then Exit Sub
        ' G_GCNo and VBBillPrintType are shared values set before the viewer opens.
        VBBillPrintType = 0
        Frm_VBReportViewer.ShowDialog()
    End Sub

    Private Sub ShowBillIndividualTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowBillIndividualTSM.Click
        If Not SelectGuest() Then Exit Sub
        G_GCNo = BillCno()
        If G_GCNo = 0 Then Exit Sub
        LoadForm(Frm_BillView)
    End Sub

    Private Sub MemorandumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemorandumToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        GSTSBILL_GNO = G_CO_GNo
        LoadForm(Frm_GuestMemo)
    End Sub

    Private Sub MemorandumHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemorandumHistoryToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        ' ShowTable always binds both @gno and @brno, so any query passed to it may use either
        ' one.
        ShowTable("select [Memo No.]=gm_master.ctrlno,[Details]=guest_memo.details from gm_master join guest_memo on guest_memo.ctrlno_ref=gm_master.ctrlno where gm_master.gno=@gno order by gm_master.ctrlno", "No Memorandum for this guest", "Memorandum History")
    End Sub

    Sub ShowTable(ByVal SQL As String, ByVal NoRows As String, ByVal Title As String)
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter(SQL, CN)
            ' Both parameters are added whichever of them the SQL actually uses.
            DA.SelectCommand.Parameters.AddWithValue("@gno", G_CO_GNo)
            DA.SelectCommand.Parameters.AddWithValue("@brno", GiveNull(DataGrid1.CurrentRow.Cells("brno").Value, 0, 0))
            DA.Fill(DT)
        End Using
        ' An empty result shows the caller's message instead of an empty report.
        If DT.Rows.Count = 0 Then MsgBox(NoRows) : Exit Sub
        PrintTable(DT, Title & " - " & DataGrid1.CurrentRow.Cells("Guest Name").Value.ToString.Trim)
    End Sub

    Private Sub AccessLogForThisEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccessLogForThisEntryToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        ShowTable("select [Date]=txndt,[User]=usernm,[Computer]=computer,[Narration]=narration from acclog where gno=@gno order by txndt", "No Acclog Entry for this Account", "Acclog Entries")
    End Sub

    Private Sub GroupInformationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupInformationsToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        ' brno<>0 keeps guests without a bill out: they all share brno 0 and would otherwise all
        ' be listed as one group.
        ShowTable("select [Room]=(select rnoa from room where rno=guest.rno),[Guest Name]=name,[Check-In]=ci_date,[Check-Out]=co_date,[Group]=grpname from guest where brno=@brno and brno<>0 order by rno", "This entry is not in a group bill", "Group Informations")
    End Sub

    Private Sub GroupDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupDetailsToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        G_Brno = GiveNull(DataGrid1.CurrentRow.Cells("brno").Value, 0, 0)
        ' A brno of 0 means the guest has no bill group yet.
        If G_Brno = 0 Then MsgBox("This entry is not billed") : Exit Sub
        G_OpenToAll = "Y"
        LoadForm(Frm_GroupRed)
    End Sub

    Private Sub AdvanceDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvanceDetailsToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        LoadForm(Frm_AdvInd)
    End Sub

    Private Sub ReservationDetailsForThisEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReservationDetailsForThisEntryToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        ' Follows guest.reserve_ref to the sptbrs1 row whose myctrlno matches and passes that
        ' row's ctrlno to Frm_Res_Details.
        Dim DR As DataRow = GetDRParams("select ctrlno from sptbrs1 where myctrlno=(select reserve_ref from guest where gno=@gno)", New SqlParameter("@gno", G_CO_GNo))
        If IsNothing(DR) Then MsgBox("This Check-In is not from a Reservation") : Exit Sub
        G_ResDetailsCno = DR("ctrlno")
        LoadForm(Frm_Res_Details)
    End Sub

    Private Sub ChannelBillSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChannelBillSummaryToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        Dim DR As DataRow = GetDRParams("select ischannel,channelamt,channelexbed,nettrent from guest where gno=@gno", New SqlParameter("@gno", G_CO_GNo))
        ' A null or 0 ischannel means the guest is not a channel booking.
        If GiveNull(DR("ischannel"), 0, 0) = 0 Then MsgBox("This is not a Channel Booking") : Exit Sub
        MsgBox("Channel Amount : " & Format(GiveNull(DR("channelamt"), 0, 0), "0.00") & vbCr & "Channel Extra Bed : " & Format(GiveNull(DR("channelexbed"), 0, 0), "0.00") & vbCr & _
            "Nett Rent : " & Format(GiveNull(DR("nettrent"), 0, 0), "0.00"), MsgBoxStyle.Information, "Channel Bill Summary")
    End Sub

    Private Sub LuxuryTaxExcepmptionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LuxuryTaxExcepmptionToolStripMenuItem.Click, ServiceTaxExcemptionToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        Dim Cno As Integer = BillCno()
        If Cno = 0 Then Exit Sub
        ' The sender tells which of the two menu items fired. Tax becomes the column name "lt" or
        ' "st", the only two values that are joined into the SQL.
        Dim Tax As String = IIf(sender Is LuxuryTaxExcepmptionToolStripMenuItem, "lt", "st")
        If MsgBox("Remove the " & IIf(Tax = "lt", "Luxury Tax", "Service Tax") & " from Bill No. " & DataGrid1.CurrentRow.Cells("Bill No.").Value.ToString.Trim & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' SQL Server evaluates both SET expressions with the values before the update, so the tax
        ' comes off total before it is zeroed. With total 1120 and lt 120 the row becomes total
        ' 1000 and lt 0, and a second run takes nothing more off.
        ExecuteSQLWithParams("update billhist set total=total-isnull(" & Tax & ",0)," & Tax & "=0 where cno=@cno", New SqlParameter("@cno", Cno))
    End Sub

    Private Sub CommissionReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommissionReportsToolStripMenuItem.Click
        LoadForm(Frm_OTACommission_Periodwise)
    End Sub

    Private Sub ServiceAFlexiRateBillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceAFlexiRateBillingToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        LoadForm(Frm_FlexiRateBillingNEW)
    End Sub

    Private Sub ServiceBBillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceBBillingToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        LoadForm(Frm_Phone)
    End Sub

    Private Sub TSMChangeMKTMGR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMChangeMKTMGR.Click
        If Not SelectGuest() Then Exit Sub
        ' SelectedValue stays Nothing until the manager list has been loaded by ticking CheckBox1.
        If IsNothing(CBMktMgr.SelectedValue) Then MsgBox("Tick 'Filter By Marketing Manager' and select the Marketing Manager first") : Exit Sub
        ExecuteSQLWithParams("update guest set mktmgr=@mktmgr where gno=@gno", New SqlParameter("@mktmgr", CBMktMgr.SelectedValue), New SqlParameter("@gno", G_CO_GNo))
        MsgBox("Marketing Manager changed to " & CBMktMgr.Text)
    End Sub

    Private Sub ChangeTheClientCmpanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeTheClientCmpanyToolStripMenuItem.Click
        If Not SelectGuest() Then Exit Sub
        ' The guest's current client company is offered as the default, and an empty reply or
        ' Cancel changes nothing.
        Dim CoName As String = InputBox("Name of the Client Company", "Change the Client Company", GetClientCo(G_CO_GNo)).Trim
        If CoName = "" Then Exit Sub
        ' The name must match a gcompany row exactly, and that row's comno is stored on the guest.
        Dim DR As DataRow = GetDRParams("select comno from gcompany where name=@name", New SqlParameter("@name", CoName))
        If IsNothing(DR) Then MsgBox("No Client Company named " & CoName) : Exit Sub
        ExecuteSQLWithParams("update guest set company=@company where gno=@gno", New SqlParameter("@company", DR("comno")), New SqlParameter("@gno", G_CO_GNo))
    End Sub

    Private Sub TSMNationality_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMNationality.Click
        If Not SelectGuest() Then Exit Sub
        ' The current nationality is the default answer, and the new value is stored trimmed and
        ' in upper case.
        Dim Nat As String = InputBox("Nationality", "Change Nationality", GiveNull(GetDRParams("select nationality from guest where gno=@gno", New SqlParameter("@gno", G_CO_GNo))("nationality"), "", 0).ToString.Trim)
        If Nat.Trim = "" Then Exit Sub
        ExecuteSQLWithParams("update guest set nationality=@nat where gno=@gno", New SqlParameter("@nat", Nat.Trim.ToUpper), New SqlParameter("@gno", G_CO_GNo))
    End Sub
End Class
