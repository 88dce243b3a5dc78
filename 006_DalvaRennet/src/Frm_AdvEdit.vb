' Edits an existing advance receipt, the advance row whose cno is G_GCNo. Load reads the amount,
' mode of payment and narration into the form. BUpdate writes those three fields back to the same
' row, logs the edit and closes the form. The mode of payment is stored as a 1-based number and
' shown as the combo's 0-based index. When G_EditAdvCaller is 1, Frm_AdvInd.Populate runs after
' the save.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_AdvEdit

    Private Sub Frm_AdvEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select * from advance where cno=@cno", New SqlParameter("@cno", G_GCNo))
        ' When no row matches, Load stops here and leaves the fields empty.
        If IsNothing(DR) Then MsgBox("Advance receipt not found") : Exit Sub
        LabelGuest.Text = "Receipt No. " & G_GCNo & "   Room " & Trim(GiveNull(DR("rnoa"), "")) & "   " & FormatDate(DR("txndt"), "dd/MM/yy")
        TBAmount.Text = Format(GiveNull(DR("amount"), 0), "#0.00")
        TBNarration.Text = Trim(GiveNull(DR("narration"), ""))
        ' Stored mop 1 to 4 maps to index 0 to 3, and out-of-range values are clamped. For
        ' example, 0 gives index 0 and 7 gives index 3. A null mop takes the fallback 1 and gives
        ' index 0.
        ComboBoxMOP.SelectedIndex = Math.Max(0, Math.Min(3, CInt(GiveNull(DR("mop"), 1)) - 1))
        Me.ActiveControl = TBAmount
    End Sub

    Private Sub BUpdate()
        ' Val reads only leading numerals. Text such as "abc" gives 0 and is refused, while "12x"
        ' is saved as 12.
        If Val(TBAmount.Text) <= 0 Then MsgBox("Enter the advance amount") : TBAmount.Focus() : Exit Sub
        ExecuteSQLWithParams("update advance set amount=@amount,mop=@mop,narration=@narration where cno=@cno", _
            New SqlParameter("@amount", CDec(Val(TBAmount.Text))), New SqlParameter("@mop", ComboBoxMOP.SelectedIndex + 1), _
            New SqlParameter("@narration", TBNarration.Text.Trim), New SqlParameter("@cno", G_GCNo))
        ' The log entry is written only after the update has run.
        ACCLOG("Advance Receipt " & G_GCNo & " edited", 86)
        If G_EditAdvCaller = 1 Then Frm_AdvInd.Populate()
        Me.Close()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub TBAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAmount.KeyDown
        If e.KeyCode = Keys.Enter Then TBNarration.Focus()
    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_AdvEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub TBNarration_KeyDown(sender As Object, e As KeyEventArgs) Handles TBNarration.KeyDown
        If e.KeyCode = Keys.Enter Then BUpdate()
    End Sub
End Class
