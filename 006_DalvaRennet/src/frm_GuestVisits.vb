' Shows visit history for the cno in G_VCNo: a grid of visit counts per ci_date year, and labels
' filled from that cno's guest row with the highest gno.
Imports DalvaRen.net.ModuleJALLELIN
Imports DalvaRen.net.Module1


Public Class Frm_GuestVisits
    Private Sub Frm_GuestVisits_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub


    Private Sub Frm_GuestVisits_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dr As DataRow
        Dim ds As New DataSet

        ' Each group counts the rows for one year, ascending by year, and the result goes into
        ' table "1", which the grid binds next.
        ExecuteSQLDs(ds, "select [Visits]=count(*),[Year]=datepart(yyyy,ci_date) from guest where cno = " & G_VCNo & " group by datepart(yyyy,ci_date) order by [Year]", "1", 10000000, 0, "org")

        DGV1.DataSource = ds.Tables("1")
        dr = GetDR("select * from guest where cno=" & G_VCNo & " and gno=(select max(gno) from guest where cno=" & G_VCNo & ")", 0, 1000000)
        ' Column widths only apply after binding creates the Visits and Year columns.
        DGV1.Columns(0).Width = 70
        DGV1.Columns(1).Width = 70


        ' Cleared first so they stay blank when no guest row exists.
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        If Not IsNothing(dr) Then
            Label6.Text = Format(dr("ci_date"), "dd/MM/yyyy")
            Label7.Text = Format(dr("Rent"), "#0.00")
            Label8.Text = Format(dr("discount"), "#0.00")
            Label9.Text = (dr("rno"))
        End If


    End Sub
End Class
