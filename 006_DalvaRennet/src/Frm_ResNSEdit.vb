' Records a no-show charge against a reservation. Load shows the reservation from G_RS_CtrlNo in
' the header label and selects the first payment mode. BUpdate runs from Update or from Enter in
' TBReason. It requires a positive amount and a reason and asks for confirmation. It then inserts
' one sptbrs_noshow row, logs it and refreshes Frm_Reserve_Reg.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ResNSEdit

    Private Sub Frm_ResNSEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select sptbrs.name,sptbrs.arrivaldate,sptbrs.departuredate,sptbrs.advancerecd,sptbrs.advanceadjd,sptbrs.refundamount from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        ' When the reservation is not found, the label is left unchanged but the form still opens.
        If Not IsNothing(DR) Then LabelGuest.Text = "Reservation No. " & G_RS_CtrlNo & " : " & Trim(GiveNull(DR("name"), "")) & "   Arrival " & FormatDate(DR("arrivaldate"), "dd/MM/yy") & "   Departure " & FormatDate(DR("departuredate"), "dd/MM/yy")
        ' The insert stores the mode as SelectedIndex + 1, so the first entry is saved as 1, the
        ' second as 2, and so on.
        ComboBoxMOP.SelectedIndex = 0
        Me.ActiveControl = TBAmount
    End Sub

    Private Sub BUpdate()
        ' Val gives 0 for empty or non-numeric text, so such input is refused here.
        If Val(TBAmount.Text) <= 0 Then MsgBox("Enter the no-show charges") : TBAmount.Focus() : Exit Sub
        If TBReason.Text.Trim = "" Then MsgBox("Enter the reason") : TBReason.Focus() : Exit Sub
        If MsgBox("Make a no-show charges debit note of " & Format(Val(TBAmount.Text), "#0.00") & "?", vbYesNo, "No Show Charges") <> vbYes Then Exit Sub
        ' Saves both the reservation number and the line number from the shared globals. mop is
        ' the 1-based position in ComboBoxMOP, so reordering that list changes what stored numbers
        ' mean.
        ExecuteSQLWithParams("insert into sptbrs_noshow (ctrlno,myctrlno,amount,mop,reason,txndt,usernm) values (@ctrlno,@myctrlno,@amount,@mop,@reason,getdate(),@usernm)", _
            New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)), New SqlParameter("@myctrlno", CInt(G_RS_myCtrlNo)), New SqlParameter("@amount", CDec(Val(TBAmount.Text))), _
            New SqlParameter("@mop", ComboBoxMOP.SelectedIndex + 1), New SqlParameter("@reason", TBReason.Text.Trim), New SqlParameter("@usernm", "" & User.Name))
        ACCLOG("Reservation Entry " & G_RS_CtrlNo & " no-show charges " & Format(Val(TBAmount.Text), "#0.00"), 204)
        Frm_Reserve_Reg.UpDateDGV()
        MsgBox("No-show charges entered")
        Me.Close()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub TBAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAmount.KeyDown
        If e.KeyCode = Keys.Enter Then TBReason.Focus()
    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ResNSEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub TBReason_KeyDown(sender As Object, e As KeyEventArgs) Handles TBReason.KeyDown
        If e.KeyCode = Keys.Enter Then BUpdate()
    End Sub
End Class
