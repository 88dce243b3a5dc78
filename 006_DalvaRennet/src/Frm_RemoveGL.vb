' Lists a company's unused accounts for a year and deletes the ones the user ticks. Load fills the
' company combo and runs UpDtFY, which fills the year combo and runs ChangeFY, then Generate.
' Started is cleared while a combo is rebound, so its change event does not rerun the chain
' midway. Generate adds an unbound Delete check column; the Delete button removes the ticked
' accounts and lists again.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_RemoveGL
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_RemoveGL_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_RemoveGL_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_RemoveGL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        Started = False
        ' m_Company and m_FY come from the combos' SelectedValue and feed the queries of Generate
        ' and of the delete.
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

    ''' <summary>
    ''' The accounts of the company that no voucher of any year uses, that carry no balance and that
    ''' are not among the standard accounts of the chart.
    ''' </summary>
    Sub Generate()
        If Started = False Then Exit Sub
        Dim T As DataTable = Frm_Ledger.GetTable("select cgp_actno,cgp_desc Account from glprimld g where company=@company and fy=@fy and isnull(opgbal,0)=0 and isnull(balance,0)=0" & _
            " and not exists(select * from vouchers v where v.company=g.company and v.actnum=g.cgp_actno) and cgp_actno not in (select cgp_actno from chart) order by cgp_desc", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
        ' Delete exists only in the grid's table. Every row is set to False so the checkbox starts
        ' clear and only rows the user ticks match Delete=true.
        T.Columns.Add("Delete", GetType(Boolean))
        For Each R As DataRow In T.Rows
            R("Delete") = False
        Next
        DGV1.DataSource = T
        ' cgp_actno is hidden but kept, because the delete addresses each account by it.
        DGV1.Columns("cgp_actno").Visible = False
        DGV1.Columns("Account").ReadOnly = True
        DGV1.Columns("Account").Width = 500
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ' EndEdit and EndCurrentEdit push the last tick into the table so the Select below counts
        ' it.
        DGV1.EndEdit()
        Me.BindingContext(DGV1.DataSource).EndCurrentEdit()
        Dim Rows() As DataRow = CType(DGV1.DataSource, DataTable).Select("Delete=true")
        If Rows.Length = 0 Then MsgBox("Tick the accounts to delete") : Exit Sub
        If MsgBox("Delete " & Rows.Length & " account(s)?", MsgBoxStyle.YesNo, "Delete") <> MsgBoxResult.Yes Then Exit Sub
        Try
            For Each R As DataRow In Rows
                ' The voucher check is repeated at delete time, so an account used since the list
                ' was built stays. The statement has no fy test, so the account's rows for every
                ' year of the company are removed. A failing statement stops the loop; earlier
                ' deletes stay done.
                ExecuteSQLWithParams("delete from glprimld where company=@company and cgp_actno=@actnum and not exists(select * from vouchers where company=@company and actnum=@actnum)", _
                    New SqlParameter("@company", m_Company), New SqlParameter("@actnum", R("cgp_actno")))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Listing again drops the deleted accounts from the grid.
        Generate()
    End Sub
End Class
