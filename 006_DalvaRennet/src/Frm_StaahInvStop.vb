' Maintains a table of stopped dates (staahinvstop) against day rows in staahinv, one SQL batch
' per calendar day. ButtonPRocess walks each day from DP1 to DP2, adding a stop row and removing
' that day's staahinv rows; Button2 walks the same range doing the reverse. BRefresh reloads the
' grid after either run, on load and on Button1.
Imports System.Data.OleDb
Public Class Frm_StaahInvStop
    Public Sub BRefresh()
        Dim ds As New DataSet

        ' Compares by calendar day, so a row for today is listed.
        ExecuteSQLDs(ds, "select txndt from staahinvstop where datediff(d,getdate(),txndt) >= 0 order by txndt", "1", 10000000, 0, "org")
        DGV1.DataSource = ds.Tables("1")
        DGV1.Columns("txndt").DefaultCellStyle.Format = "dd MMM yyyy"
    End Sub

    Private Sub ButtonPRocess_Click(sender As Object, e As EventArgs) Handles ButtonPRocess.Click
        ' Compared by whole days, so a start of today passes; a start of yesterday gives -1 and
        ' nothing is written.
        If DateDiff(DateInterval.Day, Today, ActiveDPNet1.DP1.Value) < 0 Then
            MsgBox("Enter a furture period for update")
            Exit Sub
        End If
        Dim tdate As Date
        tdate = ActiveDPNet1.DP1.Value
        ' The range includes DP2 itself; if DP2 is before DP1 the first check exits, yet the grid
        ' refresh and success message still follow.
        Do
            If DateDiff(DateInterval.Day, tdate, ActiveDPNet1.DP2.Value) < 0 Then
                Exit Do
            End If
            ' Both tables are matched by day, not time, with the date written into the SQL as dd
            ' MMM yyyy text; the stop row is added only when no matching one exists.
            ExecuteSQL("if not exists (select * from staahinvstop where status='' and datediff(d,txndt,'" & FormatDate(tdate, "dd MMM yyyy") & "') = 0) insert into staahinvstop (txndt) values ('" & FormatDate(tdate, "dd MMM yyyy") & "') if exists (select * from staahinv where datediff(d,txndt,'" & FormatDate(tdate, "dd MMM yyyy") & "') = 0) delete from staahinv where datediff(d,txndt,'" & FormatDate(tdate, "dd MMM yyyy") & "')=0", 0, 999999999, "org")
            tdate = tdate.AddDays(1)
        Loop
        BRefresh()
        MsgBox("Data Updated Successfully")


    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()

    End Sub

    Private Sub Frm_StaahInvStop_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close means the form cannot be shown again after closing.
        Me.Dispose()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        BRefresh()

    End Sub

    Private Sub Frm_StaahInvStop_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BRefresh()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If DateDiff(DateInterval.Day, Today, ActiveDPNet1.DP1.Value) < 0 Then
            MsgBox("Enter a furture period for update")
            Exit Sub
        End If
        Dim tdate As Date
        tdate = ActiveDPNet1.DP1.Value
        Do
            If DateDiff(DateInterval.Day, tdate, ActiveDPNet1.DP2.Value) < 0 Then
                Exit Do
            End If
            ' Every stop row for the day is deleted, and a staahinv row is added only if that day
            ' has none.
            ExecuteSQL("if exists (select * from staahinvstop where datediff(d,txndt,'" & FormatDate(tdate, "dd MMM yyyy") & "') = 0) delete from staahinvstop where datediff(d,txndt,'" & FormatDate(tdate, "dd MMM yyyy") & "') = 0  if not exists (select * from staahinv where datediff(d,txndt,'" & FormatDate(tdate, "dd MMM yyyy") & "') = 0) insert into staahinv (txndt) values ('" & FormatDate(tdate, "dd MMM yyyy") & "')", 0, 999999999, "org")
            tdate = tdate.AddDays(1)
        Loop
        BRefresh()
        MsgBox("Zero STOCK Maintance cancelled" & vbCr & "." & vbCr & "and" & vbCr & "." & vbCr & "Inventory updated to Channel Manager" & vbCr & "." & vbCr & "Successfully")
    End Sub
End Class
