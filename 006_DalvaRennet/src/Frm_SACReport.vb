' Totals bills per outlet and SAC code over a date range, and can print the totals. MakeDGV runs
' on load, on the Retrieve button and whenever the date control changes, and each time binds a
' fresh table. Print passes that table to the report viewer through G_Cry.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_SACReport
    Dim DS As New DataSet
    Dim Populating As Boolean

    Private Sub Frm_SACReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = DateSerial(Today.Year, Today.Month, 1)
        ActiveDPNet1.DP2.Value = Today
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' The kithist lines are summed per bno before the join, so each bill matches at most
            ' one row and Bills and Amount count it once. GST and Service Charge add the
            ' bill-level and line-level figures.
            Dim DA As New SqlDataAdapter("select [Outlet]=outlet.name,[SAC]=outlet.sac,[Bills]=count(*),[Amount]=sum(kithist1.finalamt),[GST]=sum(isnull(kithist1.servicetax,0)+isnull(l.st,0)),[Service Charge]=sum(isnull(kithist1.scamt,0)+isnull(l.sc,0)) " & _
                "from kithist1 join outlet on outlet.code=kithist1.outlet left join (select bno,sum(st) st,sum(sc) sc from kithist group by bno) l on l.bno=kithist1.bno where datediff(d,@d1,kithist1.txndt)>=0 and datediff(d,kithist1.txndt,@d2)>=0 group by outlet.name,outlet.sac order by outlet.name", Cn)
            ' Both datediff tests count whole days, so the range runs from the start of DP1's day
            ' through the end of DP2's day.
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ButtonRetrieve_Click(sender As Object, e As EventArgs) Handles ButtonRetrieve.Click
        MakeDGV()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(sender As Object, e As EventArgs) Handles ActiveDPNet1.On_Changed
        MakeDGV()
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ' Nothing to print until a table has been bound.
        If Not TypeOf DGV1.DataSource Is DataTable Then Exit Sub
        G_Cry.CryNo = 503
        G_Cry.CryPara1 = CType(DGV1.DataSource, DataTable)
        G_Cry.CryTitle = "HSN / SAC Report" & " - " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_SACReport_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
