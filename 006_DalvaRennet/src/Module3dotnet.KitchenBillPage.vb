' Draws one restaurant bill onto a print page. It reads the bill's header row, its outlet and
' company rows, and its item rows from the database, then draws them as GDI+ text and rules.
' Control runs in one pass: header block, party and date lines, an item loop fed by a shared
' SqlDataReader, a price and tax breakdown, a footer, and then the e.HasMorePages decision. X1
' carries the running vertical position, and every drawn line moves it by the line's measured
' height plus spacing. Option Compare Text makes the module's string equality tests
' case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports JalroDex.System.Collections


Partial Module Module3dotnet


    ''' <summary>
    ''' Print-page handler for one restaurant bill, called once per printed page. DMPMode 0
    ''' gives the receipt layout, which flows down the page one measured line at a time. DMPMode
    ''' 1 gives the preset dot-matrix layout, which puts fields at fixed positions read from the
    ''' wellario row for this computer and outlet. State that must survive between pages is
    ''' held outside this routine: the open item reader drZALVEVIA, DRRead, NoNeedToRead,
    ''' G_SHANTICONT, the running totals and GCBNO. Only the G_SHANTICONT = 0 path may reset it.
    ''' Any exception ends in the outer Catch, which reports the last ErrMsg step marker.
    ''' </summary>
    Public Sub PrintKitchenBillProc(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            ' The printer name is assigned from G_KOTBILLPRINTER on every page call, before
            ' anything is drawn.
            PD2.PrinterSettings.PrinterName = G_KOTBILLPRINTER
            Dim IGSTFlag As Integer
            Dim TaxTotal As Decimal
            Dim drowr As DataRow
            Dim C1Height As Integer
            Dim FirstKOT As Boolean
            Dim CouponAmt As Decimal
            Dim ForStamp As Integer, DMPMode As Integer
            Dim PackChgs As Decimal
            Dim qrfile As String
            Dim PrintDT As Date
            Dim W_guestnm As String
            Dim m_Text As String = "This is Vikram"
            Dim GPDict As New DataSet
            Dim strSQL As String
            Dim drowp, drowroom, DRS2, drowOutlog, drowo, row11 As DataRow
            Dim W_tno As String
            Dim W_ptype As Integer
            Dim W_Pno As String
            Dim PaxCount, Paym1 As Integer
            Dim fntDefault As Font = New Font("Times New Roman", 9)
            Dim FontSizeNow As Integer = 8
            Dim fStyle As System.Drawing.FontStyle
            Dim TaxRates As System.Array
            Dim bday As Date
            Dim PosX As Integer
            ' The page width, left margin, line spacing and small font size are all read through
            ' GetCatelog under the "kotbill" key. PageWidth is the reference for every centred and
            ' right-aligned line on the receipt layout.
            Dim PageWidth As Integer = GetCatelog("kotbill", 3)
            Dim ItemName As String = ""
            Dim ndis As Decimal
            Dim FontSize7, FontSize8, FontSize9, FontSize10 As Integer
            Dim drowb, drDMP As DataRow
            Dim stname As String
            Dim ArrBno As Object()
            Dim sttableno As Integer
            Dim strDate As String
            Dim LeftMargin, linesp As Integer
            ' x1space is an extra vertical gap added after almost every drawn line on both
            ' layouts. The receipt layout also adds linesp on top of it.
            Dim x1space As Integer = RSSETTING("g_x1space")
            LeftMargin = GetCatelog("kotbill", 9)
            linesp = GetCatelog("kotbill", 10)
            ' DMPMode still holds its default 0 here. Its real value is read from the outlet's
            ' settings row a little further down, and in dot-matrix mode the font sizes set here
            ' are replaced from that row.
            If DMPMode = 0 Then
                FontSize7 = GetCatelog("kotbill", 12)
                FontSize8 = 8
            Else
                FontSize7 = GetCatelog("kotbill", 12)
                FontSize8 = 8
            End If
            ErrMsg = "2"
            FontSize9 = 7
            FontSize10 = 11
            FontSizeNow = FontSize8
            ' These dot-matrix start rows, column positions and widths are defaults. The settings
            ' loop below overwrites every one of them when DMPMode is 1, so they only shape the
            ' layout if that loop is never reached.
            Dim DmpStart1 As Integer = 50
            Dim DmpStart2 As Integer = 100
            Dim DmpStart3 As Integer = 800
            Dim DmpStart4 As Integer = 370
            Dim DmpW1 As Integer = 0
            Dim DmpW2 As Integer = 0
            Dim DmpW3 As Integer = 0
            Dim DmpW4 As Integer = 0
            Dim DmpW5 As Integer = 0
            Dim DmpW6 As Integer = 0
            Dim DmpW7 As Integer = 0
            Dim DmpW8 As Integer = 0
            Dim DmpQty As Integer = 0
            Dim DmpRate As Integer = 0
            Dim DmpAmt As Integer = 0
            Dim LogoBytes As Byte() = {}
            fStyle = FontStyle.Regular

            ' Single-bill printing takes the bill number and its flags from G_KITBILL. Continuous
            ' printing takes the bill number from row GCBNO of DScont table "1" and writes it back
            ' into G_KITBILL.BNo, so later queries built from G_KITBILL.BNo see the current bill.
            ' GCBNO is advanced at the end of the page.
            If G_KOTContPrint = 0 Then
                m_Bno = G_KITBILL.BNo
                KOTIntrim = G_KITBILL.KOTIntrim
                PrintKOTs = G_KITBILL.PrintKOTs
                DUP = G_KITBILL.Dup
                AddAMT = G_KITBILL.AddAmt
            Else
                m_Bno = DScont.Tables("1").Rows(GCBNO)("bno")
                G_KITBILL.BNo = m_Bno
            End If

            If m_Bno = 571 Then
                m_Bno = m_Bno
            End If
            ' m_Bno is spliced into "bno in (...)" lists, so it may hold a single bill number or a
            ' comma-separated list of merged bills. drowb is the first matching kithist1 row and
            ' supplies the bill date, outlet, sno and gno used below.
            drowb = GetDR("select top 1 * from kithist1 where bno in (" & m_Bno & ")")
            PrintDT = drowb("txndt")
            strDate = Format(PrintDT, "dd MMM yyyy")
            ' The layout mode comes from the settings row for this computer name and the bill's
            ' outlet. With no such row, DMPMode stays 0 and the receipt layout is used.
            drDMP = GetDR("select * from WELLARIO where computername='" & ThisComputerName & "' and outlet=" & drowb("outlet"))
            If Not IsNothing(drDMP) Then
                DMPMode = drDMP("g_zalvevia")
            End If
            Dim strformat As New StringFormat
            strSQL = fntDefault.Name
            ' X1 is used as the vertical coordinate throughout, despite its name. It starts at the
            ' top of the page bounds and is set to the same value again before the first heading
            ' line.
            X1 = e.PageBounds.Top
            ArrBno = G_KITBILL.BNo.Split(",")
            strSQL = G_KOTMerge
            ErrMsg = "3"

            ' Settled bills (G_KITBILL.KOTIntrim = 0) are read from kitsale31 and kithist1.
            ' Otherwise the header comes from the CURRENTKOT_V11 view.
            If G_KITBILL.KOTIntrim = 0 Then
                strSQL = "select top 1 * from kitsale31 where bno in (" & m_Bno & ") order by outlet"
                ' The inner query picks one kitsale31 row. The outer query attaches the largest
                ' packing charge, part payment and pmode1 across every bill in the list, so a
                ' merged bill's header row carries these values even when they sit on a different
                ' kithist1 row.
                strSQL = "select *,(select max(packingchgs) from kithist1 where bno in (" & m_Bno & "))" _
                    & " packingchgs,(select max(partpayment) from kithist1 where bno in (" & m_Bno & "))" _
                    & " partpayment,(select max(pmode1) from kithist1 where bno in (" & m_Bno & "))" _
                    & " pmode1 from (" & strSQL & ") A "
                DRS2 = GetDR(strSQL)
                ' For settled bills, the table number and the party number are both read from the
                ' tno column.
                W_tno = GiveNull(DRS2("tno"), "", 0)
                W_ptype = GiveNull(DRS2("ptype"), 0, 0)
                W_Pno = GiveNull(DRS2("tno"), "", 0)
            Else
                ' The view has no pmode1, partpayment or gstin columns, so fixed values are
                ' selected under those names. Later reads of DRS2 therefore work for both kinds of
                ' bill: part payment is always 0 here and the buyer GSTIN is blank.
                strSQL = "select top 1 *,pmode1=1,partpayment=0,gstin='' from CURRENTKOT_V11 where cur_bno in (" & m_Bno & ")"
                DRS2 = GetDR(strSQL)
                ' For an open bill, pend_type and pend_code give the party type and number. When
                ' the type is 2, the room row for that guest number is fetched into drowr for the
                ' room line printed later.
                W_ptype = GiveNull(DRS2("pend_type"), 0, 0)
                W_Pno = GiveNull(DRS2("pend_code"), "", 0)
                W_tno = GiveNull(DRS2("pend_code"), "", 0)
                If W_ptype = 2 Then
                    drowr = GetDR("select * from room where rno=(select rno from guest where gno=" & W_tno & ")")
                End If
            End If
            ' The header row's outlet number selects two rows. The company/outlet row supplies the
            ' company code, address, phone, chname and footer lines. The outlet row supplies the
            ' print flags, tax table number, tax label, FSSAI, SAC and greeting line.
            strSQL = "select * from co_rest_ol1 where ocode = " & Str(DRS2("Outlet"))
            drowOutlog = GetDR(strSQL)
            m_Company = drowOutlog("cocode")
            strSQL = "select * from outlet where code=" & DRS2("Outlet")
            drowo = GetDR(strSQL)
            ' sttableno feeds the invoice title and every tax-rate and cess lookup. stname is the
            ' label printed in front of each item tax rate.
            sttableno = drowo("sttableno")
            stname = drowo("vatname")

            ' row11 is the first kithist1 row for the bill list. It supplies the payment mode,
            ' user name, split flag, net discount, party type, date and time for the rest of the
            ' page.
            strSQL = "select top 1 * from kithist1  where bno in (" & m_Bno & ")"
            row11 = GetDR(strSQL)

            ' The room row is found through the guest's rno for settled bills and directly from
            ' row11's rno for open ones. It is only read when a room line is printed.
            If G_KITBILL.KOTIntrim = 0 Then
                drowroom = GetDR("select * from room where rno=(select rno from guest where gno=" & row11("gno") & ")")
            Else
                drowroom = GetDR("select * from room where rno=" & row11("rno"))
            End If
            Dim drDMPSet As DataRow
            ' Runs only in dot-matrix mode. It leaves through Exit While as soon as the row for
            ' this computer and outlet is found, after copying every start row, column, width and
            ' font size from it.
            While DMPMode = 1
                drDMPSet = GetDR("select * from wellario WHERE COMPUTERNAME='" & ThisComputerName & "' AND OUTLET=" & drowb("OUTLET"))
                If Not IsNothing(drDMPSet) Then
                    DmpStart1 = drDMPSet("g_shantistart1")
                    DmpStart2 = drDMPSet("g_shantistart2")
                    DmpStart3 = drDMPSet("g_shantistart3")
                    DmpW1 = drDMPSet("g_shantiw1")
                    DmpW2 = drDMPSet("g_shantiw2")
                    DmpW3 = drDMPSet("g_shantiw3")
                    DmpW4 = drDMPSet("g_shantiw4")
                    DmpW5 = drDMPSet("g_shantiw5")
                    DmpW6 = drDMPSet("g_shantiw6")
                    DmpW7 = drDMPSet("g_shantiw7")
                    DmpW8 = drDMPSet("G_SHANTIW8")
                    DmpQty = drDMPSet("G_SHANTIQTY")
                    DmpRate = drDMPSet("G_SHANTIRATE")
                    DmpAmt = drDMPSet("G_SHANTIAMT")
                    FontSize7 = drDMPSet("G_FONT7")
                    FontSize8 = drDMPSet("G_FONT8")
                    FontSize9 = drDMPSet("g_font9")
                    FontSize10 = drDMPSet("g_font10")
                    DmpStart4 = drDMPSet("g_shantistart4")
                    Exit While
                End If
                ' When no matching row exists, a row is inserted by copying the first existing
                ' wellario row, the user is told defaults were created, and the loop queries
                ' again.
                ExecuteSQL("insert into wellario select top 1 * from wellario", 0, 999999999, "org")
                strSQL = "insert into wellario  select top 1 '" & ThisComputerName & "','epson lq310',G_SHANTISTART1,G_SHANTISTART2,G_SHANTISTART3,G_SHANTIW1,G_SHANTIW2,G_SHANTIW3,G_SHANTIW4,G_SHANTIW5,G_SHANTIW6,G_SHANTIW7,G_SHANTIQTY,G_SHANTIRATE,G_SHANTIAMT,G_FONT7,G_FONT8,G_FONT9,G_SHANTISTART4,G_FONT10,G_SHANTIW8  from wellario "
                MsgBox("DMP Printer Setting is not set for this computer ..So Default Settings are Created")
            End While


            ErrMsg = "4"
            ' The outlet's qtyfraction value sets FractionalQty. That flag later decides whether
            ' quantities print with three decimals and a unit.
            FractionalQty = drowo("qtyfraction")
            ' Pax and guest name come from the header row for settled bills. For open bills, pax
            ' comes from row11 and no guest name is printed.
            If KOTIntrim = 0 Then
                PaxCount = GiveNull(DRS2("Pax"), 0, 0)
                W_guestnm = GiveNull(row11("guestname"), "", 0)
            Else
                PaxCount = GiveNull(row11("Pax"), 0, 0)
                W_guestnm = ""
            End If
            ErrMsg = "41"

            ' For settled bills, the party type and number are taken again from row11, replacing
            ' the values read from DRS2.
            If KOTIntrim = 0 Then
                W_ptype = GiveNull(row11("ptype"), 0, 0)
                W_Pno = GiveNull(row11("tno"), 0, 0)
            End If
            ' ndis is the net discount. It prints as its own line and is deducted from the bill
            ' amount.
            ndis = GiveNull(row11("ndiscount"), 0, 0)
            ' Paym1 holds the payment mode. A value of 6 blanks every rate, line amount and the
            ' bill total, and values above 1 or 2 add credit-name lines in the party block.
            Paym1 = row11("pmode")
            X1 = e.PageBounds.Top

            ErrMsg = "42"
            ' A positive print count marks a reprint, so "Additional Copy" is centred at the very
            ' top, before any logo.
            If G_KITBILL.PrintCNT > 0 Then
                m_Text = "Additional Copy"
                ' Centring takes half the space left beside the measured text. For example,
                ' PageWidth 280 and a text width of 80 give x = (280 - 80) * 0.5 = 100.
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
            End If
            ErrMsg = "43"

            ' Only the receipt layout prints the outlet logo. It also switches to the font named
            ' in the catalogue before doing so.
            If DMPMode = 0 Then
                G_KOTFontName = GetCatelog("kotbill", 11)
                drowp = GetDR("select * from outletlogo where outlet=" & DRS2("outlet"))
                ErrMsg = "44"
                If Not IsNothing(drowp) Then
                    If Not IsDBNull(drowp("logo")) Then
                        ErrMsg = "45"
                        ' The logo column holds image bytes, decoded through a MemoryStream. Both
                        ' the image and the stream are disposed straight after drawing.
                        LogoBytes = drowp("logo")
                        Dim Image1 As System.Drawing.Image
                        Dim Mstream As New MemoryStream(LogoBytes)
                        Image1 = System.Drawing.Image.FromStream(Mstream)
                        ' The logo is drawn as a 70 by 70 square centred on the page; for example,
                        ' PageWidth 280 gives PosX (280 - 70) / 2 = 105. X1 then moves 75, leaving
                        ' a 5-unit gap below the image.
                        PosX = (PageWidth - 70) / 2
                        e.Graphics.DrawImage(Image1, PosX, X1, 70, 70)
                        Image1.Dispose()
                        Mstream.Dispose()
                        X1 += 75
                    End If
                End If
            End If
            ErrMsg = "46"
            FontSizeNow = FontSize7
            ' "Duplicate" is centred only when the bill is marked as a duplicate and the
            ' duplicateprint setting is on.
            If DUP = 1 Then
                If RSSETTING("duplicateprint") Then
                    m_Text = "Duplicate"
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow)).Width) * 0.5, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow)).Height + x1space
                End If
            End If
            Try
                ' For e-invoiced bills, G_GCNo is set to the bill number and the IRN from
                ' KITHISTIRN is printed. Any failure in this block is caught just below and shown
                ' together with Responsejson, such as a missing IRN row or an unreadable QR file.
                ' The rest of the bill still prints afterwards.
                If row11("EINVOICE").ToString.Trim = "Y" Then
                    G_GCNo = row11("bno")
                    Dim drIRN As DataRow = GetDR("SELECT * FROM KITHISTIRN WHERE CNO=" & row11("BNO"))
                    ' The IRN is printed over two centred lines, split near half its length.
                    ' HalfLen is an Integer, so the half is rounded to even on .5; for
                    ' example, a 65-character IRN gives 32. The first line holds the
                    ' "IRN : " prefix and the first HalfLen characters; the second holds
                    ' the rest.
                    Dim HalfLen As Integer = drIRN("IRN").ToString.Length / 2
                    m_Text = "IRN : " & drIRN("IRN")
                    m_Text = m_Text.Substring(0, HalfLen + "IRN : ".Length)
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow)).Width) * 0.5, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow)).Height + x1space
                    m_Text = drIRN("IRN").ToString.Substring(HalfLen)
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow)).Width) * 0.5, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow)).Height + x1space
                    Dim drQR As DataRow
                    ' GenerateQRCode renders the stored QR payload into a PNG in the startup
                    ' folder, named after this computer. The file is overwritten for each
                    ' e-invoiced bill printed here.
                    If P_EInvoice Then
                        drQR = GetDR("select *  from kithistirn where cno=" & row11("bno"))
                        qrfile = Application.StartupPath & "\" & ThisComputerName & ".png"
                        GenerateQRCode(drQR("qrcode"), qrfile)
                    ' The QR image is scaled to a 100 by 100 thumbnail and centred 50 units either
                    ' side of mid-page; for example, PageWidth 280 places it at x 90. X1 then
                    ' moves 100.
                    Dim imgQR As System.Drawing.Image = System.Drawing.Image.FromFile(qrfile)
                    Dim imgThumb As System.Drawing.Image = imgQR.GetThumbnailImage(100, 100, Nothing, IntPtr.Zero)
                    Dim MidX As Integer = PageWidth / 2
                    e.Graphics.DrawImage(imgThumb, MidX - 50, X1)
                    imgThumb.Dispose()
                    imgQR.Dispose()
                    X1 += 100
                    End If
                End If
            Catch exQR As Exception
                MsgBox(Responsejson & vbCr & exQR.Message)
            End Try
            ' After the optional top lines, the font name and size are read again from the
            ' catalogue for the header block.
            G_KOTFontName = GetCatelog("kotbill", 1, 1)
            FontSizeNow = GetCatelog("kotbill", 2)
            ErrMsg = "47"

            If DMPMode = 0 Then
                ' The invoice title comes from GetInvoicename, using the tax table number and the
                ' bill date, and is centred in the small font.
                m_Text = GetInvoicename(sttableno, strDate)
                FontSizeNow = FontSize7
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow)).Width) * 0.5, X1, strformat)
                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow)).Height + x1space
                FontSizeNow = FontSize7
                fStyle = FontStyle.Bold
                ErrMsg = "48"

                ' Each of the outlet row's coname, chname and olname flags, when equal to 1, adds
                ' one centred bold header line. These lines are the company name from GetCOName,
                ' chname from the company/outlet row, and the outlet's name, in that order.
                If drowo("coname") = 1 Then
                    m_Text = GetCOName(drowOutlog("cocode")).Trim
                    e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                End If
                ErrMsg = "49"

                If drowo("chname") = 1 Then
                    m_Text = Trim(drowOutlog("chname"))
                    e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                End If

                ErrMsg = "410"

                If drowo("olname") = 1 Then
                    m_Text = drowo("name").ToString.Trim
                    e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                End If
                ErrMsg = "411"
                ' ForStamp is kept for the signature block. A value of 0 prints the company name,
                ' 1 prints chname, and any other value prints the outlet name.
                ForStamp = drowo("forstamp")
                fStyle = FontStyle.Regular
                FontSizeNow = FontSize7

                If drowo("infoline") = 1 Then
                    ErrMsg = "412"
                    m_Text = drowo("infolinedetail").ToString.Trim
                    e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                End If

                FontSizeNow = FontSize7
                ' The address prints unless NoKOTAddress is nonzero. Pages wider than 500 take
                ' add1, add2 and city on one line; narrower pages put them on three lines. The
                ' phone line follows in both cases.
                If drowo("NoKOTAddress") = 0 Then
                    ErrMsg = "413"
                    If PageWidth > 500 Then
                        ErrMsg = "414"
                        m_Text = Trim(drowOutlog("add1")) & " " & Trim(drowOutlog("add2")) & " " & Trim(drowOutlog("city"))
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle)).Height + x1space
                    Else
                        ErrMsg = "415"
                        m_Text = Trim(drowOutlog("add1"))
                        e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        m_Text = Trim(drowOutlog("add2"))
                        e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        m_Text = Trim(drowOutlog("city"))
                        e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    End If
                    ErrMsg = "416"
                    m_Text = "Ph:" & Trim(drowOutlog("phone"))
                    e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                End If
                ErrMsg = "5"

                ' DateDiff counts days from a fixed cutoff date to the bill date, so a positive
                ' result means the bill is later than the cutoff. Only then do the GSTIN from
                ' GETLIC and the FSSAI line print. The sale-tax number line further down uses the
                ' opposite test.
                If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), PrintDT) > 0 Then
                    m_Text = "GSTIN : " & GETLIC(m_Company, PrintDT)
                    e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                End If

                If Trim(GiveNull(drowo("FSSAI"), "", 0)) <> "" Then
                    If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), PrintDT) > 0 Then
                        m_Text = "FSSAI : " & GiveNull(drowo("FSSAI"), "", 0).ToString.ToUpper
                        e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    End If
                End If

                ' The SAC line always prints. The MSME line prints only when that setting is not
                ' blank.
                m_Text = "SAC : " & drowo("sac")
                e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space

                If RSSETTING("MSME") <> "" Then
                    m_Text = "MSME NO." & RSSETTING("MSME")
                    e.Graphics.DrawString(m_Text, New Font(G_HEADKOTfontname, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                End If
                ' y1 remembers the Y position of the payment line. The "-Comp" suffix and the user
                ' name are drawn on that same line after X1 has moved on.
                y1 = X1
                ' Catalogue entry 1008 under frm_setprinter switches the body text to bold; any
                ' other value keeps it regular.
                If GetCatelog("frm_setprinter", 1008) = 1 Then
                    fStyle = FontStyle.Bold
                Else
                    fStyle = FontStyle.Regular
                End If
                FontSizeNow = G_KOTFontSize
                ' Settled bills print the payment mode name from GETMOP. Open bills print "Payment
                ' Due".
                If KOTIntrim = 0 Then
                    m_Text = GETMOP(row11("PMODE"))
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                Else
                    m_Text = "Payment Due"
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                End If

                x2 = X1
                ' y2 is used here as an X position: it is the width of the payment text, so
                ' "-Comp" starts right where that text ends. The suffix appears only when the
                ' split column is F or C. The user name is right-aligned to PageWidth on the same
                ' line.
                y2 = e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width
                m_Text = IIf(row11("split") = "F" Or row11("split") = "C", "-Comp", "")
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, y2, y1, strformat)
                m_Text = Trim(row11("usernm"))
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width, y1, strformat)
                ' A rule is drawn 3 units below the payment line, and X1 moves 3 more past it.
                X1 += 3
                e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMargin, X1, PageWidth, X1)
                X1 += 3
                x2 = X1
                ErrMsg = "6"
                Dim drowBno As DataRow

                ' The party block prints according to party type: 2 gives room and guest lines, 1
                ' a table and pax line, 3 a door-delivery line, and 0 only room or credit lines
                ' chosen by payment mode. Settled and open bills use separate branches because
                ' their guest data sits in different rows.
                If KOTIntrim = 0 Then
                    If W_ptype = 2 Then
                        If row11("pmode") = 2 Then
                            ' The guest row is read with a parameterised query on a fresh
                            ' connection that Using disposes. The guest name is cut to its first
                            ' 20 characters with Mid.
                            Using cnn1 As New SqlConnection(CnString)
                                cnn1.Open()
                                Dim cmd1 As New SqlCommand("select * from guest where gno=@gno", cnn1)
                                cmd1.Parameters.AddWithValue("@gno", drowb("gno"))
                                Dim rdr1 As SqlDataReader = cmd1.ExecuteReader
                                rdr1.Read()
                                m_Text = "Room No." + drowroom("rnoa") + " " & "SYS. No :" & LTrim(Str(W_Pno)) & " Pax : " & PaxCount
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                m_Text = Trim(rdr1("Address")) & "." & Mid(Trim(rdr1("name")), 1, 20)
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            End Using
                        End If

                    ElseIf W_ptype = 1 Then
                        ErrMsg = "7"
                        m_Text = "Table No." & LTrim(W_tno) & " Pax : " & PaxCount
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If KOTIntrim = 0 Then
                            ' Payment mode 2 prints the room and the guest name. Any other mode
                            ' prints the credit name from row11.
                            If row11("pmode") = 2 Then
                                m_Text = "Room No." + drowroom("rnoa") & " Guest : " & GetGuestName(row11("gno"))
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            Else
                                m_Text = row11("crname").ToString.Trim
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            End If
                        End If

                    ElseIf W_ptype = 3 Then
                        ErrMsg = "8"
                        m_Text = "Door Delivery Pax : " & PaxCount
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If row11("PMODE") = 2 Then
                            ' For door delivery charged to a room, the guest number, address and
                            ' guest name come from the header row DRS2 rather than from the guest
                            ' table.
                            m_Text = "Room No." + drowroom("rnoa") + " " + "SYS. No :" + LTrim(Str(DRS2("GNo")))
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            m_Text = Trim(DRS2("Address")) & "." & Trim(DRS2("GuestName"))
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        ElseIf Paym1 > 1 Then
                            m_Text = row11("crname")
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        End If

                    ElseIf GiveNull(W_ptype, 0, 0) = 0 Then
                        ErrMsg = "9"
                        If KOTIntrim = 0 Then
                            If row11("PMODE") = 2 Then
                                m_Text = "Room No." + drowroom("rnoa") + " " + "SYS. No :" + LTrim(Str(DRS2("GNo")))
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                m_Text = Trim(DRS2("Address")) & "." & Trim(DRS2("GuestName"))
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            ElseIf Paym1 > 1 Then
                                m_Text = row11("crname")
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            End If
                        End If
                    End If

                    ' Payment modes above 2 on door-delivery bills add one more line with the mode
                    ' name and the header's credit name.
                    If Paym1 > 2 Then
                        ErrMsg = "10"
                        If GiveNull(W_ptype, 0, 0) = 3 Then
                            m_Text = GETMOP(row11("PMODE")) & "-" & DRS2("crname")
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        End If
                    End If

                Else
                    ErrMsg = "11"
                    If W_ptype = 2 Then
                        ' Open bills with party type 2 take the room number from drowr, fetched
                        ' near the top. The guest address and name come from a joined guest/room
                        ' query keyed on W_Pno.
                        Using cnn2 As New SqlConnection(CnString)
                            cnn2.Open()
                            Dim cmd2 As New SqlCommand("select guest.*,room.rnoa from guest join room on guest.rno=room.rno where guest.gno=@gno", cnn2)
                            cmd2.Parameters.AddWithValue("@gno", W_Pno)
                            Dim rdr2 As SqlDataReader = cmd2.ExecuteReader
                            rdr2.Read()
                            m_Text = "Room No." + drowr("rnoa") + " " & "SYS No :" & LTrim(Str(W_Pno)) & " Pax : " & PaxCount
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            m_Text = Trim(rdr2("Address")) & "." & Mid(Trim(rdr2("name")), 1, 20)
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        End Using

                    ElseIf W_ptype = 1 Then
                        ErrMsg = "12"
                        ' Open table bills right-trim the table number, whereas the settled branch
                        ' left-trims it.
                        m_Text = "Table No." & RTrim(W_tno) & " Pax : " & PaxCount
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If KOTIntrim = 0 Then
                            If row11("pmode") = 2 Then
                                m_Text = "Room No." + drowroom("rnoa") & " Guest : " & GetGuestName(row11("gno"))
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            Else
                                m_Text = GETMOP(row11("pmode")) & " " & row11("crname").ToString.Trim
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            End If
                        End If

                    ElseIf W_ptype = 3 Then
                        ErrMsg = "13"
                        m_Text = "Door Delivery Pax : " & PaxCount
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If row11("PMODE") = 2 Then
                            m_Text = "Room No." + drowroom("rnoa") + " " + "SYS No :" + LTrim(Str(DRS2("GNo")))
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            m_Text = Trim(DRS2("Address")) & "." & Trim(DRS2("GuestName"))
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        ElseIf Paym1 > 1 Then
                            ErrMsg = "14"
                            m_Text = row11("crname")
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        End If
                    End If
                End If

                ' A buyer GSTIN on the header row adds one line. It is always blank for open
                ' bills, because their query selects an empty gstin.
                If DRS2("gstin").ToString.Trim() <> "" Then
                    If Mid(RSSETTING("gststate"), 1, 2) = Mid(DRS2("gstin"), 1, 2) Then
                        IGSTFlag = 1
                    End If
                    IGSTFlag = 0
                    ErrMsg = "15"
                    m_Text = DRS2("gstin").ToString.Trim()
                    ' A GSTIN starting with "@" is shown as a VAT number with the "@" removed; for
                    ' example, "@123" prints "Buyer VAT  :123".
                    If m_Text.Substring(0, 1) = "@" Then
                        m_Text = "Buyer VAT  :" & m_Text.Substring(1)
                    Else
                        m_Text = "Buyer GSTIN:" & m_Text
                    End If
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                    X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                End If

                ErrMsg = "16"
                ' The sale-tax number prints only for bills dated on or before the cutoff date,
                ' the inverse of the GSTIN test in the header.
                If Trim(drowOutlog("saletaxno")) <> "" Then
                    If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), PrintDT) <= 0 Then
                        m_Text = "Sale Tax/VAT No:" & Trim(drowOutlog("saletaxno")).ToUpper
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                        z3 = X1
                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    End If
                End If
                ErrMsg = "17"
                ' The date and time come from row11. The date is formatted with two-digit day,
                ' month and year.
                m_Text = "Date : " & ((Format(row11("TxnDT"), "dd/MM/yy") & " ") + row11("txntime"))
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                ' The printed bill number comes from the database function getgstbillnoservice,
                ' called with the company, sno, bill date and outlet, not from m_Bno. "Order No."
                ' replaces "B.No." when the payment mode name is COMPLEMENTARY. X1 is not advanced
                ' here, so the waiter text below shares this line.
                drowBno = GetDR("select cnt=dbo.getgstbillnoservice(" & m_Company & ", " & drowb("sno") & ",'" & Format(drowb("txndt"), "dd MMM yyyy") & "', 1, " & drowb("outlet") & ")")
                m_Text = IIf(UCase(Trim(GETMOP(row11("PMODE")))) = "COMPLEMENTARY", "Order No.", "B.No.") + " : " + drowBno("cnt")
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                FontSizeNow = FontSize7
                ErrMsg = "18"

                If KOTIntrim = 0 Then
                    ' The waiter text is padded with 20 spaces and cut to exactly 20 characters,
                    ' then right-aligned to PageWidth. For example, " Wtr:" plus a 6-letter name
                    ' is 11 characters plus 9 spaces. "Unknown" is the GiveNull fallback when no
                    ' waiter is recorded.
                    m_Text = " Wtr:" + Trim(GiveNull(DRS2("waiter"), "Unknown", 0)) + Space(20)
                    m_Text = m_Text.Substring(0, 20)
                Else
                    m_Text = " Wtr:" + Trim(GiveNull(DRS2("wname"), "Unknown", 0)) + Space(20)
                    m_Text = m_Text.Substring(0, 20)
                End If
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width, X1, strformat)
                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                ' x2 records the Y position of the rule above the column titles. The vertical
                ' column lines drawn after the items start from it.
                z1 = X1
                x2 = X1 + 3
                FontSizeNow = G_KOTFontSize
                ' The rule is drawn 3 units below X1, while X1 moves 5, so the titles begin 2
                ' units under the line.
                e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMargin, X1 + 3, PageWidth, X1 + 3)
                X1 += 5
                ErrMsg = "19"
                m_Text = "Description of Goods"
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                m_Text = "Qty"
                ' The column titles are right-aligned to G_KOTBillQTYMargin and
                ' G_KOTBillRateMargin, and "Amount" to 10 units left of G_KOTBillAmountMargin.
                ' These are the same anchors the item rows use, so titles and figures line up.
                PosX = G_KOTBillQTYMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                m_Text = "Rate"
                PosX = G_KOTBillRateMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                m_Text = "Amount"
                ErrMsg = "20"
                PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height
                e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMargin, X1 + 3, PageWidth, X1 + 3)
                X1 += 5
            Else
                ErrMsg = "21"
                ' Dot-matrix pages numbered above 1 get a page number at the very top,
                ' right-aligned to the margin bounds.
                If G_SHANTIPAGENO > 1 Then
                    m_Text = IIf(G_SHANTIPAGENO > 1, " Page No." & G_SHANTIPAGENO, "")
                    X1 = 0
                    PosX = e.MarginBounds.Right - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                End If

                ' In dot-matrix mode each header field goes to a fixed spot from the settings row,
                ' all on the DmpStart1 line. The bill number is at DmpW1, the table number at
                ' DmpW2 (10 units lower), and pax at DmpW3.
                X1 = DmpStart1
                PosX = DmpW1
                m_Text = BillPreFIx(drowOutlog("cocode"), PrintDT) & BillPreFIxOutlet(drowo("code")) & DRS2("sno").ToString.Trim.PadLeft(6, "0")
                ' The printed bill number is the value returned by getgstbillnoservice for the
                ' company, sno, date and outlet, the same source as the receipt layout.
                Dim drowCnt As DataRow = GetDR("select cnt=dbo.getgstbillnoservice(" & m_Company & ", " & drowb("sno") & ",'" & Format(drowb("txndt"), "dd MMM yyyy") & "', 1, " & drowb("outlet") & ")")
                m_Text = drowCnt("cnt")
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                PosX = DmpW2
                m_Text = W_tno
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1 + 10, strformat)
                PosX = DmpW3
                m_Text = PaxCount
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                FontSizeNow = 8
                ErrMsg = "22"

                If KOTIntrim = 0 Then
                    If DMPMode = 0 Then
                        m_Text = " Wtr:"
                    Else
                        m_Text = ""
                    End If
                    m_Text = (m_Text & Trim(GiveNull(DRS2("waiter"), "Unknown", 0)) & Space(20)).Substring(0, 15)
                Else
                    m_Text = (Trim(GiveNull(DRS2("wname"), "Unknown", 0)) & Space(20)).Substring(0, 15)
                End If
                ErrMsg = "23"
                ' The waiter name is cut to 15 characters and right-aligned to DmpW4. The date and
                ' time are then right-aligned to DmpW5 on the same line.
                PosX = DmpW4 - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)

                PosX = DmpW5
                m_Text = (Format(row11("TxnDT"), "dd/MM/yy") & " ") + row11("txntime")
                PosX = PosX - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)

                FontSizeNow = FontSize8
                ' Party details sit lower on the sheet, starting at row DmpStart3 in column DmpW6.
                ' The guest address goes on a second line at column DmpW7.
                X1 = DmpStart3
                PosX = DmpW6
                ErrMsg = "24"
                If W_ptype = 2 Then
                    Using cnn3 As New SqlConnection(CnString)
                        cnn3.Open()
                        Dim cmd3 As New SqlCommand("select guest.*,room.rnoa from guest   join room on room.rno=guest.rno where guest.gno=@gno", cnn3)
                        cmd3.Parameters.AddWithValue("@gno", W_Pno)
                        Dim rdr3 As SqlDataReader = cmd3.ExecuteReader
                        rdr3.Read()
                        m_Text = rdr3("rnoa").ToString.Trim & " SYS.No :" & LTrim(Str(W_Pno))
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height
                        PosX = DmpW7
                        m_Text = Trim(rdr3("Address")) & "." & Mid(Trim(rdr3("name")), 1, 20)
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                    End Using

                ElseIf W_ptype = 1 Then
                    ErrMsg = "25"
                    m_Text = "Table No." & W_tno & " Pax : " & PaxCount
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                ElseIf W_ptype = 3 Then
                    ErrMsg = "26"
                    m_Text = "Door Delivery Pax : " & PaxCount
                    X1 = DmpStart3
                    PosX = DmpW6
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                ElseIf GiveNull(W_ptype, 0, 0) = 0 Then
                    ErrMsg = "27"
                    If row11("PMODE") = 2 Then
                        X1 = DmpStart3
                        m_Text = drowroom("rnoa") + " " + "SYSNo :" + LTrim(Str(DRS2("GNo")))
                        PosX = DmpW6
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        PosX = DmpW7
                        ' The address line is placed 24 units below DmpStart3, whatever the
                        ' measured height of the room line.
                        X1 = DmpStart3 + 24
                        m_Text = Trim(DRS2("Address")) & "." & Trim(DRS2("GuestName"))
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    ElseIf Paym1 > 1 Then
                        m_Text = row11("crname")
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    End If
                End If
                ErrMsg = "28"
                ' For payment modes above 2, any nonzero party type adds the credit name one line
                ' below the last party line, in the current column.
                If Paym1 > 2 Then
                    If GiveNull(W_ptype, 0, 0) <> 0 Then
                        m_Text = DRS2("crname")
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                    End If
                End If
            End If

            ErrMsg = "20"
            ' G_SHANTICONT = 0 marks the first page of a bill. On that page the item query is
            ' built, the shared reader opened and the running amounts cleared. On a continuation
            ' page all of this is skipped and reading resumes where the previous page stopped.
            If G_SHANTICONT = 0 Then
                If KOTIntrim = 0 Then
                    strSQL = "select *,cess21=cess2 from kitsale31 where bno in (" & G_KITBILL.BNo & ")"
                Else
                    strSQL = "select *,(select name from kitprime where icode=(select icode from kitmast where code=currentkot.code)) 1name,(select hsn from kitprime where icode=(select icode from kitmast where code=currentkot.code)) hsn, " _
                    & " (select name from waiter where code=currentkot.waiter) wname  from currentkot where bno in (" & m_Bno & ")"
                End If
                If KOTIntrim = 0 Then
                    strSQL = "select *,cess21=cess2 from kitsale31 where bno in (" & G_KITBILL.BNo & ")"
                    ' Settled items are grouped by icode and rate, so one item at one rate ordered
                    ' on several KOTs prints as a single line with summed quantity, tax, discount
                    ' and charges. For example, two KOTs of 1 at 120 become qty 2 and amount 240.
                    ' The highest KOT number of the group is kept.
                    strSQL = "select min(iname) iname , min(waiter) waiter,min(bno) bno,sum(qty) qty, min(rate) rate,min(strate) strate, sum(tax)tax ,sum(discount) discount, max(kot) kot,min(drate) drate,sum(roamt) roamt,max(scamt) scamt, max(servicetax) servicetax, max(cess) cess,sum(st1) st1,sum(cess1) cess1,sum(sc1) sc1 , sum(cess2) cess21,min(hsn) hsn " _
                                  & " from kitsale31 where bno in (" & G_KITBILL.BNo & ") group by icode,rate  order by bno "
                Else
                    ' Open bills group currentkot rows by bill and code. The outer query then adds
                    ' the item name and HSN through kitmast and kitprime, plus the waiter name,
                    ' and filters to the bill list.
                    strSQL = "select  min(code) code,min(waiter) waiter,min(bno) bno,sum(qty) qty, min(rate) rate,min(strate) strate, sum(tax)tax ,sum(damt) damt, max(kot) kot,min(drate) drate,sum(roamt) roamt,max(scamt) scamt, max(servicetax) servicetax, max(cess) cess,sum(st1) st1,sum(cess1) cess1,sum(sc1) sc1 , sum(cess21) cess21 " _
                    & "from currentkot group by bno,code"
                    strSQL = "select *,(select name from kitprime where icode=(select icode from kitmast where code=currentkot.code)) iname,(select hsn from kitprime where icode=(select icode from kitmast where code=currentkot.code)) hsn, " _
                    & " (select name from waiter where code=currentkot.waiter) wname  from (" & strSQL & ") currentkot where bno in (" & m_Bno & ")"
                End If

                ErrMsg = "30"
                Dim cmdItems As SqlCommand
                Try
                    ' A reader left open from an earlier bill is closed first. A SqlConnection
                    ' without MARS cannot run the new command while another reader is open on
                    ' ZalveviaCNN. Errors while closing are ignored.
                    If Not IsNothing(drZALVEVIA) Then
                        drZALVEVIA.Close()
                        drZALVEVIA = Nothing
                    End If
                Catch EX1 As Exception
                End Try
                ' The reader runs on ZalveviaCNN and stays open across pages. It is closed only
                ' once no more pages follow.
                cmdItems = New SqlCommand(strSQL, ZalveviaCNN)
                drZALVEVIA = cmdItems.ExecuteReader
                M_SCAmt = 0
                CouponAmt = 0
                ST = 0
                CESS = 0
            End If
            ErrMsg = "31"
            ' NoNeedToRead is set when a dot-matrix page stopped after reading a row it had no
            ' room to print. Skipping Read here keeps DRRead True and the reader on that row, so
            ' the row prints first on this page. The flag is cleared at once so the item loop
            ' reads normally.
            If Not NoNeedToRead Then
                DRRead = drZALVEVIA.Read
            End If
            NoNeedToRead = False
            ' Dot-matrix item rows always start at DmpStart2, whatever the header printed.
            If DMPMode = 1 Then
                X1 = DmpStart2
            End If
            If DRRead Then
                ' On the first page of a bill with at least one item row, the bill-level charges
                ' are seeded and the per-bill accumulators cleared before the item loop.
                If G_SHANTICONT = 0 Then
                    If KOTIntrim = 0 Then
                        ErrMsg = "32"
                        ' For a single settled bill, service charge, round off, tax, cess, coupon
                        ' and packing come from the header row. The item loop then adds each row's
                        ' sc1, st1 and cess1 onto M_SCAmt, ST and CESS.
                        If G_KOTMerge = 0 Then
                            M_SCAmt = DRS2("scamt")
                            m_ROAmt = DRS2("roamt")
                            ST = GiveNull(DRS2("servicetax"), 0, 0)
                            CESS = GiveNull(DRS2("cess"), 0, 0)
                            CouponAmt = GiveNull(DRS2("ppcouponamt"), 0, 0)
                            PackChgs = GiveNull(DRS2("packingchgs"), 0, 0)
                        Else
                            ' Merged bills sum these values across every kithist1 row in the list.
                            ' The tax total is servicetax less ndiscgst.
                            ScTot = GetDR("select sum(packingchgs) packingchgs," &
                                               " sum(servicetax) servicetax,sum(cess) cess,sum(scamt) scamt,sum(roamt) roamt," &
                                               " sum(isnull(ppcouponamt,0)) ppcouponamt,sum(ndiscgst) ndiscgst " &
                                               " from kithist1 where bno in (" & m_Bno & ")")
                            M_SCAmt = GiveNull(ScTot("scamt"), 0, 0)
                            m_ROAmt = GiveNull(ScTot("roamt"), 0, 0)
                            ST = GiveNull(ScTot("servicetax") - ScTot("ndiscgst"), 0, 0)
                            CESS = GiveNull(ScTot("cess"), 0, 0)
                            CouponAmt = GiveNull(ScTot("ppcouponamt"), 0, 0)
                            PackChgs = GiveNull(ScTot("packingchgs"), 0, 0)
                        End If
                    Else
                        ErrMsg = "33"
                        ' For open bills the round-off, coupon and packing totals add up distinct
                        ' values only, so a value repeated on several currentkot rows counts once.
                        ' For example, round-offs of 0.40, 0.40 and 0.20 sum to 0.60.
                        ScTot = GetDR("select sum(roamt) roamt from (select distinct roamt roamt " &
                                           " from currentkot where bno in (" & m_Bno & ")) a ")
                        m_ROAmt = GiveNull(ScTot("roamt"), 0, 0)

                        ScTot = GetDR("select sum(ppcouponamt) ppcouponamt " &
                                           " from (select distinct ppcouponamt ppcouponamt from currentkot where bno in (" & m_Bno & ")) a ")
                        CouponAmt = GiveNull(ScTot("ppcouponamt"), 0, 0)

                        ScTot = GetDR("select sum(packingchgs) pc from (select distinct packingchgs " &
                                          "from currentkot where bno in (" & m_Bno & ")) a ")
                        PackChgs = GiveNull(ScTot("pc"), 0, 0)
                        M_SCAmt = 0
                    End If
                    ' m_Drate is the discount rate shown on the discount line; it is taken from
                    ' the header row once per bill.
                    m_USERNM = row11("usernm")
                    m_Drate = DRS2("drate")
                    C1Height = 0
                    m_KOT1 = ""
                    TAXSTR = ""
                    m_KOT = ""
                    FirstKOT = True
                    ' DICT1 maps each tax-rate text to its tax total, and TAXSTR lists the same
                    ' rates in first-seen order. Both are emptied per bill so rates from an
                    ' earlier bill do not carry over.
                    DICT1.RemoveALL()
                    m_TOT = 0
                    m_DC = 0
                    m_TAX = 0
                    CESS2 = 0
                End If
            End If
            ErrMsg = "34"

            ' Each item row adds to the bill totals and draws one or two text lines with its
            ' quantity, rate and amount. The loop ends when the reader runs out or a dot-matrix
            ' page fills.
            While DRRead
                ' The rate key is the trimmed Str of strate, so 5 gives "5". A new key is appended
                ' to TAXSTR followed by "&&&" and added to DICT1 at 0. With rates 5, 18, 5, TAXSTR
                ' ends as "5&&&18&&&".
                strRate = Trim(Str(drZALVEVIA("strate")))
                If Not DICT1.Contains(strRate) Then
                    TAXSTR += strRate + "&&&"
                    DICT1.Add(strRate, 0)
                End If

                DICT1(strRate) += drZALVEVIA("tax")
                ' m_TOT is the pre-tax sale total, built from quantity times rate for each row;
                ' for example, 2 at 120.00 adds 240.00.
                m_TOT += (drZALVEVIA("qty") * drZALVEVIA("Rate"))
                ' Discounts come from the discount column for settled bills and from damt for open
                ' ones.
                If KOTIntrim = 0 Then
                    m_DC += drZALVEVIA("discount")
                    M_SCAmt += drZALVEVIA("sc1")
                Else
                    m_DC += drZALVEVIA("damt")
                    M_SCAmt += drZALVEVIA("sc1")
                End If
                ST += drZALVEVIA("st1")
                CESS += drZALVEVIA("cess1")
                CESS2 += drZALVEVIA("cess21")
                m_TAX += drZALVEVIA("tax")

                ' m_KOT1 stores every KOT number wrapped in commas, so the InStr test matches
                ' whole numbers only; m_KOT is the printed list. KOTs 12, 12, 15 give m_KOT1
                ' ",12,,15," and m_KOT "12,15". A later KOT 1 is not mistaken for 12.
                If InStr(m_KOT1, "," & LTrim(Str(drZALVEVIA("kot"))) & ",") = 0 Then
                    m_KOT1 += "," & LTrim(Str(drZALVEVIA("kot"))) & ","
                    If Not FirstKOT Then
                        m_KOT += ","
                    End If
                    FirstKOT = False
                    m_KOT += LTrim(Str(drZALVEVIA("kot")))
                End If

                ' The item text is the HSN followed by the name. When it is longer than
                ' G_KOTBillItemLength, it is cut there and the rest goes on a second line; for
                ' example, 30 characters with a limit of 24 print 24, then 6. The quantity, rate
                ' and amount share the Y position of the last text line.
                ItemName = (drZALVEVIA("hsn") & " " & drZALVEVIA("iname").ToString.Trim).ToString.Trim

                If ItemName.Length > G_KOTBillItemLength Then
                    m_Text = ItemName.Substring(0, G_KOTBillItemLength)
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                    ' The gap to the second line is measured from the item name alone, not from
                    ' the cut text.
                    X1 += e.Graphics.MeasureString(drZALVEVIA("iname").ToString.Trim, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    m_Text = ItemName.Substring(G_KOTBillItemLength, ItemName.Length - G_KOTBillItemLength).Trim
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                Else
                    m_Text = ItemName
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                End If

                ' Outlets with fractional quantities show three decimals plus the unit,
                ' left-padded to 6; for example, 1.5 and "kg" give "1.500kg". Other outlets show a
                ' whole number, such as 2.
                If FractionalQty Then
                    m_Text = (Format(GiveNull(drZALVEVIA("qty"), 0, 0), "#0.000") & drZALVEVIA("unit").ToString.Trim).PadLeft(6)
                Else
                    m_Text = Format(GiveNull(drZALVEVIA("qty"), 0, 0), "#0")
                End If
                ErrMsg = "35"

                ' Quantity, rate and amount are right-aligned by subtracting their measured width
                ' from an anchor. The anchors are the receipt margins in mode 0, or DmpQty,
                ' DmpRate and DmpAmt in mode 1. Amounts stop 10 units short of their anchor.
                If DMPMode = 0 Then
                    PosX = G_KOTBillQTYMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width
                Else
                    PosX = DmpQty - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width
                End If
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)

                ' Payment mode 6 blanks the rate. Otherwise the rate has two decimals and is
                ' left-padded to 8 characters.
                m_Text = Trim(IIf(Paym1 = 6, Space(6), padL(Format(drZALVEVIA("Rate"), "#0.00"), 6, " "))).PadLeft(8)
                If DMPMode = 0 Then
                    PosX = G_KOTBillRateMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width
                Else
                    PosX = DmpRate - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width
                End If
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)

                ' The line amount is rate times quantity with two decimals, for example 240.00.
                ' Payment mode 6 blanks it.
                m_Text = Trim(IIf(Paym1 <> 6, padL(Format(drZALVEVIA("Rate") * drZALVEVIA("qty"), "#0.00"), 10, " "), " "c))
                If DMPMode = 0 Then
                    PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                Else
                    PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                End If
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)

                ' The row advance is the item name's height plus x1space, plus linesp on receipts.
                ' z2 keeps the bottom of the last row.
                X1 += e.Graphics.MeasureString(drZALVEVIA("iname").ToString.Trim, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                If DMPMode = 0 Then
                    X1 += linesp
                End If
                C1Height += 1
                ' C1Height counts the rows drawn on this page for the blank-line filler.
                ' G_ZalveviaCNT keeps a running count outside this routine.
                G_ZalveviaCNT += 1
                z2 = X1
                ' The next row is read before the page check, so when a dot-matrix page stops, the
                ' unprinted row is already in the reader. The page stops when z2 is past DmpStart4
                ' and also past DmpStart3 less 20; with the default 800, that means past 780.
                ' Setting G_SHANTICONT to 1 makes the next page skip the query and the reset.
                DRRead = drZALVEVIA.Read
                If DRRead Then
                    If DMPMode = 1 Then
                        If z2 > DmpStart4 Then
                            If z2 > DmpStart3 - 20 Then
                                NoNeedToRead = True
                                G_SHANTICONT = 1
                                Exit While
                            End If
                        End If
                    End If
                End If
            End While

            ErrMsg = "36"
            ' A dot-matrix page whose last row ended below DmpStart4 leaves the totals for the
            ' next page. With DmpStart4 at 370, a last row ending at 400 defers them, while one
            ' ending at 350 prints them from 370 on this page.
            If DMPMode = 1 AndAlso z2 > DmpStart4 Then
                NoNeedToRead = True
                G_SHANTICONT = 1
            Else
                If DMPMode = 0 Then
                    ' Receipts pad the item area with blank lines up to index 10: 3 rows add 8
                    ' blank lines, and 11 or more rows add none. Vertical lines at the item, qty
                    ' and rate margins then run from x2 down to z2.
                    For I As Integer = C1Height To 10
                        m_Text = Space(1)
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        z2 = X1
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height
                    Next I
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, G_KOTBillItemMargin - 1, x2, G_KOTBillItemMargin - 1, z2)
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, G_KOTBillQTYMargin - 1, x2, G_KOTBillQTYMargin - 1, z2)
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, G_KOTBillRateMargin - 1, x2, G_KOTBillRateMargin - 1, z2)
                Else
                    ' Dot-matrix totals always start at DmpStart4, in the smaller FontSize9.
                    z2 = DmpStart4
                    FontSizeNow = FontSize9
                End If

                ' A rule under the items is drawn from the left margin on receipts, or from the
                ' rate column on dot-matrix pages.
                X1 = z2
                If DMPMode = 0 Then
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMargin, z2, PageWidth, z2)
                Else
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, DmpRate, X1, PageWidth, X1)
                End If

                X1 += 1

                ' Payment mode 6 skips the whole price and tax breakdown. The coupon, part-payment
                ' and bill-amount lines below still print.
                If Paym1 <> 6 Then
                    ' TAXSTR ends with "&&&", so Split yields an empty last element, which the
                    ' loop skips by stopping at UBound - 1. For example, "5&&&18&&&" gives
                    ' {"5","18",""}, and the loop reads indexes 0 and 1. TaxTotal sums the nonzero
                    ' rate totals and starts at 0 on every page.
                    TaxRates = Split(TAXSTR, "&&&")
                    For I As Integer = 0 To UBound(TaxRates) - 1
                        strRate = TaxRates(I)
                        If DICT1(strRate) <> 0 Then
                            TaxTotal += DICT1(strRate)
                        End If
                    Next I
                    ' "Before TAX(S)" is added only when the item taxes, ST or either cess is
                    ' nonzero.
                    m_Text = "Total Sale Price" & IIf(TaxTotal + ST + CESS + CESS2 <> 0, " Before TAX(S)", "")
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 1, DmpW8, LeftMargin), X1, strformat)
                    m_Text = Trim(Format(m_TOT, "#0.00").PadLeft(10))
                    If DMPMode = 0 Then
                        PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                    Else
                        PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                    End If
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)

                    ErrMsg = "37"
                    X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    If DMPMode = 0 Then
                        X1 += linesp
                    End If
                    TaxRates = Split(TAXSTR, "&&&")

                    ' One line prints per rate with nonzero tax. A rate of exactly 20 takes its
                    ' label from the liquor setting, and other rates use stname. The outlet's
                    ' vatonst flag adds "+ ST".
                    For I As Integer = 0 To UBound(TaxRates) - 1
                        strRate = TaxRates(I)
                        If DICT1(strRate) <> 0 Then
                            If Val(strRate) = 20 Then
                                m_Text = "VAT on " & RSSETTING("liquor").Trim & " Items @" & Format(Val(TaxRates(I)), "#0.00") & "%" & IIf(drowo("vatonst") = 1, " + ST", "")
                            Else
                                m_Text = stname & " @" & Format(Val(TaxRates(I)), "#0.00") & "%" & IIf(drowo("vatonst") = 1, " + ST", "")
                            End If
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 0, LeftMargin, DmpW8), X1, strformat)

                            m_Text = Trim(Format(Val(DICT1(strRate)), "#0.00").PadLeft(10))
                            If DMPMode = 0 Then
                                PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                            Else
                                PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                            End If
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)

                            X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            If DMPMode = 0 Then
                                X1 += linesp
                            End If
                        End If
                    Next I

                    ErrMsg = "38"
                    ' The service charge line uses the servicechgs setting as its label, followed
                    ' by row11's scrate; for example, 10 gives "...10.00%".
                    If M_SCAmt <> 0 Then
                        m_Text = RSSETTING("servicechgs") & Format(row11("scrate"), "#0.00") & "%"
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 0, LeftMargin, DmpW8), X1, strformat)

                        m_Text = Trim(Format(M_SCAmt, "#0.00").PadLeft(10))
                        If DMPMode = 0 Then
                            PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        Else
                            PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        End If
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)

                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If DMPMode = 0 Then
                            X1 += linesp
                        End If
                    End If

                    ' On receipts, ST for bills after the cutoff prints as CGST and SGST halves.
                    ' For example, ST 20.40 with a looked-up rate of 5 prints CGST @2.50 % 10.20
                    ' and SGST @2.50 % 10.20. Pages narrower than 500 use two lines; wider pages
                    ' use one line with the ST total on the right.
                    If DMPMode = 0 Then
                        If ST <> 0 Then
                            If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), row11("TXNDT")) > 0 Then
                                Dim HalfTax As Decimal
                                ' HalfRate is half the rate from GetSTRPercentage, and HalfTax is
                                ' half of ST. The IGST lines double both back to the full rate and
                                ' amount.
                                Dim HalfRate As Decimal = GetSTRPercentage(Format(PrintDT, "dd MMM yyyy"), 1, sttableno, 1) / 2
                                HalfTax = ST / 2
                                If PageWidth < 500 Then
                                    If IGSTFlag = 0 Then
                                        m_Text = "CGST @" & Format(HalfRate, "0.00") & " %"
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                        m_Text = Trim(Format(HalfTax, "#0.00").PadLeft(10))
                                        PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space

                                        m_Text = "SGST @" & Format(HalfRate, "0.00") & " %"
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                        m_Text = Trim(Format(HalfTax, "#0.00").PadLeft(10))
                                        PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                    Else
                                        m_Text = "IGST @" & Format(HalfRate * 2, "0.00") & " %"
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                        m_Text = Trim(Format(HalfTax * 2, "#0.00").PadLeft(10))
                                        PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                    End If
                                Else
                                    If IGSTFlag = 0 Then
                                        m_Text = "CGST @" & Format(HalfRate, "0.00") & "% " & Trim(Format(HalfTax, "#0.00").PadLeft(10)) & " SGST @" & Format(HalfRate, "0.00") & "%" & Trim(Format(HalfTax, "#0.00").PadLeft(10))
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                        m_Text = Trim(Format(ST, "#0.00").PadLeft(10))
                                        PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                    Else
                                        m_Text = "IGST @" & Format(HalfRate * 2, "0.00") & " %"
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                        m_Text = Trim(Format(HalfTax * 2, "#0.00").PadLeft(10))
                                        PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                                        X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                    End If
                                End If
                            Else
                                ' For bills on or before the cutoff, ST prints as one line named
                                ' by GetTaxNameR, with the rate from GetSTRPercentage.
                                m_Text = GetTaxNameR(Format(row11("txndt"), "dd MMM yyyy"), sttableno, "sttabler") & GetSTRPercentage(Format(row11("txndt"), "dd MMM yyyy"), 1, sttableno, 0)
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                m_Text = Trim(Format(ST, "#0.00").PadLeft(10))
                                PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                                X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            End If
                        End If
                        ErrMsg = "39"
                        ' Each nonzero cess prints on its own line. Its name and rate come from
                        ' the tax table for the bill date, and the amount is right-aligned, for
                        ' example 3.00.
                        If CESS <> 0 Then
                            m_Text = GetCessNameR(Format(row11("txndt"), "dd MMM yyyy"), drowo("sttableno")) & " " & GetCESS1Percentage(Format(row11("txndt"), "dd MMM yyyy"), 1, sttableno)
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            m_Text = Trim(Format(CESS, "#0.00").PadLeft(10))
                            PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        End If

                        If CESS2 <> 0 Then
                            m_Text = GetCessNameR2(Format(row11("txndt"), "dd MMM yyyy"), drowo("sttableno")) & " " & GetCESS2Percentage(Format(row11("txndt"), "dd MMM yyyy"), 1, sttableno)
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                            m_Text = Trim(Format(CESS2, "#0.00").PadLeft(10))
                            PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                            X1 += linesp + e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        End If
                    Else
                        ' Dot-matrix tax uses a single line. After the cutoff it shows the
                        ' CGST/SGST halves with ST on the right. In this layout, bills after the
                        ' cutoff print no cess lines.
                        ErrMsg = "40"
                        m_Text = ""
                        If ST <> 0 Then
                            If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), row11("TXNDT")) > 0 Then
                                Dim HalfTax As Decimal
                                Dim HalfRate As Decimal = GetSTRPercentage(Format(PrintDT, "dd MMM yyyy"), 1, sttableno, 1) / 2
                                HalfTax = ST / 2
                                m_Text = "CGST @" & Format(HalfRate, "0.00") & "% " & Trim(Format(HalfTax, "#0.00").PadLeft(10)) & " SGST @" & Format(HalfRate, "0.00") & "%" & Trim(Format(HalfTax, "#0.00").PadLeft(10))
                                PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, DmpW8, X1, strformat)
                                m_Text = Trim(Format(ST, "#0.00").PadLeft(10))
                                PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                            Else
                                ' For earlier bills, the service-tax text and amount are only
                                ' collected here. They print together with any cess parts on the
                                ' joined line below.
                                m_Text = "Ser.Tax " & GetSTRPercentage(Format(row11("txndt"), "dd MMM yyyy"), 1, sttableno, 0)
                                m_Text = m_Text & " " & Trim(Format(ST, "#0.00").PadLeft(10))
                            End If
                        End If
                        ErrMsg = "41"
                        If Not (DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), row11("TXNDT")) > 0) Then
                            If CESS <> 0 Then
                                m_Text = m_Text & " " & GetCessNameR(Format(row11("txndt"), "dd MMM yyyy"), drowo("sttableno")).Trim & " " & GetCESS1Percentage(Format(row11("txndt"), "dd MMM yyyy"), 1, sttableno).ToString.Trim
                                m_Text = m_Text & " " & Trim(Format(CESS, "#0.00").PadLeft(10))
                            End If

                            If CESS2 <> 0 Then
                                m_Text = m_Text & " " & GetCessNameR2(Format(row11("txndt"), "dd MMM yyyy"), drowo("sttableno")).Trim & " " & GetCESS2Percentage(Format(row11("txndt"), "dd MMM yyyy"), 1, sttableno).ToString.Trim
                                m_Text = m_Text & " " & Trim(Format(CESS2, "#0.00").PadLeft(10))
                            End If
                            ' The joined tax text is drawn at a fixed size 7. Its amount on the
                            ' right is ST + CESS + CESS2, for example 20.00 + 3.00 + 0 = 23.00.
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, 7, fStyle), System.Drawing.Brushes.Black, DmpW8, X1, strformat)
                            m_Text = Trim(Format(ST + CESS + CESS2, "#0.00").PadLeft(10))
                            PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                            X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        End If
                    End If
                    ErrMsg = "42"
                    ' Packing charges print only when nonzero, labelled by GetPkgChgsName for the
                    ' bill date.
                    If PackChgs <> 0 Then
                        m_Text = GetPkgChgsName(Format(row11("txndt"), "dd MMM yyyy"), drowo("sttableno"), "sttabler")
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 0, LeftMargin, DmpW8), X1, strformat)
                        m_Text = Trim(Format(PackChgs, "#0.00").PadLeft(10))
                        If DMPMode = 0 Then
                            PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        Else
                            PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        End If
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If DMPMode = 0 Then
                            X1 += linesp
                        End If
                    End If

                    ErrMsg = "43"
                    ' A short rule above the inclusive total is drawn only when some tax exists,
                    ' matching the "Before TAX(S)" label.
                    If TaxTotal + ST + CESS + CESS2 <> 0 Then
                        If DMPMode = 0 Then
                            e.Graphics.DrawLine(System.Drawing.Pens.Black, G_KOTBillRateMargin, X1, PageWidth, X1)
                        Else
                            e.Graphics.DrawLine(System.Drawing.Pens.Black, DmpRate, X1, PageWidth, X1)
                        End If
                        X1 += 2
                    End If

                    ' M_FTOT adds item tax, sale total, service charge, ST, both cesses and
                    ' packing. For example, m_TOT 400.00, ST 20.40 and packing 10.00, with
                    ' everything else 0, give 430.40.
                    M_FTOT = m_TAX + m_TOT + M_SCAmt + ST + CESS + CESS2 + PackChgs
                    If TaxTotal + ST + CESS + CESS2 <> 0 Then
                        m_Text = "Total Sale Price inclusive of TAX(S)"
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 1, DmpW8, LeftMargin), X1, strformat)
                        m_Text = Trim(Format(M_FTOT, "#0.00").PadLeft(10))
                        If DMPMode = 0 Then
                            PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        Else
                            PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        End If
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If DMPMode = 0 Then
                            X1 += linesp
                        End If
                    End If

                    ErrMsg = "44"
                    ' The round-off line shows the running total after rounding, M_FTOT + m_ROAmt,
                    ' not the round-off itself. For example, 430.40 with -0.40 prints 430.00.
                    If m_ROAmt <> 0 Then
                        m_Text = "Round Off"
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 1, DmpW8, LeftMargin), X1, strformat)
                        m_Text = Trim(Format(M_FTOT + m_ROAmt, "#0.00").PadLeft(10))
                        If DMPMode = 0 Then
                            PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        Else
                            PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        End If
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If DMPMode = 0 Then
                            X1 += linesp
                        End If
                    End If
                    ' A full-width rule on receipts, or a rule from the rate column on dot-matrix
                    ' pages, closes the tax section.
                    If DMPMode = 0 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, LeftMargin, X1, PageWidth, X1)
                    Else
                        e.Graphics.DrawLine(System.Drawing.Pens.Black, DmpRate, X1, PageWidth, X1)
                    End If

                    ErrMsg = "45"
                    ' The discount line shows the rate and amount on the left and the running
                    ' total M_FTOT - m_DC + m_ROAmt on the right. Continuing the example, a
                    ' discount of 40.00 prints 390.00.
                    If m_DC <> 0 Then
                        m_Text = "Discount @" & padL(Format(m_Drate, "#0.00"), 5, " ") & "% "
                        m_Text = m_Text & " " & Trim(Format(m_DC, "#0.00").PadLeft(10))
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 1, DmpW8, LeftMargin), X1, strformat)
                        m_Text = Trim(Format(M_FTOT - m_DC + m_ROAmt, "#0.00").PadLeft(10))
                        If DMPMode = 0 Then
                            PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        Else
                            PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        End If
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If DMPMode = 0 Then
                            X1 += linesp
                        End If
                    End If
                    ' The net discount line shows only ndis itself; it is subtracted in the bill
                    ' amount.
                    If ndis <> 0 Then
                        m_Text = "Less Nett Discount"
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 1, DmpW8, LeftMargin), X1, strformat)
                        m_Text = Trim(Format(ndis, "#0.00").PadLeft(10))
                        If DMPMode = 0 Then
                            PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        Else
                            PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        End If
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If DMPMode = 0 Then
                            X1 += linesp
                        End If
                    End If
                End If

                ' The coupon line prints even for payment mode 6, and the coupon is deducted from
                ' the bill amount.
                If CouponAmt <> 0 Then
                    m_Text = "Less Coupon Amount"
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 1, DmpW8, LeftMargin), X1, strformat)
                    m_Text = Trim(Format(CouponAmt, "#0.00").PadLeft(10))
                    If DMPMode = 0 Then
                        PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                    Else
                        PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                    End If
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                    X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    If DMPMode = 0 Then
                        X1 += linesp
                    End If
                End If
                ErrMsg = "46"
                ' Part payment comes from the header row. It is always 0 for open bills, so the
                ' line prints only for settled ones.
                If DRS2("partpayment") <> 0 Then
                    m_Text = "Part Payment-(" & GETMOP(DRS2("pmode1")) & ")"
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 1, DmpW8, LeftMargin), X1, strformat)
                    m_Text = Trim(Format(DRS2("partpayment"), "#0.00").PadLeft(10))
                    If DMPMode = 0 Then
                        PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                    Else
                        PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                    End If
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                    X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    If DMPMode = 0 Then
                        X1 += linesp
                    End If
                End If
                ErrMsg = "47"
                If DMPMode = 0 Then
                    ' A short rule spans the rate-to-amount columns above the bill amount.
                    ' Dot-matrix pages switch back to FontSize7 here.
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, G_KOTBillRateMargin, X1, G_KOTBillAmountMargin, X1)
                Else
                    FontSizeNow = FontSize7
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, DmpRate, X1, DmpAmt, X1)
                End If

                X1 += 3
                m_Text = "Bill Amount"
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, IIf(DMPMode = 1, DmpW8, LeftMargin), X1, strformat)
                ' The bill amount is M_FTOT less discount, coupon, net discount and part payment,
                ' plus round off. For example, 430.40 - 40.00 - 0.40 gives 390.00. Payment mode 6
                ' prints six spaces instead.
                m_Text = IIf(Paym1 = 6, Space(6), Trim(Format(M_FTOT - m_DC + m_ROAmt - CouponAmt - ndis - DRS2("partpayment"), "#0.00").PadLeft(10)))
                If DMPMode = 1 Then
                    FontSizeNow = FontSize10
                End If

                If DMPMode = 0 Then
                    PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 11
                Else
                    PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                End If
                ' The amount is drawn bold. The style stays bold for the total-of-all-bills line
                ' and returns to regular before the footer.
                fStyle = FontStyle.Bold
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                If DMPMode = 1 Then
                    FontSizeNow = FontSize10
                End If

                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                If DMPMode = 0 Then
                    X1 += linesp
                End If

                ' For unmerged bills with AddAMT set, a grand total adds AddAMT to this bill's
                ' amount; for example, 390.00 with AddAMT 210.00 prints 600.00.
                If G_KOTMerge = 0 Then
                    If AddAMT <> 0 Then
                        m_Text = "Total of All Bills :"
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)

                        m_Text = Trim(padL(Format(M_FTOT - m_DC + m_ROAmt + AddAMT - CouponAmt - ndis - DRS2("partpayment"), "#0.00"), 10, " "))
                        If DMPMode = 0 Then
                            PosX = G_KOTBillAmountMargin - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        Else
                            PosX = DmpAmt - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10
                        End If
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PosX, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        If DMPMode = 0 Then
                            X1 += linesp
                        End If
                    End If
                End If
                ErrMsg = "48"
                fStyle = FontStyle.Regular
                ' The footer lines Line1 and Line2 print only on originals (DUP = 0), and only
                ' when they are not blank.
                If DUP = 0 Then
                    If Trim(drowOutlog("Line1")) <> "" Then
                        m_Text = drowOutlog("LINE1")
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    End If

                    If Trim(drowOutlog("Line2")) <> "" Then
                        m_Text = drowOutlog("Line2").ToString.Trim
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    End If
                End If

                ' The KOT list built in the item loop prints on both layouts.
                m_Text = "KOT(s):" & m_KOT
                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                ' The signature, stamp and greeting block prints on receipts only. The stamp name
                ' follows ForStamp and is right-aligned 10 units from the page edge in bold
                ' italic.
                If DMPMode = 0 Then
                    m_Text = "Signature of Guest"
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                    X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    If ForStamp = 0 Then
                        m_Text = "For " & GetCOName(drowOutlog("cocode")).Trim
                    ElseIf ForStamp = 1 Then
                        m_Text = "For " & drowOutlog("chname").ToString.Trim
                    Else
                        m_Text = "For " & drowo("name").ToString.Trim
                    End If
                    fStyle = FontStyle.Bold Or FontStyle.Italic
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10, X1, strformat)
                    X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space

                    m_Text = "."
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                    X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    m_Text = "Auth.Signatory"
                    fStyle = FontStyle.Regular
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width - 10, X1, strformat)
                    X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                    ErrMsg = "50"
                    Dim GreetLine As String
                    ' Door-delivery bills look up doorcust by W_Pno. Each customer field prints as
                    ' a label at the left margin, a colon at x 118 and the value at x 125.
                    If W_ptype = 3 Then
                        Using cnnDoor As New SqlConnection(CnString)
                            cnnDoor.Open()
                            strSQL = "select * from doorcust where ctrlno= @ctrlno"
                            Dim cmdDoor As New SqlCommand(strSQL, cnnDoor)
                            cmdDoor.Parameters.AddWithValue("@ctrlno", W_Pno)
                            Dim rdrDoor As SqlDataReader
                            Dim ColonX As Integer = 118
                            Dim ValueX As Integer = 125
                            rdrDoor = cmdDoor.ExecuteReader
                            If rdrDoor.Read() Then
                                fStyle = FontStyle.Bold
                                m_Text = "Door Delivery : "
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space

                                m_Text = "Customer Name"
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                m_Text = ":"
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, ColonX, X1, strformat)
                                m_Text = Trim(rdrDoor("name"))
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, ValueX, X1, strformat)
                                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                m_Text = "Address"
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                m_Text = ":"
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, ColonX, X1, strformat)
                                m_Text = Trim(rdrDoor("add1"))
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, ValueX, X1, strformat)
                                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                m_Text = ":"
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, ColonX, X1, strformat)
                                m_Text = Trim(rdrDoor("add2"))
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, ValueX, X1, strformat)
                                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space

                                m_Text = "Area"
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                m_Text = ":"
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, ColonX, X1, strformat)
                                m_Text = Trim(rdrDoor("area"))
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, ValueX, X1, strformat)
                                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space

                                m_Text = "Phone"
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                m_Text = ":"
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, ColonX, X1, strformat)
                                m_Text = Trim(rdrDoor("phone"))
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, ValueX, X1, strformat)
                                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                ' A null date falls back to the GiveNull default, whose year
                                ' difference from now exceeds 62, so no greeting prints for it.
                                bday = GiveNull(rdrDoor("marriageday"), #1/1/1900#, 0)
                                ' The greeting prints when this year's date falls 0 to 6 days
                                ' ahead of today; for example, 4 days ahead prints, while 7 days
                                ' ahead or 1 day past does not.
                                If DateDiff("YYYY", bday, Now) < 62 Then
                                    If DateDiff("d", Now, DateSerial(Year(Now), Month(bday), bday.Day)) < 7 AndAlso DateDiff("d", Now, DateSerial(Year(Now), Month(bday), bday.Day)) >= 0 Then
                                        m_Text = " "
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                        m_Text = "* * * Happy Marriage Anniversary * * *"
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                    End If
                                End If
                                bday = GiveNull(rdrDoor("birthday"), #1/1/1900#, 0)
                                If DateDiff("YYYY", bday, Now) < 62 Then
                                    If DateDiff("d", Now, DateSerial(Year(Now), Month(bday), bday.Day)) < 7 AndAlso DateDiff("d", Now, DateSerial(Year(Now), Month(bday), bday.Day)) >= 0 Then
                                        m_Text = ""
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space

                                        m_Text = "* * * * * Happy Birth Day * * * * *"
                                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, (PageWidth - e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Width) * 0.5, X1, strformat)
                                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                    End If
                                End If
                            End If
                        End Using
                    End If

                    fStyle = FontStyle.Regular
                    ErrMsg = "51"

                    ' The guest line is pushed down by the height of the previously drawn text
                    ' before it is drawn.
                    If W_guestnm <> "" Then
                        X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                        m_Text = "Guest : " & W_guestnm
                        e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                    End If
                    ' Greeting lines longer than 40 characters print in 40-character chunks; for
                    ' example, 95 characters give lines of 40, 40 and 15.
                    If drowo("greetingline") <> "" Then
                        GreetLine = drowo("greetingline").ToString.Trim
                        If GreetLine.Length > 40 Then
                            While GreetLine.Length > 0
                                If GreetLine.Length > 40 Then
                                    m_Text = GreetLine.Substring(0, 40)
                                Else
                                    m_Text = GreetLine.Substring(0)
                                End If
                                e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                                X1 += e.Graphics.MeasureString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle)).Height + x1space
                                If GreetLine.Length > 40 Then
                                    GreetLine = GreetLine.Substring(40)
                                Else
                                    GreetLine = ""
                                End If
                            End While
                        Else
                            m_Text = GreetLine
                            e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                        End If
                    End If
                End If

                ' When G_AUTOCUTTER is "1", a control-character string is drawn as text at the
                ' current position, on both layouts.
                If G_AUTOCUTTER = "1" Then
                    m_Text = Chr(29) & "VB" & Chr(13)
                    e.Graphics.DrawString(m_Text, New Font(G_KOTFontName, FontSizeNow, fStyle), System.Drawing.Brushes.Black, LeftMargin, X1, strformat)
                End If
                ' PD1Count counts pages that reached the end of a bill's totals.
                PD1Count = PD1Count + 1
                m_Text = PD1Count
                ErrMsg = "52"
            End If

            ' The receipt layout prints one page per bill. Continuous printing moves GCBNO on and
            ' asks for another page while rows remain: with 3 rows, after row 0 GCBNO is 1 and 1
            ' <= 2 gives another page, while after row 2 it is 3 and printing stops.
            If DMPMode = 0 Then
                If G_KOTContPrint = 0 Then
                    e.HasMorePages = False
                Else
                    GCBNO = GCBNO + 1
                    KOTPAGEHasMore = (GCBNO <= DScont.Tables("1").Rows.Count - 1)
                    e.HasMorePages = KOTPAGEHasMore
                End If
            Else
                ' Dot-matrix mode asks for another page while item rows remain unprinted, or when
                ' the totals were deferred. In the deferred case z2 is zeroed, so the next page
                ' reads no row, prints the totals from DmpStart4 and ends.
                If DRRead Then
                    e.HasMorePages = True
                ElseIf z2 > DmpStart4 Then
                    z2 = 0
                    e.HasMorePages = True
                End If
            End If
            ErrMsg = "53"
            ' Once printing ends, the shared reader is closed with errors ignored, so the next
            ' bill's first page can open a fresh one.
            If e.HasMorePages = False Then
                Try
                    drZALVEVIA.Close()
                Catch EX As Exception
                End Try
            End If
        Catch ex As Exception
            MsgBox("Error : " & ErrMsg & " " & ex.Message)
        End Try

    End Sub


End Module
