' Prints one or more phone bills as tax invoices, drawing each page directly on the print
' graphics. The layout settings come from the "kotbill" catalog and are stored in the shared
' G_KOT* globals. The bill header comes from one joined query, and its item lines come from a
' second query on phhist. After that, a running vertical cursor places the e-invoice IRN and QR
' code, the company header, the payment details, the items and the tax and discount totals. The
' module-level settings G_PHContPrint, PHCNO, PHCont and GPHBNO decide which bill each page prints
' and whether another page follows. Option Compare Text makes the string tests here
' case-insensitive, such as the "Y" check and the InStr call.
Option Compare Text

Imports System
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Windows.Forms

Partial Module Module3
    ''' <summary>
    ''' PrintPage handler that draws one bill per call. In single mode it prints bill PHCNO. In
    ''' continuous mode it prints row GPHBNO of PHCont table "1" and then moves GPHBNO forward. The
    ''' caller must set PHCNO, or fill PHCont and start GPHBNO at 0, before printing starts.
    ''' </summary>
    Public Sub PrintPHWINProc(sender As Object, e As PrintPageEventArgs)
        Dim GradeColName As String
        Dim MarginCounteBuff As Integer
        Dim XMarg As Integer
        Dim FMarg As New StringFormat
        Dim LineHeight As Integer, ItemRate As Double, ItemQty As Integer, ItemAmount As Double
        Dim TaxPercent As Integer, TaxAmount As Double
        Dim s As String
        Dim I As Integer, n As Integer
        Dim Total As Double

        ' XMarg is the left edge for left-aligned text and rule lines, and LineHeight is extra
        ' spacing used only for the IRN lines.
        XMarg = GetCatelog("kotbill", 9, 0)
        LineHeight = GetCatelog("kotbill", 10, 0)


        ' These layout values are written into shared globals rather than locals, so every call
        ' reloads them from the catalog before drawing.
        G_KOTFontName = GetCatelog("kotbill", 1, 1)
        G_KOTFontSize = GetCatelog("kotbill", 2, 0)
        G_KOTBillWidth = GetCatelog("kotbill", 3, 0)

        G_KOTBillItemMargin = GetCatelog("kotbill", 4, 0)
        G_KOTBillQTYMargin = GetCatelog("kotbill", 5, 0)
        G_KOTBillRateMargin = GetCatelog("kotbill", 6, 0)
        G_KOTBillAmountMargin = GetCatelog("kotbill", 7, 0)
        G_KOTBillItemLength = GetCatelog("kotbill", 8, 0)


        Dim pph As DataRow, pph1 As DataRow
        Dim ds As New DataSet
        Dim OName As String, OName2 As String
        Dim ctrlno As Integer
        Dim Narr As String
        Dim stcount As Integer
        Dim Amount, Damt, scamt, stamt, scrate As Decimal
        Dim YMarg As Integer, Page_Width As Integer, Page_Height As Integer, new_width As Integer
        Dim objFont As New Font("Times New Roman", 9)
        Dim LeftMarginDesc As Integer = 8
        Dim fs As Drawing.FontStyle
        Dim bs As String
        Dim IRN As String
        Dim pd As String
        Dim p1 As Integer

        ' The configured bill width is the reference for all layout. Centered text uses (width -
        ' text width) / 2, and right-aligned text uses width - text width - 10.
        Page_Width = G_KOTBillWidth
        ' Despite its name, LeftMarginDesc is used as the font size for every string drawn below.
        LeftMarginDesc = G_KOTFontSize


        ' In single mode the bill number comes from PHCNO. In continuous mode it comes from the
        ' current PHCont row.
        If G_PHContPrint = 0 Then
            ExecuteSQLDs(ds, "select phone.*,phoutlet.sttableno sttableno,company.billprefix BPFIX1," &
                         "phoutlet.billprefix BPFIX2,phoutlet.name olname,phoutlet.stname stname," &
                         "company.name coname , restpmode.name payment,guest.name as gname ,guest.address as gaddress," &
                         "phoutlet.sac,COMPANY.COMPANY COMPANY,phoutlet.outlet outlet," &
                         "company.add1 coadd1,company.add2 coadd2,company.city cocity ," &
                         "company.phone cophone,phone.gstin guestgstin from phone left join guest on phone.gno=guest.gno " &
                         "join phoutlet on phone.outlet=phoutlet.outlet " &
                         "join company on phoutlet.company=company.company  " &
                         "join restpmode on phone.pmode=restpmode.pmode " &
                         "where phone.cno = " & Str(PHCNO), "ph", 10000000, 0, "org")
            ' Choosing Cancel leaves the handler before anything is drawn, and HasMorePages keeps
            ' its default of False, so the print job ends.
            If MsgBox("Please Check the printer.printer for Online", MsgBoxStyle.OkCancel, G_KOTPRINTER) <> MsgBoxResult.Ok Then

                Exit Sub
            End If
        Else
            ' PHCNO is overwritten here so that the phhist item query further down reads the same
            ' bill as this header query.
            PHCNO = PHCont.Tables("1").Rows(GPHBNO).Item("cno")
            ExecuteSQLDs(ds, "select phone.*,phoutlet.sttableno sttableno,company.billprefix BPFIX1," &
                         "phoutlet.billprefix BPFIX2,phoutlet.name olname,phoutlet.stname stname," &
                         "company.name coname,restpmode.name payment,guest.name as gname ,guest.address as gaddress," &
                         "phoutlet.sac,COMPANY.COMPANY COMPANY,phoutlet.outlet outlet," &
                         "company.add1 coadd1,company.add2 coadd2,company.city cocity," &
                         "company.phone cophone ,phone.gstin guestgstin " &
                         " from phone left join guest on phone.gno=guest.gno " &
                         "join phoutlet on phone.outlet=phoutlet.outlet join company " &
                         "on phoutlet.company=company.company  " &
                         "join restpmode on phone.pmode=restpmode.pmode " &
                         "where phone.cno = " & PHCont.Tables("1").Rows(GPHBNO).Item("cno"), "ph", 10000000, 0, "org")
            ' In continuous mode the printer prompt appears only for the first bill (GPHBNO = 0),
            ' not for each later page.
            If GPHBNO = 0 Then
                If MsgBox("Please Check the printer.printer for Online", MsgBoxStyle.OkCancel, G_KOTPRINTER) <> MsgBoxResult.Ok Then

                    Exit Sub
                End If
            End If
        End If
        ' YMarg is the vertical cursor, starting 20 units below the page top. Each printed line
        ' moves it down by the measured text height minus 2, which packs the lines slightly closer
        ' than their natural height.
        YMarg = e.PageBounds.Top + 20
        ' Row 0 is the only bill row used, so the query must return at least one row, or this line
        ' throws.
        pph = ds.Tables("ph").Rows(0)
        m_Company = pph.Item("COMPANY")
        Dim PPARTIC As String
        Dim PAMOUNT As String

        Dim PAMOUNT1 As String
        Dim EinvoiceTotare As Integer
        ' Any failure in the e-invoice block, including a missing phoneIRN row or QR image, only
        ' shows a message with Responsejson and the error text. Printing then carries on without
        ' the IRN or QR code.
        Try
            ' Only bills flagged "Y" (any case, because of Option Compare Text) get the IRN lines.
            If pph.Item("EINVOICE").ToString.Trim = "Y" Then

                Dim drrr As DataRow
                Dim XX As Integer = 0
                drrr = GetDR("SELECT * FROM phoneIRN WHERE CNO=" & pph.Item("cNO"), 0, 1000000)
                ' The IRN is split in half to fit two lines. Assigning the Double to an Integer
                ' rounds it, so a 64-character IRN gives XX = 32, and a 65-character one gives
                ' 32.5, which rounds to even as 32.
                XX = drrr.Item("IRN").ToString.Length / 2

                PPARTIC = "IRN : " & drrr.Item("IRN")
                ' The cut length adds the length of the "IRN : " prefix, so the first line holds
                ' the prefix plus the first XX characters. The second line takes the rest from
                ' index XX.
                PPARTIC = PPARTIC.Substring(0, XX + Len("IRN : "))

                ' The string is centered by using half of the width left over after the measured
                ' text width.
                e.Graphics.DrawString(PPARTIC, New Font(G_KOTFontName, LeftMarginDesc), Brushes.Black, (Page_Width - (e.Graphics.MeasureString(PPARTIC, New Font(G_KOTFontName, LeftMarginDesc)).Width)) * 0.5, YMarg, FMarg)
                YMarg = YMarg + (LineHeight + e.Graphics.MeasureString(PPARTIC, New Font(G_KOTFontName, LeftMarginDesc)).Height) - 2
                PPARTIC = drrr.Item("IRN").ToString.Substring(XX)
                e.Graphics.DrawString(PPARTIC, New Font(G_KOTFontName, LeftMarginDesc), Brushes.Black, (Page_Width - (e.Graphics.MeasureString(PPARTIC, New Font(G_KOTFontName, LeftMarginDesc)).Width)) * 0.5, YMarg, FMarg)
                YMarg = YMarg + (LineHeight + e.Graphics.MeasureString(PPARTIC, New Font(G_KOTFontName, LeftMarginDesc)).Height) - 2
                ' With e-invoicing turned on, the QR payload is rendered to a PNG named after this
                ' computer in the startup folder. It is reloaded as a 100x100 thumbnail centered
                ' on the page, and the cursor then moves down 100 units to clear the image.
                If P_EInvoice = True Then
                    Dim r As DataRow
                    r = GetDR("select *  from phoneirn where cno=" & pph.Item("cno"), 0, 1000000)
                    Dim pd1 As String
                    pd1 = Application.StartupPath & "\" & ThisComputerName & ".png"
                    GenerateQRCode(r.Item("qrcode"), pd1)
                    pd = pd1
                Dim imageToSave As Image = Image.FromFile(pd)
                Dim thumbnail As Image = imageToSave.GetThumbnailImage(100, 100, Nothing, IntPtr.Zero)
                p1 = Page_Width / 2
                e.Graphics.DrawImage(thumbnail, p1 - 50, YMarg)
                ' Both images are disposed so that the PNG file is not held open, which lets the
                ' next page write it again.
                thumbnail.Dispose()
                imageToSave.Dispose()
                YMarg = 100 + YMarg
                End If
            End If
        Catch ex As Exception
            MsgBox(Responsejson & vbCr & ex.Message)
        End Try

        'IRN
        'IRN
        pph = ds.Tables("ph").Rows(0)
        ' From here each header line is bold and centered, using the same measure, draw and
        ' advance pattern.
        Narr = "TAX INVOICE"
        p1 = (Page_Width - (e.Graphics.MeasureString(Narr,
               New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Width)) / 2
        e.Graphics.DrawString(Narr, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2


        bs = pph.Item("stname")
        Narr = Trim(pph.Item("coname"))
        p1 = (Page_Width - (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Width)) / 2
        e.Graphics.DrawString(Narr, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

        Narr = Trim(GiveNull(pph.Item("coadd1"), "", 0))
        p1 = (Page_Width - (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Width)) / 2
        e.Graphics.DrawString(Narr, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

        Narr = Trim(GiveNull(pph.Item("coadd2"), "", 0))
        p1 = (Page_Width - (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Width)) / 2
        e.Graphics.DrawString(Narr, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2
        Narr = Trim(GiveNull(pph.Item("cocity"), "", 0))
        p1 = (Page_Width - (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Width)) / 2
        e.Graphics.DrawString(Narr, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

        Narr = Trim(GiveNull(pph.Item("cophone"), "", 0))
        p1 = (Page_Width - (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Width)) / 2
        e.Graphics.DrawString(Narr, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(Narr, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2


        OName = "POS Outlet : " & Trim(pph.Item("olname"))
        p1 = (Page_Width - (e.Graphics.MeasureString(OName,
                     New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Width)) / 2
        e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

        OName = "GSTIN : " & GetGSTIN(pph.Item("Company"))
        p1 = (Page_Width - (e.Graphics.MeasureString(OName,
                     New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Width)) / 2
        e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2
        OName = "SAC : " & Trim(pph.Item("sac"))
        p1 = (Page_Width - (e.Graphics.MeasureString(OName,
                     New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Width)) / 2
        e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

        ' pd is reused to hold the bill's split code.
        pd = pph.Item("split")

        ' For duplicate prints, "Comp." is added to the payment name when the split code is a
        ' non-empty substring of "FC". For example, "F", "C", "FC" or "c" all qualify, because
        ' InStr searches for pd inside "FC" and compares case-insensitively.
        If PHDup = 1 Then
            OName = "MOP : " & Trim(pph.Item("payment")) + IIf(pd <> "" AndAlso InStr("FC", pd) <> 0, "Comp.", "")
        Else
            OName = "MOP : " & Trim(pph.Item("payment"))
        End If
        p1 = (Page_Width - (e.Graphics.MeasureString(OName,
                         New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Width) / 2)

        e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, 0, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

        Dim CH As Integer = 0
        If Mid(RSSETTING("gststate"), 1, 2) = Mid(pph.Item("guestgstin").ToString(), 1, 2) Then
            CH = 1
        End If
        CH = 1
        ' Adds one payment-specific detail block, left-aligned at XMarg. Room bills print the
        ' room, entry number, guest address and name, and GSTIN. Ledger, card, complimentary and
        ' receivable modes print one account line each. Any other mode adds nothing.
        Select Case pph.Item("pmode")
            Case 2
                ' Str puts a leading space before positive numbers, and LTrim removes it.
                OName = "Room No." & LTrim(Str(pph.Item("rno"))) & " Entry No :" & LTrim(Str(pph("GNo")))
                e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2
                OName = Trim(pph("gaddress")) + "." + pph("gname")
                e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

                OName = "Guest GSTIN : " & pph.Item("guestgstin")
                e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

            Case 4
                OName = "GL A/C : " & pph.Item("crname").ToString.Trim
                e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2
            Case 5
                OName = "Credit Card : " & pph.Item("crnum").ToString.Trim
                e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2
            Case 6
                OName = "Complementary A/C " & pph.Item("crname").ToString.Trim
                e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2
            Case 3
                OName = "Bill Receivable: " & pph.Item("crname").ToString.Trim
                e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

        End Select
        ' The buyer's GSTIN line is added whenever the bill's gstin column is not blank, whatever
        ' the payment mode.
        If pph.Item("gstin").ToString.Trim <> "" Then
            OName = "Buyer's GSTIN : " & pph.Item("gstin").ToString.Trim.ToUpper
            e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
            YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2
        End If
        ' The date and time line does not advance YMarg, so the bill number drawn next appears on
        ' the same row, right-aligned.
        OName = Format(pph.Item("TxnDT"), "dd/MMM/yyyy") + " " + pph.Item("txntime")

        e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)

        Dim tdt As Date
        Dim bno As String
        ' The date is formatted to text and then assigned back to a Date, which drops any time
        ' part before the comparison with the cutoff.
        tdt = Format(pph.Item("txndt"), "dd MMM yyyy")
        Dim dr As DataRow
        ' Bills dated after the DateSerial cutoff get their printed number from the database
        ' function dbo.getgstbillnoservice, given the company, serial number, date and outlet.
        ' Earlier bills print the raw serial number sno.
        If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), tdt) > 0 Then
            dr = GetDR("select cnt=dbo.getgstbillnoservice(" & pph.Item("Company") & ", " & pph.Item("sno") & ",'" & Format(pph.Item("txndt"), "dd MMM yyyy") & "', 2, " & pph.Item("outlet") & ")", 0, 1000000)
            bno = dr.Item("cnt")
        Else
            bno = LTrim(Str(pph.Item("sno")))
        End If
        OName = " B.No " & bno
        p1 = Page_Width - e.Graphics.MeasureString(OName, _
                New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10
        e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)


        YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2
        ' CYMARG records the top of the item table, where the right-hand amount box begins. The
        ' vertical box edges drawn at the end start from here.
        Dim CYMARG As Integer
        CYMARG = YMarg

        e.Graphics.DrawLine(Pens.Black, XMarg, YMarg, Page_Width - 10, YMarg)
        YMarg = YMarg + 2
        OName = "Details"
        e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)


        OName = "Amount"
        p1 = Page_Width - e.Graphics.MeasureString(OName, _
                New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10

        e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)

        ' CPM, 10 units left of the "Amount" heading, is the left edge of the amount column box
        ' and of the short rules above the totals.
        Dim CPM As Integer = p1 - 10
        Dim ListHeight As Integer
        YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2


        e.Graphics.DrawLine(Pens.Black, XMarg, YMarg, Page_Width - 10, YMarg)

        YMarg = YMarg + 2

        Amount = 0
        Damt = pph.Item("damt")
        scamt = pph.Item("scamt")
        scrate = pph.Item("scrate")
        stamt = pph.Item("stamt")

        ' The same DataSet receives the item lines as table "ph1", sorted by ctrlno. The filter
        ' uses PHCNO, which was set earlier in both modes.
        ExecuteSQLDs(ds, "select * from phhist where cno=" & PHCNO & " order by  ctrlno", "ph1", 10000000, 0, "org")

        ' Each item prints its description at the left and its amount right-aligned. Amount
        ' collects the item subtotal, and stcount adds up the full line heights for the padding
        ' step after the loop.
        For i = 0 To ds.Tables("ph1").Rows.Count - 1
            pph1 = ds.Tables("ph1").Rows(i)

            OName = pph1.Item("partic")
            e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, XMarg, YMarg)


            OName = Format(pph1.Item("amount"), "#0.00")
            p1 = Page_Width - e.Graphics.MeasureString(OName, _
                New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10
            e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, p1, YMarg)
            YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2
            Amount = Amount + pph1.Item("amount")
            stcount = stcount + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height)

            ' ListHeight is set to ten line heights, which is the minimum height of the item area.
            ListHeight = e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height * 10

        Next
        ' Pads the item area to at least ten line heights. For example, 3 items at height 14 give
        ' stcount = 42 and ListHeight = 140, so YMarg moves down 98 more. With no items ListHeight
        ' stays 0, so no padding is added.
        If ListHeight > stcount Then YMarg = YMarg + (ListHeight - stcount)
        e.Graphics.DrawLine(Pens.Black, XMarg, YMarg, Page_Width - 10, YMarg)
        YMarg = YMarg + 2
        ' The first figure under the rule is the item subtotal, before any tax, service charge or
        ' discount.
        OName = Format(Amount, "#0.00")


        p1 = Page_Width - e.Graphics.MeasureString(OName, _
                New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10
        e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

        ' The bill total is items + service charge + tax - discount, with the discount taken off
        ' further down. For example, 1000 + 100 + 50 - 20 = 1130.
        Amount = Amount + scamt
        Amount = Amount + stamt
        ' Tax lines appear only when a tax amount is stored. Bills after the cutoff show GST, and
        ' earlier ones show a single service tax line with the rate from GetSTRPercentage.
        If stamt <> 0 Then
            If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), pph.Item("TXNDT")) > 0 Then
                Dim c As Decimal
                Dim p As Decimal
                ' The bill's own rate (strate), else the tax rate for table STTableNo, is halved for
                ' the CGST and SGST lines. A rate of 5 prints CGST @ 2.50 and SGST @ 2.50, and IGST
                ' shows p * 2, which is 5.00.
                p = IIf(pph.Item("strate") <> 0, pph.Item("strate"), GetSTRPercentage(Format(pph.Item("Txndt"), "dd MMM yyyy"), 1, pph.Item("STTableNo"), 1)) / 2
                If CH = 1 Then
                    ' The first half is stamt / 2 and the second half is stamt - c, so the two
                    ' unrounded halves always add up to stamt exactly. For example, 50 prints as
                    ' 25.00 and 25.00.
                    c = stamt / 2
                    OName = "CGST @ " & Format(p, "#0.00")

                    e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                    OName = Format(c, "#0.00")

                    p1 = Page_Width - e.Graphics.MeasureString(OName, _
                        New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10
                    e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, p1, YMarg)

                    YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular)).Height) - 2

                    OName = "SGST @ " & Format(p, "#0.00")

                    e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                    OName = Format(stamt - c, "#0.00")

                    p1 = Page_Width - e.Graphics.MeasureString(OName, _
                        New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10
                    e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, p1, YMarg)
                    YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular)).Height) - 2
                Else
                    ' The IGST line shows the full rate and the whole tax amount on one line.
                    OName = "IGST @ " & Format(p * 2, "#0.00")

                    e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                    OName = Format(stamt, "#0.00")

                    p1 = Page_Width - e.Graphics.MeasureString(OName, _
                        New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10
                    e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, p1, YMarg)
                    YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular)).Height) - 2

                End If

            Else
                OName = "Ser.Tax " & GetSTRPercentage(Format(pph.Item("txndt"), "dd MMM yyyy"), 1, pph.Item("STTableNo"), 0)

                OName = OName + " " + Trim(Format(stamt, "#0.00").PadLeft(10))
                e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
                YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2
            End If
        End If

        ' The service charge line shows the stored rate and amount only when the amount is
        ' non-zero.
        If scamt <> 0 Then
            OName = "Service Charges @" & Format(scrate, "0.00") & " %"
            e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, XMarg, YMarg)
            OName = Format(scamt, "#0.00")

            p1 = Page_Width - e.Graphics.MeasureString(OName, _
                New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10
            e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, p1, YMarg)
            YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular)).Height) - 2
        End If
        ' The discount is subtracted from the total even when it is zero, but its line is printed
        ' only when it is non-zero.
        Amount = Amount - Damt
        If Damt <> 0 Then
            OName = "Discount (Less)"
            e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, XMarg, YMarg)
            OName = Format(Damt, "#0.00")
            p1 = Page_Width - e.Graphics.MeasureString(OName, _
                New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10
            e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, p1, YMarg)
            YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular)).Height) - 2
        End If
        ' The "Amount of Bill" line appears only when something was added to or taken from the
        ' item subtotal. Otherwise the subtotal already printed is the final amount.
        If (Damt + scamt + stamt) <> 0 Then
            e.Graphics.DrawLine(Pens.Black, CPM, YMarg, Page_Width - 10, YMarg)
            YMarg = YMarg + 2
            OName = "Amount of Bill"
            e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, XMarg, YMarg)
            OName = Format(Amount, "#0.00")
            p1 = Page_Width - e.Graphics.MeasureString(OName, _
                New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10
            e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular), Brushes.Black, p1, YMarg)
            YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Regular)).Height) - 2

        End If


        ' These lines close the amount box: a bottom rule from CPM, and vertical edges at CPM and
        ' at the right margin, running from CYMARG down to the current cursor.
        e.Graphics.DrawLine(Pens.Black, CPM, YMarg, Page_Width - 10, YMarg)
        e.Graphics.DrawLine(Pens.Black, CPM, CYMARG, CPM, YMarg)
        e.Graphics.DrawLine(Pens.Black, Page_Width - 10, CYMARG, Page_Width - 10, YMarg)
        YMarg = YMarg + 12

        ' The signature label sits 12 units below the box, right-aligned like the amounts.
        OName = "In-Charge"
        p1 = Page_Width - e.Graphics.MeasureString(OName, _
                New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, fs)).Width - 10
        e.Graphics.DrawString(OName, New Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold), Brushes.Black, p1, YMarg)
        YMarg = YMarg + (e.Graphics.MeasureString(OName, New System.Drawing.Font(G_KOTFontName, LeftMarginDesc, FontStyle.Bold)).Height) - 2

        ' In single mode this is the only page.
        If G_PHContPrint = 0 Then
            e.HasMorePages = False
        Else


            ' In continuous mode the next call prints the next PHCont row. For example, with 3
            ' rows, GPHBNO becomes 3 after row 2 prints, which is past the last index 2, so
            ' printing stops. GPHBNO is not reset here, so it must be set to 0 again before
            ' another continuous run.
            GPHBNO = GPHBNO + 1
            e.HasMorePages = True
            If GPHBNO > PHCont.Tables("1").Rows.Count - 1 Then e.HasMorePages = False
        End If

    End Sub

End Module
