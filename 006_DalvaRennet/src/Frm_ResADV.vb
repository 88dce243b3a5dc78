' Records an advance payment for a reservation. Load shows the reservation header and selects the
' first payment mode. Enter in the amount box moves to the narration; Enter there, or the Update
' button, runs BUpdate. BUpdate checks and confirms the amount, adds a receipt row, raises the
' reservation's advance total, logs the entry, refreshes Frm_Reserve_Reg and closes the form.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ResADV

    Private Sub Frm_ResADV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select sptbrs.name,sptbrs.arrivaldate,sptbrs.departuredate,sptbrs.advancerecd,sptbrs.advanceadjd,sptbrs.refundamount from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        If Not IsNothing(DR) Then LabelGuest.Text = "Reservation No. " & G_RS_CtrlNo & " : " & Trim(GiveNull(DR("name"), "")) & "   Arrival " & FormatDate(DR("arrivaldate"), "dd/MM/yy") & "   Departure " & FormatDate(DR("departuredate"), "dd/MM/yy")
        ComboBoxMOP.SelectedIndex = 0
        Me.ActiveControl = TBAmount
    End Sub

    Private Sub BUpdate()
        ' Val reads the leading number of the text, so blank or non-numeric input gives 0 and is
        ' rejected, as is a negative amount.
        If Val(TBAmount.Text) <= 0 Then MsgBox("Enter the advance amount") : TBAmount.Focus() : Exit Sub
        If MsgBox("Receive advance of " & Format(Val(TBAmount.Text), "#0.00") & "?", vbYesNo, "Receive Advance") <> vbYes Then Exit Sub
        ' One batch adds the receipt and raises advancerecd. The receipt number is one more than
        ' the highest in all of sptbrs_ad: if that is 41 the new row gets 42, and an empty table
        ' gives 1. The stored mode is SelectedIndex + 1, so the first listed mode is 1; joining ""
        ' to User.Name turns Nothing into an empty string.
        ExecuteSQLWithParams("insert into sptbrs_ad (ctrlno,myctrlno,receiptno,amount,mop,narration,txndt,usernm) select @ctrlno,@myctrlno,isnull(max(receiptno),0)+1,@amount,@mop,@narration,getdate(),@usernm from sptbrs_ad " & _
            "update sptbrs set advancerecd=isnull(advancerecd,0)+@amount where ctrlno=@ctrlno", _
            New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)), New SqlParameter("@myctrlno", CInt(G_RS_myCtrlNo)), New SqlParameter("@amount", CDec(Val(TBAmount.Text))), _
            New SqlParameter("@mop", ComboBoxMOP.SelectedIndex + 1), New SqlParameter("@narration", TBNarration.Text.Trim), New SqlParameter("@usernm", "" & User.Name))
        ACCLOG("Reservation Entry " & G_RS_CtrlNo & " advance received " & Format(Val(TBAmount.Text), "#0.00"), 204)
        ' The register grid is refreshed so it shows the new advance.
        Frm_Reserve_Reg.UpDateDGV()
        MsgBox("Advance received")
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

    Private Sub Frm_ResADV_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub TBNarration_KeyDown(sender As Object, e As KeyEventArgs) Handles TBNarration.KeyDown
        If e.KeyCode = Keys.Enter Then BUpdate()
    End Sub
End Class
