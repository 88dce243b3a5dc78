''' <summary>
''' Declares a class whose body defines no members or behaviour.
''' </summary>
Public Class TBNumeric

End Class
