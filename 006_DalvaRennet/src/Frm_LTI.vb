' Checks a guest's fingerprint against a template captured earlier on this form, using the scanner
' library's IxteToCSD200APIs object. Load starts the scanner only when a device is reported
' connected, and enables Capture and Verify only if that start succeeded. FPScannerState records
' whether the scanner has to be shut down when the form closes. Capture stores a template in
' bTemplateDataOne. Verify takes a second template and, on a match, sets DialogResult to OK. Skip
' closes the form without OK.
Option Compare Text
Imports DorlaZo

Public Class Frm_LTI
    Dim FP As New IxteToCSD200APIs

    Private Sub Frm_LTI_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The scanner is shut down only when Load started it. The state is then reset so the next
        ' opening of the form begins from 0.
        If FPScannerState = 1 Then FP.deInitializeScanner()
        FPScannerState = 0
        Me.Dispose()
    End Sub

    Private Sub Frm_LTI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelGuest.Text = "Guest No. " & G_CO_GNo
        ' Because of AndAlso, initializeScanner is never called when no device is connected.
        If FP.isDeviceConnected() AndAlso FP.initializeScanner() = CSD200APICodes.SUCCESS Then
            FPScannerState = 1
            LabelStatus.Text = "Scanner Ready"
        Else
            FPScannerState = 0
            LabelStatus.Text = "Finger Print Scanner is not connected"
        End If
        ButtonCapture.Enabled = FPScannerState = 1
        ButtonVerify.Enabled = FPScannerState = 1
    End Sub

    Private Function CaptureTemplate() As Byte()
        Dim Img As Byte() = Nothing
        Dim W As Integer, H As Integer, NFIQ As Integer
        Dim Template As Byte() = Nothing
        LabelStatus.Text = "Place the finger on the scanner"
        ' captureFP blocks the UI thread until a finger is placed or the timeout ends, so the
        ' label is repainted now; otherwise the prompt would not appear.
        LabelStatus.Refresh()
        ' Or evaluates both tests. The capture counts as failed when the call does not return
        ' SUCCESS or when it returns no template.
        If FP.captureFP(CSD200APICodes.CAPTURE_TIMEOUT_MILLISECONDS, Img, W, H, NFIQ, Template) <> CSD200APICodes.SUCCESS Or Template Is Nothing Then
            LabelStatus.Text = "Finger Print not captured. Try again"
            Return Nothing
        End If
        LabelQuality.Text = "Quality (NFIQ) : " & NFIQ
        Return Template
    End Function

    Private Sub ButtonCapture_Click(sender As Object, e As EventArgs) Handles ButtonCapture.Click
        Dim Template As Byte() = CaptureTemplate()
        If Template Is Nothing Then Exit Sub
        ' The template is kept in a variable outside this form, so it remains available after the
        ' form closes.
        bTemplateDataOne = Template
        LabelStatus.Text = "Finger Print Stored"
    End Sub

    Private Sub ButtonVerify_Click(sender As Object, e As EventArgs) Handles ButtonVerify.Click
        If bTemplateDataOne Is Nothing Then
            LabelStatus.Text = "No Finger Print stored. Capture first"
            Exit Sub
        End If
        bTemplateDataTwo = CaptureTemplate()
        If bTemplateDataTwo Is Nothing Then Exit Sub
        If FP.matchTemplates(bTemplateDataOne, bTemplateDataTwo) Then
            LabelStatus.Text = "Finger Print Verified"
            Me.DialogResult = DialogResult.OK
        Else
            LabelStatus.Text = "Finger Print NOT Matching"
        End If
    End Sub

    Private Sub ButtonSkip_Click(sender As Object, e As EventArgs) Handles ButtonSkip.Click
        ' Skipping is logged only when G_FPCheck is nonzero.
        If G_FPCheck <> 0 Then ACCLOG("FingerPrint Verification Skipped", 256, G_CO_GNo)
        Me.Close()
    End Sub
End Class
