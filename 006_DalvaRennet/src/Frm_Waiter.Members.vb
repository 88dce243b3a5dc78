Partial Public Class Frm_Waiter
    Sub SetCase(ByVal TB As TextBoxBase)
        If TB.Text = TB.Text.ToUpper Then Exit Sub
        Dim Pos As Integer = TB.SelectionStart
        TB.Text = TB.Text.ToUpper
        TB.SelectionStart = Pos
    End Sub
End Class
