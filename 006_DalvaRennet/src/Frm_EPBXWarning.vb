''' <summary>
''' Shows a warning that tries to play a sound on every Timer1 tick and closes from Button1,
''' disposing itself once closed.
''' </summary>
Public Class Frm_EPBXWarning
    Private Sub Frm_EPBXWarning_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_EPBXWarning_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Frm_EPBXWarning_Load_1(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            ' The path is rooted at the current drive, not the program folder; load or play errors
            ' are swallowed, so ticking continues.
            Using player As New System.Media.SoundPlayer("\wavs\aah.wav")
                player.Play()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Raises FormClosed, which disposes the form.
        Me.Close()
    End Sub
End Class
