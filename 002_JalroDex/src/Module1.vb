' GiveNullLIB swaps a database null for the given default and passes other values through, while
' GetClientName reads the CLIENTNAME environment variable and gives Nothing when it is unset.
Imports System.Windows.Forms
Public Module Module1


    Public Function GiveNullLIB(ByVal Obj As Object, ByVal DefVal As Object) As Object
        If IsDBNull(Obj) Then
            GiveNullLIB = DefVal
        Else
            GiveNullLIB = Obj
        End If
    End Function


    Public Function GetClientName() As String
        Return Environment.GetEnvironmentVariable("CLIENTNAME")
    End Function

End Module
