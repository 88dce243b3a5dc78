' Lists guest bills whose checkout date falls in the chosen range, and opens one for editing on
' double-click. Generate is public because Frm_Billing2E calls it after a save, so the list then
' shows the edit.
Imports System.Data.SqlClient
Public Class Frm_Bills2
    ''' <summary>
    ''' Started stays False until Load has set the dates, so Generate does nothing if it is called
    ''' before that.
    ''' </summary>
    Dim Started As Boolean

    Private Sub Frm_Bills2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DP1.DP1.Value = DateSerial(Year(Today), Month(Today), 1)
        DP1.DP2.Value = Today
        Started = True
        Generate()
    End Sub

    Public Sub Generate()
        If Not Started Then Exit Sub
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select billno [Bill No.],name [Name],rno [Room],cid [Check In],cod [Check Out],ctrlno from guest2 where datediff(d,@d1,cod)>=0 and datediff(d,cod,@d2)>=0 order by cod", CN)
            DA.SelectCommand.Parameters.AddWithValue("@d1", DP1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", DP1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
        ' ctrlno is hidden but stays in the grid, because the double-click handler reads it.
        DGV1.Columns("ctrlno").Visible = False
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        Generate()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' Frm_Billing2E loads its bill by G_B2Cno, so this must be set before the dialog opens.
        G_B2Cno = DGV1.CurrentRow.Cells("ctrlno").Value
        Frm_Billing2E.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Bills2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
