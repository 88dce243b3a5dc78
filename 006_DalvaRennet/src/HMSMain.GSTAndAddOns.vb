' Menu click handlers on the main form's partial class, each of which opens a form, shows a modal
' dialog or runs one SQL update. Most handlers first call PWCheck with a numeric code and fixed
' trailing arguments, and return early when it yields False; a few instead let through only user
' number 1. Some handlers write a shared global (G_TDCars, G_GSTR2TDS, G_AgeWise, G_Cry) just
' before opening a form. That lets one form serve several menu entries, so the assignment has to
' come before the form is opened.
Imports PowerReports.net
Imports PowerReports.ModulePOWERREPORTS
Imports JalroDex.net.ModuleJALRODEX
Imports PowerNPW.net.ModulePOWERNPW
Imports DalvaRen.net.Module1
Imports DalvaRen.net.ModulePOSTING
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports System.Security.Permissions

Partial Public Class HMSMain
    Inherits System.Windows.Forms.Form

    Private Sub RoomSectionManagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RoomSectionManagerToolStripMenuItem.Click

    End Sub

    Private Sub RoomSectionMAsterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RoomSectionMAsterToolStripMenuItem.Click
        ' A False result from PWCheck ends the handler before LoadForm runs. The next handler uses
        ' the same code 112, so both room section entries are gated the same way.
        If PWCheck(112, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_sectionManager)
    End Sub

    Private Sub RoomSectionUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RoomSectionUpdateToolStripMenuItem.Click
        If PWCheck(112, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_RoomSectionSetting)
    End Sub

    Private Sub RoomSectionManagerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RoomSectionManagerToolStripMenuItem1.Click

    End Sub

    Private Sub AReservatrionFromXMLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AReservatrionFromXMLToolStripMenuItem.Click
        ' There is no PWCheck or user test here, so this form opens for any user who reaches the
        ' menu item.
        LoadForm(Frm_ReservationFromXML)
    End Sub

    Private Sub CheckStorePrimaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckStorePrimaryToolStripMenuItem.Click
        ' Only User.Number 1 passes; any other number gets a message box and nothing opens.
        If User.Number <> 1 Then
            MsgBox("This option is for JalleLin only")
            Exit Sub
        End If
        LoadForm(Frm_StorePrimary)
    End Sub

    Private Sub FSalesReportClassifiedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FSalesReportClassifiedToolStripMenuItem.Click
        ' Code 117 gates only this itemwise sales entry in this file.
        If PWCheck(117, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_SaleItemwise)
    End Sub

    Private Sub GuestsViewMultipleVisistsOfFITsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuestsViewMultipleVisistsOfFITsToolStripMenuItem.Click
        ' Code 500 is used only by this guest visits entry in this file.
        If PWCheck(500, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GuestMultipleVisits)
    End Sub

    Private Sub CarsMasterOWNToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CarsMasterOWNToolStripMenuItem.Click
        If PWCheck(171, 0, 0, "None", 0) = False Then Exit Sub
        ' G_TDCars picks which of two uses the shared cars and drivers dialog serves: 1 here, 2 in
        ' the drivers handler. It must be set before ShowDialog, because the dialog runs modally
        ' on the default instance.
        G_TDCars = 1
        ' ShowDialog blocks this handler until the dialog is closed.
        Frm_TDCarsANDDrivers.ShowDialog()
    End Sub

    Private Sub DriversMasterOWNToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DriversMasterOWNToolStripMenuItem.Click
        If PWCheck(171, 0, 0, "None", 0) = False Then Exit Sub
        ' Same gate code 171 and same dialog as the cars entry; only the value 2 differs.
        G_TDCars = 2
        Frm_TDCarsANDDrivers.ShowDialog()
    End Sub

    Private Sub TSSLMBRPrinter_Click(sender As Object, e As EventArgs) Handles TSSLMBRPrinter.Click

    End Sub

    Private Sub UBills4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UBills4ToolStripMenuItem.Click
        ' This bill modification form opens without any gate in this handler.
        LoadForm(Frm_BillModify4)
    End Sub

    Private Sub BSMSMenuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BSMSMenuToolStripMenuItem.Click

    End Sub

    Private Sub ExportMastersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportMastersToolStripMenuItem.Click
        ' Both export forms, this one and the next, open without a PWCheck call.
        LoadForm(Frm_TallyExportMasters)
    End Sub

    Private Sub ExportVouchersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportVouchersToolStripMenuItem.Click
        LoadForm(Frm_TallyExportVouchers)
    End Sub

    Private Sub ServerConnectionDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServerConnectionDetailsToolStripMenuItem.Click
        ' Same user-number-1 rule as the store primary entry; other users see a message and
        ' return.
        If User.Number <> 1 Then
            MsgBox("This Option is only for JalleLin")
            Exit Sub
        End If
        LoadForm(Frm_GroupConnection)
    End Sub

    Private Sub GroupLinkerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GroupLinkerToolStripMenuItem.Click
        If PWCheck(710, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GroupLinker)
    End Sub

    ''' <summary>
    ''' This handler is wired to two menu items, so both open the dues form under gate code 710, the
    ''' same code the group linker uses.
    ''' </summary>
    Private Sub GroupCollectiveDuesReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GroupCollectiveDuesReportToolStripMenuItem.Click, HGroupSundryDebtorBalanceToolStripMenuItem.Click
        If PWCheck(710, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GroupDues)
    End Sub

    Private Sub ServiceBBillPrintingContinuousToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceBBillPrintingContinuousToolStripMenuItem.Click
        ' Code 847 gates only this continuous printing entry.
        If PWCheck(847, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_PrintPHONECont)

    End Sub

    Private Sub FGuestDuesNewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FGuestDuesNewToolStripMenuItem.Click
        LoadForm(Frm_GuestDues2)
    End Sub

    Private Sub CommissionReportSelectedPeriodToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CommissionReportSelectedPeriodToolStripMenuItem.Click
        LoadForm(Frm_OTACommission_Periodwise)
    End Sub

    Private Sub HGSTR2ITCCreditsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HGSTR2ITCCreditsToolStripMenuItem.Click
        ' Both GSTR2 entries open the same form; G_GSTR2TDS is 0 here and 1 in the TDS handler,
        ' and that value is the only difference between them.
        G_GSTR2TDS = 0
        LoadForm(Frm_GSTR2)
    End Sub

    Private Sub ITDSReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ITDSReportToolStripMenuItem.Click
        G_GSTR2TDS = 1
        LoadForm(Frm_GSTR2)
    End Sub

    Private Sub CheckSUBGLAccountOSEntriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckSUBGLAccountOSEntriesToolStripMenuItem.Click
        LoadForm(Frm_SUBGL_Integrity)
    End Sub

    Private Sub AutoReverseSUBGLOnAccountEntriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoReverseSUBGLOnAccountEntriesToolStripMenuItem.Click, TSMOnAcReverse.Click
        ' Wired to two menu items. Code 41 is shared with the revival handler below.
        If PWCheck(41, 0, 0, "None", 0) = False Then Exit Sub
        ' G_AgeWise is reset to 0 on every open. The revival handler does not touch it.
        G_AgeWise = 0
        LoadForm(Frm_SUBGL_Reversal)
    End Sub

    Private Sub SUBGLOnAccountEntriesRevivalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SUBGLOnAccountEntriesRevivalToolStripMenuItem.Click, TSMOnAcRevive.Click
        If PWCheck(41, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_SUBGL_Revival)
    End Sub

    Private Sub BillListWithNARRATIONToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BillListWithNARRATIONToolStripMenuItem.Click
        LoadForm(Frm_SERVICEB_NARRATION)
    End Sub

    Private Sub JSUBGLAccountOutstandingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JSUBGLAccountOutstandingToolStripMenuItem.Click
        LoadForm(FRM_SundryCreditors)
    End Sub

    Private Sub BCollectionReportMIS2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BCollectionReportMIS2ToolStripMenuItem.Click
        LoadForm(frm_mis2)
    End Sub

    Private Sub JOutstandingTDSInputGSTReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JOutstandingTDSInputGSTReportsToolStripMenuItem.Click
        LoadForm(Frm_INPUTReport)
    End Sub

    Private Sub InitializeCASHBOXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InitializeCASHBOXToolStripMenuItem.Click
        ' Code 848 gates only the cash box initialisation form.
        If PWCheck(848, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_InitCashBox)
    End Sub

    Private Sub CreatePurchaseOrderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreatePurchaseOrderToolStripMenuItem.Click
        ' Creating a purchase order needs code 259, while the display entry below opens with no
        ' check.
        If PWCheck(259, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_POCreate)
    End Sub

    Private Sub PurchaseOrderDisplayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PurchaseOrderDisplayToolStripMenuItem.Click
        LoadForm(Frm_PODisplay)
    End Sub

    Private Sub TSMJalleLin_Click(sender As Object, e As EventArgs) Handles TSMJalleLin.Click

    End Sub

    Private Sub KGSTCheckReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KGSTCheckReportToolStripMenuItem.Click
        LoadForm(Frm_GSTSERVicevb)
    End Sub

    Private Sub ResAvenueRAteTablesIDCreationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResAvenueRAteTablesIDCreationToolStripMenuItem.Click
        LoadForm(Frm_StaahResRates)
    End Sub

    Private Sub ResAvenueRateUpdationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResAvenueRateUpdationToolStripMenuItem.Click
        LoadForm(Frm_StaahResRateTable)
    End Sub

    Private Sub OTAGLAccountSettingforRESAvenue_Click(sender As Object, e As EventArgs) Handles OTAGLAccountSettingforRESAvenue.Click
        LoadForm(Frm_OTAAccounts)
    End Sub

    Private Sub HSAACReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HSAACReportToolStripMenuItem.Click
        LoadForm(Frm_SACReport)
    End Sub

    Private Sub EBanquetCompanyNameAddressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EBanquetCompanyNameAddressToolStripMenuItem.Click
        LoadForm(Frm_Banqco)
    End Sub

    Private Sub TestToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles TestToolStripMenuItem3.Click
        ' The test form is shown modally with no gate.
        Frm_test.ShowDialog()
    End Sub

    Private Sub LEinvoiceHeaderEditingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LEinvoiceHeaderEditingToolStripMenuItem.Click
        ' Code 849 is checked before the modal header editing dialog opens.
        If PWCheck(849, 0, 0, "None", 0) = False Then Exit Sub
        Frm_einvoiceheader.ShowDialog()

    End Sub

    Private Sub ServicesAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServicesAToolStripMenuItem.Click
        ' Only rows whose notaxcategory is NULL are changed, for example NULL becomes 0 while a
        ' row holding 2 stays 2. Running the update a second time therefore changes nothing more.
        Dim qry As String = "update kitmast set notaxcategory = 0 where notaxcategory is null"
        ExecuteSQL(qry, 0, 999999999, "org")

    End Sub

    Private Sub AddInsToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles AddInsToolStripMenuItem2.Click
        ' The second = is a comparison, so Visible becomes True only when User.Number is 1; with
        ' User.Number 3 the item is hidden. This is recomputed each time the parent item is
        ' clicked.
        MCancelEInvoiceForCOUTBillsOnlyToolStripMenuItem.Visible = User.Number = 1


    End Sub

    Private Sub MCancelEInvoiceForCOUTBillsOnlyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MCancelEInvoiceForCOUTBillsOnlyToolStripMenuItem.Click
        ' This form has no gate of its own; it can be reached from the menu only while the item is
        ' visible, as set in the handler above.
        LoadForm(Frm_EInvoiceCancel)
    End Sub

    Private Sub ServiceCItemsAddEditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceCItemsAddEditToolStripMenuItem.Click
        ' Code 922 is shared by this item editing entry and the next entry, while the last service
        ' C billing entry uses 923.
        If PWCheck(922, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ServiceCAddItems)
    End Sub

    Private Sub ServiceCEnterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceCEnterToolStripMenuItem.Click
        If PWCheck(922, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(FrmServiceCBilling)
    End Sub

    Private Sub AServiceCBillingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AServiceCBillingToolStripMenuItem.Click
        If PWCheck(923, 0, 0, "None", 0) = False Then Exit Sub
        ' Code 923 gates this billing form separately from the two 922 entries.
        LoadForm(Frm_ServiceCBilling)
    End Sub

    Private Sub HMSMain_Load_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub BToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BToolStripMenuItem.Click
        ' The report viewer takes its report number and query text from G_Cry, so both fields are
        ' filled in before the viewer opens modally.
        G_Cry.CryNo = 133
        ' The left joins keep every service bill even when no history, guest or room row matches,
        ' and those columns then come back NULL. A bill matched by three history rows appears
        ' three times, and a guest linked to two rooms doubles each row again. Only bills whose
        ' status is a single space are selected.
        G_Cry.CryPara1 = ("select servicecbill.*,servicechist.ctrlno hctrlno,bctrlno,servicechist.name iname,rate,qty,guest.name,room.rnoa from servicecbill left join servicechist on servicecbill.ctrlno=servicechist.bctrlno left join guest on guest.gno= servicecbill.gno left join room on guest.gno=room.gno where servicecbill.status = ' '")

        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub MSHSNReport_Click(sender As Object, e As EventArgs) Handles MSHSNReport.Click
        ' The HSN report form opens with no gate.
        LoadForm(Frm_GSTHSNReport)
    End Sub

    Private Sub ToolStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked

    End Sub

    Private Sub OGSTAddonReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OGSTAddonReportToolStripMenuItem.Click
        ' This GST addon report opens without a PWCheck call.
        LoadForm(Frm_GST1Addon)

    End Sub

    Private Sub MonthwiseReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonthwiseReportToolStripMenuItem.Click
        LoadForm(Frm_WhatsappConsolidation)

    End Sub

    Private Sub IGuestRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IGuestRegisterToolStripMenuItem.Click
        ' The guest register form likewise opens ungated.
        LoadForm(Frm_GuestRegister)

    End Sub


    Private Sub KEditGLNsmesBulkEditMivivioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KEditGLNsmesBulkEditMivivioToolStripMenuItem.Click
        ' Code 856 must pass before the bulk GL name editing form opens.
        If PWCheck(856, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GLEditQuarotro)

    End Sub

    Private Sub HMSMain_ImeModeChanged(sender As Object, e As EventArgs) Handles Me.ImeModeChanged

    End Sub
End Class
