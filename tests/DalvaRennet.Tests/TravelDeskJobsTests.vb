' Tests the travel desk's jobs. The constructor logs in and starts a 200 ms timer. On each tick,
' the timer copies the cells of any report viewer into Printed and closes it, so a print raised by
' a chalan save is captured rather than left open. Helpers open master and chalan forms from the
' desk's menus, fill them and save. The tests then read the chalan register's grid or query the
' database. Dispose stops the timer before closing the desk's children and disposing it.
Imports DalvaRen.net
Imports Xunit

' The travel desk's chalans, their register, edit and print, its posting accounts and
' a new desk, each through PowerTA's menus with the masters entered through their own forms.
Public Class TravelDeskJobsTests
    Implements IDisposable

    ''' <summary>
    ''' A Windows Forms timer ticks on the UI message loop, so it fires only while a modal window or
    ''' DoEvents pumps messages, which is when a shown report would otherwise hold the test.
    ''' </summary>
    Private ReadOnly Closer As New Windows.Forms.Timer With {.Interval = 200}
    Private ReadOnly TA As PowerTA = DalvaRen.net.My.MyProject.Forms.PowerTA
    ' What the last report window showed, cell by cell.
    Private ReadOnly Printed As New List(Of String)

    Public Sub New()
        Screens.LoggedInOnce()
        ' A report window is read and closed as soon as it shows.
        AddHandler Closer.Tick, Sub()
                                    ' ToList copies the open viewers first, because closing one
                                    ' inside the loop changes Application.OpenForms.
                                    For Each F As Frm_Cry_ReportViewer In Application.OpenForms.OfType(Of Frm_Cry_ReportViewer).ToList
                                        ' Cells are appended, never cleared, so Printed holds
                                        ' every report shown during this test.
                                        Printed.AddRange(Screens.ReportCells(F))
                                        F.Close()
                                    Next
                                End Sub
        Closer.Start()
        TA.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping first keeps a tick from running against forms that teardown is closing.
        Closer.Stop()
        For Each F As Form In TA.MdiChildren
            F.Close()
        Next
        TA.Dispose()
    End Sub

    Private Sub Agent(ByVal Name As String)
        Dim F = Open(Of Frm_TravelAgents)(TA.ToolStripMenuItem11)
        F.TBName.Text = Name
        F.ButtonSave.PerformClick()
        F.Close()
    End Sub

    Private Sub TicketType(ByVal Name As String)
        Dim F = Open(Of Frm_TicketMaster)(TA.ToolStripMenuItem12)
        F.TBName.Text = Name
        F.TBTaxRate.Text = "5"
        F.ButtonSave.PerformClick()
        F.Close()
    End Sub

    ' A TT chalan for a walk-in guest at a fixed rate, through an agent when one is named.
    Friend Sub TTChalan(ByVal Guest As String, ByVal Purpose As String, Optional ByVal AgentName As String = "")
        Dim F = Open(Of Frm_Chalan1)(TA.TTChalanOpeningToolStripMenuItem)
        F.TabControl1.SelectedIndex = 2
        F.Tb2Name.Text = Guest
        F.TabControl2.SelectedIndex = 0
        ' The no-agent box is ticked exactly when no agent is named. Otherwise the agent is chosen
        ' by exact text; a missing name gives index -1.
        F.CB1NT.Checked = AgentName = ""
        If AgentName <> "" Then F.ComboBoxCustomTA.SelectedIndex = F.ComboBoxCustomTA.FindStringExact(AgentName)
        F.TBTourDetails.Text = Purpose
        F.TabControl3.SelectedIndex = 0
        ' The guest rate 1500 and agent rate 1200 are the values the edit test later changes,
        ' raising the guest rate to 1800.
        F.TBFixed1GuestRate.Text = "1500"
        F.TBFixed1TARate.Text = "1200"
        F.ButtonUpdate.PerformClick()
        F.Close()
    End Sub

    ' A ticketing chalan for a walk-in guest, paid in cash or through the agent.
    Private Sub TicketChalan(ByVal Guest As String, ByVal Ticket As String, Optional ByVal AgentName As String = "")
        Dim F = Open(Of Frm_Chalan2)(TA.TicketingChalanOpeningToolStripMenuItem)
        F.TabControl1.SelectedIndex = 2
        F.Tb2Name.Text = Guest
        F.Tb2City.Text = "KOCHI"
        F.ComboBoxTicketType.SelectedIndex = 0
        F.TBTKTDetails.Text = Ticket
        F.TBTktAmount.Text = "4000"
        ' Tab 0 takes cash; tab 1 is chosen when an agent pays, and its combo is set by exact
        ' name.
        F.TabControl2.SelectedIndex = If(AgentName = "", 0, 1)
        If AgentName <> "" Then F.ComboBoxTA.SelectedIndex = F.ComboBoxTA.FindStringExact(AgentName)
        F.ButtonUpdate.PerformClick()
        F.Close()
    End Sub

    Friend Function Register() As Frm_ChalanDP
        Return Open(Of Frm_ChalanDP)(TA.ToolStripMenuItem9)
    End Function

    Private Function Column(ByVal F As Frm_ChalanDP, ByVal Name As String) As String()
        ' The grid's new-row placeholder is skipped, so only saved chalans are returned, each
        ' trimmed.
        Return F.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) CStr(R.Cells(Name).Value).Trim).ToArray
    End Function

    <Fact>
    Public Sub TTChalansAreListedAsTT()
        TTChalan("Anil Kumar", "Munnar Trip")
        TTChalan("Bina Das", "Airport Drop")
        Assert.Equal({"TT Chalan", "TT Chalan"}, Column(Register(), "Type"))
    End Sub

    <Fact>
    Public Sub TicketingChalansKeepTheGuestTheTicketAndTheAgent()
        Agent("Skyways")
        TicketType("Air Tickets")
        TicketChalan("Anil Kumar", "COK-DEL 6E 201")
        TicketChalan("Bina Das", "COK-BOM AI 655", "Skyways")
        Dim R = Register()
        Assert.Equal({"Anil Kumar", "Bina Das"}, Column(R, "Guest Name"))
        ' The register shows the upper-case ticket details in proper case, so "COK-DEL 6E 201"
        ' reads "Cok-Del 6E 201".
        Assert.Equal({"Cok-Del 6E 201", "Cok-Bom Ai 655"}, Column(R, "Purpose"))
        Assert.Equal({"Ticketing", "Ticketing"}, Column(R, "Type"))
        ' The agent-paid chalan stores 1 in both travelagent and notravelagent; the cash one
        ' stores 0 in both.
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from chalan where name='Bina Das' and travelagent=1 and notravelagent=1")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from chalan where name='Anil Kumar' and travelagent=0 and notravelagent=0")))
    End Sub

    <Fact>
    Public Sub TheTicketingChalanListsTheDesksAgentsAndAccounts()
        Agent("Skyways")
        Dim F = Open(Of Frm_Chalan2)(TA.TicketingChalanOpeningToolStripMenuItem)
        ' The agent saved in mixed case is offered in upper case.
        Assert.Equal("SKYWAYS", F.ComboBoxTA.Text)
        Assert.NotEqual(0, F.ComboBoxGL.Items.Count)
    End Sub

    <Fact>
    Public Sub AnEditedTTChalanKeepsItsAgentAndPurpose()
        Agent("Skyways")
        TTChalan("Anil Kumar", "Munnar Trip", "Skyways")
        Dim R = Register()
        ' The current cell picks row 0, the chalan the edit menu acts on.
        R.DGV1.CurrentCell = R.DGV1.Rows(0).Cells("Guest Name")
        ' The edit menu does not return while the edit window is open, so this timer fills and
        ' saves the window meanwhile. Stopping inside Tick keeps a second tick from acting again.
        Dim Editor As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler Editor.Tick, Sub()
                                    For Each E As Frm_ChalanEdit In Application.OpenForms.OfType(Of Frm_ChalanEdit).ToList
                                        Editor.Stop()
                                        E.TBFixed1GuestRate.Text = "1800"
                                        E.ButtonUpdate1.PerformClick()
                                        E.Close()
                                    Next
                                End Sub
        Editor.Start()
        R.EditChalanToolStripMenuItem.PerformClick()
        ' The timer is stopped again in case the edit window never appeared.
        Editor.Stop()
        ' chctrlno 1 is the first chalan of the fresh database, the one just saved.
        Assert.Equal(1800D, CDec(Harness.Scalar("select basicamt from chalan where chctrlno=1")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from chalan where travelagent=1 and notravelagent=1 and destination='Munnar Trip'")))
    End Sub

    <Fact>
    Public Sub PostingAccountsAreKeptAcrossTwoSaves()
        Dim FY As Integer = GetFY(1, Now)
        ' Of company 1's current-year accounts starting with the prefix, the one with the lowest
        ' number is picked.
        Dim Sales As Integer = CInt(Harness.Scalar("select top 1 cgp_actno from glprimld where fy=" & FY & " and cgp_desc like 'SALES%' order by cgp_actno"))
        Dim Tax As Integer = CInt(Harness.Scalar("select top 1 cgp_actno from glprimld where fy=" & FY & " and cgp_desc like 'CASH%' order by cgp_actno"))
        Dim F = Open(Of Frm_TravelDeskAccountSetting)(TA.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem)
        F.PBSale1.LSTWords.SelectedValue = Sales
        F.PBST.LSTWords.SelectedValue = Tax
        F.ButtonUpdate.PerformClick()
        F.Close()
        F = Open(Of Frm_TravelDeskAccountSetting)(TA.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem)
        Assert.Equal(Sales, CInt(F.PBSale1.LSTWords.SelectedValue))
        Assert.Equal(Tax, CInt(F.PBST.LSTWords.SelectedValue))
        ' A second update made without changes must keep both accounts, which outlet 1's toutlet
        ' row then holds.
        F.ButtonUpdate.PerformClick()
        Assert.Equal(Sales, CInt(Harness.Scalar("select sales1 from toutlet where outlet=1")))
        Assert.Equal(Tax, CInt(Harness.Scalar("select servicetaxac from toutlet where outlet=1")))
    End Sub

    <Fact>
    Public Sub ANewTravelDeskIsOfferedByTheChalans()
        Dim F = Open(Of Frm_PhOutletOpen)(TA.TravelDeskNewChannelOpeningToolStripMenuItem)
        F.ComboBoxCO2.SelectedIndex = 0
        F.TBChannelName.Text = "AIRPORT DESK"
        F.Button4.PerformClick()
        F.Close()
        Dim C = Open(Of Frm_Chalan1)(TA.TTChalanOpeningToolStripMenuItem)
        ' The outlet combo's items are DataRowViews, so the new desk is looked for in their name
        ' column.
        Assert.Contains("AIRPORT DESK", C.ComboBoxOutlet.Items.Cast(Of DataRowView).Select(Function(R) CStr(R("name"))))
    End Sub

    <Fact>
    Public Sub TheTicketingChalanPrintsItsLines()
        TicketType("Air Tickets")
        TicketChalan("Anil Kumar", "COK-DEL 6E 201")
        ' Printed is filled by the constructor's timer while the chalan's save shows its report.
        Assert.Contains("Cok-Del 6E 201", Printed)
        Assert.Contains("TRAVEL DESK", Printed)
    End Sub
End Class
