' Builds a one-day business summary in Grid1 for the date in DateTimePicker1, using a single SQL
' statement. The statement unions room guest charges, per-outlet sales split by payment mode,
' fixed marker rows, and rooms billed more than once, each tagged with a numeric room code that
' orders the sections. The rows are loaded into table BZ of DS, which Grid1 shows, and each row's
' room code is copied into a hidden cnt column. Totals are then written in place into marker rows:
' guest totals on 10000, outlet totals on 10200, and their combined final amount on 10201. Finally
' rows are coloured by their cnt code and the columns are sized.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_MIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The totals logic depends on the sort order of the room-number column: rows with codes below
    ''' 10000 are treated as guest rows, section markers use 10000 to 10400, and repeated-room rows
    ''' use room number plus 20000. A new section needs a code that sorts into the right place, plus
    ''' matching handling in the total loops further down.
    ''' </summary>
    Public Sub UpdateBusinessToday_old() ' '' this on all outlets to be shown 
        Dim ST1, ST11, ST2, ST3, ST21, ST22, ST23, ST31, ST4, ST5, ST6, ST61, ST62, ST63, ST64, ST65, ST66, ST67, ST68, ST69, ST6A, ST6B, ST6C, ST6D, ST6E, ST6F, ST6G, ST7, ST8 As String
        Dim I As Integer
        Dim N1, N2, N3, N4, N5, N6, N7 As Decimal
        Dim gfin As Decimal
        Dim M_Date, M_Date1 As String

        FillGrid1_Old()
        I = 0
        ' M_Date is the end of the chosen day (23:59). Day-level datediff comparisons ignore its
        ' time part, while the minute-level check-in windows measure from it.
        M_Date = FormatDate(DateTimePicker1.Value, "dd MMM yyyy 23:59")
        ST1 = "select ltrim(str(eno)) [Entry No],name [Guest Name],rno [Room No.]," &
              "convert(varchar(20),rent) [Rent],convert(varchar(20),discount) [Discount],convert(varchar(20),nett) [Nett Amount]," &
              "convert(varchar(20),cast(lt as money)) [Lux.Tax],'' C1 ,' ' C2 ,convert(varchar(20),cast(nett+lt as money)) [Final Amount] from ("
        ST11 = "select eno=(select eno from guest where gno=billhist.gno),name=(select name from guest where gno=billhist.gno) " &
               ",rno,rent,discount,rent-discount nett,lt,0 c1,0 c2 from billhist where datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') union all "
        ST2 = "select eno,name,a.rno,b.rent,b.discount discount, "
        ST3 = "b.rent-b.discount nett,b.lt,0 c1 ,0 c2  from " & Room_guest1 & "  a join " & M_TempFG & " b on a.rno=b.rno "
        ST4 = " where datediff(d,'1/1/90',ci_date) <= datediff(d,'1/1/90','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') union all"
        ST4 = ST4 & " select eno,name,a.rno,b.rent,b.discount discount, "
        ST5 = "b.rent-b.discount nett,b.lt,0 c1 ,0 c2  from " & Room_guest1 & "  a join " & M_TempFG & " b on a.rno=b.rno "
        ST6 = " where datediff(d,'1/1/90',ci_date) = datediff(d,'1/1/90','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') and datediff(n,ci_date,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy 23:59") & "') >= " & G_CIT_Excuse & "  union all"
        ST6 = ST6 & " select eno,name,a.rno,b.rent,b.discount discount, b.rent-b.discount nett,b.lt,0 c1 ,0 c2 from " & Room_guest1 & "   a join " & M_TempFG & " b on a.rno=b.rno "
        ST6 = ST6 & " where datediff(d,'" & M_Date & "',CI_DATE) = 1 and ABS(datediff(n,ci_date,'" & M_Date & "')) <= " & (720 - G_CIT_Excuse) & ") A"
        ST7 = " where nett <> 0  union all "
        ST8 = "select '','',10000 [Room No.] ,'','','','','','',' ' from room  union all "
        ST8 = ST8 & " select 'Other Sales','Outlet Name',10001 [Room No.] ,'Cash','Room service','Bill. Recvble','Credit Card','GL Accounts','Comple- mentary','Total Sale' from room  union all "
        ST21 = " select ' ',olname,'10100' [Room No.],convert(varchar(20),sum(cash)),convert(varchar(20),sum(roomservice)),convert(varchar(20),sum(billrec)),convert(varchar(20),sum(creditcard)),convert(varchar(20),sum(glaccts)),convert(varchar(20),sum(complementary)),convert(varchar(20),sum(amount)) from ("
        ST22 = " select olname,        complementary=case when mop=6 then amount else 0 end,roomservice=case when mop=2 then amount else 0 end" &
               ",billrec=case when mop=3 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end" &
               ",amount from kitmis where  datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') union all "
        ST23 = " select name as olname,complementary=case when mop=6 then amount else 0 end,roomservice=case when mop=2 then amount else 0 end" &
               ",billrec=case when mop=3 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end" &
               ",amount from ph_mis where  datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') union all "
        ST31 = " select name as olname,complementary=case when mop=6 then amount else 0 end,roomservice=case when mop=2 then amount else 0 end" &
               ",billrec=case when mop=3 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end" &
               ",amount from TT_mis where  datediff(d,'1/1/80',FINALDATE)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') ) a  group by olname "

        ST61 = " select '','',10200 [Room No.] ,'','','','','','',' ' from room  union "
        ST61 = ST61 & " select '','Total Business',10201 [Room No.] ,'','','','','','',' ' from room  union  "
        ST61 = ST61 & " select '','',10202 [Room No.] ,'','','','','','',' ' from room  union "
        ST62 = " select '','Repeated Rooms',10300 [Room No.] ,' ','','','','','',' ' from room  union "
        ST63 = " select 'E.No','Guest Name',10400 [Room No.] ,'Rent','Discount','Nett ','LT','Nett','','' from room  union all "

        M_Date1 = FormatDate(DateTimePicker1.Value, "dd MMM yyyy")
        ST64 = " select str(eno) [Entry No],name [Guest Name],str(rno+20000) [Room No.]," &
            "convert(varchar(20),rent) [Rent],convert(varchar(20),discount) [Discount],convert(varchar(20),nett) [Nett Amount]," &
            "convert(varchar(20),cast(lt as money)) [Lux.Tax],'' C1 ,' ' C2 ,convert(varchar(20),cast(nett+lt as money)) [Final Amount] from ( "
        ST65 = " select eno=(select eno from guest where gno=billhist.gno),name=(select name from guest where gno=billhist.gno)" &
               ",rno,rent,discount,rent-discount nett,lt,0 c1,0 c2 from billhist where datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90','" & M_Date1 & "') union all "

        ST66 = " select eno,name,rno,rent,case when discount<>0 then rent*discount/100 else 0 end discount,"
        ST67 = " rent-case when discount<>0 then rent*discount/100 else 0 end nett,rent*.125,0 c1 ,0 c2  from " & Room_guest & " "
        ST68 = " where datediff(d,'1/1/90',ci_date) <= datediff(d,'1/1/90','" & M_Date1 & "')  ) a"
        ST69 = "  where rno  in"
        ST6A = " (select rno from (select rno, count(*) cnt from ("
        ST6B = " select eno=(select eno from guest where gno=billhist.gno),name=(select name from guest where gno=billhist.gno)" &
               ",rno,rent,discount,rent-discount nett,lt,0 c1,0 c2 from billhist where datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90',"
        ST6C = " '" & M_Date1 & "') union all"

        ST6D = " select eno,name,rno,rent,case when discount<>0 then rent*discount/100 else 0 end discount,"
        ST6E = " rent-case when discount<>0 then rent*discount/100 else 0 end nett,rent*.125,0 c1 ,0 c2  from " & Room_guest & " "
        ST6F = "  where datediff(d,'1/1/90',ci_date) <= datediff(d,'1/1/90',"
        ST6G = " '" & M_Date1 & "') ) b where rent <> 0 group by rno) c where cnt > 1)"

        ST64 = ST64 & ST65 & ST66 & ST67 & ST68 & ST69 & ST6A & ST6B & ST6C & ST6D & ST6E & ST6F & ST6G

        ST1 = "select [Entry No],[Guest Name],str([Room No.]) [Room No.],[Rent],[Discount],[Nett Amount],[Lux.Tax]" &
        ",C1 ,C2 ,[Final Amount],0 as cnt from (" & ST1 & ST11 & ST2 & ST3 & ST4 & ST5 & ST6 & ST7 & ST8 & ST21 & ST22 &
        ST23 & ST31 & " union " & ST61 & ST62 & ST63 & ST64 & ") aaa " &
        "order by [Room No.]"

        ' Amounts are converted to varchar so guest rows can share columns with the text header
        ' and marker rows further down. Final Amount is nett plus lt, with lt cast to money first.
        ST1 = "select str(eno) [Entry No],name [Guest Name],str(rno) [Room No.]," &
              "convert(varchar(20),rent) [Rent],convert(varchar(20),discount) [Discount],convert(varchar(20),nett) [Nett Amount]," &
              "convert(varchar(20),cast(lt as money)) [Lux.Tax],'' C1 ,' ' C2 ,convert(varchar(20),cast(nett+lt as money)) [Final Amount] from ("
        ' Bills already posted in billhist for the chosen day; eno and name are looked up from
        ' guest by gno. Taking datediff from the same base date on both sides matches any time
        ' within that calendar day.
        ST11 = "select eno=(select eno from guest where gno=billhist.gno),name=(select name from guest where gno=billhist.gno) " &
               ",rno,rent,discount,rent-discount nett,lt,0 c1,0 c2 from billhist where datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90','" & M_Date & "') union all "
        ST2 = "select eno,name,a.rno,b.rent,b.discount discount, "
        ST3 = "b.rent-b.discount nett,b.lt,0 c1 ,0 c2  from " & Room_guest1 & "  a join " & M_TempFG & " b on a.rno=b.rno "
        ' First live branch: every Room_guest1 row checked in on or before the chosen day, priced
        ' from the M_TempFG row with the same rno.
        ST4 = " where datediff(d,'1/1/90',ci_date) <= datediff(d,'1/1/90','" & M_Date & "') union all"
        ST4 = ST4 & " select eno,name,a.rno,b.rent,b.discount discount, "
        ST5 = "b.rent-b.discount nett,b.lt,0 c1 ,0 c2  from " & Room_guest1 & "  a join " & M_TempFG & " b on a.rno=b.rno "
        ' Second branch: check-ins on the chosen day itself that happened at least G_CIT_Excuse
        ' minutes before 23:59.
        ST6 = " where datediff(d,'1/1/90',ci_date) = datediff(d,'1/1/90','" & M_Date & "') and datediff(n,ci_date,'" & M_Date & "') >= " & G_CIT_Excuse & "  union all"
        ST6 = ST6 & " select eno,name,a.rno,b.rent,b.discount discount, b.rent-b.discount nett,b.lt,0 c1 ,0 c2 from " & Room_guest1 & "   a join " & M_TempFG & " b on a.rno=b.rno "
        ' Third branch: check-ins on the following day that fall within 720 minus G_CIT_Excuse
        ' minutes after 23:59 of the chosen day; ABS turns the negative minute difference
        ' positive. For example, with G_CIT_Excuse at 120 the window is 600 minutes, so check-ins
        ' up to 09:59 the next morning are counted.
        ST6 = ST6 & " where datediff(d,'" & M_Date & "',CI_DATE) = 1 and ABS(datediff(n,ci_date,'" & M_Date & "')) <= " & (720 - G_CIT_Excuse) & ") A"
        ' Applies to the whole derived table A, so a billed or live row from any branch is dropped
        ' when its nett is zero.
        ST7 = " where nett <> 0  union all "
        ' The 10000 row later receives the guest totals, and the 10001 row is the outlet section
        ' header; its captions name the columns in the order ST21 fills them.
        ST8 = "select '','',10000 [Room No.] ,'','','','','','',' ' from room  union all "
        ST8 = ST8 & " select 'Other Sales','Outlet Name',10001 [Room No.] ,'Cash','Room service','Bill. Recvble','Credit Card','GL Accounts','Comple- mentary','Total Sale' from room  union all "
        ' One row per outlet name, all tagged 10100, summing each payment column and the total
        ' amount across the three sales sources. This select's column order, not the order inside
        ' the derived table, is what must match the 10001 captions.
        ST21 = " select ' ',olname,'10100' [Room No.],convert(varchar(20),sum(cash)),convert(varchar(20),sum(roomservice)),convert(varchar(20),sum(billrec)),convert(varchar(20),sum(creditcard)),convert(varchar(20),sum(glaccts)),convert(varchar(20),sum(complementary)),convert(varchar(20),sum(amount)) from ("
        ' Each sales row's amount goes into one payment column chosen by mop: 1 cash, 2
        ' roomservice, 3 billrec, 4 glaccts, 5 creditcard, 6 complementary. The full amount always
        ' counts toward Total Sale, so a row with any other mop appears only there.
        ST22 = " select olname,        complementary=case when mop=6 then amount else 0 end,roomservice=case when mop=2 then amount else 0 end" &
               ",billrec=case when mop=3 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end" &
               ",amount from kitmis where  datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & M_Date & "') union all "
        ' ph_mis takes its outlet name from its name column, renamed olname so it groups together
        ' with kitmis.
        ST23 = " select name as olname,complementary=case when mop=6 then amount else 0 end,roomservice=case when mop=2 then amount else 0 end" &
               ",billrec=case when mop=3 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end" &
               ",amount from ph_mis where  datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & M_Date & "') union all "
        ' TT_mis is matched on FINALDATE rather than txndt, and its outlet name also comes from
        ' name.
        ST31 = " select name as olname,complementary=case when mop=6 then amount else 0 end,roomservice=case when mop=2 then amount else 0 end" &
               ",billrec=case when mop=3 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end" &
               ",amount from TT_mis where  datediff(d,'1/1/80',FINALDATE)=datediff(d,'1/1/80','" & M_Date & "') ) a  group by olname "

        ' Markers for the outlet totals row (10200), the Total Business row (10201) and a spacer
        ' (10202).
        ST61 = " select '','',10200 [Room No.] ,'','','','','','',' ' from room  union "
        ST61 = ST61 & " select '','Total Business',10201 [Room No.] ,'','','','','','',' ' from room  union  "
        ST61 = ST61 & " select '','',10202 [Room No.] ,'','','','','','',' ' from room  union "
        ' Header rows for the repeated-room section; its data rows sort after them because they
        ' carry room number plus 20000.
        ST62 = " select '','Repeated',10300 [Room No.] ,' ','','','','','',' ' from room  union "
        ST63 = " select 'E.No','Guest Name',10400 [Room No.] ,'Rent','Discount','Nett ','LT','Nett','','' from room  union all "

        M_Date1 = FormatDate(DateTimePicker1.Value, "dd MMM yyyy")
        ' These rows are joined with UNION ALL after the 10400 header, so every row for a
        ' repeated room is kept.
        ST64 = " select str(eno) [Entry No],name [Guest Name],str(rno+20000) [Room No.]," &
            "convert(varchar(20),rent) [Rent],convert(varchar(20),discount) [Discount],convert(varchar(20),nett) [Nett Amount]," &
            "convert(varchar(20),cast(lt as money)) [Lux.Tax],'' C1 ,' ' C2 ,convert(varchar(20),cast(nett+lt as money)) [Final Amount] from ( "
        ST65 = " select eno=(select eno from guest where gno=billhist.gno),name=(select name from guest where gno=billhist.gno)" &
               ",rno,rent,discount,rent-discount nett,lt,0 c1,0 c2 from billhist where datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90','" & M_Date1 & "') union all "

        ' Room_guest stores discount as a percentage, and the tax column is 12.5% of rent. For
        ' example, rent 2000 with discount 10 gives discount 200, nett 1800, tax 250 and Final
        ' Amount 2050.
        ST66 = " select eno,name,rno,rent,case when discount<>0 then rent*discount/100 else 0 end discount,"
        ST67 = " rent-case when discount<>0 then rent*discount/100 else 0 end nett,rent*.125,0 c1 ,0 c2  from " & Room_guest & " "
        ST68 = " where datediff(d,'1/1/90',ci_date) <= datediff(d,'1/1/90','" & M_Date1 & "')  ) a"
        ' Keeps only rooms with a nonzero rent that appear more than once across that day's
        ' billhist rows and the Room_guest rows checked in by that day. For example, a room with
        ' one billhist row and one Room_guest row counts 2, and both rows are listed.
        ST69 = "  where rno  in"
        ST6A = " (select rno from (select rno, count(*) cnt from ("
        ST6B = " select eno=(select eno from guest where gno=billhist.gno),name=(select name from guest where gno=billhist.gno)" &
               ",rno,rent,discount,rent-discount nett,lt,0 c1,0 c2 from billhist where datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90',"
        ST6C = " '" & M_Date1 & "') union all"

        ST6D = " select eno,name,rno,rent,case when discount<>0 then rent*discount/100 else 0 end discount,"
        ST6E = " rent-case when discount<>0 then rent*discount/100 else 0 end nett,rent*.125,0 c1 ,0 c2  from " & Room_guest & " "
        ST6F = "  where datediff(d,'1/1/90',ci_date) <= datediff(d,'1/1/90',"
        ST6G = " '" & M_Date1 & "') ) b where rent <> 0 group by rno) c where cnt > 1)"

        ST64 = ST64 & ST65 & ST66 & ST67 & ST68 & ST69 & ST6A & ST6B & ST6C & ST6D & ST6E & ST6F & ST6G

        ' The plain UNION before ST61 removes duplicates from the bracketed rows to its left. This
        ' collapses the constant marker rows, which are selected once per row of room, into one
        ' each. The guest rows join the bracket with UNION ALL, so identical ones are kept. If
        ' room is empty, no marker rows appear. str() right-aligns to 10 characters, so ordering
        ' on the text still follows numeric order.
        ST1 = "select [Entry No],[Guest Name],str([Room No.]) [Room No.],[Rent],[Discount],[Nett Amount],[Lux.Tax]" &
        ",C1 ,C2 ,[Final Amount],0 as cnt from (" & ST1 & ST11 & ST2 & ST3 & ST4 & ST5 & ST6 & ST7 & "(" & ST8 & ST21 & ST22 &
        ST23 & ST31 & " union " & ST61 & ST62 & ST63 & ST64 & ")) aaa " &
        "order by [Room No.]"

        Using cn As New SqlClient.SqlConnection(CnString)
            cn.Open()
            Dim Da As New SqlClient.SqlDataAdapter(ST1, cn)
            ' Fill adds rows to an existing table, so BZ is cleared first to keep rows from an
            ' earlier run from piling up.
            If DS.Tables.Contains("BZ") Then DS.Tables("BZ").Clear()
            Da.Fill(DS, "BZ")
            ' Grid1 is bound to this same DataTable, so the totals written into BZ below appear in
            ' the grid without rebinding.
            Grid1.DataSource = DS.Tables("BZ")
            cn.Close()
        End Using
        ' cnt is filled from the room-number text, which Val parses after skipping the leading
        ' blanks of the str() output. A guest in room 101 gets 101, a marker row gets its code,
        ' and a repeated-room row gets 20101.
        For I = 0 To DS.Tables("BZ").Rows.Count - 1
            DS.Tables("BZ").Rows(I)("cnt") = Val(DS.Tables("BZ").Rows(I)(2))
        Next
        I = 0
        N1 = 0
        N2 = 0
        N3 = 0
        N4 = 0
        N5 = 0
        N6 = 0
        N7 = 0
        gfin = 0
        ' Because the rows are sorted by room code, the guest rows come first. This loop sums
        ' columns 3 to 9 over those rows and stops at the first code of 10000 or more, which is
        ' the 10000 marker when room has rows. C1 and C2 hold blanks, so Val adds 0 for them.
        Do While I <= DS.Tables("BZ").Rows.Count - 1
            If Val(DS.Tables("BZ").Rows(I)("cnt").ToString.Trim) < 10000 Then
                N1 = N1 + Val(DS.Tables("BZ").Rows(I)(3))
                N2 = N2 + Val(DS.Tables("BZ").Rows(I)(4))
                N3 = N3 + Val(DS.Tables("BZ").Rows(I)(5))
                N4 = N4 + Val(DS.Tables("BZ").Rows(I)(6))
                N5 = N5 + Val(DS.Tables("BZ").Rows(I)(7))
                N6 = N6 + Val(DS.Tables("BZ").Rows(I)(8))
                N7 = N7 + Val(DS.Tables("BZ").Rows(I)(9))
            Else
                Exit Do
            End If
            I = I + 1
            If I > DS.Tables("BZ").Rows.Count - 1 Then Exit Do
        Loop
        If I <= DS.Tables("BZ").Rows.Count - 1 Then
            DS.Tables("BZ").Rows(I)(2) = ""
            DS.Tables("BZ").Rows(I + 1)(2) = ""
            DS.Tables("BZ").Rows(I)(3) = Format(N1, "#0.00")
            DS.Tables("BZ").Rows(I)(4) = Format(N2, "#0.00")
            DS.Tables("BZ").Rows(I)(5) = Format(N3, "#0.00")
            DS.Tables("BZ").Rows(I)(6) = Format(N4, "#0.00")
            DS.Tables("BZ").Rows(I)(7) = Format(N5, "#0.00")
            DS.Tables("BZ").Rows(I)(8) = Format(N6, "#0.00")
            DS.Tables("BZ").Rows(I)(9) = Format(N7, "#0.00")
        End If
        ' Skips the totals row and the outlet header to reach the first outlet row; gfin carries
        ' the guests' final total forward to the Total Business row.
        I = I + 2
        gfin = N7
        N1 = 0
        N2 = 0
        N3 = 0
        N4 = 0
        N5 = 0
        N6 = 0
        N7 = 0
        ' N8 remembers where the outlet section starts. The next loop clears the room code text on
        ' every remaining row, including outlet, marker and repeated-room rows, while cnt still
        ' holds their codes for the summing and colouring below.
        Dim N8 As Decimal
        N8 = I
        Do While I <= DS.Tables("BZ").Rows.Count - 1
            DS.Tables("BZ").Rows(I)(2) = ""
            I = I + 1
        Loop
        I = N8
        ' Sums the 10100 outlet rows, which sort together, and stops at the first other code, the
        ' 10200 marker. With no outlet sales, the loop stops at once and that marker gets 0.00 in
        ' every column.
        Do While I <= DS.Tables("BZ").Rows.Count - 1
            If DS.Tables("BZ").Rows(I)("cnt") = 10100 Then
                N1 = N1 + Val(DS.Tables("BZ").Rows(I)(3))
                N2 = N2 + Val(DS.Tables("BZ").Rows(I)(4))
                N3 = N3 + Val(DS.Tables("BZ").Rows(I)(5))
                N4 = N4 + Val(DS.Tables("BZ").Rows(I)(6))
                N5 = N5 + Val(DS.Tables("BZ").Rows(I)(7))
                N6 = N6 + Val(DS.Tables("BZ").Rows(I)(8))
                N7 = N7 + Val(DS.Tables("BZ").Rows(I)(9))
            Else
                Exit Do
            End If
            I = I + 1
            If I > DS.Tables("BZ").Rows.Count - 1 Then Exit Do
        Loop
        If I <= DS.Tables("BZ").Rows.Count - 1 Then
            DS.Tables("BZ").Rows(I)(3) = Format(N1, "#0.00")
            DS.Tables("BZ").Rows(I)(4) = Format(N2, "#0.00")
            DS.Tables("BZ").Rows(I)(5) = Format(N3, "#0.00")
            DS.Tables("BZ").Rows(I)(6) = Format(N4, "#0.00")
            DS.Tables("BZ").Rows(I)(7) = Format(N5, "#0.00")
            DS.Tables("BZ").Rows(I)(8) = Format(N6, "#0.00")
            DS.Tables("BZ").Rows(I)(9) = Format(N7, "#0.00")
            I = I + 1
            gfin = gfin + N7
        End If
        ' Total Business shows guest Final Amount plus outlet Total Sale; for example, 3175.00 and
        ' 1200.00 give 4375.00.
        If I <= DS.Tables("BZ").Rows.Count - 1 Then
            DS.Tables("BZ").Rows(I)(9) = Format(gfin, "#0.00")
        End If

        Dim Fnt As New Font("arial", 10, FontStyle.Bold)
        ' Rows are styled by their hidden cnt code: both totals rows cyan, Total Business pink,
        ' the repeated-room headers green with bold white text, and the outlet header blue with
        ' white text.
        For I = 0 To Grid1.Rows.Count - 1
            If Grid1.Rows(I).Cells("cnt").Value = 10000 Then
                Grid1.Rows(I).DefaultCellStyle.BackColor = Color.Cyan
            End If
            If Grid1.Rows(I).Cells("cnt").Value = 10200 Then
                Grid1.Rows(I).DefaultCellStyle.BackColor = Color.Cyan
            End If
            If Grid1.Rows(I).Cells("cnt").Value = 10201 Then
                Grid1.Rows(I).DefaultCellStyle.BackColor = Color.LightPink
            End If

            If Grid1.Rows(I).Cells("cnt").Value = 10300 Or
                    Grid1.Rows(I).Cells("cnt").Value = 10400 Then
                Grid1.Rows(I).DefaultCellStyle.BackColor = Color.ForestGreen
                Grid1.Rows(I).DefaultCellStyle.ForeColor = Color.White
                Grid1.Rows(I).DefaultCellStyle.Font = Fnt
            End If

            If Grid1.Rows(I).Cells("cnt").Value = 10001 Then
                Grid1.Rows(I).DefaultCellStyle.BackColor = Color.Blue
                Grid1.Rows(I).DefaultCellStyle.ForeColor = Color.White
            End If
        Next
        ' Column 0 stays left-aligned and column 1 is wider for names. Every later column,
        ' including cnt, is right-aligned at width 70.
        With Me.Grid1
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(0).Width = 70
            .Columns(1).Width = 170
            For I = 2 To .ColumnCount - 1
                .Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(I).Width = 70
            Next
        End With
        ' cnt serves only as the section and sort key for this method, so it is hidden from view.
        Me.Grid1.Columns("cnt").Visible = False

    End Sub

End Class
