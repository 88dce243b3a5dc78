' Lists restaurant bills from kithist1 between the two dates of ActiveDPNet1, with outlet name,
' guest, amount and tax totals, and prints the same table as report 504. The range defaults to the
' first of the current month through today. The list reloads on Retrieve and whenever the date
' control raises On_Changed.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_GST1
    Dim DS As New DataSet
    Dim Populating As Boolean

    Private Sub Frm_GST1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = DateSerial(Today.Year, Today.Month, 1)
        ActiveDPNet1.DP2.Value = Today
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' GST, cess and service charge each add the bill header's own figure to the sum over
            ' the kithist lines with the same bill number; isnull turns the null sum of a bill
            ' with no lines into 0. Date is dd/mm/yyyy text from style 103, while rows are ordered
            ' by the real date and then the bill number.
            Dim DA As New SqlDataAdapter("select [Date]=convert(varchar(20),kithist1.txndt,103),[Bill No]=kithist1.bno,[Outlet]=outlet.name,[Guest]=kithist1.name,[Amount]=kithist1.finalamt,[GST]=isnull(kithist1.servicetax,0)+isnull((select sum(st) from kithist where bno=kithist1.bno),0),[Cess]=isnull(kithist1.cess,0)+isnull((select sum(isnull(cess,0)+isnull(cess2,0)) from kithist where bno=kithist1.bno),0),[Service Charge]=isnull(kithist1.scamt,0)+isnull((select sum(sc) from kithist where bno=kithist1.bno),0) " & _
                "from kithist1 join outlet on outlet.code=kithist1.outlet where datediff(d,@d1,kithist1.txndt)>=0 and datediff(d,kithist1.txndt,@d2)>=0 order by kithist1.txndt,kithist1.bno", Cn)
            ' Both datediff tests count whole days, so the range includes both end dates whatever
            ' the time part of txndt.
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
        If Not TypeOf DGV1.DataSource Is DataTable Then Exit Sub
        G_Cry.CryNo = 504
        ' The report receives exactly the rows shown in the grid.
        G_Cry.CryPara1 = CType(DGV1.DataSource, DataTable)
        G_Cry.CryTitle = "GST Report" & " - " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_GST1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
