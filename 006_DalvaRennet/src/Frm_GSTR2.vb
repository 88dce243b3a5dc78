''' <summary>
''' Builds report queries for a chosen company, financial year and date range, then opens the report
''' viewer; G_GSTR2TDS picks one of three modes. On load the company list is bound, and ChangeFy
''' then fills the financial-year list. Changing the year limits both date pickers to that year and
''' reloads the account list in PbCombobox1. Started holds back this chain until the company list is
''' bound. Button2 writes the report number and SQL text into G_Cry, then shows Frm_Cry_ReportViewer
''' modally.
''' </summary>
Public Class Frm_GSTR2
    Dim DS As New DataSet
    Dim SQL As String
    ''' <summary>
    ''' Stays False until the company combo is bound, so the selection handlers that fire during
    ''' binding return before they read SelectedValue.
    ''' </summary>
    Dim Started As Boolean
    Dim mCompany As Integer
    Dim mFY As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    Private Sub Frm_GSTR2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GSTR2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Reads the year again at click time instead of trusting the mFY set by the year handler.
        mFY = PBCBFY.SelectedValue
        If G_GSTR2TDS = 0 Then
            With G_Cry
                .CryNo = 119
                ' Mode 0 takes debit vouchers on accounts 104 through 110 in the year. Dates are
                ' compared as day counts from 1 Jan 2000, both ends inclusive through BETWEEN. The
                ' store name is found through storebills by chlno_rtxnno.
                .Crystr = "select *,billdate_closedate as billdate,chlno_rtxnno as chlno, totamt_balance as totamt,(select cgp_desc from glprimld where fy=vouchers.fy and cgp_actno=vouchers.actnum) actname,(select cgp_Desc from glprimld where fy= vouchers.fy and cgp_actno=vouchers.seller) [Seller Name] , (select storename from store where storeno=(select storeno from storebills where bctrlno=vouchers.chlno_RTXNNO)) storename from vouchers where fy=" & mFY & " and actnum  >=104 and actnum <= 110 and amttyp = 'D' and datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & Format(DP2.Value, "dd MMM yyyy") & "') order by vouchers.txndt"
                .CryStr1 = "select  * from company where company=" & mCompany
            End With
        ElseIf G_GSTR2TDS = 1 Then
            With G_Cry
                .CryNo = 120
                ' Mode 1 takes credit entries on account 104 only, with the seller's name and PAN
                ' from glprimld for the same year.
                .Crystr = "select *,billdate_closedate as billdate,chlno_rtxnno as chlno, totamt_balance as totamt,(select cgp_Desc from glprimld where fy= vouchers.fy and cgp_actno=vouchers.seller) [Seller Name]  ,(select pan from glprimld where fy= vouchers.fy and cgp_actno=vouchers.seller) [PAN NO]  from vouchers  where FY=" & mFY & " AND  actnum  =104 and amttyp = 'C'  and datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & Format(DP2.Value, "dd MMM yyyy") & "') order by vouchers.txndt"
                .CryStr1 = "select  * from company where company=" & mCompany
            End With
        ElseIf G_GSTR2TDS = 2 Then
            ' Mode 2 takes debit entries on account 111. When ticked, only the seller picked in
            ' PbCombobox1 is kept, and that value is also passed as CryPara1.
            If CheckBox1.Checked = True Then
                With G_Cry
                    .CryPara1 = PbCombobox1.SelectedValue
                    .CryNo = 120
                    .Crystr = "select *,billdate_closedate as billdate,chlno_rtxnno as chlno, totamt_balance as totamt,(select cgp_Desc from glprimld where fy= vouchers.fy and cgp_actno=vouchers.seller) [Seller Name]  ,(select pan from glprimld where fy= vouchers.fy and cgp_actno=vouchers.seller ) [PAN NO]  from vouchers  where FY=" & mFY & " AND  actnum  =111 and amttyp = 'D' and vouchers.seller=" & PbCombobox1.SelectedValue & " and datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & Format(DP2.Value, "dd MMM yyyy") & "') order by vouchers.txndt"
                    .CryStr1 = "select  * from company where company=" & mCompany
                End With
            Else
                With G_Cry
                    .CryNo = 120
                    .Crystr = "select *,billdate_closedate as billdate,chlno_rtxnno as chlno, totamt_balance as totamt,(select cgp_Desc from glprimld where fy= vouchers.fy and cgp_actno=vouchers.seller) [Seller Name]  ,(select pan from glprimld where fy= vouchers.fy and cgp_actno=vouchers.seller) [PAN NO]  from vouchers  where FY=" & mFY & " AND  actnum  =111 and amttyp = 'D'   and datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & Format(DP2.Value, "dd MMM yyyy") & "') order by vouchers.txndt"
                    .CryStr1 = "select  * from company where company=" & mCompany
                End With
            End If

        End If
        ' When G_GSTR2TDS is not 0, 1 or 2, G_Cry keeps whatever it held before and the viewer is
        ' still shown.
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub Frm_GSTR2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The seller filter group applies to mode 2 only.
        GroupBox1.Visible = (G_GSTR2TDS = 2)
        If G_GSTR2TDS = 0 Then
            LabelTitle.Text = "ITC Credits (Purchase)  - GSTR2"
        ElseIf G_GSTR2TDS = 1 Then
            LabelTitle.Text = "TDS Collection Report"
        ElseIf G_GSTR2TDS = 2 Then
            LabelTitle.Text = "TDS Receivable Report"
        End If
        SQL = "select * from company order by company"
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        With PBCBCompany
            .DataSource = DS.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        ' Index 0 is set while Started is False, so no chain runs yet. Moving to 1 and back to 0
        ' afterwards raises the change handlers. ChangeFy is also called directly in case no
        ' change event fires.
        SetIndex(PBCBCompany, 0)
        Started = True
        SetIndex(PBCBCompany, 1)
        SetIndex(PBCBCompany, 0)
        ChangeFy()

    End Sub
    Sub ChangeFy()
        If Started = False Then Exit Sub
        mCompany = PBCBCompany.SelectedValue
        ' Years are sorted newest first, so index 0 selects the latest year.
        SQL = "select * from finyear where company=" & mCompany & " order by fy desc"
        ExecuteSQLDs(DS, SQL, "2", 10000000, 0, "org")
        With PBCBFY
            .DataSource = DS.Tables("2")
            .DisplayMember = "description"
            .ValueMember = "fy"
        End With
        SetIndex(PBCBFY, 0)
    End Sub

    Private Sub PBCBCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBCBCompany.SelectedIndexChanged
        ChangeFy()
    End Sub

    Private Sub PBCBFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBCBFY.SelectedIndexChanged
        Try
            If Started = False Then Exit Sub
            mFY = PBCBFY.SelectedValue
            ' Both pickers are first widened to 2000–2100. Otherwise moving to an earlier year
            ' could set MaxDate below the old MinDate and throw. For example, going from Apr
            ' 2023–Mar 2024 to a year ending Mar 2022 would do so.
            DP1.MinDate = #1/1/2000#
            DP1.MaxDate = #1/1/2100#
            DP2.MinDate = #1/1/2000#
            DP2.MaxDate = #1/1/2100#
            DP1.MaxDate = EofyFY(mFY)
            DP1.MinDate = BOFYFY(mFY)
            DP2.MaxDate = EofyFY(mFY)
            DP2.MinDate = BOFYFY(mFY)
            ' Accounts of the chosen year, sorted by description, become the seller choices for
            ' the mode 2 filter.
            ExecuteSQLDs(DS, "select  * from glprimld where fy=" & mFY & " order by cgp_desc", "1", 10000000, 0, "org")
            With PbCombobox1
                .DataSource = DS.Tables("1")
                .DisplayMember = "cgp_desc"
                .ValueMember = "cgp_actno"
            End With
        Catch ex As Exception

        End Try
    End Sub
End Class
