' Drives master and client screens from HMSMain (the Main inherited from HotelWindowTest) and from
' PbAccMain, then reads results back from the database with Harness.Scalar or from the forms'
' grids. Forms are reached as default instances through My.MyProject.Forms after the click that
' shows them. Forms opened while a click is still running are filled by a delegate queued with
' BeginInvoke before that click, and each Yes/No question is answered in advance by queuing
' DialogResult.Yes on Harness.Answers. The ACouponBookOfAcmeTravels helper gives both coupon tests
' the same company and coupon book.
Imports DalvaRen.net
Imports Xunit

' Masters and clients (marketing managers, access log, LT tables, block conflicts, client billing, coupon details).
Public Class MastersClientsTests
    Inherits HotelWindowTest

    <Fact>
    Public Sub EditingOneMarketingManagerKeepsTheOther()
        Main.MarketingManagerMasterToolStripMenuItem.PerformClick()
        Dim F As Frm_MktMGR = DalvaRen.net.My.MyProject.Forms.Frm_MktMGR
        ' Two managers are saved one after the other; Cancel ends the entry mode before a row is
        ' picked for editing.
        F.ButtonNew.PerformClick()
        F.TBName.Text = "VINOD"
        F.ButtonSave.PerformClick()
        F.TBName.Text = "SUNIL"
        F.ButtonSave.PerformClick()
        F.ButtonCancel.PerformClick()
        ' The grid shows the name typed as "VINOD" as "Vinod", so the row is found by that shown
        ' text; the edit must then rename only that row, leaving one SUNIL and one VINOD KUMAR.
        F.MyDGV1.CurrentCell = F.MyDGV1.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells("MGRName").Value) = "Vinod").Cells("MGRName")
        F.ButtonEdit.PerformClick()
        F.TBName.Text = "VINOD KUMAR"
        F.ButtonUpdate.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from mktmgr where name='SUNIL'")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from mktmgr where name='VINOD KUMAR'")))
    End Sub
    <Fact>
    Public Sub SettingsChangeShowsInTheAccessLogWithDateComputerAndUser()
        Main.HMSConfigurationToolStripMenuItem.PerformClick()
        Dim S As Frm_Settings = DalvaRen.net.My.MyProject.Forms.Frm_Settings
        ' Adding 5 to the field's current value ensures the update has a real change to record in
        ' the access log.
        S.text9.Text = CStr(Val(S.text9.Text) + 5)
        S.ButtonUpdate.PerformClick()
        S.Close()
        Main.AccessLogAnalysisToolStripMenuItem.PerformClick()
        Dim F As Frm_AcclogReader = DalvaRen.net.My.MyProject.Forms.Frm_AcclogReader
        F.ButtonRefresh.PerformClick()
        Dim R = F.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Details").Value).StartsWith("Configuration Settings Changed"))
        Assert.Equal("ADMIN", CStr(R.Cells("User Name").Value).Trim)
        ' The log's date column is compared as text, so it must begin with today's date in "dd MMM
        ' yyyy" form; ListView2 must list this computer, compared in upper case.
        Assert.StartsWith(Format(Now, "dd MMM yyyy"), CStr(R.Cells("Date/Time").Value))
        Assert.Contains(F.ListView2.Items.Cast(Of ListViewItem), Function(I) I.Text.Trim.ToUpper = ThisComputerName)
    End Sub
    <Fact>
    Public Sub FirstLTTableGetsItsSlabsAtCreation()
        Main.LTTableMasterCreationToolStripMenuItem.PerformClick()
        Dim F As Frm_LT = DalvaRen.net.My.MyProject.Forms.Frm_LT
        F.ButtonNewTable.PerformClick()
        F.TBLTName.Text = "LUXURY TAX"
        F.TBLTSHname.Text = "LT"
        ' The slab grid is bound to a DataTable, and two slabs are added straight to that table: 0
        ' to 999 at 0, and 1000 to 99999 at 10, bracketed by BeginLoadData and EndLoadData.
        Dim Slabs As DataTable = F.DGV2.DataSource
        Slabs.BeginLoadData()
        Slabs.Rows.Add(0, 999, 0, 0)
        Slabs.Rows.Add(1000, 99999, 0, 10)
        Slabs.EndLoadData()
        ' Mono's grid shows rows added to its bound table only once bound again.
        F.DGV2.DataSource = Nothing : F.DGV2.DataSource = Slabs
        F.ButtonUpdate.PerformClick()
        Dim Tno As Integer = CInt(Harness.Scalar("select tno from ltmaster where ltname='LUXURY TAX'"))
        ' The new table's tno is read back by its name, and both slabs must be stored under it.
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from lttable where tno=" & Tno)))
    End Sub
    <Fact>
    Public Sub OverlappingBlocksOfOneRoomShowAsAConflict()
        FrontOfficeSteps.EnterRooms()
        ' Two reservations block room 101 for stays one after the other; the second's arrival is then moved a day earlier.
        For Each Arrival In {0, 3}
            Main.ReservationsToolStripMenuItem.PerformClick()
            Dim N As Frm_Reservation = DalvaRen.net.My.MyProject.Forms.Frm_Reservation
            N.TbNumberNGName.Text = "GUEST"
            N.Button1Next.PerformClick()
            ' Arrivals at noon today and noon in three days with three-day stays: the first stay
            ' leaves on the day the second arrives, and only the later one-day move makes the two
            ' blocks overlap.
            N.DateTimePicker1.Value = Now.Date.AddDays(Arrival).AddHours(12)
            N.TbNumberDays.Text = "3"
            N.TbNumberBookedBy.Text = "PHONE"
            N.Button2Next.PerformClick()
            N.ButtonNew.PerformClick()
            N.ComboBoxRoomType.Text = "DELUXE"
            N.ComboBoxFoodPlan.Text = "EP"
            N.TbNumberNOR.Text = "1"
            N.TbNumberRent1.Text = "1500"
            N.ButtonUpdateR.PerformClick()
            N.Button3Next.PerformClick()
            N.Button4Next.PerformClick()
            N.GridBlock.CurrentCell = N.GridBlock.Rows(0).Cells(0)
            ' GridBlock_Click is private, so it is called through reflection with NonPublic or
            ' Instance binding and the grid as sender; ListView1 must then hold room 101 to tick.
            GetType(Frm_Reservation).GetMethod("GridBlock_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(N, {N.GridBlock, EventArgs.Empty})
            N.ListView1.Items.Cast(Of ListViewItem).First(Function(I) I.Text.Trim = "101").Checked = True
            ' The answer is queued before the update, so the question the update raises is met
            ' with Yes.
            Harness.Answers.Enqueue(DialogResult.Yes)
            N.ButtonUpdate.PerformClick()
            N.Close()
        Next
        Main.ReservationsRegisterToolStripMenuItem.PerformClick()
        Dim G As Frm_Reserve_Reg = DalvaRen.net.My.MyProject.Forms.Frm_Reserve_Reg
        ' The register on the second's arrival day, and its "Edit Details" on the second.
        For Each D In {1, 2, 3}
            G.ButtonGoForward.PerformClick()
        Next
        ' The second reservation has the larger ctrlno, so max picks it, and the register row with
        ' that Control No. becomes the current cell for Edit Details.
        Dim Second As Integer = CInt(Harness.Scalar("select max(ctrlno) from sptbrs"))
        G.DGV1.CurrentCell = G.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) Not X.IsNewRow AndAlso CInt(X.Cells("Control No.").Value) = Second).Cells("Control No.")
        ' The edit form opens during the menu click below, so its steps are queued first: move the
        ' arrival one day earlier, select tab 4, answer Yes to the update, and close the form if
        ' the update left it open.
        G.BeginInvoke(New MethodInvoker(Sub()
                                            Dim E As Frm_ReserveEdit = DalvaRen.net.My.MyProject.Forms.Frm_ReserveEdit
                                            E.DateTimePicker1.Value = E.DateTimePicker1.Value.AddDays(-1)
                                            E.TabControl1.SelectedIndex = 4
                                            Harness.Answers.Enqueue(DialogResult.Yes)
                                            E.ButtonUpdate.PerformClick()
                                            If E.Visible Then E.Close()
                                        End Sub))
        G.EditDetailsToolStripMenuItem.PerformClick()
        G.Close()
        Main.CheckForBlockConflictsToolStripMenuItem.PerformClick()
        Dim F As Frm_FindClash1 = DalvaRen.net.My.MyProject.Forms.Frm_FindClash1
        ' Both reservations now hold room 101 over a shared night, so the conflict list must show
        ' two rows for that room.
        Assert.Equal(2, F.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(X) Not X.IsNewRow AndAlso CInt(X.Cells("rno").Value) = 101).Count)
    End Sub
    <Fact>
    Public Sub ClientsCreatedFromTheScreenAreBilled()
        Dim P As PbAccMain = DalvaRen.net.My.MyProject.Forms.PbAccMain
        P.Show()
        For Each Client In {"ACME LTD", "BETA TRADERS"}
            ' Each iteration queues its own delegate before SaveToolStripButton opens
            ' Frm_CreateClients; VB gives every For Each pass a fresh Client, so each delegate
            ' types its own client's name and an amount of 1000.
            P.BeginInvoke(New MethodInvoker(Sub()
                                                Dim C As Frm_CreateClients = DalvaRen.net.My.MyProject.Forms.Frm_CreateClients
                                                C.TB_name.Text = Client
                                                C.TB_amount.Text = "1000"
                                                C.ButtonUpdate.PerformClick()
                                            End Sub))
            P.SaveToolStripButton.PerformClick()
        Next
        P.NewToolStripMenuItem.PerformClick()
        Dim F As Frm_Billing = DalvaRen.net.My.MyProject.Forms.Frm_Billing
        ' Both clients created from the screen must be offered in the billing list, and all of
        ' them are ticked.
        Assert.Equal(2, F.ListView1.Items.Count)
        For Each I As ListViewItem In F.ListView1.Items
            I.Checked = True
        Next
        ' Mono's grid keeps no value the code sets in its new row, so the AMC line is a row as a user's typing makes it.
        F.MyDGV1.Rows.Add()
        F.CheckBox1.Checked = True
        F.ButtonGenerate.PerformClick()
        Assert.Contains("Process Completed", Harness.Messages)
        ' Generating for the two ticked clients must write exactly two bills.
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from bills")))
        P.SaveToolStripMenuItem.PerformClick()
        Dim B As Frm_BillsShow = DalvaRen.net.My.MyProject.Forms.Frm_BillsShow
        ' Names are trimmed and sorted, so the check does not depend on row order; the grid's
        ' new-row placeholder is left out.
        Assert.Equal({"ACME LTD", "BETA TRADERS"}, B.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) CStr(R.Cells("Client").Value).Trim).OrderBy(Function(N) N).ToArray)
        P.GSTExportToolStripMenuItem.PerformClick()
        Dim G As Frm_PBACCGST = DalvaRen.net.My.MyProject.Forms.Frm_PBACCGST
        Assert.Equal({"ACME LTD", "BETA TRADERS"}, CType(G.DGV1.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(R) CStr(R("Client")).Trim).OrderBy(Function(N) N).ToArray)
    End Sub
    ' A company opened from "New Account Opening", and a coupon book (101 to 150) sold to it.
    Private Sub ACouponBookOfAcmeTravels()
        Main.NewAccountOpeningToolStripMenuItem.PerformClick()
        Dim A As Frm_CouponPrePaidNewAccount = DalvaRen.net.My.MyProject.Forms.Frm_CouponPrePaidNewAccount
        A.RadioButton1.Checked = True
        A.TBName.Text = "ACME TRAVELS"
        A.TBEmail.Text = "acme@example.com"
        A.ButtonRegister.PerformClick()
        A.Close()
        ' The coupon book is inserted directly into prepaidcoupons under the company's ctrlno:
        ' numbers 101 through 150, valid from today for six months, denomination '100', final
        ' amount 5000.
        Harness.Scalar("insert into prepaidcoupons (cno,fromno,tono,sdt,edt,denomination,finalamount) select ctrlno,101,150,getdate(),dateadd(m,6,getdate()),'100',5000 from prepaidcouponmaster where name='ACME TRAVELS'")
    End Sub
    <Fact>
    Public Sub CouponDetailsShowACompanysCouponBooks()
        ACouponBookOfAcmeTravels()
        Main.UpdatePrePaidCouponDetailsToolStripMenuItem.PerformClick()
        Dim F As Frm_CouponStock = DalvaRen.net.My.MyProject.Forms.Frm_CouponStock
        F.ComboBoxClient.SelectedIndex = F.ComboBoxClient.FindStringExact("ACME TRAVELS")
        F.Button1.PerformClick()
        Dim R = F.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(X) Not X.IsNewRow)
        ' Coupons 101 through 150 inclusive make 150 - 101 + 1 = 50.
        Assert.Equal(50, CInt(R.Cells("Quantity").Value))
    End Sub
    <Fact>
    Public Sub CouponDetailsCountTheEncashedCouponsOfABook()
        ACouponBookOfAcmeTravels()
        ' Coupon 105 of the book, numbered as the client's number in five digits and the coupon's in six, was encashed.
        Dim Cno As Integer = CInt(Harness.Scalar("select ctrlno from prepaidcouponmaster where name='ACME TRAVELS'"))
        ' For a ctrlno of 7 the number becomes "00007" followed by "000105", that is
        ' "00007000105".
        Harness.Scalar("insert into prepaidhist (couponno,txndt,amt,series) values ('" & Cno.ToString("00000") & "000105',getdate(),100,'')")
        Main.UpdatePrePaidCouponDetailsToolStripMenuItem.PerformClick()
        Dim F As Frm_CouponStock = DalvaRen.net.My.MyProject.Forms.Frm_CouponStock
        F.ComboBoxClient.SelectedIndex = F.ComboBoxClient.FindStringExact("ACME TRAVELS")
        F.Button1.PerformClick()
        ' The single encashed coupon must count as 1 in the book's one row.
        Assert.Equal(1, CInt(F.DGV1.Rows.Cast(Of DataGridViewRow).Single(Function(X) Not X.IsNewRow).Cells("Encashed").Value))
    End Sub
End Class
