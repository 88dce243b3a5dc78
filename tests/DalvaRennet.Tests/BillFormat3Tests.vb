Imports DalvaRen.net
Imports Xunit

' V - Bils 3 (Frm_BillFormat3): the bill of the guest chosen on the occupancy chart, by kind, from billview and createbill.
Public Class BillFormat3Tests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
        Dim CI As String = Format(Now.Date.AddDays(-2).AddHours(14), "dd MMM yyyy HH:mm")
        Harness.Scalar("insert into room (rno,rnoa,gno,rent1,rent2,drent,dset) values (101,'101',1,1000,1200,0,0) " &
            "insert into gfoodplan (name,plantype) values ('EP',1) insert into guest (gno,eno,rno,name,ci_date,rent,food,male,female,stopextra,qcheck,foodplan) values (1,1,101,'RAVI KUMAR','" & CI & "',1000,0,1,0,0,'N',1) " &
            "insert into roomdues (gno,amount) values (1,200) insert into advance (gno,company,split,amount,txndt) values (1,1,'N',500,'" & CI & "')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name.StartsWith("Frm_") Then F.Close()
        Next
        DalvaRen.net.My.MyProject.Forms.HMSMain.Dispose()
    End Sub

    <Fact>
    Public Sub CheckedOutGuestsBillShowsByKindAndPrints()
        ' Check-out in cash with Print Bill ticked opens the bill's preview (createbill cno,newbillformat3). Mono has no
        ' printer here to draw the preview, so its page is drawn on a bitmap by the document's own page handler.
        G_CO_GNo = 1
        G_FinalBillTotalPgs = 0
        Dim C As Frm_Checkout = DalvaRen.net.My.MyProject.Forms.Frm_Checkout
        C.Show()
        C.DateTimePicker1.Value = Now.Date.AddHours(11)
        Dim Drawn As Exception = New Exception("no preview")
        Dim Tick = Screens.BillDrawer(Sub(Failed) Drawn = Failed)
        C.BeginInvoke(New MethodInvoker(Sub()
                                            Dim P = DalvaRen.net.My.MyProject.Forms.Frm_FinalPayment
                                            P.GridMOP.CurrentCell = P.GridMOP(0, 1)
                                            P.CBBill.Checked = True
                                            Tick.Start()
                                            P.ButtonCheckOut.PerformClick()
                                        End Sub))
        C.ButtonOK.PerformClick()
        Tick.Stop()
        Assert.Contains(Harness.Messages, Function(M) M.Contains("Bill posted"))
        Assert.Null(Drawn)
        Assert.Equal(1, G_FinalBillTotalPgs)
        ' V - Bils 3 with the checked-out guest still chosen lists the bill and its totals by kind.
        DalvaRen.net.My.MyProject.Forms.HMSMain.VBils3ToolStripMenuItem.PerformClick()
        Dim F As Frm_BillFormat3 = Application.OpenForms.OfType(Of Frm_BillFormat3).Single
        Assert.Equal(CInt(Harness.Scalar("select cno from billhist1 where brno=(select brno from guest where gno=1) and split='N'")), CInt(F.ComboBoxBillCo.SelectedValue))
        Dim Lines = CType(F.DGV1.DataSource, DataTable).Rows.Cast(Of DataRow).ToDictionary(Function(R) CStr(R("Description")), Function(R) CDec(R("Amount")))
        Assert.Equal(2000D, Lines("Room Rent"))
        Assert.Equal(200D, Lines("Other Room Dues"))
        Assert.Equal(500D, Lines("Less Advance"))
        Assert.Equal(1700D, Lines("Total Bill Amount"))
        Assert.DoesNotContain(Harness.Messages, Function(M) M.StartsWith("Exception"))
    End Sub
End Class
