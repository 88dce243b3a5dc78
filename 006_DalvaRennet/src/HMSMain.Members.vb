Partial Public Class HMSMain
    Sub Starttimers(ByVal Start As Boolean)
        Timer1.Enabled = Start
        Timer3.Enabled = Start
    End Sub
End Class
