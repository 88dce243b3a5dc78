' Builds a stock-movement report for one store over a date range, giving each item's opening
' stock, issues, purchases, adjustments and closing stock, optionally limited to one department or
' to bills for one issued-to party. On Load the store list is bound, and UpDateDept fills the
' departments and records the store number and company that GenerateNew relies on. GenerateNew
' writes per-item figures into a per-host work table with SELECT INTO, then reads a display query
' and a totals query back from it and flags rows whose figures do not add up. Printing reads the
' same work table, and leaving the form drops it.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_StorePI
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    Dim m_SQL As String
    ''' <summary>
    ''' Started stays False while Load binds the store combo, so selection events fired during
    ''' binding do nothing.
    ''' </summary>
    Dim SQL2 As String, Started As Boolean, m_StoreNo As Integer, m_FY As Integer
    ''' <summary>
    ''' Name of the work table. GenerateNew sets it, and the print and close handlers use it.
    ''' </summary>
    Dim m_Temp As String
    Dim m_Company As Integer
    Sub GenerateNew()
        LabelWait.Visible = True
        Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait label and cursor repaint before the long queries block the UI
        ' thread.
        Application.DoEvents()
        Label4.Text = "Processing........."
        Dim Secs1 As Integer = Seconds(), Secs2 As Integer, Category As Integer
        ' m_SQL is the WHERE fragment on storeitems. With store 3 and department 7 it becomes "
        ' storeno = 3 and storedept=7".
        If CheckBox1.Checked Then
            Category = ComboBoxCategory.SelectedValue
            m_SQL = " storeno = " & m_StoreNo & " and storedept=" & Category
        Else
            Category = 0
            m_SQL = " storeno = " & m_StoreNo
        End If
        ' The name includes HostID so each machine gets its own table. Any table left from a
        ' previous run under that name is dropped first.
        m_Temp = "xxxSS" & HostID
        DROPfile(m_Temp)
        TempTables(m_Temp)
        ' D0 is the day before the start date. Stock at the end of D0 is the opening balance for
        ' D1, and FY1 is the fiscal year of that day.
        Dim D1 As String = "'" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "'"
        Dim D2 As String = "'" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "'"
        Dim D0 As String = "'" & FormatDate(DateAdd("d", -1, ActiveDPNet1.DP1.Value), "dd MMM yyyy") & "'"
        Dim FY1 As Integer = GetFY(m_Company, ActiveDPNet1.DP1.Value.AddDays(-1), ""), FY2 As Integer = GetFY(m_Company, ActiveDPNet1.DP2.Value, "")
        If Not CheckBox2.Checked Then
            ' amttyp 'D' with adjust 'N' counts as an issue, 'C' as a purchase, and adjust 'Y' as
            ' an adjustment. Each quantity is divided by luperhu, and the luperhu<>0 filter keeps
            ' that division defined.
            SQL = "select iname,huname,rate,cast(dbo.getstockfast(ctrlno," & D0 & "," & FY1 & ")/luperhu as decimal(18,3)) opgstk "
            ' Comparing day counts from a fixed base date ignores time of day. A transaction at
            ' 14:30 on the end date has the same count as D2 and is included.
            SQL += ",cast(isnull((select sum(qty) from storehist where ctrlno=storeitems.ctrlno and amttyp='D' and adjust='N' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90'," & D1 & ") and datediff(d,'1/1/90'," & D2 & ")) ,0)/luperhu  as decimal(14,2)) issue"
            SQL += ", cast(isnull((select sum(qty) from storehist where ctrlno=storeitems.ctrlno and amttyp='C' and adjust='N' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90'," & D1 & ") and datediff(d,'1/1/90'," & D2 & ")) ,0)/luperhu  as decimal(14,2)) purchase"
            SQL += ", cast(isnull((select sum(qty) from storehist where ctrlno=storeitems.ctrlno and amttyp='D' and adjust='Y' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90'," & D1 & ") and datediff(d,'1/1/90'," & D2 & ")) ,0)/luperhu  as decimal(14,2)) dradj,"
            ' Values are qty*rate less damt, scaled by luperhu like the quantities.
            SQL += " cast(isnull((select sum((qty*rate)-damt) from storehist where ctrlno=storeitems.ctrlno and amttyp='D' and adjust='N' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90'," & D1 & ") and datediff(d,'1/1/90'," & D2 & ")) ,0)/luperhu  as decimal(14,2)) issuevalue,"
            SQL += " cast(isnull((select sum((qty*rate)-damt) from storehist where storehist.ctrlno=storeitems.ctrlno and amttyp='C' and adjust='N' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90'," & D1 & ") and datediff(d,'1/1/90'," & D2 & ")) ,0)/luperhu  as decimal(14,2)) purchasevalue,"
            SQL += "cast(isnull((select sum(qty) from storehist where ctrlno=storeitems.ctrlno and amttyp='C' and adjust='Y' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90'," & D1 & ") and datediff(d,'1/1/90'," & D2 & ")) ,0)/luperhu  as decimal(14,2)) cradj,clostk=cast(dbo.getstockfast(ctrlno," & D2 & "," & FY2 & ")/luperhu as decimal(18,3)) "
            SQL += " into " & m_Temp & " from storeitems where luperhu<>0  and " & m_SQL & " order by iname "
        Else
            ' Val turns non-numeric text in the two number boxes into 0.
            Dim S1 As String = " AND ISSUEDTOTYPE=" & Val(TbNumber1.Text) & " AND ISSUEDTOCODE=" & Val(TbNumber2.Text)
            ' Each fragment picks bills of one kind for the chosen party within the range. History
            ' rows are then matched by bill number rather than by their own date.
            Dim IssD As String = " bctrlno in (select bctrlno from storebills where amttyp='D' and adjust='N' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90'," & D1 & ") and datediff(d,'1/1/90'," & D2 & ")" & S1 & ")"
            Dim IssC As String = " bctrlno in (select bctrlno from storebills where amttyp='C' and adjust='N' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90'," & D1 & ") and datediff(d,'1/1/90'," & D2 & ")" & S1 & ")"
            Dim IssDr As String = " bctrlno in (select bctrlno from storebills where amttyp='D' and adjust='Y' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90'," & D1 & ") and datediff(d,'1/1/90'," & D2 & ")" & S1 & ")"
            Dim IssCr As String = " bctrlno in (select bctrlno from storebills where amttyp='D' and adjust='Y' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90'," & D1 & ") and datediff(d,'1/1/90'," & D2 & ")" & S1 & ")"
            SQL = "select iname,huname,rate,cast(dbo.getstockfast(ctrlno," & D0 & "," & FY1 & ",0)/luperhu as decimal(10,2)) opgstk ,"
            SQL += " cast(isnull((select sum(qty)      from storehist where ctrlno=storeitems.ctrlno and " & IssD & " ) ,0)/luperhu  as decimal(14,2)) issue,"
            SQL += " cast(isnull((select sum(qty)      from storehist where ctrlno=storeitems.ctrlno and " & IssC & " ) ,0)/luperhu  as decimal(14,2)) purchase, "
            SQL += " cast(isnull((select sum(qty)      from storehist where ctrlno=storeitems.ctrlno and " & IssDr & " ) ,0)/luperhu  as decimal(14,2)) dradj,"
            SQL += " cast(isnull((select sum(qty*rate) from storehist where ctrlno=storeitems.ctrlno and " & IssD & " ) ,0)/luperhu  as decimal(14,2)) issuevalue,"
            SQL += " cast(isnull((select sum((qty*rate)-damt) from storehist where ctrlno=storeitems.ctrlno and " & IssC & " ) ,0)/luperhu  as decimal(14,2)) purchasevalue,"
            SQL += " cast(isnull((select sum(qty)      from storehist where ctrlno=storeitems.ctrlno and " & IssCr & " ) ,0)/luperhu  as decimal(14,2)) cradj,"
            SQL += "  into " & m_Temp & " from storeitems where luperhu<>0  and " & m_SQL & " order by iname "
        End If

        ExecuteSQL(SQL, 0, 999999999, "org")
        ' clostk is overwritten without adjustments. With opening 10, purchase 5, issue 3, cradj 1
        ' and dradj 2, clostk becomes 12, while the grid's Closing Stock shows 11.
        ExecuteSQL("update " & m_Temp & " set clostk= cast(opgstk+purchase-issue as numeric(18,3))", 0, 999999999, "org")
        ' Column aliases here are the names used later for cell lookups. Items with no opening
        ' stock and no movement are left out.
        SQL2 = "select iname as [Name of the Stock Item],huname as Unit,opgstk as [Opening Stock],issue as [Quantity Issued],cast((issuevalue) as decimal(10,2)) as [Value Issued]" & _
            ",purchase as [Quantity Purchased],cast((purchasevalue) as decimal(10,2)) as [Value Purchased], cast(dradj as decimal(10,2)) as [Quantity Adjusted (Reduced)]" & _
            ",cast (cradj as decimal(10,2)) as [Quantity Adjusted (Increased)],opgstk+purchase-issue+cradj-dradj as [Closing Stock],cast((opgstk+purchase-issue+cradj-dradj)*rate as decimal(14,2)) as [Closing Stock Value]" & _
            " from " & m_Temp & " where opgstk <> 0 or cradj <> 0 or purchase <> 0 or issue <> 0 or dradj <>0"

        'Show in the view
        Dim dra As SqlDataAdapter
        Using CN As New SqlConnection(CnString)
            CN.Open()
            dra = New SqlDataAdapter(SQL2, CN)
            DSClear(DS, "dgv1")
            dra.Fill(DS, "dgv1")
            ' Totals cover every row of the work table, including rows the display filter hides.
            ' Quantities are converted to money by multiplying by rate.
            Dim CMD As New SqlCommand("select sum(opgstk*rate) ostk, sum(purchaseVALUE) cr, sum(issueVALUE) dr, sum((opgstk+purchase-issue+cradj-dradj)*rate) stk, sum(cradj*rate) cradj, sum(dradj*rate) dradj from " & m_Temp, CN)
            dra.SelectCommand = CMD
            DSClear(DS, "rsc")
            dra.Fill(DS, "rsc")

            ' An aggregate query without GROUP BY always returns one row, even for an empty table.
            ' Its sums are then NULL, which GiveNull handles for ostk and stk.
            Dim DRS As DataRow = DS.Tables("rsc").Rows(0)
            If DS.Tables("dgv1").Rows.Count > 0 Then
                ' The totals row is added only when data rows exist. It starts with just the
                ' label, and the other cells are filled by column name.
                DS.Tables("dgv1").Rows.Add(New Object() {"Totals"})
                DS.Tables("dgv1").Rows(DS.Tables("dgv1").Rows.Count - 1).Item("Opening Stock") = Format(GiveNull(DRS.Item("ostk"), 0, 0), "#0.00")
                DS.Tables("dgv1").Rows(DS.Tables("dgv1").Rows.Count - 1).Item("Value Purchased") = Format(DRS.Item("cr"), "#0.00")
                DS.Tables("dgv1").Rows(DS.Tables("dgv1").Rows.Count - 1).Item("Value Issued") = Format(DRS.Item("dr"), "#0.00")
                DS.Tables("dgv1").Rows(DS.Tables("dgv1").Rows.Count - 1).Item("Quantity Adjusted (Reduced)") = Format(DRS.Item("dradj"), "#0.00")
                DS.Tables("dgv1").Rows(DS.Tables("dgv1").Rows.Count - 1).Item("Quantity Adjusted (Increased)") = Format(DRS.Item("cradj"), "#0.00")
                DS.Tables("dgv1").Rows(DS.Tables("dgv1").Rows.Count - 1).Item("Closing Stock Value") = Format(GiveNull(DRS.Item("stk"), 0, 0), "#0.00")
            End If
            DGV1.DataSource = DS.Tables("dgv1")
            If DGV1.Rows.Count > 0 Then
                ' When data exists, the last grid row is the totals row, and it is highlighted.
                DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
            End If
            CN.Close()
        End Using
        Dim C1 As Integer
        C1 = 0
        ' The loop stops one row short so the totals row is skipped. For opening 10, purchased 5,
        ' issued 3, reduced 2 and increased 1, the expected closing stock is 11. Both sides are
        ' rounded to 2 places, and mismatching rows are counted and turned red.
        For X As Integer = 0 To DGV1.Rows.Count - 2
            If Math.Round(GiveNull(DGV1.Rows(X).Cells("Closing Stock").Value, 0, 0), 2) <> Math.Round(GiveNull(DGV1.Rows(X).Cells("Opening Stock").Value, 0, 0) + DGV1.Rows(X).Cells("Quantity Purchased").Value - DGV1.Rows(X).Cells("Quantity Issued").Value - DGV1.Rows(X).Cells("Quantity Adjusted (Reduced)").Value + DGV1.Rows(X).Cells("Quantity Adjusted (Increased)").Value, 2) Then
                C1 += 1 : DGV1.Rows(X).DefaultCellStyle.ForeColor = Color.Red
            Else
                DGV1.Rows(X).DefaultCellStyle.ForeColor = Color.Black
            End If
        Next
        ' Columns from index 2 onward hold numbers, so they are right-aligned.
        DGV1.Columns(0).Width = 180
        DGV1.Columns(1).Width = 60
        For X As Integer = 2 To DGV1.Columns.Count - 1
            DGV1.Columns(X).Width = 80
            DGV1.Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Next
        ' Label3 is written only when mismatches exist, so a clean run leaves its earlier text
        ' unchanged.
        If C1 > 0 Then Label3.Text = "There are " & C1 & " items having inconsistant stock details. Please rewrite"
        Secs2 = Seconds()
        ' Elapsed time is measured from Secs1, taken at the start.
        Label4.Text = "Process Time : " & Sec2Time(Secs2 - Secs1)
        ButtonPrint.Enabled = True
        DGVShowLast(DGV1)
        DGV1.Focus()
        LabelWait.Visible = False
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reads the selected store's row to get its company and current fiscal year, then reloads that
    ''' store's departments. A department's ctrlno becomes the storedept filter in GenerateNew.
    ''' </summary>
    Sub UpDateDept()
        If Not Started Then Exit Sub
        m_StoreNo = ComboBoxStores.SelectedValue
        DRV = ComboBoxStores.SelectedItem
        m_Company = DRV.Item("company")
        m_FY = GetFY(DRV.Item("company"), Now, "")
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim dr As New SqlDataAdapter("select * from storedept where storeno=" & ComboBoxStores.SelectedValue & " order by name", CN)
            ' Clearing and refilling the existing table keeps the combo's binding to the same
            ' DataTable.
            If DS.Tables.Contains("dept") Then DS.Tables("dept").Clear()
            dr.Fill(DS, "dept")
            With ComboBoxCategory
                .DataSource = DS.Tables("dept")
                .DisplayMember = "name"
                .ValueMember = "ctrlno"
                If .Items.Count > 0 Then ComboBoxCategory.SelectedIndex = 0
            End With
            CN.Close()
        End Using
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        ' Drops the work table before closing. FormClosed drops it again.
        DROPfile(m_Temp)
        Me.Close()
    End Sub

    Private Sub Frm_StorePI_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_StorePI_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DROPfile(m_Temp)
        Me.Dispose()
    End Sub

    Private Sub Frm_StorePI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default range runs from one month ago to today.
        ActiveDPNet1.DP1.Value = Today.AddMonths(-1)
        ActiveDPNet1.DP2.Value = Today
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim dr As New SqlDataAdapter("select * from store order by storename", CN)
            dr.Fill(DS, "store")
            With ComboBoxStores
                .DataSource = DS.Tables("store")
                .DisplayMember = "storename"
                .ValueMember = "storeno"
                If .Items.Count > 0 Then ComboBoxStores.SelectedIndex = 0
            End With
            CN.Close()
        End Using
        ' Started is set only after binding, so the SelectedIndexChanged raised during binding
        ' exits early. Departments are then loaded explicitly.
        Started = True
        UpDateDept()
    End Sub

    Private Sub ComboBoxStores_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStores.SelectedIndexChanged
        If Not Started Then Exit Sub
        UpDateDept()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        GenerateNew()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The department label and combo appear only while the department filter is on.
        Label1.Visible = CheckBox1.Checked
        ComboBoxCategory.Visible = CheckBox1.Checked
    End Sub


    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        ' G_Cry carries the report settings that Frm_Cry_ReportViewer reads. Crystr queries the
        ' work table from the last GenerateNew run.
        With G_Cry
            .CryNo = 33
            .CryTitle = ComboBoxStores.Text
            .CryPara1 = "Period From " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            ' Rows whose movement and stock fields sum to zero are left out of the printed report.
            .Crystr = "select iname,huname,opgstk,issue as debits,issuevalue drvalue,purchase as credits,purchasevalue crvalue,dradj,cradj,clostk,clostk*rate as stkvalue from " & m_Temp & " where opgstk+purchase+issue+dradj+cradj+clostk <> 0  order by iname"
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub LabelWait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelWait.Click
        ' Lets the user dismiss the wait label by clicking it.
        LabelWait.Visible = False
    End Sub


End Class
