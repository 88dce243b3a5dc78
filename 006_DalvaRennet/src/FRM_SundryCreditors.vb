' A two-grid outstanding screen: the top grid lists each bill-wise account of the chosen company
' and financial year whose outstanding is not zero, and the bottom grid shows the open vouchers of
' the clicked account. The company combo refills the year combo, the year combo regenerates the
' top grid, and the Debtors/Creditors choice picks the asset side used by every query. All of
' these share the Started flag, which blocks the combo events raised while a list is being
' refilled. Printing sends the same outstanding query, with its values written into the text, to
' the report viewer through G_Cry.
Option Compare Text

Imports System.Data.SqlClient

Public Class FRM_SundryCreditors
    ''' <summary>
    ''' Started is False until Load finishes filling the companies. UpDtFY and ChangeFY set it to
    ''' False while they change a combo, so the SelectedIndexChanged handlers fired meanwhile return
    ''' at once instead of regenerating twice.
    ''' </summary>
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub FRM_SundryCreditors_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub FRM_SundryCreditors_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub FRM_SundryCreditors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    ''' <summary>
    ''' Filling ComboBoxFY raises its SelectedIndexChanged while Started is False, so ChangeFY is
    ''' skipped there and is called exactly once here after the list is complete.
    ''' </summary>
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
        Started = True
        Generate()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub FRM_SundryCreditors_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The type list is only filled here, so the Generate reached from Load finds SelectedIndex
        ' -1 and returns. Setting index 1 fires ComboBoxType_SelectedIndexChanged, which draws the
        ' first grid for Sundry Creditors.
        ComboBoxType.Items.AddRange(New Object() {"Sundry Debtors", "Sundry Creditors"})
        ComboBoxType.SelectedIndex = 1
    End Sub

    Const OsSQL As String = "select cgp_actno,cgp_desc Account,isnull((select sum(case when amttyp=@asset then totamt_balance else -totamt_balance end) from vouchers v where v.company=g.company and v.actnum=g.cgp_actno),0) Outstanding" & _
        " from glprimld g where company=@company and fy=@fy and asset=@asset and onac='S'"

    ''' <summary>
    ''' The bill-wise accounts of the debtors (asset D) or creditors (asset C) with what is open of
    ''' their bills less their unadjusted on-account entries.
    ''' </summary>
    Sub Generate()
        If Started = False Or ComboBoxType.SelectedIndex < 0 Then Exit Sub
        ' The query is wrapped as a derived table because the Outstanding alias cannot be tested
        ' in the WHERE of the select that defines it. cgp_actno is fetched only so UpdDGV2 can
        ' read it from the hidden column.
        DGV1.DataSource = Frm_Ledger.GetTable("select * from (" & OsSQL & ") t where Outstanding <> 0 order by Account", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@asset", Asset))
        DGV1.Columns("cgp_actno").Visible = False
        DGV1.Columns("Account").Width = 300
        DGV1.Columns("Outstanding").DefaultCellStyle.Format = "#0.00"
        UpdDGV2()
    End Sub

    ''' <summary>
    ''' Index 0 (Sundry Debtors) gives "D"; any other index gives "C". Generate never calls this
    ''' with index -1.
    ''' </summary>
    Function Asset() As String
        Return IIf(ComboBoxType.SelectedIndex = 0, "D", "C")
    End Function

    Sub UpdDGV2()
        ' CurrentRow is Nothing when the top grid has no rows, and then the detail grid is
        ' cleared. A row is labelled Bill when its amttyp equals the chosen asset side, and Days
        ' counts the days from txndt to today.
        If IsNothing(DGV1.CurrentRow) Then DGV2.DataSource = Nothing : Exit Sub
        DGV2.DataSource = Frm_Ledger.GetTable("select txndt [Date],partic Particulars,case when amttyp=@asset then 'Bill' else 'On A/c' end [Type],amt Amount,totamt_balance Outstanding,datediff(d,txndt,getdate()) Days from vouchers where company=@company and actnum=@actnum and isnull(totamt_balance,0) <> 0 order by txndt", _
            New SqlParameter("@company", m_Company), New SqlParameter("@actnum", DGV1.CurrentRow.Cells("cgp_actno").Value), New SqlParameter("@asset", Asset))
        DGV2.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV2.Columns("Particulars").Width = 200
    End Sub

    Private Sub ComboBoxType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxType.SelectedIndexChanged
        Generate()
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        UpdDGV2()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        With G_Cry
            .CryNo = 44
            ' The report receives a SQL batch, not parameters. The declare/select prefix defines
            ' @company, @fy and @asset from the current values, so OsSQL runs unchanged inside it.
            .Crystr = "declare @company int,@fy int,@asset varchar(1) select @company=" & m_Company & ",@fy=" & m_FY & ",@asset='" & Asset() & "' select * from (" & OsSQL & ") t where Outstanding <> 0 order by Account"
            .CryTitle = ComboBoxType.Text & " - Outstanding as on " & FormatDate(Now, "dd MMM yyyy")
            .CryCompany = m_Company
            .CryFy = m_FY
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
