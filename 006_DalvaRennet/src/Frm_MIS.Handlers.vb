' Runs the MIS report form. Load fills the report list and the combo, restores the saved mail
' addresses and triggers the first grid build. Any change of report or date, or a click on
' Generate, rebuilds the grid through MakeDGV. Print and send both require at least one checked
' list item, and send also requires every address to pass ValidEmail.
Option Compare Text

Partial Public Class Frm_MIS
    ''' <summary>
    ''' Stays False until Load has filled the combo, so the date set during Load does not build a
    ''' grid early.
    ''' </summary>
    Dim Started As Boolean

    Private Sub Frm_MIS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Items() As String = {"Check Out Bills", "Days Collections", "Check Ins", "Petty Cash Transactions", "Occupancy Chart", "Access Log Details", _
            "Bank/Cash Balances", "Business Today", "Cash Transactions (All Companies)", "Spl.Discount on check-Out bills", "Cash Box Expenses"}
        ListView1.Items.Clear()
        ComboBoxReportType.Items.Clear()
        For I As Integer = 0 To Items.GetUpperBound(0)
            ListView1.Items.Add(Items(I))
            ' I + 1 is added before the joining, so index 0 shows as "(1) Check Out Bills".
            ComboBoxReportType.Items.Add("(" & I + 1 & ") " & Items(I))
        Next
        DateTimePicker1.Value = Today
        TBEMail.Text = GetCatelog(Me, 1, 1)
        Started = True
        ' This is set after Started, so the change raises the first MakeDGV. Items.Clear left the
        ' index at -1.
        ComboBoxReportType.SelectedIndex = 0
    End Sub

    Private Sub Frm_MIS_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stores the trimmed addresses that Load reads back with GetCatelog.
        SetCatelog(Me, 1, 0, TBEMail.Text.Trim)
        Me.Dispose()
    End Sub

    Private Sub Report_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxReportType.SelectedIndexChanged, DateTimePicker1.ValueChanged, ButtonGenerate.Click
        If Not Started Or ComboBoxReportType.SelectedIndex < 0 Then Exit Sub
        MakeDGV()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The ValueChanged event this raises rebuilds the grid for the earlier day.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        For Each LVI As ListViewItem In ListView1.Items
            LVI.Checked = CheckBox1.Checked
        Next
    End Sub

    Private Sub TBEMail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBEMail.TextChanged
        ButtonSend.Enabled = TBEMail.Text.Trim <> ""
    End Sub

    Function ItemsChecked() As Boolean
        If ListView1.CheckedItems.Count = 0 Then MsgBox("Select the Report Items To Print") : Return False
        Return True
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Not ItemsChecked() Then Exit Sub
        ProcessPrint(0)
    End Sub

    Private Sub ButtonSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSend.Click
        If Not ItemsChecked() Then Exit Sub
        ' Each comma-separated address is trimmed and checked. The first one that fails is shown,
        ' and nothing is sent.
        For Each Mail As String In TBEMail.Text.Split(",")
            If Not ValidEmail(Mail.Trim) Then MsgBox("Invalid E-Mail ID : " & Mail.Trim) : Exit Sub
        Next
        ProcessPrint(1)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
