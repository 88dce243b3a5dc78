' Shows each account's balances for the chosen financial year. A stored procedure builds the work
' table temps12, and the grid shows it with a formatted text column beside each numeric balance
' and a Total row at the foot. Load fills the year list and then calls UpdateDGV, which a year
' change, Retrieve and Delete all rerun. Drill-down, delete and due-letter actions read the year
' and account back out of link strings in hidden grid columns. One DataSet holds every table the
' form fills, and temps12 is dropped when the form closes. Option Compare Text makes the string
' comparisons and Replace calls here ignore case.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_ShiftF12
    Dim SQL As String
    Dim DS As New DataSet
    Dim DRV As DataRowView
    ''' <summary>
    ''' Stays False until Load has bound the year list, so SelectedIndexChanged fired during binding
    ''' cannot run the query early.
    ''' </summary>
    Dim Started As Boolean
    Dim npos As Integer
    Dim nname As String
    ''' <summary>
    ''' mTOT sums one company column at a time, while mTOT1 and mTOT2 sum the source columns at
    ''' ordinals 1 and 2 for the Total row.
    ''' </summary>
    Dim mTOT As Decimal
    Dim mTOT1 As Decimal
    Dim mTOT2 As Decimal
    Public Sub New()

        InitializeComponent()
        ' Double buffering cuts flicker when the wide grid repaints.
        Me.DoubleBuffered() = True
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)

    End Sub
    Public Sub UpdateDGV()
        If Started = False Then Exit Sub
        If ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Cursor = Cursors.WaitCursor
        Dim mDate As Date = ComboBoxFY.SelectedValue
        mTOT = 0
        mTOT1 = 0
        mTOT2 = 0
        Using cn As New SqlConnection(CnString)
            cn.Open()

            ' The procedure gets the year date as day, short month name and year, plus the
            ' checkbox as 1 or 0, and fills temps12 for the select below; the timeout allows it
            ' ten minutes.
            Dim cmd As New SqlClient.SqlCommand("exec shiftf12 '" & Format(mDate, "dd MMM yyyy") & "'," & IIf(CheckBox1.Checked = True, 1, 0), cn)
            cmd.CommandTimeout() = 10 * 60
            cmd.ExecuteNonQuery()

            Dim da As New SqlDataAdapter
            da.SelectCommand = cmd

            ' The same command becomes the adapter's select, so it reads temps12 on the connection
            ' where the procedure just ran.
            cmd.CommandText = "select * from temps12"
            ' Dropping the old table makes each refresh rebuild it from scratch; otherwise Fill
            ' would merge rows and the Columns.Add calls would fail on names that already exist.
            If DS.Tables.Contains("f12") Then DS.Tables.Remove("f12")
            da.Fill(DS, "f12")
            With DS.Tables("f12")
                Dim ntx As Integer
                .Columns.Add("dr", Type.GetType("System.String"))
                .Columns.Add("cr", Type.GetType("System.String"))
                For x As Integer = 0 To .Rows.Count - 1

                    ' Columns 1 and 2 hold numbers; PUTBAL turns them into display strings in the
                    ' new columns, while the sums stay decimal.
                    .Rows(x)("dr") = PUTBAL(.Rows(x)(1), 11, 0, 0)
                    .Rows(x)("cr") = PUTBAL(.Rows(x)(2), 11, 0, 0)
                    mTOT1 += .Rows(x)(1)
                    mTOT2 += .Rows(x)(2)
                Next
                ' Each SetOrdinal pair swaps a text column with its numeric source: dr goes to
                ' ordinal 1 and debitbal takes dr's old place near the end, and the same happens
                ' for cr at ordinal 2.
                ntx = .Columns("dr").Ordinal
                .Columns("dr").SetOrdinal(1)
                .Columns("debitbal").SetOrdinal(ntx)
                ntx = .Columns("cr").Ordinal
                .Columns("cr").SetOrdinal(2)
                .Columns("creditbal").SetOrdinal(ntx)

                ' This bound is fixed before any str column is added, so company groups start at
                ' column 4 and repeat every fourth column up to it.
                ntx = .Columns.Count - 3
                ' The Total row goes in before the loop, so the inner loop stops at Count - 2 to
                ' leave it out of the sums.
                .Rows.Add("Total")

                For f As Integer = 4 To ntx Step 4
                    nname = "str" & .Columns(f).Caption
                    .Columns.Add(nname, Type.GetType("System.String"))
                    mTOT = 0
                    For x As Integer = 0 To .Rows.Count - 2

                        .Rows(x)(nname) = PUTBAL(.Rows(x)(f), 11, 0, 0)
                        mTOT += .Rows(x)(f)
                    Next

                    'reorder the columns
                    npos = .Columns(nname).Ordinal
                    ' This is the same swap: for f = 4 with caption balance1, strbalance1 moves to
                    ' ordinal 4 and pushes the numeric column to 5, which then moves to where the
                    ' text column was.
                    .Columns(nname).SetOrdinal(f)
                    .Columns(f + 1).SetOrdinal(npos)
                    .Rows(.Rows.Count - 1)(f) = PUTBAL(mTOT, 11, 0, 0)
                Next f
                .Rows(.Rows.Count - 1)(1) = PUTBAL(mTOT1, 11, 0, 0)
                .Rows(.Rows.Count - 1)(2) = PUTBAL(mTOT2, 11, 0, 0)
                'display columns
                DGV1.DataSource = DS.Tables("f12")
                ' Everything after the name column is hidden and right-aligned. Only columns 1, 2
                ' and every fourth column are shown again, so the numeric and link columns stay in
                ' the table but out of sight.
                For x As Integer = 1 To (DGV1.Columns.Count - 1)

                    DGV1.Columns(x).Visible = False
                    DGV1.Columns(x).DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleRight

                Next
                DGV1.Columns(0).Visible = True
                DGV1.Columns(1).Visible = True
                DGV1.Columns(2).Visible = True
                DGV1.Columns(0).Width = 200
                DGV1.Columns(1).Width = 120
                DGV1.Columns(2).Width = 120

                For x As Integer = 4 To ntx Step 4
                    DGV1.Columns(x).Visible = True
                    ' Only the last character of the column name is read as the company number, so
                    ' strbalance2 gives 2.
                    G_GCNo = DGV1.Columns(x).Name.Substring(DGV1.Columns(x).Name.Length - 1, 1)
                    DGV1.Columns(x).HeaderText = GetCOName(Val(G_GCNo))
                Next
            End With
        End Using

        DGV1.Columns(1).HeaderText = "Debit Balance"
        DGV1.Columns(2).HeaderText = "Credit Balance"
        ' The last grid row is the Total row added above.
        DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Aqua
        Cursor = Cursors.Default

    End Sub
    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ShiftF12_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_ShiftF12_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        ' Dropping temps12 here leaves the procedure to rebuild it the next time the form opens.
        DROPfile("temps12")
    End Sub

    Private Sub Frm_ShiftF12_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Using cn As New SqlConnection(CnString)
            cn.Open()
            ' GET FINANCIAL YEAR FOR CURRENTY CO
            Dim da As New SqlDataAdapter("select date,description finyear from finyear where company=1 order by date", cn)
            da.Fill(DS, "fy")
            ComboBoxFY.DataSource = DS.Tables("fy")
            ComboBoxFY.DisplayMember = "finyear"
            ComboBoxFY.ValueMember = "date"
            If ComboBoxFY.Items.Count > 0 Then ComboBoxFY.SelectedIndex = ComboBoxFY.Items.Count - 1
            ' Started is set after SelectedIndex is assigned, so the explicit UpdateDGV below is
            ' the single query at load.
            Started = True
        End Using
        UpdateDGV()
    End Sub

    Private Sub ButtonRetrieve_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRetrieve.Click
        UpdateDGV()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDelete.Click

        Try

            Dim s As String
            ' Column 3 holds a link string like text?a=year&b=account; the first value after '?'
            ' is the year and the second is the account. A string without '?' or '&' throws, and
            ' the Catch shows the message.
            Dim cell As DataGridViewCell = DGV1.Item(3, DGV1.CurrentCell.RowIndex)
            s = cell.Value

            Dim y = s.Split("?")
            Dim z = y(1).Split("&")
            Dim w = z(0).Split("=")
            Dim fydate As Integer = w(1)
            w = z(1).Split("=")
            Dim actno As Integer = w(1)


            ' The subquery picks the whole link groups that the year and account belong to, so
            ' every linker row in those groups is deleted, not just this account's row.
            SQL = "delete from linker where linkid in (select linkid from linker where fy=" & fydate & " and actnum = " & actno & ")"

            Using cn As New SqlConnection(CnString)
                cn.Open()
                Dim cmd As SqlCommand = New SqlCommand(SQL, cn)
                cmd.ExecuteNonQuery()
                UpdateDGV()
                MsgBox("Link Deleted successfully")

            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DGV1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' The name, debit and credit columns and the Total row have no link string to drill into.
        If DGV1.CurrentCell.ColumnIndex <= 2 Then Exit Sub
        If DGV1.CurrentCell.RowIndex = DGV1.Rows.Count - 1 Then Exit Sub
        Dim s As String
        ' The link string sits one column left of the clicked one, so double-clicking company
        ' column 4 reads hidden column 3.
        Dim cell As DataGridViewCell = DGV1.Item(DGV1.CurrentCell.ColumnIndex - 1, DGV1.CurrentCell.RowIndex)
        s = cell.Value

        Dim y = s.Split("?")
        Dim z = y(1).Split("&")
        Dim w = z(0).Split("=")
        G_GRfy = w(1)
        w = z(1).Split("=")
        G_GRActno = w(1)
        Using cn As New SqlConnection(CnString)
            cn.Open()
            ' The year's company is looked up in finyear and is left unchanged if no row matches;
            ' the three globals are set before the drill-down form is loaded.
            SQL = "select * from finyear where fy=" & G_GRfy

            Dim cmd As New SqlClient.SqlCommand(SQL, cn)
            Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If rdr.Read Then
                G_GRCompany = rdr("company")
            End If
        End Using
        LoadForm(Frm_GLTxnDrill)

    End Sub

    Private Sub ButtonLink_Click(sender As System.Object, e As System.EventArgs) Handles ButtonLink.Click
        LoadForm(Frm_Linker)
    End Sub

    Private Sub ButtonPrint_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPrint.Click

        SQL = "select aname,debitbal,creditbal"
        Using cn As New SqlConnection(CnString)
            cn.Open()

            ' Each linked company, in company order, is mapped to balance1, balance2 and so on,
            ' and slots up to 5 are padded with 0. Companies 2 and 5 give balance1=balance2,
            ' balance2=balance5, and balance3 to balance5 set to 0.
            Dim cmd As New SqlClient.SqlCommand("select * from company where link='Y' order by company", cn)
            Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
            Dim x As Integer = 0
            Do While rdr.Read
                x += 1
                SQL &= ",balance" & x & "=balance" & rdr("company")
            Loop
            For y As Integer = x + 1 To 5
                SQL &= ",balance" & y & "=0"
            Next
            SQL &= " from temps12"
        End Using

        G_Cry.CryNo = 26
        G_Cry.CryStr1 = SQL
        G_Cry.CryTitle = "Sundry Debtors - Collective Dues - FY " & ComboBoxFY.Text

        Frm_Cry_ReportViewer.ShowDialog()

    End Sub
    Private Sub DueLetterPrint_Click(sender As Object, e As EventArgs) Handles DueLetterPrint.Click
        Dim LinkSQL As String
        Dim actno As String

        ' Columns 4, 8 and 12 pick companies 1 to 3 with their own fy and hyper columns; any other
        ' column falls back to company 1.
        If DGV1.CurrentCell.ColumnIndex = 4 Then
            m_Company = 1
            m_Fy = DGV1.CurrentRow.Cells("fy").Value
            actno = DGV1.CurrentRow.Cells("hyper1").Value.ToString
        ElseIf DGV1.CurrentCell.ColumnIndex = 8 Then
            m_Company = 2
            m_Fy = DGV1.CurrentRow.Cells("fy2").Value
            actno = DGV1.CurrentRow.Cells("hyper2").Value.ToString
        ElseIf DGV1.CurrentCell.ColumnIndex = 12 Then
            m_Company = 3
            m_Fy = DGV1.CurrentRow.Cells("fy3").Value
            actno = DGV1.CurrentRow.Cells("hyper3").Value.ToString
        Else
            m_Company = 1
            m_Fy = DGV1.CurrentRow.Cells("fy").Value
            actno = DGV1.CurrentRow.Cells("hyper1").Value.ToString
        End If
        ' The account number is the text after the last '=' in the link string.
        actno = actno.Substring(actno.LastIndexOf("=") + 1)
        Select Case DGV1.CurrentCell.ColumnIndex
            ' Clicking the name or balance columns prints for every account linked to this one:
            ' each linker row in its group adds a UNION branch for its own account and company.
            Case 0, 1, 2, 3
                LinkSQL = "select * from linker where linkid=(select linkid from linker where company=" & m_Company & " and actnum=" & actno & ")"
                ExecuteSQLDs(DS, LinkSQL, "linker", 10000000, 0, "org")
                SQL = ""
                For f As Integer = 0 To DS.Tables("linker").Rows.Count - 1
                    If SQL <> "" Then SQL &= " union "
                    SQL &= " select txnno,partic,company.name coname," _
                                & "ltrim(rtrim(str(year(txndt)))) + right('0'+ltrim(rtrim(str(month(txndt)))),2) yearmnt," _
                                & " month(txndt) mnt , vouchers.company ,txndt,amt amount,totamt_balance balance" _
                                & " from vouchers join company on vouchers.company=company.company where actnum=" _
                                & DS.Tables("linker").Rows(f)("actnum") & " and vouchers.company=" & DS.Tables("linker").Rows(f)("company") & " and " _
                                & " amttyp='D' and totamt_balance<>0 and datediff(d,'" & Format(Now(), "dd MMM yyyy") & "',txndt) <=0"
                Next
            Case Else
                ' Lists debit vouchers that still carry a balance and are dated today or earlier.
                SQL = " select txnno,partic,company.name coname," _
                           & "ltrim(rtrim(str(year(txndt)))) + right('0'+ltrim(rtrim(str(month(txndt)))),2) yearmnt," _
                           & " month(txndt) mnt , vouchers.company ,txndt,amt amount,totamt_balance balance" _
                           & " from vouchers join company on vouchers.company=company.company where actnum=" _
                           & actno & " and vouchers.company=" & m_Company & " and " _
                           & " amttyp='D' and totamt_balance<>0 and datediff(d,'" & Format(Now(), "dd MMM yyyy") & "',txndt) <=0"
        End Select

        ' The query runs here only to check for rows and to find the newest date; the report is
        ' given the same SQL text to run.
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        If DS.Tables("1").Rows.Count = 0 Then
            MsgBox("N o t h i n g   t o   R e p o r t")
        Else
            With G_Cry
                .CryNo = 83
                .Crystr = SQL
                ' The ledger query and the company and logo query use the same company, year and
                ' account chosen above.
                .CryStr1 = "select * from glprimld where fy=" & m_Fy & " and cgp_actno=" & actno
                .CryStr2 = "select company.*,logodata  from company join companylogo on companylogo.company=" & m_Company & " where  company.company=" & m_Company
                ' The "xxxxx" placeholder, in any case (the settings box saves it as "Xxxxx"), becomes
                ' the days since the newest bill listed, so every bill in the letter has been due at
                ' least that long.
                .CryPara1 = Replace(RSSETTING("duelettertext"), "xxxxx", CInt(DateDiff("d", DS.Tables("1").Compute("max(txndt)", ""), Now())).ToString.Trim)
                Frm_Cry_ReportViewer.ShowDialog()

            End With
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles ButtonSelectCo.Click

        Frm_LinkCo.ShowDialog()

    End Sub
End Class
