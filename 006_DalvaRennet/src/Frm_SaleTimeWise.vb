' Builds a time-of-day sales report for the checked outlets of one channel over a date range,
' sorted into five clock-hour slots plus a total. On load the form fills the channel list, reads
' this computer's saved slot boundaries and lists the channel's outlets. Generate runs one of two
' builders: cmd_Ret1 gives group-wise amounts, and Cmd_Ret2 gives item-wise quantities or amounts.
' Each builder fills the shared "dgv1" table, adds totals and percent rows, and keeps the SQL for
' printing. Changing the channel, dates, outlets or report type clears the grid and disables
' printing, so a print always matches the last generated grid.
Option Compare Text
Public Class Frm_SaleTimeWise
    ''' <summary>
    ''' One DataSet holds every table the form uses: "restco" for channels, "ol" for outlets, "time"
    ''' for saved slots and "dgv1" for the report grid.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    ''' <summary>
    ''' Stays False until Load has bound the channel combo, so the SelectedIndexChanged events
    ''' raised by that binding do not reload outlets before the form is ready.
    ''' </summary>
    Dim Started As Boolean
    Dim X As Integer, X1 As Integer
    Dim LV As ListViewItem
    ''' <summary>
    ''' Set by the report builders and read by the print handler: SQLPRN is the report query with
    ''' fixed column names, and SQLPRN1 selects the chosen outlets.
    ''' </summary>
    Dim SQLPRN, SQLPRN1 As String
    ''' <summary>
    ''' Lists the outlets of the selected channel, all checked by default, with each outlet's code
    ''' in subitem 1, which the builders join into their outlet IN list.
    ''' </summary>
    Sub FillLV()
        ExecuteSQLDs(DS, "select * from outlet where channel=" & ComboBoxChannel.SelectedValue, "ol", 10000000, 0, "org")
        ListView1.Items.Clear()
        For I As Integer = 0 To DS.Tables("ol").Rows.Count - 1
            Me.LV = ListView1.Items.Add(DS.Tables("ol").Rows(I).Item("name"))
            Me.LV.Checked = True
            LV.SubItems.Add(DS.Tables("ol").Rows(I).Item("code"))
        Next
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Close()
    End Sub

    Private Sub Frm_SaleTimeWise_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_SaleTimeWise_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form once it is closed, so each time it is shown it needs a new instance.
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The combo is bound before the saved slot times are read, and Started is set only after that,
    ''' so the first outlet fill comes from the explicit FillLV call at the end.
    ''' </summary>
    Private Sub Frm_SaleTimeWise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from restco order by name", "restco", 10000000, 0, "org")
        ComboBoxChannel.DataSource = DS.Tables("restco")
        ComboBoxChannel.DisplayMember = "name"
        ComboBoxChannel.ValueMember = "channel"
        X1 = CInt(GetCatelog(Me, 1, 0))
        SetIndex(ComboBoxChannel, X1)
        ' Reads the slot boundaries saved for this computer name by Button2; with no saved row the
        ' text boxes keep their designer values.
        ExecuteSQLDs(DS, "select * from editasst where computername='" & ThisComputerName & "'", "time", 10000000, 0, "org")
        If DS.Tables("time").Rows.Count > 0 Then
            ' Only the five boundary boxes 1, 2, 4, 6 and 8 are loaded; their TextChanged handlers
            ' copy each value into the next slot's start box (10, 3, 5, 7, 9).
            TbNumber1.Text = GiveNull(DS.Tables("time").Rows(0)("time1"), 7, 0)
            TbNumber2.Text = GiveNull(DS.Tables("time").Rows(0)("time2"), 11, 0)
            TbNumber4.Text = GiveNull(DS.Tables("time").Rows(0)("time3"), 16, 0)
            TbNumber6.Text = GiveNull(DS.Tables("time").Rows(0)("time4"), 19, 0)
            TbNumber8.Text = GiveNull(DS.Tables("time").Rows(0)("time5"), 23, 0)

        End If
        Started = True
        FillLV()
    End Sub

    ''' <summary>
    ''' A new channel means a new outlet list, so the old report rows and print SQL no longer apply.
    ''' </summary>
    Private Sub ComboBoxChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxChannel.SelectedIndexChanged
        If Started = True Then
            FillLV()
            If DS.Tables.Contains("dgv1") Then DS.Tables("dgv1").Clear()
            ButtonPrintWin.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The permission check uses the start date of the range before either builder runs.
    ''' </summary>
    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        If ReportPermission(Me, ActiveDPNet1.DP1.Value, 0) = False Then Exit Sub
        ButtonPrintWin.Enabled = False
        ' RBItem chooses the item-wise builder; any other choice gives the group-wise amount
        ' report.
        If RBItem.Checked = True Then Cmd_Ret2() Else cmd_Ret1()
    End Sub

    ''' <summary>
    ''' Runs the group-wise report: one row per kitgroup, with sales amount (qty * rate) split into
    ''' the five time slots. Errors are caught and shown, and the print button stays disabled.
    ''' </summary>
    Sub cmd_Ret1()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Sql1, Sql2, OutletI, T1, T2, T3, T4, T5 As String
            Dim Tot(), GrandTot As Decimal, I, J As Integer

            ' Joins the codes of checked outlets into a comma list such as "3,5,8"; with none
            ' checked the report stops before any query.
            OutletI = ""
            For X = 0 To Me.ListView1.Items.Count - 1
                If Me.ListView1.Items(X).Checked = True Then
                    If OutletI <> "" Then OutletI = OutletI & ","
                    OutletI = OutletI & Me.ListView1.Items(X).SubItems(1).Text
                End If
            Next
            If OutletI = "" Then
                Me.Cursor = Cursors.Default
                MsgBox("Select any one of the Outlets")
                Exit Sub
            End If

            ' Column headers such as "[7 hrs-11 hrs]" are made from the raw box text, and SQLPRN
            ' later finds them again by this exact text.
            T1 = "[" & Me.TbNumber1.Text.Trim & " hrs-" & Me.TbNumber2.Text.Trim & " hrs]"
            T2 = "[" & Me.TbNumber3.Text.Trim & " hrs-" & Me.TbNumber4.Text.Trim & " hrs]"
            T3 = "[" & Me.TbNumber5.Text.Trim & " hrs-" & Me.TbNumber6.Text.Trim & " hrs]"
            T4 = "[" & Me.TbNumber7.Text.Trim & " hrs-" & Me.TbNumber8.Text.Trim & " hrs]"
            T5 = "[" & Me.TbNumber9.Text.Trim & " hrs-" & Me.TbNumber10.Text.Trim & " hrs]"

            Sql1 = "select outlet.name olname,kitgroup.name grpname,*,(qty*kithist.rate) amt,convert(varchar(20),txndt,106) + ' ' + txntime txndate from kithist join kitmast on kithist.code=kitmast.code join kitprime on kitmast.icode=kitprime.icode join kitgroup on kitprime.grp= kitgroup.code join kithist1 on kithist.bno=kithist1.bno join outlet on kithist1.outlet = outlet.code where kithist.bno in (select bno from kithist1"

            Sql1 = "select txndt,txntime,outlet.name olname,kitgroup.name grpname,(qty*kithist.rate) amt,convert(varchar(20),txndt,106) + ' ' + txntime txndate from kithist join kitmast on kithist.code=kitmast.code join kitprime on kitmast.icode=kitprime.icode join kitgroup on kitprime.grp= kitgroup.code join kithist1 on kithist.bno=kithist1.bno join outlet on kithist1.outlet = outlet.code where kithist.bno in (select bno from kithist1 "
            ' Both dates become whole-day counts from one fixed base date, so the range includes
            ' both end days whatever time of day txndt holds.
            Sql1 = Sql1 & " where datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')  and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd/MMM/yyyy") & "') and outlet in (" & OutletI & "))"

            ' Each slot sums amounts whose time of day, in seconds after the date's midnight,
            ' falls between start*3600+1 and end*3600. With boxes 7 and 11 that is 25201 to 39600,
            ' so a sale at exactly 07:00:00 (25200) falls outside slot 1. Slot 5 wraps midnight:
            ' with boxes 23 and 7 it takes 82801 to 86400 or 0 to 25200, and so it also picks up
            ' that 07:00:00 sale.
            Sql2 = "select grpname as name," & T1 & "=cast(sum(case when datediff(s,convert(varchar(20),txndt,6),convert(varchar(20),txndt,6) + ' ' + txntime) between " & Val(Me.TbNumber1.Text) * 3600 + 1 & " and " & Val(Me.TbNumber2.Text) * 3600 & " then amt else 0 end) as decimal(12,2)) , " & T2 & "=cast(sum(case when datediff(s,convert(varchar(20),txndt,6),convert(varchar(20),txndt,6) + ' ' + txntime) between " & Val(Me.TbNumber3.Text) * 3600 + 1 & " and " & Val(Me.TbNumber4.Text) * 3600 & " then amt else 0 end) as decimal(12,2)), " & T3 & "=cast(sum(case when datediff(s,convert(varchar(20),txndt,6),convert(varchar(20),txndt,6) + ' ' + txntime) between " & Val(Me.TbNumber5.Text) * 3600 + 1 & " and " & Val(Me.TbNumber6.Text) * 3600 & " then amt else 0 end) as decimal(12,2)), " & T4 & "=cast(sum(case when datediff(s,convert(varchar(20),txndt,6),convert(varchar(20),txndt,6) + ' ' + txntime) between " & Val(Me.TbNumber7.Text) * 3600 + 1 & " and " & Val(Me.TbNumber8.Text) * 3600 & " then amt else 0 end) as decimal(12,2)), " & T5 & "=cast(sum(case when datediff(s,convert(varchar(20),txndt,6),convert(varchar(20),txndt,6) + ' ' + txntime) between " & Val(Me.TbNumber9.Text) * 3600 + 1 & " and " & 24 * 3600 & " or datediff(s,convert(varchar(20),txndt,6),convert(varchar(20),txndt,6) + ' ' + txntime) between 0 and " & Val(Me.TbNumber1.Text) * 3600 & " then amt else 0 end)  as decimal(12,2)),[Total]=cast(sum(amt) as decimal(12,2))"

            SQL = Sql2 & " from (" & Sql1 & ")  a" & " group by grpname order by grpname"

            ' Replaces the variable bracketed headers with time1 to time5, so the print query
            ' always returns the same column names.
            SQLPRN = SQL.Replace(T1, "time1").Replace(T2, "time2").Replace(T3, "time3").Replace(T4, "time4").Replace(T5, "time5")
            SQLPRN1 = "select * from outlet where code in (" & OutletI & ")"

            ReDim Tot(7)

            ExecuteSQLDs(DS, SQL, "dgv1", 10000000, 0, "org")

            ' Columns 1 to 6 are the five slots and Total; column 0 is the name, so it is skipped
            ' when summing.
            For I = 1 To 6
                Tot(I) = 0
            Next
            For J = 0 To DS.Tables("dgv1").Rows.Count - 1
                For I = 1 To 6
                    Tot(I) += GiveNull(DS.Tables("dgv1").Rows(J).Item(I), 0, 0)
                Next

            Next
            ' Adding a row with one value fills only the name column; the totals are written into
            ' it next.
            DS.Tables("dgv1").Rows.Add("Totals : ")

            X1 = DS.Tables("dgv1").Rows.Count - 1
            For I = 1 To 6
                DS.Tables("dgv1").Rows(X1).Item(I) = Tot(I)
            Next

            ' Column 6 of the totals row is the sum of the Total column, which is the base for
            ' every percent.
            GrandTot = DS.Tables("dgv1").Rows(X1).Item(6)

            ' Each cell is its column total * 100 / GrandTot, rounded to 2 places. For example,
            ' 250 out of 1000 gives 25.00, and the Total column comes to 100. When GrandTot is
            ' zero the percent cells are left empty.
            DS.Tables("dgv1").Rows.Add("Percent to Sale :")

            X1 = DS.Tables("dgv1").Rows.Count - 1
            For I = 1 To 6
                If GrandTot <> 0 Then DS.Tables("dgv1").Rows(X1).Item(I) = Math.Round(GiveNull(DS.Tables("dgv1").Rows(X1 - 1).Item(I), 0, 0) * 100 / GrandTot, 2)

            Next

            DGV1.DataSource = DS.Tables("dgv1")


            For I = 1 To 6
                DGV1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DGV1.Columns(I).Width = 110
            Next

            DGV1.Columns(0).Width = 220
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' Rows.Count - 2 and - 1 are taken as the totals row and the percent row added above.
            DGV1.Rows(DGV1.Rows.Count - 2).DefaultCellStyle.BackColor = Color.LightPink
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

            DGV1.Columns(0).HeaderText = "Group Name"
            ButtonPrintWin.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub



    ''' <summary>
    ''' Runs the item-wise report, one row per item name from kitmast_v, showing either quantity
    ''' (RBQty) or amount (qty * rate) for each of the same five slots.
    ''' </summary>
    Sub Cmd_Ret2()
        ' A failing statement jumps to ErrHandler, which reports the error and leaves the
        ' print button disabled.
        On Error GoTo ErrHandler
        Me.Cursor = Cursors.WaitCursor
        Dim Sql1, OutletI, T1, T2, T3, T4, T5, SqlHead, Sql2, Sql3, Sql4, Sql5, Sql6, Sql7 As String
        Dim Tot(), GrandTot As Decimal, I, J As Integer


        OutletI = ""
        For X = 0 To Me.ListView1.Items.Count - 1
            If Me.ListView1.Items(X).Checked = True Then
                If OutletI <> "" Then
                    OutletI = OutletI & ","
                End If
                OutletI = OutletI & Me.ListView1.Items(X).SubItems(1).Text
            End If
        Next
        If OutletI = "" Then
            Me.Cursor = Cursors.Default
            MsgBox("Select any one of the Outlets")
            Exit Sub
        End If

        T1 = "[" & Me.TbNumber1.Text.Trim & " hrs-" & Me.TbNumber2.Text.Trim & " hrs]"
        T2 = "[" & Me.TbNumber3.Text.Trim & " hrs-" & Me.TbNumber4.Text.Trim & " hrs]"
        T3 = "[" & Me.TbNumber5.Text.Trim & " hrs-" & Me.TbNumber6.Text.Trim & " hrs]"
        T4 = "[" & Me.TbNumber7.Text.Trim & " hrs-" & Me.TbNumber8.Text.Trim & " hrs]"
        T5 = "[" & Me.TbNumber9.Text.Trim & " hrs-" & Me.TbNumber10.Text.Trim & " hrs]"

        ' In quantity mode the sums are left uncast; the grid later shows them with format "#0".
        ' Amount mode casts them to two decimals.
        If RBQty.Checked = True Then
            SqlHead = "select name,sum(qty1)" & T1 & ",sum(qty2) " & T2 & " ,sum(qty3)  " & T3 & " ,sum(qty4)  " & T4 & " ,sum(qty5)  " & T5 & " ,sum(qty) [Total] from "
        Else
            SqlHead = "select name," & "CAST(sum(qty1) AS DECIMAL(12,2)) " & T1 & ",CAST(sum(qty2) AS DECIMAL(12,2)) " & T2 & " ,CAST(sum(qty3) AS DECIMAL(12,2)) " & T3 & " ,CAST(sum(qty4) AS DECIMAL(12,2))  " & T4 & " ,CAST(sum(qty5) AS DECIMAL(12,2))   " & T5 & " ,CAST(sum(qty) AS DECIMAL(12,2)) [Total] from "
        End If

        ' Joins date and time text into txndt1, so the slot tests can measure seconds between
        ' dateonly(txndt1) and the full timestamp.
        Sql7 = "(select CONVERT(varchar(20),txndt,106) + ' ' + txntime txndt1 ,* from KITHIST1)"
        Sql1 = "(select txndt,kithist.code,kitmast_v.name,"


        ' In both modes the derived columns are named qty and qty1 to qty5, so SqlHead reads them
        ' the same way; in amount mode qty itself becomes qty * rate, so the Total column is an
        ' amount too.
        If RBQty.Checked = True Then
            Sql2 = " qty,qty1 = case when datediff(s,dbo.dateonly(txndt1),txndt1) between " & Val(Me.TbNumber1.Text) * 3600 + 1 & " and " & Val(Me.TbNumber2.Text) * 3600 & "  then qty  else 0 end,"
            Sql3 = " qty2 = case when datediff(s,dbo.dateonly(txndt1),txndt1) between " & Val(Me.TbNumber3.Text) * 3600 + 1 & " and " & Val(Me.TbNumber4.Text) * 3600 & "  then qty  else 0 end,"
            Sql4 = " qty3 = case when datediff(s,dbo.dateonly(txndt1),txndt1) between " & Val(Me.TbNumber5.Text) * 3600 + 1 & " and " & Val(Me.TbNumber6.Text) * 3600 & "  then qty  else 0 end,"
            Sql5 = " qty4 = case when datediff(s,dbo.dateonly(txndt1),txndt1) between " & Val(Me.TbNumber7.Text) * 3600 + 1 & " and " & Val(Me.TbNumber8.Text) * 3600 & "  then qty  else 0 end,"
            ' The fifth slot wraps past midnight exactly as in cmd_Ret1: from box 9 hours plus one
            ' second up to 86400, or from 0 up to box 1 hours.
            Sql6 = " qty5 = case when datediff(s,dbo.dateonly(txndt1),txndt1) between " & Val(Me.TbNumber9.Text) * 3600 + 1 & " and " & 24 * 3600 & " or datediff(s,dbo.dateonly(txndt1),txndt1) between 0 and " & Val(Me.TbNumber1.Text) * 3600 & "   then qty  else 0 end"
        Else
            Sql2 = " qty=qty*kithist.rate,qty1 = case when datediff(s,dbo.dateonly(txndt1),txndt1) between " & Val(Me.TbNumber1.Text) * 3600 + 1 & " and " & Val(Me.TbNumber2.Text) * 3600 & "  then qty*kithist.rate  else 0 end,"
            Sql3 = " qty2 = case when datediff(s,dbo.dateonly(txndt1),txndt1) between " & Val(Me.TbNumber3.Text) * 3600 + 1 & " and " & Val(Me.TbNumber4.Text) * 3600 & "  then qty*kithist.rate  else 0 end,"
            Sql4 = " qty3 = case when datediff(s,dbo.dateonly(txndt1),txndt1) between " & Val(Me.TbNumber5.Text) * 3600 + 1 & " and " & Val(Me.TbNumber6.Text) * 3600 & "  then qty*kithist.rate  else 0 end,"
            Sql5 = " qty4 = case when datediff(s,dbo.dateonly(txndt1),txndt1) between " & Val(Me.TbNumber7.Text) * 3600 + 1 & " and " & Val(Me.TbNumber8.Text) * 3600 & "  then qty*kithist.rate  else 0 end,"
            Sql6 = " qty5 = case when datediff(s,dbo.dateonly(txndt1),txndt1) between " & Val(Me.TbNumber9.Text) * 3600 + 1 & " and " & 24 * 3600 & " or datediff(s,dbo.dateonly(txndt1),txndt1) between 0 and " & Val(Me.TbNumber1.Text) * 3600 & "   then qty*kithist.rate  else 0 end"
        End If


        Sql1 = Sql1 & Sql2 & Sql3 & Sql4 & Sql5 & Sql6

        ' The derived subquery is aliased kithist1 so the outer join and the outlet filter can
        ' keep using that name.
        Sql1 = Sql1 & " from kithist join " & Sql7 & " kithist1 on kithist1.bno = kithist.bno"
        Sql1 = Sql1 & " join kitmast_v on kithist.code=kitmast_v.code " & " where datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')  and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd/MMM/yyyy") & "')"
        Sql1 = Sql1 & " and kithist1.outlet in (" & OutletI & ")"
        Sql1 = Sql1 & " ) a "

        Sql7 = " group by name order by name"

        SQL = SqlHead & Sql1 & Sql7
        ' SQLPRN and SQLPRN1 are rebuilt here in the same way as in cmd_Ret1, so printing uses
        ' whichever report was generated last.
        SQLPRN = SQL.Replace(T1, "time1").Replace(T2, "time2").Replace(T3, "time3").Replace(T4, "time4").Replace(T5, "time5")
        SQLPRN1 = "select * from outlet where code in (" & OutletI & ")"

        ReDim Tot(7)
        ExecuteSQLDs(DS, SQL, "dgv1", 10000000, 0, "org")

        For I = 1 To 6
            Tot(I) = 0
        Next
        For J = 0 To DS.Tables("dgv1").Rows.Count - 1
            For I = 1 To 6
                Tot(I) += GiveNull(DS.Tables("dgv1").Rows(J).Item(I), 0, 0)
            Next
        Next
        DS.Tables("dgv1").Rows.Add("Totals : ")
        X1 = DS.Tables("dgv1").Rows.Count - 1
        For I = 1 To 6
            DS.Tables("dgv1").Rows(X1).Item(I) = Tot(I)
        Next
        ' The totals and percent rows follow the same steps as in cmd_Ret1, so the percent row
        ' reads the totals row just above it.
        GrandTot = DS.Tables("dgv1").Rows(X1).Item(6)

        DS.Tables("dgv1").Rows.Add("Percent to Sale :")

        X1 = DS.Tables("dgv1").Rows.Count - 1
        For I = 1 To 6
            If GrandTot <> 0 Then DS.Tables("dgv1").Rows(X1).Item(I) = Math.Round(GiveNull(DS.Tables("dgv1").Rows(X1 - 1).Item(I), 0, 0) * 100 / GrandTot, 2)
        Next

        DGV1.DataSource = DS.Tables("dgv1")


        For I = 1 To 6
            DGV1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(I).Width = 110
        Next

        DGV1.Columns(0).Width = 220
        DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DGV1.Rows(DGV1.Rows.Count - 2).DefaultCellStyle.BackColor = Color.LightPink
        DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        DGV1.Columns(0).HeaderText = "Item Name"
        ' Quantity sums are shown as whole numbers; amount columns keep the default format.
        If RBQty.Checked = True Then
            For I = 1 To DGV1.Columns.Count - 1
                DGV1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DGV1.Columns(I).DefaultCellStyle.Format = "#0"
            Next
        End If

        Me.Cursor = Cursors.Default
        ButtonPrintWin.Enabled = True
        Exit Sub
ErrHandler:
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox3.Visible = Not GroupBox3.Visible
    End Sub

    ''' <summary>
    ''' Slot 5 ends where slot 1 starts, so the first boundary is copied into box 10.
    ''' </summary>
    Private Sub TbNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber1.TextChanged
        TbNumber10.Text = TbNumber1.Text
    End Sub

    ''' <summary>
    ''' Each slot's end box feeds the next slot's start box in the same way, keeping the five slots
    ''' next to each other.
    ''' </summary>
    Private Sub TbNumber2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber2.TextChanged
        TbNumber3.Text = TbNumber2.Text
    End Sub

    Private Sub TbNumber4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber4.TextChanged
        TbNumber5.Text = TbNumber4.Text
    End Sub

    Private Sub TbNumber6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber6.TextChanged
        TbNumber7.Text = TbNumber6.Text
    End Sub

    Private Sub TbNumber8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber8.TextChanged
        TbNumber9.Text = TbNumber8.Text
    End Sub

    ''' <summary>
    ''' Saves the five boundaries for this computer: an insert runs only when no row exists yet, and
    ''' the update then always writes the times.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Using cnt As New SqlClient.SqlConnection(CnString)
            cnt.Open()
            SQL = "if not exists(select * from editasst where computername=@computername) insert into editasst (computername) values (@computername) " & " update editasst set time1=@time1,time2=@time2,time3=@time3,time4=@time4,time5=@time5 where computername=@computername"
            Dim cmd As New SqlClient.SqlCommand(SQL, cnt)
            cmd.Parameters.AddWithValue("@computername", ThisComputerName)
            ' Boxes 1, 2, 4, 6 and 8 are stored as time1 to time5, the same boxes that Load fills
            ' back from those columns.
            cmd.Parameters.AddWithValue("@time1", TbNumber1.Text)
            cmd.Parameters.AddWithValue("@time2", TbNumber2.Text)
            cmd.Parameters.AddWithValue("@time3", TbNumber4.Text)
            cmd.Parameters.AddWithValue("@time4", TbNumber6.Text)
            cmd.Parameters.AddWithValue("@time5", TbNumber8.Text)
            cmd.ExecuteNonQuery()
            GroupBox3.Visible = False
        End Using
    End Sub

    ''' <summary>
    ''' The date range, report type, measure and outlet checks all clear the grid and disable
    ''' printing, so the stored print SQL cannot differ from what is shown.
    ''' </summary>
    Private Sub ActiveDPNet1_on_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        If DS.Tables.Contains("dgv1") Then DS.Tables("dgv1").Clear()
        ButtonPrintWin.Enabled = False
    End Sub
    Private Sub RBGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBGroup.CheckedChanged
        GroupBox2.Visible = RBItem.Checked
        If DS.Tables.Contains("dgv1") Then DS.Tables("dgv1").Clear()
        ButtonPrintWin.Enabled = False
    End Sub
    Private Sub RBItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBItem.CheckedChanged
        GroupBox2.Visible = RBItem.Checked
        If DS.Tables.Contains("dgv1") Then DS.Tables("dgv1").Clear()
        ButtonPrintWin.Enabled = False
    End Sub
    Private Sub RBQty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBQty.CheckedChanged
        If DS.Tables.Contains("dgv1") Then DS.Tables("dgv1").Clear()
        ButtonPrintWin.Enabled = False
    End Sub
    Private Sub RBAmount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBAmount.CheckedChanged
        If DS.Tables.Contains("dgv1") Then DS.Tables("dgv1").Clear()
        ButtonPrintWin.Enabled = False
    End Sub

    Private Sub ListView1_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        If DS.Tables.Contains("dgv1") Then DS.Tables("dgv1").Clear()
        ButtonPrintWin.Enabled = False
    End Sub


    ''' <summary>
    ''' Passes the stored print queries and a title built from the channel and dates to the shared
    ''' report viewer, then shows it as a modal dialog.
    ''' </summary>
    Private Sub ButtonPrintWin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrintWin.Click
        If ReportPermission(Me, ActiveDPNet1.DP1.Value, 0) = False Then Exit Sub
        G_Cry.CryNo = 28
        G_Cry.Crystr = SQLPRN
        G_Cry.CryTitle = "Timewise Sales Report - " & ComboBoxChannel.Text & " - Period " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        G_Cry.CryStr1 = SQLPRN1
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub


    ''' <summary>
    ''' Runs StopSort each time a new report table is bound to the grid.
    ''' </summary>
    Private Sub DGV1_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.DataSourceChanged
        StopSort(DGV1)
    End Sub

End Class
