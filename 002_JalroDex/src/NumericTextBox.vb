Imports System.Windows.Forms
Public Class NumericTextBox
    Inherits TextBox

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Function PreProcessMessage(ByRef msg As Message) As Boolean
        ' Character message for the numeric keypad period.
        If msg.Msg = 258 Then
            ' Only a period with this exact LParam is changed; a period from any other key source
            ' passes unchanged.
            If msg.WParam.Equals(New IntPtr(46)) AndAlso msg.LParam.Equals(New IntPtr(5439489)) Then
                ' Turn it into a comma where the culture uses a comma as decimal separator.
                If System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "," Then
                    ' WParam and LParam are replaced together; 44 is the comma character.
                    msg.WParam = New IntPtr(44)
                    msg.LParam = New IntPtr(3342337)
                End If
            End If
        End If
        Return MyBase.PreProcessMessage(msg)
    End Function

End Class
