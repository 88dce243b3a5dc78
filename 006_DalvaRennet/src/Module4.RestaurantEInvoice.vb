' Builds the e-invoice JSON for one restaurant bill and hands it to Genirn. The bill number leads
' through outlet, channel and company to an e-invoice access row, and guard clauses stop on
' complimentary or already-invoiced bills. KITHIST lines grouped by rate decide how many invoice
' lines there are, and that count picks a JSON template file. Placeholder tokens in the template
' are then replaced: header, seller and buyer first, then one block per line, then totals. The
' text is built in the module-level Jsontopost, and the method also sets E_INVOICECOMPANY,
' einvoiceaccess, E_INVOICETXNDT, E_INVOICEGSTIN and G_GCNo. Option Compare Text makes "=" checks
' such as BILLTYPE = "B2B" ignore case, but String.Replace still matches tokens exactly.
Option Compare Text
Imports DalvaRen.net.Mgr
Imports DalvaRen.net.ModuleJALLELIN
Imports DalvaRen.net.ModuleKIT
Imports System
Imports System.IO
Imports RestSharp
Imports Newtonsoft.Json
Partial Module Module4
    Sub CreateEinvoiceSERVICEA(ByVal M_Cno As Integer)
        ' Permission check 850 must pass before any database read. Otherwise the sub returns
        ' without a message.
        If Not ModuleJALLELIN.PWCheck(850, 0, 0, "None", 0) Then Exit Sub
        Dim DSEINV As New DataSet
        ' The nested subqueries go from bill to outlet, outlet to channel, and channel to company.
        ' No row means the bill's company has no einvoiceaccess entry.
        Dim DRINV3 As DataRow = GetDR("select * from einvoiceaccess where company= (select company from restco where channel=(select channel from outlet where code=(select outlet from kithist1 where bno=" & M_Cno & ")))", 0, 1000000)
        If IsNothing(DRINV3) Then
            MsgBox("............This company is not under e-invoice.............")
            Exit Sub
        End If
        E_INVOICECOMPANY = DRINV3("COMPANY")
        ' This reads einvoiceaccess again by the company found above, to load its access value
        ' into the module-level einvoiceaccess.
        Dim DRINV As DataRow = GetDR("select * from einvoiceaccess WHERE COMPANY=" & E_INVOICECOMPANY, 0, 1000000)
        einvoiceaccess = DRINV("access")
        Dim DR41 As DataRow = Nothing

        DR41 = GetDR("select * from guest where gno=" & G_CO_GNo, 0, 1000000)
        Dim DR2 As DataRow = GetDR("select * from KIThist1 where bno=" & M_Cno, 0, 1000000)
        E_INVOICETXNDT = DR2("txndt")
        ' The seller GSTIN depends on company and bill date. Its first two characters become the
        ' seller state code below.
        E_INVOICEGSTIN = GETLIC(E_INVOICECOMPANY, E_INVOICETXNDT)

        ' Only split values Y and N go on. Any other value, including an empty one, is treated as
        ' a complimentary bill.
        If DR2("split") <> "Y" And DR2("split") <> "N" Then MsgBox("Complementary bill") : Exit Sub
        ' The EINVOICE flag stops a second invoice for the same bill.
        If DR2("EINVOICE") = "Y" Then MsgBox("E INVOICE ALREADY GENERATED") : Exit Sub
        Dim BILLTYPE As String = DR2("TXNCAT").ToString.Trim

        Dim DR3 As DataRow = GetDR("select *  from restco where channel= (select channel from outlet where code=" & DR2("outlet") & ")", 0, 1000000)
        ' The invoice number that fills BBBBBB comes from the database function
        ' getgstbillnoservice1. It takes the company, bill number, bill date and outlet.
        Dim DR4 As DataRow = GetDR("select bno=dbo.getgstbillnoservice1(" & DR3("COMPANY") & "," & DR2("bno") & ",'" & Format(DR2("TXNDT"), "dd MMM yyyy") & "',1," & DR2("OUTLET") & ",1 )", 0, 1000000)
        ' G_GCNo is shared module state. The KITHIST and ROOMDUES queries below key on it.
        G_GCNo = DR2("Bno")
        ' Lines are grouped by rate into table "BH". Each group carries summed value, tax,
        ' discount, quantity and service charge (SC).
        ExecuteSQLDs(DSEINV, "SELECT  RATE,COUNT(*) CNT,SUM(RATE*QTY) TOTALVAL , SUM (ST) GST ,SUM(DISCOUNT) DISCOUNT,sum(qty) qty,SUM(SC) SC FROM KITHIST WHERE bNO=" & G_GCNo & " Group BY RATE ORDER BY RATE", "BH", 10000000, 0, "org")
        Dim RECCOUNT As Integer = 0

        RECCOUNT = 0
        ' Each group adds one invoice line if its value is nonzero, and one more if its service
        ' charge is nonzero. For example, three rate groups where one has zero value and two carry
        ' service charge give 2 + 2 = 4, so json4.json is used.
        For A As Integer = 0 To DSEINV.Tables("BH").Rows.Count - 1
            If DSEINV.Tables("BH").Rows(A)("TOTALVAL") <> 0 Then RECCOUNT = RECCOUNT + 1
            If DSEINV.Tables("BH").Rows(A)("sc") <> 0 Then
                RECCOUNT = RECCOUNT + 1
            End If
        Next
        Dim DRKT As DataRow
        Dim DRSERVICETAX As DataRow
        ' A bill with no KITHIST row has no lines, and stops at the template choice below.
        If RECCOUNT > 0 Then DRKT = DSEINV.Tables("BH").Rows(0)
        DRSERVICETAX = GetDR("SELECT * FROM  KITHIST1 WHERE BNO=" & G_GCNo, 0, 1000000)


        Dim DR5 As DataRow = GetDR("select *   from outlet where code=" & DR2("outlet"), 0, 1000000)
        Dim SERVICETAXVALARR() As Object
        ' GetServiceTax returns an array. Element 5 is the tax percent applied to every line
        ' below, divided by 100.
        SERVICETAXVALARR = GetServiceTax("sttabler", DR2("finalamt"), DR2("txndt"), DR5("sttableno"), DR2("outlet"), 0)
        Dim SERVICETAX As Decimal = SERVICETAXVALARR(5)
        ' Each template holds exactly RECCOUNT numbered line blocks. A count of zero or above
        ' twenty stops here with a message.
        Select Case RECCOUNT
            Case 1
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json1.json")
            Case 2
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json2.json")
            Case 3
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json3.json")
            Case 4
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json4.json")
            Case 5
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json5.json")
            Case 6
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json6.json")
            Case 7
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json7.json")
            Case 8
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json8.json")
            Case 9
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json9.json")
            Case 10
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json10.json")
            Case 11
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json11.json")
            Case 12
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json12.json")
            Case 13
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json13.json")
            Case 14
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json14.json")
            Case 15
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json15.json")
            Case 16
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json16.json")
            Case 17
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json17.json")
            Case 18
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json18.json")
            Case 19
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json19.json")
            Case 20
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath + "\json20.json")
            Case Else
                MsgBox("No e-invoice template for " & RECCOUNT & " lines") : Exit Sub
        End Select
        Dim SLNOFIELD As String = Nothing

        ' This joins 1 to 5 into "12345". Each line's serial placeholder gets its own line number.
        For C As Integer = 1 To 5
            SLNOFIELD = SLNOFIELD & C
        Next
        ' Replacements run on the whole text in order. The bill type fills "B2BB2BB2B" before
        ' "BBBBBB" is searched.
        Jsontopost = Jsontopost.Replace("B2BB2BB2B", BILLTYPE)
        Jsontopost = Jsontopost.Replace("BBBBBB", DR4("Bno"))
        Jsontopost = Jsontopost.Replace("BDTBDTBDT", Format(DR2("TXNDT"), "dd/MM/yyyy"))
        Dim DR6 As DataRow = GetDR("select * from company where company=" & DR3("company"), 0, 1000000)
        Jsontopost = Jsontopost.Replace("MYGSTIN", E_INVOICEGSTIN)
        Jsontopost = Jsontopost.Replace("SELLERGSTINNAME", DR6("GSTINNAME").ToString.Trim)
        Jsontopost = Jsontopost.Replace("SELLERNAME", GetCOName(DR3("company")).Trim)
        Jsontopost = Jsontopost.Replace("SELLERADDR1", DR6("ADD1").ToString.Trim)
        Jsontopost = Jsontopost.Replace("SELLERADDR2", DR6("ADD2").ToString.Trim)
        Jsontopost = Jsontopost.Replace("SELLERCITY", DR6("CITY").ToString.Trim)
        Jsontopost = Jsontopost.Replace("SELLERPIN", DR6("PIN").ToString.Trim)
        ' This needs a seller GSTIN of at least two characters. Substring throws on anything
        ' shorter.
        Jsontopost = Jsontopost.Replace("SELLERSTATECODE", E_INVOICEGSTIN.ToString.Substring(0, 2))
        Dim GSTOFSELLER As String = E_INVOICEGSTIN.ToString.Substring(0, 2)
        Jsontopost = Jsontopost.Replace("SELLERPHONE", DR6("PHONE").ToString.Trim)
        Jsontopost = Jsontopost.Replace("SELLEREMAIL", DR6("EMAIL").ToString.Trim)
        Jsontopost = Jsontopost.Replace("HISGSTIN", DR2("GSTIN"))
        Jsontopost = Jsontopost.Replace("BUYERGSTINNAME", GiveNull(DR2("NAME").ToString.Trim, "", 0))
        Jsontopost = Jsontopost.Replace("BUYERHOTELNAME", GiveNull(DR2("NAME").ToString.Trim, "", 0))
        Jsontopost = Jsontopost.Replace("ADDR1ADDR1ADDR1", GiveNull(DR2("ADD1"), "", 0))
        Jsontopost = Jsontopost.Replace("ADDR2ADDR2ADDR2", GiveNull(DR2("ADD2"), "", 0))
        Jsontopost = Jsontopost.Replace("CITYCITYCITY", GiveNull(DR2("CITY"), "", 0))
        Jsontopost = Jsontopost.Replace("PINPINPIN", GiveNull(DR2("PIN"), "", 0))
        ' A bill without a buyer GSTIN (not B2B) gives an empty state code.
        Jsontopost = Jsontopost.Replace("BUYERSTATECODE", Left(DR2("GSTIN").ToString, 2))
        Dim GSTOFBUYER As String = Left(DR2("GSTIN").ToString, 2)
        Dim PLACEOFSUPPLY As String
        ' The place of supply is the seller's state code, so it is always GSTOFSELLER.
        PLACEOFSUPPLY = GSTOFSELLER
        Jsontopost = Jsontopost.Replace("POSPOSPOS", PLACEOFSUPPLY)

        Jsontopost = Jsontopost.Replace("PHPHPH", GiveNull(DR2("PHONE"), "", 0).ToString.Trim)
        Jsontopost = Jsontopost.Replace("EMEMEM", GiveNull(DR2("EMAIL"), "", 0).ToString.Trim)
        Dim ITEMNOCOUNT As Integer = 0

        Dim KTQUANTITY As Integer

        Dim DISCOUNT As Decimal = 0
        Dim SUBTOT As Decimal = 0
        Dim TOTALVALTOP As Decimal = 0
        Dim CGSTTOP As Decimal = 0
        Dim SGSTTOP As Decimal = 0
        Dim IGSTTOP As Decimal = 0
        Dim SERVICECHARGE As Decimal = 0
        Dim KTRATE, KTVAL As Decimal
        For A = 0 To DSEINV.Tables("BH").Rows.Count - 1
            If DSEINV.Tables("BH").Rows(A)("TOTALVAL") = 0 Then Continue For
            ITEMNOCOUNT = ITEMNOCOUNT + 1
            DRKT = DSEINV.Tables("BH").Rows(A)
            ' The tax base uses the rounded rate times quantity. For example, rate 150, qty 2 and
            ' discount 30 give KTVAL 300 and DISCVAL 270. At 5% tax that is CGSTVAL 13.50, split
            ' 6.75 and 6.75, for a line total of 283.50.
            KTRATE = Math.Round(DRKT("rate"), 2)
            ' SUM(qty) is converted to Integer, so a fractional total quantity is rounded here.
            KTQUANTITY = DSEINV.Tables("BH").Rows(A)("qty")
            KTVAL = KTRATE * KTQUANTITY
            Dim DISCVAL As Decimal = KTVAL - DRKT("discount")
            Dim CGSTVAL As Decimal = ((DISCVAL * SERVICETAX) / 100)
            ' DISCOUNT holds only the current group's discount. It is overwritten on each pass and
            ' goes into that line's DISCAMT token.
            DISCOUNT = DRKT("discount")
            SERVICECHARGE = SERVICECHARGE + DRKT("SC")
            ' SUBTOT adds up the assessable (after-discount) values. It fills the invoice's
            ' total-value token at the end.
            SUBTOT = SUBTOT + DISCVAL
            Dim IGSTVAL As Decimal = 0
            Dim TOTALVALPLUSTAXES As Decimal = DISCVAL + CGSTVAL
            ' KTVAL is swapped for the query's SUM(RATE*QTY), which uses unrounded rates. That
            ' value fills the VALUE token, while ASSAMT uses DISCVAL.
            KTVAL = DRKT("TOTALVAL")
            TOTALVALTOP = TOTALVALTOP + KTVAL
            Dim CGST As Decimal
            Dim SGST As Decimal
            Dim IGST As Decimal
            ' B2B bills compare the seller code with the place of supply. Other bills compare the
            ' buyer's GSTIN code. A match splits the tax into equal CGST and SGST; otherwise it
            ' all goes to IGST.
            If BILLTYPE = "B2B" Then
                If GSTOFSELLER = PLACEOFSUPPLY Then
                    CGST = CGSTVAL / 2
                    SGST = CGST
                    IGST = 0
                Else  'Buyer is from out of state so can use only IGST
                    CGST = 0
                    SGST = 0
                    IGST = CGSTVAL
                End If
            Else
                If GSTOFBUYER = PLACEOFSUPPLY Then
                    CGST = CGSTVAL / 2
                    SGST = CGST
                    IGST = 0
                Else  'Buyer is from out of state so can use only IGST
                    CGST = 0
                    SGST = 0
                    IGST = CGSTVAL
                End If
            End If
            ' SGST always equals CGST here, so adding CGST to both running totals gives the same
            ' result as adding each separately.
            CGSTTOP = CGSTTOP + CGST
            SGSTTOP = SGSTTOP + CGST
            IGSTTOP = IGSTTOP + IGST
            Jsontopost = Jsontopost.Replace("SLNOSLNOSLNO" & ITEMNOCOUNT & "C", ITEMNOCOUNT.ToString)
            Jsontopost = Jsontopost.Replace("DAYSDAYSDAYS" & ITEMNOCOUNT & "C", "QUANTITY")
            Jsontopost = Jsontopost.Replace("TOTALVALTOTALVALTOTALVAL" & ITEMNOCOUNT & "C", Format(TOTALVALPLUSTAXES, "#0.00"))
            Jsontopost = Jsontopost.Replace("OTHERCHRGOTHERCHRGOTHERCHRG" & ITEMNOCOUNT & "C", Format(0, "#0.00"))
            ' CGST and SGST are equal halves (or both zero), so the value written into each token
            ' is the same.
            Jsontopost = Jsontopost.Replace("SGSTAMTSGSTAMTSGSTAMT" & ITEMNOCOUNT & "C", Format(CGST, "#0.00"))
            Jsontopost = Jsontopost.Replace("CGSTAMTCGSTAMTCGSTAMT" & ITEMNOCOUNT & "C", Format(SGST, "#0.00"))
            Jsontopost = Jsontopost.Replace("IGSTAMTIGSTAMTIGSTAMT" & ITEMNOCOUNT & "C", Format(IGST, "#0.00"))
            Jsontopost = Jsontopost.Replace("QTYQTYQTY" & ITEMNOCOUNT & "C", KTQUANTITY)
            Jsontopost = Jsontopost.Replace("ASSAMTASSAMTASSAMT" & ITEMNOCOUNT & "C", Format(DISCVAL, "#0.00"))
            Jsontopost = Jsontopost.Replace("VALUEVALUEVALUE" & ITEMNOCOUNT & "C", Format(KTVAL, "#0.00"))
            Jsontopost = Jsontopost.Replace("RATERATERATE" & ITEMNOCOUNT & "C", Format(KTRATE, "#0.00"))
            Jsontopost = Jsontopost.Replace("DAYDAYDAY" & ITEMNOCOUNT & "C", "OTH")
            Jsontopost = Jsontopost.Replace("DISCAMTDISCAMTDISCAMT" & ITEMNOCOUNT & "C", Format(DISCOUNT, "#0.00"))
            Jsontopost = Jsontopost.Replace("GSTRATEGSTRATEGSTRATE" & ITEMNOCOUNT & "C", Format(SERVICETAX, "#0.00"))
            ' Every line gets the same fixed HSN/SAC code and the service flag Y.
            Jsontopost = Jsontopost.Replace("HSNCDHSNCDHSNCD" & ITEMNOCOUNT & "C", "996332")
            Jsontopost = Jsontopost.Replace("ISSERVCISSERVCISSERVC" & ITEMNOCOUNT & "C", "Y")
        Next
        ' Each group with a nonzero service charge becomes its own line, with quantity 1 and rate
        ' equal to that charge. For example, SC 25 at 5% gives tax 1.25 and a line total of 26.25.
        For S As Integer = 0 To DSEINV.Tables("BH").Rows.Count - 1
            If DSEINV.Tables("BH").Rows(S)("sc") <> 0 Then
                ITEMNOCOUNT = ITEMNOCOUNT + 1
                DRKT = DSEINV.Tables("BH").Rows(S)
                KTRATE = DRKT("sc")
                KTQUANTITY = 1
                KTVAL = KTRATE * KTQUANTITY
                Dim CGSTVAL As Decimal = (KTVAL * SERVICETAX) / 100
                Dim DISCVAL As Decimal = KTVAL
                DISCOUNT = 0
                SUBTOT = SUBTOT + DISCVAL
                Dim IGSTVAL As Decimal = 0
                Dim SC2 As Decimal
                ' For bills dated after the DateSerial cutoff under this HotelNo, the service
                ' charge line carries no tax. Setting SERVICETAX to zero also applies to every
                ' later service charge line in this loop, and to their GSTRATE tokens.
                If Module1.HotelNo = 1 Then
                    If DateDiff(DateInterval.Day, DR2("txndt"), DateSerial(2025, 5, 1)) < 0 Then
                        SC2 = DRKT("sc")
                        CGSTVAL = 0
                        SERVICETAX = 0
                    Else
                        SC2 = DRKT("sc")
                    End If
                Else
                    SC2 = DRKT("sc")
                End If
                ' Service charge values go into TOTALVALTOP, but not into SERVICECHARGE.
                TOTALVALTOP = TOTALVALTOP + SC2
                Dim CGST As Decimal
                Dim SGST As Decimal
                Dim IGST As Decimal
                If BILLTYPE = "B2B" Then
                    If GSTOFSELLER = PLACEOFSUPPLY Then
                        CGST = CGSTVAL / 2
                        SGST = CGST
                        IGST = 0
                    Else  'Buyer is from out of state so can use only IGST
                        CGST = 0
                        SGST = 0
                        IGST = CGSTVAL
                    End If
                Else
                    If GSTOFBUYER = PLACEOFSUPPLY Then
                        CGST = CGSTVAL / 2
                        SGST = CGST
                        IGST = 0
                    Else  'Buyer is from out of state so can use only IGST
                        CGST = 0
                        SGST = 0
                        IGST = CGSTVAL
                    End If
                End If
                CGSTTOP = CGSTTOP + CGST
                SGSTTOP = SGSTTOP + CGST
                IGSTTOP = IGSTTOP + IGST
                ' The total is computed after the date branch, so a zeroed tax gives a line total
                ' equal to the service charge.
                Dim TOTALVALPLUSTAXES As Decimal = DISCVAL + CGSTVAL

                Jsontopost = Jsontopost.Replace("SLNOSLNOSLNO" & ITEMNOCOUNT & "C", ITEMNOCOUNT.ToString)
                Jsontopost = Jsontopost.Replace("DAYSDAYSDAYS" & ITEMNOCOUNT & "C", "QUANTITY")
                Jsontopost = Jsontopost.Replace("TOTALVALTOTALVALTOTALVAL" & ITEMNOCOUNT & "C", Format(TOTALVALPLUSTAXES, "#0.00"))
                Jsontopost = Jsontopost.Replace("OTHERCHRGOTHERCHRGOTHERCHRG" & ITEMNOCOUNT & "C", Format(0, "#0.00"))
                Jsontopost = Jsontopost.Replace("SGSTAMTSGSTAMTSGSTAMT" & ITEMNOCOUNT & "C", Format(CGST, "#0.00"))
                Jsontopost = Jsontopost.Replace("CGSTAMTCGSTAMTCGSTAMT" & ITEMNOCOUNT & "C", Format(SGST, "#0.00"))
                Jsontopost = Jsontopost.Replace("IGSTAMTIGSTAMTIGSTAMT" & ITEMNOCOUNT & "C", Format(IGST, "#0.00"))
                Jsontopost = Jsontopost.Replace("QTYQTYQTY" & ITEMNOCOUNT & "C", KTQUANTITY)
                Jsontopost = Jsontopost.Replace("ASSAMTASSAMTASSAMT" & ITEMNOCOUNT & "C", Format(DISCVAL, "#0.00"))
                Jsontopost = Jsontopost.Replace("VALUEVALUEVALUE" & ITEMNOCOUNT & "C", Format(SC2, "#0.00"))
                Jsontopost = Jsontopost.Replace("RATERATERATE" & ITEMNOCOUNT & "C", Format(KTRATE, "#0.00"))
                Jsontopost = Jsontopost.Replace("DAYDAYDAY" & ITEMNOCOUNT & "C", "OTH")
                Jsontopost = Jsontopost.Replace("DISCAMTDISCAMTDISCAMT" & ITEMNOCOUNT & "C", Format(DISCOUNT, "#0.00"))
                Jsontopost = Jsontopost.Replace("GSTRATEGSTRATEGSTRATE" & ITEMNOCOUNT & "C", Format(SERVICETAX, "#0.00"))
                Jsontopost = Jsontopost.Replace("HSNCDHSNCDHSNCD" & ITEMNOCOUNT & "C", "996332")
                Jsontopost = Jsontopost.Replace("ISSERVCISSERVCISSERVC" & ITEMNOCOUNT & "C", "Y")
            End If
        Next
        DR3 = GetDR("SELECT SUM(AMOUNT) TOT FROM ROOMDUES WHERE GNO IN (SELECT GNO FROM BILLHIST WHERE CNO=" & G_GCNo & ")", 0, 1000000)

        Dim DEB As Decimal = GiveNull(DR3("TOT"), 0, 0)


        ' The header's total value is SUBTOT, the sum of assessable values from both loops.
        Jsontopost = Jsontopost.Replace("TOTALVALUETOTALVALUETOTALVALUE", Format(SUBTOT, "#0.00"))
        ' Both tax totals are built from the same CGST amounts, so they hold equal values.
        Jsontopost = Jsontopost.Replace("CGSTVALCGSTVALCGSTVAL", Format(SGSTTOP, "#0.00"))
        Jsontopost = Jsontopost.Replace("SGSTVALSGSTVALSGSTVAL", Format(CGSTTOP, "#0.00"))
        Jsontopost = Jsontopost.Replace("IGSTVALIGSTVALIGSTVAL", Format(IGSTTOP, "#0.00"))


        ' The bill value is the stored FINALAMT, not a sum of the line totals. The round-off and
        ' packing split below is what accounts for the difference.
        Jsontopost = Jsontopost.Replace("BILLVALUEBILLVALUEBILLVALUE", Format(DR2("FINALAMT"), "#0.00"))
        ' A negative round-off goes into the discount as its absolute value, and other charges are
        ' packing charges alone. For example ROAMT -0.40 and packing 20 give 0.40 and 20.00. A
        ' positive round-off is added to packing charges and the discount is zero.
        If DR2("ROAMT") < 0 Then
            Jsontopost = Jsontopost.Replace("DISCDISCDISC", Format(Math.Abs(DR2("ROAMT")), "#0.00"))
            Jsontopost = Jsontopost.Replace("OTHERCHGSOTHERCHGSOTHERCHGS", Format(DR2("PACKINGCHGS"), "#0.00"))
        Else
            Jsontopost = Jsontopost.Replace("DISCDISCDISC", Format(0, "#0.00"))
            Jsontopost = Jsontopost.Replace("OTHERCHGSOTHERCHGSOTHERCHGS", Format(DR2("PACKINGCHGS") + DR2("ROAMT"), "#0.00"))
        End If

        ' All placeholders are filled before this call. Genirn receives the finished JSON text
        ' along with the argument 1.
        Genirn(Jsontopost, 1)

    End Sub
End Module
