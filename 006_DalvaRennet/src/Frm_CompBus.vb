''' <summary>
''' Shows a grid of guest business totals grouped either by company or by marketing manager, for
''' guests whose check-out date falls in a chosen range, and can send the same figures to a report
''' viewer. The form's controls (radio buttons, days box, date picker, tax-detail checkbox) each
''' trigger MakeGrid, which builds the SQL, runs it, appends a total row and formats the grid.
''' MakeGrid saves its unsorted query in SQLPrint, and the print button reuses that saved query.
''' MakeSQLNew builds the wider manager query with rent, GST and service columns into the shared
''' SQLNEW field. The Started flag stays False until Load has set the default dates, so events
''' raised before then do nothing.
''' </summary>
Public Class Frm_CompBus

    Dim Started As Boolean
    Dim SQLNEW, SQLPrint As String

    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click
        MakeGrid()
    End Sub
    Sub MakeGrid()
        ' Guard against control events that fire before Load has set the dates, including the date
        ' changes made in Load itself, so no query runs with unset values.
        If Started = False Then Exit Sub
        CBTAXDetails.Visible = RBMM.Checked

        Dim SQL As String
        Dim Ds As New DataSet
        Dim SQLOrderBy As String
        If RBDays.Checked = True Then SQLOrderBy = " order by days" Else If RBAmount.Checked = True Then SQLOrderBy = " order by amount" Else SQLOrderBy = " order by name"

        ' Company mode sums male+female heads per booking (shown as PAX), drops company 0 through
        ' company > 0 and the inner join to gcompany, and groups by company. Days is the count of
        ' billhist rows with non-zero rent per bill, taking the largest per booking and summing
        ' per group. Dates are compared as whole day counts from a fixed base, so both ends of the
        ' range are included and the time of day is ignored. Val turns empty or non-numeric text
        ' into 0, which makes the days filter keep every row.
        If RBCo.Checked = True Then
            SQL = "select min(gcompany.name) name,sum(days) Days,sum(guest.guests) Guestsx,sum(total) Amount from (select brno,min(company) company,min(co_date) co_date,sum(male+female) guests from guest group by brno) guest  join gcompany on comno=guest.company join (select sum(addamt+total) total , brno,max(days) days from ( select billhist1.cno,foodbill-spldiscount addamt,total,brno ,(select count(rent) from billhist where rent<>0 and cno=billhist1.cno) days from billhist1 join (select sum(total) total,cno from billhist group by cno) bh on billhist1.cno=bh.cno where billhist1.split in (' ','Y','N') ) a group by brno) bhmain on bhmain.brno=guest.brno where guest.brno is not  null and guest.company > 0  and  datediff(d,'1/1/90',guest.co_date) between datediff(d,'1/1/90','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')  and days >=" & Val(TBDays.Text) & " group by guest.company "
        Else
            SQL = "select min(mktmgr.name)   name,sum(days) Days,count(guest.brno) Guestsx,sum(total) Amount from  (select brno,min(company) company,min(co_date) co_date,sum(male+female) guests,min(mktmgr) mktmgr from guest group by brno) guest  join (select ctrlno,name from mktmgr union select 0,'No Marketing Manager') mktmgr  on mktmgr.ctrlno=guest.mktmgr join (select sum(addamt+total) total , brno,max(days) days from ( select billhist1.cno,foodbill-spldiscount addamt,total,brno ,(select count(rent) from billhist where rent<>0 and cno=billhist1.cno) days from billhist1 join (select sum(total) total,cno from billhist group by cno) bh on billhist1.cno=bh.cno where billhist1.split in (' ','Y','N') ) a group by brno) bhmain on bhmain.brno=guest.brno where guest.brno is not  null and  datediff(d,'1/1/90',guest.co_date) between datediff(d,'1/1/90','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and days >=" & Val(TBDays.Text) & " group by guest.mktmgr "
            ' Rebuilt on every manager refresh so SQLNEW uses the current dates and days filter,
            ' even when the checkbox is off.
            MakeSQLNew()
            If CBTAXDetails.Checked = True Then SQL = SQLNEW
        End If
        ' Keep the query before sorting so printing can add its own order by.
        SQLPrint = SQL
        SQL = "select * from (" & SQL & ") ab " & SQLOrderBy & IIf(RBDEC.Checked = True, " desc", "")
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        ExecuteSQLDs(Ds, SQL, "grid1", 10000000, 0, "org")
        Cursor = Cursors.Default
        Application.DoEvents()
        If RBCo.Checked = True Then
            ' The total row is added after the database sort, so it stays last. Its values follow
            ' the column order name, Days, Guestsx, Amount. The row count check stops a total row
            ' from being added to an empty result.
            If Ds.Tables("grid1").Rows.Count > 0 Then Ds.Tables("grid1").Rows.Add("Total : ", Ds.Tables("grid1").Compute(" sum(days) ", ""), Ds.Tables("grid1").Compute(" sum(guestsx) ", ""), Ds.Tables("grid1").Compute(" sum(Amount) ", ""))
        Else
            If (CBTAXDetails.Checked = True) Then
                ' Tax-detail mode adds its nine extra columns to the total row, in the same order
                ' as the select list in MakeSQLNew.
                If Ds.Tables("grid1").Rows.Count > 0 Then Ds.Tables("grid1").Rows.Add("Total : ", Ds.Tables("grid1").Compute(" sum(days) ", ""), Ds.Tables("grid1").Compute(" sum(guestsx) ", ""), Ds.Tables("grid1").Compute(" sum(Amount) ", ""), Ds.Tables("grid1").Compute(" sum(Rent) ", ""), Ds.Tables("grid1").Compute(" sum(GST) ", ""), Ds.Tables("grid1").Compute(" sum(Rent_Tax_Total) ", ""), Ds.Tables("grid1").Compute(" sum(ServiceAmt_FromBills) ", ""), Ds.Tables("grid1").Compute(" sum(ServiceAmt_Fromoutletsales) ", ""), Ds.Tables("grid1").Compute(" sum(Service_A_Amt) ", ""), Ds.Tables("grid1").Compute(" sum(Service_A_Tax) ", ""), Ds.Tables("grid1").Compute(" sum(Service_B_Amt) ", ""), Ds.Tables("grid1").Compute(" sum(Service_B_Tax) ", ""))
            Else
                If Ds.Tables("grid1").Rows.Count > 0 Then Ds.Tables("grid1").Rows.Add("Total : ", Ds.Tables("grid1").Compute(" sum(days) ", ""), Ds.Tables("grid1").Compute(" sum(guestsx) ", ""), Ds.Tables("grid1").Compute(" sum(Amount) ", ""))
            End If
        End If

        Grid1.DataSource = Ds.Tables("grid1")

        Grid1.Columns(0).Width = 300
        Grid1.Columns(1).Width = 80
        Grid1.Columns(2).Width = 80
        Grid1.Columns(3).Width = 150
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Starting at index 3 formats Amount and every tax-detail column after it to two decimals,
        ' for example 1234.5 shows as 1234.50.
        For i As Integer = 3 To Grid1.Columns.Count - 1
            Grid1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Grid1.Columns(i).DefaultCellStyle.Format = "#0.00"
        Next
        ' The same column holds head counts in company mode and booking counts in manager mode, so
        ' the header text changes with the mode.
        If RBCo.Checked = True Then Grid1.Columns("Guestsx").HeaderText = "PAX" Else Grid1.Columns("Guestsx").HeaderText = "Visits"
        ' Highlights the last row, which is the total row added above. For example, 3 data rows
        ' plus the total gives 4 rows, and index 3 turns red.
        If Grid1.Rows.Count > 1 Then Grid1.Rows(Grid1.RowCount - 1).DefaultCellStyle.BackColor = Color.Red
        StopSort(Grid1)
    End Sub

    Private Sub TBDays_TextChanged(sender As Object, e As EventArgs) Handles TBDays.TextChanged
        MakeGrid()
    End Sub

    Private Sub ActiveDPNet1_on_Changed(sender As Object, e As EventArgs) Handles ActiveDPNet1.On_Changed
        MakeGrid()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_CompBus_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form returns to maximized each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_CompBus_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' opt only chooses the alias of the count column: 0 gives Guestsx, which the grid code
    ''' expects, and 1 gives Visits for printing.
    ''' </summary>
    Sub MakeSQLNew(Optional ByVal opt As Integer = 0)
        ' Outlet and phone totals come through left joins, so bookings without them give NULL.
        ' isnull turns those into 0 in the combined outlet figure, while the separate Service_A/B
        ' columns sum only the non-null values.
        SQLNEW = "select min(mktmgr.name)   name,sum(days) Days,count(guest1.brno) " & IIf(opt = 0, "Guestsx", "Visits") & ",sum(total) Amount,sum(rent) Rent ,sum(tax) GST ,sum(rent+tax) Rent_TAX_Total,sum(samt) ServiceAmt_FromBills,sum(isnull(SA1amt,0)+isnull(sa1tax,0)+isnull(servicebamt,0)+isnull(servicebtax,0)+isnull(roamt,0)) ServiceAmt_fromOutletSales,sum(SA1amt) Service_A_Amt,sum(SA1Tax) Service_A_Tax,sum(serviceBamt) Service_B_Amt,sum(serviceBtax) Service_B_Tax from  "
        SQLNEW &= " (select brno,min(company) company,min(co_date) co_date,sum(male+female) guests,min(mktmgr) mktmgr from guest group by brno) guest1  "
        ' Outlet sales are limited to pmode 2 and splits other than C and F. They are first
        ' totalled per kitchen bill (qty*rate plus service charge, and tax plus st), then per
        ' booking.
        SQLNEW &= " left join (select brno,sum(isnull(amt,0)) SA1amt,sum(isnull(st,0)) SA1Tax,sum(isnull(roamt,0)) roamt from (select min(brno) brno,min(kithist1.gno) gno ,sum((qty*rate)+kithist.sc) amt,sum(tax+kithist.st) st,min(roamt) roamt from kithist join kithist1 on kithist.bno=kithist1.bno join guest on kithist1.gno=guest.gno where split not in ('C','F') and pmode=2 group by kithist.bno) a group by brno) kh on kh.brno=guest1.brno"
        ' Phone charges with pmode 2 and a non-zero final amount are split into a net part
        ' (finalamt minus stamt) and a tax part, then summed per booking.
        SQLNEW &= " left join (select brno,sum(isnull(servicebamt,0)) servicebamt,sum(isnull(servicebtax,0)) servicebtax from (select brno,(isnull(finalamt,0)-isnull(stamt,0)) ServiceBAmt,isnull(stamt,0) ServiceBTax from phone left join guest on phone.gno=guest.gno where pmode=2 and finalamt<>0 ) a group by brno) s2 on s2.brno=guest1.brno"
        ' The union adds an id 0 row so guests with manager 0 are labelled 'No Marketing Manager'
        ' and are not left unnamed.
        SQLNEW &= " left join (select ctrlno,name from mktmgr union select 0,'No Marketing Manager') mktmgr  on mktmgr.ctrlno=guest1.mktmgr "
        ' Rent is rent minus discount plus extra bed and food per bill, plus foodbill minus
        ' spldiscount. Because the where clause tests days, bookings with no matching bill history
        ' have NULL days and are dropped even though this join is a left join.
        SQLNEW &= " left join (select sum(addamt+total) total ,sum(addamt+rent) Rent ,sum(tax) tax , sum(samt) samt, brno,max(days) days from ( select billhist1.cno,foodbill-spldiscount addamt,total,rent,tax,samt,brno ,(select count(rent) from billhist where rent<>0 and cno=billhist1.cno) days from billhist1 join (select sum(rent-discount+extrabed+food) rent, sum(total) total,sum(lt+foodgst+exbedGST) tax, sum(item1+item2+item3+item4+item5+item6+item7+item8+item9+item10) samt ,cno from billhist group by cno) bh on billhist1.cno=bh.cno where billhist1.split in (' ','Y','N') ) a group by brno) bhmain on bhmain.brno=guest1.brno where guest1.brno is not  null and "
        SQLNEW &= " datediff(d,'1/1/90',guest1.co_date) between datediff(d,'1/1/90','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and days >=" & Val(TBDays.Text)
        SQLNEW &= " group by guest1.mktmgr"
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        Dim SQL As String
        Dim SQLOrderBy As String
        If RBDays.Checked = True Then SQLOrderBy = " order by days" Else If RBAmount.Checked = True Then SQLOrderBy = " order by amount" Else SQLOrderBy = " order by name"

        If RBCo.Checked = True Then
            SQL = "select min(gcompany.name) name,sum(days) Days,sum(guest.guests) visits,sum(total) Amount from (select brno,min(company) company,min(co_date) co_date,sum(male+female) guests from guest group by brno) guest  join gcompany on comno=guest.company join (select sum(addamt+total) total , brno,max(days) days from ( select billhist1.cno,foodbill-spldiscount addamt,total,brno ,(select count(rent) from billhist where rent<>0 and cno=billhist1.cno) days from billhist1 join (select sum(total) total,cno from billhist group by cno) bh on billhist1.cno=bh.cno where billhist1.split in (' ','Y','N') ) a group by brno) bhmain on bhmain.brno=guest.brno where guest.brno is not  null and guest.company > 0  and  datediff(d,'1/1/90',guest.co_date) between datediff(d,'1/1/90','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')  and days >=" & Val(TBDays.Text) & " group by guest.company "
        Else
            If CBTAXDetails.Checked = True Then
                MakeSQLNew(1)
                SQL = SQLNEW
            Else
                SQL = "select min(mktmgr.name)   name,sum(days) Days,count(guest.brno) visits,sum(total) Amount from  (select brno,min(company) company,min(co_date) co_date,sum(male+female) guests,min(mktmgr) mktmgr from guest group by brno) guest  join mktmgr on mktmgr.ctrlno=guest.mktmgr join (select sum(addamt+total) total , brno,max(days) days from ( select billhist1.cno,foodbill-spldiscount addamt,total,brno ,(select count(rent) from billhist where rent<>0 and cno=billhist1.cno) days from billhist1 join (select sum(total) total,cno from billhist group by cno) bh on billhist1.cno=bh.cno where billhist1.split in (' ','Y','N') ) a group by brno) bhmain on bhmain.brno=guest.brno where guest.brno is not  null and guest.company > 0  and  datediff(d,'1/1/90',guest.co_date) between datediff(d,'1/1/90','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and days >=" & Val(TBDays.Text) & " group by guest.mktmgr "
            End If

        End If
        ' The printed query is the one MakeGrid last built for the grid, with the count column
        ' renamed for the report.
        SQLPrint = SQLPrint.Replace("Guestsx", "visits")
        SQL = "select * from (" & SQLPrint & ") ab " & SQLOrderBy & IIf(RBDEC.Checked = True, " desc", "")
        ' Report 115 is used only for manager mode with tax details. Every other combination uses
        ' report 20.
        G_Cry.CryNo = IIf(RBMM.Checked = True, IIf(CBTAXDetails.Checked = True, 115, 20), 20)
        G_Cry.Crystr = SQL
        G_Cry.CryStr1 = "Period From " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        ' Passes 1 for company grouping and 2 for manager grouping.
        G_Cry.CryPara1 = IIf(RBCo.Checked = True, 1, 2)
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub Frm_CompBus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = bom(Now.AddMonths(-1))
        ActiveDPNet1.DP2.Value = EOM(Now.AddMonths(-1))
        Started = True
        MakeGrid()
    End Sub

    Private Sub RBCo_CheckedChanged(sender As Object, e As EventArgs) Handles RBCo.CheckedChanged
        MakeGrid()
    End Sub

    Private Sub RBMM_CheckedChanged(sender As Object, e As EventArgs) Handles RBMM.CheckedChanged
        MakeGrid()
    End Sub

    Private Sub RBName_CheckedChanged(sender As Object, e As EventArgs) Handles RBName.CheckedChanged
        MakeGrid()
    End Sub

    Private Sub RBAmount_CheckedChanged(sender As Object, e As EventArgs) Handles RBAmount.CheckedChanged
        MakeGrid()
    End Sub

    Private Sub RBDays_CheckedChanged(sender As Object, e As EventArgs) Handles RBDays.CheckedChanged
        MakeGrid()
    End Sub

    Private Sub RBASC_CheckedChanged(sender As Object, e As EventArgs) Handles RBASC.CheckedChanged
        MakeGrid()
    End Sub

    Private Sub RBDEC_CheckedChanged(sender As Object, e As EventArgs) Handles RBDEC.CheckedChanged
        MakeGrid()
    End Sub

    Private Sub CBTAXDetails_CheckedChanged(sender As Object, e As EventArgs) Handles CBTAXDetails.CheckedChanged
        MakeGrid()
    End Sub
End Class
