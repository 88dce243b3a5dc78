' Builds a Crystal Reports GST bill for one checkout number, and can also send it straight to the
' default printer. A single SQL connection is used to read the guest, BILLHIST and BILLHIST1 rows,
' the company record, images and the createbillgst result into one DataSet. Those tables are bound
' to the report's tables and subreports, and text objects and parameters are filled from the data
' and from RSSETTING values. After the connection is disposed, the title, fonts and printing are
' handled. The function reads and writes module-level state such as G_Brno, g_gno, G_BillPreFix,
' DR1 and ConsolidationSetting. Option Compare Text makes every string equality test
' case-insensitive, including the split codes and "Y" settings.
Option Compare Text

Imports DalvaRen.ModuleJALLELIN
Imports DalvaRen.Module1
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports PowerReports
Imports System.Net.Mail
Imports DalvaRen.Module3
Imports System.Security.Cryptography
Imports System.Data
Imports System.Reflection
Imports System.Windows
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports DorlaZo
Imports JalroDex.System.Diagnostics
Imports System.Transactions
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports DalvaRen.net.CMain
Imports System.Text.RegularExpressions
Imports JalroDex.System
Imports JalroDex.System.Text
Imports Newtonsoft.Json
Imports System.Math

Partial Module Module4
    ''' <summary>
    ''' G_GCno is the bill's cno in BILLHIST/BILLHIST1. Both branches at the end return the filled
    ''' report; a nonzero Direct2Printer also prints it first.
    ''' </summary>
    Public Function Cry_BrnoGST1(ByVal G_GCno As Integer, Optional ByVal Direct2Printer As Int16 = 0) As CRY_BrnoGST1
        Dim CRY As New CRY_brnogst1
        Dim CO As TextObject
        Dim ds As New DataSet
        Dim PIC As PictureObject
        Dim SQLSTR As String
        Dim STR1 As String = ""
        Dim rmstr As String = ""
        Dim GNo As Long
        Dim FBrooms(11) As String
        Dim STR34 As String = ""
        Dim G_Group As String = ""
        Dim GroupCounter As Integer = 0
        Dim FBill As String = ""
        Dim billst As String
        Dim printername As String
        Dim BillCompany As Integer = 1
        Dim heads1 As String = ""
        Dim BrnoSQl As String = ""
        Cursor.Current = Cursors.WaitCursor
        Dim mcon As New SqlConnection(CnString)
        Dim ci_date As Date
        Dim co_date As Date
        Dim NMCO As Boolean = False
        ' Every database read is inside this Try, and the Finally disposes the connection whether
        ' it succeeds or fails. Any exception still reaches the caller, and in that case nothing
        ' after End Try runs.
        Try
            mcon.Open()
            ' Selecting TOP 1 from room only turns the scalar dbo.advrecpt result into a readable
            ' row. If room has no rows, nothing is read and rmstr stays "".
            SQLSTR = " set nocount on " & " declare @str1 varchar(1500) set @str1 = dbo.advrecpt(" & G_GCno & ")" & _
                     " select top 1 str1=@str1,rno  from room"
            Dim da As New SqlDataAdapter
            Dim cmd As New SqlCommand(SQLSTR, mcon)
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            If dr.Read Then
                rmstr = dr("str1")
            End If
            dr.Close()

            ' The head counts are summed over every guest row in the booking (BRNO) that this cno
            ' belongs to. For example, two rooms with 1 male each and 1 female in one of them give
            ' "Heads : M-2 F-1 C-0".
            cmd.CommandText = "SELECT sum(male) male, sum(female) female , sum(child) child FROM GUEST " & _
                              "WHERE BRNO = (SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCno & ")"

            dr = cmd.ExecuteReader
            If dr.Read Then
                STR34 = "Heads : M-" & dr("male") & " F-" & dr("female") & " C-" & dr("Child")
            End If
            heads1 = STR34
            dr.Close()

            cmd.CommandText = "SELECT TOP 1 * FROM GUEST " & _
            "WHERE BRNO = (SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCno & ")"
            ' This subquery is pasted into several later statements so that each one is limited to
            ' the booking of this bill.
            BrnoSQl = "SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCno

            ' Takes the guest row with the earliest ci_date in the booking. If several rows share
            ' that date, TOP 1 without ORDER BY picks any one of them.
            cmd.CommandText = "select top 1 * from (" & _
                              "SELECT * " & _
                              "FROM GUEST WHERE BRNO = (" & BrnoSQl & ")" & _
                              ") a where ci_date=(SELECT min(ci_date) FROM GUEST WHERE BRNO = (" & BrnoSQl & "))"

            dr = cmd.ExecuteReader
            If dr.Read Then
                GNo = dr("GNo")
                ' G_Brno is module-level and is reused below for the room dues query and the
                ' consolidated bills query.
                G_Brno = dr("brno")
                G_Group = Trim(dr("grpname"))
                GroupCounter = dr("grpcounter")
                ci_date = dr("ci_date")
                co_date = dr("co_date")
                CO = CRY.ReportDefinition.ReportObjects("ClientCo")
                CO.Text = ""
                ' A nonzero company on the guest row prints the company name and an address in the
                ' form "add1,add2", a line break, then "add3,city state PINpin".
                If GiveNull(dr("company"), 0, 0) <> 0 Then
                    If ExecuteSQLDs(ds, "select * from gcompany where comno=" & dr("company"), "gco", 10000000, 0, "org") Then
                        CO.Text = "Company/TA:" & ds.Tables("gco").Rows(0).Item("name").ToString.Trim
                        CO = CRY.ReportDefinition.ReportObjects("ClientCoAdd")
                        CO.Text = ds.Tables("gco").Rows(0).Item("add1").ToString.Trim & "," &
                           ds.Tables("gco").Rows(0).Item("add2").ToString.Trim & vbCr &
                           ds.Tables("gco").Rows(0).Item("add3").ToString.Trim & "," & ds.Tables("gco").Rows(0).Item("city").ToString.Trim & " " &
                           ds.Tables("gco").Rows(0).Item("state").ToString.Trim & " PIN" & ds.Tables("gco").Rows(0).Item("pin").ToString.Trim
                    End If
                End If
            Else
                ' With no guest row the bill cannot be built. The raised error skips the rest of
                ' the Try, and the Finally block closes the connection.
                Err.Raise(vbObjectError + 1, , "Error in retrieving data")
            End If
            dr.Close()
            ' The work table name includes HostID. Any table left under that name by an earlier
            ' run is dropped before TempTables prepares it.
            FBill = "FBill" & HostID
            DROPfile(FBill)
            TempTables(FBill)

            ' When G_Early is 0, a day whose txndt is before the check-in date is labelled "(Early
            ' Chk-In)" and shown under the check-in date. For example, with ci_date 05 Mar 2024
            ' and a charge on 04 Mar, datediff(d) is 1, so that row prints as 05 Mar with the
            ' early label.
            If G_Early = 0 Then
                billst = "SELECT min(lrate) as lrate,min(case when datediff(d,txndt,'" & Format(ci_date, "dd MMM yyyy") & "') > 0 then '(Early Chk-In)' else '' end ) AS Early " _
                    & ",MIN(case when datediff(d,txndt,'" & Format(ci_date, "dd MMM yyyy") & "') > 0 then '" & Format(ci_date, "dd MMM yyyy") & "' else txndt end ) AS txndt, MIN(COMPANY) AS company, " _
                & "MIN(SPLIT) AS split, SUM(RENT) AS rent, sum(otherchgs) as otherchgs, SUM(DISCOUNT) AS discount, "
            Else
                ' When G_Early is nonzero, the Early column is blank and every day keeps its own
                ' txndt.
                billst = "SELECT min(lrate) as lrate,min( ' ' ) AS Early " _
                    & ",MIN( txndt ) AS txndt, MIN(COMPANY) AS company, MIN(SPLIT) AS split, SUM(RENT) AS rent, sum(otherchgs) as otherchgs, SUM(DISCOUNT) AS discount, "
            End If

            billst &= "SUM(ITEM1) AS item1, SUM(ITEM2) AS item2, SUM(ITEM3) AS item3, SUM(ITEM4) AS item4, SUM(ITEM5) AS item5, " _
            & "SUM(ITEM6) AS item6, SUM(ITEM7)"
            billst &= " AS item7, SUM(ITEM8) AS item8, SUM(ITEM9) AS item9, SUM(ITEM10) AS item10, SUM(SC) AS sc, SUM(LT) AS lt,SUM(sT) AS st,SUM(cess) AS cess,SUM(cess2) AS cess2, SUM(TOTAL) AS total, MIN(CNO)"
            ' Grouping by the day count since 1990-01-01 collapses all BILLHIST rows of one
            ' calendar day into a single row, with rent, items, taxes and total summed. For
            ' example, 1000 and 500 rent on the same day become 1500. SELECT INTO creates the work
            ' table.
            billst &= " AS cno, DATEDIFF(d, CONVERT(DATETIME, '1990-01-01 00:00:00', 102), TXNDT) AS Expr20, MIN(rno) AS RNO into " & FBill & " From dbo.BILLHIST " _
                & " where cno=" & G_GCno & " GROUP BY DATEDIFF(d, CONVERT(DATETIME, '1990-01-01 00:00:00', 102), TXNDT), CNO ORDER BY CNO, MIN(TXNDT)"
            cmd.CommandText = billst
            cmd.ExecuteNonQuery()
            ' The per-day rows are read back in date order into the DataSet table "billhist".
            SQLSTR = "select * from " & FBill & " order by txndt"

            cmd.CommandText = SQLSTR
            da.SelectCommand = cmd
            da.Fill(ds, "billhist")

            cmd.CommandText = "select top 1 * from (" &
                              "SELECT *, " &
                              "(select name from gfoodplan where plantype=guest.foodplan) fpname,fptype=cast(foodplan as int) FROM GUEST " &
                              "WHERE BRNO = (SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCno & ")" & ") a "

            BrnoSQl = "SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCno

            ' "rsh1" holds the bill header. ISNULL turns a missing advance, foodbill or special
            ' discount into 0, so the due calculation below gets numbers.
            cmd.CommandText = "select company,isnull(advance,0) advance,isnull(foodbill,0) foodbill , isnull(spldiscount,0) spldiscount,split,mop,company,bno,txndt, " &
                              "crdetail=rtrim(crname)+','+rtrim(crnum)+','+rtrim(crtype),glactno,nogroupname,irnsuppress " &
                              "from billhist1 where cno=" & G_GCno
            da.Fill(ds, "rsh1")
            ' The split code and the irnsuppress flag come from a separate read of the same
            ' BILLHIST1 row.
            Dim CNORS As DataRow = GetDR("select * from billhist1 where cno=" & G_GCno, 0, 1000000)
            Dim gstinsplit As String = CNORS("split")
            Dim irnsuppress As Integer = CNORS("irnsuppress")
            ' The @gstinsplit parameter decides the output gstin column: the guest's gstinsplit
            ' value when the bill split is 'Y', otherwise gstin. As above, only the earliest
            ' check-in row is returned.
            cmd.CommandText = "select top 1 CNO,GNO,ENO,RNO,CI_DATE,CO_DATE,GRNO,FOODPLAN,RENT,DISCOUNT,SC,MALE,FEMALE,CHILD,CI_TIME,CO_TIME,grpname," _
                                    & "grpcounter,EXPECTEDDEP,BNO,userchkin,userchkout,reserve_ref,reserve_adv,reserve_adv_cno,LT,Slave,Master,company,FP_details,OMale,arrivedfrom,destination,qcheck,QNAME," _
                                    & "BRNO,opentoall,AUTOBILL,AUTOAMT,autoitem,autoqty,cistatus,wustatus,wutimeset,Name,Add1,Add2,Add3,City,State,Phone,fax,email,Address," _
                                    & "nationality,PIN,VoucherNo,IDtype,IDNo,CarNo,smssent,SMSTIME,tnxemailsent,emailtime,cardsissued,FoodCoupon,GI,AllInclusive,RentType1,LTTYpe,NettRent," _
                                    & "mktmgr,NettRentExcludingST,stopextra,st,noshow,channel,ischannel,channelamt,staahid,channelexbed,channelexbedok,dobm,dobd,domm,domd," _
                                    & "dobsmssent,domsmssent,dobemailsent,domemailsent,ExtraBedCharges,inetsmssent,inetemailsent,porting,case when @gstinsplit='Y' then gstinsplit else gstin end gstin," _
                                    & "food,extrabed,repup,stopservice,gstinsplit,otacommctrlno,fpname " _
                                    & "from (select *, " _
                                    & "(select name from gfoodplan where plantype=guest.foodplan) fpname,fptype=cast(foodplan as int) from (" _
                                    & "SELECT * " _
                                    & "FROM GUEST WHERE BRNO = (" & BrnoSQl & ")" _
                                    & ") guest where ci_date=(SELECT min(ci_date) FROM GUEST WHERE BRNO = (" & BrnoSQl & ")" & _
                                    ")) a"
            cmd.Parameters.AddWithValue("@gstinsplit", gstinsplit)
            da.SelectCommand = cmd
            da.Fill(ds, "guest")
            ' The parameters are cleared after each fill so the next command text does not carry
            ' unused or stale values.
            cmd.Parameters.Clear()
            ' Sums roomduesvcon amounts for every guest of the booking whose company and split
            ' match this bill. If nothing matches, the sum is NULL, and GiveNull turns it into 0
            ' later.
            cmd.CommandText = "select sum(isnull(amount,0)) amt from roomduesvcon where gno in ( select gno from guest where brno=" & G_Brno & ")" & " and company=@company  and split = @split"
            cmd.Parameters.AddWithValue("@company", ds.Tables("rsh1").Rows(0).Item("company"))
            cmd.Parameters.AddWithValue("@split", ds.Tables("rsh1").Rows(0).Item("split"))
            da.Fill(ds, "roomdues")
            cmd.Parameters.Clear()

            ' The BILLHIST total of this cno is the starting point of the amount due.
            cmd.CommandText = "select sum(total) total,sum(discount) discount from billhist where cno=" & G_GCno
            da.Fill(ds, "rsh")

            ' BillCompany now holds the bill's company. Company 1 is handled separately below for shifted
            ' rooms, rent suppression and consolidated dues.
            BillCompany = ds.Tables("rsh1").Rows(0).Item("company")
            cmd.CommandText = "select company.name,company.email,company.website,company.phone," _
                            & "dbo.getlic1(company.company,'" & Format(co_date, "dd MMM yyyy") & "') lic1,dbo.getlic2(company.company,'" & Format(co_date, "dd MMM yyyy") & "') lic2," _
                            & "ltrim(rtrim(add1)) + ',' + ltrim(rtrim(add2)) addressline,case when add3=null then ltrim(rtrim(add3)) + ','  else '' end + ltrim(rtrim(city)) addressline1, " _
                            & "companylogo.logodata, companylogo.footerdata from company join companylogo " _
                            & "on company.company=companylogo.company where company.company=" & BillCompany

            ' Licence values lic1 to lic3 are worked out as of the checkout date. Because of the
            ' inner join, a company with no companylogo row returns no company row at all.
            cmd.CommandText = "select company.COMPANY,NAME,add1,add2,city,phone,email,website,info1,info2,ADVRNO,ADVRDT,BNO,BDT,BNO1,BDT1,BNO2,BDT2,encryption," _
                & "add3,country,logo,g_finalbillul,link,fax,dbo.getlic1(company.company,'" & Format(co_date, "dd MMM yyyy") & "') lic1,dbo.getlic2(company.company,'" & Format(co_date, "dd MMM yyyy") & "') lic2," _
                            & "dbo.getlic3(company.company,'" & Format(co_date, "dd MMM yyyy") & "') lic3,serialno,billprefix,GSTIN," _
                            & "ltrim(rtrim(add1)) + ',' + ltrim(rtrim(add2)) addressline,case when add3<>'' then ltrim(rtrim(add3)) + ','  else '' end + ltrim(rtrim(city)) addressline1, " _
                            & "companylogo.logodata, companylogo.footerdata " _
                            & " from company join companylogo " _
                           & "on company.company=companylogo.company where company.company=" & BillCompany

            da.SelectCommand = cmd
            da.Fill(ds, "company")

            ' Builds a comma list of every guest number in the booking, for example "101,102,103",
            ' for the IN clause of the image query.
            ExecuteSQLDs(ds, "select gno from guest where brno=(" & BrnoSQl & ")", "gnolist", 10000000, 0, "org")
            Dim gnos As String = ""
            For g As Integer = 0 To ds.Tables("gnolist").Rows.Count - 1
                gnos &= ds.Tables("gnolist").Rows(g).Item("gno")
                If g < (ds.Tables("gnolist").Rows.Count - 1) Then gnos &= ","
            Next

            ' g_gno is module-level and is read again after the Try to load that guest row. An
            ' empty guest list would make Rows(0) throw here.
            g_gno = ds.Tables("gnolist").Rows(0).Item("gno")
            ExecuteSQLDsI(ds, "select top 1 * from gimages where ctrlno=(select top 1 pctrlno from gimageref where gno in (" & gnos & ") and priority='Y')", "gimages", 300)

            CO = CRY.ReportDefinition.ReportObjects("irn")
            If ExecuteSQLDs(ds, "select * from billhistirn where cno=" & G_GCno, "irn", 10000000, 0, "org") Then
                CO.Text = GiveNull(ds.Tables("irn").Rows(0).Item("irn"), "", 0)
            End If
            ExecuteSQLDs(ds, "select narration from billhist1 where cno=" & G_GCno, "BH1", 10000000, 0, "org")

            ' The SetDataSource indexes must follow the report's own table order. The "bh1" lookup
            ' finds the "BH1" table because DataSet table names match without case when only one
            ' name fits.
            ExecuteSQLDs(ds, "exec createbillgst " & G_GCno, "gst", 10000000, 0, "org")
            CRY.Database.Tables(0).SetDataSource(ds.Tables("gst"))
            CRY.Database.Tables(1).SetDataSource(ds.Tables("company"))
            CRY.Database.Tables(2).SetDataSource(ds.Tables("guest"))
            CRY.Database.Tables(3).SetDataSource(ds.Tables("gimages"))
            CRY.Database.Tables(4).SetDataSource(ds.Tables("bh1"))

            Dim str1rooms As String = ""
            ' The stored procedure returns the booking's entry numbers and room lists through OUT
            ' parameters, and the final SELECT turns them into one row. The rnoa list is shown and
            ' also kept for the room type lookup.
            cmd.CommandText = "set nocount on declare @eno varchar(5000) declare @rno varchar(5000) declare @rnoa varchar(5000) exec getgrprooms " _
                               & G_GCno & ",@eno out,@rno out,@rnoa out set nocount off select eno=@eno,rno=@rno,rnoa=@rnoa "
            dr = cmd.ExecuteReader
            If dr.Read Then
                CO = CRY.ReportDefinition.ReportObjects("enos")
                CO.Text = GiveNull(dr("eno"), "", 0)
                CO = CRY.ReportDefinition.ReportObjects("rnos")
                CO.Text = GiveNull(dr("rnoa"), "", 0)
                str1rooms = GiveNull(dr("rnoa"), "", 0)
            End If
            dr.Close()

            CO = CRY.ReportDefinition.ReportObjects("text21")
            CO.Text = RSSETTING("gstpaidbills")

            If GiveNull(ds.Tables("guest").Rows(0).Item("voucherno"), "", 0) <> "" Then
                CO = CRY.ReportDefinition.ReportObjects("voucher")
                CO.Text = "Voucher No.:" & ds.Tables("guest").Rows(0).Item("voucherno").ToString.Trim
            End If

            If str1rooms.Trim <> "" Then
                ' Turns a room list such as "101, 102 ,103" into IN ('101','102','103'): quotes
                ' are removed, then each comma and the spaces around it become "','". The distinct
                ' room types feed subreport 1.
                If ExecuteSQLDs(ds, "select distinct roomtype roomtype from room where rnoa in ('" & Regex.Replace(str1rooms.Replace("'", "").Trim, "\s*,\s*", "','") & "')", "rnostr", 10000000, 0, "org") Then
                    CRY.Subreports(1).SetDataSource(ds.Tables("rnostr"))
                End If
            End If

            CO = CRY.ReportDefinition.ReportObjects("TextPax")
            CO.Text = heads1
            Dim BillSplit As String
            BillSplit = ds.Tables("rsh1").Rows(0).Item("split")
            GetHotelMop(ds.Tables("rsh1").Rows(0).Item("mop"), "N")
            CO = CRY.ReportDefinition.ReportObjects("payment")
            ' Split Y or N shows the payment mode name, and any other split shows "Complementary".
            ' Card details are added unless the split is C or F, and mop 4 adds the entry number.
            ' IIf evaluates all of its arguments, so GetHotelMop and the column reads run in every
            ' case.
            CO.Text = "Mode of Payment : " & IIf(BillSplit = "Y" Or BillSplit = "N", GetHotelMop(ds.Tables("rsh1").Rows(0).Item("mop"), "N"), "Complementary") & IIf(Not (BillSplit = "C" Or BillSplit = "F"), "-" & ds.Tables("rsh1").Rows(0).Item("crdetail"), "") & IIf(ds.Tables("rsh1").Rows(0).Item("mop") = 4, " Entry No." & ds.Tables("rsh1").Rows(0).Item("glactno"), "")

            Dim roomducol As Decimal
            Dim advance As Decimal
            Dim foodbill As Decimal
            Dim spldiscount As Decimal
            Dim BillNoStr As String
            roomducol = GiveNull(ds.Tables("roomdues").Rows(0).Item("amt"), 0, 0)
            advance = GiveNull(ds.Tables("rsh1").Rows(0).Item("advance"), 0, 0)
            foodbill = GiveNull(ds.Tables("rsh1").Rows(0).Item("foodbill"), 0, 0)
            spldiscount = GiveNull(ds.Tables("rsh1").Rows(0).Item("spldiscount"), 0, 0)
            ' Group bills can carry the group index, for example bno 245 with GroupCounter 3 gives
            ' "245.3". This form is used only in the branch for older checkout dates.
            If G_Group <> "" And G_Bno_Generation = 1 And BnoIsEno = 1 Then
                BillNoStr = GiveNull(ds.Tables("rsh1").Rows(0).Item("bno"), 0, 0) & "." & GroupCounter
            Else
                BillNoStr = GiveNull(ds.Tables("rsh1").Rows(0).Item("bno"), 0, 0)
            End If
            CO = CRY.ReportDefinition.ReportObjects("bno")

            ' For a checkout after 30 Jun 2017, the printed number comes from dbo.getgstbillno
            ' using company, bno, date and split. Single quotes in the split are doubled.
            ' G_BillPreFix is also updated as a side effect.
            If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), co_date) > 0 Then
                G_BillPreFix = BillPreFIx(BillCompany, co_date)
                CO.Text = GetDR("SELECT BNO = dbo.getgstbillno(" & BillCompany & "," & GiveNull(ds.Tables("rsh1").Rows(0).Item("bno"), 0, 0) & ",'" & Format(co_date, "dd MMM yyyy") & "','" & BillSplit.Replace("'", "''") & "')", 0, 1000000)("BNO")
            Else
                CO.Text = BillNoStr
            End If
            CO = CRY.ReportDefinition.ReportObjects("bdate")
            CO.Text = Format(ds.Tables("rsh1").Rows(0).Item("txndt"), "dd MMM yyyy")

            ' PIC starts as the bundled gif. With e-invoicing on, a QR image may replace it
            ' further down.
            CRY.SetParameterValue("PIC", Application.StartupPath & "\zalvinor.gif")
            If P_EInvoice Then
                CRY.SetParameterValue("PIC", Application.StartupPath & "\zalvinor.gif")

                ' The QR text from billhistirn is written to "<computer name>.png". The file is
                ' then reloaded, shrunk to 500x500 and saved over itself. The original image is
                ' disposed before the save because Image.FromFile keeps the file locked while the
                ' image is open.
                DR1 = GetDR("select *  from billhistirn where cno=" & G_GCno, 0, 1000000)
                Dim FName As String = Application.StartupPath & "\" & ThisComputerName & ".png"
                If Not IsNothing(DR1) Then
                    GenerateQRCode(DR1("qrcode"), FName)
                    Dim objBitmap As Image = Image.FromFile(FName)
                    Dim objBitmap1 As Image = objBitmap.GetThumbnailImage(500, 500, Nothing, IntPtr.Zero)
                    objBitmap.Dispose()
                    objBitmap1.Save(FName)
                    objBitmap1.Dispose()

                    CRY.SetParameterValue("pic", FName)
                End If
            End If

            Dim due As Decimal
            due = ds.Tables("rsh").Rows(0).Item("total")
            ' Amount due is total + food bill − advance − special discount + room dues. For
            ' example, 5000 + 800 − 6000 − 0 + 0 = −200. The words are written for 200, and the
            ' label becomes "Refund Amount".
            due = due + foodbill - advance - spldiscount + GiveNull(roomducol, 0, 0)

            Dim InEng As String
            InEng = English(Math.Abs(due), 0)

            CO = CRY.ReportDefinition.ReportObjects("english")
            CO.Text = InEng
            If due < 0 Then
                InEng = "Refund Amount"
            Else
                InEng = "Amount Due"
            End If
            CO = CRY.ReportDefinition.ReportObjects("payable")

            CO.Text = InEng

            ' The label under "supp" follows the split code: N gives an empty label, Y gives
            ' Supplementary, and C or F give the complementary wording.
            Select Case BillSplit
                Case "N"
                    InEng = ""
                Case "Y" : InEng = "Supplementary"
                Case "C" : InEng = "Complementary"
                Case "F" : InEng = "Complemantary"
            End Select
            CO = CRY.ReportDefinition.ReportObjects("supp")
            CO.Text = InEng

            CO = CRY.ReportDefinition.ReportObjects("delhi")
            CO.Text = GetFBUL(BillCompany)

            CO = CRY.ReportDefinition.ReportObjects("discountheader")
            ' The discount column heading is blanked when the bill's summed discount is zero.
            If ds.Tables("rsh").Rows(0).Item("discount") = 0 Then
                CO.Text = ""
            End If

            CO = CRY.ReportDefinition.ReportObjects("currency")
            CO.Text = "Amount in " & G_Currency1

            CO = CRY.ReportDefinition.ReportObjects("txtshrooms")
            CO.Text = ""

            ' Shifted rooms are only looked up for company 1. They are shown only when G_ShRooms
            ' is 1 and the list is not empty; otherwise txtshrooms stays blank as set above.
            If BillCompany = 1 Then
                cmd.CommandText = "set nocount on declare @str1 varchar(1500) set @str1 = dbo.shfrooms(" & G_GCno & ") select top 1 str1=@str1,rno from room"
                dr = cmd.ExecuteReader

                If dr.Read Then
                    STR1 = dr("str1")
                    If G_ShRooms = 1 Then
                        If STR1 <> "" Then
                            CO.Text = "Shifted Rooms : " & STR1
                        End If
                    End If
                End If
                dr.Close()
            End If

            CO = CRY.ReportDefinition.ReportObjects("gid")
            CO.Text = ""
            If Trim(G_Group) <> "" Then
                CO.Text = "Group ID : " & Trim(G_Group) & " Index : " & GroupCounter
            End If

            CO = CRY.ReportDefinition.ReportObjects("text43")
            CO.Text = "Less " & RSSETTING("g_advance")

            Dim srsuppress As Int16

            ' srsuppress 0 shows the consolidated bills subreport and 1 hides it. The base value
            ' comes from G_BillConsolidation, and split 'Y' bills use g_billconsolidationsplit
            ' instead.
            If RSSETTING("G_BillConsolidation") = "Y" Then srsuppress = 0 Else srsuppress = 1
            If BillSplit = "Y" Then
                If RSSETTING("g_billconsolidationsplit") = "Y" Then
                    srsuppress = 0
                Else
                    srsuppress = 1
                End If
            End If

            ' A ConsolidationSetting value overrides the settings. When the setting that applies
            ' to this split is "Y", the value is used as it is; otherwise it is inverted. For
            ' example, a main bill with g_billconsolidation "N" and ConsolidationSetting 1 gets
            ' srsuppress 0.
            If Not IsNothing(ConsolidationSetting) Then
                If BillSplit = "N" Then
                    If RSSETTING("g_billconsolidation") = "Y" Then
                        srsuppress = ConsolidationSetting
                    Else
                        If ConsolidationSetting = 1 Then
                            srsuppress = 0
                        Else
                            srsuppress = 1
                        End If
                    End If
                Else
                    If RSSETTING("g_billconsolidationsplit") = "Y" Then
                        srsuppress = ConsolidationSetting
                    Else
                        If ConsolidationSetting = 1 Then
                            srsuppress = 0
                        Else
                            srsuppress = 1
                        End If
                    End If
                End If
            End If

            ' Lists every non-complementary bill of the booking, with finaldue worked out by the
            ' same formula as the due above. Because the joins are inner joins, a bill missing a
            ' bhtot, company, billmode or roomduesbh1 row is left out.
            If srsuppress = 0 Then
                SQLSTR = "select billhist1.crname,billhist1.mop, " _
                                     & "company.company,billhist1.split,company.name name, " _
                                     & "supp = case when billhist1.split='Y' then 'Supplementary' " _
                                     & "when billhist1.split='N' then 'Main' when billhist1.split='F' " _
                                     & " then 'Complementary' else 'Complementary' end ,  " _
                                     & "finaldue=bhtot.total+bILLHIST1.foodbill-BILLHIST1.SPLDISCOUNT" _
                                     & "-BILLHIST1.ADVANCE+roomduesbh1.roomdues, " _
                                     & "payment1=(case when BILLHIST1.SPLIT in ('F','C') then " _
                                     & "'Complementary' else billmode.payment end),advance " _
                                     & "from billhist1 join bhtot on billhist1.cno=bhtot.cno " _
                                     & "join company on billhist1.company=company.company " _
                                     & "join billmode on billhist1.mop=billmode.mop " _
                                     & "join roomduesbh1 on billhist1.cno=roomduesbh1.cno" _
                                     & " where split not in ('F','C') and billhist1.brno=" & G_Brno
                cmd.CommandText = SQLSTR
                da.SelectCommand = cmd
                da.Fill(ds, "sr1")
                CRY.Subreports(0).SetDataSource(ds.Tables("sr1"))
            End If
            CRY.SetParameterValue("srsuppress", srsuppress)

            CRY.SetParameterValue("headsuppress", IIf(G_Bill_LH = "Y", 1, 0))
            CRY.SetParameterValue("foodplan", G_FoodPlantoPrintinBill)
            CRY.SetParameterValue("suppresslogo", G_LOGO)
            CRY.SetParameterValue("guestsignature", G_GuestSignature)

            CRY.SetParameterValue("photosupress", RSSETTING("G_PhotoOnBill"))
            CRY.SetParameterValue("grpnamesuppress", ds.Tables("rsh1").Rows(0).Item("nogroupname"))
            ' "And" binds tighter than "Or", so rent is hidden unless the bill is company 1 with
            ' split N. For example, company 1 with split Y gives True, company 2 gives True, and
            ' company 1 with split N gives False.
            CRY.SetParameterValue("supressRENT", (BillCompany = 1 And BillSplit <> "N" Or Not (BillCompany = 1)))
            CRY.SetParameterValue("g_conrent", G_ConRent)

            CRY.SetParameterValue("footer", G_Footer2)
            CRY.SetParameterValue("roomtypesuppress", G_SupressRoomTypesInBills)
            ' Without e-invoicing, irnsuppress is forced to 0 whatever BILLHIST1 holds.
            If P_EInvoice = False Then
                irnsuppress = 0
            End If
            CRY.SetParameterValue("irnsuppress", irnsuppress)

            If P_EInvoice Then
                CRY.SetParameterValue("irnsuppress", irnsuppress)
                ' With irnsuppress 0 the gif is used. Otherwise PIC points at the QR png written
                ' above, which exists only if a billhistirn row was found.
                If irnsuppress = 0 Then
                    CRY.SetParameterValue("PIC", Application.StartupPath & "\zalvinor.gif")
                Else
                    CRY.SetParameterValue("PIC", Application.StartupPath & "\" & ThisComputerName & ".png")
                End If
            End If

            ' TEXT30 is blanked under the same condition that hides rent.
            If (BillCompany = 1 And BillSplit <> "N" Or Not (BillCompany = 1)) Then
                CO = CRY.ReportDefinition.ReportObjects("TEXT30")
                CO.Text = ""
            End If

            CRY.SetParameterValue("supressRENT", (BillCompany = 1 And BillSplit <> "N" Or Not (BillCompany = 1)))
            ' When G_LOGO is 0, the six header fields are moved to a left position of 480.
            If G_LOGO = 0 Then
                Dim name1 As FieldObject
                name1 = CRY.ReportDefinition.ReportObjects("name1")
                name1.Left = 480
                name1 = CRY.ReportDefinition.ReportObjects("info11")
                name1.Left = 480
                name1 = CRY.ReportDefinition.ReportObjects("addressline1")
                name1.Left = 480
                name1 = CRY.ReportDefinition.ReportObjects("addressline11")
                name1.Left = 480
                name1 = CRY.ReportDefinition.ReportObjects("phone1")
                name1.Left = 480
                name1 = CRY.ReportDefinition.ReportObjects("emailandweb1")
                name1.Left = 480
            End If
            Dim namecurr As String = ""
            Dim coduesamt As Decimal = 0
            Dim multiplecompaniesforduesinbill As Boolean = False
            ' The combined dues line is only built for a company-1 main bill with consolidation
            ' shown. That guard also ensures "sr1" was filled above.
            If BillCompany = 1 And BillSplit = "N" And srsuppress = 0 Then

                cmd.CommandText = ""
                ' Once a company-1 row with mop 3 is found, its crname becomes the name to match.
                ' finaldue is then summed over mop-3 rows with that name, including that row, and
                ' any match that is not a company-1 main bill sets the multiple flag. Rows before
                ' the first such row are not counted, and the loop stops after index 9, so at most
                ' ten rows are read.
                For rcna As Integer = 0 To ds.Tables("sr1").Rows.Count - 1
                    With ds.Tables("sr1").Rows(rcna)
                        If .Item("company") = 1 And .Item("Mop") = 3 Then
                            NMCO = True
                            namecurr = .Item("crname")
                        End If

                        If NMCO = True And .Item("mop") = 3 And .Item("crname") = namecurr Then
                            coduesamt = coduesamt + .Item("finaldue")
                            If Not (.Item("company") = 1 And .Item("split") = "N") Then multiplecompaniesforduesinbill = True
                        End If
                        If rcna > 8 Then Exit For
                    End With
                Next
            End If

            ' The amount is formatted to two decimals and padded on the left to 12 characters, for
            ' example 1234.5 becomes "     1234.50".
            If multiplecompaniesforduesinbill Then

                CO = CRY.ReportDefinition.ReportObjects("coduestext")
                CO.Text = "Nett due of " & Trim(namecurr) & "(Including Add-on Services) : "

                CO = CRY.ReportDefinition.ReportObjects("coduesamt")
                CO.Text = padL(Trim(Format(coduesamt, "#0.00")), 12, " ")
            Else

                CO = CRY.ReportDefinition.ReportObjects("coduestext")
                CO.Text = ""
                CO = CRY.ReportDefinition.ReportObjects("coduesamt")
                CO.Text = ""
            End If

            CRY.SetParameterValue("g_conrent", G_ConRent)
            CRY.SetParameterValue("footer", G_Footer2)
            CRY.SetParameterValue("roomtypesuppress", G_SupressRoomTypesInBills)
            ' For letterhead bills, the page header is sized to G_BillHeaderHeight and the box and
            ' line are drawn with no line.
            If G_Bill_LH = "Y" Then
                CRY.ReportDefinition.Sections("PageHeaderSection2").Height = G_BillHeaderHeight
                Dim box1 As BoxObject
                box1 = CRY.ReportDefinition.ReportObjects("box1")
                box1.LineStyle = LineStyle.NoLine
                Dim line1 As LineObject
                line1 = CRY.ReportDefinition.ReportObjects("line1")
                line1.LineStyle = LineStyle.NoLine
            End If
        Finally
            If Not mcon Is Nothing Then
                mcon.Dispose()
            End If
        End Try
        CO = CRY.ReportDefinition.ReportObjects("text1")
        ' After the cutoff date, the title is "Tax Invoice" unless letterhead printing is on, in
        ' which case it is "BILL". Earlier dates always print "BILL".
        If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), co_date) > 0 Then
            If RSSETTING("g_bill_lh") = "Y" Then
                CO.Text = "BILL"
            Else
                CO.Text = "Tax Invoice"
            End If

        Else
            CO.Text = "BILL"
        End If

        If RSSETTING("g_bill_lh") = "Y" Then
            CO = CRY.ReportDefinition.ReportObjects("text4")
            CO.ObjectFormat.EnableSuppress = True
        End If

        ' The style adds 2 (Italic) to fbfbold when fbfitalic is 1. For example, bold 1 with
        ' italic gives 3, which is Bold plus Italic.
        Dim BillStyle As System.Drawing.FontStyle = RSSETTING("fbfbold") + IIf(RSSETTING("fbfitalic") = 1, 2, 0)
        Dim BillfName As String = RSSETTING("fbfname")
        Dim Billfsize As Integer = RSSETTING("fbfsize")
        Dim aFont As Font = New Font(BillfName, Billfsize, BillStyle)
        Dim name11 As FieldObject
        name11 = CRY.ReportDefinition.ReportObjects("name1")
        name11.ApplyFont(aFont)
        name11.Color = System.Drawing.Color.FromName(RSSETTING("fbfcolor"))
        Dim BillHistSQL As String
        BillHistSQL = "select * from guest where gno=" & g_gno
        Dim GR As DataRow = GetDR(BillHistSQL, 0, 1000000)
        Dim stcode As String = Mid(RSSETTING("gststate"), 1, 2)

        CRY.SetParameterValue("igstshow", 0)

        ' The work table is dropped only on this success path. After a failure it stays until the
        ' next call drops it before rebuilding.
        DROPfile(FBill)

        ' Mode 0 returns the report for viewing and leaves ConsolidationSetting as it is.
        If Direct2Printer = 0 Then
            Return CRY
        Else
            Dim PS As New PrinterSettings
            printername = PS.PrinterName
            ' The report is sent to the default printer with new default print and page settings.
            ' A print error is shown in a message box and does not stop the function.
            CRY.PrintOptions.PrinterName = PS.PrinterName
            Try
                PS.Copies = 1
                Dim PgSetng As New PageSettings(PS)
                CRY.PrintToPrinter(New PrinterSettings, New PageSettings, False)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' After direct printing, ConsolidationSetting is cleared so the next bill falls back
            ' to the stored settings.
            ConsolidationSetting = Nothing
            Return CRY
        End If
    End Function
End Module
