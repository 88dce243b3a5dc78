' Lists the invoices in a date range with their client and amount, and opens the selected one in
' Frm_Invoice_2_Bill. The list is rebuilt on load, when the date control raises On_Changed and on
' Retrieve. A double-click does the same as the Bill button.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_InvoiceShow

    Private Sub Frm_InvoiceShow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = DateSerial(Today.Year, Today.Month, 1)
        ActiveDPNet1.DP2.Value = Today
        MAkeDGV()
    End Sub

    Public Sub MAkeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' ctrlno is selected twice: once as the hidden key and once as the shown Invoice No.
            ' The inner join leaves out invoices with no matching client. Style 103 turns the date
            ' into dd/mm/yyyy text.
            Dim DA As New SqlDataAdapter("select invoice.ctrlno,[Invoice No]=invoice.ctrlno,[Date]=convert(varchar(20),invoice.txndt,103),[Client]=clients.name,[Amount]=invoice.amount from invoice join clients on clients.ctrlno=invoice.custid " & _
                "where datediff(d,@d1,invoice.txndt)>=0 and datediff(d,invoice.txndt,@d2)>=0 order by invoice.txndt,invoice.ctrlno", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
        DGV1.Columns("ctrlno").Visible = False
    End Sub

    Private Sub ActiveDPNet1_On_Changed(sender As Object, e As EventArgs) Handles ActiveDPNet1.On_Changed
        MAkeDGV()
    End Sub

    Private Sub ButtonRetrieve_Click(sender As Object, e As EventArgs) Handles ButtonRetrieve.Click
        MAkeDGV()
    End Sub

    Private Sub ButtonBill_Click(sender As Object, e As EventArgs) Handles ButtonBill.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' The selected row's key goes into G_BCtrlno before the dialog opens.
        G_BCtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        Frm_Invoice_2_Bill.ShowDialog()
    End Sub

    Private Sub DGV1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ButtonBill.PerformClick()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_InvoiceShow_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
