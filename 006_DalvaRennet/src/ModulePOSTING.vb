' Financial-year lookups and a balance formatter for posting. GetFY takes the company's latest
' finyear row starting on or before the date. It returns 0 when the date lies past that year's
' end, which EofyFY puts one year after BOFYFY's start, less one second. ChkDate builds on GetFY.
Option Compare Text
Imports System.Data.SqlClient

Module ModulePOSTING
    Public Function GetFY(ByVal Company As Integer, ByVal TxnDate As Date, Optional ByVal CGroup As String = "") As Integer
        Dim DR As DataRow = GetDRParams("select top 1 fy from finyear where company=@company and [date]<=@txndate order by [date] desc", _
            New SqlParameter("@company", Company), New SqlParameter("@txndate", TxnDate.Date))
        If IsNothing(DR) Then Return 0
        ' Example: a year starting on day S ends one second before S plus one year, so a date on
        ' or after that anniversary gets 0 unless a later year row exists.
        If TxnDate > EofyFY(DR("fy")) Then Return 0
        Return DR("fy")
    End Function

    Public Function BOFYFY(ByVal FY As Integer) As Date
        Dim DR As DataRow = GetDRParams("select [date] from finyear where fy=@fy", New SqlParameter("@fy", FY))
        ' An unknown FY falls back to BOFY(Today); the row is matched by fy alone, without
        ' company.
        If IsNothing(DR) Then Return BOFY(Today)
        Return CDate(DR("date")).Date
    End Function

    Public Function EofyFY(ByVal FY As Integer) As Date
        Return BOFYFY(FY).AddYears(1).AddSeconds(-1)
    End Function

    ' A date of the year is refused up to the year's block date (finyear.blockdate, set by Frm_BlockFY).
    Public Function ChkDate(ByVal TxnDate As Date, ByVal Company As Integer, ByVal FY As Integer) As Boolean
        Dim DR As DataRow = GetDRParams("select blockdate from finyear where company=@company and fy=@fy", New SqlParameter("@company", Company), New SqlParameter("@fy", FY))
        If Not IsNothing(DR) AndAlso Not IsDBNull(DR("blockdate")) AndAlso TxnDate.Date <= CDate(DR("blockdate")).Date Then Return False
        ' Past the block date, the date must also fall in year FY itself, so a date from another
        ' year is refused.
        Return GetFY(Company, TxnDate) = FY
    End Function

    ''' <summary>
    ''' Negative amounts are shown as Dr, zero and positive as Cr. Example: -250 at width 10 gives "
    ''' 250.00 Dr".
    ''' </summary>
    Public Function PUTBAL(ByVal Amount As Object, ByVal Width As Integer, Optional ByVal Opt1 As Integer = 0, Optional ByVal Opt2 As Integer = 0) As String
        Dim Amt As Decimal = CDec(GiveNull(Amount, 0))
        Return Format(Math.Abs(Amt), "#0.00").PadLeft(Width) & " " & IIf(Amt < 0, "Dr", "Cr")
    End Function
End Module
