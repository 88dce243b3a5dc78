''' <summary>
''' Compares ListView items on one column: as numbers when both are numbers, else as text.
''' SortOrder.None (a first click in SortLVEvent) sorts ascending; the next order it passes,
''' Ascending, switches to the reverse.
''' </summary>
Public Class SortLV
    Implements IComparer

    Dim m_Column As Integer
    Dim m_Order As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        m_Column = column
        m_Order = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim S1 As String = CellText(x)
        Dim S2 As String = CellText(y)
        Dim Result As Integer
        If IsNumeric(S1) And IsNumeric(S2) Then
            Result = CDbl(S1).CompareTo(CDbl(S2))
        Else
            Result = String.Compare(S1, S2, True)
        End If
        If m_Order = SortOrder.None Then Return Result
        Return -Result
    End Function

    Private Function CellText(ByVal item As Object) As String
        Dim LVI As ListViewItem = item
        If m_Column < LVI.SubItems.Count Then Return LVI.SubItems(m_Column).Text
        Return ""
    End Function

End Class
