''' <summary>
''' String values by key; keys are compared as their text, so 1 and "1" are the same key.
''' </summary>
Public Class ShortStringDictionary
    Inherits DictionaryBase

    Default Public Property Item(ByVal key As Object) As String
        Get
            Return CType(Dictionary(CStr(key)), String)
        End Get
        Set(ByVal value As String)
            Dictionary(CStr(key)) = value
        End Set
    End Property

    Public Sub Add(ByVal key As Object, ByVal value As String)
        Dictionary.Add(CStr(key), value)
    End Sub

    Public Function Contains(ByVal key As Object) As Boolean
        Return Dictionary.Contains(CStr(key))
    End Function

    Public Sub Remove(ByVal key As Object)
        Dictionary.Remove(CStr(key))
    End Sub

    Public Sub RemoveALL()
        Dictionary.Clear()
    End Sub

End Class
