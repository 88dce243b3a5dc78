' Prints a cheque for one voucher inside a page-print event. It looks up the voucher, its bank
' account, the cheque model for that bank and the model's field positions, then draws the date,
' payee, amount and amount in words at those positions. When the format's date row asks for it,
' the page first gets a voucher summary: logo, company name and address, then that day's debit and
' credit entries for the voucher group, each side followed by its total. Every summary step moves
' a running vertical position down and jumps to the cheque fields once that position passes the
' date field's top. PrintNarration wraps particulars for that summary, and PrintKOTMulti prints
' every KOT of a sequence and then marks the sequence done.
Option Compare Text

Imports System.Data.SqlClient

Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.IO

Module Module3dotnet
    ''' <summary>
    ''' PrintNarration has its own parameter named X1, which hides this field inside that function.
    ''' </summary>
    Private X1 As Single
    ''' <summary>
    ''' Handles one page. All early exits show a message and draw nothing, and the summary is drawn
    ''' before the cheque fields because both use the same running position, mtop.
    ''' </summary>
    Public Sub PrintCHQ1(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        PD1.PrinterSettings.PrinterName = G_CHEQUEPRINTER
        Dim mFont As String = "Arial Narrow"
        Dim mFontSize As Integer = 8

        Dim mFontStyle As FontStyle
        Dim mFormat As System.Drawing.StringFormat
        mFormat = New System.Drawing.StringFormat
        Dim mWidth As Integer
        mWidth = e.PageBounds.Width()
        Dim mtop As Integer
        Dim mHeight As Long
        Dim mWidthC As Single
        Dim mHeightC As Single
        Dim mds As New DataSet
        Dim Font_Style As FontStyle
        ' This bill number is matched against vouchers.txnno2 to find the cheque voucher.
        Dim BNo As Integer = G_KITBILL.BNo
        mFontStyle = FontStyle.Regular
        Dim RowCHQ, RowHOSP, RowCHQF, RowChqMatch, RowHCOMP, RowHCOMPL, dr As DataRow
        Dim mleft As Integer
        Dim mDateTop, mDateLeft, mDateHeight, mAmountTop, mAmountLeft, mPayeeTop, mPayeeLeft, mNarr1Top, mNarr1Left, mNarr2Top, mNarr2Left, mAccountPayeeTop, mAccountleft As Long
        Dim mNarr1Width As Long
        Dim MEnglish As String
        Dim PrintVou As Integer
        Dim MNARR1, mnarr2, msum, mFnarr1, PrintCompName As String
        Dim forl, mfnarr1W, mfnarr2W As Integer
        ' Keeps a 70-unit margin on each side. For a page 850 wide, mWidth becomes 710, and that
        ' value is then used as the right edge where right-aligned text ends.
        mleft = 70
        mWidth = mWidth - mleft * 2

        ' GetDR gives Nothing when no row matches, and that is treated as an unknown voucher.
        RowCHQ = GetDR("select * from vouchers where txnno2=" & BNo, 0, 1000000)
        If IsNothing(RowCHQ) Then
            MsgBox("No such vouchers number found")
            Exit Sub
        Else
            ' A voucher with a null or blank payee is not treated as a cheque, so printing stops
            ' here.
            If Trim(GiveNull(RowCHQ("payee"), "", 0)) = "" Then
                MsgBox("Not a valid Cheue Entery")
                Exit Sub
            Else

                ' The bank account is found by the voucher's financial year and account number.
                ' Its description is the bank name used to find the cheque model in chqmatch, with
                ' any quote doubled so it fits inside the SQL literal.
                RowCHQF = GetDR("select * from glprimld where fy=" & RowCHQ("fy") & " and cgp_actno=" & RowCHQ("actnum"), 0, 1000000)
                If Not IsNothing(RowCHQF) Then
                    RowChqMatch = GetDR("select * from chqmatch where bankname='" & Replace(RowCHQF("cgp_desc").ToString(), "'", "''") & "'", 0, 1000000)
                    If IsNothing(RowChqMatch) Then
                        MsgBox("No cheque format found for this bank")
                        Exit Sub
                    End If
                Else
                    MsgBox("Error in bank account retrieving")
                    Exit Sub
                End If

                ' The company and logo rows may be Nothing. They are only checked before the
                ' summary, so the cheque fields do not need them.
                RowHCOMP = GetDR("select * from company where company=" & RowCHQ("company"), 0, 1000000)
                RowHCOMPL = GetDR("select * from companylogo where company=" & RowCHQ("company"), 0, 1000000)


                ' Each chqformat row of the model places one field, matched by its trimmed,
                ' lower-cased item name. Position variables with no matching row stay at 0, so
                ' those fields are drawn at the page's top-left corner.
                ExecuteSQLDs(mds, "select * from chqformat where iname='" & Replace(RowChqMatch("chqmodel").ToString(), "'", "''") & "'", "1", 10000000, 0, "org")
                For forl = 0 To mds.Tables("1").Rows.Count - 1
                    dr = mds.Tables("1").Rows(forl)
                    Select Case dr("item").ToString.Trim.ToLower
                        Case "date"
                            mDateTop = dr("itop")
                            mDateLeft = dr("ileft")
                            Font_Style = IIf(dr("Orientation") = 0, 2, 1)
                            mDateHeight = dr("iheight")
                            ' PrintVou and the width allowed for the first words line come only
                            ' from the date row. If there are several date rows, the last one
                            ' wins.
                            PrintVou = dr("PrintVou")
                            mNarr1Width = dr("E1Width")
                        Case "amt"
                            mAmountTop = dr("itop")
                            mAmountLeft = dr("ileft")
                        Case "payee"
                            mPayeeTop = dr("itop")
                            mPayeeLeft = dr("ileft")
                        Case "eamt1"
                            mNarr1Top = dr("itop")
                            mNarr1Left = dr("ileft")
                        Case "eamt2"
                            mNarr2Top = dr("itop")
                            mNarr2Left = dr("ileft")
                        Case "acpayee"
                            mAccountPayeeTop = dr("itop")
                            mAccountleft = dr("ileft")
                    End Select
                Next
                Dim Mpic() As Byte
                Dim tstr As String

                ' The summary starts 70 units below the top of the page.
                mtop = e.PageBounds.Top() + 70
                ReDim Mpic(-1)
                ' The voucher summary is drawn only when the format's date row has PrintVou = 1.
                ' The logo is drawn only when the voucher's company has one in companylogo.
                If PrintVou = 1 AndAlso Not IsNothing(RowHCOMP) Then
                    If Not IsNothing(RowHCOMPL) AndAlso Not IsDBNull(RowHCOMPL("logodata")) Then
                        Mpic = RowHCOMPL("logodata")

                        Dim MemStream As New System.IO.MemoryStream(Mpic)
                        Dim cimage = System.Drawing.Image.FromStream(MemStream)
                        Dim mLogoLeft As Integer
                        mLogoLeft = (mWidth - 70) / 2
                        ' The logo is drawn 70×70 at the left margin. The image and its stream are
                        ' disposed right after drawing.
                        e.Graphics.DrawImage(cimage, mleft, mtop, 70, 70)
                        cimage.Dispose()
                        MemStream.Dispose()
                    End If

                    mtop = mtop + 15
                    Dim tcomp As String
                    tcomp = RowHCOMP("name")
                    mFontSize = 14
                    mFontStyle = FontStyle.Bold
                    ' The company name is drawn at x = 150 in 14-point bold. After each summary
                    ' line, mtop moves down by that line's measured height less 2.
                    e.Graphics.DrawString(tcomp, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, 150, mtop, mFormat)
                    mtop = mtop + (e.Graphics.MeasureString(tcomp, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                    mFontSize = 10

                    mFontStyle = New FontStyle
                    mFontStyle = FontStyle.Regular
                    ' The text that GetCoADD returns for the company code is drawn in 10-point
                    ' regular under the name.
                    PrintCompName = GetCoADD(RowHCOMP("company"))

                    e.Graphics.DrawString(PrintCompName, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, 150, mtop, mFormat)
                    mtop = mtop + (e.Graphics.MeasureString(PrintCompName, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                    mFontSize = 10
                    mFontStyle = FontStyle.Regular
                    mtop = mtop + 40
                    e.Graphics.DrawLine(Pens.Black, mleft, mtop, mWidth, mtop)
                    mtop = mtop + 10
                    ' The voucher date is right-aligned: it starts at mWidth minus its own
                    ' measured width.
                    tstr = "Voucher Date : " & Format(RowCHQ("TxnDT"), "dd MMM yyyy")
                    e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mWidth - e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Width, mtop, mFormat)
                    mtop = mtop + (e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                    mtop = mtop + 5

                    ' Loads the debit rows with the same financial year, group number and calendar
                    ' day as the cheque voucher; datediff(d, …) = 0 ignores the time of day. Each
                    ' row also gets its ledger account name as acname, and the result goes into
                    ' table "2" of mds.
                    ExecuteSQLDs(mds, "select *,(select cgp_desc from glprimld where fy=vouchers.fy and cgp_actno=vouchers.actnum) as acname from vouchers where fy=" & RowCHQ("fy") & " and grno=" & RowCHQ("GrNo") & " and datediff(d,txndt,'" & Format(RowCHQ("TxnDT"), "dd MMM yyyy") & "')=0 and amttyp = 'D'", "2", 10000000, 0, "org")
                    Dim MTotal As Decimal
                    MTotal = 0
                    Dim drow As DataRow
                    ' Each entry prints a bold underlined side label, then the underlined account
                    ' name, then the wrapped particulars, then the amount right-aligned. After
                    ' each step, if mtop is past the date field's top, the summary is abandoned.
                    For i = 0 To mds.Tables("2").Rows.Count - 1
                        drow = mds.Tables("2").Rows(i)

                        ' The running total for this side adds up Amt from every row the loop
                        ' reaches.
                        MTotal = MTotal + (drow("Amt"))
                        mFontStyle = FontStyle.Bold + FontStyle.Underline
                        tstr = IIf(drow("amttyp") = "D", "Debit : ", "Credit : ")
                        e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mleft, mtop, mFormat)
                        mtop = mtop + (e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                        mtop = mtop + 10
                        ' GoTo skipp leaves both the loop and the summary. The cheque fields below
                        ' are still printed.
                        If mtop > mDateTop Then GoTo skipp
                        mFontStyle = New FontStyle
                        mFontStyle = FontStyle.Underline

                        tstr = drow("acname")

                        e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mleft, mtop, mFormat)
                        mtop = mtop + (e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                        mtop = mtop + 6
                        If mtop > mDateTop Then GoTo skipp
                        mFontStyle = New FontStyle
                        tstr = Trim(drow("partic"))
                        ' PrintNarration returns the top of the last particulars line it drew. The
                        ' amount that follows is therefore drawn on that same line, aligned to the
                        ' right edge.
                        mtop = PrintNarration(sender, e, tstr, mtop, mFont, mFontSize, mleft, mDateTop)
                        If mtop > mDateTop Then GoTo skipp

                        tstr = Format(drow("amt"), "#0.00")

                        e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mWidth - e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Width, mtop, mFormat)
                        mtop = mtop + (e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                        If mtop > mDateTop Then GoTo skipp

                    Next
                    mtop = mtop + 10
                    If mtop > mDateTop Then GoTo skipp
                    ' The rule above the total runs from the left edge of the last text measured
                    ' to the right edge.
                    e.Graphics.DrawLine(Pens.Black, mWidth - e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Width, mtop, mWidth, mtop)

                    mtop = mtop + 10
                    If mtop > mDateTop Then GoTo skipp
                    ' The total has two decimals. For example, 1500 and 250.5 give "1750.50".
                    tstr = Format(MTotal, "#0.00")

                    e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mWidth - e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Width, mtop, mFormat)
                    mtop = mtop + (e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                    If mtop > mDateTop Then GoTo skipp
                    mtop = mtop + 6
                    If mtop > mDateTop Then GoTo skipp
                    e.Graphics.DrawLine(Pens.Black, mleft, mtop, mWidth, mtop)

                    ' Same query for credit rows into table "3". The total is reset so the credit
                    ' side gets its own sum.
                    ExecuteSQLDs(mds, "select *,(select cgp_desc from glprimld where fy=vouchers.fy and cgp_actno=vouchers.actnum) as acname from vouchers where fy=" & RowCHQ("fy") & " and grno=" & RowCHQ("GrNo") & " and datediff(d,txndt,'" & Format(RowCHQ("TxnDT"), "dd MMM yyyy") & "')=0 and amttyp = 'C'", "3", 10000000, 0, "org")
                    MTotal = 0
                    For i = 0 To mds.Tables("3").Rows.Count - 1
                        drow = mds.Tables("3").Rows(i)

                        MTotal = MTotal + (drow("Amt"))
                        mFontStyle = FontStyle.Bold + FontStyle.Underline
                        tstr = IIf(drow("amttyp") = "D", "Debit : ", "Credit : ")
                        e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mleft, mtop, mFormat)
                        mtop = mtop + (e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                        If mtop > mDateTop Then GoTo skipp
                        mtop = mtop + 10
                        If mtop > mDateTop Then GoTo skipp
                        mFontStyle = New FontStyle
                        mFontStyle = FontStyle.Underline

                        tstr = drow("acname")

                        e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mleft, mtop, mFormat)
                        mtop = mtop + (e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                        If mtop > mDateTop Then GoTo skipp
                        mtop = mtop + 6
                        If mtop > mDateTop Then GoTo skipp
                        mFontStyle = New FontStyle
                        tstr = Trim(drow("partic"))
                        mtop = PrintNarration(sender, e, tstr, mtop, mFont, mFontSize, mleft, mDateTop)
                        If mtop > mDateTop Then GoTo skipp


                        tstr = Format(drow("amt"), "#0.00")

                        e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mWidth - e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Width, mtop, mFormat)
                        mtop = mtop + (e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                        If mtop > mDateTop Then GoTo skipp

                    Next
                    mtop = mtop + 10
                    If mtop > mDateTop Then GoTo skipp
                    e.Graphics.DrawLine(Pens.Black, mWidth - e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Width, mtop, mWidth, mtop)

                    mtop = mtop + 10
                    If mtop > mDateTop Then GoTo skipp
                    tstr = Format(MTotal, "#0.00")

                    e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mWidth - e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Width, mtop, mFormat)

                    mtop = mtop + (e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                    If mtop > mDateTop Then GoTo skipp
                    mtop = mtop + 3
                    If mtop > mDateTop Then GoTo skipp
                    ' Closes the credit side with a full-width rule. "Accountant" is right-aligned
                    ' 30 units below it as the signature caption.
                    e.Graphics.DrawLine(Pens.Black, mleft, mtop, mWidth, mtop)
                    mtop = mtop + 30
                    If mtop > mDateTop Then GoTo skipp
                    tstr = "Accountant"
                    e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mWidth - e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Width, mtop, mFormat)
                    mtop = mtop + (e.Graphics.MeasureString(tstr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                    If mtop > mDateTop Then GoTo skipp

                End If
' The cheque fields are drawn from here at the format's absolute positions, whatever happened in
' the summary, in 12-point type.
skipp:
                ' A new FontStyle has value 0, which is Regular.
                mFontStyle = New FontStyle
                mFontSize = 12

                tstr = Format(RowCHQ("TxnDT"), "dd MMM yyyy")
                mtop = mDateTop
                mleft = mDateLeft
                e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mleft, mtop, mFormat)


                tstr = RowCHQ("payee")
                mtop = mPayeeTop
                mleft = mPayeeLeft
                e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mleft, mtop, mFormat)


                tstr = Format(RowCHQ("amT"), "#0.00")
                mtop = mAmountTop
                mleft = mAmountLeft
                e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mleft, mtop, mFormat)

                Dim OsValue, fNarr, Mfnarr2, mCentre As String
                Dim LenCentre, inte As Integer
                ' English turns the amount into words. Any occurrence of G_Currency1 is removed,
                ' ignoring case, and " Only" is added.
                OsValue = Replace(English(RowCHQ("amt"), 1), G_Currency1, "", 1, -1, CompareMethod.Text) & " Only"
                LenCentre = e.Graphics.MeasureString(OsValue, New Font(mFont, mFontSize, mFontStyle)).Width
                fNarr = OsValue
                Mfnarr2 = ""
                inte = 1
                ' Splits the words into two lines so the first line fits mNarr1Width. Each pass
                ' cuts fNarr at its last space; the second line is then everything in OsValue from
                ' that space on. Example: if "One Thousand Five Hundred Only" is too wide, the
                ' first pass gives "One Thousand Five Hundred" / "Only". If that is still too
                ' wide, the next pass gives "One Thousand Five" / "Hundred Only".
                While LenCentre > mNarr1Width
                    inte = InStrRev(fNarr, " ")
                    ' With no space left, the first line stays as it is, even if it is still too
                    ' wide.
                    If inte = 0 Then Exit While
                    fNarr = Trim(Mid(OsValue, 1, inte))
                    Mfnarr2 = Trim(Mid(OsValue, inte))
                    LenCentre = e.Graphics.MeasureString(fNarr, New Font(mFont, mFontSize, mFontStyle)).Width
                End While
                tstr = fNarr
                mtop = mNarr1Top
                mleft = mNarr1Left
                e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mleft, mtop, mFormat)

                ' The second line is drawn even when empty, which happens when the whole amount
                ' fits on the first line.
                tstr = Mfnarr2
                mtop = mNarr2Top
                mleft = mNarr2Left
                e.Graphics.DrawString(tstr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mleft, mtop, mFormat)

                ' When G_AcPayee is set, the account-payee stamp image is drawn 70×70 at the
                ' acpayee position.
                If G_AcPayee Then

                    mtop = mAccountPayeeTop
                    mleft = mAccountleft
                    e.Graphics.DrawImage(My.Resources.acpayee, mleft, mtop, 70, 70)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws TEXT at x = mMargin starting at y = X1, one wrapped line at a time. It stops when the
    ''' text runs out or the next line would start below DateTop, and returns the top of the last
    ''' line drawn (or of the line it stopped at).
    ''' </summary>
    Function PrintNarration(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs, ByVal [TEXT] As String, ByVal X1 As Decimal, ByVal mFont As String, ByVal mFontSize As Integer, ByVal mMargin As Integer, ByVal DateTop As Integer) As Integer
        Dim mFontStyle As FontStyle
        mFontStyle = New FontStyle
        Dim MaxChar As Integer
        Dim mformat As System.Drawing.StringFormat
        ' MaxChar is compared with the measured drawing width, not with a character count.
        MaxChar = 550 ' Specify maximum characters per line
        Dim mlen As Integer
        mlen = e.Graphics.MeasureString([TEXT], New Font(mFont, mFontSize, mFontStyle)).Width
        Dim Fnarr As String = [TEXT]
        Dim Mfnarr2 As String
        Dim inte As Integer = 1
        Do While True

            ' Drops the last word at a time until the line fits. Fnarr always stays a prefix of
            ' TEXT, so inte also marks where the rest of TEXT begins.
            Do While mlen > MaxChar
                inte = InStrRev(Fnarr, " ")
                ' A single word that is too wide is drawn whole. Setting inte just past its end
                ' places the remainder right after it.
                If inte = 0 Then inte = Fnarr.Length + 1 : Exit Do
                Fnarr = Trim(Mid(Fnarr, 1, inte)) ' First line
                mlen = e.Graphics.MeasureString(Fnarr, New Font(mFont, mFontSize, mFontStyle)).Width
            Loop

            e.Graphics.DrawString(Fnarr, New Font(mFont, mFontSize, mFontStyle), Brushes.Black, mMargin, X1, mformat)
            If [TEXT].Length > Fnarr.Length Then
                ' Takes the rest of TEXT from the cut. For "aaa bbb ccc" cut to "aaa", inte is 4,
                ' so Mid(TEXT, 4, 8) gives " bbb ccc", which trims to "bbb ccc".
                [TEXT] = Mid([TEXT], inte, [TEXT].Length - Fnarr.Length).Trim
                ' Moves down by the full measured line height, since it subtracts 2 and then adds
                ' 2.
                X1 = X1 + (e.Graphics.MeasureString(Fnarr, New Font(mFont, mFontSize, mFontStyle)).Height - 2)
                X1 = X1 + 2
                ' Returning a position past DateTop makes the caller abandon the summary.
                If X1 > DateTop Then
                    Return X1
                End If
                Fnarr = [TEXT]
                mlen = e.Graphics.MeasureString([TEXT], New Font(mFont, mFontSize, mFontStyle)).Width
            Else
                Exit Do
            End If
        Loop


        Return X1
    End Function
    ''' <summary>
    ''' Prints each distinct kotconstant of the sequence once through PrintKOT. Only after all of
    ''' them are printed is the sequence's status set to 'Y'; a sequence with no KOT rows is still
    ''' marked.
    ''' </summary>
    Public Sub PrintKOTMulti(ByVal SQNO As Integer)
        Dim mds As New DataSet
        ExecuteSQLDs(mds, "select distinct kotconstant from currentkot where sqno=" & SQNO, "1", 10000000, 0, "org")
        For i = 0 To mds.Tables("1").Rows.Count - 1
            PrintKOT(mds.Tables("1").Rows(i)("kotconstant"))
        Next
        ExecuteSQL("update currentkotsqno set status='Y' where sqno=" & SQNO, 0, 999999999, "org")
    End Sub

End Module
