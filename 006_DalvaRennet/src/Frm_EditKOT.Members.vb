Partial Public Class Frm_EditKOT
    Sub SetText(ByVal TB As Object)
        CType(TB, TextBoxBase).SelectAll()
    End Sub

    Sub IniTText(ByVal TB As Control, ByVal KeyCode As Keys, ByVal DefaultValue As Object)
        If KeyCode = Keys.Delete Then TB.Text = DefaultValue
    End Sub
End Class
