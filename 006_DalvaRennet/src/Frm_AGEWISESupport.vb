' Lists, for the link id and asset side left in G_LinkID and G_Asset by the caller, every linked
' account across companies, using each company's latest financial year. Double-clicking a row
' passes that account, its company and year to Frm_GLTxnDrill through the G_GR globals.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_AGEWISESupport

    Private Sub Frm_AGEWISESupport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The accounts linked under G_LinkID in each company, with their balance in the company's
    ''' latest year and their open entries on the G_Asset side.
    ''' </summary>
    Private Sub Frm_AGEWISESupport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = IIf(G_Asset = "D", "Debtors", "Creditors") & " - Linked Accounts"
        ' glprimld is matched at the highest fy in finyear for the link's company. Outstanding
        ' adds totamt_balance only for vouchers whose amttyp equals G_Asset, with no sign change,
        ' and an account with none shows 0.
        DGV1.DataSource = Frm_Ledger.GetTable("select company.name Company,g.cgp_desc Account,g.cgp_actno,g.fy,isnull(g.balance,0) bal," & _
            "isnull((select sum(totamt_balance) from vouchers v where v.company=l.company and v.actnum=l.actnum and v.amttyp=@asset),0) Outstanding" & _
            " from linker l join company on company.company=l.company join glprimld g on g.company=l.company and g.cgp_actno=l.actnum and g.fy=(select max(fy) from finyear where company=l.company)" & _
            " where l.linkid=@linkid order by company.name", New SqlParameter("@linkid", G_LinkID), New SqlParameter("@asset", G_Asset))
        DGV1.Columns("cgp_actno").Visible = False
        DGV1.Columns("fy").Visible = False
        DGV1.Columns("bal").HeaderText = "Balance (Cr +)"
        DGV1.Columns("Account").Width = 250
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The company is looked up again from the row's fy in finyear. If no year row is found,
        ' nothing is opened and the G_GR globals keep their old values.
        Dim DR As DataRow = GetDRParams("select company from finyear where fy=@fy", New SqlParameter("@fy", DGV1.CurrentRow.Cells("fy").Value))
        If IsNothing(DR) Then Exit Sub
        G_GRActno = DGV1.CurrentRow.Cells("cgp_actno").Value
        G_GRCompany = DR("company")
        G_GRfy = DGV1.CurrentRow.Cells("fy").Value
        Frm_GLTxnDrill.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
