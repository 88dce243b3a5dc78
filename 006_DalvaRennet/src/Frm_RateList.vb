' Lets the user pick an outlet and prints that outlet's rate list through the shared report
' viewer. Load fills the outlet combo from the outlet table. The Show button builds the report
' rows with ReportTable, hands them and a title to G_Cry, and opens Frm_Cry_ReportViewer modally.
Imports System.Data.SqlClient
Public Class Frm_RateList
    Dim DS As New DataSet

    Private Sub Frm_RateList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select code,name from outlet order by name", "o", 10000000, 0, "org")
        ComboBoxOutlet.DataSource = DS.Tables("o")
        ComboBoxOutlet.DisplayMember = "name"
        ComboBoxOutlet.ValueMember = "code"
    End Sub

    Public Function ReportTable() As DataTable
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' Lists only the chosen outlet's rows whose status is a single space. The left join
            ' keeps items with no group; their Category is null, and SQL Server sorts nulls first.
            Dim DA As New SqlDataAdapter("select kitgroup.name [Category],kitprime.name [Item],kitmast.rate [Rate],kitmast.rate1 [Rate 1],kitmast.rate2 [Rate 2] from kitmast join kitprime on kitprime.icode=kitmast.icode left join kitgroup on kitgroup.code=kitprime.grp where kitmast.outlet=@outlet and kitmast.status=' ' order by kitgroup.name,kitprime.name", CN)
            ' SelectedValue is the outlet code because Load set ValueMember to code.
            DA.SelectCommand.Parameters.AddWithValue("@outlet", ComboBoxOutlet.SelectedValue)
            DA.Fill(DT)
        End Using
        Return DT
    End Function

    Private Sub ButtonShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShow.Click
        With G_Cry
            .CryNo = 147
            .CryPara1 = ReportTable()
            ' The title uses the combo's display text, so it carries the outlet name rather than
            ' its code.
            .CryTitle = ComboBoxOutlet.Text & " - Menu List"
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ComboBoxOutlet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxOutlet.KeyDown
        ' Enter jumps to the Show button so the report can be opened from the keyboard.
        If e.KeyCode = Keys.Enter Then ButtonShow.Focus()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_RateList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
