' Shows the average room rent for each day of a date range, which defaults to the first of the
' current month through today. ARRTable runs the query and is Shared, so it can be used without an
' open form. FillGrid binds its result to DGV1 and keeps it in DT. The print button hands DT to
' the report viewer through G_Cry.
Imports System.Data.SqlClient
Public Class Frm_AverageRent
    ''' <summary>
    ''' The table last filled by FillGrid; printing uses it as the report data.
    ''' </summary>
    Dim DT As DataTable

    Private Sub Frm_AverageRent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = DateSerial(Year(Today), Month(Today), 1)
        ActiveDPNet1.DP2.Value = Today
        FillGrid()
    End Sub

    Public Sub FillGrid()
        DT = ARRTable(ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value)
        DGV1.DataSource = DT
    End Sub

    ''' <summary>
    ''' Room nights, room revenue and average room rent of each day of the period, from the billed
    ''' room rows.
    ''' </summary>
    Public Shared Function ARRTable(ByVal D1 As Date, ByVal D2 As Date) As DataTable
        Dim T As New DataTable
        Using CN As New SqlConnection(CnString)
            ' Days are compared with datediff in days, so both end dates are included whatever
            ' their time of day. Grouping by days since a fixed date puts each calendar day in one
            ' row. For example, three rows of 1500, 2000 and 2500 on one day give 3 nights, 6000
            ' revenue and an average of 2000.
            Dim DA As New SqlDataAdapter("select min(txndt) [Date],count(*) [Room Nights],sum(rent) [Room Revenue],sum(rent)/count(*) [Average Rent] from billhist where datediff(d,@d1,txndt)>=0 and datediff(d,txndt,@d2)>=0 group by datediff(d,'1/1/2000',txndt) order by min(txndt)", CN)
            DA.SelectCommand.Parameters.AddWithValue("@d1", D1.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", D2.Date)
            DA.Fill(T)
        End Using
        Return T
    End Function

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        FillGrid()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        With G_Cry
            .CryNo = 150
            ' The report prints DT as it was last filled, while the title reads the pickers'
            ' current dates.
            .CryPara1 = DT
            .CryTitle = "Average Rent Analysis - " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_AverageRent_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
