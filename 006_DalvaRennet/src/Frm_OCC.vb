' Shows in dgv1 the guest rows whose check-in date (when CheckBox1 is ticked) or check-out date
' (when it is clear) falls on today. Button2 closes the form, and closing it disposes it.
Imports System.Data.SqlClient

Public Class Frm_occ
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Frm_occ_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_occ_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim sSQL As String
        If CheckBox1.Checked = True Then
            ' Today is inserted as a dd MMM yyyy literal, and datediff counts in days, so a zero
            ' difference matches any time on today's date.
            sSQL = "select * from guest where datediff(d,ci_date,'" & Format(Today, "dd MMM yyyy") & "')=0"
        Else
            sSQL = "select * from guest where datediff(d,co_date,'" & Format(Today, "dd MMM yyyy") & "')=0"

        End If
        Dim ds As New DataSet
        ModuleJALLELIN.ExecuteSQLDs(ds, sSQL, "1", 10000000, 0, "org")
        dgv1.DataSource = ds.Tables("1")
    End Sub
End Class
