' Lets a user pick a company, financial year and ledger group, lists the matching ledger accounts,
' and for each ticked account builds a balance-confirmation report that is either shown in a
' viewer or exported to PDF and mailed. Load binds the group and company combos, sets Started,
' then calls the year handler, which limits the date pickers to that year and calls BRefresh to
' fill ListView1. The print and email handlers put company, year and a parameter array N into the
' shared G_Cry fields. For each ticked row they overwrite N(0) and N(3) and call GetLedger, which
' reads those fields to load the opening balance, vouchers, company and account details into DS
' and bind them to a new report.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports PowerReports
Public Class Frm_BalanceConfirmation
    ''' <summary>
    ''' Stays False until Load has bound both combos, so BRefresh and the year handler do nothing
    ''' while the combos are being populated.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Holds every named table used here (fl, CO, FY, gl, table1 to table3); later code reads them
    ''' back by name.
    ''' </summary>
    Dim DS As New DataSet
    Dim m_company As Integer
    Dim m_fy As Integer
    Dim m_dbof As Date
    Dim m_deof As Date
    Dim DRv As DataRowView
    ''' <summary>
    ''' Zero means the "--Select All--" row was chosen, which BRefresh treats as no flag filter.
    ''' </summary>
    Dim m_GLFlag As Integer
    ''' <summary>
    ''' Report built most recently by the email loop; it is closed and disposed before each rebuild
    ''' and when the form closes.
    ''' </summary>
    Dim Report As New Cry_BalanceConfirmation
    Dim m_opgball As String
    Dim XQL As String
    Dim SQL As String
    Dim mEMail As String
    Dim m_Name As String
    Private Sub Frm_BalanceConfirmation_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_BalanceConfirmation_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Report.Close()
        Report.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Frm_BalanceConfirmation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelMSG.Text = ""
        ' The union adds a code-0 "--Select All--" row to the glflag rows, so glflag must yield
        ' four columns that line up with code, name, group and acttype.
        ExecuteSQLDs(DS, "select 0 as code,'--Select All--' as name,0 as [group], 'Z' as acttype union select * from glflag order by name", "fl")
        With ComboBoxGroup
            .DataSource = DS.Tables("fl")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        ' Any refresh this selection triggers is ignored, because Started is still False.
        SetIndex(ComboBoxGroup, 0)
        ExecuteSQLDs(DS, "select * from company order by company", "CO")
        With ComboBoxCompany
            .DataSource = DS.Tables("CO")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        SetIndex(ComboBoxCompany, 0)
        DRv = ComboBoxCompany.SelectedItem
        m_company = DRv.Item("company")
        ' Started is set only after both combos are bound; the explicit call below then sets the
        ' date range and does the first refresh.
        Started = True
        ComboBoxFY_SelectedIndexChanged(ComboBoxFY, EventArgs.Empty)
    End Sub
    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If ComboBoxCompany.SelectedIndex < 0 Then Exit Sub
        DRv = ComboBoxCompany.SelectedItem
        m_company = DRv.Item("company")
        ' Years are sorted newest first, so index 0 selects the latest year; the table is stored
        ' as "FY" and bound as "fy", which works because DataSet table lookup falls back to a
        ' case-insensitive match.
        ExecuteSQLDs(DS, "select * from finyear where company=" & m_company & " order by fy desc", "FY")
        With ComboBoxFY
            .DataSource = DS.Tables("fy")
            .DisplayMember = "description"
            .ValueMember = "fy"
        End With
        SetIndex(ComboBoxFY, 0)
    End Sub

    ''' <summary>
    ''' Lists glprimld accounts for the selected year with cgp_desc as text and cgp_actno as the
    ''' first subitem, which print and email read back as the account number.
    ''' </summary>
    Sub BRefresh()
        If Not Started Then Exit Sub
        Cursor = Cursors.WaitCursor
        DRv = ComboBoxFY.SelectedItem
        m_fy = DRv.Item("fy")
        Dim item As ListViewItem
        Dim sw1 As String
        ' CheckBox1 limits the list to accounts with a non-empty email.
        If CheckBox1.Checked Then sw1 = " and email <> ''" Else sw1 = " "
        If m_GLFlag = 0 Then
            ExecuteSQLDs(DS, "select * from glprimld where fy=" & m_fy & sw1 & " order by cgp_desc", "gl")
        Else
            ExecuteSQLDs(DS, "select * from glprimld where fy=" & m_fy & sw1 & " and flag=" & m_GLFlag & " order by cgp_desc", "gl")
        End If
        ListView1.Items.Clear()
        For i = 0 To DS.Tables("gl").Rows.Count - 1
            item = New ListViewItem
            item.Text = DS.Tables("gl").Rows(i).Item("cgp_desc")
            item.SubItems.Add(DS.Tables("gl").Rows(i).Item("cgp_actno"))
            ListView1.Items.Add(item)
        Next
        ' Resets select-all to match the freshly loaded, unchecked list; if it was ticked, this
        ' fires its handler, which unticks the new rows.
        CheckBox2.Checked = False
        Cursor = Cursors.Default
    End Sub
    Private Sub ComboBoxGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxGroup.SelectedIndexChanged
        DRv = ComboBoxGroup.SelectedItem
        m_GLFlag = DRv.Item("code")
        BRefresh()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Every row follows the select-all box, whether it was ticked or unticked.
        For j As Integer = 0 To ListView1.Items.Count - 1
            ListView1.Items(j).Checked = CheckBox2.Checked
        Next
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        BRefresh()
    End Sub
    ''' <summary>
    ''' Needs G_Cry.CryCompany, CryFy and CryPara1 set first (0 account, 1 from date, 2 to date, 3
    ''' name). Returns a new report the caller must close and dispose. It also sets mEMail and
    ''' G_Cry.CryEmail as side effects.
    ''' </summary>
    Function GetLedger() As Cry_BalanceConfirmation
        Cursor = Cursors.WaitCursor
        Dim Report As New Cry_BalanceConfirmation
        ' GETOPGBAL returns the opening balance as a string output, selected as OB; if no row
        ' comes back, m_opgball keeps the previous account's value.
        SQL = "declare @m_ob money DECLARE @M_OPGBAL varchar(20) EXEC @M_Ob = GETOPGBAL "
        SQL = SQL & G_Cry.CryCompany & ",'" & Format(G_Cry.CryPara1(1), "dd MMM yyyy") & "'," & G_Cry.CryPara1(0)
        SQL = SQL & "  , @M_OPGBAL OUT SELECT 'OB' = @M_OPGBAL"
        Dim DR As DataRow = GetDR(SQL)
        If Not IsNothing(DR) Then m_opgball = DR("OB")
        ' Synthetic "Balance B/F" row dated at the start date, with df and txnno2 of 0 so it sorts
        ' ahead of the vouchers; both union branches must keep the same eleven columns in the same
        ' order.
        XQL = "select * from (select txndt='" & Format(G_Cry.CryPara1(1), "dd MMM yyyy") & "',partic='Balance B/F',credit='',debit='', balcrdr='" _
        & PUTBAL(m_opgball, 12, 0, 0) & "',0 as txnno,0 as df,credit_i=0,debit_i=0,balance=0,txnno2=0  from setting where 1=1 ) a union"
        XQL = XQL & " SELECT TXNDT, PARTIC,'CREDIT' = CASE WHEN AMTTYP = 'C' THEN STR(AMT, 12, 2) " _
        & "    ELSE '' END, "
        ' Negative balances print as positive with " Dr" and others with " Cr"; for example
        ' BALANCE -250.5 gives "250.50 Dr", right-aligned in 14 characters.
        XQL = XQL & "'DEBIT' = CASE WHEN AMTTYP = 'D' THEN STR(AMT, 12, 2) ELSE '' END ,'BALCRDR' = CASE WHEN BALANCE < 0 THEN STR(- BALANCE, " _
        & "    14, 2) + ' Dr' ELSE STR(BALANCE, 14, 2) + ' Cr' END,"
        ' df is the day count from a fixed base date, so rows sort by date and then by TXNNO2
        ' within a day.
        XQL = XQL & "VOUCHERS.TXNNO, datediff(d,'1/1/1980',txndt) as df,  'CREDIT_I' = CASE WHEN AMTTYP = 'C' THEN AMT ELSE 0 END, 'DEBIT_I' = CASE WHEN AMTTYP = 'D' THEN AMT ELSE 0 END, VOUCHERS.BALANCE,"
        XQL = XQL & " vOUCHERS.TXNNO2 " _
        & " FROM VOUCHERS WHERE"
        ' Comparing whole-day counts ignores time of day and includes both end dates; zero-amount
        ' vouchers are left out.
        XQL = XQL & " fy = " & G_Cry.CryFy & " And actnum = " _
        & G_Cry.CryPara1(0) & " and (datediff(dd,'1/1/1990',txndt) between datediff(dd,'1/1/1990','" _
        & Format(G_Cry.CryPara1(1), "dd/MMM/yyyy") & "') and datediff(dd,'1/1/1990','" _
        & Format(G_Cry.CryPara1(2), "dd/MMM/yyyy") & "')) and amt <> 0 ORDER BY df,TXNNO2"
        ExecuteSQLDs(DS, XQL, "table1")
        ' coaddress joins the non-empty address parts with commas; the inner join means a company
        ' with no companylogo row returns no row.
        SQL = "select companylogo.logodata,companylogo.footerdata,company.*," _
        & "case when add1<>'' then ltrim(rtrim(add1)) else '' end + case when add2<>'' then ',' + ltrim(rtrim(add2)) else '' end + case when isnull(add3,'') <>'' then ',' + ltrim(rtrim(isnull(add3,''))) else '' end + case when city<>'' then ',' + ltrim(rtrim(city)) else '' end as coaddress from company Join companylogo on companylogo.company=company.company where company.company =" & G_Cry.CryCompany
        ExecuteSQLDs(DS, SQL, "table2")
        SQL = "select *, case when isnull(add1,'') <>'' then ltrim(rtrim(add1)) else '' end + case when isnull(add2,'') <>'' then ',' + ltrim(rtrim(add2)) else '' end + case when isnull(city,'') <>'' then ',' + ltrim(rtrim(city)) else '' end as gladdress  from glprimld where fy = " & G_Cry.CryFy & " And cgp_actno = " & G_Cry.CryPara1(0)
        ExecuteSQLDs(DS, SQL, "table3")
        ' Takes the first row, so the account must exist in glprimld for that year.
        mEMail = DS.Tables("table3").Rows(0).Item("email")
        Dim iCnt As Short      ' counter variable 
        Dim crTables As Tables
        Dim crTable As Table
        ' Tables are bound by position: the n-th report table gets "table" & n, so the report's
        ' table order must be vouchers, company, account.
        crTables = Report.Database.Tables
        For Each crTable In crTables
            iCnt = iCnt + 1
            crTable.SetDataSource(DS.Tables("table" & iCnt))
        Next
        Dim crTextO As TextObject
        Dim strDate As String
        crTextO = Report.ReportDefinition.ReportObjects("textperiod")
        strDate = Format(G_Cry.CryPara1(1), "dd MMM yyyy") & " TO " & Format(G_Cry.CryPara1(2), "dd MMM yyyy")
        crTextO.Text = strDate
        ' Read by the email handler when it builds the export file name.
        G_Cry.CryEmail = ("Ledger" & G_Cry.CryPara1(3).ToString.Trim)
        Cursor = Cursors.Default
        Return Report
    End Function

    Private Sub ButtonEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEmail.Click
        ' The path is built once from CryEmail as it stands at the click, so every account's PDF
        ' in this run uses the same file.
        Dim mWhere As String = Application.StartupPath & "\Report-" & G_Cry.CryEmail & "-" & FormatDate(Now, "ddMMMyyyy") & ".pdf"
        ' Slots: 0 account number, 1 from date, 2 to date, 3 account name. G_Cry.CryPara1 refers
        ' to this same array, so per-row writes to N are what GetLedger reads.
        Dim N() As Object = {Nothing, DateTimePicker1.Value, DateTimePicker2.Value, Nothing, Nothing, Nothing}

        G_Cry.CryCompany = m_company
        G_Cry.CryFy = m_fy
        G_Cry.CryPara1 = N
        G_Cry.CryPara2 = CheckBox3.CheckState
        G_Cry.CryNo = 97

        Try
            For i = 0 To ListView1.Items.Count - 1
                ' Clears the previous export so ExportToDisk writes a fresh file for this account.
                If System.IO.File.Exists(mWhere) Then System.IO.File.Delete(mWhere)
                If ListView1.Items(i).Checked Then
                    m_Name = ListView1.Items(i).Text
                    N(0) = ListView1.Items(i).SubItems(1).Text
                    N(3) = ListView1.Items(i).Text
                    ' The last report is released before it is replaced.
                    Report.Close()
                    Report.Dispose()
                    Report = GetLedger()
                    G_Cry.CryPara4 = Report
                    Report.ExportToDisk(ExportFormatType.PortableDocFormat, mWhere)
                    Dim MyFiles As New Collection
                    LabelMSG.Text = "Email is being send to " & m_Name
                    Application.DoEvents()
                    ' The PDF is exported for every ticked account but mailed only when the
                    ' account has an email; the label then shows SendThisError.
                    If mEMail <> "" Then
                        Dim m_Email(2) As String
                        m_Email(0) = mEMail
                        MyFiles.Add(mWhere)
                        Dim mSubject As String = GetCOName(1).Trim
                        SendThis(mSubject & "- Balance Confirmation", "Report Attached", _
                                "password@mailhost.example", mEMail, MyFiles, 0, 0)
                        LabelMSG.Text = SendThisError
                        Application.DoEvents()
                    End If
                End If
            Next
        Catch ex As Exception
            ' Any exception ends the whole loop, and only its message is shown.
            Label3.Text = ex.Message
        Finally
            Try
                ' Removes the last exported PDF; an error, for example when no file was written,
                ' is ignored.
                Kill(mWhere)
            Catch ex As Exception
            End Try
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Dim N() As Object = {Nothing, DateTimePicker1.Value, DateTimePicker2.Value, Nothing, Nothing, Nothing}

        G_Cry.CryCompany = m_company
        G_Cry.CryFy = m_fy
        G_Cry.CryPara1 = N
        G_Cry.CryPara2 = CheckBox3.CheckState
        G_Cry.CryNo = 97
        ' Each ticked account opens the viewer modally, so the next report is built only after the
        ' viewer is closed.
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).Checked Then
                N(0) = ListView1.Items(i).SubItems(1).Text
                N(3) = ListView1.Items(i).Text
                Dim PrintReport As Cry_BalanceConfirmation = GetLedger()
                G_Cry.CryPara4 = PrintReport
                Frm_Cry_ReportViewer.ShowDialog()
                PrintReport.Close()
                PrintReport.Dispose()
            End If
        Next
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        If Not Started Then Exit Sub
        DRv = ComboBoxFY.SelectedItem
        m_fy = DRv.Item("fy")
        m_dbof = BOFYFY(m_fy)
        m_deof = EofyFY(m_fy)
        ' Widening the limits first stops the new Value falling outside the old year's range and
        ' throwing; the limits are narrowed to the new year only after the values are set.
        DateTimePicker1.MinDate = DateTimePicker.MinimumDateTime
        DateTimePicker1.MaxDate = DateTimePicker.MaximumDateTime
        DateTimePicker2.MinDate = DateTimePicker.MinimumDateTime
        DateTimePicker2.MaxDate = DateTimePicker.MaximumDateTime
        DateTimePicker1.Value = m_dbof
        DateTimePicker2.Value = m_deof
        DateTimePicker1.MinDate = m_dbof
        DateTimePicker1.MaxDate = m_deof
        DateTimePicker2.MinDate = m_dbof
        DateTimePicker2.MaxDate = m_deof
        BRefresh()
    End Sub
End Class
