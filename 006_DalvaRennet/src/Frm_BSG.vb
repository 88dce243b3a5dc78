' Lists the accounts of one balance-sheet group, using the SQL text and title that the caller left
' in G_Cry.Crystr and G_Cry.CryStr1. A double-click opens a ledger drill-down for that account.
Option Compare Text

Public Class Frm_BSG
    Dim DS As New DataSet

    Private Sub Frm_BSG_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the accounts of the balance-sheet group that Frm_BS put in G_Cry.Crystr, titled by
    ''' G_Cry.CryStr1.
    ''' </summary>
    Private Sub Frm_BSG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = G_Cry.CryStr1
        ExecuteSQLDs(DS, G_Cry.Crystr, "bsg")
        DGV1.DataSource = DS.Tables("bsg")
        ' The query must return columns named cgp_actno and "Title of the Account", or these lines
        ' throw. cgp_actno is hidden but is read on double-click.
        DGV1.Columns("cgp_actno").Visible = False
        DGV1.Columns("Title of the Account").Width = 300
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The drill-down form takes the account, company and year from globals. The company and
        ' year come from Frm_BS, not from this form.
        G_GRActno = DGV1.CurrentRow.Cells("cgp_actno").Value
        G_GRCompany = Frm_BS.M_Company
        G_GRfy = Frm_BS.M_FY
        Frm_GLTxnDrill.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
