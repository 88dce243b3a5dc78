' Shows a reservation's advances. A header gives the guest, the dates, and the received, adjusted
' and refunded totals from sptbrs; a grid lists each advance receipt from sptbrs_ad. Both read the
' reservation number from G_RS_CtrlNo, which must hold a number when the form loads.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ResAD

    Private Sub Frm_ResAD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select sptbrs.name,sptbrs.arrivaldate,sptbrs.departuredate,sptbrs.advancerecd,sptbrs.advanceadjd,sptbrs.refundamount from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        ' When no reservation row matches, both labels keep their designer text.
        If Not IsNothing(DR) Then LabelGuest.Text = "Reservation No. " & G_RS_CtrlNo & " : " & Trim(GiveNull(DR("name"), "")) & "   Arrival " & FormatDate(DR("arrivaldate"), "dd/MM/yy") & "   Departure " & FormatDate(DR("departuredate"), "dd/MM/yy")
        If Not IsNothing(DR) Then LabelTotal.Text = "Received " & Format(GiveNull(DR("advancerecd"), 0), "#0.00") & "   Adjusted " & Format(GiveNull(DR("advanceadjd"), 0), "#0.00") & "   Refunded " & Format(GiveNull(DR("refundamount"), 0), "#0.00")
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' Date is converted with style 103 to dd/mm/yyyy text and Amount to text, so the grid
            ' shows both as strings; receipts are listed in receipt-number order.
            Dim DA As New SqlDataAdapter("select [Receipt No]=receiptno,[Date]=convert(varchar(20),txndt,103),[Amount]=convert(varchar(20),amount),[Mode]=dbo.advancemop(mop),[Narration]=narration,[User]=usernm from sptbrs_ad where ctrlno=@ctrlno order by receiptno", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@ctrlno", CInt(G_RS_CtrlNo))
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ResAD_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
