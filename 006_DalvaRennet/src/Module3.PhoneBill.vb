' Prints the bill in the phone table for the given M_Cno. It either writes plain text with printer
' control codes to the bill printer, or, when G_KITPrinterType(2) is 1, prints through the
' PrintDocument PD3. The text path reads the bill header from phone joined with guest, outlet,
' company and payment mode, then reads the bill lines from phhist. It writes a 40-column bill:
' header, lines, tax, service charge, discount and totals. The PD3 path only stores M_Cno and Dup
' in module-level fields and leaves the page drawing to PrintPHWINProc.
Option Compare Text
Imports DalvaRen.net.Module1
Imports DalvaRen.net.ModuleJALLELIN
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports CrystalDecisions.CrystalReports.Engine
Imports QRCoder
Partial Module Module3
    ''' <summary>
    ''' Dup = 1 adds "Duplicate" to the payment line. The sub returns without printing when no bill
    ''' row matches or when the operator cancels the printer prompt.
    ''' </summary>
    Public Sub PRINTPH(ByVal M_Cno, Optional ByVal Dup = 0)
        Dim dsChg As New DataSet
        If G_KITPrinterType(2) = 1 Then
            printPHWIN(M_Cno, Dup)
            Exit Sub
        End If
        Dim I As Integer, J As String, K As String, L As String, LenNL
        Dim S1 As String, S2 As String, S3 As String, S4 As String, S5 As String
        Dim drBillDtl As DataRow, M_Stax As Decimal = 0, GBalance As Decimal
        Dim Gtotal As Decimal = 0, GSubtotal As Decimal = 0
        Dim M_BookingNo As String, M_FOUND As Boolean
        Dim loopTemp As Integer, M_DamtTotal As Decimal = 0, M_AmtTotal As Decimal = 0, M_AHD As New DateTime
        Dim temp As Integer, M_Payment As String, M_NoOfPax As Integer, M_Cfd As String
        Dim M_ServiceCharge As Decimal = 0, M_DiscountAmount As Decimal = 0
        Dim M_ScAmount As Decimal = 0, M_DiscRate As Decimal = 0
        Dim M_staxrate As Decimal = 0, M_scrate As Decimal = 0, M_accrate As Decimal = 0
        Dim dr As DataRow
        Dim M_BillNo As String
        Dim M_Company As String
            ' Inner joins on phoutlet, company and restpmode mean that a bill whose outlet or
            ' payment mode has no match returns no row, and it is reported as nothing to print.
            ExecuteSQLDs(dsChg, "select COMPANY.COMPANY COMPANY,phone.*,phoutlet.billprefix BPFIX2, phoutlet.name olname,company.name coname,company.billprefix BPFix1,restpmode.name payment," +
                "gname=guest.name,gaddress=guest.address,phoutlet.stname stname,PHOUTLET.STTABLENO STTABLENO" +
                ",phoutlet.outlet outlet from phone left join guest on guest.gno=phone.gno join phoutlet on phone.outlet=phoutlet.outlet join company on phoutlet.company=company.company " +
                " join restpmode on phone.pmode=restpmode.pmode where phone.cno = " & Str(M_Cno), "ph", 10000000, 0, "org")


            If dsChg.Tables("ph").Rows.Count <= 0 Then
            MsgBox("Nothing to Print")
            Exit Sub
        End If
        If MsgBox("C h e c k  t h e   p r i n t e r   f o r   o n l i n e", MsgBoxStyle.OkCancel, G_KOTPRINTER) = MsgBoxResult.Cancel Then Exit Sub

        Dim p_area As Integer

        Dim salestno As Integer
        Dim A_AMT As Decimal
        Dim salesttime As String
        Dim AMT As Decimal

        Dim cnt As String

        Dim dtxndt As Date
            Dim sql As String
        ' The printer is opened only after both early exits, so cancelling never opens it.
        Print.Open(G_KOTBILLPRINTER)

            dr = dsChg.Tables("ph").Rows(0)
            salesttime = dr("stname")
        p_area = dr("sttableno")

        dtxndt = dr("txndt")


        'print the customer details
        Print.Write(Chr(27) & "E" + dr("coname"))
            Print.Write(dr("olname") + Chr(27) + "F" + Chr(15))

            ' InStr looks for J inside "FC" with a text comparison, so a split of "F", "C", "fc"
            ' or "FC" marks the bill Comp., but "CF" or "X" does not. The blank check is needed
            ' because InStr finds an empty string at position 1.
            J = dr("split")
            If Dup = 1 Then
                Print.Write(padR(Trim(dr("payment")), 20, " ") + padL(IIf(J <> "" AndAlso InStr("FC", J, CompareMethod.Text) <> 0, "Comp.", "") + "      Duplicate", 20, " "))
            Else
                Print.Write(padR(Trim(dr("payment")), 20, " ") + padL(IIf(J <> "" AndAlso InStr("FC", J, CompareMethod.Text) <> 0, "Comp.", ""), 20, " "))
            End If

            Print.Write(replicate("-", 40))
            If dr("GNo") <> 0 Then
                Print.Write("Room No." + LTrim(Str(dr("rno"))) + " Entry No :" + LTrim(Str(dr("GNo"))))
                Print.Write(Trim(dr("gaddress")) + "." + dr("gname"))
            End If
            'check and get bill number appropriately
            If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), dr("txndt")) > 0 Then
                drBillDtl = GetDR("select cnt=dbo.getgstbillnoservice(" & dr("Company") & ", " & dr("sno") & ",'" & Format(dr("txndt"), "dd MMM yyyy") & "', 2, " & dr("outlet") & ")", 0, 1000000)
                If Not IsNothing(drBillDtl) Then
                    M_BillNo = drBillDtl("cnt")
                End If
            Else
                M_BillNo = LTrim(Str(dr("sno")))
            End If
            Print.Write(Format(dr("TxnDT"), "dd/MM/yyyy") + " " + dr("txntime") + " B.No " + M_BillNo)
            If Not dr("gstin").ToString.Trim = "" Then Print.Write("Buyer GSTIN: " & dr("gstin").ToString.Trim.ToUpper)
            Print.Write(replicate("-", 40))
            Print.Write(Chr(27) & "G" & padR("Details", 30, " ") + padL("Amount", 10, " ") + Chr(27) & "H")
            Print.Write(replicate("-", 40))
            ' The header amounts are copied here because dr is reused for each history row below.
            ' stamt is the tax amount and strate is its rate.
            M_AmtTotal = 0
            M_DamtTotal = dr("damt")
            M_ScAmount = dr("scamt")
            M_scrate = dr("scrate")
            M_accrate = dr("stamt")
            M_staxrate = dr("strate")

            ExecuteSQLDs(dsChg, "select * from phhist where cno=" & M_Cno, "ph1", 10000000, 0, "org")
            ' Particulars are cut to 30 characters to fit the 30-plus-10 column layout. M_AmtTotal
            ' becomes the subtotal before tax and service charge.
            For loopTemp = 0 To dsChg.tables("ph1").rows.count - 1
                dr = dsChg.tables("ph1").rows(loopTemp)
                Print.Write(Chr(15) & padR(Mid(Trim(dr("partic")), 1, 30), 30, " ") + padL(Format(dr("amount"), "#0.00"), 10, " "))
                M_AmtTotal = M_AmtTotal + dr("amount")
            Next
            Print.Write(replicate("-", 40))
            Print.Write(Space(30) + padL(Format(M_AmtTotal, "#0.00"), 10, " "))
            If M_accrate <> 0 Then
            If DateDiff(DateInterval.Day, DateSerial(2017, 6, 30), dtxndt) > 0 Then
                    Dim gstamt As Decimal = 0, Gstrate As Decimal = 0
                    ' The bill's own rate (strate, the outlet's GST rate it was billed at), else the
                    ' rate looked up in the outlet's tax table, is halved so that CGST and SGST each
                    ' show half. For example, a 5% rate and a tax of 10.00 print as CGST @2.50% 5.00
                    ' and SGST @2.50% 5.00.
                    Gstrate = IIf(M_staxrate <> 0, M_staxrate, GetSTRPercentage(Format(dtxndt, "dd MMM yyyy"), 1, p_area, 1)) / 2
                    Print.Write(Space(5) + padR("CGST @" & Format(Gstrate, "0.00") & "%", 25, " ") + padL(Format(CDec(M_accrate) / 2, "0.00"), 10, " "))
                    Print.Write(Space(5) + padR("SGST @" & Format(Gstrate, "0.00") & "%", 25, " ") + padL(Format(CDec(M_accrate) / 2, "0.00"), 10, " "))
                Else
                    ' Bills from before the GST cut-off show a single tax line, labelled with the
                    ' outlet's tax name and rate.
                    Print.Write(Space(5) + padR(salesttime.Trim.PadRight(16) & Str(Format(M_staxrate, "0.00")) + " %", 25, " ") + padL(Format(M_accrate, "0.00"), 10, " "))
                End If
            End If
            If M_ScAmount <> 0 Then
                Print.Write(Space(5) + padR("Service Charges " & Str(Format((M_scrate), "0.00")) + " %", 25, " ") + padL(Format(M_ScAmount, "0.00"), 10, " "))
            End If
            Print.Write(Space(30) + replicate("-", 10))
            ' The gross total is subtotal plus tax plus service charge. For example, 200.00 +
            ' 10.00 + 20.00 prints 230.00, and a discount of 30.00 then prints a net line of
            ' 200.00.
            Print.Write(Space(30) + padL(Format(M_AmtTotal + M_accrate + M_ScAmount, "#0.00"), 10, " "))
            If M_DamtTotal <> 0 Then
                Print.Write(Space(15) + "LESS Discount  " + padL(Format((M_DamtTotal), "#0.00"), 10, " "))
                Print.Write(Space(30) + replicate("-", 10))
                Print.Write(Space(30) + padL(Format(M_AmtTotal + M_accrate + M_ScAmount - M_DamtTotal, "#0.00"), 10, " "))
            End If

            Print.Write(Space(30) + replicate("-", 10))
            ' Blank lines advance the paper around the In-Charge signature line before the printer
            ' is closed.
            Print.Write("")
            Print.Write("")
            Print.Write(padL("In-Charge", 40, " "))
            Print.Write("")
            Print.Write("")
            Print.Write("")
            Print.Write("")
            Print.Write("")
            Print.Write("")
            Print.Write("")

            Print.Close()
    End Sub
    Public Sub printPHWIN(ByVal M_Cno, Optional ByVal Dup = 0)
        ' These fields are set before printing because the PrintPage handler runs inside PD3.Print
        ' and receives no bill number or duplicate flag as parameters.
        PHCNO = M_Cno
        PHDup = Dup
        G_GCNo = M_Cno
        PD3.PrinterSettings.PrinterName = G_KOTBILLPRINTER
        PD3.DefaultPageSettings.PaperSize = pkCustomSize1
        AddHandler PD3.PrintPage, AddressOf PrintPHWINProc
        Try
            ' When G_PHContPrint is nonzero, the rows of G_PHContSQL are loaded into table "1" of
            ' PHCont. GPHBNO is reset to 0 before the single Print call.
            If G_PHContPrint = 0 Then

                PD3.Print()

            Else
                ExecuteSQLDs(PHCont, G_PHContSQL, "1", 10000000, 0, "org")

                GPHBNO = 0
                PD3.Print()
            End If
        Finally
            ' The handler is removed in Finally so that it is detached even if printing throws. A
            ' later call that adds it again then does not leave two handlers on PD3.
            RemoveHandler PD3.PrintPage, AddressOf PrintPHWINProc
            PD3.Dispose()
        End Try
    End Sub

End Module
