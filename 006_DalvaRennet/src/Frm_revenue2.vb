' Builds a day-by-day revenue summary from billing history and shows it in a grid with a totals
' row. Load fills three lookup combo boxes from the shared DataSet DS and then sets Started.
' FillData reads the checked payment modes, company choice, split/main choice, optional
' marketing-manager and client-company filters and the date range, and builds a nested SQL query
' into STRSQL(1). It fills the grid, appends a totals row and formats the columns. It also writes
' a report title into STRSQL(2). Almost every control change reruns FillData, and Print hands
' STRSQL(1) and STRSQL(2) to the report viewer.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_revenue2
    ''' <summary>
    ''' False until Load has bound all combo boxes. FillData exits while it is false, because
    ''' binding a DataSource can raise SelectedIndexChanged, and that handler calls FillData before
    ''' the form is ready.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Holds the lookup tables "co", "1" and "mkt" for the life of the form. FillData reads "co"
    ''' again to list every company code.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_revenue2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_revenue2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_revenue2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each lookup lands in DS under its own table name, so the combo boxes and FillData can
        ' find it by that name.
        ExecuteSQLDs(DS, "select * from company order by company", "co", 10000000, 0, "org")
        ComboBoxCompany.DataSource = DS.Tables("co")
        ComboBoxCompany.DisplayMember = "name"
        ComboBoxCompany.ValueMember = "company"
        ExecuteSQLDs(DS, "select * from gcompany order by name", "1", 10000000, 0, "org")
        With CBClientCo
            .DataSource = DS.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "comno"
        End With
        SetIndex(CBClientCo, 0)
        ExecuteSQLDs(DS, "select  * from mktmgr order by name", "mkt", 10000000, 0, "org")
        With CBMKTMGR
            .DataSource = DS.Tables("mkt")
            .DisplayMember = "name"
            .ValueMember = "ctrlno"
        End With
        ' Set only after every binding is done, so the events raised during binding above do not
        ' trigger a query.
        Started = True
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        FillData()
    End Sub

    Public Sub FillData()
        ' Inner query: joins billhist to billhist1 on cno and groups by company, split, cno and
        ' bill day, so the day is counted without time of day. It sums the charge columns and
        ' takes min of the per-bill fields. For example, two billhist rows for one cno on the same
        ' day with rent 1000 each give one row with rent 2000. Room dues are added only for split
        ' 'N' rows, and null becomes 0. mktmgr is the highest mktmgr among the bill's guests.
        Dim tQsql As String = "select min(billdate) txndt,min(billdate) billdate,min(mop) mop,cno,min(bno) bno,company,split,sum(RENT) rent,sum(OtherChgs) otherchgs,sum(DISCOUNT) discount,sum(ITEM1) item1,sum(ITEM2) item2,sum(ITEM3) item3 " _
          & ",sum(ITEM4) item4,sum(ITEM5) item5,sum(ITEM6) item6,sum(ITEM7) item7,sum(ITEM8) item8,sum(ITEM9) item9,sum(ITEM10) item10,sum(SC) sc ,sum(LT) lt,sum(TOTAL) total,sum(extrabed) extrabed,sum(food) food," _
          & "sum(exbedgst) extrabedgst,sum(foodgst) foodgst, isnull( (select sum(amount) from roomdues where gno in (select distinct gno from billhist where billhist.cno=aa.cno and aa.split='N')),0) roomdues, min(spldiscount) spldiscount,min(foodbill) foodbill,min(advance) advance,min(brno) brno," _
          & "(select max(mktmgr) from guest where gno in (select distinct gno from billhist where cno=aa.cno))  mktmgr from ( select mop,billhist1.txndt billdate,billhist1.company,billhist1.split,convert(varchar(20),billhist.txndt,104) txndt,billhist.RENT,OtherChgs,billhist.DISCOUNT,ITEM1,ITEM2,ITEM3,ITEM4,ITEM5,ITEM6,ITEM7,ITEM8,ITEM9,ITEM10,billhist.SC,billhist.LT,TOTAL" _
          & ",billhist1.CNO,billhist1.brno,spldiscount,advance,billhist1.bno,billhist1.foodbill, billhist.extrabed,billhist.food,foodgst,exbedGST,gstexbed from billhist  join billhist1 on billhist1.cno=billhist.cno) aa group by company,split,cno,datediff(d,billdate,'1/1/2000')"
        If Not Started Then Exit Sub
        ' Without payment-mode items there is nothing to filter on, so the grid is left as it is.
        If ListView1.Items.Count <= 0 Then Exit Sub

        Dim DSGrid As New DataSet
        Dim lClName As String = CBClientCo.Text
        If Not Started Then Exit Sub
        Try
            ButtonPrint.Enabled = False
            Dim wrMOP As String = ""
            Dim wrCO, wrSPL As String
            wrCO = ""

            wrMOP = ""
            Dim i As Short
            ' Builds a comma list of the indices of checked items, used as mop codes. Str puts a
            ' leading space before non-negative numbers, so checking items 0 and 2 gives " 0, 2,"
            ' before the trailing comma is cut.
            For i = 0 To 4
                If Not IsNothing(ListView1.Items(i)) Then
                    If ListView1.Items.Item(i).Checked Then
                        wrMOP = wrMOP + Str(i) + ","
                    End If
                End If
            Next
            If Len(wrMOP) > 0 Then
                wrMOP = (wrMOP.Substring(0, wrMOP.Length - 1))
            End If
            ' When no payment mode is checked, the grid is cleared instead of running a query with
            ' an empty IN list.
            If wrMOP = "" Then
                DGV1.DataSource = Nothing
                Exit Sub
            End If
            wrCO = ""
            ' G_Company is shared state. It stays 1 for all companies and takes the selected code
            ' in single-company mode, and the title below uses it to decide whether to show the
            ' split label.
            G_Company = 1
            If RBSingleCompany.Checked Then
                wrCO = ComboBoxCompany.SelectedValue
                G_Company = ComboBoxCompany.SelectedValue
            Else
                ' All-companies mode joins every company code from the "co" lookup into one list,
                ' such as "1,2,3".
                For co As Integer = 0 To DS.Tables("co").Rows.Count - 1
                    wrCO = wrCO & DS.Tables("co").Rows(co)!company
                    If co < DS.Tables("co").Rows.Count - 1 Then wrCO = wrCO & ","
                Next
            End If
            ' The split filter follows the radio buttons only for single company 1. Every other
            ' case allows blank, 'Y' and 'N'.
            If (RBSingleCompany.Checked) Then
                If ComboBoxCompany.SelectedValue = 1 Then
                    If RBSplits.Checked = True Then
                        wrSPL = "'Y'"
                    ElseIf RBMain.Checked = True Then
                        wrSPL = "'N',' '"
                    ElseIf RBMainSplit.Checked = True Then
                        wrSPL = "' ','Y','N'"
                    End If
                Else
                    wrSPL = "' ','Y','N'"
                End If
            Else
                wrSPL = "' ','Y','N'"
            End If
            ' Wraps the whole inner query so the filter applies to its computed mktmgr column.
            If CHKMKTMGR.Checked = True Then
                tQsql = "select  * from (" & tQsql & ") mkt where mktmgr=" & CBMKTMGR.SelectedValue
            End If
            ' Two wraps: the first adds gcompany, taken from the first guest sharing the bill's
            ' brno, and the second filters on it. The column must exist before it can be tested in
            ' the where clause.
            If CBXClientCo.Checked = True Then
                tQsql = "select b.*,gcompany=(select top 1 company from guest where brno=b.brno) from  (" & tQsql & ") b"
                tQsql = "select * from (" & tQsql & ") c where gcompany=" & CBClientCo.SelectedValue
            End If

            ' Outer query regroups the inner rows by bill day across companies and bills. Total
            ' adds food bills and room dues and subtracts special discount and advance. For
            ' example, total 5000, foodbill 300, roomdues null, spldiscount 100 and advance 1000
            ' give 4200.
            STRSQL(1) = "select [Txn.Date]=min(billdate)," _
             & "Rent=Sum(rent)," _
             & "GST=sum(Lt),sc=sum(sc)," _
             & "Discount=sum(discount)," _
             & "ExtraBed=sum(extrabed)," _
             & "ExtrabedGST=sum(extrabedgst)," _
             & "Food=sum(food)," _
             & " FoodGST=sum(foodgst)," _
             & "OtherChgs=sum(otherchgs)," _
             & " [Spl.Discount]=sum(spldiscount)," _
             & "[Food Bills]=sum(foodbill)," _
             & "Item1=sum(item1),Item2=sum(item2),Item3=sum(item3),Item4=sum(item4),Item5=sum(item5),Item6=sum(item6),Item7=sum(item7),Item8=sum(item8),Item9=sum(item9),Item10=sum(item10)," _
             & " [Other Room Dues]=sum(isnull(roomdues,0))," _
             & "Advance=sum(advance)," _
             & "Total=sum(total+foodbill+isnull(roomdues,0)-spldiscount-advance),txndt=min(billdate),min(brno) brno" _
             & " from (" & tQsql & ") msql "
            ' Dates are compared as day counts from a fixed base, so times of day on either side
            ' do not affect the range. txndt here is the inner query's min(billdate).
            STRSQL(1) = STRSQL(1) & " where company in (" & wrCO & ") and split in (" & wrSPL & ") and mop in (" & wrMOP & ")" _
                & " and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')" _
                & " and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') "
            ' Grouping by the day count gives one grid row per calendar day.
            STRSQL(1) = STRSQL(1) & " group by datediff(d,'1/1/90',billdate) "
            STRSQL(1) = STRSQL(1) & " order by [txn.date]"
            Dim da As SqlDataAdapter
            Using cn As New SqlConnection(CnString)
                cn.Open()
                da = New SqlDataAdapter(STRSQL(1), cn)
                If DSGrid.Tables.Contains("dgv") Then
                    Me.DS.Tables("dgv").Clear()
                End If
                da.Fill(DSGrid, "dgv")
                Me.DGV1.DataSource = DSGrid.Tables("dgv")
                ' Appends an empty row and fills it with column sums. Its values are DBNull when
                ' Compute runs, so Compute's sum leaves them out and the row does not count
                ' itself. The date column stays empty.
                DSGrid.Tables("dgv").Rows.Add()
                Dim row As Int32 = DSGrid.Tables("dgv").Rows.Count - 1
                DSGrid.Tables("dgv").Rows(row).Item("rent") = DSGrid.Tables("dgv").Compute("sum([rent])", "")
                DSGrid.Tables("dgv").Rows(row).Item("otherchgs") = DSGrid.Tables("dgv").Compute("sum([otherchgs])", "")
                DSGrid.Tables("dgv").Rows(row).Item("extrabed") = DSGrid.Tables("dgv").Compute("sum([extrabed])", "")
                DSGrid.Tables("dgv").Rows(row).Item("extrabedgst") = DSGrid.Tables("dgv").Compute("sum([extrabedgst])", "")
                DSGrid.Tables("dgv").Rows(row).Item("food") = DSGrid.Tables("dgv").Compute("sum([food])", "")
                DSGrid.Tables("dgv").Rows(row).Item("foodgst") = DSGrid.Tables("dgv").Compute("sum([foodgst])", "")
                DSGrid.Tables("dgv").Rows(row).Item("gst") = DSGrid.Tables("dgv").Compute("sum([gst])", "")
                DSGrid.Tables("dgv").Rows(row).Item("sc") = DSGrid.Tables("dgv").Compute("sum([sc])", "")
                DSGrid.Tables("dgv").Rows(row).Item("discount") = DSGrid.Tables("dgv").Compute("sum([discount])", "")
                DSGrid.Tables("dgv").Rows(row).Item("spl.discount") = DSGrid.Tables("dgv").Compute("sum([spl.discount])", "")
                DSGrid.Tables("dgv").Rows(row).Item("food bills") = DSGrid.Tables("dgv").Compute("sum([food bills])", "")
                DSGrid.Tables("dgv").Rows(row).Item("item1") = DSGrid.Tables("dgv").Compute("sum([item1])", "")
                DSGrid.Tables("dgv").Rows(row).Item("item2") = DSGrid.Tables("dgv").Compute("sum([item2])", "")
                DSGrid.Tables("dgv").Rows(row).Item("item3") = DSGrid.Tables("dgv").Compute("sum([item3])", "")
                DSGrid.Tables("dgv").Rows(row).Item("item4") = DSGrid.Tables("dgv").Compute("sum([item4])", "")
                DSGrid.Tables("dgv").Rows(row).Item("item5") = DSGrid.Tables("dgv").Compute("sum([item5])", "")
                DSGrid.Tables("dgv").Rows(row).Item("item6") = DSGrid.Tables("dgv").Compute("sum([item6])", "")
                DSGrid.Tables("dgv").Rows(row).Item("item7") = DSGrid.Tables("dgv").Compute("sum([item7])", "")
                DSGrid.Tables("dgv").Rows(row).Item("item8") = DSGrid.Tables("dgv").Compute("sum([item8])", "")
                DSGrid.Tables("dgv").Rows(row).Item("item9") = DSGrid.Tables("dgv").Compute("sum([item9])", "")
                DSGrid.Tables("dgv").Rows(row).Item("item10") = DSGrid.Tables("dgv").Compute("sum([item10])", "")
                DSGrid.Tables("dgv").Rows(row).Item("other room dues") = DSGrid.Tables("dgv").Compute("sum([other room dues])", "")
                DSGrid.Tables("dgv").Rows(row).Item("advance") = DSGrid.Tables("dgv").Compute("sum([advance])", "")
                DSGrid.Tables("dgv").Rows(row).Item("total") = DSGrid.Tables("dgv").Compute("sum([total])", "")
                ' The last grid row is the totals row just added, and it gets a cyan background.
                DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan
            End Using
            Me.DGV1.Columns(0).Width = 80
            Me.DGV1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            ' Column 0 is the Txn.Date column.
            Me.DGV1.Columns(0).DefaultCellStyle.Format = "dd MMM yyyy"
            Dim ST As Short
            For ST = 1 To DGV1.ColumnCount - 1
                DGV1.Columns(ST).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DGV1.Columns(ST).Width = 60
                DGV1.Columns(ST).DefaultCellStyle.Format = "#0.00"
                DGV1.Columns(ST).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Entries 1 to 10 of GetOutlets' result become the headers of columns 12 to 21. In the
            ' select order of STRSQL(1) these are Item1 to Item10, because Item1 follows the
            ' twelve columns from Txn.Date to Food Bills. In single-company mode a blank name
            ' hides the column, and all-companies mode shows all ten.
            Dim Oulets(11) As Object
            Oulets = GetOutlets(ComboBoxCompany.SelectedValue)
            DGV1.Columns("txndt").Visible = False
            DGV1.Columns("brno").Visible = False
            For k As Integer = 1 To 10
                DGV1.Columns(11 + k).HeaderText = Oulets(k)
                DGV1.Columns(11 + k).Visible = True
                If RBSingleCompany.Checked Then
                    DGV1.Columns(11 + k).Visible = Oulets(k) <> ""
                End If
            Next
            ButtonPrint.Enabled = True
            Dim lSPL As String
            If RBSplits.Checked Then
                lSPL = "Only SPlit Bills"
            ElseIf RBMain.Checked Then
                lSPL = "Main Bill"
            Else
                lSPL = "Both Split & Main Bill"
            End If

            ' Collects the trimmed texts of the checked payment modes for the title, cutting the
            ' trailing comma with Mid.
            Dim wrMOPN As String = ""
            For k As Integer = 0 To ListView1.Items.Count - 1
                If Not IsNothing(ListView1.Items(k)) Then
                    If ListView1.Items.Item(k).Checked Then
                        wrMOPN = wrMOPN + ListView1.Items.Item(k).Text.Trim & ","
                    End If
                End If
            Next
            If wrMOPN <> "" Then wrMOPN = Mid(wrMOPN, 1, Len(wrMOPN) - 1)
            ' The split label is shown only in single-company mode with G_Company = 1, which is
            ' the only case where the split radios change the query.
            STRSQL(2) = "Revenue Report 2 - " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & " " _
                   & IIf(RBSingleCompany.Checked = True, "Company : " & ComboBoxCompany.Text.Trim, "All Companies") & " " & IIf(RBSingleCompany.Checked, IIf(G_Company = 1, lSPL, ""), "")
            If CBXClientCo.Checked = True Then
                STRSQL(2) = STRSQL(2) & " :: Client Company - " & lClName.Trim
            End If
            If CHKMKTMGR.Checked = True Then
                STRSQL(2) = STRSQL(2) & " :: MarketingManager - " & CBMKTMGR.Text.Trim
            End If
            ' The payment-mode names are appended after a "&&&&" marker.
            STRSQL(2) &= "&&&&" & wrMOPN
            ' Freezes columns 0 to 6 and colours the grid body.
            FreezeBand(6)

        Catch ex As Exception
            ' Disabled on any error so the print button cannot send a query or title that did not
            ' complete.
            ButtonPrint.Enabled = False
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Freezes columns up to CI and resets the background of those columns. It then highlights
    ''' Total in cyan and Advance in orange-red on yellow. Both row loops stop at Rows.Count - 2, so
    ''' they leave the last row, the totals row, with its own cyan colour.
    ''' </summary>
    Sub FreezeBand(ByVal CI As Integer)

        DGV1.Columns(CI).Frozen = True
        Dim TotalCell As Integer = DGV1.Columns("Total").Index
        Dim AdvanceCell As Integer = DGV1.Columns("Advance").Index

        For i As Integer = 0 To CI

            For k As Integer = 0 To DGV1.Rows.Count - 2

                DGV1.Item(i, k).Style.BackColor = DefaultBackColor
                DGV1.Item(TotalCell, k).Style.BackColor = Color.Cyan

            Next
        Next
        For k As Integer = 0 To DGV1.Rows.Count - 2

            DGV1.Item(TotalCell, k).Style.BackColor = Color.Cyan
            DGV1.Item(AdvanceCell, k).Style.ForeColor = Color.OrangeRed
            DGV1.Item(AdvanceCell, k).Style.BackColor = Color.Yellow
        Next
    End Sub
    ''' <summary>
    ''' This handler and the ones below rerun the whole query whenever a filter control changes.
    ''' Each one is guarded by Started and by the checks inside FillData.
    ''' </summary>
    Private Sub ActiveDPNet1_on_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        FillData()
    End Sub

    Private Sub RBSingleCompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSingleCompany.CheckedChanged
        FillData()
    End Sub

    Private Sub RBAllCompanies_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBAllCompanies.CheckedChanged
        FillData()
    End Sub

    Private Sub RBSplits_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSplits.CheckedChanged
        FillData()
    End Sub

    Private Sub RBMain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBMain.CheckedChanged
        FillData()
    End Sub

    Private Sub RBMainSplit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBMainSplit.CheckedChanged
        FillData()
    End Sub

    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        FillData()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        ' The report viewer gets the query and title from the last successful FillData, plus
        ' report number 19 and the selected company.
        G_Cry.Crystr = STRSQL(1)
        G_Cry.CryStr1 = STRSQL(2)
        G_Cry.CryNo = 19
        G_Cry.CryCompany = ComboBoxCompany.SelectedValue
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the rent posting form through LoadForm.
        LoadForm(Frm_RentPosting)
    End Sub

    Private Sub CBXClientCo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBXClientCo.CheckedChanged
        ' The client-company combo box is shown only while its filter is on, and FillData adds the
        ' filter only in that state.
        CBClientCo.Visible = CBXClientCo.Checked
        FillData()
    End Sub

    Private Sub CHKMKTMGR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHKMKTMGR.CheckedChanged
        ' Same pattern for the marketing-manager filter.
        CBMKTMGR.Visible = CHKMKTMGR.Checked
        FillData()
    End Sub

    Private Sub CBMKTMGR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBMKTMGR.SelectedIndexChanged
        FillData()
    End Sub

    Private Sub CBClientCo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBClientCo.SelectedIndexChanged
        FillData()
    End Sub
End Class
