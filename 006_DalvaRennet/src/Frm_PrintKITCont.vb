''' <summary>
''' Lets the user pick a channel and one of its outlets, remembers both choices in application
''' settings, and prints the kithist1 rows for that outlet dated between two picked days. Load fills
''' the channel list, then the outlet list filtered by the chosen channel, and restores the saved
''' selections. Only after that does it set Started, so the change handlers ignore the events raised
''' while the lists are bound. Changing the channel reloads the outlets into the shared DataSet
''' table "2" and saves the choice. Start passes the query through the G_KOTContSQL and
''' G_KOTContPrint globals and turns G_KOTContPrint on only for the PrintKit call.
''' </summary>
Public Class Frm_PrintKITCont
    ''' <summary>
    ''' Started stays False until Load has restored both saved selections, so binding the data
    ''' sources cannot overwrite the stored settings.
    ''' </summary>
    Dim DS As New DataSet, Started As Boolean
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub Frm_PrintKITCont_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_PrintKITCont_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub
    Private Sub Frm_PrintKITCont_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from restco order by name", "1", 10000000, 0, "org")
        With ComboBoxChannel
            .DataSource = DS.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "channel"
        End With
        SetIndex(ComboBoxChannel, My.Settings.PrintKOTContinuousChannel)
        ' The outlet query depends on the channel selected by the SetIndex call above, so this
        ' order must be kept.
        ExecuteSQLDs(DS, "select * from outlet where channel = " & ComboBoxChannel.SelectedValue, "2", 10000000, 0, "org")
        With ComboBoxOutlets
            .DataSource = DS.Tables("2")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        SetIndex(ComboBoxOutlets, My.Settings.PrintKOTContinuousOutlet)
        Started = True
    End Sub
    Private Sub ComboBoxChannel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxChannel.SelectedIndexChanged
        If Not Started Then Exit Sub
        ' Rebinding to the reloaded table "2" replaces the outlet list with the new channel's
        ' outlets.
        ExecuteSQLDs(DS, "select * from outlet where channel = " & ComboBoxChannel.SelectedValue, "2", 10000000, 0, "org")
        With ComboBoxOutlets
            .DataSource = DS.Tables("2")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        My.Settings.PrintKOTContinuousChannel = CInt(ComboBoxChannel.SelectedValue)
        My.Settings.Save()
    End Sub
    Private Sub ComboBoxOutlets_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxOutlets.SelectedIndexChanged
        If Not Started Then Exit Sub
        My.Settings.PrintKOTContinuousOutlet = CInt(ComboBoxOutlets.SelectedValue)
        My.Settings.Save()
    End Sub
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        If G_KITPrinterType(2) = 0 Then
            MsgBox("This option can be used  only if the Default KOT printer is not DMP")
            Exit Sub
        End If
        ' Day counts from a fixed base date drop the time of txndt, so a row stamped late on DP2's
        ' day still falls in range. This query only checks that some row exists and supplies the
        ' first bill number.
        ExecuteSQLDs(DS, "select * from kithist1 where outlet=" & ComboBoxOutlets.SelectedValue & " and datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and  datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') ", "3", 10000000, 0, "org")
        If DS.Tables("3").Rows.Count <= 0 Then
            MsgBox("There is no bill to print")
            Exit Sub
        End If
        G_KITBILL.BNo = CStr(DS.Tables("3").Rows(0).Item("bno"))
        G_KITBILL.KOTIntrim = 0
        G_KITBILL.PrintKOTs = 0
        G_KITBILL.Dup = 1
        G_KITBILL.AddAmt = 0
        ' Uses the same filter as above, ordered by day and then sno, and is held in a global for
        ' the print routine.
        G_KOTContSQL = "select * from kithist1 where outlet=" & ComboBoxOutlets.SelectedValue & " and datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and  datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') order by datediff(d,'1/1/2010',txndt),sno "
        G_KOTContPrint = 1
        PrintKit(G_KITBILL.BNo, 1, 0, 0, 0)
        ' Resetting the flag after the call keeps continuous mode limited to this one print.
        G_KOTContPrint = 0
    End Sub
End Class
