' Prints an "extra service" challan for one bill on the configured KOT printer as a single page of
' a narrow roll. printcchalan stores the bill's control number in a module field, attaches
' PrintCChalanProc to the shared PrintDocument and starts printing. The handler reloads the layout
' settings from the "kotbill" catalog, reads the bill header and its item rows into a DataSet and
' draws them top to bottom. A running vertical position moves down after each line.
Imports System.Windows.Forms
Imports CrystalDecisions.Windows.Forms
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Data.OleDb

Module ModuleServiceC
    ''' <summary>
    ''' Bill control number for the current print job; printcchalan must set it before Print so the
    ''' page handler's queries select the right bill.
    ''' </summary>
    Dim m_ctrlno As Integer
    ''' <summary>
    ''' Printer document shared by the module; printcchalan disposes it at the end of each call.
    ''' </summary>
    Dim PD3 As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Custom roll size built once, when the module is first used, from the bill width held at that
    ''' moment; 2000 is in hundredths of an inch, so the page is 20 inches long.
    ''' </summary>
    Dim pkCustomSize1 As New System.Drawing.Printing.PaperSize("New Long Roll", G_KOTBillWidth, 2000)
    Public Sub printcchalan(ByVal m_ctrlno1 As Integer)
        m_ctrlno = m_ctrlno1
        PD3.PrinterSettings.PrinterName = G_KOTBILLPRINTER
        PD3.DefaultPageSettings.PaperSize = pkCustomSize1
        ' The handler is attached only for this one job. The Finally block removes it, so a later
        ' call does not add a second handler that would draw the page twice.
        AddHandler PD3.PrintPage, AddressOf PrintCChalanProc
        Try
            PD3.Print()
        Finally
            RemoveHandler PD3.PrintPage, AddressOf PrintCChalanProc
            PD3.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Draws the whole challan on one page: centred header lines, a guest block, an item table with
    ''' serial, name and quantity columns, and a right-aligned signature line.
    ''' </summary>
    Public Sub PrintCChalanProc(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ds As New DataSet
        Dim lineheight As Integer
        Dim leftmargin As Integer = 0
        Dim fsize As Integer = 8
        Dim dr As DataRow
        Dim mstr As String

        Dim ypos As Integer
        Dim centermargin As Integer
        Dim xmid As Integer


        Dim dline As Object
        ' Item 9 of the catalog is the x position where every separator line starts; each line
        ' ends 10 units short of the bill width.
        dline = GetCatelog("kotbill", 9, 0)

        G_KOTFontName = GetCatelog("kotbill", 1, 1)
        G_KOTFontSize = GetCatelog("kotbill", 2, 0)
        ' The width is reloaded on every page. It serves as the centring width and the signature
        ' edge, but the roll size built in the module field keeps the width read when the module
        ' was first used.
        G_KOTBillWidth = GetCatelog("kotbill", 3, 0)
        G_KOTBillItemMargin = GetCatelog("kotbill", 4, 0)
        G_KOTBillQTYMargin = GetCatelog("kotbill", 5, 0)
        G_KOTBillRateMargin = GetCatelog("kotbill", 6, 0)
        G_KOTBillAmountMargin = GetCatelog("kotbill", 7, 0)
        G_KOTBillItemLength = GetCatelog("kotbill", 8, 0)
        xmid = G_KOTBillWidth
        ' Fetches the bill header for m_ctrlno, joined with the outlet whose running flag is 1,
        ' its company, the guest and the guest's room, into table "ph".
        ExecuteSQLDs(ds, "select SERVICECBILL.*,phoutlet.sttableno sttableno,company.billprefix BPFIX1,phoutlet.billprefix BPFIX2,phoutlet.name olname,phoutlet.stname stname,company.name coname,rnoa=room.rnoa,guest.name as gname ,guest.address as gaddress,phoutlet.sac,COMPANY.COMPANY COMPANY,phoutlet.outlet outlet,company.add1 coadd1,company.add2 coadd2,company.city cocity,company.phone cophone  from  servicecbill left join guest on servicecbill.gno=guest.gno  join phouTlet on phoutlet.running = 1 join company on phoutlet.company=company.company join room on guest.rno=room.rno where servicecbill.ctrlno=" & m_ctrlno, "ph", 10000000, 0, "org")
        ' If the user chooses Cancel, nothing is drawn. HasMorePages keeps its default of False,
        ' so the job ends after this blank page.
        If MsgBox("Please Check the printer.printer for Online", MsgBoxStyle.OkCancel, G_KOTPRINTER) = vbOK Then

            lineheight = e.PageBounds.Top + 20


            ' With no header row there is nothing to print, so the page is left empty.
            If ds.Tables("ph").Rows.Count = 0 Then Exit Sub
            dr = ds.Tables("ph").Rows(0)
            mstr = "EXTRA SERVICE CHALAN"
            ' Centring formula: with width 280 and text 100 wide, the x position is (280 - 100) /
            ' 2 = 90.
            centermargin = (xmid - e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Italic)).Width) / 2
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Italic), Brushes.Black, centermargin, lineheight)
            ' Each line moves down by the measured text height less 2, which packs the header
            ' lines slightly tighter than the font's natural spacing.
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)


            mstr = Trim(dr("coname"))
            centermargin = (xmid - e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Width) / 2
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, centermargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)


            ' The address, city and phone fields go through GiveNull with an empty default before
            ' Trim. A missing value is still drawn as an empty centred line and still takes up a
            ' line of height.
            mstr = Trim(GiveNull(dr("coadd1"), "", 0))
            centermargin = (xmid - e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Width) / 2
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, centermargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)

            mstr = Trim(GiveNull(dr("coadd2"), "", 0))
            centermargin = (xmid - e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Width) / 2
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, centermargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)

            mstr = Trim(GiveNull(dr("cocity"), "", 0))
            centermargin = (xmid - e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Width) / 2
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, centermargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)
            mstr = Trim(GiveNull(dr("cophone"), "", 0))
            centermargin = (xmid - e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Width) / 2
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, centermargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)


            mstr = "POS Outlet : " + Trim(dr("olname"))
            centermargin = (xmid - e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Width) / 2
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, centermargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)
            ' The GSTIN is looked up by the company key, not read from the header query.
            mstr = "GSTIN : " & GetGSTIN(dr("Company"))
            centermargin = (xmid - e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Width) / 2
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, centermargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)
            mstr = "SAC : " & Trim(dr("sac"))
            centermargin = (xmid - e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Width) / 2
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, centermargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)

            ypos = lineheight
            ' Separator under the header block; the extra 25 units after it leave a gap before the
            ' guest details.
            e.Graphics.DrawLine(Pens.Black, dline, lineheight, xmid - 10, lineheight)
            lineheight = lineheight + 25

            mstr = "Guest Name:" & dr("gname")
            leftmargin = 0
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, leftmargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)
            lineheight = lineheight + 10
            ' The room number at x 0 and the supply date at x 60 share one line, so the position
            ' moves down only once, after both are drawn.
            mstr = "R.No:" & dr("rnoa")
            leftmargin = 0
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, leftmargin, lineheight)
            mstr = "Suppy Date:" & Format(dr("TXNDT"), "dd MMM yyyy")
            leftmargin = 60
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, leftmargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)


            lineheight = lineheight + 25

            ypos = lineheight
            e.Graphics.DrawLine(Pens.Black, dline, lineheight, xmid - 10, lineheight)
            lineheight = lineheight + 2

            ' Item rows for the same bill are loaded into a second table, "2", in the same
            ' DataSet, matched on BCTRLNO.
            ExecuteSQLDs(ds, "SELECT * FROM SERVICECHIST WHERE BCTRLNO=" & m_ctrlno, "2", 10000000, 0, "org")
            ' Column x positions 0, 50 and 200 are fixed for the heading and the rows alike. They
            ' do not use the item, quantity or amount margins loaded from the catalog above.
            mstr = "S.NO"
            leftmargin = 0
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, leftmargin, lineheight)

            mstr = "Item Description"
            leftmargin = 50
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, leftmargin, lineheight)
            mstr = "Quantity"
            leftmargin = 200
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, leftmargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)
            e.Graphics.DrawLine(Pens.Black, dline, lineheight, xmid - 10, lineheight)
            lineheight = lineheight + 10
            For ii = 0 To ds.Tables("2").Rows.Count - 1
                ' Serial numbers start at 1, while the row index starts at 0.
                mstr = ii + 1
                leftmargin = 0
                e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, leftmargin, lineheight)

                mstr = ds.Tables("2").Rows(ii)("NAME")
                leftmargin = 50
                e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, leftmargin, lineheight)
                mstr = ds.Tables("2").Rows(ii)("QTY")
                leftmargin = 200
                e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, leftmargin, lineheight)
                ' The row step is the measured height of the quantity text less 2, plus 15. A long
                ' item name is therefore not wrapped and gets no extra height.
                lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)

                lineheight = lineheight + 15
            Next ii

            ypos = lineheight
            e.Graphics.DrawLine(Pens.Black, dline, lineheight, xmid - 10, lineheight)

            ' A 50-unit gap is left above the signature label, below the closing separator.
            lineheight = lineheight + 50
            mstr = "Receptionist"
            ' Right-aligned: the label's measured width is taken from the bill width, so its right
            ' edge sits on the bill's right edge.
            leftmargin = G_KOTBillWidth - e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Width
            e.Graphics.DrawString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold), Brushes.Black, leftmargin, lineheight)
            lineheight = lineheight + (e.Graphics.MeasureString(mstr, New Font(G_KOTFontName, fsize, FontStyle.Bold)).Height - 2)

            ' Everything is drawn on this one page. A bill with enough items to pass the 20-inch
            ' roll does not continue onto a second page.
            e.HasMorePages = False
        End If

    End Sub
End Module
