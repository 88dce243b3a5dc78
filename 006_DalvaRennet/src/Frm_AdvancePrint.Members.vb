Imports System.Data.SqlClient

Partial Public Class Frm_AdvancePrint
    Function GETLIC1(ByVal Company As Integer) As String
        Dim DR As DataRow = GetDRParams("select lic1=dbo.getlic1(@company,getdate())", New SqlParameter("@company", Company))
        If IsNothing(DR) Then Return ""
        Return GiveNull(DR("lic1"), "").ToString.Trim
    End Function
End Class
