' Builds a GST bill report for one checkout number and either returns it or prints it. It reads
' guest, billing-history, company, image and payment data over one SQL connection into a single
' DataSet. It binds those tables to the report's database tables and subreports, then fills text
' objects, parameters, layout and the header font from settings. A per-host temporary table holds
' day-grouped billing lines; it is dropped and rebuilt on each call and dropped again before
' returning. Option Compare Text makes every = and <> on strings here case-insensitive, so a split
' of "y" matches "Y". GETLIC returns a company's GSTIN, falling back to a licence lookup.
Option Compare Text
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports PowerReports
Module Modulenew


    ''' <summary>
    ''' G_GCno is the checkout number matched against cno in BILLHIST and BILLHIST1. Any nonzero
    ''' Direct2Printer also prints the report, and both paths return it. The function writes shared
    ''' globals: G_Brno, G_BillPreFix and, after printing, ConsolidationSetting.
    ''' </summary>
    Public Function Cry_BrnoGST2(ByVal G_GCno As Integer, Optional ByVal Direct2Printer As Short = 0) As Cry_BrnoGST
        Dim crBrnogstReport As New Cry_BrnoGST
        Dim pTxt As TextObject
        Dim rs3 As New DataSet
        Dim str1 As String
        Dim s1 As String = ""
        Dim strRooms As String = ""
        Dim m_gno As Long
        Dim m_array(11) As String
        Dim pax As String = ""
        Dim m_grpname As String = ""
        Dim grpcounter As Integer = 0
        Dim BNoStr As String = ""
        Dim sqlStr As String
        Dim onebillatatime As Integer = 1
        Dim paxstr As String
        Dim G_GCodesRn As String = ""
        Cursor.Current = Cursors.WaitCursor
        Dim m_ci_date, m_co_date As Date
        Dim group As String
        Dim tmpText As CrystalDecisions.CrystalReports.Engine.FieldObject
        Dim font As System.Drawing.Font
        Dim fontstyle As System.Drawing.FontStyle
        Dim fontname As String
        Dim fontsize As Integer
        ' The connection is opened inside the Try and disposed in its Finally. The steps after the
        ' Finally (title, header font, temp-table drop, printing) run after it is gone.
        Dim SQLCnG As New System.Data.SqlClient.SqlConnection(CnString)
        Dim da As SqlDataAdapter
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim G_GCodes As String
        Dim x As Integer
        Dim G_GCodes2 As String
        Dim roomduestotal, advance, foodbill, spldiscount As Decimal
        Dim sqlstr2 As String
        Dim textnumb As Decimal
        Dim s As String
        Dim moneydiff1 As Short
        Dim coduesamt As Decimal, mode As String, countrow As Boolean

        Dim codues As Boolean

        Try
            SQLCnG.Open()
            ' dbo.advrecpt is paired with a top-1 row from room so the reader returns one row. s1
            ' keeps its empty default when room has no rows.
            str1 = " set nocount on  declare @str1 varchar(1500) set @str1 = dbo.advrecpt(" & G_GCno & ") select top 1 str1=@str1,rno  from room"
            da = New SqlDataAdapter
            cmd = New SqlCommand(str1, SQLCnG)
            dr = cmd.ExecuteReader
            If dr.Read Then s1 = dr("str1")
            dr.Close()
            ' Head counts are summed over every guest row that shares the booking's BRNO, found
            ' from BILLHIST1 by checkout number. Two rows with male 2 and 1 give "M-3".
            cmd.CommandText = "SELECT sum(male) male, sum(female) female , sum(child) child FROM GUEST WHERE BRNO = (SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCno & ")"
            dr = cmd.ExecuteReader
            If dr.Read Then
                pax = "Heads : M-" & dr("male") & " F-" & dr("female") & " C-" & dr("Child")
            End If
            paxstr = pax
            dr.Close()
            cmd.CommandText = "SELECT TOP 1 * FROM GUEST WHERE BRNO = (SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCno & ")"
            G_GCodesRn = "SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCno
            ' Takes the guest row with the earliest check-in in the booking. Its ci_date drives
            ' the early check-in label, and its co_date drives the GST cutoff, bill number and
            ' licence lookups. G_GCodesRn keeps the BRNO subquery text for reuse in later queries.
            cmd.CommandText = "select top 1 * from (SELECT * FROM GUEST WHERE BRNO = (" & G_GCodesRn & ")) a where ci_date=(SELECT min(ci_date) FROM GUEST WHERE BRNO = (" & G_GCodesRn & "))"
            dr = cmd.ExecuteReader
            If dr.Read Then
                m_gno = dr("GNo")
                ' G_Brno is a shared global that the room-dues and bill-summary queries below
                ' depend on, so it must be set before them.
                G_Brno = CInt(dr("brno"))
                m_grpname = Trim(dr("grpname"))
                grpcounter = CInt(dr("grpcounter"))
                m_ci_date = dr("ci_date")
                m_co_date = dr("co_date")
                pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("ClientCo")
                pTxt.Text = ""
                ' The company name and address are filled only when the guest's company is nonzero
                ' and the gcompany query succeeds. Otherwise ClientCo stays blank and ClientCoAdd
                ' keeps its design-time text.
                If GiveNull(dr("company"), 0, 0) <> 0 Then
                    If ExecuteSQLDs(rs3, "select * from gcompany where comno=" & dr("company"), "gco", 10000000, 0, "org") Then
                        pTxt.Text = "Company/TA:" & rs3.Tables("gco").Rows(0)("name").ToString.Trim

                        pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("ClientCoAdd")
                        pTxt.Text = rs3.Tables("gco").Rows(0)("add1").ToString.Trim & "," & rs3.Tables("gco").Rows(0)("add2").ToString.Trim & vbCr & rs3.Tables("gco").Rows(0)("add3").ToString.Trim & "," & rs3.Tables("gco").Rows(0)("city").ToString.Trim & " " & rs3.Tables("gco").Rows(0)("state").ToString.Trim & " PIN" & rs3.Tables("gco").Rows(0)("pin").ToString.Trim
                    End If
                End If
            Else
                ' With no guest row the error leaves the Try at once. Finally still disposes the
                ' connection, and the temp table has not yet been created.
                Err.Raise(vbObjectError + 1, , "Error in retrieving data")
            End If
            dr.Close()

            ' The temp table name carries HostID, so each host builds its own copy. It is dropped
            ' first because the SELECT ... INTO below fails if the table already exists.
            BNoStr = "FBill" & HostID
            DROPfile(BNoStr)
            TempTables(BNoStr)

            ' With G_Early at 0, a day whose charges are dated before check-in is labelled "(Early
            ' Chk-In)" and shown under the check-in date. For example, a charge posted the day
            ' before check-in appears on the check-in day. Otherwise Early is blank and the real
            ' transaction date is kept.
            If G_Early = 0 Then
                sqlstr = "SELECT min(lrate) as lrate,min(case when datediff(d,txndt,'" & Format(m_ci_date, "dd MMM yyyy") & "') > 0 then '(Early Chk-In)' else '' end ) AS Early ,MIN(case when datediff(d,txndt,'" & Format(m_ci_date, "dd MMM yyyy") & "') > 0 then '" & Format(m_ci_date, "dd MMM yyyy") & "' else txndt end ) AS txndt, MIN(COMPANY) AS company, MIN(SPLIT) AS split, SUM(RENT) AS rent, sum(otherchgs) as otherchgs, SUM(DISCOUNT) AS discount, "
            Else
                sqlstr = "SELECT min(lrate) as lrate,min( ' ' ) AS Early ,MIN( txndt ) AS txndt, MIN(COMPANY) AS company, MIN(SPLIT) AS split, SUM(RENT) AS rent, sum(otherchgs) as otherchgs, SUM(DISCOUNT) AS discount, "
            End If

            sqlstr += "SUM(ITEM1) AS item1, SUM(ITEM2) AS item2, SUM(ITEM3) AS item3, SUM(ITEM4) AS item4, SUM(ITEM5) AS item5, SUM(ITEM6) AS item6, SUM(ITEM7)"
            sqlstr += " AS item7, SUM(ITEM8) AS item8, SUM(ITEM9) AS item9, SUM(ITEM10) AS item10, SUM(SC) AS sc, SUM(LT) AS lt,SUM(sT) AS st,SUM(cess) AS cess,SUM(cess2) AS cess2, SUM(TOTAL) AS total, MIN(CNO)"
            ' Grouping by the day count from a fixed base date turns each calendar day into one
            ' row. That row sums rent, item columns and taxes. Two postings on the same day
            ' therefore print as a single line.
            sqlstr += " AS cno, DATEDIFF(d, CONVERT(DATETIME, '1990-01-01 00:00:00', 102), TXNDT) AS Expr20, MIN(rno) AS RNO into " & BNoStr & " From dbo.BILLHIST  where cno=" & G_GCno & " GROUP BY DATEDIFF(d, CONVERT(DATETIME, '1990-01-01 00:00:00', 102), TXNDT), CNO ORDER BY CNO, MIN(TXNDT)"

            cmd.CommandText = sqlstr
            cmd.ExecuteNonQuery()
            str1 = "select * from " & BNoStr & " order by txndt"
            cmd.CommandText = str1
            ' The adapter keeps a reference to cmd. Each later Fill just changes cmd.CommandText
            ' and runs the newest query.
            da.SelectCommand = cmd
            da.Fill(rs3, "billhist")

            cmd.CommandText = "select top 1 * from (SELECT *, (select name from gfoodplan where plantype=guest.foodplan) fpname,fptype=cast(foodplan as int) FROM GUEST WHERE BRNO = (SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCno & ")) a "
            G_GCodesRn = "SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCno

            ' rsh1 is the bill header, and its first row is read throughout. isnull turns missing
            ' advance, food bill and special discount into 0. The split value becomes group: N is
            ' the main bill, Y is supplementary, and C or F is complementary.
            cmd.CommandText = "select company,isnull(advance,0) advance,isnull(foodbill,0) foodbill , isnull(spldiscount,0) spldiscount,split,mop,company,bno,txndt, crdetail=rtrim(crname)+','+rtrim(crnum)+','+rtrim(crtype),glactno,nogroupname from billhist1 where cno=" & G_GCno
            da.Fill(rs3, "rsh1")
            group = rs3.Tables("rsh1").Rows(0)("split")

            ' This is the same earliest check-in guest row, with an explicit column list. gstin
            ' takes gstinsplit when this bill's split is Y and the guest's gstin otherwise.
            cmd.CommandText = "select top 1 CNO,GNO,ENO,RNO,CI_DATE,CO_DATE,GRNO,FOODPLAN,RENT,DISCOUNT,SC,MALE,FEMALE,CHILD,CI_TIME,CO_TIME,grpname,grpcounter,EXPECTEDDEP,BNO,userchkin,userchkout,reserve_ref,reserve_adv,reserve_adv_cno,LT,Slave,Master,company,FP_details,OMale,arrivedfrom,destination,qcheck,QNAME,BRNO,opentoall,AUTOBILL,AUTOAMT,autoitem,autoqty,cistatus,wustatus,wutimeset,Name,Add1,Add2,Add3,City,State,Phone,fax,email,Address,nationality,PIN,VoucherNo,IDtype,IDNo,CarNo,smssent,SMSTIME,tnxemailsent,emailtime,cardsissued,FoodCoupon,GI,AllInclusive,RentType1,LTTYpe,NettRent,mktmgr,NettRentExcludingST,stopextra,st,noshow,channel,ischannel,channelamt,staahid,channelexbed,channelexbedok,dobm,dobd,domm,domd,dobsmssent,domsmssent,dobemailsent,domemailsent,ExtraBedCharges,inetsmssent,inetemailsent,porting,case when '" & group & "'='Y' then gstinsplit else gstin end gstin,food,extrabed,repup,stopservice,gstinsplit,otacommctrlno,fpname from (select *, (select name from gfoodplan where plantype=guest.foodplan) fpname,fptype=cast(foodplan as int) from (SELECT * FROM GUEST WHERE BRNO = (" & G_GCodesRn & ")) guest where ci_date=(SELECT min(ci_date) FROM GUEST WHERE BRNO = (" & G_GCodesRn & "))) a"
            da.SelectCommand = cmd
            da.Fill(rs3, "guest")

            ' Room dues are totalled across every guest of the booking. Only entries with the same
            ' company and split as this bill are counted.
            cmd.CommandText = "select sum(isnull(amount,0)) amt from roomduesvcon where gno in ( select gno from guest where brno=" & G_Brno & ") and company=" & rs3.Tables("rsh1").Rows(0)("company") & "  and split = '" & rs3.Tables("rsh1").Rows(0)("split") & "'"
            da.Fill(rs3, "roomdues")

            cmd.CommandText = "select sum(total) total,sum(discount) discount from billhist where cno=" & G_GCno


            da.Fill(rs3, "rsh")
            ' onebillatatime is overwritten with the bill's company number. Later checks against 1
            ' therefore test for company 1, not a count of bills.
            onebillatatime = rs3.Tables("rsh1").Rows(0)("company")
            cmd.CommandText = "select company.name,company.email,company.website,company.phone,dbo.getlic1(company.company,'" & Format(m_co_date, "dd MMM yyyy") & "') lic1,dbo.getlic2(company.company,'" & Format(m_co_date, "dd MMM yyyy") & "') lic2,ltrim(rtrim(add1)) + ',' + ltrim(rtrim(add2)) addressline,case when add3=null then ltrim(rtrim(add3)) + ','  else '' end + ltrim(rtrim(city)) addressline1, companylogo.logodata, companylogo.footerdata from company join companylogo on company.company=companylogo.company where company.company=" & onebillatatime


            ' The company header row is joined to companylogo, with licences evaluated as of the
            ' checkout date. addressline1 adds add3 and a comma only when add3 is not blank.
            cmd.CommandText = "select company.COMPANY,NAME,add1,add2,city,phone,email,website,info1,info2,ADVRNO,ADVRDT,BNO,BDT,BNO1,BDT1,BNO2,BDT2,encryption,add3,country,logo,g_finalbillul,link,fax,dbo.getlic1(company.company,'" & Format(m_co_date, "dd MMM yyyy") & "') lic1,dbo.getlic2(company.company,'" & Format(m_co_date, "dd MMM yyyy") & "') lic2,dbo.getlic3(company.company,'" & Format(m_co_date, "dd MMM yyyy") & "') lic3,serialno,billprefix,GSTIN,ltrim(rtrim(add1)) + ',' + ltrim(rtrim(add2)) addressline,case when isnull(add3,'')<>'' then ltrim(rtrim(add3)) + ','  else '' end + ltrim(rtrim(city)) addressline1, companylogo.logodata, companylogo.footerdata  from company join companylogo on company.company=companylogo.company where company.company=" & onebillatatime
            da.SelectCommand = cmd
            da.Fill(rs3, "company")

            ' Builds a comma list of the booking's guest numbers for the image query's IN clause.
            ' The comma is added only before a following row, so rows 101, 102 and 103 give
            ' "101,102,103".
            ExecuteSQLDs(rs3, "select gno from guest where brno=(" & G_GCodesRn & ")", "gnolist", 10000000, 0, "org")
            G_GCodes = ""

            For x = 0 To rs3.Tables("gnolist").Rows.Count - 1
                G_GCodes = G_GCodes & rs3.Tables("gnolist").Rows(x)("gno")
                If x < rs3.Tables("gnolist").Rows.Count - 1 Then
                    G_GCodes = G_GCodes & ","
                End If
            Next

            ExecuteSQLDsI(rs3, "select top 1 * from gimages where ctrlno=(select top 1 pctrlno from gimageref where gno in (" & G_GCodes & ") and priority='Y')", "gimages", 300)
            ExecuteSQLDs(rs3, "select * from billhist1 where cno=" & G_GCno, "BH1", 10000000, 0, "org")

            ExecuteSQLDs(rs3, "exec createbillgst " & G_GCno, "gst", 10000000, 0, "org")

            ' The indexes must match the report's table order: 0 gst, 1 company, 2 guest, 3
            ' gimages, 4 bh1.
            crBrnogstReport.Database.Tables(0).SetDataSource(rs3.Tables("gst"))
            crBrnogstReport.Database.Tables(2).SetDataSource(rs3.Tables("guest"))
            crBrnogstReport.Database.Tables(1).SetDataSource(rs3.Tables("company"))
            crBrnogstReport.Database.Tables(3).SetDataSource(rs3.Tables("gimages"))
            crBrnogstReport.Database.Tables(4).SetDataSource(rs3.Tables("bh1"))
            G_GCodes2 = ""

            ' getgrprooms returns entry numbers, room numbers and a room list through OUTPUT
            ' parameters. "set nocount on" keeps row counts out of the way, so the reader lands on
            ' the final select.
            cmd.CommandText = "set nocount on declare @eno varchar(8000) declare @rno varchar(8000) declare @rnoa varchar(8000)   exec getgrprooms " & G_GCno & ",@eno out,@rno out,@rnoa out set nocount off select eno=@eno,rno=@rno,rnoa=@rnoa "
            dr = cmd.ExecuteReader
            If dr.Read Then

                pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("enos")
                pTxt.Text = GiveNull(dr("eno"), "", 0)
                pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("rnos")
                pTxt.Text = GiveNull(dr("rno"), "", 0)
                G_GCodes2 = GiveNull(dr("rnoa"), "", 0)
            End If
            dr.Close()

            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("text21")
            pTxt.Text = RSSETTING("gstpaidbills")


            If GiveNull(rs3.Tables("guest").Rows(0)("voucherno"), "", 0) <> "" Then
                pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("voucher")
                pTxt.Text = "Voucher No.:" & rs3.Tables("guest").Rows(0)("voucherno").ToString.Trim

            End If

            ' A room list of "NIL" or blank leaves subreport 1 (room types) unbound. Any other
            ' value is placed straight into the IN clause.
            If G_GCodes2 <> "NIL" Then

                If G_GCodes2.Trim <> "" Then
                    If ExecuteSQLDs(rs3, "select distinct roomtype roomtype from room where rnoa in (" & G_GCodes2 & ")", "rnostr", 10000000, 0, "org") Then
                        crBrnogstReport.Subreports(1).SetDataSource(rs3.Tables("rnostr"))

                    End If
                End If

            End If

            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("TextPax")
            pTxt.Text = paxstr


            group = rs3.Tables("rsh1").Rows(0)("split")
            GetHotelMop(rs3.Tables("rsh1").Rows(0)("mop"), "N")

            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("payment")
            ' IIf evaluates all its arguments, so GetHotelMop and the card detail run even for
            ' complementary bills. For split N or Y the text shows the payment mode and the card
            ' detail. For C or F it shows "Complementary" with no card detail. Mode 4 also appends
            ' the ledger entry number.
            pTxt.Text = "Mode of Payment : " & IIf(group = "Y" Or group = "N", GetHotelMop(rs3.Tables("rsh1").Rows(0)("mop"), "N"), "Complementary") & IIf(group <> "C" And group <> "F", "-" & rs3.Tables("rsh1").Rows(0)("crdetail"), "") & IIf(rs3.Tables("rsh1").Rows(0)("mop") = 4, " Entry No." & rs3.Tables("rsh1").Rows(0)("glactno"), "")


            roomduestotal = GiveNull(rs3.Tables("roomdues").Rows(0)("amt"), 0, 0)
            advance = GiveNull(rs3.Tables("rsh1").Rows(0)("advance"), 0, 0)
            foodbill = GiveNull(rs3.Tables("rsh1").Rows(0)("foodbill"), 0, 0)
            spldiscount = GiveNull(rs3.Tables("rsh1").Rows(0)("spldiscount"), 0, 0)
            ' For a group bill, when both flags are 1, the group counter is appended. For example,
            ' bill 57 with counter 2 gives "57.2". This text is printed only for checkouts up to
            ' the cutoff date.
            If m_grpname <> "" And G_Bno_Generation = 1 And BnoIsEno = 1 Then
                sqlstr2 = GiveNull(rs3.Tables("rsh1").Rows(0)("bno"), 0, 0) & "." & grpcounter
            Else
                sqlstr2 = GiveNull(rs3.Tables("rsh1").Rows(0)("bno"), 0, 0)
            End If

            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("bno")
            ' After the cutoff date, dbo.getgstbillno builds the bill number from the company, raw
            ' bill number, checkout date and split. The shared G_BillPreFix is refreshed first.
            If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), m_co_date) > 0 Then
                G_BillPreFix = BillPreFIx(onebillatatime, m_co_date)
                pTxt.Text = GetDR("SELECT BNO = dbo.getgstbillno(" & onebillatatime & "," & GiveNull(rs3.Tables("rsh1").Rows(0)("bno"), 0, 0) & ",'" & Format(m_co_date, "dd MMM yyyy") & "','" & group & "')", 0, 1000000)("BNO")

            Else
                pTxt.Text = sqlstr2
            End If


            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("bdate")
            pTxt.Text = Format(rs3.Tables("rsh1").Rows(0)("txndt"), "dd MMM yyyy")
            textnumb = rs3.Tables("rsh").Rows(0)("total")

            ' Net figure = total + food bill - advance - special discount + room dues. For
            ' example, 5000 + 800 - 2000 - 300 + 0 = 3500 prints "Amount Due". With an advance of
            ' 7000 it is -1500, so the words spell 1500 and the label reads "Refund Amount".
            textnumb = textnumb + foodbill - advance - spldiscount + GiveNull(roomduestotal, 0, 0)

            s = English(Math.Abs(textnumb), 0)
            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("english")
            pTxt.Text = s

            If textnumb >= 0 Then
                s = "Amount Due"
            Else
                s = "Refund Amount"
            End If
            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("payable")
            pTxt.Text = s

            Select Case group
                Case "N"
                    s = ""
                Case "Y"
                    s = "Supplementary"
                Case "C"
                    s = "Complementary"
                Case "F"
                    s = "Complemantary"
            End Select
            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("supp")
            pTxt.Text = s

            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("delhi")
            pTxt.Text = GetFBUL(onebillatatime)

            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("discountheader")
            ' The discount column header is blanked only when the bill's summed discount is zero.
            If rs3.Tables("rsh").Rows(0)("discount") = 0 Then pTxt.Text = ""
            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("currency")
            pTxt.Text = "Amount in " & G_Currency1
            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("txtshrooms")
            pTxt.Text = ""
            ' Shifted rooms are looked up only for company 1 and shown only when G_ShRooms is 1
            ' and the list is not empty.
            If onebillatatime = 1 Then
                cmd.CommandText = "set nocount on declare @str1 varchar(1500) set @str1 = dbo.shfrooms(" & G_GCno & ") select top 1 str1=@str1,rno from room"

                dr = cmd.ExecuteReader
                If dr.Read Then
                    strRooms = dr("str1")
                    If G_ShRooms = 1 Then
                        If strRooms <> "" Then pTxt.Text = "Shifted Rooms : " & strRooms
                    End If
                End If
                dr.Close()
            End If
            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("gid")
            pTxt.Text = ""

            If Trim(m_grpname) <> "" Then pTxt.Text = "Group ID : " & Trim(m_grpname) & " Index : " & grpcounter


            pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("text43")
            pTxt.Text = "Less " & RSSETTING("g_advance")

            ' moneydiff1 controls the summary of the booking's other bills. At 0 subreport 0 is
            ' filled and shown; at 1 it is suppressed through srsuppress. Main bills default from
            ' G_BillConsolidation and split Y bills from g_billconsolidationsplit.
            If RSSETTING("G_BillConsolidation") = "Y" Then
                moneydiff1 = 0
            Else
                moneydiff1 = 1
            End If

            If group = "Y" Then
                If RSSETTING("g_billconsolidationsplit") = "Y" Then
                    moneydiff1 = 0
                Else
                    moneydiff1 = 1
                End If
            End If


            ' A set ConsolidationSetting overrides that default. If the matching setting is Y, the
            ' value is used as given. Otherwise it is inverted: 1 becomes 0 and anything else
            ' becomes 1. So a main bill with G_BillConsolidation N and ConsolidationSetting 1
            ' shows the summary.
            If Not IsNothing(ConsolidationSetting) Then

                If group = "N" Then
                    If RSSETTING("g_billconsolidation") = "Y" Then
                        moneydiff1 = ConsolidationSetting
                    Else
                        If ConsolidationSetting = 1 Then
                            moneydiff1 = 0
                        Else
                            moneydiff1 = 1
                        End If
                    End If
                Else
                    If RSSETTING("g_billconsolidationsplit") = "Y" Then
                        moneydiff1 = ConsolidationSetting
                    Else
                        If ConsolidationSetting = 1 Then
                            moneydiff1 = 0
                        Else
                            moneydiff1 = 1
                        End If
                    End If
                End If
            End If

            If moneydiff1 = 0 Then
                ' sr1 lists every non-complementary bill of the same BRNO. finaldue is computed
                ' with the same formula as the net figure above, taking totals and room dues from
                ' the bhtot and roomduesbh1 joins.
                str1 = "select billhist1.crname,billhist1.mop, company.company,billhist1.split,company.name name, supp = case when billhist1.split='Y' then 'Supplementary' when billhist1.split='N' then 'Main' when billhist1.split='F'  then 'Complementary' else 'Complementary' end , " & _
                    " finaldue=bhtot.total+bILLHIST1.foodbill-BILLHIST1.SPLDISCOUNT-BILLHIST1.ADVANCE+roomduesbh1.roomdues, " & _
                    "payment1=(case when BILLHIST1.SPLIT in ('F','C') then 'Complementary' else billmode.payment end),advance from billhist1 join bhtot on billhist1.cno=bhtot.cno " & _
                    "join company on billhist1.company=company.company join billmode on billhist1.mop=billmode.mop join roomduesbh1 on billhist1.cno=roomduesbh1.cno " & _
                    "where split not in ('F','C') and billhist1.brno=" & G_Brno


                cmd.CommandText = str1
                da.SelectCommand = cmd
                da.Fill(rs3, "sr1")
                crBrnogstReport.Subreports(0).SetDataSource(rs3.Tables("sr1"))
            End If
            crBrnogstReport.SetParameterValue("srsuppress", moneydiff1)


            crBrnogstReport.SetParameterValue("headsuppress", IIf(G_Bill_LH = "Y", 1, 0))
            crBrnogstReport.SetParameterValue("foodplan", G_FoodPlantoPrintinBill)
            crBrnogstReport.SetParameterValue("suppresslogo", G_LOGO)
            crBrnogstReport.SetParameterValue("guestsignature", G_GuestSignature)

            crBrnogstReport.SetParameterValue("photosupress", RSSETTING("G_PhotoOnBill"))
            crBrnogstReport.SetParameterValue("grpnamesuppress", rs3.Tables("rsh1").Rows(0)("nogroupname"))

            ' TEXT30 is blanked and rent is suppressed unless this is company 1's main bill. And
            ' binds tighter than Or, so the parameter expression below matches this condition.
            If (onebillatatime = 1 And group <> "N") Or Not onebillatatime = 1 Then
                pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("TEXT30")
                pTxt.Text = ""
            End If

            crBrnogstReport.SetParameterValue("supressRENT", onebillatatime = 1 And group <> "N" Or Not onebillatatime = 1)

            ' Without a logo the header fields move to a Left of 480 (report units are twips) to
            ' use the freed space.
            If G_LOGO = 0 Then
                tmpText = CType(crBrnogstReport.ReportDefinition.ReportObjects.Item("name1"), CrystalDecisions.CrystalReports.Engine.FieldObject)
                tmpText.Left = 480

                tmpText = CType(crBrnogstReport.ReportDefinition.ReportObjects.Item("info11"), CrystalDecisions.CrystalReports.Engine.FieldObject)
                tmpText.Left = 480


                tmpText = CType(crBrnogstReport.ReportDefinition.ReportObjects.Item("addressline1"), CrystalDecisions.CrystalReports.Engine.FieldObject)
                tmpText.Left = 480


                tmpText = CType(crBrnogstReport.ReportDefinition.ReportObjects.Item("addressline11"), CrystalDecisions.CrystalReports.Engine.FieldObject)
                tmpText.Left = 480

                tmpText = CType(crBrnogstReport.ReportDefinition.ReportObjects.Item("phone1"), CrystalDecisions.CrystalReports.Engine.FieldObject)
                tmpText.Left = 480


                tmpText = CType(crBrnogstReport.ReportDefinition.ReportObjects.Item("emailandweb1"), CrystalDecisions.CrystalReports.Engine.FieldObject)
                tmpText.Left = 480


            End If

            mode = ""
            coduesamt = 0
            countrow = False

            ' The company-dues total needs sr1, which exists only when moneydiff1 is 0, so this
            ' test has to come after the summary block.
            If onebillatatime = 1 And group = "N" And moneydiff1 = 0 Then


                cmd.CommandText = ""


                ' The first company-1 row paid by mode 3 sets codues and takes its crname as mode.
                ' Every mode-3 row with that crname then adds its finaldue. countrow turns true
                ' once a summed row is not company 1's main bill. The loop stops after index 9, so
                ' at most ten rows are read.
                For i As Integer = 0 To rs3.Tables("sr1").Rows.Count - 1
                    With rs3.Tables("sr1").Rows(i)
                        If .Item("company") = 1 And .Item("Mop") = 3 Then
                            codues = True
                            mode = .Item("crname")
                        End If
                        If codues And .Item("mop") = 3 And .Item("crname") = mode Then
                            coduesamt += .Item("finaldue")
                            If Not (.Item("company") = 1 And .Item("split") = "N") Then
                                countrow = True
                            End If
                        End If
                    End With
                    If i > 8 Then
                        Exit For
                    End If
                Next

            End If

            ' For example, a company-1 main row of 1000 and a company-2 row of 500 under the same
            ' crname give 1500.00 right-aligned to 12 characters. With no qualifying second row
            ' both fields are blanked.
            If countrow Then

                pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("coduestext")
                pTxt.Text = "Nett due of " & Trim(mode) & "(Including Add-on Services) : "
                pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("coduesamt")
                pTxt.Text = padL(Trim(Format(coduesamt, "#0.00")), 12, " ")
            Else
                pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("coduestext")
                pTxt.Text = ""
                pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("coduesamt")
                pTxt.Text = ""
            End If


            crBrnogstReport.SetParameterValue("g_conrent", G_ConRent)
            crBrnogstReport.SetParameterValue("footer", G_Footer2)
            crBrnogstReport.SetParameterValue("roomtypesuppress", G_SupressRoomTypesInBills)
            crBrnogstReport.SetParameterValue("suppresstext4", False)
            ' In letterhead mode the header section takes the configured height, and the border
            ' box and line are hidden.
            If G_Bill_LH = "Y" Then
                crBrnogstReport.ReportDefinition.Sections("PageHeaderSection2").Height = G_BillHeaderHeight
                Dim tmpPic1 As CrystalDecisions.CrystalReports.Engine.BoxObject
                tmpPic1 = CType(crBrnogstReport.ReportDefinition.ReportObjects.Item("box1"), CrystalDecisions.CrystalReports.Engine.BoxObject)
                tmpPic1.LineStyle = CrystalDecisions.Shared.LineStyle.NoLine
                Dim tmpBox As CrystalDecisions.CrystalReports.Engine.LineObject
                tmpBox = CType(crBrnogstReport.ReportDefinition.ReportObjects.Item("line1"), CrystalDecisions.CrystalReports.Engine.LineObject)
                tmpBox.LineStyle = CrystalDecisions.Shared.LineStyle.NoLine
            End If
        Finally
            If Not SQLCnG Is Nothing Then
                CType(SQLCnG, IDisposable).Dispose()
            End If
        End Try

        pTxt = crBrnogstReport.ReportDefinition.ReportObjects.Item("text1")

        ' The title reads "Tax Invoice" only for checkouts after this date when PRINOLOR is not 1.
        ' Otherwise it reads "BILL".
        If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), m_co_date) > 0 Then
            If RSSETTING("PRINOLOR") = 1 Then
                pTxt.Text = "BILL"
            Else
                pTxt.Text = "Tax Invoice"

            End If
        Else
            pTxt.Text = "BILL"
        End If

        If RSSETTING("PRINOLOR") = 1 Then
            crBrnogstReport.SetParameterValue("suppresstext4", True)
        End If

        ' FontStyle has Bold = 1 and Italic = 2, so fbfbold 1 with fbfitalic 1 gives 3, which is
        ' bold italic.
        fontstyle = RSSETTING("fbfbold") + IIf(RSSETTING("fbfitalic") = 1, 2, 0)
        fontname = RSSETTING("fbfname")
        fontsize = RSSETTING("fbfsize")
        font = New Font(fontname, fontsize, fontstyle)

        tmpText = CType(crBrnogstReport.ReportDefinition.ReportObjects.Item("name1"), CrystalDecisions.CrystalReports.Engine.FieldObject)
        tmpText.ApplyFont(font)
        tmpText.Color = Drawing.Color.FromName(RSSETTING("fbfcolor"))

        ' This drop runs only on the normal path. If the Try raises an error, the table stays
        ' until the next call drops it before rebuilding.
        DROPfile(BNoStr)

        ' The default PrinterSettings name is the default printer. The report prints one
        ' uncollated copy of pages 1 to 100. ConsolidationSetting is then cleared, so later calls
        ' use only the settings, while the preview path leaves it set.
        If Direct2Printer = 0 Then
            Return crBrnogstReport
        Else
            Dim pd As New System.Drawing.Printing.PrinterSettings
            sqlstr = pd.PrinterName

            crBrnogstReport.PrintOptions.PrinterName = pd.PrinterName

            crBrnogstReport.PrintToPrinter(0, False, 1, 100)

            ConsolidationSetting = Nothing


            Return crBrnogstReport


        End If
    End Function

    ''' <summary>
    ''' Returns the company's GSTIN in upper case. If the GSTIN is empty, it returns dbo.getlic1 for
    ''' the given date instead. There is no As clause, so the result is typed Object, and only the
    ''' first row GetDR returns is read.
    ''' </summary>
    Function GETLIC(ByVal m_company As Integer, ByVal m_txndt As Date)

        Dim dr = GetDR("select * from company where company=" & m_company, 0, 1000000)
        If dr("gstin").ToString = "" Then
            Return (GetDR("select lic1=dbo.getlic1(" & m_company & ",'" & Format(m_txndt, "dd MMM yyyy") & "')", 0, 1000000)("lic1"))
        Else
            Return dr("gstin").ToString.ToUpper
        End If

    End Function









End Module
