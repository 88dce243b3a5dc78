' Drives the store purchase and purchase order forms on one seeded store, two items and one
' supplier, and checks stock balances, bills, history lines and vouchers by SQL. The constructor
' seeds the database and starts a timer that closes each print preview a save shows; Dispose stops
' that timer and closes every form but the message boxes. AddLine stands in for the grid editing a
' user does, writing the cells the forms read by index. CreditPurchase saves a two-item credit
' bill, which the edit test then changes.
Imports DalvaRen.net
Imports Xunit

' Store purchase entry and editing (Frm_StorePurchase, Frm_StoreEditPurchase) and
' purchase orders (Frm_POCreate, Frm_POEdit).
Public Class StorePurchaseTests
    Implements IDisposable

    ''' <summary>
    ''' A Windows Forms timer, so its ticks run on the UI thread, also while a preview's modal loop
    ''' runs.
    ''' </summary>
    Private ReadOnly Closer As New System.Windows.Forms.Timer With {.Interval = 200}

    Public Sub New()
        Harness.BehindLicence()
        ' RICE holds 10 KG a bag and SUGAR 5; both start at zero balance in the company's year.
        ' identity_insert lets supplier 1 be given its sid, and it is tied to account 901, the one
        ' the voucher check expects.
        Harness.Scalar("insert into store (storeno,storename,company,fa_posting) values (1,'MAIN STORE',1,'Y') " &
            "insert into storeitems (iname,storeno,luname,huname,luperhu,rate,strate,hsn,glactno) values ('RICE',1,'KG','BAG',10,500,0,'1006','') " &
            "insert into storeitems (iname,storeno,luname,huname,luperhu,rate,strate,hsn,glactno) values ('SUGAR',1,'KG','BAG',5,200,0,'1701','') " &
            "insert into storeprimary (ictrlno,fy,opgbal,balance) select ctrlno,(select fy from finyear where company=1),0,0 from storeitems " &
            "set identity_insert suppliers on insert into suppliers (sid,name,stmode) values (1,'FRESH FOODS',1) set identity_insert suppliers off " &
            "insert into suppglac (sid,supplier,fy,glactno) select 1,1,fy,901 from finyear where company=1")
        ' The bill's print preview is closed as soon as it shows.
        AddHandler Closer.Tick, Sub()
                                    For Each D As Form In Application.OpenForms.OfType(Of PrintPreviewDialog).ToList
                                        D.Close()
                                    Next
                                End Sub
        Closer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Stop()
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name <> "MessageBoxForm" Then F.Close()
        Next
    End Sub

    ' Fills a grid row as picking the item and typing its quantity in bags and the rate does.
    Private Sub AddLine(ByVal Grid As DataGridView, ByVal Ctrlno As Integer, ByVal Bags As Decimal, ByVal PerBag As Decimal, ByVal Rate As Decimal)
        ' Cell 4 takes the loose quantity (bags × units per bag), 6 the bags, 8 the rate per bag,
        ' 9 the line value, 14 the item's control number and 16 the units per bag. For example, 2
        ' bags of RICE at 500 give 20 KG and 1000.
        Dim R As Integer = Grid.Rows.Add()
        Grid.Rows(R).Cells(0).Value = Harness.Scalar("select iname from storeitems where ctrlno=" & Ctrlno)
        Grid.Rows(R).Cells(4).Value = Bags * PerBag
        Grid.Rows(R).Cells(6).Value = Bags
        Grid.Rows(R).Cells(8).Value = Rate
        Grid.Rows(R).Cells(9).Value = Bags * Rate
        Grid.Rows(R).Cells(14).Value = Ctrlno
        Grid.Rows(R).Cells(16).Value = PerBag
    End Sub

    Private Function CreditPurchase() As Frm_StorePurchase
        Dim F = DalvaRen.net.My.MyProject.Forms.Frm_StorePurchase
        F.Show()
        F.ComboBoxStores.SelectedValue = 1
        F.RBCredit.Checked = True
        F.ComboBoxSuppliers.SelectedValue = 1
        F.TBInvoice.Text = "INV-77"
        ' 2 bags each: 20 KG of RICE and 10 KG of SUGAR, the balances the first test expects.
        AddLine(F.Grid1, 1, 2, 10, 500)
        AddLine(F.Grid1, 2, 2, 5, 200)
        F.ButtonUpdate.PerformClick()
        Return F
    End Function

    Private Function Balance(ByVal Ctrlno As Integer) As Decimal
        Return CDec(Harness.Scalar("select balance from storeprimary where ictrlno=" & Ctrlno))
    End Function

    <Fact>
    Public Sub CreditPurchaseOfTwoItemsPostsStockAndTheSupplier()
        Dim F = CreditPurchase()
        ' A saved bill empties the grid, leaving only its new row.
        Assert.Equal(0, F.Grid1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from storebills where txntyp='P' and supplier=1 and invoice='INV-77' and cashpurchase='N'")))
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from storehist where amttyp='C'")))
        Assert.Equal(20D, Balance(1))
        Assert.Equal(10D, Balance(2))
        ' One credit voucher of type SP on the supplier's account 901.
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from vouchers where txntype='SP' and actnum=901 and amttyp='C'")))
    End Sub

    <Fact>
    Public Sub ImmediateIssueSendsThePurchaseToTheOutlet()
        Dim F = DalvaRen.net.My.MyProject.Forms.Frm_StorePurchase
        F.Show()
        ' Ticking immediate issue shows the outlet choice. The bag of RICE is then issued to
        ' outlet 1 at once, so its balance ends at 0: 10 in, 10 out.
        F.CheckBoxImmediateIssue.Checked = True
        Assert.True(F.ComboBoxOutlet.Visible)
        F.ComboBoxOutlet.SelectedValue = 1
        AddLine(F.Grid1, 1, 1, 10, 500)
        F.ButtonUpdate.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from storebills where amttyp='D' and issuedtocode=1")))
        Assert.Equal(0D, Balance(1))
    End Sub

    <Fact>
    Public Sub RegisteredCashPurchaseWithoutTheSellerNameIsRefused()
        Dim F = DalvaRen.net.My.MyProject.Forms.Frm_StorePurchase
        F.Show()
        F.RBCash.Checked = True
        F.CBGSTRegistered.Checked = True
        AddLine(F.Grid1, 1, 2, 10, 500)
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Cash Purchase Seller Name must be provided", Harness.Messages)
        ' The refusal comes before anything is written: no store bill exists.
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from storebills")))
    End Sub

    <Fact>
    Public Sub EditingAPurchaseReplacesItsLinesAndStock()
        CreditPurchase()
        ' The edit form loads the bill named by G_BCtrlno when it is shown.
        G_BCtrlno = CInt(Harness.Scalar("select bctrlno from storebills where txntyp='P'"))
        Dim E = DalvaRen.net.My.MyProject.Forms.Frm_StoreEditPurchase
        E.Show()
        Assert.Equal("INV-77", E.TBInvoice.Text)
        ' Two item rows plus the grid's new row.
        Assert.Equal(3, E.Grid1.Rows.Count)
        ' The edit grid's columns differ from the entry grid's: here cell 3 is the KG quantity and
        ' cell 5 the bags. RICE becomes 3 bags and 30 KG, and SUGAR's row is removed.
        E.Grid1.Rows(0).Cells(3).Value = 30
        E.Grid1.Rows(0).Cells(5).Value = 3
        E.Grid1.Rows.RemoveAt(1)
        E.ButtonUpdate.PerformClick()
        Assert.Contains("Purchase updated", Harness.Messages)
        Assert.Equal(G_BCtrlno, CInt(Harness.Scalar("select bctrlno from storebills where txntyp='P'")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from storehist where amttyp='C' and bctrlno=" & G_BCtrlno)))
        ' Stock follows the edited lines only: RICE is 30 and SUGAR back to 0. The remaining
        ' line's price is 3 bags × 500 = 1500, under the same bill number.
        Assert.Equal(30D, Balance(1))
        Assert.Equal(0D, Balance(2))
        Assert.Equal(1500D, CDec(Harness.Scalar("select price from storehist where amttyp='C'")))
    End Sub

    <Fact>
    Public Sub PurchaseOrderOfTwoItemsIsCreated()
        Dim F = DalvaRen.net.My.MyProject.Forms.Frm_POCreate
        F.Show()
        F.PbCStore.SelectedValue = 1
        F.PBCSeller.SelectedValue = 1
        AddLine(F.Grid1, 1, 2, 10, 500)
        AddLine(F.Grid1, 2, 4, 5, 200)
        F.TBOTherCharges.Text = "50"
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Purchase Order No. 1 created", Harness.Messages)
        Assert.Equal(50D, CDec(Harness.Scalar("select otherchgs from storepurchaseorder where pono=1 and seller=1 and storeno=1")))
        ' 40 is 2 × 10 KG of RICE plus 4 × 5 KG of SUGAR.
        Assert.Equal(40D, CDec(Harness.Scalar("select sum(qty) from storepohist where pono=1")))
    End Sub

    <Fact>
    Public Sub EditingAPurchaseOrderReplacesItsLines()
        Dim F = DalvaRen.net.My.MyProject.Forms.Frm_POCreate
        F.Show()
        F.PbCStore.SelectedValue = 1
        F.PBCSeller.SelectedValue = 1
        AddLine(F.Grid1, 1, 2, 10, 500)
        AddLine(F.Grid1, 2, 4, 5, 200)
        F.ButtonUpdate.PerformClick()
        F.Close()
        ' Frm_POEdit loads the order named by G_PONO when shown; the first order created is number
        ' 1.
        G_PONO = 1
        Dim E = DalvaRen.net.My.MyProject.Forms.Frm_POEdit
        E.Show()
        ' Only the two item rows carry a quantity in cell 4.
        Assert.Equal(2, E.Grid1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Val(R.Cells(4).Value) > 0))
        E.Grid1.Rows(0).Cells(4).Value = 30
        E.Grid1.Rows.RemoveAt(1)
        E.TBDiscount.Text = "25"
        E.ButtonUpdate.PerformClick()
        Assert.Contains("Purchase Order No. 1 updated", Harness.Messages)
        Assert.Equal(25D, CDec(Harness.Scalar("select discount from storepurchaseorder where pono=1")))
        ' After SUGAR's line is removed, only RICE's edited 30 remains.
        Assert.Equal(30D, CDec(Harness.Scalar("select sum(qty) from storepohist where pono=1")))
    End Sub

    <Fact>
    Public Sub PurchaseOrderWithoutASupplierIsRefused()
        Dim F = DalvaRen.net.My.MyProject.Forms.Frm_POCreate
        F.Show()
        F.PbCStore.SelectedValue = 1
        ' An index of -1 leaves no supplier picked.
        F.PBCSeller.SelectedIndex = -1
        AddLine(F.Grid1, 1, 2, 10, 500)
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Select the Supplier", Harness.Messages)
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from storepurchaseorder")))
    End Sub
End Class
