Partial Class Frm_KOT_Final
    Inherits System.Windows.Forms.Form

End Class
