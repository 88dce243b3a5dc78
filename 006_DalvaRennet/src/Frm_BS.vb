' Builds a two-sided balance sheet summary in a 15-row grid for one company and financial year
' over a chosen date range. Load fills the company and year combo boxes, lays out the grid, sets
' the date pickers and then calls UpdtGrid. Changing the company, year or dates, or pressing
' Generate, calls UpdtGrid again. UpdtGrid recreates a per-host SQL view of account balances, sums
' it by group number into fixed cells, tags each non-empty section with a running letter and
' writes column totals into row 14. The flags Started, Initializing1 and Initializing2 make
' UpdtGrid skip refreshes before load completes and while selections or dates are being reset in
' code; double-clicking a description opens account detail read from the same view, and closing
' the form drops it.
Option Compare Text

Imports System.Data.SqlClient
Public Class Frm_BS
    ''' <summary>
    ''' Name of the SQL view that UpdtGrid rebuilds and that the double-click detail query reads;
    ''' Load sets it to a prefix plus HostID, so each HostID value gets its own view.
    ''' </summary>
    Friend m_Temp As String
    Friend m_TempTrg As String
    Dim SQL, SQL1 As String
    ''' <summary>
    ''' Holds the company and fy tables bound to the combo boxes, plus the rs, rs1 and rs2 result
    ''' tables filled on each refresh.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    ''' <summary>
    ''' T_Company and T_FY copy the selection at the start of each refresh; the view SQL reads these
    ''' copies.
    ''' </summary>
    Dim T_Company As Integer
    Dim T_FY As Integer
    Friend M_Company As Integer
    Friend M_FY As Integer
    ''' <summary>
    ''' Set only after Load's data section has finished, even if it failed; until then UpdtGrid and
    ''' both combo handlers return at once, so selection events raised while the combos are being
    ''' bound do nothing.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' True while a company change rebinds the year list; it blocks the year handler and UpdtGrid
    ''' until the new year's dates are in place.
    ''' </summary>
    Dim Initializing1 As Boolean
    ''' <summary>
    ''' True while the date pickers are set in code, so any refresh they trigger returns early and
    ''' only the single explicit call afterwards runs.
    ''' </summary>
    Dim Initializing2 As Boolean
    ''' <summary>
    ''' Rebuilds the view and refills the grid, in this order: clear cells, recreate the view, read
    ''' the profit and loss totals, fill the left-side sections, fill the right-side sections, then
    ''' total rows 0 to 14 into row 14.
    ''' </summary>
    Sub UpdtGrid()
        If Started = False Then Exit Sub
        If Initializing1 Then Exit Sub
        If Initializing2 Then Exit Sub
        T_Company = M_Company
        T_FY = M_FY
        Me.Cursor = Cursors.WaitCursor
        Call DROPfile(m_TempTrg)
        Dim row1, row2, row3 As DataRow
        Dim i As Integer
        ' The amount and letter columns and the profit/loss labels are reset. Other descriptions in columns 1 and 5 are left as they are.
        For i = 0 To 14
            Grid1.Rows(i).Cells(0).Value = ""
            Grid1.Rows(i).Cells(2).Value = ""
            Grid1.Rows(i).Cells(4).Value = ""
            Grid1.Rows(i).Cells(6).Value = ""
            Grid1.Rows(i).Cells(7).Value = ""
            Grid1.Rows(i).Cells(8).Value = ""
        Next
        ' The profit and loss labels are written only under a condition further down, so they are
        ' cleared here to stop a label from a previous run staying on screen.
        Grid1.Rows(8).Cells(0).Value = ""
        Grid1.Rows(8).Cells(1).Value = ""
        Grid1.Rows(12).Cells(5).Value = ""
        ' Each section with a nonzero opening or current sum gets the next letter, starting at A,
        ' in hidden column 7 (left) or 8 (right); empty sections get none. Example: capital and
        ' current liabilities are nonzero and long-term liabilities is zero, so control accounts
        ' gets C.
        Dim K As String = "A"
        Dim M As Integer = 0
        Dim m_Col As String = Chr(Asc(K) + M)
        ' create view fails if the name already exists, so any earlier view of this name is
        ' dropped first.
        ExecuteSQL("if exists (select * from sysobjects where id = object_id(N'[dbo].[" + m_Temp + "]') and OBJECTPROPERTY(id, N'IsView') = 1) drop view [dbo].[" + m_Temp + "]", 0, 999999999, "org")
        ' A positive balance is treated as credit and a negative one as debit; Credits and Debits
        ' hold text amounts with Cr or Dr, drs and crs split the signed value, and crdr shows the
        ' absolute balance with its side.
        SQL = "create view " & m_Temp + " as SELECT flag,company,fy,GRPNAME,FLGNAME,cgp_desc,Credits = case when balance >= 0 then convert(varchar(20),balance)+ ' Cr' else '' end  ,Debits = case when balance < 0 then convert(varchar(20),-balance) + ' Dr' else '' end ,cgp_actno,drs=case when balance < 0 then balance else 0 end , crs = case when balance >= 0 then balance else 0 end,balance=(balance*100)/100,al,grp,opgbal, case when balance < 0 then cast(abs(balance) as varchar(20)) + ' Dr'  else cast((balance) as varchar(20)) + ' Cr' end as crdr,case when balance < 0 then (balance)+(opgbal) else 0 end AS CHECK2,case when balance >= 0 then (balance)+(opgbal) else 0 end AS CHECK1,cast((opgbal) as varchar(20)) + case when opgbal >= 0 then ' Cr' else ' Dr' end as crdro  FROM "
        SQL &= " (select grp,flag,company,fy,upper(cgp_desc) as cgp_desc,glgroup.name as grpname,glflag.name as flgname,cgp_actno,"
        ' Dates are compared as whole-day counts from a fixed base date, so the time of day in
        ' txndt is ignored and both DP1 and DP2 are included.
        SQL &= "isnull(isnull(opgbal,0)  + isnull((select sum(isnull(amt,0)) from vouchers a where a.company=b.company and a.fy=b.fy and a.actnum=b.cgp_actno and amttyp = 'C' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')) ,0) -"
        SQL &= "isnull((select sum(isnull(amt,0)) from vouchers a where a.company=b.company and a.fy=b.fy and a.actnum=b.cgp_actno and amttyp = 'D' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')),0),0) + "
        SQL &= "isnull((select sum(isnull(amt,0)) from vouchers a where a.company=b.company and a.fy=b.fy and a.actnum=b.cgp_actno and amttyp = 'C' and datediff(d,'1/1/90',txndt) < datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')) ,0) - "
        ' balance is the opening balance, plus credits minus debits inside the range, plus credits
        ' minus debits before DP1, so it is the balance at DP2. Example: opening 1000, range
        ' credits 500, range debits 200, earlier credits 100 gives 1400.
        SQL &= "isnull((select sum(isnull(amt,0)) from vouchers a where a.company=b.company and a.fy=b.fy and a.actnum=b.cgp_actno and amttyp = 'D' and datediff(d,'1/1/90',txndt) < datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')) ,0) as balance "
        ' This outer opgbal is the balance at DP1 (opening plus movement before the range), not
        ' the stored opening; in the example above it is 1100.
        SQL &= ",isnull(opgbal,0) + isnull((select sum(isnull(amt,0)) from vouchers a where a.company=b.company and a.fy=b.fy and a.actnum=b.cgp_actno and amttyp = 'C' and datediff(d,'1/1/90',txndt) < datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')) ,0)-"
        SQL &= "isnull((select sum(isnull(amt,0)) from vouchers a where a.company=b.company and a.fy=b.fy and a.actnum=b.cgp_actno and amttyp = 'D' and datediff(d,'1/1/90',txndt) < datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')) ,0) as opgbal"
        ' The left joins keep accounts whose group or flag code has no match, with null names;
        ' only rows of the snapshotted company and year are used.
        SQL &= ",al from glprimld b left join glgroup on b.grp=glgroup.code left join glflag on b.flag=glflag.code where company=" & T_Company & " and fy= " & T_FY & ") tb"

        ExecuteSQL(SQL, 0, 999999999, "org")
        ' rs1 and rs2 sum the current and range-start balances of accounts with al = 'Z'; a
        ' positive sum is shown as profit on the left in row 8, a negative one as loss on the
        ' right in row 12.
        ExecuteSQLDs(DS, "select total=sum(isnull(balance,0)) from " + m_Temp + " where al = 'Z'", "rs1", 10000000, 0, "org")
        SQL = "select opg=sum(isnull(opgbal,0)) from " + m_Temp + " where al = 'Z'"
        ExecuteSQLDs(DS, SQL, "rs2", 10000000, 0, "org")
        ' Each section query sums one group, leaving out accounts whose balance and opgbal add up
        ' to exactly zero. With no matching rows, SUM still returns one row with nulls, so Rows(0)
        ' exists.
        SQL = "select total=sum(isnull(balance,0)),opg=(sum(isnull(opgbal,0))) from " + m_Temp + " where grp=1 and (balance)+(opgbal)<>0 "
        ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
        row1 = DS.Tables("rs").Rows(0)
        row2 = DS.Tables("rs1").Rows(0)
        row3 = DS.Tables("rs2").Rows(0)
        Grid1.Rows(0).Cells(0).Value = PUTBAL(row1.Item("opg"), 12, 0, 0)       'Capital Accounts
        Grid1.Rows(0).Cells(2).Value = PUTBAL(row1.Item("total"), 12, 0, 0)       'Capital Accounts
        ' In a single-line If both statements after Then depend on the condition, so M advances
        ' only when this section gets a letter.
        If GiveNull(row1.Item("total"), 0, 0) <> 0 Or GiveNull(row1.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(0).Cells(7).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        SQL = "select total=sum(isnull(balance,0)),opg=(sum(isnull(opgbal,0))) from " + m_Temp + " where grp=3 and (balance)+(opgbal)<>0 "
        ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
        row1 = DS.Tables("rs").Rows(0)
        Grid1.Rows(2).Cells(0).Value = PUTBAL(row1.Item("opg"), 11, 0, 0)
        Grid1.Rows(2).Cells(2).Value = PUTBAL(row1.Item("total"), 11, 0, 0)
        If GiveNull(row1.Item("total"), 0, 0) <> 0 Or GiveNull(row1.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(2).Cells(7).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        SQL = "select total=sum(isnull(balance,0)),opg=(sum(isnull(opgbal,0))) from " + m_Temp + " where grp=5 and (balance)+(opgbal)<>0 "
        ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
        row1 = DS.Tables("rs").Rows(0)
        Grid1.Rows(4).Cells(0).Value = PUTBAL(row1.Item("opg"), 12, 0, 0)
        Grid1.Rows(4).Cells(2).Value = PUTBAL(row1.Item("total"), 12, 0, 0)
        If GiveNull(row1.Item("total"), 0, 0) <> 0 Or GiveNull(row1.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(4).Cells(7).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        ' Group 11 is split by sign: positive amounts go to left row 6 here and negative ones to
        ' right row 10 further down. Example: accounts at +300 and -200 give 300 on the left and
        ' -200 on the right.
        SQL = "select total=sum(isnull(case when balance > 0 then balance else 0 end,0)),opg=(sum(isnull(case when opgbal > 0 then opgbal else 0 end,0))) from " + m_Temp + " where grp=11 and (balance)+(opgbal)<>0  "
        ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
        row1 = DS.Tables("rs").Rows(0)
        Grid1.Rows(6).Cells(0).Value = PUTBAL(row1.Item("opg"), 12, 0, 0)
        Grid1.Rows(6).Cells(2).Value = PUTBAL(row1.Item("total"), 12, 0, 0)
        If GiveNull(row1.Item("total"), 0, 0) <> 0 Or GiveNull(row1.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(6).Cells(7).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        ' Current and range-start profit are checked on their own, so only one column may be
        ' filled, but either one sets the label.
        If GiveNull(row2.Item("total"), 0, 0) > 0 Then
            Grid1.Rows(8).Cells(1).Value = "Nett Profit"
            Grid1.Rows(8).Cells(2).Value = PUTBAL(row2.Item("total"), 12, 0, 0)
        End If
        If GiveNull(row3.Item("opg"), 0, 0) > 0 Then
            Grid1.Rows(8).Cells(1).Value = "Nett Profit"
            Grid1.Rows(8).Cells(0).Value = PUTBAL(row3.Item("opg"), 12, 0, 0)
        End If


        ' The profit row and the loss row both get a letter when either al = 'Z' figure is
        ' nonzero, whatever its sign.
        If GiveNull(row2.Item("total"), 0, 0) <> 0 Or GiveNull(row3.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(8).Cells(7).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        ' Right side begins; the letters continue from where the left side stopped.
        SQL = "select total=(sum(isnull(balance,0))),opg=(sum(isnull(opgbal,0))) from " + m_Temp + " where grp=2 and (balance)+(opgbal)<>0 "
        ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
        row1 = DS.Tables("rs").Rows(0)
        Grid1.Rows(0).Cells(4).Value = PUTBAL(row1.Item("opg"), 12, 0, 0)       'Current Asset
        Grid1.Rows(0).Cells(6).Value = PUTBAL(row1.Item("total"), 12, 0, 0)       'Current Asset
        If GiveNull(row1.Item("total"), 0, 0) <> 0 Or GiveNull(row1.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(0).Cells(8).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        SQL = "select total=(sum(isnull(balance,0))),opg=(sum(isnull(opgbal,0))) from " + m_Temp + " where grp=4 and (balance)+(opgbal)<>0 "
        ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
        row1 = DS.Tables("rs").Rows(0)
        Grid1.Rows(2).Cells(4).Value = PUTBAL(row1.Item("opg"), 12, 0, 0)       'Long Term Asset
        Grid1.Rows(2).Cells(6).Value = PUTBAL(row1.Item("total"), 12, 0, 0)       'Long Term Asset
        If GiveNull(row1.Item("total"), 0, 0) <> 0 Or GiveNull(row1.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(2).Cells(8).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        SQL = "select total=(sum(isnull(balance,0))),opg=(sum(isnull(opgbal,0))) from " + m_Temp + " where grp=8 and (balance)+(opgbal)<>0 "
        ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
        row1 = DS.Tables("rs").Rows(0)
        Grid1.Rows(4).Cells(4).Value = PUTBAL(row1.Item("opg"), 12, 0, 0)       'fixed asset
        Grid1.Rows(4).Cells(6).Value = PUTBAL(row1.Item("total"), 12, 0, 0)       'fixed asset
        If GiveNull(row1.Item("total"), 0, 0) <> 0 Or GiveNull(row1.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(4).Cells(8).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        SQL = "select total=(sum(isnull(balance,0))),opg=(sum(isnull(opgbal,0))) from " + m_Temp + " where grp=9 and (balance)+(opgbal)<>0 "
        ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
        row1 = DS.Tables("rs").Rows(0)
        Grid1.Rows(6).Cells(4).Value = PUTBAL(row1.Item("opg"), 12, 0, 0)       'fixed asset
        Grid1.Rows(6).Cells(6).Value = PUTBAL(row1.Item("total"), 12, 0, 0)       'fixed asset
        If GiveNull(row1.Item("total"), 0, 0) <> 0 Or GiveNull(row1.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(6).Cells(8).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        SQL = "select total=(sum(isnull(balance,0))),opg=(sum(isnull(opgbal,0))) from " + m_Temp + " where grp=6 and (balance)+(opgbal)<>0 "
        ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
        row1 = DS.Tables("rs").Rows(0)
        Grid1.Rows(8).Cells(4).Value = PUTBAL(row1.Item("opg"), 12, 0, 0)       'Current Asset
        Grid1.Rows(8).Cells(6).Value = PUTBAL(row1.Item("total"), 12, 0, 0)       'Current Asset
        If GiveNull(row1.Item("total"), 0, 0) <> 0 Or GiveNull(row1.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(8).Cells(8).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        ' The sum has no isnull, but SUM skips nulls, so the negative group 11 amounts come out
        ' the same as on the left.
        SQL = "select total=sum((case when balance < 0 then balance else 0 end )),opg=(sum(isnull(case when opgbal < 0 then opgbal else 0 end,0))) from " + m_Temp + " where grp=11 and (balance)+(opgbal)<>0 "
        ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
        row1 = DS.Tables("rs").Rows(0)
        Grid1.Rows(10).Cells(4).Value = PUTBAL(row1.Item("opg"), 12, 0, 0)
        Grid1.Rows(10).Cells(6).Value = PUTBAL(row1.Item("total"), 12, 0, 0)
        If GiveNull(row1.Item("total"), 0, 0) <> 0 Or GiveNull(row1.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(10).Cells(8).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        ' A loss goes into right row 12, current in column 6 and range-start in column 4,
        ' mirroring the profit logic.
        If GiveNull(row2.Item("total"), 0, 0) < 0 Then
            Grid1.Rows(12).Cells(5).Value = "Nett Loss"
            Grid1.Rows(12).Cells(6).Value = PUTBAL(row2.Item("total"), 12, 0, 0)
        End If
        If GiveNull(row3.Item("opg"), 0, 0) < 0 Then
            Grid1.Rows(12).Cells(5).Value = "Nett Loss"
            Grid1.Rows(12).Cells(4).Value = PUTBAL(row3.Item("opg"), 12, 0, 0)
        End If

        If GiveNull(row2.Item("total"), 0, 0) <> 0 Or GiveNull(row3.Item("opg"), 0, 0) <> 0 Then Grid1.Rows(12).Cells(8).Value = m_Col : M += 1
        m_Col = Chr(Asc(K) + M)
        ' Tot2 and Tcrs total the left current and previous columns (2 and 0); Tot1 and Tdrs total
        ' the right columns (6 and 4).
        Dim Tot1 As Decimal = 0
        Dim Tot2 As Decimal = 0
        Dim Tdrs As Decimal = 0
        Dim Tcrs As Decimal = 0
        ' M is reused here as the row index, since every letter has already been assigned.
        M = 0
        ' Rows 0 to 14 are scanned, row 14 included; it was cleared at the top and is written only
        ' after this loop, so a previous total is never added in.
        Do While M <= 14
            If Val(Grid1.Rows(M).Cells(2).Value) <> 0 Then
                ' Left cells add when their text contains Cr and subtract otherwise; right cells
                ' add on Dr. Val reads the leading number, so "500 Cr" and "200 Dr" in column 2
                ' give Tot2 = 300.
                If Grid1.Rows(M).Cells(2).Value.ToString.Contains("Cr") Then Tot2 += Val(Grid1.Rows(M).Cells(2).Value) Else Tot2 -= Val(Grid1.Rows(M).Cells(2).Value)
            End If
            If Val(Grid1.Rows(M).Cells(6).Value) <> 0 Then
                If Grid1.Rows(M).Cells(6).Value.ToString.Contains("Dr") Then Tot1 += Val(Grid1.Rows(M).Cells(6).Value) Else Tot1 -= Val(Grid1.Rows(M).Cells(6).Value)
            End If
            If Val(Grid1.Rows(M).Cells(4).Value) <> 0 Then
                If Grid1.Rows(M).Cells(4).Value.ToString.Contains("Dr") Then Tdrs += Val(Grid1.Rows(M).Cells(4).Value) Else Tdrs -= Val(Grid1.Rows(M).Cells(4).Value)
            End If
            If Val(Grid1.Rows(M).Cells(0).Value) <> 0 Then
                If Grid1.Rows(M).Cells(0).Value.ToString.Contains("Cr") Then Tcrs += Val(Grid1.Rows(M).Cells(0).Value) Else Tcrs -= Val(Grid1.Rows(M).Cells(0).Value)
            End If

            M += 1
        Loop
        Grid1.Rows(14).Cells(2).Value = PUTBAL(Tot2, 11, 0, 0)
        Grid1.Rows(14).Cells(6).Value = PUTBAL(Tot1, 11, 0, 0)
        Grid1.Rows(14).Cells(0).Value = PUTBAL(Tcrs, 11, 0, 0)
        Grid1.Rows(14).Cells(4).Value = PUTBAL(Tdrs, 11, 0, 0)
        ' Printing is enabled only once a refresh has run to the end.
        ButtonPrintWin.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Frm_BS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form is maximized again each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' The form is disposed first and the view is dropped after, so the per-host view does not stay
    ''' in the database once the form is closed.
    ''' </summary>
    Private Sub Frm_BS_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        ExecuteSQL("if exists (select * from sysobjects where id = object_id(N'[dbo].[" + m_Temp + "]') and OBJECTPROPERTY(id, N'IsView') = 1) drop view [dbo].[" + m_Temp + "]", 0, 999999999, "org")
    End Sub

    ''' <summary>
    ''' Order matters: set view names, bind the combos, set Started, build the grid, set the dates
    ''' while refreshes are blocked, then do one refresh.
    ''' </summary>
    Private Sub Frm_BS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        m_Temp = "xxxBS" + HostID
        m_TempTrg = "xxxBSH" + HostID
        Dim Wdth As Integer
        Try
            Using cn As New Data.SqlClient.SqlConnection(CnString)
                cn.Open()
                Dim da As New SqlDataAdapter("select * from company order by company", cn)
                da.Fill(DS, "company")
                Dim Cmd As New SqlCommand
                ComboBoxCompany.DataSource = DS.Tables("company")
                ComboBoxCompany.DisplayMember = "name"
                ' Restores the company index stored under key 1, the same key the company handler
                ' saves to; it is applied only when it falls inside the list, otherwise the
                ' default selection stays.
                If GetCatelog(Me, 1, 0) <= ComboBoxCompany.Items.Count - 1 Then ComboBoxCompany.SelectedIndex = GetCatelog(Me, 1, 0)
                DRV = ComboBoxCompany.SelectedItem
                M_Company = DRV("company")
                ' Years are listed newest first, so index 0 is the latest year.
                Cmd.CommandText = "select *,description as fyname from finyear where company = " & M_Company & " order by fy desc"
                Cmd.Connection = cn
                da.SelectCommand = Cmd
                da.Fill(DS, "fy")
                ComboBoxFY.DataSource = DS.Tables("fy")
                ComboBoxFY.DisplayMember = "fyname"
                ' Restores the year index from key 2, which the year handler writes.
                If GetCatelog(Me, 2, 0) <= ComboBoxFY.Items.Count - 1 Then ComboBoxFY.SelectedIndex = GetCatelog(Me, 2, 0)
                DRV = ComboBoxFY.SelectedItem
                M_FY = DRV("fy")
            End Using
        Catch ex As Exception
            ' Errors are only shown; the code below still runs, so the grid is built and Started
            ' set even if no company or year was loaded.
            MsgBox(ex.Message)
        End Try
        Started = True
        Wdth = 120
        With Grid1
            .Columns.Add("0", "Previous Year")
            .Columns.Add("1", "Description")
            .Columns.Add("2", "Current Year")
            ' Column 3 is a narrow separator that CellPainting fills dark blue; columns 7 and 8
            ' stay hidden and hold the section letters.
            .Columns.Add("3", "3")
            .Columns.Add("4", "Previous Year")
            .Columns.Add("5", "Description")
            .Columns.Add("6", "Current Year")
            .Columns.Add("7", "7")
            .Columns.Add("8", "8")
            ' UpdtGrid uses fixed row indexes 0 to 14, so the grid must keep exactly these 15
            ' rows.
            .Rows.Add(15)
            .Rows(0).Cells(1).Value = "Capital Accounts"
            ' Left descriptions sit on even rows 0 to 6 and right ones on even rows 0 to 10,
            ' matching the rows UpdtGrid fills and the double-click mapping.
            .Rows(2).Cells(1).Value = "Current Liabilites"
            .Rows(4).Cells(1).Value = "Long Term Liabilities"
            .Rows(6).Cells(1).Value = "Control Accounts"

            .Rows(0).Cells(5).Value = "Current Assets"
            .Rows(2).Cells(5).Value = "Long Term Assets"
            .Rows(4).Cells(5).Value = "Fixed Assets"
            .Rows(6).Cells(5).Value = "Furnitures & Fixures"
            .Rows(8).Cells(5).Value = "Stock In Hand"
            .Rows(10).Cells(5).Value = "Control Accounts"
            .Columns("0").Width = Wdth
            .Columns("1").Width = 245
            .Columns("2").Width = Wdth
            .Columns("3").Width = 5
            .Columns("4").Width = Wdth
            .Columns("5").Width = 245
            .Columns("6").Width = Wdth
            .Columns("7").Visible = False
            .Columns("8").Visible = False

            .Columns("0").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("4").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("6").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        Initializing2 = True
        ' The range covers the selected year from BOFYFY to EofyFY.
        ActiveDPNet1.DP1.Value = BOFYFY(M_FY)
        ActiveDPNet1.DP2.Value = EofyFY(M_FY)
        Initializing2 = False
        Call UpdtGrid()
    End Sub

    ''' <summary>
    ''' Saves the new company index, loads that company's years, selects the newest, resets the
    ''' dates and refreshes.
    ''' </summary>
    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If Started = False Then Exit Sub
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")
        DRV = ComboBoxCompany.SelectedItem
        M_Company = DRV("company")
        Initializing1 = True
        Try
        Using cn As New Data.SqlClient.SqlConnection(CnString)
            cn.Open()
            Dim da As New SqlDataAdapter("select *,description as fyname from finyear where company = " & M_Company & " order by fy desc", cn)
            ' Rows of the previous company's years are cleared so they do not stay in the list
            ' after the refill.
            If DS.Tables.Contains("fy") Then DS.Tables("fy").Clear()
            da.Fill(DS, "FY")
            ComboBoxFY.DataSource = DS.Tables("fy")
            ComboBoxFY.DisplayMember = "fyname"
            ' With no years there is nothing to show: the Finally block still clears Initializing1
            ' and the grid keeps its previous figures.
            If ComboBoxFY.Items.Count = 0 Then Exit Sub
            ComboBoxFY.SelectedIndex = 0
            DRV = ComboBoxFY.SelectedItem
            M_FY = DRV("fy")
            ' Initializing1 is still true here, so any refresh the date changes trigger returns
            ' early.
            ActiveDPNet1.DP1.Value = BOFYFY(M_FY)
            ActiveDPNet1.DP2.Value = EofyFY(M_FY)
            ' Cleared before the explicit refresh, because UpdtGrid would otherwise return at
            ' once.
            Initializing1 = False
            Call UpdtGrid()
        End Using
        Finally
            Initializing1 = False
        End Try
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        If Started = False Then Exit Sub
        ' Ignores the selection changes caused while the company handler rebinds the year list.
        If Initializing1 Then Exit Sub
        SetCatelog(Me, 2, ComboBoxFY.SelectedIndex, "NIL")
        DRV = ComboBoxFY.SelectedItem
        M_FY = DRV("fy")
        Initializing2 = True
        ' Dates are reset to the full chosen year with refreshes blocked, then refreshed once.
        ActiveDPNet1.DP1.Value = BOFYFY(M_FY)
        ActiveDPNet1.DP2.Value = EofyFY(M_FY)
        Initializing2 = False
        Call UpdtGrid()
    End Sub

    Private Sub ActiveDPNet1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.Load
    End Sub

    ''' <summary>
    ''' Changing the dates refreshes at once, unless one of the flags is set.
    ''' </summary>
    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        Call UpdtGrid()
    End Sub


    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Grid1_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentDoubleClick
        ' Only description cells with text open detail, so blank rows and cleared profit or loss
        ' labels are ignored.
        If Grid1.CurrentCell.ColumnIndex <> 1 And Grid1.CurrentCell.ColumnIndex <> 5 Then Exit Sub
        If Grid1.CurrentCell.Value = "" Then Exit Sub
        Dim im As Decimal
        Dim GrpNo As Integer
        If Grid1.CurrentCell.ColumnIndex = 1 Then
            im = 0
            ' Rows map to the same group numbers UpdtGrid sums for them; profit row 8 and loss row
            ' 12 both map to group 7, and other rows leave GrpNo at 0.
            Select Case Grid1.CurrentRow.Index
                Case Is = 0 : GrpNo = 1
                Case Is = 2 : GrpNo = 3
                Case Is = 4 : GrpNo = 5
                Case Is = 6 : GrpNo = 11 : im = 1
                Case Is = 8 : GrpNo = 7
            End Select
        Else
            Select Case Grid1.CurrentRow.Index
                Case Is = 0 : GrpNo = 2
                Case Is = 2 : GrpNo = 4
                Case Is = 4 : GrpNo = 8
                Case Is = 6 : GrpNo = 9
                Case Is = 8 : GrpNo = 6
                Case Is = 10 : GrpNo = 11 : im = 2
                Case Is = 12 : GrpNo = 7
            End Select
        End If
        ' Reads the current view, so the detail reflects the last refresh; its filter
        ' abs(balance)+abs(opgbal) also lists accounts whose two figures cancel, which the summary
        ' sums skip.
        G_Cry.Crystr = "select flgname as [GL Category], case when opgbal >= 0 then cast(abs(opgbal) as varchar(20)) + ' Cr' else cast(abs(opgbal) as varchar(20)) + ' Dr' end  as [Opg.Balance],cgp_desc as [Title of the Account],case when balance < 0 then crdr else '' end as Debits,case when balance > 0 then crdr else '' end as Credits   ,cgp_actno from " & m_Temp & " where grp = " & GrpNo & " and abs(balance)+abs(opgbal) <> 0 order by flgname,cgp_desc"
        ' The clicked description text is handed over along with the query.
        G_Cry.CryStr1 = Grid1.CurrentCell.Value
        Frm_BSG.ShowDialog()
    End Sub

    Private Sub Grid1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        ' The header row has index -1 and is left to default painting.
        If e.RowIndex < 0 Then Exit Sub
        ' Only the separator column is painted by hand; setting Handled stops the default cell
        ' painting over the fill.
        If e.ColumnIndex = 3 Then
            With e
                Using shadowBrush As Brush = New SolidBrush(Grid1.GridColor), backColorBrush As Brush = New SolidBrush(Color.DarkBlue), borderPen As New Pen(shadowBrush)
                    .Graphics.FillRectangle(backColorBrush, e.CellBounds)
                    .Handled = True
                End Using
            End With
        End If
    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub ButtonPrintWin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrintWin.Click
        ' Opens the print display as a modal dialog; the button is enabled only after a refresh.
        Frm_BSDisplay.ShowDialog()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        ' Manual refresh with the current company, year and dates.
        Call UpdtGrid()
    End Sub

End Class
