' Tests each travel desk master and the chalan that reads it. Harness.BehindLicence stands in for
' a login, and Dispose closes only the five master and chalan forms these tests open. Each master
' test first saves with a blank name and checks that this raises the only message. It then saves
' valid data and checks the row in the database. Finally it loads a chalan form to see the saved
' value offered there.
Imports DalvaRen.net
Imports Xunit

' The travel desk's masters - travel agents (Frm_TravelAgents), the TT rate list (Frm_TTRateList)
' and the ticket master (Frm_TicketMaster) - and the chalans that read what they save.
Public Class TravelDeskMastersTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the forms first, because Close removes them from Application.OpenForms.
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf F Is Frm_TravelAgents Or TypeOf F Is Frm_TTRateList Or TypeOf F Is Frm_TicketMaster Or TypeOf F Is Frm_Chalan1 Or TypeOf F Is Frm_Chalan2 Then F.Close()
        Next
    End Sub

    <Fact>
    Public Sub ATravelAgentIsSavedInItsOutletAndOfferedOnTheChalan()
        Dim F As Frm_TravelAgents = DalvaRen.net.My.MyProject.Forms.Frm_TravelAgents
        LoadForm(F)
        F.ButtonSave.PerformClick()
        F.TBName.Text = "ABC TOURS"
        F.ButtonSave.PerformClick()
        ' Only the blank save raised a message; the valid save added none.
        Assert.Equal({"Travel Agent Name cannot be blank"}, Harness.Messages.ToArray)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from travelagent where name='ABC TOURS' and outlet=1 and code=1")))
        ' The grid is reloaded after the save and holds one row, the new agent.
        Assert.Equal(1, F.DGV1.Rows.Count)
        Dim C As Frm_Chalan1 = DalvaRen.net.My.MyProject.Forms.Frm_Chalan1
        LoadForm(C)
        C.ComboBoxCustomTA.SelectedValue = 1
        Assert.Equal("ABC TOURS", C.ComboBoxCustomTA.Text)
    End Sub

    <Fact>
    Public Sub AnAgentsRateIsSavedOnceAndPickedOnTheChalan()
        ' The agent is inserted directly with code 4, so the rate list can select it by value
        ' without the agent form.
        Harness.Scalar("insert into travelagent (code,name,outlet) values (4,'ABC TOURS',1)")
        Dim F As Frm_TTRateList = DalvaRen.net.My.MyProject.Forms.Frm_TTRateList
        LoadForm(F)
        F.ComboBoxTA.SelectedValue = 4
        ' The same description is saved twice. The second save is refused as a duplicate, leaving
        ' one ttmaster row.
        For I As Integer = 1 To 2
            F.TBDescription.Text = "MUNNAR TRIP"
            F.TBBasic.Text = "2000" : F.TBMaxKM.Text = "80" : F.TBMaxHrs.Text = "8"
            F.TBBasicTA.Text = "1700" : F.TBPerKMTA.Text = "10"
            F.ButtonSave.PerformClick()
        Next
        Assert.Equal({"Duplicate Description"}, Harness.Messages.ToArray)
        Assert.Equal(1700D, CDec(Harness.Scalar("select basic_t from ttmaster where tacode=4 and description='MUNNAR TRIP' and basic=2000 and maxhrs=8 and perkm_t=10")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from ttmaster")))
        Dim C As Frm_Chalan1 = DalvaRen.net.My.MyProject.Forms.Frm_Chalan1
        LoadForm(C)
        C.TabControl2.SelectedIndex = 1
        ' Clearing the no-agent box lets the predefined-agent combo drive the rate list, and
        ' choosing agent 4 shows its saved description.
        C.CB2NOTA.Checked = False
        C.ComboBoxPreDefinedTA.SelectedValue = 4
        Assert.Equal("MUNNAR TRIP", C.CBPredefinedRates.Text)
    End Sub

    <Fact>
    Public Sub ATicketTypeIsSavedAndListedOnTheTicketingChalan()
        Dim F As Frm_TicketMaster = DalvaRen.net.My.MyProject.Forms.Frm_TicketMaster
        LoadForm(F)
        F.TBTaxRate.Text = "5"
        F.ButtonSave.PerformClick()
        F.TBName.Text = "Air Tickets"
        F.TBTaxRate.Text = "5"
        F.CBOnDifference.Checked = True
        F.CBServiceType.SelectedIndex = 2
        F.ButtonSave.PerformClick()
        Assert.Equal({"Ticket Name cannot be blank"}, Harness.Messages.ToArray)
        ' A ticked on-difference box is stored as 'Y', and service type index 2 is stored as
        ' stttype 2.
        Assert.Equal(5D, CDec(Harness.Scalar("select tkttaxrate from tktmaster where tktname='Air Tickets' and ondifference='Y' and stttype=2")))
        Dim C As Frm_Chalan2 = DalvaRen.net.My.MyProject.Forms.Frm_Chalan2
        LoadForm(C)
        Assert.Equal("Air Tickets", C.ComboBoxTicketType.Text)
    End Sub
End Class
