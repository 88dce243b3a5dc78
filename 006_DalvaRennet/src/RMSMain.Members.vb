Imports System.Data.SqlClient

Partial Public Class RMSMain
    Sub doPrintTablet()
        Dim DS As New DataSet
        ExecuteSQLDs(DS, "select sqno from currentkotsqno where status='' order by sqno", "sqno")
        For Each R As DataRow In DS.Tables("sqno").Rows
            PrintKOTMulti(R("sqno"))
        Next
    End Sub

    Sub doPrintBillTablet()
        Dim DS As New DataSet
        ExecuteSQLDs(DS, "select distinct bno from currentkotbill where status=''", "bno")
        For Each R As DataRow In DS.Tables("bno").Rows
            PrintKit(R("bno"))
            ExecuteSQLWithParams("update currentkotbill set status='Y' where bno=@bno", New SqlParameter("@bno", R("bno")))
        Next
    End Sub
End Class
