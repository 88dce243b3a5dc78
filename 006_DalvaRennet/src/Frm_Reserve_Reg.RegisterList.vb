' Shows a filtered reservation register in DGV1, rebuilding one SQL query from the form's filter
' controls each time UpDateDGV runs. Load fills the agent and marketing-manager combo boxes and
' restores the saved picker dates from this computer's editasst row. It then sets Loaded and does
' a single refresh. Most filter controls call UpDateDGV from their change events, and each refresh
' writes the picker dates back to editasst. The Loaded flag is the shared gate: UpDateDGV returns
' at once while it is False, which Load and ButtonDefault use to turn several control changes into
' one refresh.
Imports System.Data.SqlClient
Partial Public Class Frm_Reserve_Reg
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Builds the query in a fixed order: the select list with its opening WHERE, then the tentative,
  ''' cancelled, to-arrive and manager filters, then the mode clause. Each mode clause ends with
  ''' ORDER BY, so any new WHERE filter must be appended before the mode block. If no mode radio is
  ''' checked, no date filter and no ORDER BY are added.
  ''' </summary>
  Public Sub UpDateDGV()
    ' Without this guard, setting control values during Load or ButtonDefault would run a query
    ' for every change.
    If Loaded = False Then Exit Sub
    ' The arrival/booking choice is saved here so Load can restore it next time.
    My.Settings.ReservationRegArrival = RBArrivalDateWise.Checked
    My.Settings.ReservationRegbooking = RBBookingDateWise.Checked
    My.Settings.Save()
    ' The grid stays hidden while the data source is replaced and the columns are reformatted, and
    ' is shown again at the end.
    DGV1.Hide()
    NotBlocked = False
    LabelBlocked.Visible = False
    Cursor = Cursors.WaitCursor
    Dim Dat1 As String
    Dim ComNo As Integer
    Dim CurRow As Integer = 0
    Dim CurCell As Integer = 0

    Dim Dt1 As DataSet = New DataSet
    ' Remembers the current cell so the selection can be put back after the grid is rebound to the
    ' new result.
    If Not IsNothing(DGV1.CurrentRow) Then
      CurRow = DGV1.CurrentCell.RowIndex
      CurCell = DGV1.CurrentCell.ColumnIndex
    End If

    Try
      ' Creates this computer's editasst row if it is missing, then stores all seven picker dates
      ' in resdt1 to resdt7, which Load reads back. A failure only shows a message, and the
      ' refresh goes on.
      SQL = "if not exists(select * from editasst where computername='" & ThisComputerName & "') insert into editasst (computername) values ('" & ThisComputerName & "')" &
              " update editasst set resdt1='" & FormatDate(ActiveDPNetPeriod.DP1.Value, "dd MMM yyyy") & "'" &
              ",resdt2='" & FormatDate(ActiveDPNetPeriod.DP2.Value, "dd MMM yyyy") & "'" &
              ",resdt3='" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "'" &
              ",resdt4='" & FormatDate(ActiveDPNetTA.DP1.Value, "dd MMM yyyy") & "'" &
              ",resdt5='" & FormatDate(ActiveDPNetTA.DP2.Value, "dd MMM yyyy") & "'" &
              ",resdt6='" & FormatDate(ActiveDPNetGuestName.DP1.Value, "dd MMM yyyy") & "'" &
              ",resdt7='" & FormatDate(ActiveDPNetGuestName.DP2.Value, "dd MMM yyyy") & "'" &
              " where computername='" & ThisComputerName & "'"
      ExecuteSQL(SQL, 0, 999999999, "org")
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
    ' ComNo is read in every mode, not only in agent mode. It stays 0 when ComboBoxTA has no
    ' selected item.
    DRV = ComboBoxTA.SelectedItem
    If DRV IsNot Nothing Then ComNo = DRV("comno")

    ' Dat1 is the style argument to SQL Server CONVERT. Style 3 renders the dates as dd/mm/yy
    ' text.
    Dat1 = "3"

    SQL = ""
    Dim NAMETOCUST As String
    ' The Company Name alias is looked up by that exact name when the columns are sized.
    NAMETOCUST = "[Company Name]=company"
    ' Both branches build the same select list and differ only in how the WHERE clause starts. The
    ' constant ctrlno > 0 in the other branch lets every later filter begin with " and ".
    If CheckBoxInterNet.Checked Then
      SQL = "select [Control No.] = ctrlno," &
                  "[Arrival Date]=convert(varchar(20),arrivaldate," & Dat1 & ")," &
                  "[Departure Date]=convert(varchar(20),departuredate," & Dat1 & ")," &
                  "[Booked On]=convert(varchar(20),bookingdate," & Dat1 & ")," &
                  "[Guest Name]=name," &
                  "[City]=city," &
                  "[No.of Rooms]=noofrooms," &
                  "[Arrived Rooms]=arrivedrooms," &
                  "[Cancelled Room]=cancelledrooms," &
                  "[Advance Received]=CONVERT(VARCHAR(20),advancerecd)," &
                  "[Advance Adjusted/Refunded]=CONVERT(VARCHAR(20),advanceadjd+refundamount),"
      ' Per-row subqueries supply the first matching cancellation reason and user, the sum of
      ' holdtype 2 card holds, and the manager's name. The card-hold sum is wrapped in isnull, so
      ' it shows 0 when there are no holds. The raw mktmgr column is kept so SQLPRN can splice
      ' extra columns after it.
      SQL = SQL & NAMETOCUST & "," &
        "convert(varchar(20),cancelledon," & Dat1 & ") cancelledon,myctrlno,BookedBy,Tentative,[Tentative Upto]=case when tentative='Y' then convert(varchar(20),tent_upto,113) else ' ' end , " &
        "[Reason for Cancellation]=(select top 1 reason from sptbrs_Can where mctrlno=sptbrs_v1.myctrlno) ," &
        "[Cancelled by]=(select top 1 usernm from sptbrs_Can where mctrlno=sptbrs_v1.myctrlno)," &
         "[Cr Card Hold]=convert(varchar(20),isnull((select sum(amount) from crcardhold where holdtype=2 and gno=sptbrs_v1.ctrlno),0))," &
         "[Blocked Rooms]=dbo.getblocks(sptbrs_v1.myctrlno), " &
          "[Noshow Charges]=dbo.getnschgs(sptbrs_v1.myctrlno)," &
        "(select name from mktmgr where ctrlno=sptbrs_v1.mktmgr) as 'Mktg. Manager',mktmgr," &
        "(select AutoBillAmt from sptbrs1 where MYctrlno=sptbrs_v1.myctrlno) AutoBillAmt " &
         "from sptbrs_v1 where net='" & IIf(RBPublicINet.Checked, "Y", IIf(RBOnlineInet.Checked, "I", "N")) & "'"
    Else
      SQL = "select [Control No.] = ctrlno," &
                  "[Arrival Date]=convert(varchar(20),arrivaldate," & Dat1 & ")," &
                  "[Departure Date]=convert(varchar(20),departuredate," & Dat1 & ")," &
                  "[Booked On]=convert(varchar(20),bookingdate," & Dat1 & ")," &
                  "[Guest Name]=name," &
                  "[City]=city," &
                  "[No.of Rooms]=noofrooms," &
                  "[Arrived Rooms]=arrivedrooms," &
                  "[Cancelled Room]=cancelledrooms," &
                  "[Advance Received]=CONVERT(VARCHAR(20),advancerecd)," &
                  "[Advance Adjusted/Refunded]=CONVERT(VARCHAR(20),advanceadjd+refundamount),"
      SQL = SQL & NAMETOCUST & "," &
        "convert(varchar(20),cancelledon," & Dat1 & ") cancelledon,myctrlno,BookedBy,Tentative,[Tentative Upto]=case when tentative='Y' then convert(varchar(20),tent_upto,113) else ' ' end , " &
        "[Reason for Cancellation]=(select top 1 reason from sptbrs_Can where mctrlno=sptbrs_v1.myctrlno) ," &
        "[Cancelled by]=(select top 1 usernm from sptbrs_Can where mctrlno=sptbrs_v1.myctrlno)," &
         "[Cr Card Hold]=convert(varchar(20),isnull((select sum(amount) from crcardhold where holdtype=2 and gno=sptbrs_v1.ctrlno),0))," &
         "[Blocked Rooms]=dbo.getblocks(sptbrs_v1.myctrlno), " &
          "[Noshow Charges]=dbo.getnschgs(sptbrs_v1.myctrlno)," &
        "(select name from mktmgr where ctrlno=sptbrs_v1.mktmgr) as 'Mktg. Manager',mktmgr," &
        "(select AutoBillAmt from sptbrs1 where MYctrlno=sptbrs_v1.myctrlno) AutoBillAmt " &
         "from sptbrs_v1 where ctrlno > 0 "
    End If

    ' When neither radio is checked, no tentative filter is added, so both kinds are listed.
    If RadioButtonOnlyConfirmed.Checked Then
      SQL = SQL & " and tentative='N' "
    ElseIf RadioButtonTentative.Checked Then
      SQL = SQL & " and tentative='Y' "
    End If
    ' As above, having neither radio checked lists both live and cancelled bookings.
    If RadioButtonShowLive.Checked Then
      SQL = SQL & " and cancelledon is null"
    ElseIf RadioButtonShowCancelled.Checked Then
      SQL = SQL & " and cancelledon is not null"
    End If
    If CheckBoxShowOnlytoArrive.Checked Then
      ' For example, 5 rooms with 2 arrived and 1 cancelled is kept (5 > 3). With 3 arrived and 2
      ' cancelled it is dropped (5 > 5 is false).
      SQL = SQL & " and noofrooms > (arrivedrooms+cancelledrooms) "
    End If
    ' Index 0 is the "1-Select All" row that Load adds with ctrlno 0, and 1=1 keeps the and-chain
    ' valid. Any other index filters on the selected manager's ctrlno.
    Select Case ComboBoxMktMGR.SelectedIndex
      Case 0
        SQL = SQL & " AND 1=1 "
      Case Else
        SQL = SQL & " and mktmgr=" & ComboBoxMktMGR.SelectedValue
    End Select

    If RBShowAll.Checked Then
      ' Show-all mode applies no date filter and lists the newest control numbers first.
      SQL = SQL & " order by ctrlno desc"
    ElseIf RBSpecificPeriod.Checked Then
      If RBArrivalDateWise.Checked Then
        ' Comparing day counts from 1/1/90 ignores the time of day. An arrival at 18:00 on the
        ' last day of the range gives the same count as that day, so BETWEEN keeps it. Ordering by
        ' seconds since 1/1/1999 sorts on the full date and time.
        SQL = SQL & " and datediff(d,'1/1/90',arrivaldate) between datediff(d,'1/1/90','" &
                                    FormatDate(ActiveDPNetPeriod.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" &
                                    FormatDate(ActiveDPNetPeriod.DP2.Value, "dd MMM yyyy") & "')" &
                                    " order by DATEDIFF(S,'1/1/1999',arrivAldate)"
      Else
        SQL = SQL & " and datediff(d,'1/1/90',bookingdate) between datediff(d,'1/1/90','" &
                                   FormatDate(ActiveDPNetPeriod.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" &
                                   FormatDate(ActiveDPNetPeriod.DP2.Value, "dd MMM yyyy") & "')" &
                                     " order by DATEDIFF(S,'1/1/1999',bookingdate)"
      End If
    ElseIf RBSingleDate.Checked Then
      If RBArrivalDateWise.Checked Then
        ' Single-date mode matches one calendar day of DateTimePicker1, whatever its time part.
        SQL = SQL & " and datediff(d,'1/1/90',arrivaldate) = datediff(d,'1/1/90','" &
                                   FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')  order by DATEDIFF(S,'1/1/1999',arrivAldate)"
      Else
        SQL = SQL & " and datediff(d,'1/1/90',bookingdate) = datediff(d,'1/1/90','" &
                                   FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')  order by DATEDIFF(S,'1/1/1999',arrivAldate)"
      End If
    ElseIf RBTACompany.Checked Then
      If RBArrivalDateWise.Checked Then
        ' ComNo comes from ComboBoxTA's selected comno, and the TA tab's own pair of pickers sets
        ' the date range.
        SQL = SQL & " and comNO = " & ComNo & " and datediff(d,'1/1/90',arrivaldate) between datediff(d,'1/1/90','" &
                                    FormatDate(ActiveDPNetTA.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" &
                                    FormatDate(ActiveDPNetTA.DP2.Value, "dd MMM yyyy") & "')" &
                                    " order by DATEDIFF(S,'1/1/1999',arrivAldate)"
      Else
        SQL = SQL & " and comNO = " & ComNo & " and datediff(d,'1/1/90',bookingdate) between datediff(d,'1/1/90','" &
                                   FormatDate(ActiveDPNetTA.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" &
                                   FormatDate(ActiveDPNetTA.DP2.Value, "dd MMM yyyy") & "')" &
                                   " order by DATEDIFF(S,'1/1/1999',arrivAldate)"
      End If
    ElseIf RBGuestName.Checked Then
      Dim A3 As String
      ' Single quotes are doubled so the typed text can sit inside the SQL string literal. For
      ' example, O'Neil becomes O''Neil.
      Dim GuestText As String = TbNumberGuestName.Text.Replace("'", "''")
      ' PATINDEX returns 0 when the pattern is not found, so a row matches if the text appears
      ' anywhere in the name, the three address lines or the city. Any % or _ the user types acts
      ' as a wildcard.
      A3 = " (patindex('%" & GuestText & "%',name) <> 0 or patindex('%" &
        GuestText & "%',add1) <> 0  or patindex('%" & GuestText & "%',add2) <> 0  or patindex('%" & GuestText & "%',add3) <> 0 or patindex('%" & GuestText & "%',city) <> 0)"
      If RBArrivalDateWise.Checked Then
        SQL = SQL & " and " & A3 & " and datediff(d,'1/1/90',arrivaldate) between datediff(d,'1/1/90','" &
                                    FormatDate(ActiveDPNetGuestName.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" &
                                    FormatDate(ActiveDPNetGuestName.DP2.Value, "dd MMM yyyy") & "')" &
                                    " order by DATEDIFF(S,'1/1/1999',arrivAldate)"
      Else
        SQL = SQL & " and " & A3 & " and datediff(d,'1/1/90',bookingdate) between datediff(d,'1/1/90','" &
                                   FormatDate(ActiveDPNetGuestName.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" &
                                   FormatDate(ActiveDPNetGuestName.DP2.Value, "dd MMM yyyy") & "')" &
                                   " order by DATEDIFF(S,'1/1/1999',arrivAldate)"
      End If
    End If
    ' Replace changes every occurrence of ",mktmgr", and in this query that text appears only in
    ' the select list. So SQLPRN is the same query with four more columns after mktmgr.
    SQLPRN = SQL.Replace(",mktmgr", ",mktmgr,fptypename,rentagreed,discount,lttype")
    ExecuteSQLDs(Dt1, SQL, "dgv1", 10000000, 0, "org")
    DGV1.DataSource = Dt1.Tables("dgv1")
    Dim XX As Integer
    ' Every column first gets width 60, then chosen columns are overridden by their alias.
    ' Renaming an alias in the SQL breaks these lookups.
    For XX = 0 To DGV1.Columns.Count - 1
      DGV1.Columns(XX).Width = 60
    Next
    ' Freezes the first five columns in select order: control number, the arrival, departure and
    ' booking dates, and guest name.
    For XX = 0 To 4
      DGV1.Columns(XX).Frozen = True
    Next
    DGV1.Columns("cancelledon").HeaderText = "Cancelled on"
    DGV1.Columns("Guest Name").Width = 150
    DGV1.Columns("City").Width = 80
    DGV1.Columns("myctrlno").HeaderText = "Res.Ref.No."
    DGV1.Columns("Company Name").Width = 150
    DGV1.Columns("Arrived Rooms").Width = 40
    DGV1.Columns("Cancelled Room").Width = 40
    ' A width of 5 leaves mktmgr nearly invisible while keeping it in the row.
    DGV1.Columns("mktmgr").Width = 5
    DGV1.Columns("AutoBillAmt").DefaultCellStyle.Format = "#0.00"
    DGV1.Columns("AutoBillAmt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    DGV1.Columns("AutoBillAmt").Width = 80

    ' The old position is restored only if the new result still has that row. For example, if row
    ' 12 was current and only 8 rows return, the default selection is kept.
    If CurRow < DGV1.Rows.Count Then
      DGV1.CurrentCell = DGV1(CurCell, CurRow)
    End If

    Label1.Text = "No.of Records Retrieved : " & DGV1.Rows.Count
    Cursor = Cursors.Default
    DGV1.Show()
  End Sub
  Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
    UpDateDGV()
  End Sub
  Private Sub Frm_Reserve_Reg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    ' Runs on each activation, so the form is maximized again whenever it regains focus.
    Me.WindowState = FormWindowState.Maximized
  End Sub

  Private Sub Frm_Reserve_Reg_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Dispose()
  End Sub
  ''' <summary>
  ''' Defaults, combo sources and the mode radio are all set before Loaded becomes True, so the
  ''' change events they raise return without querying. One explicit refresh follows.
  ''' </summary>
  Private Sub Frm_Reserve_Reg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    RedBackColor = My.Settings.RedBackColor
    RBArrivalDateWise.Checked = My.Settings.ReservationRegArrival
    RBBookingDateWise.Checked = Not My.Settings.ReservationRegArrival
    Dim DtSet As DataSet = New DataSet
    Dim DaPer As SqlDataAdapter
    Using CTA As New SqlConnection(CnString)
      CTA.Open()
      SQL = "select * from gcompany order by name"
      DaPer = New SqlDataAdapter(SQL, CTA)
      DaPer.Fill(DtSet, "gcompany")
      ' Binding the data source can raise SelectedIndexChanged, which calls UpDateDGV before
      ' Loaded is set True here.
      ComboBoxTA.DataSource = DtSet.Tables("gcompany")
      ComboBoxTA.DisplayMember = "name"
      ComboBoxTA.ValueMember = "comno"

      Dim CmdPer As New SqlCommand
      CmdPer.Connection = CTA
      CmdPer.CommandText = "select * from editasst where computername='" & ThisComputerName & "'"
      Dim DRPER As SqlDataReader = CmdPer.ExecuteReader
      ' Without a saved editasst row, every range starts today and ends 30 days later. With one,
      ' the same fallbacks are passed to GiveNull.
      If DRPER.Read Then

        ActiveDPNetPeriod.DP1.Value = GiveNull(DRPER("resdt1"), Now, 0)
        ActiveDPNetPeriod.DP2.Value = GiveNull(DRPER("resdt2"), Now.AddDays(30), 0)
        ' Keeps the period control's year and month selectors in step with its restored start
        ' date.
        ActiveDPNetPeriod.NumericUpDown1.Value = ActiveDPNetPeriod.DP1.Value.Year
        ActiveDPNetPeriod.ComboBox1.SelectedIndex = ActiveDPNetPeriod.DP1.Value.Month - 1
        DateTimePicker1.Value = GiveNull(DRPER("resdt3"), Now, 0)

        ActiveDPNetTA.DP1.Value = GiveNull(DRPER("resdt4"), Now, 0)
        ActiveDPNetTA.DP2.Value = GiveNull(DRPER("resdt5"), Now.AddDays(30), 0)

        ActiveDPNetGuestName.DP1.Value = GiveNull(DRPER("resdt6"), Now, 0)
        ActiveDPNetGuestName.DP2.Value = GiveNull(DRPER("resdt7"), Now.AddDays(30), 0)
      Else
        ActiveDPNetPeriod.DP1.Value = Now
        ActiveDPNetPeriod.DP2.Value = Now.AddDays(30)

        DateTimePicker1.Value = Now

        ActiveDPNetTA.DP1.Value = Now
        ActiveDPNetTA.DP2.Value = Now.AddDays(30)

        ActiveDPNetGuestName.DP1.Value = Now
        ActiveDPNetGuestName.DP2.Value = Now.AddDays(30)
      End If
      CTA.Close()
    End Using
    ' The union adds a "1-Select All" row with ctrlno 0, which sorts ahead of names that begin
    ' with letters under usual collations.
    ExecuteSQLDs(DtSet, "select ctrlno=0,'1-Select All' name,doj=getdate(),status='' union select ctrlno,name,doj,status from mktmgr where status='' order by name", "mktmgr", 10000000, 0, "org")
    With ComboBoxMktMGR
      .DataSource = DtSet.Tables("mktmgr")
      .DisplayMember = "name"
      .ValueMember = "ctrlno"
    End With
    ' Index 0 is the row that UpDateDGV treats as having no manager filter.
    SetIndex(ComboBoxMktMGR, 0)

    RBSingleDate.Checked = True
    Loaded = True
    UpDateDGV()
  End Sub
  Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
    Close()
  End Sub
  Private Sub RBShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBShowAll.CheckedChanged
    ' Show-all mode needs no date inputs, so the tabs are hidden.
    TabControl1.Visible = Not RBShowAll.Checked
    If RBShowAll.Checked Then UpDateDGV()
  End Sub
  Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
    ' Forces the tab back to the one that matches the checked mode (0 period, 1 single date, 2
    ' agent, 3 guest), so the tabs cannot be switched by hand.
    If RBSpecificPeriod.Checked Then TabControl1.SelectedIndex = 0
    If RBSingleDate.Checked Then TabControl1.SelectedIndex = 1
    If RBTACompany.Checked Then TabControl1.SelectedIndex = 2
    If RBGuestName.Checked Then TabControl1.SelectedIndex = 3

  End Sub
  ''' <summary>
  ''' CheckedChanged fires for both the radio being cleared and the one being checked. Only the
  ''' checked one refreshes, so a mode switch runs one query.
  ''' </summary>
  Private Sub RBSpecificPeriod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSpecificPeriod.CheckedChanged
    TabControl1.Visible = True
    TabControl1.SelectedIndex = 0
    If RBSpecificPeriod.Checked Then UpDateDGV()
  End Sub
  Private Sub RBTACompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBTACompany.CheckedChanged
    TabControl1.Visible = True
    TabControl1.SelectedIndex = 2
    If RBTACompany.Checked Then UpDateDGV()
  End Sub
  Private Sub RBGuestName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBGuestName.CheckedChanged
    TabControl1.Visible = True
    TabControl1.SelectedIndex = 3
    If RBGuestName.Checked Then UpDateDGV()
  End Sub
  Private Sub RBSingleDate_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSingleDate.CheckedChanged
    TabControl1.Visible = True
    TabControl1.SelectedIndex = 1
    If RBSingleDate.Checked Then UpDateDGV()
  End Sub
  ''' <summary>
  ''' Every change to the period range refreshes at once, whichever mode is active.
  ''' </summary>
  Private Sub ActiveDPNetPeriod_on_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNetPeriod.On_Changed
    UpDateDGV()
  End Sub
  Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
    UpDateDGV()
  End Sub
  ''' <summary>
  ''' Changing the agent refreshes even outside agent mode, because ComNo is read on every refresh.
  ''' </summary>
  Private Sub ComboBoxTA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTA.SelectedIndexChanged
    UpDateDGV()
  End Sub
  Private Sub ActiveDPNetTA_on_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNetTA.On_Changed
    UpDateDGV()
  End Sub
  Private Sub TbNumberGuestName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberGuestName.KeyDown
    ' The guest search runs only on Enter, not on each keystroke.
    If e.KeyCode = Keys.Enter Then UpDateDGV()
  End Sub
  Private Sub ActiveDPNetGuestName_on_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNetGuestName.On_Changed
    UpDateDGV()
  End Sub
  Private Sub DGV1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellEnter
    ' Errors are ignored, for example when there is no current row.
    On Error Resume Next
    ' Keeps the current row's text colour the same when it is selected as when it is not.
    DGV1.CurrentRow.DefaultCellStyle.SelectionForeColor = DGV1.CurrentRow.DefaultCellStyle.ForeColor
  End Sub
  Private Sub RBArrivalDateWise_CheckedChanged(sender As Object, e As EventArgs) Handles RBArrivalDateWise.CheckedChanged
    If RBArrivalDateWise.Checked = True Then UpDateDGV()
  End Sub
  Private Sub RBBookingDateWise_CheckedChanged(sender As Object, e As EventArgs) Handles RBBookingDateWise.CheckedChanged
    If RBBookingDateWise.Checked = True Then UpDateDGV()
  End Sub
  Private Sub CheckBoxShowOnlytoArrive_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxShowOnlytoArrive.CheckedChanged
    UpDateDGV()
  End Sub
  Private Sub CheckBoxInterNet_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxInterNet.CheckedChanged
    ' GroupBox5 is visible only while the internet filter is on.
    GroupBox5.Visible = CheckBoxInterNet.Checked
    UpDateDGV()
  End Sub
  Private Sub RadioButtonShowBoth_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonShowBoth.CheckedChanged
    If RadioButtonShowBoth.Checked = True Then UpDateDGV()
  End Sub
  Private Sub RadioButtonShowCancelled_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonShowCancelled.CheckedChanged
    If RadioButtonShowCancelled.Checked = True Then UpDateDGV()
  End Sub
  Private Sub RadioButtonShowLive_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonShowLive.CheckedChanged
    If RadioButtonShowLive.Checked = True Then UpDateDGV()
  End Sub
  Private Sub RadioButtonBothConfirmed_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonBothConfirmed.CheckedChanged
    If RadioButtonBothConfirmed.Checked = True Then UpDateDGV()
  End Sub
  Private Sub RadioButtonOnlyConfirmed_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonOnlyConfirmed.CheckedChanged
    If RadioButtonOnlyConfirmed.Checked = True Then UpDateDGV()
  End Sub
  Private Sub RadioButtonTentative_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTentative.CheckedChanged
    If RadioButtonTentative.Checked = True Then UpDateDGV()
  End Sub
  Private Sub ButtonDefault_Click(sender As Object, e As EventArgs) Handles ButtonDefault.Click
    ' Clearing Loaded lets the four resets below run without a query each. A single refresh
    ' follows once Loaded is set again.
    Loaded = False
    CheckBoxInterNet.Checked = False
    CheckBoxShowOnlytoArrive.Checked = False
    RadioButtonBothConfirmed.Checked = True
    RadioButtonShowBoth.Checked = True
    Loaded = True
    UpDateDGV()
  End Sub
  Private Sub ButtonGoForward_Click(sender As Object, e As EventArgs) Handles ButtonGoForward.Click
    ' Changing the value raises ValueChanged, which refreshes the grid for the next day.
    DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
  End Sub
  Private Sub ButtonGoBack_Click(sender As Object, e As EventArgs) Handles ButtonGoBack.Click
    DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
  End Sub
  Private Sub EditDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditDetailsToolStripMenuItem.Click
    ' Nothing happens unless PWCheck returns True or no row is selected.
    If PWCheck(162, 0, 0, "None", 0) = False Then Exit Sub
    If DGV1.CurrentRow Is Nothing Then Exit Sub
    ' Control No. goes into both G_GCNo and G_RS_CtrlNo, and myctrlno into G_RS_myCtrlNo. All
    ' three are set before the modal edit form opens, and the grid is not refreshed after it
    ' closes.
    G_GCNo = DGV1.CurrentRow.Cells("Control No.").Value
    G_RS_CtrlNo = DGV1.CurrentRow.Cells("Control No.").Value
    G_RS_myCtrlNo = DGV1.CurrentRow.Cells("myctrlno").Value
    Frm_ReserveEdit.ShowDialog()
  End Sub
End Class
