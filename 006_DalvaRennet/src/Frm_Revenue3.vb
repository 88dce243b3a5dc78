' Builds a revenue report of bills from table billhist1 whose transaction date falls in the range
' chosen in ActiveDPNet1, keeping only rows with company 1 and split 'N'. Generate runs a detail
' query and a one-row totals query, both wrapped around the same per-bill derived query, and binds
' them to DGV1 and DGV2 with matching column widths so the totals sit under the detail columns.
' ButtonPrint_Click builds a similar query with numeric rather than text columns and hands it,
' with a period caption, to the shared report viewer through G_Cry. Nothing is kept between calls;
' each button rebuilds its SQL from the current picker values.
Imports System.Data
Imports System.Drawing.Printing
Public Class Frm_Revenue3
    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form is disposed as soon as it closes, whether closed by ButtonExit or by the window's
    ''' close box.
    ''' </summary>
    Private Sub Frm_Revenue3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Generate()

    End Sub
    ''' <summary>
    ''' Fills both grids for the chosen period, showing a wait cursor until binding and formatting
    ''' finish.
    ''' </summary>
    Sub Generate()
        Me.Cursor = Cursors.WaitCursor
        Dim dsa As New DataSet
        Dim strsql As String
        Dim strsql1 As String
        Dim strsql2 As String
        ' The inner query adds per-bill fields to every billhist1 row. Nights counts billhist rows
        ' with nonzero rent for the same cno. Guest details come from the first guest row for the
        ' bill's brno, and check-in is the earliest ci_date. Totalamt is the billhist totals plus
        ' foodbill, minus spldiscount, plus that bill's roomdues for the same company and split.
        ' Advances are split on whether the narration contains "Head": those go to hoadvance, the
        ' rest go to ouradvance.
        strsql = "select nights=(select count(*) from billhist where rent<>0 and cno=billhist1.cno),*,rno=(select top 1 rno from guest where brno=billhist1.brno),gname=(select top 1 name from guest where brno=billhist1.brno),adults=(select sum(male+female) from guest where brno=billhist1.brno),child=(select sum(child) from guest where brno=billhist1.brno), compname=case when isnull((select top 1 company from guest where brno=billhist1.brno),0)=0 then 'Individula' else (select name from gcompany where comno=(select top 1 company from guest where brno=billhist1.brno)) end ,cid=(select min(ci_date) from guest where brno=billhist1.brno),totalamt=(select sum(total) from billhist where cno=billhist1.cno)+foodbill-spldiscount + isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0),otherroomdues = isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0),hoadvance=isnull((select sum(amount) from advance where company=billhist1.company and split=billhist1.split and patindex('%Head%',narration)<>0 and gno in (select gno from guest where brno=billhist1.brno)),0),"
        ' Finalamt is totalamt less the row's own advance column. The date filter compares
        ' whole-day counts from a fixed base date, so the time of day in txndt is ignored.
        strsql = strsql & "ouradvance = isnull((select sum(amount) from advance where company=billhist1.company and split=billhist1.split and patindex('%Head%',narration)=0 and gno in (select gno from guest where brno=billhist1.brno)),0),finalamt=(select sum(total) from billhist where cno=billhist1.cno)+foodbill-spldiscount + isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0)-advance from billhist1 where datediff(d,'1/1/90',txndt) between "
        ' Both ends are inclusive: if DP2 is 10 Mar, a bill at 10 Mar 23:30 has the same day count
        ' as DP2 and is included.
        strsql = strsql & "datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"

        ' Amounts are turned into strings so that zeros show as blank cells. Resorts is finalamt
        ' plus ouradvance when mop is 0, and only ouradvance otherwise; GL is finalamt only when
        ' mop is nonzero. Example: finalamt 1200 and ouradvance 300 give Resorts 1500 and a blank
        ' GL when mop is 0, but Resorts 300 and GL 1200 when mop is 2. Date style 3 in convert
        ' shows dates as dd/mm/yy.
        strsql1 = "select Bno [Bill No],RNo,convert(varchar(20),cid,3) [Check In date],convert(varchar(20),txndt,3) [Check Out Date] , gname [Name of the Guest],compname [Travel & Tours] ,case when totalamt<>0 then convert(varchar(20),totalamt) else ' ' end [Total Amount],case when case when mop=0 and finalamt<>0 then finalamt else 0 end + ouradvance <> 0 then  convert(varchar(20),case when mop=0 then finalamt else 0 end+ouradvance) else ' ' end as [Resorts],case when hoadvance <> 0 then convert(varchar(20),hoadvance) else ' ' end  [HO Amount],case when finalamt <> 0 and mop <> 0  then convert(varchar(20),case when mop<>0 then finalamt else 0 end) else ' '  end as [GL],case when spldiscount<>0 then convert(varchar(20),spldiscount) else ' ' end  [Discount], '' as Remarks,Adults,Child,Nights  from (" & strsql & ") a where company=1 and split='N' order by txndt"
        ' Returns a single totals row with the same filter and the same 15 columns as the detail
        ' query. The six leading empty strings stand in the first six columns so that each sum
        ' lands under its detail column in DGV2.
        strsql2 = "select '','','','','','',convert(varchar(20),convert(varchar(20),sum(totalamt))),convert(varchar(20),sum((case when mop=0 then finalamt else 0 end)+ouradvance)),convert(varchar(20),sum(hoadvance)),convert(varchar(20),sum(case when mop<>0 then finalamt else 0 end)),convert(varchar(20),sum(spldiscount)),'',sum(adults),sum(child),sum(nights) from (" & strsql & ") a where company=1 and split='N'"
        ' Each result is stored in dsa under the table name that the binding below reads back.
        ExecuteSQLDs(dsa, strsql1, "sql1", 10000000, 0, "org")
        ExecuteSQLDs(dsa, strsql2, "sql2", 10000000, 0, "org")

        DGV1.DataSource = Nothing
        DGV1.DataSource = dsa.Tables("sql1")
        ' Widths are set by position, so they follow the column order of the detail query;
        ' reordering its select list means revising these indexes.
        DGV1.Columns(0).Width = 50
        DGV1.Columns(1).Width = 50
        DGV1.Columns(2).Width = 60
        DGV1.Columns(3).Width = 60
        DGV1.Columns(4).Width = 110
        DGV1.Columns(5).Width = 110
        DGV1.Columns(6).Width = 60
        DGV1.Columns(7).Width = 60
        DGV1.Columns(8).Width = 60
        DGV1.Columns(9).Width = 60
        DGV1.Columns(10).Width = 60
        DGV1.Columns(11).Width = 50
        DGV1.Columns(12).Width = 50
        DGV1.Columns(13).Width = 50
        DGV1.Columns(14).Width = 50
        ' Only the detail grid relabels this column; the totals grid has no headers worth naming,
        ' since its columns are unnamed expressions.
        DGV1.Columns("nights").HeaderText = "Charged Nights"

        ' DGV2 gets the same widths as DGV1, column for column, so each total lines up under its
        ' detail value.
        DGV2.DataSource = dsa.Tables("sql2")
        DGV2.Columns(0).Width = 50
        DGV2.Columns(1).Width = 50
        DGV2.Columns(2).Width = 60
        DGV2.Columns(3).Width = 60
        DGV2.Columns(4).Width = 110
        DGV2.Columns(5).Width = 110
        DGV2.Columns(6).Width = 60
        DGV2.Columns(7).Width = 60
        DGV2.Columns(8).Width = 60
        DGV2.Columns(9).Width = 60
        DGV2.Columns(10).Width = 60
        DGV2.Columns(11).Width = 50
        DGV2.Columns(12).Width = 50
        DGV2.Columns(13).Width = 50
        DGV2.Columns(14).Width = 50
        dsa = Nothing

        ' Columns 6 to 14 hold the amounts and the adult, child and night counts, so they are
        ' right-aligned in both grids.
        For i As Integer = 6 To 14
            DGV1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV2.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the print query and opens the report viewer, keeping the wait cursor until the viewer
    ''' dialog is closed.
    ''' </summary>
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Dim strsql As String
        Dim strsql1 As String
        Dim strsql2 As String
        strsql2 = "select *,gname=(select top 1 name from guest where brno=billhist1.brno),compname=case when isnull((select top 1 company from guest where brno=billhist1.brno),0)=0 then 'Individula' else (select name from gcompany where comno=(select top 1 company from guest where brno=billhist1.brno)) end ,cid=(select min(ci_date) from guest where brno=billhist1.brno),totalamt=(select sum(total) from billhist where cno=billhist1.cno)+foodbill-spldiscount + isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0),otherroomdues = isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0),hoadvance=isnull((select sum(amount) from advance where company=billhist1.company and split=billhist1.split and patindex('%Head%',narration)<>0 and gno in (select gno from guest where brno=billhist1.brno)),0),"
        strsql2 = "select nights=(select count(*) from billhist where rent<>0 and cno=billhist1.cno),*,gname=(select top 1 name from guest where brno=billhist1.brno),adults=(select sum(male+female) from guest where brno=billhist1.brno),child=(select sum(child) from guest where brno=billhist1.brno), compname=case when isnull((select top 1 company from guest where brno=billhist1.brno),0)=0 then 'Individula' else (select name from gcompany where comno=(select top 1 company from guest where brno=billhist1.brno)) end ,cid=(select min(ci_date) from guest where brno=billhist1.brno),totalamt=(select sum(total) from billhist where cno=billhist1.cno)+foodbill-spldiscount + isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0),otherroomdues = isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0),hoadvance=isnull((select sum(amount) from advance where company=billhist1.company and split=billhist1.split and patindex('%Head%',narration)<>0 and gno in (select gno from guest where brno=billhist1.brno)),0),"
        strsql2 = strsql2 & "ouradvance = isnull((select sum(amount) from advance where company=billhist1.company and split=billhist1.split and patindex('%Head%',narration)=0 and gno in (select gno from guest where brno=billhist1.brno)),0),finalamt=(select sum(total) from billhist where cno=billhist1.cno)+foodbill-spldiscount + isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0)-advance from billhist1 where datediff(d,'1/1/90',txndt) between "
        strsql2 = strsql2 & "datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"

        ' The inner query computes the same per-bill fields and the same inclusive day-range
        ' filter as the one in Generate.
        strsql2 = "select nights=(select count(*) from billhist where rent<>0 and cno=billhist1.cno),*,gname=(select top 1 name from guest where brno=billhist1.brno),rno=(select top 1 rno from guest where brno=billhist1.brno),adults=(select sum(male+female) from guest where brno=billhist1.brno),child=(select sum(child) from guest where brno=billhist1.brno), compname=case when isnull((select top 1 company from guest where brno=billhist1.brno),0)=0 then 'Individula' else (select name from gcompany where comno=(select top 1 company from guest where brno=billhist1.brno)) end ,cid=(select min(ci_date) from guest where brno=billhist1.brno),totalamt=(select sum(total) from billhist where cno=billhist1.cno)+foodbill-spldiscount + isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0),otherroomdues = isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0),hoadvance=isnull((select sum(amount) from advance where company=billhist1.company and split=billhist1.split and patindex('%Head%',narration)<>0 and gno in (select gno from guest where brno=billhist1.brno)),0),"
        strsql2 = strsql2 & "ouradvance = isnull((select sum(amount) from advance where company=billhist1.company and split=billhist1.split and patindex('%Head%',narration)=0 and gno in (select gno from guest where brno=billhist1.brno)),0),finalamt=(select sum(total) from billhist where cno=billhist1.cno)+foodbill-spldiscount + isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno) and company=billhist1.company and split=billhist1.split),0)-advance from billhist1 where datediff(d,'1/1/90',txndt) between "
        strsql2 = strsql2 & "datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"

        ' Unlike the grid query, this keeps values numeric and uses 0 instead of blanks, with the
        ' same Resorts and GL split by mop. Column aliases such as adult, Resorts and GL are the
        ' names the report receives.
        strsql = "select nights,adults adult,child,Bno ,cid ,txndt,rno, gname,compname ,totalamt,case when case when mop=0 and finalamt<>0 then finalamt else 0 end + ouradvance <> 0 then case when mop=0 then finalamt else 0 end+ouradvance else 0 end as [Resorts],hoadvance,case when mop <> 0  then  finalamt else 0 end as  [GL],spldiscount, '' as Remarks from (" & strsql2 & ") a where company=1 and split='N' order by txndt"

        ' The report number, the SQL and the caption are placed on G_Cry before the viewer opens,
        ' since the viewer is shown next with no arguments.
        G_Cry.CryNo = 10
        G_Cry.CryPara1 = strsql
        G_Cry.CryPara2 = "For the Period from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " and " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        ' ShowDialog blocks until the viewer closes, so the cursor reset below runs only
        ' afterwards.
        My.Forms.Frm_Cry_ReportViewer.ShowDialog()

        Me.Cursor = Cursors.Default
    End Sub

End Class
