' Shows, read-only, the no-show charges recorded for the reservation in G_RS_CtrlNo. A header
' gives the guest name and stay dates, and the grid lists its sptbrs_noshow rows.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ResNSList

    Private Sub Frm_ResNSList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select sptbrs.name,sptbrs.arrivaldate,sptbrs.departuredate,sptbrs.advancerecd,sptbrs.advanceadjd,sptbrs.refundamount from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        If Not IsNothing(DR) Then LabelGuest.Text = "Reservation No. " & G_RS_CtrlNo & " : " & Trim(GiveNull(DR("name"), "")) & "   Arrival " & FormatDate(DR("arrivaldate"), "dd/MM/yy") & "   Departure " & FormatDate(DR("departuredate"), "dd/MM/yy")
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' The date is text in SQL Server style 103 (dd/mm/yyyy) and the amount is text too.
            ' The stored mop number passes through dbo.advancemop for display. Rows are ordered by
            ' the full txndt, not by the text date.
            Dim DA As New SqlDataAdapter("select [Date]=convert(varchar(20),txndt,103),[Amount]=convert(varchar(20),amount),[Mode]=dbo.advancemop(mop),[Reason]=reason,[User]=usernm from sptbrs_noshow where ctrlno=@ctrlno order by txndt", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@ctrlno", CInt(G_RS_CtrlNo))
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ResNSList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
