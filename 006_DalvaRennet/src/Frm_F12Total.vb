' Builds a day-by-day sales summary for one outlet over a date range, split into payment-mode
' columns, and shows it in a grid with a highlighted totals row. Generate builds the query from
' the type combo, the outlet combo, CheckBox1 and the two date pickers, and fills table "dgv1" of
' the form-level DataSet. It then appends the totals and formats the grid. Last, it runs a second
' query whose room-complementary figure goes into Label3. The combo, checkbox and date handlers
' all call Generate, and Generate leaves its query text in G_Cry.Crystr for the print handler to
' use.
Imports System.Data.SqlClient
Public Class Frm_F12Total
    Dim SQL As String
    Private DS As New DataSet
    Private DRV As DataRowView
    ''' <summary>
    ''' Stays False until Load has bound the outlet list and set the default selections, so the
    ''' SelectedIndexChanged events raised during Load do not run Generate early.
    ''' </summary>
    Dim Started As Boolean
    Dim X1 As Integer

    Sub Generate()
        ' The permission check uses only the start date, and it returns before the cursor changes,
        ' so a refusal leaves nothing to restore.
        If Not ReportPermission(Me, ActiveDPNet1.DP1.Value, 0) Then Return
        Me.Cursor = Cursors.WaitCursor
        Dim whr As String = ""
        ' whr is spliced directly after "where", so each non-empty value must end in "and". Index
        ' 0, or any index not listed (such as -1 with nothing selected), leaves it empty and
        ' applies no type filter.
        Select Case ComboBoxType.SelectedIndex
            Case 0
                whr = ""
            Case 1
                whr = " ptype = 1 and "
            Case 2
                whr = " ptype = 2 and "
            Case 3
                whr = " ptype = 3 and "
        End Select
        ' The outlet code comes from the combo's ValueMember (ocode). Str gives a positive number
        ' a leading space, which does no harm inside the SQL text.
        g_outlet = ComboBoxOutlets.SelectedValue
        SQL = "select [Txn.Date]=convert(varchar(20),min(txndt),106)," & _
                  "[Cash Sales]=cast(sum(cashsales) as decimal(12,2))," & _
                  "[Room Service]=cast(sum(case when split ='F' or split = 'C' then 0 else roomservice end) as decimal(12,2))," & _
                  "[Room Service-Comp]=cast(sum(case when split ='F' or split = 'C' then roomservice else 0 end) as decimal(12,2))," & _
                  " [Bill.Rec]=cast(sum(billrec) as decimal(12,2)) ,[GL.Account]=cast(sum(glaccount) as decimal(12,2))," & _
                  "[Credit Card]=cast(sum(creditcard) as decimal(12,2)),[Complementary]=cast(sum(Complementary) as decimal(12,2)) " & _
                  "from kitviewf12total " & _
                  "where " & whr & "datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') " & _
                  "and outlet = " & Str(g_outlet) & _
                  " group by datediff(d,'1/1/90',txndt) order by datediff(d,'1/1/90',txndt) "
        If Me.CheckBox1.Checked Then
            SQL = "select convert(varchar(20),min(txndt),106) [Txn.Date]," & _
                      "[Cash Sales]=sum(case when pmode=1 then finalamt else 0 end)," & _
                      "[Room Service]=sum(case when pmode=2 and split not in ('F','C') then finalamt else 0 end)," & _
                      "[Bill.Rec]=sum(case when pmode=3 then finalamt else 0 end)," & _
                      "[GL.Account]=sum(case when pmode=4 then finalamt else 0 end)," & _
                      "[Credit Card]=sum(case when pmode=5 then finalamt else 0 end)," & _
                      "[Complementary]=sum(case when pmode=6 or (pmode=2 and split in ('F','C')) then finalamt else 0 end)," & _
                      "[CouponSale]=sum(isnull(ppcouponamt,0))," & _
                      "[Total]=sum(finalamt+isnull(ppcouponamt,0)) " & _
                      " from kithist1 " & _
                      " where " & whr & "datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') " & _
                      "and outlet = " & Str(g_outlet) & _
                      " group by datediff(d,'1/1/90',txndt) order by datediff(d,'1/1/90',txndt) "
        Else
            SQL = "select convert(varchar(20),min(txndt),106) [Txn.Date]," & _
                        "[Cash Sales]=sum(case when pmode=1 then finalamt else 0 end)," & _
                      "[Room Service]=sum(case when pmode=2 then finalamt else 0 end)," & _
                      "[Bill.Rec]=sum(case when pmode=3 then finalamt else 0 end)," & _
                      "[GL.Account]=sum(case when pmode=4 then finalamt else 0 end)," & _
                      "[Credit Card]=sum(case when pmode=5 then finalamt else 0 end)," & _
                      "[Complementary]=sum(case when pmode=6 then finalamt else 0 end)," & _
                    "[CouponSale]=sum(isnull(ppcouponamt,0))," & _
                    "[Total]=sum(finalamt+isnull(ppcouponamt,0))" & _
                      " from kithist1 " & _
                      " where " & whr & "datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') " & _
                      "and outlet = " & Str(g_outlet) & _
                      " group by datediff(d,'1/1/90',txndt) order by datediff(d,'1/1/90',txndt) "
        End If
        ' With CheckBox1 ticked, room-service bills whose split is F or C move from Room Service
        ' into Complementary. A part payment is split between two columns: finalamt minus
        ' partpayment goes to pmode's column, and partpayment goes to pmode1's column. For
        ' example, finalamt 500, partpayment 200, pmode 1 and pmode1 5 give Cash 300 and Credit
        ' Card 200. Dates are compared as day counts from 1/1/90, so time of day is ignored and
        ' both ends are inclusive. Grouping by that day count gives one row per day, labelled with
        ' its earliest txndt in style 106.
        If Me.CheckBox1.Checked Then
            SQL = "select convert(varchar(20),min(txndt),106) [Txn.Date]," & _
                      "[Cash Sales]=sum(case when pmode=1 then finalamt-partpayment else 0 end + case when pmode1=1 then partpayment else 0 end)," & _
                      "[Room Service]=sum(case when pmode=2 and split not in ('F','C') then finalamt else 0 end)," & _
                      "[Bill.Rec]=sum(case when pmode=3 then finalamt-partpayment else 0 end + case when pmode1=3 then partpayment else 0 end)," & _
                      "[GL.Account]=sum(case when pmode=4 then finalamt-partpayment else 0 end + case when pmode1=4 then partpayment else 0 end)," & _
                      "[Credit Card]=sum(case when pmode=5 then finalamt-partpayment else 0 end + case when pmode1=5 then partpayment else 0 end)," & _
                      "[Complementary]=sum(case when pmode=6 then finalamt-partpayment when pmode=2 and split in ('F','C') then finalamt else 0 end + case when pmode1=6 then partpayment else 0 end)," & _
                      "[CouponSale]=sum(isnull(ppcouponamt,0))," & _
                      "[Total]=sum(finalamt+isnull(ppcouponamt,0)) " & _
                      " from kithist1 " & _
                      " where " & whr & "datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') " & _
                      "and outlet = " & Str(g_outlet) & _
                      " group by datediff(d,'1/1/90',txndt) order by datediff(d,'1/1/90',txndt) "
        Else
            ' Unticked, every pmode 2 amount stays in Room Service and Complementary holds only
            ' pmode 6, with the same part-payment split as above.
            SQL = "select convert(varchar(20),min(txndt),106) [Txn.Date]," & _
                        "[Cash Sales]=sum(case when pmode=1 then finalamt-partpayment else 0 end + case when pmode1=1 then partpayment else 0 end)," & _
                      "[Room Service]=sum(case when pmode=2 then finalamt else 0 end)," & _
                      "[Bill.Rec]=sum(case when pmode=3 then finalamt-partpayment else 0 end + case when pmode1=3 then partpayment else 0 end)," & _
                      "[GL.Account]=sum(case when pmode=4 then finalamt-partpayment else 0 end + case when pmode1=4 then partpayment else 0 end)," & _
                      "[Credit Card]=sum(case when pmode=5 then finalamt-partpayment else 0 end + case when pmode1=5 then partpayment else 0 end)," & _
                      "[Complementary]=sum(case when pmode=6 then finalamt-partpayment else 0 end + case when pmode1=6 then partpayment else 0 end)," & _
                      "[CouponSale]=sum(isnull(ppcouponamt,0))," & _
                      "[Total]=sum(finalamt+isnull(ppcouponamt,0)) " & _
                      " from kithist1 " & _
                      " where " & whr & "datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') " & _
                      "and outlet = " & Str(g_outlet) & _
                      " group by datediff(d,'1/1/90',txndt) order by datediff(d,'1/1/90',txndt) "
        End If
        ' The report viewer opened from ButtonPrintWin reads this query text.
        G_Cry.Crystr = SQL
        Call ExecuteSQLDs(DS, SQL, "dgv1", 10000000, 0, "org")
        Dim tot(7) As Decimal
        Dim q As Integer
        ' Columns 1 to 8 (Cash Sales through Total) add into tot(0) to tot(7), and column 0 is the
        ' date text. Each cell is converted to Decimal as it is added.
        For q = 0 To DS.Tables("dgv1").Rows.Count - 1
            For p As Integer = 0 To 7
                tot(p) += DS.Tables("dgv1").Rows(q)(p + 1)
            Next
        Next
        ' The new row gets only its first column, the label. The loop below fills the numbers into
        ' that same row, which is now the last one.
        DS.Tables("dgv1").Rows.Add("Totals : ")
        For q = 0 To 7
            DS.Tables("dgv1").Rows(DS.Tables("dgv1").Rows.Count - 1)(q + 1) = tot(q)
        Next
        DGV1.DataSource = DS.Tables("dgv1")
        ' The last grid row is the totals row. DGV1_SelectionChanged also relies on this row being
        ' last and leaves it out.
        DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan
        ' Indexes 1 to 8 are the numeric columns, so they are right-aligned with two decimals.
        For q = 1 To 8
            DGV1.Columns(q).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(q).DefaultCellStyle.Format = "#0.00"
        Next

        ' This query has the same filters but no grouping, so it returns one row: the sum of
        ' room-service bills with split F or C over the whole period. The figure is shown in both
        ' checkbox modes, even though unticked mode already counts it inside Room Service.
        SQL = "select rc=sum(case when pmode=2 and split in ('F','C') then finalamt else 0 end) from kithist1 " & _
                     " where " & whr & "datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') " & _
                     "and outlet = " & Str(g_outlet)

        Dim DR As DataRow = GetDR(SQL, 0, 1000000)
        If Not IsNothing(DR) Then
            Label3.Text = "Room Complementary : " & Format(GiveNull(DR("rc"), 0, 0), "#0.00")
        Else : Label3.Text = ""
        End If

        ' Scrolls so the last 19 rows, ending with the totals row, are visible. With 30 rows the
        ' first displayed row is 11; with 19 or fewer rows the grid starts at the top.
        DGV1.FirstDisplayedScrollingRowIndex = IIf(DGV1.Rows.Count > 19, DGV1.Rows.Count - 19, 0)

        ButtonPrintWin.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ButtonGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Call [Generate]()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub


    Private Sub Frm_F12Total_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_F12Total_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_F12Total_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The outlet list goes into the same DataSet as the report, in table "outlet". Each item
        ' keeps olname for display, ocode for the filter and cocode for printing.
        ExecuteSQLDs(DS, "select * from co_rest_ol order by olname", "outlet", 10000000, 0, "org")
        Me.ComboBoxOutlets.DataSource = DS.Tables("outlet")
        Me.ComboBoxOutlets.DisplayMember = "olname"
        Me.ComboBoxOutlets.ValueMember = "ocode"
        ' The index from GetCatelog is applied to the outlet combo while Started is still False,
        ' so the change does not trigger a report.
        X1 = GetCatelog(Me, 1, 0)
        SetIndex(ComboBoxOutlets, X1)
        SetIndex(ComboBoxType, 0)
        ' From here on, changes to the combos and CheckBox1 regenerate the report.
        Started = True
    End Sub

    Private Sub ComboBoxOutlets_SelectedIndexChanged(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles ComboBoxOutlets.SelectedIndexChanged
        If Not Started Then Exit Sub
        Generate()
    End Sub

    Private Sub ComboBoxType_SelectedIndexChanged(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles ComboBoxType.SelectedIndexChanged
        If Not Started Then Exit Sub
        Generate()
    End Sub

    Private Sub DGV1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.SelectionChanged
        Dim x As Decimal
        ' Sums the selected cells, skipping the date column (index 0) and the totals row.
        ' Selecting Cash Sales cells of 100 and 50 shows "150.00". The result overwrites the
        ' room-complementary text that Generate put in Label3.
        For q As Integer = 0 To DGV1.SelectedCells.Count - 1
            If DGV1.SelectedCells(q).ColumnIndex > 0 And DGV1.SelectedCells(q).RowIndex < DGV1.Rows.Count - 1 Then
                x += DGV1.SelectedCells(q).Value
            End If
        Next

        Label3.Text = Format(x, "#0.00")
    End Sub

    Private Sub ButtonPrintWin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPrintWin.Click
        ' The print path repeats the permission check for the current start date.
        If Not ReportPermission(Me, ActiveDPNet1.DP1.Value, 0) Then Return
        ' SelectedItem is a DataRowView of the "outlet" table, so cocode comes from the outlet's
        ' co_rest_ol row.
        DRV = ComboBoxOutlets.SelectedItem
        G_Cry.CryCompany = DRV("cocode")
        G_Cry.CryTitle = "Sales Report for the period from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        ' The viewer opens modally and reads these G_Cry values along with the Crystr text that
        ' Generate stored.
        G_Cry.CryNo = 27
        G_Cry.CryPara1 = ComboBoxOutlets.Text.Trim
        My.Forms.Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Not Started Then Exit Sub
        [Generate]()
    End Sub


    ''' <summary>
    ''' Unlike the combo and checkbox handlers, this one has no Started check.
    ''' </summary>
    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        [Generate]()
    End Sub
End Class
