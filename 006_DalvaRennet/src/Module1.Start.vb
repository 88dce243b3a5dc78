' Applies Windows Forms visual styles, marks the user as not logged in, takes an optional start
' window from the first argument, then runs Frm_Database.
Option Compare Text

Partial Public Module Module1
    Public StartWindow As String = "HMSMain"

    Public Sub Main(ByVal Args() As String)
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        User.Name = "Not Logged In" : User.Number = 0
        If Args.Length > 0 Then StartWindow = Args(0)
        Application.Run(Frm_Database)
    End Sub
End Module
