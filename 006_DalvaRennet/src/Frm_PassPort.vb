' Shows one row of Frm_QCheckUNew.Grid2 as a list of column header and value, lets the user edit
' the values, and writes them back into the same row on Update. G_PPRow picks the row and must be
' set before the form opens.
Option Compare Text

Public Class Frm_PassPort

    Private Sub Frm_PassPort_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DGV1.Rows.Clear()
        With Frm_QCheckUNew.Grid2
            ' An out-of-range G_PPRow leaves the list empty.
            If G_PPRow < 0 Or G_PPRow >= .Rows.Count Then Exit Sub
            For I As Integer = 0 To .Columns.Count - 1
                DGV1.Rows.Add(.Columns(I).HeaderText, GiveNull(.Rows(G_PPRow).Cells(I).Value, ""))
            Next
        End With
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        DGV1.EndEdit()
        With Frm_QCheckUNew.Grid2
            For I As Integer = 0 To DGV1.Rows.Count - 1
                .Rows(G_PPRow).Cells(I).Value = GiveNull(DGV1.Rows(I).Cells(1).Value, "")
            Next
        End With
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_PassPort_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
