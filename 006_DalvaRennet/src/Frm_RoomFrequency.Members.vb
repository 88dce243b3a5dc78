Imports System.Data.SqlClient

Partial Public Class Frm_RoomFrequency
    Sub ARRExistRoom(ByVal TName As String, ByVal UptoDate As Date)
        DROPfile(TName)
        ExecuteSQLWithParams("select rno,rent,discount,txndt=@txndt into " & TName & " from guest where gno in (select gno from room where gno<>0)", _
            New SqlParameter("@txndt", IIf(UptoDate = Nothing, Today, UptoDate)))
        TempTables(TName)
    End Sub
End Class
