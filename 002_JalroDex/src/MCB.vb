' Owner-draws each item of the list. A focused control fills every item cyan, while an unfocused
' one fills selected items with the highlight colour and other items with the window colour. Black
' text is then drawn at the item's top-left corner.
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Public Class MCB
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub MCB_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MyBase.DrawItem
        ' The index is negative when there is no item to draw.
        If e.Index < 0 Then
            Exit Sub
        End If
        Dim rect As Rectangle = e.Bounds
        If ((e.State And DrawItemState.Selected) <> 0) Then
            If (Me.Focused) Then
                e.Graphics.FillRectangle(Brushes.Cyan, rect)
            Else
                e.Graphics.FillRectangle(SystemBrushes.Highlight, rect)
            End If
        Else
            If (Me.Focused) Then
                e.Graphics.FillRectangle(Brushes.Cyan, rect)
            Else
                e.Graphics.FillRectangle(SystemBrushes.Window, rect)
            End If
        End If
        Dim objBrush As SolidBrush
        Dim objColor As Color = Color.Black
        objBrush = New SolidBrush(objColor)
        e.Graphics.DrawString(CType(Me.Items(e.Index), String), e.Font, objBrush, CType(e.Bounds.X, Single), CType(e.Bounds.Y, Single))
        objBrush.Dispose()
    End Sub
End Class
