' Saves the settings form back to the database when the update button is clicked, then rereads the
' settings row and refreshes the program's global setting variables from it. The click handler
' first runs a few input checks, each ending the method with a message on failure. It then renames
' ledger accounts 58 and 79, joins 125 fragments into one UPDATE on the setting table, and writes
' grid and list rows to kitgroup, outletcomputersetting, outlet, store, basic and guestcard. Only
' after these writes does it reload setting into RSSETTING, rebuild the KitPrinters lookups and
' copy columns into globals, so the reads see the values just saved. Option Compare Text makes
' every string comparison here case-insensitive, and SqlText doubles single quotes for values
' placed inside SQL literals.
Option Compare Text

Imports JalroDex.Win32API
Imports PowerReports.CreateReports

Partial Public Class Frm_Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in a fixed order: validation, ledger renames, the setting update, the per-row
    ''' table writes, the reload of setting, then the refresh of globals. Each write is a separate
    ''' call with no shared transaction. If the outlet check stops the method partway, everything
    ''' already executed stays saved.
    ''' </summary>
    Private Sub ButtonUpdate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUpdate.Click
        Dim StrMsg As String
        Dim StrFood As String
        Dim StrSQL As String
        Dim Str1 As String
        Dim StrChart As String
        Dim StrPrint As String
        ' The array holds 301 slots, but only indexes 0 to 124 are filled and joined into the
        ' UPDATE below.
        Dim Str2(300) As String
        Dim LocaleID As Integer

        Dim DR As DataRow

        ' The VAT/TCS exclusion check only runs when GetDR returns a row for the store query. When
        ' it returns Nothing, the check is skipped.
        DR = GetDR("select * From store", 0, 1000000)
        If Not IsNothing(DR) Then
            ' And evaluates both CheckState tests. The save is refused only when both boxes are
            ' checked; any other combination passes.
            If CB_TCS_ON_VAT.CheckState = CheckState.Checked And CB_VAT_ON_TCS.CheckState = CheckState.Checked Then
                MsgBox("Either [VAT on TCS] or [TCS on VAT] can only be checked...both can not co-exists")
                Exit Sub
            End If
        End If

        ' Val reads the leading numeric part of the text, and non-numeric text gives 0. For
        ' example, "180" passes, "181" is refused, "200abc" is read as 200 and refused, and "abc"
        ' passes as 0.
        If Val(text9.Text) > 180 Then
            MsgBox("KOT Closing Time should be less than 181 minutes")
            Exit Sub
        End If

        ' Both tab controls are switched to the page that holds the occupancy field before the
        ' message is shown, so the focused control is visible. Any value above 20, such as 21, is
        ' refused.
        If Val(TBOCCCols.Text) > 20 Then
            TBUsers.SelectedTab = TabPageLodging
            TabControlEx2.SelectedTab = TabPage2
            TBOCCCols.Focus()
            MsgBox("Occupancy Columns can not be more than 20")
            Exit Sub
        End If

        ' StrMsg is reassigned before each later stage to describe the stage that is about to run.
        StrMsg = "No Error"

        ' The duplicate-title check skips account 58, the account being renamed below. Keeping the
        ' current title on 58 is allowed, but reusing the title of any other glprimld account is
        ' not. The title is passed as a parameter rather than concatenated.
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim STR002 As String = "select * from glprimld where cgp_actno<>58 and cgp_desc=@desc"
            Dim CMD As New SqlClient.SqlCommand(STR002, CN)
            CMD.Parameters.AddWithValue("@desc", TBFoodBill.Text)
            Dim RD As SqlClient.SqlDataReader = CMD.ExecuteReader
            ' Any returned row means another account already has this title. Exit Sub inside Using
            ' still disposes the connection.
            If RD.Read Then
                MsgBox("There is already one account with the same TITLE : " & TBFoodBill.Text & " in the General Ledger Accounts" & vbCr & "So duplicate name will not be allowed to be updated" & vbCr & "Please give a new name to the New Account")
                Exit Sub

            End If

        End Using

        Try
            ' Both renames of account 58, in chart and in glprimld, run in one batch wrapped in an
            ' explicit transaction, with the same @desc parameter used for both.
            StrFood = "begin transaction update chart set cgp_desc=@desc where cgp_actno = 58 update glprimld set cgp_desc=@desc where cgp_actno=58 commit transaction"
            Using CN As New SqlClient.SqlConnection(CnString)
                CN.Open()
                Dim CMD As New SqlClient.SqlCommand(StrFood, CN)
                CMD.Parameters.AddWithValue("@desc", TBFoodBill.Text)
                CMD.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            ' A failure here is only reported. The method continues with the remaining changes, so
            ' the rest of the settings are still saved.
            MsgBox("The " & TBFoodBill.Text & " title for Bill is not updated due to reason -> " & ex.Message & vbCr & "Press ok to continue other changes")
        End Try

        ' GLCheck is stored in the application's My.Settings rather than in the database. Save
        ' persists it immediately, even if a later step ends the method.
        My.Settings.GLCheck = CBGLCheck.CheckState
        My.Settings.Save()

        ' StrSQL starts as the UPDATE head, and fragments 0 to 124 are appended with commas
        ' further down. There is no WHERE clause, so every row of setting receives these values.
        StrSQL = "update setting set "
        ' The fragments follow fixed patterns. Checked booleans become 1 or 0 through IIf. A
        ' CheckState concatenated with & becomes its numeric value, 0 for unchecked and 1 for
        ' checked. Free text goes through SqlText inside quotes, and numeric text goes through
        ' Val, so an empty box is stored as 0.
        Str2(0) = "g_auto_rent = " & IIf(Chk_Auto_Rent.Checked = True, 1, 0) & ",gstpaidbills='" & SqlText(TBGSTPaidBills.Text) & "'"
        Str2(1) = "g_disc_allow = " & IIf(Chk_AllowDiscount.Checked = True, 1, 0) & ",shiftrent=" & CBshiftrent.CheckState
        Str2(2) = "g_guestdetails = " & IIf(Chk_GuestDetails.Checked = True, 1, 0) & ",extrarentgracetime=" & Val(TBExtraRentGraceTime.Text)
        Str2(3) = "g_bno_generation = " & IIf(RBBillGenerationatCheckin.Checked = True, 1, 0)
        ' This mapping is inverted: selecting RBPaperType12 stores 0, and any other choice stores
        ' 1.
        Str2(4) = "papertype = " & IIf(RBPaperType12.Checked = True, 0, 1) & ",gnomanualsetting=" & CB_GnomanualSetting.CheckState & ",manualgno=" & Val(ManualGNO.Text)
        Str2(5) = "g_kotmerge=" & IIf(Chk_KotMerge.Checked = True, 1, 0) & ",checkvalidation=" & CB_CheckoutValidation.CheckState

        ' Some flags are stored as the characters Y or N instead of 1 or 0, so each fragment must
        ' match the column's type.
        Str2(6) = "G_strictlt = '" & IIf(chk_strictlt.Checked = True, "Y", "N") + "'"

        Str2(7) = "g_EPBXMODEL = '" + SqlText(ComboBoxEPBX.Text) + "',G_X1space=" & Val(x1space.Text)

        Str2(8) = "g_exbed= " & IIf(exbed.Checked = True, 1, 0) & ",nohallcharges=" & cb_nohallcharges.CheckState
        Str2(9) = "g_billheaderheight= " & Val(Txt_HeaderHeight.Text)
        ' Radio pairs like this store 0 when the named button is selected and 1 otherwise. The
        ' printer choices in fragments 34 and 59 to 67 use the same rule.
        Str2(10) = "g_TTmaster=" & IIf(RBTTUserEntered.Checked = True, 0, 1)
        Str2(11) = "G_freelimit=" & IIf(FreeLimit.Checked = True, 1, 0)
        Str2(12) = "G_Cashier='" + SqlText(TbCashier.Text) + "',GSTCHECK=" & CB_GSTCHECK.CheckState

        Str2(13) = "G_bill_lh='" & IIf(Chk_LetterHead.Checked = True, "Y", "N") & "'"
        Str2(14) = "G_Occcols=" & Val(TBOCCCols.Text) & ",G_OccLine=" & CBOccLine.CheckState
        Str2(15) = "g_occrh=" & Val(TBOCCHeight.Text) & ",G_Foodline='" + SqlText(TBFoodLine.Text) + "'"
        Str2(16) = "g_occrw=" & Val(TBOCCWidth.Text)
        Str2(17) = "g_occwings=" & IIf(Chk_Wings.Checked = True, 1, 0)
        Str2(18) = "g_occnew=" & IIf(Chk_OccNew.Checked = True, 1, 0) & ",GLCHECKER='" & SqlText(TBGLChecker.Text) & "'"
        Str2(19) = "foodbillnarration='" + SqlText(TBFoodBill.Text) + "'" + ",MSME='" + SqlText(TBMSME.Text) + "'"
        Str2(20) = " g_quick=" & IIf(Chk_Quick.Checked = True, 1, 0) & ",PRINTDELETED=" & CB_G_PrintDeleted.CheckState
        Str2(21) = " g_passport_compel=" & IIf(Chk_Passport.Checked = True, 1, 0)
        Str2(22) = " g_pickupcomp='" & SqlText(TBCPickup.Text) & "',BHAORAO=" & Chk_bhaorao.CheckState
        Str2(23) = " g_wakeupcomputer='" & SqlText(TBCWakeup.Text) & "',banqdifferent=" & CB_BANQDifferent.CheckState
        Str2(24) = " g_billtime = " & IIf(chk_timestamp.Checked = True, 1, 0)
        Str2(25) = " G_CloseImmediate = " & IIf(Chk_g_closeimmediate.Checked = True, 1, 0)
        Str2(26) = " g_epbxmenu = " & IIf(Chk_EPBX.Checked = True, 1, 0) & ",ReserveEmail=" & CB_ReserveEmail.CheckState
        Str2(27) = " G_numbering = '" & IIf(RBYearly.Checked = True, "Y", "N") & "'"
        Str2(28) = " G_BillConsolidation = '" & IIf(Chk_Billconsolidation.Checked = True, "Y", "N") & "', G_BillConsolidationSplit = '" & IIf(CHK_BillConsolidationSplit.Checked, "Y", "N") & "'"
        Str2(29) = " g_preprintedfinal = '" & IIf(Chk_Preprintedfinal.Checked = True, "Y", "N") & "'"
        Str2(30) = " G_newmodelbill = '" & IIf(Chk_NewModelBill.Checked = True, "Y", "N") & "'"
        ' Val always parses a period as the decimal point, regardless of the machine's regional
        ' format. For example, "1.5" in the call-rate box becomes 1.5.
        Str2(31) = " G_callrate = " & Val(TBLocalCallRate.Text) & ",g_pulserate=" & Val(TBRulesPulseRate.Text) & ",g_phonetax= " & Val(TBRulesSTRate.Text) & ",g_hotelphonehandlingchgs=" & Val(TBRulesHC.Text)


        ' This is appended to the same slot 31, so the join still sees one fragment. A
        ' SelectedIndex below zero means no outlet was chosen, and 0 is stored.
        Str2(31) = Str2(31) & ", G_autobilloutlet=" & IIf(ComboBoxOutlets.SelectedIndex < 0, 0, ComboBoxOutlets.SelectedValue)

        Str2(32) = " G_sc_default='" & IIf(Chk_SC.Checked = True, "Y", "N") & "'"
        Str2(33) = " g_sc_rate =" & Val(TB_SC.Text) & ",G_Advance_With_chkin= " & CB_G_Advance_With_Chkin.CheckState
        Str2(34) = " g_couponprinter = " & IIf(RBKIT40.Checked = True, 0, 1)
        Str2(35) = " g_autobillshow = '" & IIf(CHK_ShowAuto.Checked = True, "Y", "N") & "'"
        Str2(36) = " g_kotfinaltime = " & Val(text9.Text) & ",servicechgs='" + SqlText(TBServicechgs.Text) + "'"
        Str2(37) = " g_ltinclusive = '" & IIf(Chk_LTInclusive.Checked = True, "Y", "N") & "'"
        Str2(38) = " g_sc_ltrules = " & IIf(CHK_SC_LTRules.Checked = True, 1, 0)
        Str2(39) = " g_sc_afterdisc = " & IIf(CHK_SC_AfterDISC.Checked = True, 1, 0)
        Str2(40) = " g_cit_excuse = " & Val(TextCIT.Text)
        Str2(41) = " g_cot_excuse = " & Val(TEXTCOT.Text) & ", G_AUTHORITYFORPURCHASEORDER=" & CBAuthorityrequiresforpurchaseorder.CheckState
        Str2(42) = " g_autospldisc = " & IIf(Chk_AutoSplDisc.Checked = True, 1, 0)
        Str2(43) = " G_SCEnabled = " & IIf(Chk_SCEnabled.Checked = True, 1, 0)
        Str2(44) = " g_tentcomputer = '" & SqlText(TBCTentative.Text) & "'"
        Str2(45) = " g_epbxwatcher = '" & SqlText(TBCEPBX.Text) & "'"
        Str2(46) = " g_juri = '" + SqlText(Txt_Juri.Text) & "',vatonexcise=" & CB_VAT_ON_EXCISE.CheckState & ",vatontcs=" & CB_VAT_ON_TCS.CheckState
        Str2(47) = " g_disc_ltrules = " & IIf(Chk_Disc_LTRULES.Checked = True, 1, 0) & ",TCSONVAT=" & CB_TCS_ON_VAT.CheckState & ",TCSONEXCISE=" & CB_TCS_ON_EXCISE.CheckState
        Str2(48) = " Currency1 = '" & SqlText(Text_Rupees.Text) & "'"
        Str2(49) = " Currency2 = '" & SqlText(Text_Paise.Text) & "',SSLENABLE=" & CBSSL.CheckState
        Str2(50) = " shortcurrency = '" & SqlText(Text_Shortcurrency.Text) & "'"
        Str2(51) = " scforall = " & IIf(Check_scforall.Checked = True, 1, 0)
        Str2(52) = " G_FinalBillBackColor=" & IIf(Chk_Backcolor.Checked = True, 1, 0)
        Str2(53) = " g_fixstd='" & IIf(RBSTDRules.Checked = True, "N", "Y") & "'"
        Str2(54) = " g_stdpulse=" & Val(TBHotelSTDPulse.Text) & ",newbillformat3=" & CB_NewBillFormat3.CheckState
        Str2(55) = " g_stdrate=" & Val(TBHotelSTDRate.Text)
        Str2(56) = " g_isdpulse=" & Val(TBHotelISDPulse.Text)
        Str2(57) = " g_isdrate=" & Val(TBHotelISDRate.Text) & ",G_DeleteTempTablesComputer = '" & SqlText(TBTempTablesComputer.Text) & "'"
        ' When no item is selected, SelectedValue is Nothing and 0 is stored as the auto-bill
        ' code.
        Str2(58) = " g_Autobillcode=" & IIf(ComboBoxItems.SelectedValue Is Nothing, 0, ComboBoxItems.SelectedValue)
        Str2(59) = " g_coprinter=" & IIf(RBCODMP.Checked = True, 0, 1)
        Str2(60) = " g_advprinter=" & IIf(RBAdvDMP.Checked = True, 0, 1)
        Str2(61) = " g_tt_printer=" & IIf(RBTTDmp.Checked = True, 0, 1)
        Str2(62) = " g_commnprinter=" & IIf(RBCommDMP.Checked = True, 0, 1)
        Str2(63) = "g_cform_printer = " & IIf(RBCFORMDmp.Checked = True, 0, 1)
        Str2(64) = "G_VouPrinter=" & IIf(RBVouDmp.Checked = True, 0, 1)
        Str2(65) = "g_doschqprinter = " & IIf(RBCHQDmp.Checked = True, 0, 1) & ",sttableno_noshow='" & CBNoShowGST.SelectedValue & "'"
        Str2(66) = "resadvprinter = " & IIf(RBResAdvDMP.Checked = True, 0, 1) & ",g_gstbillformat=" & CB_G_GSTBILLFormat.CheckState
        Str2(67) = "g_bnq_printer=" & IIf(RBBNQDmp.Checked = True, 0, 1) & ",G_ethernetprint=" & CBEtherNetBuzzer.CheckState
        Str2(68) = "G_logo = " & IIf(Chk_Logo.Checked = True, 1, 0)
        Str2(69) = "G_halfdaypermit = " & IIf(Chk_HalfDayPermit.Checked = True, 1, 0)
        ' Zero, negative or non-numeric entries fall back to 1000. For example, "0" stores 1000
        ' and "250" stores 250.
        Str2(70) = "G_miseno = " & IIf(Chk_MisENo.Checked = True, 1, 0) & ",G_RedAlert=" & IIf(Val(TB_G_RedAlert.Text) > 0, Val(TB_G_RedAlert.Text), 1000)
        Str2(71) = "BnoisEno=" & IIf(Chk_BnoisEno.Checked = True, 1, 0)
        ' Paper height has a floor of 550. For example, "400" stores 550 and "600" stores 600.
        Str2(72) = "G_Chqprinter='" & SqlText(CBChequePrinter.Text) & "',paperheight=" & IIf(Val(TBPaperHeight.Text) >= 550, Val(TBPaperHeight.Text), 550)
        Str2(73) = "G_shrooms = " & IIf(Chk_ShRooms.Checked = True, 1, 0)
        ' Any value that is not above zero, such as "-3" or blank, is stored as 0.
        Str2(74) = "G_Voucher_Eject = " & IIf(Val(Txt_Voucher_Eject.Text) > 0, Val(Txt_Voucher_Eject.Text), 0)
        Str2(75) = "g_pwcontrol=" & IIf(Chk_G_PWControl.Checked = True, 1, 0)
        Str2(76) = "g_pwdays = " & Val(Txt_G_PWDays.Text) & ",exbedwatcher='" & SqlText(TBEXBEDWatcher.Text) & "'"
        Str2(77) = "G_Guest_Card = " & IIf(Chk_G_Guest_Card.Checked = True, 1, 0)
        ' ltsetting stores the raw SelectedIndex, which is -1 when nothing is selected in
        ' ComboBoxLT.
        Str2(78) = "G_ShowAllAc = " & IIf(Chk_G_ShowAllAc.Checked = True, 1, 0) & ",ltsetting=" & ComboBoxLT.SelectedIndex
        Str2(79) = "keycard='" + SqlText(CBKeyCard.Text) + "'"
        Str2(80) = "G_defaultnationality='" + SqlText(Dc_NatiOnality.Text) + "'"
        Str2(81) = "G_LtonSc=" & IIf(Chk_G_LTonSC.Checked = True, 1, 0) & ",enoisgno=" & CBAutoEno.CheckState & ",roomsection=" & CB_RoomSection.CheckState
        Str2(82) = "onetimeperiod = " & Val(TBDai.Text)
        Str2(83) = "G_cashbox=" & IIf(Chk_CashBox.Checked = True, 1, 0)
        Str2(84) = "exbedsplit=" & CBExbedSplit.CheckState & ",mbrprinter='" & SqlText(TBMiniBarPrinter.Text) & "'"
        Str2(85) = "allowcredit=" & IIf(Chk_AllowCredit.Checked = True, 1, 0)
        Str2(86) = "g_conrent=" & IIf(Chk_ConRent.Checked = True, 1, 0) & ",billyear=" & CBBillYear.CheckState
        Str2(87) = "g_autoguestad=" & IIf(Chk_AutoGuestad.Checked = True, 1, 0)
        Str2(88) = "g_autoguestset=" & IIf(Chk_AutoGuestSet.Checked = True, 1, 0)
        Str2(89) = "g_donchangereservationrent = " & IIf(Chk_G_donChangeReservationRent.Checked = True, 1, 0)
        Str2(90) = "G_GPDesignationwise = " & IIf(Chk_GPDesignationwise.Checked = True, 1, 0)
        Str2(91) = "G_ScNettRent = " & IIf(Chk_G_ScNettRent.Checked = True, 1, 0)
        Str2(92) = "G_PDAWatcher='" & SqlText(TBCPDA.Text) & "',g_hotelmaster=" & IIf(RBHotelPreDefined.Checked = True, 1, 0)
        Str2(93) = "g_kot_guestsign=" & IIf(Chk_G_KOT_GuestSIgn.Checked = True, 1, 0)
        Str2(94) = "G_IndicateServiceNo=" & IIf(Chk_G_IndicateServiceNo.Checked = True, 1, 0)
        Str2(95) = "G_Footer2=" & IIf(Chk_G_Footer2.Checked = True, 1, 0) & ",showrent=" & CBShowRent.CheckState
        Str2(96) = "G_DisableSplDiscount=" & IIf(Chk_G_DisableSplDiscount.Checked = True, 1, 0)
        Str2(97) = "G_KitRoff = " & IIf(RBRupees.Checked = True, 0, 1) & ",doubleyear=" & CBdoubleyear.CheckState
        Str2(98) = "G_BackupComputer='" & SqlText(TBCBackup.Text) & "'"
        Str2(99) = "G_storeminus = " & IIf(Chk_G_storeminus.Checked = True, 1, 0)
        Str2(100) = "advancename='" & SqlText(TBAdvanceName.Text) & "',G_fullrent=" & CBFullRent.CheckState

        Str2(101) = "G_12Noon=" & IIf(Check12Noon.Checked = True, 1, 0) & ",gBuzzerip='" & SqlText(BuzzerIP.Text.Trim) & "'"
        ' When the noon option is checked, the time is taken from the picker through FormatDate.
        ' Otherwise the fixed text "12:00 PM" is stored.
        Str2(102) = "G_12NoonStr='" & IIf(Check12Noon.Checked = True, FormatDate(datetimepicker12Noon.Value, "HH:mm tt"), "12:00 PM") & "'"
        Str2(103) = "G_MakeMyRoomComputer='" & SqlText(TBCMakeMyRoom.Text) & "',duplicateprint=" & DuplicatePrint.CheckState

        Str2(104) = "G_SCVAT = " & IIf(CHK_G_SCVAT.Checked = True, 1, 0) & ",AUTOBUNDLEEXBED=" & CBAUTOBUNDLEEXBED.CheckState

        Str2(105) = "Cardchargeoutlet=" & IIf(DCSLOutlet.SelectedValue Is Nothing, 0, DCSLOutlet.SelectedValue)
        Str2(106) = "cardchargeamt=" & Val(TBSLAmt.Text) & ",gststate='" & SqlText(TBGSTState.Text) & "'"
        Str2(107) = "G_CashEntries = " & IIf(Check_CashEntries.Checked = True, 1, 0)
        ' SelectedIndex is stored as-is, so -1 is written when no entry of ComboAlpha is chosen.
        Str2(108) = "G_Alphaset = " + ComboAlpha.SelectedIndex.ToString & ",g_emailphone=" & CB_EMAILPHONE.CheckState
        Str2(109) = "G_ExpShow=" & IIf(Chk_ExpShow.Checked = True, 1, 0) & ",g_inbuiltsms=" & IIf(CBinbuiltSMS.Checked = True, 1, 0)
        Str2(110) = "G_SecondHalfCutOffTime = " & Val(TextG_SecondHalfCutOffTime.Text) & ",G_TravelChalanSize=" & IIf(RBA4.Checked = True, 0, 1)
        Str2(111) = "G_FirstHalfCutOffTime = " & Val(TextG_FirstHalfCutOffTime.Text) & ",stop_roundoff_autobilling=" & CB_STOP_ROUNDOFF_AUTOBILLING.CheckState
        Str2(112) = "G_FoodCouponType = " + ComboG_FoodCoupon.SelectedIndex.ToString & ",g_fpcheck=" & CBG_FPCheck.CheckState

        Str2(113) = "G_Auto24Hour = " & IIf(Chk24Hours.Checked = True, 1, 0) & ",G_HotelRateDisplay=" & CB_HotelRateDisplay.CheckState
        Str2(114) = "G_Auto24Start = " & Val(Text24Start.Text) & ",Netwidth=" & Val(TBNetWidth.Text) & ",netheight=" & Val(TBNetHeight.Text)
        Str2(115) = "G_Auto24End = " & Val(Text24End.Text) & ",SMSWatcher='" & SqlText(TBSMS.Text) & "',kotsettlementbill=" & CB_KOTSettlementBill.CheckState
        Str2(116) = "G_SupressRoomTypesInBills = " & Chk_SupressRoomTypesInBills.CheckState & ",G_ConfirmKotPRint=" & CBConfirmKOTPrinting.CheckState
        Str2(117) = "G_HeadOtherChgs='" & SqlText(HeadOtherChgs.Text.Trim) & "',G_TitleOtherChgs='" + SqlText(TitleOtherChgs.Text) & "'"
        Str2(118) = "G_LTName='" + SqlText(TBLTName.Text.Trim) + "',G_LTNameSH='" + SqlText(TBLTNameSH.Text) + "',G_Early=" & IIf(Chk_G_Early.Checked = True, 1, 0) & ",duelettertext='" & SqlText(TBTEXT.Text) & "'"
        Str2(119) = "G_12_24_Freeze = " & IIf(CB_G_12_24.Checked = True, 1, 0) & ",G_12_24_Index=" & ComboBox_G_12_14.SelectedIndex & ",g_billprefix='" & SqlText(TBBillPreFix.Text) & "'"
        Str2(120) = "G_EmailOption=" & IIf(CB_EmailOption.Checked = True, 1, 0) & ",G_PEmail='" & SqlText(TB_PEmail.Text) & "',G_PEmailPW='" & SqlText(TB_PEMailPW.Text) & "',G_PEMailSMTP='" & SqlText(TB_PEmailSMTP.Text) & "',G_PEMailPort='" & SqlText(TB_PEmailPort.Text) & "'"
        Str2(121) = "G_STONSC = " & IIf(CHK_G_STONSC.Checked = True, 1, 0) & ",CODUE='" & SqlText(TBCODUE.Text) & "',g_guestsignature=" & IIf(CHK_GuestSignature.Checked = True, 1, 0)
        Str2(122) = "G_BlockRooms=" & IIf(Chk_G_BlockRooms.Checked = True, 1, 0) & ",G_TimeControledQCheck=" & CHK_G_TimeControledQCheck.CheckState & ",G_ProformaTitle=" & CHK_G_ProformaTitle.CheckState & ",g_foodplantoprintinbill=" & Chk_G_FoodPlanToPrintInBill.CheckState
        ' fbfsize is inserted straight from the label's text without Val or quotes. The label must
        ' therefore hold a plain number, or the whole setting UPDATE fails.
        Str2(123) = "fbfname='" & SqlText(LabelFBFName.Text) & "',fbfsize=" & LabelFBFSize.Text & ",fbfitalic=" & CheckBoxItalics.CheckState & ",fbfbold=" & CheckBoxBold.CheckState & ",fbfcolor='" & SqlText(LabelFBFColor.Text) & "'"
        Str2(124) = "g_photoOnbill=" & IIf(CBShowPhotoonBills.Checked = True, 1, 0) & ",secretmail='" & SqlText(TBSecretMail.Text) & "',g_billformat=" & IIf(CB_BillFormat.Checked = True, 1, 0) & ",manualcode=" & CBManualCode.CheckState & ",G_PostingDate=" & CBPostingDate.CheckState

        ' Account 79 is renamed in both chart and glprimld to the other-charges title. This runs
        ' before the setting UPDATE and is not part of the account-58 transaction.
        ExecuteSQL("update chart set cgp_Desc='" + SqlText(TitleOtherChgs.Text) + "' where cgp_Actno=79 update glprimld set cgp_Desc='" + SqlText(TitleOtherChgs.Text) + "' where cgp_Actno=79", 0, 999999999, "org")

        ' Flag keeps a comma from being placed before the first fragment. The result reads "update
        ' setting set g_auto_rent = 1,gstpaidbills='…',g_disc_allow = …". The bound 124 is fixed,
        ' so a new fragment needs both a new slot and a new loop bound, and an unfilled slot
        ' inside the range would leave an empty entry between commas.
        Dim Flag As Short = 0
        Dim J As Integer = 0
        For J = 0 To 124
            If Flag = 0 Then
                StrSQL += Str2(J)
                Flag = 1
            Else
                StrSQL += "," & Str2(J)
            End If
        Next
        Str1 = StrSQL
        ExecuteSQL(StrSQL, 0, 999999999, "org")

        ' exbedco is handled as a single-row table. A default row with outlet 3 is inserted only
        ' when the table is empty. The following UPDATE has no WHERE clause, so every row gets the
        ' chosen outlet (3 when none is selected) and the narration.
        ExecuteSQL("if not exists(select * from exbedco) insert into exbedco (outlet,narration) values (3,'Ex.Bed Charges') " &
            "update exbedco set outlet=" & IIf(DC_ExBed.SelectedValue Is Nothing, 3, DC_ExBed.SelectedValue) & ",narration='" & SqlText(txt_Exbed.Text) & "'", 0, 999999999, "org")

        StrSQL = ""
        ' Only grid rows with a non-empty printer name produce an UPDATE, so clearing a cell
        ' leaves kitgroup's stored printer unchanged. All statements are concatenated and sent as
        ' one batch.
        With DGV1Printers
            For I As Integer = 0 To .Rows.Count - 1
                If GiveNull(.Rows(I).Cells("prnname").Value, "", 0) <> "" Then
                    StrSQL += " update kitgroup set prnname='" & SqlText(GiveNull(.Rows(I).Cells("prnname").Value, "", 0)) & "' where code=" & .Rows(I).Cells("code").Value
                End If
            Next
        End With

        If StrSQL <> "" Then
            StrMsg = "Error in updateing Printer Information to  Kitchen table"
            ExecuteSQL(StrSQL, 0, 999999999, "org")
        End If

        StrMsg = "Error in updateing Outlet Settings (Service A)"
        For I As Integer = 0 To DGV1.Rows.Count - 1
            ' The comparison is built as T-SQL text and evaluated by the server. If a row's
            ' company is 2 and GetTableCO returns 3 for its tax table, the query yields cnt=1, the
            ' message is shown and the method stops. Outlets earlier in the grid are already
            ' written by then.
            StrSQL = "if " & DGV1.Rows(I).Cells("company").Value & " <> " & GetTableCO(DGV1.Rows(I).Cells("sttableno").Value) & " select cnt=1 else select cnt=0"
            DR = GetDR(StrSQL, 0, 1000000)
            If DR("cnt") = 1 Then
                MsgBox("outlet is selected with different company''s ServiceTAX name - " & DGV1.Rows(I).Cells("servicetax").Value)
                Exit Sub
            End If
            ' Outlet options are kept per computer, keyed by outlet code and ThisComputerName. The
            ' existing row is deleted first, so the following not-exists test then inserts a fresh
            ' row, which the trailing UPDATE fills from the grid's flags.
            StrSQL = "delete from outletcomputersetting where code=" & DGV1.Rows(I).Cells("code").Value & " and computer='" & ThisComputerName & "'"

            StrSQL = StrSQL + " if not exists (select * from outletcomputersetting where code=" & DGV1.Rows(I).Cells("code").Value & " and computer='" & ThisComputerName & "') insert into outletcomputersetting (code,computer) values (" & DGV1.Rows(I).Cells("code").Value & ",'" & ThisComputerName & "') update outletcomputersetting set duplicate = " & GiveNull(DGV1.Rows(I).Cells("duplicate").Value, 0, 0) & ",G_Cutter=" & GiveNull(DGV1.Rows(I).Cells("enableautocut").Value, 0, 0) & ",qtyfraction=" & GiveNull(DGV1.Rows(I).Cells("fractionalqty").Value, 0, 0) & ",guestdetails=" & GiveNull(DGV1.Rows(I).Cells("guestdetails").Value, 0, 0) & ",directtokitchen=" & GiveNull(DGV1.Rows(I).Cells("directtokitchen").Value, 0, 0) & ",kottimes = " & GiveNull(DGV1.Rows(I).Cells("kottimes").Value, 0, 0) & " where code=" & DGV1.Rows(I).Cells("code").Value & " and computer='" & ThisComputerName & "'"

            ExecuteSQL(StrSQL, 0, 999999999, "org")
            ' These options live on the outlet itself, not per computer. Boolean cells become 'Y'
            ' or 'N', while the two after-discount flags and vatonst are stored as numbers. The
            ' tax table number comes from GetTableno applied to the grid cell.
            ExecuteSQL("update outlet set g_staxincl='" & IIf(GiveNull(DGV1.Rows(I).Cells("inclusiveofvat").Value, 0, 0), "Y", "N") & "',roundoff='" & IIf(GiveNull(DGV1.Rows(I).Cells("roundoff").Value, 0, 0), "Y", "N") & "',stset=" & GiveNull(DGV1.Rows(I).Cells("vatafterdiscount").Value, 0, 0) & ",scset=" & GiveNull(DGV1.Rows(I).Cells("scafterdiscount").Value, 0, 0) & ",servicetax='" & IIf(GiveNull(DGV1.Rows(I).Cells("attractservicetax").Value, 0, 0), "Y", "N") & "',sttableno=" & GetTableno(DGV1.Rows(I).Cells("sttableno").Value) & ",vatonst=" & GiveNull(DGV1.Rows(I).Cells("vatonst").Value, 0, 0) & " where code = " & DGV1.Rows(I).Cells("code").Value, 0, 999999999, "org")

        Next

        ' ListView10 and ListView8 are read by the same index. ListView8 must have at least as
        ' many items, in the same store order, or the wrong freeze text is saved or the index
        ' fails. The store number comes from ListView10's second column.
        For I As Integer = 0 To ListView10.Items.Count - 1
            Dim StrFA As Object = IIf(ListView10.Items(I).Checked = True, "Y", "N")
            Dim StrF As Object = ListView8.Items(I).SubItems(1).Text
            StrMsg = "Error in updating Store Details"
            ExecuteSQL("update store set fa_posting='" & StrFA & "',freeze='" & StrF & "' where storeno = " & ListView10.Items(I).SubItems(1).Text, 0, 999999999, "org")
        Next

        Dim StrPW As Object

        ' Each user row is checked or unchecked, which selects "Y" or "N" as the first argument to
        ' PWO.PWFORTR together with the trimmed item text. The result is passed through PWO.DUMP
        ' and stored in basic.code9 for the control number in the item's second column.
        For I As Integer = 0 To ListView9.Items.Count - 1
            If ListView9.Items(I).Checked = True Then
                StrPW = PWO.DUMP(PWO.PWFORTR("Y", Trim(ListView9.Items(I).Text)))
            Else
                StrPW = PWO.DUMP(PWO.PWFORTR("N", Trim(ListView9.Items(I).Text)))
            End If
            ExecuteSQL("update basic set code9='" & StrPW & "' where ctrlno=" & ListView9.Items(I).SubItems(1).Text, 0, 999999999, "org")
            StrMsg = "Error in updating User Password Setting"
        Next

        ' setting is reread after all writes, so the globals below take what the database now
        ' holds. This includes columns that this form does not edit, such as G_TaxSystem and
        ' G_BillFormat2.
        RSSETTING = GetDR("select * from setting", 0, 1000000)
        ExecuteSQLDs(DS, "select  * from kitgroup order by code", "trs", 10000000, 0, "org")
        ' Both lookups are cleared and rebuilt from kitgroup in code order. KitPrinters maps each
        ' code to its printer name, and KitPrinters_sno maps each code to "0".
        KitPrinters.RemoveALL()
        KitPrinters_sno.RemoveALL()
        ' ErrMsg is overwritten on each row with a counter, the code and the printer. After the
        ' third row with code 12 it holds "3 12 <printer> :.....<default>.....", so it describes
        ' the last row reached.
        ErrMsg = "0"
        Dim J1 As Integer = 0
        For I As Integer = 0 To DS.Tables("trs").Rows.Count - 1
            DR = DS.Tables("trs").Rows(I)
            ' Str puts a leading space before positive numbers, for example " 12", and Trim
            ' removes it so the key is "12".
            StrChart = Trim(Str(DR("code")))
            StrPrint = GiveNull(DR("prnname"), G_KOTBILLPRINTER, 0)
            ' A null printer name or one made only of spaces falls back to G_KOTBILLPRINTER, so
            ' every code gets a printer name.
            StrPrint = IIf(Trim(StrPrint) = "", G_KOTBILLPRINTER, StrPrint)
            J1 += 1
            ErrMsg = J1 & " " & StrChart & " " & StrPrint & " :....." & G_KOTBILLPRINTER & "....."
            KitPrinters.Add(StrChart, StrPrint)
            KitPrinters_sno.Add(StrChart, "0")
        Next

        ' cnt is 1 when a user table named guestcard exists and 0 otherwise. Because the value is
        ' selected with top 1 from setting, an empty setting table returns no row, DR is Nothing,
        ' and the guest-card block is skipped.
        DR = GetDR("set nocount on declare @cnt tinyint if not exists (select * from dbo.sysobjects where id = object_id(N'[guestcard]') and OBJECTPROPERTY(id, N'IsUserTable') = 1) set @cnt=0 else set @cnt=1 set nocount off select top 1 cnt=@cnt from setting", 0, 1000000)

        If IsNothing(DR) = False Then
            If DR("cnt") = 1 Then
                ' An empty guestcard table is first seeded with five placeholder rows, with @x
                ' running from 0 to 4 inclusive. The rows are then read in ctrlno order and
                ' matched by position to Text121 through Text125.
                ExecuteSQL("if not exists (select * from guestcard) begin declare @x int set @x =0 while @x <= 4 begin insert into guestcard (details) values ('test') set @x=@x+1 end end", 0, 999999999, "org")
                ExecuteSQLDs(DS, "select * from guestcard order by ctrlno", "gg", 10000000, 0, "org")
                For I As Integer = 0 To DS.Tables("gg").Rows.Count - 1
                    Select Case I
                        Case 0
                            StrSQL = "update guestcard set details = '" & SqlText(Text121.Text) & "' where ctrlno=" & DS.Tables("gg").Rows(I).Item("ctrlno")
                        Case 1
                            StrSQL = "update guestcard set details = '" & SqlText(Text122.Text) & "' where ctrlno=" & DS.Tables("gg").Rows(I).Item("ctrlno")
                        Case 2
                            StrSQL = "update guestcard set details = '" & SqlText(Text123.Text) & "' where ctrlno=" & DS.Tables("gg").Rows(I).Item("ctrlno")
                        Case 3
                            StrSQL = "update guestcard set details = '" & SqlText(Text124.Text) & "' where ctrlno=" & DS.Tables("gg").Rows(I).Item("ctrlno")
                        Case 4
                            StrSQL = "update guestcard set details = '" & SqlText(Text125.Text) & "' where ctrlno=" & DS.Tables("gg").Rows(I).Item("ctrlno")
                    End Select
                    StrMsg = "Error in updating Guest Card details"
                    ExecuteSQL(StrSQL, 0, 999999999, "org")
                Next
            End If
        End If


        '#### Access Log Entry

        StrMsg = "Error in updating Access Log"

        ' Entries 1 to 9 record the same inverted printer choices that were also written to
        ' setting, and entries 10 and 11 record the idle and auto-logout times. They are read back
        ' with GetCatelog further down, so this write must come first.
        SetCatelog(Me, 1, IIf(RBCODMP.Checked = True, 0, 1), "NIL")
        SetCatelog(Me, 2, IIf(RBAdvDMP.Checked = True, 0, 1), "NIL")
        SetCatelog(Me, 3, IIf(RBTTDmp.Checked = True, 0, 1), "NIL")
        SetCatelog(Me, 4, IIf(RBCommDMP.Checked = True, 0, 1), "NIL")
        SetCatelog(Me, 5, IIf(RBCFORMDmp.Checked = True, 0, 1), "NIL")
        SetCatelog(Me, 6, IIf(RBVouDmp.Checked = True, 0, 1), "NIL")
        SetCatelog(Me, 7, IIf(RBCHQDmp.Checked = True, 0, 1), "NIL")
        SetCatelog(Me, 8, IIf(RBResAdvDMP.Checked = True, 0, 1), "NIL")
        SetCatelog(Me, 9, IIf(RBBNQDmp.Checked = True, 0, 1), "NIL")
        SetCatelog(Me, 10, Val(txt_idletime.Text), "NIL")
        SetCatelog(Me, 11, Val(Txt_AutoLogoutTime.Text), "NIL")
        ' DataRow column lookup by name falls back to a case-insensitive match, which is why names
        ' such as "G_fullrent" and "g_fpcheck" resolve regardless of the case the table uses.
        DMPPrePrint1Space = RSSETTING("dmppreprint1space")
        DMPPrePrint2Space = RSSETTING("dmppreprint2space")
        DMPPrePrint3Space = RSSETTING("dmppreprint3space")

        G_DeleteTempTablesComputer = RSSETTING("g_deletetemptablescomputer")
        G_FullRent = RSSETTING("G_fullrent")
        G_FPCheck = RSSETTING("g_fpcheck")

        G_BillFormat = RSSETTING("g_billformat")

        G_HotelRateDisplay = RSSETTING("g_hotelratedisplay")
        G_HotelMaster = RSSETTING("g_hotelmaster")
        G_ConfirmKOTPRint = RSSETTING("g_confirmkotprint")

        G_BillPreFix = RSSETTING("g_billprefix")
        G_GuestSignature = RSSETTING("g_guestsignature")
        G_FoodPlantoPrintinBill = RSSETTING("g_foodplantoprintinbill")
        G_BlockRooms = RSSETTING("g_blockrooms")

        G_STONSC = RSSETTING("g_stonsc")
        G_EMailOption = RSSETTING("g_emailoption")
        G_PEmail = RSSETTING("g_pemail")
        G_PEmailPW = RSSETTING("g_pemailpw")
        G_PEmailPort = RSSETTING("g_pemailport")
        G_PEmailSMTP = RSSETTING("g_pemailsmtp")

        G_NetWidth = RSSETTING("netwidth")
        G_NetHeight = RSSETTING("netheight")

        ' These globals come from the entries just stored by SetCatelog, not from RSSETTING.
        G_COPrinter = GetCatelog(Me, 1, 0)
        G_AdvPrinter = GetCatelog(Me, 2, 0)
        G_TT_Printer = GetCatelog(Me, 3, 0)
        G_COMMNPrinter = GetCatelog(Me, 4, 0)
        G_Cform_Printer = GetCatelog(Me, 5, 0)
        G_VouPrinter = GetCatelog(Me, 6, 0)
        G_ChqPrinter = CInt(GetCatelog(Me, 7, 0))
        G_Res_Adv_Win = GetCatelog(Me, 8, 0)
        G_BNQ_Printer = GetCatelog(Me, 9, 0)

        G_IdleTime = GetCatelog(Me, 10, 0)
        G_AutoLogoutTime = GetCatelog(Me, 11, 0)

        ' Columns stored as 1 or 0 become Booleans through the comparison. Only a stored 1 gives
        ' True.
        G_12_24_Freeze = (RSSETTING("g_12_24_freeze") = 1)
        G_12_24_Index = RSSETTING("g_12_24_index")

        G_Disc_Allowed = RSSETTING("g_disc_allow")
        G_Early = RSSETTING("g_early")
        G_LTName = RSSETTING("g_ltname")
        G_LTNameSh = RSSETTING("g_ltnamesh")
        G_HeadOtherChgs = RSSETTING("G_HeadOtherChgs")
        G_TitleOtherChgs = RSSETTING("G_TitleOtherChgs")

        G_BillFormat2 = RSSETTING("G_BillFormat2")
        G_BillA5 = RSSETTING("G_BillA5")
        G_Auto24Hour = RSSETTING("G_Auto24Hour")
        G_Auto24Start = RSSETTING("G_Auto24Start")
        G_Auto24End = RSSETTING("G_Auto24End")
        G_SupressRoomTypesInBills = RSSETTING("g_SupressRoomTypesInBills")

        G_FoodCouponType = RSSETTING("G_FoodCouponType")
        G_SecondHalfCutOffTime = RSSETTING("G_SecondHalfCutOffTime")
        G_FirstHalfCutOffTime = RSSETTING("G_FirstHalfCutOffTime")
        G_ExpShow = RSSETTING("G_ExpShow")
        G_AlphaSet = RSSETTING("G_AlphaSet")
        G_CashEntries = RSSETTING("G_CashEntries")

        ' BWriteAplha is called only after G_AlphaSet has been refreshed from the new setting row.
        BWriteAplha()


        G_SCVAT = RSSETTING("G_SCVAT")


        G_12Noon = RSSETTING("G_12Noon")
        G_12NoonSTR = RSSETTING("G_12Noonstr")


        G_BackupComputer = RSSETTING("G_BackupComputer")
        G_TaxSystem = RSSETTING("G_TaxSystem")

        G_ShRooms = RSSETTING("G_ShRooms")
        G_BillHeaderHeight = RSSETTING("G_BillHeaderHeight")
        G_Bno_Generation = RSSETTING("G_Bno_Generation")
        BnoIsEno = RSSETTING("BnoIsEno")
        G_KOTMerge = RSSETTING("G_KOTMerge")
        G_StoreMinus = RSSETTING("G_StoreMinus")

        G_KitRoff = RSSETTING("G_KitRoff")
        G_DisableSplDiscount = RSSETTING("G_DisableSplDiscount")
        G_Footer2 = RSSETTING("G_Footer2")
        G_IndicateServiceNo = RSSETTING("G_IndicateServiceNo")
        G_KOT_GuestSign = RSSETTING("G_KOT_GuestSign")
        G_PDAWatcher = RSSETTING("G_PDAWatcher")

        G_SCNettRent = (RSSETTING("G_SCNettRent") = 1)
        G_GPDesignationwise = RSSETTING("G_GPDesignationwise")
        G_DonChangeReservationRent = RSSETTING("G_DonChangeReservationRent")

        ' G_ConRent is taken directly from the checkbox. That is the same value written in
        ' fragment 86.
        G_ConRent = IIf(Chk_ConRent.Checked = True, 1, 0)
        AllowCredit = RSSETTING("AllowCredit")
        G_CashBox = RSSETTING("G_CashBox")

        G_LTonSc = RSSETTING("G_LTonSc")
        G_Auto_Rent = RSSETTING("G_Auto_Rent")
        G_DefaultNationality = RSSETTING("G_DefaultNationality")

        G_ShowAllAc = RSSETTING("G_ShowAllAc")
        G_Guest_Card = RSSETTING("G_Guest_Card")
        G_PWControl = RSSETTING("G_PWControl")
        G_PWDays = RSSETTING("G_PWDays")

        G_Voucher_Eject = RSSETTING("G_Voucher_Eject")
        G_Kit_End_Lines = RSSETTING("G_Kit_End_Lines")
        G_DOSChqPrinter = RSSETTING("G_DOSChqPrinter")

        G_MISENo = (RSSETTING("G_MISENo") = 1)
        G_HalfDayPermit = RSSETTING("G_HalfDayPermit")
        G_LOGO = RSSETTING("G_LOGO")
        G_AutoBillCode = GiveNull(RSSETTING("G_AutoBillCode"), 0, 0)
        G_FinalBillBackColor = RSSETTING("G_FinalBillBackColor")
        G_Juri = RSSETTING("G_Juri")

        G_EPBXWatcher = RSSETTING("G_EPBXWatcher")
        G_TentComputer = RSSETTING("G_TentComputer")
        G_SCEnabled = (RSSETTING("G_SCEnabled") = 1)

        G_AutoSplDisc = (RSSETTING("G_AutoSplDisc") = 1)

        G_CIT_Excuse = RSSETTING("G_CIT_Excuse")
        G_COT_Excuse = RSSETTING("G_COT_Excuse")
        G_SC_LTRULES = (RSSETTING("G_SC_LTRULES") = 1)
        G_SC_AFTERDISC = (RSSETTING("G_SC_AFTERDISC") = 1)

        G_LTInclusive = RSSETTING("G_LTInclusive")
        G_AutoBillShow = RSSETTING("G_AutoBillShow")

        G_CouponPrinter = RSSETTING("G_CouponPrinter")

        G_SC_default = RSSETTING("G_SC_default")
        G_SC_Rate = RSSETTING("G_SC_Rate")
        ' A disabled default service charge forces the rate to 0. With Option Compare Text, "n"
        ' matches too. For example, a stored rate of 10 with default "Y" keeps 10, while default
        ' "N" gives 0.
        If G_SC_default = "N" Then G_SC_Rate = 0

        G_TTMaster = RSSETTING("G_TTMaster")

        G_CallRate = RSSETTING("G_CallRate")
        G_PulseRate = RSSETTING("G_PulseRate")
        G_Phonetax = RSSETTING("G_Phonetax")
        G_HotelPhoneHandlingChgs = RSSETTING("G_HotelPhoneHandlingChgs")

        G_NewModelBill = RSSETTING("G_NewModelBill")
        G_PreprintedFinal = RSSETTING("G_PreprintedFinal")
        G_BillConsolidation = RSSETTING("G_BillConsolidation")
        G_FinalBIllUL = RSSETTING("G_FinalBIllUL")
        G_EpbxMenu = RSSETTING("G_EpbxMenu")
        G_CloseImmediate = RSSETTING("G_CloseImmediate")

        G_BillTime = RSSETTING("G_BillTime")
        G_Occupancy = RSSETTING("G_Occupancy")

        G_BILLPRINTER = RSSETTING("G_BILLPRINTER")

        G_PrintPaperType = RSSETTING("PaperType")

        G_STOREOUTLET = RSSETTING("G_STOREOUTLET")
        G_TTMaster = RSSETTING("G_TTMaster")
        G_FreeLimit = RSSETTING("G_FreeLimit")
        G_Cashier = Trim(RSSETTING("G_Cashier"))
        G_Bill_LH = RSSETTING("G_Bill_LH")
        G_FoodBillNarration = RSSETTING("FoodBillNarration")


        G_OccWings = (RSSETTING("G_OccWings") = 1)
        G_OccNew = (RSSETTING("G_OccNew") = 1)


        G_Passport_Compel = RSSETTING("G_Passport_Compel")
        G_Quick = RSSETTING("G_Quick")

        ' For these two columns, GiveNull is called with "" as the fallback argument before the
        ' value is assigned.
        G_WakeUpComputer = GiveNull(RSSETTING("G_WakeUpComputer"), "", 0)
        G_PickupComp = GiveNull(RSSETTING("G_PickupComp"), "", 0)

        G_CODUE = GiveNull(RSSETTING("codue"), "", 0)
        G_Currency1 = RSSETTING("currency1")
        G_Currency2 = RSSETTING("currency2")
        G_ShortCurrency = RSSETTING("shortcurrency")

        D_Color = RSSETTING("D_Color")
        G_MakeMyRoomComputer = RSSETTING("G_MakeMyRoomComputer")

        G_TimecontroledQCheck = RSSETTING("g_timecontroledqcheck")
        G_ProformaTitle = RSSETTING("g_proformatitle")

        SMSWatcher = RSSETTING("smswatcher")

        ' The KOT bill layout is saved under the "kotbill" key in entries 1 to 12. Font names go
        ' in the fourth argument with a value of 0, and sizes and margins go in the third argument
        ' straight from the text boxes, followed by "NIL".
        SetCatelog("kotbill", 1, 0, LabelFontName.Text)
        SetCatelog("kotbill", 2, LabelFontSize.Text, "NIL")
        SetCatelog("kotbill", 3, TBPaperWidth.Text, "NIL")
        SetCatelog("kotbill", 4, TBItemMargin.Text, "NIL")
        SetCatelog("kotbill", 5, TBQTYMargin.Text, "NIL")
        SetCatelog("kotbill", 6, TBRateMargin.Text, "NIL")
        SetCatelog("kotbill", 7, TBAmountMargin.Text, "NIL")
        SetCatelog("kotbill", 8, TBItemChars.Text, "NIL")
        SetCatelog("kotbill", 9, TB_LM.Text, "NIL")
        SetCatelog("kotbill", 10, TBGSpace.Text, "NIL")
        SetCatelog("kotbill", 11, 0, LabelHeaderFontName.Text)
        SetCatelog("kotbill", 12, LabelHeaderFontSize.Text, "NIL")


        G_CARDLOCKMODEL = RSSETTING("keycard")

        ' The short currency just reread from setting is written into the locale information
        ' through the Win32 SetLocaleInfo call, and PostMessage then posts a message.
        SetLocaleInfo(LocaleID, 20, G_ShortCurrency)
        PostMessage(&HFFFFI, &H1A, 0, 0)
        ' LV1 is sized to 950 by 500 and placed 100 pixels right of and 50 pixels below the form's
        ' top-left corner. DoEvents lets pending window messages be processed before the modal
        ' message box blocks the thread.
        MakeARRAY(1)
        LV1.Size = New Size(950, 500)
        LV1.Location = New Point(Me.Location.X + 100, Me.Location.Y + 50)
        Application.DoEvents()

        MsgBox("Changes Effected Successfully" & vbCr & "You can view the changes you made in access log also")
        ' LV1 is hidden only after the user closes the success message.
        LV1.Visible = False
    End Sub

    ''' <summary>
    ''' SqlText turns Nothing into an empty string and doubles each single quote, so "it's" becomes
    ''' "it''s" and stays one literal inside the quoted SQL values above.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function


End Class
