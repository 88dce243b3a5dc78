Partial Public Class Frm_TouchSearch
    Function FindLVSubItem(ByVal Value As String, ByVal LV As ListView, ByVal SubItemNo As Integer) As Integer
        For I As Integer = 0 To LV.Items.Count - 1
            If LV.Items(I).SubItems.Count > SubItemNo AndAlso LV.Items(I).SubItems(SubItemNo).Text.Trim = Value.Trim Then Return I
        Next
        Return -1
    End Function
End Class
