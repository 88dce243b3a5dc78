Option Compare Text

Partial Public Module Module1
    ''' <summary>
    ''' The licence text is not decoded here, so no hotel name comes back and the name check in
    ''' Main2 never passes.
    ''' </summary>
    Public Function COLLECT2(ByVal LicenseText As String, ByVal Mode As Integer) As String
        Return ""
    End Function

    ''' <summary>
    ''' The allowed computer counts come only from a decoded licence; without one both stay 0.
    ''' </summary>
    Public Sub GetAllowed()
        G_Allowed = 0
        G_AllowedatServer = 0
    End Sub

    ''' <summary>
    ''' m_KILLDate is set only from a decoded licence or trial, so an unset date has expired and
    ''' the program ends here. Mode 1 is the trial.
    ''' </summary>
    Public Sub ChkSpTbPh(ByVal Mode As Integer)
        If m_KILLDate < Today Then
            MsgBox(IIf(Mode = 1, "Trial Period", "License Period") & " is over" & Chr(13) & "Contact JalleLin Software (India)")
            End
        End If
    End Sub
End Module
