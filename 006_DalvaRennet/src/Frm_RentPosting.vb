' Runs the posting procedure pbvc again for each bill in billhist1 dated within a chosen range,
' then reports how many were run. Load presets the range to the first of the current month through
' today.
Imports System.Data.SqlClient
Public Class Frm_RentPosting
    Private Sub Frm_RentPosting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = DateSerial(Year(Today), Month(Today), 1)
        ActiveDPNet1.DP2.Value = Today
        ' The ampersand makes Alt+P the button's access key.
        ButtonShow.Text = "&Post"
    End Sub

    ''' <summary>
    ''' Posts again (pbvc) the accounts of every room bill of the period and returns how many.
    ''' </summary>
    Public Function PostBills() As Integer
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' The two datediff tests keep bills dated from DP1 to DP2 inclusive, comparing whole
            ' days; bills are run in cno order.
            Dim DA As New SqlDataAdapter("select cno from billhist1 where datediff(d,@d1,txndt)>=0 and datediff(d,txndt,@d2)>=0 order by cno", CN)
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
            ' Fill opens and closes the connection by itself, so it is opened here only for the
            ' procedure calls.
            CN.Open()
            For Each R As DataRow In DT.Rows
                Dim CMD As New SqlCommand("exec pbvc @cno", CN)
                CMD.Parameters.AddWithValue("@cno", R("cno"))
                ' Each bill is a separate call with no transaction. If one throws, the loop stops
                ' and the bills already run stay posted.
                CMD.ExecuteNonQuery()
            Next
        End Using
        ' Reached only when every call succeeded, so the count equals the bills posted.
        Return DT.Rows.Count
    End Function

    Private Sub ButtonShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShow.Click
        Cursor = Cursors.WaitCursor
        Try
            MsgBox(PostBills() & " bill(s) posted")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Set after the Try so the cursor is restored even when posting fails.
        Cursor = Cursors.Default
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_RentPosting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
