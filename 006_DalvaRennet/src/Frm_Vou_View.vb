' Lists the voucher lines posted for one company and financial year within a date range, and opens
' a line's journal for editing or sends the same list to a report. The Started flag keeps the
' cascade in order: a company change refills the years, a year change resets the dates, and either
' ends in one grid refresh. While Started is False, UpDtFY, ChangeFY and UpDtGrid exit at once, so
' events raised while the combos and dates are being set cannot run a query early.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_Vou_View
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_Vou_View_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Vou_View_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Vou_View_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Started is still False here, so selection changes raised while the company combo fills
        ' return at once from UpDtFY.
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        ' Started is cleared while the year list refills, so ChangeFY returns early from the FY
        ' combo's event. It is then called once, explicitly, after the list is complete.
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        ' A negative index means the company has no years listed, so the dates and grid are left
        ' as they are.
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        ' Started is cleared while both dates move to the year's bounds, so a Generate raised in
        ' between stops at UpDtGrid's check.
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        ActiveDPNet1.DP1.Value = BOFYFY(m_FY)
        ActiveDPNet1.DP2.Value = EofyFY(m_FY)
        Started = True
        Generate()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        Generate()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Sub Generate()
        UpDtGrid()
    End Sub

    ''' <summary>
    ''' The voucher lines posted in the period, journal by journal.
    ''' </summary>
    Sub UpDtGrid()
        If Started = False Then Exit Sub
        ' Both DATEDIFF tests compare whole days, so the range is inclusive at both ends. For
        ' example, with @d1 = 1 Apr and @d2 = 30 Apr, a line dated 30 Apr at 18:00 gives 0 and is
        ' shown. Amounts are split on amttyp, and any type other than D or C shows 0 in both
        ' columns.
        DGV1.DataSource = Frm_Ledger.GetTable("select v.txndt [Date],v.grno [Jnl.No.],g.cgp_desc Account,v.partic Particulars,case when v.amttyp='D' then v.amt else 0 end Debit,case when v.amttyp='C' then v.amt else 0 end Credit,v.[user] [User] from vouchers v join glprimld g on g.company=v.company and g.fy=v.fy and g.cgp_actno=v.actnum" & _
            " where v.company=@company and v.fy=@fy and datediff(d,v.txndt,@d1) <= 0 and datediff(d,v.txndt,@d2) >= 0 order by v.txndt,v.grno,v.txnno", _
            New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@d1", ActiveDPNet1.DP1.Value.Date), New SqlParameter("@d2", ActiveDPNet1.DP2.Value.Date))
        DGV1.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("Account").Width = 250
        DGV1.Columns("Particulars").Width = 300
        DGV1.Columns("Debit").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Credit").DefaultCellStyle.Format = "#0.00"
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The column names "Jnl.No." and "Date" come from the aliases in the grid query. The
        ' values reach the edit form through globals.
        G_GRNumber = DGV1.CurrentRow.Cells("Jnl.No.").Value
        G_GrDate = FormatDate(DGV1.CurrentRow.Cells("Date").Value, "dd MMM yyyy")
        G_GRCompany = m_Company
        G_GRfy = m_FY
        Frm_VCH_Edit.Owner = Me
        Frm_VCH_Edit.ShowDialog()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        With G_Cry
            .CryNo = 44
            ' This repeats the grid query with lowercase aliases and without the User column, and
            ' appends it to the text CryVars returns for the same company, year and dates.
            .Crystr = Frm_Ledger.CryVars(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value) & "select v.txndt,v.grno,g.cgp_desc,v.partic,case when v.amttyp='D' then v.amt else 0 end debit,case when v.amttyp='C' then v.amt else 0 end credit from vouchers v join glprimld g on g.company=v.company and g.fy=v.fy and g.cgp_actno=v.actnum" & _
                " where v.company=@company and v.fy=@fy and datediff(d,v.txndt,@d1) <= 0 and datediff(d,v.txndt,@d2) >= 0 order by v.txndt,v.grno,v.txnno"
            .CryTitle = "Vouchers from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            .CryCompany = m_Company
            .CryFy = m_FY
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
