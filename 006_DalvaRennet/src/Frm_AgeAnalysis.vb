' Builds an age analysis of open voucher balances for debtor or creditor accounts, chosen by CB1
' (index 0 is debtors, going by the existing comment), for the company picked in PBCBCOMPANY.
' UpDtGrid runs the per-account SQL into DS table dgv1, appends a yellow totals row and binds
' DGV1. The Load handler fills the company list, restores CB1, sets Started and makes the first
' call; the change and refresh handlers call it again. CollectiveduesNEW and CollectiveDues fill
' DGV2, inside a draggable Panel1, with totals grouped by linker linkid. Row actions pass data to
' other forms through G_ globals, and the print buttons hand the last built SQL to
' Frm_Cry_ReportViewer through G_Cry.
Option Compare Text

Imports JalroDex.PowerPub
Public Class Frm_AgeAnalysis
    ''' <summary>
    ''' One-letter amount types: M_ASSET is the side being aged ("D" or "C") and M_CREDITTYPE is
    ''' always the opposite letter, whose amounts count as the on-account balance.
    ''' </summary>
    Dim M_CREDITTYPE, M_ASSET As Char
    Dim M_BALTOT As Decimal
    Dim SQL, SQL1 As String
    ''' <summary>
    ''' One DataSet shared by every query on the form; it holds the tables "CO" (company list),
    ''' "dgv1" (per-account grid) and "dgv2" (collective grid).
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim T_Company, T_FY As Integer
    Friend M_Company, M_FY As Integer
    ''' <summary>
    ''' Started stays False until Load has filled the combos, so change events raised during setup
    ''' return without querying.
    ''' </summary>
    Dim Started, Initializing1, Initializing2 As Boolean
    Dim m_Stop, Processing As Boolean
    Dim CRYSQL As String
    ''' <summary>
    ''' P and MMove hold the Panel1 drag state: the press point inside the panel, and whether the
    ''' button is still down.
    ''' </summary>
    Dim P As New Point
    Dim MMove As Boolean
    ''' <summary>
    ''' PrintSQL and PrintSQL1 keep the SQL from the last grid load, so the print buttons report
    ''' what was last built rather than the current combo state.
    ''' </summary>
    Dim PrintSQL, PrintSQL1 As String

    Public Sub UpDtGrid()
        If Not Started Then Exit Sub
        ' Called before the grid is rebound, and GetDGVPOS after it, so the two bracket the
        ' rebinding.
        SETDGVPOS(DGV1, Name)
        ' CB1 index 0 gives M_ASSET "D" and M_CREDITTYPE "C"; index 1 gives "C" and "D".
        M_ASSET = IIf(CB1.SelectedIndex = 0, "D", "C")
        M_CREDITTYPE = IIf(M_ASSET = "D", "C", "D")
        Dim bb As String
        ' The row colour and the glprimld flag value bb follow CB1: index 1 gives cyan and flag
        ' 13, any other index gives pink and flag 3.
        If CB1.SelectedIndex = 1 Then
            DGV1.RowsDefaultCellStyle.BackColor = Color.Cyan
            bb = 13
        Else
            DGV1.RowsDefaultCellStyle.BackColor = Color.FromArgb(255, 128, 255)
            bb = 3

        End If

        M_ASSET = IIf(CB1.SelectedIndex = 0, "D", "C")
        M_CREDITTYPE = IIf(CB1.SelectedIndex = 0, "C", "D")


        ' The innermost query takes each voucher with a non-zero totamt_balance on an account
        ' matching the flag, asset letter and company, and adds that account's glprimld balance
        ' for the company's latest FY. It ages M_ASSET amounts by days since txndt: a bill 45 days
        ' old goes to D60, one 95 days old to A90. Opposite-type amounts go to Cr. Rows are
        ' grouped per company and account, and the outer select labels the columns. A balance of 0
        ' or more shows as "<n> Cr"; a negative one shows its absolute value with "Dr".
        SQL = "SELECT CGP_DESC [TITLE OF THE ACCOUNT],[S/O]=onac,balance1=balance" & _
            " ,case when balance >=0 then convert(varchar(20),balance) + ' Cr' else convert(varchar(20),abs(balance)) +' Dr' end [O/S BALANCE] " & _
            ",[BALANCE ON ACCOUNT]=CR," & _
            "[LESS THAN 30 DAYS]=D30," & _
            "[Between 31 to 60 days]=D60," & _
            "[Between 61 to 90 days]=D90," & _
            "[above 91 days]=a90, " & _
            "[Total Bill Amount]=TB," & _
            "[Balance o/s after adjusting On Ac Bal]=tb-cr," & _
            "txnno, CGP_ACTNO,COMPANY FROM " & _
            " ( SELECT MIN(COMPANY) COMPANY,MIN(ACTNUM) CGP_aCTNO, MIN(CGP_DESC) CGP_DESC,ONAC=MIN(ONAC),CR=SUM(CR),MIN(BALANCE) BALANCE," & _
            " SUM(D30) D30,SUM(D60) D60 ,SUM(D90) D90,SUM(A90) A90,  SUM(TB) TB,MIN(TXNNO) TXNNO FROM  " & _
            "(select VOUCHERS.COMPANY,txnno,cgp_desc,txndt,totamt_balance,actnum,A.ONAC,B.balance,  " & _
            "case when datediff(d,txndt,getdate()) <=30 and amttyp='" & M_ASSET & "' then totamt_balance else 0 end d30," & _
            "case when datediff(d,txndt,getdate()) between 31 and 60  and amttyp='" & M_ASSET & "' then totamt_balance else 0 end d60," & _
            "case when datediff(d,txndt,getdate()) between 61 and 90  and amttyp='" & M_ASSET & "' then totamt_balance else 0 end d90," & _
            "case when datediff(d,txndt,getdate()) > 90 and amttyp='" & M_ASSET & "'  then totamt_balance else 0 end a90," & _
            "case when amttyp='" & M_ASSET & "' then totamt_balance else 0 end TB," & _
            "case when amttyp='" & M_CREDITTYPE & "' then totamt_balance else 0 end Cr from vouchers " & _
            "join (select distinct company,cgp_Actno,cgp_Desc,ONAC from glprimld where flag = " & bb & " and asset='" & M_ASSET & "' and company=" & PBCBCOMPANY.SelectedValue & ") a JOIN (SELECT BALANCE,COMPANY,CGP_ACTNO,FY FROM GLPRIMLD) B ON B.COMPANY=A.COMPANY AND B.CGP_aCTNO=A.CGP_ACTNO AND FY=(SELECT MAX(FY) FROM FINYEAR WHERE COMPANY=A.COMPANY) on a.cgp_actno=vouchers.actnum and a.company=vouchers.company  where totamt_balance<>0) C WHERE TB<>0 OR BALANCE<>0 OR CR<>0 GROUP BY COMPANY,ACTNUM  ) AB ORDER BY [TITLE OF THE ACCOUNT]"


        PrintSQL = "select cgp_desc,balance,onacbal=balance,d30=balance,d60=balance,d90=balance,a90=balance,total=balance,os=balance,onac='O'  from glprimld where cgp_actno=1"

        ' Same ageing query with raw column names and no flag filter, stored for
        ' ButtonPrint_Click; total is TB and onacbal is the on-account sum.
        PrintSQL = "SELECT CGP_DESC,balance ,onacbal=cr,D30,D60,D90,a90, " & _
            "total=TB, os=balance,txnno, CGP_ACTNO,COMPANY,onac FROM " & _
            " ( SELECT MIN(COMPANY) COMPANY,MIN(ACTNUM) CGP_aCTNO, MIN(CGP_DESC) CGP_DESC,ONAC=MIN(ONAC),CR=SUM(CR),MIN(BALANCE) BALANCE," & _
            " SUM(D30) D30,SUM(D60) D60 ,SUM(D90) D90,SUM(A90) A90,  SUM(TB) TB,MIN(TXNNO) TXNNO FROM  " & _
            "(select VOUCHERS.COMPANY,txnno,cgp_desc,txndt,totamt_balance,actnum,A.ONAC,B.balance,  " & _
            "case when datediff(d,txndt,getdate()) <=30 and amttyp='" & M_ASSET & "' then totamt_balance else 0 end d30," & _
            "case when datediff(d,txndt,getdate()) between 31 and 60  and amttyp='" & M_ASSET & "' then totamt_balance else 0 end d60," & _
            "case when datediff(d,txndt,getdate()) between 61 and 90  and amttyp='" & M_ASSET & "' then totamt_balance else 0 end d90," & _
            "case when datediff(d,txndt,getdate()) > 90 and amttyp='" & M_ASSET & "'  then totamt_balance else 0 end a90," & _
            "case when amttyp='" & M_ASSET & "' then totamt_balance else 0 end TB," & _
            "case when amttyp='" & M_CREDITTYPE & "' then totamt_balance else 0 end Cr from vouchers " & _
            "join (select distinct company,cgp_Actno,cgp_Desc,ONAC from glprimld where asset='" & M_ASSET & "' and company=" & PBCBCOMPANY.SelectedValue & ") a JOIN (SELECT BALANCE,COMPANY,CGP_ACTNO,FY FROM GLPRIMLD) B ON B.COMPANY=A.COMPANY AND B.CGP_aCTNO=A.CGP_ACTNO AND FY=(SELECT MAX(FY) FROM FINYEAR WHERE COMPANY=A.COMPANY) on a.cgp_actno=vouchers.actnum and a.company=vouchers.company  where totamt_balance<>0) C WHERE TB<>0 OR BALANCE<>0 OR CR<>0 GROUP BY COMPANY,ACTNUM  ) AB ORDER BY cgp_desc"


        ExecuteSQLDs(DS, SQL, "dgv1", 10000000, 0, "org")
        ' The sum comes from the hidden balance1 column, because O/S BALANCE is text and can't be
        ' summed.
        M_BALTOT = GiveNull(DS.Tables("DGV1").Compute("sum([BALANCE1])", ""), 0, 0)
        ' A totals row is appended only when the query returned rows, so an empty result gives an
        ' empty grid with no totals line.
        If DS.Tables("DGV1").Rows.Count > 0 Then
            DS.Tables("DGV1").Rows.Add()
            Dim p As Integer = DS.Tables("DGV1").Rows.Count - 1
            ' The total keeps the Cr/Dr form of the rows: -120 gives "120.00 Dr", 250.5 gives
            ' "250.50 Cr".
            DS.Tables("DGV1").Rows(p)("O/S BALANCE") = Format(Math.Abs(M_BALTOT), "#0.00") & " " & IIf(M_BALTOT >= 0, "Cr", "Dr")
            DS.Tables("DGV1").Rows(p)("Balance on Account") = DS.Tables("DGV1").Compute("sum([Balance on Account])", "")
            DS.Tables("DGV1").Rows(p)("Less than 30 Days") = DS.Tables("DGV1").Compute("sum([Less than 30 Days])", "")
            DS.Tables("DGV1").Rows(p)("Between 31 to 60 days") = DS.Tables("DGV1").Compute("sum([Between 31 to 60 days])", "")
            DS.Tables("DGV1").Rows(p)("Between 61 to 90 days") = DS.Tables("DGV1").Compute("sum([Between 61 to 90 days])", "")
            DS.Tables("DGV1").Rows(p)("above 91 days") = DS.Tables("DGV1").Compute("sum([above 91 days])", "")
            DS.Tables("DGV1").Rows(p)("Total Bill Amount") = DS.Tables("DGV1").Compute("sum([Total Bill Amount])", "")
            DS.Tables("DGV1").Rows(p)("Balance o/s after adjusting On Ac Bal") = DS.Tables("DGV1").Compute("sum([Balance o/s after adjusting On Ac Bal])", "")
        End If
        With DGV1
            .DataSource = DS.Tables("dgv1")
            .Columns("TITLE OF THE ACCOUNT").Width = 300

            ' Every column except the title gets width 80 and right alignment; the lines below
            ' then override widths for specific columns.
            For Q As Integer = 1 To .ColumnCount - 1
                .Columns(Q).Width = 80
                .Columns(Q).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
            .Columns("O/S BALANCE").Width = 110
            .Columns("S/O").Width = 20
            .Columns("O/S BALANCE").DefaultCellStyle.Format = "#0.00"
            .Columns("BALANCE ON ACCOUNT").DefaultCellStyle.Format = "#0.00"
            .Columns("LESS THAN 30 DAYS").DefaultCellStyle.Format = "#0.00"
            .Columns("Between 31 to 60 days").DefaultCellStyle.Format = "#0.00"
            .Columns("Between 61 to 90 days").DefaultCellStyle.Format = "#0.00"
            .Columns("above 91 days").DefaultCellStyle.Format = "#0.00"
            .Columns("Total Bill Amount").DefaultCellStyle.Format = "#0.00"
            .Columns("Total Bill Amount").DefaultCellStyle.Format = "#0.00"
            .Columns("Balance o/s after adjusting On Ac Bal").DefaultCellStyle.Format = "#0.00"

            ' Account number, transaction number, company and balance1 stay in the table for the
            ' double-click, right-click and totals code, but are hidden.
            .Columns("CGP_ACTNO").Visible = False
            .Columns("txnno").Visible = False

            .Columns("COMPANY").Visible = False
            .Columns("balance1").Visible = False
        End With
        GetDGVPOS(DGV1, Name)
        StopSort(DGV1)
        ' Highlights the totals row appended above as the last row.
        If DGV1.Rows.Count > 0 Then DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        ' The label shows the grid row count, which includes the totals row when there is one.
        Label1.Text = DGV1.Rows.Count

    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_AgeAnalysis_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_AgeAnalysis_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Drops the scratch table xxx123 that CollectiveDues creates with SELECT INTO.
        DROPfile("xxx123")
        MyBase.Dispose()

    End Sub

    Private Sub Frm_AgeAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Location = New Point(12, 55)
        Panel1.Size = New Size(992, 480)
        DGV2.Location = New Point(0, 0)
        DGV2.Size = New Size(992, 407)
        DGV1.Location = New Point(12, 69)
        DGV1.Size = New Size(992, 451)


        ' The layout above places Panel1 and DGV2 over the area where DGV1 sits, so the collective
        ' view covers the main grid while it is shown.
        M_FY = GetFY(1, Now, "")
        SQL = "SELECT * FROM COMPANY ORDER BY COMPANY"
        ExecuteSQLDs(DS, SQL, "CO", 10000000, 0, "org")
        With PBCBCOMPANY
            ' The combo shows the NAME column and yields the COMPANY number, which UpDtGrid puts
            ' into its SQL through SelectedValue.
            .DataSource = DS.Tables("CO")
            .DisplayMember = "NAME"
            .ValueMember = "COMPANY"

        End With
        SetIndex(PBCBCOMPANY, 0)
        T_Company = Me.PBCBCOMPANY.SelectedValue
        T_FY = GetFY(T_Company, Now, "")


        ' Restores CB1 from setting slot 2, the slot CB1_SelectedIndexChanged writes to; the
        ' Collective button is then enabled only for index 0.
        SetIndex(CB1, GetCatelog(Me, 2, 0))
        ButtonCollective.Enabled = CB1.SelectedIndex = 0
        ' Started is set only now, so UpDtGrid and the change handlers run their queries only
        ' after both combos are filled.
        Started = True
        UpDtGrid()
    End Sub
    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If Not Started Then Exit Sub
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")
        ' The selected item must carry "company" and "fy" columns; T_Company and T_FY are later
        ' handed on by DGV1_CellDoubleClick.
        DRV = ComboBoxCompany.SelectedItem
        T_Company = DRV("company")
        T_FY = DRV("fy")
        UpDtGrid()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' Only the debtor view (index 0) opens the account detail; the account, its on-account
        ' balance, name, company and FY go through G_ globals to Frm_SUBGL_Reversal, which is
        ' shown modally.
        If CB1.SelectedIndex <> 0 Then Exit Sub
        G_CGP_ACTNO = DGV1.CurrentRow.Cells("CGP_ACTNO").Value
        G_OnAcBal = DGV1.CurrentRow.Cells("Balance on Account").Value
        G_TDNOAW = G_TDNO
        G_AgeWiseName = DGV1.CurrentRow.Cells("Title of the Account").Value
        G_Company = T_Company
        G_FY = T_FY
        G_AgeWise = 1
        Frm_SUBGL_Reversal.ShowDialog()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        UpDtGrid()
    End Sub


    Private Sub DGV1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DGV1.CellPainting
        ' Text in column 1 ending in "Dr" is painted red and anything else black; both branches
        ' set the colour so each paint decides it again.
        If e.RowIndex > 0 Then
            If e.ColumnIndex = 1 Then
                If e.Value.ToString().EndsWith("Dr") Then
                    e.CellStyle.ForeColor = Color.Red
                Else
                    e.CellStyle.ForeColor = Color.Black
                End If

            End If
        End If
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        ' The report gets PrintSQL as built by the last UpDtGrid, the company name as title, and
        ' CB1's text as its parameter.
        DRV = Me.PBCBCOMPANY.SelectedItem
        M_FY = GetFY(DRV("company"), Now, "")
        With G_Cry
            .CryNo = 49
            .Crystr = PrintSQL
            .CryTitle = GetCOName(DRV("company"))
            .CryPara1 = Me.CB1.Text
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    ''' <summary>
    ''' Debtors only, and acts only on right-clicks on account rows whose S/O value is "S".
    ''' </summary>
    Private Sub DGV1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV1.CellMouseDown
        If CB1.SelectedIndex <> 0 Or e.RowIndex < 0 Then Exit Sub
        If e.Button = MouseButtons.Right Then
            ' The totals row has no S/O.
            If (GiveNull(DGV1.Rows(e.RowIndex).Cells("S/O").Value, "", 0) = "S") Then
                DRV = PBCBCOMPANY.SelectedItem
                ' The grid has no tdno: it is the account's, in the company's latest FY.
                SQL = "update tdmaster set onacbal=0 where company=@company and tdno=(select tdno from glprimld where company=@company and cgp_actno=@actno and fy=(select max(fy) from finyear where company=@company))"
                ExecuteSQLWithParams(SQL, New SqlClient.SqlParameter("@company", DRV("Company")), New SqlClient.SqlParameter("@actno", DGV1.Rows(e.RowIndex).Cells("CGP_ACTNO").Value))
                ' Reloads the grid so the zeroed on-account balance shows at once.
                UpDtGrid()

            End If
        End If
    End Sub

    Private Sub CB1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB1.SelectedIndexChanged
        If Not Started Then Exit Sub
        ' Stores the new choice in slot 2, the slot the Load handler reads back, then recomputes
        ' the letters and reloads.
        SetCatelog(Me, 2, CB1.SelectedIndex, "NIL")
        ButtonCollective.Enabled = CB1.SelectedIndex = 0
        M_ASSET = IIf(CB1.SelectedIndex = 0, "D", "C")
        M_CREDITTYPE = IIf(M_ASSET = "D", "C", "D")
        UpDtGrid()

    End Sub
    Sub CollectiveduesNEW()
        ' Groups vouchers by linker linkid, so accounts in several companies that share a linkid
        ' form one row. balance1 sums glprimld balances over every account with that linkid, each
        ' at its company's latest FY. The ageing buckets match UpDtGrid, and opposite-type amounts
        ' are summed as the on-account column. "Balance o/s after adjusting On Ac Bal" is TB minus
        ' that sum: TB 1000 with 300 on account gives "700 Cr".
        PrintSQL1 = "select  sno=0,[Title of the Account]=upper(cgp_desc),asset [S/O],[O/s Balance]=convert(varchar(20),cast(case when balance1 >=0 then balance1 else -balance1 end as numeric(18,2)))  + case when balance1 >=0 then ' Cr' else ' Dr' end, " & _
               " [Balance on Account]=cast(cr as numeric(18,2) ), " & _
               "[Less than 30 Days]=cast(d30 as numeric(18,2)),[Between 31 to 60 days]=cast(d60 as numeric(18,2)) ,[Between 61 to 90 days]=cast(d90 as numeric(18,2)) ,[above 91 days]=cast(a90 as numeric(18,2))  ,[Total Bill Amount]=cast(tb as numeric(18,2)), " & _
               "[Balance o/s after adjusting On Ac Bal] = case when (tb-cr) >=0 then convert(varchar(20),tb-cr) + ' Cr' else convert(varchar(20),abs(tb-cr)) + ' Dr' end ,linkid,balance1 " & _
               " from (select *,(select sum(glprimld.balance) from glprimld join (select * from linker where linkid=b.linkid) linker on linker.company=glprimld.company and linker.actnum=glprimld.cgp_actno  where glprimld.fy=(select max(fy) from finyear where company=glprimld.company)) balance1 from ( select min(asset) asset, min(linkid)linkid,min(cgp_desc) cgp_Desc,sum(onac) cr," & _
               "sum(d30) d30,sum(d60) d60 ,sum(d90) d90 ,sum(a90) a90,sum(case when amttyp='" & M_ASSET & "'  then totamt_balance else 0 end) TB, min(a.co) co, min(a.actno) actno from ( " & _
               "select  linkid,linker.company co,actno=linker.actnum,vouchers.txndt,vouchers.txnno,glprimld.balance ,case when amttyp='" & M_ASSET & "'  and datediff(d,txndt,getdate()) between 0 and 30 then vouchers.totamt_balance else 0 end d30 ,case when amttyp='" & M_ASSET & "'  and " & _
               " datediff(d,txndt,getdate()) between 31 and 60 then vouchers.totamt_balance else 0 end d60 ,case when amttyp='" & M_ASSET & "'  and " & _
               " datediff(d,txndt,getdate()) between 61 and 90 then vouchers.totamt_balance else 0 end d90 ,case when amttyp='" & M_ASSET & "'  and " & _
               " datediff(d,txndt,getdate()) > 90  then vouchers.totamt_balance else 0 end a90 ,case when amttyp='" & M_CREDITTYPE & "' and totamt_balance<>0 then vouchers.totamt_balance else 0 end onac ,totamt_balance,vouchers.amttyp,vouchers.amt,glprimld.cgp_desc  , glprimld.asset from linker join vouchers on linker.actnum=vouchers.actnum and linker.company=vouchers.company " & _
               "  join (select distinct cgp_desc,cgp_actno,tdno,balance,asset,onac,fy,company  from  glprimld where asset='" & M_ASSET & "') glprimld  on vouchers.company=glprimld.company and vouchers.actnum=glprimld.cgp_Actno and glprimld.fy=(select max(fy) from finyear where company=vouchers.company) ) a where asset='" & M_ASSET & "'  and totamt_balance<>0 group by linkid) b ) c order by cgp_Desc"
        Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before the query blocks the UI thread.
        Application.DoEvents()
        ' CRYSQL is what ButtonPrint2_Click sends to the report, so the printout matches this
        ' grid.
        CRYSQL = PrintSQL1
        ExecuteSQLDs(DS, PrintSQL1, "dgv2", 10000000, 0, "org")
        Cursor = Cursors.Default
        Application.DoEvents()

        SETDGVPOS(DGV2, Me.Text)
        If DS.Tables("DGV2").Rows.Count > 0 Then
            DS.Tables("DGV2").Rows.Add()
            Dim p As Integer = DS.Tables("DGV2").Rows.Count - 1
            ' The totals row takes the numeric sum of balance1, since O/s Balance is text; the
            ' "after adjusting" column is not totalled.
            DS.Tables("DGV2").Rows(p)("O/S BALANCE") = DS.Tables("DGV2").Compute("sum([BALANCE1])", "")
            DS.Tables("DGV2").Rows(p)("Balance on Account") = DS.Tables("DGV2").Compute("sum([Balance on Account])", "")
            DS.Tables("DGV2").Rows(p)("Less than 30 Days") = DS.Tables("DGV2").Compute("sum([Less than 30 Days])", "")
            DS.Tables("DGV2").Rows(p)("Between 31 to 60 days") = DS.Tables("DGV2").Compute("sum([Between 31 to 60 days])", "")
            DS.Tables("DGV2").Rows(p)("Between 61 to 90 days") = DS.Tables("DGV2").Compute("sum([Between 61 to 90 days])", "")
            DS.Tables("DGV2").Rows(p)("above 91 days") = DS.Tables("DGV2").Compute("sum([above 91 days])", "")
            DS.Tables("DGV2").Rows(p)("Total Bill Amount") = DS.Tables("DGV2").Compute("sum([Total Bill Amount])", "")
        End If

        DGV2.DataSource = DS.Tables("dgv2")
        Panel1.Visible = True
        DGV2.Columns("sno").Width = 50
        DGV2.Columns("Title of the Account").Width = 250
        DGV2.Columns("S/O").Width = 50

        DGV2.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' From column 3 (O/s Balance) onward every column gets width 75 and right alignment,
        ' including the ones hidden just below.
        For Q As Integer = 3 To DGV2.ColumnCount - 1
            DGV2.Columns(Q).Width = 75
            DGV2.Columns(Q).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        DGV2.Columns("linkid").Visible = False
        DGV2.Columns("balance1").Visible = False
        ' Serial numbers stop one short of the last row, so the totals row keeps sno 0.
        For J As Integer = 0 To DGV2.Rows.Count - 2
            DGV2.Rows(J).Cells("sno").Value = J + 1
        Next
        If DGV2.Rows.Count > 0 Then DGV2.Rows(DGV2.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        StopSort(DGV2)


        Cursor = Cursors.Default

    End Sub
    Public Sub CollectiveDues()
        Cursor = Cursors.WaitCursor
        SETDGVPOS(DGV2, Name)
        ' The old xxx123 is dropped first because SELECT INTO cannot create a table that already
        ' exists.
        DROPfile("xxx123")

        ' Copies linker rows for the FY matched through dbo.getbofy into xxx123 with zeroed amount
        ' columns. The 100-space cgp_desc literal makes SELECT INTO create a column wide enough
        ' for the names filled in later. The stored procedure updatexxx123 is then run with the
        ' same asset letter.
        ExecuteSQL("select *,asset='" & IIf(CB1.SelectedIndex = 0, "D", "C") & "',balonac=0,d30=0,d60=0,d90=0,a90=0,total=0,cgp_desc='                                                                                                    ',onac='',tot=0  into xxx123 from linker where fy in (select fy from finyear where datediff(d,date,dbo.getbofy(getdate()))=0)", 0, 999999999, "org")
        ExecuteSQL("exec updatexxx123 '" & IIf(CB1.SelectedIndex = 0, "D", "C") & "'", 0, 999999999, "org")
        ' Per linkid, tot is the bill buckets minus the on-account amount: buckets totalling 1000
        ' with balonac 300 give tot 700, shown as "700 Cr"; a negative tot shows its negation with
        ' "Dr".
        SQL1 = "select sum(balonac) balonac,min(cgp_desc) cgp_desc,sum(d30+d60+d90+a90-balonac) tot,linkid,sum(balance) balance1,sum(d30) d30,sum(d60) d60, sum(d90) d90,sum(a90) a90, sum(d30+d60+d90+a90)  total ,min(onac) onac from xxx123 where balance<>0  or balonac<>0 group by linkid"
        SQL = "SELECT SNO=0,[Title of the Account]=upper(CGP_DEsc),onac [S/O],[O/s Balance]=convert(varchar(20),cast(case when balance1 >=0 then balance1 else -balance1 end as numeric(18,2)))  + case when balance1 >=0 then ' Cr' else ' Dr' end,[Balance on Account]=cast(balonac as numeric(18,2) ), " & _
              "[Less than 30 Days]=cast(d30 as numeric(18,2)),[Between 31 to 60 days]=cast(d60 as numeric(18,2)) ,[Between 61 to 90 days]=cast(d90 as numeric(18,2)) ,[above 91 days]=cast(a90 as numeric(18,2))  ,[Total Bill Amount]=cast(total as numeric(18,2)), " & _
              "[Balance o/s after adjusting On Ac Bal] = case when tot >=0 then convert(varchar(20),tot) + ' Cr' else convert(varchar(20),-tot) + ' Dr' end  ,onac,linkid,balance1 "


        SQL = SQL & " FROM (" & SQL1 & ") a where balance1 <> 0 or total<>0 order by cgp_desc"
        CRYSQL = SQL
        ' The query is kept in both CRYSQL and PrintSQL1, so ButtonPrint2_Click prints this grid.
        PrintSQL1 = SQL

        ExecuteSQLDs(DS, SQL, "dgv2", 10000000, 0, "org")
        If DS.Tables("DGV2").Rows.Count > 0 Then
            DS.Tables("DGV2").Rows.Add()
            Dim p As Integer = DS.Tables("DGV2").Rows.Count - 1
            DS.Tables("DGV2").Rows(p)("O/S BALANCE") = DS.Tables("DGV2").Compute("sum([BALANCE1])", "")
            DS.Tables("DGV2").Rows(p)("Balance on Account") = DS.Tables("DGV2").Compute("sum([Balance on Account])", "")
            DS.Tables("DGV2").Rows(p)("Less than 30 Days") = DS.Tables("DGV2").Compute("sum([Less than 30 Days])", "")
            DS.Tables("DGV2").Rows(p)("Between 31 to 60 days") = DS.Tables("DGV2").Compute("sum([Between 31 to 60 days])", "")
            DS.Tables("DGV2").Rows(p)("Between 61 to 90 days") = DS.Tables("DGV2").Compute("sum([Between 61 to 90 days])", "")
            DS.Tables("DGV2").Rows(p)("above 91 days") = DS.Tables("DGV2").Compute("sum([above 91 days])", "")
            DS.Tables("DGV2").Rows(p)("Total Bill Amount") = DS.Tables("DGV2").Compute("sum([Total Bill Amount])", "")
        End If

        DGV2.DataSource = DS.Tables("dgv2")
        Panel1.Visible = True
        DGV2.Columns(0).Width = 50
        DGV2.Columns(1).Width = 250
        DGV2.Columns(2).Width = 50
        DGV2.Columns(3).Width = 100
        DGV2.Columns(10).Width = 100
        DGV2.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        For Q As Integer = 3 To 8
            DGV2.Columns(Q).Width = 75
            DGV2.Columns(Q).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        DGV2.Columns("onac").Visible = False
        DGV2.Columns("linkid").Visible = False
        DGV2.Columns("balance1").Visible = False
        For I As Integer = 0 To DGV2.Rows.Count - 2
            DGV2.Rows(I).Cells("sno").Value = I + 1
        Next
        If DGV2.Rows.Count > 0 Then DGV2.Rows(DGV2.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        GetDGVPOS(DGV2, Name)
        StopSort(DGV2)


        Cursor = Cursors.Default
    End Sub

    Private Sub ButtonCollective_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCollective.Click
        ' DGV1 and its buttons are hidden while the collective panel is up; ButtonClose_Click
        ' shows them again.
        DGV1.Visible = False
        ButtonPrint.Visible = False
        ButtonRefresh.Visible = False
        CollectiveduesNEW()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Panel1.Visible = False
        DGV1.Visible = True
        ButtonPrint.Visible = True
        ButtonRefresh.Visible = True
    End Sub

    Private Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        ' Stores the press point in panel coordinates; each move then shifts the panel by the
        ' pointer's offset from it.
        P.X = e.X
        P.Y = e.Y
        MMove = True
        Panel1.Cursor = Cursors.Hand
    End Sub

    Private Sub Panel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        If MMove Then
            ' Pressed at (10,5) with the pointer now at (40,20), the panel moves 30 right and 15
            ' down, which puts the press point back under the pointer.
            Panel1.Location = New Point((e.X - P.X) + Panel1.Location.X, (e.Y - P.Y) + Panel1.Location.Y)
        End If
    End Sub

    Private Sub Panel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseUp
        MMove = False
        Panel1.Cursor = Cursors.Default

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        CollectiveduesNEW()

    End Sub

    Private Sub DGV2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellContentClick

    End Sub

    Private Sub DGV2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellDoubleClick
        ' Returns when no row is current; otherwise the row's linkid and the asset letter go
        ' through G_LinkID and G_Asset to Frm_AGEWISESupport.
        If IsNothing(DGV2.CurrentRow) Then Exit Sub
        G_LinkID = DGV2.CurrentRow.Cells("linkid").Value
        G_Asset = IIf(CB1.SelectedIndex = 0, "D", "C")
        Frm_AGEWISESupport.ShowDialog()
    End Sub
    Private Sub ButtonPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint2.Click
        ' The title uses the name of company 1, and the parameter text is picked from the asset
        ' letter.
        G_Asset = IIf(CB1.SelectedIndex = 0, "D", "C")
        With G_Cry
            .CryNo = 114
            .Crystr = CRYSQL
            .CryTitle = GetCOName(1).ToString.Trim
            .CryPara1 = "Consolidated AgeWise Report " & IIf(G_Asset = "D", "-Debtors", "-Creditors")

        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
