Imports System.Data.SqlClient
Public Class Frm_ServiceBSalesReport
    Dim DS As New DataSet

    Private Sub Frm_ServiceBSalesReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = DateSerial(Year(Today), Month(Today), 1)
        ActiveDPNet1.DP2.Value = Today
        ExecuteSQLDs(DS, "select outlet,name from phoutlet order by name", "o", 10000000, 0, "org")
        ComboBoxOutlet.DataSource = DS.Tables("o")
        ComboBoxOutlet.DisplayMember = "name"
        ComboBoxOutlet.ValueMember = "outlet"
    End Sub

    Public Function ReportTable() As DataTable
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select phone.txndt [Date],phone.sno [Bill No.],dbo.getpmode(phone.pmode) [Payment Mode],(select rnoa from room where rno=guest.rno) [Room],guest.name [Guest],phone.finalamt-isnull(phone.stamt,0) [Amount],isnull(phone.stamt,0) [Tax],phone.finalamt [Total] from phone left join guest on guest.gno=phone.gno where phone.outlet=@outlet and datediff(d,@d1,phone.txndt)>=0 and datediff(d,phone.txndt,@d2)>=0 order by phone.txndt,phone.sno", CN)
            DA.SelectCommand.Parameters.AddWithValue("@outlet", ComboBoxOutlet.SelectedValue)
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        Return DT
    End Function

    Private Sub ButtonShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShow.Click
        With G_Cry
            .CryNo = 149
            .CryPara1 = ReportTable()
            .CryTitle = ComboBoxOutlet.Text & " - Sales Report from " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ServiceBSalesReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
