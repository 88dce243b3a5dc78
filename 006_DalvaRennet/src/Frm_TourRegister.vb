' Shows a register of tour itineraries for one outlet in DGV1, filtered by all dates, a period or
' a single date on either txndt or sdt, and shows the selected itinerary's ta_itlist lines in
' DGV2. Load fills the outlet combo, restores its saved index, then sets Started and calls
' BRefresh. The radio buttons, date pickers, outlet combo and refresh button each call BRefresh
' again, which rebuilds the SQL text and reloads table "1" of the shared DS. Entering a DGV1 row
' calls UpdtDGV2, which reloads table "2" for that row's ctrlno. Context-menu actions run PWCheck,
' copy the current ctrlno into globals and open dialogs or print routines, while the billed column
' decides which actions are enabled.
Option Compare Text

Public Class Frm_TourRegister
    ''' <summary>
    ''' Stays False until Load has bound and positioned ComboBox1, so events raised during binding
    ''' neither run BRefresh nor overwrite the saved combo index.
    ''' </summary>
    Dim Started As Boolean
    Dim SQL As String
    ''' <summary>
    ''' One DataSet holds all three result tables by name: "ol" for outlets, "1" for itineraries and
    ''' "2" for itinerary lines.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' The five address columns share the single checkbox state. BRefresh calls this after every
    ''' rebind, so the state is applied to the newly bound columns.
    ''' </summary>
    Public Sub BShowHide()
        DGV1.Columns("add1").Visible = CB_ShowAddress.Checked
        DGV1.Columns("add2").Visible = CB_ShowAddress.Checked
        DGV1.Columns("add3").Visible = CB_ShowAddress.Checked
        DGV1.Columns("state").Visible = CB_ShowAddress.Checked
        DGV1.Columns("pin").Visible = CB_ShowAddress.Checked
    End Sub
    Public Sub UpdtDGV2(ByVal xrow As Integer)
        ' Uses the ctrlno of row xrow in DGV1 to load that itinerary's lines in txndt order.
        SQL = "select * from ta_itlist where ictrlno=" & DGV1.Rows(xrow).Cells("ctrlno").Value & " order by txndt"
        ExecuteSQLDs(DS, SQL, "2", 10000000, 0, "org")
        DGV2.DataSource = DS.Tables("2")
    End Sub
    Public Sub BRefresh()
        If Not Started Then Exit Sub
        ' Cleared first, so the early exit below leaves an empty grid rather than stale rows.
        DGV1.DataSource = Nothing
        If ComboBox1.SelectedValue < 0 Then Exit Sub
        ' The text ends in " and ", so each date branch must append a condition. RBAll appends 1=1
        ' to complete the clause.
        SQL = "select * from ta_itinerary where outlet=" & ComboBox1.SelectedValue & " and "
        If RBAll.Checked Then
            SQL = SQL & " 1=1"
        ElseIf RBPeriod.Checked Then
            If RBTxndt.Checked Then
                ' DATEDIFF in days from one fixed reference date turns every value into a day
                ' count, so the range compares calendar days and ignores time. A txndt late in the
                ' evening on DP2's day still falls inside the range.
                SQL = SQL & " datediff(d,'1/1/2010',txndt) between datediff(d,'1/1/2010','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2010','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"
            Else
                SQL = SQL & " datediff(d,'1/1/2010',sdt) between datediff(d,'1/1/2010','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2010','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"
            End If
        ElseIf RBSingleDate.Checked Then
            ' Same day-count comparison as the period case, tested for equality with
            ' DateTimePicker1's day; RBTxndt picks txndt, otherwise sdt.
            If RBTxndt.Checked Then SQL = SQL & " datediff(d,'1/1/2010',txndt) = datediff(d,'1/1/2010','" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "')" Else SQL = SQL & " datediff(d,'1/1/2010',sdt) = datediff(d,'1/1/2010','" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "')"
        End If

        ' A checked box adds no filter. Unchecked boxes exclude status 'D' and 'C' respectively.
        ' Neither checkbox has a handler here, so a change takes effect only on the next refresh.
        If CB_Cancelled.Checked = True Then SQL = SQL & " and 1=1" Else SQL = SQL & " and status<>'D'"
        If CB_Closed.Checked = True Then SQL = SQL & " and 1=1" Else SQL = SQL & " and status <> 'C'"

        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("1")
        ' ctrlno, tc and status stay in the table for lookups and menus but are hidden from view.
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("txndt").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("sdt").DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
        DGV1.Columns("edt").DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
        DGV1.Columns("tc").Visible = False
        DGV1.Columns("status").Visible = False
        BShowHide()
    End Sub

    Private Sub Frm_TourRegister_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so the form returns to maximized each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_TourRegister_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposes the form as soon as it is closed.
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TourRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The combo is bound only when the outlet query reports success; its outlet value
            ' feeds BRefresh's outlet filter.
            If ExecuteSQLDs(DS, "select * from toutlet order by name", "ol", 10000000, 0, "org") Then
                With ComboBox1
                    .DataSource = DS.Tables("ol") : .DisplayMember = "name" : .ValueMember = "outlet"
                End With
            End If
            ' Restores the last saved index. A saved value of 0 or below, such as -1 stored when
            ' nothing was selected, becomes 0.
            SetIndex(ComboBox1, IIf(My.Settings.itineraryregistercb > 0, My.Settings.itineraryregistercb, 0))

            ' Set only after binding and SetIndex, so the single BRefresh below is the first real
            ' load.
            Started = True
            BRefresh()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub RBAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBAll.CheckedChanged
        ' Panel2 is hidden when no date filter applies.
        Panel2.Visible = Not RBAll.Checked
        BRefresh()
    End Sub
    Private Sub RBPeriod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBPeriod.CheckedChanged
        Panel2.Visible = Not RBAll.Checked
        ' Tab 0 goes with the period filter and tab 1 with the single date.
        TabControl1.SelectedIndex = IIf(RBPeriod.Checked, 0, 1)
        BRefresh()
    End Sub

    Private Sub RBSingleDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSingleDate.CheckedChanged
        Panel2.Visible = Not RBAll.Checked
        TabControl1.SelectedIndex = IIf(RBPeriod.Checked, 0, 1)
        BRefresh()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Forces the tab back to match the radio buttons. With RBPeriod checked, clicking tab 1
        ' snaps back to 0. The nested change event sets the same index again and stops there.
        TabControl1.SelectedIndex = IIf(RBSingleDate.Checked, 1, 0)
    End Sub

    ''' <summary>
    ''' The RBTxndt and RBTourStartDate handlers both refresh, so switching between them can query
    ''' twice.
    ''' </summary>
    Private Sub RBTxndt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBTxndt.CheckedChanged
        BRefresh()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    Private Sub CB_ShowAddress_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_ShowAddress.CheckedChanged
        BShowHide()
    End Sub

    Private Sub RBTourStartDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBTourStartDate.CheckedChanged
        BRefresh()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        BRefresh()
    End Sub
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        BRefresh()
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Does nothing without a current row. Otherwise it passes the row's ctrlno through
        ' G_TACtrlno and opens the edit dialog.
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If Not PWCheck(905, 0, 0, "None", 0) Then Exit Sub
        G_TACtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        Frm_TA_EditItinerary.ShowDialog()
    End Sub

    Private Sub DeleteThisEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisEntryToolStripMenuItem.Click
        If Not PWCheck(902, 0, 0, "None", 0) Then Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
            Try
                ' Quotes in the user name are doubled, so a name containing ' stays inside its SQL
                ' string literal. The grid is refreshed only when the call does not throw.
                ExecuteSQL("exec ta_delentry " & DGV1.CurrentRow.Cells("ctrlno").Value & ",'" & Replace(User.Name, "'", "''") & "'", 0, 999999999, "org")
                BRefresh()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub DGV1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DGV1.CellPainting
        ' Runs only while a cell in column index 11 is painted, yet it colours the whole row:
        ' yellow when billed is "Y" (or "y", under Option Compare Text), white otherwise.
        If e.RowIndex >= 0 And e.ColumnIndex = 11 Then
            If DGV1.Rows(e.RowIndex).Cells("billed").Value = "Y" Then
                DGV1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
            Else
                DGV1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End If
    End Sub

    Private Sub DGV1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowEnter
        ' Every change of current row in DGV1 reloads DGV2 for that row.
        UpdtDGV2(e.RowIndex)
    End Sub

    Private Sub MakeBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeBillToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If Not PWCheck(903, 0, 0, "None", 0) Then Exit Sub
        G_TACtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        Frm_TATourBilling.ShowDialog()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' A billed row ("Y") enables only bill printing and deletion. An unbilled row enables
        ' billing, editing and advance receipt. With no current row the sub exits and leaves the
        ' previous enabled states.
        MakeBillToolStripMenuItem.Enabled = DGV1.CurrentRow.Cells("billed").Value <> "Y"
        ToolStripMenuItem2.Enabled = DGV1.CurrentRow.Cells("billed").Value <> "Y"

        PrintBillToolStripMenuItem.Enabled = DGV1.CurrentRow.Cells("billed").Value = "Y"
        DeleteBillToolStripMenuItem.Enabled = DGV1.CurrentRow.Cells("billed").Value = "Y"

        ReceveiceAdvanceToolStripMenuItem.Enabled = DGV1.CurrentRow.Cells("billed").Value <> "Y"

    End Sub

    Private Sub PrintBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintBillToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If Not PWCheck(913, 0, 0, "None", 0) Then Exit Sub
        G_TACtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        PrintTABill(G_TACtrlno, 1)
    End Sub

    Private Sub DeleteBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteBillToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If Not PWCheck(914, 0, 0, "None", 0) Then Exit Sub
        ' Only Yes continues; No and Cancel both leave the bill in place.
        If MsgBox("Are you sure to Delete the bill?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then Exit Sub
        G_TACtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        Try
            ' The grid is refreshed and success reported only when the procedure call does not
            ' throw.
            ExecuteSQL("exec ta_deletebill " & G_TACtrlno, 0, 999999999, "org")
            BRefresh()
            MsgBox("Bill Deleted Successfully")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Not Started Then Exit Sub
        ' Saves the index at once, so the next Load restores this outlet.
        My.Settings.itineraryregistercb = ComboBox1.SelectedIndex : My.Settings.Save()
        BRefresh()
    End Sub

    Private Sub PaxDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaxDetailsToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' This action stores the ctrlno in G_INo rather than G_TACtrlno and runs no PWCheck.
        G_INo = DGV1.CurrentRow.Cells("ctrlno").Value
        Frm_TAAddPax.ShowDialog()
    End Sub

    Private Sub PrintItineraryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintItineraryToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If Not PWCheck(906, 0, 0, "None", 0) Then Exit Sub
        G_TACtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        ' The itinerary row supplies the outlet, and the outlet row supplies Company for the logo
        ' query below.
        Dim dr As DataRow = GetDR("select * from ta_itinerary where ctrlno=" & G_TACtrlno, 0, 1000000)
        Dim dro As DataRow = GetDR("select * from toutlet where outlet=" & dr("outlet"), 0, 1000000)

        With G_Cry
            ' Report number and three query strings are set on G_Cry before the viewer is opened.
            .CryNo = 302
            .Crystr = "select * from ta_itinerary where ctrlno=" & G_TACtrlno
            .CryStr1 = "select company.*,companylogo.logodata from company join companylogo on company.company = companylogo.company where company.company=" & dro("Company")
            .CryStr2 = "select * from ta_itlist where ictrlno=" & G_TACtrlno & " order by txndt"
            Frm_Cry_ReportViewer.ShowDialog()
        End With

    End Sub

    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening

    End Sub

    Private Sub PrintVoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintVoucherToolStripMenuItem.Click
        If IsNothing(DGV2.CurrentRow) Then Exit Sub

        G_TAICtrlno = DGV2.CurrentRow.Cells("ctrlno").Value
        ' The DGV2 line's ctrlno is matched against ta_chalan.ino. If no chalan exists, nothing is
        ' printed.
        Dim dr As DataRow = GetDR("select * from ta_chalan where ino=" & G_TAICtrlno, 0, 1000000)
        If IsNothing(dr) Then Exit Sub
        ' Passes the chalan's own ctrlno and the line's typeid, converted to Integer and Short.
        PrintTAVoucher(CInt(dr("ctrlno")), CShort(DGV2.CurrentRow.Cells("typeid").Value))
    End Sub

    Private Sub ReceveiceAdvanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceveiceAdvanceToolStripMenuItem.Click
        ' Here the permission check runs before the current-row check, the reverse of the other
        ' menu actions.
        If Not PWCheck(908, 0, 0, "None", 0) Then Exit Sub
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        G_TACtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        Frm_TA_Advance.ShowDialog()
    End Sub

    Private Sub AdvanceDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvanceDetailsToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' Copies the current ctrlno into G_TACtrlno and opens the advance details dialog without a
        ' permission check.
        G_TACtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        Frm_TAADvanceDetails.ShowDialog()
    End Sub

End Class
