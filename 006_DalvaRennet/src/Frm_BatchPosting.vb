' Runs the stored procedure spchnno over a date range for each outlet the current user may use.
' PostAll selects the outlets with serviceno 11, outlettype 1 and permission 'Y' for this user. It
' then runs the procedure once per outlet on one open connection. The button reports the number of
' outlets, or the error message.
Imports System.Data.SqlClient
Public Class Frm_BatchPosting
    Private Sub Frm_BatchPosting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = DateSerial(Year(Today), Month(Today), 1)
        ActiveDPNet1.DP2.Value = Today
        ButtonShow.Text = "&Post"
    End Sub

    ''' <summary>
    ''' Renumbers the bills of the period (spchnno) in every outlet the user may bill, one outlet
    ''' after the other, and returns how many outlets were done.
    ''' </summary>
    Public Function PostAll() As Integer
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select ocode from co_rest_ol where ocode in (select outlet from servicepermission where userno=@userno and outlettype=1 and permission='Y' and serviceno=11) order by ocode", CN)
            DA.SelectCommand.Parameters.AddWithValue("@userno", User.Number)
            ' Fill opens and closes the connection on its own, so the explicit Open below is for
            ' the procedure calls.
            DA.Fill(DT)
            CN.Open()
            For Each R As DataRow In DT.Rows
                Dim CMD As New SqlCommand("exec spchnno @outlet,@d1,@d2,1,@daily,@current", CN)
                CMD.Parameters.AddWithValue("@outlet", R("ocode"))
                CMD.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
                CMD.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
                ' CheckState converts to 0 for Unchecked, 1 for Checked and 2 for Indeterminate.
                CMD.Parameters.AddWithValue("@daily", CInt(CheckBoxDaily.CheckState))
                ' @current is 1 only when the end date is today. For example, an end date of
                ' yesterday gives DateDiff 1 and @current 0.
                CMD.Parameters.AddWithValue("@current", IIf(DateDiff(DateInterval.Day, ActiveDPNet1.DP2.Value, Now) = 0, 1, 0))
                CMD.ExecuteNonQuery()
            Next
        End Using
        ' An exception in one outlet ends the loop, and the outlets before it have already run.
        Return DT.Rows.Count
    End Function

    Private Sub ButtonShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShow.Click
        ' Any exception is caught, so the cursor is always put back afterwards.
        Cursor = Cursors.WaitCursor
        Try
            MsgBox(PostAll() & " outlet(s) done")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_BatchPosting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
