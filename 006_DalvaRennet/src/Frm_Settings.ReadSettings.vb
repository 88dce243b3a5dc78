' Loads the stored configuration into every control of the settings form. Sources include one row
' of the setting table, RSSETTING, GetCatelog entries, My.Settings, form-level globals and several
' lookup queries. UpdtSettings runs straight through: the single row feeds most controls, then
' separate short-lived SqlConnections resolve outlet and item names, bind the per-outlet grid,
' fill the store and basic lists, the kitchen-group printer grid and the guest card lines. Option
' Compare Text makes every string comparison with = in this file case-insensitive, so a stored "y"
' ticks a box just as "Y" does.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Frm_Settings
    Inherits Form

    ''' <summary>
    ''' Fills controls one after another with no early exit. Values are converted at run time as
    ''' they are assigned, so a DBNull or out-of-range value in most columns throws and stops the
    ''' load, because only the store and basic block near the end is inside a Try. The method
    ''' finishes by calling MakeARRAY(0).
    ''' </summary>
    Private Sub UpdtSettings()
        Dim i As Integer
        ' "top 1" with no ORDER BY means only whichever row the server returns first is used;
        ' every later RS(...) read comes from this one row.
        RS = GetDR("select top 1 * from setting", 0, 1000000)
        ' The flag is ticked for "Y" or "y" because of Option Compare Text; any other value,
        ' including blank, leaves it unticked.
        CHK_BillConsolidationSplit.Checked = RS("g_BillConsolidationSplit") = "Y"
        x1space.Text = RS("G_X1space")
        ' RSSETTING lookups are mixed with reads from the row above, so a setting may come from
        ' either source depending on the control.
        CB_CheckoutValidation.Checked = RSSETTING("checkvalidation")
        TBFoodLine.Text = RSSETTING("g_foodline")
        TBGLChecker.Text = RS("glchecker")
        ' Assigning a number to CheckState maps 0 to Unchecked, 1 to Checked and 2 to
        ' Indeterminate; any other number raises an exception.
        CB_GnomanualSetting.CheckState = RS("Gnomanualsetting")
        ManualGNO.Text = RS("manualgno")
        TBExtraRentGraceTime.Text = RSSETTING("extrarentgracetime")
        CBshiftrent.Checked = RSSETTING("shiftrent")
        ' Only a value of exactly 1 ticks the box; 0, 2 or any other number leaves it clear.
        CB_GSTCHECK.Checked = RSSETTING("GSTCHECK") = 1
        CB_ReserveEmail.CheckState = RSSETTING("ReserveEmail")
        TBServicechgs.Text = RS("servicechgs")
        ' Unlike most columns, this value passes through GiveNull before becoming a CheckState.
        DuplicatePrint.CheckState = GiveNull(RSSETTING("duplicateprint"), 1, 0)
        TBMSME.Text = RSSETTING("MSME")
        Chk_bhaorao.CheckState = RSSETTING("BHAORAO")
        CB_G_PrintDeleted.CheckState = GiveNull(RS("PRINTDELETED"), 0, 0)
        cb_nohallcharges.CheckState = RS("nohallcharges")
        CB_BANQDifferent.CheckState = RS("banqdifferent")
        CB_G_Advance_With_Chkin.Checked = RS("G_advance_with_chkin")
        CBOccLine.Checked = RS("g_occline")
        CBFullRent.Checked = RS("g_fullrent")
        CB_STOP_ROUNDOFF_AUTOBILLING.CheckState = RS("stop_roundoff_autobilling")
        TBEXBEDWatcher.Text = RS("exbedwatcher")
        CBAuthorityrequiresforpurchaseorder.CheckState = RSSETTING("G_AUthorityforPurchaseorder")
        CBGLCheck.CheckState = My.Settings.GLCheck
        TBTempTablesComputer.Text = RS("g_deletetemptablescomputer")
        CB_TCS_ON_VAT.CheckState = RSSETTING("TCSONVAT")
        CB_TCS_ON_EXCISE.CheckState = RSSETTING("TCSONEXCISE")
        CB_VAT_ON_EXCISE.CheckState = RSSETTING("vatonexcise")
        CB_VAT_ON_TCS.CheckState = RSSETTING("vatontcs")
        CBdoubleyear.CheckState = RSSETTING("doubleyear")
        ' The two paper-size buttons read the same column: 0 selects RBA4 and any other value
        ' selects RBA5, so exactly one ends up checked.
        RBA4.Checked = RS("g_travelchalansize") = 0
        RBA5.Checked = RS("g_travelchalansize") <> 0
        TBTEXT.Text = RS("duelettertext")
        CBAUTOBUNDLEEXBED.CheckState = RS("AUTOBUNDLEEXBED")
        CBSSL.CheckState = RS("sslenable")
        CB_KOTSettlementBill.CheckState = RS("kotsettlementbill")
        CBBillYear.CheckState = RS("billyear")
        CBShowRent.CheckState = RS("showrent")
        CB_RoomSection.CheckState = RS("roomsection")
        TBGSTPaidBills.Text = RS("gstpaidbills")
        CB_EMAILPHONE.CheckState = RS("g_emailphone")
        TBMiniBarPrinter.Text = RS("mbrprinter")
        TBGSTState.Text = RS("gststate")
        CBNoShowGST.SelectedValue = RS("sttableno_noshow")
        BuzzerIP.Text = RS("gbuzzerip")
        CB_G_GSTBILLFormat.CheckState = RS("g_gstbillformat")
        ' GroupBox4 is hidden when G_LTInclusive is "Y" in either case, and shown for every other
        ' value.
        GroupBox4.Visible = RSSETTING("G_LTInclusive") <> "Y"
        ' "#0.00" always shows two decimals and at least one whole digit, for example 5 becomes
        ' "5.00" and 0.5 becomes "0.50".
        TB_G_RedAlert.Text = Format(RSSETTING("g_redalert"), "#0.00")
        CBExbedSplit.CheckState = RSSETTING("exbedsplit")
        TBPaperHeight.Text = RSSETTING("paperheight")
        ' The stored number is used as a list position, so it must be -1 or lie within the combo's
        ' item count, or the assignment throws.
        ComboBoxLT.SelectedIndex = RSSETTING("ltsetting")
        CBAutoEno.CheckState = RSSETTING("enoisgno")
        TBAdvanceName.Text = RS("advancename")
        DMPPrePrint1Space = DMPPrePrint2Space
        CBinbuiltSMS.Checked = RSSETTING("g_inbuiltsms")
        CBEtherNetBuzzer.CheckState = RSSETTING("G_EtherNetPrint")
        TBDai.Text = RS("onetimeperiod")
        CB_BillFormat.Checked = RS("g_billformat") = 1
        ' This visibility depends on the checkbox set on the previous line, so these two lines
        ' must stay in this order.
        GroupBoxNEWFormat3.Visible = CB_BillFormat.Checked
        CB_NewBillFormat3.CheckState = RSSETTING("newbillformat3")
        CBShowPhotoonBills.Checked = RS("g_photoonbill") = 1
        TBSecretMail.Text = RS("secretmail")
        LabelFBFName.Text = RS("fbfname")
        LabelFBFSize.Text = RS("fbfsize")
        CheckBoxBold.CheckState = RS("fbfbold")
        CheckBoxItalics.CheckState = RS("fbfitalic")
        LabelFBFColor.Text = RS("fbfcolor")
        LabelCOName.Text = GetCOName(1)
        MakeCoName()
        ' Catalogue entries 1 to 9 each drive one button: a value of 0 checks it and anything else
        ' clears it. For example, if entry 3 returns "1", RBTTDmp ends unchecked. A non-numeric
        ' entry makes CInt throw.
        RBCODMP.Checked = CInt(GetCatelog(Me, 1, 0)) = 0
        RBAdvDMP.Checked = CInt(GetCatelog(Me, 2, 0)) = 0
        RBTTDmp.Checked = CInt(GetCatelog(Me, 3, 0)) = 0
        RBCommDMP.Checked = CInt(GetCatelog(Me, 4, 0)) = 0
        RBCFORMDmp.Checked = CInt(GetCatelog(Me, 5, 0)) = 0
        RBVouDmp.Checked = CInt(GetCatelog(Me, 6, 0)) = 0
        RBCHQDmp.Checked = CInt(GetCatelog(Me, 7, 0)) = 0
        RBResAdvDMP.Checked = CInt(GetCatelog(Me, 8, 0)) = 0
        RBBNQDmp.Checked = CInt(GetCatelog(Me, 9, 0)) = 0
        ' CInt rounds halves to the nearest even number, so a stored "2.5" shows as 2 and "3.5" as
        ' 4.
        txt_idletime.Text = CInt(GetCatelog(Me, 10, 0))
        Txt_AutoLogoutTime.Text = CInt(GetCatelog(Me, 11, 0))
        Check_AllowDelete.Checked = G_AllowDelete
        SQL = "select * from kitmast_v where outlet = " & RS("g_autobilloutlet") & " and status = ' ' and norate = 'Y' order by name"
        CBConfirmKOTPrinting.Checked = RS("G_confirmkotprint")
        ComboBox_G_12_14.SelectedIndex = RS("g_12_24_index")
        CB_G_12_24.Checked = RS("g_12_24_freeze") = 1
        TBLTName.Text = RS("g_ltname")
        TBLTNameSH.Text = RS("g_ltnamesh")
        ComboAlpha.SelectedIndex = RS("G_AlphaSet")
        Check_CashEntries.Checked = RS("G_CashEntries") = 1
        CHK_GuestSignature.Checked = RS("g_guestsignature") = 1
        Chk_G_BlockRooms.Checked = RS("G_blockrooms") = 1
        Chk_G_FoodPlanToPrintInBill.Checked = RS("g_foodplantoprintinbill")
        CBG_FPCheck.CheckState = RS("g_fpcheck")
        ' One command object is reused for three lookups. Each reader is closed before the next
        ' ExecuteReader, because a connection allows only one open reader at a time here.
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim cmd As New SqlCommand("select * from phoutlet where outlet = @outlet", CN)
            ' Both the outlet id and, below, the automatic-billing codes come from the settings
            ' row; the controls are matched by name, not by code.
            cmd.Parameters.AddWithValue("@outlet", RS("cardchargeoutlet"))
            Dim RD As SqlDataReader = cmd.ExecuteReader
            If RD.Read Then
                With DCSLOutlet
                    ' FindString does a case-insensitive prefix match and returns the first item
                    ' that starts with the trimmed name. If none matches it returns -1, which
                    ' clears the selection, so the combo must already be filled for this to select
                    ' anything.
                    .SelectedIndex = .FindString(RD("name").ToString.Trim)
                End With
            End If
            RD.Close()
            cmd.CommandText = "select * from outlet where code = @code"
            ' Clearing the parameters before each reuse stops the second and third queries, which
            ' both declare @code, from declaring the same parameter twice.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@code", RS("G_autobilloutlet"))
            RD = cmd.ExecuteReader
            If RD.Read Then
                With ComboBoxOutlets
                    .SelectedIndex = .FindString(RD("name").ToString.Trim)
                End With
            End If
            RD.Close()
            cmd.CommandText = "select * from kitmast_v where code = @code"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@code", RS("G_autobillcode"))
            RD = cmd.ExecuteReader
            If RD.Read Then
                With ComboBoxItems
                    .SelectedIndex = .FindString(RD("name").ToString.Trim)
                End With
            End If
            CN.Close()
        End Using
        CBPostingDate.CheckState = RS("g_postingdate")
        TBNetHeight.Text = G_NetHeight
        TBNetWidth.Text = G_NetWidth
        CHK_G_STONSC.Checked = RS("g_stonsc") = 1
        CB_EmailOption.Checked = RS("g_emailoption")
        TB_PEmail.Text = RS("g_pemail")
        TB_PEMailPW.Text = RS("g_pemailpw")
        TB_PEmailSMTP.Text = RS("g_pemailsmtp")
        TB_PEmailPort.Text = RS("g_pemailport")
        HeadOtherChgs.Text = RS("g_headotherchgs")
        TitleOtherChgs.Text = RS("g_titleotherchgs")
        ' The card charge amount passes through GiveNull before display.
        TBSLAmt.Text = GiveNull(RS("cardchargeamt"), 0, 0)
        ComboG_FoodCoupon.SelectedIndex = RS("g_foodcoupontype")
        Chk24Hours.Checked = RS("G_Auto24Hour") = 1
        Chk_G_Early.Checked = RS("g_early") = 1
        Text24Start.Text = RS("G_Auto24Start")
        Text24End.Text = RS("G_Auto24End")
        TextG_FirstHalfCutOffTime.Text = RS("G_FirstHalfCutOffTime")
        TextG_SecondHalfCutOffTime.Text = RS("G_SecondHalfCutOffTime")
        Chk_ExpShow.Checked = RS("G_ExpShow") = 1
        CHK_G_SCVAT.Checked = RS("G_SCVAT") = 1
        RBRupees.Checked = RS("g_kitroff") = 0
        RBPaise.Checked = RS("g_kitroff") = 1
        CHK_G_TimeControledQCheck.Checked = RS("g_timecontroledqcheck") = 1
        CHK_G_ProformaTitle.Checked = RS("g_proformatitle") = 1

        ' A second connection reads the first extra-bed row joined to its outlet name. With no
        ' ORDER BY, which row is first is left to the server, and when there are no rows both
        ' fields keep their current text.
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim cmd As New SqlCommand("select top 1 exbedco.*,phoutlet.name name from exbedco join phoutlet on phoutlet.outlet=exbedco.outlet", CN)
            Dim rd As SqlDataReader = cmd.ExecuteReader
            If rd.Read Then
                DC_ExBed.Text = rd("name")
                txt_Exbed.Text = rd("narration")

            End If
        End Using
        RBHotelPreDefined.Checked = RS("g_hotelmaster") = 1
        ' The two buttons split on the same column: 1 selects the predefined option and every
        ' other value selects user-entered.
        RBHotelUserEntered.Checked = RS("g_hotelmaster") <> 1
        CB_HotelRateDisplay.Checked = RS("g_hotelratedisplay")
        TBBillPreFix.Text = RS("g_billprefix")
        Check12Noon.Checked = RS("G_12Noon") = 1
        ' When the trimmed stored time is empty, "12:00 PM" is used; otherwise the raw column
        ' value is used. IIf evaluates both branches, so g_12noonstr is read either way.
        Dim noonstrdate As String = IIf(GiveNull(RS("G_12Noonstr").ToString.Trim, "12:00 PM", 0) = "", "12:00 PM", RS("g_12noonstr"))
        ' Parsing a time-only string such as "12:00 PM" yields today's date at that time, and the
        ' parse follows the current culture's format rules.
        datetimepicker12Noon.Value = Date.Parse(noonstrdate)
        Txt_HeaderHeight.Text = RS("G_BillHeaderHeight")
        Chk_SupressRoomTypesInBills.Checked = G_SupressRoomTypesInBills = 1
        Chk_ShRooms.Checked = RS("G_ShRooms") = 1
        Chk_BnoisEno.Checked = RS("BnoIsEno") = 1
        Chk_KotMerge.Checked = RS("G_KOTMerge") = 1
        Dc_NatiOnality.Text = RS("G_defaultnationality")
        Chk_G_storeminus.Checked = RS("G_StoreMinus") = 1
        Chk_G_DisableSplDiscount.Checked = RS("G_DisableSplDiscount") = 1
        Chk_G_Footer2.Checked = RS("G_Footer2") = 1
        Chk_G_IndicateServiceNo.Checked = G_IndicateServiceNo = 1
        Chk_G_KOT_GuestSIgn.Checked = RS("G_KOT_GuestSign") = 1
        Chk_G_ScNettRent.Checked = RS("G_SCNettRent") = 1
        Chk_GPDesignationwise.Checked = RS("G_GPDesignationwise") = 1
        Chk_G_donChangeReservationRent.Checked = RS("G_DonChangeReservationRent") = 1
        Chk_AutoGuestad.Checked = RS("g_autoguestad") = 1
        Chk_AutoGuestSet.Checked = RS("g_autoguestset") = 1
        Chk_ConRent.Checked = RS("G_ConRent") = 1
        Chk_AllowCredit.Checked = RS("AllowCredit") = 1
        Chk_CashBox.Checked = RS("G_CashBox") = 1
        Chk_G_LTonSC.Checked = RS("G_LTonSc") = 1
        Chk_G_ShowAllAc.Checked = RS("G_ShowAllAc") = 1
        Chk_G_Guest_Card.Checked = RS("G_Guest_Card") = 1
        Txt_Voucher_Eject.Text = RS("G_Voucher_Eject")
        Chk_G_PWControl.Checked = RS("G_PWControl") = 1
        Txt_G_PWDays.Text = RS("G_PWDays")
        ' Only "N" or "Y" (either case) selects a button; any other value leaves both cleared.
        RBSTDRules.Checked = RS("g_fixstd") = "N"
        RBSTDNORules.Checked = RS("g_fixstd") = "Y"
        TBHotelSTDPulse.Text = RS("g_stdpulse")
        TBHotelSTDRate.Text = RS("g_stdrate")
        TBHotelISDPulse.Text = RS("g_isdpulse")
        TBHotelISDRate.Text = RS("g_isdrate")
        Chk_Backcolor.Checked = RS("G_FinalBillBackColor") = 1
        Chk_Logo.Checked = RS("G_LOGO") = 1
        Chk_MisENo.Checked = RS("G_MISENo") = 1
        Check_scforall.Checked = RS("scforall") = 1
        Text_Shortcurrency.Text = RS("shortcurrency")
        Text_Rupees.Text = RS("currency1")
        Text_Paise.Text = RS("currency2")
        Chk_Disc_LTRULES.Checked = RS("g_disc_ltrules") = 1
        Txt_Juri.Text = RS("G_Juri")
        Chk_SCEnabled.Checked = RS("G_SCEnabled") = 1
        Chk_AutoSplDisc.Checked = RS("G_AutoSplDisc") = 1
        TextCIT.Text = RS("G_CIT_Excuse")
        TEXTCOT.Text = RS("G_COT_Excuse")
        CHK_SC_LTRules.Checked = RS("G_SC_LTRULES") = 1
        CHK_SC_AfterDISC.Checked = RS("G_SC_AFTERDISC") = 1
        text9.Text = RS("g_kotfinaltime")
        Chk_LTInclusive.Checked = RS("G_LTInclusive") = "Y"
        CHK_ShowAuto.Checked = RS("G_AutoBillShow") = "Y"
        ' A value of 0 selects the 40-column option and 1 the 32-column option; other values clear
        ' both.
        RBKIT40.Checked = RS("g_couponprinter") = 0
        RBKIT32.Checked = RS("g_couponprinter") = 1
        TbCashier.Text = RS("G_Cashier")
        TBFoodBill.Text = RS("FoodBillNarration")
        ' A blank narration is replaced with a default so the food bill never shows empty text.
        If TBFoodBill.Text = "" Then TBFoodBill.Text = "Extras Food Bill"
        FreeLimit.Checked = RS("G_FreeLimit")
        Chk_Auto_Rent.Checked = RS("G_Auto_Rent")
        Chk_AllowDiscount.Checked = RS("g_disc_allow")
        Chk_GuestDetails.Checked = RS("g_guestdetails")
        ' 1 selects bill numbering at check-in and 0 at check-out; any other value clears both
        ' buttons.
        RBBillGenerationatCheckin.Checked = RS("G_Bno_Generation") = 1
        RBBillGenerationatCheckout.Checked = RS("g_bno_generation") = 0
        chk_strictlt.Checked = RS("g_strictlt") = "Y"
        Chk_LetterHead.Checked = RS("G_Bill_LH") = "Y"
        Chk_Wings.Checked = RS("G_OccWings")
        Chk_OccNew.Checked = RS("G_OccNew")
        Chk_Quick.Checked = RS("G_Quick")
        Chk_Passport.Checked = RS("G_Passport_Compel")
        Chk_SC.Checked = RS("G_SC_default") = "Y"
        TB_SC.Text = RS("G_SC_Rate")
        ' Visibility of the pre-printed option follows G_NewModelBill, while its tick is set
        ' separately from G_PreprintedFinal further down.
        Chk_Preprintedfinal.Visible = RS("G_NewModelBill") = "Y"
        ' Chk_Logo was already set above from G_LOGO = 1; this later assignment uses the column
        ' value directly and is the one that remains.
        Chk_Logo.Checked = RS("G_LOGO")
        Chk_HalfDayPermit.Checked = RS("G_HalfDayPermit")
        TBOCCCols.Text = RS("G_occcols")
        TBOCCHeight.Text = RS("g_occrh")
        TBOCCWidth.Text = RS("g_occrw")
        exbed.Checked = RS("g_exbed") = 1
        ' Computer names are shown upper-cased.
        TBCMakeMyRoom.Text = UCase(RS("G_MakeMyRoomComputer"))
        TBCBackup.Text = UCase(RS("G_BackupComputer"))
        TBCPDA.Text = UCase(RS("G_PDAWatcher"))
        TBCEPBX.Text = UCase(RS("G_EPBXWatcher"))
        TBCTentative.Text = UCase(RS("G_TentComputer"))
        TBCPickup.Text = UCase(RS("G_PickupComp"))
        TBCWakeup.Text = UCase(RS("G_WakeUpComputer"))
        TBCODUE.Text = UCase(RS("codue"))
        ' ToString turns a DBNull into an empty string before upper-casing.
        TBSMS.Text = RS("smswatcher").ToString.ToUpper
        Chk_Billconsolidation.Checked = RS("G_BillConsolidation") = "Y"
        Chk_Preprintedfinal.Checked = RS("G_PreprintedFinal") = "Y"
        Chk_NewModelBill.Checked = RS("G_NewModelBill") = "Y"
        chk_timestamp.Checked = RS("G_BillTime") = 1
        Chk_g_closeimmediate.Checked = RS("G_CloseImmediate") = 1
        Chk_EPBX.Checked = RS("G_EpbxMenu") = 1
        TBLocalCallRate.Text = RS("G_CallRate")
        TBRulesPulseRate.Text = RS("G_PulseRate")
        TBRulesSTRate.Text = RS("G_Phonetax")
        TBRulesHC.Text = RS("G_HotelPhoneHandlingChgs")
        ' "Y" selects yearly and "N" daily numbering; other values clear both.
        RBYearly.Checked = RS("G_numbering") = "Y"
        RBDaily.Checked = RS("G_numbering") = "N"
        ComboBoxEPBX.Text = RS("g_Epbxmodel")
        RBTTUserEntered.Checked = RS("G_TTMaster") = 0
        RBTTPreDefined.Checked = RS("G_TTMaster") = 1

        ' Lists every outlet with its row from outletcomputersetting for this computer. The left
        ' join keeps outlets that have no row for ThisComputerName, with nulls in those columns,
        ' while the inner join to sttablername drops outlets whose sttableno has no match. The
        ' CASE expressions turn 'Y' flags into 1 or 0 so they bind to checkbox columns. The
        ' company subquery must return at most one row per channel, or the query fails.
        ExecuteSQLDs(DS, "select s.servicename,a.directtokitchen,a.guestdetails,name,outlet.code,case when g_staxincl='Y' then 1 else 0 end as g_staxincl,case when roundoff='Y' then 1 else 0 end as roundoff,case when servicetax='Y' then 1 else 0 end as servicetax,stset,scset,a.duplicate,a.g_cutter,a.qtyfraction,outlet.sttableno,vatonst,a.kottimes,company=(select company from restco where restco.channel=outlet.channel)  from outlet left join outletcomputersetting a on a.code=outlet.code and a.computer= '" & ThisComputerName & "' join sttablername s on s.sttableno=outlet.sttableno order by name", "ols", 10000000, 0, "org")
        ' With auto-generation off, only the designer's columns appear. Each is mapped here to a
        ' query column by DataPropertyName, so the mapping must be in place before DataSource is
        ' set below.
        DGV1.AutoGenerateColumns = False
        DGV1.Columns("outlet").DataPropertyName = "name"
        DGV1.Columns("code").DataPropertyName = "code"
        DGV1.Columns("duplicate").DataPropertyName = "duplicate"
        DGV1.Columns("inclusiveofvat").DataPropertyName = "g_staxincl"
        DGV1.Columns("roundoff").DataPropertyName = "roundoff"
        DGV1.Columns("vatafterdiscount").DataPropertyName = "stset"
        DGV1.Columns("scafterdiscount").DataPropertyName = "scset"
        DGV1.Columns("enableautocut").DataPropertyName = "g_cutter"
        DGV1.Columns("attractservicetax").DataPropertyName = "servicetax"
        DGV1.Columns("fractionalqty").DataPropertyName = "qtyfraction"
        DGV1.Columns("guestdetails").DataPropertyName = "guestdetails"
        DGV1.Columns("directtokitchen").DataPropertyName = "directtokitchen"
        ' The sttableno column displays the service name rather than the table number.
        DGV1.Columns("sttableno").DataPropertyName = "servicename"
        DGV1.Columns("vatonst").DataPropertyName = "vatonst"
        DGV1.Columns("kottimes").DataPropertyName = "kottimes"
        DGV1.Columns("company").DataPropertyName = "company"
        DGV1.Columns("duplicate").DefaultCellStyle.BackColor = Color.PeachPuff

        DGV1.DataSource = DS.Tables("ols")
        ' Sorting is disabled on every column, so rows keep the ORDER BY name from the query.
        For ct = 0 To DGV1.Columns.Count - 1
            DGV1.Columns(ct).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Only the store and basic lists are guarded. An exception shows its message, skips the
        ' rest of this block, and the method then carries on with the printer lists.
        Try
            Using CN As New SqlConnection(CnString)
                CN.Open()
                Dim cmd As New SqlCommand("select name,code,case when g_staxincl='Y' then 1 else 0 end as g_staxincl,case when roundoff='Y' then 1 else 0 end as roundoff,case when servicetax='Y' then 1 else 0 end as servicetax,duplicate,stset,scset,g_cutter from outlet order by name", CN)
                Dim RD As SqlDataReader = cmd.ExecuteReader
                RD.Close()
                cmd.CommandText = "select * from store order by storename"
                RD = cmd.ExecuteReader
                ListView8.Items.Clear()
                ListView10.Items.Clear()
                Dim LVI As System.Windows.Forms.ListViewItem
                ' Each store adds one row to two lists. ListView10 holds the store number and is
                ' ticked when fa_posting is "Y". ListView8 holds the freeze date followed by the
                ' store number.
                While RD.Read
                    LVI = ListView10.Items.Add(RD("storename"))
                    LVI.SubItems.Add(RD("storeno"))
                    LVI.Checked = RD("fa_posting") = "Y"
                    LVI = ListView8.Items.Add(RD("storename"))
                    Dim lockvalue As String = ""
                    ' A null or blank freeze shows as empty text; otherwise the date is shown as
                    ' two-digit day, short month name and four-digit year.
                    If GiveNull(RD("freeze"), "", 0).ToString.Trim = "" Then
                        lockvalue = ""
                    Else
                        lockvalue = Format(RD("freeze"), "dd MMM yyyy")
                    End If
                    LVI.SubItems.Add(lockvalue)
                    LVI.SubItems.Add(RD("storeno"))
                End While
                RD.Close()
                cmd.CommandText = "select * from basic"
                RD = cmd.ExecuteReader
                ListView9.Items.Clear()
                While RD.Read
                    ' Both the visible text and the tick come from PWO.FINDPW applied to the
                    ' trimmed, UNDUMP-ed stored codes. CODE4's result is reused as the first
                    ' argument when reading CODE9, and the row is ticked only when that result is
                    ' "Y".
                    LVI = ListView9.Items.Add(PWO.FINDPW("JALLELIN", PWO.UNDUMP(Trim(RD!CODE4))))
                    LVI.SubItems.Add(RD!Ctrlno)
                    LVI.Checked = PWO.FINDPW(PWO.FINDPW("JALLELIN", PWO.UNDUMP(Trim(RD!CODE4))), PWO.UNDUMP(Trim(RD!CODE9))) = "Y"
                End While
                ' Sorting happens after all rows are added and follows the list view's Sorting
                ' setting.
                ListView9.Sort()
                RD.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        CBChequePrinter.Items.Clear()
        CBPrinterList.Items.Clear()
        ' Both printer combos receive the same installed printer names.
        For Each t As String In Drawing.Printing.PrinterSettings.InstalledPrinters
            CBChequePrinter.Items.Add(t)
            CBPrinterList.Items.Add(t)
        Next
        ' The stored cheque printer name is written into the combo's text and is not checked
        ' against the installed list.
        CBChequePrinter.Text = RSSETTING("G_ChqPrinter")
        Dim da As SqlDataAdapter
        Using CN As New SqlConnection(CnString)
            CN.Open()
            da = New SqlDataAdapter("select name,prnname,code from kitgroup order by name", CN)
            ' Fill appends to an existing table, so the table is cleared first to keep repeated
            ' loads from duplicating kitchen groups.
            DSClear(DS, "kitgroup")
            da.Fill(DS, "kitgroup")
            DGV1Printers.DataSource = DS.Tables("kitgroup")
            ' The group code stays in the bound table but is hidden; only the name and printer
            ' name are shown.
            DGV1Printers.Columns("code").Visible = False
            DGV1Printers.Columns("name").Width = 200
            DGV1Printers.Columns("prnname").Width = 200

            ' Guest card lines are read in ctrlno order into up to five text boxes. Fewer rows
            ' leave the remaining boxes unchanged, and rows after the fifth are ignored.
            Dim cmd2 As New SqlCommand("select * from guestcard order by ctrlno")
            cmd2.Connection = CN
            da.SelectCommand = cmd2
            Dim dR As SqlDataReader = cmd2.ExecuteReader
            If dR.Read Then Text121.Text = dR("details")
            If dR.Read Then Text122.Text = dR("details")
            If dR.Read Then Text123.Text = dR("details")
            If dR.Read Then Text124.Text = dR("details")
            If dR.Read Then Text125.Text = dR("details")
        End Using
        ' Each KOT bill layout value comes from the "kotbill" catalogue entry with the shown
        ' number; the two font names pass 1 as the third argument and the numeric measures pass 0.
        LabelHeaderFontName.Text = GetCatelog("kotbill", 11, 1)
        LabelHeaderFontSize.Text = GetCatelog("kotbill", 12, 0)
        LabelFontName.Text = GetCatelog("kotbill", 1, 1)
        LabelFontSize.Text = GetCatelog("kotbill", 2, 0)
        TBPaperWidth.Text = GetCatelog("kotbill", 3, 0)
        TBItemMargin.Text = GetCatelog("kotbill", 4, 0)
        TBQTYMargin.Text = GetCatelog("kotbill", 5, 0)
        TBRateMargin.Text = GetCatelog("kotbill", 6, 0)
        TBAmountMargin.Text = GetCatelog("kotbill", 7, 0)
        TBItemChars.Text = GetCatelog("kotbill", 8, 0)
        TB_LM.Text = GetCatelog("kotbill", 9, 0)
        TBGSpace.Text = GetCatelog("kotbill", 10, 0)
        ' Visibility follows the letterhead checkbox set earlier from G_Bill_LH, so that
        ' assignment must come first.
        GroupBox6.Visible = Chk_LetterHead.Checked
        ' The key card combo is bound with name as both display and value. The stored model name
        ' is then written to its text, which selects the matching entry when one exists.
        ExecuteSQLDs(DS, "select * from keycardmodel order by name", "kc", 10000000, 0, "org")
        With CBKeyCard
            .DataSource = DS.Tables("kc")
            .DisplayMember = "name"
            .ValueMember = "name"
            .Text = RSSETTING("keycard")
        End With


        ' MakeARRAY(0) is called only after every control has been filled.
        MakeARRAY(0)
    End Sub
End Class
