' Shows a one-day cash book for a chosen company and financial year. Load fills the company list
' and calls UpdateFY, which loads that company's years and calls ChangeFY. ChangeFY limits the
' date picker to the chosen year and calls Generate. Generate reads account 1 vouchers for the
' picked date, adds a totals row and works out the opening and closing balances. Started and
' FYUpdated make these calls exit early while combos are still being bound, and Generate leaves
' query text and balance strings in fields that the print button passes to the report.
Option Compare Text

Public Class Frm_CashBook
    Dim DR1 As DataRow
    Dim DS As DataSet = New DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    Dim Started As Boolean
    Dim FYUpdated As Boolean
    Dim CatValue As Integer
    Dim m_Company As Integer
    Friend m_FY As Integer
    ''' <summary>
    ''' Used as the loop counter in FindCash; UpdateFY declares its own local x that hides this one.
    ''' </summary>
    Friend x As Integer
    ''' <summary>
    ''' Hold the report query and the opening and closing balance strings from the most recent
    ''' Generate run, read by ButtonPrintWin_Click.
    ''' </summary>
    Dim CrySql, CryOB, CryCB As String
    Public Function FindCash(ByVal m_txndt As DateTime) As Decimal
        Dim m_Cash As Decimal = 0
        Try
            Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CnString)
                cn.Open()
                Dim da As New SqlClient.SqlDataAdapter()
                Dim DR As DataRow
                Dim str2 As String = ""
                Dim CMD As New SqlClient.SqlCommand()
                ' Each company gets its own numbered parameter so all the exec statements can
                ' share one command.
                For x = 0 To DS.Tables("co").Rows.Count - 1
                    str2 = str2 & " exec getopgbal @company" & x & "," & _
                        "@txndt," & "1, @opgbal out set @cnt=@cnt + @opgbal"
                    CMD.Parameters.AddWithValue("@company" & x, DS.Tables("co").Rows(x).Item("company"))
                Next
                CMD.Parameters.AddWithValue("@txndt", m_txndt.Date)
                ' Declares the accumulator, appends the per-company calls, then selects the
                ' running total as one row with column cnt.
                SQL = "set nocount on declare @opgbal money declare @cnt money set @cnt=0 " & str2 & " set nocount off select cnt=@cnt "
                CMD.CommandText = SQL
                CMD.Connection = cn
                da.SelectCommand = CMD
                DSClear(DS, "cash")
                da.Fill(DS, "cash")
                If DS.Tables("cash").Rows.Count > 0 Then
                    m_Cash = DS.Tables("cash").Rows(0).Item("cnt")
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        FindCash = m_Cash
    End Function
    ''' <summary>
    ''' Exits until Load has set Started. FYUpdated stays False while the year combo is rebound, so
    ''' the SelectedIndexChanged handler's ChangeFY call exits at once, and only the explicit
    ''' ChangeFY call at the end runs.
    ''' </summary>
    Public Sub UpdateFY()
        Dim x As Integer
        If Started = False Then Exit Sub
        Dim DR As DataRow

        Dim m_Code As String
        FYUpdated = False
        Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CnString)
            cn.Open()
            Dim da As New SqlClient.SqlDataAdapter("select *,description as fyname from finyear " & _
                                                   "where company = @company order by fy desc", cn)
            ' Years come back newest first, so index 0 is the latest year.
            da.SelectCommand.Parameters.AddWithValue("@company", m_Company)
            DSClear(DS, "fy")
            da.Fill(DS, "fy")
            With ComboBoxFY
                .DataSource = DS.Tables("fy")
                .DisplayMember = "fyname"
                .ValueMember = "fy"
                If .Items.Count > 0 Then .SelectedIndex = 0
                CatValue = GetCatelog(Me, 2, 0)

                ' A saved index from slot 2 is used only when it is below the item count;
                ' otherwise the first (latest) year stays selected.
                If CatValue < .Items.Count Then .SelectedIndex = CatValue


            End With
        End Using
        FYUpdated = True
        ChangeFY()

    End Sub

  
    Public Sub Generate()
        If Started = False Then Exit Sub
        Dim m_Cr As Decimal
        Dim m_Dr As Decimal
        Dim DGV1DS As DataSet = New DataSet
        Me.Cursor = Cursors.WaitCursor
        Dim cn As New SqlClient.SqlConnection(CnString)
        Try

            cn.Open()
            ' Receipts come from amttyp 'D' and Payments from 'C', converted to text so the unused
            ' side shows as an empty string. datediff(d, ...)=0 matches any time on the picked
            ' day.
            SQL = "select [Narration]=partic,[Receipts]=case when amttyp='D' then convert(varchar(20),amt) else '' end," & _
                  "[Payments]=case when amttyp='C' then convert(varchar(20),amt) else '' end,[user],grno " & _
                  "from vouchers where datediff(d,txndt,@txndt)=0 and actnum=1 and amt <> 0" & _
                  " and company=@company order by grno,txnno"

            ' Same filter with numeric amounts, but the date and company are written into the text
            ' because the string is handed to the report as is.
            CrySql = "select [Narration]=partic,[Receipts]=case when amttyp='D' then amt else 0 end," & _
                 "[Payments]=case when amttyp='C' then amt else 0 end,[user],grno " & _
                 "from vouchers where datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & _
                 "')=0 and actnum=1 and amt <> 0" & _
                 " and company=" & m_Company & " order by grno,txnno"
            Dim da As New SqlClient.SqlDataAdapter(SQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@txndt", DateTimePicker1.Value.Date)
            da.SelectCommand.Parameters.AddWithValue("@company", m_Company)
            Dim CMD As New SqlClient.SqlCommand
            DSClear(DGV1DS, "dgv1")
            da.Fill(DGV1DS, "dgv1")
            ' Appends a row with Narration "Totals" and the other columns empty; the sums are
            ' written into it below.
            DGV1DS.Tables("dgv1").Rows.Add("Totals")
            DSClear(DGV1DS, "dgvtotal")
            CMD.Connection = cn
            ' Reuses the adapter with a second command on the same open connection for the day's
            ' debit and credit sums.
            da.SelectCommand = CMD
            CMD.CommandText = "select dr=sum(case when amttyp='D' then isnull(amt,0) else 0 end), " & _
                              "cr=sum(case when amttyp='C' then isnull(amt,0) else 0 end) from vouchers " & _
                              "where company=@company and datediff(d,txndt,@txndt)=0 and actnum=1"
            CMD.Parameters.AddWithValue("@company", m_Company)
            CMD.Parameters.AddWithValue("@txndt", DateTimePicker1.Value.Date)
            da.Fill(DGV1DS, "dgvtotal")
            If DGV1DS.Tables("dgvtotal").Rows.Count > 0 Then
                m_Cr = GiveNull(DGV1DS.Tables("dgvtotal").Rows(0).Item("CR"), 0, 0)
                m_Dr = GiveNull(DGV1DS.Tables("dgvtotal").Rows(0).Item("DR"), 0, 0)
                ' The totals row gets the credit sum under Payments and the debit sum under
                ' Receipts, matching the detail columns. Label_DR shows the payments total and
                ' Label_CR the receipts total.
                DGV1DS.Tables("dgv1").Rows(DGV1DS.Tables("dgv1").Rows.Count - 1).Item("Payments") = Format(m_Cr, "#0.00")
                DGV1DS.Tables("dgv1").Rows(DGV1DS.Tables("dgv1").Rows.Count - 1).Item("Receipts") = Format(m_Dr, "#0.00")
                Label_DR.Text = Format(m_Cr, "#0.00")
                Label_CR.Text = Format(m_Dr, "#0.00")
            End If
            DGV1.DataSource = DGV1DS.Tables("dgv1")

            ' Opening balance is account 1's balance at the end of the previous day for the
            ' current year.
            DR1 = GetDR("select bal=dbo.getbalancefast(1,'" & Format(DateAdd(DateInterval.Day, -1, DateTimePicker1.Value), "dd MMM yyyy") & _
                "'," & m_FY & ")", 0, 1000000)
            ' The code reads the PUTBAL result as a 13-character amount followed by a
            ' two-character marker at index 13, split between the amount label and its marker
            ' label.
            SQL = PUTBAL(DR1.Item("bal"), 12, 0, 0)

            CryOB = SQL
            Label_OB.Text = SQL.Remove(13, SQL.Length - 13)
            Label_OBDR.Text = SQL.Substring(13, 2)

            ' Closing equals opening minus debits plus credits. For example, an opening of 1000
            ' with receipts of 300 and payments of 100 gives 1000 - 300 + 100 = 800, which goes
            ' through the same formatting.
            SQL = PUTBAL(DR1.Item("bal") - m_Dr + m_Cr, 12, 0, 0)
            CryCB = SQL
            Label_CB.Text = SQL.Remove(13, SQL.Length - 13)
            Label_CBDR.Text = SQL.Substring(13, 2)
            DGV1.Columns("Payments").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns("Receipts").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns("grno").Visible = False
            DGV1.Columns("Narration").Width = 490
            ' Colours the last grid row, the totals row added above.
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.DarkBlue
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
          
        Finally
            ' There is no Catch, so an exception reaches the caller after the connection is
            ' disposed, and the lines after End Try do not run.
            cn.Dispose()
        End Try
        ButtonPrintWin.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

 
    ''' <summary>
    ''' Moves back one day only if ChkDate accepts the new date. Setting Value raises ValueChanged,
    ''' which regenerates the report.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ChkDate(DateTimePicker1.Value.AddDays(-1), m_Company, m_FY) = False Then
            Beep()
            Exit Sub
        End If
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ChkDate(DateTimePicker1.Value.AddDays(1), m_Company, m_FY) = False Then
            Beep()
            Exit Sub
        End If
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)

    End Sub

    ''' <summary>
    ''' Runs for every date change, including dates set by ChangeFY, which then calls Generate again
    ''' itself.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Generate()
    End Sub

    Private Sub Frm_CashBook_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_CashBook_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_CashBook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+D sets the shared flag to 3 and opens the date dialog modally.
        If e.KeyCode = Keys.D And e.Control Then
            G_VPDateForm = 3
            Frm_VDate.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Started is still False while the company combo is bound, so its SelectedIndexChanged handler
    ''' exits. A saved index from slot 1 is used only if it lies in 0 to count-1. Started is set
    ''' only after m_Company has been read, and then UpdateFY loads the years.
    ''' </summary>
    Private Sub Frm_CashBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CnString)
            cn.Open()
            Dim da As New SqlClient.SqlDataAdapter("select * from company order by name", cn)
            da.Fill(DS, "co")
            With Me.ComboBoxCompany
                .DataSource = DS.Tables("co")
                .DisplayMember = "name"
                .ValueMember = "company"

                If .Items.Count > 0 Then .SelectedIndex = 0
                CatValue = GetCatelog(Me, 1, 0)
                If CatValue >= 0 And CatValue < .Items.Count Then
                    .SelectedIndex = CatValue
                Else
                    If .Items.Count > 0 Then .SelectedIndex = 0
                End If
                m_Company = .SelectedValue
            End With
            Started = True
            UpdateFY()

        End Using
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If Started = False Then Exit Sub
        m_Company = ComboBoxCompany.SelectedValue
        ' Saves the chosen index in slot 1 so the next Load can restore it, then reloads the years
        ' for the new company.
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")
        UpdateFY()

    End Sub
   
    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Generate()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()

    End Sub

    Public Sub ChangeFY()
        If Started = False Then Exit Sub
        If FYUpdated = False Then Exit Sub
        m_FY = ComboBoxFY.SelectedValue
        SetCatelog(Me, 2, ComboBoxFY.SelectedIndex, "NIL")
        ' Widens the range first so the new limits can be set in either order without MinDate
        ' passing MaxDate or the current Value falling outside the range.
        DateTimePicker1.MinDate = #1/1/1900#
        DateTimePicker1.MaxDate = #1/1/3999#
        DateTimePicker1.MinDate = BOFYFY(m_FY)
        DateTimePicker1.MaxDate = EofyFY(m_FY)
        ' Shows today when ChkDate accepts it for this company and year; otherwise shows the
        ' year's last date.
        If ChkDate(Now, m_Company, m_FY) Then
            DateTimePicker1.Value = Today
        Else
            DateTimePicker1.Value = EofyFY(m_FY)
        End If
        Generate()
    End Sub
    
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub
    Private Sub DGV1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.DoubleClick
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' A grid with one row holds only the totals row, and that row's empty grno also stops at
        ' the GiveNull check.
        If DGV1.Rows.Count <= 1 Then Exit Sub
        G_GRNumber = DGV1.CurrentRow.Cells("grno").Value
        If GiveNull(G_GRNumber, 0, 0) = 0 Then Exit Sub
        ' Passes the voucher group, date, year and company through shared globals, then opens the
        ' edit dialog modally with this form as owner.
        G_GrDate = FormatDate(Me.DateTimePicker1.Value, "dd MMM yyyy")
        G_GRfy = m_FY
        G_GRCompany = m_Company
        Frm_VCH_Edit.Owner = Me
        Frm_VCH_Edit.ShowDialog()

    End Sub

    Private Sub ButtonPrintWin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrintWin.Click
        With G_Cry
            ' Report 40 gets the query and the opening and closing strings saved by the last
            ' Generate call, plus the company name and date as heading text.
            .CryNo = 40
            .Crystr = CrySql
            .CryStr1 = CryOB
            .CryTitle = Me.ComboBoxCompany.Text.Trim
            .CryPara1 = "Cash Book for the Date : " & FormatDate(Me.DateTimePicker1.Value, "dd MMM yyyy")
            .CryPara2 = CryCB
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
