' Builds a category-wise sales report for one outlet over a date range and shows it in the report
' viewer. ReportTable totals quantity and amount (quantity times rate) for each category from the
' bill lines, taking only bills of that outlet between the two picked dates. The click handler
' hands the table and a title to the viewer through G_Cry.
Imports System.Data.SqlClient
Public Class Frm_SalesRpt_Cat
    Dim DS As New DataSet

    Private Sub Frm_SalesRpt_Cat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default range runs from the first of this month to today.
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
            ' Each datediff counts calendar days, so a bill on either end date counts at any hour;
            ' a bill dated one day before @d1 gives -1 and is left out.
            Dim DA As New SqlDataAdapter("select kitgroup.name [Category],sum(kithist.qty) [Qty],sum(kithist.qty*kithist.rate) [Amount] from kithist join kithist1 on kithist1.bno=kithist.bno join kitmast on kitmast.code=kithist.code join kitprime on kitprime.icode=kitmast.icode join kitgroup on kitgroup.code=kitprime.grp where kithist1.outlet=@outlet and datediff(d,@d1,kithist1.txndt)>=0 and datediff(d,kithist1.txndt,@d2)>=0 group by kitgroup.name order by kitgroup.name", CN)
            DA.SelectCommand.Parameters.AddWithValue("@outlet", ComboBoxOutlet.SelectedValue)
            ' The time is dropped from the picked values, since the query compares whole days.
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        Return DT
    End Function

    Private Sub ButtonShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShow.Click
        With G_Cry
            .CryNo = 145
            ' The table is built from the outlet and dates shown when the button is pressed.
            .CryPara1 = ReportTable()
            .CryTitle = ComboBoxOutlet.Text & " - Sales Report Categorywise from " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ComboBoxOutlet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxOutlet.KeyDown
        ' Enter in the outlet box moves on to the Show button.
        If e.KeyCode = Keys.Enter Then ButtonShow.Focus()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_SalesRpt_Cat_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
