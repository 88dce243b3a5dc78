' Sums the male, female and child counts for each food plan across guests joined to rooms, and
' binds the result to DGV1. A Total row is then appended to the bound table and highlighted as the
' grid's last row. Sorting is switched off through ModuleJALLELIN.StopSort.
Imports System.Data.SqlClient

Public Class Frm_OccupancyFoodPlan

    Private Sub Frm_OccupancyFoodPlan_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_OccupancyFoodPlan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sSql As String
        Dim ds As New DataSet
        Dim I As Integer
        ' The query groups on guest.foodplan, so min(gfoodplan.name) gives each group one display
        ' name.
        sSql = "select min(gfoodplan.name) FoodPlan ,sum(male) Male,sum(female) Female,sum(child) Child" _
                 & " from room  join guest on room.gno=guest.gno join gfoodplan on guest.foodplan=gfoodplan.PLANTYPE " _
                 & " group by foodplan"
        ModuleJALLELIN.ExecuteSQLDs(ds, sSql, "1", 10000000, 0, "org")
        DGV1.DataSource = ds.Tables("1")

        For I = 0 To DGV1.Columns.Count - 1
            DGV1.Columns(I).Width = 60
            DGV1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(I).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(I).HeaderCell.Style.BackColor = Color.Khaki
        Next

        'total row
        If ds.Tables("1").Rows.Count > 0 Then
            ' Compute runs after the empty row is added, but sum skips its null cells, so groups
            ' of 3 and 5 males give 8.
            ds.Tables("1").Rows.Add()
            Dim row As Integer = ds.Tables("1").Rows.Count - 1
            ds.Tables("1").Rows(row)("male") = ds.Tables("1").Compute("sum([male])", "")
            ds.Tables("1").Rows(row)("female") = ds.Tables("1").Compute("sum([female])", "")
            ds.Tables("1").Rows(row)("child") = ds.Tables("1").Compute("sum([child])", "")
        End If


        ' The totals row is last in the bound table, so the grid's last row is the one styled and
        ' labelled.
        If DGV1.Rows.Count > 0 Then
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = Color.Orange
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Blue
            ' Writing Total here fills the FoodPlan cell that the totals row left empty.
            DGV1.Rows(DGV1.Rows.Count - 1).Cells("foodplan").Value = "Total"
        End If
        'header color
        DGV1.RowHeadersDefaultCellStyle.BackColor = Color.Khaki
        DGV1.ColumnHeadersDefaultCellStyle.BackColor = Color.Khaki
        'dgv sort -off
        ModuleJALLELIN.StopSort(DGV1)
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
