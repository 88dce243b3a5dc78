' Shows the guestad name and address for the customer number in G_VCNo and fills the grid with
' that customer's guest rows and their check-in and check-out dates. BRefresh runs on load, and
' double-clicking a row passes that row's gno through G_CO_GNo to Frm_DisplayBill.
Imports System.Data.SqlClient
Public Class Frm_GuestVisitsNew
    Dim DS As New DataSet
    Dim SQL As String
    Public Sub BRefresh()
        Dim DR As DataRow = GetDR("select * from guestad where cno=" & G_VCNo, 0, 1000000)
        LabelName.Text = DR("name")
        Labeladd1.Text = DR("add1")
        Labeladd2.Text = DR("add2")
        Labelcity.Text = DR("city")
        SQL = "select gno,brno,Name,Add1,Add2,CITY,ci_date,co_date from guest where cno=" & G_VCNo

        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("1")
        ' gno and brno are hidden but stay in the bound table, so the double-click handler can
        ' still read gno.
        DGV1.Columns("gno").Visible = False
        DGV1.Columns("brno").Visible = False
    End Sub
    Private Sub Frm_GuestVisitsNew_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        BRefresh()
    End Sub

    Private Sub DGV1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' Header clicks give RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        G_CO_GNo = DGV1.Rows(e.RowIndex).Cells("gno").Value
        Frm_DisplayBill.ShowDialog()

    End Sub
End Class
