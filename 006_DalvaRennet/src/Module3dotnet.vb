' Prints kitchen order tickets (KOTs) from the CURRENTKOT table, plus a slip for a single
' cancelled KOT line. PrintKOT reads a KOT by its kotconstant and groups its lines by kitchen
' group. On one path it builds delimited text in the module fields STRCut and STRCut1 and prints
' it through the shared PrintDocument PD1 with PrintkotsProc attached. On the other path it writes
' plain lines to a printer name or a text file through Print. Printdeleted stores the control
' number in MKOTCtrlno before printing, because PrintDeletedProc can reach it only through that
' field.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Font
Imports System

Imports JalroDex

Partial Module Module3dotnet

    Dim DScont As New DataSet

    Private drZALVEVIA As SqlDataReader
    Private GCBNO As Integer
    Private KOTPAGEHasMore As Boolean
    Private m_Bno As String
    Private FractionalQty As Boolean = False
    Private KOTIntrim As Integer
    Private DUP As Integer
    Private AddAMT As Decimal
    Private PrintKOTs As Short
    Private y1 As Single
    Private x2 As Single
    Private y2 As Single
    Private z1, z2 As Integer, z3 As Integer
    ''' <summary>
    ''' STRCut holds the ticket header, with "&amp;&amp;&amp;&amp;&amp;&amp;" between lines. It is
    ''' module-level, so it is still set when PD1.Print raises PrintPage.
    ''' </summary>
    Private STRCut As String
    ''' <summary>
    ''' STRCut1 holds the item lines. Each item is the quantity, "&amp;&amp;&amp;&amp;&amp;&amp;", a
    ''' dot-padded name ending in "######", then preference lines each ending in "@@@@@@". Items are
    ''' separated by "!!!!!!".
    ''' </summary>
    Private STRCut1 As String
    Private G_SHANTIPAGENO As Integer
    Private G_SHANTICONT As Integer
    Private G_ZalveviaCNT As Integer
    Private DRRead As Boolean
    Private NoNeedToRead As Boolean
    Private m_TOT, m_TAX As Decimal
    Private m_DC As Decimal
    Private M_SCAmt As Decimal
    Private m_ROAmt As Decimal
    Private m_Drate As Decimal

    Private M_FTOT As Decimal
    Private ScTot As DataRow
    Private ST, CESS, CESS2 As Decimal
    Private m_USERNM As String
    Private strRate As String
    Private TAXSTR As String
    Private m_KOT1 As String
    Private m_KOT As String
    Private ZalveviaCNN As New SqlConnection(CnString)
    ''' <summary>
    ''' PD1 is shared across calls. PrintKOT attaches PrintkotsProc on entry and detaches it in
    ''' Finally, so the handler does not pile up over repeated calls.
    ''' </summary>
    Private PD1 As New System.Drawing.Printing.PrintDocument
    Private PD1Count As Integer = 0
    Private DICT1 As New ShortStringDictionary
    ''' <summary>
    ''' Carries the control number from Printdeleted into PrintDeletedProc, whose event signature
    ''' has no parameter for it.
    ''' </summary>
    Private MKOTCtrlno As Integer

    ''' <summary>
    ''' Prints the cancellation slip twice on G_KOTBILLPRINTER, but only if the user answers Yes. No
    ''' or Cancel returns without printing.
    ''' </summary>
    Public Sub Printdeleted(ByVal KOTctrlno As Integer)
        Dim pd As New System.Drawing.Printing.PrintDocument
        ' PaperSize units are hundredths of an inch, so 315 by 2000 is a 3.15 inch roll treated as
        ' one 20 inch page.
        Dim theSize As New System.Drawing.Printing.PaperSize("New Long Roll", 315, 2000)

        If MsgBox("set The " & G_KOTBILLPRINTER & " on and press any key", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then Exit Sub
        ' Must be set before pd.Print, because the handler reads it while the page is drawn.
        MKOTCtrlno = KOTctrlno
        AddHandler pd.PrintPage, AddressOf PrintDeletedProc
        pd.PrinterSettings.PrinterName = G_KOTBILLPRINTER
        pd.DefaultPageSettings.PaperSize = theSize

        ' Two passes give two copies. Each Print call draws one page, since the handler never sets
        ' HasMorePages.
        For papercount As Integer = 0 To 1
            pd.Print()
        Next

        RemoveHandler pd.PrintPage, AddressOf PrintkotsProc
        pd.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the slip for the row matched by MKOTCtrlno. X1 is the running vertical position, and
    ''' each line moves it down by the measured text height minus 2.
    ''' </summary>
    Public Sub PrintDeletedProc(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim FontSize As Integer = 8
        Dim Dr As DataRow
        ' The joins to kitmast and kitprime supply the item name. GetDR yields one DataRow, so
        ' each slip shows one KOT line.
        Dr = GetDR("SELECt * FROM CURRENTKOT join kitmast on currentkot.code=kitmast.code join kitprime on kitmast.icode=kitprime.icode WHERE kotctrlno=" & MKOTCtrlno, 0, 1000000)
        Dim KOTLs As Integer = GetCatelog("FRM_SetPrinter", 1005, 0)
        Dim itm As String

        X1 = e.PageBounds.Top + 20
        itm = " KOT CANCELLED ITEM " & Format(Now, "dd MMM yyyy HH:mm") & " From : " & ThisComputerName & " by " & [User].Name
        e.Graphics.DrawString(itm, New Font(G_KOTFontName, FontSize, FontStyle.Bold), Brushes.Black, 0, X1)
        X1 = X1 + e.Graphics.MeasureString(itm, New Font(G_KOTFontName, FontSize, FontStyle.Bold)).Height - 2
        e.Graphics.DrawLine(Pens.Black, 0, X1, e.PageBounds.Width, X1)
        ' This text is only measured, never drawn, so it leaves one blank line of height below the
        ' rule.
        itm = " KOT CANCELLED ITEM "
        X1 = X1 + e.Graphics.MeasureString(itm, New Font(G_KOTFontName, FontSize, FontStyle.Bold)).Height - 2
        itm = "KOT NO: " & Dr("kot") & " qty: " & Dr("QTY") & " Item : " & Dr("name").ToString.Trim

        e.Graphics.DrawString(itm, New Font(G_KOTFontName, FontSize, FontStyle.Bold), Brushes.Black, 0, X1)
        X1 = X1 + e.Graphics.MeasureString(itm, New Font(G_KOTFontName, FontSize, FontStyle.Bold)).Height - 2


        ' Setting 1005 adds 10 units per count before the closing dots. For example, 3 gives 30
        ' plus the fixed 10.
        X1 = X1 + KOTLs * 10
        X1 = X1 + 10

        itm = "........"
        e.Graphics.DrawString(itm, New Font(G_KOTFontName, FontSize, FontStyle.Bold), Brushes.Black, 0, X1)

    End Sub

    ''' <summary>
    ''' Prints every ticket for the KOT with this kotconstant. When G_KITPrinterType(3) is 1 it
    ''' draws through PD1; any other value writes text lines through Print.
    ''' </summary>
    Public Sub PrintKOT(ByVal mKOTconst As Object)
        AddHandler PD1.PrintPage, AddressOf PrintkotsProc
        Try
        Dim KOTLs As Integer = GetCatelog("FRM_SetPrinter", 1005, 0)
        Dim X As Integer
        Dim gNo As Integer
        Dim Y As Integer
        Dim sp() As String
        Dim strSql As String
        Dim ds2 As New DataSet
        Dim pt As String = ""
        Dim dr, rk, rsat As DataRow
        Dim mKOT As Object
        Dim mptype As Object, mPCode As Object
        Dim KOTPrinter As String
        Dim pp As String
        Dim DrOCS As DataRow
        Dim Fname As String

        If G_KITPrinterType(3) = 1 Then
            Dim theSize As New System.Drawing.Printing.PaperSize("New Long Roll", 315, 2000)
            pt = ""

            ' The first row supplies the KOT number and the pend_type and pend_code pair that the
            ' main query filters on.
            strSql = "select top 1 * from currentkot where kotconstant=" & mKOTconst
            dr = GetDR(strSql, 0, 1000000)
            mKOT = dr.Item("kot")
            mptype = dr.Item("pend_type")
            mPCode = dr.Item("pend_code")


            ' Returns one row per KOT line, with waiter name, group printer name and group name.
            ' Single quotes in pend_code are doubled so the literal stays intact.
            strSql = "select (select name from waiter where code=currentkot.waiter) as wname,kitgroup.prnname prnname,kitprime.name name,kitprime.grp grp,kitgroup.name grpname,currentkot.* from currentkot join kitmast on  currentkot.code = kitmast.code join kitprime on kitmast.icode=kitprime.icode join kitgroup on kitprime.grp = kitgroup.code where pend_type=" & mptype & " and pend_code='" & Replace(mPCode.ToString, "'", "''") & "' and kotconstant=" & mKOTconst
            ' When setting 1009 is 1, each kitchen group gets its own ticket and printer.
            ' Otherwise one pass covers all lines, and the first group only drives the loop.
            If GetCatelog("frm_setprinter", 1009, 0) = 1 Then
                pt = "select distinct grp from (" & strSql & ") a group by grp"
            Else
                pt = "select top 1  grp from (" & strSql & ") a "
            End If
            ExecuteSQLDs(ds2, pt, "ds", 10000000, 0, "org")

            For itemNo As Integer = 0 To ds2.Tables("ds").Rows.Count - 1
                ' This lookup runs on each pass. If the computer has no row for the outlet, a
                ' message is shown and the method exits; Finally still detaches the handler.
                DrOCS = GetDR("select * from outletcomputersetting where computer='" & ThisComputerName & "' and code=" & dr("outlet"), 0, 1000000)
                If IsNothing(DrOCS) Then MsgBox("OutletComputer Setting is not defined for this system" & vbLf & "Printing is aborted", MsgBoxStyle.Critical) : Exit Sub
                mKOTTimes = DrOCS("kottimes")
                rk = ds2.Tables("ds").Rows.Item(itemNo)
                If GetCatelog("frm_setprinter", 1009, 0) = 1 Then
                    pp = "select * from (" & strSql & ") a where grp=" & rk("GRP")
                Else
                    ' In single-ticket mode all lines are read, sorted by item name.
                    pp = "select * from (" & strSql & ") a order by name"
                End If

                ExecuteSQLDs(ds2, pp, "rsat", 10000000, 0, "org")
                If ds2.Tables("rsat").Rows.Count > 0 Then

                    rsat = ds2.Tables("rsat").Rows.Item(0)
                    If GetCatelog("frm_setprinter", 1009, 0) = 1 Then
                        ' KitPrinters maps the group code, as trimmed Str$ text, to a printer
                        ' name.
                        PD1.PrinterSettings.PrinterName = KitPrinters.Item(Trim(Str$(rsat("GRP"))))
                    Else
                        PD1.PrinterSettings.PrinterName = G_KOTBILLPRINTER
                    End If

                    PD1.DefaultPageSettings.PaperSize = theSize
                    ' This is a per-group serial number, read with CDbl and raised by one for each
                    ' ticket. Trim strips the leading space that Str$ gives positive numbers, so
                    ' the keys match.
                    KitPrinters_sno.Item(Trim(Str$(rsat("GRP")))) = CDbl(KitPrinters_sno(Trim(Str$(rsat("GRP"))))) + 1


                    gNo = GetKSNo(rsat("GRP"), rsat("TxnDT"))
                    Y = KitPrinters_sno.Item(Trim(Str$(rsat("GRP"))))

                    ' Header lines are split by "&&&&&&": computer and serial with the KOT, the
                    ' date, the group and place number, the waiter, and two empty lines.
                    STRCut = ThisComputerName & " S.No.:" & Y.ToString.Trim & " KOT : " & mKOT.ToString.Trim & "&&&&&&" & "Dated : " & FormatDate(Now, "dd/MM/yy HH:mm")
                    Select Case rsat.Item("pend_type")
                        Case 1  'Table
                            pt = "Table"
                            Fname = rsat("pend_code")
                        Case 2 'Room
                            pt = "Room"
                            Dim drr As DataRow
                            ' For rooms, pend_code is a gno and the printed number is the room's
                            ' rno. If no room row is found, Fname keeps its earlier value.
                            drr = GetDR("select * from room where gno=" & rsat("pend_code"), 0, 1000000)
                            If Not IsNothing(drr) Then
                                Fname = Trim(Str$(drr("rno")))
                            End If
                        Case 3  'DeliveryBoy
                            pt = "DDLY"
                            Fname = rsat("pend_code")
                    End Select
                    ' The group name is padded or cut to exactly 35 characters, so the place label
                    ' starts at a fixed column.
                    STRCut = STRCut & "&&&&&&" & Mid(Trim(rsat("grpname")) & Space(50), 1, 35) & pt & " No:" & Fname

                    STRCut = STRCut & "&&&&&&" & rsat("wname").ToString.Trim
                    STRCut = STRCut & "&&&&&&"
                    STRCut = STRCut & "&&&&&&"
                    STRCut1 = ""

                    For itm As Integer = 0 To ds2.Tables("rsat").Rows.Count - 1
                        If itm > 0 Then
                            STRCut1 = STRCut1 & "!!!!!!"
                        End If
                        rsat = ds2.Tables("rsat").Rows.Item(itm)
                        STRCut1 = STRCut1 & Format(rsat("qTY"), "#0")
                        ' The name plus 53 dots is cut to 50 characters. For example, "Tea"
                        ' becomes "Tea" and 47 dots, and longer names are truncated.
                        STRCut1 = STRCut1 & "&&&&&&" & (Trim(rsat("Name")) & ".....................................................").Substring(0, 50) & "######"
                        ' Preferences are split on "*". The loop stops at UBound - 1, so the piece
                        ' after the last "*" is skipped. For example, "No ice*Less salt*" prints
                        ' "No ice" and "Less salt"; blank pieces are dropped.
                        sp = rsat("preference").ToString.Split("*")
                        For i As Integer = 0 To UBound(sp) - 1
                            If Trim(sp(i)) <> "" Then
                                STRCut1 = STRCut1 & "-" & Mid(Trim(sp(i) & Space(50)), 1, 50) & "@@@@@@"
                            End If
                        Next
                    Next

                End If
                ' Prints mKOTTimes + 1 copies, so a kottimes of 1 gives two.
                Do While mKOTTimes >= 0
                    PD1.Print()
                    mKOTTimes -= 1
                Loop
            Next

        Else
            Dim itmc As Integer = 0

            strSql = "select top 1 * from currentkot where kotconstant=" & mKOTconst
            dr = GetDR(strSql, 0, 1000000)
            mKOT = dr.Item("kot")
            mptype = dr.Item("pend_type")
            mPCode = dr.Item("pend_code")

            strSql = "select (select name from waiter where code=currentkot.waiter) as wname,kitgroup.prnname prnname,kitprime.name name,kitprime.grp grp,kitgroup.name grpname,currentkot.* from currentkot join kitmast on  currentkot.code = kitmast.code join kitprime on kitmast.icode=kitprime.icode join kitgroup on kitprime.grp = kitgroup.code where pend_type=" & mptype & " and pend_code='" & Replace(mPCode.ToString, "'", "''") & "' and kotconstant=" & mKOTconst
            ' The text path always splits tickets by kitchen group, whatever setting 1009 holds.
            pt = "select distinct grp from (" & strSql & ") a group by grp"
            ExecuteSQLDs(ds2, pt, "ds", 10000000, 0, "org")


            For itemNo As Integer = 0 To ds2.Tables("ds").Rows.Count - 1
                rk = ds2.Tables("ds").Rows.Item(itemNo)
                pp = "select * from (" & strSql & ") a where grp=" & rk("GRP")
                ExecuteSQLDs(ds2, pp, "rsat", 10000000, 0, "org")
                If ds2.Tables("rsat").Rows.Count > 0 Then

                    rsat = ds2.Tables("rsat").Rows.Item(0)
                    Select Case rsat.Item("pend_type")
                        Case 1  'Table
                            pt = "Table"
                            Fname = rsat("pend_code")
                        Case 2 'Room
                            pt = "Room"
                            Dim drr As DataRow
                            drr = GetDR("select * from room where gno=" & rsat("pend_code"), 0, 1000000)
                            If Not IsNothing(drr) Then
                                Fname = Trim(Str$(drr("rno")))
                            End If
                        Case 3  'DeliveryBoy
                            pt = "DDLY"
                            Fname = rsat("pend_code")
                    End Select
                    KitPrinters_sno.Item(Trim(Str$(rsat("GRP")))) = CDbl(KitPrinters_sno(Trim(Str$(rsat("GRP"))))) + 1
                    gNo = GetKSNo(rsat("GRP"), rsat("TxnDT"))
                    KOTPrinter = ""
                    ' A group with no printer name, or with C:\text1.txt, writes to a numbered
                    ' file instead. These files are C:\KOT0.TXT, C:\KOT1.TXT and so on, one per
                    ' such group in this call.
                    If GiveNull(rsat("prnname"), "C:\text1.txt", 0).ToString.ToUpper = "C:\TEXT1.TXT" Then
                        KOTPrinter = "C:\KOT" & itmc & ".TXT"
                        itmc = itmc + 1
                    Else
                        KOTPrinter = rsat("PRNNAME")
                    End If

                    Print.Open(KOTPrinter)
                    ' Writes KOTLs blank lines above the ticket and the same number below it.
                    For X = 1 To KOTLs
                        Print.Write("")
                    Next

                    Print.Write("Collect from : " & Trim(rsat("grpname")))
                    Print.Write("Order No :" & Trim(Str(gNo)))
                    Print.Write(pt & " No:" & Fname)
                    Print.Write("KOT:" & Trim(Str$(rsat("kot"))) & Space(4))
                    Print.Write("Time :" & FormatDate(Now, "HH:mm tt") & " " & Format(rsat("TxnDT"), "dd/MM/yy"))
                    Print.Write("Waiter :" & rsat("wname").ToString.Trim)
                    Print.Write(replicate("-", 40))
                    Print.Write("Item Name              Quantity")
                    Print.Write(replicate("-", 40))

                    For X = 0 To ds2.Tables("rsat").Rows.Count - 1
                        rsat = ds2.Tables("rsat").Rows.Item(X)
                        ' The name is padded to 30 columns, followed by three spaces and the
                        ' whole-number quantity.
                        Print.Write(padR(rsat("name"), 30, " ") & "   " & Format(rsat("qty"), "#0"))
                        ' Here preferences split on "***". As in the graphics path, the piece
                        ' after the last separator is skipped.
                        sp = Split(GiveNull(rsat("preference"), "", 0), "***")
                        For Y = 0 To UBound(sp) - 1
                            Print.Write("    -" & Mid(Trim(sp(Y)), 1, 35))
                        Next

                    Next

                    For X = 1 To KOTLs
                        Print.Write("")
                    Next
                    ' Chr(&H1D) followed by "V" is the ESC/POS GS V sequence that tells the
                    ' printer to cut the paper.
                    Print.Write(Chr(&H1D) & ("VB" & vbCr))
                    Print.Close()
                End If
            Next


        End If
        Finally
        ' Runs even after an early Exit Sub or an error, so the next call's AddHandler does not
        ' attach a second copy.
        RemoveHandler PD1.PrintPage, AddressOf PrintkotsProc
        End Try

    End Sub
End Module
