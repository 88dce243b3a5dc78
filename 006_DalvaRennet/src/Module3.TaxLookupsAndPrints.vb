' Prints a tour advance receipt and a purchase order through Crystal Reports, looks up date-ranged
' VAT and invoice-name settings and a company's GSTIN, and writes kitchen order slips for bills.
' The report routines fill the shared G_Cry fields, and POPRINT also fills a report object, before
' opening Frm_Cry_ReportViewer. The viewer reads those fields, so they must be set before it
' opens. POPRINT and printdmpkot overwrite the module-level m_Company. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports PowerReports
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Partial Module Module3
    ''' <summary>
    ''' Loads the advance by control number and finds its company through the outlet of the linked
    ''' itinerary. It then computes the fiscal year, sets the receipt and header queries and opens
    ''' the viewer.
    ''' </summary>
    Public Sub PrintTAAdvance(ByVal mCtrlno As Integer, Optional ByVal dup As Short = 0)
        Dim MLOC As Integer
        Dim MAMT As Decimal
        Dim MFY As Integer
        Dim dr1, dr2 As DataRow
        dr1 = GetDR("select * from ta_advance where ctrlno=" & mCtrlno, 0, 1000000)
        ' With no advance row the routine ends without showing anything.
        If IsNothing(dr1) Then GoTo EndFunct
        dr2 = GetDR("select * from toutlet where outlet=(select outlet from ta_itinerary where ctrlno=" & dr1("ictrlno") & ")", 0, 1000000)
        MAMT = dr1("amt")
        MLOC = CInt(dr2("company"))
        ' The fiscal year is needed by the payment column, because glprimld descriptions are
        ' looked up per fy.
        MFY = GetFY(MLOC, CDate(dr1("txndt")), "")
        ' The details text embeds the amount both as digits with two decimals and in words from
        ' English(), so 1500 gives "Rs.1500.00 (...)". The payment column shows cash for mop 1,
        ' card number, name and bank for mop 5, and the GL account description for mop 4. Any
        ' other mop gives the Unknown marker. Only add3 is wrapped in isnull.
        G_Cry.Crystr = "select title='Tour Advance Receipt',ta_advance.*,amount=ta_advance.amt ," & _
                        "'Received with thanks from ' + ltrim(rtrim(ta_itinerary.address)) + '.' +" & _
                        "ltrim(rtrim(ta_itinerary.name)) + ','+" & _
                        "ltrim(rtrim(ta_itinerary.add1))+','+ltrim(rtrim(ta_itinerary.add2))+','+ltrim(rtrim(isnull(ta_itinerary.add3,''))) + ',' + ltrim(rtrim(ta_itinerary.city))" & _
                        "+ ' a sum of Rs." & Format(MAMT, "#0.00") & " (" & English(MAMT, 0) & ") being Advance againt Tour Package Id No. " & mCtrlno & "' details,payment = " & _
                        "case when ta_advance.mop=1 then " & _
                        "'Cash Payment' when ta_advance.mop=5 then 'Credit Card  :' + ta_advance.crnum + ', ' + ta_advance.crname  + ', ' + ta_advance.crbank " & _
                        "when ta_advance.mop=4 then 'GL Account : ' + (select top 1 cgp_desc from glprimld where cgp_actno=ta_advance.glac and fy=" & MFY & ")" & _
                        " else '***Unknown***' end" & _
                      " from ta_advance " & _
                        " join ta_itinerary on ta_itinerary.ctrlno=ta_advance.ictrlno" & _
                      " where ta_advance.ctrlno=" & mCtrlno
        ' a1 joins add1 and add2. a2 is the city alone when add3 is null, otherwise "add3,city".
        ' The inner join on companylogo means a company without a logo row returns no header row.
        G_Cry.CryStr1 = "select companylogo.logodata,companylogo.footerdata,company.*,ltrim(rtrim(add1)) + ',' + ltrim(rtrim(add2)) a1,case when add3 is null then city else ltrim(rtrim(isnull(add3,''))) + ',' + ltrim(rtrim(city)) end a2 " & _
                    "from company Join companylogo on companylogo.company=company.company " & _
                     "where company.company = " & MLOC
        G_Cry.CryCompany = MLOC
        G_Cry.CryFy = MFY
        G_Cry.CryNo = 6
        G_Cry.CryPara1 = "Tour Advance Receipt"
        Frm_Cry_ReportViewer.ShowDialog()
EndFunct:
    End Sub

    ''' <summary>
    ''' Makes sure the outlet has a vattabler row, then finds the row whose sdt..edt range contains
    ''' dt. It returns mRate when that row's vat flag is 1. Otherwise it returns Nothing, which is 0
    ''' for Decimal: rate 5 with vat=1 gives 5, and with vat=0 gives 0.
    ''' </summary>
    Public Function GetKITVATRate(ByVal mRate As Decimal, ByVal dt As Date, ByVal mOUTLET As Integer) As Decimal
        Dim dr1 As DataRow
        dr1 = GetDR("select * from vattabler where outlet=" & mOUTLET, 0, 1000000)
        If IsNothing(dr1) Then
            ' The seeded row covers a very wide range with vat 0, so an outlet seen for the first
            ' time gets a zero rate.
            ExecuteSQL("insert into vattabler (outlet,sdt,edt,vat) values (" & _
                mOUTLET & ",'1 jan 2010','31 dec 3999',0)", 0, 999999999, "org")
        End If
        ' datediff from a fixed base turns each date into a day count, so the time of day is
        ' ignored. between includes both sdt and edt.
        dr1 = GetDR("select * from vattabler where outlet=" & mOUTLET & _
                        " and  datediff(d,'1/1/2000','" & Format(dt, "dd MMM yyyy") & "') " & _
                        "between datediff(d,'1/1/2000',sdt) and datediff(d,'1/1/2000',edt)  ", 0, 1000000)
        ' When no range covers dt, the user is told and Err.Raise throws, so the caller gets an
        ' error instead of a value.
        If IsNothing(dr1) Then
            MsgBox("Inconsistant VATTABLE...Please check")
            Err.Raise(0)
            GetKITVATRate = Nothing
            Exit Function
        End If
        If dr1("vat") = 1 Then
            GetKITVATRate = mRate
        Else
            GetKITVATRate = Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns the invoice name of a sttabler row for the table number whose date range covers dt,
    ''' or "" when none does. Single quotes in dt are doubled for the SQL literal. If ranges
    ''' overlap, top 1 without order by leaves the choice of row to the server.
    ''' </summary>
    Public Function GetInvoicename(ByVal tno As Integer, ByVal dt As String) As String
        Dim dr1 As DataRow
        dr1 = GetDR("select top 1 * from sttabler where sttableno=" & tno & _
                        " and datediff(d,'1/1/2000','" & Replace(dt, "'", "''") & "') between datediff(d,'1/1/2000',sdt) and  datediff(d,'1/1/2000',edt) ", 0, 1000000)
        If IsNothing(dr1) Then Return ""
        GetInvoicename = dr1("invoicename")
    End Function
    ''' <summary>
    ''' Fills the Cry_POPRINT report's tables from datasets loaded here. With DPOK=1 it passes the
    ''' report object to the viewer through CryPara1. Otherwise it prints to the default printer. It
    ''' returns the report object, or Nothing when it exits at the prompt.
    ''' </summary>
    Public Function POPRINT(ByVal pono As Integer, Optional ByVal DPOK As Integer = 0)
        Const REPORTNO As Integer = 126
        Dim c As New Cry_POPRINT
        Dim drco As DataRow
        Dim DS As New DataSet
        G_Cry.CryNo = REPORTNO
        G_Cry.CryPara1 = DPOK
        ' Returns one row per storepohist line, joined to its order header, supplier, item and
        ' store. The inner joins drop lines whose supplier, item or store row is missing.
        G_Cry.Crystr = "select S1.ctrlno,S1.storeno,S1.pono,S1.txndt,S1.status,S1.usernm,S1.seller,S1.saletax st1,S1.otherchgs,s1.discount, s3.name [Supplier[Name],s4.iname,s2.*," & _
                        "s4.luperhu,s5.storename " & _
                       " from storepohist s2" & _
                       " join storepurchaseorder s1 on s2.pono=s1.pono" & _
                       " join suppliers s3 on s3.sid=s1.seller" & _
                       " join storeitems s4 on s2.ctrlno = s4.ctrlno" & _
                       " join store s5 on s5.storeno=s1.storeno" & _
                       " where s2.pono= " & pono
        ' The company comes from the store the purchase order belongs to. m_Company is
        ' module-level, so its earlier value is replaced.
        drco = GetDR("select company from store where storeno=(select storeno from storepurchaseorder where pono=" & pono & ")", 0, 1000000)
        m_Company = drco("company")
        G_Cry.CryStr1 = "select * from company where company=" & m_Company
        ExecuteSQLDs(DS, G_Cry.Crystr, "T1", 10000000, 0, "org")
        ExecuteSQLDs(DS, G_Cry.CryStr1, "T2", 10000000, 0, "org")
        ' The table names Command and Command_1 must match the report's data source names, or the
        ' data will not bind.
        c.Database.Tables("Command").SetDataSource(DS.Tables("T1"))
        c.Database.Tables("Command_1").SetDataSource(DS.Tables("T2"))
        If DPOK = 1 Then
            G_Cry.CryPara1 = c
            Frm_Cry_ReportViewer.ShowDialog()
        Else
            ' A new PrinterSettings carries the default printer's name.
            Dim pd As New PrinterSettings()
            c.PrintOptions.PrinterName = pd.PrinterName
            If MsgBox("Set the printer >>>" & pd.PrinterName.Trim & "<<< on.. and press any key", vbOKCancel + vbDefaultButton2 + vbAbortRetryIgnore) <> vbYes Then Exit Function
            ' Prints pages 1 through 100 of the report.
            c.PrintToPrinter(0, False, 1, 100)
        End If
        POPRINT = c
    End Function
    ''' <summary>
    ''' Returns the company's gstin as text, or "" when the company row does not exist.
    ''' </summary>
    Public Function GetGSTIN(ByVal co As Integer) As String
        Dim dr As DataRow
        dr = GetDR("select * from company where company=" & co, 0, 1000000)
        If IsNothing(dr) = False Then
            GetGSTIN = dr("gstin").ToString
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Skips everything when Dup=1. m_Bno goes inside "in (...)", so it may hold one bill number or
    ''' a comma list. The arguments are copied to G_KITBILL before the data is read and the user
    ''' confirms the printer. When Dup=0 and PrintKOTS=1, slips are printed either as text, one per
    ''' item group, or through PrintKOTJET.
    ''' </summary>
    Public Function printdmpkot(ByVal m_Bno As Object, Optional ByVal Dup As Object = 0, Optional ByVal AddAmt As Decimal = 0, Optional ByVal PrintKOTS As Object = 0, Optional ByVal KOTIntrim As Integer = 0)
        If Dup = 1 Then GoTo EndFunc
        Dim m_Rno As String, m_GuestName As String
        Dim hist As New JalroDex.ShortStringDictionary
        Dim gtotal As Decimal
        ' Separate connections are needed because an open SqlDataReader keeps its connection busy,
        ' and rd1 to rd4 are open together.
        Dim cncstr As New SqlConnection(CnString)
        Dim cncstr2 As New SqlConnection(CnString)
        Dim cncstr3 As New SqlConnection(CnString)
        Dim cncstr4 As New SqlConnection(CnString)
        Dim cncstr5 As New SqlConnection(CnString)
        Dim CncStr6 As New SqlConnection(CnString)
        Dim cmd As New SqlCommand, cmd2 As New SqlCommand, cmd3 As New SqlCommand, cmd4 As New SqlCommand, cmd5 As New SqlCommand, cmd6 As New SqlCommand
        Dim rd1, rd2, rd3, rd4 As SqlDataReader
        Dim mPrintFormat As String
        Dim mptype As Integer, mTblno As String
        Dim ChaliNo As Integer
        Dim drruser As DataRow
        Dim DRWellaRio As DataRow
        Dim m_WellaRio As Integer
        Dim m_kitbilldate As Date
        Dim m_billprefix As String
        Dim mdr As DataRow
        G_KITBILL.BNo = m_Bno
        G_KITBILL.Dup = Dup
        G_KITBILL.AddAmt = AddAmt
        G_KITBILL.PrintKOTs = PrintKOTS
        G_KITBILL.KOTIntrim = KOTIntrim
        mdr = GetDR("select top 1 * from kithist1 where bno in (" & m_Bno & ")", 0, 1000000)
        m_kitbilldate = CDate(mdr("txndt"))
        ' m_WellaRio stays 0 when this computer has no WELLARIO row for the outlet.
        DRWellaRio = GetDR("select * from WELLARIO where computername='" & Replace(ThisComputerName, "'", "''") & "' and outlet=" & mdr("outlet"), 0, 1000000)
        If Not IsNothing(DRWellaRio) Then m_WellaRio = CInt(DRWellaRio("g_zalvevia"))
        If CDbl(G_BILLPRINTER) = 1 Then
            mPrintFormat = Chr(15)
        Else
            mPrintFormat = Chr(18)
        End If

        cncstr.Open()
        With cmd
            .Connection = cncstr
            cncstr2.Open()
            cmd2.Connection = cncstr2
            cncstr3.Open()
            cmd3.Connection = cncstr3
            cncstr4.Open()
            cmd4.Connection = cncstr4
            cncstr5.Open()
            cmd5.Connection = cncstr5
            CncStr6.Open()
            cmd6.Connection = CncStr6
            Try
                ' The normal path reads the sale rows. A missing row raises an error that the
                ' Catch below shows as a message.
                If KOTIntrim = 0 Then
                    .CommandText = "select * from kitsale31 where bno in (" & m_Bno & ") order by outlet"
                    rd1 = cmd.ExecuteReader()
                    If rd1.Read() Then
                        m_Rno = GiveNull(rd1("tno"), 0, 0)
                    Else
                        Err.Raise(1, , "1-Data not available")
                    End If
                Else
                    ' The interim path reads pending KOT rows. It adds the server's current time
                    ' and date as txntime and txndt so the slip header has them.
                    .CommandText = "select *,txntime=convert(varchar(20),getdate(),8),txndt=getdate() from CURRENTKOT_V11 where cur_bno in (" & m_Bno & ")"
                    rd1 = cmd.ExecuteReader()
                    If rd1.Read() Then
                        mptype = rd1("pend_type")
                        mTblno = rd1("pend_code")
                        m_Rno = GiveNull(rd1("pend_code"), 0, 0)
                        If mptype = PERSON.GUEST Then
                            drruser = GetDR("select * from room where rno=(select rno from guest where gno=" & mTblno & ")", 0, 1000000)

                        End If
                    Else
                        Err.Raise(1, , "2-Data not available")
                    End If

                End If
                ' rd1 must still be on its first row, since its outlet selects the outlet
                ' configuration and the outlet row.
                cmd2.CommandText = "select * from co_rest_ol1 where ocode = " & Str(rd1("Outlet"))
                cmd3.CommandText = "select * from outlet where code=" & rd1("Outlet")
                cmd4.CommandText = "select top 1 * from kithist1  where bno in (" & m_Bno & ")"
                rd2 = cmd2.ExecuteReader()
                rd3 = cmd3.ExecuteReader()
                rd4 = cmd4.ExecuteReader()
                If rd2.Read() = False Then Err.Raise(1, "4- Error in data")
                If rd3.Read() = False Then Err.Raise(1, "5- Error in data")
                If rd4.Read() = False Then Err.Raise(1, "6- Error in data")
                Dim drr As DataRow
                drr = GetDR("select * from room where rno=(select rno from guest where gno=" & rd4("gno") & ")", 0, 1000000)
                m_Company = rd2("cocode")
                ' The bill prefix is the company prefix for the bill date followed by the outlet
                ' prefix.
                m_billprefix = BillPreFIx(CInt(rd2("cocode").ToString.Trim), m_kitbilldate) & BillPreFIxOutlet(CInt(rd3("code")))
                If KOTIntrim = 0 Then
                    ChaliNo = CInt(GiveNull(rd1("Pax"), 1, 0))
                    m_GuestName = GiveNull(rd4("guestname"), "", 0)
                Else
                    ChaliNo = CInt(GiveNull(rd4("Pax"), 1, 0))
                    m_GuestName = ""
                End If
                ' Choosing Cancel leaves through EndFunc. Leaving the Try by GoTo still runs
                ' Finally, so readers and connections are released.
                If MsgBox("c h e c k  t h e   p r i n t e r   f o r   o n l i n e", vbOKCancel, G_KOTBILLPRINTER & "-" & m_Bno) = vbCancel Then
                    GoTo EndFunc
                End If
                ' In the interim path mptype and mTblno were already set from the pending KOT row.
                If KOTIntrim = 0 Then
                    mptype = CInt(GiveNull(rd4("ptype"), 0, 0))
                    mTblno = GiveNull(rd4("tno"), 0, 0)
                End If
                gtotal = CDec(rd4("ndiscount"))
                Dim drbl As DataRow

                If Dup = 0 Then
                    ''kot print
                    If PrintKOTS = 1 Then
                        ' When G_KITPrinterType(3) is 0, slips are written as text here; any other
                        ' value hands printing to PrintKOTJET.
                        If G_KITPrinterType(3) = 0 Then
                            Dim mkotfilenm As String, lngctr As Integer
                            mkotfilenm = ""
                            lngctr = 0
                            If KOTIntrim = 0 Then
                                ' Ordering by GRP is required. The loop below forms a slip from
                                ' consecutive rows with equal GRP, so unsorted rows would split
                                ' one group across several slips.
                                cmd5.CommandText = "SELECT * FROM KITITEM  WHERE BNO in  (" & m_Bno & ") ORDER BY GRP"
                            Else
                                cmd5.CommandText = "select *,kitgroup.name grpname,txndt=getdate(),case when pend_type=2 then (select rno from guest where gno=pend_code) else 0 end as rno from currentkot_v11 " & _
                                                    "join kitmast on currentkot_v11.code=kitmast.code join kitprime on kitmast.icode=kitprime.icode join kitgroup on kitprime.grp=kitgroup.code WHERE cur_BNO in  (" & m_Bno & ") ORDER BY GRP"
                            End If
                            ' rd2 is closed before it is reused for the item reader, which frees
                            ' cncstr2.
                            rd2.Close()
                            rd2 = cmd5.ExecuteReader()
                            Dim MGRP, MPREFERENCE
                            Dim Loop1 As Boolean = rd2.Read()
                            drbl = GetDR("select top 1 * from kithist1 where bno in (" & m_Bno & ")", 0, 1000000)
                            While Loop1 = True
                                ' With the default KOT printer setting, each group goes to its own
                                ' file: C:\KOT0.TXT, C:\KOT1.TXT and so on. Any other setting
                                ' reopens the same target once per group.
                                If GiveNull(G_KOTPRINTER, "C:\text1.txt", 0).ToString.ToUpper = "C:\TEXT1.TXT" Then
                                    mkotfilenm = "C:\KOT" & lngctr & ".TXT"
                                    lngctr = lngctr + 1
                                Else
                                    mkotfilenm = G_KOTPRINTER
                                End If
                                Print.Open(mkotfilenm)
                                MGRP = rd2("GRP")
                                Print.Write(FormatDate(Now, "dd MMM yyyy HH:mm"))
                                ' ptype 1 shows the table number, 2 the room number and 3 door
                                ' delivery; anything else shows nothing.
                                Print.Write("Outlet : " & GETOLNAME(CInt(drbl("outlet"))).Trim & " " & IIf(GiveNull(drbl("ptype"), 0, 0) = 1, "Table No." & drbl("tno"), IIf(GiveNull(drbl("ptype"), 0, 0) = 2, "R.No." & drbl("rno"), IIf(GiveNull(drbl("ptype"), 0, 0) = 3, "Door Delivery:", ""))))
                                Print.Write("Collect from : " & Trim(rd2("grpname")))
                                Print.Write("Order No :" & rd1("sno") & Space(10) & "Time :" & rd1("txntime") & " " & Format(rd1("TxnDT"), "dd/MMM/yyyy"))
                                Print.Write(replicate("'", 40))
                                ' Example: rows with groups A, A, B give one slip with two items,
                                ' then one with one item. When the reader is exhausted, Loop1 is
                                ' False and both loops end.
                                While rd2("GRP") = MGRP
                                    Print.Write(rd2("name").ToString.PadRight(30) & "   " & rd2("qty"))
                                    ' Preferences are separated by "***", and the loop stops one
                                    ' short of the last piece. So "less salt***no onion***" prints
                                    ' two lines, and text with no separator prints none. Each
                                    ' printed line is trimmed and cut to 35 characters.
                                    MPREFERENCE = Split(rd2("preference"), "***", , vbTextCompare)
                                    For i As Short = 0 To UBound(MPREFERENCE) - 1
                                        Print.Write("    -" & Mid(Trim(MPREFERENCE(i)), 1, 35))
                                    Next
                                    Loop1 = rd2.Read()
                                    If Loop1 = False Then Exit While
                                End While
                                Print.Write(Chr(29) & "VB" & Chr(13))
                                Print.Close()
                            End While
                            rd2.Close()
                        Else

                            PrintKOTJET()


                        End If
                    End If
                    ''End kot Print
                End If
            Catch ex As Exception
                ' The error is shown but not rethrown, so the caller sees a normal return.
                Print.Close()
                MsgBox(ex.Message)
            Finally
                ' The readers are closed before their connections are disposed.
                If rd1 IsNot Nothing Then rd1.Close()
                If rd2 IsNot Nothing Then rd2.Close()
                If rd3 IsNot Nothing Then rd3.Close()
                If rd4 IsNot Nothing Then rd4.Close()
                cncstr.Dispose()
                cncstr2.Dispose()
                cncstr3.Dispose()
                cncstr4.Dispose()
                cncstr5.Dispose()
                CncStr6.Dispose()
            End Try
        End With
EndFunc:
    End Function
End Module
