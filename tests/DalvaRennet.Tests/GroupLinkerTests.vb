Imports DalvaRen.net
Imports Xunit

' Add-Ins > Group Linker links the account of the same title in each hotel connected in Add-Ins > Server
' Connection Details under one link id (grouplinker), and the Group Collective Dues Report reads each one's balance in its
' hotel's database. Hotel A's database is the one the window opens on; hotel B's is a second one on the same server.
Public Class GroupLinkerTests
    Inherits HotelWindowTest

    ' Gives an account of company 1 a debit opening balance from Fin.A/Cs' Entering Opening Balance.
    Private Sub OpeningDebit(ByVal Account As Integer, ByVal Amount As Decimal)
        Dim F As Frm_OpgBal = Screens.Open(Of Frm_OpgBal)(Main.EnteringOpeningBalanceToolStripMenuItem)
        F.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(R) CInt(R.Cells("cgp_actno").Value) = Account).Cells("Debit").Value = Amount
        F.ButtonSave.PerformClick()
        F.Close()
    End Sub

    <Fact>
    Public Sub CollectiveDuesListTheBalancesOfAnAccountLinkedInTwoHotels()
        OpeningDebit(25, 400)
        Dim HotelA As String = Database
        Harness.NewDatabase()
        OpeningDebit(25, 250)
        Dim C As Frm_GroupConnection = Screens.Open(Of Frm_GroupConnection)(Main.ServerConnectionDetailsToolStripMenuItem)
        For Each Name As String In {HotelA, Database}
            C.ButtonNew.PerformClick()
            C.TBSERVER.Text = Harness.Server : C.TBDATABASE.Text = Name : C.TBUSER.Text = "sa" : C.TBPW.Text = "sa"
            C.ButtonSave.PerformClick()
        Next
        Dim L As Frm_GroupLinker = Screens.Open(Of Frm_GroupLinker)(Main.GroupLinkerToolStripMenuItem)
        L.ComboBoxFlag.SelectedValue = 3
        L.ButtonLink.PerformClick()
        Dim F As Frm_GroupDues = Screens.Open(Of Frm_GroupDues)(Main.GroupCollectiveDuesReportToolStripMenuItem)
        Assert.Equal({"250.00 Dr", "400.00 Dr", "650.00 Dr"}, F.DGV1.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("Balance").Value).Trim).OrderBy(Function(B) B))
    End Sub
End Class
