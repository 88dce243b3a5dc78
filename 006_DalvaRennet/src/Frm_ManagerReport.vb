' Builds a manager's sales report for a chosen channel or outlet and date range, shows it in a
' Crystal Reports viewer, and can mail it as a PDF. On load, the channel and store combos are
' bound from the database, and earlier selections are restored through GetCatelog. Changing the
' channel reloads the outlet list. Retrieve runs GenReport, which queries issue cost and sales
' totals, fills named DataSet tables feeding the main report and its subreports, and sets text
' objects; Generated is raised only when it completes. The email button exports the last generated
' report, sends it and deletes the file.
Option Compare Text
Imports JalroDex.ModuleDefinition
Imports PowerReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports PowerReports.ModuleReports
Public Class Frm_ManagerReport
 
    ''' <summary>
    ''' Created once for the form and reused by every retrieval; it is closed and disposed when the
    ''' form closes.
    ''' </summary>
    Dim Report As New Cry_ManagerReport
    ''' <summary>
    ''' Holds every table the form fills: the combo sources (restco, stores, outlets) and the report
    ''' sources (sub1 to sub4, main, main2). Most fills clear their table first, so repeated
    ''' retrievals replace rows instead of appending them.
    ''' </summary>
    Dim DS As New DataSet
    Dim SQL As String
    Dim SQL1 As String
    Dim SQL2 As String
    Dim SQL3 As String
    Dim SQL4 As String
    Dim Started As Boolean
    Dim DRV As DataRowView
    ''' <summary>
    ''' Set True only at the end of a complete GenReport run and False when Retrieve catches an
    ''' error; the email button exports nothing unless it is True.
    ''' </summary>
    Dim Generated As Boolean
    ''' <summary>
    ''' Company of the selected channel's row, set in GenReport; it feeds the address text and the
    ''' email subject lookup, so it stays 0 until a report has been generated.
    ''' </summary>
    Dim m_Company As Integer

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Cry_Rest_Grp_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Cry_Rest_Grp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Report.Close()
        Report.Dispose()
        Me.Dispose()
    End Sub
    Private Sub Frm_Cry_Rest_Grp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both pickers start at yesterday, so a plain Retrieve covers a single day.
        ActiveDPNet1.DP1.Value = Now.AddDays(-1)
        ActiveDPNet1.DP2.Value = Now.AddDays(-1)
        SetIndex(ComboBoxModes, 0)


        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()


            ' One adapter serves both fills: its select command is swapped for the store query
            ' below.
            Dim DA As New SqlClient.SqlDataAdapter("select * from restco order by name", CN)

            DA.Fill(DS, "restco")
            ComboBoxChannels.DataSource = DS.Tables("restco")
            ComboBoxChannels.DisplayMember = "name"
            ComboBoxChannels.ValueMember = "channel"
            Dim CMD As New SqlClient.SqlCommand

            CMD.Connection = CN
            CMD.CommandText = "select * from store order by storename"
            DA.SelectCommand = CMD
            DA.Fill(DS, "stores")
            ComboBoxStore.DataSource = DS.Tables("stores")
            ComboBoxStore.DisplayMember = "storename"
            ComboBoxStore.ValueMember = "storeno"

        End Using


        ' Started is raised only after both combos are bound, so the change handlers skip the
        ' events fired during binding. The index set just below then loads outlets and saves slot
        ' 1; when binding already left that index, the handler is called once after the Try.
        Started = True
        If ComboBoxChannels.Items.Count > 0 Then
            ComboBoxChannels.SelectedIndex = 0
        End If
        Try
            ' Slots 1, 2 and 3 match the SetCatelog calls in the channel handler, the store
            ' handler and the email button. Any exception here is swallowed, which leaves the
            ' selections made above.
            ComboBoxChannels.SelectedIndex = GetCatelog(Me, 1, 0)
            ComboBoxStore.SelectedIndex = GetCatelog(Me, 2, 0)

            TBEMail.Text = GiveNull(GetCatelog(Me, 3, 1), "", 0)
        Catch ex As Exception

        End Try
        If ComboBoxOutlets.DataSource Is Nothing AndAlso ComboBoxChannels.SelectedIndex >= 0 Then
            ComboBoxChannels_SelectedIndexChanged(ComboBoxChannels, EventArgs.Empty)
        End If
    End Sub

    Private Sub ComboBoxChannels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxChannels.SelectedIndexChanged
        If Not Started Then Exit Sub
        ' The channel index is saved before the outlet query, so it is stored even if that query
        ' fails.
        SetCatelog(Me, 1, ComboBoxChannels.SelectedIndex, "NIL")

        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            SQL = "select * from co_rest_ol1 where rcode=@rcode"
            Dim DA As New SqlClient.SqlDataAdapter(SQL, CN)
            DA.SelectCommand.Parameters.AddWithValue("@rcode", ComboBoxChannels.SelectedValue.ToString)

            ' Clearing before Fill keeps only the new channel's outlets while reusing the same
            ' table object, so the combo's binding stays on it.
            If DS.Tables.Contains("outlets") Then DS.Tables("outlets").Clear()
            DA.Fill(DS, "outlets")
            ComboBoxOutlets.DataSource = DS.Tables("outlets")
            ComboBoxOutlets.DisplayMember = "olname"
            ComboBoxOutlets.ValueMember = "ocode"

        End Using
    End Sub

    Private Sub CheckBoxAllOutlets_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAllOutlets.CheckedChanged
        ComboBoxOutlets.Visible = Not CheckBoxAllOutlets.Checked
    End Sub

    Private Sub ButtonRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetrieve.Click
        ' Permission is checked against the start date only; on refusal, the viewer keeps whatever
        ' it showed before.
        If Not ReportPermission(Me, ActiveDPNet1.DP1.Value, 0) Then Exit Sub
        ' An error inside GenReport is reported and the viewer is cleared; the cursor is still
        ' reset.
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Try
            GenReport()



            ' The viewer is bound only after GenReport has finished all fills and text, so a
            ' failure never shows a half-filled report.
            CRV1.ReportSource = Report
        Catch ex As Exception
            Generated = False
            CRV1.ReportSource = Nothing
            MsgBox(ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs in a fixed order: issue cost, then sales total and cost percentage, then the filter
    ''' strings, subreport fills, main data with logo, and finally parameter and titles. StrOutlet,
    ''' str1 and str3 are spliced into several queries so every section covers the same outlets,
    ''' complimentary filter and payment mode.
    ''' </summary>
    Sub GenReport()
        Dim O As TextObject
        Dim str1 As String = ""
        Dim str2 As String = ""

        Dim StrOutlet As String
        Dim PerCost As Decimal
        Dim str3 As String
        Dim m_ModeFilter As String
        Dim StoreNo As Integer = GiveNull(ComboBoxStore.SelectedValue, 0, 0)


        '''''''''''''''''''' Fetch Costings
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            ' Issue cost is the sum of price over storehist rows marked amttyp 'D' and adjust 'N'
            ' whose bill belongs to the chosen store within the range. Comparing datediff day
            ' counts from a fixed base ignores time of day and includes both ends; DP1 = DP2
            ' selects exactly one day.
            SQL = "select sum(price) tot1 from storehist where bctrlno in " & _
                  "(select bctrlno from storebills where storeno=" & StoreNo & " and datediff(d,'1/1/2005',txndt) " & _
                  "between datediff(d,'1/1/2005','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') " & _
                  "and datediff(d,'1/1/2005','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')) and amttyp='D' and adjust='N'"

            Dim CMD As New SqlClient.SqlCommand(SQL, CN)
            Dim DR As SqlClient.SqlDataReader = CMD.ExecuteReader
            ' A sum without GROUP BY returns one row even when nothing matches, with NULL in tot1;
            ' PerCost then takes whatever GiveNull returns for it.
            If DR.Read Then
                O = Report.ReportDefinition.ReportObjects.Item("issue")
                O.Text = Format(GiveNull(DR("tot1"), 0, 0), "#0.00")
                PerCost = GiveNull(DR("tot1"), 0, 0)
            End If
            Dim DA As New SqlClient.SqlDataAdapter
            ' StrOutlet is always a parenthesised list for an "in" test: either a subquery of
            ' every outlet code in the channel, or the one selected outlet code, such as "(12)".
            If CheckBoxAllOutlets.Checked Then
                StrOutlet = "(select code from outlet where channel=" & ComboBoxChannels.SelectedValue.ToString & ")"
            Else
                StrOutlet = "(" & ComboBoxOutlets.SelectedValue.ToString & ")"
            End If
          
        End Using


        DRV = ComboBoxChannels.SelectedItem
        m_Company = DRV.Item("company")

        ' text11 and cost are set after the filter is chosen, so they follow the chosen filter.
        If RBInclude.Checked Then
            str1 = "(1=1)"
            str2 = "Complementary Included"
        ElseIf RBExclude.Checked Then
            str1 = "(kithist1.split not in ('F','C') and pmode<>6)"
            str2 = "Complementary Excluded"
        ElseIf RBOnlyComp.Checked Then
            str1 = "(kithist1.split in ('F','C') or pmode=6)"
            str2 = "Onlm Complementary Sale"
        ElseIf RBRoom.Checked Then
            str1 = "(kithist1.split in ('F','C') and pmode=2)"
            str2 = "Room Complementary Only"
        ElseIf RBGeneral.Checked Then
            str1 = "(pmode=6)"
            str2 = "General Complementary only"
        End If



        ' The sales total uses the same date range, outlets and complimentary filter, but not the
        ' payment-mode filter. Its base date differs from the cost query's; only the difference
        ' between day counts matters.
        SQL = "select sum(finalamt) finalamt from kithist1  " & _
               "where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') " & _
               "and datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')" & _
               " and kithist1.outlet in " & StrOutlet & " and " & str1
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim CMD As New SqlClient.SqlCommand(SQL, CN)
            Dim DR As SqlClient.SqlDataReader = CMD.ExecuteReader
            If DR.Read Then
                O = Report.ReportDefinition.ReportObjects.Item("text11")
                O.Text = Format(GiveNull(DR("finalamt"), 0, 0), "#0.00")
                O = Report.ReportDefinition.ReportObjects.Item("cost")
                ' The percentage is PerCost * 100 / sales. For example, issue 2500 against sales
                ' 10000 gives "25.00 %". The divisor passes through GiveNull with 1 as its
                ' fallback argument, where the sales text uses 0.
                O.Text = Format((PerCost * 100) / (GiveNull(DR("finalamt"), 1, 0)), "#0.00") & " %"
            End If
        End Using



        ' When modes are not all included, pmode is matched to the combo index plus one, so the
        ' combo's order must follow pmode numbering: index 0 is pmode 1. This filter reaches the
        ' item, subreport and tax queries but neither total.
        If Me.CheckBoxModes.Checked Then
            str3 = " and 1=1 "
            m_ModeFilter = ""
        Else
            str3 = " and kithist1.pMode = " & ComboBoxModes.SelectedIndex + 1
            m_ModeFilter = "Mode Filter : " & GETMOP(ComboBoxModes.SelectedIndex + 1)
        End If

        ' Item-level rows: each bill line is joined to its bill header, item master and prime
        ' record for group, class and subclass names. Bills are picked by a subquery using every
        ' filter. The query is only built here and runs at the end of GenReport.
        SQL = "select kithist.name Itemname,kithist.code,kithist1.bno,kithist.qty,kithist.rate,kithist.tax,kithist.discount,KITHIST1.SPLIT, " & _
             "kithist1.roamt,kithist1.scamt,kithist1.pmode,kithist1.finalamt,kithist1.servicetax,kithist1.cess,kithist.st,kithist.cess,kithist.sc, " & _
             "(select [name] from restpmode where pmode=kithist1.pmode) pmodename, " & _
             "(select [name] from kitgroup where code=kitprime.grp) grpname, " & _
             "(select [name] from kitclass where code=kitprime.class) classname, " & _
             "(select [name] from kitclass_2 where code=kitprime.subclass) cls2name, kitprime.grp, kitprime.class, kitprime.subclass " & _
             " From kithist  " & _
             "join kithist1 on kithist.bno=kithist1.bno " & _
             "join kitmast on kithist.code=kitmast.code " & _
             "join kitprime on kitmast.icode=kitprime.icode " & _
             "where kithist.bno in (select bno from kithist1  " & _
             "where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') " & _
             "and datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')" & str3 & " and kithist1.outlet in " & StrOutlet & " and " & str1 & ")"


        ' Per-bill payment-mode summary: derived table a sums each bill's lines, and the
        ' line-level service charge, service tax and cess are added to the bill-level amounts.
        ' pmodename gets a "-Comp" suffix when split is F or C.
        SQL2 = "select kithist1.bno,roamt,scamt + a.sc1 scamt,isnull(ppcouponamt,0) ppcouponamt,kithist1.servicetax+a.st1 servicetax,kithist1.cess+a.cess1 cess,pmode, discount1+ndiscount discount," & _
            "rtrim((select name from restpmode where pmode=kithist1.pmode)) + ' ' + case when split in('F','C') then '-Comp' else ' ' end pmodename,finalamt,pax,SPLIT,a.* " & _
            "From kithist1  " & _
            "join (select bno,sum(qty*rate) amt ,sum(tax) tax,sum(discount) discount1,sum(st) st1,sum(cess) cess1,sum(sc) sc1  from kithist group by bno) a on a.bno=kithist1.bno " & _
            "where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') " & _
            "and datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')" & str3 & " and kithist1.outlet in " & StrOutlet & " and " & str1
        ' Same shape as SQL2, but fixed to complimentary bills (split F or C, or pmode 6) instead
        ' of str1. The complimentary subreport therefore ignores the radio buttons while still
        ' honouring the mode filter.
        SQL3 = "select kithist1.bno,roamt,scamt,kithist1.servicetax,kithist1.cess, pmode,rtrim((select name from restpmode where pmode=kithist1.pmode)) + ' ' + case when split in('F','C') then '-Comp' else ' ' end pmodename,finalamt,pax,SPLIT,a.* " & _
            "From kithist1  " & _
            "join (select bno,sum(qty*rate) amt ,sum(tax) tax,sum(discount) discount,sum(st) st1,sum(cess) cess1,sum(sc) sc1  from kithist group by bno) a on a.bno=kithist1.bno " & _
            "where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') " & _
            "and datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')" & str3 & " and kithist1.outlet in " & StrOutlet & " and (kithist1.split in ('F','C') or pmode=6)"
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim DA As New SqlClient.SqlDataAdapter(SQL2, CN)
            Dim CMD As New SqlClient.SqlCommand
            ' Both tables are cleared up front; sub1 is filled with the adapter's first command
            ' before it is swapped to SQL3 for sub2.
            If DS.Tables.Contains("sub1") Then DS.Tables("sub1").Clear()
            If DS.Tables.Contains("sub2") Then DS.Tables("sub2").Clear()
            DA.Fill(DS, "sub1")
            Report.Subreports.Item("cry_rest_rpt_pmode").SetDataSource(DS.Tables("sub1"))
            CMD.Connection = CN
            CMD.CommandText = SQL3
            DA.SelectCommand = CMD
            DA.Fill(DS, "sub2")
            Report.Subreports.Item("cry_rest_rpt_compl").SetDataSource(DS.Tables("sub2"))
        End Using

        Dim str4, str5 As String
        str4 = FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy")
        str5 = FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        ' The day-wise tax query is assembled from three pieces: this date column, the SQL4
        ' columns with their nested FROM, and the SQL2 grouping. SQL2 can be reused now that the
        ' payment-mode fill is done.
        SQL1 = "convert(varchar(20),min(txndt),6) [Txn. Date] ,"
 
        ' Grouping by the day count gives one row per calendar day. The count falls as dates rise:
        ' one day after the base gives -1 and two days gives -2. Sorting descending therefore
        ' lists the earliest day first.
        SQL2 = "group by datediff(d,txndt,'1/1/2000') order by datediff(d,txndt,'1/1/2000') desc "

        ' Inner query a right-joins lines to bill headers, so bills without lines still appear.
        ' Query b makes one row per bill: net line value is split into taxable and non-taxable by
        ' strate, and the header amounts repeated on each line are taken once with min() before
        ' line-level charges are added. The outer sums per day count a bill's discount under
        ' taxable or non-taxable only when that part is nonzero.
        SQL4 = "cast(sum(taxable) as numeric(14,2)) Taxable,cast(sum(tax) as numeric(14,2)) Tax," & _
          "cast(sum([non-taxable]) as numeric(14,2))  [Non-Taxable],cast(sum(discount) as numeric(14,2))  Discount," & _
          "cast(sum(servicetax) as numeric(14,2))  ServiceTax,cast(sum(cess) as numeric(14,2))  cess," & _
          "cast(sum(roamt) as numeric(14,2))  [R.Off],cast(sum(scamt) as numeric(14,2)) [S.C], " & _
          "cast(sum(finalamt)  as numeric(14,2)) Daysale, " & _
          "cast(sum(case when taxable<>0 then discount else 0 end)  as numeric(14,2)) [Disc. on Taxable], " & _
          "cast(sum(case when [non-taxable]<>0 then discount else 0 end)  as numeric(14,2)) [Disc. on Non-Taxable],  0 as STRATE " & _
           " From " & _
           "( select min(txndt) txndt, sum(case when strate<>0 then (qty*rate)-discount else 0 end) taxable, " & _
           "sum(tax) tax, sum(case when strate=0 then (qty*rate)-discount else 0 end) [Non-taxable], " & _
           "sum(discount) discount, min(scamt) + sum(SC) scamt, min(roamt) roamt,min(servicetax) + sum(ST) servicetax," & _
           "min(cess) + sum(CESS1) cess, min(ndiscount) ndiscount,min(finalamt) finalamt from ( select kithist.sc,kithist.cess cess1 , kithist.st st, kithist.tax,kithist.discount,kithist1.*,kithist.qty,kithist.rate,kithist.strate from kithist " & _
           "RIGHT join kithist1 on kithist1.bno=kithist.bno where datediff(d,'1/1/2000',txndt) between " & _
           " datediff(d,'1/1/2000','" & str4 & "') and datediff(d,'1/1/2000','" & str5 & "') " & _
           str3 & "and " & str1 & "and outlet in " & StrOutlet & ") a group by bno ) b "

        ' The daily query is kept in element 0 of G_Cry_Saletax and run from there.
        G_Cry_Saletax(0) = "select " & SQL1 & SQL4 & SQL2


        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim DA As New SqlClient.SqlDataAdapter(G_Cry_Saletax(0), CN)

            If DS.Tables.Contains("sub3") Then DS.Tables("sub3").Clear()
            DA.Fill(DS, "sub3")
            Report.Subreports.Item("ST1").SetDataSource(DS.Tables("sub3"))
        End Using

        ' Net value and tax per bill and tax rate. Complimentary bills (pmode 6, split C or F) are
        ' always left out, whatever radio button is chosen, while the mode filter still applies.
        SQL4 = " select  sum((qty*rate)-discount) taxable, sum(tax) tax,STRATE" & _
                  " from ( select kithist.tax,kithist.discount,kithist1.*,kithist.qty,kithist.rate,kithist.strate from kithist " & _
                 "RIGHT join kithist1 on kithist1.bno=kithist.bno where datediff(d,'1/1/2000',txndt) between " & _
                 " datediff(d,'1/1/2000','" & str4 & "') and datediff(d,'1/1/2000','" & str5 & "') " & _
                 str3 & "and (pmode<>6 and split not in ('C','F')) and outlet in " & StrOutlet & " ) a group by bno,STRATE "
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim DA As New SqlClient.SqlDataAdapter(SQL4, CN)
            If DS.Tables.Contains("sub4") Then DS.Tables("sub4").Clear()
            DA.Fill(DS, "sub4")
            Report.Subreports.Item("ST2").SetDataSource(DS.Tables("sub4"))
        End Using

        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            ' SQL still holds the item-level query built earlier.
            Dim DA As New SqlClient.SqlDataAdapter(SQL, CN)

            If DS.Tables.Contains("main") Then DS.Tables("main").Clear()
            DA.Fill(DS, "main")

            Report.SetDataSource(DS.Tables("main"))
            ' The same main table feeds both the main report and the class subreport.
            Report.Subreports.Item("Cry_Rest_Rpt_Class").SetDataSource(DS.Tables("main"))

            DRV = ComboBoxChannels.SelectedItem
            ' Fetches the logo row for the channel's company, together with the company name, and
            ' binds it to the report's command_1 table.
            SQL2 = "select *,(select name from company where company=companylogo.company) name from companylogo where company=@company"
            Dim CMD As New SqlClient.SqlCommand(SQL2, CN)
            CMD.Parameters.AddWithValue("@company", DRV.Item("company"))
            DA.SelectCommand = CMD
            If DS.Tables.Contains("main2") Then DS.Tables("main2").Clear()
            DA.Fill(DS, "main2")
            Report.Database.Tables("command_1").SetDataSource(DS.Tables("main2"))

        End Using

        Report.SetParameterValue("SuppressItemWise", CheckBoxSuppressItemwise.Checked)

        O = Report.ReportDefinition.ReportObjects.Item("title1")
        O.Text = "Manager Report on Sales Period From : " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        O = Report.ReportDefinition.ReportObjects.Item("title2")
        ' Shows the complimentary filter label followed by the mode filter in quotes; the quotes
        ' are empty when all modes are included.
        O.Text = "Filter : " & str2 & " """ & m_ModeFilter & """"

        O = Report.ReportDefinition.ReportObjects.Item("coname")
        O.Text = GetCoADD(m_Company)

        ' Reached only when every query and assignment above has succeeded.
        Generated = True
    End Sub

    Private Sub ComboBoxStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStore.SelectedIndexChanged
        If Not Started Then Exit Sub
        ' The store choice is saved to slot 2. In GenReport, the store affects only the issue cost
        ' query.
        SetCatelog(Me, 2, ComboBoxStore.SelectedIndex, "NIL")
    End Sub

    Private Sub ButtonEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEmail.Click
        ' The PDF goes in the startup folder, named SalesReport plus both dates as ddMMyyyy joined
        ' by a dash.
        Dim filename As String = Application.StartupPath & "\SalesReport" & FormatDate(ActiveDPNet1.DP1.Value, "ddMMyyyy") & "-" & FormatDate(ActiveDPNet1.DP2.Value, "ddMMyyyy") & ".pdf"
        Dim mail_subject As String
        Dim cols As New Collection
        Label3.Text = "Please wait..email is being sent"
        Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The address is saved before the Generated check, so it persists even when nothing is
            ' sent.
            SetCatelog(Me, 3, 0, TBEMail.Text)
            ' Leaving here still runs Finally, which restores the cursor.
            If Not Generated Then Exit Sub
            Report.ExportToDisk(ExportFormatType.PortableDocFormat, filename)
            If TBEMail.Text <> "" Then
                cols.Add(filename)
                ' The subject prefix is the trimmed company name and city followed by "-", using
                ' the company from the last GenReport run.
                If ExecuteSQLDs(DS, "select * from company where company=" & m_Company, "em", 10000000, 0, "org") Then
                    mail_subject = DS.Tables("em").Rows(0).Item("name").ToString.Trim & _
                                                        "," & DS.Tables("em").Rows(0).Item("city").ToString.Trim & "-"

                Else
                    mail_subject = ""

                End If

                SendThis(mail_subject & "Service A - Sales Report", "Statement Attached", "reports@mailhost.example", TBEMail.Text, cols, 1, 0)
                ' After the send, the status label shows SendThisError.
                Label3.Text = SendThisError
            End If

        Catch ex As Exception
            Label3.Text = ex.Message
        Finally
            ' The exported file is deleted in Finally, whether the send succeeded or failed.
            If IO.File.Exists(filename) Then Kill(filename)
            Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub ActiveDPNet1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.Load

    End Sub

    Private Sub CheckBoxModes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxModes.CheckedChanged
        ' The mode combo is hidden when all modes are included, matching the CheckBoxModes test in
        ' GenReport.
        ComboBoxModes.Visible = Not CheckBoxModes.Checked
    End Sub
End Class
