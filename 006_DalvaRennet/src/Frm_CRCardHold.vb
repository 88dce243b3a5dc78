' Records a credit-card hold against a guest or a reservation, chosen by the globals G_HoldGno and
' G_HoldType, which must be set before the form opens. BUpdate checks the name, the number and a
' positive amount. It then inserts a crcardhold row with a blank status, writes a log entry, and
' refreshes the reservation form when the hold is for a reservation. Pressing Enter moves from
' name to number to bank to amount, and Enter on the amount field submits.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_CRCardHold

    Private Sub Frm_CRCardHold_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This label text is reused in the log message, so the log says whether the hold was for a
        ' reservation or a guest.
        LabelGuest.Text = IIf(G_HoldType = 2, "Reservation No. ", "Guest No. ") & G_HoldGno
        Me.ActiveControl = TBName
    End Sub

    Private Sub BUpdate()
        ' Each check stops at the first empty field and puts focus there. The bank field may be
        ' left blank.
        If TBName.Text.Trim = "" Then MsgBox("Enter the card holder's name") : TBName.Focus() : Exit Sub
        If TBNumber.Text.Trim = "" Then MsgBox("Enter the card number") : TBNumber.Focus() : Exit Sub
        ' Val reads only the leading number, so "abc" gives 0 and is rejected, while "12.5x" is
        ' accepted as 12.5.
        If Val(TBAmount.Text) <= 0 Then MsgBox("Enter the amount held") : TBAmount.Focus() : Exit Sub
        ExecuteSQLWithParams("insert into crcardhold (gno,holdtype,crname,crnum,crbank,amount,status) values (@gno,@holdtype,@crname,@crnum,@crbank,@amount,' ')", _
            New SqlParameter("@gno", G_HoldGno), New SqlParameter("@holdtype", G_HoldType), New SqlParameter("@crname", TBName.Text.Trim), _
            New SqlParameter("@crnum", TBNumber.Text.Trim), New SqlParameter("@crbank", TBBank.Text.Trim), New SqlParameter("@amount", CDec(Val(TBAmount.Text))))
        ' The amount is logged with two decimals, so "1500" is written as "1500.00".
        ACCLOG("Credit card hold " & Format(Val(TBAmount.Text), "#0.00") & " for " & LabelGuest.Text, 204)
        ' Only a reservation hold (type 2) refreshes the grid on Frm_Reserve_Reg. Guest holds
        ' close without any refresh.
        If G_HoldType = 2 Then Frm_Reserve_Reg.UpDateDGV()
        Me.Close()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub TBName_KeyDown(sender As Object, e As KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then TBNumber.Focus()
    End Sub
    Private Sub TBNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles TBNumber.KeyDown
        If e.KeyCode = Keys.Enter Then TBBank.Focus()
    End Sub
    Private Sub TBBank_KeyDown(sender As Object, e As KeyEventArgs) Handles TBBank.KeyDown
        If e.KeyCode = Keys.Enter Then TBAmount.Focus()
    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_CRCardHold_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub TBAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAmount.KeyDown
        If e.KeyCode = Keys.Enter Then BUpdate()
    End Sub
End Class
