' Lists, for one company, financial year and category, each account with a nonzero balance plus a
' total row. A double-click opens the transactions of an account, and Print sends the same list
' split into debit and credit. Company and year go through the same Started-guarded chain as the
' other ledger forms. The category combo is only filled in Shown, so the Generate reached from
' Load exits on the empty combo and the Shown handler builds the first grid.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_GLGroupWise
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_GLGroupWise_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GLGroupWise_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GLGroupWise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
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

    Private Sub Frm_GLGroupWise_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        With ComboBoxFlag
            .DataSource = Frm_Ledger.GetTable("select code,name from glflag order by name")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        Generate()
    End Sub

    ''' <summary>
    ''' The current balance of every account of the chosen category, and their total.
    ''' </summary>
    Sub Generate()
        If Started = False Or ComboBoxFlag.SelectedIndex < 0 Then Exit Sub
        Dim T As DataTable = Frm_Ledger.GetTable("select cgp_actno,cgp_desc Account,isnull(balance,0) bal from glprimld where company=@company and fy=@fy and flag=@flag and isnull(balance,0) <> 0 order by cgp_desc", _
            New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@flag", ComboBoxFlag.SelectedValue))
        ' Balance holds the text form of bal from Frm_Ledger.CrDr. bal stays numeric so it can be
        ' summed, and it is hidden.
        T.Columns.Add("Balance", GetType(String))
        Dim Tot As Decimal
        For Each R As DataRow In T.Rows
            R("Balance") = Frm_Ledger.CrDr(R("bal"))
            Tot += R("bal")
        Next
        ' Values go in column order cgp_actno, Account, bal, Balance; balances of 100 and -40 give
        ' a total of 60. Account number 0 marks the total row, which the double-click ignores.
        T.Rows.Add(0, "Total", Tot, Frm_Ledger.CrDr(Tot))
        DGV1.DataSource = T
        DGV1.Columns("cgp_actno").Visible = False
        DGV1.Columns("bal").Visible = False
        DGV1.Columns("Account").Width = 450
        DGV1.Columns("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires for the user's pick, not when the list is bound.
    ''' </summary>
    Private Sub ComboBoxFlag_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFlag.SelectionChangeCommitted
        Generate()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If DGV1.CurrentRow.Cells("cgp_actno").Value = 0 Then Exit Sub
        ' The account, company and year go to the drill form through these globals, so they are
        ' set before LoadForm.
        G_GRActno = DGV1.CurrentRow.Cells("cgp_actno").Value
        G_GRCompany = m_Company
        G_GRfy = m_FY
        LoadForm(Frm_GLTxnDrill)
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        If ComboBoxFlag.SelectedIndex < 0 Then Exit Sub
        With G_Cry
            .CryNo = 44
            ' The company, year and category values are written into the script text. A negative
            ' balance prints as a debit and a positive one as a credit, so -250 gives debit 250
            ' and credit 0.
            .Crystr = "declare @company int,@fy int,@flag int select @company=" & m_Company & ",@fy=" & m_FY & ",@flag=" & ComboBoxFlag.SelectedValue & _
                " select cgp_desc,case when balance < 0 then -balance else 0 end debit,case when balance > 0 then balance else 0 end credit from glprimld where company=@company and fy=@fy and flag=@flag and isnull(balance,0) <> 0 order by cgp_desc"
            .CryTitle = "Balance in GL Accounts - " & ComboBoxFlag.Text.Trim
            .CryCompany = m_Company
            .CryFy = m_FY
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
