' Builds SQL text for a voucher report over a chosen company, financial year and date range, then
' passes it to G_Cry and opens Frm_Cry_ReportViewer modally. Load fills the company and year combo
' boxes from the shared DataSet DS, restores saved selections through GetCatelog, and only then
' sets Started. Changing the company reloads the year table and selects its first row. Changing
' the year saves its index and resets both date pickers. Started, Initializing1 and Initializing2
' make handlers and UpdtGrid return early while controls are still being filled or reset.
Imports System.Data
Imports System.Data.SqlClient
Imports PowerReports.clsFormatCurrencyforGrid

Public Class Frm_Journal
    Dim DS As New DataSet
    Dim DRV As DataRowView

    Dim SQL As String
    Dim SQL1 As String
    Dim Started As Boolean
    Private Initializing1 As Boolean
    Private Initializing2 As Boolean
    Dim m_Company As Integer
    Dim m_Fy As Integer
    Dim T_Company As Integer
    Dim T_FY As Integer
    ''' <summary>
    ''' Returns without output unless loading has finished and no combo or picker reset is under
    ''' way, and also when no radio button is checked. SQL1 is a correlated subquery on
    ''' vouchers.txndt, so it yields the grno values posted on the same day as the outer row with
    ''' the listed actnum values. RBJC and RBSales drop those groups with "not in", while RBCB and
    ''' RBPC keep only those groups.
    ''' </summary>
    Public Sub UpdtGrid()
        If Started = False Then Exit Sub
        If Initializing1 = True Then Exit Sub
        If Initializing2 = True Then Exit Sub
        T_Company = m_Company
        T_FY = m_Fy
        Dim dp1, dp2 As Date
        ' The dates are compared as whole-day counts from a fixed base date, so the time of day is
        ' ignored. For example, with DP1 = 5 Apr and DP2 = 7 Apr, a voucher at 7 Apr 23:00 has the
        ' same day count as DP2 and is included.
        dp1 = ActiveDPNet1.DP1.Value
        dp2 = ActiveDPNet1.DP2.Value
        If RBJC.Checked = True Then
            SQL1 = "select a.grno from vouchers a where a.fy=" & m_Fy & " and datediff(d,vouchers.txndt,a.txndt)=0  and a.actnum in (1,51) and a.channelcode<>'Y'"
            SQL = "select txndt,partic,amt,grno,fdrsno,amttyp,(select cgp_Desc from glprimld where fy=vouchers.fy and cgp_actno=vouchers.actnum) as cgp_desc from vouchers where amt<>0 and fy=" & m_Fy & " and (datediff(d,'1/1/1990',txndt) between datediff(d,'1/1/1990','" & FormatDate(dp1, "dd MMM yyyy") & "') and datediff(d,'1/1/1990','" & FormatDate(dp2, "dd MMM yyyy") & "')) and channelcode<>'Y' and grno not in (" & SQL1 & ") order by datediff(d,'1/1/90',txndt),grno,amttyp desc"
        ElseIf RBCB.Checked = True Then
            SQL1 = "select a.grno from vouchers a where a.fy=" & m_Fy & " and datediff(d,vouchers.txndt,a.txndt)=0  and a.actnum in (1) and a.channelcode<>'Y'"
            SQL = "select *,(select cgp_Desc from glprimld where fy=vouchers.fy and cgp_actno=vouchers.actnum) as cgp_desc from vouchers where amt<>0 and    fy=" & m_Fy & " and  datediff(d,'1/1/1990',txndt) between datediff(d,'1/1/1990','" & FormatDate(dp1, "dd MMM yyyy") & "') and datediff(d,'1/1/1990','" & FormatDate(dp2, "dd MMM yyyy") & "') and channelcode<>'Y' and grno in (" & SQL1 & ") order by datediff(d,'1/1/90',txndt),grno,amttyp desc"
        ElseIf RBPC.Checked = True Then
            SQL1 = "select a.grno from vouchers a where a.fy=" & m_Fy & " and datediff(d,vouchers.txndt,a.txndt)=0  and a.actnum in (51) and a.channelcode<>'Y'"
            SQL = "select *,(select cgp_Desc from glprimld where fy=vouchers.fy and cgp_actno=vouchers.actnum) as cgp_desc from vouchers where  amt<>0 and   fy=" & m_Fy & " and  datediff(d,'1/1/1990',txndt) between datediff(d,'1/1/1990','" & FormatDate(dp1, "dd MMM yyyy") & "') and datediff(d,'1/1/1990','" & FormatDate(dp2, "dd MMM yyyy") & "') and channelcode<>'Y' and grno in (" & SQL1 & ") order by datediff(d,'1/1/90',txndt),grno,amttyp desc"
        ElseIf RBSales.Checked = True Then
            SQL1 = "select a.grno from vouchers a where a.fy=" & m_Fy & " and datediff(d,vouchers.txndt,a.txndt)=0  and a.actnum in (1,51) and a.channelcode='Y'"
            SQL = "select *,(select cgp_Desc from glprimld where fy=vouchers.fy and cgp_actno=vouchers.actnum) as cgp_desc from vouchers where  amt<>0 and    fy=" & m_Fy & " and datediff(d,'1/1/1990',txndt) between datediff(d,'1/1/1990','" & FormatDate(dp1, "dd MMM yyyy") & "') and datediff(d,'1/1/1990','" & FormatDate(dp2, "dd MMM yyyy") & "') and channelcode='Y' and grno not in (" & SQL1 & ") order by datediff(d,'1/1/90',txndt),grno, amttyp desc"
        Else
            Exit Sub
        End If
        With G_Cry
        ' The first ComboBoxSelect entry picks report number 48, and any other entry picks 47. The
        ' company name from GetCOName becomes the title.
        .CryNo = IIf(ComboBoxSelect.SelectedIndex = 0, 48, 47)
        .Crystr = SQL
        .CryTitle = GetCOName(m_Company)
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub Frm_Journal_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_Journal_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Setting ComboBoxSelect here only updates CheckBox1's text, because that handler does not
    ''' check Started.
    ''' </summary>
    Private Sub Frm_Journal_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ComboBoxSelect.SelectedIndex = 0
        Try
            Using SunConnection As New SqlConnection(CnString)
                Dim da As SqlDataAdapter
                Dim Cmd As New SqlCommand
                SunConnection.Open()
                da = New SqlDataAdapter("select * from company order by company", SunConnection)
                da.Fill(DS, "company")
                With ComboBoxCompany
                    .DataSource = DS.Tables("company")
                    .DisplayMember = "name"
                    ' A saved index is applied only when it fits the loaded rows. Otherwise the
                    ' selection made by binding is kept.
                    If GetCatelog(Me, 1, 0) <= ComboBoxCompany.Items.Count - 1 Then
                        .SelectedIndex = GetCatelog(Me, 1, 0)
                    End If
                    ' With an empty company table SelectedItem is Nothing, so this line throws.
                    ' The exception is shown by MsgBox, and Started is still set below.
                    DRV = CType(.SelectedItem, DataRowView)
                    m_Company = DRV("company")
                End With

                ' This reuses the same adapter and open connection with a new command. It must run
                ' after m_Company is read, because the query filters on it.
                Cmd.CommandText = "select *,description as fyname from finyear where company = " & m_Company & " order by fy desc"
                Cmd.Connection = SunConnection
                da.SelectCommand = Cmd
                da.Fill(DS, "fy")

                With ComboBoxFY
                    .DataSource = DS.Tables("fy")
                    .DisplayMember = "fyname"
                    If GetCatelog(Me, 2, 0) <= ComboBoxFY.Items.Count - 1 Then
                        .SelectedIndex = GetCatelog(Me, 2, 0)
                    End If
                    DRV = CType(.SelectedItem, DataRowView)
                    m_Fy = DRV("fy")
                End With
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Started = True
    End Sub

    Private Sub ComboBoxSelect_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxSelect.SelectedIndexChanged
        If ComboBoxSelect.SelectedIndex = 0 Then
            CheckBox1.Text = "New Page for Every Voucher"
        Else
            CheckBox1.Text = "New Page for Every Date"
        End If
    End Sub

    ''' <summary>
    ''' Binding during Load raises this handler before Started is True, so it exits at that point.
    ''' </summary>
    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If Started = False Then Exit Sub
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")

        DRV = CType(ComboBoxCompany.SelectedItem, DataRowView)
        m_Company = DRV("company")
        ' While this flag is set, the year handler exits. In this path the year index is therefore
        ' not saved and the date pickers are not reset.
        Initializing1 = True
        Using SunConnection As New SqlConnection(CnString)
            Dim da As SqlDataAdapter
            SunConnection.Open()
            da = New SqlDataAdapter("select *,description as fyname from finyear where company = " & m_Company & " order by fy desc", SunConnection)
            ' Existing rows are cleared first so that Fill replaces them instead of appending
            ' another company's years.
            If DS.Tables.Contains("fy") Then DS.Tables("fy").Clear()
            da.Fill(DS, "FY")
            ComboBoxFY.DataSource = DS.Tables("fy")
            ComboBoxFY.DisplayMember = "fyname"
            ' If the company has no years, m_Fy keeps its previous value.
            If ComboBoxFY.Items.Count > 0 Then
                ComboBoxFY.SelectedIndex = 0
                DRV = CType(ComboBoxFY.SelectedItem, DataRowView)
                m_Fy = DRV("fy")
            End If
            Initializing1 = False
        End Using
    End Sub
    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        If Started = False Then Exit Sub
        If Initializing1 = True Then Exit Sub
        SetCatelog(Me, 2, ComboBoxFY.SelectedIndex, "NIL")
        DRV = CType(ComboBoxFY.SelectedItem, DataRowView)
        m_Fy = DRV("fy")
        ' This flag makes the public UpdtGrid return early if it is reached while the two pickers
        ' are being moved to the bounds returned by BOFYFY and EofyFY for the new year.
        Initializing2 = True
        ActiveDPNet1.DP1.Value = BOFYFY(m_Fy)
        ActiveDPNet1.DP2.Value = EofyFY(m_Fy)
        Initializing2 = False
    End Sub
    ''' <summary>
    ''' The report is built only on demand, from the state of the radio buttons, combo boxes and
    ''' pickers at the moment of the click.
    ''' </summary>
    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        UpdtGrid()
    End Sub
End Class
