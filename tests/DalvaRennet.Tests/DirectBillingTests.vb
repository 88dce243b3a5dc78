Imports DalvaRen.net
Imports Xunit

' The restaurant's direct billing (Frm_KitchenNEW, 1-Direct Billing): items picked in the grid and the bill settled
' through the payment control.
Public Class DirectBillingTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
        Harness.Scalar("set identity_insert waiter on insert into waiter (code,name) values (1,'RAJU') set identity_insert waiter off insert into outletcomputersetting (code,computer) values (1,upper(host_name())) " &
            "update outlet set servicetax='Y',g_staxincl='N',roundoff='N',sttableno=1,olname=1 " &
            "insert into sttabler (sttableno,rate,samt,eamt,sdt,edt,taxname) values (1,5,0,99999999,'1 Jan 2000','31 Dec 2099','GST') " &
            "insert into kitgroup (code,name) values ('1','SOUPS') insert into kitprime (icode,name,grp,class,subclass,rcode,norate) values (10,'TOMATO SOUP',1,'0','0',1,'N') " &
            "insert into kitmast (code,icode,outlet,name,rate,status) values (100,10,1,'TOMATO SOUP',80,' ')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name <> "MessageBoxForm" Then F.Close()
        Next
    End Sub

    Private Sub Invoke(ByVal F As Form, ByVal Name As String, ByVal Sender As Object, ByVal e As KeyEventArgs)
        F.GetType.GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {Sender, e})
    End Sub

    ' Opens direct billing on outlet 1 with two TOMATO SOUP in the grid.
    Private Function BillOfTwoSoups() As Frm_KitchenNEW
        Dim F As Frm_KitchenNEW = DalvaRen.net.My.MyProject.Forms.Frm_KitchenNEW
        F.Show()
        F.ComboBox2.SelectedValue = 1
        ' Mono keeps no value set in the grid's new row, so the row is added first, as typing into it does.
        F.Grid1.CurrentCell = F.Grid1(0, F.Grid1.Rows.Add())
        F.PBList1.TXTSelection.Text = ".TOM"
        Invoke(F, "PBList1_KeyDown1", F.PBList1, New KeyEventArgs(Keys.Enter))
        F.Grid1.CurrentCell.Value = 2
        Invoke(F, "Grid1_KeyDown", F.Grid1, New KeyEventArgs(Keys.Insert))
        Return F
    End Function

    <Fact>
    Public Sub CashBillOfOneItemIsSavedWithItsTaxAndPostedToCash()
        G_KOTBILLPRINTER = IO.Path.GetTempFileName
        Dim F As Frm_KitchenNEW = BillOfTwoSoups()
        Assert.Equal("168.00", F.Label20.Text)
        Harness.Answers.Enqueue(DialogResult.Yes)
        Harness.Answers.Enqueue(DialogResult.OK)
        F.BtnGenerate.PerformClick()
        ' The saved bill is printed (kitsale31, co_rest_ol1, the outlet's print settings) under the outlet's name, with its lines and total.
        Assert.Contains("c h e c k  t h e   p r i n t e r   f o r   o n l i n e", Harness.Messages)
        Dim Printed As String = IO.File.ReadAllText(G_KOTBILLPRINTER)
        IO.File.Delete(G_KOTBILLPRINTER)
        Assert.Contains("RESTAURANT", Printed)
        Assert.Matches("TOMATO SOUP +80.00 +2 +160.00[\s\S]*Total +168.00[\s\S]*KOT\(s\)", Printed)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from kithist1 where outlet=1 and pmode=1 and finalamt=168 and servicetax=0 and wno=1")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from kithist where code=100 and qty=2 and rate=80")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from vouchers where txntype='KB' and actnum=1 and amttyp='D' and amt=168")))
    End Sub

    ' A bill put on a GL account (KITPayment's mode 4, the account in gno) is debited to that account.
    <Fact>
    Public Sub GLBillIsPostedToTheChosenAccount()
        Harness.Scalar("insert into glprimld (company,fy,cgp_actno,cgp_desc,gstin) values (1,dbo.findfy(1,getdate()),1500,'ABC TRADERS','')")
        Dim F As Frm_KitchenNEW = BillOfTwoSoups()
        F.ComboPaymentMode.SelectedIndex = 3
        F.KitPayment1.PbList1.txtSelection.Text = ".ABC"
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.BtnGenerate.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from kithist1 where pmode=4 and gl='1500' and finalamt=168")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from vouchers where txntype='KB' and actnum=1500 and amttyp='D' and amt=168")))
    End Sub
End Class
