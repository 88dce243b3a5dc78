' Builds a day-by-day business collection report for one company over a date range, pulling bills,
' no-shows, outlet sales, banquets, travel desk chalans, advances and on-account receipts into one
' grid with a totals row. Generate assembles a single UNION query into the form-level SQL field,
' loads it, appends totals and formats the grid. It reruns whenever the company, the date range or
' the Generate button changes. mCompany carries the selected company into every query section, and
' Print hands the last built SQL and the date range to the shared report viewer, so Generate must
' have run before printing.
Imports JalroDex
Public Class frm_mis2
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every activation, not only the first, so the form returns to maximized whenever it
    ''' regains focus.
    ''' </summary>
    Private Sub frm_mis2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Releases the form and the grid data it holds once it is closed.
    ''' </summary>
    Private Sub frm_mis2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Holds the last query Generate built; ButtonPrint reuses this text, so the print matches the
    ''' grid only while nothing has changed since the last Generate.
    ''' </summary>
    Dim SQL As String
    ''' <summary>
    ''' Company code pasted into every query section; it is 0 until the load handler or a company
    ''' selection sets it.
    ''' </summary>
    Dim mCompany As Integer
    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Generate()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole report on each call; the local DS here is a fresh DataSet per run,
    ''' separate from the form-level DS that holds the company list.
    ''' </summary>
    Sub Generate()
        Dim DS As New DataSet, I As Integer
        Cursor = Cursors.WaitCursor
        ' Both dates go into the SQL as quoted text in dd MMM yyyy form, such as 05 Mar 2024, and
        ' the server parses them.
        Dim tdt As String = Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy")
        Dim tdt1 As String = Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")

        ' Every section compares dates as whole-day counts from 1 Jan 2000, so time of day is
        ' ignored and BETWEEN includes both end dates; a bill at 2 Jan 2000 15:30 has DDIFF 1.
        ' Bill amount is the billhist total for the same cno, less advance and spldiscount, plus
        ' foodbill, plus room dues for the guest on the first billhist row of that cno: totals
        ' 5000, advance 1000, discount 200, food 300, dues 400 give 4500. The two halves differ
        ' only in taking split N or Y rows and dues.
        SQL = "select Method=1 ,'COUT' [TYPE], datediff(d,'1/1/2000',txndt) DDIFF,[Split-Main]=case when split='N' then 'main' when split='Y' then 'SPLIT' when split='F' then 'Complementary' end ,Txndt,bno,case when mop=0 then amt else 0 end cash,case when mop=1 then amt else 0 end creditcard,case when mop=2 then amt else 0 end billrec,case when mop=3 then amt else 0 end glac,case when mop=4 then amt else 0 end roomac,case when mop=5 then amt else 0 end complimentary  from (" & _
        "select billhist1.txndt,split,billhist1.bno,billhist1.mop,amt=(select sum(total) from billhist where billhist.cno=billhist1.cno)-advance-spldiscount+foodbill  + isnull((select sum(amount) amount from roomdues where split='N' and gno=(select top 1 gno from billhist where cno=billhist1.cno)),0) from " & _
        "billhist1 WHERE billhist1.split='N' and BILLHIST1.COMPANY=" & mCompany & " and datediff(d,'1/1/2000',billhist1.txndt) between datediff(d,'1/1/2000','" & tdt & "') and datediff(d,'1/1/2000','" & tdt1 & "') ) a " & _
        " union select Method=1 ,'COUT', datediff(d,'1/1/2000',txndt),Split=case when split='N' then 'main' when split='Y' then 'SPLIT' when split='F' then 'Complementary' end ,Txndt,bno,case when mop=0 then amt else 0 end cash,case when mop=1 then amt else 0 end creditcard,case when mop=2 then amt else 0 end billrec,case when mop=3 then amt else 0 end glac,case when mop=4 then amt else 0 end roomac,case when mop=5 then amt else 0 end complimentary  from (" & _
        "select billhist1.txndt,split,billhist1.bno,billhist1.mop,amt=(select sum(total) from billhist where billhist.cno=billhist1.cno)-advance-spldiscount+foodbill  + isnull((select sum(amount) amount from roomdues where split='Y' and gno=(select top 1 gno from billhist where cno=billhist1.cno)),0) from " & _
        "billhist1 WHERE billhist1.split='Y' and BILLHIST1.COMPANY=" & mCompany & " and datediff(d,'1/1/2000',billhist1.txndt) between datediff(d,'1/1/2000','" & tdt & "') and datediff(d,'1/1/2000','" & tdt1 & "') ) a "
        ' Column names come from the first SELECT, so later sections fill cash, creditcard,
        ' billrec, glac, roomac and complimentary by position, not by their own aliases. This
        ' no-show section and the restaurant advance section test 1 against the company, so they
        ' return rows only when company 1 is selected. UNION also drops rows that match in every
        ' column.
        SQL = SQL & "union " & _
         "select 2,'NOSHOW',datediff(d,'1/1/2000',txndt)," & _
        "'noshow'+sptbrs.name,sptbrs_noshow.txndt,sno,case when mop=1 then amount else 0 end, case when mop=2 then amount else 0 end, " & _
        "case when mop=3 then amount else 0 end, case when mop=4 then amount else 0 end, case when mop=5 then 0 else 0 end, " & _
        "case when mop=6 then 0 else 0 end from sptbrs_noshow join sptbrs on sptbrs.ctrlno=sptbrs_noshow.ctrlno where " & _
        "datediff(d,'1/1/2000',sptbrs_noshow.txndt) between datediff(d,'1/1/2000','" & tdt & "') and datediff(d,'1/1/2000','" & tdt1 & "') and 1=" & mCompany & " "

        ' Grouped by day and outlet, giving one row per outlet per day, with name and date taken
        ' through min() as they are not grouped. Only outlets listed for the company in
        ' co_rest_ol1 are counted.
        SQL = SQL & " union select 3,'SERVICE A',datediff(d,'1/1/2000',txndt),min(outlet.name),min(txndt),0,cash=sum(case when pmode=1 then finalamt else 0 end),rs=sum(case when pmode=5 then finalamt else 0 end),br=sum(case when pmode=3 then finalamt else 0 end),gl=sum(case when pmode=4 then finalamt else 0 end),cr=sum(case when pmode=2 then finalamt else 0 end),comp=sum(case when pmode=6 then finalamt else 0 end) " & _
                    " from kithist1 join outlet on kithist1.outlet=outlet.code where datediff(d,'1/1/2000',txndt)   between  datediff(d,'1/1/2000','" & tdt & "') and  datediff(d,'1/1/2000','" & tdt1 & "') and outlet in (select ocode from co_rest_ol1 where cocode=" & mCompany & ")  group by datediff(d,'1/1/2000',txndt),outlet "

        ' Grouped by day only, so all of the company's phone outlets merge into one row per day,
        ' named by the lowest outlet name.
        SQL = SQL & " union select 4,'SERVICE B',datediff(d,'1/1/2000',txndt),min(phoutlet.name) outlet,min(txndt) txndt,0,cash=sum(case when pmode=1 then finalamt else 0 end) ,rs=sum(case when pmode=2 then finalamt else 0 end) ,br=sum(case when pmode=3 then finalamt else 0 end) ,gl=sum(case when pmode=4 then finalamt else 0 end) ,cr=sum(case when pmode=5 then finalamt else 0 end) ,comp=sum(case when pmode=6 then finalamt else 0 end)  " & _
                " from phone join phoutlet on phoutlet.OUTLET = phone.outlet  " & _
                " where datediff(d,'1/1/2000',txndt) between  datediff(d,'1/1/2000','" & tdt & "') and datediff(d,'1/1/2000','" & tdt1 & "') " & _
                " and phoutlet.outlet in (select outlet from phoutlet where company=" & mCompany & ") group by datediff(d,'1/1/2000',txndt) "

        ' Any banquet advance is subtracted from the bill. A 10000 bill with a 4000 advance shows
        ' 6000, and a bill with no advance shows in full. Banquet mop codes are those of dbo.mop (0 cash,
        ' 1 card, 2 bill receivable, 3 GL, 4 room a/c), and 6 is complimentary.
        SQL = SQL & " union select 5,'BANQUET',datediff(d,'1/1/2000',min(billdate)),min(banquet.name) name,min(billdate),min(banquet.ctrlno) ctrlno,cash=sum(case when BANQUET.MOP=0 then billamount else 0 end) ,cr=sum(case when BANQUET.MOP=1 then billamount else 0 end) ,br=sum(case when BANQUET.MOP=2 then billamount else 0 end) ,gl=sum(case when BANQUET.MOP=3 then billamount else 0 end) ,rs=sum(case when BANQUET.MOP=4 then billamount else 0 end) ,comp=sum(case when BANQUET.MOP=6 then billamount else 0 end) from " & _
             "(SELECT BANQUET.NAME,BANQUET.BNQNO,BANQUET.CTRLNO,BILLDATE,BANQUET.MOP,BILLAMOUNT  - ISNULL((SELECT SUM(AMOUNT) FROM BANQADV WHERE BANQADV.BNQCTRLNO=BANQUET.CTRLNO),0) BILLAMOUNT FROM BANQUET WHERE datediff(d,'1/1/2000',billdate)  between  datediff(d,'1/1/2000','" & tdt & "') and datediff(d,'1/1/2000','" & tdt1 & "') and bnqno in  (select bnqno from banqmaster where company=" & mCompany & " )) AS BANQUET group by BANQUET.CTRLNO"

        ' Travel desk rows are grouped by final date, and the bill formula depends on the value
        ' dbo.ttsttype returns. Travel desk mop codes are those the ticketing chalan saves (0 cash,
        ' 1 travel agent, on account as a bill receivable, 2 GL), and 6 is complimentary.
        SQL = SQL & " union select 6,'TRAVELDESK',datediff(d,'1/1/2000',billdate),min(name),min(billdate),min(chlno),cash=sum(case when chalan.MOP=0 then billamount else 0 end) ,cr=0 ,br=sum(case when chalan.MOP=1 then billamount else 0 end) ,gl=sum(case when chalan.MOP=2 then billamount else 0 end) ,rs=0 ,comp=sum(case when chalan.MOP=6 then billamount else 0 end) from " & _
                "(select mop,name,finaldate billdate,chlno,billamount=case when dbo.ttsttype(outlet,stype)=0 then finalbasic+otherchgs-discount+finalbata else finalbasic+otherchgs+finalbata-(finalbasic_t+finalbata_t+discount) end + finaltax from chalan where datediff(d,'1/1/2000',finaldate) between   datediff(d,'1/1/2000','" & tdt & "') and datediff(d,'1/1/2000','" & tdt1 & "')" & _
                " and outlet in (select outlet from toutlet where company=" & mCompany & "))  chalan group by billdate"

        'ADVANCE Start Here
        SQL = SQL & " union select 7,'Advance',datediff(d,'1/1/2000',Txndt),name,txndt,ano,case when mop=1 then amount else 0 end,case when mop=2 then amount else 0 end,case when mop=3 then amount else 0 end,case when mop=4 then amount else 0 end,case when mop=5 then amount else 0 end,case when mop=6 then amount else 0 end  from advance join guest on guest.gno=advance.gno where datediff(d,'1/1/2000',txndt) between   datediff(d,'1/1/2000','" & tdt & "') and datediff(d,'1/1/2000','" & tdt1 & "') and advance.company=" & mCompany
        'ADVANCE END
        'RESTAURANT ADVANCE Start Here
        SQL = SQL & " union select 8,'Res.Advance',datediff(d,'1/1/2000',Txndt),name,txndt,receiptno,case when  mop=1 then amount else 0 end,case when  mop=2 then amount else 0 end,case when  mop=3 then amount else 0 end,case when  mop=4 then amount else 0 end,case when  mop=5 then amount else 0 end,case when  mop=6 then amount else 0 end from sptbrs_ad join sptbrs on sptbrs.ctrlno=sptbrs_ad.ctrlno where datediff(d,'1/1/2000',txndt) between   datediff(d,'1/1/2000','" & tdt & "') and datediff(d,'1/1/2000','" & tdt1 & "') and 1=" & mCompany
        'RESTAURANT ADVANCE END
        'BANQUET ADVANCE Start Here
        SQL = SQL & " union select 9,'Banq.Advance',datediff(d,'1/1/2000',Txndt),name,txndt,advrno,case when banqadv.mop=0  then amount else 0 end, case when banqadv.mop=1 then amount else 0 end,case when banqadv.mop=2 then amount else 0 end,case when banqadv.mop=3 then amount else 0 end,case when banqadv.mop=5 then amount else 0 end,case when banqadv.mop=6 then amount else 0 end from banqadv join banquet on banquet.ctrlno=banqadv.bnqctrlno where datediff(d,'1/1/2000',txndt) between   datediff(d,'1/1/2000','" & tdt & "') and datediff(d,'1/1/2000','" & tdt1 & "') and bnqctrlno in (Select ctrlno from banquet where bnqno in (select bnqno from banqmaster where company=" & mCompany & "))"
        'ACCOUNT RECEIPT Start Here
        SQL = SQL & " union select 10,'ON A/C Receipt',datediff(d,'1/1/2000',Txndt),(select cgp_desc from glprimld where fy=onacrc.fy and cgp_actno=onacrc.txnglno),txndt,onacrcno ,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end,ddch=case when mop=3 then amount else 0 end ,glaccts=case when mop=4 then amount else 0 end ,'','' from onacrc where company= " & mCompany & " and  datediff(d,'1/1/2000',txndt) between   datediff(d,'1/1/2000','" & tdt & "') and datediff(d,'1/1/2000','" & tdt1 & "')"
        ' By this point the query also covers travel desk chalans summed per final date, guest
        ' advances, restaurant and banquet advances, and on-account receipts, each limited to the
        ' company and date range; the result lands in table 1 of DS.
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        ' The totals row is added only when the query returned data, so an empty range shows an
        ' empty grid with no totals.
        If DS.Tables("1").Rows.Count > 0 Then
            ' The blank row is added before summing; Compute's sum skips its null cells, so each
            ' total covers only the fetched rows.
            DS.Tables("1").Rows.Add()
            I = DS.Tables("1").Rows.Count - 1
            ' Each Compute sums one payment column over the whole table; DataTable column lookup
            ' ignores case here, so Creditcard and creditcard name the same column.
            DS.Tables("1").Rows(I)("Cash") = DS.Tables("1").Compute("sum([cash])", "")
            DS.Tables("1").Rows(I)("Creditcard") = DS.Tables("1").Compute("sum([Creditcard])", "")
            DS.Tables("1").Rows(I)("BillRec") = DS.Tables("1").Compute("sum([Billrec])", "")
            DS.Tables("1").Rows(I)("glac") = DS.Tables("1").Compute("sum([glac])", "")
            DS.Tables("1").Rows(I)("roomac") = DS.Tables("1").Compute("sum([roomac])", "")
            DS.Tables("1").Rows(I)("complimentary") = DS.Tables("1").Compute("sum([complimentary])", "")

        End If
        ' Binding replaces the previous run's rows; the column settings below come after it, since
        ' the columns exist only once the table is bound.
        DGV1.DataSource = DS.Tables("1")
        ' The day count and section number stay in the table but are hidden, as Txndt and TYPE
        ' already show the date and the source.
        DGV1.Columns("DDIFF").Visible = False
        DGV1.Columns("Method").Visible = False
        DGV1.Columns("Txndt").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("cash").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("cash").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("creditcard").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("creditcard").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("billrec").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("billrec").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("glac").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("glac").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("roomac").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("roomac").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("complimentary").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("complimentary").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        StopSort(DGV1)
        ' Highlights the last grid row, which is the totals row whenever the query returned data.
        If DGV1.Rows.Count > 0 Then
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        End If
        Cursor = Cursors.Default
        ' Printing is enabled only after a run, so SQL holds a query by the time Print is used.
        ButtonPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Form-level DataSet whose table 2 is bound to PbCompany, so it stays alive while the form is
    ''' open.
    ''' </summary>
    Dim DS As New DataSet
    Private Sub frm_mis2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from company order by company", "2", 10000000, 0, "org")
        With PbCompany
            .DataSource = DS.Tables("2")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        ' After SetIndex picks the first entry, mCompany is set to 1 whatever code that entry
        ' carries.
        SetIndex(PbCompany, 0)
        mCompany = 1
    End Sub

    ''' <summary>
    ''' Each change of company reruns the report at once.
    ''' </summary>
    Private Sub PbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PbCompany.SelectedIndexChanged
        ' If SelectedValue cannot be converted, such as while the list is still being bound, the
        ' error is ignored and mCompany keeps its previous value; Generate still runs.
        On Error Resume Next
        mCompany = CInt(PbCompany.SelectedValue)
        On Error GoTo 0
        Generate()
    End Sub

    Private Sub ActiveDPNet1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.Load

    End Sub

    ''' <summary>
    ''' Each change in the date picker reruns the report for the new range.
    ''' </summary>
    Private Sub ActiveDPNet1_On_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        Generate()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        G_Cry.CryNo = 123
        ' The viewer receives the query text from the last Generate, with the company name and a
        ' title holding both dates, not the grid's rows.
        G_Cry.Crystr = SQL
        G_Cry.CryPara1 = GetCOName(mCompany)
        G_Cry.CryPara2 = "Business -" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
