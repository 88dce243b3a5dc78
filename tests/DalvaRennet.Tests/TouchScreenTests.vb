Imports DalvaRen.net
Imports Xunit

' The touch screen (Frm_TSN_Starter, the hotel window's "Touch Screen" button): a table's KOT, its bill
' (Frm_TouchFinal) and its settlement (Frm_TouchSettle).
Public Class TouchScreenTests
    Inherits RestaurantTest

    ' Table 5 (or, Room101, the guest checked in to room 101, on Room Service) orders two soups and a soda on the touch screen and
    ' sends them to the kitchen.
    Friend Shared Function OrderAtTable5(Optional ByVal Room101 As Boolean = False) As Frm_TSN_Starter
        If Room101 Then RunningOrderTests.GuestAt101() Else RunningOrderTests.SetUpRestaurant()
        DalvaRen.net.My.MyProject.Forms.HMSMain.TSBTouchScreen.PerformClick()
        Dim T As Frm_TSN_Starter = DalvaRen.net.My.MyProject.Forms.Frm_TSN_Starter
        If Room101 Then
            T.BService2.PerformClick()
            T.LVRooms.Items.Cast(Of ListViewItem).First(Function(I) I.Text.Trim = "101").Selected = True
        Else
            T.LVTables.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "5").Selected = True
        End If
        T.Button7.PerformClick()
        For Each Item In {Tuple.Create("TOMATO SOUP", "2"), Tuple.Create("LIME SODA", "1")}
            T.LVItems.Items.Cast(Of ListViewItem).First(Function(I) I.Text = Item.Item1).Selected = True
            T.TBQty.Text = Item.Item2
            T.ButtonEnter.PerformClick()
        Next
        T.ButtonGenerateKOT.PerformClick()
        Return T
    End Function

    ' "Generate Bill" opens the bill of the table (shown to Seen as it opens), which is raised for two.
    Friend Shared Sub GenerateBill(ByVal T As Frm_TSN_Starter, Optional ByVal Seen As Action(Of Frm_TouchFinal) = Nothing)
        T.BeginInvoke(New MethodInvoker(Sub()
                                            Dim F As Frm_TouchFinal = DalvaRen.net.My.MyProject.Forms.Frm_TouchFinal
                                            Seen?.Invoke(F)
                                            F.TBPax.Text = "2"
                                            F.ButtonGenerate.PerformClick()
                                            If F.Visible Then F.Close()
                                        End Sub))
        T.ButtonBill.PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub ATouchOrderIsBilledAndSettledInCash()
        Dim T = OrderAtTable5()
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from currentkot where pend_type=1 and pend_code='5' and bno=0")))
        GenerateBill(T)
        Assert.Equal("Settle Bill", T.ButtonBill.Text)
        T.BeginInvoke(New MethodInvoker(Sub()
                                            Dim S As Frm_TouchSettle = DalvaRen.net.My.MyProject.Forms.Frm_TouchSettle
                                            S.TabControl1.SelectedIndex = 0
                                                                                Harness.Answers.Enqueue(DialogResult.Yes)
                                            S.Button2.PerformClick()
                                            If Not S.IsDisposed AndAlso S.Visible Then S.Close()
                                        End Sub))
        T.ButtonBill.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select pmode from kithist1")))
    End Sub

    <Fact>
    Public Sub ATouchBillCarriesItsGSTAndRoundOff()
        Dim T = OrderAtTable5()
        GenerateBill(T)
        Assert.Empty(Harness.Messages.Where(Function(M) M.StartsWith("Exception") Or M.StartsWith("Conversion")))
        ' 211 + 60 with GST at 5 % (10.55 + 3.00) is 284.55, rounded to 285.00.
        Assert.Equal(285D, CDec(Harness.Scalar("select finalamt from kithist1")))
        Assert.Equal(13.55D, CDec(Harness.Scalar("select sum(st) from kithist")))
    End Sub

    ' A room's order on Room Service: "Add Coupon" on its bill shows the coupon screen the outlet's 211 + 60 before tax.
    <Fact>
    Public Sub ARoomServiceBillShowsTheCouponScreenItsAmount()
        Dim T = OrderAtTable5(Room101:=True)
        Dim Shown As String = Nothing
        T.BeginInvoke(New MethodInvoker(Sub()
                                            Dim F As Frm_TouchFinal = DalvaRen.net.My.MyProject.Forms.Frm_TouchFinal
                                            F.BeginInvoke(New MethodInvoker(Sub()
                                                                                Shown = DalvaRen.net.My.MyProject.Forms.Frm_Coupon.LabelBill.Text
                                                                                DalvaRen.net.My.MyProject.Forms.Frm_Coupon.Close()
                                                                            End Sub))
                                            Try
                                                GetType(Frm_TouchFinal).GetMethod("Grid3_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.Grid3, New DataGridViewCellEventArgs(F.Grid3.Columns("addcoupon").Index, 0)})
                                            Finally
                                                F.Close()
                                            End Try
                                        End Sub))
        T.ButtonBill.PerformClick()
        Application.DoEvents()
        Assert.Equal("Bill Amount 271.00", Shown)
    End Sub

    ' The customer whom the restaurant window's start enters orders a soup for door delivery in "3-Running Orders": his bill
    ' window on the touch screen lists the outlets of his order, for their discounts and coupons.
    <Fact>
    Public Sub ADoorDeliveryBillListsItsOutlets()
        RunningOrderTests.SetUpRestaurant()
        Dim Main As RMSMain = DalvaRen.net.My.MyProject.Forms.RMSMain
        GetType(RMSMain).GetMethod("RMSmaIN_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, {Main, EventArgs.Empty})
        RunningOrderTests.Order(2, "5550100100", "1", Tuple.Create("TOMATO SOUP", 2)).Close()
        DalvaRen.net.My.MyProject.Forms.HMSMain.TSBTouchScreen.PerformClick()
        Dim T As Frm_TSN_Starter = DalvaRen.net.My.MyProject.Forms.Frm_TSN_Starter
        T.BService3.PerformClick()
        T.LVDDLY.Items(0).Selected = True
        Dim Outlets As New List(Of String)
        T.BeginInvoke(New MethodInvoker(Sub()
                                            Dim F As Frm_TouchFinal = DalvaRen.net.My.MyProject.Forms.Frm_TouchFinal
                                            Outlets.AddRange(F.Grid3.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("outletname").Value).Trim))
                                            F.Close()
                                        End Sub))
        T.ButtonBill.PerformClick()
        Application.DoEvents()
        Assert.Equal({"RESTAURANT"}, Outlets.ToArray)
    End Sub

    ' Table 5's order is of one outlet, so one bill: printed to the bill printer set in "A-Set DMP Printers" (the printer on), it shows
    ' no "Total of All Bills", which adds the bills printed before it.
    <Fact>
    Public Sub ATouchOrderOfOneOutletPrintsItsBillWithNoTotalOfOtherBills()
        Dim T = OrderAtTable5()
        DalvaRen.net.My.MyProject.Forms.RMSMain.ASetDMPPrintersToolStripMenuItem.PerformClick()
        Dim P As Frm_SetPrinter = DalvaRen.net.My.MyProject.Forms.Frm_SetPrinter
        P.LabelPriner3.Text = "TOUCHBILLS"
        P.ButtonUpdate.PerformClick()
        P.Close()
        Dim Bills As String = IO.Path.Combine(Application.StartupPath, "spool", "TOUCHBILLS.txt")
        IO.File.Delete(Bills)
        Harness.Answers.Enqueue(DialogResult.OK)
        GenerateBill(T)
        Dim Printed As String = IO.File.ReadAllText(Bills)
        IO.File.Delete(Bills)
        Assert.Contains("TOMATO SOUP", Printed)
        Assert.DoesNotContain("Total of All Bills", Printed)
    End Sub
End Class
