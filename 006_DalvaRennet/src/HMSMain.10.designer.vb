Partial Class HMSMain
    Inherits System.Windows.Forms.Form

End Class
