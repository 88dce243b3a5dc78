' Lists guests whose check-out date falls in the range set by ActiveDPNet1's two pickers, one row
' per guest.cno with visit count, nights and billed amount, keeping only guests with more nights
' than TBDays holds. GridRefresh builds the query into the shared SQL field and refills DS table
' "grid1" whenever the refresh button is clicked, a date changes or TBDays is edited. Printing
' builds a similar query with a chosen sort order and passes it through G_Cry fields to the modal
' report viewer.
Imports System.Data.SqlClient
Public Class Frm_GuestFrq

    Dim DS As New DataSet
    Dim SQL As String

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        GridRefresh()
    End Sub

    Sub GridRefresh()

        ' Nights count both end days, so a stay from the 1st to the 3rd gives datediff 2 plus 1,
        ' which is 3. Dates are compared as day counts from a fixed base date, so both ends of the
        ' range are included. Val turns text without a leading number into 0, and the filter then
        ' becomes days > 0.
        SQL = "select Name,Visits, Days as [Nights Stayed], Amount from (select min(guest.name) as name, count(*) as visits," & _
            "sum(datediff(d,guest.ci_date,guest.co_date)+1) as Days, convert(decimal(14,2),sum(bhtot.total" & _
            "-billhist1.spldiscount+billhist1.foodbill)) as Amount from guest join billhist1 on guest.brno=billhist1.brno" & _
            " join bhtot on billhist1.cno=bhtot.cno" & _
            " where guest.cno<>0 and datediff(d,'1/1/90',guest.co_date) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')" & _
            " and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')  group by guest.cno) a where days > " & Val(TBDays.Text) & _
            " order by days"

        Using SQLConn As New SqlClient.SqlConnection(CnString)
            SQLConn.Open()
            Dim SQLDA As New SqlClient.SqlDataAdapter(SQL, SQLConn)
            ' Fill adds rows to an existing table, so the old rows are cleared first; otherwise
            ' each refresh would stack new rows under the previous ones.
            If DS.Tables.Contains("grid1") Then DS.Tables("grid1").Clear()
            SQLDA.Fill(DS, "grid1")

            Grid1.DataSource = DS.Tables("grid1")
            ' Widens the Name column, which comes first in the select list.
            Grid1.Columns(0).Width = 150
        End Using

    End Sub

    Private Sub Frm_GuestFrq_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GuestFrq_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_GuestFrq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click

        ' Same query as the grid; Amount is numeric, so ordering by amount goes by value.
        SQL = "select Name,Visits, Days , Amount from (select guest.cno,min(guest.name) as name, count(*) as visits," & _
            "sum(datediff(d,guest.ci_date,guest.co_date)+1) as Days, sum(bhtot.total" & _
            "-billhist1.spldiscount+billhist1.foodbill) as Amount from guest join billhist1 on guest.brno=billhist1.brno" & _
            " join bhtot on billhist1.cno=bhtot.cno "
        SQL &= "where guest.cno<>0 and datediff(d,'1/1/90',guest.co_date) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')" & _
            " and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')  group by guest.cno) a where days > " & Val(TBDays.Text) & _
            " Order by " & IIf(RBDays.Checked, "days", IIf(RBAmount.Checked, "amount", "name"))

        ' The viewer gets its query, period caption and parameter from these shared G_Cry fields,
        ' so they are all set before it opens.
        G_Cry.CryNo = 20
        G_Cry.Crystr = SQL
        G_Cry.CryStr1 = "Period From " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        G_Cry.CryPara1 = 0
        Frm_Cry_ReportViewer.ShowDialog()

    End Sub

    Private Sub ActiveDPNet1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.Load

    End Sub

    Private Sub ActiveDPNet1_on_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        GridRefresh()
    End Sub

    Private Sub TBDays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDays.TextChanged
        GridRefresh()
    End Sub
End Class
