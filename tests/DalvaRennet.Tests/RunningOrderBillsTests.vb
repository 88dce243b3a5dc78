Imports DalvaRen.net
Imports Xunit

' Running orders from "3-Running Orders" and the touch screen, their bills
' (names on the lines, the KOT's date, the waiter, the serial in the settlement list), the e-invoice of a running order's
' bill from F12 and the complimentary report.
Public Class RunningOrderBillsTests
    Inherits RestaurantTest

    Private Shared ReadOnly Property Main As RMSMain
        Get
            Return DalvaRen.net.My.MyProject.Forms.RMSMain
        End Get
    End Property

    ' "Daily Sales Report - Outletwise" (F12) with the day's only bill as the current row.
    Private Shared Function F12() As Frm_F12Sales
        Main.DailySalesReportOutletwiseToolStripMenuItem.PerformClick()
        Dim S As Frm_F12Sales = DalvaRen.net.My.MyProject.Forms.Frm_F12Sales
        S.Grid1.CurrentCell = S.Grid1.Rows(0).Cells("bno")
        Return S
    End Function

    <Fact>
    Public Sub AnOrderWithAnEmptyTableBoxIsRefused()
        RunningOrderTests.SetUpRestaurant()
        RunningOrderTests.Order("", "1", Tuple.Create("TOMATO SOUP", 2))
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("Select the Table"))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from currentkot")))
    End Sub

    ' The bill printed as it is raised and F12's duplicate both name the two items.
    <Fact>
    Public Sub ARunningOrdersBillNamesItsItemsWhenRaisedAndOnF12sDuplicate()
        RunningOrderTests.SetUpRestaurant()
        G_KOTBILLPRINTER = IO.Path.GetTempFileName
        RunningOrderTests.Order("5", "1", Tuple.Create("TOMATO SOUP", 2), Tuple.Create("LIME SODA", 1))
        RunningOrderTests.Bill("5", True)
        Dim Raised As String = IO.File.ReadAllText(G_KOTBILLPRINTER)
        IO.File.WriteAllText(G_KOTBILLPRINTER, "")
        Harness.Answers.Enqueue(DialogResult.OK)
        F12().TSMPrint.PerformClick()
        Dim Duplicate As String = IO.File.ReadAllText(G_KOTBILLPRINTER)
        IO.File.Delete(G_KOTBILLPRINTER)
        For Each Printed In {Raised, Duplicate}
            Assert.Matches("TOMATO SOUP +105.50 +2 +211.00", Printed)
            Assert.Matches("LIME SODA +60.00 +1 +60.00", Printed)
        Next
        Assert.Contains("Duplicate", Duplicate)
    End Sub

    ' The soups' kitchen printer (RMS Configuration's printers) is one that this computer doesn't have, so its KOTs are
    ' spooled to a file beside the program; the KOT printed for the order shows today's date.
    <Fact>
    Public Sub TheKOTShowsTodaysDate()
        RunningOrderTests.SetUpRestaurant()
        Dim Kitchen As String = IO.Path.Combine(Application.StartupPath, "spool", "KITCHEN3.txt")
        IO.File.Delete(Kitchen)
        DalvaRen.net.My.MyProject.Forms.Frm_Settings.Close()
        Main.RMSConfigurationToolStripMenuItem.PerformClick()
        Dim S As Frm_Settings = DalvaRen.net.My.MyProject.Forms.Frm_Settings
        S.TBUsers.SelectedTab = S.TabPagePrinter
        S.DGV1Printers.CurrentCell = S.DGV1Printers.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells("name").Value).Trim = "SOUPS").Cells("name")
        S.TBPrinter.Text = "KITCHEN3"
        S.Button7.PerformClick()
        S.ButtonUpdate.PerformClick()
        S.Close()
        RunningOrderTests.Order("5", "1", Tuple.Create("TOMATO SOUP", 2))
        Dim Printed As String = IO.File.ReadAllText(Kitchen)
        IO.File.Delete(Kitchen)
        Assert.Matches("Time :\d\d:\d\d [AP]M " & Regex(Format(Now, "dd/MM/yy")), Printed)
    End Sub

    Private Shared Function Regex(ByVal Text As String) As String
        Return Text.Replace("/", "\/")
    End Function

    <Fact>
    Public Sub TheBillRaisedShowsTheWaitersName()
        RunningOrderTests.SetUpRestaurant()
        G_KOTBILLPRINTER = IO.Path.GetTempFileName
        RunningOrderTests.Order("5", "1", Tuple.Create("TOMATO SOUP", 2))
        RunningOrderTests.Bill("5", True)
        Dim Printed As String = IO.File.ReadAllText(G_KOTBILLPRINTER)
        IO.File.Delete(G_KOTBILLPRINTER)
        Assert.Contains("Wtr:RAJU", Printed)
    End Sub

    <Fact>
    Public Sub TheSettlementListShowsTheBillsSerial()
        RunningOrderTests.SetUpRestaurant()
        RunningOrderTests.Order("5", "1", Tuple.Create("TOMATO SOUP", 2))
        RunningOrderTests.Bill("5")
        Main.ToolStripMenuItem8.PerformClick()
        Dim P As Frm_KOT_Pymt = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Pymt
        GetType(Frm_KOT_Pymt).GetMethod("Frm_KOT_Pymt_Activated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(P, {P, EventArgs.Empty})
        Dim R As DataGridViewRow = P.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("pend_code1").Value).Trim = "5")
        Assert.Equal(1, CInt(R.Cells("Bill No.").Value))
    End Sub

    ' The touch screen's bill window lists the table's items by name.
    <Fact>
    Public Sub TheTouchBillWindowNamesTheItems()
        Dim T = TouchScreenTests.OrderAtTable5()
        Dim Names As New List(Of String)
        T.BeginInvoke(New MethodInvoker(Sub()
                                            Dim F As Frm_TouchFinal = DalvaRen.net.My.MyProject.Forms.Frm_TouchFinal
                                            Names.AddRange(F.LVBill.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(1).Text.Trim))
                                            F.Close()
                                        End Sub))
        T.ButtonBill.PerformClick()
        Application.DoEvents()
        Assert.Equal({"TOMATO SOUP", "LIME SODA"}, Names.ToArray)
    End Sub

    ' A touch bill settled as complimentary to a party shows that party in the complimentary report.
    <Fact>
    Public Sub TheComplimentaryReportShowsATouchBillsParty()
        Dim T = TouchScreenTests.OrderAtTable5()
        TouchScreenTests.GenerateBill(T)
        T.BeginInvoke(New MethodInvoker(Sub()
                                            Dim S As Frm_TouchSettle = DalvaRen.net.My.MyProject.Forms.Frm_TouchSettle
                                            S.TabControl1.SelectedIndex = 5
                                            S.Button1.PerformClick()
                                            S.TBCompName.Text = "ROTARY CLUB"
                                            S.ButtonAdd.PerformClick()
                                            S.ComParty.SelectedIndex = S.ComParty.FindStringExact("ROTARY CLUB")
                                            Harness.Answers.Enqueue(DialogResult.Yes)
                                            S.Button2.PerformClick()
                                            If Not S.IsDisposed AndAlso S.Visible Then S.Close()
                                        End Sub))
        T.ButtonBill.PerformClick()
        Assert.Equal(6, CInt(Harness.Scalar("select pmode from kithist1")))
        Main.DSalesReportComplemetaryToolStripMenuItem.PerformClick()
        Dim C As Frm_Complementary = DalvaRen.net.My.MyProject.Forms.Frm_Complementary
        Dim Cells = Screens.NextReport(Sub() C.ButtonShow.PerformClick())
        Assert.Contains("ROTARY CLUB", Cells)
    End Sub

    ' Runs Fill on the next dialog of type T once it shows, then closes it: from the dialog's own modal loop only (see
    ' Screens.LoopForm; the restaurant window's timer runs a DoEvents that would take the closed dialog's quit).
    Private Shared Sub OnDialog(Of T As Form)(ByVal Fill As Action(Of T))
        Dim Tm As New Timer With {.Interval = 100}
        AddHandler Tm.Tick, Sub()
                                Dim D = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(X) X.Visible)
                                If D Is Nothing OrElse Screens.LoopForm() IsNot D Then Exit Sub
                                Tm.Stop()
                                Fill(D)
                                D.Close()
                            End Sub
        Tm.Start()
    End Sub

    ' With e-invoicing switched on for the company (the vendor does that: no screen writes einvoiceaccess, so it is set here
    ' by SQL) against the e-invoice stand-in, its test API's header (E-invoice Header Editing) and the hotel's GSTIN (TAX
    ' Nos. Update) entered, a running order's bill with the buyer's GSTIN gets its IRN from F12's "GENERATE E-INVOICE".
    <Fact>
    Public Sub ARunningOrdersBillWithAGstinIsEInvoicedFromF12()
        RunningOrderTests.SetUpRestaurant()
        EInvoiceTestAPI = "http://127.0.0.1:8091"
        Harness.Scalar("update einvoiceaccess set access=1 where company=1")
        ' The e-invoice template for a bill of one rate ships beside the program (006's json1.json, which the build copies
        ' beside this test); the program's folder here is the runner's.
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(RunningOrderBillsTests).Assembly.Location), "json1.json"),
                     IO.Path.Combine(Application.StartupPath, "json1.json"), True)
        OnDialog(Of Frm_LIC)(Sub(L)
                                  L.TBLic1.Text = "32AAACH1234K1Z5"
                                  L.ButtonUpdate.PerformClick()
                              End Sub)
        Main.TAXNosUpdateToolStripMenuItem.PerformClick()
        OnDialog(Of Frm_einvoiceheader)(Sub(H)
                                            H.ButtonNew.PerformClick()
                                            H.TBSource.Text = "ERP" : H.TBGSTIN.Text = "32AAACH1234K1Z5" : H.TBUSERNAME.Text = "hotel" : H.TBPassword.Text = "pw"
                                            H.TBCustomerID.Text = "c1" : H.TBAPIID.Text = "a1" : H.TBAPISecret.Text = "s1" : H.TBEncryption.Text = "N"
                                            H.ButtonSave.PerformClick()
                                        End Sub)
        DalvaRen.net.My.MyProject.Forms.HMSMain.LEinvoiceHeaderEditingToolStripMenuItem.PerformClick()
        RunningOrderTests.Order("5", "1", Tuple.Create("TOMATO SOUP", 2))
        RunningOrderTests.Bill("5", GSTIN:="32BBBCS5678L1Z2")
        Harness.Messages.Clear()
        F12().GENERATEEINVOICEToolStripMenuItem.PerformClick()
        ' The program shows the API's answer.
        Assert.Contains(Harness.Messages, Function(M) M.Contains("""Status_cd"":1"))
        Dim Irn = BitConverter.ToString(Security.Cryptography.SHA256.Create.ComputeHash(Text.Encoding.UTF8.GetBytes("32AAACH1234K1Z5" & Now.Year & "INV" & CStr(Harness.Scalar("select dbo.getgstbillnoservice1(1,bno,txndt,1,outlet,1) from kithist1")).Trim))).Replace("-", "").ToLower
        Assert.Equal(Irn, CStr(Harness.Scalar("select irn from kithistirn")))
        Assert.Equal("Y", CStr(Harness.Scalar("select einvoice from kithist1")))
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "json1.json"))
    End Sub
End Class
