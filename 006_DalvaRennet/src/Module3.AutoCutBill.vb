' Prints kitchen order tickets and then the customer bill for one or more bill numbers as plain
' text through the Print helper, laid out for a 40-column printer. PrintAutoCutDMP reads settled
' data (kitsale31 lines, kithist1 headers) when KOTIntrim is 0, or the still-open KOT data
' (currentkot_v11, currentkot) when it is 1. It first loads the bill, outlet and company rows and
' asks the user to confirm the printer. It then prints one ticket per item group, and after that
' one or more bill copies, each rebuilt from fresh readers. Several readers stay open at the same
' time, so each one is given its own SqlConnection; a connection cannot serve a second reader
' while another is open on it. Option Compare Text makes the string comparisons here, such as the
' group change test and the split codes, case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Module Module3
    ''' <summary>
    ''' m_Bno is pasted straight into SQL "in (...)" lists, so it may hold one bill number or a
    ''' comma-separated list. Dup non-zero prints a single copy marked "Duplicate" and skips the
    ''' kitchen tickets. AddAmt is added to this bill's nett figure for a combined total line.
    ''' PrintKOTS = 1 asks for kitchen tickets. KOTIntrim = 1 selects the open-KOT tables instead of
    ''' the settled ones.
    ''' </summary>
    Public Sub PrintAutoCutDMP(ByVal m_Bno As Object, Optional ByVal Dup As Object = 0, Optional ByVal AddAmt As Decimal = 0, Optional ByVal PrintKOTS As Object = 0, Optional ByVal KOTIntrim As Integer = 0)
        Dim cnKit As New SqlClient.SqlConnection(CnString)
        Dim cncurrentkot As New SqlClient.SqlConnection(CnString)
        Dim cnKitHist1 As New SqlClient.SqlConnection(CnString)
        Dim cnco_rest_ol1 As New SqlClient.SqlConnection(CnString)
        Dim cnOutlet As New SqlClient.SqlConnection(CnString)
        Dim cnguest As New SqlClient.SqlConnection(CnString)
        Dim cmKit As New SqlClient.SqlCommand
        Dim cmco_rest_ol1 As New SqlClient.SqlCommand
        Dim cmkithist1 As New SqlClient.SqlCommand
        Dim cmoutlet As New SqlClient.SqlCommand
        Dim cmkititem As New SqlClient.SqlCommand
        Dim cmguest As New SqlClient.SqlCommand
        Dim rsKit As SqlClient.SqlDataReader
        Dim rsco_rest_ol1 As SqlClient.SqlDataReader
        Dim rskithist1 As SqlClient.SqlDataReader
        Dim rsoutlet As SqlClient.SqlDataReader
        Dim rskititem As SqlClient.SqlDataReader
        Dim rsguest As SqlClient.SqlDataReader
        Dim m_WAiter As String
        Dim m_Group As Object
        Dim m_Lic_no As Object
        Dim eqR As Short

        Dim m_RoDiff As Decimal
        Dim m_discount As Decimal
        Dim V_BILLNO As String
        Dim mVatDict As New JalroDex.ShortStringDictionary
        Dim vatDictKeys As Array
        Dim mVatKeys As String
        Dim m_totctrstx As Decimal
        Dim m_NoTest As Decimal
        Dim m_tostc As Decimal
        Dim k, Kot As String
        Dim m_Rt1st As Decimal
        Dim strrate As String
        Dim m_pax As Integer
        Dim m_txndt As Date
        Dim OB As Decimal
        Dim m_outletname As String
        Dim m_table As String
        Dim m_pendtype As Integer
        Dim m_cust As String
        Dim m_pendcode As String
        Dim m_Bill As String
        Dim m_packingcharges As Decimal
        Dim m_ppcoupon As Decimal
        Dim m_totrat As Decimal
        Dim m_totcess As Decimal
        Dim m_totscharge As Decimal

        Dim dr100 As DataRow
        Dim dr101 As DataRow
        Dim dr1 As DataRow
        Dim dr2 As DataRow
        Dim dr4 As DataRow

        Dim drTable As DataRow

        Dim dr8 As DataRow
        Dim dr6 As DataRow

        Dim drroomdirect As DataRow

        Dim v_t As Integer
        Dim j As Short
        Dim glassinkot As Integer
        Dim zalvevia As Integer

        Dim v_InvoiceNo As Integer
        Dim m_strprinter As String
        Dim kot_a As String

        ' Takes the first header row of the bill, only to get the transaction date and outlet
        ' before the main readers are opened.
        dr1 = GetDR("select top 1 * from kithist1 where bno in (" & m_Bno & ")", 0, 1000000)

        m_txndt = dr1("txndt")

        ' Reads the settings row for this computer and outlet, doubling single quotes in the
        ' computer name for the SQL literal. If no row exists, zalvevia keeps its default of 0.
        ' zalvevia later chooses between two pre-printed layouts.
        dr100 = GetDR("select * from WELLARIO where computername='" & Replace(ThisComputerName, "'", "''") & "' and outlet=" & dr1("outlet"), 0, 1000000)
        If Not IsNothing(dr100) Then
            zalvevia = dr100("g_zalvevia")
        End If
        ' This control character prefixes almost every bill line, so it sets the print mode for
        ' the whole bill.
        If G_BILLPRINTER = 1 Then m_strprinter = Chr(15) Else m_strprinter = Chr(18)

        ' The command names do not match their connections: cmco_rest_ol1 runs on cncurrentkot,
        ' cmoutlet on cnco_rest_ol1 and cmkititem on cnOutlet. Only the pairing matters, because
        ' each open reader needs a connection to itself.
        cnKit.Open()
        cmKit.Connection = cnKit
        cncurrentkot.Open()
        cmco_rest_ol1.Connection = cncurrentkot

        cnco_rest_ol1.Open()
        cmoutlet.Connection = cnco_rest_ol1

        cnKitHist1.Open()
        cmkithist1.Connection = cnKitHist1

        cnOutlet.Open()
        cmkititem.Connection = cnOutlet

        cnguest.Open()
        cmguest.Connection = cnguest

        Try

            ' rsKit is left positioned on its first row. Its outlet, sno, txntime and TxnDT are
            ' read later, by the outlet lookups and the kitchen ticket header.
            If KOTIntrim = 0 Then
                cmKit.CommandText = "select * from kitsale31 where bno in (" & m_Bno & ") order by outlet"
                rsKit = cmKit.ExecuteReader

                If rsKit.Read Then
                    m_table = GiveNull(rsKit("tno"), 0, 0)
                Else
                    ' Err.Raise jumps to the Catch block, which closes the printer and shows the
                    ' message. Nothing is printed.
                    Err.Raise(1, , "1-Data not available")
                End If
            Else
                ' Open KOTs have no settle time yet, so txntime and txndt are filled from the
                ' server's current date and time.
                cmKit.CommandText = "select *,txntime=convert(varchar(20),getdate(),8),txndt=getdate() from CURRENTKOT_V11 where cur_bno in (" & m_Bno & ")"
                rsKit = cmKit.ExecuteReader

                If rsKit.Read Then
                    m_pendtype = rsKit("pend_type")
                    m_pendcode = rsKit("pend_code")
                    m_table = GiveNull(rsKit("pend_code"), 0, 0)

                    ' For a room (pend_type 2), dr6 keeps the guest's room row. Only the
                    ' pre-printed footer reads it, and only when KOTIntrim is 1.
                    If m_pendtype = 2 Then
                        dr6 = GetDR("select * from room where rno=(select rno from guest where gno=" & m_pendcode & ")", 0, 1000000)
                    End If
                Else
                    Err.Raise(1, , "2-Data not available")
                End If
            End If

            ' These three queries depend on rsKit being on a valid row. The earlier Err.Raise
            ' guarantees that.
            cmco_rest_ol1.CommandText = "select * from co_rest_ol1 where ocode = " & Str(rsKit("Outlet"))
            cmoutlet.CommandText = "select * from outlet where code=" & rsKit("Outlet")
            cmkithist1.CommandText = "select top 1 * from kithist1  where bno in (" & m_Bno & ")"

            rsco_rest_ol1 = cmco_rest_ol1.ExecuteReader
            rsoutlet = cmoutlet.ExecuteReader
            rskithist1 = cmkithist1.ExecuteReader

            If Not rsco_rest_ol1.Read Then
                Err.Raise(1, , "4- Error in data")
            End If

            If Not rsoutlet.Read Then
                Err.Raise(1, , "5- Error in data")
            End If

            If Not rskithist1.Read Then
                Err.Raise(1, , "6- Error in data")
            End If

            ' dr4 is the room row for the header's guest number. The pre-printed footer uses it
            ' for settled bills.
            dr4 = GetDR("select * from room where rno=(select rno from guest where gno=" & rskithist1("gno") & ")", 0, 1000000)

            ' m_Company is not a local. It is set here and read again when the GST bill number is
            ' fetched.
            m_Company = rsco_rest_ol1("cocode")
            ' m_Bill is the company prefix for the transaction date followed by the outlet prefix.
            ' Only the pre-printed layout without zalvevia prints it, in front of the order
            ' number.
            m_Bill = BillPreFIx(rsco_rest_ol1("cocode").ToString.Trim, m_txndt) & BillPreFIxOutlet(rsoutlet("code"))

            ' Settled bills take pax from the sale line and the guest name from the header. Open
            ' KOTs take pax from the header and print no guest name.
            If KOTIntrim = 0 Then
                m_pax = GiveNull(rsKit("Pax"), 1, 0)
                m_cust = GiveNull(rskithist1("guestname"), "", 0)
            Else
                m_pax = GiveNull(rskithist1("Pax"), 1, 0)
                m_cust = ""
            End If

            ' Cancel leaves the method before anything is printed. The Finally block still runs,
            ' but the cleanup block after the Try does not.
            If MsgBox("c h e c k  t h e   p r i n t e r   f o r   o n l i n e", MsgBoxStyle.OkCancel, G_KOTBILLPRINTER & "-" & m_Bno) = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            ' For settled bills the pending type and code come from the header's ptype and tno.
            ' For open KOTs they were already taken from the KOT row.
            If KOTIntrim = 0 Then
                m_pendtype = GiveNull(rskithist1("ptype"), 0, 0)
                m_pendcode = GiveNull(rskithist1("tno"), 0, 0)
            End If
            m_discount = rskithist1("ndiscount")

            ' Kitchen tickets are printed only for an original print (Dup = 0) that asks for them.
            ' G_KITPrinterType(3) chooses between this text path and PrintKOTJET.
            If Dup = 0 Then

                If PrintKOTS = 1 Then
                    If G_KITPrinterType(3) = 0 Then
                        kot_a = ""
                        glassinkot = 0

                        If KOTIntrim = 0 Then
                            ' Ordering by GRP keeps each group's items together. The inner loop
                            ' below depends on that to print one ticket per group.
                            cmkititem.CommandText = "SELECT * FROM KITITEM  WHERE BNO in  (" & m_Bno & ") ORDER BY GRP"
                        Else
                            ' The joins supply grpname for the "Collect from" line. The CASE
                            ' computes a room number only for room KOTs (pend_type 2).
                            cmkititem.CommandText = "select *,kitgroup.name grpname,txndt=getdate(),case when pend_type=2 then (select rno from guest where gno=pend_code) else 0 end as rno from currentkot_v11 join kitmast on currentkot_v11.code=kitmast.code join kitprime on kitmast.icode=kitprime.icode join kitgroup on kitprime.grp=kitgroup.code WHERE cur_BNO in  (" & m_Bno & ") ORDER BY GRP"
                        End If

                        rskititem = cmkititem.ExecuteReader

                        ' rskit1 records whether the reader is on a valid row. It drives the outer
                        ' loop, which prints one ticket per item group.
                        Dim rskit1 As Boolean = rskititem.Read

                        drTable = GetDR("select top 1 * from kithist1 where bno in (" & m_Bno & ")", 0, 1000000)

                        Do While rskit1

                            ' If no KOT printer is set, or it is the default text file, each group
                            ' goes to its own numbered file. For example, three groups produce
                            ' KOT0.TXT, KOT1.TXT and KOT2.TXT. Otherwise every group goes to
                            ' G_KOTPRINTER, which is opened and closed once per ticket.
                            If (GiveNull(G_KOTPRINTER, "C:\text1.txt", 0)).ToString.ToUpper = "C:\TEXT1.TXT" Then
                                kot_a = "C:\KOT" & glassinkot & ".TXT"
                                glassinkot = glassinkot + 1
                            Else
                                kot_a = G_KOTPRINTER
                            End If

                            Print.Open(kot_a)

                            m_Group = rskititem("GRP")

                            Print.Write(ModuleJALLELIN.FormatDate(Now, "dd MMM yyyy HH:mm"))
                            ' ptype 1 prints the table number, 2 the room number, 3 a door
                            ' delivery label, and any other value nothing.
                            Print.Write("Outlet : " & GETOLNAME(drTable("outlet")).Trim & " " & IIf(GiveNull(drTable("ptype"), 0, 0) = 1, "Table No." & drTable("tno"), IIf(GiveNull(drTable("ptype"), 0, 0) = 2, "R.No." & drTable("rno"), IIf(GiveNull(drTable("ptype"), 0, 0) = 3, "Door Delivery:", ""))))
                            Print.Write("Collect from : " & Trim(rskititem("grpname")))

                            ' The order number, time and date come from rsKit's first row, so
                            ' every group's ticket shows the same header.
                            Print.Write("Order No :" & rsKit("sno") & Space(10) & "Time :" & rsKit("txntime") & " " & Format(rsKit("TxnDT"), "dd/MMM/yyyy"))

                            Print.Write(replicate("'", 40))

                            ' Prints items until the group code changes. The Exit Do at end of
                            ' data stops the loop before it reads a field from an exhausted
                            ' reader; the outer loop then ends because rskit1 is False.
                            Do While rskititem("GRP") = m_Group

                                Print.Write(rskititem("name").ToString.PadRight(30) & "   " & rskititem("qty"))

                                ' Preferences are split on "***" and the loop stops at UBound - 1,
                                ' so the last segment is never printed. For example, "no
                                ' onion***less salt***" gives three parts and prints the first
                                ' two. A value with no separator prints nothing.
                                m_Lic_no = Split(rskititem("preference"), "***")
                                For eqR = 0 To UBound(m_Lic_no) - 1
                                    Print.Write("    -" & Mid(Trim(m_Lic_no(eqR)), 1, 35))
                                Next

                                rskit1 = rskititem.Read

                                If Not rskit1 Then
                                    Exit Do
                                End If
                            Loop

                            ' The ticket ends with a printer control sequence. Closing the output
                            ' here lets the next group start a new ticket or file.
                            Print.Write(Chr(29) & "VB" & Chr(13))
                            Print.Close()
                        Loop
                        rskititem.Close()
                    Else
                        PrintKOTJET()
                    End If
                End If
            End If

            ' rsKit must be closed before cmKit runs a new reader on cnKit inside the copy loop.
            rsKit.Close()

            Print.Close()

            ' The bill is printed only when G_KITPrinterType(2) is 0.
            If G_KITPrinterType(2) = 0 Then

                Dim po As Object
                ' po is the payment mode. Later, 6 hides the rate and amount columns and the whole
                ' totals block, above 2 prints the credit name, and 2 on a direct bill prints the
                ' room details.
                po = rskithist1("PMODE")
                Dim pd As Object
                pd = 0

                ' pd counts from 0 to the outlet's Duplicate value inclusive, so Duplicate = 1
                ' prints two copies. Only the copy where pd = 2 is labelled "Additional Copy".
                Do While pd <= GiveNull(rsoutlet("Duplicate"), 0, 0)
                    Print.Open(G_KOTBILLPRINTER.Trim)

                    ' Printer types 2 and 3 get a setup sequence here and a form feed at the end,
                    ' instead of blank end lines.
                    If G_BILLPRINTER = 2 Then
                        Print.Write(Chr(27) & "C" & Chr(0) & Chr(6))
                    ElseIf G_BILLPRINTER = 3 Then
                        Print.Write(Chr(27) & "C" & Chr(0) & Chr(8))
                    End If

                    ' The line reader is reopened on every copy because the previous pass consumed
                    ' it. For settled bills, packing charges come from the first header row.
                    If KOTIntrim = 0 Then
                        cmKit.CommandText = "select * from kitsale31 where bno in (" & m_Bno & ")"
                        rsKit = cmKit.ExecuteReader

                        m_packingcharges = ModuleJALLELIN.GetDR("select top 1 packingchgs from kithist1 where bno in (" & m_Bno & ")", 0, 1000000).Item("packingchgs")
                    Else
                        cmKit.CommandText = "select * from currentkot_v11 where cur_bno in (" & m_Bno & ")"
                        rsKit = cmKit.ExecuteReader

                        m_packingcharges = ModuleJALLELIN.GetDR("select top 1 packingchgs from currentkot where bno in (" & m_Bno & ")", 0, 1000000).Item("packingchgs")
                    End If

                    If pd = 2 Then
                        Print.Write("Additional Copy")
                    End If

                    Print.Write(ModuleJALLELIN.PADC(GetInvoicename(rsoutlet("sttableno"), Format(rskithist1("txndt"), "dd MMM yyyy")), 40, " "))

                    Dim m_Kot As Boolean
                    m_Kot = rsKit.Read

                    k = ""
                    Kot = ""
                    Dim mm As Boolean
                    mm = True
                    ' Builds the distinct KOT numbers. k holds ",n," markers for the membership
                    ' test, and Kot holds the printable list. For example, KOTs 5, 5, 7 give k =
                    ' ",5,,7," and Kot = "5,7". The surrounding commas stop 1 from matching inside
                    ' ",12,". This list is printed only in the pre-printed header without
                    ' zalvevia.
                    Do While m_Kot
                        If InStr(k, "," & LTrim(Str(rsKit("kot"))) & ",") = 0 Then
                            k = k & "," & LTrim(Str(rsKit("kot"))) & ","
                            If Not mm Then
                                Kot = Kot & ","
                            End If
                            mm = False
                            Kot = Kot & LTrim(Str(rsKit("kot")))
                        End If
                        m_Kot = rsKit.Read
                    Loop
                    rsKit.Close()

                    V_BILLNO = "0"

                    ' The totals are reset for each copy so they do not carry over between copies.
                    m_totctrstx = 0
                    m_tostc = 0
                    m_totscharge = 0
                    m_totcess = 0

                    If KOTIntrim = 0 Then
                        cmKit.CommandText = "select * from kithist1 where bno in (" & m_Bno & ")"
                        rsKit = cmKit.ExecuteReader

                        ' For settled bills the header rows supply service charge, service tax and
                        ' cess. A list of several bills adds one header row per bill. The
                        ' line-level sc1, st1 and cess1 are added later in the item loop.
                        Do While rsKit.Read
                            m_totscharge = m_totscharge + rsKit("scamt")
                            m_totctrstx = m_totctrstx + rsKit("servicetax")
                            m_tostc = m_tostc + rsKit("cess")
                            V_BILLNO = V_BILLNO & rsKit("sno")
                        Loop

                        rsKit.Close()

                        cmKit.CommandText = "select * from kitsale31 where bno in ( " & m_Bno & ")"
                        rsKit = cmKit.ExecuteReader
                    Else
                        cmKit.CommandText = "select * from currentkot_v11 where cur_bno in (" & m_Bno & ")"
                        rsKit = cmKit.ExecuteReader
                    End If

                    ' From here on, m_Kot means the line reader is on a valid row, and the fields
                    ' below read that first line.
                    m_Kot = rsKit.Read

                    ' On plain paper the company, chain, outlet, info line and address are printed
                    ' according to the outlet's flags. On pre-printed stationery,
                    ' DMPPrePrint1Space + 1 blank lines are left, since the For runs from 0
                    ' inclusive.
                    If G_PrePrintedKOT = 0 Then

                        If rsoutlet("coname") = 1 Then
                            m_outletname = GetCOName(rsco_rest_ol1("cocode")).Trim
                            Print.Write(m_strprinter & ModuleJALLELIN.PADC(m_outletname.ToString.Trim, 40, " "))
                        End If

                        If rsoutlet("chname") = 1 Then
                            m_outletname = Trim(rsco_rest_ol1("chname"))
                            Print.Write(m_strprinter & ModuleJALLELIN.PADC(m_outletname.ToString.Trim, 40, " "))
                        End If

                        If rsoutlet("olname") = 1 Then
                            m_outletname = rsoutlet("name")
                            Print.Write(m_strprinter & ModuleJALLELIN.PADC(m_outletname.ToString.Trim, 40, " "))
                        End If

                        If (rsoutlet("infoline") = 1) Then
                            m_outletname = rsoutlet("infolinedetail")
                            Print.Write(m_strprinter & ModuleJALLELIN.PADC(m_outletname.ToString.Trim, 40, " "))
                        End If

                        If rsoutlet("NoKOTAddress") = 0 Then
                            ' The two address lines are joined, padded with spaces and cut to
                            ' exactly 40 characters before centring.
                            Print.Write(m_strprinter & ModuleJALLELIN.PADC(Mid(Trim(rsco_rest_ol1("add1")) & "," & Trim(rsco_rest_ol1("add2")) & Space(40), 1, 40), 40, " "))
                            Print.Write(m_strprinter & ModuleJALLELIN.PADC(Trim(rsco_rest_ol1("city")), 40, " "))
                            Print.Write(m_strprinter & ModuleJALLELIN.PADC("Ph:" & Trim(rsco_rest_ol1("phone")), 40, " "))
                        End If
                    Else
                        For j = 0 To DMPPrePrint1Space
                            Print.Write("")
                        Next
                    End If

                    Dim m_Dollar As Object
                    m_Dollar = rskithist1("split")

                    ' After a fixed cutoff date the tax number is printed without the "TIN No"
                    ' label. The same cutoff later replaces the single service tax line with CGST
                    ' and SGST halves.
                    If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), m_txndt) > 0 Then
                        Print.Write(m_strprinter & ModuleJALLELIN.PADC(Trim(rsco_rest_ol1("saletaxno")), 40, " "))
                    Else
                        Print.Write(m_strprinter & "TIN No " & ModuleJALLELIN.PADC(Trim(rsco_rest_ol1("saletaxno")), 40, " "))
                    End If

                    If GiveNull(rsoutlet("FSSAI"), "", 0) <> "" Then
                        Print.Write(m_strprinter & ModuleJALLELIN.PADC("FSSAI " & Trim(rsoutlet("FSSAI")), 40, " "))
                    End If

                    If G_PrePrintedKOT = 0 Then

                        If KOTIntrim = 0 Then
                            ' Shows the payment mode name, with "-Comp" added when split is F or
                            ' C, and the user name right-aligned in the other 20 columns. Open
                            ' KOTs always show "Payment Due".
                            Print.Write(m_strprinter & (GETMOP(rskithist1("PMODE")).ToString.Trim + IIf((rskithist1("split") = "F" Or rskithist1("split") = "C"), "-Comp", "")).ToString.PadRight(20) + rskithist1("usernm").ToString.Trim.PadLeft(20))
                        Else
                            Print.Write(m_strprinter & "Payment Due".PadRight(20) + rskithist1("usernm").ToString.PadLeft(20))
                        End If

                        Print.Write(m_strprinter & replicate("~", 40))

                        ' Room (2), table (1) and door delivery (3) each print their own identity
                        ' line. Type 0 prints room details only when the payment mode is 2.
                        If m_pendtype = 2 Then
                            'room
                            cmkititem.CommandText = "select guest.*,room.rnoa from guest join room on guest.rno=room.rno where guest.gno=" & m_pendcode
                            rskititem = cmkititem.ExecuteReader
                            If rskititem.Read Then
                                Print.Write(m_strprinter & "Room No." & rskititem("rnoa").ToString.Trim & " Entry No :" & LTrim(Str(m_pendcode)) & " Pax : " & m_pax)
                                ' The name is padded with 20 spaces before Substring(0, 20), so
                                ' names shorter than 20 characters do not throw.
                                Print.Write(m_strprinter & "Guest Name:" & rskititem("Address").ToString.Trim & "." & (rskititem("name").ToString & Space(20)).Substring(0, 20))
                            End If
                            rskititem.Close()

                        ElseIf m_pendtype = 1 Then

                            Print.Write(m_strprinter & "Table No." & m_table & " Pax : " & m_pax)

                        ElseIf m_pendtype = 3 Then

                            Print.Write(m_strprinter & "Door Delivery Pax : " & m_pax)
                        ElseIf GiveNull(m_pendtype, 0, 0) = 0 Then

                            If rskithist1("PMODE") = 2 Then
                                drroomdirect = GetDR("select * from room where rno=(select rno from guest where gno=" & rsKit("gno") & ")", 0, 1000000)
                                Print.Write(m_strprinter + "Room No." + IIf(KOTIntrim = 0, drroomdirect("rnoa"), drroomdirect("rnoa")) + " " + "Entry No :" + rsKit("GNo").ToString.Trim)
                                Print.Write(m_strprinter & "Guest Name:" & rsKit("Address").ToString.Trim & "." & rsKit("GuestName").ToString.Trim)
                            End If
                        End If

                        If rskithist1("gstin").ToString.Trim <> "" Then
                            ' A GSTIN stored with a leading "@" is printed as a buyer VAT number
                            ' without the "@". Anything else is printed as a GSTIN in upper case.
                            If rskithist1("gstin").ToString.Trim.Substring(0, 1) = "@" Then
                                Print.Write(m_strprinter & "Buyers VAT : " & rskithist1("gstin").ToString.Trim.ToUpper.Substring(1))
                            Else
                                Print.Write(m_strprinter & "Buyers GSTIN : " & rskithist1("gstin").ToString.Trim.ToUpper)
                            End If
                        End If

                        If po > 2 Then
                            If Not IsDBNull(m_pendtype) Then
                                Print.Write(m_strprinter + rsKit("crname"))
                            End If
                        End If

                        ' The printed bill number comes from the database function
                        ' getgstbillnoservice, called with company, header sno, transaction date
                        ' and outlet.
                        dr101 = GetDR("select cnt=dbo.getgstbillnoservice(" & m_Company & ", " & rskithist1("sno") & ",'" & Format(rskithist1("txndt"), "dd MMM yyyy") & "', 1, " & rskithist1("outlet") & ")", 0, 1000000)

                        ' Complimentary bills are labelled "Order No" instead of "B.No". Any Dup
                        ' value other than 0 appends "Duplicate".
                        Print.Write(m_strprinter + (Format(rskithist1("TxnDT"), "dd/MM/yy") + " " + rskithist1("txntime") + IIf(UCase(Trim(GETMOP(rskithist1("PMODE")))) = "COMPLEMENTARY", "Order No", " B.No ") + dr101("cnt")) + IIf(Dup = 0, Space(20), "Duplicate").ToString.PadLeft(10))

                        m_txndt = rskithist1("txndt")

                        v_InvoiceNo = rsoutlet("sttableno")

                        ' The Then branch is empty, so the waiter line prints only when the
                        ' company has no sale tax number.
                        If Trim(rsco_rest_ol1("saletaxno")) <> "" Then

                        Else
                            Print.Write(m_strprinter & replicate(" ", 23) & ("Wtr:" & rsKit("waiter").ToString.Trim).PadLeft(17))
                        End If
                        Print.Write(m_strprinter & replicate("-", 40))
                        Print.Write(m_strprinter & "Item Name            Rate  Qty    Amount   ")
                        Print.Write(m_strprinter & replicate("-", 40))

                    Else

                        ' With zalvevia = 1, sno, table, pax, waiter, date and time go on one
                        ' line, followed by DMPPrePrint2Space + 1 blank lines. Otherwise the date,
                        ' time, bill prefix with sno, and the table with the KOT list are placed
                        ' by blank lines.
                        If zalvevia = 1 Then
                            Print.Write(m_strprinter & rsKit("sno") & " " & m_table & " " & m_pax & " " & GetWaiter(rsKit("wno")) & " " & Format(rskithist1("txndt"), "dd MMM yyyy") & " " & rskithist1("txntime"))
                            For j = 0 To DMPPrePrint2Space
                                Print.Write("")
                            Next
                        Else
                            Print.Write("     " & Format(rskithist1("txndt"), "dd MMM yyyy") & "     " & rskithist1("txntime") & " " & m_Bill & rsKit("sno"))
                            Print.Write("")
                            Print.Write(m_strprinter & "      " & LTrim(Str(m_table)) & "              " & Kot)
                            Print.Write("")
                            Print.Write("")
                        End If

                    End If

                    ' The KOT list is rebuilt during the item loop for the "KOT(s):" footer.
                    k = ""
                    Kot = ""
                    m_WAiter = ""
                    mm = True

                    ' Round-off and the discount percent are taken from the first line row. OB is
                    ' printed only as the rate in the discount line.
                    If m_Kot Then
                        m_RoDiff = rsKit("roamt")
                        m_WAiter = rskithist1("usernm")
                        OB = rsKit("drate")
                    End If

                    ' For open KOTs, round-off, coupon and packing charges are summed over the
                    ' distinct values among the bill's currentkot rows. A value repeated on every
                    ' KOT row is therefore counted once. The service charge is reset because each
                    ' line's scamt is added below.
                    If KOTIntrim = 1 Then
                        dr2 = GetDR("select sum(roamt) roamt from (select distinct roamt roamt  from currentkot where bno in (" & m_Bno & ")) a ", 0, 1000000)
                        m_RoDiff = GiveNull(dr2("roamt"), 0, 0)

                        dr2 = GetDR("select sum(ppcouponamt) ppcouponamt  from (select distinct ppcouponamt ppcouponamt from currentkot where bno in (" & m_Bno & ")) a ", 0, 1000000)
                        m_ppcoupon = GiveNull(dr2("ppcouponamt"), 0, 0)

                        dr2 = GetDR("select sum(packingchgs) pc from (select distinct packingchgs  from currentkot where bno in (" & m_Bno & ")) a ", 0, 1000000)
                        m_packingcharges = dr2("pc")
                        m_totscharge = 0
                    End If

                    m_Rt1st = 0
                    m_NoTest = 0
                    m_totrat = 0
                    Dim m_SN As Integer = 0
                    ' The tax-per-rate buckets are cleared for each copy. mVatKeys keeps the rates
                    ' in first-seen order, separated by "&&&", for the tax lines printed after the
                    ' items.
                    mVatDict.RemoveALL()
                    mVatKeys = ""
                    Do While m_Kot
                        m_SN = m_SN + 1

                        ' The rate text is the dictionary key. For example, a rate of 5 becomes
                        ' "5", and all lines at that rate add their tax into one bucket.
                        strrate = Trim(Str(rsKit("strate")))

                        If Not mVatDict.Contains(strrate) Then
                            mVatKeys = mVatKeys & strrate & "&&&"
                            mVatDict.Add(strrate, 0)
                        End If

                        mVatDict(strrate) = mVatDict(strrate) + rsKit("tax")
                        ' m_totrat is the gross amount, rate times quantity, before tax, charges
                        ' and discount.
                        m_totrat = m_totrat + rsKit("Rate") * rsKit("qty")

                        ' The line discount column is discount in kitsale31 and damt in the
                        ' open-KOT view.
                        If KOTIntrim = 0 Then
                            m_Rt1st = m_Rt1st + rsKit("discount")
                        Else
                            m_Rt1st = m_Rt1st + rsKit("damt")
                        End If

                        If KOTIntrim = 1 Then
                            m_totscharge = m_totscharge + rsKit("scamt")
                        End If
                        m_totscharge = m_totscharge + rsKit("sc1")
                        m_totctrstx = m_totctrstx + rsKit("st1")
                        m_tostc = m_tostc + rsKit("cess1")
                        m_NoTest = m_NoTest + rsKit("tax")

                        If InStr(k, "," & LTrim(Str(rsKit("kot"))) & ",") = 0 Then
                            k = k & "," & LTrim(Str(rsKit("kot"))) & ","
                            If Not mm Then
                                Kot = Kot & ","
                            End If
                            mm = False
                            Kot = Kot & LTrim(Str(rsKit("kot")))
                        End If

                        ' On plain paper the columns are name 19, rate 6, quantity 3 and amount
                        ' 10. The zalvevia pre-printed layout adds one more space before the rate.
                        ' The other pre-printed layout puts quantity before rate. Payment mode 6
                        ' blanks the rate and leaves out the amount.
                        If G_PrePrintedKOT = 0 Then
                            Print.Write(m_strprinter + padR(Mid(rsKit("name") + Space(19), 1, 19), 19, " ") + " " + IIf(po = 6, Space(6), padL(Format(rsKit("Rate"), "#0.00"), 6, " ")) + " " + padL(Format(rsKit("qty"), "#0"), 3, " ") + IIf(po <> 6, padL(Format(rsKit("Rate") * rsKit("qty"), "#0.00"), 10, " "), ""))
                        Else

                            If zalvevia = 1 Then
                                Print.Write(m_strprinter + padR(Mid(rsKit("name") + Space(19), 1, 19), 19, " ") + "  " + IIf(po = 6, Space(6), padL(Format(rsKit("Rate"), "#0.00"), 6, " ")) + " " + padL(Format(rsKit("qty"), "#0"), 3, " ") + IIf(po <> 6, padL(Format(rsKit("Rate") * rsKit("qty"), "#0.00"), 10, " "), ""))
                            Else
                                Print.Write(m_strprinter + padR(Mid(rsKit("name") + Space(19), 1, 19), 19, " ") + " " + padL(Format(rsKit("qty"), "#0"), 3, " ") + " " + IIf(po = 6, Space(6), padL(Format(rsKit("Rate"), "#0.00"), 6, " ")) + IIf(po <> 6, padL(Format(rsKit("Rate") * rsKit("qty"), "#0.00"), 10, " "), ""))
                            End If
                        End If

                        m_Kot = rsKit.Read
                    Loop

                    Print.Write(m_strprinter & replicate("-", 40))

                    ' m_SN counts the lines printed from the item loop onward. The zalvevia
                    ' pre-printed footer subtracts it from DMPPrePrint3Space so the customer
                    ' details land at a fixed position.
                    If po <> 6 Then
                        m_SN = m_SN + 1
                        Print.Write(m_strprinter & Space(8) & Space(22) & padL(Format(m_totrat, "#0.00"), 10, " "))

                        vatDictKeys = MySplit(mVatKeys, "&&&")

                        For v_t = 0 To UBound(vatDictKeys) - 1 'str tax
                            strrate = vatDictKeys(v_t)

                            ' Only rates whose tax total is not zero get a line. Rate 20 is
                            ' labelled with the liquor setting text, and every other rate as food.
                            If mVatDict(strrate) <> 0 Then
                                m_SN = m_SN + 1
                                If Val(strrate) = 20 Then
                                    Print.Write(m_strprinter & padR("VAT on " & RSSETTING("liquor") & " Items @" & Format(Val(vatDictKeys(v_t)), "#0.00") & "%", 30, " ") + Format(Val(mVatDict(strrate)), "#0.00").PadLeft(10))
                                Else
                                    Print.Write(m_strprinter & padR("VAT on Food Items @" & Format(Val(vatDictKeys(v_t)), "#0.00") & "%", 30, " ") + Format(Val(mVatDict(strrate)), "#0.00").PadLeft(10))
                                End If
                            End If
                        Next

                        If m_totscharge <> 0 Then
                            m_SN = m_SN + 1
                            Print.Write(m_strprinter & Space(8) & padR("Service Charges", 20, " ") + "  " + padL(Format(m_totscharge, "#0.00"), 10, " "))
                        End If

                        If m_totctrstx <> 0 Then
                            ' After the cutoff date the service tax total is split evenly. For
                            ' example, 18.00 with a percentage of 5 prints CGST @2.50% 9.00 and
                            ' SGST @2.50% 9.00, and m_SN grows by two.
                            If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), m_txndt) > 0 Then
                                m_SN = m_SN + 2

                                Dim m_srate As Decimal
                                Dim m_svatrate As Decimal

                                m_srate = GetSTRPercentage(Format(m_txndt, "dd MMM yyyy"), 1, v_InvoiceNo, 1) / 2
                                m_svatrate = m_totctrstx / 2

                                Print.Write(m_strprinter & Space(8) & padR("CGST @" & Format(m_srate, "0.00") & "%", 20, " ") + "  " + padL(Format(m_svatrate, "0.00"), 10, " "))
                                Print.Write(m_strprinter & Space(8) & padR("SGST @" & Format(m_srate, "0.00") & "%", 20, " ") + "  " + padL(Format(m_svatrate, "0.00"), 10, " "))

                            Else
                                m_SN = m_SN + 1
                                Print.Write(m_strprinter & Space(8) & padR("Service Tax", 20, " ") + "  " + padL(Format(m_totctrstx, "#0.00"), 10, " "))
                            End If

                        End If

                        If m_tostc <> 0 Then
                            m_SN = m_SN + 1
                            Print.Write(m_strprinter & Space(8) & padR(GetCessNameR(Format(rskithist1("txndt"), "dd MMM yyyy"), rsoutlet("sttableno")), 20, " ") + "  " + padL(Format(m_tostc, "#0.00"), 10, " "))
                        End If

                        If m_totcess <> 0 Then
                            m_SN = m_SN + 1
                            Print.Write(m_strprinter & Space(8) & padR(GetCessNameR2(Format(rskithist1("txndt"), "dd MMM yyyy"), rsoutlet("sttableno")), 20, " ") + "  " + padL(Format(m_totcess, "#0.00"), 10, " "))
                        End If

                        If m_packingcharges <> 0 Then
                            m_SN = m_SN + 1
                            Print.Write(m_strprinter & Space(8) & padR("Packing Charges", 22, " ") & padL(Format(m_packingcharges, "#0.00"), 10, " "))
                        End If

                        If m_Rt1st <> 0 Then
                            m_SN = m_SN + 1
                            ' The discount line shows OB, the first line's discount percent, with
                            ' the summed line discounts as the amount.
                            Print.Write(m_strprinter & Space(8) & padR("Less Discount @" & Trim(padL(Format(OB, "#0.00"), 5, " ")) & "%", 22, " ") + padL(Format(m_Rt1st, "#0.00"), 10, " "))
                        End If

                        m_SN = m_SN + 1

                        Print.Write(m_strprinter & Space(8) & Space(22) + (replicate("-", 10)))

                        m_SN = m_SN + 1

                        ' Total = tax + gross + service charge + service tax + cess + second cess
                        ' + packing - line discount. For example, 200 gross + 10 tax + 20 service
                        ' charge - 10 discount prints 220.00.
                        Print.Write(m_strprinter & Space(8) & padR("Total", 20, " ") + "  " + padL(Format(m_NoTest + m_totrat + m_totscharge + m_totctrstx + m_tostc + m_totcess + m_packingcharges - m_Rt1st, "#0.00"), 10, " "))

                        If m_RoDiff <> 0 Then
                            m_SN = m_SN + 1
                            ' The "Round Off" row prints the rounded total, not the difference.
                            ' For example, 219.60 with m_RoDiff 0.40 prints 220.00.
                            Print.Write(m_strprinter & Space(8) & padR("Round Off", 20, " ") + "  " + padL(Format(m_NoTest + m_totrat + m_totscharge + m_RoDiff + m_totctrstx + m_tostc + m_totcess + m_packingcharges - m_Rt1st, "#0.00"), 10, " "))
                        End If

                        If m_discount <> 0 Then
                            m_SN = m_SN + 1

                            ' The header's nett discount is subtracted from the rounded total.
                            Print.Write(m_strprinter & Space(8) & padR("Nett Discount", 20, " ") + "  " + padL(Format(m_NoTest + m_totrat + m_totscharge + m_RoDiff + m_totctrstx + m_tostc + m_totcess + m_packingcharges - m_Rt1st - m_discount, "#0.00"), 10, " "))
                        End If

                        m_SN = m_SN + 1
                        Print.Write(m_strprinter & replicate("-", 40))
                    End If

                    If AddAmt <> 0 Then
                        m_SN = m_SN + 1
                        ' AddAmt is added to this bill's nett amount, the figure after round-off
                        ' and nett discount. This line prints even when po is 6.
                        Print.Write(m_strprinter & " " & "Total of All Bills :" + padL(Format(AddAmt + m_NoTest + m_totrat + m_totscharge + m_RoDiff + m_totctrstx + m_tostc + m_totcess + m_packingcharges - m_Rt1st - m_discount, "#0.00"), 10, " "))

                    End If

                    ' The company's footer lines Line1 and Line2 appear only on originals.
                    If Dup = 0 Then

                        If Trim(rsco_rest_ol1("Line1").ToString) <> "" Then
                            m_SN = m_SN + 1
                            Print.Write(m_strprinter & rsco_rest_ol1("Line1").ToString)
                        End If
                        If Trim(rsco_rest_ol1("Line2").ToString) <> "" Then
                            m_SN = m_SN + 1
                            Print.Write(m_strprinter & rsco_rest_ol1("Line2").ToString)
                        End If
                    End If

                    m_SN = m_SN + 1
                    Print.Write(m_strprinter & "KOT(s):" & Kot)

                    ' On pre-printed stationery the customer details go at the bottom. Without
                    ' zalvevia they are framed by "~" rules. With zalvevia, DMPPrePrint3Space -
                    ' m_SN blank lines come first; when m_SN is already larger, the For loop runs
                    ' zero times.
                    If G_PrePrintedKOT = 1 Then
                        If zalvevia = 0 Then
                            Print.Write(m_strprinter & replicate("~", 40))
                            If m_pendtype = 2 Then
                                'room
                                dr8 = GetDR("select * from guest where gno=" & m_pendcode, 0, 1000000)

                                ' The room row is dr4, from the header guest, for settled bills,
                                ' and dr6, from pend_code, for open KOTs.
                                Print.Write(m_strprinter + "Room No." + If(KOTIntrim = 0, dr4("rnoa"), dr6("rnoa")) + " " & "Entry No :" & LTrim(Str(m_pendcode)) & " Pax : " & m_pax)
                                Print.Write(m_strprinter & dr8("Address").ToString.Trim & "." & (dr8("name").ToString.Trim & Space(20)).Substring(0, 20))

                            ElseIf m_pendtype = 1 Then

                                Print.Write(m_strprinter & "Table No." & LTrim(Str(m_table)) & " Pax : " & m_pax)
                            ElseIf m_pendtype = 3 Then

                                Print.Write(m_strprinter & "Door Delivery Pax : " & m_pax)
                            ElseIf m_pendtype = 0 And KOTIntrim = 1 Then

                                Print.Write(m_strprinter & "Cash Payment  Pax : " & m_pax)
                            ElseIf GiveNull(m_pendtype, 0, 0) = 0 And KOTIntrim = 0 Then
                                If rskithist1("PMODE") = 2 Then
                                    Print.Write(m_strprinter + "Room No." + IIf(KOTIntrim = 0, rsoutlet("rnoa"), rskithist1("rnoa")) + " " + "Entry No :" + rskithist1("GNo").ToString.Trim)
                                    dr8 = GetDR("select * from guest where gno=" & rskithist1("gno"), 0, 1000000)
                                    Print.Write(m_strprinter & dr8("Address").ToString.Trim & "." & dr8("Name").ToString.Trim)
                                ElseIf po > 1 Then
                                    Print.Write(m_strprinter & GETMOP(po) & ": " & rskithist1("crname").ToString.Trim)
                                End If
                            End If

                            If po > 2 Then
                                If Not IsDBNull(m_pendtype) Then
                                    Print.Write(m_strprinter + rskithist1("crname"))
                                End If
                            End If
                            Print.Write(m_strprinter & replicate("~", 40))

                        Else
                            For v_t = 1 To DMPPrePrint3Space - m_SN
                                Print.Write(m_strprinter & "")
                            Next

                            If m_pendtype = 2 Then
                                'room
                                dr8 = GetDR("select * from guest where gno=" & m_pendcode, 0, 1000000)

                                Print.Write(m_strprinter + If(KOTIntrim = 0, dr4("rnoa"), dr6("rnoa")))
                                Print.Write(m_strprinter & dr8("Address").ToString.Trim & "." & (dr8("name").ToString.Trim & Space(20)).Substring(0, 20))

                            ElseIf m_pendtype = 1 Then

                                Print.Write(m_strprinter & "Table No." & LTrim(Str(m_table)) & " Pax : " & m_pax)
                            ElseIf m_pendtype = 3 Then

                                Print.Write(m_strprinter & "Door Delivery Pax : " & m_pax)
                            ElseIf m_pendtype = 0 And KOTIntrim = 1 Then

                                Print.Write(m_strprinter & "Cash Payment  Pax : " & m_pax)
                            ElseIf GiveNull(m_pendtype, 0, 0) = 0 And KOTIntrim = 0 Then
                                If rskithist1("PMODE") = 2 Then
                                    Print.Write(m_strprinter + "Room No." + If(KOTIntrim = 0, dr4("rnoa"), dr6("rnoa")) + " " + "Entry No :" + rskithist1("GNo").ToString.Trim)
                                    dr8 = GetDR("select * from guest where gno=" & rskithist1("gno"), 0, 1000000)
                                    Print.Write(m_strprinter & dr8("Address").ToString.Trim & "." & dr8("Name").ToString.Trim)
                                ElseIf po > 1 Then
                                    Print.Write(m_strprinter & GETMOP(po) & ": " & rskithist1("crname").ToString.Trim)
                                End If
                            End If

                        End If

                    End If

                    ' Door delivery bills print the customer's name, address, area and phone from
                    ' doorcust, looked up by the pending code.
                    If m_pendtype = 3 Then 'Door Delivery
                        cmguest.CommandText = "select * from doorcust where ctrlno= " & Str(m_pendcode)
                        rsguest = cmguest.ExecuteReader
                        If rsguest.Read Then
                            Print.Write(m_strprinter & "Door Delivery : ")
                            Print.Write(m_strprinter & "Customer Name : M/s " & rsguest("name").ToString.Trim)
                            Print.Write(m_strprinter & "Address       : " & rsguest("add1").ToString.Trim)
                            Print.Write(m_strprinter & "              : " & rsguest("add2").ToString.Trim)
                            Print.Write(m_strprinter & "Area          : " & rsguest("Area").ToString.Trim)
                            Print.Write(m_strprinter & "Phone         : " & rsguest("phone").ToString.Trim)
                            Dim m_d As Date
                            If Not IsDBNull(rsguest("marriageday")) Then
                                m_d = rsguest("marriageday")
                                ' The anniversary greeting prints when the date falls within the
                                ' next seven days, counting today, in this calendar year. It is
                                ' limited to a year difference under 62. DateSerial rolls an
                                ' invalid day, such as 29 February in a non-leap year, into the
                                ' next month.
                                If DateDiff("YYYY", m_d, Now) < 62 Then
                                    If DateDiff("d", Now, DateSerial(Year(Now), Month(m_d), m_d.Day)) >= 0 AndAlso DateDiff("d", Now, DateSerial(Year(Now), Month(m_d), m_d.Day)) < 7 Then
                                        Print.Write(m_strprinter & "")
                                        Print.Write(m_strprinter & "* * * Happy Marriage Anniversary * * *")
                                    End If
                                End If
                            End If

                            If Not IsDBNull(rsguest("birthday")) Then
                                m_d = rsguest("birthday")
                                ' The same seven-day window applies to birthdays, with a year
                                ' difference under 60.
                                If DateDiff("YYYY", m_d, Now) < 60 Then
                                    If DateDiff("d", Now, DateSerial(Year(Now), Month(m_d), m_d.Day)) >= 0 AndAlso DateDiff("d", Now, DateSerial(Year(Now), Month(m_d), m_d.Day)) < 7 Then
                                        Print.Write(m_strprinter & "")
                                        Print.Write(m_strprinter & "* * * * * Happy Birth Day * * * * *")
                                    End If
                                End If
                            End If

                        End If
                        rsguest.Close()
                    End If

                    If m_cust <> "" Then
                        Print.Write(m_strprinter & "Guest : " & m_cust)
                    End If
                    ' G_Juri is printed between two printer control sequences.
                    Print.Write(m_strprinter & "" & Chr(27) + Chr(52) & G_Juri & Chr(27) + Chr(53))

                    If rsoutlet("greetingline") <> "" Then
                        Print.Write("")

                        m_outletname = rsoutlet("greetingline").ToString.Trim
                        ' A greeting longer than 40 characters is printed in 40-character pieces,
                        ' so 95 characters print as 40, 40 and 15. A shorter greeting is centred.
                        If m_outletname.Length > 40 Then
                            Do While m_outletname.Length > 0
                                Print.Write(m_strprinter & Mid(m_outletname, 1, 40))
                                m_outletname = Mid(m_outletname, 41)
                            Loop
                        Else
                            Print.Write(m_strprinter & ModuleJALLELIN.PADC(m_outletname.ToString.Trim, 40, " "))
                        End If
                    End If

                    ' Printers other than types 2 and 3 feed G_Kit_End_Lines blank lines, for
                    ' example to tear off the bill. Types 2 and 3 get a form feed.
                    If G_BILLPRINTER <> 2 And G_BILLPRINTER <> 3 Then
                        For j = 1 To G_Kit_End_Lines
                            Print.Write("")
                        Next
                    Else
                        Print.Write(Chr(12))
                    End If

                    ' The final control sequence is written only when G_AUTOCUTTER is 1.
                    If G_AUTOCUTTER = 1 Then
                        Print.Write(Chr(27) & "@" & Chr(29) & "VB" & Chr(13))
                    End If
                    ' rsKit is closed so the next copy can run a new reader on cnKit.
                    rsKit.Close()
                    Print.Close()

                    pd = pd + 1
                    ' Any Dup value other than 0 ends the loop after the first copy, whatever the
                    ' outlet's Duplicate setting.
                    If Dup <> 0 Then
                        Exit Do
                    End If
                Loop
            End If

        Catch exp As Exception
            ' Any exception, including the Err.Raise data checks, closes the printer output and is
            ' reported in a message box. It is not passed on to the caller.
            Print.Close()
            MsgBox(exp.Message)

        Finally

            ' The nested Try ignores errors while disposing commands, closing connections and
            ' closing the remaining readers.
            Try
                cmKit.Dispose()
                cmco_rest_ol1.Dispose()
                cmguest.Dispose()

                cnKit.Close()
                cncurrentkot.Close()
                cnguest.Close()
                cnco_rest_ol1.Close()
                cnKitHist1.Close()
                cnOutlet.Close()
                If Not IsNothing(rsco_rest_ol1) Then rsco_rest_ol1.Close()
                If Not IsNothing(rsoutlet) Then rsoutlet.Close()
                If Not IsNothing(rskithist1) Then rskithist1.Close()
            Catch exp As Exception
            End Try

        End Try

        ' Reached only when the Try block finishes or its Catch runs. The Exit Sub after a
        ' cancelled printer prompt runs the Finally block but skips this one. Readers are closed
        ' before their connections are closed and disposed, and any error here is ignored.
        Try
            If Not IsNothing(rsKit) Then rsKit.Close()
            If Not IsNothing(rsco_rest_ol1) Then rsco_rest_ol1.Close()
            If Not IsNothing(rsoutlet) Then rsoutlet.Close()
            If Not IsNothing(rskithist1) Then rskithist1.Close()
            If IsNothing(rskititem) Then
            Else
                rskititem.Close()
            End If
            If IsNothing(rsguest) Then
            Else
                rsguest.Close()
            End If

            cnKit.Close()
            cnKit.Dispose()

            cncurrentkot.Close()
            cncurrentkot.Dispose()

            cnco_rest_ol1.Close()
            cnco_rest_ol1.Dispose()

            cnKitHist1.Close()
            cnKitHist1.Dispose()

            cnOutlet.Close()
            cnOutlet.Dispose()

            cnguest.Close()
            cnguest.Dispose()

        Catch exp As Exception
        End Try

    End Sub

End Module
