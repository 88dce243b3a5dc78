' Cancels some or all pending rooms of one reservation line. Load reads the line for
' G_RS_myCtrlNo, sets the shared G_RS_CtrlNo from it and proposes all pending rooms. BUpdate runs
' from the Update button or from Enter in TBReason. It checks the count and the reason, asks for
' confirmation and writes the change in one batch. It then refreshes the caller that
' CalledByReservation names.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ResCancell
    Dim Pending As Integer

    Private Sub Frm_ResCancell_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select sptbrs1.*,sptbrs.name from sptbrs1 join sptbrs on sptbrs1.ctrlno=sptbrs.ctrlno where sptbrs1.myctrlno=@myctrlno", New SqlParameter("@myctrlno", CInt(G_RS_myCtrlNo)))
        If IsNothing(DR) Then MsgBox("Reservation entry not found") : Exit Sub
        ' G_RS_CtrlNo is overwritten here so the later update and log use the reservation this
        ' line belongs to.
        G_RS_CtrlNo = DR("ctrlno")
        Pending = DR("noofrooms") - DR("arrivedrooms") - DR("cancelledrooms")
        LabelGuest.Text = "Reservation No. " & DR("ctrlno") & " : " & Trim(GiveNull(DR("name"), ""))
        LabelRooms.Text = "Room Type : " & Trim(GiveNull(DR("roomtype"), "")) & "   Rooms pending : " & Pending
        TBRooms.Text = Pending
        Me.ActiveControl = TBRooms
    End Sub

    Private Sub BUpdate()
        ' Val gives 0 for empty or non-numeric text, and the next check refuses 0.
        Dim N As Integer = Val(TBRooms.Text)
        ' The valid range is 1 to Pending, so no count passes when Pending is 0.
        If N <= 0 Or N > Pending Then MsgBox("Rooms to cancel should be between 1 and " & Pending) : TBRooms.Focus() : Exit Sub
        If TBReason.Text.Trim = "" Then MsgBox("Enter the reason for cancellation") : TBReason.Focus() : Exit Sub
        If MsgBox("Cancel " & N & " room(s)? Are you sure", vbYesNo, "Cancel Reservation") <> vbYes Then Exit Sub
        ' One batch adds N to this line's cancelledrooms and records the cancellation in
        ' sptbrs_can. It then stamps cancelledon on the reservation when no line has rooms left to
        ' arrive. That last test reads the counts after the first update, so cancelling the final
        ' pending rooms closes the whole reservation.
        ExecuteSQLWithParams("update sptbrs1 set cancelledrooms=cancelledrooms+@n where myctrlno=@myctrlno " & _
            "insert into sptbrs_can (ctrlno,mctrlno,cancelrooms,reason,usernm,txndt) values (@ctrlno,@myctrlno,@n,@reason,@usernm,getdate()) " & _
            "if not exists (select * from sptbrs1 where ctrlno=@ctrlno and noofrooms>arrivedrooms+cancelledrooms) update sptbrs set cancelledon=getdate() where ctrlno=@ctrlno", _
            New SqlParameter("@n", N), New SqlParameter("@myctrlno", CInt(G_RS_myCtrlNo)), New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)), _
            New SqlParameter("@reason", TBReason.Text.Trim), New SqlParameter("@usernm", "" & User.Name))
        ACCLOG("Reservation Entry " & G_RS_CtrlNo & " " & N & " room(s) cancelled", 204)
        ' Only the callers coded 1 and 4 are refreshed. Any other value refreshes nothing.
        If CalledByReservation = 1 Then Frm_Reserve_Reg.UpDateDGV()
        If CalledByReservation = 4 Then Frm_ResList.MakeDGV1()
        MsgBox("Rooms cancelled")
        Me.Close()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub TBRooms_KeyDown(sender As Object, e As KeyEventArgs) Handles TBRooms.KeyDown
        If e.KeyCode = Keys.Enter Then TBReason.Focus()
    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ResCancell_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub TBReason_KeyDown(sender As Object, e As KeyEventArgs) Handles TBReason.KeyDown
        If e.KeyCode = Keys.Enter Then BUpdate()
    End Sub
End Class
