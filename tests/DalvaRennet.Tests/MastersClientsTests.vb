Imports DalvaRen.net
Imports Xunit

' Issue 38: masters and clients (marketing managers, access log, LT tables, block conflicts, client billing, coupon details).
Public Class MastersClientsTests
    Implements IDisposable

    Private ReadOnly Main As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain

    Public Sub New()
        Harness.BehindLicence()
        User.OneTime = True
        G_IdleTime = 999 : G_AutoLogoutTime = 999
        Main.Show()
        Application.DoEvents()
        Main.Starttimers(False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name <> "MessageBoxForm" AndAlso F IsNot Main Then F.Close()
        Next
        Main.Starttimers(False)
        Main.Timer2.Enabled = False
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub EditingOneMarketingManagerKeepsTheOther()
        Main.MarketingManagerMasterToolStripMenuItem.PerformClick()
        Dim F As Frm_MktMGR = DalvaRen.net.My.MyProject.Forms.Frm_MktMGR
        F.ButtonNew.PerformClick()
        F.TBName.Text = "VINOD"
        F.ButtonSave.PerformClick()
        F.TBName.Text = "SUNIL"
        F.ButtonSave.PerformClick()
        F.ButtonCancel.PerformClick()
        F.MyDGV1.CurrentCell = F.MyDGV1.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells("MGRName").Value) = "Vinod").Cells("MGRName")
        F.ButtonEdit.PerformClick()
        F.TBName.Text = "VINOD KUMAR"
        F.ButtonUpdate.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from mktmgr where name='SUNIL'")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from mktmgr where name='VINOD KUMAR'")))
    End Sub
End Class
