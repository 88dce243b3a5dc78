' Builds the day's MIS reports for the date in DateTimePicker1 and then either shows them or
' emails them. ProcessPrint checks ListView1 entries 0 to 10 in order. For each checked entry it
' sets G_MisReport and G_MisReportName, leaves the report query in MISSQL (and in some cases
' G_Cry.CryStr1), and calls PrintWin. Reports 2 and 7 first fill a per-host scratch table row by
' row and then select from it. Report 8 does the same through BusinessTodayScript's scripts. When
' Opt is 1, the collected ATTCollection is mailed once at the end, and the temporary tables are
' cleared last.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports DalvaRen.net.ModuleJALLELIN
Imports DalvaRen.net.PB
Imports System.Web
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports System.Security.Cryptography

Partial Public Class Frm_MIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every report whose ListView1 entry is checked, one after another, in entry order. Opt 0
    ''' shows each report through PrintWin(0) unless CheckBoxNoDisplay is ticked, in which case
    ''' nothing is shown. Any other Opt calls PrintWin(1) for each report. Only Opt equal to 1 also
    ''' triggers the email at the end. Several checked reports overwrite the same globals (MISSQL,
    ''' G_MisReport, G_MisReportName, m_Temp) in turn, so each PrintWin call must use them before
    ''' the next block runs.
    ''' </summary>
    Public Sub ProcessPrint(Optional ByVal Opt As Int32 = 0)
        Dim a As Int32
        Dim CoName As String
        ' SQL5 and SQL6 are reused as scratch query text throughout. Each block reassigns them
        ' before use, so no value carries over between reports.
        Dim SQL5, SQL6 As String
        ' Financial year for the current company and the picked date, taken from GetFY. It is
        ' filled again inside each per-company loop.
        Dim FY As Int32
        Fname = ""
        ' ATTCollection is later passed to SendThis as the mail attachments. Clearing it here
        ' means a second run does not send the attachments of the first.
        ATTCollection.Clear()

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' G_MISDate holds the picked day as text. It ends up in the email subject at the end of
        ' the method.
        G_MISDate = FormatDate(DateTimePicker1.Value, "dd MMM yyyy")
        ' Report 1 lists the day's check-out bills. It takes one row per billhist1 header and
        ' totals the matching billhist lines for that header's cno.
        If ListView1.Items(0).Checked = True Then
            G_MisReport = 1

            ' Columns read straight from the billhist1 header, plus correlated lookups through
            ' guest for this bill's brno. roomdues sums roomdues rows of every guest on the brno
            ' and falls back to 0 when there are none. rno and name come from the first guest row
            ' that top 1 returns.
            SQL = "select BRNO,dbo.getrnos(brno) grooms,bno,split,txndt,company,compname=(select name from company where company=billhist1.company),roomdues=isnull((select sum(amount) from roomdues where gno in (select gno from guest where brno=billhist1.brno)),0),rno=(select rnoa from room where rno=(select top 1 rno from guest where brno=billhist1.brno)),name=(select name from guest where gno=(select top 1 gno from guest where brno=billhist1.brno)),spldiscount,foodbill,mop,advance,crnum,crname,crtype,"
            ' Each amount column is a separate correlated sum over billhist rows sharing the
            ' header's cno. A header with no billhist lines gets NULL for these columns, not zero.
            X1 = "rent=(select sum(rent) from billhist where cno=billhist1.cno),"
            X1 = X1 & "discount=(select sum(discount) from billhist where cno=billhist1.cno),"
            X1 = X1 & "lt=(select sum(lt) from billhist where cno=billhist1.cno),"
            X1 = X1 & "sc=(select sum(sc) from billhist where cno=billhist1.cno),"
            X1 = X1 & "st=(select sum(st) from billhist where cno=billhist1.cno),"
            X1 = X1 & "cess=(select sum(cess) from billhist where cno=billhist1.cno),"
            X1 = X1 & "cess2=(select sum(cess2) from billhist where cno=billhist1.cno),"
            X1 = X1 & "item1=(select sum(item1) from billhist where cno=billhist1.cno),"
            X1 = X1 & "item2=(select sum(item2) from billhist where cno=billhist1.cno),"
            X1 = X1 & "item3=(select sum(item3) from billhist where cno=billhist1.cno),"
            X1 = X1 & "item4=(select sum(item4) from billhist where cno=billhist1.cno),"
            X1 = X1 & "item5=(select sum(item5) from billhist where cno=billhist1.cno),"
            X1 = X1 & "item6=(select sum(item6) from billhist where cno=billhist1.cno),"
            X1 = X1 & "item7=(select sum(item7) from billhist where cno=billhist1.cno),"
            X1 = X1 & "item8=(select sum(item8) from billhist where cno=billhist1.cno),"
            X1 = X1 & "item9=(select sum(item9) from billhist where cno=billhist1.cno),"
            X1 = X1 & "item10=(select sum(item10) from billhist where cno=billhist1.cno), "
            X1 = X1 & "total=(select sum(total) from billhist where cno=billhist1.cno), "
            ' Split values F and C are left out of this report. OTARent is forced to 0 for split
            ' bills ('Y'); other bills take it from dbo.getrentminuscommn for the first guest on
            ' the brno. The date test compares day counts from one fixed base date. Two
            ' datediff(d) results are equal only when txndt falls on the picked calendar day,
            ' whatever its time of day.
            X1 = X1 & "[Chk-Out By]=(select top 1 userchkout from guest where brno=billhist1.brno)," & "OTARent=case when split='Y' then  0 else dbo.getrentminuscommn((select top 1 gno from guest where brno=billhist1.brno)) end  " & "from billhist1 where split not in ('F','C') and datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"

            SQL = SQL & X1

            ' Outer query that shapes the inner rows into report columns, with money cast to
            ' decimal(14,2). GRPROOMS counts the non-split guest rows on the same brno, less one.
            ' For example, three such guests give 2. When there are none, the grouped count
            ' returns no row, the subtraction yields NULL, and ISNULL turns it into 0.
            SQL5 = "select otarent, ISNULL((SELECT COUNT(*) FROM GUEST  WHERE BRNO=A.BRNO AND SPLIT='N'  GROUP BY BRNO )-1 ,0) GRPROOMS,grooms,Compname as [Billing Company],case when split='Y' then 'S' else 'M' end [Split or Main Bill],BNO [Bill No.],RNO [Room No.],NAME [Guest Name],cast(RENT as decimal(14,2)) [Room Rent],cast(DISCOUNT as decimal(14,2)) Discount,cast(LT as decimal(14,2)) [Luxury Tax] ,cast(SC as decimal(14,2)) [Service Charges] ,cast(ST as decimal(14,2)) [Service Tax] ,cast(cess as decimal(14,2)) [Cess],cast(cess2 as decimal(14,2)) [Cess2] ,cast(ITEM1 as decimal(14,2)) Item1,cast(ITEM2 as decimal(14,2)) Item2,cast(ITEM3 as decimal(14,2)) Item3,cast(ITEM4 as decimal(14,2)) item4,cast(ITEM5  as decimal(14,2)) item5,cast(ITEM6 as decimal(14,2)) item6,cast(ITEM7 as decimal(14,2)) item7,cast(ITEM8 as decimal(14,2)) item8 ,cast(ITEM9 as decimal(14,2)) item9,cast(ITEM10 as decimal(14,2)) item10 ,cast(TOTAL  as decimal(14,2)) Total,cast(Advance  as decimal(14,2)) Advance,"
            ' Final Amount is TOTAL + roomdues - Advance. For example, 5000 + 300 - 1000 = 4300.
            ' spldiscount is listed but not subtracted here. Mode of Payment turns mop 0 to 4 into
            ' text, and the card, GL and other-room cases append crname. Any other mop leaves the
            ' column NULL.
            SQL5 = SQL5 & " cast(isnull(RoomDues,0)  as decimal(14,2)) [Other Room Dues],cast(isnull(spldiscount,0)  as decimal(14,2)) [Spl. Discount],cast(TOTAL+roomdues-Advance as decimal(14,2)) [Final Amount], CASE WHEN MOP=0 THEN 'Cash' when mop=1 then 'CC-'+crname when mop=2 then 'DD/Cheque' "
            SQL5 = SQL5 & " when mop=3 then 'GL-'+crname when mop=4 then 'Other Room A/c ' + crname end [Mode of Payment],[Chk-Out By],split FROM (" & SQL & ") a "

            ' MISSQL gets the ordered form: by company, then by seconds since a fixed base (so by
            ' exact time), then split. This keeps a main bill and its split bills next to each
            ' other.
            MISSQL = SQL5 & " order by company,datediff(s,'1/1/90',txndt),split"

            ' G_Cry.CryStr1 receives the same query without the ORDER BY.
            G_Cry.CryStr1 = SQL5
            G_MisReportName = "MIS Report (1) : Check Out Bills"
            ' Same dispatch pattern used after every report: Opt 0 displays unless
            ' CheckBoxNoDisplay is ticked, and any other Opt calls PrintWin(1).
            If Opt = 0 Then
                If CheckBoxNoDisplay.Checked = False Then
                    PrintWin(0)
                End If
            Else
                PrintWin(1)
            End If

        End If
        ' Report 2 collects every kind of money received that day into one scratch table, company
        ' by company. Each source query's rows are inserted with a running control number in a, so
        ' ordering by ctrlno later replays the exact insertion order: companies in key order, and
        ' within each company the sources in the order below.
        If ListView1.Items(1).Checked = True Then
            a = 0
            ' The scratch table name carries HostID, so two machines running the report at once do
            ' not write into each other's table.
            m_Temp = "mis2" & HostID
            DROPfile(m_Temp)
            TempTables(m_Temp)
            ' SELECT INTO creates m_Temp with the columns of DUMMYMIS. This is why the table is
            ' dropped first: SELECT INTO fails if the table already exists.
            ExecuteSQL("SELECT * INTO " & m_Temp & " FROM DUMMYMIS", 0, 999999999, "org")
            ' The company list goes into table "mis2" of DS. Every later query in the loop fills
            ' "temp" in the same DataSet, so this list stays intact while it is being walked.
            If ExecuteSQLDs(DS, "select * from company order by company", "mis2", 10000000, 0, "org") Then
                For Q As Int32 = 0 To DS.Tables("mis2").Rows.Count - 1
                    With DS.Tables("mis2").Rows(Q)
                        ' The name is captured here, with single quotes doubled, because the inner
                        ' With blocks below shadow this row. Doubling lets a name such as O'Neil
                        ' sit inside the quoted SQL literals of the inserts.
                        CoName = Replace(.Item("name"), "'", "''")
                        ' Per-company check-out bills of the day, with no split filter, so
                        ' complimentary split values are included too. total sums this header's
                        ' billhist lines. roomdues only counts dues whose split and company match
                        ' the bill. gno is the first guest on the brno and feeds the OTA rent
                        ' function.
                        SQL6 = " (select  rno=(select rnoa from room where rno=(select top 1 rno from guest where gno in (select gno from guest where brno=billhist1.brno))),eno=(select top 1 eno from guest where gno in (select gno from guest where brno=billhist1.brno)),split,mop,txndt,company,bno,brno,advance,spldiscount,foodbill,total=isnull((select sum(total) from billhist where billhist.cno=billhist1.cno),0),roomdues=isnull((select sum(amount) from roomdues where split=billhist1.split and company=billhist1.company and gno in (select gno from guest where brno=billhist1.brno)),0),details=crnum+' '+crname +' '+crtype,(select top 1 userchkout from guest where brno=billhist1.brno) usernm, (select top 1 gno from guest where guest.brno=billhist1.brno) gno from billhist1 where datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') and company = " & Str(.Item("company")) & ") a order by txndt"
                        ' Each bill's net amount, total + foodbill + roomdues - spldiscount -
                        ' advance, lands in exactly one payment column chosen by mop. For example,
                        ' mop 1 with 5000 + 200 + 300 - 100 - 1000 puts 4400 in creditcard and 0
                        ' elsewhere. Cash is only filled for split N or Y. Split F goes to
                        ' complementary regardless of mop. The reference number uses eno or bno
                        ' according to G_MISENo, followed by '/' and the room.
                        SQL5 = "select *,[billtype]=case when split='N' then 'CO Main Bill' when split='Y' then 'CO Split Bill' else 'Complementary Bill' end, [BillDate]=txndt,[BillNo]=" & IIf(G_MISENo, "ltrim(str(eno))", "ltrim(str(bno))") & "+ '/' + rno,cash=case when split='N' or split='Y' then case when mop=0 then total+foodbill+roomdues-spldiscount-advance else 0 end else 0 end,creditcard=case when mop=1 then total+foodbill+roomdues-spldiscount-advance else 0 end,ddch=case when mop=2 then total+foodbill+roomdues-spldiscount-advance else 0 end,glaccts=case when mop=3 then total+foodbill+roomdues-spldiscount-advance else 0 end,otherroom=case when mop=4 then total+foodbill+roomdues-spldiscount-advance else 0 end,complementary=case when split='F' then total+foodbill+roomdues-spldiscount-advance else 0 end ,case when split='Y' then 0 else dbo.getrentminuscommn(gno) end otarent from " & SQL6
                        If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                            For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                With DS.Tables("temp").Rows(N)
                                    a = a + 1
                                    ' The roomservice column is always 0 for bills. details is cut
                                    ' to its first 150 characters, and details and usernm have
                                    ' quotes doubled, because both are embedded as SQL literals.
                                    ' Numeric columns are concatenated unquoted, so they must not
                                    ' be NULL for the statement to stay valid.
                                    ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,usernm,otarent) values (" & a & "," & .Item("company") & ",'" & CoName & "','" & .Item("billtype") & "','" & .Item("billno") & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & .Item("DDCh") & "," & .Item("GlAccts") & ",0," & .Item("otherroom") & "," & .Item("Complementary") & ",'" & Replace(Mid(GiveNull(.Item("details"), "", 0), 1, 150), "'", "''") & "','" & Replace(.Item("usernm") & "", "'", "''") & "'," & .Item("otarent") & ")", 0, 999999999, "org")
                                End With
                            Next
                        End If

                        ' Room advances of the day for this company. This source codes mop
                        ' differently from bills: 1 is cash, 2 card, 3 DD/cheque and 4 GL. The
                        ' reference is eno or ano plus '/' and the room label, and details joins
                        ' narration and card fields with '-'.
                        SQL5 = "select (select usernm from advance where cno=guest_view_adv.cno) usernm,company," & IIf(G_MISENo, "ltrim(str(eno))", "ltrim(str(ano))") & " + '/' + (select rnoa from room where rno=guest_view_adv.rno) ano,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end ,ddch=case when mop=3 then amount else 0 end ,glaccts=case when mop=4 then amount else 0 end,details=ltrim(rtrim(isnull(narration,'')))+'-'+ltrim(rtrim(crcardnum))+'-'+ltrim(rtrim(crcardname))+'-'+ltrim(rtrim(crcardbank)) from guest_view_adv  where company= " & Str(.Item("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') order by ano"
                        If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                            For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                With DS.Tables("temp").Rows(N)
                                    a = a + 1
                                    ' The advance rows are labelled "Room Rent" followed by the
                                    ' g_Advance setting. Their room service, other-room and
                                    ' complimentary columns are 0, as is otarent.
                                    ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,usernm,otarent) values (" & a & "," & .Item("company") & ",'" & CoName & "','" & "Room Rent " & RSSETTING("g_Advance") & "','" & .Item("ano") & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & .Item("DDCh") & "," & .Item("GlAccts") & ",0," & 0 & "," & 0 & ",'" & Replace(Mid(GiveNull(.Item("details"), "", 0), 1, 150), "'", "''") & "','" & Replace(.Item("usernm") & "", "'", "''") & "',0)", 0, 999999999, "org")
                                End With
                            Next
                        End If

                        ' After the inner With ends, .Item refers to the company row again.
                        ' Reservation advances are read only while the company whose key is 1 is
                        ' being processed, and are filed under company 1 with that company's name.
                        If .Item("company") = 1 Then
                            SQL5 = "select usernm,RECEIPTNo,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end ,ddch=case when mop=3 then amount else 0 end ,glaccts=case when mop=4 then amount else 0 end,details=ltrim(rtrim(crnum))+'-'+ltrim(rtrim(crname))+'-'+ltrim(rtrim(crtype)) from sptbrs_ad where datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') order by receiptno"
                            If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                                For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                    With DS.Tables("temp").Rows(N)
                                        a = a + 1
                                        ' Reservation advances use the same mop-to-column mapping
                                        ' as room advances. Their reference is the receipt number.
                                        ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,usernm,otarent) values (" & a & ",1,'" & CoName & "','" & "Reservation.Advance','" & .Item("receiptNo") & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & .Item("DDCh") & "," & .Item("GlAccts") & ",0," & 0 & "," & 0 & ",'" & Replace(Mid(GiveNull(.Item("details"), "", 0), 1, 150), "'", "''") & "','" & Replace(.Item("usernm") & "", "'", "''") & "',0)", 0, 999999999, "org")
                                    End With
                                Next
                            End If
                        End If
                        ' On-account receipts for this company on the day. They use the same mop
                        ' mapping as advances, and details joins the receipt details with the card
                        ' fields.
                        SQL5 = "select username,company,onacrcno ,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end,ddch=case when mop=3 then amount else 0 end ,glaccts=case when mop=4 then amount else 0 end,details=rtrim(isnull(details,''))+ '-'+ltrim(rtrim(crnum))+'-'+ltrim(rtrim(crname))+'-'+ltrim(rtrim(crbank)) from onacrc where company= " & Str(.Item("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') order by onacrcno"
                        If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                            For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                With DS.Tables("temp").Rows(N)
                                    a = a + 1
                                    ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,usernm,otarent) values (" & a & "," & .Item("company") & ",'" & CoName & "','" & "On Account Receipt" & "','" & .Item("onacrcno") & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & .Item("DDCh") & "," & .Item("GlAccts") & ",0," & 0 & "," & 0 & ",'" & Replace(Mid(GiveNull(.Item("details"), "", 0), 1, 150), "'", "''") & "','" & Replace(.Item("UserName") & "", "'", "''") & "',0)", 0, 999999999, "org")
                                End With
                            Next
                        End If
                        ' Restaurant bills reach a company through outlet, then its channel in
                        ' restco, then restco's company. The company filter is applied one level
                        ' out at SQL6.
                        SQL5 = "select company.company,company.name as name, restco.name as channel,kithist1.outlet outlet,outlet.name as olname,"
                        ' A bill can be paid in two modes: finalamt - partpayment goes to the
                        ' column for pmode, and partpayment goes to the column for pmode1. For
                        ' example, pmode 5 and pmode1 1 with finalamt 1000 and partpayment 400
                        ' give CreditCard 600 and Cash 400. RoomService takes the full finalamt
                        ' when pmode is 2, and the pmode1 share is not counted there.
                        SQL5 = SQL5 & " case when pmode=6 then  (finalamt-partpayment) else 0 end + case when pmode1=6 then  (partpayment) else 0 end as Complementary, " &
                            " case when pmode=5 then  (finalamt-partpayment) else 0 end + case when pmode1=5 then  (partpayment) else 0 end   as CreditCard, " &
                            "case when pmode=4 then   (finalamt-partpayment) else 0 end +  case when pmode1=4 then   (partpayment) else 0 end as GLAccts,case when pmode=3 then  (finalamt-partpayment) else 0 end + case when pmode1=3 then  (partpayment) else 0 end as BillRec,case when pmode=2 then  (finalamt) else 0 end as RoomService,case when pmode=1 then  (finalamt-partpayment) else 0 end + case when pmode1=1 then  (partpayment) else 0 end as Cash "
                        ' Only kithist1 bills whose bno also exists in kithist are kept.
                        SQL5 = SQL5 & "  from kithist1  join outlet on kithist1.outlet=outlet.code join restco on restco.channel=outlet.channel join company on company.company=restco.company where datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') and kithist1.bno in (select bno from kithist where bno=kithist1.bno) "
                        SQL6 = "select * from (" & SQL5 & ") sql2 where company=" & DS.Tables("mis2").Rows(Q).Item("company").ToString()
                        ' Totals are collapsed to one row per outlet, and min() supplies the
                        ' names, which are the same within an outlet. Rows come out in channel,
                        ' then outlet order.
                        SQL5 = "select min(name) name ,min(channel) channel ,outlet,min(olname) olname,sum(complementary) complementary, sum(roomservice) roomservice, sum(billrec) billrec ,sum(cash) cash,sum(creditcard) creditcard ,  sum(glaccts) glaccts from (" & SQL6 & ") a group by outlet order by channel,outlet"
                        If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                            For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                With DS.Tables("temp").Rows(N)
                                    a = a + 1
                                    ' The outlet name becomes the bill type and the reference is
                                    ' left blank. BillRec fills the other-room column, and the
                                    ' DD/cheque column is always 0 for these rows.
                                    ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,otarent) values (" & a & "," & DS.Tables("mis2").Rows(Q).Item("company") & ",'" & CoName & "','" & Replace(.Item("olname") & "", "'", "''") & "','" & "" & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & 0 & "," & .Item("GlAccts") & "," & .Item("RoomService") & "," & .Item("BillRec") & "," & .Item("Complementary") & ",' ',0)", 0, 999999999, "org")
                                End With
                            Next
                        End If

                        ' Per-company rows from ph_mis for the day. Each amount is moved into the
                        ' column its mop selects: 1 cash, 2 room service, 3 bill receivable, 4 GL,
                        ' 5 card, 6 complimentary.
                        SQL5 = "select outlet,name,complementary=case when mop=6 then amount else 0 end,roomservice=case when mop=2 then amount else 0 end,billrec=case when mop=3 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end from ph_mis where company= " & Str(.Item("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"

                        ' The mop-split rows above are wrapped and summed into one row per outlet.
                        SQL5 = "select outlet,min(name) name,sum(complementary) complementary ,sum(cash) cash ,sum(creditcard) creditcard ,sum(roomservice) roomservice, sum(billrec) billrec,sum(glaccts) glaccts from (" & SQL5 & ") a group by outlet"

                        If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                            For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                With DS.Tables("temp").Rows(N)
                                    a = a + 1
                                    ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,otarent) values (" & a & "," & DS.Tables("mis2").Rows(Q).Item("company") & ",'" & CoName & "','" & Replace(.Item("name") & "", "'", "''") & "','" & "" & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & 0 & "," & .Item("GlAccts") & "," & .Item("RoomService") & "," & .Item("BillRec") & "," & .Item("Complementary") & ",' ',0)", 0, 999999999, "org")
                                End With
                            Next
                        End If

                        ' The same mop layout as ph_mis, read from TT_mis. Here the day is matched
                        ' on FINALDATE instead of txndt.
                        SQL5 = "select outlet,name,ROOMSERVICE=case when mop=2 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end, COMPLEMENTARY=case when mop=6 then amount else 0 end, BILLREC=case when mop=3 then amount else 0 end from TT_mis where company= " & Str(.Item("company")) & " and datediff(d,'1/1/80',FINALDATE)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"

                        SQL5 = "select outlet,min(name) name,sum(complementary) complementary ,sum(cash) cash ,sum(creditcard) creditcard ,sum(roomservice) roomservice, sum(billrec) billrec,sum(glaccts) glaccts from (" & SQL5 & ") a group by outlet"
                        If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                            For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                With DS.Tables("temp").Rows(N)
                                    a = a + 1
                                    ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,otarent) values (" & a & "," & DS.Tables("mis2").Rows(Q).Item("company") & ",'" & CoName & "','" & Replace(.Item("name") & "", "'", "''") & "','" & "" & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & 0 & "," & .Item("GlAccts") & "," & .Item("RoomService") & "," & .Item("BillRec") & "," & .Item("Complementary") & ",' ',0)", 0, 999999999, "org")
                                End With
                            Next
                        End If
                        ' Banquet advances of the day. Their mop coding is 0 cash, 1 card, 2 bill
                        ' receivable, 3 GL, and room service and complimentary are fixed at 0.
                        SQL5 = "select advrno,bnqname name,ROOMSERVICE=0,cash=case when mop=0 then amount else 0 end,creditcard=case when mop=1 then amount else 0 end,glaccts=case when mop=3 then amount else 0 end, COMPLEMENTARY=0, BILLREC=case when mop=2 then amount else 0 end  from bnqadv_mis where company= " & Str(.Item("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"

                        If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                            For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                With DS.Tables("temp").Rows(N)
                                    a = a + 1
                                    ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,otarent) values (" & a & "," & DS.Tables("mis2").Rows(Q).Item("company") & ",'" & CoName & "','" & "Banquet Advance" & "','" & .Item("advrNo") & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & 0 & "," & .Item("GlAccts") & "," & .Item("RoomService") & "," & .Item("BillRec") & "," & .Item("Complementary") & ",' ',0)", 0, 999999999, "org")
                                End With
                            Next
                        End If
                        ' Banquet bills of the day. advamt sums the banqadv rows linked by
                        ' bnqctrlno and defaults to 0.
                        SQL5 = "select mop,ctrlno,billno,bnqname name,billamt amount,advamt =  isnull((select sum(isnull(amount,0)) amt from banqadv where bnqctrlno=bnq_mis.ctrlno),0)  from bnq_mis where company= " & Str(.Item("company")) & " and datediff(d,'1/1/80',billDATE)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"
                        ' Only the balance after advances is counted, so money already reported as
                        ' a banquet advance is not counted twice. For example, a bill of 10000
                        ' with 4000 advanced and mop 1 puts 6000 in creditcard.
                        SQL5 = "select billno, name,ROOMSERVICE=0,cash=case when mop=0 then amount-advamt else 0 end,creditcard=case when mop=1 then amount-advamt else 0 end,glaccts=case when mop=3 then amount-advamt else 0 end, COMPLEMENTARY=0, BILLREC=case when mop=2 then amount-advamt else 0 end  from (" & SQL5 & ") a"

                        If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                            For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                With DS.Tables("temp").Rows(N)
                                    a = a + 1
                                    ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,otarent) values (" & a & "," & DS.Tables("mis2").Rows(Q).Item("company") & ",'" & CoName & "','" & "Banquet Bill" & "','" & .Item("billno") & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & 0 & "," & .Item("GlAccts") & "," & .Item("RoomService") & "," & .Item("BillRec") & "," & .Item("Complementary") & ",' ',0)", 0, 999999999, "org")
                                End With
                            Next
                        End If
                        ' Reservation no-show charges and refunds are only read for the company
                        ' whose key is 1. FY is needed to look up the GL account description in
                        ' glprimld.
                        If .Item("company") = 1 Then
                            FY = GetFY(.Item("company"), DateTimePicker1.Value, "")
                            ' type=1 rows are charges. Their mop coding is 1 cash, 2 card, 3 bill
                            ' receivable, 4 GL, and the GL account's description becomes details.
                            SQL5 = "select billno=ctrlno1,name=(select top 1 name from sptbrs_v1 where ctrlno=sptbrs_rn.ctrlno1),roomservice=0,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end, COMPLEMENTARY=0, BILLREC=case when mop=3 then amount else 0 end,details=(select cgp_desc from glprimld where fy=" & FY & " and cgp_actno=sptbrs_rn.glactno) from sptbrs_rn where datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 and type=1"
                            If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                                For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                    With DS.Tables("temp").Rows(N)
                                        a = a + 1
                                        ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,otarent) values (" & a & "," & DS.Tables("mis2").Rows(Q).Item("company") & ",'" & CoName & "','" & "Res. No Show Charges" & "','" & .Item("billno") & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & 0 & "," & .Item("GlAccts") & "," & .Item("RoomService") & "," & .Item("BillRec") & "," & .Item("Complementary") & ",'" & Replace(Mid(GiveNull(.Item("details"), "", 0), 1, 150), "'", "''") & "',0)", 0, 999999999, "org")
                                    End With
                                Next
                            End If
                            ' type=2 rows are refunds, so the amount is negated. A 500 cash refund
                            ' therefore enters cash as -500 and lowers the day's collection. Only
                            ' mop 1 (cash) and 2 (GL) are mapped, and other modes give zeros.
                            SQL5 = "select billno=ctrlno1,name=(select top 1 name from sptbrs_v1 where ctrlno=sptbrs_rn.ctrlno1),roomservice=0,cash=case when mop=1 then -amount else 0 end,creditcard=0,glaccts=case when mop=2 then -amount else 0 end, COMPLEMENTARY=0, BILLREC=0,details=(select cgp_desc from glprimld where fy=" & FY & " and cgp_actno=sptbrs_rn.glactno) from sptbrs_rn where datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 and type=2"
                            If ExecuteSQLDs(DS, SQL5, "temp", 10000000, 0, "org") Then
                                For N As Int32 = 0 To DS.Tables("temp").Rows.Count - 1
                                    With DS.Tables("temp").Rows(N)
                                        a = a + 1
                                        ExecuteSQL("insert into " & m_Temp & "(ctrlno,company,companyname,billtype,refno,cash,crcard,ddch,glac,roomservice,otherroomacbr,complementary,details,otarent) values (" & a & "," & DS.Tables("mis2").Rows(Q).Item("company") & ",'" & CoName & "','" & "Res. Advance Refund" & "','" & .Item("billno") & "'," & .Item("Cash") & "," & .Item("CreditCard") & "," & 0 & "," & .Item("GlAccts") & "," & .Item("RoomService") & "," & .Item("BillRec") & "," & .Item("Complementary") & ",'" & Replace(Mid(GiveNull(.Item("details"), "", 0), 1, 150), "'", "''") & "',0)", 0, 999999999, "org")
                                    End With
                                Next
                            End If
                        End If
                    End With
                Next
                Me.Cursor = System.Windows.Forms.Cursors.Default

                ' Ordering by the running ctrlno reproduces the insertion order built above.
                MISSQL = "select * from " & m_Temp & " order by ctrlno"
                G_MisReportName = "MIS Report (2) : Days Collections"

                G_MisReport = 2

                If Opt = 0 Then
                    If CheckBoxNoDisplay.Checked = False Then
                        PrintWin(0)
                    End If
                Else
                    PrintWin(1)
                End If
            End If

        End If
        ' Report 3 lists guests whose ci_date falls on the picked day. Final Rent applies the
        ' discount as a percentage and adds dbo.findlt's result. For example, rent 2000 with
        ' discount 10 gives 1800 plus that result. Advance is NULL for a guest with no advance
        ' rows, and ADVMOP is taken from the earliest advance by cno.
        If ListView1.Items(2).Checked = True Then
            G_MisReport = 3
            G_MisReportName = "MIS Report (3) : Check Ins"
            MISSQL = "select gno,[Room No]=rno,[Guest Name]=name,City,[Group Name]=grpname,[Company/TA]=(select name from gcompany where comno=guest.company),[Check In Time]=ci_time,[Checked-Out]=co_date,[Expected Dep]=expecteddep,[Rent]=convert(varchar(20),rent),[Discount]=convert(varchar(20),discount),[Final Rent]= convert(varchar(20),cast( case when discount<>0 then rent - (rent*discount/100) else rent end + (dbo.findlt(rent,getdate(),1,rno,rent,male+female,0,0,renttype1)) as money)),Advance = (select sum(amount) from advance where gno=guest.gno),[ADVMOP]=dbo.advancemop((select top 1 mop from advance where gno=guest.gno order by cno)), PAX=dbo.getheads(gno),[Food Plan]=(select name from gfoodplan where plantype=guest.foodplan), [Chk-In By]=userchkin from guest where datediff(d,'1/1/80',ci_date)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') order by ci_date"
            If Opt = 0 Then
                If CheckBoxNoDisplay.Checked = False Then
                    PrintWin(0)

                End If
            Else
                PrintWin(1)
            End If
        End If
        ' Report 4 builds one vouchers query per company, each with that company's own financial
        ' year, and joins them with UNION ALL into MISSQL.
        If ListView1.Items(3).Checked = True Then
            G_MisReport = 4
            G_MisReportName = "MIS Report (4) : Petty Cash Transactions"
            If ExecuteSQLDs(DS, "select * from company order by company", "pc", 10000000, 0, "org") Then
                MISSQL = ""
                For j2 As Int32 = 0 To DS.Tables("pc").Rows.Count - 1
                    With DS.Tables("pc").Rows(j2)
                        CoName = Replace(.Item("name"), "'", "''")
                        FY = GetFY(.Item("company"), DateTimePicker1.Value, "")
                        MISSQL = MISSQL & " select company,'" & CoName & "' companyname,partic,amt,uname=[user] from vouchers where company = " & Str(.Item("company")) & "  and fy = " & Str(FY) & " and actnum=51 and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')"
                        ' The joiner is added after every company except the last. With three
                        ' companies the text is query, Union all, query, Union all, query. With no
                        ' companies MISSQL stays empty.
                        If j2 < DS.Tables("pc").Rows.Count - 1 Then MISSQL = MISSQL & " Union all "

                    End With
                Next
            End If
            If Opt = 0 Then
                If CheckBoxNoDisplay.Checked = False Then
                    PrintWin(0)
                End If
            Else
                PrintWin(1)
            End If
        End If
        ' Report 5 is the occupancy chart. Rows are tagged through cnt: 1 for guests in house at
        ' the end of the picked day, 2 for a single heading row, and 3 for guests who checked in
        ' and out on that day. Sorting by cnt places the heading between the two groups.
        If ListView1.Items(4).Checked = True Then
            Dim SQL1, SQL3, SQL4 As String
            G_MisReport = 5
            G_MisReportName = "MIS Report (5) : Occupancy Chart"
            ' The outer select takes rent as stored when lttype is 1. Otherwise it passes the rent
            ' and the picked date through dbo.findrentsimple.
            SQL = "select [Guest Name],[Room No],[Check In],[Check Out],Advance,Discount,[Service Charges],OTARent,case when lttype=1 then rent else dbo.findrentsimple(Rent,'" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "') end  rent,heads,foodplan,company,cnt,cnt1  from ("
            ' A guest counts as in house when the end of the picked day (23:59:59) lies between
            ' ci_date and co_date. While co_date is empty, the current time stands in for it. cnt1
            ' is minutes from a fixed base to check-in.
            SQL1 = "select lttype,foodplan=(select description from gfoodplan where plantype=foodplan), heads='M'+ltrim(str(male))+'F'+ltrim(str(female))+'C'+ltrim(str(child)),[Guest Name]=name,[Room No]=rno,[Check In]=convert(varchar(20),ci_date),[Check Out]= case when datediff(d,isnull(co_date,'1 jan 1900'),'2 mar 2000') > 0 then '' else convert(varchar(20),co_date) end  ,[Advance] = cast((select sum(amount) from advance where advance.gno=guest_view1.gno) as decimal(12,2)),nettrent as Rent,Discount=convert(varchar(20),discount),[Service Charges]=convert(varchar(20),sc),OTARent=dbo.getrentminuscommn(guest_view1.gno),cnt=1,cnt1=datediff(n,'1/1/2000',ci_date),company=case when gcompany='General Guest' then '' else gcompany end from (" & VIEW & ") guest_view1 where '" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy 23:59:59") & "' between ci_date and isnull(co_date,getdate())"
            ' Heading row whose column count and order must match the two guest selects, since
            ' UNION pairs columns by position. Plain UNION also drops exact duplicate rows.
            SQL3 = "UNION SELECT '','','','SAME DAY CHECKOUTS',null,'','',null,'','','','',2,0,''"
            SQL4 = "UNION select lttype,foodplan=(select description from gfoodplan where plantype=foodplan), heads='M'+ltrim(str(male))+'F'+ltrim(str(female))+'C'+ltrim(str(child)),[Guest Name]=name,[Room No]=rno,[Check In]=convert(varchar(20),ci_date),[Check Out]= case when datediff(d,isnull(co_date,'1 jan 1900'),'2 mar 2000') > 0 then '' else convert(varchar(20),co_date) end  ,[Advance] = cast((select sum(amount) from advance where advance.gno=guest_view1.gno) as decimal(12,2)),NETTRENT as Rent,Discount=convert(varchar(20),discount),[Service Charges]=convert(varchar(20),sc),OTARent=dbo.getrentminuscommn(guest_view1.gno),3,datediff(n,'1/1/2000',ci_Date),company=case when gcompany='General Guest' then '' else gcompany end from (" & VIEW & ") guest_view1 where DATEDIFF(d,ci_date,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy 23:59:59") & "')=0 and datediff(d,co_date,'" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 ) bb"
            MISSQL = SQL & SQL1 & SQL3 & SQL4 & "  order by cnt, [Room No]"
            MISSQL1 = SQL & SQL1 & SQL3 & SQL4
            ' Counts only cnt 1 and 3, so the heading row does not add to the guest total passed
            ' in G_Cry.CryStr1.
            G_Cry.CryStr1 = "select count(*) cnt from (" & MISSQL1 & ") A  where cnt  IN (1,3)"
            If Opt = 0 Then
                If CheckBoxNoDisplay.Checked = False Then
                    PrintWin(0)
                End If
            Else
                PrintWin(1)
            End If
        End If
        If ListView1.Items(5).Checked = True Then
            G_MisReport = 6
            G_MisReportName = "MIS Report (6) : Access Log Details"
            ' Report 6 lists the day's access log, ordered by txntype and then by exact time
            ' through the seconds since a fixed base.
            MISSQL = "select [Time]=convert(varchar(20),txndt,108),[User Name]=replace(usernm,'-',' '),[Details]=narration from acclog where datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') order by txntype,DATEDIFF(s,'01/01/90',txndt)"
            If Opt = 0 Then
                If CheckBoxNoDisplay.Checked = False Then
                    PrintWin(0)
                End If
            Else
                PrintWin(1)
            End If
        End If
        ' Report 7 fills its own per-host scratch table with one row per selected ledger account
        ' per company. Each row carries the balance that GETOPGBAL returns, in the cash column.
        If ListView1.Items(6).Checked = True Then
            G_MisReport = 7
            G_MisReportName = "MIS Report (7) : Bank/Cash Balances"
            m_Temp = "mis7" & HostID
            DROPfile(m_Temp)
            TempTables(m_Temp)
            ExecuteSQL("SELECT * INTO " & m_Temp & " FROM DUMMYMIS", 0, 999999999, "org")
            If ExecuteSQLDs(DS, "select * from company order by company", "mis7", 10000000, 0, "org") Then
                For Q As Int32 = 0 To DS.Tables("mis7").Rows.Count - 1
                    With DS.Tables("mis7").Rows(Q)
                        FY = GetFY(.Item("company"), DateTimePicker1.Value, "")

                        ' Accounts are taken from glprimld for this company and its financial
                        ' year, filtered by grp and flag. These rows go into table "mis71", while
                        ' "mis7" keeps the company list.
                        If ExecuteSQLDs(DS, "select cgp_desc,cgp_actno from glprimld where company = " & Str(.Item("company")) & "  and fy = " & Str(FY) & " and grp=2 and flag in (29,28)", "mis71", 10000000, 0, "org") Then
                            For P As Int32 = 0 To DS.Tables("mis71").Rows.Count - 1
                                With DS.Tables("mis71").Rows(P)
                                    ' FillBal runs for each account before the balance is asked
                                    ' for, with the account, the company and the picked date.
                                    FillBal(.Item("cgp_actno"), DS.Tables("mis7").Rows(Q).Item("company"), DateTimePicker1.Value)
                                    SQL = "declare @m_ob money DECLARE @M_OPGBAL varchar(20) EXEC  GETOPGBAL "
                                    ' The procedure is given the day after the picked date, and
                                    ' its output parameter is selected back as column OB. Only the
                                    ' first returned row is read.
                                    SQL5 = Str(DS.Tables("mis7").Rows(Q).Item("company")) & ",'" & FormatDate(DateTimePicker1.Value.AddDays(1), "dd MMM yyyy") & "'," & Str(.Item("cgp_actno")) & " , @M_OPGBAL OUT SELECT 'OB' = @M_OPGBAL"
                                    If ExecuteSQLDs(DS, SQL & SQL5, "mis72", 10000000, 0, "org") Then
                                        With DS.Tables("mis72").Rows(0)
                                            ' The account description becomes details and OB goes
                                            ' into cash. Every other amount column and ctrlno are
                                            ' 0. Because ctrlno is 0 for all rows, the unordered
                                            ' select that follows is used.
                                            ExecuteSQL("insert into " & m_Temp & " (company,companyname,details,cash,complementary,ddch,crcard,otherroomacbr,roomservice,glac,ctrlno,billtype,refno) values (" & DS.Tables("mis7").Rows(Q).Item("company") & ",'" & Replace(GetCOName(DS.Tables("mis7").Rows(Q).Item("company")), "'", "''") & "','" & Replace(DS.Tables("mis71").Rows(P).Item("cgp_desc") & "", "'", "''") & "'," & .Item("OB") & ",0,0,0,0,0,0,0,'','')", 0, 999999999, "org")
                                        End With
                                    End If
                                End With
                            Next
                        End If
                    End With
                Next
                MISSQL = "select * from " & m_Temp
                If Opt = 0 Then
                    If CheckBoxNoDisplay.Checked = False Then
                        PrintWin(0)
                    End If
                Else
                    PrintWin(1)
                End If
            End If
        End If

        ' Report 8 relies on BusinessTodayScript leaving two statements in SQLTEST and SQLTEST1.
        ' These fill the tables named M_TempFG with suffix 1 and 2, and the query below reads
        ' them. TTDT, TTDT1 and TTDT2 hold the picked day, the next day and the previous day as
        ' text for that script. The tables are dropped first so the script starts from nothing.
        If ListView1.Items(7).Checked = True Then
            G_MisReport = 8
            G_MisReportName = "MIS Report (8) : Business Today"
            fillgrid1()
            Dim nyear As Integer = 0
            TTDT = FormatDate(DateTimePicker1.Value, "dd MMM yyyy")
            TTDT1 = FormatDate(DateTimePicker1.Value.AddDays(1), "dd MMM yyyy")
            TTDT2 = FormatDate(DateTimePicker1.Value.AddDays(-1), "dd MMM yyyy")
            DROPfile(M_TempFG & "1")
            DROPfile(M_TempFG & "2")

            BusinessTodayScript()
            ExecuteSQL(SQLTEST, 0, 999999999, "org")
            ExecuteSQL(SQLTEST1, 0, 999999999, "org")

            SQL = "select [Entry No],[Guest Name],[Room No.],[Rent],[Discount],[Nett Amount],[Lux.Tax],ST ,CESS ,[Final Amount],0 as cnt,rno1 from " & M_TempFG & "1 union all  select * from " & M_TempFG & "2 order by [Room No.]"
            ' The two tables are combined with UNION ALL. The second is read with select *, so its
            ' columns must line up by position with the explicit list taken from the first. The
            ' money and food fields are cast to varchar so both halves share a type.
            SQL = "(select SNO,[Entry No],[Guest Name],[Room No.],Rent,Discount,[Nett Amount],[Lux.Tax],[Ser.Chgs],ST,CESS,CAST(FOOD AS VARCHAR(20)) FOOD,CAST([GST ON FOOD] AS VARCHAR(20)) [GST ON FOOD],CAST(EXTRABED AS VARCHAR(20)) EXTRABED,CAST([GST ON EXTRA BED] AS VARCHAR(20)) [GST ON EXTRA BED] ,[Final Amount],rno1 from " & M_TempFG & "1 union all  select * from " & M_TempFG & "2) a "
            ' When a room number starts with the three characters 222, the rest of the string from
            ' position 4 is looked up in room and its rnoa label is shown. Other room numbers pass
            ' through unchanged. Rows are sorted by SNO and then rno1.
            SQL = "select ltrim(rtrim([Entry No])) [Entry No],[Guest Name], case when substring([Room No.],1,3)='222' then (select rnoa from room where rno=substring([Room No.],4,10)) else [Room No.] end [Room No.],[Rent],[Discount],[Nett Amount],[Lux.Tax],[Ser.Chgs],ST ,CESS ,food,[gst on food],extrabed,[gst on extra bed],[Final Amount],0 as cnt from " & SQL & " order by sno,rno1"

            MISSQL = SQL

            If Opt = 0 Then
                If CheckBoxNoDisplay.Checked = False Then
                    PrintWin(0)
                End If
            Else
                PrintWin(1)
            End If
            ' Both tables are dropped again after printing, so they do not outlive the report.
            DROPfile(M_TempFG & "1")
            DROPfile(M_TempFG & "2")
        End If



        If ListView1.Items(8).Checked = True Then
            G_MisReport = 9
            G_MisReportName = "MIS Report (9) : Cash Transactions (All Companies)"
            ' Report 9 takes the day's vouchers posted to account number 1 for all companies. The
            ' title comes from glprimld for the voucher's own financial year. The narration drops
            ' its first two characters before trimming.
            MISSQL = "select (select name from company where company=vouchers.company) companyname,txntype,amttyp,Title=(select cgp_desc from glprimld where fy=vouchers.fy and cgp_actno=actnum),Narration=ltrim(substring(partic,3,200)),amt,[USER] From vouchers where actnum=1 and datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 order by [user],company,amttyp,txntype"
            If Opt = 0 Then
                If CheckBoxNoDisplay.Checked = False Then
                    PrintWin(0)
                End If
            Else
                PrintWin(1)
            End If
        End If
        If ListView1.Items(9).Checked = True Then
            G_MisReport = 10
            G_MisReportName = "MIS Report (10) : Spl.Discount on check-Out bills"
            ' The same filter serves twice below. Inside the subquery it picks the brno values
            ' that have a special discount that day, and after the join it limits the bills
            ' themselves.
            Clause = "where datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 and spldiscount<>0"
            ' Guest rows are reduced with distinct on brno, name, rno, grpname, eno and
            ' userchkout. A bill whose brno still has several differing guest rows appears once
            ' for each of them.
            MISSQL = "select txndt, eno,rno=(select rnoa from room where rno=a.rno), name,grpname,spldiscount,userchkout,spldiscreason,spldiscauth from billhist1 b join (select distinct brno,name,rno,grpname,eno,userchkout from guest where guest.brno in (select brno from billhist1 " & Clause & ")) a on a.brno=b.brno " & Clause
            If Opt = 0 Then
                If CheckBoxNoDisplay.Checked = False Then
                    PrintWin(0)
                End If
            Else
                PrintWin(1)
            End If
        End If

        If ListView1.Items(10).Checked = True Then
            G_MisReport = 11
            G_MisReportName = "MIS Report (11) : Cash Box Expenses"
            Clause = "where datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 and AMTTYP='C'"
            ' Report 11 lists the day's cash box entries with amttyp 'C', grouped by box and in
            ' control-number order.
            MISSQL = "select ctrlno,cashboxno,usernm,computername,partic,amt from cashboxhist where datediff(d,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "',txndt) = 0  and amttyp='C' order by cashboxno,ctrlno"
            If Opt = 0 Then
                If CheckBoxNoDisplay.Checked = False Then
                    PrintWin(0)
                End If
            Else
                PrintWin(1)
            End If
        End If

        ' Only Opt 1 sends mail, and it sends once after all checked reports have run. The subject
        ' is built from company 1's name and G_MISDate. The body is fixed HTML, the recipient
        ' comes from TBEMail, and the attachments are whatever ATTCollection holds.
        If Opt = 1 Then
            Try
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                Label4.Text = "Email is being Sent"
                System.Windows.Forms.Application.DoEvents()
                SendThis(GetCOName(1).Trim & "-MIS Reports-" & G_MISDate, "<html><body>MIS Report(s) Attached </body></html>", "reports@mailer.example", TBEMail.Text, ATTCollection, 0, 0)
                ' Label4 shows SendThisError after the call. An exception is shown in a message
                ' box instead, and Finally restores the cursor in either case.
                Label4.Text = SendThisError
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Beep()
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try
        End If
        ' The cursor is restored here for every Opt value, and the temporary tables are cleared
        ' right after.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        '---Delete All Temp Files from Table
        DeleteTempFiles()

    End Sub
End Class
