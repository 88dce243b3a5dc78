' Builds a Crystal Reports GST bill for one guest control number and returns the report object.
' Inside one connection it reads the guest row through a data reader, fills named DataSet tables
' that become the report's five data sources, and sets text objects from the reader. It also works
' out a net amount whose sign chooses the due or refund caption. After the connection closes it
' sets the invoice title, sets the report parameters again and applies the configured font to the
' name field. Option Compare Text makes string equality here, such as G_Bill_LH = "Y", ignore
' case.
Option Compare Text
Module ModuleBill2
    ''' <summary>
    ''' The return value is created first, so the caller gets a report object even when the Catch
    ''' runs, though it may be only partly filled.
    ''' </summary>
    Public Function Cry_BrnoGSTBill2(ByVal G_GCno As Integer, Optional ByVal Direct2Printer As Int16 = 0) As PowerReports.Cry_BrnoGST1
        Cry_BrnoGSTBill2 = New PowerReports.Cry_BrnoGST1
        Dim TextObj As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim dsbill = New DataSet
        Dim sqlstring As String
        Dim NameStr As String = ""
        Dim ltmp As String = ""
        Dim HeadCounts(11) As String
        Dim mstno As String
        Dim N_Brno As Integer = 0
        Dim N_Name As String = ""
        Dim N_Brno1 As Integer = 1
        Dim tarriffstring As Integer
        Dim CGC As String = ""
        Dim N_DocNo As Long
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim dtminim As Date
        Dim TField1 As CrystalDecisions.CrystalReports.Engine.FieldObject
        Dim ReportFieldFont As Font
        Dim fstyle As FontStyle
        Dim fname As String
        Dim fsize As Integer
        Dim MyConn As SqlClient.SqlConnection
        Dim cmd1 As SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim CheckedOut As Date
        Dim Billtono As String
        Dim InvoiceType As String

        Dim rent1, rent2, rent3, rent4 As Decimal
        Dim BillLine3 As String
        Try
            MyConn = New SqlClient.SqlConnection(CnString)
            Using MyConn
                MyConn.Open()
                cmd1 = New SqlClient.SqlDataAdapter
                cmd = New SqlClient.SqlCommand(sqlstring, MyConn)

                NameStr = ""
                cmd.CommandText = "SELECT * FROM GUEST2 WHERE ctrlno = " & G_GCno
                dr = cmd.ExecuteReader
                If dr.Read Then
                    ' For male 2, female 1, child 0 this gives "Heads : M-2 F-1 C-0"; with no row
                    ' CGC stays empty.
                    CGC = "Heads : M-" & dr("male") & " F-" & dr("female") & " C-" & dr("Child")
                End If
                BillLine3 = CGC
                ' Fields of dr are read here and later outside the If, so a GUEST2 row for G_GCno
                ' is required; without one this read raises and control goes to the Catch.
                N_DocNo = CLng(dr("CTRLNO"))
                G_Brno = 0
                N_Name = ""
                N_Brno = 0
                CheckedOut = dr("ciD")
                dtminim = CDate(dr("billdate"))

                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("ClientCo")
                TextObj.Text = dr("clientco")
                ' LTmp and ltmp are the same variable because VB names ignore case; HostID keeps
                ' the table name per host.
                LTmp = "xxxFBill" & HostID
                DROPfile(LTmp)
                TempTables(LTmp)
                ' The guest table also carries cod and cid cast to datetime as co_date and
                ' ci_date.
                ExecuteSQLDs(dsbill, "select *,cast(cod as datetime)co_date,cast(cid as datetime)ci_date from GUEST2 WHERE CTRLNO=" & G_GCno, "guest", 10000000, 0, "org")

                If ExecuteSQLDs(dsbill, "select distinct roomtype from room where rno in (0,0)", "rnostr", 10000000, 0, "org") = True Then
                End If
                sqlstring = "select '' crname,1 mop,1 company, 'N' split,'' name, supp='Main',  finaldue=0, payment1='' from bill2 "
                ExecuteSQLDs(dsbill, sqlstring, "sr1", 10000000, 0, "org")
                N_Brno1 = 1

                ' Company 1 is read because N_Brno1 is 1. The lic functions get the bill date as
                ' "dd MMM yyyy". addressline joins trimmed add1 and add2 with a comma.
                ' addressline1 puts add3 and a comma before city only when add3 is not empty, so
                ' an empty add3 leaves just the trimmed city.
                ExecuteSQLDs(dsbill, "select company.COMPANY,NAME,add1,add2,city,phone,email,website,info1,info2,ADVRNO,ADVRDT,BNO,BDT,BNO1,BDT1,BNO2,BDT2,encryption,add3,country,logo,g_finalbillul,link,fax,dbo.getlic1(company.company,'" & Format(dtminim, "dd MMM yyyy") & "') lic1,dbo.getlic2(company.company,'" & Format(dtminim, "dd MMM yyyy") & "') lic2,dbo.getlic3(company.company,'" & Format(dtminim, "dd MMM yyyy") & "') lic3,serialno,billprefix,GSTIN,ltrim(rtrim(add1)) + ',' + ltrim(rtrim(add2)) addressline,case when isnull(add3,'')<>'' then ltrim(rtrim(add3)) + ','  else '' end + ltrim(rtrim(city)) addressline1, companylogo.logodata, companylogo.footerdata  from company join companylogo on company.company=companylogo.company where company.company=" & N_Brno1, "company", 10000000, 0, "org")
                mstno = G_GCno.ToString()

                ExecuteSQLDs(dsbill, "SELECT * FROM GIMAGES WHERE CTRLNO=0", "GIMAGES", 10000000, 0, "org")
                ExecuteSQLDs(dsbill, "exec createbill2gst " & G_GCno, "gst", 10000000, 0, "org")
                ' Report tables are bound by position, so tables 0 to 4 must stay in the report's
                ' own table order. "gimages" finds the "GIMAGES" table because DataSet names match
                ' without case when only one table has the name.
                Cry_BrnoGSTBill2.Database.Tables(0).SetDataSource(dsbill.Tables("gst")) 'Bill Details
                Cry_BrnoGSTBill2.Database.Tables(1).SetDataSource(dsbill.Tables("company")) 'Bill Header
                Cry_BrnoGSTBill2.Database.Tables(2).SetDataSource(dsbill.Tables("guest"))
                Cry_BrnoGSTBill2.Database.Tables(3).SetDataSource(dsbill.Tables("gimages"))




                ExecuteSQLDs(dsbill, "select top 1 narration=roomtype from room order by rno", "irn", 10000000, 0, "org")
                Dim t As Int16 = 1
                ' These parameters are set again after the Using block, and the later calls
                ' replace these values.
                Cry_BrnoGSTBill2.SetParameterValue("srsuppress", t)
                Cry_BrnoGSTBill2.SetParameterValue("headsuppress", IIf(G_Bill_LH = "Y", 1, 0))
                Cry_BrnoGSTBill2.SetParameterValue("foodplan", G_FoodPlantoPrintinBill)
                Cry_BrnoGSTBill2.SetParameterValue("suppresslogo", G_LOGO)
                Cry_BrnoGSTBill2.SetParameterValue("guestsignature", G_GuestSignature)
                Cry_BrnoGSTBill2.SetParameterValue("photosupress", RSSETTING("G_PhotoOnBill"))
                Cry_BrnoGSTBill2.SetParameterValue("grpnamesuppress", 0)
                ' tarriffstring starts at 0 and is only ever set to 0, so irnsuppress receives 0
                ' whatever P_EInvoice holds.
                If P_EInvoice = False Then tarriffstring = 0
                Cry_BrnoGSTBill2.SetParameterValue("irnsuppress", tarriffstring)
                Cry_BrnoGSTBill2.SetParameterValue("PIC", Application.StartupPath & "\zalvinor.gif")
                Cry_BrnoGSTBill2.Database.Tables(4).SetDataSource(dsbill.Tables("irn"))


                ' The reader is closed along with the connection at End Using, so every dr value
                ' must be read before that point.
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("enos")
                TextObj.Text = dr("eno")

                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("rnos")
                TextObj.Text = dr("rno")
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("TextPax")
                TextObj.Text = BillLine3
                Dim compliment As String
                compliment = "N"
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("payment")
                TextObj.Text = "Mode of Payment : " & dr("MOP")
                Billtono = dr("Billno")
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("bno")
                TextObj.Text = Billtono
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("bdate")
                TextObj.Text = dr("BILLDATE")

                Dim drr As DataRow
                Dim NetAmount As Decimal
                ' Sums each bill2 line for the guest. It adds rent, taxes, cess and the ten item
                ' columns, then subtracts the line discount.
                drr = GetDR("select sum(rent+lt+sc+servicetax+cess+cess2-discount+item1+item2+item3+item4+item5+item6+item7+item8+item9+item10) amt from bill2 where cno=" & G_GCno, 0, 1000000)
                If Not IsNothing(drr) Then
                    ' For a total of 5000, advance 1500 and spldiscount 200 this gives 3300; if
                    ' GetDR returns Nothing the amount is 0.
                    NetAmount = drr("amt") - dr("advance") - dr("spldiscount")
                Else : NetAmount = 0
                End If

                ' rent1 to rent4 are never assigned, so they hold 0 and leave NetAmount as it was.
                NetAmount = NetAmount + rent3 - rent2 - rent4 + GiveNull(rent1, 0, 0)
                ' English gets the absolute value, so the words stay positive. An amount of -1200
                ' is written as 1200, and the sign only picks the "Refund Amount" caption below.
                InvoiceType = English(Math.Abs(NetAmount), 0)
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("english")
                TextObj.Text = InvoiceType
                If NetAmount >= 0 Then
                    InvoiceType = "Amount Due"
                Else
                    InvoiceType = "Refund Amount"
                End If
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("payable")
                TextObj.Text = InvoiceType
                ' compliment is fixed at "N" above, so the supp caption is always empty.
                Select Case compliment
                    Case "N" : InvoiceType = ""
                    Case "Y" : InvoiceType = "Supplementary"
                    Case "C" : InvoiceType = "Complementary"
                    Case "F" : InvoiceType = "Complemantary"
                End Select
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("supp")
                TextObj.Text = InvoiceType
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("delhi")
                TextObj.Text = GetFBUL(N_Brno1)
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("discountheader")
                TextObj.Text = ""
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("currency")
                TextObj.Text = "Amount in " & G_Currency1

                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("txtshrooms")
                TextObj.Text = ""
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("gid")
                TextObj.Text = ""
                ' With the logo off, the header fields move to 480 twips from the left edge to
                ' fill the space the logo would use.
                If G_LOGO = 0 Then
                    TField1 = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("name1")
                    TField1.Left = 480
                    TField1 = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("info11")
                    TField1.Left = 480
                    TField1 = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("addressline1")
                    TField1.Left = 480
                    TField1 = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("addressline11")
                    TField1.Left = 480
                    TField1 = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("phone1")
                    TField1.Left = 480
                    TField1 = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("emailandweb1")
                    TField1.Left = 480
                End If

                Dim lDues As String = ""
                Dim lLedgerDues As Decimal = 0
                Dim deldues2 As Boolean = False
                Call Cry_BrnoGSTBill2.SetParameterValue("g_conrent", 1)
                Call Cry_BrnoGSTBill2.SetParameterValue("footer", G_Footer2)
                Call Cry_BrnoGSTBill2.SetParameterValue("roomtypesuppress", G_SupressRoomTypesInBills)
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("coduestext")
                TextObj.Text = ""
                TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("coduesamt")
                TextObj.Text = ""
                ' For letterhead paper the page header is set to the configured height, and box1
                ' and line1 are hidden so nothing prints over the printed header.
                If G_Bill_LH = "Y" Then
                    Cry_BrnoGSTBill2.ReportDefinition.Sections("PageHeaderSection2").Height = G_BillHeaderHeight
                    Dim tmpbox As CrystalDecisions.CrystalReports.Engine.BoxObject = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("box1")
                    tmpbox.LineStyle = CrystalDecisions.Shared.LineStyle.NoLine
                    Dim tmpline As CrystalDecisions.CrystalReports.Engine.LineObject = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("line1")
                    tmpline.LineStyle = CrystalDecisions.Shared.LineStyle.NoLine
                End If
            End Using
            TextObj = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("text1")
            ' A bill dated after the DateSerial cutoff gives a positive day difference and prints
            ' "Tax Invoice". A bill on the cutoff day gives 0 and, like earlier dates, prints
            ' "BILL".
            If DateAndTime.DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), dtminim) > 0 Then
                TextObj.Text = "Tax Invoice"
            Else : TextObj.Text = "BILL"
            End If

            Cry_BrnoGSTBill2.SetParameterValue("igstshow", 0)
            If tarriffstring = 0 Then Cry_BrnoGSTBill2.SetParameterValue("PIC", Application.StartupPath & "\zalvinor.gif")
            Cry_BrnoGSTBill2.SetParameterValue("srsuppress", 1)
            Cry_BrnoGSTBill2.SetParameterValue("headsuppress", IIf(G_Bill_LH = "Y", 1, 0))
            Cry_BrnoGSTBill2.SetParameterValue("foodplan", G_FoodPlantoPrintinBill)
            Cry_BrnoGSTBill2.SetParameterValue("suppresslogo", G_LOGO)
            Cry_BrnoGSTBill2.SetParameterValue("guestsignature", G_GuestSignature)
            Cry_BrnoGSTBill2.SetParameterValue("photosupress", RSSETTING("G_PhotoOnBill"))
            Cry_BrnoGSTBill2.SetParameterValue("grpnamesuppress", 0)
            ' "Y" = "N" is false, so this reduces to N_Brno1 <> 1. With N_Brno1 set to 1, the
            ' parameter is False.
            Call Cry_BrnoGSTBill2.SetParameterValue("supressRENT", (N_Brno1 = 1 And "Y" = "N") Or (N_Brno1 <> 1))
            ' This replaces the 1 set for g_conrent inside the Using block with the global
            ' setting.
            Call Cry_BrnoGSTBill2.SetParameterValue("g_conrent", G_ConRent)
            Call Cry_BrnoGSTBill2.SetParameterValue("footer", G_Footer2)
            Call Cry_BrnoGSTBill2.SetParameterValue("roomtypesuppress", G_SupressRoomTypesInBills)
            If P_EInvoice = False Then tarriffstring = 0
            Cry_BrnoGSTBill2.SetParameterValue("irnsuppress", tarriffstring)
            ' FontStyle uses Bold = 1 and Italic = 2. A bold setting of 1 with italic on gives 3,
            ' which is bold plus italic.
            fstyle = RSSETTING("fbfbold") + IIf(RSSETTING("fbfitalic") = 1, 2, 0)
            fname = RSSETTING("fbfname")
            fsize = RSSETTING("fbfsize")
            ReportFieldFont = New Font(fname, fsize, fstyle)
            TField1 = Cry_BrnoGSTBill2.ReportDefinition.ReportObjects.Item("name1")
            TField1.ApplyFont(ReportFieldFont)
            ' The colour is looked up by name from the fbfcolor setting.
            TField1.Color = System.Drawing.Color.FromName(RSSETTING("fbfcolor"))

        Catch ex As Exception
            ' Any failure in the steps above is shown to the user, and the function still returns
            ' the report built so far.
            MsgBox(ex.Message)
        End Try
        ' This sits outside the Try, so it runs whether or not an exception was caught.
        DROPfile(LTmp)

    End Function
End Module
