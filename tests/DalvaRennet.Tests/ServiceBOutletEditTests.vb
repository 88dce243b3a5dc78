' Drives the hotel window through a whole change in one test: an outlet is opened, renamed and
' re-rated on the edit tab, then billed under its new name. The queued Yes answers the
' confirmation, and the bill's stored tax is read back from the phone table.
Imports DalvaRen.net
Imports Xunit

' A Service B outlet's GST rate and name, changed on "Service B Outlet Opening"'s edit tab, reach its next bill.
Public Class ServiceBOutletEditTests
    Inherits HotelWindowTest

    <Fact>
    Public Sub EditedGSTRateReachesTheOutletsNextBill()
        Dim O = OpenServiceBOutlet("LAUNDRY", "998412", "12")
        O.TabControl1.SelectedIndex = 2
        O.Button2.PerformClick()
        O.ComboBoxPH.SelectedIndex = O.ComboBoxPH.FindStringExact("LAUNDRY")
        O.TBNewName.Text = "LAUNDRY SERVICE"
        O.TBStrate3.Text = "5"
        Harness.Answers.Enqueue(DialogResult.Yes)
        O.ButtonSave3.PerformClick()
        O.Close()
        Assert.Equal({"Channel LAUNDRY Opened Successfully", "Can this changes be effected?", "Changes Effected successfully"}, Harness.Messages.ToArray)
        Main.TSMServiceBBilling.PerformClick()
        Dim P = Application.OpenForms.OfType(Of Frm_Phone).Single
        P.ComboBoxOutlet.SelectedIndex = P.ComboBoxOutlet.FindStringExact("LAUNDRY SERVICE")
        CType(P.DGV1.DataSource, DataTable).Rows.Add("SHIRTS", 40D)
        P.SaveBill()
        P.Close()
        ' 40 at the edited 5% is 2, so the stored tax follows the new rate, not the one the outlet
        ' was opened with.
        Assert.Equal(2D, CDec(Harness.Scalar("select stamt from phone")))
    End Sub
End Class
