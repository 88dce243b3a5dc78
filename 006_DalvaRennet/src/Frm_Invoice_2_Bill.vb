''' <summary>
''' Shows the invoice chosen in the shared G_BCtrlno with its client and amount, then turns it into
''' a bill on a chosen date. G_BCtrlno must be set before the form loads.
''' </summary>
Public Class Frm_Invoice_2_Bill

    Private Sub ButtonGenerate_Click(sender As Object, e As EventArgs) Handles ButtonGenerate.Click
        Try

            ' The picked date follows the invoice number as quoted text in dd MMM yyyy form.
            ExecuteSQL("exec invoice_2_bill " & G_BCtrlno & ",'" & Format(DateTimePicker1.Value, "dd MMM yyyy") & "'", 0, 999999999, "org")
            Frm_InvoiceShow.MAkeDGV()
            MsgBox("Bill Created Successfully")
            Me.Close()
        Catch ex As Exception
            ' On any failure the form stays open, so the user can retry.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_Invoice_2_Bill_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Invoice_2_Bill_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim drInv As DataRow = GetDR("select * from invoice where ctrlno=" & G_BCtrlno, 0, 1000000)
        ' The client is found through the invoice row's custid, so the invoice must load first.
        Dim drClient As DataRow = GetDR("select * from clients where ctrlno=" & drInv("custid").ToString, 0, 1000000)

        Label2.Text = "Client : " & drClient("name").ToString
        Label3.Text = "Invoice No. and Date : " & drInv("ctrlno").ToString & " " & Format(drInv("txndt"), "dd MMM yyyy")
        Label4.Text = "Invoice Amount : " & Format(drInv("amount"), "#0.00")
    End Sub
End Class
