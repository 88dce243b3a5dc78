''' <summary>
''' Draws a bar chart of the "Average Rent" column that Frm_AverageRent.ARRTable returns for the two
''' dates in ActiveDPNet1, which start at the first of this month and today. FillGraph stores the
''' table in DT and invalidates the picture box, and the Paint handler redraws from DT each time.
''' Bars are scaled to the largest value, and each is labelled with the day of its Date.
''' </summary>
Public Class Frm_ARRGraph
    Dim DT As DataTable

    Private Sub Frm_ARRGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = DateSerial(Year(Today), Month(Today), 1)
        ActiveDPNet1.DP2.Value = Today
        FillGraph()
    End Sub

    Public Sub FillGraph()
        DT = Frm_AverageRent.ARRTable(ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value)
        PictureBox1.Invalidate()
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If IsNothing(DT) OrElse DT.Rows.Count = 0 Then Exit Sub
        Dim Max As Decimal = 0
        For Each R As DataRow In DT.Rows
            If GiveNull(R("Average Rent"), 0, 0) > Max Then Max = R("Average Rent")
        Next
        ' An all-zero or empty series would divide by Max, so nothing is drawn. Otherwise, with H
        ' = 260 and Max = 4000, a value of 2000 gives a bar 130 high rising from the baseline at
        ' 20 + H.
        If Max = 0 Then Exit Sub
        Dim W As Single = (PictureBox1.Width - 20) / DT.Rows.Count
        Dim H As Single = PictureBox1.Height - 40
        For I As Integer = 0 To DT.Rows.Count - 1
            Dim BH As Single = GiveNull(DT.Rows(I)("Average Rent"), 0, 0) / Max * H
            e.Graphics.FillRectangle(Brushes.SteelBlue, 10 + I * W + 1, 20 + H - BH, Math.Max(W - 2, 1), BH)
            e.Graphics.DrawString(Format(DT.Rows(I)("Date"), "dd"), Me.Font, Brushes.Black, 10 + I * W, 22 + H)
        Next
        e.Graphics.DrawString("Max " & Format(Max, "#0.00"), Me.Font, Brushes.Black, 10, 2)
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        FillGraph()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ARRGraph_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
