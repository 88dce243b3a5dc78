' Takes a new advance for the guest G_CO_GNo. Load shows the guest's room and name, binds the
' company list and presets the split box from G_ADV_SPLIT. BUpdate passes the entry to the stored
' procedure pbpa1u and reports the receipt number it returns. Enter moves focus from amount to
' details to narration, and Enter in narration saves.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_Advance
    Dim DS As New DataSet

    Private Sub Frm_Advance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The left join keeps the guest row even when no room matches; rnoa is then null and shows
        ' as blank.
        Dim DR As DataRow = GetDRParams("select guest.name,room.rnoa from guest left join room on room.rno=guest.rno where guest.gno=@gno", New SqlParameter("@gno", G_CO_GNo))
        If Not IsNothing(DR) Then LabelGuest.Text = "Room " & Trim(GiveNull(DR("rnoa"), "")) & " : " & Trim(GiveNull(DR("name"), ""))
        ExecuteSQLDs(DS, "select company,name from company order by company", "co")
        ComboBoxCompany.DataSource = DS.Tables("co")
        ComboBoxCompany.DisplayMember = "name"
        ComboBoxCompany.ValueMember = "company"
        CheckBoxSplit.Checked = (G_ADV_SPLIT = "Y")
        ComboBoxMOP.SelectedIndex = 0
        Me.ActiveControl = TBAmount
    End Sub

    Private Sub BUpdate()
        If Val(TBAmount.Text) <= 0 Then MsgBox("Enter the advance amount") : TBAmount.Focus() : Exit Sub
        ' With no company selected, the save stops without a message.
        If IsNothing(ComboBoxCompany.SelectedValue) Then Exit Sub
        If MsgBox("Receive advance of " & Format(Val(TBAmount.Text), "#0.00") & "?", vbYesNo, "Advance") <> vbYes Then Exit Sub
        ' The batch declares @ctrlno, passes it to pbpa1u as an output argument and then selects
        ' it as cno, so the reply comes back as one row. The empty strings and 56 are fixed
        ' arguments of this call. The split flag is sent as "Y" or "N".
        Dim DR As DataRow = GetDRParams("declare @ctrlno numeric exec pbpa1u @gno,@amount,@company,@mop,@chqno,'','',56,@split,@ctrlno out,@narration select cno=@ctrlno", _
            New SqlParameter("@gno", G_CO_GNo), New SqlParameter("@amount", CDec(Val(TBAmount.Text))), New SqlParameter("@company", CInt(ComboBoxCompany.SelectedValue)), _
            New SqlParameter("@mop", ComboBoxMOP.SelectedIndex + 1), New SqlParameter("@chqno", TBDetails.Text.Trim), _
            New SqlParameter("@split", IIf(CheckBoxSplit.Checked, "Y", "N")), New SqlParameter("@narration", TBNarration.Text.Trim))
        ' When no row comes back, the message leaves out the receipt number.
        MsgBox("Advance received" & IIf(IsNothing(DR), "", ". Receipt No. " & GiveNull(DR("cno"), "")))
        Me.Close()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub TBAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAmount.KeyDown
        If e.KeyCode = Keys.Enter Then TBDetails.Focus()
    End Sub
    Private Sub TBDetails_KeyDown(sender As Object, e As KeyEventArgs) Handles TBDetails.KeyDown
        If e.KeyCode = Keys.Enter Then TBNarration.Focus()
    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Advance_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub TBNarration_KeyDown(sender As Object, e As KeyEventArgs) Handles TBNarration.KeyDown
        If e.KeyCode = Keys.Enter Then BUpdate()
    End Sub
End Class
