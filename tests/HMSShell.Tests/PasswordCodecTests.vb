Imports Xunit
Imports HMS_Shell.net

Public Class PasswordCodecTests

    ' Frm_ChangePW.vb stores a password as DUMP(PWFORTR(pw, user)) and reads it back with FINDPW(user, UNDUMP(stored)).
    <Fact>
    Public Sub StoredPasswordDecodesBackWithItsUser()
        Dim Codec As New PasswordCodec
        Dim Stored As String = Codec.DUMP(Codec.PWFORTR("Secret 42", "ADMIN"))
        Assert.NotEqual("Secret 42", Stored)
        Assert.Equal("Secret 42", Codec.FINDPW("ADMIN", Codec.UNDUMP(Stored)))
    End Sub

    <Fact>
    Public Sub StoredPasswordDoesNotDecodeWithAnotherUser()
        Dim Codec As New PasswordCodec
        Dim Stored As String = Codec.DUMP(Codec.PWFORTR("Secret 42", "ADMIN"))
        Assert.NotEqual("Secret 42", Codec.FINDPW("CASHIER", Codec.UNDUMP(Stored)))
    End Sub

End Class
