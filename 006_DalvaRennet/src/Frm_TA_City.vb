' The travel desk's cities, by which its hotels, rate periods and rent settings are listed, in the layout and with
' the work of Frm_Nationality.
Public Class Frm_TA_City
    Inherits Frm_Nationality

    Public Sub New()
        Me.Text = "City - Master"
        LabelName.Text = "City"
    End Sub

    Protected Overrides ReadOnly Property ListTable As String
        Get
            Return "ta_city"
        End Get
    End Property

    Protected Overrides ReadOnly Property ListColumn As String
        Get
            Return "cityname"
        End Get
    End Property

    Protected Overrides ReadOnly Property Caption As String
        Get
            Return "City"
        End Get
    End Property
End Class
