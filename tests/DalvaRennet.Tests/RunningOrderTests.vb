Imports DalvaRen.net
Imports Xunit

' Issue 31: the restaurant's running orders from the restaurant's main window (RMSMain): this computer's outlet
' settings and GST (RMS Configuration), the order (Frm_Kitchen_KOT), its bill (Frm_KOT_Final) and settlement (Frm_KOT_Pymt).
Public Class RunningOrderTests
    Implements IDisposable

    Private ReadOnly Main As RMSMain = DalvaRen.net.My.MyProject.Forms.RMSMain

    Public Sub New()
        Harness.BehindLicence()
        G_IdleTime = 999 : G_AutoLogoutTime = 999
        User.OneTime = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf F Is Frm_KOT_Final Then CType(F, Frm_KOT_Final).Grid1.DataSource = Nothing
            If F.GetType.Name <> "MessageBoxForm" AndAlso Not TypeOf F Is RMSMain AndAlso Not TypeOf F Is HMSMain Then F.Close()
        Next
    End Sub

    ' RMS Configuration: this computer's settings of outlet 1, with GST and round-off.
    Private Function SaveOutletSettings() As Frm_Settings
        Main.RMSConfigurationToolStripMenuItem.PerformClick()
        Dim S As Frm_Settings = DalvaRen.net.My.MyProject.Forms.Frm_Settings
        Dim R As DataGridViewRow = S.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("outlet").Value) = "RESTAURANT")
        R.Cells("roundoff").Value = 1
        R.Cells("attractservicetax").Value = 1
        S.ButtonUpdate.PerformClick()
        Return S
    End Function

    <Fact>
    Public Sub RMSConfigurationSavesThisComputersOutletWithItsGST()
        SaveOutletSettings()
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Changes Effected Successfully"))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from outletcomputersetting where code=1 and computer=upper(host_name())")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from outlet where code=1 and servicetax='Y' and roundoff='Y' and sttableno=0")))
    End Sub
End Class
