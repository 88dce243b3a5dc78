Partial Public Class Frm_KitchenNEW
    Dim DS As New DataSet
    Dim m_RType As Short
    Dim m_Channel As Long
    Dim FirstTime As Boolean
    Dim Array1() As String
End Class
