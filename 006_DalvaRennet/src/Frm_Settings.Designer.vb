Partial Class Frm_Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.TabPageStore = New System.Windows.Forms.TabPage()
        Me.CBAuthorityrequiresforpurchaseorder = New System.Windows.Forms.CheckBox()
        Me.CB_TCS_ON_EXCISE = New System.Windows.Forms.CheckBox()
        Me.CB_TCS_ON_VAT = New System.Windows.Forms.CheckBox()
        Me.CB_VAT_ON_TCS = New System.Windows.Forms.CheckBox()
        Me.CB_VAT_ON_EXCISE = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.ListView10 = New System.Windows.Forms.ListView()
        Me.Chk_G_storeminus = New System.Windows.Forms.CheckBox()
        Me.Chk_prinolor = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.ListView8 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPagePrinter = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TBPrinter = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CBPrinterList = New System.Windows.Forms.ComboBox()
        Me.DGV1Printers = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBoxEX15 = New System.Windows.Forms.GroupBox()
        Me.RBBNQJet = New System.Windows.Forms.RadioButton()
        Me.RBBNQDmp = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX14 = New System.Windows.Forms.GroupBox()
        Me.RBResAdvJet = New System.Windows.Forms.RadioButton()
        Me.RBResAdvDMP = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX13 = New System.Windows.Forms.GroupBox()
        Me.RBCHQJet = New System.Windows.Forms.RadioButton()
        Me.RBCHQDmp = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX12 = New System.Windows.Forms.GroupBox()
        Me.RBVouJet = New System.Windows.Forms.RadioButton()
        Me.RBVouDmp = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX11 = New System.Windows.Forms.GroupBox()
        Me.RBCFORMJet = New System.Windows.Forms.RadioButton()
        Me.RBCFORMDmp = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX10 = New System.Windows.Forms.GroupBox()
        Me.RBTTJet = New System.Windows.Forms.RadioButton()
        Me.RBTTDmp = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX9 = New System.Windows.Forms.GroupBox()
        Me.RBCommJet = New System.Windows.Forms.RadioButton()
        Me.RBCommDMP = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX8 = New System.Windows.Forms.GroupBox()
        Me.RBAdvJet = New System.Windows.Forms.RadioButton()
        Me.RBAdvDMP = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX7 = New System.Windows.Forms.GroupBox()
        Me.RBCOJet = New System.Windows.Forms.RadioButton()
        Me.RBCODMP = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.LabelHeaderFontSize = New System.Windows.Forms.Label()
        Me.LabelHeaderFontName = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.TBGSpace = New JalroDex.TBNUmber()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.ButtonDefaultPrinterSettingA5 = New System.Windows.Forms.Button()
        Me.TB_LM = New JalroDex.TBNUmber()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TBItemChars = New JalroDex.TBNUmber()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.ButtonSetToJalleLinDefault = New System.Windows.Forms.Button()
        Me.TBAmountMargin = New JalroDex.TBNUmber()
        Me.TBRateMargin = New JalroDex.TBNUmber()
        Me.TBQTYMargin = New JalroDex.TBNUmber()
        Me.TBItemMargin = New JalroDex.TBNUmber()
        Me.TBPaperWidth = New JalroDex.TBNUmber()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.LabelFontSize = New System.Windows.Forms.Label()
        Me.LabelFontName = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.CBChequePrinter = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Chk_KotMerge = New System.Windows.Forms.CheckBox()
        Me.GroupBoxEX6 = New System.Windows.Forms.GroupBox()
        Me.RBKIT32 = New System.Windows.Forms.RadioButton()
        Me.RBKIT40 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX5 = New System.Windows.Forms.GroupBox()
        Me.RBPaperType6 = New System.Windows.Forms.RadioButton()
        Me.RBPaperType12 = New System.Windows.Forms.RadioButton()
        Me.TBUsers = New System.Windows.Forms.TabControl()
        Me.TabPageLodging = New System.Windows.Forms.TabPage()
        Me.TabControlEx2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CB_ReserveEmail = New System.Windows.Forms.CheckBox()
        Me.CBOccLine = New System.Windows.Forms.CheckBox()
        Me.CBAUTOBUNDLEEXBED = New System.Windows.Forms.CheckBox()
        Me.CB_RoomSection = New System.Windows.Forms.CheckBox()
        Me.CB_EMAILPHONE = New System.Windows.Forms.CheckBox()
        Me.CBNoShowGST = New System.Windows.Forms.ComboBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxLT = New System.Windows.Forms.ComboBox()
        Me.CBinbuiltSMS = New System.Windows.Forms.CheckBox()
        Me.CBG_FPCheck = New System.Windows.Forms.CheckBox()
        Me.Chk_G_FoodPlanToPrintInBill = New System.Windows.Forms.CheckBox()
        Me.CHK_G_TimeControledQCheck = New System.Windows.Forms.CheckBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TBLTNameSH = New JalroDex.TBNUmber()
        Me.TBLTName = New JalroDex.TBNUmber()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Text_Shortcurrency = New JalroDex.TBNUmber()
        Me.Text_Paise = New JalroDex.TBNUmber()
        Me.Text_Rupees = New JalroDex.TBNUmber()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Dc_NatiOnality = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chk_strictlt = New System.Windows.Forms.CheckBox()
        Me.Chk_BnoisEno = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBBillGenerationatCheckout = New System.Windows.Forms.RadioButton()
        Me.RBBillGenerationatCheckin = New System.Windows.Forms.RadioButton()
        Me.Chk_G_DisableSplDiscount = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB_SC = New JalroDex.TBNUmber()
        Me.Chk_AllowDiscount = New System.Windows.Forms.CheckBox()
        Me.Chk_G_Guest_Card = New System.Windows.Forms.CheckBox()
        Me.Chk_SCEnabled = New System.Windows.Forms.CheckBox()
        Me.Chk_LTInclusive = New System.Windows.Forms.CheckBox()
        Me.Chk_SC = New System.Windows.Forms.CheckBox()
        Me.Chk_Passport = New System.Windows.Forms.CheckBox()
        Me.Chk_Quick = New System.Windows.Forms.CheckBox()
        Me.Chk_GuestDetails = New System.Windows.Forms.CheckBox()
        Me.Chk_G_donChangeReservationRent = New System.Windows.Forms.CheckBox()
        Me.Chk_Auto_Rent = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CBFullRent = New System.Windows.Forms.CheckBox()
        Me.CBShowRent = New System.Windows.Forms.CheckBox()
        Me.TB_G_RedAlert = New JalroDex.TBNUmber()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CBAutoEno = New System.Windows.Forms.CheckBox()
        Me.TBAdvanceName = New JalroDex.TBNUmber()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.datetimepicker12Noon = New System.Windows.Forms.DateTimePicker()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TBNetWidth = New JalroDex.TBNUmber()
        Me.TBNetHeight = New JalroDex.TBNUmber()
        Me.Chk_G_BlockRooms = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TEXTCOT = New JalroDex.TBNUmber()
        Me.TextCIT = New JalroDex.TBNUmber()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBOCCWidth = New JalroDex.TBNUmber()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TBOCCHeight = New JalroDex.TBNUmber()
        Me.TBOCCCols = New JalroDex.TBNUmber()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextG_SecondHalfCutOffTime = New JalroDex.TBNUmber()
        Me.TextG_FirstHalfCutOffTime = New JalroDex.TBNUmber()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_Exbed = New JalroDex.TBNUmber()
        Me.DC_ExBed = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboG_FoodCoupon = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Text24End = New JalroDex.TBNUmber()
        Me.Text24Start = New JalroDex.TBNUmber()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Chk24Hours = New System.Windows.Forms.CheckBox()
        Me.Check12Noon = New System.Windows.Forms.CheckBox()
        Me.Chk_Wings = New System.Windows.Forms.CheckBox()
        Me.Chk_ExpShow = New System.Windows.Forms.CheckBox()
        Me.Chk_AutoGuestSet = New System.Windows.Forms.CheckBox()
        Me.Chk_AutoGuestad = New System.Windows.Forms.CheckBox()
        Me.Chk_AllowCredit = New System.Windows.Forms.CheckBox()
        Me.Chk_G_LTonSC = New System.Windows.Forms.CheckBox()
        Me.Chk_MisENo = New System.Windows.Forms.CheckBox()
        Me.FreeLimit = New System.Windows.Forms.CheckBox()
        Me.Check_scforall = New System.Windows.Forms.CheckBox()
        Me.Chk_g_closeimmediate = New System.Windows.Forms.CheckBox()
        Me.chk_timestamp = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Chk_OccNew = New System.Windows.Forms.CheckBox()
        Me.CHK_ShowAuto = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Chk_bhaorao = New System.Windows.Forms.CheckBox()
        Me.CB_G_Advance_With_Chkin = New System.Windows.Forms.CheckBox()
        Me.TBGSTPaidBills = New JalroDex.TBNUmber()
        Me.CB_NewBillFormat3 = New System.Windows.Forms.CheckBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.CB_G_GSTBILLFormat = New System.Windows.Forms.CheckBox()
        Me.GroupBoxNEWFormat3 = New System.Windows.Forms.GroupBox()
        Me.LabelPaperSize = New System.Windows.Forms.Label()
        Me.TBPaperHeight = New JalroDex.TBNUmber()
        Me.CBExbedSplit = New System.Windows.Forms.CheckBox()
        Me.CB_BillFormat = New System.Windows.Forms.CheckBox()
        Me.CBShowPhotoonBills = New System.Windows.Forms.CheckBox()
        Me.LabelCOName = New System.Windows.Forms.Label()
        Me.CheckBoxItalics = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBold = New System.Windows.Forms.CheckBox()
        Me.ButtonChangeColor = New System.Windows.Forms.Button()
        Me.LabelFBFColor = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.ButtonChange = New System.Windows.Forms.Button()
        Me.LabelFBFSize = New System.Windows.Forms.Label()
        Me.LabelFBFName = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TBBillPreFix = New JalroDex.TBNUmber()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.CHK_GuestSignature = New System.Windows.Forms.CheckBox()
        Me.CHK_G_ProformaTitle = New System.Windows.Forms.CheckBox()
        Me.ComboBox_G_12_14 = New System.Windows.Forms.ComboBox()
        Me.CB_G_12_24 = New System.Windows.Forms.CheckBox()
        Me.Chk_G_Early = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TitleOtherChgs = New JalroDex.TBNUmber()
        Me.HeadOtherChgs = New JalroDex.TBNUmber()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Chk_SupressRoomTypesInBills = New System.Windows.Forms.CheckBox()
        Me.ComboBoxItems = New System.Windows.Forms.ComboBox()
        Me.ComboBoxOutlets = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TBFoodBill = New JalroDex.TBNUmber()
        Me.TbCashier = New JalroDex.TBNUmber()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Txt_HeaderHeight = New JalroDex.TBNUmber()
        Me.Chk_G_ScNettRent = New System.Windows.Forms.CheckBox()
        Me.Chk_AutoSplDisc = New System.Windows.Forms.CheckBox()
        Me.exbed = New System.Windows.Forms.CheckBox()
        Me.CHK_SC_AfterDISC = New System.Windows.Forms.CheckBox()
        Me.Chk_Disc_LTRULES = New System.Windows.Forms.CheckBox()
        Me.CHK_SC_LTRules = New System.Windows.Forms.CheckBox()
        Me.Chk_G_Footer2 = New System.Windows.Forms.CheckBox()
        Me.Chk_ConRent = New System.Windows.Forms.CheckBox()
        Me.Chk_HalfDayPermit = New System.Windows.Forms.CheckBox()
        Me.Chk_Logo = New System.Windows.Forms.CheckBox()
        Me.Chk_Backcolor = New System.Windows.Forms.CheckBox()
        Me.Chk_ShRooms = New System.Windows.Forms.CheckBox()
        Me.Chk_LetterHead = New System.Windows.Forms.CheckBox()
        Me.Chk_Preprintedfinal = New System.Windows.Forms.CheckBox()
        Me.Chk_NewModelBill = New System.Windows.Forms.CheckBox()
        Me.Chk_Billconsolidation = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPageServiceA = New System.Windows.Forms.TabPage()
        Me.x1space = New JalroDex.TBNUmber()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TBServicechgs = New JalroDex.TBNUmber()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.DuplicatePrint = New System.Windows.Forms.CheckBox()
        Me.CB_STOP_ROUNDOFF_AUTOBILLING = New System.Windows.Forms.CheckBox()
        Me.CB_KOTSettlementBill = New System.Windows.Forms.CheckBox()
        Me.BuzzerIP = New JalroDex.TBNUmber()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.ButtonTestBuzzer = New System.Windows.Forms.Button()
        Me.CBEtherNetBuzzer = New System.Windows.Forms.CheckBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.CBManualCode = New System.Windows.Forms.CheckBox()
        Me.CBConfirmKOTPrinting = New System.Windows.Forms.CheckBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.CHK_G_STONSC = New System.Windows.Forms.CheckBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.outlet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.duplicate = New JalroDex.NumericDGVColumn()
        Me.inclusiveofvat = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.roundoff = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.vatafterdiscount = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.scafterdiscount = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.enableautocut = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.attractServiceTax = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.fractionalqty = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.guestdetails = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.directtokitchen = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.STTABLENO = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.VATONST = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.kottimes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.company = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHK_G_SCVAT = New System.Windows.Forms.CheckBox()
        Me.Chk_G_KOT_GuestSIgn = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBoxEX2 = New System.Windows.Forms.GroupBox()
        Me.RBDaily = New System.Windows.Forms.RadioButton()
        Me.RBYearly = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX1 = New System.Windows.Forms.GroupBox()
        Me.RBPaise = New System.Windows.Forms.RadioButton()
        Me.RBRupees = New System.Windows.Forms.RadioButton()
        Me.Txt_Juri = New JalroDex.TBNUmber()
        Me.text9 = New JalroDex.TBNUmber()
        Me.TabPageTravelDesk = New System.Windows.Forms.TabPage()
        Me.GroupBoxEX19 = New System.Windows.Forms.GroupBox()
        Me.RBA5 = New System.Windows.Forms.RadioButton()
        Me.RBA4 = New System.Windows.Forms.RadioButton()
        Me.CB_HotelRateDisplay = New System.Windows.Forms.CheckBox()
        Me.GroupBoxEX18 = New System.Windows.Forms.GroupBox()
        Me.RBHotelPreDefined = New System.Windows.Forms.RadioButton()
        Me.RBHotelUserEntered = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEX3 = New System.Windows.Forms.GroupBox()
        Me.RBTTPreDefined = New System.Windows.Forms.RadioButton()
        Me.RBTTUserEntered = New System.Windows.Forms.RadioButton()
        Me.TabPageEPBX = New System.Windows.Forms.TabPage()
        Me.TabControlEx1 = New System.Windows.Forms.TabControl()
        Me.TBSTDRate1 = New System.Windows.Forms.TabPage()
        Me.TBRulesHC = New JalroDex.TBNUmber()
        Me.TBRulesSTRate = New JalroDex.TBNUmber()
        Me.TBRulesPulseRate = New JalroDex.TBNUmber()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TBSTDRate2 = New System.Windows.Forms.TabPage()
        Me.TBHotelISDRate = New JalroDex.TBNUmber()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TBHotelISDPulse = New JalroDex.TBNUmber()
        Me.TBHotelSTDRate = New JalroDex.TBNUmber()
        Me.TBHotelSTDPulse = New JalroDex.TBNUmber()
        Me.TBLocalCallRate = New JalroDex.TBNUmber()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.GroupBoxEX4 = New System.Windows.Forms.GroupBox()
        Me.RBSTDNORules = New System.Windows.Forms.RadioButton()
        Me.RBSTDRules = New System.Windows.Forms.RadioButton()
        Me.Chk_EPBX = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ComboBoxEPBX = New System.Windows.Forms.ComboBox()
        Me.TabPageComputers = New System.Windows.Forms.TabPage()
        Me.TBGLChecker = New JalroDex.TBNUmber()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.TBTempTablesComputer = New JalroDex.TBNUmber()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TBEXBEDWatcher = New JalroDex.TBNUmber()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TBMiniBarPrinter = New JalroDex.TBNUmber()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TBSMS = New JalroDex.TBNUmber()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TBCODUE = New JalroDex.TBNUmber()
        Me.TBCMakeMyRoom = New JalroDex.TBNUmber()
        Me.TBCBackup = New JalroDex.TBNUmber()
        Me.TBCPDA = New JalroDex.TBNUmber()
        Me.TBCEPBX = New JalroDex.TBNUmber()
        Me.TBCTentative = New JalroDex.TBNUmber()
        Me.TBCPickup = New JalroDex.TBNUmber()
        Me.TBCWakeup = New JalroDex.TBNUmber()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TabPageMisc = New System.Windows.Forms.TabPage()
        Me.CBdoubleyear = New System.Windows.Forms.CheckBox()
        Me.CBSSL = New System.Windows.Forms.CheckBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TBTestEmail = New JalroDex.TBNUmber()
        Me.TBTestEmailErrorMsg = New JalroDex.TBNUmber()
        Me.LabelJalleLinPW = New System.Windows.Forms.Label()
        Me.LabelJalleLinEmail = New System.Windows.Forms.Label()
        Me.CBBillYear = New System.Windows.Forms.CheckBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.TBGSTState = New JalroDex.TBNUmber()
        Me.ButtonSMSSettings = New System.Windows.Forms.Button()
        Me.CBKeyCard = New System.Windows.Forms.ComboBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.CBPostingDate = New System.Windows.Forms.CheckBox()
        Me.TBSecretMail = New JalroDex.TBNUmber()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.GroupBox_PEmail = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TB_PEmailPort = New JalroDex.TBNUmber()
        Me.TB_PEmailSMTP = New JalroDex.TBNUmber()
        Me.TB_PEMailPW = New JalroDex.TBNUmber()
        Me.TB_PEmail = New JalroDex.TBNUmber()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CB_EmailOption = New System.Windows.Forms.CheckBox()
        Me.GroupBoxEX17 = New System.Windows.Forms.GroupBox()
        Me.Text125 = New JalroDex.TBNUmber()
        Me.Text124 = New JalroDex.TBNUmber()
        Me.Text123 = New JalroDex.TBNUmber()
        Me.Text122 = New JalroDex.TBNUmber()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Text121 = New JalroDex.TBNUmber()
        Me.ComboAlpha = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Chk_G_IndicateServiceNo = New System.Windows.Forms.CheckBox()
        Me.Check_CashEntries = New System.Windows.Forms.CheckBox()
        Me.Chk_GPDesignationwise = New System.Windows.Forms.CheckBox()
        Me.Chk_CashBox = New System.Windows.Forms.CheckBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.GroupBoxEX16 = New System.Windows.Forms.GroupBox()
        Me.TBDai = New JalroDex.TBNUmber()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TBSLAmt = New JalroDex.TBNUmber()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.DCSLOutlet = New System.Windows.Forms.ComboBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.ListView9 = New System.Windows.Forms.ListView()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Txt_G_PWDays = New JalroDex.TBNUmber()
        Me.Chk_G_PWControl = New System.Windows.Forms.CheckBox()
        Me.Txt_Voucher_Eject = New JalroDex.TBNUmber()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Chk_G_ShowAllAc = New System.Windows.Forms.CheckBox()
        Me.Txt_AutoLogoutTime = New JalroDex.TBNUmber()
        Me.txt_idletime = New JalroDex.TBNUmber()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.CB_CheckoutValidation = New System.Windows.Forms.CheckBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.TBFoodLine = New JalroDex.TBNUmber()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.ManualGNO = New JalroDex.TBNUmber()
        Me.CB_GnomanualSetting = New System.Windows.Forms.CheckBox()
        Me.TBExtraRentGraceTime = New JalroDex.TBNUmber()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.CBshiftrent = New System.Windows.Forms.CheckBox()
        Me.CB_GSTCHECK = New System.Windows.Forms.CheckBox()
        Me.TBMSME = New JalroDex.TBNUmber()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.CB_G_PrintDeleted = New System.Windows.Forms.CheckBox()
        Me.cb_nohallcharges = New System.Windows.Forms.CheckBox()
        Me.CB_BANQDifferent = New System.Windows.Forms.CheckBox()
        Me.CBGLCheck = New System.Windows.Forms.CheckBox()
        Me.LabelDueltter = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.TBTEXT = New JalroDex.TBNUmber()
        Me.DirectPosting = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Check_AllowDelete = New System.Windows.Forms.CheckBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.NumericDGVColumn1 = New JalroDex.NumericDGVColumn()
        Me.ButtonViewSettings = New System.Windows.Forms.Button()
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.sno = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FD2 = New System.Windows.Forms.FontDialog()
        Me.CD1 = New System.Windows.Forms.ColorDialog()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FontDialog2 = New System.Windows.Forms.FontDialog()
        Me.CHK_BillConsolidationSplit = New System.Windows.Forms.CheckBox()
        Me.TabPageStore.SuspendLayout()
        Me.TabPagePrinter.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.DGV1Printers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.GroupBoxEX15.SuspendLayout()
        Me.GroupBoxEX14.SuspendLayout()
        Me.GroupBoxEX13.SuspendLayout()
        Me.GroupBoxEX12.SuspendLayout()
        Me.GroupBoxEX11.SuspendLayout()
        Me.GroupBoxEX10.SuspendLayout()
        Me.GroupBoxEX9.SuspendLayout()
        Me.GroupBoxEX8.SuspendLayout()
        Me.GroupBoxEX7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBoxEX6.SuspendLayout()
        Me.GroupBoxEX5.SuspendLayout()
        Me.TBUsers.SuspendLayout()
        Me.TabPageLodging.SuspendLayout()
        Me.TabControlEx2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBoxNEWFormat3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPageServiceA.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxEX2.SuspendLayout()
        Me.GroupBoxEX1.SuspendLayout()
        Me.TabPageTravelDesk.SuspendLayout()
        Me.GroupBoxEX19.SuspendLayout()
        Me.GroupBoxEX18.SuspendLayout()
        Me.GroupBoxEX3.SuspendLayout()
        Me.TabPageEPBX.SuspendLayout()
        Me.TabControlEx1.SuspendLayout()
        Me.TBSTDRate1.SuspendLayout()
        Me.TBSTDRate2.SuspendLayout()
        Me.GroupBoxEX4.SuspendLayout()
        Me.TabPageComputers.SuspendLayout()
        Me.TabPageMisc.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox_PEmail.SuspendLayout()
        Me.GroupBoxEX17.SuspendLayout()
        Me.GroupBoxEX16.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(917, 584)
        Me.ButtonExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(83, 31)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(828, 584)
        Me.ButtonUpdate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(83, 31)
        Me.ButtonUpdate.TabIndex = 1
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'TabPageStore
        '
        Me.TabPageStore.BackColor = System.Drawing.Color.PowderBlue
        Me.TabPageStore.Controls.Add(Me.CBAuthorityrequiresforpurchaseorder)
        Me.TabPageStore.Controls.Add(Me.CB_TCS_ON_EXCISE)
        Me.TabPageStore.Controls.Add(Me.CB_TCS_ON_VAT)
        Me.TabPageStore.Controls.Add(Me.CB_VAT_ON_TCS)
        Me.TabPageStore.Controls.Add(Me.CB_VAT_ON_EXCISE)
        Me.TabPageStore.Controls.Add(Me.Label59)
        Me.TabPageStore.Controls.Add(Me.ListView10)
        Me.TabPageStore.Controls.Add(Me.Chk_G_storeminus)
        Me.TabPageStore.Controls.Add(Me.Button2)
        Me.TabPageStore.Controls.Add(Me.DateTimePicker2)
        Me.TabPageStore.Controls.Add(Me.ListView8)
        Me.TabPageStore.Location = New System.Drawing.Point(4, 44)
        Me.TabPageStore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageStore.Name = "TabPageStore"
        Me.TabPageStore.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageStore.Size = New System.Drawing.Size(1000, 532)
        Me.TabPageStore.TabIndex = 5
        Me.TabPageStore.Text = "6-Stores"
        '
        'CBAuthorityrequiresforpurchaseorder
        '
        Me.CBAuthorityrequiresforpurchaseorder.AutoSize = True
        Me.CBAuthorityrequiresforpurchaseorder.Location = New System.Drawing.Point(422, 214)
        Me.CBAuthorityrequiresforpurchaseorder.Name = "CBAuthorityrequiresforpurchaseorder"
        Me.CBAuthorityrequiresforpurchaseorder.Size = New System.Drawing.Size(233, 19)
        Me.CBAuthorityrequiresforpurchaseorder.TabIndex = 11
        Me.CBAuthorityrequiresforpurchaseorder.Text = "Authority Requires for Purchase Order"
        Me.CBAuthorityrequiresforpurchaseorder.UseVisualStyleBackColor = True
        '
        'CB_TCS_ON_EXCISE
        '
        Me.CB_TCS_ON_EXCISE.AutoSize = True
        Me.CB_TCS_ON_EXCISE.Location = New System.Drawing.Point(422, 157)
        Me.CB_TCS_ON_EXCISE.Name = "CB_TCS_ON_EXCISE"
        Me.CB_TCS_ON_EXCISE.Size = New System.Drawing.Size(181, 19)
        Me.CB_TCS_ON_EXCISE.TabIndex = 10
        Me.CB_TCS_ON_EXCISE.Text = "TCS on EXCISE @Purchase"
        Me.CB_TCS_ON_EXCISE.UseVisualStyleBackColor = True
        '
        'CB_TCS_ON_VAT
        '
        Me.CB_TCS_ON_VAT.AutoSize = True
        Me.CB_TCS_ON_VAT.Location = New System.Drawing.Point(422, 132)
        Me.CB_TCS_ON_VAT.Name = "CB_TCS_ON_VAT"
        Me.CB_TCS_ON_VAT.Size = New System.Drawing.Size(157, 19)
        Me.CB_TCS_ON_VAT.TabIndex = 9
        Me.CB_TCS_ON_VAT.Text = "TCS on VAT @Purchase"
        Me.CB_TCS_ON_VAT.UseVisualStyleBackColor = True
        '
        'CB_VAT_ON_TCS
        '
        Me.CB_VAT_ON_TCS.AutoSize = True
        Me.CB_VAT_ON_TCS.Location = New System.Drawing.Point(423, 107)
        Me.CB_VAT_ON_TCS.Name = "CB_VAT_ON_TCS"
        Me.CB_VAT_ON_TCS.Size = New System.Drawing.Size(157, 19)
        Me.CB_VAT_ON_TCS.TabIndex = 8
        Me.CB_VAT_ON_TCS.Text = "VAT on TCS @Purchase"
        Me.CB_VAT_ON_TCS.UseVisualStyleBackColor = True
        '
        'CB_VAT_ON_EXCISE
        '
        Me.CB_VAT_ON_EXCISE.AutoSize = True
        Me.CB_VAT_ON_EXCISE.Location = New System.Drawing.Point(423, 81)
        Me.CB_VAT_ON_EXCISE.Name = "CB_VAT_ON_EXCISE"
        Me.CB_VAT_ON_EXCISE.Size = New System.Drawing.Size(179, 19)
        Me.CB_VAT_ON_EXCISE.TabIndex = 7
        Me.CB_VAT_ON_EXCISE.Text = "VAT on EXCISE @ Purchase"
        Me.CB_VAT_ON_EXCISE.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(22, 30)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(226, 15)
        Me.Label59.TabIndex = 6
        Me.Label59.Text = "Direct Voucher Postings Enable/Disable"
        '
        'ListView10
        '
        Me.ListView10.CheckBoxes = True
        Me.ListView10.HideSelection = False
        Me.ListView10.Location = New System.Drawing.Point(27, 50)
        Me.ListView10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ListView10.Name = "ListView10"
        Me.ListView10.Size = New System.Drawing.Size(299, 202)
        Me.ListView10.TabIndex = 5
        Me.ListView10.UseCompatibleStateImageBehavior = False
        Me.ListView10.View = System.Windows.Forms.View.List
        '
        'Chk_G_storeminus
        '
        Me.Chk_G_storeminus.AutoSize = True
        Me.Chk_G_storeminus.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_storeminus.Location = New System.Drawing.Point(372, 505)
        Me.Chk_G_storeminus.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_storeminus.Name = "Chk_G_storeminus"
        Me.Chk_G_storeminus.Size = New System.Drawing.Size(236, 19)
        Me.Chk_G_storeminus.TabIndex = 4
        Me.Chk_G_storeminus.Text = "Allow Minus Stock during Stock Issues"
        Me.Chk_G_storeminus.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(143, 480)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(188, 48)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Update the List with this Date for the selected Store"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(27, 491)
        Me.DateTimePicker2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(116, 21)
        Me.DateTimePicker2.TabIndex = 2
        '
        'ListView8
        '
        Me.ListView8.CheckBoxes = True
        Me.ListView8.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView8.FullRowSelect = True
        Me.ListView8.HideSelection = False
        Me.ListView8.Location = New System.Drawing.Point(27, 278)
        Me.ListView8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ListView8.MultiSelect = False
        Me.ListView8.Name = "ListView8"
        Me.ListView8.Size = New System.Drawing.Size(299, 202)
        Me.ListView8.TabIndex = 1
        Me.ListView8.UseCompatibleStateImageBehavior = False
        Me.ListView8.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Store Name"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Freeze Date"
        Me.ColumnHeader2.Width = 80
        '
        'TabPagePrinter
        '
        Me.TabPagePrinter.BackColor = System.Drawing.Color.Violet
        Me.TabPagePrinter.Controls.Add(Me.Panel6)
        Me.TabPagePrinter.Controls.Add(Me.Panel5)
        Me.TabPagePrinter.Controls.Add(Me.Panel4)
        Me.TabPagePrinter.Location = New System.Drawing.Point(4, 44)
        Me.TabPagePrinter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPagePrinter.Name = "TabPagePrinter"
        Me.TabPagePrinter.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPagePrinter.Size = New System.Drawing.Size(1000, 532)
        Me.TabPagePrinter.TabIndex = 4
        Me.TabPagePrinter.Text = "5-Printer"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Lavender
        Me.Panel6.Controls.Add(Me.Button7)
        Me.Panel6.Controls.Add(Me.TBPrinter)
        Me.Panel6.Controls.Add(Me.Button1)
        Me.Panel6.Controls.Add(Me.CBPrinterList)
        Me.Panel6.Controls.Add(Me.DGV1Printers)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(631, 4)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(366, 524)
        Me.Panel6.TabIndex = 2
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(236, 298)
        Me.Button7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(124, 40)
        Me.Button7.TabIndex = 54
        Me.Button7.Text = "Set This Printer"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TBPrinter
        '
        Me.TBPrinter.DecLen = CType(0, Short)
        Me.TBPrinter.Location = New System.Drawing.Point(6, 306)
        Me.TBPrinter.Name = "TBPrinter"
        Me.TBPrinter.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBPrinter.Onchanged = False
        Me.TBPrinter.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPrinter.Size = New System.Drawing.Size(224, 21)
        Me.TBPrinter.TabIndex = 53
        Me.TBPrinter.Text = "Lpt1"
        Me.TBPrinter.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(237, 252)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(124, 40)
        Me.Button1.TabIndex = 52
        Me.Button1.Text = "Set This Printer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CBPrinterList
        '
        Me.CBPrinterList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBPrinterList.FormattingEnabled = True
        Me.CBPrinterList.Location = New System.Drawing.Point(6, 261)
        Me.CBPrinterList.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBPrinterList.Name = "CBPrinterList"
        Me.CBPrinterList.Size = New System.Drawing.Size(224, 23)
        Me.CBPrinterList.TabIndex = 51
        '
        'DGV1Printers
        '
        Me.DGV1Printers.AllowUserToAddRows = False
        Me.DGV1Printers.AllowUserToDeleteRows = False
        Me.DGV1Printers.AllowUserToResizeColumns = False
        Me.DGV1Printers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1Printers.Location = New System.Drawing.Point(6, 19)
        Me.DGV1Printers.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DGV1Printers.Name = "DGV1Printers"
        Me.DGV1Printers.ReadOnly = True
        Me.DGV1Printers.RowHeadersVisible = False
        Me.DGV1Printers.Size = New System.Drawing.Size(355, 229)
        Me.DGV1Printers.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LavenderBlush
        Me.Panel5.Controls.Add(Me.GroupBoxEX15)
        Me.Panel5.Controls.Add(Me.GroupBoxEX14)
        Me.Panel5.Controls.Add(Me.GroupBoxEX13)
        Me.Panel5.Controls.Add(Me.GroupBoxEX12)
        Me.Panel5.Controls.Add(Me.GroupBoxEX11)
        Me.Panel5.Controls.Add(Me.GroupBoxEX10)
        Me.Panel5.Controls.Add(Me.GroupBoxEX9)
        Me.Panel5.Controls.Add(Me.GroupBoxEX8)
        Me.Panel5.Controls.Add(Me.GroupBoxEX7)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(308, 4)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(689, 524)
        Me.Panel5.TabIndex = 1
        '
        'GroupBoxEX15
        '
        Me.GroupBoxEX15.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX15.Controls.Add(Me.RBBNQJet)
        Me.GroupBoxEX15.Controls.Add(Me.RBBNQDmp)
        Me.GroupBoxEX15.Location = New System.Drawing.Point(20, 452)
        Me.GroupBoxEX15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX15.Name = "GroupBoxEX15"
        Me.GroupBoxEX15.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX15.Size = New System.Drawing.Size(267, 49)
        Me.GroupBoxEX15.TabIndex = 55
        Me.GroupBoxEX15.TabStop = False
        Me.GroupBoxEX15.Text = "Default Banquet Bill/Agreement Printer"
        '
        'RBBNQJet
        '
        Me.RBBNQJet.AutoSize = True
        Me.RBBNQJet.Checked = True
        Me.RBBNQJet.Location = New System.Drawing.Point(88, 20)
        Me.RBBNQJet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBBNQJet.Name = "RBBNQJet"
        Me.RBBNQJet.Size = New System.Drawing.Size(80, 19)
        Me.RBBNQJet.TabIndex = 1
        Me.RBBNQJet.TabStop = True
        Me.RBBNQJet.Text = "Jet Printer"
        Me.RBBNQJet.UseVisualStyleBackColor = True
        '
        'RBBNQDmp
        '
        Me.RBBNQDmp.AutoSize = True
        Me.RBBNQDmp.Location = New System.Drawing.Point(15, 20)
        Me.RBBNQDmp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBBNQDmp.Name = "RBBNQDmp"
        Me.RBBNQDmp.Size = New System.Drawing.Size(51, 19)
        Me.RBBNQDmp.TabIndex = 0
        Me.RBBNQDmp.Text = "DMP"
        Me.RBBNQDmp.UseVisualStyleBackColor = True
        '
        'GroupBoxEX14
        '
        Me.GroupBoxEX14.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX14.Controls.Add(Me.RBResAdvJet)
        Me.GroupBoxEX14.Controls.Add(Me.RBResAdvDMP)
        Me.GroupBoxEX14.Location = New System.Drawing.Point(20, 398)
        Me.GroupBoxEX14.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX14.Name = "GroupBoxEX14"
        Me.GroupBoxEX14.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX14.Size = New System.Drawing.Size(267, 49)
        Me.GroupBoxEX14.TabIndex = 54
        Me.GroupBoxEX14.TabStop = False
        Me.GroupBoxEX14.Text = "Default Reservation Advance  Printer"
        '
        'RBResAdvJet
        '
        Me.RBResAdvJet.AutoSize = True
        Me.RBResAdvJet.Checked = True
        Me.RBResAdvJet.Location = New System.Drawing.Point(88, 20)
        Me.RBResAdvJet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBResAdvJet.Name = "RBResAdvJet"
        Me.RBResAdvJet.Size = New System.Drawing.Size(80, 19)
        Me.RBResAdvJet.TabIndex = 1
        Me.RBResAdvJet.TabStop = True
        Me.RBResAdvJet.Text = "Jet Printer"
        Me.RBResAdvJet.UseVisualStyleBackColor = True
        '
        'RBResAdvDMP
        '
        Me.RBResAdvDMP.AutoSize = True
        Me.RBResAdvDMP.Location = New System.Drawing.Point(15, 20)
        Me.RBResAdvDMP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBResAdvDMP.Name = "RBResAdvDMP"
        Me.RBResAdvDMP.Size = New System.Drawing.Size(51, 19)
        Me.RBResAdvDMP.TabIndex = 0
        Me.RBResAdvDMP.Text = "DMP"
        Me.RBResAdvDMP.UseVisualStyleBackColor = True
        '
        'GroupBoxEX13
        '
        Me.GroupBoxEX13.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX13.Controls.Add(Me.RBCHQJet)
        Me.GroupBoxEX13.Controls.Add(Me.RBCHQDmp)
        Me.GroupBoxEX13.Location = New System.Drawing.Point(20, 344)
        Me.GroupBoxEX13.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX13.Name = "GroupBoxEX13"
        Me.GroupBoxEX13.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX13.Size = New System.Drawing.Size(267, 49)
        Me.GroupBoxEX13.TabIndex = 53
        Me.GroupBoxEX13.TabStop = False
        Me.GroupBoxEX13.Text = "Default Cheque Printer"
        '
        'RBCHQJet
        '
        Me.RBCHQJet.AutoSize = True
        Me.RBCHQJet.Checked = True
        Me.RBCHQJet.Location = New System.Drawing.Point(88, 20)
        Me.RBCHQJet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBCHQJet.Name = "RBCHQJet"
        Me.RBCHQJet.Size = New System.Drawing.Size(80, 19)
        Me.RBCHQJet.TabIndex = 1
        Me.RBCHQJet.TabStop = True
        Me.RBCHQJet.Text = "Jet Printer"
        Me.RBCHQJet.UseVisualStyleBackColor = True
        '
        'RBCHQDmp
        '
        Me.RBCHQDmp.AutoSize = True
        Me.RBCHQDmp.Location = New System.Drawing.Point(15, 20)
        Me.RBCHQDmp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBCHQDmp.Name = "RBCHQDmp"
        Me.RBCHQDmp.Size = New System.Drawing.Size(51, 19)
        Me.RBCHQDmp.TabIndex = 0
        Me.RBCHQDmp.Text = "DMP"
        Me.RBCHQDmp.UseVisualStyleBackColor = True
        '
        'GroupBoxEX12
        '
        Me.GroupBoxEX12.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX12.Controls.Add(Me.RBVouJet)
        Me.GroupBoxEX12.Controls.Add(Me.RBVouDmp)
        Me.GroupBoxEX12.Location = New System.Drawing.Point(20, 290)
        Me.GroupBoxEX12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX12.Name = "GroupBoxEX12"
        Me.GroupBoxEX12.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX12.Size = New System.Drawing.Size(267, 49)
        Me.GroupBoxEX12.TabIndex = 52
        Me.GroupBoxEX12.TabStop = False
        Me.GroupBoxEX12.Text = "Default Voucher Printer"
        '
        'RBVouJet
        '
        Me.RBVouJet.AutoSize = True
        Me.RBVouJet.Checked = True
        Me.RBVouJet.Location = New System.Drawing.Point(88, 20)
        Me.RBVouJet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBVouJet.Name = "RBVouJet"
        Me.RBVouJet.Size = New System.Drawing.Size(80, 19)
        Me.RBVouJet.TabIndex = 1
        Me.RBVouJet.TabStop = True
        Me.RBVouJet.Text = "Jet Printer"
        Me.RBVouJet.UseVisualStyleBackColor = True
        '
        'RBVouDmp
        '
        Me.RBVouDmp.AutoSize = True
        Me.RBVouDmp.Location = New System.Drawing.Point(15, 20)
        Me.RBVouDmp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBVouDmp.Name = "RBVouDmp"
        Me.RBVouDmp.Size = New System.Drawing.Size(51, 19)
        Me.RBVouDmp.TabIndex = 0
        Me.RBVouDmp.Text = "DMP"
        Me.RBVouDmp.UseVisualStyleBackColor = True
        '
        'GroupBoxEX11
        '
        Me.GroupBoxEX11.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX11.Controls.Add(Me.RBCFORMJet)
        Me.GroupBoxEX11.Controls.Add(Me.RBCFORMDmp)
        Me.GroupBoxEX11.Location = New System.Drawing.Point(20, 236)
        Me.GroupBoxEX11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX11.Name = "GroupBoxEX11"
        Me.GroupBoxEX11.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX11.Size = New System.Drawing.Size(267, 49)
        Me.GroupBoxEX11.TabIndex = 51
        Me.GroupBoxEX11.TabStop = False
        Me.GroupBoxEX11.Text = "C-Form Default Printer"
        '
        'RBCFORMJet
        '
        Me.RBCFORMJet.AutoSize = True
        Me.RBCFORMJet.Checked = True
        Me.RBCFORMJet.Location = New System.Drawing.Point(88, 20)
        Me.RBCFORMJet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBCFORMJet.Name = "RBCFORMJet"
        Me.RBCFORMJet.Size = New System.Drawing.Size(80, 19)
        Me.RBCFORMJet.TabIndex = 1
        Me.RBCFORMJet.TabStop = True
        Me.RBCFORMJet.Text = "Jet Printer"
        Me.RBCFORMJet.UseVisualStyleBackColor = True
        '
        'RBCFORMDmp
        '
        Me.RBCFORMDmp.AutoSize = True
        Me.RBCFORMDmp.Location = New System.Drawing.Point(15, 20)
        Me.RBCFORMDmp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBCFORMDmp.Name = "RBCFORMDmp"
        Me.RBCFORMDmp.Size = New System.Drawing.Size(51, 19)
        Me.RBCFORMDmp.TabIndex = 0
        Me.RBCFORMDmp.Text = "DMP"
        Me.RBCFORMDmp.UseVisualStyleBackColor = True
        '
        'GroupBoxEX10
        '
        Me.GroupBoxEX10.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX10.Controls.Add(Me.RBTTJet)
        Me.GroupBoxEX10.Controls.Add(Me.RBTTDmp)
        Me.GroupBoxEX10.Location = New System.Drawing.Point(20, 128)
        Me.GroupBoxEX10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX10.Name = "GroupBoxEX10"
        Me.GroupBoxEX10.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX10.Size = New System.Drawing.Size(267, 49)
        Me.GroupBoxEX10.TabIndex = 49
        Me.GroupBoxEX10.TabStop = False
        Me.GroupBoxEX10.Text = "TT Chalan Printer"
        '
        'RBTTJet
        '
        Me.RBTTJet.AutoSize = True
        Me.RBTTJet.Checked = True
        Me.RBTTJet.Location = New System.Drawing.Point(88, 20)
        Me.RBTTJet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBTTJet.Name = "RBTTJet"
        Me.RBTTJet.Size = New System.Drawing.Size(80, 19)
        Me.RBTTJet.TabIndex = 1
        Me.RBTTJet.TabStop = True
        Me.RBTTJet.Text = "Jet Printer"
        Me.RBTTJet.UseVisualStyleBackColor = True
        '
        'RBTTDmp
        '
        Me.RBTTDmp.AutoSize = True
        Me.RBTTDmp.Location = New System.Drawing.Point(15, 20)
        Me.RBTTDmp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBTTDmp.Name = "RBTTDmp"
        Me.RBTTDmp.Size = New System.Drawing.Size(51, 19)
        Me.RBTTDmp.TabIndex = 0
        Me.RBTTDmp.Text = "DMP"
        Me.RBTTDmp.UseVisualStyleBackColor = True
        '
        'GroupBoxEX9
        '
        Me.GroupBoxEX9.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX9.Controls.Add(Me.RBCommJet)
        Me.GroupBoxEX9.Controls.Add(Me.RBCommDMP)
        Me.GroupBoxEX9.Location = New System.Drawing.Point(20, 182)
        Me.GroupBoxEX9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX9.Name = "GroupBoxEX9"
        Me.GroupBoxEX9.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX9.Size = New System.Drawing.Size(267, 49)
        Me.GroupBoxEX9.TabIndex = 50
        Me.GroupBoxEX9.TabStop = False
        Me.GroupBoxEX9.Text = "Commission vouchers Printer"
        '
        'RBCommJet
        '
        Me.RBCommJet.AutoSize = True
        Me.RBCommJet.Checked = True
        Me.RBCommJet.Location = New System.Drawing.Point(88, 20)
        Me.RBCommJet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBCommJet.Name = "RBCommJet"
        Me.RBCommJet.Size = New System.Drawing.Size(80, 19)
        Me.RBCommJet.TabIndex = 1
        Me.RBCommJet.TabStop = True
        Me.RBCommJet.Text = "Jet Printer"
        Me.RBCommJet.UseVisualStyleBackColor = True
        '
        'RBCommDMP
        '
        Me.RBCommDMP.AutoSize = True
        Me.RBCommDMP.Location = New System.Drawing.Point(15, 20)
        Me.RBCommDMP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBCommDMP.Name = "RBCommDMP"
        Me.RBCommDMP.Size = New System.Drawing.Size(51, 19)
        Me.RBCommDMP.TabIndex = 0
        Me.RBCommDMP.Text = "DMP"
        Me.RBCommDMP.UseVisualStyleBackColor = True
        '
        'GroupBoxEX8
        '
        Me.GroupBoxEX8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX8.Controls.Add(Me.RBAdvJet)
        Me.GroupBoxEX8.Controls.Add(Me.RBAdvDMP)
        Me.GroupBoxEX8.Location = New System.Drawing.Point(20, 71)
        Me.GroupBoxEX8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX8.Name = "GroupBoxEX8"
        Me.GroupBoxEX8.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX8.Size = New System.Drawing.Size(267, 49)
        Me.GroupBoxEX8.TabIndex = 49
        Me.GroupBoxEX8.TabStop = False
        Me.GroupBoxEX8.Text = "Advance/On Account Receipt Printer"
        '
        'RBAdvJet
        '
        Me.RBAdvJet.AutoSize = True
        Me.RBAdvJet.Checked = True
        Me.RBAdvJet.Location = New System.Drawing.Point(88, 20)
        Me.RBAdvJet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBAdvJet.Name = "RBAdvJet"
        Me.RBAdvJet.Size = New System.Drawing.Size(80, 19)
        Me.RBAdvJet.TabIndex = 1
        Me.RBAdvJet.TabStop = True
        Me.RBAdvJet.Text = "Jet Printer"
        Me.RBAdvJet.UseVisualStyleBackColor = True
        '
        'RBAdvDMP
        '
        Me.RBAdvDMP.AutoSize = True
        Me.RBAdvDMP.Location = New System.Drawing.Point(15, 20)
        Me.RBAdvDMP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBAdvDMP.Name = "RBAdvDMP"
        Me.RBAdvDMP.Size = New System.Drawing.Size(51, 19)
        Me.RBAdvDMP.TabIndex = 0
        Me.RBAdvDMP.Text = "DMP"
        Me.RBAdvDMP.UseVisualStyleBackColor = True
        '
        'GroupBoxEX7
        '
        Me.GroupBoxEX7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX7.Controls.Add(Me.RBCOJet)
        Me.GroupBoxEX7.Controls.Add(Me.RBCODMP)
        Me.GroupBoxEX7.Location = New System.Drawing.Point(20, 19)
        Me.GroupBoxEX7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX7.Name = "GroupBoxEX7"
        Me.GroupBoxEX7.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX7.Size = New System.Drawing.Size(267, 49)
        Me.GroupBoxEX7.TabIndex = 48
        Me.GroupBoxEX7.TabStop = False
        Me.GroupBoxEX7.Text = "Check-Out Default Printer"
        '
        'RBCOJet
        '
        Me.RBCOJet.AutoSize = True
        Me.RBCOJet.Checked = True
        Me.RBCOJet.Location = New System.Drawing.Point(88, 21)
        Me.RBCOJet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBCOJet.Name = "RBCOJet"
        Me.RBCOJet.Size = New System.Drawing.Size(80, 19)
        Me.RBCOJet.TabIndex = 1
        Me.RBCOJet.TabStop = True
        Me.RBCOJet.Text = "Jet Printer"
        Me.RBCOJet.UseVisualStyleBackColor = True
        '
        'RBCODMP
        '
        Me.RBCODMP.AutoSize = True
        Me.RBCODMP.Location = New System.Drawing.Point(15, 20)
        Me.RBCODMP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBCODMP.Name = "RBCODMP"
        Me.RBCODMP.Size = New System.Drawing.Size(51, 19)
        Me.RBCODMP.TabIndex = 0
        Me.RBCODMP.Tag = "Check-Out Default Printer"
        Me.RBCODMP.Text = "DMP"
        Me.RBCODMP.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Azure
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.GroupBox8)
        Me.Panel4.Controls.Add(Me.CBChequePrinter)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub
End Class
