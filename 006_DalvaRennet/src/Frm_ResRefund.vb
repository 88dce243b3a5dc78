' Refunds part or all of a reservation's outstanding advance. Load works out Outstanding from the
' reservation row and proposes it as the amount. BUpdate runs from Update or from Enter in
' TBReason and checks that the amount is above 0 and within Outstanding. After confirmation, one
' batch raises refundamount and adds a sptbrs_refund row. It then sets G_Res_Refund and refreshes
' Frm_Reserve_Reg.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ResRefund
    ''' <summary>
    ''' Stays 0 when the reservation is not found, so every refund is then refused.
    ''' </summary>
    Dim Outstanding As Decimal

    Private Sub Frm_ResRefund_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select sptbrs.name,sptbrs.arrivaldate,sptbrs.departuredate,sptbrs.advancerecd,sptbrs.advanceadjd,sptbrs.refundamount from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        If Not IsNothing(DR) Then LabelGuest.Text = "Reservation No. " & G_RS_CtrlNo & " : " & Trim(GiveNull(DR("name"), "")) & "   Arrival " & FormatDate(DR("arrivaldate"), "dd/MM/yy") & "   Departure " & FormatDate(DR("departuredate"), "dd/MM/yy")
        If IsNothing(DR) Then Exit Sub
        ' Null amounts count as 0. For example, 5000 received, 1200 adjusted and 800 refunded
        ' leaves 3000.
        Outstanding = GiveNull(DR("advancerecd"), 0) - GiveNull(DR("advanceadjd"), 0) - GiveNull(DR("refundamount"), 0)
        LabelOS.Text = "Advance outstanding : " & Format(Outstanding, "#0.00")
        TBAmount.Text = Format(Outstanding, "#0.00")
        Me.ActiveControl = TBAmount
    End Sub

    Private Sub BUpdate()
        ' Val gives 0 for empty or non-numeric text.
        Dim Amount As Decimal = Val(TBAmount.Text)
        ' An amount equal to Outstanding is allowed, so the whole balance can be refunded at once.
        ' No reason is required here, and an empty reason is stored as it is.
        If Amount <= 0 Or Amount > Outstanding Then MsgBox("The refund should be more than 0 and not more than " & Format(Outstanding, "#0.00")) : TBAmount.Focus() : Exit Sub
        If MsgBox("Refund " & Format(Amount, "#0.00") & "? Are you sure", vbYesNo, "Refund of Advance") <> vbYes Then Exit Sub
        ' isnull lets the first refund add to a null column. The sptbrs_refund row is the history
        ' that Frm_ResRefundDetails lists.
        ExecuteSQLWithParams("update sptbrs set refundamount=isnull(refundamount,0)+@amount where ctrlno=@ctrlno " & _
            "insert into sptbrs_refund (ctrlno,amount,reason,txndt,usernm) values (@ctrlno,@amount,@reason,getdate(),@usernm)", _
            New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)), New SqlParameter("@amount", Amount), New SqlParameter("@reason", TBReason.Text.Trim), New SqlParameter("@usernm", "" & User.Name))
        ACCLOG("Reservation Entry " & G_RS_CtrlNo & " advance refunded " & Format(Amount, "#0.00"), 204)
        ' This global flag is only set here and nothing in this form clears it.
        G_Res_Refund = 1
        Frm_Reserve_Reg.UpDateDGV()
        MsgBox("Advance refunded")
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

    Private Sub Frm_ResRefund_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub TBReason_KeyDown(sender As Object, e As KeyEventArgs) Handles TBReason.KeyDown
        If e.KeyCode = Keys.Enter Then BUpdate()
    End Sub
End Class
