' Prints a proforma invoice as a running ledger of a guest's stay. CreatePF loads the ledger rows
' into the shared DataSet through a stored procedure, then either returns a PrintDocument wired to
' two handlers or prints it straight away. ResetCreatedPF clears the running state at BeginPrint,
' and PrintCreatedPF draws one page per PrintPage event. Each page starts with CreatePFHeader,
' which queries the company, guest, room and plan data and draws the letterhead, stay details,
' column headings and footer, leaving the shared X1 at the first ledger line. Module-level fields
' carry the row pointer J, the page number and the running balance from page to page, so the
' handlers depend on CreatePF having run first.
Option Compare Text
Imports System.Drawing.Printing
Imports System.IO
Module ModuleCreateProforma
    Dim DSCont As New DataSet
    Dim DOCont As Boolean
    Dim GCBNO As Integer
    ''' <summary>
    ''' DS is shared by every routine here: CreatePF fills its "bill" table, and CreatePFHeader adds
    ''' the billhist1, guest, company and gco tables to it on each page.
    ''' </summary>
    Dim DS As New DataSet, mAmt As Decimal, mFont As New System.Drawing.Font("Tahoma Narrow", 9), mFontSize As Integer = 8, Txt As String
    ''' <summary>
    ''' C1 is the date's offset from LMargin and C2 is the description's left edge; C3, C4 and C5
    ''' are the right edges that the Debits, Credits and Balance figures are aligned against.
    ''' </summary>
    Dim C1 As Int32, C2 As Int32, C3 As Int32, C4 As Int32, C5 As Int32
    ''' <summary>
    ''' X1 is the running vertical position on the page; the header sets it and each ledger row
    ''' advances it.
    ''' </summary>
    Dim X1 As Int32, W1 As Int32, StartX1 As Int32, Y1 As Int32, RE As Int32, TW As Int32, TH As Int32, W2 As Int32, TX1 As Int32, TW2 As Int32
    Dim LMargin As Int32 = 60, TMargin As Int32 = 40, RMargin As Int32 = 60, rectF1 As New System.Drawing.RectangleF(10, 10, 10, 10), ePen As New System.Drawing.Pen(System.Drawing.Brushes.Black)
    Dim DR As DataRow, mFontStyle As FontStyle, F As Font, FS As FontStyle, FontName As String, Fontsize As Integer, PGNo As Int32, TLines As Integer, TotalPages As Integer, J As Integer
    ''' <summary>
    ''' BM is the bottom limit used to work out how many ledger rows fit on a page; DRT and CRT
    ''' accumulate the amounts printed in the Debits and Credits columns.
    ''' </summary>
    Dim BM As Int32, DRT As Decimal, CRT As Decimal
    Dim PPCC As Integer
    Dim PD1 As New PrintDocument
    Dim STRGNo As String
    Dim STRRNo As String

    Public Function CreatePF(ByVal TGNO As String, ByVal TTemp As String, ByVal TCompany As String, ByVal TSplit As Char, ByVal TDT As String, ByVal TRNO As String, Optional Direct2Print As Integer = 0, Optional FName As String = "") As PrintDocument
        ' Column positions are in page units (hundredths of an inch) and are set again on every
        ' call.
        C1 = 30 : C2 = 180 : C3 = 550 : C4 = 650 : C5 = 750
        ' The guest and room number lists are kept for the header, which runs later inside the
        ' print events.
        STRGNo = TGNO
        STRRNo = TRNO

        ' The A4 branch keeps these 850 x 1100 dimensions and only renames the size; the other
        ' format takes its height from the paperheight setting.
        Dim MyPaperSize As New PaperSize("A4", 850, 1100) 'width-height=100th of inche

        If RSSETTING("newbillformat3") = 0 Then
            MyPaperSize.PaperName = PaperKind.A4
        Else
            MyPaperSize = New PaperSize("A5", 850, RSSETTING("paperheight")) 'width-height=100th of inche
            MyPaperSize.PaperName = PaperKind.A5
        End If


        ' A fresh document is made on each call, so no handlers from an earlier call are attached
        ' to it.
        PD1 = New PrintDocument
        PD1.DefaultPageSettings.PaperSize = MyPaperSize
        ' PrintPage draws one page per event; BeginPrint resets the counters, so previewing and
        ' then printing the same document both start from the first row.
        AddHandler PD1.PrintPage, AddressOf PrintCreatedPF
        AddHandler PD1.BeginPrint, AddressOf ResetCreatedPF

        ' Reset here as well, so the totals are zero even before the first BeginPrint fires.
        mAmt = 0 : CRT = 0 : DRT = 0 : PGNo = 1 : J = 0

        ' With a footer image the row area stops at 750 instead of 900, leaving room for the
        ' picture drawn 250 units above the page bottom.
        If G_Footer2 <> 0 Then
            BM = 750
        Else
            BM = 900
        End If

        ' Single quotes in the text arguments are doubled so they stay inside their SQL literals;
        ' the procedure's rows land in the "bill" table that PrintCreatedPF walks.
        ExecuteSQLDs(DS, "exec createproforma '" & Replace(TGNO, "'", "''") & "','" & Replace(TCompany, "'", "''") & "','" & Replace(TSplit, "'", "''") & "','" & Replace(TDT, "'", "''") & "'," & TTemp & "," & RSSETTING("newbillformat3"), "bill", 10000000, 0, "org")

        ' Mode 0 hands the unprinted document back to the caller, for example for preview; any
        ' other value prints at once, and the function then ends without returning a document.
        If Direct2Print = 0 Then
            Return PD1
        Else
            ' Mode 2 prints to the file FName through Microsoft Print to PDF, as CreateBill's mode 2 does.
            If Direct2Print = 2 Then
                PD1.PrinterSettings.PrinterName = "Microsoft Print to PDF"
                ' If the PDF printer is not installed, the user is told and nothing is printed.
                If Not PD1.PrinterSettings.IsValid Then MsgBox("It needs Microsoft Print to PDF Printer") : Return Nothing
                PD1.DocumentName = FName
                PD1.PrinterSettings.PrintFileName = FName
                PD1.PrinterSettings.PrintToFile = True
            End If
            ' Print runs the BeginPrint and PrintPage handlers synchronously, so the handlers can
            ' be detached as soon as it returns.
            PD1.Print()
            RemoveHandler PD1.PrintPage, AddressOf PrintCreatedPF
            RemoveHandler PD1.BeginPrint, AddressOf ResetCreatedPF
        End If
    End Function
    ''' <summary>
    ''' Runs at BeginPrint: it zeroes the balance, the totals and the page number and moves the row
    ''' pointer J back to the first ledger row.
    ''' </summary>
    Private Sub ResetCreatedPF(ByVal sender As Object, ByVal e As PrintEventArgs)
        mAmt = 0 : CRT = 0 : DRT = 0 : PGNo = 1 : J = 0
    End Sub
    ''' <summary>
    ''' Draws one page: the header, then up to TLines ledger rows starting at row J, then either a
    ''' continuation note or the closing caption. Setting HasMorePages makes the framework call it
    ''' again for the next page, with J pointing at the next unprinted row.
    ''' </summary>
    Friend Sub PrintCreatedPF(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        RE = e.PageBounds.Width - RMargin

        Dim PF As Boolean = True
        Dim h = ""
        FontName = "Tahoma" : Fontsize = 9 : FS = System.Drawing.FontStyle.Regular
        mFont = New Font(FontName, Fontsize, FS)


        Txt = "test"
        ' Rows per page come from the space between 350 units and BM, divided by the height of one
        ' text line. For example, with BM 900 and a 15-unit line, TLines = Floor(550 / 15) = 36,
        ' and 80 rows give TotalPages = Ceiling(80 / 36) = 3.
        TLines = Math.Floor((BM - 350) / e.Graphics.MeasureString(Txt, mFont).Height)
        TotalPages = Math.Ceiling(DS.Tables("bill").Rows.Count / TLines)

        ' Published through a global for other code; it is recomputed on each page.
        G_FinalBillTotalPgs = TotalPages

        Dim I As Integer
        For I = J To J + TLines - 1
            If I > DS.Tables("bill").Rows.Count - 1 Then Exit For
            ' PF limits the header to the first row drawn on a page; if no rows are left, no
            ' header is drawn and only the closing text appears.
            If PF = True Then CreatePFHeader(sender, e)
            PF = False

            FontName = "Tahoma" : Fontsize = 9 : FS = System.Drawing.FontStyle.Regular
            mFont = New Font(FontName, Fontsize, FS)


            ' h starts empty on each page, so the date is printed on a page's first row and
            ' afterwards only when it differs from the row above.
            Txt = Format(DS.Tables("bill").Rows(I)("txndt"), "dd MMM yyyy")
            If Txt <> h Then
                h = Txt
                W1 = LMargin + C1
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            End If

            Txt = DS.Tables("bill").Rows(I)("narration")
            W1 = C2
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)

            ' Type C amounts go right-aligned under Debits at C3 and raise the balance; type D
            ' amounts go under Credits at C4 and lower it. A row of any other type prints no
            ' amount and leaves the balance unchanged.
            If DS.Tables("bill").Rows(I)("amttyp") = "C" Then
                DRT += DS.Tables("bill").Rows(I)("amt")
                mAmt += DS.Tables("bill").Rows(I)("amt")
                Txt = Format(DS.Tables("bill").Rows(I)("amt"), "#0.00").Trim
                W1 = C3 - e.Graphics.MeasureString(Txt, mFont).Width
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            End If
            If DS.Tables("bill").Rows(I)("amttyp") = "D" Then
                CRT += DS.Tables("bill").Rows(I)("amt")
                mAmt -= DS.Tables("bill").Rows(I)("amt")
                Txt = Format(DS.Tables("bill").Rows(I)("amt"), "#0.00").Trim
                W1 = C4 - e.Graphics.MeasureString(Txt, mFont).Width
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            End If

            ' The balance prints unsigned with a suffix. After C 1000.00 and D 1500.00, mAmt is
            ' -500 and the text is "500.00 Cr"; zero or above prints "Dr".
            Txt = Format(Math.Abs(mAmt), "#0.00").Trim & IIf(mAmt < 0, " Cr", " Dr")
            W1 = C5 - e.Graphics.MeasureString(Txt, mFont).Width
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            ' The height of one balance line is the row pitch.
            X1 += e.Graphics.MeasureString(Txt, mFont).Height

        Next


        J = I
        ' When rows remain, the page is ruled off, the next page number is announced and another
        ' PrintPage call is requested.
        If J <= DS.Tables("bill").Rows.Count - 1 Then
            e.Graphics.DrawLine(Pens.Black, New Point(LMargin, X1), New Point(RE, X1)) : X1 += 2
            Txt = "....Continued in Page No." & PGNo + 1
            W1 = RE - e.Graphics.MeasureString(Txt, mFont).Width
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            e.HasMorePages = True
            PGNo += 1
        Else
            ' The last page ends with this caption right-aligned under the final row.
            Txt = "Cashier/Front Offce Manager"
            W1 = RE - e.Graphics.MeasureString(Txt, mFont).Width
            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
            e.HasMorePages = False
        End If
    End Sub
    ''' <summary>
    ''' Draws everything on a page except the ledger rows and leaves X1 just below the column
    ''' headings. It reloads the company, guest and billhist1 tables on every page and reads STRGNo
    ''' and STRRNo from CreatePF and RE from PrintCreatedPF.
    ''' </summary>
    Friend Sub CreatePFHeader(sender As Object, e As PrintPageEventArgs)
        ' The title font comes from settings; FontStyle.Italic is 2, so adding 2 combines italic
        ' with whatever style fbfbold gives.
        FS = RSSETTING("fbfbold") + IIf(RSSETTING("fbfitalic") = 1, 2, 0) : FontName = RSSETTING("fbfname") : Fontsize = RSSETTING("fbfsize") : F = New Font(FontName, Fontsize, FS)

        FontName = "Tahoma" : Fontsize = 9 : FS = System.Drawing.FontStyle.Bold : Dim myBrush As New SolidBrush(System.Drawing.Color.FromName(RSSETTING("fbfcolor"))) : Dim imagebytearray As Byte() = {}
        ' X1 starts at the top margin; StartX1 and Y1 keep that starting point.
        X1 = e.PageBounds.Top + TMargin : StartX1 = X1 : Y1 = X1


        ExecuteSQLDs(DS, "select * from " & TempNEWP, "billhist1", 10000000, 0, "org")

        ' STRGNo goes into an IN list, so it can name several guest numbers. Only the first
        ' matching guest row supplies the details below, while the PAX query sums over all of
        ' them.
        ExecuteSQLDs(DS, "select top 1 * from guest where gno in (" & STRGNo & ")", "guest", 10000000, 0, "org")
        ExecuteSQLDs(DS, "select *,(select logodata from companylogo where company=company.company) logodata,(select footerdata from companylogo where company=company.company) footerdata  from company where company=" & m_Company, "company", 10000000, 0, "org")

        ' This centres the 70 x 70 logo horizontally.
        W1 = (e.PageBounds.Width - 70) / 2

        If G_LOGO = 1 Then
            ' A missing or unreadable logo is skipped silently and the page carries on.
            Try
                imagebytearray = DS.Tables("company").Rows(0)("logodata")
                Dim oMS As New System.IO.MemoryStream(imagebytearray)
                Dim oImg As Image = Image.FromStream(oMS)
                e.Graphics.DrawImage(oImg, W1, X1, 70, 70)
                oMS.Dispose()
                oImg.Dispose()
            Catch ex As Exception
            End Try
        End If

        ' Only the A4 format moves down past the logo before the company name.
        If RSSETTING("newbillformat3") = 0 Then
            X1 += 72
        End If


        Txt = DS.Tables("company").Rows(0)("name").trim : W1 = (e.PageBounds.Width - e.Graphics.MeasureString(Txt, F).Width) / 2 : e.Graphics.DrawString(Txt, F, myBrush, W1, X1)
        X1 += e.Graphics.MeasureString(Txt, F).Height

        FS = System.Drawing.FontStyle.Regular
        mFont = New Font(FontName, Fontsize, FS)

        ' The details block starts at a fixed position from GetBillX1, however much height the
        ' logo and name took.
        X1 = GetBillX1()


        e.Graphics.DrawLine(Pens.Black, New Point(LMargin, X1), New Point(RE, X1))
        FS = System.Drawing.FontStyle.Bold : mFont = New Font("Tahoma", 7, FS)
        Txt = DS.Tables("company").Rows(0)("lic1").trim

        ' The licence lines and the currency note are right-aligned at RE on fixed rows 12 units
        ' apart: 137, 149 and 161 in the A4 format, and 37, 49 and 61 otherwise.
        tw = e.Graphics.MeasureString(Txt, mFont).Width : TH = e.Graphics.MeasureString(Txt, mFont).Height : W2 = RE - TW

        If RSSETTING("newbillformat3") = 0 Then
            Y1 = 137
        Else
            Y1 = 37
        End If


        e.Graphics.DrawString(Txt, mFont, Brushes.Black, W2, Y1)

        If RSSETTING("newbillformat3") = 0 Then
            Y1 = 149
        Else
            Y1 = 49
        End If
        Txt = DS.Tables("company").Rows(0)("lic2").trim : tw = e.Graphics.MeasureString(Txt, mFont).Width : TH = e.Graphics.MeasureString(Txt, mFont).Height : W2 = RE - TW : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W2, Y1)

        If RSSETTING("newbillformat3") = 0 Then
            Y1 = 161
        Else
            Y1 = 61
        End If
        Txt = "Amount in " & G_Currency1 : TW = e.Graphics.MeasureString(Txt, mFont).Width : TH = e.Graphics.MeasureString(Txt, mFont).Height : W2 = RE - TW : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W2, Y1)
        Y1 += TH

        FontName = "Tahoma" : Fontsize = 9 : FS = System.Drawing.FontStyle.Regular : mFont = New Font(FontName, Fontsize, FS)

        ' TX1 keeps the top of the guest block so the right-hand column can start at the same
        ' height.
        X1 += 5 : TX1 = X1 : W1 = LMargin : TW2 = 0
        ' This first string is only measured; the string drawn below also trims the name.
        Txt = DS.Tables("guest").Rows(0)("address").ToString.Trim & "." & DS.Tables("guest").Rows(0)("name").ToString
        TW2 = e.Graphics.MeasureString(Txt, mFont).Width
        Txt = DS.Tables("guest").Rows(0)("address").ToString.Trim & "." & DS.Tables("guest").Rows(0)("name").ToString.Trim : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : X1 += e.Graphics.MeasureString(Txt, mFont).Height

        Txt = DS.Tables("guest").Rows(0)("add1").ToString.Trim : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Txt = DS.Tables("guest").Rows(0)("add2").ToString.Trim : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Txt = DS.Tables("guest").Rows(0)("add3").ToString.Trim : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Txt = DS.Tables("guest").Rows(0)("city").ToString.Trim : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : X1 += e.Graphics.MeasureString(Txt, mFont).Height

        Txt = DS.Tables("guest").Rows(0)("state").ToString.Trim : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : X1 += e.Graphics.MeasureString(Txt, mFont).Height

        mFont = New Font(FontName, Fontsize, FS, GraphicsUnit.Point)

        ' In the right-hand column the labels start at 440 and the colon sits at TW2 = 576, with
        ' values 7 units after it.
        W1 = 440 : X1 = TX1 : TW2 = 400 + 100 + 76

        FontName = "Tahoma" : Fontsize = 9 : FS = System.Drawing.FontStyle.Regular : mFont = New Font(FontName, Fontsize, FS)

        Txt = "Bill No." : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Txt = "Proforma Invoice" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height


        If RSSETTING("newbillformat3") = 0 Then
            ' The A4 format leaves a blank line before the bill date.
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
            Txt = "Bill Date." : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)

            ' The bill date is the txndt of the first billhist1 row.
            Txt = Format(DS.Tables("billhist1").Rows(0)("txndt"), "dd/MM/yyyy") : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Else
            Txt = "Dated : " & Format(DS.Tables("billhist1").Rows(0)("txndt"), "dd/MM/yyyy") : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 100, X1)
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
        End If



        Txt = "Arrival Date & Time " : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Txt = Format(DS.Tables("guest").Rows(0)("ci_date"), "dd/MM/yyyy HH:mm tt") : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height

        Txt = "Departure Date & Time " : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        ' The departure shown is the moment of printing.
        Txt = Format(Now(), "dd/MM/yyyy HH:mm tt") : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height

        If RSSETTING("newbillformat3") = 0 Then
            Txt = "PAX "
            ' PAX totals the male, female and child counts across every guest number in STRGNo.
            Dim PaxDR = GetDR("select sum(male) male,sum(female) female ,sum(child) child from guest where gno in (" & STRGNo & ")", 0, 1000000)

            e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
            Txt = "M - " & PaxDR("male") & " F - " & PaxDR("female") & " C - " & PaxDR("child") : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
            X1 += e.Graphics.MeasureString(Txt, mFont).Height

            ' Txt is preset so that X1 still moves down one line when there is no group name,
            ' keeping the rows below in place.
            Txt = ":"
            If DS.Tables("guest").Rows(0)("grpname").ToString.Trim <> "" Then
                Txt = "Group Name" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
                Txt = DS.Tables("guest").Rows(0)("grpname").ToString.Trim : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
            End If
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
        Else
            Dim PaxDR = GetDR("select sum(male) male,sum(female) female ,sum(child) child from guest where gno in (" & STRGNo & ")", 0, 1000000)

            Txt = "PAX : M" & PaxDR("male") & " F" & PaxDR("female") & " C" & PaxDR("child") : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)

            If DS.Tables("guest").Rows(0)("grpname").ToString.Trim <> "" Then

                Txt = "Group Name : " & DS.Tables("guest").Rows(0)("grpname").ToString.Trim
                e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)

            End If
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
        End If


        Txt = "Entry No(s)" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Dim mtg = VH.v7

        ' Entry numbers are wrapped one character at a time: the piece is drawn and a new line
        ' started once it is wider than 200 units or the text runs out, so a line can pass 200 by
        ' one character. With no entry numbers, X1 still advances one line.
        If mtg.Length > 0 Then
            Txt = ""
            While mtg.Length > 0
                Txt += mtg.Substring(0, 1) : mtg = mtg.Substring(1)
                TW = e.Graphics.MeasureString(Txt, mFont).Width
                If TW > 200 Or mtg = "" Then e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1) : X1 += e.Graphics.MeasureString(Txt, mFont).Height : Txt = ""
            End While
        Else
            X1 += e.Graphics.MeasureString(Txt, mFont).Height
        End If

        FontName = "Tahoma" : Fontsize = 9 : FS = System.Drawing.FontStyle.Regular : mFont = New Font(FontName, Fontsize, FS)


        Txt = "Room  No(s)" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Dim RNos = STRRNo

        Txt = ""
        ' Room numbers wrap the same way, but an empty STRRNo draws nothing and adds no line.
        While RNos.Length > 0
            Txt += RNos.Substring(0, 1) : RNos = RNos.Substring(1)
            TW = e.Graphics.MeasureString(Txt, mFont).Width
            If TW > 200 Or RNos = "" Then e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1) : X1 += e.Graphics.MeasureString(Txt, mFont).Height : Txt = ""
        End While

        Txt = "Rent" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Txt = Format(DS.Tables("guest").Rows(0)("rent"), "#0.00") : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height

        ' The room type comes from the room of the first guest row.
        Dim DR = GetDR("select * from room where rno=" & DS.Tables("guest").Rows(0)("rno"), 0, 1000000)
        Txt = "Room Type" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Txt = DR("roomtype") : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height

        ' Y2 keeps the Food Plan row's height so the company or travel agent name can be drawn on
        ' that same line at the left margin.
        Dim Y2 = X1

        DR = GetDR("select * from gfoodplan where plantype=" & DS.Tables("guest").Rows(0)("foodplan"), 0, 1000000)
        Txt = "Food Plan" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : Txt = ":" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2, X1)
        Txt = DR("name") : e.Graphics.DrawString(Txt, mFont, Brushes.Black, TW2 + 7, X1)
        X1 += e.Graphics.MeasureString(Txt, mFont).Height


        ''OTHER DETAILS
        FontName = "Tahoma" : Fontsize = 9 : FS = System.Drawing.FontStyle.Regular : mFont = New Font(FontName, Fontsize, FS)

        ' Only a guest with a non-zero company number (a null counts as 0) gets the Company/Travel
        ' Agent line.
        If GiveNull(DS.Tables("guest").Rows(0)("company"), 0, 0) <> 0 Then
            ExecuteSQLDs(DS, "select * from gcompany where comno=" & DS.Tables("guest").Rows(0)("company"), "gco", 10000000, 0, "org")
            Txt = "Company/Travel Agent : " & DS.Tables("gco").Rows(0)("name").ToString.Trim : e.Graphics.DrawString(Txt, mFont, Brushes.Black, LMargin, Y2)
        End If


        'ledgeritems
        e.Graphics.DrawLine(Pens.Black, New Point(LMargin, X1), New Point(RE, X1))
        ' The column headings are padded with trailing spaces, so when they are right-aligned to
        ' C3, C4 and C5 the visible words sit left of the figures below them.
        FontName = "Tahoma" : Fontsize = 9 : FS = System.Drawing.FontStyle.Bold + FontStyle.Underline : mFont = New Font(FontName, Fontsize, FS) : X1 += 5

        W1 = LMargin + C1 : Txt = "Txn.Date" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        W1 = C2 : Txt = "Description" : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = "Debits          " : W1 = C3 - e.Graphics.MeasureString(Txt, mFont).Width : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        W1 = C3 : Txt = "Credits         " : W1 = C4 - e.Graphics.MeasureString(Txt, mFont).Width : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1)
        Txt = "Balance         " : W1 = C5 - e.Graphics.MeasureString(Txt, mFont).Width : e.Graphics.DrawString(Txt, mFont, Brushes.Black, W1, X1) : W1 += e.Graphics.MeasureString(Txt, mFont).Width
        ' X1 ends just under this rule, where PrintCreatedPF draws the first ledger row.
        X1 += e.Graphics.MeasureString(Txt, mFont).Height + 2 : X1 += 5 : e.Graphics.DrawLine(Pens.Black, New Point(LMargin, X1), New Point(RE, X1)) '------TO LINE------------------------------------------------------------------------------------

        Dim FC As Integer = 100

        ' The footer image spans the full width, 150 units high, starting 250 units above the page
        ' bottom; the smaller BM chosen in CreatePF when this image is on shortens the row area.
        If G_Footer2 <> 0 Then
            imagebytearray = DS.Tables("company").Rows(0)("footerdata")
            Dim oMS As New System.IO.MemoryStream(imagebytearray)
            Dim oImg As Image = Image.FromStream(oMS)
            e.Graphics.DrawImage(oImg, 0, e.PageBounds.Height - 250, e.PageBounds.Width, 150)
            oImg.Dispose()
            oMS.Dispose()
        End If

        ' The bottom block holds the company's g_finalbillul text 100 units above the page bottom
        ' with a rule under it, then the centred name, address and contact lines stacked downward
        ' from TX1.
        FontName = "Tahoma" : Fontsize = 8 : FS = System.Drawing.FontStyle.Regular : mFont = New Font(FontName, Fontsize, FS)
        Txt = DS.Tables("company").Rows(0)("g_finalbillul") : e.Graphics.DrawString(Txt, mFont, Brushes.Black, LMargin, e.PageBounds.Height - FC)
        TX1 = e.Graphics.MeasureString(Txt, mFont).Height + e.PageBounds.Height - FC
        e.Graphics.DrawLine(Pens.Black, New Point(LMargin, TX1), New Point(RE, TX1))


        FS = System.Drawing.FontStyle.Bold : mFont = New Font(FontName, Fontsize, FS)
        ' The name and info1 are joined with a comma; each address part is added only when
        ' non-blank, and GiveNull guards add3 against null.
        Txt = "" : Txt = DS.Tables("company").Rows(0)("name").ToString.Trim : If DS.Tables("company").Rows(0)("info1").trim <> "" Then Txt += "," + DS.Tables("company").Rows(0)("info1").trim
        If Txt <> "" Then e.Graphics.DrawString(Txt, mFont, Brushes.Black, ((e.PageBounds.Width - e.Graphics.MeasureString(Txt, mFont).Width) / 2), TX1)
        TX1 += e.Graphics.MeasureString(Txt, mFont).Height


        FS = System.Drawing.FontStyle.Regular : mFont = New Font(FontName, Fontsize, FS)
        Txt = "" : If DS.Tables("company").Rows(0)("add1").trim <> "" Then Txt += DS.Tables("company").Rows(0)("add1").trim
        If DS.Tables("company").Rows(0)("add2").trim <> "" Then Txt += "," + DS.Tables("company").Rows(0)("add2").trim
        If GiveNull(DS.Tables("company").Rows(0)("add3"), "", 0).trim <> "" Then Txt += "," + DS.Tables("company").Rows(0)("add3").trim
        If DS.Tables("company").Rows(0)("city").trim <> "" Then Txt += "," + DS.Tables("company").Rows(0)("city").trim
        e.Graphics.DrawString(Txt, mFont, Brushes.Black, (e.PageBounds.Width - e.Graphics.MeasureString(Txt, mFont).Width) / 2, TX1)
        TX1 += e.Graphics.MeasureString(Txt, mFont).Height

        ' Phone, email and website are joined with hyphens, each only when present.
        Txt = "" : If DS.Tables("company").Rows(0)("phone").trim <> "" Then Txt += "P" & " : " & DS.Tables("company").Rows(0)("phone").trim
        If DS.Tables("company").Rows(0)("email").trim <> "" Then
            If Txt <> "" Then Txt += "-"
            Txt += "E" & " : " & DS.Tables("company").Rows(0)("email").trim
        End If
        If DS.Tables("company").Rows(0)("website").trim <> "" Then
            If Txt <> "" Then Txt += "-"
            Txt += " W" & " : " & DS.Tables("company").Rows(0)("website").trim
        End If


        If Txt <> "" Then e.Graphics.DrawString(Txt, mFont, Brushes.Black, (e.PageBounds.Width - e.Graphics.MeasureString(Txt, mFont).Width) / 2, TX1)
        TX1 += e.Graphics.MeasureString(Txt, mFont).Height

        FontName = "arial" : Fontsize = 9 : FS = System.Drawing.FontStyle.Regular : mFont = New Font(FontName, Fontsize, FS)
        Txt = "www.vendor-site.example"
        e.Graphics.DrawString(Txt, mFont, Brushes.DarkGray, LMargin, TX1)
        ' The settings brush and the title font are created on every page, so they are disposed
        ' here.
        myBrush.Dispose() : F.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the vertical start of the header's details block, 172 plus the offset G, in the same
    ''' page units as X1.
    ''' </summary>
    Public Function GetBillX1(Optional G As Integer = 0) As Integer
        Dim BillX1 As Integer
        If RSSETTING("newbillformat3") <> 2 Then
            BillX1 = 80 + G 'STARTPOINT + GETTING RIGHT MARGIN
        End If

        BillX1 = 172 + G


        Return BillX1

    End Function


End Module
