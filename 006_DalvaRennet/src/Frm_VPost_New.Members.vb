Imports System.Data.SqlClient

Partial Public Class Frm_VPost_New
    ReadOnly Property PowerBrainSqlServer() As String
        Get
            Return GetCatelog("Frm_PowerBrain", 1, 1)
        End Get
    End Property

    Sub PrintVou(ByVal GRNO As Integer, ByVal FY As Integer, ByVal VouDate As Date, ByVal Opt As Integer)
        Dim VDT As New DataTable
        Using da As New SqlDataAdapter("select vouchers.*,glprimld.cgp_desc from vouchers left join glprimld on glprimld.company=vouchers.company and glprimld.cgp_actno=vouchers.actnum and glprimld.fy=vouchers.fy where vouchers.fy=@fy and vouchers.grno=@grno order by vouchers.txnno", CnString)
            da.SelectCommand.Parameters.AddWithValue("@fy", FY)
            da.SelectCommand.Parameters.AddWithValue("@grno", GRNO)
            da.Fill(VDT)
        End Using
        With G_Cry
            .CryNo = 41
            .CryCompany = m_Company
            .CryFy = FY
            .CryPara1 = "Voucher GR No. " & GRNO & " Dt. " & FormatDate(VouDate, "dd MMM yyyy")
            .CryPara2 = VDT
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
