' Sends daily SMS reports built from hotel and restaurant data by filling a gateway URL template
' and requesting that URL over HTTP. DoInfoSMS drives the run: it loads the gateway settings,
' fetches the template and checks yesterday's InfoSent row. Only while that row is not marked sent
' does it build and send the night summary, then the totals from CollectionSMS, then the texts
' from FunctionMonthlySales and FunctionWeeklySales when they are not empty. InfoSent is the
' shared state: one row per date holds the SMSSENT, monthly and weekly flags that stop a report
' from going out twice. Option Compare Text makes the = and <> string tests here case-insensitive.
Option Compare Text
Module ModuleSMS
    ''' <summary>
    ''' The settings, template and night summary are all handled inside one Try, so the first
    ''' failure skips every later send and is shown in a message box, which waits until the user
    ''' dismisses it.
    ''' </summary>
    Sub DoInfoSMS()
        Dim rsblank1 As DataRow
        Dim cmd As SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader
        Dim rs As DataRow
        Dim xsms As String
        Dim strresult As String
        Dim link As String
        Dim msg2 As String
        Dim msg3 As String
        Dim msg4 As String
        Dim msg5 As String
        Dim smsusername As String
        Dim smspassword As String
        Dim phones() As String
        Dim g_prefix As String

        Try
            ' Only the first smssername row is read. Besides the login fields it supplies the
            ' header number, flash value, recipient list, RESTAURANTONLY mode and the G_Result
            ' text used to judge a send.
            rsblank1 = GetDR("select top 1 * from smssername", 0, 1000000)
            smsusername = rsblank1("smsusername")
            smspassword = rsblank1("smspassword")
            ' smssenderid may hold several comma-separated ids, but only phones(0) is used, both
            ' in the URL and in the message text; a null column becomes "NIL".
            phones = GiveNull(rsblank1("smssenderid"), "NIL", 0).ToString.Split(",")
            ' g_prefix is put in front of every recipient number when the list for token 33333 is
            ' built.
            g_prefix = rsblank1("G_prefix")

            ' The template comes from the smslink.aspx page under MyHTTP, keyed by strvar of the
            ' smslink row whose typename is 'id', with a 5000 ms timeout.
            rs = GetDR("select * from smslink where typename='id'", 0, 1000000)
            link = GetPageAsString(MyHTTP + "/smslink.aspx?key=" & rs("strvar"), "", 5000)
            ' Tokens 11111, 22222, 44444, 55555 and 77777 are filled once here. Tokens 33333
            ' (recipients) and 66666 (message text) are filled later for each message, so msg5
            ' stays a partly filled template.
            msg5 = link.Replace("11111", smsusername)
            msg5 = msg5.Replace("22222", smspassword)
            msg5 = msg5.Replace("44444", phones(0))
            msg5 = msg5.Replace("55555", rsblank1("smsheadernumber"))
            msg5 = msg5.Replace("77777", rsblank1("smsflash"))

            ' The reader opened on this connection stays open while the detail batch runs. A
            ' connection with an open reader cannot run another command unless MARS is enabled, so
            ' the detail batch uses a second connection.
            Using connection As New SqlClient.SqlConnection(CnString)
                connection.Open()

                cmd = New SqlClient.SqlCommand
                cmd.Connection = connection
                ' One batch both creates and reads yesterday's InfoSent row. If no row has a txndt
                ' on yesterday's date, one is inserted, and then the row is selected. Comparing
                ' with datediff in days matches any time of day.
                cmd.CommandText = "set nocount on  if not exists(select * from InfoSent where datediff(d,txndt,dateadd(d,-1,getdate()))=0)  insert into infosent (txndt) values (getdate()-1)  set nocount off  select * from infosent where datediff(d,txndt,dateadd(d,-1,getdate()))=0"
                cmd.Connection = connection
                reader = cmd.ExecuteReader
                If reader.Read() Then
                    ' A null SMSSENT counts as not sent. Under Option Compare Text a lower-case
                    ' 'y' also counts as sent. Once the update below marks the row, later calls
                    ' that day send nothing, not even the collection, monthly or weekly texts.
                    If GiveNull(reader("SMSSENT"), "", 0) <> "Y" Then
                        xsms = "declare @rooms numeric declare @cash money declare @expd numeric declare @totr numeric declare @expa numeric declare @rent money declare @banquet money "
                        ' The smsinfo procedure fills the output variables for yesterday, passed
                        ' as a 'dd MMM yyyy' literal.
                        xsms = xsms + " set nocount on exec smsinfo '" & Format(DateAdd(DateInterval.Day, -1, Today), "dd MMM yyyy") & "',@rooms out ,@cash out,@rent out,@banquet out set nocount off "
                        ' @totr counts the rooms whose gno is not zero.
                        xsms = xsms & " select @totr=count(*) from room where gno<>0 "
                        ' @expd counts guests whose expecteddep falls on today and who have no
                        ' co_date.
                        xsms = xsms & " select @expd=count(*) from guest where datediff(d,expecteddep,getdate())=0 and co_date is null "
                        ' @expa sums the rooms still due from sptbrs_v1 bookings arriving today
                        ' with a blank status: booked minus arrived minus cancelled. For example,
                        ' 10 booked, 6 arrived and 1 cancelled gives 3.
                        xsms = xsms & " select @expa=sum((noofrooms-arrivedrooms-cancelledrooms)) from sptbrs_v1 where datediff(d,arrivaldate,getdate())=0 and status= ' ' "
                        ' Only this final select produces rows. isnull turns a missing count or
                        ' sum into 0, so the Nett sum below adds numbers.
                        xsms = xsms & " select rooms=@rooms,cash=@cash,rent=@rent,totr=isnull(@totr,0),expd=isnull(@expd,0),expa=isnull(@expa,0)"
                        Using infoConnection As New SqlClient.SqlConnection(CnString)
                            infoConnection.Open()
                            cmd = New SqlClient.SqlCommand
                            cmd.Connection = infoConnection
                            cmd.CommandText = xsms
                            reader = cmd.ExecuteReader
                            If reader.Read Then
                                ' The recipients come from smsinfophones. A null value becomes a
                                ' single space, which still splits into one element.
                                msg4 = GiveNull(rsblank1("smsinfophones"), " ", 0).ToString
                                Dim infophones As Object = IIf(IsDBNull(msg4), " ", msg4).ToString.Split(",")
                                Dim x1, x2 As String
                                x1 = ""
                                ' Each number gets the prefix and a trailing comma. For example,
                                ' prefix P with phones "A,B" builds "PA,PB,", and the step below
                                ' cuts it to "PA,PB".
                                For i As Int16 = 0 To UBound(infophones)
                                    x1 = x1 + g_prefix & infophones(i) & ","
                                Next
                                ' Split always returns at least one element, so x1 is never empty
                                ' at this point.
                                If x1 <> "" Then
                                    x1 = Trim(x1.Substring(0, x1.Length - 1))
                                End If
                                ' msg3 now has the recipients filled in but still holds token
                                ' 66666.
                                msg3 = msg5.Replace("33333", x1)
                                x2 = GetCOName(1)
                                If rsblank1("RESTAURANTONLY") = 1 Then
                                    msg2 = GetCOName(1).Trim + "-" + Format(DateAdd(DateInterval.Day, -1, Now), "dd/MMM/yy") + "  " + phones(0) + "-Rest.Sale:" + Format(reader("cash"), "#0.00")
                                Else
                                    msg2 = ""
                                End If
                                ' RestaurantOnly 0 gives the full night report. Any other value
                                ' gives a body with the restaurant sale only. Both start with the
                                ' name from GetCOName(1), yesterday's date and phones(0).
                                If rsblank1("RestaurantOnly") = 0 Then
                                    ' Nett is total rooms plus expected arrivals minus expected
                                    ' departures. For example, totr 40, expa 5 and expd 8 give 37.
                                    ' Amounts use "#0.00" and counts use "#0".
                                    msg4 = x2 + "-" + Format(DateAdd(DateInterval.Day, -1, Now), "dd/MMM/yy") + "  " + phones(0) + "-NightsSold : " &
                                        reader("rooms") & ",Tot.Rent.Rev:" & Format(reader("rent"), "#0.00").ToString.Trim & ",Rest.Sale:" & Format(reader("cash"), "#0.00") &
                                        "  " & Format(Today, "dd/MMM/yy") & " Total Rooms " & Format(reader("totr"), "#0") & " Exp.Dep : " & Format(reader("expd"), "#0") & " Exp.Arr : " & Format(reader("expa"), "#0") & " Nett : " & Format(reader("totr") + reader("expa") - reader("expd"), "#0")
                                Else
                                    msg4 = x2 + "-" + Format(DateAdd(DateInterval.Day, -1, Now), "dd/MMM/yy") + "  " + phones(0) + "-Rest.Sale:" + Format(reader("cash"), "#0.00")
                                End If
                                ' These three lines swap roles. msg2 takes the body. msg4 keeps
                                ' the template with recipients but still with token 66666, so the
                                ' later messages can reuse it. msg3 becomes the final URL.
                                msg2 = msg4
                                msg4 = msg3
                                ' The body is escaped because it goes into the query string and
                                ' contains spaces, colons and slashes.
                                msg3 = msg4.Replace("66666", Uri.EscapeDataString(msg2))
                                reader.Close()
                                ' Sending is a GET of the filled URL with a 60000 ms timeout.
                                strresult = GetPageAsString(msg3, "", 60000)
                                ' A send counts as done when the reply contains the G_Result text,
                                ' compared in lower case, or is exactly "506". Otherwise the row
                                ' stays unsent, and the next call rebuilds and resends every
                                ' message for that day.
                                If strresult.ToLower.ToLower.Contains(rsblank1("G_Result").ToString.ToLower) OrElse strresult = "506" Then
                                    ' The sent URL is stored with single quotes doubled so it
                                    ' stays a valid SQL literal. The row is matched by yesterday's
                                    ' date, the same row created above.
                                    ExecuteSQL("update infosent set smssent='Y',smstime=getdate(),message='" & msg3.Replace("'", "''") & "' where datediff(d,txndt,'" & Format(DateAdd(DateInterval.Day, -1, Today), "dd MMM yyyy") _
                                              & "')=0", 0, 999999999, "org")
                                End If
                                ' The collection text is sent whatever the reply to the night
                                ' report was, and its own reply is not checked. CollectionSMS
                                ' keeps no flag, so it goes out on every run that gets this far.
                                msg2 = CollectionSMS()
                                msg3 = msg4.Replace("66666", Uri.EscapeDataString(msg2))
                                strresult = GetPageAsString(msg3, "", 60000)

                                ' The monthly and weekly functions return empty text outside their
                                ' day windows or once their flag is set. VB treats a Nothing
                                ' string as equal to "", so a Nothing result is also skipped.
                                msg2 = FunctionMonthlySales()
                                If msg2 <> "" Then
                                    msg3 = msg4.Replace("66666", Uri.EscapeDataString(msg2))
                                    strresult = GetPageAsString(msg3, "", 60000)
                                End If

                                msg2 = FunctionWeeklySales()
                                If msg2 <> "" Then
                                    msg3 = msg4.Replace("66666", Uri.EscapeDataString(msg2))
                                    strresult = GetPageAsString(msg3, "", 60000)
                                End If
                            End If
                        End Using
                    End If
                End If
                connection.Close()
            End Using
        Catch ex As Exception
            MsgBox("InbuiltSMS Error: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the weekly restaurant sales text on Sundays only. It sets weekly=1 on today's
    ''' InfoSent row as soon as the text is built, before the caller sends it. On paths that build
    ''' nothing, msg is never assigned and the function returns Nothing.
    ''' </summary>
    Function FunctionWeeklySales() As String
        Dim rsblank As DataRow
        Dim xsql As String
        Dim xdt As String
        Dim xdt1 As String
        Dim xdt2 As String
        Dim msg As String
        Dim co As DataRow

        If Today.DayOfWeek <> DayOfWeek.Sunday Then Return ""
        xdt = Format(Today, "dd MMM yyyy")
        ' On a Sunday the range runs from seven days back to yesterday, inclusive: the previous
        ' Sunday through Saturday.
        xdt1 = Format(DateAdd(DateInterval.Day, -7, Today), "dd MMM yyyy")
        xdt2 = Format(DateAdd(DateInterval.Day, -1, Today), "dd MMM yyyy")
        ' The name and city come from the company whose code is in the first restco row marked
        ' info='Y'.
        co = GetDR("select * from company where company=(select top 1 company from restco where info='Y')", 0, 1000000)

        ' This uses the same insert-if-missing pattern as the daily check, but keyed on today. The
        ' row is returned only while weekly is not 1, so the Nothing test below stops a second
        ' weekly text.
        xsql = "set nocount on  if not exists(select * from InfoSent where datediff(d,txndt,'" & xdt & "')=0)  insert into infosent (txndt) values ('" & xdt & "')  set nocount off  select * from infosent where datediff(d,txndt,'" & xdt & "')=0 and isnull(weekly,0)<>1"
        rsblank = GetDR(xsql, 0, 1000000)
        If Not IsNothing(rsblank) Then
            ' Sums finalamt in kithist1 for outlets on restco channels marked info='Y', leaving
            ' out pmode 6 and splits F and C. Taking datediff from a fixed base date compares
            ' whole days, so times inside the range still match.
            xsql = "select sum(finalamt) amt from kithist1 where outlet in (select code from outlet where channel in (select channel from restco where info='Y')) and pmode <> 6 and split not in ('F','C') and datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & xdt1 & "') and datediff(d,'1/1/2000','" & xdt2 & "')"
            ' An aggregate without GROUP BY returns one row even when nothing matches, and
            ' GiveNull turns a null sum into 0.
            rsblank = GetDR(xsql, 0, 1000000)
            If Not IsNothing(rsblank) Then
                msg = co("name").ToString.Trim + vbCr + co("city").ToString.Trim + vbCr + "Weekly Sales - Between " & xdt1 & " and " & xdt2 & " - " & Format(GiveNull(rsblank("amt"), 0, 0), "#0.00")
                ' getdate() falls on the same day as xdt, so this flags the row selected above.
                ExecuteSQL("update infosent set weekly=1 where datediff(d,txndt,getdate())=0", 0, 999999999, "org")
            End If
        End If
        Return msg
    End Function

    ''' <summary>
    ''' Builds last month's restaurant sales text early in the month, flagging the InfoSent row
    ''' dated bom(Today) with monthly=1 as soon as the text is built, before the caller sends it.
    ''' </summary>
    Function FunctionMonthlySales() As String
        Dim rsblank As DataRow
        Dim xdt, xdt1, xdt2, xsql As String
        Dim msg As String = ""
        Dim co As DataRow

        ' Returns empty once more than five days separate bom(Today) from today. The days before
        ' that let each run try again until the flag is set.
        If DateDiff(DateInterval.Day, bom(Today), Today) > 5 Then
            Return ""
        End If
        xdt = Format(bom(Today), "dd MMM yyyy")
        ' The range runs from bom to EOM of the date one month back, both inclusive.
        xdt1 = Format(bom(DateAdd(DateInterval.Month, -1, Today)), "dd MMM yyyy")
        xdt2 = Format(EOM(DateAdd(DateInterval.Month, -1, Today)), "dd MMM yyyy")

        co = GetDR("select * from company where company=(select top 1 company from restco where info='Y')", 0, 1000000)

        ' The row is keyed on xdt, not on today, so one row and one flag cover every day of the
        ' window.
        xsql = "set nocount on  if not exists(select * from InfoSent where datediff(d,txndt,'" & xdt & "')=0)  insert into infosent (txndt) values ('" & xdt & "')  set nocount off  select * from infosent where datediff(d,txndt,'" & xdt & "')=0 and isnull(monthly,0)<>1"
        rsblank = GetDR(xsql, 0, 1000000)
        If Not IsNothing(rsblank) Then
            xsql = "select sum(finalamt) amt from kithist1 where outlet in (select code from outlet where channel in (select channel from restco where info='Y')) and pmode <> 6 and split not in ('F','C') and datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & xdt1 & "') and datediff(d,'1/1/2000','" & xdt2 & "')"
            rsblank = GetDR(xsql, 0, 1000000)
            If Not IsNothing(rsblank) Then
                ' MonthName with False gives the full name of the previous month.
                msg = co("name").ToString.Trim + vbCr + co("city").ToString.Trim + vbCr + "Monthly Sales - " & MonthName(DateAdd(DateInterval.Month, -1, Today).Month, False) & " - " & Format(GiveNull(rsblank("amt"), 0, 0), "#0.00")
                ExecuteSQL("update infosent set monthly=1 where datediff(d,txndt,'" & xdt & "')=0", 0, 999999999, "org")
            End If
        End If
        Return msg
    End Function

    ''' <summary>
    ''' Totals yesterday's takings for each company from room bills, advances, receipts, restaurant
    ''' and other outlets, banquets and, for company 1 only, the sptbrs tables. Each company's
    ''' totals go into one tbl row, and the rows are summed into one text across all companies.
    ''' </summary>
    Function CollectionSMS() As String
        ' A runtime error skips only the failing statement. A failed query or a value that cannot
        ' be added leaves that total unchanged, and the text is still returned.
        On Error Resume Next
        ' Before totalling, kithist1 rows older than one day that have no kithist row with the
        ' same bno are deleted. The restaurant query below also counts only bills that have a
        ' kithist row.
        ExecuteSQL("delete  from kithist1 where datediff(d,txndt,getdate()) > 1 and  bno not in (select bno from kithist where bno=kithist1.bno)", 0, 999999999, "org")
        Dim msg2 As String
        Dim coname As String
        Dim command As SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader
        Dim xdt As Date
        Dim scmcash As Decimal
        Dim scmccard As Decimal
        Dim scmrs As Decimal
        Dim scmgl As Decimal
        Dim scmbill As Decimal
        Dim scmcompl As Decimal
        Dim scmddch As Decimal
        Dim group As Boolean
        Dim fullgroup As Boolean
        Dim xco As String
        Dim SelectSql As String
        Dim xoutlet As Integer
        Dim acno As String
        Dim glcd As Integer
        Dim useeno As Boolean
        ' tbl holds one row per company with the seven totals. Only the column sums reach the
        ' message.
        Dim tbl As New DataTable("tbl")
        tbl.Columns.Add("name", GetType(String))
        tbl.Columns.Add("cash", GetType(Decimal))
        tbl.Columns.Add("creditcard", GetType(Decimal))
        tbl.Columns.Add("ddch", GetType(Decimal))
        tbl.Columns.Add("glaccts", GetType(Decimal))
        tbl.Columns.Add("roomservice", GetType(Decimal))
        tbl.Columns.Add("billrec", GetType(Decimal))
        tbl.Columns.Add("complementary", GetType(Decimal))

        Dim rptcaption As String
        rptcaption = "Company|Bill Type|Ref.No / R.no|Cash|Credit Card|DD/Cheque|GL Accts|<Room Service|Other Room A/C or Bill Receivable |Complementary|Details"

        ' xdt is yesterday. The queries compare whole days, so its time part does not matter.
        xdt = Now.AddDays(-1)

        ' The company reader stays open for the whole loop, so every query inside opens its own
        ' connection.
        Using connection As New SqlClient.SqlConnection(CnString)
            connection.Open()

            Dim strsql As String
            strsql = "select * from company order by company"
            Dim cocmd As New SqlClient.SqlCommand(strsql, connection)
            Dim cord As SqlClient.SqlDataReader
            cord = cocmd.ExecuteReader
            While cord.Read
                ' group turns False only in the outlet, banquet and sptbrs_rn loops. Totals from
                ' the billhist1 and advance queries reach tbl when any of them is not zero.
                group = True
                coname = cord("name")
                scmcash = 0
                scmccard = 0
                scmrs = 0
                scmgl = 0
                scmbill = 0
                scmcompl = 0
                scmddch = 0
                ' glcd, from GetFY, is used only in the details subquery of the sptbrs_rn queries.
                glcd = GetFY(cord("company"), xdt, "")
                ' The derived table holds yesterday's billhist1 rows for this company. It adds
                ' room and guest numbers, total summed from billhist by cno, and room dues matched
                ' by split, company and the guests of the same brno, with isnull on the sums.
                SelectSql = " (select  rno=(select top 1 rno from guest where gno in (select gno from guest where brno=billhist1.brno))," &
                    "eno=(select top 1 eno from guest where gno in (select gno from guest where brno=billhist1.brno))" &
                    ",split,mop,txndt,company,bno,brno,advance,spldiscount,foodbill" &
                    ",total=isnull((select sum(total) from billhist where billhist.cno=billhist1.cno),0)" &
                    ",roomdues=isnull((select sum(amount) from roomdues where split=billhist1.split and company=billhist1.company and gno in (select gno from guest where brno=billhist1.brno)),0),details=crnum+' '+crname +' '+crtype " &
                    "from billhist1 where datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(xdt, "dd MMM yyyy") & "') and company = " & Str(cord("company")) & ") a order by txndt"
                ' Each bill's net amount is total + foodbill + roomdues - spldiscount - advance,
                ' placed by mop: 0 cash (only for split N or Y), 1 card, 2 DD/cheque, 3 GL, 4
                ' other room. Split F puts it in complementary. For example, 1000 + 200 + 0 - 50 -
                ' 300 gives 850, which goes to credit card when mop is 1.
                SelectSql = "select *,[billtype]=case when split='N' then 'CO Main Bill' when split='Y' then 'CO Split Bill' else 'Complementary Bill' end, [BillDate]=txndt,[BillNo]=" & IIf(useeno, "ltrim(str(eno))", "ltrim(str(bno))") & "+ '/' + ltrim(str(rno)),cash=case when split='N' or split='Y' then case when mop=0 then total+foodbill+roomdues-spldiscount-advance else 0 end else 0 end,creditcard=case when mop=1 then total+foodbill+roomdues-spldiscount-advance else 0 end" & _
                              ",ddch=case when mop=2 then total+foodbill+roomdues-spldiscount-advance else 0 end,glaccts=case when mop=3 then total+foodbill+roomdues-spldiscount-advance else 0 end" & _
                              ",otherroom=case when mop=4 then total+foodbill+roomdues-spldiscount-advance else 0 end" & _
                              ",complementary=case when split='F' then total+foodbill+roomdues-spldiscount-advance else 0 end from " & SelectSql
                Using cn As New SqlClient.SqlConnection(CnString)
                    cn.Open()
                    command = New SqlClient.SqlCommand(SelectSql, cn)
                    reader = command.ExecuteReader
                    ' fullgroup keeps the result of the last Read, so the loop ends after the last
                    ' row.
                    fullgroup = reader.Read
                    While fullgroup
                        scmcash += reader("Cash")
                        scmccard += reader("CreditCard")
                        scmddch += reader("DDCh")
                        scmgl += reader("GlAccts")
                        scmcompl += reader("Complementary")
                        ' Other-room amounts add to scmbill, the bill receivable total.
                        scmbill += reader("otherroom")
                        fullgroup = reader.Read
                    End While
                    cn.Close()
                End Using
                ' Guest advances use codes 1 cash, 2 card, 3 DD/cheque and 4 GL, unlike the
                ' 0-based codes on bills. They add nothing to room service or complementary.
                SelectSql = "select " & IIf(useeno, "ltrim(str(eno))", "ltrim(str(ano))") & " + '/' + ltrim(str(rno)) ano,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end ,ddch=case when mop=3 then amount else 0 end ,glaccts=case when mop=4 then amount else 0 end,details=ltrim(rtrim(isnull(narration,'')))+'-'+ltrim(rtrim(crcardnum))+'-'+ltrim(rtrim(crcardname))+'-'+ltrim(rtrim(crcardbank)) from guest_view_adv " & _
                                     " where company= " & Str(cord("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(xdt, "dd MMM yyyy") & "')"
                Using cn As New SqlClient.SqlConnection(CnString)
                    cn.Open()
                    command = New SqlClient.SqlCommand(SelectSql, cn)
                    reader = command.ExecuteReader
                    While reader.Read
                        scmcash += reader("Cash")
                        scmccard += reader("CreditCard")
                        scmgl += reader("GlAccts")
                        scmddch += reader("DDCh")
                    End While
                    cn.Close()
                End Using
                ' Company 1 also takes the sptbrs_ad advances, which have no company filter, with
                ' the same code mapping.
                If cord("company") = 1 Then
                    SelectSql = "select RECEIPTNo,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end ,ddch=case when mop=3 then amount else 0 end ,glaccts=case when mop=4 then amount else 0 end,details=ltrim(rtrim(crnum))+'-'+ltrim(rtrim(crname))+'-'+ltrim(rtrim(crtype)) from sptbrs_ad where datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(xdt, "dd MMM yyyy") & "')"
                    Using cn As New SqlClient.SqlConnection(CnString)
                        cn.Open()
                        command = New SqlClient.SqlCommand(SelectSql, cn)
                        reader = command.ExecuteReader
                        While reader.Read
                            scmcash += reader("Cash")
                            scmccard += reader("CreditCard")
                            scmgl += reader("GlAccts")
                            scmddch += reader("DDCh")
                        End While
                        cn.Close()
                    End Using
                End If
                ' On-account receipts from onacrc use the same four codes as the advances.
                SelectSql = "select onacrcno ,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end,ddch=case when mop=3 then amount else 0 end " & _
                        ",glaccts=case when mop=4 then amount else 0 end,details=rtrim(isnull(details,''))+ '-'+ltrim(rtrim(crnum))+'-'+ltrim(rtrim(crname))+'-'+ltrim(rtrim(crbank)) " & _
                        "from onacrc where company= " & Str(cord("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(xdt, "dd MMM yyyy") & "')"
                Using cn As New SqlClient.SqlConnection(CnString)
                    cn.Open()
                    command = New SqlClient.SqlCommand(SelectSql, cn)
                    reader = command.ExecuteReader
                    While reader.Read
                        scmcash += reader("Cash")
                        scmccard += reader("CreditCard")
                        scmgl += reader("GlAccts")
                        scmddch += reader("DDCh")
                    End While
                    cn.Close()
                End Using
                ' Restaurant totals group kithist1 by outlet, pmode and pmode1. On a part-paid
                ' bill, pmode gets finalamt - partpayment and pmode1 gets partpayment. The codes
                ' are 1 cash, 2 room service (full finalamt), 3 bill receivable, 4 GL, 5 card and
                ' 6 complementary. For example, finalamt 500 with partpayment 200, pmode 1 and
                ' pmode1 5 gives 300 cash and 200 card.
                SelectSql = "select outlet,(select name from outlet where code=kithist1.outlet) as olname, " & _
                       "case when pmode=6 then sum(finalamt-partpayment) else 0 end + case when pmode1=6 then sum(partpayment) else 0 end as Complementary,  " & _
                       "case when pmode=5 then sum(finalamt-partpayment) else 0 end + case when pmode1=5 then sum(partpayment) else 0 end   as CreditCard, " & _
                       "case when pmode=4 then  sum(finalamt-partpayment) else 0 end +  case when pmode1=4 then  sum(partpayment) else 0 end as GLAccts," & _
                       "case when pmode=3 then sum(finalamt-partpayment) else 0 end + case when pmode1=3 then sum(partpayment) else 0 end as BillRec," & _
                       "case when pmode=2 then sum(finalamt) else 0 end as RoomService," & _
                       "case when pmode=1 then sum(finalamt-partpayment) else 0 end + case when pmode1=1 then sum(partpayment) else 0 end as Cash "
                ' An outlet's company is found through restco by the outlet's channel. Only
                ' yesterday's bills that have a kithist row are counted.
                SelectSql = SelectSql + " from kithist1 where (select company from restco where channel=(select channel from outlet where code=kithist1.outlet))=" & cord("company") & " and " & _
                    "datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(xdt, "dd MMM yyyy") & "') and exists(select bno from kithist where kithist.bno=kithist1.bno) " & _
                    " group by outlet,pmode,pmode1 order by outlet"
                Using cn As New SqlClient.SqlConnection(CnString)
                    cn.Open()
                    command = New SqlClient.SqlCommand(SelectSql, cn)
                    reader = command.ExecuteReader
                    fullgroup = reader.Read
                    ' The inner loop stops when the outlet changes, and the outer loop picks up
                    ' the new outlet. Every row adds into the same company totals, so the grouping
                    ' does not change the sums.
                    While fullgroup
                        group = False
                        xoutlet = reader("outlet")
                        While fullgroup
                            If reader("outlet") <> xoutlet Then Exit While
                            scmcash += reader("Cash")
                            scmccard += reader("CreditCard")
                            scmbill += reader("BillRec")
                            scmgl += reader("GlAccts")
                            scmrs += reader("RoomService")
                            scmcompl += reader("Complementary")
                            fullgroup = reader.Read
                        End While
                    End While
                    cn.Close()
                End Using
                ' ph_mis uses the same 1 to 6 codes as the restaurant, with one amount per row.
                SelectSql = "select outlet,name,complementary=case when mop=6 then amount else 0 end,roomservice=case when mop=2 then amount else 0 end,billrec=case when mop=3 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end from ph_mis where company= " & Str(cord("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(xdt, "dd MMM yyyy") & "')"
                Using cn As New SqlClient.SqlConnection(CnString)
                    cn.Open()
                    command = New SqlClient.SqlCommand(SelectSql, cn)
                    reader = command.ExecuteReader
                    fullgroup = reader.Read
                    While fullgroup
                        group = False
                        xco = reader("outlet")
                        While fullgroup
                            If reader("outlet") <> xco Then Exit While
                            scmcash += reader("Cash")
                            scmccard += reader("CreditCard")
                            scmbill += reader("BillRec")
                            scmgl += reader("GlAccts")
                            scmrs += reader("RoomService")
                            scmcompl += reader("Complementary")
                            fullgroup = reader.Read
                        End While
                    End While
                    cn.Close()
                End Using

                ' TT_mis uses the same codes and is dated by FINALDATE instead of txndt.
                SelectSql = "select outlet,name,ROOMSERVICE=case when mop=2 then amount else 0 end,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=5 then amount else 0 end,glaccts=case when mop=4 then amount else 0 end, COMPLEMENTARY=case when mop=6 then amount else 0 end, BILLREC=case when mop=3 then amount else 0 end from TT_mis where company= " & Str(cord("company")) & " and datediff(d,'1/1/80',FINALDATE)=datediff(d,'1/1/80','" & FormatDate(xdt, "dd MMM yyyy") & "')"
                Using cn As New SqlClient.SqlConnection(CnString)
                    cn.Open()
                    command = New SqlClient.SqlCommand(SelectSql, cn)
                    reader = command.ExecuteReader
                    fullgroup = reader.Read
                    While fullgroup
                        group = False
                        xco = reader("outlet")
                        While fullgroup
                            If reader("outlet") <> xco Then Exit While
                            scmcash += reader("Cash")
                            scmccard += reader("CreditCard")
                            scmbill += reader("BillRec")
                            scmgl += reader("GlAccts")
                            scmrs += reader("RoomService")
                            scmcompl += reader("Complementary")
                            fullgroup = reader.Read
                        End While
                    End While
                    cn.Close()
                End Using
                ' Banquet advances use 0 cash, 1 card, 2 bill receivable and 3 GL.
                SelectSql = "select advrno,bnqname name,ROOMSERVICE=0,cash=case when mop=0 then amount else 0 end,creditcard=case when mop=1 then amount else 0 end,glaccts=case when mop=3 then amount else 0 end, COMPLEMENTARY=0, BILLREC=case when mop=2 then amount else 0 end  from bnqadv_mis where company= " & Str(cord("company")) & " and datediff(d,'1/1/80',txndt)=datediff(d,'1/1/80','" & FormatDate(xdt, "dd MMM yyyy") & "')"
                Using cn As New SqlClient.SqlConnection(CnString)
                    cn.Open()
                    command = New SqlClient.SqlCommand(SelectSql, cn)
                    reader = command.ExecuteReader
                    fullgroup = reader.Read
                    While fullgroup
                        group = False
                        scmcash += reader("Cash")
                        scmccard += reader("CreditCard")
                        scmbill += reader("BillRec")
                        scmgl += reader("GlAccts")
                        scmrs += reader("RoomService")
                        scmcompl += reader("Complementary")
                        fullgroup = reader.Read
                    End While
                    cn.Close()
                End Using
                ' Banquets cancelled yesterday give back their advances as negative amounts:
                ' cancellmop 0 to cash, 1 to GL. Banquets whose advances sum to zero are left out.
                ' For example, 3000 in advances gives -3000 cash.
                SelectSql = "select ctrlno, name,roomservice=0,creditcard=0,complementary=0,billrec=0,cash=case when cancellmop=0 then (select sum(-amount) from banqadv where bnqctrlno=banquet.ctrlno) else 0 end,glaccts=case when cancellmop=1 then (select sum(-amount) from banqadv where bnqctrlno=banquet.ctrlno) else 0 end  from banquet where bnqno in (select bnqno from banqmaster where company=" & cord("company") & ") and datediff(d,cancelledon,'" & FormatDate(xdt, "dd MMM yyyy") & "')=0 and (select sum(-amount) from banqadv where bnqctrlno=banquet.ctrlno) <> 0"
                Using cn As New SqlClient.SqlConnection(CnString)
                    cn.Open()
                    command = New SqlClient.SqlCommand(SelectSql, cn)
                    reader = command.ExecuteReader
                    fullgroup = reader.Read
                    While fullgroup
                        group = False
                        scmcash += reader("Cash")
                        scmccard += reader("CreditCard")
                        scmbill += reader("BillRec")
                        scmgl += reader("GlAccts")
                        scmrs += reader("RoomService")
                        scmcompl += reader("Complementary")
                        fullgroup = reader.Read
                    End While
                    cn.Close()
                End Using
                ' acno holds SQL text, not an account number: yesterday's banquet bills with their
                ' total advances, or 0 when there are none.
                acno = "select mop,ctrlno,billno,bnqname name,billamt amount,advamt =  isnull((select sum(isnull(amount,0)) amt from banqadv where bnqctrlno=bnq_mis.ctrlno),0)  from bnq_mis where company= " & Str(cord("company")) & " and datediff(d,'1/1/80',billDATE)=datediff(d,'1/1/80','" & FormatDate(xdt, "dd MMM yyyy") & "')"
                ' Only the bill amount minus advances is placed by mop: 0 cash, 1 card, 2 bill
                ' receivable, 3 GL. For example, a 10000 bill with 4000 in advances and mop 0 adds
                ' 6000 cash.
                SelectSql = "select billno, name,ROOMSERVICE=0,cash=case when mop=0 then amount-advamt else 0 end,creditcard=case when mop=1 then amount-advamt else 0 end,glaccts=case when mop=3 then amount-advamt else 0 end, COMPLEMENTARY=0, BILLREC=case when mop=2 then amount-advamt else 0 end  from (" & acno & ") a"
                Using cn As New SqlClient.SqlConnection(CnString)
                    cn.Open()
                    command = New SqlClient.SqlCommand(SelectSql, cn)
                    reader = command.ExecuteReader
                    fullgroup = reader.Read
                    While fullgroup
                        group = False
                        scmcash += reader("Cash")
                        scmccard += reader("CreditCard")
                        scmbill += reader("BillRec")
                        scmgl += reader("GlAccts")
                        scmrs += reader("RoomService")
                        scmcompl += reader("Complementary")
                        fullgroup = reader.Read
                    End While
                    cn.Close()
                End Using
                ' Company 1 also takes type 1 sptbrs_rn receipts: 1 cash, 2 card, 3 bill
                ' receivable, 4 GL.
                If cord("company") = 1 Then
                    SelectSql = "select billno=ctrlno1,name=(select top 1 name from sptbrs_v1 where ctrlno=sptbrs_rn.ctrlno1),roomservice=0,cash=case when mop=1 then amount else 0 end,creditcard=case when mop=2 then amount else 0 end" &
                            ",glaccts=case when mop=4 then amount else 0 end, COMPLEMENTARY=0" &
                            ", BILLREC=case when mop=3 then amount else 0 end,details=(select cgp_desc from glprimld where fy=" & glcd & " and cgp_actno=sptbrs_rn.glactno) from sptbrs_rn where datediff(d,txndt,'" & FormatDate(xdt, "dd MMM yyyy") & "')=0 and type=1"
                    Using cn As New SqlClient.SqlConnection(CnString)
                        cn.Open()
                        command = New SqlClient.SqlCommand(SelectSql, cn)
                        reader = command.ExecuteReader
                        fullgroup = reader.Read
                        While fullgroup
                            group = False
                            scmcash += reader("Cash")
                            scmccard += reader("CreditCard")
                            scmbill += reader("BillRec")
                            scmgl += reader("GlAccts")
                            scmrs += reader("RoomService")
                            scmcompl += reader("Complementary")
                            fullgroup = reader.Read
                        End While
                        cn.Close()
                    End Using
                End If

                ' Type 2 sptbrs_rn rows subtract: mop 1 from cash and mop 2 from GL.
                If cord("company") = 1 Then
                    SelectSql = "select billno=ctrlno1,name=(select top 1 name from sptbrs_v1 where ctrlno=sptbrs_rn.ctrlno1),roomservice=0,cash=case when mop=1 then -amount else 0 end,creditcard=0" & _
                            ",glaccts=case when mop=2 then -amount else 0 end, COMPLEMENTARY=0" & _
                            ", BILLREC=0,details=(select cgp_desc from glprimld where fy=" & glcd & " and cgp_actno=sptbrs_rn.glactno) from sptbrs_rn where datediff(d,txndt,'" & FormatDate(xdt, "dd MMM yyyy") & "')=0 and type=2"
                    Using cn As New SqlClient.SqlConnection(CnString)
                        cn.Open()
                        command = New SqlClient.SqlCommand(SelectSql, cn)
                        reader = command.ExecuteReader
                        fullgroup = reader.Read
                        While fullgroup
                            group = False
                            scmcash += reader("Cash")
                            scmccard += reader("CreditCard")
                            scmbill += reader("BillRec")
                            scmgl += reader("GlAccts")
                            scmrs += reader("RoomService")
                            scmcompl += reader("Complementary")
                            fullgroup = reader.Read
                        End While
                        cn.Close()
                    End Using
                End If

                ' A company gets a row when any outlet, banquet or sptbrs_rn row was read, even if
                ' it netted to zero, or when any total is non-zero.
                If group = False OrElse scmcash <> 0 OrElse scmccard <> 0 OrElse scmddch <> 0 OrElse scmgl <> 0 OrElse scmrs <> 0 OrElse scmbill <> 0 OrElse scmcompl <> 0 Then
                    Dim rw As DataRow = tbl.Rows.Add()
                    rw("name") = cord("name")
                    rw("cash") = scmcash
                    rw("creditcard") = scmccard
                    rw("ddch") = scmddch
                    rw("glaccts") = scmgl
                    rw("roomservice") = scmrs
                    rw("billrec") = scmbill
                    rw("complementary") = scmcompl
                End If
            End While
            connection.Close()
        End Using
        ' The same variables are reset and reused for the grand totals across all tbl rows.
        scmcash = 0
        scmccard = 0
        scmbill = 0
        scmgl = 0
        scmrs = 0
        scmcompl = 0
        scmddch = 0
        For i As Integer = 0 To tbl.Rows.Count - 1
            scmcash += tbl.Rows(i)("cash")
            scmccard += tbl.Rows(i)("creditcard")
            scmddch += tbl.Rows(i)("ddch")
            scmgl += tbl.Rows(i)("glaccts")
            scmrs += tbl.Rows(i)("roomservice")
            scmbill += tbl.Rows(i)("billrec")
            scmcompl += tbl.Rows(i)("complementary")
        Next
        ' The lines are joined with vbCrLf, dated yesterday, with every amount in "#0.00".
        msg2 = "Collection :: " & Format(xdt, "dd MMM yyyy")
        msg2 &= vbCrLf & "Cash : " & Format(scmcash, "#0.00")
        msg2 &= vbCrLf & "Cr.CD : " & Format(scmccard, "#0.00")
        msg2 &= vbCrLf & "DD/CH : " & Format(scmddch, "#0.00")
        msg2 &= vbCrLf & "GL    : " & Format(scmgl, "#0.00")
        msg2 &= vbCrLf & "RS    : " & Format(scmrs, "#0.00")
        msg2 &= vbCrLf & "B.Rec : " & Format(scmbill, "#0.00")
        msg2 &= vbCrLf & "Complementary : " & Format(scmcompl, "#0.00")
        Return msg2

    End Function

End Module
