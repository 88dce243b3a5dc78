' Shows a bill or PF document in a print preview and lets the user print it or mail it as a PDF.
' On load, the shared VBBillPrintType decides whether CreateBill or CreatePF builds the
' PrintDocument, which is then handed to the preview control. Printing and emailing call the same
' builder again with a different mode argument. Clicking the preview switches the mouse wheel
' between page scrolling and zooming, and the page selector sets the first page shown.
Option Compare Text
Imports System.Drawing.Printing

Public Class Frm_VBReportViewer
    ''' <summary>
    ''' Starts False, so the wheel zooms until the preview is first clicked.
    ''' </summary>
    Private ScrollControl As Boolean

    Private Const WM_MOUSEWHEEL As Integer = &H20A
    ''' <summary>
    ''' WM_VSCROLL is sent to the preview with an SB_ code as wParam to move it a line or a page.
    ''' </summary>
    Private Const WM_VSCROLL As Integer = &H115
    Private Const SB_LINEUP As Integer = 0
    Private Const SB_LINEDOWN As Integer = 1
    Private Const SB_PAGEUP As Integer = 2
    Private Const SB_PAGEDOWN As Integer = 3
    Private Const SB_ENDSCROLL As Integer = 8

    ''' <summary>
    ''' Replaced on load by the document the builder returns; FormClosed disposes whichever instance
    ''' this field holds then.
    ''' </summary>
    Private PD2 As New PrintDocument

    Private Sub Frm_VBReportViewer_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        NumericUpDown1.Minimum = 1
        ' The upper limit is reread from the shared page total on every activation, so it follows
        ' that total when the form regains focus.
        NumericUpDown1.Maximum = G_FinalBillTotalPgs
    End Sub

    Private Sub Frm_VBReportViewer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            If Not PD2 Is Nothing Then
                ' The handler removed must match the builder that was used: PrintCreatedBill for
                ' type 0, PrintCreatedPF otherwise.
                If VBBillPrintType = 0 Then
                    RemoveHandler PD2.PrintPage, AddressOf PrintCreatedBill
                Else
                    RemoveHandler PD2.PrintPage, AddressOf PrintCreatedPF
                End If
                PD2.Dispose()
            End If
            ' Two collect-and-wait passes, so objects released by finalizers in the first pass can
            ' be reclaimed in the second.
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
        Catch ex As Exception

        End Try
        MyBase.Dispose()
    End Sub
    Private Sub Frm_VBReportViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TBEMail.Text = GetCatelog(Me, 1, 1)
        Label1.Text = IIf(ScrollControl, "Scroll is ON", "Zoom is ON")
        If ScrollControl = True Then
            Label1.ForeColor = Color.Brown
        Else
            Label1.ForeColor = Color.Green
        End If
        Try
            If VBBillPrintType = 0 Then
                ' Mode 1 with no file path and no printer name is the call used to fill the
                ' preview.
                PD2 = CreateBill(1, "", "", 0)
            Else
                PD2 = CreatePF(VH.v1, VH.v2, VH.v3, VH.v4, VH.v5, VH.v6, 0)
            End If
            PPC1.Document = PD2
            ' Pending window messages run here, so the preview can start painting before Load
            ' returns.
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        PPC1.Zoom -= 0.1
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        PPC1.Zoom += 0.1
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        RemoveHandler PD2.PrintPage, AddressOf PrintCreatedBill
        ' For bills, the printer chosen in the dialog is passed to the builder with mode 0. The PF
        ' path passes mode 1 and no printer name.
        If PDG1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If VBBillPrintType = 0 Then
                CreateBill(0, "", PDG1.PrinterSettings.PrinterName, 0)
            Else
                CreatePF(VH.v1, VH.v2, VH.v3, VH.v4, VH.v5, VH.v6, 1)
            End If
        End If

    End Sub

    Private Sub Frm_VBReportViewer_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Me.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' Used to post scroll messages straight to the preview control's window handle.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wp As IntPtr, ByVal lp As IntPtr) As IntPtr


    Private Sub Frm_VBReportViewer_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        If ScrollControl = True Then
            ' A positive Delta (wheel turned away from the user) pages up, and a negative one
            ' pages down.
            If e.Delta > 0 Then
                SendMessage(PPC1.Handle, WM_VSCROLL, SB_PAGEUP, IntPtr.Zero)
            Else
                SendMessage(PPC1.Handle, WM_VSCROLL, SB_PAGEDOWN, IntPtr.Zero)
            End If
        Else
            If e.Delta > 0 Then
                PPC1.Zoom += 0.1
            Else
                ' Keeps zoom positive. At 0.15 a notch gives 0.05, and at 0.1 or less nothing
                ' changes.
                If PPC1.Zoom > 0.1 Then
                    PPC1.Zoom -= 0.1
                End If
            End If
        End If
    End Sub

    Private Sub Frm_VBReportViewer_Resize(sender As Object, e As EventArgs) Handles Me.Resize


    End Sub

    Private Sub PPC1_Click(sender As Object, e As EventArgs) Handles PPC1.Click
        ' Each click on the preview swaps wheel mode and updates the label colour to match.
        ScrollControl = Not ScrollControl
        Label1.Text = IIf(ScrollControl, "Scroll is ON", "Zoom is ON")
        If ScrollControl = True Then
            Label1.ForeColor = Color.Brown
        Else
            Label1.ForeColor = Color.Green
        End If
        Beep()
    End Sub

    Private Sub ButtonSendEmail_Click(sender As Object, e As EventArgs) Handles ButtonSendEmail.Click
        If TBEMail.Text = "" Then
            MsgBox("Empty Email ID")
        ElseIf Not ValidEmail(TBEMail.Text) Then
            MsgBox("Invalid Email ID")
        Else

            ' One file name per day, for example Bill-20240105.pdf in the startup folder, so
            ' repeated sends on the same day reuse the same path.
            Dim SourceFile As String = Application.StartupPath & "\Bill-" & FormatDate(Now, "yyyyMMdd") & ".pdf"
            Dim collAttach As New Collection
            RemoveHandler PD2.PrintPage, AddressOf PrintCreatedBill
            If VBBillPrintType = 0 Then
                ' Mode 2 gets the same path that is attached below and deleted in Finally.
                CreateBill(2, SourceFile, "", 0)
            Else
                CreatePF(VH.v1, VH.v2, VH.v3, VH.v4, VH.v5, VH.v6, 2, SourceFile)
            End If
            Label3.Text = "Please wait..email is being sent"
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            Try
                SetCatelog(Me, 3, 0, TBEMail.Text)
                If Not TBEMail.Text = "" Then

                    Dim AR(2) As String
                    AR(0) = TBEMail.Text
                    collAttach.Add(SourceFile, , , )

                    Dim HOS_Name As String
                    HOS_Name = GetCOName(1).Trim
                    SendThis(HOS_Name & "-Bill Attached", "Bill Attached", "mailer@billing.example", TBEMail.Text, collAttach, 0, 0)
                    ' Whatever SendThis left in SendThisError becomes the status text.
                    Label3.Text = SendThisError
                    SetCatelog(Me, 1, 0, TBEMail.Text)
                End If
            Catch EX As Exception
                Label3.Text = EX.Message
            Finally
                Try
                    ' Wrapped in its own Try, so a missing or locked file cannot stop the cursor
                    ' from being restored.
                    Kill(SourceFile)
                Catch ex As Exception
                End Try
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        If NumericUpDown1.Value > 0 Then
            ' StartPage counts from zero, so selector value 3 shows the page at index 2.
            PPC1.StartPage = NumericUpDown1.Value - 1
        End If
    End Sub
End Class
