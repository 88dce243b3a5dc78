' Holds the program-wide state that forms and routines share through public module fields, plus
' startup helpers that work against the setting table. Maina clears ConsolidationSetting and then
' calls Main1 and Main2 in that order. updtTables adds the CODUE column to setting when IsField
' reports it absent. GetThisComputerName reads the setting row, sets
' ModuleJALLELIN.ThisComputerName, and ends the application when there is no row or no usable
' name. Most fields start at their type defaults (0, False, Nothing), so code that reads them
' depends on earlier code having assigned them. Option Compare Text makes every string comparison
' in this file ignore case.
Option Compare Text

Partial Public Module Module1

    ''' <summary>
    ''' Declared As Object, so every use is late bound; Maina sets it back to Nothing before Main1
    ''' runs.
    ''' </summary>
    Public ConsolidationSetting As Object
    Public G_BillConsolidationSplit As String
    Public CompanyExists As Boolean
    Public HotelNo As String
    Public traperror As Boolean
    Public mPendType As Short
    Public M_KavachRno As String
    Public einvoiceaccess As Integer
    ''' <summary>
    ''' Separate base addresses are kept for the test and live endpoints; both are ordinary fields,
    ''' so either can be reassigned at run time.
    ''' </summary>
    Public EInvoiceTestAPI As String = "https://testapi.mygstcafe.com"
    Public EInvoiceAPI As String = "https://api.mygstcafe.com"
    Public G_KOTEDit As Integer
    Public P_EInvoice As Boolean
    Public getsetting2updated As Boolean
    Public ShowSTR3 As Boolean
    Public PAgeasstring As Boolean
    Public G_Touch As Integer
    Public G_ADVOLD As Decimal
    Public G_ADV_SPLIT As Char
    Public G_ADV_CNO As Integer
    Public G_ADV_CO As Integer
    Public G_PONO As Integer
    Public showmailstr As Integer
    Public G_CallerID As Integer
    Public G_OTACommCtrlno As Integer
    Public ClientName As String
    Public G_TDCars As Integer
    Public G_Asset As String
    Public G_LinkID As Integer
    Public G_ArchievPhone As String
    Public G_LCNo As Integer
    Public G_ICode As Integer
    Public G_VCNo As Integer
    Public G_SECno As Integer
    Public G_SCNo As Integer
    Public G_GLOpenCo As Integer
    Public G_RowNo As Integer
    Public P_SMS As String
    Public G_CARDLOCKMODEL As String
    Public G_Exit As Boolean
    Public G_AllowedatServer As Integer
    Public INet7 As String
    Public NoStop As Boolean
    Public mKOTTimes As Short
    Public VBBillPrintType As String
    Public TempNEWP As String
    ''' <summary>
    ''' Both template byte arrays are Nothing until something assigns them, so reading Length before
    ''' that throws NullReferenceException.
    ''' </summary>
    Public bTemplateDataOne As Byte()
    Public bTemplateDataTwo As Byte()
    Public FPGrpRooms As String
    Public G_BillPrintPDF As Boolean
    Public G_KOTContPrint As Integer
    Public G_KOTContSQL As String
    Public G_PHContPrint As Integer
    Public G_PHContSQL As String
    Public StoreImageDataBase As String
    Public G_AgeWiseName As String
    Public G_OnAcBal As Decimal
    Public G_AgeWise As Integer
    Public G_TDNOAW As Integer
    Public G_AllowedRooms As Integer
    Public G_BillFormat As Integer
    Public G_SMS2 As Integer
    Public G_FinalBillTotalPgs As Integer
    Public G_CelFNO As Integer
    Public G_ClashRNO As Integer
    Public G_ClashDT As String
    Public OnlineSystem As Boolean
    Public OnlineSystemNoSetting As Boolean
    Public G_RunningOrderCallerName As String
    Public CnStringStoreImages As String
    Public G_HotelRateDisplay As Integer
    Public G_TAAdvCtrlno As Integer
    Public G_INo As Integer
    Public G_TACallingForm As String
    Public G_TATypeId As Integer
    Public G_TACtrlno As Integer
    Public G_TAICtrlno As Integer
    Public CRSUpdate As Integer
    Public G_HotelMaster As Integer
    Public NO2Items As Boolean
    ''' <summary>
    ''' Date fields with no initializer hold Date.MinValue (1 January of year 1) until assigned;
    ''' comparing against them before that treats every real date as later.
    ''' </summary>
    Public m_KILLDate1 As Date
    Public m_KILLDate2 As Date
    Public m_KILLDate As Date
    Public m_FinalDate As Date
    Public G_VATonST As Integer
    Public G_LicenseDue As Date
    Public G_AMCDUE As Integer
    Public G_ClientType As String
    Public G_BillPreFix As String
    Public G_GuestSignature As Short
    Public G_BillINV As Short
    Public NOShow_Y As Boolean
    Public NoShowCharged As String
    ''' <summary>
    ''' These are the standard Win32 values: sending WM_NCLBUTTONDOWN with hit-test HTCAPTION makes
    ''' Windows handle a mouse press as if it landed on the window's title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = 161
    Public Const HTCAPTION As Integer = 2
    Public G_NetHeight As Integer
    Public G_NetWidth As Integer
    Public STTABLENAME As String
    Public SMSWatcher As String
    Public G_TimecontroledQCheck As Short
    Public G_ProformaTitle As Short
    Public PPCCaller As Integer
    Public G_Res_EditRefundCtrlno As Integer
    Public G_Res_Refund As Integer
    Public G_FFCtrlno As Integer
    Public G_BlockRooms As Short
    Public G_NSMode As Short
    Public G_KOTGUESTBNo As Integer
    Public OldNarration As String
    Public G_CODUE As String
    Public G_EditAdvCaller As Integer
    Public G_Res_Adv_Edit_Caller As Integer
    Public SW_Started As Boolean
    Public G_STONSC As Integer
    Public G_KOTBillItemLength As Integer
    Public G_KOTBillWidth As Integer
    Public G_KOTBillQTYMargin As Integer
    Public G_KOTBillRateMargin As Integer
    Public G_KOTBillAmountMargin As Integer
    Public G_KOTBillItemMargin As Integer
    Public G_HEADKOTfontname As String
    Public G_KOTFontName As String
    Public G_KOTFontSize As Integer
    Public G_ClientID As Integer
    Public ReportObj As Object
    Public G_TouchOutlet As Integer
    Public G_TouchRest As Integer
    Public G_TouchCompany As Integer
    Public G_TouchTNO As Integer
    Public G_12_24_Freeze As Boolean
    Public G_12_24_Index As Short
    Public G_Disc_Allowed As Short
    Public G_Early As Short
    Public G_MailAC As String
    Public G_MktMGREditCaller As Short
    Public G_MktMGR As Integer
    Public G_EpsonUSB As Short
    Public VH As VH1
    Public G_ProformaCheckoutMethod As Short
    Public G_LTExemptionVisible As Boolean
    Public G_PrePrintedKOT As Short
    Public G_LTName As String
    Public G_LTNameSh As String
    Public G_HeadOtherChgs As String
    Public G_TitleOtherChgs As String
    Public G_BillBifurcation As Integer
    Public G_BillFormat2 As Integer
    Public G_BillA5 As Integer
    Public G_SupressRoomTypesInBills As Integer
    Public G_DefaultNationality As String
    Public G_MakeMyRoomComputer As String
    Public G_MakeMyRoomRunning As Boolean
    Public G_Auto24Hour As Integer
    Public G_Auto24Start As Integer
    Public G_Auto24End As Integer
    Public G_FoodCouponType As Integer
    Public G_SecondHalfCutOffTime As Integer
    Public G_FirstHalfCutOffTime As Integer
    Public G_ExpShow As Integer
    Public G_CashEntries As Integer
    Public ErrMsg As String
    Public G_Form2_NTHide As Boolean
    Public G_12Noon As Short
    Public G_12NoonSTR As String
    Public G_SCVAT As Short
    Public VP_Date As Date
    ''' <summary>
    ''' Declared with a structure or class type, so the field starts as that type's default rather
    ''' than Nothing only if G_CRY1 is a structure.
    ''' </summary>
    Public G_Cry As G_CRY1
    Public CBUser As String
    ''' <summary>
    ''' The four KOT printer layout codes run from 0 to 3; a Short holding any other value matches
    ''' none of them.
    ''' </summary>
    Public Const ConKOTPrinter_40ColRoll As Short = 0
    Public Const ConKOTPrinter_BillPrinter As Short = 1
    Public Const ConKOTPrinter_40Col6inch As Short = 2
    Public Const ConKOTPrinter_40ColRollBroad As Short = 3
    Public G_FinAccount As Short
    Public G_Frm_GLOpen1claller As Short
    Public Lastitem As ListViewItem
    Public G_HotelName As String
    ''' <summary>
    ''' G_Company and G_FY are Long while m_Company and m_Fy are Integer, so copying a value above
    ''' 2,147,483,647 from the first pair into the second throws OverflowException.
    ''' </summary>
    Public G_Company As Long
    Public G_FY As Long
    Public G_STSet As Short
    Public G_SCSet As Short
    Public G_KitRoff As Short
    Public HostID As String
    Public G_Passport_Type As Short
    Public G_KOTPRINTER As String
    Public G_KOTBILLPRINTER As String
    Public G_FINALBILLPRINTER As String
    Public G_132COLPRINTER As String
    Public G_GENERALPRINTER As String
    Public G_CHEQUEPRINTER As String
    Public G_BILLPRINTER As String
    Public G_PrintAtKitchen As Short
    Public G_AUTOCUTTER As Short
    Public G_Kit_End_Lines As Short
    Public G_CallRate As Decimal
    Public G_CHANNEL As Short
    Public g_outlet As Short
    Public G_Ch_Company As Short
    Public G_KOTDATE As Date
    Public G_AUTOKOT As Boolean
    ''' <summary>
    ''' Char arrays start as Nothing; indexing G_STaxIncl or G_Occupancy before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Public G_STaxIncl As Char()
    Public G_SALETAXNO As String
    Public ServerName As String
    Public DataBaseName As String
    Public ImageDataBase As String
    Public LicenseFilePath As String
    Public LicensePath As String
    Public Database As String
    Public G_KITBILL As KITBILL
    Public G_Occupancy As Char()
    Public G_SC_default As Char
    Public G_CIRGNo As Integer
    Public m_GNo2 As Integer
    Public m_Brno2 As Integer
    ''' <summary>
    ''' Every P_ flag starts False, so a feature gated on one stays off until code sets it.
    ''' </summary>
    Public P_TD As Boolean
    Public P_FA As Boolean
    Public P_EP As Boolean
    Public P_ST As Boolean
    Public P_BQ As Boolean
    Public P_BAR As Boolean
    Public P_SCAN As Boolean
    Public P_ONEPERCENT As Boolean
    Public P_TRAVELS As Boolean
    Public P_CELEBRATIONS As Boolean
    Public P_NETCHECK As Boolean
    Public P_GST2 As Boolean
    Public P_TALLY As Boolean
    Public P_CFLAG As Boolean
    Public G_PPRow As Integer
    Public BackupCNT As Integer
    Public G_OnAcPrintType As String
    Public G_BackupComputer As String
    Public G_TaxSystem As Integer
    Public G_ShRooms As Integer
    Public G_BillHeaderHeight As Integer
    Public G_Bno_Generation As Integer
    Public BnoIsEno As Integer
    Public G_KOTMerge As Integer
    Public G_FromStockRegister As Short
    Public G_StoreMinus As Integer
    Public G_DisableSplDiscount As Integer
    Public G_Footer2 As Integer
    Public G_Res_SDt As String
    Public G_Res_EDt As String
    Public G_IndicateServiceNo As Integer
    Public G_KOT_GuestSign As Integer
    Public G_PDAWatcher As String
    Public G_SCNettRent As Boolean
    Public G_SetCoGNo As Integer
    Public G_GPDesignationwise As Integer
    Public G_ServiceNO As Integer
    Public G_DonChangeReservationRent As Integer
    Public G_VPDateForm As Integer
    Public VPDate As Date
    Public G_SPUserNo As Integer
    Public G_BNQ_Printer As Integer
    Public G_ConRent As Integer
    Public ArrSql1 As String
    Public ArrSql As String
    Public ChModeKit As Integer
    Public AllowCredit As Integer
    Public G_Txnno As Integer
    Public CryF12Sql As String
    Public CryF12Title As String
    Public G_NSCtrlno As Integer
    Public G_LTby2 As Integer
    Public G_LTonSc As Integer
    Public G_EditGno As Integer
    Public G_Auto_Rent As Integer
    Public D_Color As Integer
    Public G_HoldType As Integer
    Public G_HoldGno As Integer
    Public G_SafeLock As Boolean
    Public G_Cm_Gno As Integer
    Public G_KPF As Integer
    Public G_ShowAllAc As Integer
    Public G_DDcustid As Integer
    Public g_gno As Integer
    Public G_Guest_Card As Integer
    Public G_DOSChqPrinter As Integer
    Public G_ColorScheme As Integer
    Public BColor As Integer
    Public Gcolor As Integer
    Public Fcolor As Integer
    Public FRcolor As Integer
    Public G_Voucher_Eject As Integer
    Public G_Grp_Sql As String
    Public G_B2Cno As Integer
    Public G_ChqPrinter As String
    Public G_VouPrinter As Integer
    Public G_AcPayee As Boolean
    Public G_Cform_Printer As Integer
    Public SQLCForm As String
    Public G_EditCode As Integer
    Public G_ComNo As Integer
    Public G_MISENo As Boolean
    Public G_HalfDayPermit As Integer
    Public G_HalfNett As Boolean
    Public G_GroupHalfAll As Boolean
    Public G_GroupHalf As Boolean
    Public G_FirstHalf As String
    Public G_SecondHalf As String
    Public G_HalfRent As Decimal
    Public G_FullRent As Decimal
    Public G_LOGO As Integer
    Public G_CommMODE As Integer
    Public G_CommCtrlno As Integer
    Public g_CommFrm As Integer
    Public G_AllowDelete As Boolean
    Public G_TT_Printer As Integer
    Public G_AutoBillCode As Integer
    Public G_AdvPrinter As Integer
    Public G_COPrinter As Integer
    Public G_COMMNPrinter As Integer
    Public F10Sql As String
    Public G_MisReport As Integer
    Public MISSQL As String
    Public G_MISDate As Date
    Public G_MisReportName As String
    Public G_FinalBillBackColor As Integer
    Public G_Res_Adv_Win As Integer
    Public G_Currency1 As String
    Public G_Currency2 As String
    Public G_ShortCurrency As String
    Public ResTitle As String
    Public ResSql As String
    Public G_KBno As Integer
    Public G_ResDetailsCno As Integer
    Public G_TDNO As Integer
    Public G_CGP_ACTNO As Integer
    Public GLSQL As String
    Public ACCSQL As String
    ''' <summary>
    ''' The L_ values are Object, so a string, date or DBNull can be stored in them without
    ''' conversion, and readers must convert explicitly.
    ''' </summary>
    Public L_SQL As Object
    Public L_CoName As Object
    Public L_CusName As Object
    Public L_SDT As Object
    Public L_EDT As Object
    Public L_HairLine As Integer
    Public G_Juri As String
    Public G_G_Res_AD_MyCtrlno As Integer
    Public G_EPBXWatcher As String
    Public G_TentComputer As String
    Public G_SCEnabled As Boolean
    Public G_AutoSplDisc As Boolean
    Public G_CIT_Excuse As Integer
    Public G_COT_Excuse As Integer
    Public G_Ledgercont_PGNO As Integer
    Public G_ACC_Ram As Boolean
    Public G_SC_LTRULES As Boolean
    Public G_SC_AFTERDISC As Boolean
    Public G_BillConsolidation_Dup As Integer
    Public G_HK_Ctrlno As Integer
    Public G_GuestSet_Cno As Integer
    Public G_LTInclusive As String
    Public G_AutoBillShow As String
    Public G_CouponPrinter As Integer
    Public G_SC_Rate As Integer
    Public G_Add_Gno As Integer
    Public G_BCtrlno As Integer
    Public G_TypeID As Integer
    Public g_dt1 As Date
    Public g_dt2 As Date
    Public G_NewModelBill As String
    Public G_PreprintedFinal As String
    Public G_BillConsolidation As String
    Public G_Brno As Integer
    Public StdRate5 As Boolean
    Public G_CM_CNo As Integer
    Public G_Res_AD_Ctrlno As Integer
    Public G_BnqCtrlno As Integer
    Public G_OnAcCtrl As Integer
    Public G_FinalBIllUL As String
    Public G_CloseImmediate As Integer
    Public G_BillTime As Integer
    Public G_EpbxMenu As Integer
    Public CnStr As String
    Public G_CO_GNo As Integer
    Public CalledByReservation As Integer
    Public G_Allowed As Integer
    Public G_WakeUpComputer As String
    Public Q_RNo As Integer
    Public G_Passport_Compel As Integer
    Public G_Quick As Integer
    Public G_PickupOpen As Integer
    Public G_PickupComp As String
    Public G_F3DText As String
    Public G_F3DAccount As String
    Public G_F3CText As String
    Public G_F3CAccount As String
    Public G_F3CRText As String
    Public G_F3CrAccount As String
    Public G_F3DRText As String
    Public G_F3DrAccount As String
    Public G_RAdvCalled As Integer
    Public G_ResAdvCno As Integer
    Public G_GCNo As Integer
    Public G_ChlForName As Integer
    Public G_TktChalanNO As Integer
    Public G_OccNew As Boolean
    Public G_OccWings As Boolean
    Public G_WURNo As Integer
    Public G_FoodBillNarration As String
    Public G_FoodPlantoPrintinBill As Short
    Public G_Bill_LH As String
    Public MyBoxText As String
    Public G_ChlNo_ForEdit_1 As Integer
    Public G_Gno_ForHeadChange As Integer
    Public G_GNO_ForBusiness As Integer
    Public G_ChlNoforMC As Integer
    Public Reissue_Chalan As Integer
    Public G_Store_P_Chalan As Integer
    Public G_Store_D_Chalan As Integer
    Public G_Cashier As String
    Public G_FreeLimit As Integer
    ''' <summary>
    ''' Object-typed fields such as this one can hold DBNull straight from a DataRow, which a later
    ''' numeric conversion will reject.
    ''' </summary>
    Public G_KOT_CM_Bno As Object
    Public G_Grp_Name As String
    Public G_TTMaster As Integer
    Public G_LogOUT As Integer
    Public G_STOREOUTLET As Integer
    Public G_HitCount As Boolean
    Public G_PANEL As Boolean
    Public ConN As String
    Public G_RS_CtrlNo As Object
    Public G_RS_myCtrlNo As Object
    Public G_BCno As Object
    Public edit_outlet As Integer
    Public G_KOTBno As Object
    Public MyYellow As Object
    Public G_WakeUpStop As Boolean
    Public wakeupstop As Integer
    Public G_TTTType As Integer
    Public TT_ChalanNo As Object
    Public PBMessage As String
    Public m_Company As Integer
    Public m_Fy As Integer
    Public HaspPw1 As Integer
    Public HaspPw2 As Integer
    Public HaspSerial As Integer
    Public HaspCheck As Boolean
    Public Cur_FY_SDate As Date
    Public G_PrintPaperType As Integer
    Public G_HotelPhoneHandlingChgs As Decimal
    Public G_PulseRate As Decimal
    Public G_Phonetax As Decimal
    Public G_CH_ACTNUM As Object
    Public G_ST_ACTNUM As Object
    Public G_DC_ACTNUM As Object
    Public G_RO_ACTNUM As Object
    Public G_CH_NAME As String
    Public G_OL_NAME As String
    Public G_SC_ACTNUM As Object
    Public GSTSBILL_GNO As Object
    Public GstAdv_Gno As Object
    Public G_GRNumber As Object
    Public G_GRCompany As Integer
    Public G_GRfy As Integer
    Public G_GrDate As String
    Public G_GRActno As Object
    Public KMEDIT_bno As Object
    Public SQL_PassWord As String
    Public tt_outlet As Integer
    Private buffer As String
    Public ST_TEXT As String
    Public G_Epbxmodel As String

    ''' <summary>
    ''' Before the call, the caller must set the structure's size field to the structure's byte
    ''' size, or the API returns False; on success its time field holds the tick count at the last
    ''' keyboard or mouse input.
    ''' </summary>
    Public Declare Function GetLastInputInfo Lib "User32.dll" (ByRef lastInput As LASTINPUTINFO) As Boolean
    ''' <summary>
    ''' Returns milliseconds since Windows started, on the same clock as the last-input time; for
    ''' example 905000 minus 845000 gives 60000 ms, one minute without input.
    ''' </summary>
    Public Declare Function GetTickCount Lib "kernel32" () As Integer

    Public G_Done As Short = 0
    Public G_KBNOEMail As Integer = 0
    ''' <summary>
    ''' One PrintDocument is created when the module loads and shared by every caller, so page
    ''' settings or event handlers attached by one caller stay in place for the next.
    ''' </summary>
    Public PD2 As New System.Drawing.Printing.PrintDocument()
    ''' <summary>
    ''' Starts at 25, the standard SMTP port, and can be reassigned when a mail setting is loaded.
    ''' </summary>
    Public Default_smtpport As Integer = 25
    ''' <summary>
    ''' A derived table, already aliased room_guest, that can be placed straight after FROM. The
    ''' inner join to ROOM on GNO keeps only guests that have a room row. Food plan, company and
    ''' advance are left joins, so a guest without them still appears, with foodplan, COName and
    ''' total as NULL. A NULL EXPECTEDDEP comes out as an empty string.
    ''' </summary>
    Public Room_guest As String = "(SELECT dbo.room.rnoa,dbo.ROOM.RNO, dbo.ROOM.GNO, dbo.GUEST.CNO, dbo.GUEST.ENO, dbo.GUEST.CI_DATE, dbo.GUEST.CO_DATE, dbo.GUEST.RENT, dbo.GUEST.DISCOUNT, dbo.GUEST.SC, dbo.GUEST.MALE, dbo.GUEST.FEMALE, dbo.GUEST.CHILD, dbo.GFOODPLAN.NAME AS foodplan, dbo.ROOM.GRPNAME, dbo.ROOM.ROOMTYPE, dbo.ROOM.TIME, dbo.ROOM.RENT1, dbo.ROOM.RENT2, dbo.advance_total.total, ISNULL(dbo.GUEST.EXPECTEDDEP, '') AS EXPECTEDDEP, dbo.GUEST.reserve_ref, dbo.GUEST.reserve_adv, dbo.GUEST.reserve_adv_cno, dbo.GUEST.QNAME, dbo.GUEST.qcheck, dbo.GUEST.userchkin, dbo.GUEST.FOODPLAN AS food, dbo.GUEST.Name, dbo.GUEST.Add1, dbo.GUEST.Add2, dbo.GUEST.Add3, dbo.GUEST.City, dbo.GUEST.State, dbo.GUEST.Phone, dbo.GUEST.email, dbo.GUEST.Address, dbo.GUEST.nationality, dbo.GUEST.company, dbo.GUEST.fax, dbo.GUEST.PIN, dbo.GCOMPANY.NAME AS COName, dbo.GUEST.VoucherNo, dbo.GUEST.IDtype, dbo.GUEST.IDNo, dbo.GUEST.CarNo, dbo.GUEST.LTTYpe, dbo.GUEST.NettRent, dbo.GUEST.gstin , dbo.GUEST.gstinsplit ,dbo.guest.stopextra ,dbo.guest.autobill FROM dbo.GUEST LEFT OUTER JOIN dbo.GFOODPLAN ON dbo.GUEST.FOODPLAN = dbo.GFOODPLAN.PLANTYPE INNER JOIN dbo.ROOM ON dbo.GUEST.GNO = dbo.ROOM.GNO LEFT OUTER JOIN dbo.GCOMPANY ON dbo.GUEST.company = dbo.GCOMPANY.COMNO LEFT OUTER JOIN dbo.advance_total ON dbo.GUEST.GNO = dbo.advance_total.gno) room_guest"
    ''' <summary>
    ''' Same columns and joins as Room_guest, but the closing parenthesis has no alias after it. SQL
    ''' Server requires an alias on a derived table, so the caller must append one before the query
    ''' runs.
    ''' </summary>
    Public Room_guest1 As String = "(SELECT dbo.room.rnoa,dbo.ROOM.RNO, dbo.ROOM.GNO, dbo.GUEST.CNO, dbo.GUEST.ENO, dbo.GUEST.CI_DATE, dbo.GUEST.CO_DATE, dbo.GUEST.RENT, dbo.GUEST.DISCOUNT, dbo.GUEST.SC, dbo.GUEST.MALE, dbo.GUEST.FEMALE, dbo.GUEST.CHILD, dbo.GFOODPLAN.NAME AS foodplan, dbo.ROOM.GRPNAME, dbo.ROOM.ROOMTYPE, dbo.ROOM.TIME, dbo.ROOM.RENT1, dbo.ROOM.RENT2, dbo.advance_total.total, ISNULL(dbo.GUEST.EXPECTEDDEP, '') AS EXPECTEDDEP, dbo.GUEST.reserve_ref, dbo.GUEST.reserve_adv, dbo.GUEST.reserve_adv_cno, dbo.GUEST.QNAME, dbo.GUEST.qcheck, dbo.GUEST.userchkin, dbo.GUEST.FOODPLAN AS food, dbo.GUEST.Name, dbo.GUEST.Add1, dbo.GUEST.Add2, dbo.GUEST.Add3, dbo.GUEST.City, dbo.GUEST.State, dbo.GUEST.Phone, dbo.GUEST.email, dbo.GUEST.Address, dbo.GUEST.nationality, dbo.GUEST.company, dbo.GUEST.fax, dbo.GUEST.PIN, dbo.GCOMPANY.NAME AS COName, dbo.GUEST.VoucherNo, dbo.GUEST.IDtype, dbo.GUEST.IDNo, dbo.GUEST.CarNo, dbo.GUEST.LTTYpe, dbo.GUEST.NettRent, dbo.GUEST.gstin, dbo.GUEST.gstinsplit,dbo.guest.stopextra ,dbo.guest.autobill FROM dbo.GUEST LEFT OUTER JOIN dbo.GFOODPLAN ON dbo.GUEST.FOODPLAN = dbo.GFOODPLAN.PLANTYPE INNER JOIN dbo.ROOM ON dbo.GUEST.GNO = dbo.ROOM.GNO LEFT OUTER JOIN dbo.GCOMPANY ON dbo.GUEST.company = dbo.GCOMPANY.COMNO LEFT OUTER JOIN dbo.advance_total ON dbo.GUEST.GNO = dbo.advance_total.gno) "
    ''' <summary>
    ''' Joins GUEST to room on RNO, so a guest whose RNO has no matching room row is dropped; the
    ''' result is aliased guest_view_new for direct use after FROM.
    ''' </summary>
    Public Guest_view_new As String = "(SELECT room.rnoa,CNO, guest.GNO, ENO, guest.RNO, CI_DATE, CO_DATE, FOODPLAN, RENT, DISCOUNT, SC, MALE, FEMALE, CHILD, grpcounter, userchkin, userchkout, guest.grpname, BRNO, Address, Name, Add1, Add2, Add3, City, State, Phone, email, nationality, company FROM dbo.GUEST join room on guest.rno=room.rno) guest_view_new"
    Public G_GSTR2TDS As Integer = 0
    Public G_VCHGST As Short = 0
    ''' <summary>
    ''' Each state name is trimmed and wrapped in dots, so a stored " Goa " is listed as ".Goa.";
    ''' rows are ordered by the raw name column.
    ''' </summary>
    Public SQLSTATES As String = "select ctrlno,'.' + rtrim(ltrim(name)) + '.'name from states order by name"
    Public G_PBACCCircular As String = ""
    Public G_EtherNetPrint As Boolean = False
    Public WebSiteName As String = "http://vendorsoft.example"
    Public G_KOTEditor As Integer = 1
    Public G_KOTCtrlNO As Integer = 0
    Public DMPPrePrint1Space As Integer = 6
    Public DMPPrePrint2Space As Integer = 3
    Public DMPPrePrint3Space As Integer = 13
    Public JalleLinSqlServer As String = "vendorsoft.example"
    Public FPStatus As Short = 0
    Public G_FPCheck As Short = 0
    Public FPScannerState As Short = 0
    Public ZalveviaLine As Short = 0
    ''' <summary>
    ''' DIC has one slot, index 0, and that inner String array is Nothing until assigned.
    ''' </summary>
    Public DIC(0)() As String
    Public G_DemoNew As Integer = 0
    Public G_ConfirmKOTPRint As Integer = 0
    ''' <summary>
    ''' A bound of 10 gives 11 slots, 0 to 10, in PPC, PPCAmt and PPCBillAmt; the Decimal slots
    ''' start at 0 and each PPC slot starts as Nothing.
    ''' </summary>
    Public PPC(10)()() As Object
    Public PPCAmt(10) As Decimal
    Public PPCBillAmt(10) As Decimal
    Public TSSL1Text As String = "Software Developed by Vendor Software Contact Numbers : 555-0100, 555-0101 Please always refer to our Website: vendorsoft.example for uptodates on Latest Contact Numbers...... * * * * * * We will be always at your service * * * * * * ......"
    Public G_TouchMode As Short = 1
    ''' <summary>
    ''' The dictionaries and the print helper are created once when the module loads, so entries
    ''' added by one form remain visible to all others until removed.
    ''' </summary>
    Public KitPrinters As New JalroDex.ShortStringDictionary()
    Public KitPrinters_sno As New JalroDex.ShortStringDictionary()
    Public G_DeleteTempTablesComputer As String = ""
    ''' <summary>
    ''' The number is the upper bound, so G_Outlets has 12 slots, 0 to 11.
    ''' </summary>
    Public G_Outlets(11) As String
    Public Print As New JalroDex.DPrint()
    Public Dict As New JalroDex.ShortStringDictionary()
    ''' <summary>
    ''' Seven slots, 0 to 6, each starting at 0.
    ''' </summary>
    Public G_KITPrinterType(6) As Integer
    ''' <summary>
    ''' LogoPic and FootPic have 21 slots each, 0 to 20, all Nothing at start.
    ''' </summary>
    Public LogoPic(20) As Object
    Public FootPic(20) As Object
    ''' <summary>
    ''' Each array below has one more slot than its bound, for example STRSQL(2) holds indexes 0, 1
    ''' and 2, and TWSQL(5) holds 0 to 5.
    ''' </summary>
    Public G_Cry_Saletax(2) As String
    Public G_SQLBrowse2(2) As String
    Public STRSQL(2) As String
    ''' <summary>
    ''' Both times start at 60 and are plain fields, so values loaded from settings later replace
    ''' them.
    ''' </summary>
    Public G_AutoLogoutTime As Integer = 60
    Public G_IdleTime As Integer = 60
    Public G_WWSQL(2) As String
    Public TTSQL(3) As String
    Public COMSQL(2) As String
    Public TWSQL(5) As String
    Public G_Res_Adv_Cno(2) As Object
    Public WUSql(2) As String
    Public CrySQL(3) As Object
    Public G_F12(2) As String
    Public SQLEPBX(2) As String
    ''' <summary>
    ''' Starts as the one-letter flag "N"; with Option Compare Text, comparisons in this file also
    ''' treat "n" as equal.
    ''' </summary>
    Public G_OpenToAll As String = "N"
    Public arraycalc(4) As Object

    ''' <summary>
    ''' Clears ConsolidationSetting first, so Main1 and Main2 never see a value left over from an
    ''' earlier run, then calls Main1 and Main2 in that order, with Main1 finishing before Main2
    ''' starts.
    ''' </summary>
    Public Sub Maina()
        ConsolidationSetting = Nothing
        Main1()
        Main2()

    End Sub
    ''' <summary>
    ''' Adds the CODUE column to the setting table when IsField returns False; once IsField reports
    ''' the column, later calls change nothing.
    ''' </summary>
    Public Sub updtTables()
        Dim sql As String
        Dim sql1 As String
        Dim fldname As String
        Dim tblname As String
        ' Field and table names are joined into the SQL text, giving "alter table setting add
        ' CODUE varchar(50) not null default ''".
        fldname = "CODUE"
        tblname = "setting"
        ' The ALTER runs only on the False result; any other result from IsField skips it.
        If ModuleJALLELIN.IsField(fldname, tblname) = False Then
            ' NOT NULL with a default makes SQL Server fill every existing row with an empty
            ' string, so the column can be added to a table that already has data.
            sql1 = "alter table " & tblname & " add " & fldname & " varchar(50) not null default ''"
            ModuleJALLELIN.ExecuteSQL(sql1, 0, 999999999, "org")
        End If
    End Sub
    ''' <summary>
    ''' Sets ModuleJALLELIN.ThisComputerName from the first setting row. When that row's cloud value
    ''' equals 1, the name comes from ClientName, so ClientName must be assigned before this runs.
    ''' Otherwise the Windows machine name is used. The process ends if no row comes back or the
    ''' resulting name is Nothing or empty.
    ''' </summary>
    Public Sub GetThisComputerName()
        Dim DR As DataRow
        Dim sql As String
        sql = "select  * from setting"
        ' GetDR returns a single DataRow for the query, or Nothing, which the next check handles.
        DR = ModuleJALLELIN.GetDR(sql, 0, 1000000)
        ' End stops the whole application at once, so no code after this check runs when the
        ' setting row is missing.
        If IsNothing(DR) Then
            MsgBox("please update  setting for cloud")
            End
        End If
        If IsNothing(DR) = False Then
            ' Item returns Object, so this comparison is late bound against the integer 1.
            If DR.Item("cloud") = 1 Then
                ' In cloud mode the name is whatever ClientName holds, with no trimming or case
                ' change.
                ModuleJALLELIN.ThisComputerName = Module1.ClientName
            Else
                ' The machine name is uppercased and trimmed, so a machine called "frontdesk" is
                ' stored as "FRONTDESK".
                ModuleJALLELIN.ThisComputerName = Environment.MachineName.ToUpper.Trim
            End If
        Else
            ModuleJALLELIN.ThisComputerName = Environment.MachineName.ToUpper.Trim
        End If

        ' Covers the cloud case where ClientName was never assigned.
        If IsNothing(ModuleJALLELIN.ThisComputerName) Then
            MsgBox("Invalid Computername")
            End
        End If
        ' An empty name, for example a blank ClientName in cloud mode, also ends the application.
        If ModuleJALLELIN.ThisComputerName = "" Then
            MsgBox("Invalid Computername")
            End
        End If

    End Sub
End Module
