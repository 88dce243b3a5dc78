''' <summary>
''' The GST final bill; the same layout and parameters as Cry_BrnoGSTalt, under the name Modulenew
''' builds it by.
''' </summary>
Public Class Cry_BrnoGST
    Inherits Cry_BrnoGSTalt

End Class
