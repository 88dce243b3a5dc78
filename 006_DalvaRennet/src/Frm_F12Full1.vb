' Shows a daily sales grid of bills for one channel and prints it, or a date-range report, through
' Crystal Reports. The grid and reports can be filtered by outlet, payment mode, complementary
' bills and user. Each run of SingleDate, MultiDate or NewProcess rebuilds shared SQL fragments:
' SQL1 for outlet, SQL2 for complementary and SQL11 for payment mode. These are ANDed into the
' queries, with "1=1" standing for no filter. RefreshData picks the path by tab: the first tab
' fills Grid1 for DTP1's day and stores CryF12Sql and CryF12Title for ButtonPrint_Click, and the
' second tab opens the range report. Option Compare Text makes string comparisons here
' case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports PowerReports
Imports JalroDex
Public Class Frm_F12Full1
    Dim DRV As DataRowView
    Dim DS As New DataSet
    Dim SQL As String
    ''' <summary>
    ''' Stays False until Load has bound its combos, so handlers that check it ignore the change
    ''' events raised while DataSource and the saved selections are being set.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Outlet caption for report titles: the chosen outlet's text, or "All Outlets".
    ''' </summary>
    Dim olname As String
    ''' <summary>
    ''' Caption for the complementary filter, set together with SQL2 so the title always matches the
    ''' condition used.
    ''' </summary>
    Dim comp As String
    ''' <summary>
    ''' SQL1 holds the outlet condition and SQL2 the complementary condition; every report routine
    ''' rebuilds both before use.
    ''' </summary>
    Dim SQL1 As String, SQL2 As String
    Dim SQLGrid2 As String

    ''' <summary>
    ''' Loads the outlets of the selected channel into ComboBoxOutlet, binding name for display and
    ''' code as the value that SQL1 later puts into "outlet=".
    ''' </summary>
    Sub FillLV()
        Try

            ' The channel value is concatenated without quotes, so the query treats it as a
            ' number.
            SQL = "select * from outlet where channel=" & ComboBoxChannel.SelectedValue.ToString
            Call ExecuteSQLDs(DS, SQL, "outlets", 10000000, 0, "org")
            With ComboBoxOutlet
                .DataSource = DS.Tables("outlets")
                .DisplayMember = "name"
                .ValueMember = "code"
            End With
            ' Preselects the first outlet so SelectedValue is set before any report reads it.
            Call SetIndex(ComboBoxOutlet, 0)
            ' Print is re-enabled here only when the outlet filter is on and the channel has
            ' outlets; otherwise its state is left as it was. An exception anywhere in this method
            ' ends it with no message.
            If CheckBoxOutlets.Checked = True Then
                ButtonPrint.Enabled = ComboBoxOutlet.Items.Count > 0
            Else
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Runs the report that matches the active tab. On the second tab this goes through NewProcess,
    ''' so any refresh there asks for confirmation first.
    ''' </summary>
    Sub RefreshData()
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor paint before the blocking database calls start.
        Application.DoEvents()

        If TabControl1.SelectedIndex = 0 Then
            SingleDate()
        Else
            NewProcess()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prints one report per day from DP1 to DP2, straight to the printer with no preview, reusing
    ''' one report object and one title text object for every page run.
    ''' </summary>
    Sub MultiDate()


        ' Permission is checked against the start date only.
        If ReportPermission(Me, ActiveDPNet1.DP1.Value, 0) = False Then
            Exit Sub
        End If



        Dim DSPrint As New DataSet
        ButtonPrint.Enabled = False
        Dim L_Cry As Cry_KItSaleInd = Nothing

        Try
            L_Cry = New Cry_KItSaleInd
            olname = ""
            Dim TXT As CrystalDecisions.CrystalReports.Engine.TextObject
            Dim CurrDate As Date
            Dim SQL11 As String
            ' Index 0 means all modes; any other index is used directly as the pmode value. The
            ' order of CBMode's items must therefore follow pmode numbering. Example: index 3
            ' gives "pmode=3".
            Select Case CBMode.SelectedIndex
                Case 0
                    SQL11 = "1=1"
                Case Else
                    SQL11 = "pmode=" & CBMode.SelectedIndex
            End Select

            If CheckBoxOutlets.Checked = True Then
                olname = ComboBoxOutlet.Text
                SQL1 = " outlet=" & ComboBoxOutlet.SelectedValue.ToString & " "

            Else
                olname = "All Outlets"
                SQL1 = " 1=1 "

            End If


            comp = ""
            If CheckBoxComplementary.Checked = True Then
                ' Excludes pmode 6 and pmode 2 rows whose split is C or F. With outlet 7 and mode
                ' index 3 selected, the day's filter reads "outlet=7 and pmode<>6 and not (...)
                ' and pmode=3".
                SQL2 = " pmode<>6 and not (pmode=2 and split in ('C','F'))"

                comp = "Exculding Complementary"

            Else
                SQL2 = " 1=1 "

                comp = "Including Complementary"
            End If
            ' Declining exits inside the Try, so the Finally block still closes and disposes the
            ' report.
            If MsgBox("WARNING : " & Chr(13) & "This process will start printing the Report directly to the printer for each day in the sected period individually immediately." & Chr(13) & "You may not be able to interrupt it in between" & Chr(13) & "Still Do you want to continue?", MsgBoxStyle.YesNo, "Direct Printing") <> MsgBoxResult.Yes Then
                Exit Sub
            End If





            ' The company and logo rows for the channel are loaded once into table command_1 and
            ' stay bound for every day printed.
            SQL = "select company.name name,companylogo.* from companylogo join company on companylogo.company=company.company where companylogo.company=" & ComboBoxChannel.SelectedValue.ToString
            Call ExecuteSQLDs(DSPrint, SQL, "t2", 10000000, 0, "org")
            L_Cry.Database.Tables("command_1").SetDataSource(DSPrint.Tables("t2"))

            ' Fetched once; only its Text changes per day, just before each print.
            TXT = L_Cry.ReportDefinition.ReportObjects("title")

            CurrDate = ActiveDPNet1.DP1.Value
            ' Inclusive of both ends: with DP1 on day 1 and DP2 on day 3, DateDiff gives 2, 1 and
            ' 0, so three reports print before -1 stops the loop. If DP2 is before DP1, nothing
            ' prints.
            Do Until DateDiff(DateInterval.Day, CurrDate, ActiveDPNet1.DP2.Value) < 0

                SQL = "select str(sno) SNo, Amount,Tax,Discount,[Service Charges]=cast(scamt+sc1 as decimal(14,2)),[Round Off]=cast(roamt as decimal(14,2)) ," _
                & " case when datediff(d,'30 jun 2017',txndt) >=0 " & _
                  "then cast((kithist1.ServiceTax+st)/2 as decimal(14,2)) " & _
                  "else cast(kithist1.ServiceTax+st as decimal(14,2)) end [SGST], " & _
                  "case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
                  "cast((kithist1.ServiceTax+st)/2 as decimal(14,2)) " & _
                  "else cast(kithist1.ServiceTax+st as decimal(14,2)) end [CGST]," & _
                  " cast(CESS+cess1 as decimal(14,2)) CESS,CESS2,cast(isnull(ppcouponamt,0) as decimal(18,2)) CouponAmt, cast(ndiscount as decimal(14,2)) ndiscount,[Final amount]=cast( finalamt as decimal(14,2)),outlet.name,kithist1.bno " _
                & " from kithist1 join (select bno,amount=cast(sum(qty*rate) as decimal(14,2))" & _
                ",Tax=cast(sum(tax) as decimal(14,2)),st=cast(sum(st) as decimal(14,2))" & _
                ",cess1=cast(sum(cess) as decimal(14,2)),cess2=cast(sum(cess2) as decimal(14,2))" & _
                ",sc1=cast(sum(sc) as decimal(14,2))" & _
                ",discount= cast(sum(discount) as decimal) from kithist group by bno) kithist on kithist.bno=kithist1.bno join outlet" _
                & " on outlet.code=kithist1.outlet " _
                & " where outlet in (select code from outlet where channel=" & ComboBoxChannel.SelectedValue.ToString & ") and  " _
                & " datediff(d,txndt,'" & Format(CurrDate, "dd MMM yyyy") & "')=0 and " & SQL1 & " and " & SQL2 & " and " & SQL11 & " order by outlet,kithist1.bno "
                ' This is the only query actually run per day. It keeps service tax as one
                ' combined column (kithist1.servicetax plus the summed line st) rather than
                ' splitting it. Line totals come from kithist grouped by bno and are joined onto
                ' each bill.
                CryF12Sql = "select isnull(ppcouponamt,0) ppcouponamt,str(sno) SNo, Amount,Tax,Discount,scamt+sc1 scamt,cast(roamt as decimal(18,2)) roamt,kithist1.servicetax+st servicetax,cess+cess1 cess,cast(cess2 as decimal(14,2)) cess2,finalamt,outlet.name,kithist1.bno,isnull(ppcouponamt,0) CouponAmt,ndiscount  from kithist1 join (select bno,amount=cast(sum(qty*rate) as decimal(14,2)),Tax=cast(sum(tax) as decimal(14,2)),discount= cast(sum(discount) as decimal(14,2)),sc1 = cast(sum(sc) as decimal(14,2)),st = cast(sum(st) as decimal(14,2)),cess1 = cast(sum(cess) as decimal(14,2)),cess2= cast(sum(cess2) as decimal(14,2))  from kithist group by bno) kithist on kithist.bno=kithist1.bno join outlet" _
                & " on outlet.code=kithist1.outlet " _
                & " where outlet in (select code from outlet where channel=" & ComboBoxChannel.SelectedValue.ToString & ") and  " _
                & " datediff(d,txndt,'" & Format(CurrDate, "dd MMM yyyy") & "')=0 and " & SQL1 & " and " & SQL2 & " and " & SQL11 & " order by outlet,kithist1.bno"
                ' The title shows the current loop date, not the range, so each printed page names
                ' its own day.
                CryF12Title = "Sale Report as on " & Format(CurrDate, "dd MMM yyyy") & " Outlet : " & olname & "(" & comp & ")"

                SQLGrid2 = "select 'Total',sum(amount),sum(tax),sum(discount),sum(scamt),sum(roamt),case when datediff(d,'30 jun 2017',txndt) >=0 " & _
                  "then sum(servicetax/2) " & _
                  "else sum(servicetax) end servicetax," & _
                  "case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
                  "sum(servicetax/2) " & _
                  "else sum(servicetax) end SGST," & _
                  " sum(cess),sum(cess2) cess2,sum(couponamt),sum(ndiscount),sum(finalamt) from " _
               & "(select str(sno) SNo, Amount,Tax,Discount,scamt=cast(scamt as decimal(14,2)) + cast(sc1 as decimal(14,2))" & _
                ",roamt=cast(roamt as decimal(14,2)) ," _
                & " cast(kithist1.servicetax as decimal(14,2)) + cast(st as decimal(14,2)) as ServiceTax, cast(cess as decimal(14,2)) + cast(cess1 as decimal(14,2)) as CESS" _
                & " , finalamt=cast( finalamt as decimal(14,2)),isnull(ppcouponamt,0) Couponamt,isnull(ndiscount,0) ndiscount,cess2 from kithist1" _
                & " join (select bno,amount=cast(sum(qty*rate) as decimal(14,2))," _
                & "Tax=cast(sum(tax) as decimal(14,2)),discount= cast(sum(discount) as decimal),sc1= cast(sum(sc) as decimal(14,2)),st= cast(sum(st) as decimal(14,2)),cess1= cast(sum(cess) as decimal(14,2)) " _
                & ",cess2= cast(sum(cess2) as decimal(14,2)) " _
                & "from kithist group by bno) kithist on kithist.bno=kithist1.bno where outlet in " _
                & "(select code from outlet where channel=" & ComboBoxChannel.SelectedValue.ToString & ") and  " _
                & " datediff(d,txndt,'" & Format(CurrDate, "dd MMM yyyy") & "')=0 and " & SQL1 & " and " & SQL2 & " and " & SQL11 & ") a"

                ' Fills the same G_Cry fields that ButtonPrint_Click sets for the viewer, but with
                ' CryPara1 set to 2 instead of 1.
                G_Cry.CryNo = 25
                G_Cry.Crystr = CryF12Sql
                G_Cry.CryStr1 = CryF12Title
                G_Cry.CryPara1 = 2
                G_Cry.CryPara2 = ComboBoxChannel.SelectedValue.ToString
                L_Cry.DataSourceConnections.Item(0).IntegratedSecurity = True
                ' Loads the day's rows into table t1 of DSPrint and binds them to the report's
                ' command table before printing.
                ExecuteSQLDs(DSPrint, G_Cry.Crystr, "t1", 10000000, 0, "org")
                L_Cry.Database.Tables("command").SetDataSource(DSPrint.Tables("t1"))


                TXT.Text = G_Cry.CryStr1
                ' One copy, uncollated, pages 1 to 100 of each day's report.
                L_Cry.PrintToPrinter(1, False, 1, 100)



                CurrDate = CurrDate.AddDays(1)
            Loop
        Catch ex As Exception
            ' Any error shows its message and stops the remaining days; days already sent to the
            ' printer stay printed.
            MsgBox(ex.Message)
        Finally
            If L_Cry IsNot Nothing Then
                L_Cry.Close()
                L_Cry.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Fills Grid1 with the bills of DTP1's day, adds a totals row, and stores the query and title
    ''' that ButtonPrint_Click later passes to the viewer.
    ''' </summary>
    Sub SingleDate()




        If ReportPermission(Me, DTP1.Value, 0) = False Then
            Exit Sub
        End If
        ' Print stays disabled until the grid loads without error, so the viewer never gets a
        ' CryF12Sql from a failed refresh.
        ButtonPrint.Enabled = False

        Try

            If CheckBoxOutlets.Checked = True Then
                olname = ComboBoxOutlet.Text
                SQL1 = " outlet=" & ComboBoxOutlet.SelectedValue.ToString & " "

            Else
                olname = "All Outlets"
                SQL1 = " 1=1 "

            End If
            Dim SQL11 As String, empsql As String


            Select Case CBMode.SelectedIndex
                Case 0
                    SQL11 = "1=1"
                Case Else
                    SQL11 = "pmode=" & CBMode.SelectedIndex
            End Select


            comp = ""
            If CheckBoxComplementary.Checked = True Then
                SQL2 = " pmode<>6 and not (pmode=2 and split in ('C','F'))"

                comp = "Exculding Complementary"

            Else
                SQL2 = " 1=1 "

                comp = "Including Complementary"
            End If
            ' Index 0 is the "1All Users" entry added in Load; any other entry filters on that
            ' user's name.
            If ComboBoxEMP.SelectedIndex = 0 Then
                empsql = "1=1"
            Else
                ' Doubling single quotes keeps a name containing an apostrophe inside one SQL
                ' string literal.
                empsql = "usernm='" & Replace(ComboBoxEMP.Text, "'", "''") & "'"
            End If

            ' SGST and CGST each get half of (bill service tax + line st − ndiscgst) for dates on
            ' or after the fixed cutoff, and 0 before it. Example: 10 + 8 − 2 gives 8 in each
            ' column.
            SQL = "select str(sno) SNo, Amount,Tax,Discount,[Service Charges]=cast(scamt+sc1 as decimal(14,2)),[Round Off]=cast(roamt as decimal(14,2)) ," _
            & " case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
               " cast((kithist1.ServiceTax+st-ndiscgst)/2 as decimal(14,2)) else 0 end  [SGST]," & _
               "case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
               " cast((kithist1.ServiceTax+st-ndiscgst)/2 as decimal(14,2)) else 0 end  [CGST]," _
            & " cast(CESS+cess1 as decimal(14,2)) CESS,CESS2,cast(isnull(ppcouponamt,0) as decimal(18,2)) CouponAmt, cast(ndiscount as decimal(14,2)) ndiscount,[Final amount]=cast( finalamt as decimal(14,2)),outlet.name,kithist1.bno,usernm " _
            & " from kithist1 join (select bno,amount=cast(sum(qty*rate) as decimal(14,2))" & _
            ",Tax=cast(sum(tax) as decimal(14,2)),st=cast(sum(st) as decimal(14,2))" & _
            ",cess1=cast(sum(cess) as decimal(14,2)),cess2=cast(sum(cess2) as decimal(14,2))" & _
            ",sc1=cast(sum(sc) as decimal(14,2))" & _
            ",discount= cast(sum(discount) as decimal) from kithist group by bno) kithist on kithist.bno=kithist1.bno join outlet" _
            & " on outlet.code=kithist1.outlet " _
            & " where outlet in (select code from outlet where channel=" & ComboBoxChannel.SelectedValue.ToString & ") and  " _
            & " datediff(d,txndt,'" & Format(DTP1.Value, "dd MMM yyyy") & "')=0 and " & SQL1 & " and " & SQL2 & " and " & SQL11 & " and " & empsql & " order by outlet,kithist1.bno "
            ' Report query for the same bills. Before the cutoff, servicetax carries the full
            ' combined tax, with SGST and CGST set to 0; from the cutoff on, all three carry the
            ' half.
            CryF12Sql = "select isnull(ppcouponamt,0) ppcouponamt,str(sno) SNo, Amount,Tax,Discount,scamt+sc1 scamt,cast(roamt as decimal(18,2)) roamt,case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
           "(kithist1.servicetax+st-NDISCGST)/2 else " & _
           " (kithist1.servicetax+st) end servicetax," & _
           " case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
           "(kithist1.servicetax+st-NDISCGST)/2 else " & _
           " 0 end SGST,case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
           "(kithist1.servicetax+st-NDISCGST)/2 else  0 end CGST, cess+cess1 cess,cast(cess2 as decimal(14,2)) cess2,finalamt,outlet.name,kithist1.bno,isnull(ppcouponamt,0) CouponAmt,ndiscount  from kithist1 join (select bno,amount=cast(sum(qty*rate) as decimal(14,2)),Tax=cast(sum(tax) as decimal(14,2)),discount= cast(sum(discount) as decimal(14,2)),sc1 = cast(sum(sc) as decimal(14,2)),st = cast(sum(st) as decimal(14,2)),cess1 = cast(sum(cess) as decimal(14,2)),cess2= cast(sum(cess2) as decimal(14,2))  from kithist group by bno) kithist on kithist.bno=kithist1.bno join outlet" _
            & " on outlet.code=kithist1.outlet " _
            & " where outlet in (select code from outlet where channel=" & ComboBoxChannel.SelectedValue.ToString & ") and  " _
            & " datediff(d,txndt,'" & Format(DTP1.Value, "dd MMM yyyy") & "')=0 and " & SQL1 & " and " & SQL2 & " and " & SQL11 & " and " & empsql & " order by outlet,kithist1.bno"
            CryF12Title = "Sale Report as on " & Format(DTP1.Value, "dd MMM yyyy") & " Outlet : " & olname & "(" & comp & ")"

            ' One-row totals over the same filters. Its 13 columns are laid out to match the first
            ' 13 columns of grid1.
            SQLGrid2 = "select 'Total',sum(amount),sum(tax),sum(discount),sum(scamt),sum(roamt),sum(sgst) [SGST],sum(cgst) [CGST],sum(cess)," _
             & "sum(cess2) cess2,sum(couponamt),sum(ndiscount),sum(finalamt) from " _
             & "(select str(sno) SNo, Amount,Tax,Discount,scamt=cast(scamt as decimal(14,2)) + cast(sc1 as decimal(14,2))" & _
            ",roamt=cast(roamt as decimal(14,2)) " & _
            ",case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
            "cast((kithist1.servicetax + st - KITHIST1.NDISCGST)/2 as decimal(14,2)) else 0 end as SGST " & _
            " ,case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
            "cast((kithist1.servicetax + st - KITHIST1.NDISCGST)/2 as decimal(14,2)) else 0 end as CGST " & _
            " , cast(cess as decimal(14,2)) + cast(cess1 as decimal(14,2)) as CESS" _
            & " , finalamt=cast( finalamt as decimal(14,2)),isnull(ppcouponamt,0) Couponamt,isnull(ndiscount,0) ndiscount,cess2 from kithist1" _
            & " join (select bno,amount=cast(sum(qty*rate) as decimal(14,2))," _
            & "Tax=cast(sum(tax) as decimal(14,2)),discount= cast(sum(discount) as decimal),sc1= cast(sum(sc) as decimal(14,2)),st=cast(sum(st) as decimal(14,2)) ,cess1= cast(sum(cess) as decimal(14,2)) " _
            & ",cess2= cast(sum(cess2) as decimal(14,2)) " _
            & "from kithist group by bno) kithist on kithist.bno=kithist1.bno where outlet in " _
            & "(select code from outlet where channel=" & ComboBoxChannel.SelectedValue.ToString & ") and  " _
            & " datediff(d,txndt,'" & Format(DTP1.Value, "dd MMM yyyy") & "')=0 and " & SQL1 & " and " & SQL2 & " and " & SQL11 & " and " & empsql & ") a"

            ' Both results go into the form's shared DS, alongside the channel, outlet and user
            ' tables bound to the combos.
            Call ExecuteSQLDs(DS, SQL, "grid1", 10000000, 0, "org")
            Call ExecuteSQLDs(DS, SQLGrid2, "grid2", 10000000, 0, "org")

            With DS.Tables("grid1")

                ' Adds an empty row; the 1 fills its first cell only until the loop below
                ' overwrites it.
                .Rows.Add(1)
                Dim I As Integer
                ' grid1 has 16 columns, so Count − 4 = 12 and indices 0 to 12 are copied. "Total"
                ' lands under SNo and the sum of finalamt under Final amount. name, bno and usernm
                ' stay empty in the totals row.
                For I = 0 To .Columns.Count - 4
                    .Rows(.Rows.Count - 1).Item(I) = DS.Tables("grid2").Rows(0).Item(I)
                Next

            End With
            Grid1.DataSource = DS.Tables("grid1")

            Dim I4 As Integer
            ' Right-aligns and formats the first eleven columns with two decimals. Columns after
            ' index 3 are narrowed to 70 pixels.
            For I4 = 0 To 10
                Grid1.Columns(I4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Grid1.Columns(I4).DefaultCellStyle.Format = "#0.00"
                If I4 > 3 Then
                    Grid1.Columns(I4).Width = 70
                End If
            Next
            ' Cess headers come from GetCessNameR and GetCessNameR2 for the selected date.
            Grid1.Columns("CESS").HeaderText = GetCessNameR(Format(DTP1.Value, "dd MMM yyyy"), 0)
            Grid1.Columns("CESS2").HeaderText = GetCessNameR2(Format(DTP1.Value, "dd MMM yyyy"), 0)
            ' bno is hidden but still read by Grid1_DoubleClick to open the bill.
            Grid1.Columns("bno").Visible = False
            ' DGVShowLast is called only after the totals row has been appended and the columns
            ' formatted.
            DGVShowLast(Grid1)

            ButtonPrint.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_F12Full1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Runs on every activation, so the form is re-maximized whenever it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_F12Full1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form once closed, so a later use gets a new instance.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Binds the channel, mode and user combos, restores saved selections, then selects the saved
    ''' channel last so its change handler loads outlets and the first report.
    ''' </summary>
    Private Sub Frm_F12Full1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ActiveDPNet1.Location = New Point(6, 14)

        SQL = "select * from restco order by name"
        Call ExecuteSQLDs(DS, SQL, "channel", 10000000, 0, "org")
        With ComboBoxChannel
            .DataSource = DS.Tables("channel")
            .DisplayMember = "name"
            .ValueMember = "channel"
        End With
        ' Saved mode index from slot 2, the same slot CBMode_SelectedIndexChanged writes to.
        m_Fy = GetCatelog(Me, 2, 0)
        Call SetIndex(CBMode, m_Fy)
        ' The leading "1" sorts the all-users entry ahead of names starting with letters, which
        ' lets SingleDate treat index 0 as no user filter.
        Call ExecuteSQLDs(DS, "select '1All Users' usernm union select distinct usernm from kithist1 order by usernm", "usernm", 10000000, 0, "org")
        With ComboBoxEMP
            .DataSource = DS.Tables("usernm")
            .DisplayMember = "usernm"
            .ValueMember = "usernm"
        End With
        Call SetIndex(ComboBoxEMP, 0)

        ' Must be set before the channel is selected, or ComboBoxChannel_SelectedIndexChanged
        ' would skip FillLV and RefreshData.
        Started = True
        SetIndex(ComboBoxChannel, GetCatelog(Me, 1, 0))
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DTP1.Value = DTP1.Value.AddDays(-1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DTP1.Value = DTP1.Value.AddDays(1)
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        RefreshData()
    End Sub

    ''' <summary>
    ''' Shows the outlet picker only when filtering by outlet. Print is enabled whenever the channel
    ''' has outlets, even if no grid has loaded yet.
    ''' </summary>
    Private Sub CheckBoxOutlets_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxOutlets.CheckedChanged
        ComboBoxOutlet.Visible = CheckBoxOutlets.Checked

        ButtonPrint.Enabled = ComboBoxOutlet.Items.Count > 0
    End Sub

    ''' <summary>
    ''' Saves the channel index in slot 1, reloads outlets for the new channel, then refreshes.
    ''' FillLV must run first so SQL1 reads an outlet of the new channel.
    ''' </summary>
    Private Sub ComboBoxChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxChannel.SelectedIndexChanged
        If Started = False Then Exit Sub
        Call SetCatelog(Me, 1, ComboBoxChannel.SelectedIndex, "NIL")
        Call FillLV()
        Call RefreshData()

    End Sub

    ''' <summary>
    ''' Steps DTP1 back one day; the resulting ValueChanged event refreshes the grid.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DTP1.Value = DTP1.Value.AddDays(-1)
    End Sub

    ''' <summary>
    ''' Steps DTP1 forward one day, which refreshes through DTP1_ValueChanged.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DTP1.Value = DTP1.Value.AddDays(1)
    End Sub

    ''' <summary>
    ''' Any date change refreshes; on the second tab this brings up NewProcess's prompt.
    ''' </summary>
    Private Sub DTP1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP1.ValueChanged
        RefreshData()
    End Sub

    ''' <summary>
    ''' On the first tab, shows the viewer with the query and title stored by the last successful
    ''' SingleDate. On the second tab, prints day by day through MultiDate.
    ''' </summary>
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        If TabControl1.SelectedIndex = 0 Then
            ' Permission is checked again at print time against DTP1's date. The cursor is reset
            ' here because Exit Sub skips the reset at the end.
            If ReportPermission(Me, DTP1.Value, 0) = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            G_Cry.CryNo = 25
            G_Cry.Crystr = CryF12Sql
            G_Cry.CryStr1 = CryF12Title
            G_Cry.CryPara1 = 1
            G_Cry.CryPara2 = ComboBoxChannel.SelectedValue.ToString
            Frm_Cry_ReportViewer.ShowDialog()
        Else
            MultiDate()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the new mode index in slot 2, then refreshes with the new SQL11.
    ''' </summary>
    Private Sub CBMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBMode.SelectedIndexChanged
        If Started = False Then Exit Sub
        Call SetCatelog(Me, 2, CBMode.SelectedIndex, "NIL")
        Call RefreshData()
    End Sub

    ''' <summary>
    ''' Has no Started guard, so every change refreshes the active tab's report.
    ''' </summary>
    Private Sub CheckBoxComplementary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxComplementary.CheckedChanged
        RefreshData()
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged


    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub


    Private Sub Grid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Click
        If IsNothing(Grid1.CurrentCell) Then Exit Sub
        Dim PRATE As Decimal

        PRATE = GiveNull(Grid1.CurrentRow.Cells("amount").Value, 0, 0) * 40 / 100
        PRATE = PRATE * 0.12
        Dim PRATE2 As Decimal = PRATE * 0.03


    End Sub

    ''' <summary>
    ''' Opens the clicked bill in Frm_KitchenBill by passing its bno through G_KBno.
    ''' </summary>
    Private Sub Grid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DoubleClick
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        ' Rows whose bno gives 0 through GiveNull, such as the totals row with no bno, do not open
        ' a bill.
        If GiveNull(Grid1.CurrentRow.Cells("bno").Value, 0, 0) = 0 Then Exit Sub
        G_KBno = Grid1.CurrentRow.Cells("bno").Value

        Frm_KitchenBill.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        NewProcess()
    End Sub
    ''' <summary>
    ''' Builds the range or single-day report after a Yes; Cancel or No leaves without change. The
    ''' line-detail query sent with it uses the same bill filters.
    ''' </summary>
    Sub NewProcess()
        If MsgBox("Shall the process be started?", MsgBoxStyle.YesNoCancel, "Start Process") <> MsgBoxResult.Yes Then
            Exit Sub
        End If


        Dim FromToDateSQL As String, SQLDesc As String, SubTitle As String, MODENAME As String, GSTINFilter As String
        ' Channel row whose company column becomes CryStr3 of the report.
        Dim DR As DataRow = GetDR("select * from restco where channel=" & ComboBoxChannel.SelectedValue, 0, 1000000)

        If CheckBoxOutlets.Checked = True Then
            olname = ComboBoxOutlet.Text
            SQL1 = " outlet=" & ComboBoxOutlet.SelectedValue.ToString & " "

        Else
            olname = "All Outlets"
            SQL1 = " 1=1 "

        End If
        Dim SQL11 As String


        Select Case CBMode.SelectedIndex
            Case 0
                SQL11 = "1=1"
                MODENAME = "All Payment Modes"
            Case Else
                SQL11 = "pmode=" & CBMode.SelectedIndex
                ' GETMOP supplies the mode's caption for the subtitle.
                MODENAME = GETMOP(CBMode.SelectedIndex)
        End Select


        comp = ""
        If CheckBoxComplementary.Checked = True Then
            SQL2 = " pmode<>6 and not (pmode=2 and split in ('C','F'))"

            comp = "Exculding Complementary"

        Else
            SQL2 = " 1=1 "

            comp = "Including Complementary"
        End If

        ' On the first tab the report covers DTP1's day only, using the same day test as
        ' SingleDate.
        If TabControl1.SelectedIndex = 0 Then
            FromToDateSQL = " datediff(d,txndt,'" & Format(DTP1.Value, "dd MMM yyyy") & "')=0"
            SubTitle = "For " & Format(DTP1.Value, "dd MMM yyyy")

        Else

            ' Compares day numbers counted from a fixed base day, inclusive at both ends. If DP1
            ' is 10 days after the base and DP2 is 12, bills on days 10, 11 and 12 match.
            FromToDateSQL = " datediff(d,'1 jan 2000',txndt) between datediff(d,'1 jan 2000','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1 jan 2000','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') "
            SubTitle = "For period from " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " TO " & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End If

        ' RadioButton1 keeps bills with a GSTIN and RadioButton2 keeps bills with an empty GSTIN;
        ' otherwise all bills are kept.
        If RadioButton1.Checked Then
            GSTINFilter = " gstin <> '' "
        ElseIf RadioButton2.Checked Then
            GSTINFilter = " gstin = '' "
        Else
            GSTINFilter = " 1=1 "
        End If


        SQL = "select txndt,str(sno) SNo, Amount,Tax,Discount,[Service Charges]=cast(scamt+sc1 as decimal(14,2)),[Round Off]=cast(roamt as decimal(14,2)) ," _
        & " cast(kithist1.ServiceTax+st as decimal(14,2)) [Service Tax], cast(CESS+cess1 as decimal(14,2)) CESS,CESS2,cast(isnull(ppcouponamt,0) as decimal(18,2)) CouponAmt, cast(ndiscount as decimal(14,2)) ndiscount,[Final amount]=cast( finalamt as decimal(14,2)),outlet.name,kithist1.bno " _
        & " from kithist1 join (select bno,amount=cast(sum(qty*rate) as decimal(14,2))" & _
        ",Tax=cast(sum(tax) as decimal(14,2)),st=cast(sum(st) as decimal(14,2))" & _
        ",cess1=cast(sum(cess) as decimal(14,2)),cess2=cast(sum(cess2) as decimal(14,2))" & _
        ",sc1=cast(sum(sc) as decimal(14,2))" & _
        ",discount= cast(sum(discount) as decimal) from kithist group by bno) kithist on kithist.bno=kithist1.bno "


        ' Rows are ordered by day number first, then outlet and bno, so a range report groups
        ' bills by date. After the cutoff, SERVICE TAX, SGST and CGST each show half the combined
        ' tax.
        SQL = "select sac,txndt,str(sno) SNo, Amount,Tax,Discount,[Service Charges]=cast(scamt+sc1 as decimal(14,2)),[Round Off]=cast(roamt as decimal(14,2)) ," _
        & "case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
           "cast((kithist1.ServiceTax+st)/2 as decimal(14,2)) else cast(kithist1.ServiceTax+st as decimal(14,2)) end [SERVICE TAX], " & _
           "case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
           "cast((kithist1.ServiceTax+st)/2 as decimal(14,2)) else cast(kithist1.ServiceTax+st as decimal(14,2)) end [SGST], " & _
           "case when datediff(d,'30 jun 2017',txndt) >=0 then " & _
           "cast((kithist1.ServiceTax+st)/2 as decimal(14,2)) else cast(kithist1.ServiceTax+st as decimal(14,2)) end [CGST], " _
        & " cast(CESS+cess1 as decimal(14,2)) CESS,CESS2,cast(isnull(ppcouponamt,0) as decimal(18,2)) CouponAmt, cast(ndiscount as decimal(14,2)) ndiscount,[Final amount]=cast( finalamt as decimal(14,2)),outlet.name,kithist1.bno " _
        & " from kithist1 join (select bno,amount=cast(sum(qty*rate) as decimal(14,2))" & _
        ",Tax=cast(sum(tax) as decimal(14,2)),st=cast(sum(st) as decimal(14,2))" & _
        ",cess1=cast(sum(cess) as decimal(14,2)),cess2=cast(sum(cess2) as decimal(14,2))" & _
        ",sc1=cast(sum(sc) as decimal(14,2))" & _
        ",discount= cast(sum(discount) as decimal) from kithist group by bno) kithist on kithist.bno=kithist1.bno join outlet" _
        & " on outlet.code=kithist1.outlet " _
        & " where outlet in (select code from outlet where channel=" & ComboBoxChannel.SelectedValue.ToString & ") and  " _
        & FromToDateSQL & " and " & SQL1 & " and " & SQL2 & " and " & SQL11 & " and " & GSTINFilter & " order by datediff(d,'1 jan 2000',txndt) ,outlet,kithist1.bno "

        ' Line-level rows for the same bills, under column aliases the report reads. For dates on
        ' or after the cutoff, a line with zero tax takes its rate from dbo.getgstrater; otherwise
        ' strate is used. Net GST is st minus NDISCGST, and each half of it goes to rentrate21 and
        ' rentrate22.
        SQLDesc = "select qty*rate rent1,discount exbed, case when datediff(d,'30 jun 2017',kithist1.txndt) >=0 " _
           & " then case when kithist.tax=0 then dbo.getgstrater(kithist1.outlet,qty*rate,kithist1.txndt,0) else strate end else strate end callrate,tax rent2," _
           & "(st-NDISCGST)/2 rentrate21,(st-NDISCGST)/2 rentrate22,st-NDISCGST ol24gno, kithist1.txndt cismstime,roamt rno,kithist1.bno ctrlno from kithist join kithist1 on kithist.bno=kithist1.bno where kithist.bno in (select bno from kithist1  where outlet in " _
            & "(select code from outlet where channel=" & ComboBoxChannel.SelectedValue.ToString & ") and  " _
            & FromToDateSQL & " and " & SQL1 & " and " & SQL2 & " and " & SQL11 & " and " & GSTINFilter & ")"

        ' CryStr2 joins the date span, mode name and complementary caption with hyphens for the
        ' subtitle.
        With G_Cry
            .Crystr = SQL
            .CryStr1 = SQLDesc
            .CryStr2 = SubTitle & "-" & MODENAME.Trim & "-" & comp
            .CryStr3 = DR.Item("company")
            .CryNo = 105
            ' The tax caption is the first item from GetServiceTaxName for DTP1's date. With
            ' Option Compare Text, "GST" in any letter case is shown as "CGST".
            .CryPara1 = GetServiceTaxName("sttabler", 0, Format(DTP1.Value, "dd MMM yyyy"))(0)
            .CryPara1 = IIf(.CryPara1 = "GST", "CGST", .CryPara1)

            .CryPara2 = GetCessNameR(Format(DTP1.Value, "dd MMM yyyy"), 0)
            .CryPara3 = GetCessNameR2(Format(DTP1.Value, "dd MMM yyyy"), 0)
        End With
        ' The viewer reads everything from G_Cry, so all of its fields must be set before this
        ' call.
        Frm_Cry_ReportViewer.ShowDialog()

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub
End Class
