' Prints restaurant bills through one shared PrintDocument (PD2), either as a long roll receipt or
' at fixed positions on preprinted stationery. printKitchenbillORG loads layout values from the
' kotbill catalog and checks that the header, outlet and outlet/computer rows exist for the bill
' numbers in G_KITBILL. It may print the KOTs first and ask for confirmation, then attaches
' PrintKitchenBillProcORG to PD2.PrintPage and prints. Each PrintPage call renders one bill:
' header, item lines from kitsale31 for settled bills or currentkot when KOTIntrim is set, tax and
' charge lines, the bill amount and a footer. In continuous mode DScont and GCBNO carry the bill
' list, and each page takes the next row until the rows run out, so DScont must be filled and
' GCBNO reset before PD2.Print is called.
Option Compare Text
Imports System.IO
Imports System.Data.SqlClient
Imports System.Text
Imports JalroDex
Module Module31DotNetKOT
    ''' <summary>
    ''' Shared by both methods. printKitchenbillORG sets its printer, paper size and PrintPage
    ''' handler, and the handler draws through the event arguments, so settings made here apply to
    ''' every page of the next Print call.
    ''' </summary>
    Dim PD2 As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Zero-based index of the DScont row whose bill numbers the next continuous-mode page renders.
    ''' It is reset to 0 before Print and advanced by one at the end of each page.
    ''' </summary>
    Dim GCBNO As Integer
    ''' <summary>
    ''' Holds table "1", filled from G_KOTContSQL in continuous mode. The bno column of each row
    ''' supplies the comma-separated bill list for one page.
    ''' </summary>
    Dim DScont As New DataSet
    ''' <summary>
    ''' Result of the last continuous-mode page test, copied into e.HasMorePages. It is True while
    ''' GCBNO is still below the DScont row count.
    ''' </summary>
    Dim KOTPAGEHasMore As Boolean


    ''' <summary>
    ''' Set on each page from the outlet's qtyfraction flag. When True, quantities print with three
    ''' decimals and their unit; otherwise they print as whole numbers.
    ''' </summary>
    Dim FractionalQty As Boolean = False
    ''' <summary>
    ''' Entry point for printing the bill described by G_KITBILL. It validates the data, sets up PD2
    ''' and drives the copy count, while PrintKitchenBillProcORG does the drawing for each page. Any
    ''' exception, including an empty result from one of the Rows(0) reads below, is shown in a
    ''' message box and nothing further is printed.
    ''' </summary>
    Public Sub printKitchenbillORG()

        Try
            ' Each kotbill catalog index supplies one layout value: 1 the font name, 2 the font
            ' size, 3 the paper width, 4 to 7 the x positions of the item, quantity, rate and
            ' amount column edges, and 8 how many name characters fit on an item's first line. The
            ' page handler measures and aligns every column against these globals, so they must be
            ' loaded before Print.
            G_KOTFontName = GetCatelog("kotbill", 1, 1)
            G_KOTFontSize = GetCatelog("kotbill", 2, 0)
            G_KOTBillWidth = GetCatelog("kotbill", 3, 0)
            G_KOTBillItemMargin = GetCatelog("kotbill", 4, 0)
            G_KOTBillQTYMargin = GetCatelog("kotbill", 5, 0)
            G_KOTBillRateMargin = GetCatelog("kotbill", 6, 0)
            G_KOTBillAmountMargin = GetCatelog("kotbill", 7, 0)
            G_KOTBillItemLength = GetCatelog("kotbill", 8, 0)

            ' PaperSize takes hundredths of an inch, so the roll is G_KOTBillWidth wide and 2000,
            ' or 20 inches, long. The second size is a fixed 4.8 by 6 inch sheet.
            Dim customPaperSize As New System.Drawing.Printing.PaperSize("New Long Roll", G_KOTBillWidth, 2000)
            Dim shanticustomPaperSize As New System.Drawing.Printing.PaperSize("WELLARIO", 480, 600)
            Dim dsT As New DataSet
            Dim drTR1 As DataRow
            Dim drR1 As DataRow
            Dim drR2 As DataRow
            Dim drR3 As DataRow
            Dim tno As Integer
            Dim txntype As Integer
            Dim pendcode As Integer
            Dim BNo As String
            Dim Sql As String
            Dim KOTIntrim, PrintKOTs, PMODE As Integer
            Dim ISDUP As Boolean
            Dim DUP As Integer
            Dim AddAMT As Decimal
            ' Local copies of the request. PrintKOTs and DUP decide below whether the KOTs print
            ' first, and a nonzero DUP also limits the copy loop to one pass.
            BNo = G_KITBILL.BNo
            KOTIntrim = G_KITBILL.KOTIntrim
            PrintKOTs = G_KITBILL.PrintKOTs
            DUP = G_KITBILL.Dup
            AddAMT = G_KITBILL.AddAmt
            Dim drkithist1 As DataRow


            Dim drshanti As DataRow
            Dim shantichk As Integer = 0
            ' The first kithist1 row supplies the outlet used to find this computer's WELLARIO
            ' layout row.
            drkithist1 = GetDR("select top 1 * from kithist1 where bno in (" & BNo & ")", 0, 1000000)

            ' Single quotes in the computer name are doubled so the name stays one SQL literal.
            ' With no matching row shantichk stays 0 and the roll layout is used.
            drshanti = GetDR("select * from WELLARIO where computername='" & ThisComputerName.Replace("'", "''") & "' and outlet=" & drkithist1("outlet"), 0, 1000000)
            If Not IsNothing(drshanti) Then
                shantichk = drshanti("g_zalvevia")
            End If

            ' These queries confirm that the header, outlet and kithist1 rows exist. The Rows(0)
            ' reads on rs, rs1 and rss throw when their query returns nothing, and that lands in
            ' the Catch block before anything prints.
            Using CN As New SqlClient.SqlConnection(CnString)
                CN.Open()
                Dim DA As New SqlClient.SqlDataAdapter
                Dim Com As New SqlClient.SqlCommand
                Com.Connection = CN
                DA.SelectCommand = Com
                ' With KOTIntrim 0, the settled bill lines come from kitsale31. Otherwise the bill
                ' is still open, and its first row comes from CURRENTKOT_V11, keyed by cur_bno,
                ' with pend_type and pend_code as the transaction type and reference.
                If G_KITBILL.KOTIntrim = 0 Then
                    Sql = "select * from kitsale31 where bno in (" & BNo & ") order by outlet"
                    Com.CommandText = Sql
                    DA.Fill(dsT, "rs")
                    drTR1 = dsT.Tables("rs").Rows(0)
                    tno = GiveNull(drTR1.Item("tno"), 0, 0)
                Else
                    Sql = "select * from CURRENTKOT_V11 where cur_bno in (" & BNo & ")"
                    Com.CommandText = Sql
                    DA.Fill(dsT, "rs")
                    drTR1 = dsT.Tables("rs").Rows(0)
                    txntype = drTR1.Item("pend_type")
                    pendcode = drTR1.Item("pend_code")
                    tno = GiveNull(drTR1.Item("pend_code"), 0, 0)
                End If


                ' Str gives positive numbers a leading space, which SQL ignores in the numeric
                ' comparison.
                Sql = "select * from co_rest_ol1 where ocode = " & Str(drTR1.Item("Outlet"))
                Com.CommandText = Sql
                DA.Fill(dsT, "rs1")
                drR1 = dsT.Tables("rs1").Rows(0)
                Sql = "select * from outletcomputersetting where code=" & drTR1.Item("Outlet") & " and computer='" & ThisComputerName.Replace("'", "''") & "'"
                Com.CommandText = Sql
                DA.Fill(dsT, "rs2")
                ' A missing outlet/computer row stops here with a message, because its Duplicate
                ' column sets how many extra copies the loop below prints.
                If dsT.Tables("rs2").Rows.Count <= 0 Then
                    MsgBox("The Outlet/Computer Setting is not updated")
                    Return
                End If
                drR2 = dsT.Tables("rs2").Rows(0)
                Sql = "select top 1 * from kithist1  where bno in (" & BNo & ")"
                Com.CommandText = Sql
                DA.Fill(dsT, "rss")
                drR3 = dsT.Tables("rss").Rows(0)
            End Using
            ' KOTs are printed through PrintKOTJET before the bill only for an original (DUP 0)
            ' whose PrintKOTs is 1.
            If DUP = 0 Then
                If G_KITBILL.PrintKOTs = 1 Then
                    PrintKOTJET()
                End If
            End If
            ' With G_ConfirmKOTPRint set to 1, the user can cancel. Cancel returns before the
            ' handler is attached, so nothing prints.
            If G_ConfirmKOTPRint = 1 Then
                If MsgBox("Set the Printer On!..Press Ok to Print the Bill!", MsgBoxStyle.OkCancel, G_KOTPRINTER) <> MsgBoxResult.Ok Then
                    Return
                End If
            End If
            ' The handler is attached before printing and removed afterwards, and again in
            ' Finally, so each call leaves PD2 with no handler from this method and repeated calls
            ' do not draw a page more than once.
            AddHandler PD2.PrintPage, AddressOf PrintKitchenBillProcORG
            PD2.PrinterSettings.PrinterName = G_KOTBILLPRINTER
            Dim slno As Integer
            ' A nonzero g_zalvevia selects the fixed 480 x 600 paper. Otherwise the roll paper is
            ' used.
            If shantichk = 0 Then
                PD2.DefaultPageSettings.PaperSize = customPaperSize
            Else
                PD2.DefaultPageSettings.PaperSize = shanticustomPaperSize
            End If


            ' Normal mode prints copy after copy. PrintCNT starts at 0 and the loop runs while it
            ' is at most the Duplicate setting, so Duplicate 1 gives two prints, and the handler
            ' marks the second one Additional Copy. A duplicate request (DUP not 0) leaves after
            ' the first print.
            If G_KOTContPrint = 0 Then
                G_KITBILL.PrintCNT = 0
                While G_KITBILL.PrintCNT <= GiveNull(drR2!Duplicate, 0, 0)
                    PD2.Print()
                    G_KITBILL.PrintCNT += 1
                    If DUP <> 0 Then
                        Exit While
                    End If
                End While
            Else
                ' Continuous mode fills table "1" of DScont with the bill list and resets GCBNO.
                ' One Print call then keeps asking for pages until the handler reports that no
                ' rows remain.
                ExecuteSQLDs(DScont, G_KOTContSQL, "1", 10000000, 0, "org")
                GCBNO = 0
                PD2.Print()
            End If
            RemoveHandler PD2.PrintPage, AddressOf PrintKitchenBillProcORG
            PD2.Dispose()

        Catch ex As Exception
            ' Any failure, from a missing row to a printer error, ends here with the exception
            ' text shown. No copies after the failing one are printed.
            MsgBox(ex.Message)
        Finally
            RemoveHandler PD2.PrintPage, AddressOf PrintKitchenBillProcORG
        End Try
    End Sub
    ''' <summary>
    ''' Counts pages rendered by the handler across all calls; nothing in this module resets it.
    ''' </summary>
    Dim PD1Count As Integer = 0
    ''' <summary>
    ''' Per-page copies of the request taken from G_KITBILL in normal mode. In continuous mode only
    ''' m_Bno is refreshed from DScont, and the other fields keep whatever values they last held.
    ''' </summary>
    Private m_Bno As String
    Private KOTIntrim As Integer
    Private PrintKOTs As Short
    Private DUP As Integer
    Private AddAMT As Decimal
    ''' <summary>
    ''' Drawing coordinates used inside the handler. X1 is the running vertical position and y1 the
    ''' top of the payment-mode line. x2 is the top of a line that several items share and later the
    ''' top of the column rules, and y2 is the width of the payment-mode text.
    ''' </summary>
    Private X1, y1, x2, y2 As Single
    ''' <summary>
    ''' z2 is the bottom of the item area, where the totals begin. z1 and z3 record the vertical
    ''' position after the header and that of the tax-number line.
    ''' </summary>
    Private z1, z2, z3 As Integer
    ''' <summary>
    ''' PrintPage handler that renders one bill for the list in m_Bno. The WELLARIO row for this
    ''' computer and outlet decides between the roll layout and the fixed-position layout. It reads
    ''' the header, outlet and kithist1 rows and lays out the header lines. It then reads item rows
    ''' from a data reader while summing tax per rate, discount, service charge and cess, and prints
    ''' the totals and footer. In continuous mode it advances GCBNO and sets HasMorePages.
    ''' </summary>
    Public Sub PrintKitchenBillProcORG(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        PD2.PrinterSettings.PrinterName = G_KOTBILLPRINTER
        Dim greetline As String = "This is Devaraj"
        Dim kotname As String
        Dim DsT As New DataSet
        Dim SQL As String
        Dim drhead As DataRow
        Dim drOL As DataRow
        Dim drR2 As DataRow
        Dim drR3 As DataRow
        Dim tno As Integer
        Dim pax As Integer
        Dim txntype As Integer
        Dim pendcode As Integer
        Dim PMODE As Integer
        Dim RETAILCUSTOMER As String
        Dim font1 As New Font("Times New Roman", 9)
        Dim font1Size As Integer = 8
        Dim font1style As System.Drawing.FontStyle = FontStyle.Regular
        Dim SC, SCAmt As Decimal
        Dim CESS2 As Decimal
        Dim PP As New ShortStringDictionary
        Dim CTotalTax As Decimal
        Dim TAX As Decimal
        Dim CTaxArraystr As [String]
        Dim AC1 As String
        Dim ctaxapp As Boolean
        Dim DD As Date
        Dim posi As Integer
        ' All centring and right alignment use the page width. Centred text starts at (KOTWIDTH -
        ' text width) * 0.5, so on a page 300 wide, text 100 wide starts at 100.
        Dim KOTWIDTH As Integer = e.PageBounds.Width
        Dim dd1 As Decimal
        Dim NDISCOUNT As Decimal
        Dim pn3 As Integer
        Dim stname, qtyname, vat, u2 As Integer
        Dim shanticopy As Integer = 0
        ' shanticopy is still 0 at this point, so these first font sizes always apply. When the
        ' WELLARIO row sets shanticopy to 1, the fonts read from that row replace them.
        If shanticopy = 0 Then
            stname = 7
            qtyname = 8
            vat = 7
            u2 = 11
        Else
            stname = 8
            qtyname = 7
            vat = 7
            u2 = 11
        End If
        font1Size = qtyname


        Dim packingchgs As Decimal

        ' Defaults for the fixed-position layout. The loop below replaces them with the WELLARIO
        ' settings whenever that row exists.
        Dim basey As Integer = 50
        Dim pn1y As Integer = 100
        Dim pn2Y As Integer = 800
        Dim TotalsTop As Integer = 370
        Dim pn1x As Integer = 0
        Dim stnameX As Integer = 0
        Dim qtynameX As Integer = 0
        Dim pn3x As Integer = 0
        Dim kotnonameX As Integer = 0
        Dim vatX As Integer = 0
        Dim u2X As Integer = 0
        Dim x2x As Integer = 0
        Dim y3x As Integer = 0
        Dim CESS1Mx As Integer = 0
        Dim CESS2Mx As Integer = 0
        font1style = FontStyle.Regular
        ' Normal mode takes the bill list from G_KITBILL. Continuous mode takes the bno of DScont
        ' row GCBNO, so each page prints a different bill.
        If G_KOTContPrint = 0 Then
            m_Bno = G_KITBILL.BNo
            KOTIntrim = G_KITBILL.KOTIntrim
            PrintKOTs = G_KITBILL.PrintKOTs
            DUP = G_KITBILL.Dup
            AddAMT = G_KITBILL.AddAmt
        Else
            m_Bno = DScont.Tables("1").Rows(GCBNO).Item("bno")
        End If
        Dim drkithist As DataRow
        drkithist = GetDR("select top 1 * from kithist1 where bno in (" & m_Bno & ")", 0, 1000000)
        Dim drshanti As DataRow
        ' Same lookup as in printKitchenbillORG but for m_Bno, so in continuous mode the layout
        ' follows each page's own outlet.
        drshanti = GetDR("select * from WELLARIO where computername='" & ThisComputerName.Replace("'", "''") & "' and outlet=" & drkithist("outlet"), 0, 1000000)
        If Not IsNothing(drshanti) Then
            shanticopy = drshanti("g_zalvevia")
        End If



        Dim SF As New StringFormat
        kotname = font1.Name
        ' X1 is the vertical cursor. Each printed line adds its measured height, and in the header
        ' usually 2 less, to tighten spacing.
        X1 = e.PageBounds.Top
        Dim BNo() As String
        BNo = G_KITBILL.BNo.Split(",")
        Dim QueryKOT As String
        QueryKOT = G_KOTMerge
        ' This header choice reads G_KITBILL.KOTIntrim directly, while the later branches read the
        ' KOTIntrim field set above.
        If G_KITBILL.KOTIntrim = 0 Then
            SQL = "select top 1 * from kitsale31 where bno in (" & m_Bno & ") order by outlet"
            ' Wraps the first kitsale31 row with the largest packing charge, part payment and
            ' part-payment mode across all kithist1 rows of these bills. One row then carries
            ' everything the header and totals need.
            SQL = "select *,(select max(packingchgs) from kithist1 where bno in (" & m_Bno & ")) packingchgs,(select max(partpayment) from kithist1 where bno in (" & m_Bno & ")) partpayment,(select max(pmode1) from kithist1 where bno in (" & m_Bno & ")) pmode1 from (" & SQL & ") A "
            drhead = GetDR(SQL, 0, 1000000)
            tno = GiveNull(drhead.Item("tno"), 0, 0)
        Else
            ' Open bills get fixed columns pmode1 = 1 and partpayment = 0, so the part-payment
            ' line never prints for them.
            SQL = "select top 1 *,pmode1=1,partpayment=0 from CURRENTKOT_V11 where cur_bno in (" & m_Bno & ")"
            drhead = GetDR(SQL, 0, 1000000)
            txntype = drhead.Item("pend_type")
            pendcode = drhead.Item("pend_code")
            tno = GiveNull(drhead.Item("pend_code"), 0, 0)
        End If
        SQL = "select * from co_rest_ol1 where ocode = " & Str(drhead.Item("Outlet"))
        drOL = GetDR(SQL, 0, 1000000)
        ' This outlet row, not the outlet/computer row used in printKitchenbillORG, holds several
        ' settings: the flags that switch header lines on, the quantity format, the service-tax
        ' table number and the greeting line.
        SQL = "select * from outlet where code=" & drhead.Item("Outlet")
        drR2 = GetDR(SQL, 0, 1000000)
        Dim sttableno As Integer
        sttableno = drR2("sttableno")
        SQL = "select top 1 * from kithist1  where bno in (" & m_Bno & ")"
        drR3 = GetDR(SQL, 0, 1000000)

        ' shanticopy is 1 only when the same WELLARIO lookup above returned a row, so the first
        ' pass finds the settings and leaves the loop.
        While shanticopy = 1
            Dim drsetting As DataRow
            drsetting = GetDR("select * from wellario WHERE COMPUTERNAME='" & ThisComputerName.Replace("'", "''") & "' AND OUTLET=" & drkithist("OUTLET"), 0, 1000000)
            If Not IsNothing(drsetting) Then
                ' On the preprinted path, every position and font size comes from the WELLARIO row
                ' for this computer and outlet. basey is the header line, pn2Y the room/table
                ' block, pn1y the first item row, and TotalsTop the start of the totals.
                basey = drsetting("g_shantistart1")
                pn1y = drsetting("g_shantistart2")
                pn2Y = drsetting("g_shantistart3")

                pn1x = drsetting("g_shantiw1")
                stnameX = drsetting("g_shantiw2")
                qtynameX = drsetting("g_shantiw3")
                pn3x = drsetting("g_shantiw4")
                kotnonameX = drsetting("g_shantiw5")
                vatX = drsetting("g_shantiw6")
                u2X = drsetting("g_shantiw7")
                x2x = drsetting("G_SHANTIW8")
                y3x = drsetting("G_SHANTIQTY")
                CESS1Mx = drsetting("G_SHANTIRATE")
                CESS2Mx = drsetting("G_SHANTIAMT")
                stname = drsetting("G_FONT7")
                qtyname = drsetting("G_FONT8")
                vat = drsetting("g_font9")
                u2 = drsetting("g_font10")
                TotalsTop = drsetting("g_shantistart4")
                Exit While
            Else
                ' When no row is found, a copy of the first WELLARIO row is inserted and a message
                ' is shown. The loop then queries again.
                ExecuteSQL("insert into wellario select top 1 * from wellario", 0, 999999999, "org")
                SQL = "insert into wellario  select top 1 '" & ThisComputerName & "','epson lq310',G_SHANTISTART1,G_SHANTISTART2,G_SHANTISTART3,G_SHANTIW1,G_SHANTIW2,G_SHANTIW3,G_SHANTIW4,G_SHANTIW5,G_SHANTIW6,G_SHANTIW7,G_SHANTIQTY,G_SHANTIRATE,G_SHANTIAMT,G_FONT7,G_FONT8,G_FONT9,G_SHANTISTART4,G_FONT10,G_SHANTIW8  from wellario "
                MsgBox("DMP Printer Setting is not set for this computer ..So Default Settings are Created")
            End If
        End While

        FractionalQty = drR2!qtyfraction

        ' Settled bills take pax from the header and the guest name from kithist1. Open bills take
        ' pax from kithist1 and print no guest line.
        If KOTIntrim = 0 Then
            pax = GiveNull(drhead.Item("Pax"), 0, 0)
            RETAILCUSTOMER = GiveNull(drR3!guestname, "", 0)
        Else
            pax = GiveNull(drR3!Pax, 0, 0)
            RETAILCUSTOMER = ""
        End If
        ' For settled bills, the transaction type and the reference used to look up the guest or
        ' door-delivery customer come from kithist1's ptype and tno. Open bills already took them
        ' from pend_type and pend_code.
        If KOTIntrim = 0 Then
            txntype = GiveNull(drR3.Item("ptype"), 0, 0)
            pendcode = GiveNull(drR3.Item("tno"), 0, 0)
        End If
        ' The net discount appears on the Less Nett Discount line and is subtracted in the bill
        ' amount.
        NDISCOUNT = GiveNull(drR3.Item("ndiscount"), 0, 0)

        ' PMODE drives several layout choices. 6 blanks the rates and amounts and skips the totals
        ' block, 2 with no transaction type prints room details, and values above 1 or 2 add the
        ' credit name.
        PMODE = drR3.Item("pmode")
        X1 = e.PageBounds.Top
        Dim k As Integer = 0
        Dim DRROUNDAMT As Decimal = 0
        Dim CouponAmt As Decimal = 0
        Dim SCAmount As Decimal = 0
        Dim servicetaxAmount As Decimal = 0
        Dim cessAmount As Decimal = 0
        Dim a3 As String = ""
        Dim str2 As New System.Text.StringBuilder
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            ' Every copy after the first (PrintCNT above 0) starts with a centred Additional Copy
            ' line.
            If G_KITBILL.PrintCNT > 0 Then
                greetline = "Additional Copy"
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
            End If
            If shanticopy = 0 Then
                ' A restlogo.jpg in the application's startup folder is drawn 70 by 70 and
                ' centred. With KOTWIDTH 300 it starts at x 115, and X1 moves down 75 to leave a
                ' small gap below it.
                If IO.File.Exists(Application.StartupPath & "\restlogo.jpg") Then
                    Using objImage As Image = Image.FromFile(Application.StartupPath & "\restlogo.jpg")
                        Dim x As Integer = ((KOTWIDTH - 70) / 2)
                        e.Graphics.DrawImage(objImage, x, X1, 70, 70)
                        X1 += 75
                    End Using
                End If

            End If
            font1Size = stname
            If DUP = 1 Then
                greetline = "Duplicate"
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size)).Width) * 0.5, X1, SF)
                X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size)).Height - 2
            End If
            ' The roll layout prints its own header text. The fixed-position branch (Else) prints
            ' only data fields, at the positions read from WELLARIO.
            If shanticopy = 0 Then
                greetline = "Retail Invoice/Cash Memo/Bill"
                font1Size = stname
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size)).Width) * 0.5, X1, SF)
                X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size)).Height - 2
                font1Size = qtyname
                font1style = FontStyle.Bold
                ' Each of these header lines prints only when its outlet flag is 1: the company
                ' name from GetCOName, the chname column, then the outlet name.
                If drR2!coname = 1 Then
                    greetline = GetCOName(drOL!cocode).Trim
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                End If
                If drR2!chname = 1 Then
                    greetline = Trim(drOL!chname)
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                End If
                If drR2!olname = 1 Then
                    greetline = drR2.Item("name").ToString.Trim
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                End If
                ' forstamp picks the name on the For line at the foot: 0 the company, 1 chname,
                ' anything else the outlet name.
                pn3 = drR2.Item("forstamp")
                font1style = FontStyle.Regular
                font1Size = stname
                If drR2!infoline = 1 Then
                    greetline = drR2.Item("infolinedetail").ToString.Trim
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                End If
                font1Size = qtyname
                ' The address, city and phone lines print only when NoKOTAddress is 0.
                If drR2.Item("NoKOTAddress") = 0 Then
                    greetline = Trim(drOL.Item("add1"))
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                    greetline = Trim(drOL.Item("add2"))
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                    greetline = Trim(drOL.Item("city"))
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                    greetline = "Ph:" & Trim(drOL.Item("phone"))
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                End If


                ' y1 keeps this line's top so the Comp tag and the user name print beside the
                ' payment mode, even though drawing the mode advances X1.
                y1 = X1
                ' Catalog entry 1008 of frm_setprinter switches the body text to bold when it is
                ' 1.
                If GetCatelog("frm_setprinter", 1008, 0) = 1 Then
                    font1style = FontStyle.Bold
                Else
                    font1style = FontStyle.Regular
                End If
                font1Size = G_KOTFontSize

                ' Settled bills name their mode of payment through GETMOP, while open bills print
                ' Payment Due.
                If KOTIntrim = 0 Then
                    greetline = GETMOP(drR3.Item("PMODE"))
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                Else
                    greetline = "Payment Due"
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2

                End If
                x2 = X1
                y2 = e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width
                ' A split value of F or C marks the bill complimentary. The tag is drawn just
                ' after the mode text, at x = y2.
                greetline = IIf((drR3.Item("split") = "F" Or drR3.Item("split") = "C"), "-Comp", "")

                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, y2, y1, SF)
                greetline = Trim(drR3.Item("usernm"))


                ' Right alignment uses x = KOTWIDTH - text width - 10, keeping a 10-unit margin at
                ' the edge.
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10, y1, SF)
                e.Graphics.DrawLine(Pens.Black, 0, X1, KOTWIDTH, X1)
                X1 += 2
                x2 = X1

                ' txntype 2 reads the guest row with gno = pendcode to get the room number,
                ' address and the first 20 characters of the name. 1 prints the table, 3 prints
                ' door delivery, and 0 falls back to PMODE.
                If txntype = 2 Then
                    Using CN1 As New SqlClient.SqlConnection(CnString)
                        CN1.Open()
                        Dim Cmd As New SqlClient.SqlCommand("select * from guest where gno=" & pendcode, CN1)
                        Dim dr As SqlClient.SqlDataReader
                        dr = Cmd.ExecuteReader
                        dr.Read()
                        greetline = ("Room No." & LTrim(Str(dr!rno)) & " Entry No :" & LTrim(Str(pendcode)) & " Pax : " & pax)
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 9, X1, SF)
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                        greetline = Trim(dr!Address) & "." & Mid(Trim(dr!name), 1, 20)
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                    End Using
                ElseIf txntype = 1 Then
                    greetline = ("Table No." & LTrim(Str(tno)) & " Pax : " & pax)
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                ElseIf txntype = 3 Then
                    greetline = ("Door Delivery" & " Pax : " & pax)
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                    X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                ElseIf GiveNull(txntype, 0, 0) = 0 Then
                    ' With no transaction type, PMODE 2 prints the room and entry number from
                    ' kithist1 and the header. Any other PMODE above 1 prints the credit name.
                    If drR3.Item("PMODE") = 2 Then
                        greetline = ("Room No." & LTrim(Str(drR3.Item("rno"))) & " Entry No :" & LTrim(Str(drhead.Item("GNo"))))
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                        greetline = Trim(drhead.Item("Address")) & "." & Trim(drhead.Item("GuestName"))
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                    ElseIf PMODE > 1 Then
                        greetline = drR3.Item("crname")
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                    End If
                End If
                ' PMODE above 2 with a transaction type also prints the header's credit name.
                If PMODE > 2 Then
                    If GiveNull(txntype, 0, 0) <> 0 Then
                        greetline = drhead.Item("crname")
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                    End If
                End If
                ' x2 keeps the top of the date line so the bill number, centred, and the waiter,
                ' right-aligned, share that line.
                x2 = X1
                greetline = Format(drR3.Item("TxnDT"), "dd/MM/yy") + " " + drR3.Item("txntime")
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                ' The label reads Order No when the mode-of-payment name is COMPLEMENTARY in any
                ' letter case, and B.No otherwise.
                greetline = IIf(UCase(Trim(GETMOP(drR3.Item("PMODE")))) = "COMPLEMENTARY", "Order No", " B.No ") + LTrim(Str(drhead.Item("sno")))

                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, x2, SF)
                font1Size = 7
                ' The tax-number line uses a fixed 7-point size and prints only when saletaxno is
                ' not blank.
                If Trim(drOL.Item("saletaxno")) <> "" Then
                    greetline = "Sale Tax/VAT No:" & Trim(drOL.Item("saletaxno"))
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                    z3 = X1
                    X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                End If
                font1Size = stname
                If KOTIntrim = 0 Then
                    ' Padding with 20 spaces and cutting to 15 characters gives a fixed width.
                    ' Waiter AB becomes the 7 characters ' Wtr:AB' plus eight spaces, and longer
                    ' names are cut.
                    greetline = (" Wtr:" & Trim(GiveNull(drhead.Item("waiter"), "Unknown", 0)) & Space(20)).Substring(0, 15)

                Else
                    greetline = (" Wtr:" & Trim(GiveNull(drhead.Item("wname"), "Unknown", 0)) & Space(20)).Substring(0, 15)
                End If

                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10, x2, SF)
                z1 = X1
                ' x2 now marks the top of the column area, and the vertical rules drawn after the
                ' items run down from here.
                x2 = X1 + 3
                font1Size = G_KOTFontSize
                e.Graphics.DrawLine(Pens.Black, 0, X1 + 3, KOTWIDTH, X1 + 3)
                X1 = X1 + 5
                greetline = "Description of Goods"
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                greetline = "Qty"
                ' Column headings are right-aligned on their margins. With G_KOTBillQTYMargin 180
                ' and a Qty label 20 wide, x is 160, and Amount sits a further 10 units left of
                ' its margin.
                posi = G_KOTBillQTYMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                greetline = "Rate"
                posi = G_KOTBillRateMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                greetline = "Amount"
                posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                e.Graphics.DrawLine(Pens.Black, 0, X1 + 3, KOTWIDTH, X1 + 3)
                X1 = X1 + 5
            Else
                ' Fixed-position layout: the bill number, table number and pax print on the basey
                ' line at their configured x positions. The waiter and date are right-aligned to
                ' pn3x and kotnonameX.
                X1 = basey
                posi = pn1x
                greetline = LTrim(Str(drhead.Item("sno")))
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                posi = stnameX
                greetline = Trim(Str(tno))
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                posi = qtynameX
                greetline = pax
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                ' This layout uses 8-point text for the waiter and date.
                font1Size = 8
                If KOTIntrim = 0 Then
                    If shanticopy = 0 Then
                        greetline = " Wtr:"
                    Else
                        greetline = ""
                    End If
                    greetline = (greetline & Trim(GiveNull(drhead.Item("waiter"), "Unknown", 0)) & Space(20)).Substring(0, 15)
                Else
                    greetline = (Trim(GiveNull(drhead.Item("wname"), "Unknown", 0)) & Space(20)).Substring(0, 15)
                End If
                posi = pn3x - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                posi = kotnonameX
                greetline = Format(drR3.Item("TxnDT"), "dd/MM/yy") + " " + drR3.Item("txntime")
                posi = posi - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                font1Size = qtyname
                ' The room, table or door-delivery block starts at pn2Y, with room and entry at
                ' vatX and the address line at u2X.
                X1 = pn2Y
                posi = vatX
                If txntype = 2 Then
                    Using CN1 As New SqlClient.SqlConnection(CnString)
                        CN1.Open()
                        Dim Cmd As New SqlClient.SqlCommand("select * from guest where gno=" & pendcode, CN1)
                        Dim dr As SqlClient.SqlDataReader
                        dr = Cmd.ExecuteReader
                        dr.Read()
                        greetline = (LTrim(Str(dr!rno)) & " E.No :" & LTrim(Str(pendcode)))
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                        posi = u2X
                        greetline = Trim(dr!Address) & "." & Mid(Trim(dr!name), 1, 20)
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                    End Using
                ElseIf txntype = 1 Then
                    greetline = ("Table No." & LTrim(Str(tno)) & " Pax : " & pax)
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                ElseIf txntype = 3 Then
                    greetline = ("Door Delivery" & " Pax : " & pax)
                    X1 = pn2Y
                    posi = vatX
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                ElseIf GiveNull(txntype, 0, 0) = 0 Then
                    If drR3.Item("PMODE") = 2 Then
                        X1 = pn2Y
                        greetline = LTrim(Str(drR3.Item("rno"))) & " ENo :" & LTrim(Str(drhead.Item("GNo")))
                        posi = vatX
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                        posi = u2X
                        ' The address line sits a fixed 24 units below pn2Y instead of following
                        ' the measured height.
                        X1 = pn2Y + 24
                        greetline = Trim(drhead.Item("Address")) & "." & Trim(drhead.Item("GuestName"))
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                    ElseIf PMODE > 1 Then
                        greetline = drR3.Item("crname")
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height - 2
                    End If
                End If
                ' Here the credit name moves down one line height before it is drawn.
                If PMODE > 2 Then
                    If GiveNull(txntype, 0, 0) <> 0 Then
                        greetline = drhead.Item("crname")
                        X1 += e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                    End If
                End If
                ' Item rows start at pn1y however tall the header block was.
                X1 = pn1y
            End If

            If KOTIntrim = 0 Then
                SQL = "select *,cess21=cess2 from kitsale31 where bno in (" & G_KITBILL.BNo & ")"
            Else
                SQL = "select *,(select name from kitprime where icode=(select icode from kitmast where code=currentkot.code)) name, " & _
                " (select name from waiter where code=currentkot.waiter) wname  from currentkot where bno in (" & m_Bno & ")"
            End If
            If KOTIntrim = 0 Then
                SQL = "select *,cess21=cess2 from kitsale31 where bno in (" & G_KITBILL.BNo & ")"
                ' Settled bills group kitsale31 lines by icode. An item ordered on several KOTs or
                ' bills prints once, with its quantity, tax, discount and cess summed, the lowest
                ' rate and the highest KOT number.
                SQL = "select min(name) name , min(waiter) waiter,min(bno) bno,sum(qty) qty, min(rate) rate,min(strate) strate," & _
                " sum(tax)tax ,sum(discount) discount, max(kot) kot,min(drate) drate,sum(roamt) roamt,max(scamt) scamt, max(servicetax) servicetax, max(cess) cess,sum(st1) st1,sum(cess1) cess1,sum(sc1) sc1 , sum(cess2) cess21 " & _
                " from kitsale31 where bno in (" & m_Bno & ") group by icode  order by bno "
            Else
                ' Open bills group currentkot by bill and item code. The outer query then adds the
                ' item name through kitmast and kitprime, adds the waiter name, and keeps only the
                ' listed bills.
                SQL = "select  min(code) code,min(waiter) waiter,min(bno) bno,sum(qty) qty, min(rate) rate,min(strate) strate," & _
                " sum(tax)tax ,sum(damt) damt, max(kot) kot,min(drate) drate,sum(roamt) roamt,max(scamt) scamt, max(servicetax) servicetax, max(cess) cess,sum(st1) st1,sum(cess1) cess1,sum(sc1) sc1 , sum(cess21) cess21 " & _
                "from currentkot group by bno,code"
                SQL = "select *,(select name from kitprime where icode=(select icode from kitmast where code=currentkot.code)) name, " & _
               " (select name from waiter where code=currentkot.waiter) wname  from (" & SQL & ") currentkot where bno in (" & m_Bno & ")"
            End If
            Dim cmd1 As New SqlClient.SqlCommand(SQL, CN)
            Dim dr1 As SqlClient.SqlDataReader
            dr1 = cmd1.ExecuteReader

            Dim rdread As Boolean
            ' The first Read also tells whether the bill has any lines. Without lines the charge
            ' lookups below are skipped and the totals stay 0.
            rdread = dr1.Read

            SCAMT = 0


            If rdread = True Then
                If KOTIntrim = 0 Then
                    ' For a single settled bill (G_KOTMerge 0), the charges come from the header
                    ' row. When bills are merged, they are summed over every kithist1 row of the
                    ' listed bills.
                    If G_KOTMerge = 0 Then
                        ' SCAmount starts from the first line's scamt, and the loop below then
                        ' adds each line's sc1.
                        SCAmount = dr1!SCAmt
                        DRROUNDAMT = drhead!roamt
                        servicetaxAmount = GiveNull(drhead.Item("servicetax"), 0, 0)
                        cessAmount = GiveNull(drhead.Item("cess"), 0, 0)
                        CouponAmt = GiveNull(drhead.Item("ppcouponamt"), 0, 0)
                        packingchgs = GiveNull(drhead.Item("packingchgs"), 0, 0)
                    Else
                        Dim drhead1 As DataRow
                        drhead1 = GetDR("select sum(packingchgs) packingchgs," & _
                         " sum(servicetax) servicetax,sum(cess) cess,sum(scamt) scamt,sum(roamt) roamt, sum(isnull(ppcouponamt,0)) ppcouponamt " & _
                         " from kithist1 where bno in (" & m_Bno & ")", 0, 1000000)
                        SCAmount = GiveNull(drhead1.Item("scamt"), 0, 0)
                        DRROUNDAMT = GiveNull(drhead1.Item("roamt"), 0, 0)
                        servicetaxAmount = GiveNull(drhead1.Item("servicetax"), 0, 0)
                        cessAmount = GiveNull(drhead1.Item("cess"), 0, 0)
                        CouponAmt = GiveNull(drhead1.Item("ppcouponamt"), 0, 0)
                        packingchgs = GiveNull(drhead1.Item("packingchgs"), 0, 0)
                    End If
                Else
                    Dim drhead1 As DataRow
                    ' Open bills repeat the bill-level round-off, coupon and packing values on
                    ' every line, so the distinct values are summed. A 0.40 round-off on three
                    ' lines counts once.
                    drhead1 = GetDR("select sum(roamt) roamt from (select distinct roamt roamt  from currentkot where bno in (" & m_Bno & ")) a ", 0, 1000000)
                    DRROUNDAMT = GiveNull(drhead1.Item("roamt"), 0, 0)
                    drhead1 = GetDR("select sum(ppcouponamt) ppcouponamt  from (select distinct ppcouponamt ppcouponamt from currentkot where bno in (" & m_Bno & ")) a ", 0, 1000000)
                    CouponAmt = GiveNull(drhead1.Item("ppcouponamt"), 0, 0)
                    drhead1 = GetDR("select sum(packingchgs) pc from (select distinct packingchgs from currentkot where bno in (" & m_Bno & ")) a ", 0, 1000000)
                    packingchgs = GiveNull(drhead1.Item("pc"), 0, 0)
                    ' For open bills, the service charge builds only from the per-line sc1 values.
                    SCAmount = 0
                End If
                CTaxArraystr = drR3.Item("usernm")
                ' Drate is the percentage shown on the discount line.
                dd1 = drhead.Item("Drate")
                k = 0
            End If
            Dim aa1 As String = ""
            kotname = ""
            PP.RemoveALL()
            SCAmt = 0
            TAX = 0
            CESS2 = 0
            SC = 0
            ' For each line, tax is summed per strate in PP, and a3 records the rates in
            ' first-seen order: rates 5, 5, 12 give a3 '5&&&12&&&' and two PP entries. SC gathers
            ' gross qty times rate and SCAmt the discount (discount or damt). SCAmount gathers the
            ' service charge from sc1, alongside service tax, both cesses and total tax.
            While rdread = True
                AC1 = Trim(Str(dr1!strate))
                If Not PP.Contains(AC1) Then
                    a3 = a3 & AC1 & "&&&"
                    PP.Add(AC1, 0)
                End If
                PP(AC1) += dr1!tax
                SC += dr1.Item("qty") * dr1.Item("Rate")
                If KOTIntrim = 0 Then
                    SCAmt += dr1.Item("discount")
                    SCAmount += dr1!sc1
                Else
                    SCAmt += dr1!damt
                    SCAmount += dr1!sc1
                End If

                servicetaxAmount += dr1.Item("st1")
                cessAmount += dr1.Item("cess1")
                CESS2 += dr1.Item("cess21")
                TAX += dr1.Item("tax")
                ' kotname, reused from here as a set, holds each KOT number wrapped in commas, so
                ' a number is added only once and 2 never matches inside 12. KOTs 12, 12, 13 leave
                ' str2 as '12,13'; ctaxapp marks that str2 already holds a number, so later ones
                ' get a comma.
                If InStr(kotname, "," & LTrim(Str(dr1!kot)) & ",") = 0 Then
                    kotname = kotname & "," & LTrim(Str(dr1!kot)) & ","
                    If ctaxapp Then str2.Append(",")
                    ctaxapp = True
                    str2.Append(LTrim(Str(dr1!kot)))

                End If
                aa1 = dr1.Item("name").ToString.Trim
                ' Names longer than G_KOTBillItemLength are split. With a length of 20, a
                ' 26-character name prints 20 characters on one line and 6 on the next, where the
                ' quantity, rate and amount then print.
                If aa1.Length > G_KOTBillItemLength Then
                    Dim NameStart As String = aa1.Substring(0, G_KOTBillItemLength)
                    e.Graphics.DrawString(NameStart, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                    X1 = X1 + e.Graphics.MeasureString(dr1.Item("name").ToString.Trim, New Font(G_KOTFontName, font1Size, font1style)).Height
                    Dim NameRest As String = aa1.Substring(G_KOTBillItemLength, aa1.Length - G_KOTBillItemLength)
                    e.Graphics.DrawString(NameRest, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                Else
                    greetline = aa1
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                End If

                'if qty 0.5 and 0.25 columns comes means FractionalQty
                If FractionalQty Then
                    ' Fractional quantities print with three decimals and the unit, padded to 6
                    ' characters: 0.5 with unit kg gives '0.500kg'.
                    greetline = (Format(GiveNull(dr1.Item("qty"), 0, 0), "#0.000") & dr1.Item("unit").ToString.Trim).PadLeft(6)
                Else
                    greetline = Format(GiveNull(dr1.Item("qty"), 0, 0), "#0")
                End If
                ' The roll layout right-aligns the quantity on G_KOTBillQTYMargin and the fixed
                ' layout on y3x. Rate and amount follow the same pattern, with CESS1Mx and CESS2Mx
                ' on the fixed layout.
                If shanticopy = 0 Then
                    posi = G_KOTBillQTYMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width
                Else
                    posi = y3x - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width
                End If
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                ' PMODE 6 prints no rate or amount. Otherwise the rate is formatted to two
                ' decimals and padded to 8 characters.
                greetline = Trim(IIf(PMODE = 6, Space(6), padL(Format(dr1.Item("Rate"), "#0.00"), 6, " "))).PadLeft(8)
                If shanticopy = 0 Then
                    posi = G_KOTBillRateMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width
                Else
                    posi = CESS1Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width
                End If

                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                greetline = Trim(IIf(PMODE <> 6, padL(Format(dr1.Item("Rate") * dr1.Item("qty"), "#0.00"), 10, " "), ""))
                If shanticopy = 0 Then
                    posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                Else
                    posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                End If
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(dr1.Item("name").ToString.Trim, New Font(G_KOTFontName, font1Size, font1style)).Height
                ' k counts the printed item rows, and z2 follows the bottom of the last one.
                k = k + 1
                z2 = X1
                rdread = dr1.Read
            End While
        End Using
        If shanticopy = 0 Then
            ' The roll layout pads the item area with blank lines up to eleven line slots. With 3
            ' items the loop runs for i = 3 to 10 and adds eight blank lines; with more than 10
            ' items it adds none.
            For i As Integer = k To 10
                greetline = Space(1)
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                z2 = X1
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            Next

            ' Vertical rules at each column margin minus 1 run from the top of the headings (x2)
            ' to the bottom of the item area (z2).
            e.Graphics.DrawLine(Pens.Black, G_KOTBillItemMargin - 1, x2, G_KOTBillItemMargin - 1, z2)
            e.Graphics.DrawLine(Pens.Black, G_KOTBillQTYMargin - 1, x2, G_KOTBillQTYMargin - 1, z2)
            e.Graphics.DrawLine(Pens.Black, G_KOTBillRateMargin - 1, x2, G_KOTBillRateMargin - 1, z2)
        Else
            ' On preprinted stationery the totals always start at TotalsTop, however many items
            ' printed.
            z2 = TotalsTop
            font1Size = vat
        End If

        ' Totals start at z2: the bottom of the padded item area on the roll, or TotalsTop on the
        ' fixed layout.
        X1 = z2
        If shanticopy = 0 Then
            e.Graphics.DrawLine(Pens.Black, 0, z2, KOTWIDTH, z2)
        Else
            ' On the fixed layout the rule runs only from the rate column edge to the page edge.
            e.Graphics.DrawLine(Pens.Black, CESS1Mx, X1, KOTWIDTH, X1)
        End If

        ' PMODE 6 skips the whole tax and totals block. The coupon, part-payment and bill-amount
        ' lines below still print.
        If PMODE <> 6 Then
            greetline = "Total Sale Price Before VAT/CST"
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
            greetline = Trim(Format(SC, "#0.00").PadLeft(10))
            If shanticopy = 0 Then
                posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
            Else
                posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
            End If
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
            X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            Dim AcTaxStr() As String
            ' Splitting a3 leaves an empty last element after the trailing &&&, so the loop stops
            ' at UBound - 1. A rate whose summed tax is 0 prints no line.
            AcTaxStr = Split(a3, "&&&", -1, CompareMethod.Text)

            For J4 As Integer = 0 To UBound(AcTaxStr) - 1
                AC1 = AcTaxStr(J4)

                If PP(AC1) <> 0 Then
                    ' A rate of 20 is labelled with the RSSETTING liquor name, and other rates as
                    ' food. vatonst 1 adds + ST to the label.
                    If Val(AC1) = 20 Then
                        greetline = "VAT on " & RSSETTING("liquor").Trim & " Items @" & Format(Val(AcTaxStr(J4)), "#0.00") & "%" & IIf(drR2!vatonst = 1, " + ST", "")
                    Else
                        greetline = "VAT on Food Items @" & Format(Val(AcTaxStr(J4)), "#0.00") & "%" & IIf(drR2!vatonst = 1, " + ST", "")
                    End If

                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
                    greetline = Trim(Format(Val(PP(AC1)), "#0.00").PadLeft(10))
                    If shanticopy = 0 Then
                        posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                    Else
                        posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                    End If
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                    X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                End If
            Next

            ' The roll layout prints service tax, cess and second cess on separate lines. Their
            ' percentages are looked up for the bill date and sttableno.
            If shanticopy = 0 Then
                If servicetaxAmount <> 0 Then
                    greetline = "Service Tax " & GetSTRPercentage(Format(drR3.Item("txndt"), "dd MMM yyyy"), 1, sttableno, 0)
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                    greetline = Trim(Format(servicetaxAmount, "#0.00").PadLeft(10))
                    posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                    X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                End If
                If cessAmount <> 0 Then
                    greetline = GetCessNameR(Format(drR3.Item("txndt"), "dd MMM yyyy"), sttableno) & " " & GetCESS1Percentage(Format(drR3.Item("txndt"), "dd MMM yyyy"), 1, sttableno)
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                    greetline = Trim(Format(cessAmount, "#0.00").PadLeft(10))
                    posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                    X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                End If
                If CESS2 <> 0 Then
                    greetline = GetCessNameR2(Format(drR3.Item("txndt"), "dd MMM yyyy"), sttableno) & " " & GetCESS2Percentage(Format(drR3.Item("txndt"), "dd MMM yyyy"), 1, sttableno)
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                    greetline = Trim(Format(CESS2, "#0.00").PadLeft(10))
                    posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                    X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                End If
            Else
                ' The fixed layout joins all three on one line and prints their sum on the right:
                ' service tax 10.00 and cess 2.00 show 12.00.
                greetline = ""
                If servicetaxAmount <> 0 Then
                    greetline = "Ser.Tax " & GetSTRPercentage(Format(drR3.Item("txndt"), "dd MMM yyyy"), 1, sttableno, 0)
                    greetline = greetline & " " & Trim(Format(servicetaxAmount, "#0.00").PadLeft(10))
                End If
                If cessAmount <> 0 Then
                    greetline &= " " & GetCessNameR(Format(drR3.Item("txndt"), "dd MMM yyyy"), sttableno).Trim & " " & GetCESS1Percentage(Format(drR3.Item("txndt"), "dd MMM yyyy"), 1, sttableno).ToString.Trim
                    greetline &= " " & Trim(Format(cessAmount, "#0.00").PadLeft(10))
                End If

                If CESS2 <> 0 Then
                    greetline &= " " & GetCessNameR2(Format(drR3.Item("txndt"), "dd MMM yyyy"), sttableno).Trim & " " & GetCESS2Percentage(Format(drR3.Item("txndt"), "dd MMM yyyy"), 1, sttableno).ToString.Trim
                    greetline &= " " & Trim(Format(CESS2, "#0.00").PadLeft(10))
                End If
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
                greetline = Trim(Format((servicetaxAmount + cessAmount + CESS2), "#0.00").PadLeft(10))
                posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height

            End If

            ' The service-charge line shows kithist1's scrate percentage and the summed amount.
            If SCAmount <> 0 Then
                greetline = "Ser.Chgs " & Format(drR3.Item("scrate"), "#0.00") & "%"
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
                greetline = Trim(Format(SCAmount, "#0.00").PadLeft(10))
                If shanticopy = 0 Then
                    posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                Else
                    posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                End If
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            End If
            If packingchgs <> 0 Then
                greetline = "Pkg.Chgs "
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
                greetline = Trim(Format(packingchgs, "#0.00").PadLeft(10))
                If shanticopy = 0 Then
                    posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                Else
                    posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                End If
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            End If
            If shanticopy = 0 Then
                e.Graphics.DrawLine(Pens.Black, G_KOTBillRateMargin, X1, KOTWIDTH, X1)
            Else
                e.Graphics.DrawLine(Pens.Black, CESS1Mx, X1, KOTWIDTH, X1)
            End If
            X1 = X1 + 4
            ' The total before discounts is tax + gross + service charge + service tax + both
            ' cesses + packing. Gross 200, tax 10 and service charge 20 give 230.00.
            CTotalTax = TAX + SC + SCAmount + servicetaxAmount + cessAmount + CESS2 + packingchgs
            greetline = "Total Sale Price inclusive of VAT/CST"
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
            greetline = Trim(Format(CTotalTax, "#0.00").PadLeft(10))
            If shanticopy = 0 Then
                posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
            Else
                posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
            End If
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
            X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            ' The Round Off line shows the rounded total, not the adjustment: 229.60 with a
            ' round-off of 0.40 prints 230.00.
            If DRROUNDAMT <> 0 Then
                greetline = "Round Off"
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
                greetline = Trim(Format(CTotalTax + DRROUNDAMT, "#0.00").PadLeft(10))
                If shanticopy = 0 Then
                    posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                Else
                    posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                End If
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            End If
            If shanticopy = 0 Then
                e.Graphics.DrawLine(Pens.Black, 0, X1, KOTWIDTH, X1)
            Else
                e.Graphics.DrawLine(Pens.Black, CESS1Mx, X1, KOTWIDTH, X1)
            End If
            ' The discount line carries the Drate percentage and the discount amount, with the
            ' total after discount and round-off on the right.
            If SCAmt <> 0 Then
                greetline = "Discount @" & padL(Format(dd1, "#0.00"), 5, " ") & "% "
                greetline = greetline & " " & Trim(Format(SCAmt, "#0.00").PadLeft(10))
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
                greetline = Trim(Format((CTotalTax - SCAmt + DRROUNDAMT), "#0.00").PadLeft(10))
                If shanticopy = 0 Then
                    posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                Else
                    posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                End If
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            End If
            If NDISCOUNT <> 0 Then
                greetline = "Less Nett Discount"
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
                greetline = Trim(Format(NDISCOUNT, "#0.00").PadLeft(10))
                If shanticopy = 0 Then
                    posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                Else
                    posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                End If
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            End If

        End If


        If CouponAmt <> 0 Then
            greetline = "Less Coupon Amount"
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
            greetline = Trim(Format(CouponAmt, "#0.00").PadLeft(10))
            If shanticopy = 0 Then
                posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
            Else
                posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
            End If
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
            X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
        End If

        ' partpayment is the header's maximum across kithist1 for settled bills, and 0 for open
        ' bills.
        If drhead.Item("partpayment") <> 0 Then
            greetline = "Part Payment-(" & GETMOP(drhead.Item("pmode1")) & ")"
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
            greetline = Trim(Format(drhead.Item("partpayment"), "#0.00").PadLeft(10))
            If shanticopy = 0 Then
                posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
            Else
                posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
            End If
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
            X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
        End If
        font1Size = stname
        If shanticopy = 0 Then
            e.Graphics.DrawLine(Pens.Black, G_KOTBillRateMargin, X1, G_KOTBillAmountMargin, X1)
        Else
            e.Graphics.DrawLine(Pens.Black, CESS1Mx, X1, CESS2Mx, X1)
        End If
        X1 = X1 + 3
        greetline = "Bill Amount"
        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, x2x, X1, SF)
        ' Bill Amount = total - discount + round-off - coupon - net discount - part payment. For
        ' example, 229.60 - 20 + 0.40 - 10 - 0 - 50 = 150.00.
        greetline = Trim(Format(((CTotalTax - SCAmt + DRROUNDAMT - CouponAmt - NDISCOUNT) - drhead.Item("partpayment")), "#0.00").PadLeft(10))
        ' The fixed layout draws this amount in the u2 size. stname is restored before the height
        ' is measured, so the next line follows stname spacing.
        If shanticopy = 1 Then
            font1Size = u2
        End If

        If shanticopy = 0 Then
            posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
        Else
            posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
        End If
        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
        font1Size = stname
        X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height


        If G_KOTMerge = 0 Then
            ' For an unmerged bill with a nonzero AddAMT, the Total of All Bills line adds AddAMT
            ' to the bill amount: 150.00 plus 300.00 prints 450.00.
            If AddAMT <> 0 Then
                greetline = "Total of All Bills :"
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                greetline = Trim(padL(Format(((CTotalTax - SCAmt + DRROUNDAMT + AddAMT - CouponAmt - NDISCOUNT) - drhead.Item("partpayment")), "#0.00"), 10, " "))
                If shanticopy = 0 Then
                    posi = G_KOTBillAmountMargin - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                Else
                    posi = CESS2Mx - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10
                End If
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, posi, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            End If
        End If
        ' The outlet footer lines Line1 and Line2 print on originals only (DUP 0).
        If DUP = 0 Then
            If Trim(drOL!Line1) <> "" Then
                greetline = drOL!LINE1
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            End If
            If Trim(drOL.Item("Line2")) <> "" Then
                greetline = drOL.Item("Line2").ToString.Trim
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            End If
        End If
        ' Lists the distinct KOT numbers gathered in the item loop, in the order they were first
        ' met.
        greetline = "KOT(s):" & str2.ToString
        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
        X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
        ' The signature block, door-delivery customer details, greetings and guest line print only
        ' on the roll layout.
        If shanticopy = 0 Then
            greetline = "Signature of Guest"
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
            X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            If pn3 = 0 Then
                greetline = "For " & GetCOName(drOL!cocode).Trim
            ElseIf pn3 = 1 Then
                greetline = "For " & drOL!chname.ToString.Trim
            Else
                greetline = "For " & drR2.Item("name").ToString.Trim
            End If
            font1style = FontStyle.Bold Or FontStyle.Italic
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10, X1, SF)
            X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height

            greetline = "."
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
            X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            greetline = "Auth.Signatory"
            font1style = FontStyle.Regular
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width - 10, X1, SF)
            X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height

            ' Door-delivery bills look up the customer with ctrlno = pendcode. Labels sit at x 0,
            ' colons at 90 and values at 95.
            If txntype = 3 Then
                Using COND As New SqlClient.SqlConnection(CnString)
                    COND.Open()
                    SQL = "select * from doorcust where ctrlno= " & pendcode
                    Dim CMD As New SqlClient.SqlCommand(SQL, COND)
                    Dim DRL As SqlClient.SqlDataReader
                    Dim pn1 As Integer = 90
                    Dim POSN2 As Integer = 95
                    DRL = CMD.ExecuteReader()
                    If DRL.Read Then
                        greetline = "Door Delivery : "
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                        greetline = "Customer Name"
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        greetline = ":"
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, pn1, X1, SF)
                        greetline = Trim(DRL.Item("name"))
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, POSN2, X1, SF)
                        X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                        greetline = "Address"
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        greetline = ":"
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, pn1, X1, SF)
                        greetline = Trim(DRL.Item("add1"))
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, POSN2, X1, SF)
                        X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                        greetline = ":"
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, pn1, X1, SF)
                        greetline = Trim(DRL.Item("add2"))
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, POSN2, X1, SF)
                        X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height


                        greetline = "Area"
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        greetline = ":"
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, pn1, X1, SF)
                        greetline = Trim(DRL.Item("area"))
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, POSN2, X1, SF)
                        X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height

                        greetline = "Phone"
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        greetline = ":"
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, pn1, X1, SF)
                        greetline = Trim(DRL.Item("phone"))
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, POSN2, X1, SF)
                        X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height

                        ' A missing date takes the GiveNull default, which is far more than 62
                        ' years back, so no greeting prints. Otherwise the day is moved into the
                        ' current year and prints when it is 0 to 6 days ahead; a date already
                        ' passed this year gives a negative count and prints nothing.
                        DD = GiveNull(DRL.Item("marriageday"), #1/1/1900#, 0)
                        If DateDiff("YYYY", DD, Now) < 62 Then
                            Dim daysLeft As Long = DateDiff("d", Now, DateSerial(Year(Now), Month(DD), DD.Day))
                            If daysLeft >= 0 And daysLeft < 7 Then
                                greetline = " "
                                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                                greetline = "* * * Happy Marriage Anniversary * * *"
                                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                            End If
                        End If
                        ' The birthday column goes through the same year and seven-day test as the
                        ' anniversary.
                        DD = GiveNull(DRL.Item("birthday"), #1/1/1900#, 0)
                        If DateDiff("YYYY", DD, Now) < 62 Then
                            Dim daysLeft As Long = DateDiff("d", Now, DateSerial(Year(Now), Month(DD), DD.Day))
                            If daysLeft >= 0 And daysLeft < 7 Then
                                greetline = ""
                                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                                greetline = "* * * * * Happy Birth Day * * * * *"
                                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, (KOTWIDTH - e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Width) * 0.5, X1, SF)
                                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                            End If

                        End If
                    End If
                End Using
            End If
            ' The gap before the Guest line is the height of whatever text greetline last held.
            If RETAILCUSTOMER <> "" Then
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                greetline = "Guest : " & RETAILCUSTOMER
                e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
            End If

            ' Greeting lines over 40 characters are cut into 40-character pieces, so 95 characters
            ' give lines of 40, 40 and 15.
            If drR2.Item("greetingline") <> "" Then
                Dim substr As String = drR2.Item("greetingline").ToString.Trim
                If substr.Length > 40 Then
                    Do Until substr.Length <= 0
                        greetline = substr.Substring(0, Math.Min(40, substr.Length))
                        e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                        X1 = X1 + e.Graphics.MeasureString(greetline, New Font(G_KOTFontName, font1Size, font1style)).Height
                        substr = substr.Substring(greetline.Length)
                    Loop
                Else
                    greetline = substr
                    e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
                End If


            End If

        End If

        ' When G_AUTOCUTTER is '1', this control-character string is drawn as text at the current
        ' position.
        If G_AUTOCUTTER = "1" Then
            greetline = Chr(29) & "V" & Chr(66) & Chr(13)
            e.Graphics.DrawString(greetline, New Font(G_KOTFontName, font1Size, font1style), Brushes.Black, 0, X1, SF)
        End If
        PD1Count += 1
        greetline = PD1Count
        ' Normal mode ends after this page. Continuous mode moves to the next DScont row and asks
        ' for another page while one remains: with 3 rows, pages print for rows 0, 1 and 2, and
        ' GCBNO reaching 3 stops it.
        If G_KOTContPrint = 0 Then
            e.HasMorePages = False
        Else
            GCBNO += 1
            KOTPAGEHasMore = GCBNO < DScont.Tables("1").Rows.Count
            e.HasMorePages = KOTPAGEHasMore
        End If
    End Sub
 
End Module
