' Logs two calls, one from room 101 with a checked-in guest and one from room 102, and puts the
' 101 call on that guest. It then settles the second call in cash through the voucher form opened
' from EPBX Call Details. Finally it checks the list names the guest for the first row and CASH
' for the second.
Imports DalvaRen.net
Imports Xunit

' A call put on a guest or paid in cash from its voucher shows so in EPBX Call Details.
Public Class EpbxPostingTests
    Inherits HotelWindowTest

    <Fact>
    Public Sub CallsPutOnAGuestOrPaidInCashShowSoInTheCallList()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        FrontOfficeSteps.LogCall("101", 40)
        FrontOfficeSteps.LogCall("102", 15)
        FrontOfficeSteps.CallToRoom("101")
        Main.EPBXCallDetailsToolStripMenuItem.PerformClick()
        Dim E = Application.OpenForms.OfType(Of Frm_EPBX).Single
        E.DGV1.CurrentCell = E.DGV1.Rows(1).Cells("ctrlno")
        ' BeginInvoke only queues the voucher steps. They run when the message loop is next
        ' pumped, which happens after the double-click handler below has started.
        E.BeginInvoke(New MethodInvoker(Sub()
                                            Dim V = DalvaRen.net.My.MyProject.Forms.Frm_EPBXVou
                                            V.TabControl1.SelectedIndex = 1
                                            V.Button1.PerformClick()
                                        End Sub))
        ' The private double-click handler is called by reflection on column 0, row 1, which is
        ' the second call and the row made current above.
        E.GetType.GetMethod("DGV1_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(E, {E.DGV1, New DataGridViewCellEventArgs(0, 1)})
        Dim Names = E.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) Trim(R.Cells("name").Value.ToString))
        Assert.Equal({"Ravi Kumar", "CASH"}, Names)
    End Sub
End Class
