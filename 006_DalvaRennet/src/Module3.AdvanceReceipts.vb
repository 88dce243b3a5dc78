' Prints receipts and a store challan. The three receipt routines read one record by its control
' number and build two SQL strings: one for the report body and one for the company header with
' its logo. They store these and the report parameters in the shared G_Cry fields, then open
' Frm_Cry_ReportViewer modally, so every G_Cry value must be set before ShowDialog. PrintDchln
' instead reads its rows into a DataSet and writes a fixed-width text challan straight to the
' general printer. Option Compare Text makes string comparisons here ignore case, so "n" matches
' "N".
Option Compare Text

Imports System.Data.SqlClient

Partial Module Module3

    ''' <summary>
    ''' Maps payment codes 1 to 6 to labels; any other code gives an empty string. Its numbering
    ''' differs from the report queries below, where 2 means card rather than room account.
    ''' </summary>
    Public Function GETMOP(p1 As Long) As String
        Select Case p1
            Case 1
                Return "Cash Payment"
            Case 2
                Return "Room A/C"
            Case 3
                Return "Bill Rec. A/C"
            Case 4
                Return "General Ledger A/C"
            Case 5
                Return "Credit Card "
            Case 6
                Return "Complementary"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Uses a different numbering from GETMOP, starting at 0. For code 0, P2 chooses the label: "N"
    ''' or "Y" (any case, by Option Compare Text) gives cash, and any other flag gives
    ''' complementary. So GetHotelMop(0, "X") gives "Complementary" and GetHotelMop(5) gives
    ''' "Unknown".
    ''' </summary>
    Public Function GetHotelMop(P1 As Integer, Optional P2 As String = "N") As String
        GetHotelMop = ""
        Select Case (P1)
            Case (0)
                If (P2 = "N" Or P2 = "Y") Then
                    GetHotelMop = "Cash Payment"
                Else
                    GetHotelMop = "Complementary"
                End If
            Case (1)
                GetHotelMop = "Cr.Card"
            Case (2)
                GetHotelMop = "DD/Cheque"
            Case (3)
                GetHotelMop = "GL A/C"
            Case (4)
                GetHotelMop = "Other Room A/c"
            Case Else
                GetHotelMop = "Unknown"
        End Select

    End Function

    ''' <summary>
    ''' Looks up the advance by cno; if there is no row, nothing is shown. The guest's group name is
    ''' passed to getgrprooms1 to get the entry numbers and room lists for the whole group.
    ''' </summary>
    Public Sub PrintAdvance(mCno As Int32, Optional ByVal dup As Short = 0)
        Dim dr, dr1 As DataRow : Dim cmd As String : Dim amount As Decimal
        Dim cn As New SqlConnection(CnString)
        Try
            cn.Open()
            Dim cmd1 As New SqlClient.SqlCommand
            cmd1.Connection = cn
            Dim company As Integer
            cmd1.CommandText = "select * from advance where cno=" & mCno
            Dim rs As SqlDataReader = cmd1.ExecuteReader
            If rs.Read Then
                dr = GetDR("select grpname from guest where gno=(select gno from advance where cno=" & mCno & ")", 0, 1000000)
                ' Quotes in the group name are doubled to keep the literal intact. The procedure's
                ' output parameters are selected back as one row, with row counts switched off, so
                ' GetDR reads eno, rno and rnoa from that row.
                cmd = "set nocount on declare @eno varchar(5000) declare @rno varchar(5000) declare @rnoa varchar(5000)" &
                    " exec getgrprooms1 '" & dr.Item("grpname").ToString.Replace("'", "''") & "',@eno out,@rno out,@rnoa out set nocount off select eno=@eno,rno=@rno,rnoa=@rnoa "
                dr = GetDR(cmd, 0, 1000000)

                ' The amount goes into the text with two decimals and in words: 1500 becomes
                ' "1500.00" followed by English(1500, 0).
                amount = rs.Item("amount") : company = rs.Item("company")

                ' The title is the advancename setting with the word "Advance" replaced by the
                ' g_advance setting. The payment column maps mop 1 to 4 to cash, card, cheque or a
                ' GL account. The GL account description is taken from the ledger for the
                ' financial year of the transaction date.
                G_Cry.Crystr = "select title='" & RSSETTING.Item("advancename").ToString.Replace("Advance", RSSETTING.Item("g_advance")) & "',advance.* ,'Received with thanks from " &
                        "' + ltrim(rtrim(address)) + '.' +ltrim(rtrim(name)) + ','+ltrim(rtrim(add1))+','+ltrim(rtrim(add2))+','+ltrim(rtrim(isnull(add3,''))) + ',' + ltrim(rtrim(city))+ " &
                        "' a sum of Rs." & Format(amount, "#0.00") & " (" & English(amount, 0) & ") being Room Rent " & RSSETTING.Item("g_advance") & " for Room No. ' + rtrim(rnoa) " &
                         " + ', Entry No :' + ltrim(str(guest.eno))   details,payment = case when mop=1 then 'Cash Payment' when mop=2 then " &
                        "'Credit Card  :' + crcardnum + ', ' + crcardname  + ', ' + crcardbank when mop=3 then 'DD/Cheque : '  + crcardnum + ', ' + crcardname  + ', ' + crcardbank " &
                        "when mop=4 then 'GL Account : ' + (select top 1 cgp_desc from glprimld where cgp_actno=glactnum and fy=dbo.findfy(company,txndt)) else '***Unknown***' end" &
                        " from advance  join guest on advance.gno=guest.gno join room on guest.rno=room.rno where advance.cno=" & mCno

                ' The header row also carries two address lines: a1 is add1 and add2, and a2 is
                ' city alone when add3 is null, otherwise add3 and city.
                G_Cry.CryStr1 = "select companylogo.logodata,companylogo.footerdata,company.*,ltrim(rtrim(add1)) + ',' + ltrim(rtrim(add2)) a1,case when add3 is null then city else ltrim(rtrim(isnull(add3,''))) + ',' + ltrim(rtrim(city)) end a2 from company Join companylogo on companylogo.company=company.company where company.company = " & company
                G_Cry.CryCompany = company : G_Cry.CryFy = GetFY(company, rs.Item("txndt"), "")
                ' All three receipt routines use report number 6 and differ only in their query
                ' strings and parameters.
                G_Cry.CryNo = 6
                ' Para2 and Para3 hold the group's room list and entry numbers from the procedure
                ' row, not from the advance row.
                G_Cry.CryPara1 = RSSETTING.Item("advancename") : G_Cry.CryPara2 = dr.Item("rnoa") : G_Cry.CryPara3 = dr.Item("eno")

                ' ShowDialog blocks until the viewer closes, so the connection stays open until
                ' then.
                Frm_Cry_ReportViewer.ShowDialog()
            End If
        Finally
            If cn IsNot Nothing Then CType(cn, IDisposable).Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Works like PrintAdvance but reads a reservation advance from sptbrs_ad by myctrlno. The
    ''' company is always 1.
    ''' </summary>
    Public Sub PrintResAdvance(mCno As Int32, Optional ByVal dup As Short = 0)
        Dim dr, dr1 As DataRow : Dim cmd As String
        Dim cn As New SqlConnection(CnString) : Dim amount As Decimal

        Try
            cn.Open()
            Dim cmd1 As New SqlClient.SqlCommand
            cmd1.Connection = cn
            Dim compone As Integer

            cmd1.CommandText = "select * from sptbrs_ad where myctrlno=" & mCno
            Dim rs As SqlDataReader = cmd1.ExecuteReader
            If rs.Read Then
                amount = rs.Item("amount") : compone = 1

                ' Reads the view sptbrs_ad_v with receiptno exposed as ano. The GL description
                ' lookup uses the financial year of company 1.
                G_Cry.Crystr = "select ano=receiptno,title='Reservation Advance Receipt',sptbrs_ad_v.* ,'Received with thanks from " &
                        "' + ltrim(rtrim(address)) + '.' +ltrim(rtrim(name)) + ','+ltrim(rtrim(add1))+','+ltrim(rtrim(add2))+','+ltrim(rtrim(isnull(add3,''))) + ',' + ltrim(rtrim(city))+ " &
                        "' a sum of Rs." & Format(amount, "#0.00") & " (" & English(amount, 0) & ") being Advance against Advance Booking Ref.No. ' + ltrim(rtrim(str(ctrlno))) " &
                         " details,payment = case when mop=1 then 'Cash Payment' when mop=2 then " &
                        "'Credit Card  :' + crnum + ', ' + crname  + ', ' + crtype when mop=3 then 'DD/Cheque : '  + crnum + ', ' + crname  + ', ' + crtype " &
                        "when mop=4 then 'GL Account : ' + (select top 1 cgp_desc from glprimld where cgp_actno=glactno and fy=dbo.findfy(1,txndt)) else '***Unknon***' end" &
                        " from sptbrs_ad_v  where sptbrs_ad_v.myctrlno=" & mCno

                G_Cry.CryStr1 = "select companylogo.logodata,companylogo.footerdata,company.*,ltrim(rtrim(add1)) + ',' + ltrim(rtrim(add2)) a1,case when add3 is null then city else ltrim(rtrim(isnull(add3,''))) + ',' + ltrim(rtrim(city)) end a2 from company Join companylogo on companylogo.company=company.company where company.company = 1"
                ' G_Cry is shared, so Para2 is cleared to keep a room list from an earlier advance
                ' print off this receipt. Para1 is set again at the end to the reservation title.
                G_Cry.CryPara1 = ""
                G_Cry.CryPara2 = ""
                G_Cry.CryCompany = compone : G_Cry.CryFy = GetFY(compone, rs.Item("txndt"), "")
                G_Cry.CryNo = 6
                G_Cry.CryPara1 = "Reservation Advance"

                Frm_Cry_ReportViewer.ShowDialog()
            End If
        Finally
            If cn IsNot Nothing Then CType(cn, IDisposable).Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds an on-account receipt with the text composed in code. Each lookup takes Rows(0), so
    ''' unlike the two receipts above, a missing onacrc, ledger or company row raises an exception
    ''' instead of skipping the dialog. The Finally block still disposes the connection.
    ''' </summary>
    Public Sub PrintOnAcRc(mCno As Int32, Optional ByVal dup As Short = 0)
        Dim dr, gldr, cmddr, glddr As DataRow : Dim cmd As String
        Dim cn As New SqlConnection(CnString)
        Dim ReceiptText As String : Dim paidby As String : Dim compone As Integer
        Dim amount As Decimal
        Try
            cn.Open()
            cmd = "select * from onacrc where ctrlno=" & mCno

            Dim cmda As New SqlDataAdapter(cmd, cn)
            Dim ds As New DataSet : cmda.Fill(ds, "rs") : dr = ds.Tables("rs").Rows(0)

            ' Str gives positive numbers a leading space, which SQL ignores.
            cmd = "select * from glprimld where company = " & Str(dr.Item("company")) & " and fy = " & Str(GetFY(dr.Item("company"), dr.Item("TxnDT"), "")) & " and cgp_actno= " & Str(dr.Item("txnglno"))

            ' One adapter is reused: each later Fill runs whatever cmd1.CommandText holds at that
            ' moment into a new named table of the same DataSet.
            Dim cmd1 As New SqlCommand(cmd, cn) : cmda.SelectCommand = cmd1 : cmda.Fill(ds, "grs") : gldr = ds.Tables("grs").Rows(0)

            cmd = "select * from company where company=" & dr.Item("company")

            cmd1.CommandText = cmd : cmda.Fill(ds, "cors") : cmddr = ds.Tables("cors").Rows(0)

            ' For card and cheque, paidby becomes "number,name,bank". For GL, it is crname passed
            ' through GiveNull. Cash and unknown codes leave it empty.
            Select Case dr.Item("Mop")
                Case 1
                    paidby = ""
                Case 2
                    paidby = Trim(dr.Item("crnum")) & "," & Trim(dr.Item("crname")) & "," & Trim(dr.Item("crbank"))
                Case 3
                    paidby = Trim(dr.Item("crnum")) & "," & Trim(dr.Item("crname")) & "," & Trim(dr.Item("crbank"))
                Case 4
                    paidby = Trim(GiveNull(dr.Item("crname"), "", 0))
                Case Else
                    paidby = ""
            End Select

            ' The ledger query is repeated into rs2, so glddr holds the same account row as gldr;
            ' its description and address give the payer's name.
            cmd1.CommandText = "select * from glprimld where company = " & Str(dr.Item("company")) & " and fy = " & Str(GetFY(dr.Item("company"), dr.Item("TxnDT"), "")) & " and cgp_actno= " & Str(dr.Item("txnglno"))
            cmda.Fill(ds, "rs2") : glddr = ds.Tables("rs2").Rows(0)
            ' Example: amount 2500 gives "a sum of " + G_ShortCurrency + "2500.00 (" + words +
            ' ")". Chr(13) puts the record's details on a new line.
            ReceiptText = "Received with thanks from M/s " & Trim(glddr.Item("cgp_desc").ToString) & ", " &
                Trim(glddr.Item("add1").ToString) & ", " &
                Trim(glddr.Item("add2").ToString) & ", " &
                Trim(glddr.Item("city").ToString) & " a sum of " & G_ShortCurrency & Format(dr.Item("Amount"), "#0.00") & " (" & English(dr.Item("Amount"), 0) &
                ")  vide mode of payment " & MOPAdv(dr.Item("Mop")) & " (" & paidby & ") being on account payment to the credit of their account with us." & Chr(13) & dr.Item("details")

            amount = dr.Item("amount") : compone = dr.Item("company")
            ' ReceiptText is built in code and placed in the query as a literal, so its quotes are
            ' doubled.
            G_Cry.Crystr = "select title='On Account Receipt',onacrc.onacrcno as ano,onacrc.txndt,onacrc.amount ,'" & ReceiptText.Replace("'", "''") &
                "'  details,payment1 = case when mop=1 then 'Cash Payment' when mop=2 then " &
                "'Credit Card  :' + crnum + ', ' + crname  + ', ' + crbank when mop=3 then 'DD/Cheque : '  + crnum + ', ' + crname  + ', ' + crbank " &
                "when mop=4 then 'GL Account : " & gldr.Item("cgp_desc").ToString.Trim.Replace("'", "''") & "' else '***Unknon***' end,'" & paidby.Replace("'", "''") & "' as payment from " &
                "onacrc join glprimld on onacrc.txnglno=glprimld.cgp_actno and onacrc.fy=glprimld.fy and onacrc.company=glprimld.company where onacrc.ctrlno=" & mCno
            G_Cry.CryStr1 = "select companylogo.logodata,companylogo.footerdata,company.*,ltrim(rtrim(add1)) + ',' + ltrim(rtrim(add2)) a1,case when add3 is null then city else ltrim(rtrim(isnull(add3,''))) + ',' + ltrim(rtrim(city)) end a2 from company Join companylogo on companylogo.company=company.company where company.company = " & compone

            G_Cry.CryCompany = dr.Item("company") : G_Cry.CryFy = GetFY(dr.Item("company"), dr.Item("txndt"), "")
            G_Cry.CryNo = 6
            G_Cry.CryPara1 = "On Account Receipt"
            Frm_Cry_ReportViewer.ShowDialog()
        Finally
            If cn IsNot Nothing Then CType(cn, IDisposable).Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same 1 to 4 numbering as the report payment columns. Any other value, including
    ''' Nothing, gives the unknown label.
    ''' </summary>
    Public Function MOPAdv(m_mop) As Object
        Select Case (m_mop)
            Case 1
                Return "Cash"
            Case 2
                Return "Credit Card"
            Case 3
                Return "DD/Checque"
            Case 4
                Return "GL Account"
            Case Else
                Return "***Unknown***"
        End Select
    End Function
    ''' <summary>
    ''' Prints a store issue or adjustment challan for a bill control number. If no bill row exists,
    ''' Exit Sub leaves at once, and the Finally block still disposes the connection.
    ''' </summary>
    Public Sub PrintDchln(M_BCtrlNo As Object, Optional ByVal Dup As Integer = 0)
        Dim cmd As String : Dim ds As DataSet = New DataSet()
        cmd = "select * from storebills where bctrlno= " & M_BCtrlNo

        Dim cn As New SqlConnection(CnString)
        Try
            cn.Open()
            Dim CMDA As SqlDataAdapter = New SqlDataAdapter(cmd, cn)
            CMDA.Fill(ds, "rs")
            If ds.Tables("rs").Rows.Count = 0 Then Exit Sub

            ' Line items come from storehistview in hctrlno order, which sets the serial order on
            ' paper.
            cmd = "select *  from storehistview where bctrlno= " & Str(M_BCtrlNo) & "order by hctrlno"
            Dim cmd1 As SqlCommand = New SqlCommand(cmd, cn)
            CMDA.SelectCommand = cmd1 : CMDA.Fill(ds, "rs1")

            ' The store row supplies the name printed in the heading.
            cmd1.CommandText = "select * from store where storeno=" & ds.Tables("rs").Rows(0).Item("storeno")
            CMDA.Fill(ds, "rs2")

            ' issuedtotype 1 means the receiver is looked up in outlet by code; any other value
            ' looks it up in hkoutlet by outlet.
            If ds.Tables("rs").Rows(0).Item("issuedtotype") = 1 Then
                cmd = "select * from outlet where code = " & ds.Tables("rs").Rows(0).Item("issuedtocode")
            Else
                cmd = "select * from hkoutlet where outlet = " & ds.Tables("rs").Rows(0).Item("issuedtocode")
            End If

            Dim Issuedto As String

            cmd1.CommandText = cmd : CMDA.Fill(ds, "rs3")
            ' The message box title is the printer name. Cancel ends without printing. An adjust
            ' value of "N" labels the challan an issue, any other value Adjust-Dr.
            If MsgBox("Store " + IIf(ds.Tables("rs").Rows(0).Item("adjust") = "N", "Issue", "Adjust-Dr") + " Chalan " + Str(ds.Tables("rs").Rows(0).Item("chlno")) + " going to be printed" + Chr(13) + "C h e c k  t h e   p r i n t e r   f o r   o n l i n e", MsgBoxStyle.OkCancel, G_GENERALPRINTER) = MsgBoxResult.Cancel Then Exit Sub
            Print.Open(G_GENERALPRINTER)

            ' Control characters are sent before and after the store name to set the print mode
            ' for the heading.
            Print.Write(Chr(27) & "@" & Chr(15) & Chr(27) & "G" & Trim(ds.Tables("rs2").Rows(0).Item("storename")) & Chr(27) & "H")
            Print.Write(IIf(ds.Tables("rs").Rows(0).Item("adjust") = "N", "Delivery", "Adjust-Dr") & " Chalan : " & ds.Tables("rs").Rows(0).Item("chlno").ToString & " Date : " & Format(ds.Tables("rs").Rows(0).Item("txndt"), "dd/MM/yy") & IIf(Dup <> 0, " Duplicate", ""))

            ' If no receiver row is found, "Unknown" is used. The receiver line prints only for
            ' issue challans.
            If ds.Tables("rs3").Rows.Count > 0 Then Issuedto = ds.Tables("rs3").Rows(0).Item("name") Else Issuedto = "Unknown"
            If ds.Tables("rs").Rows(0).Item("adjust") = "N" Then Print.Write("Issued to : " & Issuedto)
            Print.Write(replicate("-", 60))
            Print.Write("S.No. Item name                   Qty Unit         Price")
            Print.Write(replicate("-", 60))
            ' Columns are padded to 5, 20, 10, 5 and 12 characters with single spaces between.
            ' That puts the price column at position 44, which is why the total line starts with
            ' Space(44).
            Dim cnt As Int32 = 0 : Dim rcd As DataRow : Dim cur_no As String : Dim total As Decimal = 0
            For i As Int32 = 0 To ds.Tables("rs1").Rows.Count - 1
                rcd = ds.Tables("rs1").Rows(i)
                cur_no = rcd.Item("saletax")
                cnt = cnt + 1
                ' Quantity is divided by luperhu to show it in the unit named by huname: qty 2500
                ' with luperhu 1000 prints "2.500". The unit name is cut to five characters.
                Print.Write(padR(Trim(Str(cnt)), 5, " ") & " " & padR(Trim(rcd.Item("IName")), 20, " ") & " " & padL(Trim(Format(rcd.Item("qty") / rcd.Item("luperhu"), "#0.000")), 10, " ") & " " & Mid(padR(Trim(rcd.Item("huname")), 5, " "), 1, 5) & " " & padL(Trim(Format(rcd.Item("price"), "#0.00")), 12, " "))
                ' The total adds each row's price as stored, with no multiplication by quantity.
                total = total + rcd.Item("price")
            Next : Print.Write(replicate("-", 60))
            Print.Write(Space(44) & padL(Trim(Format(total, "#0.00")), 12, " "))
            Print.Write(Space(48) & replicate("-", 12))
            ' Blank lines after the total feed paper past the printed challan before Close.
            Print.Write("")
            Print.Write("")
            Print.Write("")
            Print.Write("")
            Print.Write("")
            Print.Write("")
            Print.Close()
        Finally
            If cn IsNot Nothing Then CType(cn, IDisposable).Dispose()
        End Try
    End Sub
End Module
