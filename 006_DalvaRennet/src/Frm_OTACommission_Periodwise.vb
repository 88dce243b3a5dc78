' Reports the OTA commission entries in a date range. Each entry is joined to one guest per
' checkout day and control number, to that guest's first bill and to the OTA company. BRetrieve
' builds the query from the two date pickers, fills table "1", appends a totals row, formats the
' grid and keeps the query in CRYSQL for printing. Load sets the default range, runs the first
' retrieve and only then sets Started, which the date-control events check. The print button
' passes CRYSQL and the range title to G_Cry.
Public Partial Class Frm_OTACommission_Periodwise
    Dim SQL, SQL1, SQL2 As String
    Dim DR As DataRow, DS As New DataSet
    ''' <summary>
    ''' Stays False until Load has finished its first retrieve, so date events raised while Load
    ''' sets the defaults don't query.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Holds the last query run by BRetrieve, and that query is what ButtonPrint sends to the
    ''' report.
    ''' </summary>
    Dim CRYSQL As String
    Public Sub BRetrieve()

        ' BILLAMOUNT is the billhist total for bh1's cno, minus spldiscount, plus foodbill. RENT
        ' sums rent over every company-1 unsplit bill of the guest's brno. Both depend on the
        ' guest and bh1 aliases defined in the joins.
        SQL2 = "(select (select sum(total) from billhist where cno=billhist1.cno) - spldiscount + foodbill from billhist1 where cno=bh1.cno) BILLAMOUNT," & _
" (select sum(rent) from billhist where cno in (select cno from billhist1 where company=1 and split='N' and brno=guest.brno)) RENT,"

        SQL1 = "otacommission.voucherno,otacommission.commission,otacommission.GST,otacommission.TCS," & _
"(otacommission.commission+otacommission.GST+otacommission.TCS) TotalCommn,otacommission.status,otacommission.grno," & _
"otacommission.usernm,otacommission.cno,otacommission.ctrlno,otacommission.entrydate,otacommission.commrate,otacommission.gstrate," & _
"otacommission.tcsrate"

        SQL = " SELECT otacommission.txndt,gcompany.name OTAName, guest.name GuestName," & SQL2 & SQL1 & _
              ",guest.gno FROM OTACOMMISSION "

        ' Keeps the lowest gno for each (checkout day, otacommctrlno) pair, so a group sharing one
        ' control number gives one row per day instead of one per member. A datediff from a fixed
        ' date turns a datetime into a day number with no time.
        SQL = SQL & " JOIN (select * from guest where gno in " & _
        " (select min(gno) gno  from  guest  " & _
        " where otacommctrlno<>0 and co_date is not null " & _
        "group by datediff(d,'1/1/2000',co_date),otacommctrlno " & _
        ") ) guest "
        ' Matches a commission to a guest by control number and by its txndt falling on the
        ' guest's checkout day.
        SQL = SQL & " ON DATEDIFF(d,'1/1/2000',otacommission.txndt)=datediff(d,'1/1/2000',guest.co_date) and guest.otacommctrlno=otacommission.ctrlno "
        ' bh1 is the lowest cno among the company-1, unsplit bills for the guest's brno.
        SQL = SQL & "join billhist1 bh1 on bh1.cno=(select min(cno) from billhist1 where brno=guest.brno and company=1 and split='N') "
        SQL = SQL & " join gcompany on guest.company=gcompany.comno "
        ' Both bounds are compared as whole days, so every time on the end date is included.
        SQL = SQL & " where datediff(d,'1/1/2000',otacommission.txndt) between datediff(d,'1/1/2000','" & Format(Me.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')" & _
        " and datediff(d,'1/1/2000','" & Format(Me.ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') order by otacommission.txndt"

        Call ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")

        CRYSQL = SQL

        ' The totals row is added only when rows exist. Compute ignores the new row's still-null
        ' cells, so commissions of 100 and 250 give 350 in that row.
        If DS.Tables("1").Rows.Count > 0 Then
            DS.Tables("1").Rows.Add()
            Dim i As Integer = DS.Tables("1").Rows.Count - 1
            DS.Tables("1").Rows(i).Item("commission") = DS.Tables("1").Compute("sum([commission])", "")
            DS.Tables("1").Rows(i).Item("gst") = DS.Tables("1").Compute("sum([gst])", "")
            DS.Tables("1").Rows(i).Item("tcs") = DS.Tables("1").Compute("sum([tcs])", "")
            DS.Tables("1").Rows(i).Item("totalcommn") = DS.Tables("1").Compute("sum([totalcommn])", "")
        End If

        DGV1.DataSource = DS.Tables("1")

        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("status").Visible = False
        DGV1.Columns("grno").Visible = False
        DGV1.Columns("gno").Visible = False
        DGV1.Columns("cno").Visible = False

        DGV1.Columns("txndt").DefaultCellStyle.Format = "dd MMM yyyy HH:mmm"
        DGV1.Columns("BILLAMOUNT").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("RENT").DefaultCellStyle.Format = "#0.00"

        ' These are positions, not names. Index 3 (BILLAMOUNT) through 12 (usernm) follow the
        ' select order, so reordering the select shifts which columns change.
        For i As Integer = 3 To 12
            DGV1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(i).Width = 70
            DGV1.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        DGV1.ColumnHeadersHeight = 100
        DGV1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DGV1.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGV1.Columns("txndt").HeaderText = "Txn. Date"
        DGV1.Columns("OTAName").HeaderText = "OTA Name"
        DGV1.Columns("GuestName").HeaderText = "Guest Name"
        DGV1.Columns("voucherno").HeaderText = "Voucher No."
        DGV1.Columns("commission").HeaderText = "Commn. Amount"
        DGV1.Columns("usernm").HeaderText = "user Name"
        DGV1.Columns("entrydate").HeaderText = "Check-In Date"

        DGV1.Columns("commrate").HeaderText = "Comn Rate"
        DGV1.Columns("gstrate").HeaderText = "GST Rate"
        DGV1.Columns("tcsrate").HeaderText = "TCS Rate"
        DGV1.Columns("TotalCommn").HeaderText = "Total Commn."
        DGV1.Columns("BILLAMOUNT").HeaderText = "Bill Amount"


        Call StopSort(Me.DGV1)

        ' Relies on the totals row being the last grid row.
        If DGV1.Rows.Count > 0 Then DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan
        ' Freezing TotalCommn also freezes every column to its left, which keeps the first ten
        ' columns in place when scrolling.
        DGV1.Columns("TotalCommn").Frozen = True
        Application.DoEvents()

    End Sub

    Private Sub Buttonclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonclose.Click
        Me.Close()
    End Sub

    Private Sub Frm_OTACommission_Periodwise_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Me.WindowState = FormWindowState.Maximized

        ' Reapplies the totals-row highlight each time the form is activated.
        If DGV1.Rows.Count > 0 Then DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan


    End Sub

    Private Sub Frm_OTACommission_Periodwise_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub Frm_OTACommission_Periodwise_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The default range is the last 30 days up to today. These are set while Started is still
        ' False.
        Me.ActiveDPNet1.DP1.Value = Now.AddDays(-30)
        ActiveDPNet1.DP2.Value = Today
        BRetrieve()
        Application.DoEvents()
        Started = True

    End Sub

    Private Sub ButtonRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetrieve.Click

        BRetrieve()

    End Sub
    Private Sub ActiveDPNet1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.Load

    End Sub
    ''' <summary>
    ''' Date changes re-query only after Load has finished.
    ''' </summary>
    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed

        If Not Started Then Exit Sub
        BRetrieve()

    End Sub
    Private Sub ActiveDPNet1_On_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ActiveDPNet1.On_KeyDown

        If Not Started Then Exit Sub
        BRetrieve()

    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click

        With G_Cry
            ' Crystr is the same query the grid shows. The grid's added totals row isn't part of
            ' it.
            .CryNo = 118
            .Crystr = Me.CRYSQL
            .CryPara1 = Module1.GetCOName(1)
            .CryTitle = "Report on OTA Commission Account - Period " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " - " & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()


    End Sub
End Class
