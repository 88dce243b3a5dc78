' Lets the user pick a date for a picker on another form chosen by G_VPDateForm: 1 for petty cash,
' 3 for cash book, anything else for the voucher posting form. Load copies that picker's range and
' value, and OK writes the date back and also stores it in VP_Date.
Option Compare Text

Public Class Frm_VDate
    Dim DTP As DateTimePicker

    Private Sub Frm_VDate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_VDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case G_VPDateForm
            Case 1 : DTP = Frm_PettyCash_New.DateTimePicker1
            Case 3 : DTP = Frm_CashBook.DateTimePicker1
            Case Else : DTP = Frm_VPost_New.DateTimePicker1
        End Select
        ' The range is copied before the value, so the value lands inside the caller's limits.
        DateTimePicker1.MinDate = DTP.MinDate
        DateTimePicker1.MaxDate = DTP.MaxDate
        DateTimePicker1.Value = DTP.Value
        Me.ActiveControl = DateTimePicker1
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        DTP.Value = DateTimePicker1.Value
        VP_Date = DateTimePicker1.Value
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        ' Enter confirms, as OK does.
        If e.KeyCode = Keys.Enter Then ButtonOK_Click(sender, e)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
