''' <summary>
''' A small calculator form. The expression in TBExpr is evaluated by DataTable.Compute, with x or X
''' accepted as multiplication. Each result is shown formatted and added to the tape, and the raw
''' result is put back in the box so that the next calculation continues from it. Enter evaluates
''' and Escape closes. Any failure shows "Error" and leaves the expression untouched.
''' </summary>
Public Class Frm_CALC

    Private Sub Frm_CALC_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_CALC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ActiveControl = TBExpr
    End Sub

    Public Sub Calculate()
        Try
            Dim Result As Object = New DataTable().Compute(TBExpr.Text.Replace("x", "*").Replace("X", "*"), "")
            LabelResult.Text = Format(CDec(Result), "#,##0.00##")
            ListBoxTape.Items.Add(TBExpr.Text & " = " & LabelResult.Text)
            ' The raw decimal, not the grouped display, is written back so that Compute never sees
            ' thousands separators: 1200*3 shows 3,600.00 but leaves 3600 in the box.
            TBExpr.Text = CDec(Result).ToString
            TBExpr.SelectionStart = TBExpr.Text.Length
        Catch ex As Exception
            LabelResult.Text = "Error"
        End Try
    End Sub

    Private Sub TBExpr_KeyDown(sender As Object, e As KeyEventArgs) Handles TBExpr.KeyDown
        If e.KeyCode = Keys.Enter Then Calculate() : e.SuppressKeyPress = True
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ButtonEquals_Click(sender As Object, e As EventArgs) Handles ButtonEquals.Click
        Calculate()
    End Sub

    Private Sub ButtonClear_Click(sender As Object, e As EventArgs) Handles ButtonClear.Click
        TBExpr.Text = ""
        LabelResult.Text = ""
        ListBoxTape.Items.Clear()
        TBExpr.Focus()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
