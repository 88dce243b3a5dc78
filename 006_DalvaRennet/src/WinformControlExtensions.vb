' Extensions that flatten a form or control's whole control tree into one list, depth-first, with
' each control followed by its descendants.
Imports System.Runtime.CompilerServices

Public Module WinformControlExtensions
    <Extension()>
    Public Function FindAllChildren(ByRef StartingContainer As Form) As List(Of Control)
        Dim tReturn As List(Of Control) = New List(Of Control)
        For Each c As Control In StartingContainer.Controls
            tReturn.Add(c)
            If c.HasChildren Then tReturn.AddRange(FindAllChildren(c))
        Next
        Return tReturn
    End Function
    <Extension()>
    Public Function FindAllChildren(ByRef StartingContainer As Control) As List(Of Control)
        ' A leaf returns Nothing, not an empty list; the recursive calls avoid this by checking
        ' HasChildren first.
        If Not StartingContainer.HasChildren Then Return Nothing
        Dim tReturn As List(Of Control) = New List(Of Control)
        For Each c As Control In StartingContainer.Controls
            tReturn.Add(c)
            If c.HasChildren Then tReturn.AddRange(FindAllChildren(c))
        Next
        Return tReturn
    End Function
End Module
