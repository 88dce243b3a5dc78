Partial Public Class Frm_GST1Addon
    Sub SendWhatsapp(ByVal PhoneNo As String, ByVal Message As String)
        Try
            Process.Start("https://wa.me/" & ToNumericOnly(PhoneNo) & "?text=" & System.Web.HttpUtility.UrlEncode(Message))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
