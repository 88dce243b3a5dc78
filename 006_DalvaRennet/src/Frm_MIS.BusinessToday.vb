' Builds and shows a one-day business report in Grid1 for the date in DateTimePicker1.
' BusinessTodayScript puts two SELECT INTO statements into the shared fields SQLTEST and SQLTEST1.
' The first fills table M_TempFG & "1" with room-guest charge rows. The second fills M_TempFG &
' "2" with marker rows, outlet sales split by payment mode and a repeated-rooms section.
' UpdateBusinessToday sets the date strings the script embeds, runs both statements, merges the
' two tables into DataTable "BZ" ordered by SNO, and then writes guest totals, outlet totals and
' Total Business into the marker rows. Marker rows are found by the code in their Room No. column,
' which is copied into the hidden cnt column before the cell is blanked.
Option Compare Text
Imports PowerBRAIN
Imports System.Data.SqlClient
Imports System.Convert

Partial Public Class Frm_MIS
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only builds strings and runs nothing. It reads TTDT, TTDT1, M_TempFG, Room_guest,
    ''' Room_guest1 and DateTimePicker1, so callers must set the date fields first, as
    ''' UpdateBusinessToday does.
    ''' </summary>
    Sub BusinessTodayScript()
        ' Every guest row gets SNO=1 so that it sorts ahead of all marker rows (10000 and up).
        ' Final Amount adds nett, taxes, food, extra bed and their GST. rno1 is kept only as the
        ' secondary sort key.
        SQL = "select SNO=1,str(eno) [Entry No],name [Guest Name]," & _
            "rno [Room No.],convert(varchar(20),rent) [Rent],convert(varchar(20),discount) [Discount]," & _
            "convert(varchar(20),nett) [Nett Amount],convert(varchar(20),cast(lt as money)) [Lux.Tax]," & _
            "convert(varchar(20),cast(sc as money))[Ser.Chgs],convert(varchar(20),cast(st as money)) ST ,convert(varchar(20),cast(cess as money)) CESS,FOOD [FOOD],FOODGST [GST ON FOOD],EXTRABED [EXTRABED],exbedgst [GST ON EXTRA BED] ,convert(varchar(20) ," & _
            " cast(nett+lt+sc+st+cess+FOOD+FOODGST+EXTRABED+exbedgst as money)) [Final Amount],rno1 into " & M_TempFG & "1 from ("
        SQL1 = ""
        ' First branch takes billhist rows dated on the report day, with rent and other charges
        ' merged into rent. It drops guests whose check-in falls after the report day.
        SQL1 = "select gno,eno,name,rno,rent+otherchgs rent ,discount,nett,lt,sc,st,cess,FOOD,FOODGST,EXTRABED,exbedgst,rno1 from ( select gno,eno=(select eno from guest where gno=billhist.gno),name=(select name from guest where " & _
            "gno=billhist.gno) ,rno=(select rnoa from room where rno=(select rno from guest where gno=billhist.gno)),rent,otherchgs,discount," & _
            "rent+otherchgs-discount nett,lt,sc,st,cess,FOOD,FOODGST,EXTRABED,exbedgst,rno1=(select rno from guest where guest.gno=billhist.gno) from billhist where datediff(d,txndt,'" & TTDT & "')=0 ) a where gno not in (select gno from guest where datediff(d,'" & TTDT & "',ci_date) > 0) union all "
        ' Second branch adds same-day billhist rows for guests whose check-in is on the following
        ' day (TTDT1).
        SQL1 = SQL1 & " select gno,eno=(select eno from guest where gno=billhist.gno),name=(select name from guest where " & _
            "gno=billhist.gno) ,rno=(select rnoa from room where rno=(select rno from guest where gno=billhist.gno)),rent+otherchgs rent,discount," & _
            "rent+otherchgs-discount nett,lt,sc,st,cess,FOOD,FOODGST,EXTRABED,exbedgst,rno1=(select rno from guest where guest.gno=billhist.gno) from billhist where datediff(d,txndt,'" & TTDT & "')=0 and gno " & _
            " in (select gno from guest where datediff(d,'" & TTDT1 & "',ci_date) = 0) union all "
        ' DISTINCT removes identical rows produced by the overlapping Room_guest1 branches below.
        ' A guest checked in early on the report day matches both the "on or before" branch and
        ' the same-day cutoff branch.
        SQL2 = "select distinct gno,eno,name,rno,ro,discount, nett,lt,sc,st,cess,'' food,'' foodgst,'' extrabed,'' exbedgst,rno1 from ("
        SQL2 = SQL2 + "select a.gno gno ,eno,name,(select rnoa from room where rno=a.rno) rno ,b.rent+b.otherchgs ro ,b.discount discount, "
        SQL3 = "b.rent+b.otherchgs-b.discount nett,b.lt lt,b.sc sc ,st,cess,'' food,'' foodgst,'' extrabed,'' exbedgst,rno1=a.rno from " & Room_guest1 & "  a join " & M_TempFG & " b on a.rno=b.rno "
        ' Comparing day counts from a fixed base date means "check-in day on or before the report
        ' day". For example, check-in on the 5th with a report for the 6th gives a count one
        ' lower, so the row is included.
        SQL4 = " where datediff(d,'1/1/90',ci_date) <= datediff(d,'1/1/90','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') union all"
        SQL4 = SQL4 & " select a.gno,eno,name,(select rnoa from room where rno=a.rno) rno,b.rent+b.otherchgs,b.discount discount, "
        SQL4 = SQL4 & "b.rent+b.otherchgs-b.discount nett,b.lt,b.sc,st ,cess,'','','','',rno1=b.rno  from " & Room_guest1 & "  a join " & M_TempFG & " b on a.rno=b.rno "
        ' Includes check-ins on the report day made before 720 - G_CIT_Excuse minutes past
        ' midnight. For example, with G_CIT_Excuse = 60 the cutoff is 660 minutes, so only
        ' check-ins before 11:00 pass.
        SQL4 = SQL4 & " where datediff(d,ci_date,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 and datediff(n,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy 00:00") & "',ci_date) < " & (720 - G_CIT_Excuse) & "  UNION ALL"
        SQL4 = SQL4 & " select a.gno,eno,name,(select rnoa from room where rno=a.rno) rno ,b.rent+b.otherchgs,b.discount discount, "
        SQL4 = SQL4 & "b.rent+b.otherchgs-b.discount nett,b.lt,b.sc,st ,cess,'' food,'' foodgst,'' extrabed,'' exbedgst,rno1=a.rno  from " & Room_guest1 & "  a join " & M_TempFG & " b on a.rno=b.rno "
        ' Same minute cutoff, applied to check-ins on the next day (TTDT1).
        SQL4 = SQL4 & " where datediff(d,ci_date,'" & TTDT1 & "')=0 and datediff(n,'" & TTDT1 & " 00:00',ci_date) < " & (720 - G_CIT_Excuse)
        ' Closes both derived tables. Rows whose nett is zero are dropped at each level.
        SQL5 = ") A where nett <> 0 ) abc where nett<>0"
        SQL6 = "select * into " & M_TempFG & "2 from ("
        ' Constant rows selected from room come out once per room row. The plain UNION later in
        ' SQLTEST1 removes duplicates from everything to its left, so each marker row ends up
        ' once, as long as room is not empty.
        SQL6 = SQL6 & "select SNO=10000, [Entry No]=' ',[Guest Name]=' ',[Room No.]='10000' ,RENT=' ',DISCOUNT=' ',[Nett Amount]=' ',[Lux.Tax]=' ',[Ser.Chgs]=' ',C1=' ',C2=' ',[Final Amount]=' ','' food,'' foodgst,'' extrabed,'' exbedgst,0 rno1 from room union all "
        ' Heading row for the outlet section. Its labels sit in the same positions as the outlet
        ' figures built by SQLMS.
        SQL6 = SQL6 & " select SNO=10001, 'Other Sales','Outlet Name','10001' [Room No.] ,'Cash','Room service','Bill. Recvble','Credit Card','GL Accounts','Comple- mentary',' ' ,'Total Sale','','','','',0 from room  union all "
        ' One row per outlet name with SNO 10100. Each payment-mode sum goes into its own column
        ' and the total sale into the twelfth. The FROM list is closed and grouped in SQLTT.
        SQLMS = " select SNO=10100,' ',olname,'10100' [Room No.],convert(varchar(20),cast(sum(cash) as decimal(18,2))) ,convert(varchar(20),cast(sum(roomservice) as decimal(18,2))),convert(varchar(20),cast(sum(billrec) as decimal(18,2))),convert(varchar(20),cast(sum(creditcard) as decimal(18,2))),convert(varchar(20),cast(sum(glaccts) as decimal(18,2))),convert(varchar(20),cast(sum(complementary) as decimal(18,2))),' ',convert(varchar(20),cast(sum(amount) as decimal(18,2))),'','','','',0 from ("
        ' Payment codes are sorted into columns: 1 cash, 3 bill receivable, 4 GL accounts, 5
        ' credit card. Code 2 with split Y or N counts as room service. Code 6, or code 2 with
        ' split C or F, counts as complementary.
        SQLSA = " SELECT olname=(SELECT NAME FROM OUTLET WHERE CODE=KITHIST1.OUTLET)," & _
       "        complementary=case when PMODE=6 OR (PMODE=2 AND SPLIT IN ('C','f') ) then FINALAMT else 0 end" & _
       ",roomservice=case when PMODE=2 AND SPLIT IN ('Y','N')then FINALAMT else 0 end" & _
       ",billrec=case when PMODE=3 then FINALAMT else 0 end" & _
       ",cash=case when PMODE=1 then FINALAMT else 0 end" & _
       ",creditcard=case when PMODE=5 then FINALAMT else 0 end" & _
       ",glaccts=case when PMODE=4 then FINALAMT else 0 end" & _
       ",FINALAMT Amount FROM KITHIST1 " & _
       "WHERE DATEDIFF(D,TXNDT,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')= 0 UNION ALL"


        SQLSB = " select olname=(select name from phoutlet where outlet=phone.outlet),complementary=case when pmode=6  or (pmode=2 and split in ('C','F')) then FINALAMT else 0 end,roomservice=case when pmode=2 and split in ('Y','N') then FINALAMT else 0 end," &
        "billrec=case when pmode=3 then FINALAMT else 0 end,cash=case when pmode=1 then FINALAMT else 0 end,creditcard=case when pmode=5 then FINALAMT else 0 end,glaccts=case when pmode=4 then FINALAMT else 0 end,FINALAMT   " &
        "from phone  where  datediff(d,txndt,'" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 union all"
        ' TT_mis rows use mop with the same code-to-column mapping but no split test. This branch
        ' closes the derived table a that SQLMS aggregates.
        SQLTT = " select name as olname,complementary=case when mop=6 then amount else 0 end,roomservice=case when mop=2 then amount else 0 end,billrec=case when mop=3 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end,amount from TT_mis where " & _
       " datediff(d,'1/1/80',FINALDATE)=datediff(d,'1/1/80','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') ) a "
        ' Outlets with the same name from the kitchen, phone and TT_mis sources are merged into
        ' one row.
        SQLTT = SQLTT & " group by olname "


        ' Rows 10200 and 10202 are blank spacers around 10201. UpdateBusinessToday later writes
        ' the outlet totals into 10200 and Total Business into 10201.
        SQL61 = " select SNO=10200,'','','10200' [Room No.] ,'','','','','','',' ','','','','','','' from room  union all "
        SQL61 = SQL61 & " select  SNO=10201,'','Total Business','10201' [Room No.] ,'','','','','','',' ','','','','','','' from room  union all "
        SQL61 = SQL61 & " select SNO=10202,'','','10202' [Room No.] ,'','','','','','',' ','','','','','','' from room  union all "
        SQL62 = " select SNO=10300,'','Repeated','10300' [Room No.] ,' ','','','','','',' ','','','','','','' from room  union all "
        ' Heading for the repeated-rooms section. Its SNO of 10400 sorts it directly ahead of the
        ' 222000 rows.
        SQL63 = " select SNO=10400,'E.No','Guest Name','10400' [Room No.] ,'Rent','Discount','Nett ','LT','Nett','','','' ,'','','','','' from room  union "
        SS1 = FormatDate(DateTimePicker1.Value, "dd MMM yyyy")
        ' Repeated rows get SNO=222000 and a Room No. of '222' plus the raw rno.
        ' UpdateBusinessToday detects the prefix and swaps in the room's rnoa. Final Amount here
        ' is only nett+lt.
        S1 = " select SNO=222000,str(eno) [Entry No],name [Guest Name],'222' + rtrim(ltrim(convert(varchar(20),rno))) [Room No.],convert(varchar(20),rent) [Rent],convert(varchar(20),discount) [Discount],convert(varchar(20),nett) [Nett Amount],convert(varchar(20),cast(lt as money)) [Lux.Tax],convert(varchar(20),cast(sc as money)) [Ser.Chgs],convert(varchar(20),cast(st as money)) C1 ,convert(varchar(20),cast(cess as money)) C2 ,convert(varchar(20),cast(nett+lt as money)) [Final Amount],'' food,'' foodgst,'' extrabed,'' exbedgst,'' from ( "
        S2 = " select eno=(select eno from guest where gno=billhist.gno),name=(select name from guest where gno=billhist.gno),rno,rent,discount,rent-discount nett,lt,sc,st,cess from billhist where datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90','" & SS1 & "') Union "
        ' Room_guest discount is treated as a percentage. For example, rent 2000 with discount 10
        ' gives discount 200, nett 1800, lt 200, st 100 and cess 3, so Final Amount is 2000.
        S3 = " select eno,name,rno,rent,case when discount<>0 then rent*discount/100 else 0 end discount,"
        S4 = " rent-case when discount<>0 then rent*discount/100 else 0 end nett,rent*.1,0,rent *.05 st,rent * .0015 cess  from " & Room_guest & " "
        S5 = " where datediff(d,'1/1/90',ci_date) <= datediff(d,'1/1/90','" & SS1 & "')  ) a"
        ' Keeps only rooms that appear more than once with non-zero rent across billhist and
        ' Room_guest for the day. UNION collapses identical rows first, so an exact duplicate does
        ' not count as a repeat.
        S8 = "  where rno  in"
        S9 = " (select rno from (select rno, count(*) cnt from ("
        S10 = " select eno=(select eno from guest where gno=billhist.gno),name=(select name from guest where gno=billhist.gno),rno,rent,discount,rent-discount nett,lt,st,cess from billhist where datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90',"
        S11 = " '" & SS1 & "') Union"

        S12 = " select eno,name,rno,rent,case when discount<>0 then rent*discount/100 else 0 end discount,"
        S13 = " rent-case when discount<>0 then rent*discount/100 else 0 end nett,rent*.10, nett * .05 st , nett * .0015 cess  from " & Room_guest & " "
        S14 = "  where datediff(d,'1/1/90',ci_date) <= datediff(d,'1/1/90',"
        S15 = " '" & SS1 & "') ) b where rent <> 0 group by rno) c where cnt > 1) ) aa"
        SQL20 = S1 & S2 & S3 & S4 & S5 & S8 & S9 & S10 & S11 & S12 & S13 & S14 & S15
        ' Guest statement. It writes M_TempFG & "1" and must run before the final SELECT reads
        ' that table.
        SQLTEST = SQL & SQL1 & SQL2 & SQL3 & SQL4 & SQL5 & " order by rno1"
        ' Outlet and marker statement, writing M_TempFG & "2". The single " union " before SQL61
        ' removes the duplicated marker rows produced by "from room".
        SQLTEST1 = SQL6 & SQLMS & SQLSA & SQLSB & SQLTT & " union " & SQL61 & SQL62 & SQL63 & SQL20

    End Sub
    ''' <summary>
    ''' Order matters here. The date strings are set, the temporary tables are dropped and rebuilt,
    ''' "BZ" is filled, the totals are written into marker rows, and then the grid is styled and the
    ''' tables dropped.
    ''' </summary>
    Sub UpdateBusinessToday()
        fillgrid1()
        ' TTDT and TTDT1 are embedded in the script strings, so they must be set before
        ' BusinessTodayScript runs.
        TTDT = FormatDate(DateTimePicker1.Value, "dd MMM yyyy")
        TTDT1 = FormatDate(DateTimePicker1.Value.AddDays(1), "dd MMM yyyy")
        TTDT2 = FormatDate(DateTimePicker1.Value.AddDays(-1), "dd MMM yyyy")
        ' SELECT INTO fails if the target table already exists, so leftovers from an earlier run
        ' are dropped first.
        DROPfile(M_TempFG & "1")
        DROPfile(M_TempFG & "2")

        BusinessTodayScript()
        ExecuteSQL(SQLTEST, 0, 999999999, "org")
        ExecuteSQL(SQLTEST1, 0, 999999999, "org")
        ' The UNION ALL with select * matches columns by position, not by name. Outlet cash, room
        ' service, bill receivable and credit card land under Rent, Discount, Nett Amount and
        ' Lux.Tax. GL accounts lands under Ser.Chgs, complementary under ST, and Total Sale under
        ' FOOD.
        SQL = "(select SNO,[Entry No],[Guest Name],[Room No.]," & _
        "Rent,Discount,[Nett Amount],[Lux.Tax]," & _
            "[Ser.Chgs],ST,CESS,CAST(FOOD AS VARCHAR(20)) FOOD,CAST([GST ON FOOD] AS VARCHAR(20)) [GST ON FOOD]," & _
            "CAST(EXTRABED AS VARCHAR(20)) EXTRABED,CAST([GST ON EXTRA BED] AS VARCHAR(20)) [GST ON EXTRA BED] ,[Final Amount],rno1 from " & _
            M_TempFG & "1 union all  select * from " & M_TempFG & "2) a "
        ' For '222' rows, characters from position 4 onward give the rno used to look up rnoa. For
        ' example, '22215' looks up room 15. The final columns are: 0 Entry No, 1 Guest Name, 2
        ' Room No., 3 Rent through 13 Final Amount, and 14 cnt.
        SQL = "select " & _
        "[Entry No],[Guest Name],case when substring([Room No.],1,3)='222' then (SELECT RNOA FROM ROOM WHERE RNO=substring([Room No.],4,10)) else [Room No.] end [Room No.],[Rent],[Discount],[Nett Amount],[Lux.Tax],ST ,[Ser.Chgs] , food,[GST ON FOOD],EXTRABED,[GST ON EXTRA BED],[Final Amount],0 as cnt from " & SQL & "" & " order by SNO,rno1"

        Using oCn As New SqlConnection(CnString)
            oCn.Open()
            Dim da As New SqlDataAdapter(SQL, oCn)
            ' Fill appends to an existing table, so the old rows are cleared to stop a refresh
            ' doubling the report.
            If DS.Tables.Contains("BZ") Then DS.Tables("BZ").Clear()
            da.Fill(DS, "BZ")
            Grid1.DataSource = DS.Tables("BZ")
            oCn.Close()
        End Using

        Dim i As Integer
        i = 0
        ' cnt takes the numeric value of Room No. Marker rows carry their SNO code there ('10000',
        ' '10100' and so on), while guest rows carry their room label, usually well below 10000.
        For i = 0 To DS.Tables("BZ").Rows.Count - 1
            DS.Tables("BZ").Rows(i).Item("cnt") = Val(GiveNull(DS.Tables("BZ").Rows(i).Item(2), 0, 0))
        Next

        i = 0
        t1 = 0
        t2 = 0
        t3 = 0
        t4 = 0
        t5 = 0
        t6 = 0
        t7 = 0
        t8 = 0
        T9 = 0
        T10 = 0
        T11 = 0
        T12 = 0
        Do While i <= DS.Tables("BZ").Rows.Count - 1
            ' Guest rows come first because of SNO=1. Summing stops at the first marker row (cnt
            ' 10000), which is left at index i.
            If Val(DS.Tables("BZ").Rows(i).Item("cnt").ToString.Trim) < 10000 Then
                t1 = t1 + Val(DS.Tables("BZ").Rows(i).Item(3))
                t2 = t2 + Val(DS.Tables("BZ").Rows(i).Item(4))
                t3 = t3 + Val(DS.Tables("BZ").Rows(i).Item(5))
                t4 = t4 + Val(DS.Tables("BZ").Rows(i).Item(6))
                t5 = t5 + Val(GiveNull(DS.Tables("BZ").Rows(i).Item(7), 0, 0))
                t6 = t6 + Val(GiveNull(DS.Tables("BZ").Rows(i).Item(8), 0, 0))
                t7 = t7 + Val(GiveNull(DS.Tables("BZ").Rows(i).Item(9), 0, 0))
                t8 = t8 + Val(DS.Tables("BZ").Rows(i).Item(10))
                T9 = T9 + Val(DS.Tables("BZ").Rows(i).Item(11))
                T10 = T10 + Val(GiveNull(DS.Tables("BZ").Rows(i).Item(12), 0, 0))
                T11 = T11 + Val(GiveNull(DS.Tables("BZ").Rows(i).Item(13), 0, 0))
                T12 = T12 + Val(GiveNull(DS.Tables("BZ").Rows(i).Item(14), 0, 0))
            Else
                Exit Do
            End If
            i = i + 1
            If i > DS.Tables("BZ").Rows.Count - 1 Then Exit Do
        Loop
        ' Row i is the SNO 10000 row, which receives the guest totals. Its marker code is cleared,
        ' along with the code on the 10001 heading row after it. If no marker row exists, nothing
        ' is written.
        If i <= DS.Tables("BZ").Rows.Count - 1 Then
            DS.Tables("BZ").Rows(i).Item(2) = ""
            DS.Tables("BZ").Rows(i + 1).Item(2) = ""
            DS.Tables("BZ").Rows(i).Item(3) = Format(t1, "#0.00")
            DS.Tables("BZ").Rows(i).Item(4) = Format(t2, "#0.00")
            DS.Tables("BZ").Rows(i).Item(5) = Format(t3, "#0.00")
            DS.Tables("BZ").Rows(i).Item(6) = Format(t4, "#0.00")
            DS.Tables("BZ").Rows(i).Item(7) = Format(t5, "#0.00")
            DS.Tables("BZ").Rows(i).Item(8) = Format(t6, "#0.00")
            DS.Tables("BZ").Rows(i).Item(9) = Format(t7, "#0.00")
            DS.Tables("BZ").Rows(i).Item(10) = Format(t8, "#0.00")
            DS.Tables("BZ").Rows(i).Item(11) = Format(T9, "#0.00")
            DS.Tables("BZ").Rows(i).Item(12) = Format(T10, "#0.00")
            DS.Tables("BZ").Rows(i).Item(13) = Format(T11, "#0.00")
        End If
        ' Moves past the guest-total row and the outlet heading row to the first outlet row.
        i = i + 2
        ' Keeps the guest Final Amount total (column 13) as the base of Total Business. t7 next
        ' holds the start index of the outlet rows.
        t8 = T11
        t1 = 0
        t2 = 0
        t3 = 0
        t4 = 0
        t5 = 0
        t6 = 0
        t7 = 0
        t7 = i

        ' Clears the marker codes shown in Room No. from here to the end. The cnt column keeps the
        ' codes for the loops and styling below.
        Do While i <= DS.Tables("BZ").Rows.Count - 1
            If Val(DS.Tables("BZ").Rows(i).Item(2)) > 10000 Then
                DS.Tables("BZ").Rows(i).Item(2) = ""
            End If
            i = i + 1
        Loop
        ' Returns to the first outlet row. Column 9 sums the outlet Total Sale, because of the
        ' positional union.
        i = CInt(t7)
        t7 = 0
        Do While i <= DS.Tables("BZ").Rows.Count - 1
            ' Only 10100 rows are outlet rows. The first non-outlet row is the 10200 spacer, which
            ' receives the outlet totals. i then advances to the 10201 Total Business row.
            If DS.Tables("BZ").Rows(i).Item("cnt") = 10100 Then
                t1 = t1 + Val(DS.Tables("BZ").Rows(i).Item(3))
                t2 = t2 + Val(DS.Tables("BZ").Rows(i).Item(4))
                t3 = t3 + Val(DS.Tables("BZ").Rows(i).Item(5))
                t4 = t4 + Val(DS.Tables("BZ").Rows(i).Item(6))
                t5 = t5 + Val(DS.Tables("BZ").Rows(i).Item(7))
                t6 = t6 + Val(DS.Tables("BZ").Rows(i).Item(8))
                t7 = t7 + Val(DS.Tables("BZ").Rows(i).Item(9))
            Else
                Exit Do
            End If
            i = i + 1
            If i > DS.Tables("BZ").Rows.Count - 1 Then Exit Do
        Loop
        If i <= DS.Tables("BZ").Rows.Count - 1 Then
            DS.Tables("BZ").Rows(i).Item(3) = Format(t1, "#0.00")
            DS.Tables("BZ").Rows(i).Item(4) = Format(t2, "#0.00")
            DS.Tables("BZ").Rows(i).Item(5) = Format(t3, "#0.00")
            DS.Tables("BZ").Rows(i).Item(6) = Format(t4, "#0.00")
            DS.Tables("BZ").Rows(i).Item(7) = Format(t5, "#0.00")
            DS.Tables("BZ").Rows(i).Item(8) = Format(t6, "#0.00")
            DS.Tables("BZ").Rows(i).Item(9) = Format(t7, "#0.00")
            i = i + 1
            t8 = t8 + t7
        End If
        ' Row 10201, Total Business, gets the guest Final Amount total plus the outlet Total Sale.
        If i <= DS.Tables("BZ").Rows.Count - 1 Then
            DS.Tables("BZ").Rows(i).Item(9) = Format(t8, "#0.00")
        End If

        ' Colours and fonts are chosen by the hidden cnt code, so they depend on the marker codes
        ' set in the SQL.
        Dim c As New Font("arial", 10, FontStyle.Bold)
        For j As Integer = 0 To Grid1.Rows.Count - 1
            If Grid1.Rows(j).Cells("cnt").Value = 10000 Then
                Grid1.Rows(j).DefaultCellStyle.BackColor = Color.Cyan
            End If

            If Grid1.Rows(j).Cells("cnt").Value = 10200 Then
                Grid1.Rows(j).DefaultCellStyle.BackColor = Color.Cyan
            End If

            If Grid1.Rows(j).Cells("cnt").Value = 10201 Then
                Grid1.Rows(j).DefaultCellStyle.BackColor = Color.LightPink
            End If

            If Grid1.Rows(j).Cells("cnt").Value = 10300 Or Grid1.Rows(j).Cells("cnt").Value = 10400 Then
                Grid1.Rows(j).DefaultCellStyle.BackColor = Color.ForestGreen
                Grid1.Rows(j).DefaultCellStyle.ForeColor = Color.White
                Grid1.Rows(j).DefaultCellStyle.Font = c

            End If
            If Grid1.Rows(j).Cells("cnt").Value = 10001 Then
                Grid1.Rows(j).DefaultCellStyle.BackColor = Color.Blue
                Grid1.Rows(j).DefaultCellStyle.ForeColor = Color.White
            End If
        Next

        With Grid1
            With .Columns(0).DefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            .Columns(0).Width = 70
            .Columns(1).Width = 170
            ' From the Room No. column onward, cells are right-aligned and given the two-decimal
            ' format.
            For i = 2 To .ColumnCount - 1
                With .Columns(i).DefaultCellStyle
                    .Alignment = DataGridViewContentAlignment.MiddleRight
                    .Format = "#0.00"
                End With
                .Columns(i).Width = 70
            Next

        End With
        Grid1.Columns("cnt").Visible = False

        Grid1.RowHeadersVisible = True
        Dim cnt As Integer
        cnt = 1
        ' Only guest rows are numbered in the row headers. Numbering stops at the first marker
        ' row, so the repeated-rooms rows get no number.
        For Each dgvr As DataGridViewRow In Grid1.Rows
            If dgvr.IsNewRow Then Continue For
            If dgvr.Cells("cnt").Value >= 10000 Then Exit For
            dgvr.HeaderCell.Value = Str(cnt).Trim
            cnt = cnt + 1
        Next
        Grid1.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
        For i = 3 To Grid1.Columns.Count - 1
            Grid1.Columns(i).DefaultCellStyle.Format = "#0.00"
        Next
        ' The report data now lives in DS, so the temporary tables are removed.
        DROPfile(M_TempFG & "1")
        DROPfile(M_TempFG & "2")
    End Sub

End Class
