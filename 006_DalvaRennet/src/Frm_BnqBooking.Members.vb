Partial Public Class Frm_BnqBooking
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim Started As Boolean
End Class
