''' <summary>
''' When the form loads, it reads serialno from the company row numbered 1 and opens the client
''' image upload page for it in the browser.
''' </summary>
Public Class Frm_ClientImageUpload

    Private Sub Frm_ClientImageUpload_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_ClientImageUpload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dr = GetDR("select *  from company where company=1", 0, 1000000)
        WebBrowser1.Navigate(MyHTTP & "clientimageupload.aspx?hotelno=" & dr("serialno"))
    End Sub
End Class
