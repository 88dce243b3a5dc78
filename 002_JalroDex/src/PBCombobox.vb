' Owner-draws a drop-down-list combo box with autocomplete drawn from its list items. Each item is
' painted in a colour chosen from the control's focus and the item's draw state. Its text comes
' from the DisplayMember field of a bound DataRowView, falling back to the item as a string.
Imports System.Drawing.Text
Imports System.ComponentModel

Public Class PBCombobox

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.DrawMode = DrawMode.OwnerDrawFixed
        Me.AutoCompleteSource = AutoCompleteSource.ListItems
        Me.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.DropDownStyle = ComboBoxStyle.DropDownList

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's own parameterless constructor, so the draw mode and list
        ' settings are applied here too.
        MyClass.New()
        If Not container Is Nothing Then
            container.Add(Me)
        End If
    End Sub

    Private Sub PBCombobox_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Me.DrawItem
        Dim Brush As Brush
        Dim TheText As Brush
        Dim k As Integer = e.Index
        If e.Index = -1 Then Exit Sub
        Dim cbo As ComboBox = sender
        e.DrawBackground()
        Brush = New SolidBrush(Color.White) ' Background color
        TheText = Brushes.Black 'Color of text'
        ' When the control is focused, the edit portion is cyan and a selected list item is steel
        ' blue with white text, while other items keep the white set above; when it is unfocused,
        ' every item is white.
        If cbo.Focused Then
            If (e.State And DrawItemState.ComboBoxEdit) = DrawItemState.ComboBoxEdit Then
                Brush.Dispose()
                Brush = New SolidBrush(Color.Cyan)
                TheText = Brushes.Black
            ElseIf (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                Brush.Dispose()
                Brush = New SolidBrush(Color.SteelBlue)
                TheText = Brushes.White
            End If
        Else
            Brush.Dispose()
            Brush = New SolidBrush(Color.White)
            TheText = Brushes.Black
        End If


        'Draw the rectangle
        e.Graphics.FillRectangle(Brush, _
                                        e.Bounds.Left, _
                                        e.Bounds.Top, _
                                        e.Bounds.Width, _
                                        e.Bounds.Height)
        Brush.Dispose()
        ' Items from data binding are DataRowView rows; for other items the cast throws and the
        ' inner attempt draws them as strings, and if that also fails the item is left blank.
        Try
            'Draw the Item
            e.Graphics.DrawString(CType(cbo.Items.Item(e.Index),  _
                                                System.Data.DataRowView). _
                                                Item(cbo.DisplayMember).ToString(), _
                                                cbo.Font, TheText, New PointF(e.Bounds.X, e.Bounds.Y))
        Catch ex As Exception
            Try
                e.Graphics.DrawString(CStr(cbo.Items.Item(e.Index)), _
                                        cbo.Font, Brushes.Black, New PointF(e.Bounds.X, e.Bounds.Y))
            Catch Exce As Exception

            End Try
        End Try

    End Sub

End Class
