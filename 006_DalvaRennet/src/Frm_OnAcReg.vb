' Lists the ledger entries of on-account and bill-wise accounts for one company, financial year
' and date range, with the amount still outstanding on each. The list can be printed from the same
' query, and an entry can be opened for editing. Choosing a company refills the year list, and
' choosing a year resets the dates to that year's bounds; either way the grid is loaded once by
' Generate at the end. The Started flag is cleared while one step changes other controls, so the
' events those changes raise return at once instead of reloading the grid midway.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_OnAcReg
    ''' <summary>
    ''' False until Load has filled the company list; afterwards cleared only during UpDtFY or
    ''' ChangeFY. Generate returns at once while it is False.
    ''' </summary>
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_OnAcReg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_OnAcReg_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_OnAcReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        ' Started is set only after FillCompany, so any selection event raised while the list is
        ' filled exits early; the first load runs here instead.
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        ' Started is still False here, so date-picker change events raised by these two
        ' assignments do not run Generate; it runs once below, with both dates set.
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

    ''' <summary>
    ''' The entries of the on-account and bill-wise accounts (onac O or S) in the period, with what is
    ''' still open of each (totamt_balance).
    ''' </summary>
    Sub Generate()
        If Started = False Then Exit Sub
        ' With the box checked, @pending is 1 and the query keeps only entries whose outstanding
        ' is non-zero, counting null as 0; at 0 every entry in the range is listed. Dates are
        ' compared as whole days, so an entry at any time on the end date is included.
        DGV1.DataSource = Frm_Ledger.GetTable(OnAcSQL, New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@d1", ActiveDPNet1.DP1.Value.Date), New SqlParameter("@d2", ActiveDPNet1.DP2.Value.Date), New SqlParameter("@pending", IIf(CheckBoxPending.Checked, 1, 0)))
        ' These names are the column aliases in OnAcSQL; renaming an alias means changing these
        ' lookups and the ones in the double-click handler.
        DGV1.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("Account").Width = 250
        DGV1.Columns("Particulars").Width = 300
        DGV1.Columns("Amount").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Outstanding").DefaultCellStyle.Format = "#0.00"
    End Sub

    Const OnAcSQL As String = "select v.txndt [Date],v.grno [Jnl.No.],g.cgp_desc Account,v.partic Particulars,case when v.amttyp='D' then 'Dr' else 'Cr' end [Dr/Cr],v.amt Amount,v.totamt_balance Outstanding from vouchers v join glprimld g on g.company=v.company and g.fy=v.fy and g.cgp_actno=v.actnum" & _
        " where v.company=@company and v.fy=@fy and g.onac in ('O','S') and datediff(d,v.txndt,@d1) <= 0 and datediff(d,v.txndt,@d2) >= 0 and (@pending=0 or isnull(v.totamt_balance,0) <> 0) order by g.cgp_desc,v.txndt"

    Private Sub CheckBoxPending_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxPending.CheckedChanged
        Generate()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The journal number, date, company and year reach the voucher form through these shared
        ' globals, which must be set before it is shown.
        G_GRNumber = DGV1.CurrentRow.Cells("Jnl.No.").Value
        G_GrDate = FormatDate(DGV1.CurrentRow.Cells("Date").Value, "dd MMM yyyy")
        G_GRCompany = m_Company
        G_GRfy = m_FY
        Frm_VCH_Edit.Owner = Me
        Frm_VCH_Edit.ShowDialog()
        ' Reloads after the modal editor closes, so changes made to the voucher appear in the
        ' grid.
        Generate()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        With G_Cry
            .CryNo = 44
            ' The report receives SQL text rather than parameters, so @pending is declared and set
            ' inside the batch after the CryVars text and ahead of OnAcSQL. The checkbox is
            ' written into the text as a literal 1 or 0.
            .Crystr = Frm_Ledger.CryVars(m_Company, m_FY, ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value) & "declare @pending int select @pending=" & IIf(CheckBoxPending.Checked, 1, 0) & " " & OnAcSQL
            .CryTitle = "On Account Register from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            .CryCompany = m_Company
            .CryFy = m_FY
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
