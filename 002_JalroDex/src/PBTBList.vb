Public Class PBTBList
    Inherits PBList

    Public GOTDATA As Boolean
    Dim SHLST As Boolean

    <System.ComponentModel.Description("Show the list box while picking")> _
    Public Property SHLSTBOX() As Boolean
        Get
            Return SHLST
        End Get
        Set(ByVal Value As Boolean)
            SHLST = Value
        End Set
    End Property

    Private Sub txtSelection_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelection.GotFocus
        If SHLSTBOX Then
            LSTWords.Visible = True
            LSTWords.BringToFront()
        End If
    End Sub

    ' PBList lays its own list out under the text box; a list the caller put on the form stays
    ' where the caller placed it.
    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
        Dim B As Rectangle = LSTWords.Bounds
        MyBase.OnSizeChanged(e)
        If LSTWords.Parent IsNot Me Then LSTWords.Bounds = B
    End Sub

End Class
