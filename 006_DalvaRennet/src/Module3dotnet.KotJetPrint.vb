' Prints kitchen order tickets (KOTs) through the shared PrintDocument PD1, and starts cheque
' printing on it. PrintKOTJET builds each ticket's text into the module strings STRCut (header)
' and STRCut1 (items), picks a printer for each item group, then calls PD1.Print. PrintkotsProc,
' attached as the PrintPage handler only for that job, splits those strings on their six-character
' separators and draws them, so the strings must be filled before PD1.Print is called. Handlers
' are removed in Finally blocks so a later job on PD1 does not run the wrong one, and Option
' Compare Text makes the file's string comparisons case-insensitive.
Option Compare Text
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Module Module3dotnet
    Sub PrintKOTJET()
        ' Layout values are reloaded from the kotbill catalog on every call, so a catalog change
        ' takes effect on the next ticket.
        G_KOTFontName = GetCatelog("kotbill", 1, 1)
        G_KOTFontSize = GetCatelog("kotbill", 2, 0)
        G_KOTBillWidth = GetCatelog("kotbill", 3, 0)
        G_KOTBillItemMargin = GetCatelog("kotbill", 4, 0)
        G_KOTBillQTYMargin = GetCatelog("kotbill", 5, 0)
        G_KOTBillRateMargin = GetCatelog("kotbill", 6, 0)
        G_KOTBillAmountMargin = GetCatelog("kotbill", 7, 0)
        G_KOTBillItemLength = GetCatelog("kotbill", 8, 0)
        ' PaperSize measures in hundredths of an inch, so the roll is the configured width by 20
        ' inches tall; the handler draws one page per Print call.
        Dim ps As New PaperSize("New Long Roll", G_KOTBillWidth, 2000)
        Dim SQLQUERY As String
        Dim DR As DataRow
        Dim KSNO As Integer
        Dim DS1 As New DataSet
        mKOTTimes = 0
        ' Bill details are copied from the shared G_KITBILL; BNO is placed inside IN clauses, so
        ' it may hold a comma-separated list of bill numbers.
        Dim BNO As String = G_KITBILL.BNo, KOTIntrim As Integer = G_KITBILL.KOTIntrim, PrintKOTs As Int16 = G_KITBILL.PrintKOTs, Dup As Integer = G_KITBILL.Dup, AddAmount As Decimal = G_KITBILL.AddAmt
        ' Attached before any query so each PD1.Print below draws a KOT; the Finally block
        ' detaches it even if a query throws.
        AddHandler PD1.PrintPage, AddressOf PrintkotsProc
        Try
        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim cmd As New SqlCommand
            Dim DR1 As SqlDataReader
            cmd.Connection = cn
            ' KOTIntrim 0 reads saved items from KITITEM; any other value reads the current ticket
            ' view, where the group is looked up in kitmast_v by item code.
            If G_KITBILL.KOTIntrim = 0 Then
                cmd.CommandText = "SELECT * FROM KITITEM  WHERE BNO in (" + BNO + ") ORDER BY GRP"
            Else
                cmd.CommandText = "SELECT (select grp from kitmast_v where code=currentkot_v11.code) grp, * FROM currentkot_V11  WHERE BNO in (" + BNO + ") ORDER BY GRP"
            End If
            DR1 = cmd.ExecuteReader
            ' This first query only checks that the bills have items; its reader is closed so the
            ' same connection can run the group query.
            If DR1.Read = True Then
                DR1.Close()
                ' Tickets are printed only when PrintKOTs is 1.
                If PrintKOTs = 1 Then
                    If G_KITBILL.KOTIntrim = 0 Then
                        ' Catalog setting 1009 equal to 1 prints one ticket per item group, in
                        ' group order; otherwise one ticket holding every item is printed under
                        ' the first group returned.
                        If GetCatelog("Frm_SetPrinter", 1009, 0) = 1 Then
                            cmd.CommandText = "select distinct grp from kititem where bno in (" + BNO + ") order by grp"
                        Else
                            cmd.CommandText = "select top 1 grp from kititem where bno in (" + BNO + ")"
                        End If

                    Else
                        If GetCatelog("frm_setprinter", 1009, 0) = 1 Then
                            cmd.CommandText = "select distinct grp from currentKOT_v11 a where bno in (" + BNO + ") order by grp"
                        Else
                            cmd.CommandText = "select top 1 grp from currentKOT_v11 where bno in (" + BNO + ")"
                        End If
                    End If
                    DR1 = cmd.ExecuteReader
                    While DR1.Read = True
                        PD1.DefaultPageSettings.PaperSize = ps
                        ' KitPrinters_sno keeps a running serial per group, keyed by the trimmed
                        ' group number; it is incremented even if the group then returns no rows.
                        KitPrinters_sno(Trim(Str(DR1("GRP")))) += 1
                        ' A second connection is needed because DR1 still holds the first one open
                        ' while groups are read.
                        Using CNPRN As New SqlConnection(CnString)
                            CNPRN.Open()
                            Dim CMDPRN As New SqlCommand
                            CMDPRN.Connection = CNPRN
                            If G_KITBILL.KOTIntrim = 0 Then
                                If GetCatelog("frm_setprinter", 1009, 0) = 1 Then
                                    SQLQUERY = "select * from kititem where bno in (" + BNO + ") and grp = @grp"
                                Else
                                    SQLQUERY = "select * from kititem where bno in (" + BNO + ")"
                                End If
                            Else
                                If GetCatelog("frm_setprinter", 1009, 0) = 1 Then
                                    SQLQUERY = "select * from currentkot_v11 where bno in (" + BNO + ") and grp = @grp"
                                Else
                                    SQLQUERY = "select * from currentkot_v11 where bno in (" + BNO + ")"
                                End If
                            End If
                            CMDPRN.CommandText = SQLQUERY
                            ' @grp is always added; the single-ticket queries simply do not
                            ' reference it.
                            CMDPRN.Parameters.AddWithValue("@grp", DR1("GRP"))
                            Dim DRPRN1 As SqlDataReader = CMDPRN.ExecuteReader
                            Dim TYPEPOS As Integer
                            Dim ReadOK As Boolean = DRPRN1.Read
                            If ReadOK = True Then
                                ' The outlet of the first item row decides the kottimes lookup and
                                ' the printer for the whole ticket.
                                mKOTTimes = GetDR("select * from outletcomputersetting where computer='" + ThisComputerName + "' and CODE=" & DRPRN1("outlet"), 0, 1000000)("kottimes")
                                If GetCatelog("frm_setprinter", 1009, 0) = 1 Then
                                    ' A group's kitchen printer is used only in per-group mode
                                    ' when this computer's setting for the outlet sends directly
                                    ' to the kitchen; all other cases go to G_KOTBILLPRINTER.
                                    If GetDirectTOKitchen(DRPRN1("outlet")) = 1 Then
                                        PD1.PrinterSettings.PrinterName = KitPrinters(Trim(Str(DR1("GRP"))))
                                    Else
                                        PD1.PrinterSettings.PrinterName = G_KOTBILLPRINTER
                                    End If
                                Else
                                    PD1.PrinterSettings.PrinterName = G_KOTBILLPRINTER
                                End If

                                ' TYPEPOS becomes a room number on the ticket: saved items with
                                ' pmode 2 find it in kithist1 by bill, current items with
                                ' pend_type 2 find it in room by pend_code; 0 leaves it off.
                                If G_KITBILL.KOTIntrim = 0 Then
                                    If DRPRN1("pmode") = 2 Then
                                        DR = GetDR("select rno from kithist1 where bno=" & DRPRN1("bno"), 0, 1000000)
                                        TYPEPOS = DR("rno")
                                    Else
                                        TYPEPOS = 0
                                    End If
                                Else
                                    If DRPRN1("pend_type") = 2 Then
                                        DR = GetDR("select rno from room where gno=" & DRPRN1("pend_code"), 0, 1000000)
                                        TYPEPOS = DR("rno")
                                    Else
                                        TYPEPOS = 0
                                    End If
                                End If

                                KSNO = GetKSNo(DRPRN1("GRP"), DRPRN1("TxnDT"))
                                ' Header fields are joined with &&&&&& so PrintkotsProc prints
                                ' each on its own line: serial, date and time, group name padded
                                ' or cut to 35 characters, then bill number with any room.
                                STRCut = ThisComputerName + " S.No.:" + Trim(Str(KitPrinters_sno(Trim(Str(DR1("GRP")))))) + "&&&&&&" + "Dated : " + FormatDate(Now(), "dd/MM/yy HH:mm")
                                STRCut = STRCut + "&&&&&&" + "Collect From " + Mid(Trim(DRPRN1("grpname")) + Space(50), 1, 35) + "&&&&&&" + "Bill No:" & DRPRN1("sno") & IIf(TYPEPOS <> 0, " RoomNo." + TYPEPOS.ToString, "")
                            End If
                            ' Cleared per group so a group with no item rows sends nothing to the
                            ' printer.
                            STRCut1 = ""

                            While ReadOK = True
                                STRCut1 = STRCut1 + DRPRN1("qty").ToString
                                ' Each item becomes qty&&&&&&name######, with the name padded with
                                ' dots and cut to 50 characters; for example, Tea becomes Tea
                                ' followed by 47 dots.
                                STRCut1 = STRCut1 + "&&&&&&" + (Trim(DRPRN1("IName")) + ".....................................................").Substring(0, 50) + "######"
                                Dim x As Array = DRPRN1("preference").ToString.Split("*")
                                Dim j As Integer
                                ' The loop stops one short of the last split element, so "No
                                ' ice*Less sugar*" prints two preference lines, while text after
                                ' the final asterisk is not printed.
                                For j = 0 To UBound(x) - 1
                                    If Trim(x(j)) <> "" Then
                                        STRCut1 = STRCut1 + "-" + Mid(Trim(x(j) + Space(50)), 1, 50) + "@@@@@@"
                                    End If
                                Next
                                ' Reading ahead decides whether to append the !!!!!! item
                                ' separator, so the string never ends with an empty item.
                                ReadOK = DRPRN1.Read
                                If ReadOK = True Then
                                    STRCut1 = STRCut1 + "!!!!!!"
                                End If
                            End While
                        End Using
                        ' Printing happens once per group, after that group's connection is
                        ' closed.
                        If STRCut1 <> "" Then PD1.Print()
                    End While
                End If
            End If
        End Using
        Finally
        RemoveHandler PD1.PrintPage, AddressOf PrintkotsProc
        End Try
        PD1.Dispose()
    End Sub
    Function GetDirectTOKitchen(ByVal ol As Integer) As Integer
        ' Returns 0 when no setting row exists for this outlet and computer.
        Dim DR As DataRow = GetDR("select * from outletcomputersetting where code=" + CStr(ol) + " and computer='" + ThisComputerName + "'", 0, 1000000)
        If IsNothing(DR) = False Then
            GetDirectTOKitchen = GiveNull(DR("directtokitchen"), 0, 0)
        Else
            Return 0
        End If
    End Function

    Sub PrintkotsProc(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Y As Integer
        Dim X As Integer = 8
        Dim KOTFont As New Font(G_KOTFontName, X, FontStyle.Bold)
        Dim PrintStr As String
        ' Catalog value 1005 sets the blank space above and below the body in steps of 10; for
        ' example, 3 gives 30 units.
        Dim value As Integer = GetCatelog("FRM_SetPrinter", 1005, 0)
        Y = e.PageBounds.Top + 20
        e.Graphics.DrawLine(Pens.Black, 0, Y, e.PageBounds.Width, Y)
        Y = Y + value * 10
        Dim arr As Array = Split(STRCut, "&&&&&&", , CompareMethod.Text)
        Dim i, P As Int32, ARR2, ARR3 As Array
        For i = 0 To arr.GetUpperBound(0)
            PrintStr = arr(i)
            e.Graphics.DrawString(PrintStr, KOTFont, Brushes.Black, 0, Y)
            ' Each line advances by its measured height minus 2, which keeps the lines tight.
            Y = Y + (e.Graphics.MeasureString(PrintStr, KOTFont).Height - 2)

        Next
        Y = Y + 5
        e.Graphics.DrawLine(Pens.Black, 0, Y, e.PageBounds.Width, Y)
        PrintStr = "Qty"
        e.Graphics.DrawString(PrintStr, KOTFont, Brushes.Black, 0, Y)
        PrintStr = "Item Name(T)"
        P = 20
        e.Graphics.DrawString(PrintStr, KOTFont, Brushes.Black, P, Y)
        Y = Y + (e.Graphics.MeasureString(PrintStr, KOTFont).Height - 2)
        Y = Y + 8
        e.Graphics.DrawLine(Pens.Black, 0, Y, e.PageBounds.Width, Y)
        ' Items are split on !!!!!!; inside each, ###### separates qty-and-name from the
        ' preferences, and &&&&&& separates qty from name.
        arr = Split(STRCut1, "!!!!!!", , CompareMethod.Text)
        For i = 0 To arr.GetUpperBound(0)
            ARR2 = Split(arr(i).ToString, "######", , CompareMethod.Text)
            ARR3 = Split(ARR2(0).ToString, "&&&&&&", , CompareMethod.Text)
            Y = Y + 5
            ' Qty and name print on one line, joined by five dots.
            PrintStr = ARR3(0) & "....." & ARR3(1)
            e.Graphics.DrawString(PrintStr, KOTFont, Brushes.Black, 0, Y)
            Y = Y + 10
            ARR3 = Split(ARR2(1).ToString, "@@@@@@", , CompareMethod.Text)

            For j As Integer = 0 To ARR3.GetUpperBound(0)
                PrintStr = ARR3(j).ToString
                ' Preferences are right-aligned to end 100 units before the right edge; for
                ' example, a width of 300 and a text width of 80 give P = 120.
                P = e.PageBounds.Width - e.Graphics.MeasureString(PrintStr, KOTFont).Width - 100
                e.Graphics.DrawString(PrintStr, KOTFont, Brushes.Black, P, Y)
                Y = Y + (e.Graphics.MeasureString(PrintStr, KOTFont).Height - 2)
                Y = Y + 5
            Next
        Next
        Y = Y + value * 10
        e.Graphics.DrawLine(Pens.Black, 0, Y, e.PageBounds.Width, Y)
        KOTFont.Dispose()
        ' After each drawn page, if G_EtherNetPrint is set, an HTTP request goes to the host held
        ' in gbuzzerip.
        If RSSETTING("G_EtherNetPrint") Then
            GetPageAsString("http://" + RSSETTING("gbuzzerip").ToString.Trim + "/@3", "", 2000)
        End If
    End Sub

    Sub PrintCHQ(ByVal txnno As Integer)
        ' Printing starts only on OK; Cancel leaves PD1 untouched.
        If MsgBox("Is the Cheque Leaf and Cheque printer are ready?", MsgBoxStyle.OkCancel, "Cheque Printing -" + G_CHEQUEPRINTER) <> MsgBoxResult.Ok Then Exit Sub
        AddHandler PD1.PrintPage, AddressOf PrintCHQ1
        ' The transaction number passes through the shared G_KITBILL.BNo, overwriting the bill
        ' number that PrintKOTJET reads.
        G_KITBILL.BNo = txnno
        Try
            PD1.Print()
        Finally
            ' Detaching in Finally keeps the cheque handler from drawing on later KOT jobs that
            ' reuse PD1.
            RemoveHandler PD1.PrintPage, AddressOf PrintCHQ1
        End Try
    End Sub
End Module
