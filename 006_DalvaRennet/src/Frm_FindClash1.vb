' Shows in the grid every row of sptbrooms_v for room G_ClashRNO whose arrival-to-departure span
' contains the moment in G_ClashDT.
Imports System.Data.SqlClient
Public Class Frm_FindClash1

    Private Sub Frm_FindClash1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim dsout = New DataSet

        ' Both sides count seconds from the same base date, so the check includes time of day.
        ' Doubling single quotes keeps the date literal closed.
        Dim qrystring = "select * from sptbrooms_v where datediff(s,'1/1/2000','" + Replace(G_ClashDT, "'", "''") + "') between datediff(s,'1/1/2000',arrivaldate) and datediff(s,'1/1/2000',departuredate) and rno=" + CStr(G_ClashRNO)
        Call ExecuteSQLDs(dsout, qrystring, "1", 10000000, 0, "org")
        DGV1.DataSource = dsout.Tables("1")

    End Sub
End Class
