' Prints a guest's final bill through a System.Drawing PrintDocument. CreateBill resets the
' module-level state, fills the shared DataSet and starts the job. Depending on ppc, it returns
' the document, writes it to a PDF file or sends it to a printer. PrintCreatedBill handles each
' PrintPage event: it draws up to TLines ledger rows with a running balance, carries its place
' across pages in J, PGNo and the flags DOCont, DoCont1 and ConYES, and on the last page adds the
' settlement, signatures, an optional photo and an optional consolidation box. That handler calls
' CreateBillHeader to reload the bill, guest and company rows and draw the header and footer, and
' in continuous mode it walks a list of bills within one job. Option Compare Text makes every
' string = and <> comparison here case-insensitive, so "c" matches "C" in the amttyp checks.
Option Compare Text
Imports DalvaRen.net.ModuleJALLELIN
Imports System.Drawing.Printing
Imports System.IO
Imports QRCoder
Imports System.Drawing.Imaging

Module ModuleCreateBill
    ''' <summary>
    ''' Holds the list of bills for continuous printing, filled in CreateBill from G_KOTContSQL as
    ''' table "1"; PrintCreatedBill reads its cno column at index GCBNO.
    ''' </summary>
    Private DSCont As New DataSet
    ''' <summary>
    ''' Set by CreateBillHeader when an IRN QR code is drawn; it pushes the licence lines and the
    ''' "Amount in" line further down and draws a rule under the title.
    ''' </summary>
    Private YesSpace As Boolean
    ''' <summary>
    ''' Prepares PD1 and the page state for the bill in G_GCNo, or for a run of bills when ContPrint
    ''' is nonzero. ppc 1 only loads the rows and returns PD1 with its PrintPage handler still
    ''' attached, so the caller's Print or preview drives PrintCreatedBill. ppc 2 prints to the file
    ''' FName. Any other value prints to MPrinterName, or to the default printer when it is empty.
    ''' Every path except ppc 1 returns Nothing.
    ''' </summary>
    Public Function CreateBill(Optional ppc As Integer = 0, Optional FName As String = "", Optional MPrinterName As String = "", Optional ContPrint As Integer = 0) As Printing.PrintDocument
        Dim e As PaperSize
        Dim MPrinterFound As Boolean
        ' Column x positions shared by both drawing methods: the date at LMargin + C1, the SAC/HSN
        ' code at C11 and the description at C2. C3, C4 and C5 are the right edges that debit,
        ' credit and balance amounts are aligned against.
        C1 = 0
        C11 = 150
        C2 = 220
        C3 = 590
        C4 = 690
        C5 = 790
        ' When ContPrint is 1 the bill header is not preloaded here, because CreateBillHeader
        ' reloads billhist1 for whichever bill each page prints. Only this load's failure stops
        ' CreateBill.
        If ContPrint <> 1 Then
            If Not ExecuteSQLDs(DS, "select * from billhist1 where cno=" & G_GCNo, "billhist1", 10000000, 0, "org") Then
                Exit Function
            End If
        End If
        e = New PaperSize("A4", 850, 1100) 'for inch *100
        PD1 = New PrintDocument
        PD1.DefaultPageSettings.PaperSize = e
        AddHandler PD1.PrintPage, AddressOf PrintCreatedBill
        ' Resets the running totals, page counters and row cursor so a new call does not continue
        ' from the previous bill.
        mAmt = 0
        CRT = 0
        DRT = 0
        PGNo = 0
        J = 0
        ' BM bounds the rows area: PrintCreatedBill fits Floor((BM - 350) / row height) rows per
        ' page. The compact formats (newbillformat3 not 0) therefore get far fewer rows, and a
        ' footer image shrinks the area further. For example, BM 450 with a 15-unit row gives
        ' Floor(100 / 15) = 6 rows.
        If RSSETTING("newbillformat3") = 0 Then
            If G_Footer2 <> 0 Then
                BM = 750
            Else
                BM = 900
            End If
        Else
            If G_Footer2 <> 0 Then
                BM = 400
            Else
                BM = 450
            End If
        End If
        BPGNo = 0
        ' DoCont1 True lets the first page of a continuous run load its first bill. ConYES True
        ' means the consolidation box has not been deferred. DOCont stays False unless ContPrint
        ' is set below.
        DoCont1 = True
        ConYES = True
        DOCont = False
        If ppc = 1 Then
            ' Fills table "bill" with the ledger rows; the returned document has not printed
            ' anything yet.
            ExecuteSQLDs(DS, "exec createbill " & G_GCNo & "," & RSSETTING("newbillformat3"), "bill", 10000000, 0, "org")
            Return PD1
        ElseIf ppc = 2 Then
            ExecuteSQLDs(DS, "exec createbill " & G_GCNo & "," & RSSETTING("newbillformat3"), "bill", 10000000, 0, "org")
            ' Looks for the built-in PDF printer by name among the installed printers; without it
            ' nothing is printed and Nothing is returned.
            For Each prn As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If prn = "Microsoft Print to PDF" Then
                    MPrinterFound = True
                    PD1.PrinterSettings.PrinterName = prn
                End If
            Next
            If MPrinterFound = False Then
                MsgBox("It needs Microsoft Print to PDF Printer")
                Return Nothing
            End If
            ' With PrintToFile set, the job output is written to the path in FName rather than
            ' sent to a device.
            PD1.DocumentName = FName
            PD1.PrinterSettings.PrintFileName = FName
            PD1.PrinterSettings.PrintToFile = True
            PD1.Print()
            RemoveHandler PD1.PrintPage, AddressOf PrintCreatedBill
            Return Nothing
        Else
            If MPrinterName <> "" Then PD1.PrinterSettings.PrinterName = MPrinterName
            ' Continuous mode: DSCont gets the bill list and GCBNO starts at 0. PrintCreatedBill
            ' loads each bill's rows itself, so "bill" is not filled here.
            If ContPrint <> 0 Then
                DOCont = True
                ExecuteSQLDs(DSCont, G_KOTContSQL, "1", 10000000, 0, "org")
                GCBNO = 0
                PD1.Print()
            Else
                ExecuteSQLDs(DS, "exec createbill " & G_GCNo & "," & RSSETTING("newbillformat3"), "bill", 10000000, 0, "org")
                PD1.Print()
            End If
            ' Print returns only after all pages are done, so the handler can be detached here.
            RemoveHandler PD1.PrintPage, AddressOf PrintCreatedBill
        End If
    End Function

    ''' <summary>
    ''' Draws one page per call. The row pass draws up to TLines rows starting at J. If rows remain
    ''' it asks for another page; otherwise it draws the settlement, signatures and optional
    ''' consolidation and, in continuous mode, moves on to the next bill. All state between calls
    ''' lives in module fields, so CreateBill must set them before printing starts.
    ''' </summary>
    Friend Sub PrintCreatedBill(sender As Object, e As PrintPageEventArgs)
        ' Right edge for rules and right-aligned text: page width minus the 60-unit right margin,
        ' e.g. 850 - 60 = 790.
        RE = e.PageBounds.Width - RMargin
        Dim AddChkinDT As Boolean = True
        Dim PCHKS1 As String = ""
        Dim TSplit As String
        Dim DR As DataRow
        Dim stxt As String
        ' In continuous mode a new bill starts only when DoCont1 is True, which is set after a
        ' bill finishes. Continuation pages of the same bill have DoCont1 False and skip this
        ' reload.
        If DOCont And DoCont1 Then
            PGNo = 0
            J = 0
            ConYES = True
            mAmt = 0
            CRT = 0
            DRT = 0
            ' Running past the end of the list ends the job on this page without drawing anything.
            If DSCont.Tables("1").Rows.Count > GCBNO Then
                G_GCNo = DSCont.Tables("1").Rows(GCBNO).Item("cno")
                Try
                    ExecuteSQLDs(DS, "exec createbill " & G_GCNo & "," & RSSETTING("newbillformat3"), "bill", 10000000, 0, "org")
                Catch ex As Exception
                    ' After the message the page ends with HasMorePages at its default False, so
                    ' the job stops.
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            Else
                e.HasMorePages = False
                Exit Sub
            End If
        End If
        ' ConYES False here means the previous page deferred the consolidation box. This page has
        ' no rows left, so the loop below never calls the header, and it is drawn here instead.
        If Not ConYES Then
            CreateBillHeader(sender, e)
        End If
        ' A fixed sample string measured in 9-point Tahoma gives the row height used to size the
        ' page.
        FontName = "Tahoma"
        Fontsize = 9
        FS = FontStyle.Regular
        mFont = New Font(FontName, Fontsize, FS)
        Txt = "test"
        ' Example: BM 900 and a 15-unit row height give Floor(550 / 15) = 36 rows.
        TLines = Math.Floor((BM - 350) / e.Graphics.MeasureString(Txt, mFont).Height)
        ' With 40 rows and TLines = 36, Ceiling(40 / 36) = 2.
        TotalPages = Math.Ceiling(DS.Tables("bill").Rows.Count / TLines)
        G_FinalBillTotalPgs = TotalPages
        Dim JX As Integer
        ' Up to TLines rows are drawn on one page. J carries the first unprinted row index from
        ' page to page.
        For JX = J To J + TLines - 1
            If JX > DS.Tables("bill").Rows.Count - 1 Then Exit For
            ' The header is drawn once per page, just before the first row; it also sets X1 to the
            ' top of the rows area.
            If AddChkinDT Then
                CreateBillHeader(sender, e)
            End If
            AddChkinDT = False
            FontName = "Tahoma"
            Fontsize = 9
            FS = FontStyle.Regular
            mFont = New Font(FontName, Fontsize, FS)
            ' Only format 0 prints the date column; other formats jump past it.
            If Not RSSETTING("newbillformat3") = 0 Then GoTo 20
            Txt = Format(DS.Tables("bill").Rows(JX)("txndt"), "dd MMM yyyy")
            ' PCHKS1 is local, so each page prints the date on its first row and afterwards only
            ' when it changes. For example, three rows from the same day show the date once.
            If Txt <> PCHKS1 Then
                PCHKS1 = Txt
                W1 = LMargin + C1
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            End If
20:
            ' Only format 0 has the SAC code column, matching its heading.
            If RSSETTING("newbillformat3") = 0 Then
                Txt = DS.Tables("bill").Rows(JX)("HSN CODE").ToString()
                W1 = C11
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            End If
            Txt = DS.Tables("bill").Rows(JX).Item("narration").ToString()
            W1 = C2
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            ' "C" rows go to the Debits column (right edge C3), add to DRT and raise the balance.
            ' "D" rows go to Credits at C4, add to CRT and lower it. Rows of any other type print
            ' only their narration and the unchanged balance.
            If DS.Tables("bill").Rows(JX)("amttyp") = "C" Then
                DRT += DS.Tables("bill").Rows(JX)("amt")
                mAmt += DS.Tables("bill").Rows(JX)("amt")
                Txt = Format(DS.Tables("bill").Rows(JX)("amt"), "#0.00").Trim
                W1 = C3 - (e.Graphics.MeasureString(Txt, mFont).Width)
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            End If
            If DS.Tables("bill").Rows(JX)("amttyp") = "D" Then
                CRT += DS.Tables("bill").Rows(JX)("amt")
                mAmt -= DS.Tables("bill").Rows(JX)("amt")
                Txt = Format(DS.Tables("bill").Rows(JX)("amt"), "#0.00").Trim
                W1 = C4 - (e.Graphics.MeasureString(Txt, mFont).Width)
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            End If
            ' A positive or zero balance prints as Dr and a negative one as Cr. After C 500 and D
            ' 200, mAmt is 300 and shows "300.00 Dr"; one more D 450 makes it -150, shown as
            ' "150.00 Cr".
            Txt = Format(Math.Abs(mAmt), "#0.00").Trim & IIf(mAmt < 0, " Cr", " Dr")
            W1 = C5 - (e.Graphics.MeasureString(Txt, mFont).Width)
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            ' The next row sits one measured line lower, so X1 grows by the balance text's height.
            X1 += (e.Graphics.MeasureString(Txt, mFont).Height)
        Next
        ' After Exit For, JX is the first index past the data. After a full pass it is J + TLines.
        ' Either way it is the next row to print.
        J = JX
        ' Rows remain, so this page ends with a rule and a continuation note and asks for another
        ' page. DoCont1 False stops continuous mode from loading the next bill on that page.
        If Not J > DS.Tables("bill").Rows.Count - 1 Then
            e.Graphics.DrawLine(Pens.Black, New Point(LMargin, X1), New Point(RE, X1))
            X1 += 2
            ' & binds more loosely than +, so PGNo + 2 is added first: on the first page PGNo is 0
            ' and the note reads "Page No.2".
            Txt = "....Continued in Page No." & PGNo + 2
            W1 = RE - e.Graphics.MeasureString(Txt, mFont).Width
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            e.HasMorePages = True
            DoCont1 = False
            PGNo += 1
        Else
            ' The payment mode code chooses a suffix for the settlement line. The options are a
            ' masked card with the part of crnum returned by GetRight, a cheque number and name, a
            ' name, or a receipt number; other codes add nothing.
            Select Case DS.Tables("billhist1").Rows(0).Item("mop")
                Case 0
                    L_SQL = ""
                Case 1
                    L_SQL = "-" & DS.Tables("billhist1").Rows(0).Item("crtype").ToString.Trim & "- xxxx-xxxx-xxxx-" & GetRight(DS.Tables("billhist1").Rows(0).Item("crnum").ToString, 4)
                Case 2
                    L_SQL = "- Cheque No." & DS.Tables("billhist1").Rows(0).Item("crnum").ToString.Trim & "-" & DS.Tables("billhist1").Rows(0).Item("crname").ToString.Trim
                Case 3
                    L_SQL = "-" & DS.Tables("billhist1").Rows(0).Item("crname").ToString.Trim
                Case 4
                    L_SQL = "- R.No" & DS.Tables("billhist1").Rows(0).Item("crnum").ToString.Trim
                Case Else
                    L_SQL = ""
            End Select
            ' The settlement line clears the balance. When debits exceed credits, the difference
            ' is a receipt in the Credits column: DRT 1200 and CRT 1000 print "200.00". When
            ' credits exceed debits, it is a refund in the Debits column; equal totals print
            ' nothing here.
            If DRT > CRT Then
                DR = GetDR("select split,company,brno  from billhist1 where cno=" & G_GCNo, 0, 1000000)
                TSplit = DR("split")
                Txt = "By " & GetHotelMop(DS.Tables("billhist1").Rows(0).Item("mop"), TSplit) & L_SQL
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, C2, X1)
                Txt = Format(DRT - CRT, "#0.00").Trim
                W1 = C4 - (e.Graphics.MeasureString(Txt, mFont).Width)
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            ElseIf CRT - DRT > 0 Then
                Txt = "To Refund " & GetHotelMop(DS.Tables("billhist1").Rows(0).Item("mop"), "N") & L_SQL
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, C2, X1)
                Txt = Format(CRT - DRT, "#0.00").Trim
                W1 = C3 - (e.Graphics.MeasureString(Txt, mFont).Width)
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            End If
            ' The closing "0.00 --" balance and its line advance appear only when a settlement
            ' line was printed.
            If Math.Abs(DRT - CRT) <> 0 Then
                Txt = "0.00 --"
                W1 = C5 - (e.Graphics.MeasureString(Txt, mFont).Width)
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
                X1 += (e.Graphics.MeasureString(Txt, mFont).Height)
            End If
            e.Graphics.DrawLine(Pens.Black, New Point(LMargin, X1), New Point(RE, X1))
            Dim SQLbrno As String
            ' Collects every guest number sharing the bill's brno into a comma list, e.g. rows 12
            ' and 15 give "12,15". The list feeds the photo and cashier lookups and is empty when
            ' no rows come back.
            SQLbrno = "SELECT BRNO FROM BILLHIST1 WHERE CNO=" & G_GCNo
            ExecuteSQLDs(DS, "select gno from guest where brno=(" & SQLbrno & ")", "gnolist", 10000000, 0, "org")
            Dim grno As String = ""
            Dim rn As Integer = DS.Tables("gnolist").Rows.Count - 1
            For rr As Integer = 0 To rn
                grno = grno & DS.Tables("gnolist").Rows(rr)("gno")
                If rr < rn Then grno += ","
            Next
            If RSSETTING("G_PhotoOnBill") = 1 Then

                ' Fetches one image for the guest marked priority 'Y'; it is drawn 100 by 100 at x
                ' 50, just below the rule.
                ExecuteSQLDsI(DS, "select top 1 * from gimages where ctrlno=(select pctrlno from gimageref where gno in (" & grno & ") and priority='Y')", "gimages", 300)
                If DS.Tables("gimages").Rows.Count > 0 Then
                    Dim ig() As Byte = New Byte() {}
                    ig = DS.Tables("gimages").Rows(0)("picdata")
                    Using m As New MemoryStream(ig), pimg As Image = Image.FromStream(m)
                        If pimg IsNot Nothing Then
                            If pimg.Width > 0 Then
                                If pimg.Height > 0 Then e.Graphics.DrawImage(pimg, 50, X1 + 5, 100, 100)
                            End If
                        End If
                    End Using
                End If
            End If
            ' The signature caption and the cashier line share the current X1 row, at the left and
            ' right.
            If G_GuestSignature = 1 Then
                Txt = "Guest Signature"
                W1 = LMargin + C1
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            End If
            ' The cashier name comes from userchkout of the first guest row found for those guest
            ' numbers.
            Txt = "Cashier/Front Offce Manager (" & GetDR("SELECT top 1 * FROM guest WHERE gNO in (" & grno & ")", 0, 1000000)("userchkout").ToString.Trim & ")"
            W1 = RE - e.Graphics.MeasureString(Txt, mFont).Width
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)

            ' CS 0 draws the consolidation box and CS 1 skips it. The default follows
            ' g_billconsolidation, or G_BillConsolidationsplit when split is "Y".
            Dim CS As Short
            If RSSETTING("g_billconsolidation") = "Y" Then
                CS = 0
            Else
                CS = 1
            End If
            DR = GetDR("select split,company,brno  from billhist1 where cno=" & G_GCNo, 0, 1000000)
            TSplit = DR("split")
            Dim Tcom As Short = DR("company")
            If TSplit = "Y" Then
                If RSSETTING("G_BillConsolidationsplit") = "Y" Then
                    CS = 0
                Else
                    CS = 1
                End If
            End If
            ' A set ConsolidationSetting overrides the default. When the relevant setting is "Y"
            ' the override is used as is; otherwise it is inverted, 1 becoming 0 and anything else
            ' 1. Any split other than "N" takes the split setting's path.
            If Not IsNothing(ConsolidationSetting) Then
                If TSplit = "N" Then
                    If RSSETTING("g_billconsolidation") = "Y" Then
                        CS = ConsolidationSetting
                    Else
                        If ConsolidationSetting = 1 Then
                            CS = 0
                        Else
                            CS = 1
                        End If

                    End If
                Else
                    If RSSETTING("g_billconsolidationsplit") = "Y" Then
                        CS = ConsolidationSetting
                    Else
                        If ConsolidationSetting = 1 Then
                            CS = 0
                        Else
                            CS = 1
                        End If
                    End If
                End If
            End If
            Dim TCompany As Decimal
            Dim L As Integer
            TCompany = 0
            ' The box starts 20 units below the last drawn line.
            L = X1 + 20
            Select Case CS
                Case 0
                    ' If the box would start at or below 837, the page ends and another is
                    ' requested. ConYES False makes the next call draw the header first, and
                    ' DoCont1 False stops a reload. That call finds no rows left, redraws the
                    ' settlement and reaches here with ConYES False, so it draws the box instead
                    ' of breaking again.
                    If L >= 837 And ConYES Then
                        DoCont1 = False
                        ConYES = False
                        e.HasMorePages = True
                        Exit Sub
                    End If
                    ConYES = False
                    e.Graphics.DrawRectangle(Pens.LightGray, 180, L, 450, 100)
                    FS = FontStyle.Underline
                    mFont = New Font(FontName, Fontsize, FS)
                    Txt = "Consolidation"
                    e.Graphics.DrawString(Txt, mFont, Brushes.Black, 204, L)
                    L = L + (e.Graphics.MeasureString(Txt, mFont).Height)
                    FS = FontStyle.Regular
                    mFont = New Font(FontName, Fontsize, FS)
                    ' Lists the bills sharing this brno, leaving out split codes F and C. Each
                    ' bill's due is total + foodbill - spldiscount - advance + roomdues; supp
                    ' labels split Y as Supplementary and N as Main.
                    stxt = "select billhist1.crname,billhist1.mop, company.company,billhist1.split,company.name name, " &
                        "supp = case when billhist1.split='Y' then 'Supplementary' when billhist1.split='N' " &
                        "then 'Main' when billhist1.split='F'  then 'Complementary' else 'Complementary' end , " &
                        " finaldue=bhtot.total+bILLHIST1.foodbill-BILLHIST1.SPLDISCOUNT-BILLHIST1.ADVANCE+roomduesbh1.roomdues, " &
                    "payment1=(case when BILLHIST1.SPLIT in ('F','C') then 'Complementary' else billmode.payment end) " &
                    "from billhist1 join bhtot on billhist1.cno=bhtot.cno join company on billhist1.company=company.company " &
                    "join billmode on billhist1.mop=billmode.mop join roomduesbh1 on billhist1.cno=roomduesbh1.cno where split not in ('F','C') and " &
                    " billhist1.brno=" & DR("Brno")

                    ExecuteSQLDs(DS, stxt, "sr1", 10000000, 0, "org")
                    For jj As Integer = 0 To DS.Tables("sr1").Rows.Count - 1
                        Txt = Str(jj + 1)
                        W1 = 180
                        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, L)
                        ' Pads the name with spaces and cuts it to exactly 100 characters, so
                        ' "ABC" becomes "ABC" plus 97 spaces and Substring never runs short.
                        Txt = (DS.Tables("sr1").Rows(jj)("name").ToString.Trim & Space(100)).Substring(0, 100)
                        W1 = 192
                        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, L)
                        Txt = " " + DS.Tables("sr1").Rows(jj)("supp")
                        W1 = 364
                        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, L)
                        Txt = Format(DS.Tables("sr1").Rows(jj)("finaldue"), "#0.00").Trim
                        W1 = 468
                        ' Amounts are right-aligned on x 516; the total below is aligned the same
                        ' way, under a rule from 404 to 516.
                        W1 = 516 - (e.Graphics.MeasureString(Txt, mFont).Width)
                        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, L)
                        Txt = DS.Tables("sr1").Rows(jj)("payment1")
                        W1 = 528
                        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, L)
                        L = L + (e.Graphics.MeasureString(Txt, mFont).Height)
                        ' TCompany sums finaldue over the listed bills, e.g. 1500.00 and 250.50
                        ' total 1750.50.
                        TCompany += DS.Tables("sr1").Rows(jj)("finaldue")
                    Next
                    e.Graphics.DrawLine(Pens.Black, New Point(404, L), New Point(516, L))
                    L = L + 2
                    Txt = Format(TCompany, "#0.00").Trim
                    W1 = 468
                    W1 = 516 - (e.Graphics.MeasureString(Txt, mFont).Width)
                    e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, L)
            End Select
            X1 += 35
            ' The bill is finished. Continuous mode moves GCBNO to the next entry and sets DoCont1
            ' so the next call loads it, and more pages are requested only while entries remain.
            If DOCont Then
                DoCont1 = True
                GCBNO += 1
                If DSCont.Tables("1").Rows.Count > GCBNO Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            Else
                e.HasMorePages = False
            End If
        End If
        ' Cleared at the end of every page call, so an override set before printing applies only
        ' up to the end of the first page.
        ConsolidationSetting = Nothing
    End Sub
    ''' <summary>
    ''' Writes the image into a new stream in its own RawFormat and returns the bytes; the stream is
    ''' disposed on return.
    ''' </summary>
    Public Function ImageToByteArray(image As Image) As Byte()
        Using ms As New MemoryStream()
            image.Save(ms, image.RawFormat)
            Return ms.ToArray()
        End Using
    End Function
    ''' <summary>
    ''' Like ImageToByteArray, but returns the stream itself, rewound to 0 so Image.FromStream reads
    ''' from the start; the caller must dispose it.
    ''' </summary>
    Public Function ImageToMemoryStream(image As Image) As MemoryStream
        Dim ms As New MemoryStream()
        image.Save(ms, image.RawFormat)
        ms.Position = 0
        Return ms
    End Function
    ''' <summary>
    ''' Draws the page top and bottom for the bill in G_GCNo. It also refills the DS tables
    ''' billhist1, guest, company and eno, which PrintCreatedBill reads afterwards. It leaves X1
    ''' just below the column headings, where rows start. It runs once per page, so every page
    ''' repeats the full header and footer.
    ''' </summary>
    Friend Sub CreateBillHeader(sender As Object, e As PrintPageEventArgs)
        Dim mchkts As String
        Dim TSplit As String = ""
        Dim QRSpace As Integer
        Dim irn_dr As DataRow
        Dim filePath As String
        Dim DR As DataRow
        Dim GSTHEIGHT As Integer = 0
        ' FontStyle values are flags with Bold 1 and Italic 2, so fbfbold 1 with fbfitalic 1 gives
        ' 3, bold italic. F keeps this font for the company name.
        FS = RSSETTING("fbfbold") + IIf(RSSETTING("fbfitalic") = 1, 2, 0)
        FontName = RSSETTING("fbfname")
        Fontsize = RSSETTING("fbfsize")
        F = New Font(FontName, Fontsize, FS)
        FontName = "Tahoma"
        Fontsize = 9
        FS = FontStyle.Bold
        Dim br As New SolidBrush(Color.FromName(RSSETTING("fbfcolor")))
        Dim Mlogo() As Byte = New Byte() {}
        ' Drawing starts at the page top plus the 40-unit top margin.
        X1 = e.PageBounds.Top + TMargin
        StartX1 = X1
        Y1 = X1
        ExecuteSQLDs(DS, "select * from billhist1 where cno=" & G_GCNo, "billhist1", 10000000, 0, "org")
        ' The split code picks gstinsplit over gstin in the guest query below; its single quotes
        ' are doubled before it enters the SQL text.
        TSplit = DS.Tables("billhist1").Rows(0)("split")

        ExecuteSQLDs(DS, "select top 1 CNO,GNO,ENO,RNO,CI_DATE,CO_DATE,GRNO,FOODPLAN,RENT,DISCOUNT,SC,MALE,FEMALE,CHILD,CI_TIME,CO_TIME,grpname,grpcounter,EXPECTEDDEP,BNO," &
                     "userchkin,userchkout,reserve_ref,reserve_adv,reserve_adv_cno,LT,Slave,Master,company,FP_details,OMale,arrivedfrom,destination,qcheck,QNAME,BRNO," &
                     "opentoall,AUTOBILL,AUTOAMT,autoitem,autoqty,cistatus,wustatus,wutimeset,Name,Add1,Add2,Add3,City,State,Phone,fax,email,Address,nationality," &
                     "PIN,VoucherNo,IDtype,IDNo,CarNo,smssent,SMSTIME,tnxemailsent,emailtime,cardsissued,FoodCoupon,GI,AllInclusive,RentType1,LTTYpe,NettRent,mktmgr," &
                     "NettRentExcludingST,stopextra,st,noshow,channel,ischannel,channelamt,staahid,channelexbed,channelexbedok,dobm,dobd,domm,domd,dobsmssent," &
                     "domsmssent,dobemailsent,domemailsent,ExtraBedCharges,inetsmssent,inetemailsent,porting," &
                     "case when '" & Replace(TSplit, "'", "''") & "'='Y' then gstinsplit else gstin end gstin," &
                     "food,extrabed,repup,stopservice,gstinsplit,otacommctrlno" &
                         " from guest where brno=" & DS.Tables("billhist1").Rows(0)("brno"), "guest", 10000000, 0, "org")
        ExecuteSQLDs(DS, "select *,(select logodata from companylogo where company=company.company) logodata,(select footerdata from companylogo where company=company.company) footerdata " &
                     " from company where company=" & DS.Tables("billhist1").Rows(0)("company"), "company", 10000000, 0, "org")

        ' getgrprooms returns entry and room numbers through output parameters. NOCOUNT keeps
        ' row-count messages out, so the final select becomes table "eno".
        ExecuteSQLDs(DS, "set nocount on declare @eno varchar(5000) declare @rno varchar(5000) exec getgrprooms " & G_GCNo & ",@eno out,@rno out set nocount off select eno=@eno,rno=@rno ", "eno", 10000000, 0, "org")
        ' The letterhead block (IRN, GSTIN, logo, company name and title) is drawn only when
        ' G_Bill_LH is not "Y".
        If G_Bill_LH <> "Y" Then
            FontName = "Tahoma"
            Fontsize = 8
            FS = FontStyle.Regular
            mFont = New Font(FontName, Fontsize, FS)
            YesSpace = False
            If P_EInvoice Then
                irn_dr = GetDR("select *  from billhistirn where cno=" & G_GCNo, 0, 1000000)
                ' The QR image passes through a PNG named after this computer in the startup
                ' folder.
                filePath = Application.StartupPath & "\" & ThisComputerName & ".png"
                If Not IsNothing(irn_dr) Then
                    Txt = "Bill IRN : " & GiveNull(irn_dr.Item("irn"), "", 0)
                    e.Graphics.DrawString(Txt, mFont, br, LMargin, X1)
                    If Not IsNothing(irn_dr) Then
                        YesSpace = True
                        ' Image.FromFile keeps the file locked until the image is disposed, so img
                        ' is disposed before ThumbNail, a 500 by 500 copy, is saved over the same
                        ' path. The QR code is drawn 150 by 150 against the right edge, and X1
                        ' moves down by 150.
                        GenerateQRCode(irn_dr.Item("qrcode"), filePath)
                        Dim img As Image = Image.FromFile(filePath)
                        Dim ThumbNail As Image = img.GetThumbnailImage(500, 500, Nothing, Nothing)
                        Try
                            Dim mmstream As MemoryStream = ImageToMemoryStream(img)
                            Dim QRIMAGE1 As Image = Image.FromStream(mmstream)
                            If QRIMAGE1 IsNot Nothing Then
                                If QRIMAGE1.Width > 0 AndAlso QRIMAGE1.Height > 0 Then
                                    e.Graphics.DrawImage(QRIMAGE1, RE - 150, X1, 150, 150)
                                End If
                            End If
                            mmstream.Dispose()
                            QRIMAGE1.Dispose()
                            X1 = X1 + 150
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        img.Dispose()
                        ThumbNail.Save(filePath)
                        ThumbNail.Dispose()
                    End If
                End If
            End If
            ' The GSTIN line appears only for transactions dated after the DateSerial cutoff.
            ' GSTHEIGHT records that line's height so later fixed positions can shift by it.
            If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), (DS.Tables("billhist1").Rows(0).Item("txndt"))) > 0 Then
                Txt = "GSTIN:" & DS.Tables("company").Rows(0).Item("gstin").trim
                W1 = 0
                e.Graphics.DrawString(Txt, mFont, br, LMargin, X1)
                X1 = X1 + e.Graphics.MeasureString(Txt, mFont).Height
                GSTHEIGHT = e.Graphics.MeasureString(Txt, mFont).Height
            End If

            ' Centres a 70-wide logo: on an 850-wide page W1 = 390.
            W1 = ((e.PageBounds.Width - 70) / 2)
            If G_LOGO = 1 Then
                Try
                    ' Any failure to read or decode the logo is swallowed and the logo is left
                    ' out; the 72-unit advance below happens either way.
                    Mlogo = GiveNull(DS.Tables("company").Rows(0).Item("logodata"), CByte(0), 0)
                    Dim mm As New MemoryStream(Mlogo)
                    Dim QRIMAGE As Image = Image.FromStream(mm)
                    If QRIMAGE IsNot Nothing Then
                        If QRIMAGE.Width > 0 Then
                            If QRIMAGE.Height > 0 Then e.Graphics.DrawImage(QRIMAGE, W1, X1, 70, 70)
                        End If
                    End If
                    mm.Dispose()
                    QRIMAGE.Dispose()
                Catch ex As Exception
                End Try
            End If
            X1 = X1 + 72
            Txt = DS.Tables("company").Rows(0).Item("name").trim
            ' Centres the company name, in font F, across the full page width.
            W1 = ((e.PageBounds.Width) - e.Graphics.MeasureString(Txt, F).Width) / 2
            e.Graphics.DrawString(Txt, F, br, W1, X1)
            X1 = X1 + e.Graphics.MeasureString(Txt, F).Height
            ' Format 2 has no title line.
            If Not RSSETTING("newbillformat3") = 2 Then
                FS = FontStyle.Bold + FontStyle.Underline
                FontName = RSSETTING("fbfname")
                Fontsize = 14
                F = New Font(FontName, Fontsize, FS)
                If RSSETTING("bhaorao") = 1 Then
                    Txt = "B I L L"
                Else
                    Txt = "TAX INVOICE"
                End If
                W1 = ((e.PageBounds.Width) - e.Graphics.MeasureString(Txt, F).Width) / 2
                e.Graphics.DrawString(Txt, F, Brushes.Black, W1, X1)
                X1 = X1 + e.Graphics.MeasureString(Txt, F).Height
            End If
            If YesSpace Then
                e.Graphics.DrawLine(Pens.Black, New Point(LMargin, X1), New Point(RE, X1))
            End If
            FS = FontStyle.Regular
            mFont = New Font(FontName, Fontsize, FS)
            ' X1 is replaced by GetBillX1's result, and a rule is drawn there.
            X1 = GetBillX1(GSTHEIGHT)
            e.Graphics.DrawLine(Pens.Black, New Point(LMargin, X1), New Point(RE, X1))
        End If

        FS = FontStyle.Bold
        mFont = New Font("Tahoma", 7, FS)
        Txt = DS.Tables("company").Rows(0).Item("lic1").trim
        TW = e.Graphics.MeasureString(Txt, mFont).Width
        TH = e.Graphics.MeasureString(Txt, mFont).Height
        W2 = RE - TW
        ' The licence lines and the "Amount in" line sit at fixed heights, 12 units apart, against
        ' the right edge. They shift down by 70 when the QR code is shown, and format 2 uses the
        ' higher positions for the licence lines.
        If Not RSSETTING("newbillformat3") = 2 Then
            Y1 = 137 + IIf(YesSpace, 70, 0)
        Else
            Y1 = 37
        End If
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W2, Y1)

        If Not RSSETTING("newbillformat3") = 2 Then
            Y1 = 149 + IIf(YesSpace, 70, 0)
        Else
            Y1 = 49
        End If
        Txt = DS.Tables("company").Rows(0).Item("lic2").trim
        TW = e.Graphics.MeasureString(Txt, mFont).Width
        TH = e.Graphics.MeasureString(Txt, mFont).Height
        W2 = RE - TW
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W2, Y1)
        ' QRSpace moves the guest block down by the QR code's height. The block starts at a fixed
        ' height: 172 + 13 + 150 = 335 with a 13-unit GSTIN line and a QR code, plus the 5 added
        ' below.
        QRSpace = 0
        If P_EInvoice Then If YesSpace Then QRSpace = 150
        If Not RSSETTING("newbillformat3") = 2 Then
            Y1 = 161 + IIf(YesSpace, 70, 0)
            X1 = 172 + GSTHEIGHT + QRSpace
        Else
            Y1 = 61 + IIf(YesSpace, 30, 0)
            X1 = 77 + GSTHEIGHT + QRSpace
            ' These overwrite the two lines above, so format 2 ends with the same X1 as the other
            ' formats.
            Y1 = 161 + IIf(YesSpace, 30, 0)
            X1 = 172 + GSTHEIGHT + QRSpace
        End If
        Txt = "Amount in " & G_Currency1
        TW = e.Graphics.MeasureString(Txt, mFont).Width
        TH = e.Graphics.MeasureString(Txt, mFont).Height
        W2 = RE - TW
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W2, Y1)
        Y1 += TH
        FontName = "Tahoma"
        Fontsize = 9
        FS = FontStyle.Regular
        mFont = New Font(FontName, Fontsize, FS)
        ' TX1 saves the top of the block, so the bill details column on the right starts at the
        ' same height.
        X1 += 5
        TX1 = X1
        W1 = LMargin
        TW2 = 0
        ' Uses the same cutoff as the company GSTIN. For bhaorao 1 an empty string is measured and
        ' drawn, so the row still advances.
        If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), (DS.Tables("billhist1").Rows(0).Item("txndt"))) > 0 Then
            If RSSETTING("bhaorao") = 1 Then
                Txt = ""
            Else
                Txt = "GSTIN : " & DS.Tables("guest").Rows(0).Item("gstin").ToString.Trim
            End If

            TW2 = e.Graphics.MeasureString(Txt, mFont).Width
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
        End If

        ' The address and name fields are joined with a period.
        Txt = DS.Tables("guest").Rows(0).Item("address").ToString.Trim & "." & DS.Tables("guest").Rows(0).Item("name").ToString.Trim
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Txt = DS.Tables("guest").Rows(0).Item("add1").ToString.Trim
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Txt = DS.Tables("guest").Rows(0).Item("add2").ToString.Trim
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Txt = DS.Tables("guest").Rows(0).Item("add3").ToString.Trim
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Txt = DS.Tables("guest").Rows(0).Item("city").ToString.Trim
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Txt = DS.Tables("guest").Rows(0).Item("state").ToString.Trim
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height


        mFont = New Font(FontName, Fontsize, FS, System.Drawing.GraphicsUnit.Point)
        ' Right-column layout: labels at x 440, colons at TW2 576 and values at 583.
        W1 = 440

        X1 = TX1
        TW2 = 576
        FontName = "Tahoma"
        Fontsize = 9
        FS = FontStyle.Regular
        mFont = New Font(FontName, Fontsize, FS)
        Txt = "Bill No."
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = ":"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Txt = DS.Tables("billhist1").Rows(0).Item("bno")
        ' G_BillPreFix is set from the company and bill date through BillPreFIx; it is not drawn
        ' in this method.
        G_BillPreFix = BillPreFIx(DS.Tables("company").Rows(0).Item("company"), DS.Tables("billhist1").Rows(0)("txndt"))
        mchkts = DS.Tables("billhist1").Rows(0)("split")
        If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), (DS.Tables("billhist1").Rows(0).Item("txndt"))) > 0 Then
            If RSSETTING("NEWBILLFORMAT3") = 0 Then
                ' For format 0 after the cutoff, the printed number comes from dbo.getgstbillno,
                ' given the company, bno (0 when null), the date and the split. Otherwise the raw
                ' bno is printed.
                Txt = GetDR("SELECT BNO = dbo.getgstbillno(" & DS.Tables("company").Rows(0).Item("company") & "," & GiveNull(DS.Tables("billhist1").Rows(0)("bno"), 0, 0) & ",'" & Format(DS.Tables("billhist1").Rows(0).Item("txndt"), "dd MMM yyyy") & "','" & Replace(mchkts, "'", "''") & "')", 0, 1000000)("BNO")
            End If
        End If
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        ' Format 0 adds a separate Bill Date row; other formats put the date on the Bill No. row
        ' at TW2 + 100.
        If RSSETTING("newbillformat3") = 0 Then
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
            Txt = "Bill Date."
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            Txt = ":"
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
            Txt = Format(DS.Tables("billhist1").Rows(0).Item("txndt"), "dd/MM/yyyy")
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Else
            Txt = "Dated : " & Format(DS.Tables("billhist1").Rows(0).Item("txndt"), "dd/MM/yyyy")
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 100, X1)
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
        End If
        Txt = "Arrival Date & Time "
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = ":"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Txt = Format(DS.Tables("guest").Rows(0).Item("ci_date"), "dd/MM/yyyy HH:mm tt")
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Txt = "Departure Date & Time "
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = ":"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Txt = Format(DS.Tables("guest").Rows(0).Item("co_date"), "dd/MM/yyyy HH:mm tt")
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height
        If RSSETTING("newbillformat3") = 0 Then
            Txt = "PAX "
            Dim DRM As DataRow
            ' PAX sums male, female and child over every guest sharing the bill's brno.
            DRM = GetDR("select sum(male) male,sum(female) female ,sum(child) child from guest where brno in ( select brno from billhist1 where cno=" & G_GCNo & ")", 0, 1000000)
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            Txt = ":"
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
            Txt = "M - " & DRM("male") & " F - " & DRM("female") & " C - " & DRM("child")
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
            ' Txt is reset to ":" so the advance below moves one line even when no group name is
            ' printed; nogroupname 0 allows the name.
            Txt = ":"
            If DS.Tables("guest").Rows(0).Item("grpname").ToString.Trim <> "" Then
                If DS.Tables("billhist1").Rows(0).Item("nogroupname") = 0 Then
                    Txt = "Group Name"
                    e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
                    Txt = ":"
                    e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
                    Txt = DS.Tables("guest").Rows(0).Item("grpname").ToString.Trim
                    e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
                End If
            End If
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Else
            Dim DRM As DataRow
            DRM = GetDR("select sum(male) male,sum(female) female ,sum(child) child from guest where brno in ( select brno from billhist1 where cno=" & G_GCNo & ")", 0, 1000000)
            Txt = "PAX : " & "M" & DRM("male") & " F" & DRM("female") & " C" & DRM("child")
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)


            If DS.Tables("guest").Rows(0).Item("grpname").ToString.Trim <> "" Then
                Txt = "Group Name : " & DS.Tables("guest").Rows(0).Item("grpname").ToString.Trim
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
            End If
            ' One line advance covers both the PAX text and the group name drawn on the same row.
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
        End If

        Txt = "Entry No(s)"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = ":"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)

        ' Wraps the entry list into chunks of about 200 units: characters are added one at a time,
        ' and the chunk is drawn once it passes 200 or the text runs out. Each drawn line
        ' therefore ends with the character that crossed 200. An empty list draws nothing and does
        ' not advance X1.
        Dim N2 As String = DS.Tables("eno").Rows(0).Item("eno")
        Txt = ""
        Do Until N2.Length = 0
            Txt = Txt & N2.Substring(0, 1)
            N2 = N2.Substring(1)
            TW = e.Graphics.MeasureString(Txt, mFont).Width
            If TW > 200 Or N2 = "" Then
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
                X1 += e.Graphics.MeasureString(Txt, mFont).Height
                Txt = ""
            End If
        Loop
        FontName = "Tahoma"
        Fontsize = 9
        FS = FontStyle.Regular
        mFont = New Font(FontName, Fontsize, FS)
        Txt = "Room  No(s)"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = ":"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        ' Room numbers wrap the same way.
        N2 = DS.Tables("eno").Rows(0).Item("rno")
        Txt = ""
        Do Until N2.Length = 0
            Txt = Txt & N2.Substring(0, 1)
            N2 = N2.Substring(1)
            TW = e.Graphics.MeasureString(Txt, mFont).Width
            If TW > 200 Or N2 = "" Then
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
                X1 += e.Graphics.MeasureString(Txt, mFont).Height
                Txt = ""
            End If
        Loop
        Txt = "Rent"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = ":"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Txt = Format(DS.Tables("guest").Rows(0).Item("rent"), "#0.00")
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height

        DR = GetDR("select * from room where rno=" & DS.Tables("guest").Rows(0).Item("rno"), 0, 1000000)
        Txt = "Room Type"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = ":"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        ' If no room row comes back, reading roomtype fails and "Nothing" is printed.
        Try
            Txt = DR("roomtype")
        Catch ex As Exception
            Txt = "Nothing"
        End Try

        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height

        ' XCho keeps the Food Plan row's height, so the company or travel agent name prints at the
        ' left of that row.
        Dim XCho As Integer
        XCho = X1
        DR = GetDR("select * from gfoodplan where plantype=" & DS.Tables("guest").Rows(0).Item("foodplan"), 0, 1000000)
        Txt = "Food Plan"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = ":"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Txt = DR("name")
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height

        FontName = "Tahoma"
        Fontsize = 9
        FS = FontStyle.Regular
        mFont = New Font(FontName, Fontsize, FS)
        ' A company value of 0 or null means no company line is printed.
        If GiveNull(DS.Tables("guest").Rows(0).Item("company"), 0, 0) <> 0 Then
            ExecuteSQLDs(DS, "select * from gcompany where comno=" & DS.Tables("guest").Rows(0).Item("company"), "gco", 10000000, 0, "org")
            Txt = "Company/Travel Agent : " & DS.Tables("gco").Rows(0).Item("name").ToString.Trim
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, LMargin, XCho)
        End If
        e.Graphics.DrawLine(Pens.Black, New Point(LMargin, X1), New Point(RE, X1))

        FontName = "Tahoma"
        Fontsize = 9
        FS = FontStyle.Bold + FontStyle.Underline
        mFont = New Font(FontName, Fontsize, FS)
        X1 += 5

        W1 = LMargin + C1
        ' Headings match the row layout: the date and SAC code appear only in format 0. The
        ' space-padded Debits, Credits and Balance labels are right-aligned on C3, C4 and C5, so
        ' each visible word ends short of the amounts' right edge.
        If RSSETTING("newbillformat3") = 0 Then
            Txt = "Txn.Date"
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        End If
        If RSSETTING("newbillformat3") = 0 Then
            W1 = C11
            Txt = "SAC Code "
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        End If
        W1 = C2

        Txt = "Description"
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = "Debits          "
        W1 = C3 - (e.Graphics.MeasureString(Txt, mFont).Width)
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        W1 = C3
        Txt = "Credits         "
        W1 = C4 - (e.Graphics.MeasureString(Txt, mFont).Width)
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)

        Txt = "Balance         "
        W1 = C5 - (e.Graphics.MeasureString(Txt, mFont).Width)
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        W1 = W1 + (e.Graphics.MeasureString(Txt, mFont).Width)
        ' X1 ends a line plus 7 units below the headings, under a rule; PrintCreatedBill draws its
        ' first row from there.
        X1 += (e.Graphics.MeasureString(Txt, mFont).Height + 2)
        X1 += 5
        e.Graphics.DrawLine(Pens.Black, New Point(LMargin, X1), New Point(RE, X1))
        Dim FooterLogin As Integer = 100
        ' The footer image spans the full page width, 150 tall, starting 250 above the page
        ' bottom; both format branches draw it the same way.
        If G_Bill_LH <> "Y" Then
            If G_Footer2 <> 0 Then
                If Not IsDBNull(DS.Tables("company").Rows(0).Item("footerdata")) Then
                    Mlogo = DS.Tables("company").Rows(0).Item("footerdata")
                    Dim mm As New MemoryStream(Mlogo)
                    Dim footerimage As Image = Image.FromStream(mm)

                    If RSSETTING("newbillformat3") = 0 Then
                        If footerimage IsNot Nothing Then
                            If footerimage.Width > 0 Then
                                If footerimage.Height > 0 Then e.Graphics.DrawImage(footerimage, 0, e.PageBounds.Height - 250, e.PageBounds.Width, 150)
                            End If
                        End If
                    Else
                        If footerimage IsNot Nothing Then
                            If footerimage.Width > 0 Then
                                If footerimage.Height > 0 Then e.Graphics.DrawImage(footerimage, 0, e.PageBounds.Height - 250, e.PageBounds.Width, 150)
                            End If
                        End If
                    End If
                    footerimage.Dispose()
                    mm.Dispose()
                End If
            End If
        End If
        FontName = "Tahoma"
        Fontsize = 8
        FS = FontStyle.Regular
        mFont = New Font(FontName, Fontsize, FS)
        ' The footer text sits 100 above the page bottom, or at 450 for format 2. TX1 then marks
        ' the line just under it, where the rule and company details go.
        Txt = DS.Tables("company").Rows(0).Item("g_finalbillul")
        If Not RSSETTING("newbillformat3") = 2 Then
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, LMargin, e.PageBounds.Height - FooterLogin)
            TX1 = e.Graphics.MeasureString(Txt, mFont).Height + e.PageBounds.Height - FooterLogin
        Else
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, LMargin, 550 - FooterLogin)
            TX1 = e.Graphics.MeasureString(Txt, mFont).Height + 550 - FooterLogin
        End If

        e.Graphics.DrawLine(Pens.Black, New Point(LMargin, TX1), New Point(RE, TX1))
        FS = FontStyle.Bold
        mFont = New Font(FontName, Fontsize, FS)
        Txt = ""
        Txt = DS.Tables("company").Rows(0).Item("name").ToString.Trim
        ' The name, address, phone, email and website parts are joined only where non-empty, with
        ' commas or dashes between them, and each line is centred.
        If DS.Tables("company").Rows(0).Item("info1").trim <> "" Then Txt += "," + DS.Tables("company").Rows(0).Item("info1").trim
        If Txt <> "" Then e.Graphics.DrawString(Txt, mFont, Brushes.Black, (e.PageBounds.Width - e.Graphics.MeasureString(Txt, mFont).Width) / 2, TX1)
        TX1 += e.Graphics.MeasureString(Txt, mFont).Height
        FS = FontStyle.Regular
        mFont = New Font(FontName, Fontsize, FS)
        Txt = ""
        If DS.Tables("company").Rows(0).Item("add1").trim <> "" Then Txt += DS.Tables("company").Rows(0).Item("add1").trim
        If DS.Tables("company").Rows(0).Item("add2").trim <> "" Then Txt += "," + DS.Tables("company").Rows(0).Item("add2").trim
        If GiveNull(DS.Tables("company").Rows(0).Item("add3"), "", 0).trim <> "" Then Txt += "," + DS.Tables("company").Rows(0).Item("add3").trim
        If DS.Tables("company").Rows(0).Item("city").trim <> "" Then Txt += "," + DS.Tables("company").Rows(0).Item("city").trim
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, (e.PageBounds.Width - e.Graphics.MeasureString(Txt, mFont).Width) / 2, TX1)
        TX1 += e.Graphics.MeasureString(Txt, mFont).Height
        Txt = ""
        If DS.Tables("company").Rows(0).Item("phone").trim <> "" Then Txt += "P : " & DS.Tables("company").Rows(0).Item("phone").trim
        If DS.Tables("company").Rows(0).Item("email").trim <> "" Then
            If Txt <> "" Then Txt += "-"
            Txt += "E : " & DS.Tables("company").Rows(0).Item("email").trim
        End If
        If DS.Tables("company").Rows(0).Item("website").trim <> "" Then
            If Txt <> "" Then Txt += "-"
            Txt += " W : " & DS.Tables("company").Rows(0).Item("website").trim
        End If
        If Txt <> "" Then e.Graphics.DrawString(Txt, mFont, Brushes.Black, (e.PageBounds.Width - e.Graphics.MeasureString(Txt, mFont).Width) / 2, TX1)
        TX1 += e.Graphics.MeasureString(Txt, mFont).Height

        If RSSETTING("msme") <> "" Then
            Txt = "MSME NO.:" & RSSETTING("msme")
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, (e.PageBounds.Width - e.Graphics.MeasureString(Txt, mFont).Width) / 2, TX1)
        End If

        FontName = "arial"
        Fontsize = 9
        FS = FontStyle.Regular
        mFont = New Font(FontName, Fontsize, FS)
        ' BPGNo is reset only in CreateBill, so in continuous mode it counts pages across all
        ' bills of the run; the count is printed only in that mode.
        BPGNo += 1
        Txt = "www.jallelinsoftware.example" & IIf(DOCont, " Book Page No." & BPGNo, "")
        e.Graphics.DrawString(Txt, mFont, Brushes.DarkGray, LMargin, TX1)
        br.Dispose()

    End Sub
    ''' <summary>
    ''' Shared font, reassigned throughout drawing; each method sets it before drawing its first
    ''' text.
    ''' </summary>
    Dim mFont As Font = New Font("Tahoma Narrow", 9)
    Dim mFontSize As Integer = 8
    ''' <summary>
    ''' True for a continuous run started with a nonzero ContPrint.
    ''' </summary>
    Private DOCont As Boolean
    ''' <summary>
    ''' True when the next page starts a new bill in continuous mode.
    ''' </summary>
    Private DoCont1 As Boolean
    ''' <summary>
    ''' False after the consolidation box is drawn or deferred; the deferred case makes the next
    ''' page start with the header.
    ''' </summary>
    Private ConYES As Boolean

    ''' <summary>
    ''' Index of the current bill in DSCont table "1".
    ''' </summary>
    Dim GCBNO As Integer
    ''' <summary>
    ''' Running balance: "C" rows add to it and "D" rows subtract.
    ''' </summary>
    Private mAmt As Decimal
    ''' <summary>
    ''' Left edge of all left-aligned text and rules.
    ''' </summary>
    Private LMargin As Integer = 60
    Private TMargin As Integer = 40
    Private RMargin As Integer = 60
    ''' <summary>
    ''' Right edge, set on each page as the page width minus RMargin.
    ''' </summary>
    Private RE As Integer
    Dim Txt As String
    Dim C1, C11, C2, C3, C4, C5 As Integer
    ''' <summary>
    ''' X1 is the current vertical position, and W1 the horizontal position of the next string.
    ''' </summary>
    Private X1, W1, StartX1, Y1, TW, TH As Integer
    Private W2, TX1, TW2 As Integer
    Private DR As DataRow
    Dim mFontStyle As FontStyle
    Private rectF1 As New RectangleF(10, 10, 10, 10)
    Private ePen As New Pen(Brushes.Black)
    Private FS As FontStyle
    Dim F As Font
    ''' <summary>
    ''' Shared by both methods; each query loads into its named table, and readers see the most
    ''' recent load.
    ''' </summary>
    Private DS As New DataSet
    Private FontName As String
    Private Fontsize As Integer
    ''' <summary>
    ''' Page number within the current bill, starting at 0.
    ''' </summary>
    Dim PGNo As Integer
    ''' <summary>
    ''' Rows per page, computed on each page call.
    ''' </summary>
    Dim TLines As Integer
    Dim TotalPages As Integer
    Dim J As Integer
    ''' <summary>
    ''' Bottom limit of the rows area, set in CreateBill.
    ''' </summary>
    Dim BM As Integer
    ''' <summary>
    ''' DRT totals the "C" amounts and CRT the "D" amounts; both feed the settlement line.
    ''' </summary>
    Dim DRT, CRT As Decimal
    Private PD1 As Printing.PrintDocument = New PrintDocument()
    Private PPCC As Integer
    ''' <summary>
    ''' Page counter shown in continuous mode.
    ''' </summary>
    Dim BPGNo As Integer
End Module
