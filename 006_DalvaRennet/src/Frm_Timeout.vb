''' <summary>
''' Edits the shared ConnectionTimeOut, shown on load. Enter or Update accepts a value of 15 or
''' more, stores it, passes it to SetCatelog with 1, and closes. Val reads "20s" as 20, and blank
''' text reads as 0, which is rejected and keeps the form open.
''' </summary>
Public Class Frm_Timeout

    Private Sub Frm_Timeout_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Timeout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TBTimeout.Text = ConnectionTimeOut
        Me.ActiveControl = TBTimeout
    End Sub

    Private Sub BUpdate()
        If Val(TBTimeout.Text) < 15 Then MsgBox("The timeout should be 15 seconds or more") : TBTimeout.Focus() : Exit Sub
        ConnectionTimeOut = Val(TBTimeout.Text)
        SetCatelog(Me, 1, ConnectionTimeOut)
        Me.Close()
    End Sub

    Private Sub TBTimeout_KeyDown(sender As Object, e As KeyEventArgs) Handles TBTimeout.KeyDown
        If e.KeyCode = Keys.Enter Then BUpdate()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
