' Recalculates linked cells in row x of Grid1 after column ccol is edited, then refreshes totals
' through PuTTotal.
Option Compare Text
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports PowerReports
Partial Public Class Frm_StoreEditPurchase
    Inherits System.Windows.Forms.Form

    Const COLLUPERHU As Integer = 15

    Public Sub LC(ByVal x As Integer, ByVal ccol As Integer)
        Select Case ccol
            Case 2
                ' Skipped when the COLLUPERHU cell is zero; for example, 10 divided by 4 writes
                ' "2.5000" to cell 5.
                If Val(Grid1.Rows(x).Cells(COLLUPERHU).Value) <> 0 Then Grid1.Rows(x).Cells(5).Value = Format(Val(Grid1.Rows(x).Cells(3).Value) / Val(Grid1.Rows(x).Cells(COLLUPERHU).Value), "#0.0000")
            Case 4
                ' Reverses case 2 and rounds to a whole number, so 2.5 times 4 writes "10".
                Grid1.Rows(x).Cells(3).Value = Format(Math.Round(Val(Grid1.Rows(x).Cells(5).Value) * Grid1.Rows(x).Cells(COLLUPERHU).Value, 0), "#0")
            Case 7
                If Grid1.Rows(x).Cells(7).Value <> Val(Grid1.Rows(x).Cells(6).Value) Then MsgBox("Diff.in Rate")
        End Select
        ' Runs for every ccol, even unmatched ones.
        PuTTotal()
    End Sub

End Class
