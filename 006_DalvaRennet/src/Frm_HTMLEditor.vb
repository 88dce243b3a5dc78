' Edits HTML source as plain text in a rich text box and re-renders it in a web browser control
' whenever the text changes. Open, Save and Save As move the file as plain text and keep its path
' in FileName, which Save needs and a timer shows in the title bar. The search buttons share the
' cnt field: Find sets it to the first match, Find Next and Replace move forward from it, and Find
' Previous searches backward from it. Undo and Redo go to the rich text box's own history.
Option Compare Text
Public Class Frm_HTMLEditor
    ''' <summary>
    ''' Current file path; empty means untitled, which makes Save do nothing and the title show
    ''' Untitled.
    ''' </summary>
    Dim FileName As String
    ''' <summary>
    ''' Start index of the last match, or -1 after a failed first Find; shared by the search
    ''' handlers.
    ''' </summary>
    Dim cnt As Integer
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Frm_HTMLEditor_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub Frm_HTMLEditor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        OFD1.Filter = "htm files (*.htm)|*.htm|All Files (*.*)|*.*"
        ' Filter indexes start at 1, so 2 preselects All Files.
        OFD1.FilterIndex = 2
        OFD1.RestoreDirectory = True
        If OFD1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Myfilestream As System.IO.Stream
            Myfilestream = OFD1.OpenFile()
            If (Myfilestream IsNot Nothing) Then
                FileName = OFD1.FileName
                Dim strStream As String
                Dim theReader As New System.IO.StreamReader(Myfilestream)
                strStream = theReader.ReadToEnd()
                theReader.Close()
                RTB1.Text = strStream
            End If
        End If
    End Sub

    Private Sub RTB1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB1.TextChanged
        ' The whole text is rendered again on every change, including a file load or Replace All.
        WB1.DocumentText = RTB1.Text
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        If FileName = "" Then Exit Sub
        ' PlainText writes the markup as typed rather than as RTF.
        RTB1.SaveFile(FileName, RichTextBoxStreamType.PlainText)
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        SFD1.Filter = "htm files (*.htm)|*.htm|All Files (*.*)|*.*"
        SFD1.FilterIndex = 2
        SFD1.RestoreDirectory = True
        If SFD1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If SFD1.FileName <> "" Then
                FileName = SFD1.FileName
                RTB1.SaveFile(SFD1.FileName, RichTextBoxStreamType.PlainText)
            End If
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Any exception in the lines below is ignored and execution carries on.
        On Error Resume Next
        ' With no options, Find searches from the start, ignores case and matches inside longer
        ' words; it returns -1 when the text is absent.
        cnt = RTB1.Find(ToolStripTextBox1.Text)
        If cnt < 0 Then
            MsgBox("Text not found")
            Exit Sub
        End If
        RTB1.SelectionStart = cnt
        RTB1.SelectionLength = ToolStripTextBox1.Text.Length()

    End Sub
    Sub FindNext()
        Dim prevcnt As Integer = cnt
        ' A failed first Find leaves -1, so resetting to 0 makes this search start at the search
        ' text's length.
        If cnt < 0 Then cnt = 0
        ' Searches just past the current match: a match at 10 for "div" starts the next search at
        ' 13. WholeWord skips hits inside longer words, unlike the first Find.
        cnt = RTB1.Find(ToolStripTextBox1.Text, cnt + ToolStripTextBox1.Text.Length(), RichTextBoxFinds.WholeWord)
        If cnt < 0 Then
            ' Restores the old index so a later Find Next or Find Previous still works from the
            ' last match.
            cnt = prevcnt
            MsgBox("No more text found")
            Exit Sub
        End If
        RTB1.SelectionStart = cnt
        RTB1.SelectionLength = ToolStripTextBox1.Text.Length
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        FindNext()

    End Sub


    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If cnt < 0 Then
            cnt = 0
        End If
        If cnt > 0 Then
            ' The range 0 to cnt limits Reverse to matches before the current one; with cnt 20 it
            ' returns the last match in characters 0 to 20. When cnt is 0, the button does
            ' nothing.
            cnt = RTB1.Find(ToolStripTextBox1.Text, 0, cnt, RichTextBoxFinds.Reverse)
            If cnt < 0 Then
                MsgBox("No more text found")
                Exit Sub
            End If
            RTB1.SelectionStart = cnt
            RTB1.SelectionLength = ToolStripTextBox1.Text.Length
        End If

    End Sub

    Private Sub Frm_HTMLEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FileName = ""
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        FileName = ""
        ' Clears the dialog's remembered name so the next Open does not start with it.
        OFD1.FileName = ""
        RTB1.Text = ""
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If FileName <> "" Then
            ' The title is refreshed on every tick rather than when FileName changes.
            Me.Text = "HTML Editor File : " + FileName
        Else
            Me.Text = "HTML Editor File : Untitled"
        End If
    End Sub

    Private Sub Frm_HTMLEditor_MouseClick(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Option Compare Text makes this comparison ignore case. The selection is replaced only if
        ' it still holds the search text.
        If RTB1.SelectionLength > 0 AndAlso RTB1.SelectedText = ToolStripTextBox1.Text Then
            RTB1.SelectedText = ToolStripTextBox2.Text
        End If
        FindNext()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' This local hides the field, so Replace All leaves the search position alone; it stays 0
        ' when the search box is empty.
        Dim cnt As Integer
        If ToolStripTextBox1.Text.Length > 0 Then
            ' Counts matches from the length lost: 20 characters holding "td" three times shrink
            ' to 14, and (20-14)\2 = 3. String.Replace matches case, unlike the Find calls.
            cnt = (RTB1.Text.Length - RTB1.Text.Replace(ToolStripTextBox1.Text, "").Length) \ ToolStripTextBox1.Text.Length
            RTB1.Text = RTB1.Text.Replace(ToolStripTextBox1.Text, ToolStripTextBox2.Text)
        End If
        MsgBox(cnt & " Instance(s) changed")
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        RTB1.Undo()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        RTB1.Redo()
    End Sub

End Class
