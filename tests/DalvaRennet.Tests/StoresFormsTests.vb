' Checks single stores, banquet and travel desk forms by seeding their tables directly with
' Harness.Scalar, opening each form's default instance and driving its controls, then reading the
' results back from the database and from the form's grids and labels. The constructor starts a
' timer that closes report viewer forms as they appear, and Dispose stops it and closes the forms
' left open. AnswerInputBox supplies text to a plain input dialog in the same way, by polling the
' open forms from a timer. Confirmations are answered by queuing results in Harness.Answers before
' the click.
Imports DalvaRen.net
Imports Xunit

' The stores (issue, stock, suppliers), the banquet register and the travel desk's tour bill.
Public Class StoresFormsTests
    Implements IDisposable
    Private ReadOnly Closer As New Windows.Forms.Timer With {.Interval = 300}

    Public Sub New()
        Harness.BehindLicence()
        ' Closes each report viewer form open at a tick; ToList takes a copy first because closing
        ' a form changes Application.OpenForms during the loop.
        AddHandler Closer.Tick, Sub()
                                    For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If TypeOf F Is Frm_Cry_ReportViewer Then F.Close()
                                    Next
                                End Sub
        Closer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Stop()
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Closes every open form except those whose type is named MessageBoxForm.
            If F.GetType.Name <> "MessageBoxForm" Then F.Close()
        Next
    End Sub

    <Fact>
    Public Sub IssueTakesTheStockDownAndNotBelowNil()
        ' An opening balance of 20000 lower units at 1000 per Kg is 20 Kg, the 20.000 shown in the
        ' stock label.
        Dim FY As Integer = GetFY(1, Now)
        Harness.Scalar("insert into store (storeno,storename,company) values (1,'MAIN STORE',1) insert into outlet (code,name) values (1,'MAIN') " &
            "insert into storeitems (iname,huname,luperhu,storeno,rate) values ('SUGAR','Kg',1000,1,50) " &
            "insert into storeprimary (ictrlno,fy,opgbal) values (1," & FY & ",20000)")
        ' G_StoreMinus is set to 0 before the shortage checks that follow.
        G_StoreMinus = 0
        Dim F As Frm_StoreIssue = DalvaRen.net.My.MyProject.Forms.Frm_StoreIssue
        F.Show()
        ' Setting -1 and then 0 makes the index really change, so the item's stock is loaded even
        ' if 0 was already selected.
        F.ComboBoxItem.SelectedIndex = -1
        F.ComboBoxItem.SelectedIndex = 0
        Assert.Equal("Stock : 20.000 Kg", F.LabelStock.Text)
        ' 25 Kg is more than the 20 in stock and is refused; 2.5 is then added as the only line.
        F.TBQty.Text = "25"
        F.ButtonAdd.PerformClick()
        Assert.Contains("Not enough stock of SUGAR", Harness.Messages)
        F.TBQty.Text = "2.5"
        F.ButtonAdd.PerformClick()
        Assert.Equal(1, F.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonSave.PerformClick()
        Assert.Contains("Issue Chalan No. 1 Saved", Harness.Messages)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from storebills where amttyp='D' and issuedtotype=1 and issuedtocode=1")))
        ' The 2.5 Kg issue is stored as 2500 lower units, debited.
        Assert.Equal(2500D, CDec(Harness.Scalar("select qty from storehist where ctrlno=1 and amttyp='D'")))
        Dim S As Frm_StoreStock = DalvaRen.net.My.MyProject.Forms.Frm_StoreStock
        S.Show()
        ' 20 − 2.5 leaves 17.5 Kg; at the rate of 50 that is 875, read from row 1. The
        ' department-wise report's last row gives the issue value, 2.5 × 50 = 125.
        Assert.Equal(17.5D, CDec(S.DGV1.Rows(0).Cells("Stock").Value))
        Assert.Equal(875D, CDec(S.DGV1.Rows(1).Cells("Value").Value))
        Dim D As Frm_Store_Issue_DeptWise = DalvaRen.net.My.MyProject.Forms.Frm_Store_Issue_DeptWise
        D.Show()
        Assert.Equal(125D, CDec(D.DGV1.Rows(D.DGV1.Rows.Count - 1).Cells("Issue Value").Value))
    End Sub

    <Fact>
    Public Sub NewStoreNeedsANameAndTakesTheNextNumber()
        ' Store 4 already exists, so the new store must take 5; the grid then lists both stores.
        Harness.Scalar("insert into store (storeno,storename,company) values (4,'BAR STORE',1)")
        Dim F As Frm_Store = DalvaRen.net.My.MyProject.Forms.Frm_Store
        F.Show()
        ' The first save has no name and only draws the blank-name message, as the grid count of 2
        ' below confirms.
        F.ButtonSave.PerformClick()
        Assert.Contains("Store Name cannot be blank", Harness.Messages)
        F.TBStorename.Text = "MAIN STORE"
        F.ButtonSave.PerformClick()
        Assert.Equal(5, CInt(Harness.Scalar("select storeno from store where storename='MAIN STORE' and company=1")))
        Assert.Equal(2, F.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
    End Sub

    <Fact>
    Public Sub NewSupplierTakesTheNextNumberAndItsGLAccountForTheYear()
        Dim FY As Integer = GetFY(1, Now)
        ' SUNDRY CREDITORS is seeded as GL account 501 for the year, and supplier 3 is inserted
        ' with its identity given explicitly, so the new supplier's number must come after it.
        Harness.Scalar("insert into glprimld (fy,cgp_actno,cgp_desc) values (" & FY & ",501,'SUNDRY CREDITORS') set identity_insert suppliers on insert into suppliers (sid,name,stmode) values (3,'OLD TRADERS',1) set identity_insert suppliers off")
        Dim F As Frm_Suppliers = DalvaRen.net.My.MyProject.Forms.Frm_Suppliers
        F.Show()
        F.ButtonSave.PerformClick()
        Assert.Contains("Supplier Name cannot be blank", Harness.Messages)
        F.TBName.Text = "FRESH FARMS"
        F.ComboBoxGL.SelectedValue = 501
        F.ButtonSave.PerformClick()
        ' 4 follows 3; the link to account 501 is stored per year in suppglac, with the supplier
        ' number held as text.
        Assert.Equal(4, CInt(Harness.Scalar("select sid from suppliers where name='FRESH FARMS'")))
        Assert.Equal(1, CInt(Harness.Scalar("select stmode from suppliers where sid=4")))
        Assert.Equal(501, CInt(Harness.Scalar("select glactno from suppglac where supplier='4' and fy=" & FY)))
        Assert.Equal(2, F.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
    End Sub

    ' Answers the next InputBox the program shows with the given text.
    Private Function AnswerInputBox(ByVal Text As String) As Windows.Forms.Timer
        ' Polls every 200 ms from the moment it is returned, already started.
        Dim T As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList
                                   ' Only a form whose type is exactly Form is answered; forms of
                                   ' derived classes are skipped.
                                   If Frm.GetType IsNot GetType(Form) Then Continue For
                                   ' Stopped at the first match so the text is given once.
                                   T.Stop()
                                   Dim Controls As New List(Of Control)
                                   ' Collects the form and every control nested in it, so a text
                                   ' box or button inside a container is still found.
                                   Dim Walk As Action(Of Control) = Sub(C)
                                                                        Controls.Add(C)
                                                                        For Each Child As Control In C.Controls : Walk(Child) : Next
                                                                    End Sub
                                   Walk(Frm)
                                   Controls.OfType(Of TextBox).First.Text = Text
                                   ' The OK button is matched by its text with the & mnemonic
                                   ' marker removed, ignoring case; First throws if the dialog has
                                   ' no such button.
                                   Controls.OfType(Of Button).First(Function(B) B.Text.Replace("&", "").ToUpper = "OK").PerformClick()
                               Next
                           End Sub
        T.Start()
        Return T
    End Function

    <Fact>
    Public Sub BanquetAdvanceIsRecordedAndCancelledBookingsAreHidden()
        ' WEDDING is open and MEETING has status C, so the register lists only WEDDING until
        ' cancelled bookings are included.
        Harness.Scalar("insert into banqmaster (bnqno,name) values (1,'HALL A') " &
            "insert into banquet (bnqno,name,dob,sdof,status) values (1,'WEDDING',getdate(),getdate()+5,'') " &
            "insert into banquet (bnqno,name,dob,sdof,status) values (1,'MEETING',getdate(),getdate()+6,'C')")
        Dim F As Frm_BnqReg = DalvaRen.net.My.MyProject.Forms.Frm_BnqReg
        F.Show()
        Assert.Equal(1, F.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
        F.CheckBoxCancelled.Checked = True
        Assert.Equal(2, F.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
        F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells("Reg.No")
        ' Set up before the click so the timer answers the amount prompt that the advance menu
        ' item shows.
        AnswerInputBox("5000")
        F.ReceiveAdvanceToolStripMenuItem.PerformClick()
        ' The advance is stored as 5000 with mode 0 and appears in the register row's Advance
        ' column.
        Assert.Equal(5000D, CDec(Harness.Scalar("select cast(amount as money) from banqadv where bnqctrlno=1")))
        Assert.Equal(0, CInt(Harness.Scalar("select mop from banqadv where bnqctrlno=1")))
        Assert.Equal(5000D, CDec(F.DGV1.Rows(0).Cells("Advance").Value))
    End Sub

    <Fact>
    Public Sub TourBillIsTheCostLessDiscountUnderTheNextBillNumber()
        ' OLD TOUR is already billed as bill 7; KERALA TOUR costs 20000 and has an advance of 5000
        ' recorded against control number 2.
        Harness.Scalar("" &
            "insert into ta_itinerary (name,outlet,tc,billed,billno) values ('OLD TOUR',1,9000,'Y',7) " &
            "insert into ta_itinerary (name,outlet,tc,billed) values ('KERALA TOUR',1,20000,'') " &
            "insert into ta_advance (ictrlno,amt,mop) values (2,5000,1)")
        ' Set before the form is shown, to tour 2.
        G_TACtrlno = 2
        Dim F As Frm_TATourBilling = DalvaRen.net.My.MyProject.Forms.Frm_TATourBilling
        F.Show()
        Assert.Equal("5000.00", F.LabelAdvance.Text)
        ' 30000 is more than the 20000 tour cost and is refused. With 1000 off, the balance is
        ' 20000 − 1000 − 5000 = 14000.
        F.TBDiscount.Text = "30000"
        F.ButtonBill.PerformClick()
        Assert.Contains("Discount cannot exceed the tour cost", Harness.Messages)
        F.TBDiscount.Text = "1000"
        Assert.Equal("14000.00", F.LabelBalance.Text)
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonBill.PerformClick()
        Assert.Equal("Y", CStr(Harness.Scalar("select billed from ta_itinerary where ctrlno=2")))
        ' Billing marks the tour billed under number 8, after the existing 7, for 20000 − 1000 =
        ' 19000.
        Assert.Equal(8, CInt(Harness.Scalar("select billno from ta_itinerary where ctrlno=2")))
        Assert.Equal(19000D, CDec(Harness.Scalar("select billamt from ta_itinerary where ctrlno=2")))
    End Sub

    <Fact>
    Public Sub DeletedTourLeavesTheRegister()
        Harness.Scalar("insert into ta_itinerary (name,outlet,tc,billed,txndt) values ('KERALA TOUR',1,20000,'N',getdate()) " &
            "insert into ta_itinerary (name,outlet,tc,billed,txndt) values ('GOA TOUR',1,15000,'N',getdate())")
        User.OneTime = True
        Dim F As Frm_TourRegister = DalvaRen.net.My.MyProject.Forms.Frm_TourRegister
        F.Show()
        ' RBAll lists both tours; deleting the current row after a Yes removes it from the table
        ' and from the grid.
        F.RBAll.Checked = True
        Assert.Equal(2, F.DGV1.Rows.Count)
        F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells("name")
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.DeleteThisEntryToolStripMenuItem.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from ta_itinerary")))
        Assert.Equal(1, F.DGV1.Rows.Count)
    End Sub

    <Fact>
    Public Sub AdjustmentIsKeptApartFromIssuesAndNotBelowNil()
        Dim FY As Integer = GetFY(1, Now)
        Harness.Scalar("insert into store (storeno,storename,company) values (1,'MAIN STORE',1) " &
            "insert into storeitems (iname,huname,luperhu,storeno,rate) values ('SUGAR','Kg',1000,1,50) " &
            "insert into storeprimary (ictrlno,fy,opgbal) values (1," & FY & ",2000)")
        ' 2000 lower units is 2 Kg, so a reduction of 3 is refused and a reduction of 1 is saved.
        G_StoreMinus = 0
        Dim F As Frm_StoreAdjust = DalvaRen.net.My.MyProject.Forms.Frm_StoreAdjust
        F.Show()
        F.RBDecrease.Checked = True
        F.ComboBoxItem.SelectedIndex = -1
        F.ComboBoxItem.SelectedIndex = 0
        F.TBQty.Text = "3"
        F.ButtonSave.PerformClick()
        Assert.Contains("Not enough stock to reduce", Harness.Messages)
        F.TBQty.Text = "1"
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonSave.PerformClick()
        Assert.Contains("Adjustment Saved", Harness.Messages)
        ' The 1 Kg reduction is stored as 1000 lower units in storehist flagged adjust Y, with a
        ' storebills row of txntyp A; the label then shows 1.000 Kg.
        Assert.Equal(1000D, CDec(Harness.Scalar("select qty from storehist where adjust='Y' and amttyp='D'")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from storebills where adjust='Y' and txntyp='A'")))
        Assert.Equal("Stock : 1.000 Kg", F.LabelStock.Text)
    End Sub

    <Fact>
    Public Sub TourAdvanceIsSavedAsCashAndNeedsAnAmount()
        Harness.Scalar("insert into ta_itinerary (name,outlet,tc,billed) values ('KERALA TOUR',1,20000,'')")
        G_TACtrlno = 1
        Dim F As Frm_TA_Advance = DalvaRen.net.My.MyProject.Forms.Frm_TA_Advance
        F.Show()
        ' The first save has no amount and draws the prompt; 3000 is then saved with mode 1.
        F.ButtonSave.PerformClick()
        Assert.Contains("Enter the amount of advance", Harness.Messages)
        F.TBAmount.Text = "3000"
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonSave.PerformClick()
        Assert.Equal(3000D, CDec(Harness.Scalar("select amt from ta_advance where ictrlno=1")))
        Assert.Equal(1, CInt(Harness.Scalar("select mop from ta_advance where ictrlno=1")))
    End Sub
End Class
