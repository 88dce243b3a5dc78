' Shows hourly room availability for the date held in Frm_ResAV.m_DT. The form fills its grid from
' the pbpga1_hourly stored procedure and replaces the column headers with four fixed labels.
Imports System.Data.SqlClient

Public Class Frm_ResHourly

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub Frm_ResHourly_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_ResHourly_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The title uses the short day/month/year form. The procedure call below passes the same
        ' date as day, short month name and four-digit year, inside single quotes in the exec
        ' text.
        Me.Text = "Hourly Availability as on " & FormatDate(Frm_ResAV.m_DT, "dd/MM/yy")
        Using Connection As New SqlConnection(CnString)
            Connection.Open()
            Dim DataAdapter1 As New SqlDataAdapter("exec pbpga1_hourly '" & FormatDate(Frm_ResAV.m_DT, "dd MMM yyyy") & "'", Connection)
            Dim DS As New DataSet
            ' The header labels are split on the pipe character, so the first label keeps a
            ' trailing space ("Time "). The loop below picks a label by column position, so the
            ' procedure must return no more than four columns or delim(ncount) goes out of range.
            Dim fullstr As String = "Time | " & "Continuing Rooms" & "|" & "Reserved Rooms" & "|" & "Available Rooms"
            Dim delim() As String = fullstr.Split("|")
            Dim tbName As String
            tbName = "dgv1"
            DataAdapter1.Fill(DS, tbName)
            DGV1.DataSource = DS.Tables(tbName)
            For ncount = 0 To DGV1.Columns.Count - 1
                DGV1.Columns(ncount).HeaderText = delim(ncount)
                DGV1.Columns(ncount).Width = 60
            Next
            Connection.Close()
        End Using
    End Sub
End Class
