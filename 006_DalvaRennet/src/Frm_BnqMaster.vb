' The banquet master (banqmaster: the banquets and their companies, which bookings name by bnqno), in the layout and
' with the work of Frm_Store.
Public Class Frm_BnqMaster
    Inherits Frm_Store

    Public Sub New()
        Me.Text = "Banquet Master"
        LabelStorename.Text = "Banquet Name"
    End Sub

    Protected Overrides ReadOnly Property ListTable As String
        Get
            Return "banqmaster"
        End Get
    End Property

    Protected Overrides ReadOnly Property KeyColumn As String
        Get
            Return "bnqno"
        End Get
    End Property

    Protected Overrides ReadOnly Property NameColumn As String
        Get
            Return "name"
        End Get
    End Property

    Protected Overrides ReadOnly Property Caption As String
        Get
            Return "Banquet Name"
        End Get
    End Property

    Protected Overrides ReadOnly Property UsedBy As String
        Get
            Return "banquet"
        End Get
    End Property
End Class
