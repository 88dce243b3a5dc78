' Small lookups over outlets, waiters, companies and tax tables, all run as parameterized queries
' through GetDRParams, plus a few screen helpers. Each lookup turns a missing row into "" or
' zeros, with GiveNull supplying a fallback for null columns. GetServiceTax and GetServiceTaxName
' read the same kind of sttableno row by table name and date: one for amounts and rate, the other
' for the three names. CheckTB2 relies on GetFY to pick the year it checks.
Option Compare Text
Imports System.Data.SqlClient

Module ModuleKIT
    Public G_Cutter As Integer

    Public Function GETOLNAME(ByVal Outlet As Integer) As String
        Dim DR As DataRow = GetDRParams("select name from outlet where code=@code", New SqlParameter("@code", Outlet))
        If IsNothing(DR) Then Return ""
        Return GiveNull(DR("name"), "").ToString
    End Function

    Public Function GetWaiter(ByVal Wno As Object) As String
        Dim DR As DataRow = GetDRParams("select name from waiter where code=@code", New SqlParameter("@code", CInt(GiveNull(Wno, 0, 1))))
        If IsNothing(DR) Then Return ""
        Return GiveNull(DR("name"), "").ToString.Trim
    End Function

    Public Function BillPreFIx(ByVal Company As Integer, ByVal BillDate As Date) As String
        Dim DR As DataRow = GetDRParams("select billprefix from company where company=@company", New SqlParameter("@company", Company))
        If IsNothing(DR) Then Return ""
        Return GiveNull(DR("billprefix"), "").ToString.Trim
    End Function

    Public Function BillPreFIxOutlet(ByVal Outlet As Integer) As String
        Dim DR As DataRow = GetDRParams("select billprefix from outlet where code=@code", New SqlParameter("@code", Outlet))
        If IsNothing(DR) Then Return ""
        Return GiveNull(DR("billprefix"), "").ToString.Trim
    End Function

    ' The tax, cess and second cess on the amount, and in place 5 the tax's rate (the e-invoices' and service bills' GST %).
    Public Function GetServiceTax(ByVal TableName As String, ByVal Amount As Decimal, ByVal TxnDate As Date, ByVal STTableNo As Integer, Optional ByVal Opt1 As Integer = 0, Optional ByVal Opt2 As Integer = 0) As Object()
        ' Six slots: 0 is the tax, 1 and 2 the cesses, 5 the rate. Slots 3 and 4 always stay 0,
        ' and every slot stays 0 when no row matches.
        Dim ST() As Object = {0D, 0D, 0D, 0D, 0D, 0D}
        ' Only the table name is spliced into the text; the number, amount and date go as
        ' parameters. The slab is matched by Amount itself, and the time of day is dropped from
        ' the date.
        Dim R As DataRow = GetDRParams("select top 1 * from " & TableName & " where sttableno=@sttableno and @amount between samt and eamt and @txndate between sdt and edt", _
            New SqlParameter("@sttableno", STTableNo), New SqlParameter("@amount", Amount), New SqlParameter("@txndate", TxnDate.Date))
        If IsNothing(R) Then Return ST
        ' Effective rate is the rate less the discount percentage of it; a null discount counts as
        ' 0.
        Dim mSTR As Decimal = R("rate") - (R("rate") * GiveNull(R("discount"), 0, 1) / 100)
        ' Example: amount 1000 at rate 18 with no discount gives a tax of 180.00. With cessonwhat
        ' 1 and cess 10, the first cess is 10% of 180 = 18.00; with cessonwhat2 0 and cess2 1, the
        ' second is 1% of 1000 = 10.00. Each amount is rounded to 2 places.
        ST(0) = Math.Round(Amount * mSTR / 100, 2)
        ST(1) = Math.Round(IIf(GiveNull(R("cessonwhat"), 0, 1) = 1, ST(0), Amount) * GiveNull(R("cess"), 0, 1) / 100, 2)
        ST(2) = Math.Round(IIf(GiveNull(R("cessonwhat2"), 0, 1) = 1, ST(0), Amount) * GiveNull(R("cess2"), 0, 1) / 100, 2)
        ST(5) = mSTR
        Return ST
    End Function

    ''' <summary>
    ''' Returns the tax name and the two cess names, trimmed, or three "" when no row is in force on
    ''' the date.
    ''' </summary>
    Public Function GetServiceTaxName(ByVal TableName As String, ByVal STTableNo As Integer, ByVal TxnDate As Date) As String()
        Dim R As DataRow = GetDRParams("select top 1 * from " & TableName & " where sttableno=@sttableno and @txndate between sdt and edt", _
            New SqlParameter("@sttableno", STTableNo), New SqlParameter("@txndate", TxnDate.Date))
        If IsNothing(R) Then Return New String() {"", "", ""}
        Return New String() {GiveNull(R("taxname"), "").ToString.Trim, GiveNull(R("cessname"), "").ToString.Trim, GiveNull(R("cessname2"), "").ToString.Trim}
    End Function

    ''' <summary>
    ''' Shows a critical message and returns False when the outlet has no co_rest_ol row; otherwise
    ''' returns True.
    ''' </summary>
    Public Function CheckConfigforChannelBills(ByVal Outlet As Integer) As Boolean
        If IsNothing(GetDRParams("select ocode from co_rest_ol where ocode=@ocode", New SqlParameter("@ocode", Outlet))) Then
            MsgBox("The outlet " & GETOLNAME(Outlet).Trim & " is not linked to a company and channel. Please check the outlet settings", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    Public Function GetOutlets(ByVal Company As Integer) As String()
        ' Twelve slots, 0 to 11. Slot 0 stays "" and rows fill from slot 1; with top 10, slot 11
        ' is never filled.
        Dim Names(11) As String
        Dim DS As New DataSet
        For I As Integer = 0 To 11
            Names(I) = ""
        Next
        ' The outlets whose bills go on the room, as the check-out writes them into the bill lines' items: the restaurant's, Service B's, then the exchange's calls.
        Using da As New SqlDataAdapter("select top 10 name from (select 1 t,outlet.code o,outlet.name from outlet join co_rest_ol on co_rest_ol.ocode=outlet.code where co_rest_ol.cocode=@company " &
            "union all select 2,outlet,name from phoutlet where company=@company and outlet<>0 union all select 3,0,'TELEPHONE') a order by t,o", CnString)
            da.SelectCommand.Parameters.AddWithValue("@company", Company)
            da.Fill(DS, "ol")
        End Using
        ' The sort puts co_rest_ol outlets by code first, then phoutlet outlets by number, then
        ' TELEPHONE, so TELEPHONE drops out when the first two groups already give ten names.
        ' Example: 3 outlets and 2 phone outlets fill slots 1 to 5 and put TELEPHONE in slot 6.
        For I As Integer = 0 To DS.Tables("ol").Rows.Count - 1
            Names(I + 1) = GiveNull(DS.Tables("ol").Rows(I)("name"), "").ToString.Trim
        Next
        Return Names
    End Function

    ''' <summary>
    ''' Clears the combo box first, so repeat calls don't duplicate entries, then adds the distinct
    ''' non-empty card banks in sorted order.
    ''' </summary>
    Public Sub updateCrCards(ByVal CB As ComboBox)
        Dim DS As New DataSet
        ExecuteSQLDs(DS, "select distinct crbank from crcardhold where isnull(crbank,'')<>'' order by crbank", "crcards")
        CB.Items.Clear()
        For Each R As DataRow In DS.Tables("crcards").Rows
            CB.Items.Add(R("crbank").ToString.Trim)
        Next
    End Sub

    ''' <summary>
    ''' Does nothing when the GLCheck setting is 0. Otherwise it sums the glprimld balances of the
    ''' year GetFY gives company 1 for now. A nonzero total such as 150.5 is shown as "Difference :
    ''' 150.50".
    ''' </summary>
    Public Sub CheckTB2()
        If My.Settings.GLCheck = 0 Then Exit Sub
        Dim DR As DataRow = GetDRParams("select diff=isnull(sum(balance),0) from glprimld where fy=@fy", New SqlParameter("@fy", GetFY(1, Now)))
        If Not IsNothing(DR) AndAlso DR("diff") <> 0 Then MsgBox("Trial Balance does not tally. Difference : " & Format(DR("diff"), "#0.00"), MsgBoxStyle.Critical)
    End Sub
End Module
