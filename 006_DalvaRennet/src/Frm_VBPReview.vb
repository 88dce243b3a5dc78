''' <summary>
''' Shows PD2 in the preview control; Print sends that same PrintDocument to the printer and closes,
''' and Close just closes.
''' </summary>
Public Class Frm_VBPReview

    Private Sub Frm_VBPReview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PPC1.Document = PD2
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        PD2.Print()
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_VBPReview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
