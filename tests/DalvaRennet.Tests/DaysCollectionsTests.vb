' Works the main window's menus to record collections of several kinds, then reads MIS Reports'
' Days Collections both from its grid and from the data behind its print. Collections picks the
' report and joins chosen cells of each grid row and each report row into type|amount|amount
' strings. It closes the print preview with a timer so that the print click returns. Each test
' records its collections with the shared front-office, banquet and register steps before calling
' Collections, then compares the strings.
Imports DalvaRen.net
Imports Xunit

' MIS Reports (2) Days Collections lists the day's Service B bills, on-account receipts, banquet
' advances and no-show receipts, on screen and in its print; the WhatsApp Monthwise Report shows its list.
Public Class DaysCollectionsTests
    Inherits HotelWindowTest

    ' Today's Days Collections from "MIS Reports": each row's bill type, cash and room service, on screen and (Printed) in the
    ' report its print shows.
    Private Function Collections(ByRef Printed As List(Of String)) As List(Of String)
        Main.MISReportsToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_MIS).Single
        ' Report type index 1 is Days Collections. Grid cells 1, 3 and 7 are read as the bill
        ' type, cash and room service.
        F.ComboBoxReportType.SelectedIndex = 1
        Dim Rows = F.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(R) String.Join("|", CStr(R.Cells(1).Value), CStr(R.Cells(3).Value), CStr(R.Cells(7).Value))).ToList
        F.ListView1.Items(0).Checked = False
        ' Only item 1 is checked, so the print's Command table holds just the Days Collections
        ' rows.
        F.ListView1.Items(1).Checked = True
        ' The preview opens while Button3's click is still running. A 100 ms timer waits until the
        ' preview is the form Screens.LoopForm reports, then closes it so the click can return.
        Dim Closer As New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    Dim V = Application.OpenForms.OfType(Of Frm_CRY_MIS).FirstOrDefault
                                    If V Is Nothing OrElse Screens.LoopForm() IsNot V Then Exit Sub
                                    Closer.Stop()
                                    V.Close()
                                End Sub
        Closer.Start()
        F.Button3.PerformClick()
        Closer.Stop()
        ' This is read after the preview has closed, so the print's rows can be compared with the
        ' screen's rows.
        Dim Table As DataTable = F.Report.Database.Tables("Command").Data
        ' Amounts are formatted to two decimal places so that they compare with the grid's text.
        Printed = Table.Rows.Cast(Of DataRow).Select(Function(R) String.Join("|", CStr(R("billtype")).Trim, CDec(R("cash")).ToString("0.00"), CDec(R("roomservice")).ToString("0.00"))).ToList
        Return Rows
    End Function

    <Fact>
    Public Sub ServiceBBillsAndOnAccountReceiptsAreCollected()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        FrontOfficeSteps.OpenLocalCalls("0")
        Main.TSMServiceBBilling.PerformClick()
        Dim P As Frm_Phone = Application.OpenForms.OfType(Of Frm_Phone).Single
        ' The first bill is saved with the form's initial mode of payment and no room, so its 112
        ' counts as cash. The second bill uses MOP index 1 and room 101, so its 224 counts as room
        ' service.
        CType(P.DGV1.DataSource, DataTable).Rows.Add("CALLS", 112)
        P.SaveBill()
        P.ComboBoxMOP.SelectedIndex = 1
        P.ComboBoxRoom.SelectedIndex = P.ComboBoxRoom.FindStringExact("101")
        CType(P.DGV1.DataSource, DataTable).Rows.Add("SHIRTS", 224)
        P.SaveBill()
        P.Close()
        FrontOfficeSteps.OnAccountReceipts("1250.50", "800")
        Dim Printed As List(Of String) = Nothing
        Dim Rows = Collections(Printed)
        ' Both local-call bills fall on one row: cash 112 and room service 224. The screen and the
        ' print name the same types differently. On-account receipts leave the screen's
        ' room-service cell empty, but the print shows 0.00.
        Assert.Contains("Local Calls|112.00|224.00", Rows)
        Assert.Contains("On A/C Receipts|1250.50|", Rows)
        Assert.Contains("On A/C Receipts|800.00|", Rows)
        Assert.Contains("LOCAL CALLS|112.00|224.00", Printed)
        Assert.Contains("On Account Receipt|1250.50|0.00", Printed)
        Assert.Contains("On Account Receipt|800.00|0.00", Printed)
    End Sub

    <Fact>
    Public Sub BanquetAdvanceAndNoShowReceiptAreCollected()
        FrontOfficeSteps.EnterRooms()
        StoresBanquetJobsTests.Masters(Main)
        ' The preview closer handles previews opened by the banquet booking and is stopped once
        ' the booking is done.
        Dim Closer = Screens.PreviewCloser()
        StoresBanquetJobsTests.Book(Main, "HALL A", "RAJ WEDDING", 5, "5000")
        Closer.Stop()
        FrontOfficeSteps.Reserve("SARA")
        ' The no-show debit note of 300 is confirmed through the queued Yes answer. It then
        ' appears as Res.Noshow on screen and as Res. No Show Charges in the print.
        OpenedFormsFrontOfficeTests.FromRegister(Of Frm_ResNSEdit)(Function(G) G.MAkeNoShowChargesDebitNoteToolStripMenuItem,
                                                                   Sub(S)
                                                                       S.TBAmount.Text = "300"
                                                                       S.TBReason.Text = "DID NOT ARRIVE"
                                                                       Harness.Answers.Enqueue(DialogResult.Yes)
                                                                       S.ButtonUpdate.PerformClick()
                                                                   End Sub)
        Dim Printed As List(Of String) = Nothing
        Dim Rows = Collections(Printed)
        Assert.Contains("Banquet Advance|5000.00|", Rows)
        Assert.Contains("Res.Noshow|300.00|", Rows)
        Assert.Contains("Banquet Advance|5000.00|0.00", Printed)
        Assert.Contains("Res. No Show Charges|300.00|0.00", Printed)
    End Sub

    <Fact>
    Public Sub WhatsappMonthwiseReportShowsItsEmptyList()
        Main.MonthwiseReportToolStripMenuItem.PerformClick()
        Dim F = Application.OpenForms.OfType(Of Frm_WhatsappConsolidation).Single
        F.Button1.PerformClick()
        Assert.DoesNotContain(Harness.Messages, Function(M) M.StartsWith("Exception"))
        Assert.False(F.DGV1.Columns("MonthStart").Visible)
        ' The grid's placeholder new row is not counted, so an empty list gives 0.
        Assert.Equal(0, F.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
    End Sub

    ' A booking's cash advance of 1000 taken on the booking form and a card receipt of 500 from the
    ' Register's "Receive Advance": Advance Details names their modes and receipt numbers 1 and 2, and Days
    ' Collections counts each under its mode.
    <Fact>
    Public Sub ReservationAdvancesKeepTheirModes()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.Reserve("SARA", Advance:="1000")
        OpenedFormsFrontOfficeTests.FromRegister(Of Frm_ResADV)(Function(G) G.ReceiveAdvanceToolStripMenuItem,
                                                                Sub(A)
                                                                    ' MOP index 1 records the 500 as CREDIT CARD, after
                                                                    ' the booking's 1000 in cash. The receipts are
                                                                    ' numbered 1 and 2 in that order.
                                                                    A.ComboBoxMOP.SelectedIndex = 1
                                                                    A.TBAmount.Text = "500"
                                                                    Harness.Answers.Enqueue(DialogResult.Yes)
                                                                    A.ButtonUpdate.PerformClick()
                                                                End Sub)
        Dim Modes As List(Of String) = Nothing
        OpenedFormsFrontOfficeTests.FromRegister(Of Frm_ResAD)(Function(G) G.AdvanceDetailsToolStripMenuItem,
                                                               Sub(D) Modes = D.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) CStr(R.Cells("Receipt No").Value) & "|" & CStr(R.Cells("Amount").Value) & "|" & CStr(R.Cells("Mode").Value)).ToList)
        Assert.Equal({"1|1000.00|CASH", "2|500.00|CREDIT CARD"}, Modes)
        Dim Printed As List(Of String) = Nothing
        ' The returned screen rows are not used. The checks below read the MIS form, which is
        ' still open, and its print data directly.
        Collections(Printed)
        Dim F = Application.OpenForms.OfType(Of Frm_MIS).Single
        ' On screen the reservation advances are Adv.Ag.Reservations rows with cash in cell 3 and
        ' card in cell 4. In the print they are Reservation.Advance rows with cash and crcard
        ' columns. There is one row per receipt in both.
        Assert.Equal({"1000.00|0.00", "0.00|500.00"}, F.Grid1.Rows.Cast(Of DataGridViewRow).Where(Function(R) CStr(R.Cells(1).Value) = "Adv.Ag.Reservations").Select(Function(R) CStr(R.Cells(3).Value) & "|" & CStr(R.Cells(4).Value)))
        Dim Table As DataTable = F.Report.Database.Tables("Command").Data
        Assert.Equal({"1000.00|0.00", "0.00|500.00"}, Table.Rows.Cast(Of DataRow).Where(Function(R) CStr(R("billtype")).Trim = "Reservation.Advance").Select(Function(R) CDec(R("cash")).ToString("0.00") & "|" & CDec(R("crcard")).ToString("0.00")))
    End Sub
End Class
