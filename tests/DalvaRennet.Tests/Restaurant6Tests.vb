Imports DalvaRen.net
Imports Xunit

' Issue 71 (Restaurant (6)): 4 - Running Order - Billing opened again after it was closed with an order unbilled.
Public Class Restaurant6Tests
    Inherits RestaurantTest

    Private Shared ReadOnly Property Main As RMSMain
        Get
            Return DalvaRen.net.My.MyProject.Forms.RMSMain
        End Get
    End Property

    ' Table 7's order (3-Running Orders takes a table by its number): closed unbilled, the window opens again as a new one.
    <Fact>
    Public Sub TheBillingWindowClosedWithAnOrderUnbilledOpensAgainAndBillsIt()
        RunningOrderTests.SetUpRestaurant()
        Main.TableListToolStripMenuItem.PerformClick()
        Dim Tb As Frm_Tables = DalvaRen.net.My.MyProject.Forms.Frm_Tables
        CType(Tb.DGV1.DataSource, DataTable).Rows.Add("7")
        CType(Tb.DGV1.DataSource, DataTable).Rows.Add("")
        Tb.ButtonSave.PerformClick()
        Tb.Close()
        RunningOrderTests.Order("7", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final.Close()
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        Dim F As Frm_KOT_Final = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final
        F.Grid1.CurrentCell = F.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("pend_code").Value).Trim = "7").Cells("pend_code")
        Assert.Equal({"TOMATO SOUP", "LIME SODA"}, F.Grid2.Rows.Cast(Of DataGridViewRow).Select(Function(X) CStr(X.Cells("Name").Value).Trim).ToArray)
        RunningOrderTests.Bill("7")
        RunningOrderTests.Settle("7", 0).ButtonGenerate.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select pmode from kithist1")))
        DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final.Close()
        Main.RunningOrderBillingToolStripMenuItem.PerformClick()
        Assert.Equal(0, DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final.Grid1.Rows.Count)
        Assert.Empty(Harness.Messages.Where(Function(M) M.StartsWith("Exception")))
    End Sub
End Class
