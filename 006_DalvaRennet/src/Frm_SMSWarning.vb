''' <summary>
''' Plays a warning sound on each Timer1 tick until Button1 closes the form, ignoring any failure to
''' load or play the file so the timer keeps going.
''' </summary>
Public Class Frm_SMSWarning
    Private Sub Frm_SMSWarning_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Using player As New System.Media.SoundPlayer("\wavs\aah.wav")
                player.Play()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
