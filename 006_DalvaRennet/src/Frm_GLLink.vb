''' <summary>
''' The accounts menu's name for the account linker (Frm_Linker).
''' </summary>
Public Class Frm_GLLink
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
