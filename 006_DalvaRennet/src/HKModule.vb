' Wraps single-row lookups: a guest's trimmed name, and the lrate output of procedure spltp for a
' rent and a date. CompareNettRent calls the second lookup twice.
Option Compare Text
Imports System.Data.SqlClient

Module HKModule
    Public Function GetGuestName(ByVal Gno As Integer) As String
        Dim DR As DataRow = GetDRParams("select name from guest where gno=@gno", New SqlParameter("@gno", Gno))
        ' No matching guest gives an empty string.
        If IsNothing(DR) Then Return ""
        Return GiveNull(DR("name"), "").ToString.Trim
    End Function

    Public Function GetLTRate(ByVal Rent As Decimal, ByVal LTDate As Date) As Decimal
        ' isnull turns a null @lrate into 0. A missing row also returns 0.
        Dim DR As DataRow = GetDRParams("set nocount on declare @lrate money declare @ltamt money exec spltp @rent,@ltdt,@ltamt out,0,0,@rent,1,0,0,1,@lrate out set nocount off select lrate=isnull(@lrate,0)", _
            New SqlParameter("@rent", Rent), New SqlParameter("@ltdt", LTDate))
        If IsNothing(DR) Then Return 0
        Return DR("lrate")
    End Function

    Public Function CompareNettRent(ByVal MedRent As Decimal, ByVal NettRent As Decimal, ByVal LTDate As Date) As Integer
        ' Returns 1 only when the two rents give different rates. Different rents with equal rates
        ' return 0.
        If GetLTRate(MedRent, LTDate) <> GetLTRate(NettRent, LTDate) Then Return 1
        Return 0
    End Function
End Module
