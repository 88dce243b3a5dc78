' Fills Grid1 with one of eleven daily reports chosen by ComboBoxReportType, always for the
' calendar day picked in DateTimePicker1. Each case clears the grid, sets alternating row colours
' and builds SQL text with the date written inline as "dd MMM yyyy". It then either binds a
' DataTable loaded into the shared DS or, for Days Collections, adds unbound rows while it runs
' per-company queries. Check Out Bills also appends a totals row and stores its query in MISSQL,
' which PrintWin runs again for the Crystal report. The wait cursor shows while the grid is built,
' and afterwards every column is made unsortable.
Option Compare Text
#Region " - PreRequisites - "
Imports System.Data
Imports System.Object
Imports System.Data.SqlClient
Imports System.Math
Imports System.Double
#End Region

Partial Public Class Frm_MIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds Grid1 for the report chosen in ComboBoxReportType, on the date in DateTimePicker1.
    ''' Some reports bind a DataTable and others fill unbound rows.
    ''' </summary>
    Sub MakeDGV()


        ' Reset to the default cursor only after the Select Case finishes, at the end of this
        ' method.
        Me.Cursor = Cursors.WaitCursor
        ' Applies to every report, since no case turns row headers back on.
        Grid1.RowHeadersVisible = False


        ' SelectedIndex 0 to 10 chooses the report in the order of the combo items. All reports
        ' use the picked date from DateTimePicker1.
        Select Case ComboBoxReportType.SelectedIndex
            ' Check Out Bills: one row for each bill dated on the picked day, plus a pink totals
            ' row, bound from DS table rs1.
            Case 0
                Dim I As Integer
                ' DataSource is cleared before Rows.Clear because a bound grid does not allow its
                ' rows to be cleared. Columns.Clear then drops the previous report's columns so
                ' that binding rebuilds them.
                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                Grid1.Columns.Clear()
                ' RGB packs the colour in OLE order, and FromOle turns it into a Color. Here the
                ' rows get a light cyan, and alternate rows a paler cyan.
                Grid1.RowsDefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(128, 255, 255))
                Grid1.AlternatingRowsDefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(192, 255, 255))
                ' Inner query over billhist1. roomdues sums the roomdues amounts of every guest in
                ' the bill's brno and is 0 when there are none. The room number and the name come
                ' from a single guest row of that brno.
                SQL = "select dbo.getrnos(brno) grooms ,bno,split,txndt,company,compname=(select name from company where company=billhist1.company),roomdues=isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno)),0),rno=(select RNOA from room where rno=(select top 1 rno from guest where brno=billhist1.brno)),name=(select name from guest where gno=(select top 1 gno from guest where brno=billhist1.brno)),spldiscount,foodbill,mop,advance,crnum,crname,crtype,"

                ' X1 is rebuilt here with a plain assignment. Each amount column is summed over
                ' all billhist rows that share the billhist1 row's cno. For example, two billhist
                ' rows with rent 1000 and 1500 give rent 2500.
                X1 = "rent=(select sum(rent) from billhist where cno=billhist1.cno),"
                X1 += "discount=(select sum(discount) from billhist where cno=billhist1.cno),"
                X1 += "lt=(select sum(lt) from billhist where cno=billhist1.cno),"
                X1 += "sc=(select sum(sc) from billhist where cno=billhist1.cno),"
                X1 += "st=(select sum(st) from billhist where cno=billhist1.cno),"
                X1 += "cess=(select sum(cess) from billhist where cno=billhist1.cno),"
                X1 += "cess2=(select sum(cess2) from billhist where cno=billhist1.cno),"
                X1 += "item1=(select sum(item1) from billhist where cno=billhist1.cno),"
                X1 += "item2=(select sum(item2) from billhist where cno=billhist1.cno),"
                X1 += "item3=(select sum(item3) from billhist where cno=billhist1.cno),"
                X1 += "item4=(select sum(item4) from billhist where cno=billhist1.cno),"
                X1 += "item5=(select sum(item5) from billhist where cno=billhist1.cno),"
                X1 += "item6=(select sum(item6) from billhist where cno=billhist1.cno),"
                X1 += "item7=(select sum(item7) from billhist where cno=billhist1.cno),"
                X1 += "item8=(select sum(item8) from billhist where cno=billhist1.cno),"
                X1 += "item9=(select sum(item9) from billhist where cno=billhist1.cno),"
                X1 += "item10=(select sum(item10) from billhist where cno=billhist1.cno), "
                ' total is summed the same way, and the Final Amount column below is computed from
                ' it.
                X1 += "total=(select sum(total) from billhist where cno=billhist1.cno), "
                ' Comparing datediff in days from one fixed base date on both sides matches bills
                ' by calendar day, whatever their time of day. Split bills get OTARent 0, and
                ' bills with split F or C are left out.
                X1 += "[Chk-Out By]=(select top 1 userchkout from guest where brno=billhist1.brno),OTARent=case when split='Y' then 0 else dbo.getrentminuscommn((select top 1 gno from guest where brno=billhist1.brno)) end from billhist1 where split not in ('F','C') and datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90','" + FormatDate(DateTimePicker1.Value, "dd MMM yyyy") + "')"


                ' SQL now holds the complete inner query, which SQL1 wraps as the derived table a.
                SQL = SQL & X1
                ' Column order here fixes the grid indexes used below: 0-4 text, 5 Room Rent to 26
                ' Final Amount numeric, 27 Mode of Payment. Final Amount is
                ' TOTAL+roomdues-Advance. For example, 5000+200-1000 gives 4200. Spl. Discount is
                ' shown but not subtracted.
                SQL1 = "select Compname as [Billing Company],case when split='Y' then 'S' else 'M' end [Split or Main Bill],BNO [Bill No.],RNO [Room No.],NAME [Guest Name],cast(RENT as decimal(14,2)) [Room Rent],cast(DISCOUNT as decimal(14,2)) Discount,cast(LT as decimal(14,2)) [G S T] ,cast(SC as decimal(14,2)) [Service Charges] ,cast(ST as decimal(14,2)) [Service Tax] ,cast(cess as decimal(14,2)) [Cess],cast(cess2 as decimal(14,2)) [Cess2] ,cast(ITEM1 as decimal(14,2)) Item1,cast(ITEM2 as decimal(14,2)) Item2,cast(ITEM3 as decimal(14,2)) Item3,cast(ITEM4 as decimal(14,2)) item4,cast(ITEM5  as decimal(14,2)) item5,cast(ITEM6 as decimal(14,2)) item6,cast(ITEM7 as decimal(14,2)) item7,cast(ITEM8 as decimal(14,2)) item8 ,cast(ITEM9 as decimal(14,2)) item9,cast(ITEM10 as decimal(14,2)) item10 ,cast(TOTAL  as decimal(14,2)) Total,cast(Advance  as decimal(14,2)) Advance,"
                SQL1 += " cast(isnull(RoomDues,0)  as decimal(14,2)) [Other Room Dues],cast(isnull(spldiscount,0)  as decimal(14,2)) [Spl. Discount],cast(TOTAL+roomdues-Advance as decimal(14,2)) [Final Amount], CASE WHEN MOP=0 THEN 'Cash' when mop=1 then 'CC-'+crname when mop=2 then 'DD/Cheque' "
                ' Sorting by seconds since the base date orders bills by their full time within
                ' each company. A mop outside 0-4 leaves Mode of Payment empty.
                SQL1 += " when mop=3 then 'GL-'+crname when mop=4 then 'Other Room A/c ' + crname end [Mode of Payment],[Chk-Out By],grooms,otarent FROM (" & SQL & ") a order by company,datediff(s,'1/1/90',txndt),split"


                ' The result lands in DS as table rs1, and every later step of this case reads it
                ' from there.
                ExecuteSQLDs(DS, SQL1, "rs1", 10000000, 0, "org")

                ' The added row becomes the totals row. It is the last row in rs1, so RII indexes
                ' it.
                DS.Tables("rs1").Rows.Add(1)
                ' Rows.Add(1) stores 1 in the first column, Billing Company, and leaves the other
                ' cells DBNull until the loop below fills columns 5 to 26.
                Dim RII As Integer = DS.Tables("rs1").Rows.Count - 1
                ' Columns 5 to 26 are the numeric ones. Column 27 is the text mode of payment and
                ' cannot be summed.
                For I = 5 To 26
                    ' Brackets let Compute accept column names with spaces and dots, such as [Spl.
                    ' Discount].
                    Dim s As String = "sum([" & DS.Tables("rs1").Columns(I).ColumnName & "])"
                    ' Sum skips DBNull, so the new row's own empty cells do not change the totals.
                    ' When no bill matches, the totals row is the only row, and Compute returns
                    ' DBNull for every column.
                    DS.Tables("rs1").Rows(RII).Item(I) = GiveNull(DS.Tables("rs1").Compute(s, ""), 0, 0)
                Next

                ' Bound only after the totals row is added, so that row comes after every bill row
                ' in the grid.
                Grid1.DataSource = DS.Tables("rs1")
                ' PrintWin runs MISSQL again into a fresh DataSet for the Crystal report. The
                ' printed data therefore comes straight from the query and has no totals row. Only
                ' this case assigns MISSQL here.
                MISSQL = SQL1


                ' Freezing the first five columns keeps company, bill type, bill no, room and
                ' guest in view while scrolling across.
                Grid1.Columns(0).Frozen = True
                Grid1.Columns(1).Frozen = True
                Grid1.Columns(2).Frozen = True
                Grid1.Columns(3).Frozen = True
                Grid1.Columns(4).Frozen = True


                ' The five frozen text columns get narrow fixed widths. Every later column gets
                ' 60, including Mode of Payment and the trailing Chk-Out By, grooms and otarent
                ' columns.
                Grid1.Columns(0).Width = 80
                Grid1.Columns(1).Width = 30
                Grid1.Columns(2).Width = 40
                Grid1.Columns(3).Width = 40
                Grid1.Columns(4).Width = 80

                For I = 5 To Grid1.Columns.Count - 1
                    Grid1.Columns(I).Width = 60
                Next


                ' Headers for the two cess columns are looked up for the report date rather than
                ' fixed.
                Grid1.Columns(10).HeaderText = GetCessName(Format(DateTimePicker1.Value, "dd MMM yyyy"), 0)
                ' Columns 10 and 11 are Cess and Cess2 in SQL1's select order.
                Grid1.Columns(11).HeaderText = GetCessName2(Format(DateTimePicker1.Value, "dd MMM yyyy"), 0)


                Dim namearr(11) As String
                ' The array from GetOutlets replaces namearr, and indexes 1 to 10 are read from
                ' it. Item n becomes the header of grid column n+11, so item 1 names Item1 at
                ' column 12.
                namearr = GetOutlets(1)

                ' With I = 10 the header goes to column 21, item10, the last item column before
                ' Total at 22.
                For I = 1 To 10
                    Grid1.Columns(I + 11).HeaderText = namearr(I)
                Next
                ' Right-aligns Room Rent through Final Amount. Mode of Payment and the columns
                ' after it keep the default alignment.
                For I = 5 To 26
                    Grid1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
                StopSort(Grid1)

                ' Pink marks the row at the last grid index, where binding places the totals row
                ' from rs1.
                Grid1.Rows(Grid1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink


            ' Days Collections: unbound rows grouped by company. Each company's detail rows are
            ' followed by a pink subtotal, and after all companies come green per-company
            ' summaries and a yellow grand total.
            Case 1 : Dim I As Integer
                Dim rno As Integer
                Dim SQL1 As String
                ' Grand totals. They are built only from dt, once every company is done.
                Dim cash, CreditCard, billrec, glaccts, roomservice, Complementary, DD As Decimal
                ' Viewing this report deletes data as a side effect. It removes kithist1 rows
                ' dated at least two calendar days before today whose bill number has no match in
                ' kithist. This runs before any figures are read.
                ExecuteSQL("delete  from kithist1 where datediff(d,txndt,getdate()) > 1 and  bno not in (select bno from kithist where bno=kithist1.bno)", 0, 999999999, "org")
                ' dt holds one summary row per company that had entries. It feeds the green
                ' per-company lines and the yellow grand total shown after all detail rows.
                Dim dt As New DataTable("tbl")

                ' The subtotal and summary steps read these columns back by name. Column 0, name,
                ' is also read by index for the summary label.
                dt.Columns.Add("name", GetType(String))
                dt.Columns.Add("cash", GetType(Decimal))
                dt.Columns.Add("creditcard", GetType(Decimal))
                dt.Columns.Add("ddch", GetType(Decimal))
                dt.Columns.Add("glaccts", GetType(Decimal))
                dt.Columns.Add("roomservice", GetType(Decimal))
                dt.Columns.Add("billrec", GetType(Decimal))
                dt.Columns.Add("complementary", GetType(Decimal))


                ' Rows are added by hand below, so the grid must be unbound before its rows are
                ' cleared.
                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                ' The eleven unbound columns must match the eleven names in HeaderString. Indexes:
                ' 0 company, 1 type, 2 ref, 3 cash, 4 card, 5 DD, 6 GL, 7 room service, 8 other
                ' room/bill receivable, 9 complementary, 10 details.
                Grid1.ColumnCount = 11

                Grid1.RowsDefaultCellStyle.BackColor = Color.Khaki
                Grid1.AlternatingRowsDefaultCellStyle.BackColor = Color.LemonChiffon


                ' Applied to the columns only after all rows are added. Splitting on | gives the
                ' eleven headers.
                Dim HeaderString As String = "Company|Bill Type|Ref.No / R.no|Cash|Credit Card|DD/Cheque|GL Accts|<Room Service|Other Room A/C or Bill Receivable |Complementary|Details"

                ' The company reader keeps this connection busy until the loop ends. Every query
                ' inside the loop therefore opens its own connection, because one connection can
                ' serve only one open SqlDataReader at a time.
                Using cn As New SqlConnection(CnString)
                    ' Each company row, taken in company order, runs the same sequence of sources.
                    ' The reservation, no-show, refund and cash box sources run only for company
                    ' 1.
                    cn.Open()
                    SQL = "select * from company order by company"
                    Dim cm As New SqlCommand(SQL, cn)
                    Dim dr As SqlDataReader = cm.ExecuteReader
                    Do While dr.Read
                        ' first puts the company name only on the company's first row. It also
                        ' decides at the end whether the company gets a subtotal row and a summary
                        ' row in dt.
                        Dim first As Boolean = True
                        Dim rdr1 As Boolean
                        Dim coname As String = dr("name")
                        ' Reset for each company. They feed the pink subtotal cells: cocash to 3,
                        ' cocred to 4, totdd to 5, coroom to 6, corser to 7, coroomrec to 8 and
                        ' cocomp to 9.
                        Dim cocash As Decimal = 0, cocred As Decimal = 0, coroomrec As Decimal = 0, coroom As Decimal = 0, corser As Decimal = 0, cocomp As Decimal = 0, totdd As Decimal = 0
                        ' fy is used only by the no-show and refund queries, to pick the GL
                        ' account description.
                        Dim fy As Integer = GetFY(dr("company"), DateTimePicker1.Value, "")
                        Using cn1 As New SqlConnection(CnString)

                            ' Bills of this company whose txndt falls on the picked day, in time
                            ' order. total sums every billhist row that shares the bill's cno.
                            ' roomdues counts only dues with the same split and company as the
                            ' bill. Str puts a leading space before the company number, and SQL
                            ' ignores it.
                            Dim mainsql As String = " (select  rno=(select rnoa from room where rno=(select top 1 rno from guest where gno in (select gno from guest where brno=billhist1.brno))),eno=(select top 1 eno from guest where gno in (select gno from guest where brno=billhist1.brno)),split,mop,txndt,company,bno,brno,advance,spldiscount,foodbill,total=isnull((select sum(total) from billhist where billhist.cno=billhist1.cno),0),roomdues=isnull((select sum(amount) from roomdues where split=billhist1.split and company=billhist1.company and gno in (select gno from guest where brno=billhist1.brno)),0),details=crnum+' '+crname +' '+crtype from billhist1 where datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') and company = " & Str(dr("company")) & ") a order by txndt"
                            ' Each bill's net amount is
                            ' total+foodbill+roomdues-spldiscount-advance, placed in the column
                            ' for its mop. For example, total 3000, food 500, dues 0, spl 100 and
                            ' advance 1000 give 2400. Bill mop codes start at 0: 0 cash, 1 card, 2
                            ' DD/cheque, 3 GL, 4 other room. Cash counts only for split N or Y,
                            ' and complementary only for split F.
                            SQL1 = "select *,[billtype]=case when split='N' then 'CO Main Bill' when split='Y' then 'CO Split Bill' else 'Complementary Bill' end, [BillDate]=txndt,[BillNo]=" & IIf(G_MISENo, "ltrim(str(eno))", "ltrim(str(bno))") & "+ '/' + rno,cash=case when split='N' or split='Y' then case when mop=0 then total+foodbill+roomdues-spldiscount-advance else 0 end else 0 end,creditcard=case when mop=1 then total+foodbill+roomdues-spldiscount-advance else 0 end,ddch=case when mop=2 then total+foodbill+roomdues-spldiscount-advance else 0 end,glaccts=case when mop=3 then total+foodbill+roomdues-spldiscount-advance else 0 end,otherroom=case when mop=4 then total+foodbill+roomdues-spldiscount-advance else 0 end,complementary=case when split='F' then total+foodbill+roomdues-spldiscount-advance else 0 end from " & mainsql


                            ' SQL1 labels split N as a main bill, Y as a split bill and any other
                            ' value as Complementary Bill. It builds the reference from eno or
                            ' bno, chosen by G_MISENo, followed by "/" and the room.
                            cn1.Open()

                            Dim cm1 As New SqlCommand(SQL1, cn1)
                            Dim dr1 As SqlDataReader = cm1.ExecuteReader
                            ' Primed read: rdr1 holds whether a row is current, and the loop reads
                            ' again at its end. A company with no bills skips straight on to the
                            ' advances.
                            rdr1 = dr1.Read
                            Do While rdr1

                                ' DataGridViewRowCollection.Add(1) adds one row and returns its
                                ' index.
                                rno = Grid1.Rows.Add(1)
                                ' Only the company's first row, from whichever source comes first,
                                ' gets the name. Every later source checks and clears the same
                                ' flag.
                                If first Then
                                    Grid1.Rows(rno).Cells(0).Value = dr("name")
                                    first = False
                                End If

                                ' Bills never fill column 7, Room Service, and add nothing to
                                ' corser.
                                Grid1.Rows(rno).Cells(1).Value = dr1("billtype")
                                Grid1.Rows(rno).Cells(2).Value = dr1("billno")
                                Grid1.Rows(rno).Cells(3).Value = Format(dr1("Cash"), "#0.00")
                                Grid1.Rows(rno).Cells(4).Value = Format(dr1("CreditCard"), "#0.00")
                                Grid1.Rows(rno).Cells(5).Value = Format(dr1("DDCh"), "#0.00")
                                Grid1.Rows(rno).Cells(6).Value = Format(dr1("GlAccts"), "#0.00")
                                Grid1.Rows(rno).Cells(8).Value = Format(dr1("otherroom"), "#0.00")
                                ' The "0.00" pattern gives the same text as "#0.00": at least one
                                ' digit before the point and two after.
                                Grid1.Rows(rno).Cells(9).Value = Format(dr1("Complementary"), "0.00")
                                Grid1.Rows(rno).Cells(10).Value = (dr1("details"))

                                ' Running totals for the company: coroom collects the GL Accts
                                ' column, coroomrec collects column 8 and totdd collects
                                ' DD/Cheque.
                                cocash += dr1("Cash")
                                cocred += dr1("CreditCard")
                                totdd += dr1("DDCh")
                                coroom += dr1("GlAccts")
                                cocomp += dr1("Complementary")
                                coroomrec += dr1("otherroom")

                                rdr1 = dr1.Read
                            Loop

                            cn1.Close()
                        End Using


                        ' Advance receipts use mop codes that start at 1 (1 cash, 2 card, 3 DD, 4
                        ' GL), unlike bills. Keep these CASE branches in step with that coding.
                        SQL1 = "select " & IIf(G_MISENo, "ltrim(str(eno))", "ltrim(str(ano))") & " + '/' + (select rnoa from room where rno=guest_view_adv.rno) ano,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end ,ddch=case when mop=3 then amount else 0 end ,glaccts=case when mop=4 then amount else 0 end,details=ltrim(rtrim(isnull(narration,'')))+'-'+ltrim(rtrim(crcardnum))+'-'+ltrim(rtrim(crcardname))+'-'+ltrim(rtrim(crcardbank)) from guest_view_adv  where company= " & Str(dr("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"
                        ' Advance receipts fill only the cash, card, DD and GL columns. Columns 7
                        ' to 9 stay empty for them, and zero amounts are still written as 0.00.
                        Using cn2 As New SqlConnection(CnString)
                            cn2.Open()
                            Dim cm2 As New SqlCommand(SQL1, cn2)
                            Dim dr2 As SqlDataReader = cm2.ExecuteReader
                            ' Each receipt gets its own grid row. Its formatted values are written
                            ' directly, with no read-back, because the row is new.
                            Do While dr2.Read

                                rno = Grid1.Rows.Add(1)
                                If first = True Then
                                    Grid1.Rows(rno).Cells(0).Value = dr("name")

                                End If
                                first = False
                                ' The label's first word comes from RSSETTING("G_advance"),
                                ' followed by " Receipts".
                                Grid1.Rows(rno).Cells(1).Value = RSSETTING("G_advance") & " Receipts"
                                Grid1.Rows(rno).Cells(2).Value = dr2("ano")
                                Grid1.Rows(rno).Cells(3).Value = Format(dr2("Cash"), "#0.00")
                                Grid1.Rows(rno).Cells(4).Value = Format(dr2("CreditCard"), "#0.00")
                                Grid1.Rows(rno).Cells(5).Value = Format(dr2("DDCh"), "#0.00")
                                Grid1.Rows(rno).Cells(6).Value = Format(dr2("GlAccts"), "0.00")
                                Grid1.Rows(rno).Cells(10).Value = GiveNull(dr2("details"), "", 0)

                                cocash += dr2("Cash")
                                cocred += dr2("CreditCard")
                                coroom += dr2("GlAccts")
                                totdd += dr2("DDCh")

                            Loop
                            cn2.Close()

                        End Using


                        ' sptbrs_ad has no company filter, so advances against reservations are
                        ' listed only under company 1 and are not repeated for every company.
                        If dr("company") = 1 Then
                            ' Reservation advances from sptbrs_ad on the picked day. They use the
                            ' same mop coding as advance receipts: 1 cash, 2 card, 3 DD, 4 GL.
                            SQL1 = "select RECEIPTNo,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end ,ddch=case when mop=3 then amount else 0 end ,glaccts=case when mop=4 then amount else 0 end,details=ltrim(rtrim(crnum))+'-'+ltrim(rtrim(crname))+'-'+ltrim(rtrim(crtype)) from sptbrs_ad where datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"

                            Using cn2 As New SqlConnection(CnString)
                                cn2.Open()
                                Dim cm2 As New SqlCommand(SQL1, cn2)
                                Dim dr2 As SqlDataReader = cm2.ExecuteReader
                                Do While dr2.Read

                                    rno = Grid1.Rows.Add(1)
                                    If first = True Then
                                        Grid1.Rows(rno).Cells(0).Value = dr("name")

                                    End If
                                    first = False
                                    Grid1.Rows(rno).Cells(1).Value = ("Adv.Ag.Reservations")
                                    Grid1.Rows(rno).Cells(2).Value = dr2("receiptno")
                                    Grid1.Rows(rno).Cells(3).Value = Format(dr2("Cash"), "#0.00")
                                    Grid1.Rows(rno).Cells(4).Value = Format(dr2("CreditCard"), "#0.00")
                                    Grid1.Rows(rno).Cells(5).Value = Format(dr2("DDCh"), "#0.00")
                                    Grid1.Rows(rno).Cells(6).Value = Format(dr2("GlAccts"), "0.00")
                                    Grid1.Rows(rno).Cells(10).Value = GiveNull(dr2("details"), "", 0)

                                    cocash += dr2("Cash")
                                    cocred += dr2("CreditCard")
                                    coroom += dr2("GlAccts")
                                    totdd += dr2("DDCh")

                                Loop
                                cn2.Close()

                            End Using
                        End If


                        Dim rec As Integer
                        ' On-account receipts of this company for the day, with the same 1 to 4
                        ' mop coding as advance receipts. details joins the details text and the
                        ' card number, name and bank with hyphens.
                        SQL1 = "select onacrcno ,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end,ddch=case when mop=3 then amount else 0 end ,glaccts=case when mop=4 then amount else 0 end,details=rtrim(isnull(details,''))+ '-'+ltrim(rtrim(crnum))+'-'+ltrim(rtrim(crname))+'-'+ltrim(rtrim(crbank)) from onacrc where company= " & Str(dr("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"
                        Using cn2 As New SqlConnection(CnString)
                            cn2.Open()
                            Dim cm2 As New SqlCommand(SQL1, cn2)
                            Dim dr2 As SqlDataReader = cm2.ExecuteReader
                            Do While dr2.Read

                                ' rec holds the new row index in this block, where the other
                                ' blocks use rno.
                                rec = Grid1.Rows.Add(1)
                                If first = True Then
                                    Grid1.Rows(rec).Cells(0).Value = dr("name")

                                End If
                                first = False
                                Grid1.Rows(rec).Cells(1).Value = "On A/C Receipts"
                                Grid1.Rows(rec).Cells(2).Value = dr2("onacrcno")
                                Grid1.Rows(rec).Cells(3).Value = Format(dr2("Cash"), "#0.00")
                                Grid1.Rows(rec).Cells(4).Value = Format(dr2("CreditCard"), "#0.00")
                                Grid1.Rows(rec).Cells(5).Value = Format(dr2("DDCh"), "#0.00")
                                Grid1.Rows(rec).Cells(6).Value = Format(dr2("GlAccts"), "0.00")
                                Grid1.Rows(rec).Cells(10).Value = GiveNull(dr2("details"), "", 0)

                                cocash += dr2("Cash")
                                cocred += dr2("CreditCard")
                                coroom += dr2("GlAccts")
                                totdd += dr2("DDCh")

                            Loop
                            cn2.Close()

                        End Using
                        ' Outlet bills can be split between two payment modes.
                        ' finalamt-partpayment goes to the pmode column and partpayment to the
                        ' pmode1 column. For example, finalamt 1000, partpayment 300, pmode 1 and
                        ' pmode1 5 give cash 700 and card 300. Room service (pmode 2) takes the
                        ' whole finalamt. Codes: 1 cash, 2 room service, 3 bill receivable, 4 GL,
                        ' 5 card, 6 complementary.
                        SQL1 = "select outlet,(select name from outlet where code=kithist1.outlet) as olname, case when pmode=6 then sum(finalamt-partpayment) else 0 end + case when pmode1=6 then sum(partpayment) else 0 end as Complementary,  case when pmode=5 then sum(finalamt-partpayment) else 0 end + case when pmode1=5 then sum(partpayment) else 0 end   as CreditCard, case when pmode=4 then  sum(finalamt-partpayment) else 0 end +  case when pmode1=4 then  sum(partpayment) else 0 end as GLAccts,case when pmode=3 then sum(finalamt-partpayment) else 0 end + case when pmode1=3 then sum(partpayment) else 0 end as BillRec,case when pmode=2 then sum(finalamt) else 0 end as RoomService,case when pmode=1 then sum(finalamt-partpayment) else 0 end + case when pmode1=1 then sum(partpayment) else 0 end as Cash "

                        ' The outlet's company is found through outlet.channel and restco.channel.
                        ' Only kithist1 rows whose bno also exists in kithist count. Grouping by
                        ' outlet, pmode and pmode1 can give several reader rows for one outlet,
                        ' one for each pair of payment modes.
                        SQL1 = SQL1 & " from kithist1 where (select company from restco where channel=(select channel from outlet where code=kithist1.outlet))=" & dr("company") & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') and exists(select bno from kithist where kithist.bno=kithist1.bno)  group by outlet,pmode,pmode1 order by outlet"
                        Using cn1 As New SqlConnection(CnString)
                            ' out holds the outlet code of the grid row being filled.
                            Dim out As Integer
                            cn1.Open()
                            Dim cm1 As New SqlCommand(SQL1, cn1)
                            Dim dr1 As SqlDataReader = cm1.ExecuteReader
                            rdr1 = dr1.Read
                            ' One grid row is made per outlet. The inner loop adds every following
                            ' reader row with the same outlet into it, so rows for one outlet must
                            ' arrive together; the ORDER BY outlet gives that.
                            Do While rdr1
                                rno = Grid1.Rows.Add(1)

                                If first = True Then
                                    Grid1.Rows(rno).Cells(0).Value = dr("name")

                                End If
                                first = False
                                out = dr1("outlet")
                                ' Proper case turns an outlet name such as MAIN BAR into Main Bar.
                                Grid1.Rows(rno).Cells(1).Value = StrConv(dr1("olname").ToString, vbProperCase)
                                Do While rdr1
                                    ' Exit Do leaves the reader on the first row of the next
                                    ' outlet without reading past it. rdr1 stays True, so the
                                    ' outer loop starts that outlet's row with this record.
                                    If dr1("outlet") <> out Then Exit Do
                                    ' Cells are summed by reading back their formatted text. Only
                                    ' nonzero amounts are written, so a column with nothing in it
                                    ' stays blank rather than showing 0.00.
                                    If dr1("Cash") <> 0 Then Grid1.Rows(rno).Cells(3).Value = Format(Val(Grid1.Rows(rno).Cells(3).Value) + dr1("Cash"), "#0.00")
                                    ' Val reads an empty cell as 0. "#0.00" writes no thousands
                                    ' separator, so the read-back keeps the full amount. For
                                    ' example, a cell of 1200.50 plus 300 becomes 1500.50.
                                    If dr1("CreditCard") <> 0 Then Grid1.Rows(rno).Cells(4).Value = Format(Val(Grid1.Rows(rno).Cells(4).Value) + dr1("CreditCard"), "#0.00")

                                    If dr1("GlAccts") <> 0 Then Grid1.Rows(rno).Cells(6).Value = Format(Val(Grid1.Rows(rno).Cells(6).Value) + dr1("GlAccts"), "#0.00")
                                    If dr1("RoomService") <> 0 Then Grid1.Rows(rno).Cells(7).Value = Format(Val(Grid1.Rows(rno).Cells(7).Value) + dr1("RoomService"), "#0.00")
                                    If dr1("Complementary") <> 0 Then Grid1.Rows(rno).Cells(9).Value = Format(Val(Grid1.Rows(rno).Cells(9).Value) + dr1("Complementary"), "#0.00")
                                    If dr1("BillRec") <> 0 Then Grid1.Rows(rno).Cells(8).Value = Format(Val(Grid1.Rows(rno).Cells(8).Value) + dr1("BillRec"), "#0.00")

                                    ' The company totals take every reader row of the outlet,
                                    ' whether the amount is zero or not.
                                    cocash += dr1("Cash")
                                    cocred += dr1("CreditCard")
                                    coroomrec += dr1("BillRec")
                                    coroom += dr1("GlAccts")
                                    corser += dr1("RoomService")
                                    cocomp += dr1("Complementary")

                                    rdr1 = dr1.Read
                                Loop

                            Loop

                            cn1.Close()
                        End Using

                        ' Per-outlet rows from ph_mis. Its mop codes match the kithist1 pmode
                        ' codes: 1 cash, 2 room service, 3 bill receivable, 4 GL, 5 card, 6
                        ' complementary.
                        SQL1 = "select outlet,name,complementary=case when mop=6 then amount else 0 end,roomservice=case when mop=2 then amount else 0 end,billrec=case when mop=3 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end from ph_mis where company= " & Str(dr("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"

                        Using cn1 As New SqlConnection(CnString)
                            Dim out As Integer
                            cn1.Open()
                            Dim cm1 As New SqlCommand(SQL1, cn1)
                            Dim dr1 As SqlDataReader = cm1.ExecuteReader
                            rdr1 = dr1.Read
                            ' Same two-level outlet loop as above. An outlet's rows merge into one
                            ' grid row only while they follow one another.
                            Do While rdr1
                                rno = Grid1.Rows.Add(1)

                                If first = True Then
                                    Grid1.Rows(rno).Cells(0).Value = dr("name")

                                End If
                                first = False
                                out = dr1("outlet")
                                Grid1.Rows(rno).Cells(1).Value = StrConv(dr1("name").ToString, vbProperCase)
                                Do While rdr1
                                    If dr1("outlet") <> out Then Exit Do
                                    If dr1("Cash") <> 0 Then Grid1.Rows(rno).Cells(3).Value = Format(Val(Grid1.Rows(rno).Cells(3).Value) + dr1("Cash"), "#0.00")
                                    If dr1("CreditCard") <> 0 Then Grid1.Rows(rno).Cells(4).Value = Format(Val(Grid1.Rows(rno).Cells(4).Value) + dr1("CreditCard"), "#0.00")

                                    If dr1("GlAccts") <> 0 Then Grid1.Rows(rno).Cells(6).Value = Format(Val(Grid1.Rows(rno).Cells(6).Value) + dr1("GlAccts"), "#0.00")
                                    If dr1("RoomService") <> 0 Then Grid1.Rows(rno).Cells(7).Value = Format(Val(Grid1.Rows(rno).Cells(7).Value) + dr1("RoomService"), "#0.00")
                                    If dr1("Complementary") <> 0 Then Grid1.Rows(rno).Cells(9).Value = Format(Val(Grid1.Rows(rno).Cells(9).Value) + dr1("Complementary"), "#0.00")
                                    If dr1("BillRec") <> 0 Then Grid1.Rows(rno).Cells(8).Value = Format(Val(Grid1.Rows(rno).Cells(8).Value) + dr1("BillRec"), "#0.00")

                                    cocash += dr1("Cash")
                                    cocred += dr1("CreditCard")
                                    coroomrec += dr1("BillRec")
                                    coroom += dr1("GlAccts")
                                    corser += dr1("RoomService")
                                    cocomp += dr1("Complementary")

                                    rdr1 = dr1.Read
                                Loop

                            Loop

                            cn1.Close()
                        End Using


                        ' TT_mis rows are matched on FINALDATE rather than txndt, with the same
                        ' six mop codes as the outlet sources.
                        SQL1 = "select outlet,name,ROOMSERVICE=case when mop=2 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end, COMPLEMENTARY=case when mop=6 then amount else 0 end, BILLREC=case when mop=3 then amount else 0 end from TT_mis where company= " & Str(dr("company")) & " and datediff(d,'1/1/80',FINALDATE)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"
                        Using cn1 As New SqlConnection(CnString)
                            cn1.Open()
                            Dim cm1 As New SqlCommand(SQL1, cn1)
                            Dim dr1 As SqlDataReader = cm1.ExecuteReader

                            Dim out As Integer

                            rdr1 = dr1.Read
                            Do While rdr1

                                rno = Grid1.Rows.Add(1)
                                If first = True Then
                                    Grid1.Rows(rno).Cells(0).Value = dr("name")

                                End If
                                first = False
                                out = dr1("outlet")
                                Grid1.Rows(rno).Cells(1).Value = StrConv(dr1("name").ToString, vbProperCase)
                                Do While rdr1
                                    If dr1("outlet") <> out Then Exit Do
                                    If dr1("Cash") <> 0 Then Grid1.Rows(rno).Cells(3).Value = Format(Val(Grid1.Rows(rno).Cells(3).Value) + dr1("Cash"), "#0.00")
                                    If dr1("CreditCard") <> 0 Then Grid1.Rows(rno).Cells(4).Value = Format(Val(Grid1.Rows(rno).Cells(4).Value) + dr1("CreditCard"), "#0.00")
                                    If dr1("GlAccts") <> 0 Then Grid1.Rows(rno).Cells(6).Value = Format(Val(Grid1.Rows(rno).Cells(6).Value) + dr1("GlAccts"), "#0.00")
                                    If dr1("RoomService") <> 0 Then Grid1.Rows(rno).Cells(7).Value = Format(Val(Grid1.Rows(rno).Cells(7).Value) + dr1("RoomService"), "#0.00")
                                    If dr1("Complementary") <> 0 Then Grid1.Rows(rno).Cells(9).Value = Format(Val(Grid1.Rows(rno).Cells(9).Value) + dr1("Complementary"), "#0.00")
                                    If dr1("BillRec") <> 0 Then Grid1.Rows(rno).Cells(8).Value = Format(Val(Grid1.Rows(rno).Cells(8).Value) + dr1("BillRec"), "#0.00")

                                    cocash += dr1("Cash")
                                    cocred += dr1("CreditCard")
                                    coroomrec += dr1("BillRec")
                                    coroom += dr1("GlAccts")
                                    corser += dr1("RoomService")
                                    cocomp += dr1("Complementary")

                                    rdr1 = dr1.Read
                                Loop
                            Loop

                            cn1.Close()
                        End Using


                        ' Banquet advance mop codes: 0 cash, 1 card, 2 bill receivable, 3 GL. Each
                        ' advance gets its own grid row.
                        SQL1 = "select advrno,bnqname name,ROOMSERVICE=0,cash=case when mop=0 then amount else 0 end,creditcard=case when mop=1 then amount else 0 end,glaccts=case when mop=3 then amount else 0 end, COMPLEMENTARY=0, BILLREC=case when mop=2 then amount else 0 end  from bnqadv_mis where company= " & Str(dr("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"
                        ' Banquet advances of this company on the day. Room service and
                        ' complementary are fixed at 0 in the query.
                        Using cn3 As New SqlConnection(CnString)
                            cn3.Open()

                            Dim cm3 As New SqlCommand(SQL1, cn3)
                            Dim dr3 As SqlDataReader = cm3.ExecuteReader

                            rdr1 = dr3.Read

                            Do While rdr1


                                rno = Grid1.Rows.Add(1)

                                If first = True Then
                                    Grid1.Rows(rno).Cells(0).Value = dr("name")

                                End If
                                first = False
                                Grid1.Rows(rno).Cells(1).Value = "Banquet Advance"
                                Grid1.Rows(rno).Cells(2).Value = dr3("advrno")
                                ' Each advance fills a fresh row, so the read-back always adds to
                                ' an empty cell and just writes the amount.
                                If dr3("Cash") <> 0 Then Grid1.Rows(rno).Cells(3).Value = Format(Val(Grid1.Rows(rno).Cells(3).Value) + dr3("Cash"), "#0.00")
                                If dr3("CreditCard") <> 0 Then Grid1.Rows(rno).Cells(4).Value = Format(Val(Grid1.Rows(rno).Cells(4).Value) + dr3("CreditCard"), "#0.00")

                                If dr3("GlAccts") <> 0 Then Grid1.Rows(rno).Cells(6).Value = Format(Val(Grid1.Rows(rno).Cells(6).Value) + dr3("GlAccts"), "#0.00")
                                If dr3("RoomService") <> 0 Then Grid1.Rows(rno).Cells(7).Value = Format(Val(Grid1.Rows(rno).Cells(7).Value) + dr3("RoomService"), "#0.00")
                                If dr3("Complementary") <> 0 Then Grid1.Rows(rno).Cells(9).Value = Format(Val(Grid1.Rows(rno).Cells(9).Value) + dr3("Complementary"), "#0.00")
                                If dr3("BillRec") <> 0 Then Grid1.Rows(rno).Cells(8).Value = Format(Val(Grid1.Rows(rno).Cells(8).Value) + dr3("BillRec"), "#0.00")

                                cocash += dr3("Cash")
                                cocred += dr3("CreditCard")
                                coroomrec += dr3("BillRec")
                                coroom += dr3("GlAccts")
                                corser += dr3("RoomService")
                                cocomp += dr3("Complementary")

                                rdr1 = dr3.Read
                            Loop
                            cn3.Close()
                        End Using


                        ' Banquet bookings cancelled on the report day, whose advances do not net
                        ' to zero, show their advances negated. The refund then reduces the day's
                        ' cash or GL total. cancellmop 0 puts it in cash and 1 in GL.
                        SQL1 = "select ctrlno, name,roomservice=0,creditcard=0,complementary=0,billrec=0,cash=case when cancellmop=0 then (select sum(-amount) from banqadv where bnqctrlno=banquet.ctrlno) else 0 end,glaccts=case when cancellmop=1 then (select sum(-amount) from banqadv where bnqctrlno=banquet.ctrlno) else 0 end  from banquet where bnqno in (select bnqno from banqmaster where company=" & dr("company") & ") and datediff(d,cancelledon,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 and (select sum(-amount) from banqadv where bnqctrlno=banquet.ctrlno) <> 0"
                        ' A cancelled booking with advances of 3000 and 2000 gives -5000 in cash
                        ' when cancellmop is 0, which lowers cocash by 5000. The booking must
                        ' belong to a banqmaster row of this company.
                        Using cn3 As New SqlConnection(CnString)
                            cn3.Open()

                            Dim cm3 As New SqlCommand(SQL1, cn3)
                            Dim dr3 As SqlDataReader = cm3.ExecuteReader

                            rdr1 = dr3.Read

                            Do While rdr1


                                rno = Grid1.Rows.Add(1)

                                If first = True Then
                                    Grid1.Rows(rno).Cells(0).Value = dr("name")

                                End If
                                first = False
                                Grid1.Rows(rno).Cells(1).Value = "Ref.Bnq.Adv"
                                Grid1.Rows(rno).Cells(2).Value = dr3("ctrlno")
                                If dr3("Cash") <> 0 Then Grid1.Rows(rno).Cells(3).Value = Format(Val(Grid1.Rows(rno).Cells(3).Value) + dr3("Cash"), "#0.00")
                                If dr3("CreditCard") <> 0 Then Grid1.Rows(rno).Cells(4).Value = Format(Val(Grid1.Rows(rno).Cells(4).Value) + dr3("CreditCard"), "#0.00")
                                If dr3("GlAccts") <> 0 Then Grid1.Rows(rno).Cells(6).Value = Format(Val(Grid1.Rows(rno).Cells(6).Value) + dr3("GlAccts"), "#0.00")
                                If dr3("RoomService") <> 0 Then Grid1.Rows(rno).Cells(7).Value = Format(Val(Grid1.Rows(rno).Cells(7).Value) + dr3("RoomService"), "#0.00")
                                If dr3("Complementary") <> 0 Then Grid1.Rows(rno).Cells(9).Value = Format(Val(Grid1.Rows(rno).Cells(9).Value) + dr3("Complementary"), "#0.00")
                                If dr3("BillRec") <> 0 Then Grid1.Rows(rno).Cells(8).Value = Format(Val(Grid1.Rows(rno).Cells(8).Value) + dr3("BillRec"), "#0.00")

                                cocash += dr3("Cash")
                                cocred += dr3("CreditCard")
                                coroomrec += dr3("BillRec")
                                coroom += dr3("GlAccts")
                                corser += dr3("RoomService")
                                cocomp += dr3("Complementary")

                                rdr1 = dr3.Read
                            Loop
                            cn3.Close()
                        End Using


                        ' advamt sums every advance on the booking and is 0 when there are none.
                        ' billamt is renamed amount for the outer query.
                        Dim maptsql1 As String = "select mop,ctrlno,billno,bnqname name,billamt amount,advamt =  isnull((select sum(isnull(amount,0)) amt from banqadv where bnqctrlno=bnq_mis.ctrlno),0)  from bnq_mis where company= " & Str(dr("company")) & " and datediff(d,'1/1/80',billDATE)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"
                        ' A banquet bill counts only what is still due after its advances. For
                        ' example, billamt 20000 with 5000 already advanced puts 15000 in the mop
                        ' column.
                        SQL1 = "select billno, name,ROOMSERVICE=0,cash=case when mop=0 then amount-advamt else 0 end,creditcard=case when mop=1 then amount-advamt else 0 end,glaccts=case when mop=3 then amount-advamt else 0 end, COMPLEMENTARY=0, BILLREC=case when mop=2 then amount-advamt else 0 end  from (" & maptsql1 & ") a"
                        ' Banquet bills use the banquet advance mop codes: 0 cash, 1 card, 2 bill
                        ' receivable, 3 GL. Column 5, DD, is never filled for them.
                        Using cn3 As New SqlConnection(CnString)
                            cn3.Open()

                            Dim cm3 As New SqlCommand(SQL1, cn3)
                            Dim dr3 As SqlDataReader = cm3.ExecuteReader

                            rdr1 = dr3.Read

                            Do While rdr1


                                rno = Grid1.Rows.Add(1)

                                If first = True Then
                                    Grid1.Rows(rno).Cells(0).Value = dr("name")

                                End If
                                first = False
                                Grid1.Rows(rno).Cells(1).Value = "Banquet Bill"
                                Grid1.Rows(rno).Cells(2).Value = dr3("billno")
                                If dr3("Cash") <> 0 Then Grid1.Rows(rno).Cells(3).Value = Format(Val(Grid1.Rows(rno).Cells(3).Value) + dr3("Cash"), "#0.00")
                                If dr3("CreditCard") <> 0 Then Grid1.Rows(rno).Cells(4).Value = Format(Val(Grid1.Rows(rno).Cells(4).Value) + dr3("CreditCard"), "#0.00")
                                If dr3("GlAccts") <> 0 Then Grid1.Rows(rno).Cells(6).Value = Format(Val(Grid1.Rows(rno).Cells(6).Value) + dr3("GlAccts"), "#0.00")
                                If dr3("RoomService") <> 0 Then Grid1.Rows(rno).Cells(7).Value = Format(Val(Grid1.Rows(rno).Cells(7).Value) + dr3("RoomService"), "#0.00")
                                If dr3("Complementary") <> 0 Then Grid1.Rows(rno).Cells(9).Value = Format(Val(Grid1.Rows(rno).Cells(9).Value) + dr3("Complementary"), "#0.00")
                                If dr3("BillRec") <> 0 Then Grid1.Rows(rno).Cells(8).Value = Format(Val(Grid1.Rows(rno).Cells(8).Value) + dr3("BillRec"), "#0.00")

                                cocash += dr3("Cash")
                                cocred += dr3("CreditCard")
                                coroomrec += dr3("BillRec")
                                coroom += dr3("GlAccts")
                                corser += dr3("RoomService")
                                cocomp += dr3("Complementary")

                                rdr1 = dr3.Read
                            Loop
                            cn3.Close()
                        End Using
                        If dr("company") = 1 Then
                            ' sptbrs_rn is not filtered by company, so no-show receipts (type=1)
                            ' are read only under company 1 and appear once. The details text is
                            ' the GL account name for the financial year from GetFY.
                            SQL1 = "select billno=ctrlno1,name=(select top 1 name from sptbrs_v1 where ctrlno=sptbrs_rn.ctrlno1),roomservice=0,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end, COMPLEMENTARY=0, BILLREC=case when mop=3 then amount else 0 end,details=(select cgp_desc from glprimld where fy=" & fy & " and cgp_actno=sptbrs_rn.glactno) from sptbrs_rn where datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 and type=1"

                            ' Matched with datediff(d, txndt, date) = 0, the same calendar-day
                            ' test written the other way round.
                            Using cn3 As New SqlConnection(CnString)
                                cn3.Open()

                                Dim cm3 As New SqlCommand(SQL1, cn3)
                                Dim dr3 As SqlDataReader = cm3.ExecuteReader
                                rdr1 = dr3.Read

                                Do While rdr1


                                    rno = Grid1.Rows.Add(1)

                                    If first = True Then
                                        Grid1.Rows(rno).Cells(0).Value = dr("name")

                                    End If
                                    first = False
                                    Grid1.Rows(rno).Cells(1).Value = "Res.Noshow"
                                    Grid1.Rows(rno).Cells(2).Value = dr3("billno")
                                    Grid1.Rows(rno).Cells(10).Value = GiveNull(dr3("details"), "Cash Payment", 0)

                                    If dr3("Cash") <> 0 Then Grid1.Rows(rno).Cells(3).Value = Format(Val(Grid1.Rows(rno).Cells(3).Value) + dr3("Cash"), "#0.00")
                                    If dr3("CreditCard") <> 0 Then Grid1.Rows(rno).Cells(4).Value = Format(Val(Grid1.Rows(rno).Cells(4).Value) + dr3("CreditCard"), "#0.00")
                                    If dr3("GlAccts") <> 0 Then Grid1.Rows(rno).Cells(6).Value = Format(Val(Grid1.Rows(rno).Cells(6).Value) + dr3("GlAccts"), "#0.00")
                                    If dr3("RoomService") <> 0 Then Grid1.Rows(rno).Cells(7).Value = Format(Val(Grid1.Rows(rno).Cells(7).Value) + dr3("RoomService"), "#0.00")
                                    If dr3("Complementary") <> 0 Then Grid1.Rows(rno).Cells(9).Value = Format(Val(Grid1.Rows(rno).Cells(9).Value) + dr3("Complementary"), "#0.00")
                                    If dr3("BillRec") <> 0 Then Grid1.Rows(rno).Cells(8).Value = Format(Val(Grid1.Rows(rno).Cells(8).Value) + dr3("BillRec"), "#0.00")

                                    cocash += dr3("Cash")
                                    cocred += dr3("CreditCard")
                                    coroomrec += dr3("BillRec")
                                    coroom += dr3("GlAccts")
                                    corser += dr3("RoomService")
                                    cocomp += dr3("Complementary")

                                    rdr1 = dr3.Read
                                Loop
                                cn3.Close()
                            End Using
                        End If
                        If dr("company") = 1 Then
                            ' Reservation refunds (type=2) are negated so they reduce the totals.
                            ' mop 1 goes to cash and mop 2 to GL.
                            SQL1 = "select billno=ctrlno1,name=(select top 1 name from sptbrs_v1 where ctrlno=sptbrs_rn.ctrlno1),roomservice=0,cash=case when mop=1 then -amount else 0 end,creditcard=0,glaccts=case when mop=2 then -amount else 0 end, COMPLEMENTARY=0, BILLREC=0,details=(select cgp_desc from glprimld where fy=" & fy & " and cgp_actno=sptbrs_rn.glactno) from sptbrs_rn where datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 and type=2"

                            ' Card, room service, bill receivable and complementary are fixed at 0
                            ' for refunds, so only columns 3 and 6 can change.
                            Using cn3 As New SqlConnection(CnString)
                                cn3.Open()

                                Dim cm3 As New SqlCommand(SQL1, cn3)
                                Dim dr3 As SqlDataReader = cm3.ExecuteReader
                                rdr1 = dr3.Read

                                Do While rdr1


                                    rno = Grid1.Rows.Add(1)

                                    If first = True Then
                                        Grid1.Rows(rno).Cells(0).Value = dr("name")

                                    End If
                                    first = False
                                    Grid1.Rows(rno).Cells(1).Value = "Res.Refund"
                                    Grid1.Rows(rno).Cells(2).Value = dr3("billno")
                                    Grid1.Rows(rno).Cells(10).Value = GiveNull(dr3("details"), "Cash Payment", 0)

                                    If dr3("Cash") <> 0 Then Grid1.Rows(rno).Cells(3).Value = Format(Val(Grid1.Rows(rno).Cells(3).Value) + dr3("Cash"), "#0.00")
                                    If dr3("CreditCard") <> 0 Then Grid1.Rows(rno).Cells(4).Value = Format(Val(Grid1.Rows(rno).Cells(4).Value) + dr3("CreditCard"), "#0.00")
                                    If dr3("GlAccts") <> 0 Then Grid1.Rows(rno).Cells(6).Value = Format(Val(Grid1.Rows(rno).Cells(6).Value) + dr3("GlAccts"), "#0.00")
                                    If dr3("RoomService") <> 0 Then Grid1.Rows(rno).Cells(7).Value = Format(Val(Grid1.Rows(rno).Cells(7).Value) + dr3("RoomService"), "#0.00")
                                    If dr3("Complementary") <> 0 Then Grid1.Rows(rno).Cells(9).Value = Format(Val(Grid1.Rows(rno).Cells(9).Value) + dr3("Complementary"), "#0.00")
                                    If dr3("BillRec") <> 0 Then Grid1.Rows(rno).Cells(8).Value = Format(Val(Grid1.Rows(rno).Cells(8).Value) + dr3("BillRec"), "#0.00")

                                    cocash += dr3("Cash")
                                    cocred += dr3("CreditCard")
                                    coroomrec += dr3("BillRec")
                                    coroom += dr3("GlAccts")
                                    corser += dr3("RoomService")
                                    cocomp += dr3("Complementary")

                                    rdr1 = dr3.Read
                                Loop
                                cn3.Close()
                            End Using
                        End If


                        If dr("company") = 1 Then
                            ' The cash box procedure gets the whole picked day as a text range and
                            ' runs only under company 1. It must return billno, details, Cash,
                            ' CreditCard, GlAccts, RoomService, Complementary and BillRec columns,
                            ' because they are read by name.
                            SQL1 = "exec miscashbox '" & Format(DateTimePicker1.Value, "dd MMM yyyy 00:00") & "','" & Format(DateTimePicker1.Value, "dd MMM yyyy 23:59") & "'"
                            ' Both bounds are text built from the picked date, at 00:00 and at
                            ' 23:59.
                            Using cn3 As New SqlConnection(CnString)
                                cn3.Open()

                                Dim cm3 As New SqlCommand(SQL1, cn3)
                                Dim dr3 As SqlDataReader = cm3.ExecuteReader
                                rdr1 = dr3.Read

                                Do While rdr1


                                    rno = Grid1.Rows.Add(1)

                                    If first = True Then
                                        Grid1.Rows(rno).Cells(0).Value = dr("name")

                                    End If
                                    first = False
                                    Grid1.Rows(rno).Cells(1).Value = "Cash Box"
                                    Grid1.Rows(rno).Cells(2).Value = dr3("billno")
                                    Grid1.Rows(rno).Cells(10).Value = GiveNull(dr3("details"), "Cash Payment", 0)

                                    If dr3("Cash") <> 0 Then Grid1.Rows(rno).Cells(3).Value = Format(Val(Grid1.Rows(rno).Cells(3).Value) + dr3("Cash"), "#0.00")
                                    If dr3("CreditCard") <> 0 Then Grid1.Rows(rno).Cells(4).Value = Format(Val(Grid1.Rows(rno).Cells(4).Value) + dr3("CreditCard"), "#0.00")
                                    If dr3("GlAccts") <> 0 Then Grid1.Rows(rno).Cells(6).Value = Format(Val(Grid1.Rows(rno).Cells(6).Value) + dr3("GlAccts"), "#0.00")
                                    If dr3("RoomService") <> 0 Then Grid1.Rows(rno).Cells(7).Value = Format(Val(Grid1.Rows(rno).Cells(7).Value) + dr3("RoomService"), "#0.00")
                                    If dr3("Complementary") <> 0 Then Grid1.Rows(rno).Cells(9).Value = Format(Val(Grid1.Rows(rno).Cells(9).Value) + dr3("Complementary"), "#0.00")
                                    If dr3("BillRec") <> 0 Then Grid1.Rows(rno).Cells(8).Value = Format(Val(Grid1.Rows(rno).Cells(8).Value) + dr3("BillRec"), "#0.00")

                                    cocash += dr3("Cash")
                                    cocred += dr3("CreditCard")
                                    coroomrec += dr3("BillRec")
                                    coroom += dr3("GlAccts")
                                    corser += dr3("RoomService")
                                    cocomp += dr3("Complementary")

                                    rdr1 = dr3.Read
                                Loop
                                cn3.Close()
                            End Using
                        End If
                        ' A company with no entries from any source gets no pink subtotal and no
                        ' summary line.
                        If first = False Then
                            ' Subtotal row. Columns 0 to 2 and Details stay empty, and only the
                            ' seven amount columns are written.
                            rno = Grid1.Rows.Add(1)
                            Grid1.Rows(rno).Cells(3).Value = Format(cocash, "#0.00")
                            Grid1.Rows(rno).Cells(4).Value = Format(cocred, "#0.00")
                            Grid1.Rows(rno).Cells(5).Value = Format(totdd, "#0.00")
                            Grid1.Rows(rno).Cells(6).Value = Format(coroom, "#0.00")
                            Grid1.Rows(rno).Cells(7).Value = Format(corser, "#0.00")
                            Grid1.Rows(rno).Cells(8).Value = Format(coroomrec, "#0.00")
                            Grid1.Rows(rno).Cells(9).Value = Format(cocomp, "#0.00")

                            ' Pink marks the subtotal. Green and yellow are used for the summary
                            ' and grand total rows added after the company loop.
                            Grid1.Rows(rno).DefaultCellStyle.BackColor = Color.Pink
                            ' Rows.Add() with no values appends an empty row, and its fields are
                            ' set next.
                            Dim rc As DataRow = dt.Rows.Add()
                            ' dr is still on this company's row, so its name labels the summary
                            ' line.
                            rc.Item("name") = dr.Item("name")
                            rc.Item("cash") = cocash
                            rc.Item("creditcard") = cocred
                            rc.Item("ddch") = totdd
                            rc.Item("glaccts") = coroom
                            rc.Item("roomservice") = corser
                            rc.Item("billrec") = coroomrec
                            rc.Item("complementary") = cocomp

                        End If
                    Loop
                End Using
                ' Grand totals are taken from the per-company rows in dt, not from the detail
                ' rows.
                cash = 0
                CreditCard = 0
                billrec = 0
                glaccts = 0
                roomservice = 0
                Complementary = 0
                DD = 0
                ' One summary line for each company that had entries, in company order, with a
                ' running sum of each column for the grand total.
                For I = 0 To dt.Rows.Count - 1
                    rno = Grid1.Rows.Add(1)
                    Grid1.Rows(rno).Cells(0).Value = dt.Rows(I).Item(0)
                    Grid1.Rows(rno).Cells(3).Value = Format(dt.Rows(I).Item("cash"), "#0.00")
                    Grid1.Rows(rno).Cells(4).Value = Format(dt.Rows(I).Item("creditcard"), "#0.00")
                    Grid1.Rows(rno).Cells(5).Value = Format(dt.Rows(I).Item("ddch"), "#0.00")
                    Grid1.Rows(rno).Cells(6).Value = Format(dt.Rows(I).Item("glaccts"), "#0.00")
                    Grid1.Rows(rno).Cells(7).Value = Format(dt.Rows(I).Item("roomservice"), "#0.00")
                    Grid1.Rows(rno).Cells(8).Value = Format(dt.Rows(I).Item("billrec"), "#0.00")
                    Grid1.Rows(rno).Cells(9).Value = Format(dt.Rows(I).Item("complementary"), "#0.00")
                    Grid1.Rows(rno).DefaultCellStyle.BackColor = Color.Green
                    Grid1.Rows(rno).DefaultCellStyle.ForeColor = Color.Yellow
                    cash += dt.Rows(I).Item("cash")
                    CreditCard += dt.Rows(I).Item("creditcard")
                    DD += dt.Rows(I).Item("ddch")
                    glaccts += dt.Rows(I).Item("glaccts")
                    roomservice += dt.Rows(I).Item("roomservice")
                    billrec += dt.Rows(I).Item("billrec")
                    Complementary += dt.Rows(I).Item("complementary")
                Next
                ' Skipped when the columns net to zero, even if companies had rows. For example,
                ' cash 500 and GL -500 give no grand total line.
                If cash + CreditCard + Complementary + DD + glaccts + roomservice + billrec <> 0 Then
                    rno = Grid1.Rows.Add(1)
                    Grid1.Rows(rno).Cells(0).Value = "Grand Total"
                    Grid1.Rows(rno).Cells(3).Value = Format(cash, "#0.00")
                    Grid1.Rows(rno).Cells(4).Value = Format(CreditCard, "#0.00")
                    Grid1.Rows(rno).Cells(5).Value = Format(DD, "#0.00")
                    Grid1.Rows(rno).Cells(6).Value = Format(glaccts, "#0.00")
                    Grid1.Rows(rno).Cells(7).Value = Format(roomservice, "#0.00")
                    Grid1.Rows(rno).Cells(8).Value = Format(billrec, "#0.00")
                    Grid1.Rows(rno).Cells(9).Value = Format(Complementary, "#0.00")
                    Grid1.Rows(rno).DefaultCellStyle.BackColor = Color.Yellow
                    Grid1.Rows(rno).DefaultCellStyle.ForeColor = Color.Black
                End If

                ' Every width is reset to 70 here, which overrides nothing earlier, because this
                ' case set no widths. Details is widened after the headers.
                For I = 0 To Grid1.Columns.Count - 1
                    Grid1.Columns(I).Width = 70
                    ' Columns 2 to 9 are right-aligned. Company, bill type and the last Details
                    ' column stay left-aligned.
                    If I > 1 And I < Grid1.Columns.Count - 1 Then Grid1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
                Dim colarr() As String = HeaderString.Split("|"c)
                ' Each name goes to the column at its own index, so colarr must not hold more
                ' names than the grid has columns.
                For I = 0 To colarr.GetLength(0) - 1
                    Grid1.Columns(I).HeaderText = colarr(I)
                Next
                ' Details is the last column and holds card, narration or account text, so it gets
                ' more width.
                Grid1.Columns(Grid1.Columns.Count - 1).Width = 120


            ' Check Ins: guests whose ci_date falls on the picked day, in check-in order, bound
            ' from mis2.
            Case 2


                Dim R As Integer

                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                Grid1.Columns.Clear()
                Grid1.RowsDefaultCellStyle.BackColor = Color.LawnGreen
                Grid1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGreen

                ' The SQL Final Rent applies the discount percent and adds 10% of rent when rent
                ' is 500 or more. For example, rent 1000 with discount 10 gives 900+100 = 1000.
                ' The loop below overwrites this value.
                SQL1 = "select [Room No]=(select rnoa from room where rno=guest_view1.rno),[Guest Name]=name,City,[Group Name]=grpname,[Check In Time]=ci_time,[Rent]=convert(varchar(20),rent),[Discount]=convert(varchar(20),discount),[Final Rent]= convert(varchar(20),cast( case when discount<>0 then rent - (rent*discount/100) else rent end + case when rent >= 500 then rent * .1 else 0 end as money)),gno  from guest_view1 where datediff(d,'1/1/80',ci_date)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') order by ci_date"

                ' The SELECT converts rent, discount and Final Rent to varchar, so these are text
                ' columns in mis2.
                ExecuteSQLDs(DS, SQL1, "mis2", 10000000, 0, "org")

                Dim OneDayRent As Decimal
                ' Each row's Final Rent is replaced by the value from GetGuestOneDayRent, rounded
                ' to two places and stored as text. For example, 1234.567 becomes 1234.57.
                For R = 0 To DS.Tables("mis2").Rows.Count - 1

                    ' gno must stay in the SELECT because the per-guest rent lookup needs it.
                    OneDayRent = GetGuestOneDayRent(DS.Tables("mis2").Rows(R).Item("gno"), #1/1/2000#)

                    DS.Tables("mis2").Rows(R).Item("Final Rent") = Math.Round(OneDayRent, 2)

                Next
                ' Bound after the loop, so the grid shows the replaced Final Rent. gno shows as
                ' the last column.
                Grid1.DataSource = DS.Tables("mis2")


            ' Petty Cash Transactions: vouchers with actnum 51 on the day, grouped by company.
            Case 3


                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                Grid1.Columns.Clear()
                Grid1.RowsDefaultCellStyle.BackColor = Color.Cornsilk
                Grid1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow

                SQL1 = "select (select name from company where company=vouchers.company) as [Company Name] ,partic [Narration],amt [Amount],uname=[user] from vouchers where  actnum=51 and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') order by company"
                ExecuteSQLDs(DS, SQL1, "mis3", 10000000, 0, "org")
                Grid1.DataSource = DS.Tables("mis3")
                ' Columns are 0 company, 1 narration, 2 amount and 3 user, so the narration gets
                ' the wide column.
                Grid1.Columns(1).Width = 450
                Grid1.Columns(2).Width = 60
                Grid1.Columns(3).Width = 60


            ' Occupancy Chart: in-house guests, a separator row, then same-day checkouts, bound
            ' from mis4.
            Case 4

                Dim I As Integer

                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                Grid1.Columns.Clear()

                Grid1.RowsDefaultCellStyle.BackColor = Color.Gold
                Grid1.AlternatingRowsDefaultCellStyle.BackColor = Color.Moccasin


                ' The three parts are joined by UNION and must return the same 12 columns in the
                ' same order. cnt sorts them: 1 is in-house guests, 2 is the single separator row,
                ' 3 is same-day checkouts. cnt1 orders by check-in minute within each part.
                SQL = "select [Guest Name],[Room No],[Check In],[Check Out],Advance,Discount,[Service Charges],convert(varchar(20),OTARent) otarent,convert(varchar(20),case when lttype=0 then rent else dbo.findrentsimple(Rent,'" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "') end) rent,cnt,cnt1  from ("

                ' A guest counts as in house if 23:59:59 of the picked day lies between check-in
                ' and check-out. A stay with no check-out runs up to the current time.
                SQL1 = "select lttype,[Guest Name]=name,[Room No]=rtrim((select rnoa from room where rno=guest_view1.rno)),[Check In]=convert(varchar(20),ci_date),[Check Out]= case when datediff(d,isnull(co_date,'1 jan 1900'),'2 mar 2000') > 0 then '' else convert(varchar(20),co_date) end  ,[Advance] = cast((select sum(amount) from advance where advance.gno=guest_view1.gno) as decimal(12,2)),convert(varchar(20), nettrent)  as Rent,Discount=convert(varchar(20),discount),[Service Charges]=convert(varchar(20),sc),OTARent=dbo.getrentminuscommn(guest_view1.gno),cnt=1,cnt1=datediff(n,'1/1/2000',ci_date) from (" & VIEW & ") guest_view1 where '" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy 23:59:59") & "' between ci_date and isnull(co_date,getdate())"

                ' The separator row's text is what the cyan highlight below searches for.
                SQL2 = "UNION SELECT '','SAME DAY CHECKOUTS',null,'','',null,'','','','',2,0"

                ' Part three takes guests whose check-in and check-out both fall on the picked
                ' day. Check Out is blank when co_date is null or earlier than the fixed cutoff in
                ' the CASE. UNION removes only identical rows, and cnt differs between the parts,
                ' so no row is merged across parts.
                SQL3 = "UNION select lttype,[Guest Name]=name,[Room No]=rtrim((select rnoa from room where rno=guest_view1.rno)),[Check In]=convert(varchar(20),ci_date),[Check Out]= case when datediff(d,isnull(co_date,'1 jan 1900'),'2 mar 2000') > 0 then '' else convert(varchar(20),co_date) end  ,[Advance] = cast((select sum(amount) from advance where advance.gno=guest_view1.gno) as decimal(12,2)),nettrent rent,Discount=convert(varchar(20),discount),[Service Charges]=convert(varchar(20),sc),OTARent=dbo.getrentminuscommn(guest_view1.gno),3,datediff(n,'1/1/2000',ci_Date) from (" & VIEW & ") guest_view1 where DATEDIFF(d,ci_date,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy 23:59:59") & "')=0 and datediff(d,co_date,'" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 ) a order by cnt,cnt1"


                ' The outer select drops lttype. It shows rent unchanged when lttype is 0 and
                ' otherwise passes it through dbo.findrentsimple with the picked date. Grid
                ' columns are 0 name, 1 room, 2 check-in, 3 check-out, 4 advance, 5 discount, 6
                ' service charges, 7 otarent, 8 rent, 9 cnt and 10 cnt1.
                ExecuteSQLDs(DS, SQL & SQL1 & SQL2 & SQL3, "mis4", 10000000, 0, "org")
                Grid1.DataSource = DS.Tables("mis4")
                ' Widths are set for the first nine columns. cnt and cnt1 keep the default width.
                Grid1.Columns(0).Width = 260
                Grid1.Columns(1).Width = 40
                Grid1.Columns(2).Width = 120
                Grid1.Columns(3).Width = 120
                Grid1.Columns(4).Width = 60
                Grid1.Columns(5).Width = 60
                Grid1.Columns(6).Width = 60
                Grid1.Columns(7).Width = 60
                Grid1.Columns(8).Width = 60

                ' Right-aligns columns 4 to 10, from Advance through cnt1.
                Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Grid1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Grid1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Grid1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Runs after binding, so the rows reflect mis4. A null guest name gives an empty
                ' string through ToString and is not matched.
                For I = 0 To Grid1.Rows.Count - 1
                    ' String.Contains ignores Option Compare Text and is case-sensitive, so this
                    ' must match the upper-case separator text exactly.
                    If Grid1.Rows(I).Cells(0).Value.ToString.Contains("SAME DAY") Then Grid1.Rows(I).DefaultCellStyle.BackColor = Color.Cyan
                Next


                ' Column 9 is cnt, which is only needed for sorting.
                Grid1.Columns(9).Visible = False
            ' Access Log Details: acclog entries of the day. The user name has its hyphens
            ' replaced by spaces.
            Case 5

                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                Grid1.Columns.Clear()
                Grid1.RowsDefaultCellStyle.BackColor = Color.LightSalmon
                Grid1.AlternatingRowsDefaultCellStyle.BackColor = Color.SeaShell

                ' Time is shown as hh:mm:ss (style 108). Rows are grouped by txntype, then ordered
                ' by time.
                SQL1 = "select [Time]=convert(varchar(20),txndt,108),[User Name]=replace(usernm,'-',' '),[Details]=narration from acclog where datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') order by txntype,DATEDIFF(s,'01/01/90',txndt)"




                ExecuteSQLDs(DS, SQL1, "mis5", 10000000, 0, "org")
                Grid1.DataSource = DS.Tables("mis5")
                Grid1.Columns(0).Width = 70
                Grid1.Columns(1).Width = 120
                Grid1.Columns(2).Width = 720
                ' Time and user stay in view while the wide Details column scrolls.
                Grid1.Columns(0).Frozen = True
                Grid1.Columns(1).Frozen = True

            ' Bank/Cash Balances: one row for each account with grp 2 and flag 28 or 29 whose
            ' balance on the picked day is nonzero. Flag 28 is labelled as cash and flag 29 as
            ' bank.
            Case 6

                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                Grid1.Columns.Clear()
                Grid1.RowsDefaultCellStyle.BackColor = Color.LightYellow
                Grid1.AlternatingRowsDefaultCellStyle.BackColor = Color.SeaShell

                ' A negative balance is shown as its positive value with " Dr", anything else with
                ' " Cr". For example, -1500 shows as "1500 Dr". The financial year comes from
                ' today's date, not the picked date. Only nonzero balances are listed.
                SQL1 = " select (select name from company where company=glprimld.company),[Account Type]=case when flag = 28 then 'Cash Accouns' else 'Bank Account' end, cgp_desc , Balance = case when dbo.getbalance(company,cgp_actno,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') < 0 then convert(varchar(20),dbo.getbalance(company,cgp_actno,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') * -1) + ' Dr' else convert(varchar(20),dbo.getbalance(company,cgp_actno,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')) + ' Cr'  end from glprimld where grp=2 and flag in (28,29) and fy in ( select dbo.findfy(company,getdate()) from company) and dbo.getbalance(company,cgp_actno,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') <> 0 order by company,flag "
                ' dbo.getbalance is called in the filter and in the CASE, each time with the
                ' picked date, and the rows are sorted by company and then flag.
                ExecuteSQLDs(DS, SQL1, "mis6", 10000000, 0, "org")
                Grid1.DataSource = DS.Tables("mis6")

                Grid1.Columns(0).Width = 150
                Grid1.Columns(1).Width = 120
                Grid1.Columns(2).Width = 220
                Grid1.Columns(3).Width = 120
                Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            ' Business Today: this case only clears and styles the grid. The filling is done by
            ' UpdateBusinessToday.
            Case 7
                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                Grid1.Columns.Clear()
                Grid1.RowsDefaultCellStyle.BackColor = Color.AliceBlue
                Grid1.AlternatingRowsDefaultCellStyle.BackColor = Color.SeaShell
                UpdateBusinessToday()
            ' Cash Transactions (All Companies): vouchers with actnum 1 across every company,
            ' ordered by user, company, amttyp and txntype. No row colours are set here, so those
            ' of the previous report remain.
            Case 8
                ' Narration drops the first two characters of partic.
                SQL = "select (select name from company where company=vouchers.company) companyname,txntype,amttyp,Title=(select cgp_desc from glprimld where fy=vouchers.fy and cgp_actno=actnum),Narration=ltrim(substring(partic,3,200)),amt,[USER] From vouchers where actnum=1 and datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 order by [user],company,amttyp,txntype"
                ' Title looks up the account description for the voucher's own fy rather than a
                ' fixed year.
                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                ExecuteSQLDs(DS, SQL, "mis8", 10000000, 0, "org")
                Grid1.DataSource = DS.Tables("mis8")
            ' Spl.Discount on check-Out bills: bills of the day with a nonzero special discount,
            ' listed with their guests, reason and authoriser.
            Case 9
                SQL = "select [Txn.Date] txndt,[Room No.] = (select rnoa from room where rno=billhist1.rno),[Guest Name]name='',grpname='',eno=0 ,couser='' from billhist1"
                ' Matches bills of the picked calendar day whose spldiscount is nonzero. The text
                ' begins with where, so it can follow a table name directly.
                Clause = "where datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 and spldiscount<>0"
                ' Clause is used twice: once to pick the brno values and once to filter the bills.
                ' A bill whose guests differ in name, room or group shows once for each distinct
                ' guest line.
                SQL = "select [Txn.Date] = txndt, [GR.No.]=eno,[Room No]=(select rnoa from room where rno=a.rno), [Guest Name]=name,[Group Name]=grpname,[Spl.Discount]=spldiscount,[Chk-Out By]=userchkout,[Reason]=spldiscreason,[Auth.by]=spldiscauth   from billhist1 b join (select distinct brno,name,rno,grpname,eno,userchkout from guest where guest.brno in (select brno from billhist1 " & Clause & ")) a on a.brno=b.brno " & Clause
                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                ExecuteSQLDs(DS, SQL, "mis9", 10000000, 0, "org")
                Grid1.DataSource = DS.Tables("mis9")

            Case 10
                ' Only cash box entries with amttyp 'C' for the picked day are listed, in box
                ' order and then entry order.
                SQL = "select cashboxno [Cash Box No],usernm,computername,partic,amt from cashboxhist where datediff(d,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "',txndt) = 0  and amttyp='C' order by cashboxno,ctrlno"
                Grid1.DataSource = Nothing
                Grid1.Rows.Clear()
                ExecuteSQLDs(DS, SQL, "cb", 10000000, 0, "org")
                Grid1.DataSource = DS.Tables("cb")


        End Select
        ' Sorting is turned off for every report so added rows keep their place, such as the
        ' totals rows in reports 0 and 1 and the separator in report 4.
        For J As Integer = 0 To Grid1.Columns.Count - 1
            Grid1.Columns(J).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Restores the cursor that was set to WaitCursor at the start.
        Me.Cursor = Cursors.Default
    End Sub


End Class
