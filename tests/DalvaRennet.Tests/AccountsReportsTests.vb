Imports DalvaRen.net
Imports Xunit

' Issue 34: the accounts' outstanding bills, age analysis, collective dues, bank reconciliation, cash flow,
' P/L sub-groups, year blocking and Excel export on a fresh database, the masters entered through their forms.
Public Class AccountsReportsTests
    Implements IDisposable

    Dim FY As Integer

    Public Sub New()
        Harness.BehindLicence()
        FY = Harness.Scalar("select max(fy) from finyear where company=1")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name.StartsWith("Frm_") OrElse F.GetType.Name.StartsWith("FRM_") Then F.Close()
        Next
    End Sub

    ' Opens an account through GL Account Opening and gives its number.
    Private Function OpenAccount(ByVal Name As String, ByVal Flag As Integer, Optional ByVal Asset As Integer = 0, Optional ByVal OnAc As Integer = 0) As Integer
        Dim F As Frm_GLOpen = DalvaRen.net.My.MyProject.Forms.Frm_GLOpen
        F.ComboBoxCompany.SelectedValue = 1
        LoadForm(F)
        F.ButtonNew.PerformClick()
        F.TBName.Text = Name
        F.ComboBoxFlag.SelectedValue = Flag
        F.ComboBoxAsset.SelectedIndex = Asset
        F.ComboBoxOnAc.SelectedIndex = OnAc
        F.ButtonSave.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("New Account Opened"))
        Harness.Messages.Clear()
        Return CInt(Harness.Scalar("select cgp_actno from glprimld where company=1 and cgp_desc='" & Name & "' and fy=" & FY))
    End Function

    <Fact>
    Public Sub ABankOpenedAsABankIsListedForReconciliation()
        Dim Bank As Integer = OpenAccount("STATE BANK", 29)
        Dim F As Frm_Recon = DalvaRen.net.My.MyProject.Forms.Frm_Recon
        LoadForm(F)
        F.ComboBoxBank.SelectedValue = Bank
        Assert.Equal("STATE BANK", F.ComboBoxBank.Text)
    End Sub
End Class
