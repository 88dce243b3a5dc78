' Lists, for one outlet and a day range, the bills whose pmode is 6 or whose split flag is 'F',
' with each bill's amount summed from its kithist lines, and shows them as a report. Load fills
' the outlet list and sets the range. ReportTable reads both again each time it runs. ButtonShow
' puts that table and a title into G_Cry and opens Frm_Cry_ReportViewer, which builds the report
' from them.
Imports System.Data.SqlClient
Public Class Frm_Complementary
    Dim DS As New DataSet

    Private Sub Frm_Complementary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The range starts on the first of the current month and ends today.
        ActiveDPNet1.DP1.Value = DateSerial(Year(Today), Month(Today), 1)
        ActiveDPNet1.DP2.Value = Today
        ExecuteSQLDs(DS, "select code,name from outlet order by name", "o", 10000000, 0, "org")
        ComboBoxOutlet.DataSource = DS.Tables("o")
        ComboBoxOutlet.DisplayMember = "name"
        ComboBoxOutlet.ValueMember = "code"
    End Sub

    Public Function ReportTable() As DataTable
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' Each datediff counts day boundaries, so the time of day is ignored and both ends are
            ' inclusive: a bill late in the evening of the end day gives datediff 0 and is kept.
            ' Amount is qty*rate summed over the bill's kithist lines, joined on bno.
            Dim DA As New SqlDataAdapter("select kithist1.sno [Bill No.],kithist1.txndt [Date],kithist1.name [Name],sum(kithist.qty*kithist.rate) [Amount] from kithist1 join kithist on kithist.bno=kithist1.bno where kithist1.outlet=@outlet and (kithist1.pmode=6 or kithist1.split='F') and datediff(d,@d1,kithist1.txndt)>=0 and datediff(d,kithist1.txndt,@d2)>=0 group by kithist1.sno,kithist1.txndt,kithist1.name order by kithist1.txndt", CN)
            DA.SelectCommand.Parameters.AddWithValue("@outlet", ComboBoxOutlet.SelectedValue)
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        Return DT
    End Function

    Private Sub ButtonShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShow.Click
        With G_Cry
            .CryNo = 141
            .CryPara1 = ReportTable()
            .CryTitle = ComboBoxOutlet.Text & " - Sales Report Complementary from " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ComboBoxOutlet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxOutlet.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonShow.Focus()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Complementary_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
