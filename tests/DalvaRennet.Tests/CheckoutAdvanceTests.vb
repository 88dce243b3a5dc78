Imports DalvaRen.net
Imports Xunit

' Issue 52: the check-out asks what the guest still owes, as Guest Dues shows it: the advance received is taken off.
Public Class CheckoutAdvanceTests
    Inherits HotelWindowTest

    <Fact>
    Public Sub CheckOutAsksTheDuesLessTheAdvance()
        EnterRooms()
        QuickCheckIn("101", "RAVI KUMAR")
        ReceiveAdvance("101", "1000")
        Main.FGuestDuesNewToolStripMenuItem.PerformClick()
        Dim D = Application.OpenForms.OfType(Of Frm_GuestDues2).Single
        Dim Owed As Decimal = CDec(D.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Room").Value) = "101").Cells("Balance").Value)
        D.Close()
        ' What the check-out and the settlement ask, as the settlement opens.
        Dim P = DalvaRen.net.My.MyProject.Forms.Frm_FinalPayment, Asked As New List(Of Decimal)
        AddHandler P.Load, Sub() Asked.AddRange({CDec(DalvaRen.net.My.MyProject.Forms.Frm_Checkout.LabelTotal.Text), CDec(P.GridMOP(2, 1).Value)})
        CheckOut("101", False)
        Assert.Equal({Owed, Owed}, Asked)
        Assert.Equal(1000D, CDec(Harness.Scalar("select advance from billhist1")))
        Assert.Equal(Owed, CDec(Harness.Scalar("select total1 from billhist1")))
    End Sub
End Class
