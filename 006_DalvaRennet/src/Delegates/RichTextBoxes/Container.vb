' Appends text to a rich text box from any thread by rerunning itself on the form's UI thread when
' needed, then scrolls to the end.
Imports System.ComponentModel

Imports System.Drawing

Namespace Delegates.RichTextBoxes
Public Module Container

#Region "Containers"

#Region "Delegates"

    Private Delegate Sub DELappendText(ByRef Frm As Form, ByRef Box As RichTextBox, ByRef Text As String)

#End Region

#Region "Sub Routines"

    Public Sub appendText(ByRef Frm As Form, ByRef Box As RichTextBox, ByRef Text As String)

        ' Calls made after the form or box is gone or disposed are dropped without error.
        If Frm Is Nothing Then Exit Sub
        If Frm.IsDisposed Then Exit Sub
        If Box Is Nothing Then Exit Sub
        If Box.IsDisposed Then Exit Sub

        If Frm.InvokeRequired Then

            Dim DEL As New DELappendText(AddressOf appendText)

            ' Invoke waits until the UI thread has finished rerunning this method.
            Frm.Invoke(DEL, New Object() {Frm, Box, Text})

        Else ' synchronous

            With Box
                .Text &= Text
                .SelectionStart = .Text.Length
                .ScrollToCaret()
            End With

        End If

    End Sub

#End Region

#End Region

End Module
End Namespace
