' Builds a sales-tax report over a date range for one channel's outlets, both on screen and as a
' printed report. Load fills the channel combo and outlet list, and a channel change refills the
' outlet list through FillLV. GenerateData and ButtonPrint_Click each copy the matching bill lines
' into a temporary table. They then run per-day, per-tax-rate and per-GST-rate summaries over it.
' The on-screen path binds the results to three grids, while the print path hands them to the
' report viewer through G_Cry. The shared DataSet DS keeps the channel list and grid tables alive
' between clicks. Text comparison mode makes string comparisons in this file, such as the
' empty-outlet-list test, case-insensitive.
Option Compare Text

Public Class Frm_SaleTax
    Dim SQL As String
    Dim SQL1 As String
    Dim SQL2 As String
    ''' <summary>
    ''' Shared by Load (table "channel") and GenerateData ("grid1" to "grid3"), so the grid tables
    ''' persist and are cleared before each refill.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    ''' <summary>
    ''' Set only after the channel combo is bound in Load, so the SelectedIndexChanged events raised
    ''' during binding do nothing.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Holds the text placed inside "outlet in (...)": either a comma-joined list of checked outlet
    ''' codes or a subquery selecting every outlet code of the channel.
    ''' </summary>
    Dim m_StrOL As String
    Dim RCode As Integer

    ''' <summary>
    ''' Lists the outlets of the selected channel, putting the outlet name in the item text and the
    ''' code in sub-item 1, which the report methods read back.
    ''' </summary>
    Sub FillLV()
        SQL = "select * from outlet where channel=@channel"
        Dim itmT As ListViewItem
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim CMD As New SqlClient.SqlCommand(SQL, CN)
            ' The channel value is sent as a parameter, so this lookup does not splice the combo
            ' value into the SQL text.
            CMD.Parameters.AddWithValue("@channel", ComboBoxChannel.SelectedValue.ToString)
            Dim DR As SqlClient.SqlDataReader
            DR = CMD.ExecuteReader
            ListView1.Items.Clear()
            While DR.Read
                itmT = ListView1.Items.Add(DR("name"))
                itmT.SubItems.Add(DR("code"))
            End While
            CN.Close()
        End Using
    End Sub

    Sub GenerateData()
        ' A false ReportPermission result for the start date aborts before any cursor change or
        ' table work.
        If ReportPermission(Me, ActiveDPNet1.DP1.Value, 0) = False Then Exit Sub
        Cursor = Cursors.WaitCursor
        ' The temporary table name is a fixed prefix plus RandFile's result, and it is cleared
        ' with DROPfile before the SELECT INTO, which needs the target name free.
        Dim TmpKot As String = "XXXKH" & RandFile()
        DROPfile(TmpKot)
        TempTables(TmpKot)
        Dim StrMD As String
        Dim StrJoin As String
        RCode = Val(ComboBoxChannel.SelectedValue.ToString)
        ' With outlet selection on, only checked items count; with it off, every outlet in the
        ' channel is used through a subquery.
        If CheckBoxOutlet.Checked = True Then
            m_StrOL = ""
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Checked = True Then
                    m_StrOL = m_StrOL & ListView1.Items(i).SubItems(1).Text & ","
                End If
            Next
            If m_StrOL = "" Then
                MsgBox("Select outlet(s) for generating the report")
                Cursor = Cursors.Default
                Exit Sub
            Else
                ' Drops the trailing comma, so checked codes 3 and 7 give "3,7," and then "3,7".
                m_StrOL = Mid(m_StrOL, 1, Len(m_StrOL) - 1)
            End If
        Else
            m_StrOL = "select code from outlet where channel=" & RCode
        End If
        ' Dates are compared as whole-day counts from a fixed base, so the time of day in txndt
        ' does not affect inclusion, and both ends of the range are inclusive. Bills with pmode 6
        ' or a split value outside Y, N and blank are left out.
        StrJoin = " where split in ('Y','N',' ') and pmode <> 6 and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and outlet in (" & m_StrOL & ")"
        ' Copies every item line of the qualifying bills into the temporary table, adding the
        ' header's stset, vatonst and vatonsc flags to each line so later sums can test them
        ' without joining back.
        ExecuteSQL("select *,(select stset from kithist1 where kithist1.bno=kithist.bno) stset,(select vatonst from kithist1 where kithist1.bno=kithist.bno) vatonst,(select vatonsc from kithist1 where kithist1.bno=kithist.bno) vatonsc " _
        & " into " & TmpKot & " from kithist where bno in (select bno from kithist1 " & StrJoin & ") ", 0, 999999999, "org")
        ' One row per qualifying bill header: header charges plus the summed line charges.
        ' finalamt is routed to one payment column by pmode (1 cash, 2 rs, 3 br, 4 gl, 5 cr), and
        ' the rest are 0. For example, pmode 3 with finalamt 500 gives br 500. amt sums lines with
        ' a nonzero tax rate, and amt1 sums zero-rate lines. st1 and sc1 keep only tax and charges
        ' whose header flag is 1.
        StrMD = "select stset,isnull(ppcouponamt,0) ppcouponamt,bno,txndt,roamt,scamt+(select sum(sc) from " & TmpKot & " kithist " _
        & " where kithist.bno=kithist1.bno) scamt,servicetax+(select sum(st) from " & TmpKot & " kithist " _
        & " where kithist.bno=kithist1.bno) servicetax ,(select sum(isnull(st,0)+isnull(cess,0)) from " & TmpKot & " kithist where kithist.bno=kithist1.bno and vatonst=1) st1,(select sum(isnull(sc,0)) from " & TmpKot & " kithist where kithist.bno=kithist1.bno and vatonsc=1) sc1 " _
        & " ,cess + (select sum(cess) from " & TmpKot & " kithist " _
        & " where kithist.bno=kithist1.bno) cess,case when pmode = 1 then finalamt else 0 end cash,case when pmode = 2 then case when split not in ('F','C') then finalamt else 0 end else 0 end rs,case when pmode = 3 then finalamt else 0 end br,case when pmode = 4 then finalamt else 0 end gl,case when pmode = 5 then finalamt else 0 end cr" _
        & ",(select sum((qty*rate)) from " & TmpKot & " kithist where kithist.bno=kithist1.bno and strate<>0) amt ,isnull((select sum(qty*rate) from " & TmpKot & " kithist where kithist.bno=kithist1.bno and strate=0),0) amt1 " _
        & ",(select sum(tax) from " & TmpKot & " kithist where kithist.bno=kithist1.bno) tax , (select sum(discount) from " & TmpKot & " kithist where kithist.bno=kithist1.bno) discount,datediff(d,'1/1/2010',txndt) ddf , finalamt from  kithist1 "
        ' The same filter used for the temporary table restricts the headers, keeping both sides
        ' on the same bill set.
        StrMD = StrMD + StrJoin
        If CheckBox1.Checked = True Then
            ' Groups bill rows by day number ddf, showing the earliest txndt in style 106. With a
            ' single grouping column, the cube adds one extra row summing every day.
            SQL = "select convert(varchar(20),min([Txndt]),106) [Txn.Date],[Cash]=cast(sum(cash) as decimal(12,2)),[Room Ser.]=cast(sum(rs) as decimal(12,2)) " _
            & ",[Bill Rec.]=cast(sum(br) as decimal(12,2)),[GL.Ac]=cast(sum(gl) as decimal(12,2)),[Cr.Card]=cast(sum(cr) as decimal(12,2)),Couponsale=sum(ppcouponamt),[Taxable Sale Amt]= cast(sum(amt) as decimal(12,2)),[Taxable Service Tax]=sum(isnull(st1,0)),[Taxable Service Chgs]=sum(isnull(sc1,0)),[Non Taxable]=cast(sum(amt1) as decimal(12,2)),[Sale Tax]=cast(sum(tax) as decimal(12,2)),[Ser.Chgs]=cast(sum(scamt) as decimal(12,2)),"
            SQL = SQL & "[Round Off]=cast(sum(roamt) as decimal(12,2)),[Discount]=cast(sum(discount) as decimal(12,2)),[Service Tax]=cast(sum(servicetax) as decimal(12,2)),[CESS]=cast(sum(cess) as decimal(12,2)),[Final Amount]=cast(sum(finalamt+ppcouponamt) as decimal(12,2)) from (" _
            & StrMD _
            & ") b group by ddf with cube"
        Else
            SQL = "select convert(varchar(20),min([Txndt]),106) [Txn.Date],[Cash]=cast(sum(cash) as decimal(12,2)),[Room Ser.]=cast(sum(rs) as decimal(12,2)) " _
            & ",[Bill Rec.]=cast(sum(br) as decimal(12,2)),[GL.Ac]=cast(sum(gl) as decimal(12,2)),[Cr.Card]=cast(sum(cr) as decimal(12,2)),Couponsale=sum(ppcouponamt),[Taxable Sale Amt]= cast(sum(amt-case when stset=1 then discount else 0 end) as decimal(12,2)),[Taxable Service Tax]=sum(isnull(st1,0)),[Taxable Service Chgs]=sum(isnull(sc1,0)),[Non Taxable]=cast(sum(amt1) as decimal(12,2)),[Sale Tax]=cast(sum(tax) as decimal(12,2)),[Ser.Chgs]=cast(sum(scamt) as decimal(12,2)),"
            ' Final Amount adds the coupon amount back onto finalamt for each day.
            SQL = SQL & "[Round Off]=cast(sum(roamt) as decimal(12,2)),[Discount]=cast(sum(discount) as decimal(12,2)),[Service Tax]=cast(sum(servicetax) as decimal(12,2)),[CESS]=cast(sum(cess) as decimal(12,2)),[Final Amount]=cast(sum(finalamt+ppcouponamt) as decimal(12,2)) from (" _
            & StrMD _
            & ") b group by ddf with cube"
        End If
        ' Per-tax-rate summary straight from the line table. Total taxable adds flagged tax and
        ' charges to the sale amount: 100 of sales plus st 5 and cess 1 with vatonst=1, and sc 10
        ' with vatonsc=0, gives 106.
        If CheckBox1.Checked = True Then
            SQL1 = "select convert(varchar(20),strate) as [Sales Tax Rate],sum(qty*rate) as [Taxable Sale Amount],sum(case when vatonst=1 then st+Cess else 0 end) as [Taxable Service Tax],sum(case when vatonsc=1 then sc else 0 end) as [Taxable Service Chgs], sum((qty*rate) + case when vatonst=1 then st+Cess else 0 end  + case when vatonsC=1 then sC else 0 end) as [Total Taxable Amount] , sum(tax) [Tax Amount]  from " & TmpKot & " aa group by strate with cube"
        Else
            SQL1 = "select convert(varchar(20),strate) as [Sales Tax Rate],sum((qty*rate)-case when stset=1 then discount else 0 end) as [Taxable Sale Amount],sum(case when vatonst=1 then st+Cess else 0 end) as [Taxable Service Tax],sum(case when vatonsc=1 then sc else 0 end) as [Taxable Service Chgs], sum((qty*rate) + case when vatonst=1 then st+Cess else 0 end + case when vatonsC=1 then sC else 0 end - case when stset=1 then discount else 0 end) as [Total Taxable Amount] , sum(tax) [Tax Amount]  from " & TmpKot & " aa group by strate with cube"
        End If
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim DA As New SqlClient.SqlDataAdapter(SQL, CN)
            ' Fill appends to an existing table, so the old rows are cleared first to keep
            ' repeated generations from piling up.
            If DS.Tables.Contains("grid1") Then DS.Tables("grid1").Clear()
            DA.Fill(DS, "grid1")
            With DS.Tables("grid1")
                If .Rows.Count > 0 Then
                    ' The last row is treated as the cube's grand-total row and its date cell is
                    ' replaced with "Total".
                    .Rows(.Rows.Count - 1).Item("txn.date") = "Total"
                End If
            End With
            Grid1.DataSource = DS.Tables("grid1")
            ' Starts at 1 so the date column keeps its default alignment and format.
            For I As Integer = 1 To Grid1.Columns.Count - 1
                Grid1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Grid1.Columns(I).Width = 75
                Grid1.Columns(I).DefaultCellStyle.Format = "#0.00"
            Next
            Grid1.Columns("Taxable Sale Amt").Width = 90
            Grid1.Columns("Taxable Service Tax").Width = 90
            Grid1.Columns("Taxable Service Chgs").Width = 90
            Grid1.Columns("Final Amount").Width = 90
            Grid1.Columns("Round Off").Width = 60
            Grid1.Columns(0).Width = 70

            ' The same adapter and open connection are reused with a new select command for the
            ' rate table.
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQL1, CN)
            DA.SelectCommand = command
            If DS.Tables.Contains("grid2") Then DS.Tables("grid2").Clear()
            DA.Fill(DS, "grid2")
            Grid2.DataSource = DS.Tables("grid2")
            ' Widths are set by position, matching the six columns SQL1 returns.
            Grid2.Columns(0).Width = 50
            Grid2.Columns(1).Width = 90
            Grid2.Columns(2).Width = 80
            Grid2.Columns(3).Width = 80
            Grid2.Columns(4).Width = 90
            Grid2.Columns(5).Width = 80
            For I As Integer = 0 To Grid2.Columns.Count - 1
                Grid2.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If I > 0 Then Grid2.Columns(I).DefaultCellStyle.Format = "#0.00"
                Grid2.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            CN.Close()
            ' Renaming the last row after binding still updates the grid, because it shows this
            ' DataTable directly.
            With DS.Tables("grid2")
                If .Rows.Count > 0 Then
                    .Rows(.Rows.Count - 1).Item("Sales Tax Rate") = "Total"
                End If
            End With

            '========GST==============================================
        End Using
        ' The temporary table is dropped once both queries that read it have run, since the GST
        ' query reads kithist directly.
        DROPfile(TmpKot)
        ' Each line's taxable value is qty*rate minus its discount, and getgstrater's result for
        ' the bill's outlet, line amount and date becomes the grouping key.
        SQL2 = "select (qty*rate)-discount taxable,st ,dbo.getgstrater((select outlet from kithist1 where kithist1.bno=kithist.bno),qty*rate,(select txndt from kithist1 where kithist1.bno=kithist.bno),0) gstrate from kithist where bno in ( select bno from kithist1 " & StrJoin & ")"
        SQL2 = "  select sum(taxable) taxable,GSTRAte strate,sum(st) stamt from (" & SQL2 & ") a group by gstrate"
        ExecuteSQLDs(DS, SQL2, "grid3", 10000000, 0, "org")
        GRID3.DataSource = DS.Tables("grid3")

        '==================GST================================

        Grid1.Columns("Service Tax").HeaderText = GetTaxNameR(Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy"), 0, "sttabler")
        ' Together with the line above, renames the tax and cess headers to the names GetTaxNameR
        ' and GetCessNameR return for the start date.
        Grid1.Columns.Item("CESS").HeaderText = GetCessNameR(Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy"), 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        GenerateData()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the form is maximized again whenever it regains focus.
    ''' </summary>
    Private Sub Frm_SaleTax_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

    Private Sub Frm_SaleTax_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_SaleTax_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Removes bill headers whose date is more than one day boundary in the past and that have
        ' no item lines in kithist.
        ExecuteSQL("delete  from kithist1 where datediff(d,txndt,getdate()) > 1 and  bno not in (select bno from kithist where bno=kithist1.bno)", 0, 999999999, "org")
        Using cn As New SqlClient.SqlConnection(CnString)
            cn.Open()
            Dim da As New SqlClient.SqlDataAdapter("select * from restco order by name", cn)
            ' The combo's display is the channel name, and its value is the channel column read by
            ' FillLV and the report methods.
            da.Fill(DS, "channel")
            ComboBoxChannel.DataSource = DS.Tables("channel")
            ComboBoxChannel.DisplayMember = "name"
            ComboBoxChannel.ValueMember = "channel"
            cn.Close()
            Started = True
            ' The index returned by GetCatelog is applied only when it is not past the last item;
            ' otherwise binding's default selection stays.
            Dim CC As Integer = GetCatelog(Me, 1, 0)
            If CC > ComboBoxChannel.Items.Count - 1 Then
            Else
                ComboBoxChannel.SelectedIndex = CC
            End If
            ' Called explicitly because the selection change above happens while the combo is
            ' already bound, and the list must match the final channel.
            FillLV()
        End Using
    End Sub

    Private Sub ComboBoxChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxChannel.SelectedIndexChanged
        If Started = False Then Exit Sub
        ' Saves the new selection with SetCatelog so the next Load can restore it, then reloads
        ' the outlet list for that channel.
        SetCatelog(Me, 1, ComboBoxChannel.SelectedIndex, "NIL")
        FillLV()
    End Sub

    Private Sub CheckBoxOutlet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxOutlet.CheckedChanged
        ' Hiding the list also signals that all outlets of the channel are used.
        ListView1.Visible = CheckBoxOutlet.Checked
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        If ReportPermission(Me, ActiveDPNet1.DP1.Value, 0) = False Then Exit Sub
        ' Keeps the selected channel row so its company column can pick the logo for the print
        ' header.
        DRV = ComboBoxChannel.SelectedItem
        Dim tmp As String = "XXXprintKH" & RandFile()
        DROPfile(tmp)
        TempTables(tmp)

        Cursor = Cursors.WaitCursor
        RCode = Val(ComboBoxChannel.SelectedValue.ToString)
        Dim StrMD As String
        Dim StrJoin As String = " where split in ('Y','N',' ') and pmode <> 6 and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"
        Dim myStr As String
        Dim dsPrint As DataSet
        If CheckBoxOutlet.Checked = True Then
            m_StrOL = ""
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Checked = True Then
                    m_StrOL = m_StrOL & ListView1.Items(i).SubItems(1).Text & ","
                End If
            Next
            If m_StrOL = "" Then
                MsgBox("Select outlet(s) for generating the report")
                Cursor = Cursors.Default
                Exit Sub
            Else
                m_StrOL = Mid(m_StrOL, 1, Len(m_StrOL) - 1)
            End If
        Else
            m_StrOL = "select code from outlet where channel=" & RCode
        End If
        StrJoin = " where split in ('Y','N',' ') and pmode <> 6 and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and outlet in (" & m_StrOL & ")"
        ' Same line copy as on screen, but only stset is carried over; vatonst and vatonsc are
        ' read from the line rows in this path.
        ExecuteSQL("select (select stset from kithist1 a where a.bno=kithist.bno) stset, * into " & tmp & " from kithist where bno in (select bno from kithist1 " & StrJoin & ") ", 0, 999999999, "org")
        ' In unchecked mode, both the taxable and the nontaxable sums subtract the discount for
        ' stset=1 bills. The on-screen non-taxable column subtracts nothing.
        If CheckBox1.Checked = True Then
            ' taxablest and taxablesc count only lines with a nonzero rate whose flag is 1, and
            ' isnull turns bills with no such lines into 0.
            myStr = "(select sum(qty*rate) from " & tmp & " kithist where kithist.bno=kithist1.bno and strate<>0) as taxable,isnull((select sum(isnull(st,0)+isnull(cess,0)) from " & tmp & " kithist where kithist.bno=kithist1.bno and strate<>0 and vatonst=1),0) taxablest,isnull((select sum(isnull(sc,0)) from " & tmp & " kithist where kithist.bno=kithist1.bno and strate<>0 and vatonsc=1),0) taxablesc"
            StrMD = "select isnull(ppcouponamt,0) ppcouponamt,bno,txndt,roamt,scamt+(select sum(sc) from " & tmp & " kithist " _
            & " where kithist.bno=kithist1.bno) scamt,servicetax+(select sum(st) from " & tmp & " kithist " _
            & " where kithist.bno=kithist1.bno) servicetax ,cess + (select sum(cess) from " & tmp & " kithist " _
            & " where kithist.bno=kithist1.bno) cess,case when pmode = 1 then finalamt else 0 end cash,case when pmode = 2 then case when split not in ('F','C') then finalamt else 0 end else 0 end rs,case when pmode = 3 then finalamt else 0 end br,case when pmode = 4 then finalamt else 0 end gl,case when pmode = 5 then finalamt else 0 end cr," _
            & myStr & " ,isnull((select sum(qty*rate) from " & tmp & " " _
            & " kithist where kithist.bno=kithist1.bno and strate=0),0) nontaxable ,(select sum(tax) from " & tmp & " kithist" _
            & " where kithist.bno=kithist1.bno) tax , (select sum(discount) from " & tmp & " kithist" _
            & " where kithist.bno=kithist1.bno) discount,datediff(d,'1/1/2010',txndt) ddf , finalamt from  kithist1 "
        Else
            myStr = "(select sum((qty*rate)-case when stset=1 then discount else 0 end) from " & tmp & " kithist where kithist.bno=kithist1.bno and strate<>0) as taxable,isnull((select sum(isnull(st,0)+isnull(cess,0)) from " & tmp & " kithist where kithist.bno=kithist1.bno and strate<>0 and vatonst=1),0) taxablest,isnull((select sum(isnull(sc,0)) from " & tmp & " kithist where kithist.bno=kithist1.bno and strate<>0 and vatonsc=1),0) taxablesc"
            StrMD = "select isnull(ppcouponamt,0) ppcouponamt,bno,txndt,roamt,scamt+(select sum(sc) from " & tmp & " kithist " _
            & " where kithist.bno=kithist1.bno) scamt,servicetax+(select sum(st) from " & tmp & " kithist " _
            & " where kithist.bno=kithist1.bno) servicetax ,cess + (select sum(cess) from " & tmp & " kithist " _
            & " where kithist.bno=kithist1.bno) cess,case when pmode = 1 then finalamt else 0 end cash,case when pmode = 2 then case when split not in ('F','C') then finalamt else 0 end  else 0 end rs,case when pmode = 3 then finalamt else 0 end br,case when pmode = 4 then finalamt else 0 end gl,case when pmode = 5 then finalamt else 0 end cr," _
            & myStr & ",isnull((select sum((qty*rate)-case when stset=1 then discount else 0 end) from " & tmp & " kithist where kithist.bno=kithist1.bno and strate=0),0) nontaxable ,(select sum(tax) from " & tmp & " kithist" _
            & " where kithist.bno=kithist1.bno) tax , (select sum(discount) from " & tmp & " kithist" _
            & " where kithist.bno=kithist1.bno) discount,datediff(d,'1/1/2010',txndt) ddf , finalamt from  kithist1 "
        End If

        StrMD = StrMD + StrJoin
        If CheckBoxOutlet.Checked = True Then
            m_StrOL = ""
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Checked = True Then
                    m_StrOL = m_StrOL & ListView1.Items(i).SubItems(1).Text & ","
                End If
            Next
            If m_StrOL = "" Then
                MsgBox("Select outlet(s) for generating the report")
                Exit Sub
            Else
                m_StrOL = Mid(m_StrOL, 1, Len(m_StrOL) - 1)
            End If
            ' Print totals are grouped per day and ordered by date, with no cube row, and an
            ' outlet filter is appended again to the bill query.
            SQL = "select min(txndt) txndt,sum(cash) cash ,sum(ppcouponamt) ppcouponamt,sum(rs) rs,sum(br) br,sum(gl) gl,sum(cr) crcd,sum(taxable) taxable ,sum(taxablest) taxablest,sum(taxablesc) taxablesc,sum(nontaxable) nontaxable,sum(tax) tax,sum(scamt) sc,"
            SQL = SQL & "sum(roamt) roamt,sum(discount) discount,sum(servicetax) servicetax,sum(cess) cess,sum(finalamt) totalsale from (" _
                & StrMD & " and outlet in (" & m_StrOL & ")) b group by ddf order by txndt"
        Else
            SQL = "select min(txndt) txndt,sum(cash) cash ,sum(ppcouponamt) ppcouponamt,sum(rs) rs,sum(br) br,sum(gl) gl,sum(cr) crcd,sum(taxable) taxable ,sum(taxablest) taxablest,sum(taxablesc) taxablesc,sum(nontaxable) nontaxable,sum(tax) tax,sum(scamt) sc,"
            SQL = SQL & "sum(roamt) roamt,sum(discount) discount,sum(servicetax) servicetax,sum(cess) cess,sum(finalamt) totalsale from (" _
                & StrMD & " and outlet in (select code from outlet where channel =" & RCode & ")) b group by ddf order by txndt"
        End If
        If CheckBox1.Checked = True Then
            ' Per-rate summary joining each line to its header: taxable1 is the sale amount,
            ' taxable2 flagged st plus cess, taxable3 flagged sc, and taxable their sum.
            SQL1 = "select strate,amount          taxable1, amount1 taxable2,amount2 taxable3, amount+amount1+amount2 taxable,tax from (select strate, sum(amount) amount,sum(case when vatonst=1 then st else 0 end + case when vatonst=1 then cess else 0 end) amount1,sum(case when vatonsc=1 then sc else 0 end) amount2 ,sum(discount) discount,sum(tax) tax from ( select name,strate,(qty*rate) amount,tax ,vatonst,vatonsc ,sc,st,cess ,discount from  ( select vatonsc,vatonst,servicetax,kithist1.cess cess1,kithist.* from kithist  join kithist1 on kithist.bno=kithist1.bno where kithist.bno in (select bno from kithist1 " & StrJoin & "))  q ) r group by strate) z"
        Else
            SQL1 = "select strate,amount taxable1, amount1 taxable2,amount2 taxable3, amount+amount1+amount2 taxable,tax from (select strate, sum(amount) amount,sum(case when vatonst=1 then st else 0 end + case when vatonst=1 then cess else 0 end) amount1,sum(case when vatonsc=1 then sc else 0 end) amount2 ,sum(discount) discount,sum(tax) tax from ( select name,strate,(qty*rate) - case when stset=1 then discount else 0 end amount,tax ,vatonst,vatonsc ,sc,st,cess ,discount from  ( select stset,vatonsc,vatonst,servicetax,kithist1.cess cess1,kithist.* from kithist  join kithist1 on kithist.bno=kithist1.bno where kithist.bno in (select bno from kithist1 " & StrJoin & "))  q ) r group by strate) z"
        End If
        ' A separate DataSet so printing leaves the on-screen grids untouched.
        dsPrint = New DataSet
        ExecuteSQLDs(dsPrint, SQL, "t1", 10000000, 0, "org")
        ExecuteSQLDs(dsPrint, SQL1, "t2", 10000000, 0, "org")

        SQL2 = "select (qty*rate)-discount taxable,st ,dbo.getgstrater((select outlet from kithist1 where kithist1.bno=kithist.bno),qty*rate,(select txndt from kithist1 where kithist1.bno=kithist.bno),0) gstrate from kithist where bno in ( select bno from kithist1 " & StrJoin & ")"
        SQL2 = "  select sum(taxable) taxable,GSTRAte strate,sum(st) stamt from (" & SQL2 & ") a group by gstrate"

        ' The outlet table is either the checked outlets by name or a single row reading "All
        ' Outlets", for the report header.
        If CheckBoxOutlet.Checked = True Then
            ExecuteSQLDs(dsPrint, "select * from outlet where code in (" & m_StrOL & ") order by name", "outlet", 10000000, 0, "org")
        Else
            ExecuteSQLDs(dsPrint, "select name='All Outlets'", "outlet", 10000000, 0, "org")
        End If
        G_Cry.Crystr = SQL
        ' Fetches the name and logo for the company of the selected channel row.
        G_Cry.CryStr1 = "select name,companylogo.logodata logodata from companylogo join company on company.company=companylogo.company where companylogo.company=" & DRV("company")
        G_Cry.CryNo = 23
        G_Cry.CryTitle = "Sale Tax Report for the Period from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        ExecuteSQLDs(dsPrint, G_Cry.CryStr1, "st", 10000000, 0, "org")
        ' The tables are passed in the order the viewer reads them: daily totals, company,
        ' outlets, then per-rate totals.
        G_Cry.CryPara1 = dsPrint.Tables("t1")
        G_Cry.CryPara2 = dsPrint.Tables("st")
        G_Cry.CryPara3 = dsPrint.Tables("outlet")
        G_Cry.CryPara4 = dsPrint.Tables("t2")
        G_Cry.CryStr5 = GetTaxNameR(Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy"), 0, "sttabler")
        G_Cry.CryStr6 = GetCessNameR(Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy"), 0)
        'GST 
        G_Cry.CryStr3 = tmp
        G_Cry.CryStr2 = SQL2
        ' Dropped after every query reading the temporary table has filled dsPrint.
        DROPfile(tmp)
        Cursor = Cursors.Default
        ' Shown modally, so the method returns only after the viewer closes.
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

End Class
