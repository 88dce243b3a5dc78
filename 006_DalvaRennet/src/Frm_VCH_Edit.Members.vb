Imports System.Data.SqlClient

Partial Public Class Frm_VCH_Edit
    Sub CheckTB(ByVal FY As Integer, ByVal GRNO As Integer)
        Dim DR As DataRow = GetDRParams("select diff=isnull(sum(case when amttyp='D' then amt else -amt end),0) from vouchers where fy=@fy and grno=@grno", _
            New SqlParameter("@fy", FY), New SqlParameter("@grno", GRNO))
        If Not IsNothing(DR) AndAlso DR("diff") <> 0 Then MsgBox("Voucher GR No. " & GRNO & " does not tally. Difference : " & Format(DR("diff"), "#0.00"), MsgBoxStyle.Critical)
    End Sub
End Class
