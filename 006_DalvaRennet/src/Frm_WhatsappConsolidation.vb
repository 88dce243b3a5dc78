Imports System.Data.SqlClient
Imports System.Math

Public Class Frm_WhatsappConsolidation
    Dim DS As New DataSet
    Dim SQL, SDT, EDT As String

    Private Sub Frm_WhatsappConsolidation_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Button2_Click() Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Frm_WhatsappConsolidation_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub

    Private Sub Button1_Click() Handles Button1.Click
        ' The month-name format keeps SQL Server from swapping day and month when it reads the
        ' text back. Print and double-click reuse SDT and EDT.
        SDT = Format(ActivedpNet1.DP1.Value, "dd MMM yyyy")
        EDT = Format(ActivedpNet1.DP2.Value, "dd MMM yyyy")

        ' Grouping is by year and month number, so MIN() only picks that group's month name. MonthStart
        ' rounds the earliest check-in down to the 1st of its month and EOMONTH gives that month's
        ' last day. Comparing day counts from a fixed base drops any time of day in ci_date, so
        ' both end days count in full.
        SQL = "SELECT MIN(DATENAME(MONTH,CI_DATE)) month,COUNT(*) cnt,DATEADD(MONTH, DATEDIFF(MONTH, 0, min(ci_Date)), 0) AS MonthStart,    EOMONTH(min(ci_date)) AS MonthEnd " &
              "FROM GUEST " &
              "WHERE WHATSAPP='Y' and datediff(d,'1/1/2000',ci_date) between datediff(d,'1/1/2000','" & SDT & "') and datediff(d,'1/1/2000','" & EDT & "') " &
              "GROUP BY YEAR(CI_DATE), MONTH(CI_DATE) "
        ModuleJALLELIN.ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")

        ' These column names must match the aliases in the query.
        DGV1.DataSource = DS.Tables("1")
        DGV1.Columns("MonthStart").Visible = False
        DGV1.Columns("MonthEnd").Visible = False
        DGV1.Columns("month").Width = 200
        DGV1.Columns("cnt").Width = 100
        DGV1.Columns("cnt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        ModuleJALLELIN.StopSort(DGV1)
    End Sub

    Private Sub Frm_WhatsappConsolidation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ActivedpNet1.DP1.Value = ModuleJALLELIN.bom(Now())
        ActivedpNet1.DP2.Value = ModuleJALLELIN.EOM(Now())
    End Sub

    Private Sub Print_Click() Handles Print.Click
        ' Report 135 runs the query last built by Generate.
        If String.IsNullOrEmpty(SQL) Then Button1_Click()
        G_Cry.CryNo = 135
        G_Cry.CryPara1 = SQL
        G_Cry.CryPara3 = GetCOName(1)
        G_Cry.CryPara2 = "Period from " & SDT & " to " & EDT
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick

    End Sub

    Private Sub DGV1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' There is no current row while the grid is empty.
        If DGV1.CurrentRow Is Nothing Then Exit Sub

        ' The list covers the clicked row's month within the range of the last Generate.
        Dim MSD As Date = CDate(DGV1.CurrentRow.Cells("MonthStart").Value)
        Dim MED As Date = CDate(DGV1.CurrentRow.Cells("MonthEnd").Value)
        If MSD < CDate(SDT) Then MSD = CDate(SDT)
        If MED > CDate(EDT) Then MED = CDate(EDT)
        Dim MST As String = Format(MSD, "dd MMM yyyy")
        Dim MET As String = Format(MED, "dd MMM yyyy")
        G_Cry.CryNo = 136
        G_Cry.CryPara1 = "SELECT ci_date,Name,Phone " &
                         "FROM GUEST " &
                         "WHERE WHATSAPP='Y' " &
                         "and datediff(d,'1/1/2000',ci_date) between datediff(d,'1/1/2000','" & MST & "') and datediff(d,'1/1/2000','" & MET & "') " &
                         "order by ci_date"
        G_Cry.CryPara3 = GetCOName(1)
        G_Cry.CryPara2 = "Period from " & MST & " to " & MET
        Frm_Cry_ReportViewer.ShowDialog()

    End Sub

End Class
