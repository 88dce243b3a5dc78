' Builds an e-invoice JSON for one checked-out guest bill and hands it to Genirn. It loads a
' template file chosen by the number of line items, then replaces placeholder tokens with seller,
' buyer, per-line and total values. Line items come from three grouped BILLHIST queries (rent,
' extra bed, food), numbered in that order. Module-level state is shared with the rest of Module4:
' G_CO_GNo and E_INVOICESPLIT are read, and G_GCNo, E_INVOICECOMPANY, E_INVOICETXNDT,
' E_INVOICEGSTIN, einvoiceaccess and Jsontopost are set here. Option Compare Text makes
' comparisons such as E_INVOICESPLIT = "Y" and TXNCAT = "B2B" case-insensitive.
Option Compare Text

Partial Module Module4
    Public Sub CreateEinvoice(ByVal M_Cno As Integer)

        ' The routine stops before any query or template work when PWCheck returns False for these
        ' arguments.
        If PWCheck(850, 0, 0, "None", 0) = False Then Exit Sub
        Dim STs As DataRow
        Dim QCount As Integer
        Dim DtBill As DataRow
        Dim Dsback As New DataSet
        Dim companyrow As DataRow
        Dim packcount As Integer
        Dim foodcount As Integer
        Dim BillHist As DataRow
        Dim SBillHist As DataRow
        Dim BillHist1 As DataRow
        Dim EInvoiceCheck As DataRow
        Dim TXNCAT As String
        Dim lamt As Decimal
        Dim mnocount As Integer
        Dim discount As Decimal
        Dim statepos As String
        Dim statebuy As String
        Dim pos As String
        Dim k As Integer
        Dim msg As String
        Dim taxcode As String
        Dim amtpaid As Decimal
        Dim foodtot As Decimal
        Dim servicetot As Decimal
        Dim value As Decimal
        Dim vamt As Decimal
        Dim cgsttot As Decimal
        Dim temparray As Decimal
        Dim lamount As Decimal
        Dim bqty As Integer
        Dim servicerate As Decimal
        Dim rowcount As Integer
        Dim ridx As Integer
        Dim gs As Integer
        Dim extraqty As Int32
        Dim mrate As Decimal
        Dim gstamt As Decimal
        Dim itemtot As Decimal
        Dim Ccharge As Decimal
        Dim ccgst As Decimal
        Dim ccsgst As Decimal
        Dim cigst As Decimal
        Dim total As DataRow

        ' Guest row for the current checkout; its TXNCAT later picks the B2B or non-B2B tax
        ' branch, and its name, address and GSTIN fill the buyer fields.
        DtBill = GetDR("select * from guest where gno=" & G_CO_GNo, 0, 1000000)
        TXNCAT = DtBill("TXNCAT").ToString.Trim

        ' The billhist1 row matching this bill's brno, split flag and company supplies the cno
        ' that keys every later BILLHIST query, plus the bno and TXNDT used for the invoice number
        ' and date.
        STs = GetDR("select * from billhist1 where brno=" & DtBill("brno") & " and split='" & E_INVOICESPLIT & "' and company=" & E_INVOICECOMPANY, 0, 1000000)  'GST COMPANY NO
        ' dbo.getgstbillno builds the invoice number from company, bno, checkout date (as dd MMM
        ' yyyy) and split flag; its Bno replaces the BBBBBB token.
        BillHist1 = GetDR("select bno=dbo.getgstbillno(" & E_INVOICECOMPANY & "," & STs("bno") & ",'" & Format(DtBill("co_date"), "dd MMM yyyy") & "','" & E_INVOICESPLIT & "')", 0, 1000000)

        G_GCNo = STs("cno")

        ' The company is found through billhist1 by cno; with no einvoiceaccess row the user is
        ' told and no JSON is built.
        EInvoiceCheck = GetDR("select * from einvoiceaccess where company= (select company from billhist1 where cno=" & G_GCNo & ")", 0, 1000000)
        If IsNothing(EInvoiceCheck) Then
            MsgBox("............This company is not under e-invoice.............")
            Exit Sub
        Else
            ' E_INVOICECOMPANY is overwritten here, so the later company and GSTIN lookups use the
            ' company found through the bill rather than the value on entry.
            E_INVOICECOMPANY = EInvoiceCheck("COMPANY")


            companyrow = GetDR("select * from einvoiceaccess WHERE COMPANY=" & E_INVOICECOMPANY, 0, 1000000)
            einvoiceaccess = companyrow("access")


            ' Each query yields one line item per group. Example: five nights at 3000 and two at
            ' 4500 give two BH rows with CNT 5 and 2, ordered by rent. EB and FD group only on the
            ' extra-bed or food amount and keep only nonzero rows.
            ExecuteSQLDs(Dsback, "SELECT  MIN(LRATE) GSTRATE,RENT DAYS,COUNT(*) CNT,SUM(RENT) TOTALVAL , RENT, SUM(LT) GST ,SUM(DISCOUNT) DISCOUNT,SUM(EXTRABED) EXTRABED,SUM(EXBEDGST) EXBEDGST, SUM(FOOD) FOOD, SUM (FOODGST) FOODGST FROM BILLHIST WHERE RENT <> 0 AND CNO=" & G_GCNo & " Group BY RENT,lrate ORDER BY RENT", "BH", 10000000, 0, "org")
            ExecuteSQLDs(Dsback, "SELECT  MIN(LRATE) GSTRATE,COUNT(*) CNT,SUM(LT) GST ,SUM(DISCOUNT) DISCOUNT,SUM(EXTRABED) EXTRABED,SUM(EXBEDGST) EXBEDGST, SUM(FOOD) FOOD, SUM (FOODGST) FOODGST FROM BILLHIST WHERE EXTRABED <> 0 AND CNO=" & G_GCNo & " Group BY EXTRABED ORDER BY EXTRABED", "EB", 10000000, 0, "org")
            ExecuteSQLDs(Dsback, "SELECT  MIN(LRATE) GSTRATE,COUNT(*) CNT,SUM(LT) GST ,SUM(DISCOUNT) DISCOUNT,SUM(EXTRABED) EXTRABED,SUM(EXBEDGST) EXBEDGST, SUM(FOOD) FOOD, SUM (FOODGST) FOODGST FROM BILLHIST WHERE FOOD <> 0 AND CNO=" & G_GCNo & " Group BY FOOD ORDER BY FOOD", "FD", 10000000, 0, "org")

            SBillHist = GetDR("SELECT * FROM  BILLHIST1 WHERE CNO=" & G_GCNo, 0, 1000000)
            E_INVOICETXNDT = SBillHist("txndt")
            E_INVOICEGSTIN = GETLIC(E_INVOICECOMPANY, E_INVOICETXNDT)
            lamount = 0

            ' The line count decides which template is loaded and how many numbered token sets get
            ' filled. Example: 2 BH + 1 EB + 0 FD = 3 loads json3.json.
            mnocount = Dsback.Tables("BH").Rows.Count + Dsback.Tables("EB").Rows.Count + Dsback.Tables("FD").Rows.Count  '(TOTAL ROW COUNT)(BILHIST+'EXBED+FOOD ROW COUNT)


            QCount = Dsback.Tables("BH").Rows.Count  'to calculate the no of qut(QCOUNT)
            packcount = Dsback.Tables("EB").Rows.Count
            foodcount = Dsback.Tables("FD").Rows.Count
            mnocount = QCount + packcount + foodcount

            ' In split mode an empty result still yields one line, and QCount = 1 makes the rent
            ' loop run once to fill that line's tokens.
            If E_INVOICESPLIT = "Y" Then
                If mnocount <= 0 Then
                    mnocount = 1
                    QCount = 1
                End If
            End If
            ' Templates json1 to json20 are read from the startup folder. A count of 0 (non-split)
            ' or above 20 shows a message and exits before any token is replaced.
            If mnocount = 1 Then
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json1.json")
            ElseIf mnocount = 2 Then
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json2.json")
            ElseIf mnocount = 3 Then
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json3.json")
            ElseIf mnocount = 4 Then
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json4.json")
            ElseIf mnocount = 5 Then
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json5.json")
            ElseIf mnocount > 5 And mnocount <= 20 Then
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json" & mnocount & ".json")
            Else
                MsgBox("No e-invoice template for " & mnocount & " lines") : Exit Sub
            End If

            ' Each serial token is replaced by its own index. The trailing C keeps
            ' "SLNOSLNOSLNO1C" from matching the start of "SLNOSLNOSLNO10C".
            For k = 1 To mnocount
                msg = msg & k
                Jsontopost = Jsontopost.Replace("SLNOSLNOSLNO" & k & "C", k.ToString)
            Next

            ' Sum of the ten item columns across all BILLHIST rows of this bill.
            total = GetDR("select sum(item1+item2+item3+item4+item5+item6+item7+item8+item9+item10) total1  from billhist where cno=" & G_GCNo, 0, 1000000)

            amtpaid = GiveNull(total("total1"), 0, 0)
            Jsontopost = Jsontopost.Replace("B2BB2BB2B", EscapeJsonText(TXNCAT))
            Jsontopost = Jsontopost.Replace("BBBBBB", BillHist1("Bno"))


            ' Invoice date comes from the billhist1 TXNDT in dd/MM/yyyy; the checkout date is used
            ' only for the bill number above.
            Jsontopost = Jsontopost.Replace("BDTBDTBDT", Format(STs("TXNDT"), "dd/MM/yyyy"))
            ' companyrow is reused here for the company master row, replacing the einvoiceaccess
            ' row read earlier.
            companyrow = GetDR("select * from company where company=" & E_INVOICECOMPANY, 0, 1000000)  'e-invoice company
            ' The GSTIN from GETLIC goes in unescaped, as do the state codes taken from it.
            Jsontopost = Jsontopost.Replace("MYGSTIN", E_INVOICEGSTIN)
            Jsontopost = Jsontopost.Replace("SELLERGSTINNAME", EscapeJsonText(companyrow("GSTINNAME").ToString.Trim))
            Jsontopost = Jsontopost.Replace("SELLERNAME", EscapeJsonText(GetCOName(E_INVOICECOMPANY).Trim))
            Jsontopost = Jsontopost.Replace("SELLERADDR1", EscapeJsonText(companyrow("ADD1").ToString.Trim))
            Jsontopost = Jsontopost.Replace("SELLERADDR2", EscapeJsonText(companyrow("ADD2").ToString.Trim))
            Jsontopost = Jsontopost.Replace("SELLERCITY", EscapeJsonText(companyrow("CITY").ToString.Trim))
            Jsontopost = Jsontopost.Replace("SELLERPIN", EscapeJsonText(companyrow("PIN").ToString.Trim))
            ' The seller state code is the first two characters of the GSTIN. Substring needs at
            ' least two characters, whereas Left on the buyer GSTIN just returns fewer.
            Jsontopost = Jsontopost.Replace("SELLERSTATECODE", E_INVOICEGSTIN.ToString.Substring(0, 2))
            statepos = E_INVOICEGSTIN.ToString.Substring(0, 2)
            Jsontopost = Jsontopost.Replace("SELLERPHONE", EscapeJsonText(companyrow("PHONE").ToString.Trim))
            Jsontopost = Jsontopost.Replace("SELLEREMAIL", EscapeJsonText(companyrow("EMAIL").ToString.Trim))
            Jsontopost = Jsontopost.Replace("HISGSTIN", EscapeJsonText(DtBill("GSTIN").ToString))
            Jsontopost = Jsontopost.Replace("BUYERGSTINNAME", EscapeJsonText(DtBill("NAME").ToString.Trim))
            Jsontopost = Jsontopost.Replace("BUYERHOTELNAME", EscapeJsonText(DtBill("NAME").ToString.Trim))
            Jsontopost = Jsontopost.Replace("ADDR1ADDR1ADDR1", EscapeJsonText(DtBill("ADD1").ToString.Trim))
            Jsontopost = Jsontopost.Replace("ADDR2ADDR2ADDR2", EscapeJsonText(DtBill("ADD2").ToString.Trim))
            Jsontopost = Jsontopost.Replace("CITYCITYCITY", EscapeJsonText(DtBill("CITY").ToString.Trim))
            Jsontopost = Jsontopost.Replace("PINPINPIN", EscapeJsonText(DtBill("PIN").ToString))
            Jsontopost = Jsontopost.Replace("BUYERSTATECODE", EscapeJsonText(Left(DtBill("GSTIN").ToString, 2)))
            statebuy = Left(DtBill("GSTIN").ToString, 2)
            ' pos is the seller's own state code, so in the B2B branches statepos = pos holds for
            ' every line and B2B lines always get the CGST/SGST split. Only non-B2B lines compare
            ' against the buyer's state.
            pos = statepos
            Jsontopost = Jsontopost.Replace("POSPOSPOS", pos)  'supply code goes in pos also in json
            Jsontopost = Jsontopost.Replace("PHPHPH", EscapeJsonText(DtBill("PHONE").ToString))
            Jsontopost = Jsontopost.Replace("EMEMEM", EscapeJsonText(DtBill("EMAIL").ToString))

            ' Running totals for the whole invoice: lamount is the taxable value, vamt and cgsttot
            ' both accumulate the SGST/CGST half, and Ccharge accumulates IGST. All three loops
            ' add to them.
            taxcode = "RENT"
            k = 0
            lamount = 0
            vamt = 0
            cgsttot = 0
            Ccharge = 0

            'For First Package (BH)
            For gs = 1 To 3
                If gs = 1 Then
                    rowcount = QCount
                    For ridx = 1 To rowcount
                        ' Only in non-split mode are rate, count, GST, discount and GST rate read
                        ' from the grouped row; in split mode those variables are left as they
                        ' are.
                        If E_INVOICESPLIT = "N" Then
                            mrate = Dsback.Tables("BH").Rows(ridx - 1).Item("RENT")
                            extraqty = Dsback.Tables("BH").Rows(ridx - 1).Item("cnt")
                            BillHist = Dsback.Tables("BH").Rows(ridx - 1)
                            gstamt = BillHist("GST")
                            discount = BillHist("discount")
                            servicerate = BillHist("gstrate")

                        End If

                        k = k + 1


                        ' In split mode the line is always written; otherwise a zero rent group is
                        ' skipped, though k has already advanced.
                        If IIf(E_INVOICESPLIT = "N", mrate <> 0, True) Then

                            ' Worked example: rent 3000 × CNT 5 = 15000, discount 500 gives a
                            ' taxable value of 14500. A group GST of 1740 splits into SGST 870 and
                            ' CGST 870, so the line total is 16240.
                            lamt = mrate * extraqty
                            'find total qut for every day for only one product 
                            If E_INVOICESPLIT = "N" Then
                                bqty = Dsback.Tables("BH").Rows(ridx - 1).Item("CNT")
                            End If

                            ' B2B lines compare the seller state with pos; other lines compare it
                            ' with the buyer GSTIN state. A match halves the GST into SGST and
                            ' CGST, otherwise it all goes to IGST.
                            If TXNCAT = "B2B" Then
                                If statepos = pos Then
                                    ccsgst = gstamt / 2
                                    ccgst = ccsgst
                                    cigst = 0
                                Else
                                    ccsgst = 0
                                    ccgst = 0
                                    cigst = gstamt
                                End If
                            Else

                                If statepos = statebuy Then
                                    ccsgst = gstamt / 2
                                    ccgst = ccsgst
                                    cigst = 0
                                Else
                                    ccsgst = 0
                                    ccgst = 0
                                    cigst = gstamt
                                End If
                            End If

                            ' Totals are updated before the split-mode zeroing below, so in split
                            ' mode they keep the unzeroed amounts.
                            vamt = vamt + ccsgst
                            cgsttot = cgsttot + ccsgst
                            Ccharge = Ccharge + cigst
                            temparray = lamt - discount
                            itemtot = temparray + ccsgst + ccgst + cigst

                            lamount = lamount + temparray
                            ' In split mode the values written to this line are zeroed, leaving a
                            ' placeholder line that still carries the RENT code and quantity.
                            If E_INVOICESPLIT = "Y" Then
                                taxcode = "RENT"
                                itemtot = 0
                                ccsgst = 0
                                ccgst = 0
                                cigst = 0
                                temparray = 0
                                mrate = 0
                                servicerate = 0
                            End If
                            ' Each token carries the line number k plus "C", so only this line's
                            ' fields in the template are touched. Rent, extra-bed and food lines
                            ' all use the same fixed description, HSNCD value and service flag.
                            Jsontopost = Jsontopost.Replace("VALVALVAL" & k & "C", taxcode)
                            Jsontopost = Jsontopost.Replace("SLNOSLNOSLNO" & k & "C", msg)
                            Jsontopost = Jsontopost.Replace("DAYSDAYSDAYS" & k & "C", "ACCOMODATION")
                            Jsontopost = Jsontopost.Replace("TOTALVALTOTALVALTOTALVAL" & k & "C", Format(itemtot, "#0.00"))
                            Jsontopost = Jsontopost.Replace("OTHERCHRGOTHERCHRGOTHERCHRG" & k & "C", Format(0, "#0.00"))
                            Jsontopost = Jsontopost.Replace("SGSTAMTSGSTAMTSGSTAMT" & k & "C", Format(ccsgst, "#0.00"))
                            Jsontopost = Jsontopost.Replace("CGSTAMTCGSTAMTCGSTAMT" & k & "C", Format(ccgst, "#0.00"))
                            Jsontopost = Jsontopost.Replace("IGSTAMTIGSTAMTIGSTAMT" & k & "C", Format(cigst, "#0.00"))
                            ' extraqty is an Integer and is converted to text implicitly for the
                            ' replacement.
                            Jsontopost = Jsontopost.Replace("QTYQTYQTY" & k & "C", extraqty)
                            Jsontopost = Jsontopost.Replace("ASSAMTASSAMTASSAMT" & k & "C", Format(temparray, "#0.00"))
                            Jsontopost = Jsontopost.Replace("VALUEVALUEVALUE" & k & "C", Format(temparray, "#0.00"))
                            Jsontopost = Jsontopost.Replace("RATERATERATE" & k & "C", Format(mrate, "#0.00"))
                            Jsontopost = Jsontopost.Replace("DISCAMTDISCAMTDISCAMT" & k & "C", Format(discount, "#0.00"))
                            Jsontopost = Jsontopost.Replace("DAYDAYDAY" & k & "C", "OTH")
                            Jsontopost = Jsontopost.Replace("GSTRATEGSTRATEGSTRATE" & k & "C", Format(servicerate, "#0.00"))
                            Jsontopost = Jsontopost.Replace("HSNCDHSNCDHSNCD" & k & "C", "996311")
                            Jsontopost = Jsontopost.Replace("ISSERVCISSERVCISSERVC" & k & "C", "Y")


                        End If
                    Next
                End If
                'For First Package (BH) end 

                'for second package(EB) 
                If gs = 2 Then
                    rowcount = packcount
                    For ridx = 1 To rowcount
                        extraqty = Dsback.Tables("EB").Rows(ridx - 1).Item("cnt")
                        ' The group's extra-bed sum divided by its row count gives a per-unit
                        ' rate; COUNT(*) is at least 1, so the divisor is never zero. Example:
                        ' EXTRABED 1500 over 3 rows gives rate 500, and lamt multiplies back to
                        ' 1500.
                        mrate = Dsback.Tables("EB").Rows(ridx - 1).Item("EXTRABED") / extraqty
                        BillHist = Dsback.Tables("EB").Rows(ridx - 1)
                        gstamt = BillHist("EXBEDGST")
                        ' Extra-bed and food lines carry no line discount; the discount reported
                        ' on them is 0.
                        discount = 0
                        servicerate = BillHist("gstrate")
                        k = k + 1

                        If mrate <> 0 Then
                            lamt = mrate * extraqty
                            'find total qut for every day for only one product 
                            bqty = Dsback.Tables("EB").Rows(ridx - 1).Item("CNT")
                            ' Same state rule as the rent lines, applied to the group's EXBEDGST.
                            If TXNCAT = "B2B" Then
                                If statepos = pos Then
                                    ccsgst = gstamt / 2
                                    ccgst = ccsgst
                                    cigst = 0
                                Else
                                    ccsgst = 0
                                    ccgst = 0
                                    cigst = gstamt
                                End If
                            Else
                                If statepos = statebuy Then
                                    ccsgst = gstamt / 2
                                    ccgst = ccsgst
                                    cigst = 0
                                Else
                                    ccsgst = 0
                                    ccgst = 0
                                    cigst = gstamt
                                End If
                            End If


                            vamt = vamt + ccsgst
                            cgsttot = cgsttot + ccsgst
                            Ccharge = Ccharge + cigst
                            temparray = lamt - discount
                            itemtot = temparray + ccsgst + ccgst + cigst

                            lamount = lamount + temparray
                            ' taxcode is still "RENT" here, so extra-bed lines share the rent tax
                            ' code.
                            Jsontopost = Jsontopost.Replace("VALVALVAL" & k & "C", taxcode)
                            Jsontopost = Jsontopost.Replace("SLNOSLNOSLNO" & k & "C", msg)
                            Jsontopost = Jsontopost.Replace("DAYSDAYSDAYS" & k & "C", "ACCOMODATION")
                            Jsontopost = Jsontopost.Replace("TOTALVALTOTALVALTOTALVAL" & k & "C", Format(itemtot, "#0.00"))
                            Jsontopost = Jsontopost.Replace("OTHERCHRGOTHERCHRGOTHERCHRG" & k & "C", Format(0, "#0.00"))
                            Jsontopost = Jsontopost.Replace("SGSTAMTSGSTAMTSGSTAMT" & k & "C", Format(ccsgst, "#0.00"))
                            Jsontopost = Jsontopost.Replace("CGSTAMTCGSTAMTCGSTAMT" & k & "C", Format(ccgst, "#0.00"))
                            Jsontopost = Jsontopost.Replace("IGSTAMTIGSTAMTIGSTAMT" & k & "C", Format(cigst, "#0.00"))
                            Jsontopost = Jsontopost.Replace("QTYQTYQTY" & k & "C", extraqty)
                            Jsontopost = Jsontopost.Replace("ASSAMTASSAMTASSAMT" & k & "C", Format(temparray, "#0.00"))
                            Jsontopost = Jsontopost.Replace("VALUEVALUEVALUE" & k & "C", Format(temparray, "#0.00"))
                            Jsontopost = Jsontopost.Replace("RATERATERATE" & k & "C", Format(mrate, "#0.00"))
                            Jsontopost = Jsontopost.Replace("DISCAMTDISCAMTDISCAMT" & k & "C", Format(discount, "#0.00"))
                            Jsontopost = Jsontopost.Replace("DAYDAYDAY" & k & "C", "OTH")
                            Jsontopost = Jsontopost.Replace("GSTRATEGSTRATEGSTRATE" & k & "C", Format(servicerate, "#0.00"))
                            Jsontopost = Jsontopost.Replace("HSNCDHSNCDHSNCD" & k & "C", "996311")
                            Jsontopost = Jsontopost.Replace("ISSERVCISSERVCISSERVC" & k & "C", "Y")
                        End If
                    Next
                End If
                '(For second Package (EB)) End 

                'For Third Package(FD)
                If gs = 3 Then
                    rowcount = foodcount
                    For ridx = 1 To rowcount
                        extraqty = Dsback.Tables("FD").Rows(ridx - 1).Item("cnt")
                        BillHist = Dsback.Tables("FD").Rows(ridx - 1)
                        ' As with extra beds, the food sum over the row count gives a per-unit
                        ' rate, and lamt multiplies it back to the group's food sum.
                        mrate = Dsback.Tables("FD").Rows(ridx - 1).Item("FOOD") / extraqty
                        gstamt = BillHist("FOODGST")
                        discount = 0
                        servicerate = BillHist("gstrate")
                        k = k + 1

                        If mrate <> 0 Then
                            lamt = mrate * extraqty
                            'find total qut for every day for only one product 
                            bqty = Dsback.Tables("FD").Rows(ridx - 1).Item("CNT")
                            ' Same state rule as the rent lines, applied to the group's FOODGST.
                            If TXNCAT = "B2B" Then
                                If statepos = pos Then
                                    ccsgst = gstamt / 2
                                    ccgst = ccsgst
                                    cigst = 0
                                Else
                                    ccsgst = 0
                                    ccgst = 0
                                    cigst = gstamt
                                End If
                            Else
                                If statepos = statebuy Then
                                    ccsgst = gstamt / 2
                                    ccgst = ccsgst
                                    cigst = 0
                                Else
                                    ccsgst = 0
                                    ccgst = 0
                                    cigst = gstamt
                                End If
                            End If

                            vamt = vamt + ccsgst
                            cgsttot = cgsttot + ccsgst
                            Ccharge = Ccharge + cigst
                            temparray = lamt - discount
                            itemtot = temparray + ccsgst + ccgst + cigst

                            lamount = lamount + temparray
                            ' Food lines also go out with the RENT code and the ACCOMODATION
                            ' description.
                            Jsontopost = Jsontopost.Replace("VALVALVAL" & k & "C", taxcode)
                            Jsontopost = Jsontopost.Replace("SLNOSLNOSLNO" & k & "C", msg)
                            Jsontopost = Jsontopost.Replace("DAYSDAYSDAYS" & k & "C", "ACCOMODATION")
                            Jsontopost = Jsontopost.Replace("TOTALVALTOTALVALTOTALVAL" & k & "C", Format(itemtot, "#0.00"))
                            Jsontopost = Jsontopost.Replace("OTHERCHRGOTHERCHRGOTHERCHRG" & k & "C", Format(0, "#0.00"))
                            Jsontopost = Jsontopost.Replace("SGSTAMTSGSTAMTSGSTAMT" & k & "C", Format(ccsgst, "#0.00"))
                            Jsontopost = Jsontopost.Replace("CGSTAMTCGSTAMTCGSTAMT" & k & "C", Format(ccgst, "#0.00"))
                            Jsontopost = Jsontopost.Replace("IGSTAMTIGSTAMTIGSTAMT" & k & "C", Format(cigst, "#0.00"))
                            Jsontopost = Jsontopost.Replace("QTYQTYQTY" & k & "C", extraqty)
                            Jsontopost = Jsontopost.Replace("ASSAMTASSAMTASSAMT" & k & "C", Format(temparray, "#0.00"))
                            Jsontopost = Jsontopost.Replace("VALUEVALUEVALUE" & k & "C", Format(temparray, "#0.00"))
                            Jsontopost = Jsontopost.Replace("RATERATERATE" & k & "C", Format(mrate, "#0.00"))
                            Jsontopost = Jsontopost.Replace("DISCAMTDISCAMTDISCAMT" & k & "C", Format(discount, "#0.00"))
                            Jsontopost = Jsontopost.Replace("DAYDAYDAY" & k & "C", "OTH")
                            Jsontopost = Jsontopost.Replace("GSTRATEGSTRATEGSTRATE" & k & "C", Format(servicerate, "#0.00"))
                            Jsontopost = Jsontopost.Replace("HSNCDHSNCDHSNCD" & k & "C", "996311")
                            Jsontopost = Jsontopost.Replace("ISSERVCISSERVCISSERVC" & k & "C", "Y")
                        End If
                    Next
                End If
                '(For third package (FD)) End 
            Next

            Dim rmrent As DataRow
            ' Same ten-column sum as above, recomputed as the service total that feeds the bill
            ' value and other charges.
            rmrent = GetDR("select servicetot = sum(item1+item2+item3+item4+item5+item6+item7+item8+item9+item10) from billhist where cno=" & G_GCNo, 0, 1000000)
            ' A missing row is treated as a zero service total.
            If IsNothing(rmrent) Then

                servicetot = 0
            Else
                servicetot = GiveNull(rmrent("servicetot"), 0, 0)

            End If

            Dim foodD As DataRow
            ' Room dues are summed over every guest number that appears in this bill's BILLHIST
            ' rows.
            foodD = GetDR("SELECT SUM(AMOUNT) TOT FROM ROOMDUES WHERE GNO IN (SELECT GNO FROM BILLHIST WHERE CNO=" & G_GCNo & ")", 0, 1000000)
            foodtot = GiveNull(foodD("TOT"), 0, 0)

            ' Bill value = taxable lines − special discount + food bill + service total + room
            ' dues + IGST + CGST + SGST. Example: 14500 − 0 + 0 + 200 + 300 + 0 + 870 + 870 =
            ' 16740.
            value = lamount - SBillHist("spldiscount") + SBillHist("foodbill") + servicetot + foodtot + Ccharge + cgsttot + vamt

            Jsontopost = Jsontopost.Replace("TOTALVALUETOTALVALUETOTALVALUE", Format(lamount, "#0.00"))
            Jsontopost = Jsontopost.Replace("CGSTVALCGSTVALCGSTVAL", Format(cgsttot, "#0.00"))
            Jsontopost = Jsontopost.Replace("SGSTVALSGSTVALSGSTVAL", Format(vamt, "#0.00"))
            Jsontopost = Jsontopost.Replace("IGSTVALIGSTVALIGSTVAL", Format(Ccharge, "#0.00"))
            Jsontopost = Jsontopost.Replace("BILLVALUEBILLVALUEBILLVALUE", Format(value, "#0.00"))
            Jsontopost = Jsontopost.Replace("DISCDISCDISC", Format(SBillHist("SPLDISCOUNT"), "#0.00"))
            ' Other charges are the same three non-tax additions that go into the bill value, so
            ' the reported parts add up to BILLVALUE.
            Jsontopost = Jsontopost.Replace("OTHERCHGSOTHERCHGSOTHERCHGS", Format(SBillHist("FOODBILL") + foodtot + servicetot, "#0.00"))
            ' The fully substituted JSON is passed to Genirn; nothing here reads a result back.
            Genirn(Jsontopost, 0)
        End If

    End Sub

    Private Function EscapeJsonText(ByVal text As String) As String
        If text Is Nothing Then Return text
        Dim sb As New System.Text.StringBuilder(text.Length)
        For Each ch As Char In text
            If ch = """"c Then
                sb.Append("\""")
            ElseIf ch = "\"c Then
                sb.Append("\\")
            ElseIf AscW(ch) < 32 Then
                sb.Append("\u" & AscW(ch).ToString("x4"))
            Else
                sb.Append(ch)
            End If
        Next
        Return sb.ToString
    End Function

End Module
