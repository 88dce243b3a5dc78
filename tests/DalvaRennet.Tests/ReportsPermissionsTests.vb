Imports DalvaRen.net
Imports Xunit

' Issue 33: reports that run their callers' SQL, the daily info SMS, and permissions for a new user, from the hotel's
' main window behind the licence check with the first user (ADMIN) logged in.
Public Class ReportsPermissionsTests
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
        User.Number = 1 : User.Name = "ADMIN"
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name.StartsWith("Frm_") Then F.Close()
        Next
        Main.Starttimers(False)
        Main.Timer2.Enabled = False
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub NewUserIsGrantedTheCashBookAndRefusedTheTrialBalance()
        Main.UserMaintanenceToolStripMenuItem.PerformClick()
        Dim U As Frm_Users = DalvaRen.net.My.MyProject.Forms.Frm_Users
        U.TBName.Text = "CLERK1" : U.TBPW.Text = "PASS123" : U.TBPW2.Text = "PASS123"
        U.ButtonAdd.PerformClick()
        Main.GrantingPermissionToolStripMenuItem.PerformClick()
        Dim F As Frm_GrantPermission = DalvaRen.net.My.MyProject.Forms.Frm_GrantPermission
        F.ComboBoxUser.SelectedValue = 2
        Dim Rows = F.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).ToList
        Assert.Equal("4 - Cash Book", CStr(Rows.Single(Function(R) CInt(R.Cells(0).Value) = 29).Cells(1).Value))
        Rows.Single(Function(R) CInt(R.Cells(0).Value) = 29).Cells(2).Value = True
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Permissions Updated", Harness.Messages)
        F.Close()
        User.Number = 2 : User.Name = "CLERK1"
        Harness.Messages.Clear()
        Main.TSBCashBook.PerformClick()
        Main.ToolStripButton12.PerformClick()
        Application.DoEvents()
        Assert.Contains(DalvaRen.net.My.MyProject.Forms.Frm_CashBook, Main.MdiChildren)
        Assert.DoesNotContain(Main.MdiChildren, Function(C) TypeOf C Is Frm_Trial11)
        Assert.Contains("Service No.30", Assert.Single(Harness.Messages))
    End Sub
End Class
