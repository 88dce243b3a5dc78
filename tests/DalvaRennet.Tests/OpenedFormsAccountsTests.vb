' Receives an advance at the one occupied room through the occupancy chart, then checks the
' screens that show it: the guest's advance details opened from the chart, and the advance
' register. The constructor makes room 103 with guest 7 the chart's only room. ReceiveAdvanceAt103
' arms a timer that fills and saves the modal advance form, then clicks the chart's menu item. So
' the advance exists before each test opens the screen it checks.
Imports DalvaRen.net
Imports Xunit

' Forms that open from another form with the state it sets first: here a guest's advance receipts
' (Frm_AdvInd), opened from the occupancy chart once an advance has been received there.
Public Class OpenedFormsAccountsTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
        Harness.Scalar("insert into wings (description,name) values ('DELUXE','DELUXE') " &
            "insert into room (rno,rnoa,roomwing,roomtype,gno,status,code,capacity) values (103,'103',1,'DELUXE',7,' ','000103',2) " &
            "insert into guest (gno,rno,name,city,phone,ci_date,expecteddep,male,female,child,rent,nettrent,company,lttype,cno,eno) " &
            "values (7,103,'ANIL MENON','KOCHI','9847000000',getdate()-1,getdate(),1,1,0,2000,2000,0,0,0,5) " &
            "insert into occupancy (c1,c2,c3,c4) values (null,'103',null,null) " &
            "update setting set g_occcols=4,netwidth=60,netheight=40")
        ' Reloaded after the setting update, so the chart sees the new values.
        RSSETTING = GetDR("select * from setting", 0, 1000000)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Closes every window whose type name starts with Frm_, which covers the advance
            ' screens as well as the chart. The list is copied first because closing changes
            ' OpenForms.
            If F.GetType.Name.StartsWith("Frm_") Then F.Close()
        Next
    End Sub

    ''' <summary>
    ''' Reuses the default chart instance, so both calls in a test get the same chart, and selects
    ''' 103 by its cell text in row 0.
    ''' </summary>
    Private Function ChartAt103() As Frm_Occupancy
        Dim F As Frm_Occupancy = DalvaRen.net.My.MyProject.Forms.Frm_Occupancy
        LoadForm(F)
        Application.DoEvents()
        For Each C As DataGridViewCell In F.Grid1.Rows(0).Cells
            If CStr(C.Value) = "103" Then F.Grid1.CurrentCell = C
        Next
        Return F
    End Function

    ' Receives 1500 in cash from the chart's room 103. The advance form is modal: it is filled and saved once it shows.
    Private Sub ReceiveAdvanceAt103()
        ' Ticks inside the advance form's modal loop. At the first visible Frm_Advance it stops,
        ' enters 1500, queues Yes for the save confirmation and saves, which lets the menu click
        ' return.
        Dim T As New Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               Dim A As Frm_Advance = Application.OpenForms.OfType(Of Frm_Advance).FirstOrDefault(Function(X) X.Visible)
                               If A Is Nothing Then Exit Sub
                               T.Stop()
                               A.TBAmount.Text = "1500"
                               Harness.Answers.Enqueue(DialogResult.Yes)
                               A.ButtonUpdate.PerformClick()
                           End Sub
        T.Start()
        ChartAt103().ReceiveAdvanceToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub AdvanceReceivedOnTheChartIsListedInTheGuestsAdvanceDetails()
        ReceiveAdvanceAt103()
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Advance received"))
        ChartAt103().AdvanceDetailsToolStripMenuItem1.PerformClick()
        Dim F As Frm_AdvInd = DalvaRen.net.My.MyProject.Forms.Frm_AdvInd
        Assert.Equal("Guest : ANIL MENON", F.Label1.Text)
        ' Single fails if the advance were listed twice or not at all. The one real row must show
        ' receipt 1, 1500.00, Cash and room 103.
        Dim Row As DataGridViewRow = F.Grid1.Rows.Cast(Of DataGridViewRow).Single(Function(R) Not R.IsNewRow)
        Assert.Equal({"1", "1500.00", "Cash", "103"}, {CStr(Row.Cells("Receipt NO").Value), CStr(Row.Cells("Amount").Value), CStr(Row.Cells("MOP").Value), CStr(Row.Cells("Room No").Value)})
    End Sub

    <Fact>
    Public Sub AdvanceRegisterShowsTheResidentsAdvanceAsItOpens()
        ReceiveAdvanceAt103()
        Dim F As Frm_AdvRegister = DalvaRen.net.My.MyProject.Forms.Frm_AdvRegister
        ' Simply loading the form must show the resident's 1500.00 and enable printing.
        LoadForm(F)
        Assert.Equal("1500.00", F.Label2.Text)
        Assert.True(F.ButtonPrint.Enabled)
    End Sub
End Class
