' The update button either shows GroupBox1 on the first tab with focus on ButtonGenerate when
' G_CloseImmediate is 1, or settles the bill.
Partial Public Class Frm_KOT_Final
    Inherits System.Windows.Forms.Form

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        If G_CloseImmediate = 1 Then
            GroupBox1.Visible = True
            TabControl1.SelectedIndex = 0
            ButtonGenerate.Focus()
        Else
            Me.Cursor = Cursors.WaitCursor
            BillSettle()
        End If
        ' Restores the cursor on both branches, after BillSettle returns.
        Me.Cursor = Cursors.Default
    End Sub
End Class
