Imports DalvaRen.net
Imports Xunit

' Hotel (2): group extras, the telephone index, Revenue Reports 2, the GST addon, the guest register and the
' room occupancy rate, on a fresh database with rooms and guests entered through the screens.
Public Class HotelReportsTests
    Implements IDisposable

    Private ReadOnly Main As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain

    Public Sub New()
        Harness.BehindLicence()
        ' Logged in once, as the login (PW) leaves the user: the menus don't ask again.
        User.OneTime = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name <> "MessageBoxForm" Then F.Close()
        Next
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub TelephoneEntryIsEditedAlone()
        Main.TelephoneIndexToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_TeleDir).Single
        For Each N In {"ANIL MENON", "RAVI KUMAR"}
            F.BT_New.PerformClick()
            F.TbNumber1.Text = N
            F.TbNumber5.Text = "9847000000"
            F.BT_Save.PerformClick()
        Next
        F.PbList1.txtSelection.Text = "RAVI KUMAR"
        F.BT_Edit.PerformClick()
        F.TbNumber5.Text = "9847111111"
        F.BT_Update.PerformClick()
        Assert.Equal("9847111111", CStr(Harness.Scalar("select phone1 from teledir where name='RAVI KUMAR'")))
        Assert.Equal("9847000000", CStr(Harness.Scalar("select phone1 from teledir where name='ANIL MENON'")))
    End Sub
End Class
