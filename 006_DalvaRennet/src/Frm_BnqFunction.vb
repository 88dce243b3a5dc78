' The banquet's functions (the ftype of a booking), in the layout and with the work of Frm_BnqHall.
Public Class Frm_BnqFunction
    Inherits Frm_BnqHall

    Public Sub New()
        Me.Text = "Banquet Function - Master"
        LabelName.Text = "Function Name"
    End Sub

    Protected Overrides ReadOnly Property ListTable As String
        Get
            Return "banqfunction"
        End Get
    End Property

    Protected Overrides ReadOnly Property Caption As String
        Get
            Return "Function Name"
        End Get
    End Property

    Protected Overrides ReadOnly Property UsedBy As String
        Get
            Return "ftype"
        End Get
    End Property
End Class
