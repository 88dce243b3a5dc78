' Handles menu and button actions on the reservation register grid. Row actions first exit when no
' row is selected. They then copy the row's "Control No." into shared globals such as G_RS_CtrlNo,
' and only then open a modal dialog or run an update. The dialogs and updates depend on those
' values already being set. The print handler builds plain-text descriptions of the current filter
' choices and passes them through the shared G_Cry object to the Crystal report viewer.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports JalroDex

Partial Public Class Frm_Reserve_Reg
    Inherits System.Windows.Forms.Form

    Private Sub RefundDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefundDetailsToolStripMenuItem.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' Both identifiers are copied before ShowDialog because the refund dialog opens modally
        ' and is expected to read them from the globals.
        G_RS_CtrlNo = DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = DGV1.CurrentRow.Cells("myctrlno").Value
        Frm_ResRefundDetails.ShowDialog()
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
    Private Sub ButtonPrintWin_Click(sender As Object, e As EventArgs) Handles ButtonPrintWin.Click
        ' Each ss variable describes one filter group. A variable stays Nothing when none of its
        ' options is checked.
        Dim ss1 As String
        Dim ss2 As String
        Dim ss3 As String
        Dim ss4 As String
        Dim ss5 As String
        Dim ss6 As String
        Dim ss7 As String

        ' These are radio buttons, so normally only one branch applies. For example, with
        ' RBSingleDate checked, ss1 becomes "Single Date " followed by the picker's date.
        If RBShowAll.Checked Then
            ss1 = "Complete Register"
        End If
        If RBSpecificPeriod.Checked Then
            ss1 = "Specific Period from " & Format(ActiveDPNetPeriod.DP1.Value, "dd MMM yyyy") & "To " & Format(ActiveDPNetPeriod.DP2.Value, "dd MMM yyyy")
        End If
        If RBSingleDate.Checked Then
            ss1 = "Single Date " & Format(DateTimePicker1.Value, "dd MMM yyyy")
        End If
        If RBTACompany.Checked Then
            ss1 = "Company/Travel Agent " & ComboBoxTA.Text & " from " & Format(ActiveDPNetTA.DP1.Value, "dd MMM yyyy") & "To " & Format(ActiveDPNetTA.DP2.Value, "dd MMM yyyy")
        End If
        If RBGuestName.Checked Then
            ss1 = "Guest " & TbNumberGuestName.Text & " from " & Format(ActiveDPNetGuestName.DP1.Value, "dd MMM yyyy") & "To " & Format(ActiveDPNetGuestName.DP2.Value, "dd MMM yyyy")
        End If

        If RBArrivalDateWise.Checked Then
            ss2 = "Arrival Date wise"
        End If

        If RBBookingDateWise.Checked Then
            ss2 = "Booking Datewise"
        End If

        If RadioButtonShowLive.Checked Then
            ss3 = "Active Entries only"
        End If
        If RadioButtonShowCancelled.Checked Then
            ss3 = "Cancelled Entries only"
        End If
        If RadioButtonShowBoth.Checked Then
            ss3 = "Both Cancelled and OS Entries"
        End If

        If RadioButtonBothConfirmed.Checked Then
            ss4 = "Both Tentative and comfirmed"
        End If
        If RadioButtonOnlyConfirmed.Checked Then
            ss4 = "Confirmed entries only"
        End If
        If RadioButtonTentative.Checked Then
            ss4 = "Tentative only"
        End If

        ' ss5 is always set, because one of these two complementary checks is always true.
        If CheckBoxShowOnlytoArrive.Checked Then
            ss5 = "Only Outstanding entries"
        End If
        If Not CheckBoxShowOnlytoArrive.Checked Then
            ss5 = "Both Outstanding entries and Arrive Entries"
        End If

        Dim ss As String

        ' ss names the internet booking source. It is only used when CheckBoxInterNet is checked;
        ' otherwise ss6 is an empty string.
        If RBInHouseInet.Checked Then
            ss = " Inhouse Booking"
        End If
        If RBOnlineInet.Checked Then
            ss = " Online"
        End If
        If RBPublicINet.Checked Then
            ss = " Channel Manager"
        End If
        If CheckBoxInterNet.Checked Then
            ss6 = "Only Internet Booking " & ss
        End If
        If Not CheckBoxInterNet.Checked Then
            ss6 = ""
        End If
        ' Every report setting is assigned before the viewer opens modally. Crystr gets the SQL
        ' text held in SQLPRN, and CryPara1 adds the register title in front of the same scope
        ' text passed in CryPara2.
        With G_Cry
            .Crystr = SQLPRN
            .CryNo = 92
            .CryPara1 = "Reservation Register - " & ss1
            .CryPara2 = ss1
            .CryPara3 = ss2
            .CryPara4 = ss3
            .CryPara5 = ss4
            .CryPara6 = ss5
            .CryPara7 = ss6
            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub

    Private Sub TMS20_1_SMS_Click(sender As Object, e As EventArgs) Handles TMS20_1_SMS.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        G_RS_CtrlNo = DGV1.CurrentRow.Cells("Control No.").Value
        ' Sets the booking's first SMS flag back to 'N' and clears its timestamp. The control
        ' number goes straight into the SQL text.
        ExecuteSQL("update sptbrs set smssent='N',smstime=null where ctrlno=" & G_RS_CtrlNo, 0, 999999999, "org")
    End Sub

    Private Sub TMS_20_2_Email_Click(sender As Object, e As EventArgs) Handles TMS_20_2_Email.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        G_RS_CtrlNo = DGV1.CurrentRow.Cells("Control No.").Value
        ' Only the email flag is reset, because this update has no matching time column to clear.
        ExecuteSQL("update sptbrs set emailsent='N' where ctrlno=" & G_RS_CtrlNo, 0, 999999999, "org")
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when the button is unchecked as well as when it is checked, so the grid
    ''' is refreshed only in the checked case.
    ''' </summary>
    Private Sub RBInHouseInet_CheckedChanged(sender As Object, e As EventArgs) Handles RBInHouseInet.CheckedChanged
        If RBInHouseInet.Checked Then
            UpDateDGV()
        End If
    End Sub

    Private Sub TSM_OTACommisionEdit_Click(sender As Object, e As EventArgs) Handles TSM_OTACommisionEdit.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        G_RS_CtrlNo = DGV1.CurrentRow.Cells("Control No.").Value
        Frm_ResOTACommnEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' A cancelled colour choice changes nothing. An accepted one is saved to user settings so it
    ''' persists, then UpDateDGV redraws the grid with the new colour.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim result As DialogResult = ColorDialog1.ShowDialog()
        If result <> System.Windows.Forms.DialogResult.Cancel Then
            RedBackColor = ColorDialog1.Color

            My.Settings.RedBackColor = RedBackColor
            My.Settings.Save()
            UpDateDGV()
        End If
    End Sub

    Private Sub TMS_20_3_SMS1_Click(sender As Object, e As EventArgs) Handles TMS_20_3_SMS1.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        G_RS_CtrlNo = DGV1.CurrentRow.Cells("Control No.").Value
        ' Resets the second SMS pair (smssent1/sms1time), separately from the first SMS flags.
        ExecuteSQL("update sptbrs set smssent1='N',sms1time=null where ctrlno=" & G_RS_CtrlNo, 0, 999999999, "org")
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' Prints report 132 for the selected booking, with its control number as the only
        ' parameter. Other G_Cry fields are not reset here, so they keep whatever values were set
        ' before.
        With G_Cry
            .CryNo = 132
            .CryPara1 = DGV1.CurrentRow.Cells("Control No.").Value
            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub

    Private Sub ToolStripMenuItem3_DragOver(sender As Object, e As DragEventArgs) Handles ToolStripMenuItem3.DragOver

    End Sub

End Class
