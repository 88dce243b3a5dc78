' Property classes shaped to hold a status reply: an integer status code, a response block of
' acknowledgement, Irn, signed invoice and QR, and e-way bill fields, and an info list whose
' entries pair a code with error code and message pairs; Infodtls stays Object on both root types,
' so readers must check its runtime shape before use.
Partial Module Module4

    Public Class ResponseData
        Public Property AckNo As String
        Public Property AckDt As String
        Public Property Irn As String
        Public Property SignedInvoice As String
        Public Property SignedQrCode As String
        Public Property Status As String
        Public Property JwtIssuer As String
        Public Property EwbNo As String
        Public Property EwbDt As String
        Public Property EwbValidTill As String
        Public Property Remarks As String
    End Class

    Public Class Desc
        Public Property ErrorCode As String
        Public Property ErrorMessage As String
    End Class

    Public Class Infodtl(Of INFODTL)
        Public Property InfCd As String
        Public Property Desc As List(Of Desc)
    End Class

    Public Class RootObject
        Public Property Status_cd As Integer
        Public Property Response_data As ResponseData
        Public Property Infodtls As Object ' שנה ל-Object כדי לאפשר מערך ריק
    End Class


    Public Class Root
        Public Property Status_cd As Integer
        Public Property Response_data As Response_Data
        Public Property Infodtls As Object
    End Class

End Module
