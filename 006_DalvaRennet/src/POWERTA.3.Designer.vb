Partial Class PowerTA
    Inherits System.Windows.Forms.Form

End Class
