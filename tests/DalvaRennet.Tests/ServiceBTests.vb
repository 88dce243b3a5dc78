Imports DalvaRen.net
Imports Xunit

' Issues 39 and 40: Service B outlets and bills, the narration list, the EPBX voucher; travel rate periods, dead-lock release,
' guest rate settings.
Public Class ServiceBTests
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

    ' The local and STD/ISD call outlets, opened from "Service B Outlet Opening".
    Private Sub OpenCallOutlets()
        Main.MnAddChannel2.PerformClick()
        Dim F As Frm_PhOutletOpen = DalvaRen.net.My.MyProject.Forms.Frm_PhOutletOpen
        F.TBSTName.Text = "GST"
        F.TBSTRate.Text = "18"
        F.ButtonLocal.PerformClick()
        F.ButtonSTD.PerformClick()
        F.Close()
    End Sub

    Private Function Bill(ByVal Outlet As String, ByVal Partic As String, ByVal Amount As Decimal) As Frm_Phone
        Main.TSMServiceBBilling.PerformClick()
        Dim F As Frm_Phone = DalvaRen.net.My.MyProject.Forms.Frm_Phone
        F.ComboBoxOutlet.SelectedIndex = F.ComboBoxOutlet.FindStringExact(Outlet)
        CType(F.DGV1.DataSource, DataTable).Rows.Add(Partic, Amount)
        Return F
    End Function

    <Fact>
    Public Sub TwoOutletsGetTheirOwnNumbersAndBills()
        OpenCallOutlets()
        Assert.Equal(2, CInt(Harness.Scalar("select count(distinct outlet) from phoutlet where outlet<>0")))
        Dim Local As Integer = Bill("LOCAL CALLS", "CALL 1", 10).SaveBill()
        Dim STD As Integer = Bill("STD/ISD CALLS", "CALL 2", 20).SaveBill()
        Assert.NotEqual(Harness.Scalar("select outlet from phone where cno=" & Local), Harness.Scalar("select outlet from phone where cno=" & STD))
        Assert.Equal(1, CInt(Harness.Scalar("select sno from phone where cno=" & STD)))
    End Sub

    <Fact>
    Public Sub SavedBillIsPrinted()
        OpenCallOutlets()
        Dim F As Frm_Phone = Bill("LOCAL CALLS", "CALL 1", 10)
        Harness.Answers.Enqueue(DialogResult.OK)
        F.ButtonSave.PerformClick()
        Assert.DoesNotContain("Nothing to Print", Harness.Messages)
        Assert.Contains(Harness.Messages, Function(M) M.Contains("o n l i n e"))
    End Sub
    <Fact>
    Public Sub NarrationListShowsTheChosenOutletsLines()
        OpenCallOutlets()
        Bill("LOCAL CALLS", "CALL 1", 10).SaveBill()
        Bill("STD/ISD CALLS", "CALL 2", 20).SaveBill()
        Main.BillListWithNARRATIONToolStripMenuItem.PerformClick()
        Dim F As Frm_SERVICEB_NARRATION = DalvaRen.net.My.MyProject.Forms.Frm_SERVICEB_NARRATION
        F.PBCBOUTLET.SelectedIndex = F.PBCBOUTLET.FindStringExact("STD/ISD CALLS")
        Dim Lines = F.dgv1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).ToList
        Assert.Single(Lines)
        Assert.Equal("CALL 2", CStr(Lines(0).Cells("partic").Value))
    End Sub

    <Fact>
    Public Sub CallVoucherShowsTheCallsAmount()
        ' Calls come from the exchange, not from a screen.
        Harness.Scalar("insert into epbx (phone_num,e_extn,amount) values ('9876543210','101',12.5)")
        Main.EPBXCallDetailsToolStripMenuItem.PerformClick()
        Dim F As Frm_EPBX = DalvaRen.net.My.MyProject.Forms.Frm_EPBX
        F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells("ctrlno")
        Dim Shown As String = Nothing
        F.BeginInvoke(New MethodInvoker(Sub()
                                            Shown = DalvaRen.net.My.MyProject.Forms.Frm_EPBXVou.Label3.Text
                                            DalvaRen.net.My.MyProject.Forms.Frm_EPBXVou.Close()
                                        End Sub))
        F.GetType.GetMethod("DGV1_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.DGV1, New DataGridViewCellEventArgs(0, 0)})
        Assert.Equal("Amount : 12.50", Shown)
    End Sub
End Class
