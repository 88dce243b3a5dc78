Imports DalvaRen.net
Imports Xunit

' The check-out charges each night's GST (getst on the room tax slabs of "Service Tax", sttable) and luxury tax
' (spltp on the LT table, for a guest with LT) as the bill lines carry them, through the bill, its reports and vouchers.
Public Class RoomTaxTests
    Inherits HotelWindowTest

    ' The room tax slabs 0-1000 at 0 % and 1001-7500 at 12 % from "Service Tax", the cells not typed left blank.
    Private Sub GSTSlabs()
        Main.ServiceTaxToolStripMenuItem.PerformClick()
        Dim S = Application.OpenForms.OfType(Of Frm_STTable).Single
        For Each Slab In {({0, 1000, 0}), ({1001, 7500, 12})}
            Dim R = CType(S.DGV1.DataSource, DataTable).Rows.Add()
            R("sdt") = Now.Date.AddDays(-10) : R("edt") = Now.Date.AddDays(30) : R("samt") = Slab(0) : R("eamt") = Slab(1) : R("rate") = Slab(2)
        Next
        Harness.Answers.Enqueue(DialogResult.Yes)
        S.ButtonUpdate.PerformClick()
    End Sub

    ' The guest of the room moved in a day ago from the chart's menu, so that the stay is two nights.
    Private Sub InSinceYesterday(ByVal Rno As String)
        OccupancyTests.AnswerInputBox(Format(Now.AddDays(-1), "dd MMM yyyy HH:mm"))
        ChartAt(Rno).ChangeTheCheckInDateToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub CheckOutChargesGSTOnTheRentThroughTheBillReportsAndVouchers()
        EnterRooms()
        GSTSlabs()
        QuickCheckIn("101", "RAVI KUMAR", "2050")
        QuickCheckIn("102", "ANIL MENON", "900")
        InSinceYesterday("101")
        InSinceYesterday("102")
        Dim P = DalvaRen.net.My.MyProject.Forms.Frm_FinalPayment, Asked As New List(Of Decimal)
        AddHandler P.Load, Sub() Asked.AddRange({CDec(DalvaRen.net.My.MyProject.Forms.Frm_Checkout.LabelTotal.Text), CDec(P.GridMOP(2, 1).Value)})
        Dim Lines = BillPrintTests.PrintedBill("101").Tables("bill").Rows.Cast(Of DataRow)
        Assert.Equal({4592D, 4592D}, Asked)
        Dim Cno As Integer = CInt(Harness.Scalar("select cno from billhist where gno=(select gno from guest where name='RAVI KUMAR')"))
        Assert.Equal(4592D, CDec(Harness.Scalar("select total1 from billhist1 where cno=" & Cno)))
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from billhist where st=246 and total=2296 and cno=" & Cno)))
        Assert.Equal(2, Lines.Count(Function(R) CStr(R("narration")) = "GST" And CDec(R("amt")) = 246D))
        Dim GST As New DataSet
        ExecuteSQLDs(GST, "exec createbillgst " & Cno, "gst", 10000000, 0, "org")
        Assert.Equal("12/4100.00/492.00", String.Join("/", GST.Tables("gst").Rows(0)("gstrate"), Format(GST.Tables("gst").Rows(0)("taxable"), "0.00"), Format(GST.Tables("gst").Rows(0)("cgst") + GST.Tables("gst").Rows(0)("sgst"), "0.00")))
        CheckOut("102", False)
        Assert.Equal(1800D, CDec(Harness.Scalar("select total1 from billhist1 where cno<>" & Cno)))
        ' The HSN report (once the restaurant has its SAC from Channel Maintenance), Rent Posting's vouchers and MIS (1).
        Main.ChannelMaintenanceToolStripMenuItem.PerformClick()
        Dim K = Application.OpenForms.OfType(Of Frm_SelectKit).Single
        K.TabControl1.SelectedTab = K.TBBillTitle
        K.DGV1.Rows(0).Cells("SAC").Value = "996331"
        K.ButtonUpdateSetting.PerformClick()
        Main.MSHSNReport.PerformClick()
        Dim H = Application.OpenForms.OfType(Of Frm_GSTHSNReport).Single
        H.ActiveDPNet1.DP1.Value = Now.Date
        H.ActiveDPNet1.DP2.Value = Now.Date.AddDays(1)
        H.RadioButton2.Checked = True
        H.ButtonGenerate.PerformClick()
        Dim Room = CType(H.CrystalReportViewer1.ReportSource.Database.Tables("command").Data, DataTable).Rows.Cast(Of DataRow).Single(Function(R) CDec(R("rate")) = 12)
        Assert.Equal({4100D, 492D}, {CDec(Room("taxable")), CDec(Room("cgst") + Room("sgst"))})
        LoadForm(DalvaRen.net.My.MyProject.Forms.Frm_RentPosting)
        Application.OpenForms.OfType(Of Frm_RentPosting).Single.ButtonShow.PerformClick()
        Assert.Equal(492D, CDec(Harness.Scalar("select sum(amt) from vouchers where txntype='HB' and actnum=75 and amttyp='C'")))
        Dim Said As Integer = Harness.Messages.Count
        Main.MISReportsToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_MIS).Single
        Assert.Contains(F.Grid1.Rows.Cast(Of DataGridViewRow), Function(R) Convert.ToString(R.Cells("Room No.").Value).Trim = "101" AndAlso CDec(R.Cells("Final Amount").Value) = 4592D)
        Assert.Empty(Harness.Messages.Skip(Said))
    End Sub

    ' With an LT table of 1001-7500 at 5 %, the guest with LT pays it on each night's rent; the guest LT exempted does not.
    <Fact>
    Public Sub LuxuryTaxIsChargedOnlyToTheGuestWithLT()
        EnterRooms()
        Main.LTTableMasterCreationToolStripMenuItem.PerformClick()
        Dim L As Frm_LT = DalvaRen.net.My.MyProject.Forms.Frm_LT
        L.ButtonNewTable.PerformClick()
        L.TBLTName.Text = "LUXURY TAX"
        L.TBLTSHname.Text = "LT"
        Dim Slabs As DataTable = L.DGV2.DataSource
        Slabs.Rows.Add(1001, 7500, 0, 5)
        L.DGV2.DataSource = Nothing : L.DGV2.DataSource = Slabs
        L.ButtonUpdate.PerformClick()
        L.Close()
        QuickCheckIn("101", "RAVI KUMAR", "2050")
        QuickCheckIn("102", "ANIL MENON", "2050", True)
        CheckOut("101", False)
        CheckOut("102", False)
        Dim Ravi As String = " from billhist where gno=(select gno from guest where name='RAVI KUMAR')"
        Assert.Equal({102.5D, 5D, 2152.5D}, {CDec(Harness.Scalar("select lt" & Ravi)), CDec(Harness.Scalar("select lrate" & Ravi)), CDec(Harness.Scalar("select total" & Ravi))})
        Assert.Equal(2152.5D, CDec(Harness.Scalar("select total1 from billhist1 where cno=(select cno" & Ravi & ")")))
        Assert.Equal(0D, CDec(Harness.Scalar("select sum(lt) from billhist where gno=(select gno from guest where name='ANIL MENON')")))
    End Sub
End Class
