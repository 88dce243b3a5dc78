' Lists accounts with a negative balance and asset type 'D' that appear in the linker table,
' either for the selected company or in consolidated form, and prints an outstanding-debit report
' for the chosen account. Loading fills the company list, then sets the started flag, so grid
' refreshes fired while the combo is being bound do nothing. MakeDGV rebuilds the grid whenever
' the company or the consolidated option changes. Button3 builds the voucher query from the grid's
' current row and the date controls, and hands it to the shared G_Cry report settings. The SQL
' field and the DS dataset are shared between these steps.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_BR

    Dim SQL As String
    Dim SQL1 As String
    Dim started As Boolean

    Sub MakeDGV()
        ' Until Load sets started, the combo's selection events during data binding reach here and
        ' must not query.
        If started = False Then Exit Sub
        ' The stored procedure runs first, with today's date, so the select below reads rows
        ' produced after it.
        ExecuteSQL("Exec fillfyforlinker '" & FormatDate(Now, "dd MMM yyyy") & "'", 0, 999999999, "org")
        If CheckBox1.Checked = True Then
            ' In consolidated mode, the fiscal year and the linker filter both use company 1, and
            ' glprimld is not filtered by company.
            SQL = "select cgp_Desc,email,cgp_actno,fy from glprimld where balance < 0 and asset='D' and fy=" & GetFY(1, Now, "") & " and cgp_actno in (select actnum from linker where company=1) order by cgp_desc "


        Else
            ' In per-company mode, the selected company sets the fiscal year, the ledger rows and
            ' the linker accounts.
            SQL = "select cgp_Desc,email,cgp_actno,fy from glprimld where balance < 0 and asset='D' and fy=" & GetFY(PBCBCompany.SelectedValue, Now, "") & " and company=" & PBCBCompany.SelectedValue & " and cgp_actno in (select actnum from linker where company= " & PBCBCompany.SelectedValue & ") order by cgp_desc "

        End If

        Dim ds As New DataSet
        ExecuteSQLDs(ds, SQL, "1", 10000000, 0, "org")
        ' Columns are mapped by hand, so only the five listed grid columns get bound data.
        DGV1.AutoGenerateColumns = False
        DGV1.Columns("CName").DataPropertyName = "cgp_desc"
        DGV1.Columns("Email").DataPropertyName = "email"
        DGV1.Columns("cgp_actno").DataPropertyName = "cgp_actno"
        DGV1.Columns("linkid").DataPropertyName = "linkid"

        DGV1.Columns("fy").DataPropertyName = "fy"
        DGV1.DataSource = ds.Tables("1")
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_BR_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_BR_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub ButtonRetreive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetreive.Click
        MakeDGV()


    End Sub
    Dim DS As New DataSet

    Private Sub Frm_BR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reports start on company 1 until the combo's selection handler replaces this value.
        m_Company = 1
        ExecuteSQLDs(DS, "select * from company order by company", "co", 10000000, 0, "org")
        With PBCBCompany
            .DataSource = DS.Tables("co")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        SetIndex(PBCBCompany, 0)
        ' Set only after SetIndex, so MakeDGV runs once with a valid selection.
        started = True
        MakeDGV()
    End Sub
    Dim M_FY As Integer
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub

        If CheckBox1.Checked = True Then

            ' Consolidated mode finds every account sharing the current row's linkid, across all
            ' companies.
            SQL1 = "select * from linker where linkid=(select linkid from linker where company=1 and actnum=" & DGV1.CurrentRow.Cells("cgp_actno").Value & ")"
            ExecuteSQLDs(DS, SQL1, "linker", 10000000, 0, "org")
            SQL = ""
            For i = 0 To DS.Tables("linker").Rows.Count - 1

                ' Each linked account adds one SELECT. UNION also drops identical rows, and the
                ' single ORDER BY appended later sorts the combined result.
                If SQL <> "" Then SQL = SQL & " union "
                ' Both sides of the filter count days from the same base date, so BETWEEN keeps
                ' vouchers dated on DP1 through DP2, with both ends included.
                If CheckBox2.Checked = True Then
                    SQL = SQL & " select txnno,partic,company.name coname,ltrim(rtrim(str(year(txndt)))) + right('0'+ltrim(rtrim(str(month(txndt)))),2) yearmnt, month(txndt) mnt , vouchers.company ,txndt,amt amount,totamt_balance balance from vouchers join company on vouchers.company=company.company where actnum=" & DS.Tables("linker").Rows(i)("actnum") & " and vouchers.company=" & DS.Tables("linker").Rows(i)("company") & " and  amttyp='D' and totamt_balance<>0 and datediff(d,'1/1/2000',txndt) between " & DateDiff(DateInterval.Day, #1/1/2000#, ActiveDPNet1.DP1.Value) & " and " & DateDiff(DateInterval.Day, #1/1/2000#, ActiveDPNet1.DP2.Value)
                Else
                    ' A datediff of zero or less keeps vouchers dated on or before the
                    ' DateTimePicker1 date.
                    SQL = SQL & " select txnno,partic,company.name coname,ltrim(rtrim(str(year(txndt)))) + right('0'+ltrim(rtrim(str(month(txndt)))),2) yearmnt, month(txndt) mnt , vouchers.company ,txndt,amt amount,totamt_balance balance from vouchers join company on vouchers.company=company.company where actnum=" & DS.Tables("linker").Rows(i)("actnum") & " and vouchers.company=" & DS.Tables("linker").Rows(i)("company") & " and  amttyp='D' and totamt_balance<>0 and datediff(d,'" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "',txndt) <=0"

                End If
            Next
            SQL = SQL & " order by txndt"
        Else
            If CheckBox2.Checked = True Then
                ' yearmnt pads the month to two digits, so month 5 gives "05" and month 11 stays
                ' "11", and year-month values sort as text.
                SQL = " select txnno,partic,company.name coname,ltrim(rtrim(str(year(txndt)))) + right('0'+ltrim(rtrim(str(month(txndt)))),2) yearmnt, month(txndt) mnt , vouchers.company ,txndt,amt amount,totamt_balance balance from vouchers join company on vouchers.company=company.company where actnum=" & DGV1.CurrentRow.Cells("cgp_actno").Value & " and vouchers.company=" & PBCBCompany.SelectedValue & " and  amttyp='D' and totamt_balance<>0 and datediff(d,'1/1/2000',txndt) between " & DateDiff(DateInterval.Day, #1/1/2000#, ActiveDPNet1.DP1.Value) & " and " & DateDiff(DateInterval.Day, #1/1/2000#, ActiveDPNet1.DP2.Value) & " order by txndt"
            Else
                SQL = " select txnno,partic,company.name coname,ltrim(rtrim(str(year(txndt)))) + right('0'+ltrim(rtrim(str(month(txndt)))),2) yearmnt, month(txndt) mnt , vouchers.company ,txndt,amt amount,totamt_balance balance from vouchers join company on vouchers.company=company.company where actnum=" & DGV1.CurrentRow.Cells("cgp_actno").Value & " and vouchers.company=" & PBCBCompany.SelectedValue & " and  amttyp='D' and totamt_balance<>0 and datediff(d,'" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "',txndt) <=0" & " order by txndt"

            End If

        End If

        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")

        ' An empty result stops here, before any report settings are changed.
        If DS.Tables("1").Rows.Count = 0 Then
            MsgBox("N O T H I N G  T O  R E P O R T")
            Exit Sub
        End If
        With G_Cry
            .CryNo = 83
            ' The report gets the same query text, so it reruns the filter rather than using the
            ' rows loaded here.
            .Crystr = SQL
            .CryStr1 = "select * from glprimld where fy=" & DGV1.CurrentRow.Cells("fy").Value & " and cgp_actno=" & DGV1.CurrentRow.Cells("cgp_actno").Value
            ' Company and logo come from m_Company, which in consolidated mode is whichever
            ' company was last selected, or 1.
            .CryStr2 = "select company.*,logodata  from company join companylogo on companylogo.company=" & m_Company & " where  company.company=" & m_Company
            ' The day count comes from DateTimePicker1 even when the range filter is in use. For
            ' example, a picker value 30 days ago gives 30.
            Dim days As Integer = DateDiff("d", DateTimePicker1.Value, Now)
            ' The "xxxxx" placeholder in the letter text, in any case (the settings box saves it as
            ' "Xxxxx"), is replaced by the day count.
            .CryPara1 = Replace(RSSETTING("duelettertext"), "xxxxx", days.ToString.Trim)

            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub
    ''' <summary>
    ''' Puts a space after each character and trims the last one, so "ABC" becomes "A B C".
    ''' </summary>
    Function MAKESPACE(ByVal STR1 As String)
        Dim ST As String = ""
        For I = 0 To STR1.Length - 1
            ST = ST & STR1.Substring(I, 1) & " "
        Next
        Return Trim(ST)
    End Function

    Private Sub Frm_BR_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The company combo is hidden while consolidated mode is on, since the company choice is
        ' not used then.
        PBCBCompany.Visible = Not CheckBox1.Checked
        If CheckBox1.Checked = True Then
            Label2.Text = "C O N S O L I D A T E D"
        Else
            Label2.Text = MAKESPACE(PBCBCompany.Text.Trim)

        End If
        MakeDGV()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Shows either the DP1/DP2 range control or GroupBox1, matching the filter Button3 builds
        ' from CheckBox2.
        ActiveDPNet1.Visible = CheckBox2.Checked
        GroupBox1.Visible = Not CheckBox2.Checked
    End Sub

    Private Sub PBCBCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBCBCompany.SelectedIndexChanged

        ' Any error in the assignment or the refresh is skipped, and the handler carries on to the
        ' next line.
        On Error Resume Next
        m_Company = PBCBCompany.SelectedValue
        MakeDGV()

    End Sub
End Class
