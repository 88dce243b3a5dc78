' Queues single-letter commands for an exchange as rows in the creative table, and can also remove
' queued rows. Each link handler passes its letter to SetCreative, which checks the extension box,
' builds the insert or delete text, runs it through ExecuteSQL against "org", then reports the
' result in a message box. The hour and minute boxes filled on Load are read only for the "E"
' command. Option Compare Text applies to every letter test in the class.
Option Compare Text

Public Class Frm_Creative

#Region "Subs and Functions"
    ''' <summary>
    ''' Queues one command letter for the exchange in the creative table. "I" deletes the
    ''' extension's pending rows instead of queuing a row.
    ''' </summary>
    Sub SetCreative(MSG2 As String)
        ' Only the "K" branch fills Rs. Both of its selects load into it under the same table
        ' name.
        Dim Rs As New DataSet
        Try

            ' Every insert fills the alarm column, so commands other than "E" store "." as a
            ' placeholder time.
            Dim ssql As String, wakeup As String
            ' Option Compare Text makes this and the later letter tests case-insensitive. Only "E"
            ' carries a time, e.g. "07" and "30" give "07:30".
            If MSG2 = "E" Then
                ' The combo text is taken as it stands, so with both boxes empty the stored alarm
                ' is just ":".
                wakeup = ComboBox1.Text & ":" & ComboBox2.Text
            Else
                wakeup = "."
            End If

            ' "K" needs no extension because it queues for every extension.
            If Not (MSG2 = "K") And (Me.TbNumber1.Text = "") Then
                MsgBox("Extension number should not be blank")
                Exit Sub
            End If
            ' Each branch below sets MSG before the shared MsgBox, so that message reflects the
            ' path taken.
            Dim MSG As String
            ' "I" is the only letter that deletes; every other letter inserts.
            If Not (MSG2 = "I") Then
                If Not (MSG2 = "K") Then
                    ' Val reads the leading digits, so "101" gives 101 and non-numeric text gives
                    ' 0.
                    ssql = "insert into creative (extn,message,alarm) values (" & Val(Me.TbNumber1.Text) & ",'" & MSG2 & "','" & wakeup & "')"
                    MSG = "Message sent to EPBX successfully"
                    ExecuteSQL(ssql, 0, 999999999, "org")
                Else
                    ssql = "select * from room"
                    ExecuteSQLDs(Rs, ssql, "room", 10000000, 0, "org")
                    ' Queues one row per room extension, then one per row of the extension table.
                    ' Both results are read through the "room" table name.
                    For i = 0 To Rs.Tables("room").Rows.Count - 1
                        ' If any insert throws, control jumps to Catch. Rows already inserted stay
                        ' queued, and the success message is not shown.
                        ssql = "insert into creative (extn,message,alarm) values (" & Val(Rs.Tables("room").Rows(i).Item("extn")) & ",'" & MSG2 & "','" & wakeup & "')"
                        ExecuteSQL(ssql, 0, 999999999, "org")

                    Next
                    ssql = "select * from extension"
                    ExecuteSQLDs(Rs, ssql, "room", 10000000, 0, "org")
                    For i = 0 To Rs.Tables("room").Rows.Count - 1
                        ssql = "insert into creative (extn,message,alarm) values (" & Val(Rs.Tables("room").Rows(i).Item("extn")) & ",'" & MSG2 & "','" & wakeup & "')"
                        ExecuteSQL(ssql, 0, 999999999, "org")

                    Next
                    MSG = "Message sent to EPBX successfully"
                End If
            Else
                ' This removes every queued row for the extension, whatever its letter.
                ' Non-numeric text becomes extension 0.
                ssql = "delete from creative where extn = " & Val(Me.TbNumber1.Text)
                ExecuteSQL(ssql, 0, 999999999, "org")
                MSG = "Message executed successfully"
            End If
            ' Status requests "J" and "K" empty epbxstatus after their command has been queued.
            If MSG2 = "J" Or MSG2 = "K" Then ExecuteSQL("truncate table epbxstatus", 0, 999999999, "org")

            MsgBox(MSG)
            ' Focus returns to the extension box so the next command can be entered straight away.
            Me.TbNumber1.Focus()

        Catch ex As Exception
            ' Errors are only shown to the user. Nothing is rolled back, so earlier inserts in the
            ' same call remain.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "From Event"

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Creative_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' After Dispose this instance cannot be shown again, so reopening the form needs a new
        ' instance.
        Me.Dispose()
    End Sub

    Private Sub Frm_Creative_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Two-digit hours 00-23 and minutes 00-59 keep the alarm in HH:MM form.
        For i = 0 To 23
            ComboBox1.Items.Add(i.ToString.PadLeft(2, "0"c))
        Next
        For i = 0 To 59
            ComboBox2.Items.Add(i.ToString.PadLeft(2, "0"c))

        Next
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' Removes every queued command for all extensions, without confirmation.
        ExecuteSQL("truncate table creative", 0, 999999999, "org")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' The link handlers differ only in the letter they pass, which is stored as-is in the
        ' message column.
        SetCreative("L")
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        SetCreative("M")
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        SetCreative("C")
    End Sub

    Private Sub LinkLabel7_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        SetCreative("D")

    End Sub

    Private Sub LinkLabel10_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        ' This is the only command that reads ComboBox1 and ComboBox2.
        SetCreative("E")
    End Sub

    Private Sub LinkLabel11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        SetCreative("F")
    End Sub

    Private Sub LinkLabel8_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        SetCreative("G")
    End Sub

    Private Sub LinkLabel9_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        SetCreative("H")
    End Sub

    Private Sub LinkLabel12_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        ' Even though it deletes rather than queues, this still needs a non-blank extension.
        SetCreative("I")
    End Sub

    Private Sub LinkLabel14_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel14.LinkClicked
        ' This is the only command allowed with a blank extension.
        SetCreative("K")

    End Sub

    Private Sub LinkLabel13_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel13.LinkClicked
        ' Unlike "K", this queues for the single extension in the box, then clears epbxstatus.
        SetCreative("J")
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        SetCreative("A")
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        SetCreative("B")
    End Sub

    Private Sub TbNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber1.TextChanged

    End Sub
#End Region
End Class
