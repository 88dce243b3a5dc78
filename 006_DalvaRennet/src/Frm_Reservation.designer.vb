Partial Class Frm_Reservation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Reservation))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageName = New System.Windows.Forms.TabPage()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.Button1Next = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPageNewGuest = New System.Windows.Forms.TabPage()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.TBNumberNGState = New JalroDex.PBTBList()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TbNumberNGEMail = New JalroDex.TBNUmber()
        Me.TbNumberNGFax = New JalroDex.TBNUmber()
        Me.TbNumberNGPhone = New JalroDex.TBNUmber()
        Me.TbNumberNGPIN = New JalroDex.TBNUmber()
        Me.TbNumberNGCity = New JalroDex.TBNUmber()
        Me.TbNumberNGadd3 = New JalroDex.TBNUmber()
        Me.TbNumberNGAdd2 = New JalroDex.TBNUmber()
        Me.TbNumberNGAdd1 = New JalroDex.TBNUmber()
        Me.TbNumberNGName = New JalroDex.TBNUmber()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxNGAddress = New System.Windows.Forms.ComboBox()
        Me.PBList1 = New JalroDex.PBTBList()
        Me.TabPageRegularGuest = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.LabelAddress = New System.Windows.Forms.Label()
        Me.LabelEmail = New System.Windows.Forms.Label()
        Me.LabelFax = New System.Windows.Forms.Label()
        Me.LabelPhone = New System.Windows.Forms.Label()
        Me.LabelPin = New System.Windows.Forms.Label()
        Me.LabelState = New System.Windows.Forms.Label()
        Me.LabelCity = New System.Windows.Forms.Label()
        Me.LabelAdd3 = New System.Windows.Forms.Label()
        Me.LabelAdd2 = New System.Windows.Forms.Label()
        Me.LabelAdd1 = New System.Windows.Forms.Label()
        Me.LabelGuestName = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ButtonRefreshNGComboboxGuestName = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBoxRGFields = New System.Windows.Forms.ComboBox()
        Me.ComboBoxRGGuestNames = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPageCompanyGuest = New System.Windows.Forms.TabPage()
        Me.CBADDCareOf = New System.Windows.Forms.CheckBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.TBNumberCGState = New JalroDex.PBTBList()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonCGRefresh = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBoxCGCompanyName = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBoxCGAddress = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TbNumberCGEmail = New JalroDex.TBNUmber()
        Me.TbNumberCGFax = New JalroDex.TBNUmber()
        Me.TbNumberCGPhone = New JalroDex.TBNUmber()
        Me.TbNumberCGPin = New JalroDex.TBNUmber()
        Me.TbNumberCGCity = New JalroDex.TBNUmber()
        Me.TbNumberCGAdd3 = New JalroDex.TBNUmber()
        Me.TbNumberCGAdd2 = New JalroDex.TBNUmber()
        Me.TbNumberCGAdd1 = New JalroDex.TBNUmber()
        Me.TbNumberCGName = New JalroDex.TBNUmber()
        Me.TabPageArrival = New System.Windows.Forms.TabPage()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.LabelAR = New System.Windows.Forms.Label()
        Me.Button2Next = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TbNumberPickUpFlightno = New JalroDex.TBNUmber()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ComboBoxPickup = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TbNumberPickUp = New JalroDex.TBNUmber()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.CheckBoxPickUp = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ComboBoxHours = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.DGV21 = New System.Windows.Forms.DataGridView()
        Me.TbNumberBookedBy = New JalroDex.TBNUmber()
        Me.TbNumberDays = New JalroDex.TBNUmber()
        Me.TabPageNoofRooms = New System.Windows.Forms.TabPage()
        Me.TBNumberAutoBillAmt = New JalroDex.TBNUmber()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TBExtraBed = New JalroDex.TBNUmber()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ComboBoxLT = New System.Windows.Forms.ComboBox()
        Me.ComboBoxFoodPlan = New System.Windows.Forms.ComboBox()
        Me.ComboBoxRoomType = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ComboBoxRentType = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.DGV22 = New System.Windows.Forms.DataGridView()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonUpdateR = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.LabelWarning = New System.Windows.Forms.Label()
        Me.Button3Next = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TbNumberFood = New JalroDex.TBNUmber()
        Me.TbNumberSC = New JalroDex.TBNUmber()
        Me.TbNumberDiscount = New JalroDex.TBNUmber()
        Me.TbNumberRent2 = New JalroDex.TBNUmber()
        Me.TbNumberRent1 = New JalroDex.TBNUmber()
        Me.TbNumberNOR = New JalroDex.TBNUmber()
        Me.TabPageAdvanceReceipt = New System.Windows.Forms.TabPage()
        Me.TBExtraBedCharges = New JalroDex.TBNUmber()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TBExtraBeds = New JalroDex.TBNUmber()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.LBL_Days = New System.Windows.Forms.Label()
        Me.LBL_Date = New System.Windows.Forms.Label()
        Me.LBL_Name = New System.Windows.Forms.Label()
        Me.Button4Next = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.DTTent = New System.Windows.Forms.DateTimePicker()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Chk_Tent = New System.Windows.Forms.CheckBox()
        Me.TabControlAdvance = New System.Windows.Forms.TabControl()
        Me.TabPageAdvance = New System.Windows.Forms.TabPage()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TbNumberAdvance = New JalroDex.TBNUmber()
        Me.TabControlAdvanceMode = New System.Windows.Forms.TabControl()
        Me.TabPageCash = New System.Windows.Forms.TabPage()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TabPageCrCard = New System.Windows.Forms.TabPage()
        Me.CrCardType = New System.Windows.Forms.ComboBox()
        Me.CrCardNo = New System.Windows.Forms.MaskedTextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.CrCardHolder = New JalroDex.TBNUmber()
        Me.TabPageDDCH = New System.Windows.Forms.TabPage()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TbDrawer = New JalroDex.TBNUmber()
        Me.TbChequeBank = New JalroDex.TBNUmber()
        Me.TbChqNumber = New JalroDex.TBNUmber()
        Me.TabPageGLAC = New System.Windows.Forms.TabPage()
        Me.TbGLACTEXT = New JalroDex.TBNUmber()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ComboBoxGL = New System.Windows.Forms.ComboBox()
        Me.TabPageCrcardHold = New System.Windows.Forms.TabPage()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBoxHoldBank = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.MEBHoldNumber = New System.Windows.Forms.MaskedTextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TbNumberHoldRef = New JalroDex.TBNUmber()
        Me.TbNumberHoldHolderName = New JalroDex.TBNUmber()
        Me.TbNumberHoldAmount = New JalroDex.TBNUmber()
        Me.TbNumberMemo = New JalroDex.TBNUmber()
        Me.TabPageRoomBlock = New System.Windows.Forms.TabPage()
        Me.CheckBoxOTACommission = New System.Windows.Forms.CheckBox()
        Me.GroupBoxOTA = New System.Windows.Forms.GroupBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TBTDSAmt = New JalroDex.TBNUmber()
        Me.TBTDSRate = New JalroDex.TBNUmber()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TBTCSAmt = New JalroDex.TBNUmber()
        Me.TBGSTAmt = New JalroDex.TBNUmber()
        Me.TBCommAmt = New JalroDex.TBNUmber()
        Me.TBTCSRate = New JalroDex.TBNUmber()
        Me.TBGSTRate = New JalroDex.TBNUmber()
        Me.TBCommRate = New JalroDex.TBNUmber()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TBStaahID = New JalroDex.TBNUmber()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CBDOB = New System.Windows.Forms.CheckBox()
        Me.CBDOM = New System.Windows.Forms.CheckBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.DTPDOM = New System.Windows.Forms.DateTimePicker()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.DTPDOB = New System.Windows.Forms.DateTimePicker()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.ComboBoxMktMGR = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.CBNoReset = New System.Windows.Forms.CheckBox()
        Me.LabelSelection = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.GridBlock = New System.Windows.Forms.DataGridView()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPageName.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPageNewGuest.SuspendLayout()
        Me.TabPageRegularGuest.SuspendLayout()
        Me.TabPageCompanyGuest.SuspendLayout()
        Me.TabPageArrival.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageNoofRooms.SuspendLayout()
        CType(Me.DGV22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAdvanceReceipt.SuspendLayout()
        Me.TabControlAdvance.SuspendLayout()
        Me.TabPageAdvance.SuspendLayout()
        Me.TabControlAdvanceMode.SuspendLayout()
        Me.TabPageCash.SuspendLayout()
        Me.TabPageCrCard.SuspendLayout()
        Me.TabPageDDCH.SuspendLayout()
        Me.TabPageGLAC.SuspendLayout()
        Me.TabPageCrcardHold.SuspendLayout()
        Me.TabPageRoomBlock.SuspendLayout()
        Me.GroupBoxOTA.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(898, 573)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(95, 39)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageName)
        Me.TabControl1.Controls.Add(Me.TabPageArrival)
        Me.TabControl1.Controls.Add(Me.TabPageNoofRooms)
        Me.TabControl1.Controls.Add(Me.TabPageAdvanceReceipt)
        Me.TabControl1.Controls.Add(Me.TabPageRoomBlock)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.ItemSize = New System.Drawing.Size(150, 45)
        Me.TabControl1.Location = New System.Drawing.Point(49, 114)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(843, 511)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 1
        '
        'TabPageName
        '
        Me.TabPageName.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.TabPageName.BackgroundImage = CType(resources.GetObject("TabPageName.BackgroundImage"), System.Drawing.Image)
        Me.TabPageName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageName.Controls.Add(Me.Label77)
        Me.TabPageName.Controls.Add(Me.TBGSTIN)
        Me.TabPageName.Controls.Add(Me.Button1Next)
        Me.TabPageName.Controls.Add(Me.TabControl2)
        Me.TabPageName.Location = New System.Drawing.Point(4, 49)
        Me.TabPageName.Name = "TabPageName"
        Me.TabPageName.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageName.Size = New System.Drawing.Size(835, 458)
        Me.TabPageName.TabIndex = 0
        Me.TabPageName.Text = "Nam,e & Address (F7)"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Location = New System.Drawing.Point(31, 411)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(93, 17)
        Me.Label77.TabIndex = 21
        Me.Label77.Text = "GSTIN"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBGSTIN
        '
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(130, 409)
        Me.TBGSTIN.MaxLength = 15
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(237, 20)
        Me.TBGSTIN.TabIndex = 20
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.UPPER
        '
        'Button1Next
        '
        Me.Button1Next.Location = New System.Drawing.Point(677, 373)
        Me.Button1Next.Name = "Button1Next"
        Me.Button1Next.Size = New System.Drawing.Size(75, 29)
        Me.Button1Next.TabIndex = 1
        Me.Button1Next.Text = "&Next"
        Me.Button1Next.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPageNewGuest)
        Me.TabControl2.Controls.Add(Me.TabPageRegularGuest)
        Me.TabControl2.Controls.Add(Me.TabPageCompanyGuest)
        Me.TabControl2.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl2.ItemSize = New System.Drawing.Size(150, 35)
        Me.TabControl2.Location = New System.Drawing.Point(6, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(665, 399)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl2.TabIndex = 0
        '
        'TabPageNewGuest
        '
        Me.TabPageNewGuest.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabPageNewGuest.Controls.Add(Me.ListBox1)
        Me.TabPageNewGuest.Controls.Add(Me.ListBox3)
        Me.TabPageNewGuest.Controls.Add(Me.TBNumberNGState)
        Me.TabPageNewGuest.Controls.Add(Me.Label75)
        Me.TabPageNewGuest.Controls.Add(Me.Button2)
        Me.TabPageNewGuest.Controls.Add(Me.CheckBox1)
        Me.TabPageNewGuest.Controls.Add(Me.Label9)
        Me.TabPageNewGuest.Controls.Add(Me.Label8)
        Me.TabPageNewGuest.Controls.Add(Me.Label7)
        Me.TabPageNewGuest.Controls.Add(Me.Label6)
        Me.TabPageNewGuest.Controls.Add(Me.Label5)
        Me.TabPageNewGuest.Controls.Add(Me.Label4)
        Me.TabPageNewGuest.Controls.Add(Me.Label3)
        Me.TabPageNewGuest.Controls.Add(Me.Label2)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGEMail)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGFax)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGPhone)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGPIN)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGCity)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGadd3)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGAdd2)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGAdd1)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGName)
        Me.TabPageNewGuest.Controls.Add(Me.Label1)
        Me.TabPageNewGuest.Controls.Add(Me.ComboBoxNGAddress)
        Me.TabPageNewGuest.Controls.Add(Me.PBList1)
        Me.TabPageNewGuest.Location = New System.Drawing.Point(4, 39)
        Me.TabPageNewGuest.Name = "TabPageNewGuest"
        Me.TabPageNewGuest.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNewGuest.Size = New System.Drawing.Size(657, 356)
        Me.TabPageNewGuest.TabIndex = 0
        Me.TabPageNewGuest.Text = "New Guest (F5)"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.LightCyan
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(373, 119)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(209, 186)
        Me.ListBox1.TabIndex = 26
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 14
        Me.ListBox3.Location = New System.Drawing.Point(398, 119)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(226, 228)
        Me.ListBox3.TabIndex = 99
        '
        'TBNumberNGState
        '
        Me.TBNumberNGState.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TBNumberNGState.CNSTR = Nothing
        Me.TBNumberNGState.DPMember = Nothing
        Me.TBNumberNGState.ListItemsCount = 0
        Me.TBNumberNGState.Location = New System.Drawing.Point(120, 197)
        Me.TBNumberNGState.Name = "TBNumberNGState"
        Me.TBNumberNGState.SHLSTBOX = False
        Me.TBNumberNGState.Size = New System.Drawing.Size(237, 20)
        Me.TBNumberNGState.SQL = Nothing
        Me.TBNumberNGState.TabIndex = 97
        Me.TBNumberNGState.VALMember = Nothing
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Location = New System.Drawing.Point(354, 302)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(174, 41)
        Me.Label75.TabIndex = 96
        Me.Label75.Text = "Seperate the email addresses " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with CO" & _
    "MMA"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(389, 40)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(186, 26)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "Clear All Fields in this tab"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(389, 72)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(139, 18)
        Me.CheckBox1.TabIndex = 24
        Me.CheckBox1.Text = "Update From Past Entry"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(21, 303)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 17)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "EMail Address"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 267)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 36)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Phone Number of Booking Person"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(21, 250)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 17)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Phone Number"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(21, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "PIN"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(21, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 17)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "State"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(21, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "City"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(21, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Address"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(21, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbNumberNGEMail
        '
        Me.TbNumberNGEMail.DecLen = CType(0, Short)
        Me.TbNumberNGEMail.Location = New System.Drawing.Point(120, 302)
        Me.TbNumberNGEMail.MaxLength = 200
        Me.TbNumberNGEMail.Name = "TbNumberNGEMail"
        Me.TbNumberNGEMail.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberNGEMail.Onchanged = False
        Me.TbNumberNGEMail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGEMail.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGEMail.TabIndex = 11
        Me.TbNumberNGEMail.TextCase = JalroDex.TBNUmber.TextCase1.LOWER
        '
        'TbNumberNGFax
        '
        Me.TbNumberNGFax.DecLen = CType(0, Short)
        Me.TbNumberNGFax.Location = New System.Drawing.Point(120, 275)
        Me.TbNumberNGFax.MaxLength = 50
        Me.TbNumberNGFax.Name = "TbNumberNGFax"
        Me.TbNumberNGFax.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberNGFax.Onchanged = False
        Me.TbNumberNGFax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGFax.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGFax.TabIndex = 10
        Me.TbNumberNGFax.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberNGPhone
        '
        Me.TbNumberNGPhone.DecLen = CType(0, Short)
        Me.TbNumberNGPhone.Location = New System.Drawing.Point(120, 249)
        Me.TbNumberNGPhone.MaxLength = 50
        Me.TbNumberNGPhone.Name = "TbNumberNGPhone"
        Me.TbNumberNGPhone.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberNGPhone.Onchanged = False
        Me.TbNumberNGPhone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGPhone.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGPhone.TabIndex = 9
        Me.TbNumberNGPhone.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberNGPIN
        '
        Me.TbNumberNGPIN.DecLen = CType(0, Short)
        Me.TbNumberNGPIN.Location = New System.Drawing.Point(120, 223)
        Me.TbNumberNGPIN.MaxLength = 6
        Me.TbNumberNGPIN.Name = "TbNumberNGPIN"
        Me.TbNumberNGPIN.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberNGPIN.Onchanged = False
        Me.TbNumberNGPIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGPIN.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGPIN.TabIndex = 8
        Me.TbNumberNGPIN.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberNGCity
        '
        Me.TbNumberNGCity.DecLen = CType(0, Short)
        Me.TbNumberNGCity.Location = New System.Drawing.Point(120, 171)
        Me.TbNumberNGCity.MaxLength = 50
        Me.TbNumberNGCity.Name = "TbNumberNGCity"
        Me.TbNumberNGCity.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberNGCity.Onchanged = False
        Me.TbNumberNGCity.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGCity.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGCity.TabIndex = 6
        Me.TbNumberNGCity.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberNGadd3
        '
        Me.TbNumberNGadd3.DecLen = CType(0, Short)
        Me.TbNumberNGadd3.Location = New System.Drawing.Point(120, 145)
        Me.TbNumberNGadd3.MaxLength = 50
        Me.TbNumberNGadd3.Name = "TbNumberNGadd3"
        Me.TbNumberNGadd3.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberNGadd3.Onchanged = False
        Me.TbNumberNGadd3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGadd3.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGadd3.TabIndex = 5
        Me.TbNumberNGadd3.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberNGAdd2
        '
        Me.TbNumberNGAdd2.DecLen = CType(0, Short)
        Me.TbNumberNGAdd2.Location = New System.Drawing.Point(120, 119)
        Me.TbNumberNGAdd2.MaxLength = 50
        Me.TbNumberNGAdd2.Name = "TbNumberNGAdd2"
        Me.TbNumberNGAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberNGAdd2.Onchanged = False
        Me.TbNumberNGAdd2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGAdd2.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGAdd2.TabIndex = 4
        Me.TbNumberNGAdd2.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberNGAdd1
        '
        Me.TbNumberNGAdd1.DecLen = CType(0, Short)
        Me.TbNumberNGAdd1.Location = New System.Drawing.Point(120, 93)
        Me.TbNumberNGAdd1.MaxLength = 50
        Me.TbNumberNGAdd1.Name = "TbNumberNGAdd1"
        Me.TbNumberNGAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberNGAdd1.Onchanged = False
        Me.TbNumberNGAdd1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGAdd1.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGAdd1.TabIndex = 3
        Me.TbNumberNGAdd1.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberNGName
        '
        Me.TbNumberNGName.DecLen = CType(0, Short)
        Me.TbNumberNGName.Location = New System.Drawing.Point(120, 67)
        Me.TbNumberNGName.MaxLength = 50
        Me.TbNumberNGName.Name = "TbNumberNGName"
        Me.TbNumberNGName.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberNGName.Onchanged = False
        Me.TbNumberNGName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGName.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGName.TabIndex = 2
        Me.TbNumberNGName.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(369, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(282, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "New Guest"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ComboBoxNGAddress
        '
        Me.ComboBoxNGAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxNGAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxNGAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNGAddress.FormattingEnabled = True
        Me.ComboBoxNGAddress.Location = New System.Drawing.Point(120, 40)
        Me.ComboBoxNGAddress.Name = "ComboBoxNGAddress"
        Me.ComboBoxNGAddress.Size = New System.Drawing.Size(66, 22)
        Me.ComboBoxNGAddress.TabIndex = 0
        '
        'PBList1
        '
        Me.PBList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PBList1.CNSTR = Nothing
        Me.PBList1.DPMember = Nothing
        Me.PBList1.ListItemsCount = 0
        Me.PBList1.Location = New System.Drawing.Point(398, 93)
        Me.PBList1.Name = "PBList1"
        Me.PBList1.SHLSTBOX = False
        Me.PBList1.Size = New System.Drawing.Size(226, 20)
        Me.PBList1.SQL = Nothing
        Me.PBList1.TabIndex = 98
        Me.PBList1.VALMember = Nothing
        Me.PBList1.Visible = False
        '
        'TabPageRegularGuest
        '
        Me.TabPageRegularGuest.BackColor = System.Drawing.Color.LavenderBlush
        Me.TabPageRegularGuest.Controls.Add(Me.Label23)
        Me.TabPageRegularGuest.Controls.Add(Me.Label68)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelAddress)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelEmail)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelFax)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelPhone)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelPin)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelState)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelCity)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelAdd3)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelAdd2)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelAdd1)
        Me.TabPageRegularGuest.Controls.Add(Me.LabelGuestName)
        Me.TabPageRegularGuest.Controls.Add(Me.Label22)
        Me.TabPageRegularGuest.Controls.Add(Me.Label24)
        Me.TabPageRegularGuest.Controls.Add(Me.Label25)
        Me.TabPageRegularGuest.Controls.Add(Me.Label26)
        Me.TabPageRegularGuest.Controls.Add(Me.Label27)
        Me.TabPageRegularGuest.Controls.Add(Me.Label28)
        Me.TabPageRegularGuest.Controls.Add(Me.Label29)
        Me.TabPageRegularGuest.Controls.Add(Me.ButtonRefreshNGComboboxGuestName)
        Me.TabPageRegularGuest.Controls.Add(Me.Label21)
        Me.TabPageRegularGuest.Controls.Add(Me.ComboBoxRGFields)
        Me.TabPageRegularGuest.Controls.Add(Me.ComboBoxRGGuestNames)
        Me.TabPageRegularGuest.Controls.Add(Me.Label20)
        Me.TabPageRegularGuest.Location = New System.Drawing.Point(4, 39)
        Me.TabPageRegularGuest.Name = "TabPageRegularGuest"
        Me.TabPageRegularGuest.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRegularGuest.Size = New System.Drawing.Size(657, 356)
        Me.TabPageRegularGuest.TabIndex = 1
        Me.TabPageRegularGuest.Text = "Regular Guest (F5)"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(54, 282)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(111, 36)
        Me.Label23.TabIndex = 89
        Me.Label23.Text = "Phone Number of Booking Person"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(457, 78)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(45, 14)
        Me.Label68.TabIndex = 88
        Me.Label68.Text = "Label68"
        Me.Label68.Visible = False
        '
        'LabelAddress
        '
        Me.LabelAddress.BackColor = System.Drawing.Color.MistyRose
        Me.LabelAddress.Location = New System.Drawing.Point(173, 81)
        Me.LabelAddress.Name = "LabelAddress"
        Me.LabelAddress.Size = New System.Drawing.Size(49, 23)
        Me.LabelAddress.TabIndex = 87
        Me.LabelAddress.Text = "Mr"
        Me.LabelAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelEmail
        '
        Me.LabelEmail.BackColor = System.Drawing.Color.MistyRose
        Me.LabelEmail.Location = New System.Drawing.Point(171, 315)
        Me.LabelEmail.Name = "LabelEmail"
        Me.LabelEmail.Size = New System.Drawing.Size(189, 23)
        Me.LabelEmail.TabIndex = 86
        Me.LabelEmail.Text = "Guest Name"
        Me.LabelEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelFax
        '
        Me.LabelFax.BackColor = System.Drawing.Color.MistyRose
        Me.LabelFax.Location = New System.Drawing.Point(171, 289)
        Me.LabelFax.Name = "LabelFax"
        Me.LabelFax.Size = New System.Drawing.Size(189, 23)
        Me.LabelFax.TabIndex = 85
        Me.LabelFax.Text = "Guest Name"
        Me.LabelFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPhone
        '
        Me.LabelPhone.BackColor = System.Drawing.Color.MistyRose
        Me.LabelPhone.Location = New System.Drawing.Point(171, 263)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(189, 23)
        Me.LabelPhone.TabIndex = 84
        Me.LabelPhone.Text = "Guest Name"
        Me.LabelPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPin
        '
        Me.LabelPin.BackColor = System.Drawing.Color.MistyRose
        Me.LabelPin.Location = New System.Drawing.Point(171, 237)
        Me.LabelPin.Name = "LabelPin"
        Me.LabelPin.Size = New System.Drawing.Size(189, 23)
        Me.LabelPin.TabIndex = 83
        Me.LabelPin.Text = "Guest Name"
        Me.LabelPin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelState
        '
        Me.LabelState.BackColor = System.Drawing.Color.MistyRose
        Me.LabelState.Location = New System.Drawing.Point(171, 211)
        Me.LabelState.Name = "LabelState"
        Me.LabelState.Size = New System.Drawing.Size(189, 23)
        Me.LabelState.TabIndex = 82
        Me.LabelState.Text = "Guest Name"
        Me.LabelState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCity
        '
        Me.LabelCity.BackColor = System.Drawing.Color.MistyRose
        Me.LabelCity.Location = New System.Drawing.Point(171, 185)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(189, 23)
        Me.LabelCity.TabIndex = 81
        Me.LabelCity.Text = "Guest Name"
        Me.LabelCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAdd3
        '
        Me.LabelAdd3.BackColor = System.Drawing.Color.MistyRose
        Me.LabelAdd3.Location = New System.Drawing.Point(171, 159)
        Me.LabelAdd3.Name = "LabelAdd3"
        Me.LabelAdd3.Size = New System.Drawing.Size(189, 23)
        Me.LabelAdd3.TabIndex = 80
        Me.LabelAdd3.Text = "Guest Name"
        Me.LabelAdd3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAdd2
        '
        Me.LabelAdd2.BackColor = System.Drawing.Color.MistyRose
        Me.LabelAdd2.Location = New System.Drawing.Point(171, 133)
        Me.LabelAdd2.Name = "LabelAdd2"
        Me.LabelAdd2.Size = New System.Drawing.Size(189, 23)
        Me.LabelAdd2.TabIndex = 79
        Me.LabelAdd2.Text = "Guest Name"
        Me.LabelAdd2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAdd1
        '
        Me.LabelAdd1.BackColor = System.Drawing.Color.MistyRose
        Me.LabelAdd1.Location = New System.Drawing.Point(171, 107)
        Me.LabelAdd1.Name = "LabelAdd1"
        Me.LabelAdd1.Size = New System.Drawing.Size(189, 23)
        Me.LabelAdd1.TabIndex = 78
        Me.LabelAdd1.Text = "Guest Name"
        Me.LabelAdd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelGuestName
        '
        Me.LabelGuestName.BackColor = System.Drawing.Color.MistyRose
        Me.LabelGuestName.Location = New System.Drawing.Point(223, 81)
        Me.LabelGuestName.Name = "LabelGuestName"
        Me.LabelGuestName.Size = New System.Drawing.Size(189, 23)
        Me.LabelGuestName.TabIndex = 77
        Me.LabelGuestName.Text = "Guest Name"
        Me.LabelGuestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(76, 315)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 23)
        Me.Label22.TabIndex = 76
        Me.Label22.Text = "Email Address"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(73, 263)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 23)
        Me.Label24.TabIndex = 74
        Me.Label24.Text = "Phone Number"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(99, 237)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 23)
        Me.Label25.TabIndex = 73
        Me.Label25.Text = "PIN"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(99, 211)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 23)
        Me.Label26.TabIndex = 72
        Me.Label26.Text = "State"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(99, 185)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(68, 23)
        Me.Label27.TabIndex = 71
        Me.Label27.Text = "City"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(99, 107)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 23)
        Me.Label28.TabIndex = 70
        Me.Label28.Text = "Address"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(99, 81)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 23)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "Guest Name"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonRefreshNGComboboxGuestName
        '
        Me.ButtonRefreshNGComboboxGuestName.Location = New System.Drawing.Point(393, 26)
        Me.ButtonRefreshNGComboboxGuestName.Name = "ButtonRefreshNGComboboxGuestName"
        Me.ButtonRefreshNGComboboxGuestName.Size = New System.Drawing.Size(82, 38)
        Me.ButtonRefreshNGComboboxGuestName.TabIndex = 68
        Me.ButtonRefreshNGComboboxGuestName.Text = "&Search"
        Me.ButtonRefreshNGComboboxGuestName.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(32, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 14)
        Me.Label21.TabIndex = 67
        Me.Label21.Text = "Selection Mode"
        Me.Label21.Visible = False
        '
        'ComboBoxRGFields
        '
        Me.ComboBoxRGFields.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRGFields.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRGFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRGFields.FormattingEnabled = True
        Me.ComboBoxRGFields.Location = New System.Drawing.Point(35, 42)
        Me.ComboBoxRGFields.Name = "ComboBoxRGFields"
        Me.ComboBoxRGFields.Size = New System.Drawing.Size(133, 22)
        Me.ComboBoxRGFields.TabIndex = 66
        Me.ComboBoxRGFields.Visible = False
        '
        'ComboBoxRGGuestNames
        '
        Me.ComboBoxRGGuestNames.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRGGuestNames.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRGGuestNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRGGuestNames.FormattingEnabled = True
        Me.ComboBoxRGGuestNames.Location = New System.Drawing.Point(174, 43)
        Me.ComboBoxRGGuestNames.Name = "ComboBoxRGGuestNames"
        Me.ComboBoxRGGuestNames.Size = New System.Drawing.Size(213, 22)
        Me.ComboBoxRGGuestNames.TabIndex = 65
        Me.ComboBoxRGGuestNames.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte), True)
        Me.Label20.Location = New System.Drawing.Point(389, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(257, 23)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "Regular Guest"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPageCompanyGuest
        '
        Me.TabPageCompanyGuest.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPageCompanyGuest.Controls.Add(Me.CBADDCareOf)
        Me.TabPageCompanyGuest.Controls.Add(Me.ListBox2)
        Me.TabPageCompanyGuest.Controls.Add(Me.TBNumberCGState)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label11)
        Me.TabPageCompanyGuest.Controls.Add(Me.Button1)
        Me.TabPageCompanyGuest.Controls.Add(Me.ButtonCGRefresh)
        Me.TabPageCompanyGuest.Controls.Add(Me.LinkLabel1)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label19)
        Me.TabPageCompanyGuest.Controls.Add(Me.ComboBoxCGCompanyName)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label10)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label12)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label13)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label14)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label15)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label16)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label18)
        Me.TabPageCompanyGuest.Controls.Add(Me.ComboBoxCGAddress)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label17)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGEmail)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGFax)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGPhone)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGPin)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGCity)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGAdd3)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGAdd2)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGAdd1)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGName)
        Me.TabPageCompanyGuest.Location = New System.Drawing.Point(4, 39)
        Me.TabPageCompanyGuest.Name = "TabPageCompanyGuest"
        Me.TabPageCompanyGuest.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCompanyGuest.Size = New System.Drawing.Size(657, 356)
        Me.TabPageCompanyGuest.TabIndex = 2
        Me.TabPageCompanyGuest.Text = "Company/Travel Agent Guest (F5)"
        '
        'CBADDCareOf
        '
        Me.CBADDCareOf.AutoSize = True
        Me.CBADDCareOf.Location = New System.Drawing.Point(508, 71)
        Me.CBADDCareOf.Name = "CBADDCareOf"
        Me.CBADDCareOf.Size = New System.Drawing.Size(155, 18)
        Me.CBADDCareOf.TabIndex = 48
        Me.CBADDCareOf.Text = "ADD ""C/O Company Name"""
        Me.CBADDCareOf.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 14
        Me.ListBox2.Location = New System.Drawing.Point(433, 100)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(217, 228)
        Me.ListBox2.TabIndex = 47
        '
        'TBNumberCGState
        '
        Me.TBNumberCGState.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TBNumberCGState.CNSTR = Nothing
        Me.TBNumberCGState.DPMember = Nothing
        Me.TBNumberCGState.ListItemsCount = 0
        Me.TBNumberCGState.Location = New System.Drawing.Point(189, 202)
        Me.TBNumberCGState.Name = "TBNumberCGState"
        Me.TBNumberCGState.SHLSTBOX = False
        Me.TBNumberCGState.Size = New System.Drawing.Size(234, 18)
        Me.TBNumberCGState.SQL = Nothing
        Me.TBNumberCGState.TabIndex = 46
        Me.TBNumberCGState.VALMember = Nothing
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(69, 273)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 36)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Phone Number of Booking Person"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(508, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(146, 45)
        Me.Button1.TabIndex = 44
        Me.Button1.Text = "&Pick Address of The Selected Company"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonCGRefresh
        '
        Me.ButtonCGRefresh.Location = New System.Drawing.Point(433, 37)
        Me.ButtonCGRefresh.Name = "ButtonCGRefresh"
        Me.ButtonCGRefresh.Size = New System.Drawing.Size(71, 23)
        Me.ButtonCGRefresh.TabIndex = 43
        Me.ButtonCGRefresh.Text = "&Refresh"
        Me.ButtonCGRefresh.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(440, 70)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(66, 14)
        Me.LinkLabel1.TabIndex = 42
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "View Profile"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(14, 39)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(167, 17)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Company/Travel Agent"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxCGCompanyName
        '
        Me.ComboBoxCGCompanyName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCGCompanyName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCGCompanyName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCGCompanyName.FormattingEnabled = True
        Me.ComboBoxCGCompanyName.Location = New System.Drawing.Point(187, 39)
        Me.ComboBoxCGCompanyName.Name = "ComboBoxCGCompanyName"
        Me.ComboBoxCGCompanyName.Size = New System.Drawing.Size(237, 22)
        Me.ComboBoxCGCompanyName.TabIndex = 40
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(88, 309)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 17)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "EMail Address"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(88, 256)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 17)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Phone Number"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(88, 230)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 17)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "PIN"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(88, 204)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 17)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "State"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(88, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 17)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "City"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(88, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 17)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Address"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(369, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(282, 22)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Company/Travel Agent Guest"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ComboBoxCGAddress
        '
        Me.ComboBoxCGAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCGAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCGAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCGAddress.FormattingEnabled = True
        Me.ComboBoxCGAddress.Location = New System.Drawing.Point(72, 70)
        Me.ComboBoxCGAddress.Name = "ComboBoxCGAddress"
        Me.ComboBoxCGAddress.Size = New System.Drawing.Size(68, 22)
        Me.ComboBoxCGAddress.TabIndex = 20
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(146, 74)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 17)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Name"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbNumberCGEmail
        '
        Me.TbNumberCGEmail.DecLen = CType(0, Short)
        Me.TbNumberCGEmail.Location = New System.Drawing.Point(187, 308)
        Me.TbNumberCGEmail.MaxLength = 200
        Me.TbNumberCGEmail.Name = "TbNumberCGEmail"
        Me.TbNumberCGEmail.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberCGEmail.Onchanged = False
        Me.TbNumberCGEmail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGEmail.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberCGEmail.TabIndex = 31
        Me.TbNumberCGEmail.TextCase = JalroDex.TBNUmber.TextCase1.LOWER
        '
        'TbNumberCGFax
        '
        Me.TbNumberCGFax.DecLen = CType(0, Short)
        Me.TbNumberCGFax.Location = New System.Drawing.Point(187, 281)
        Me.TbNumberCGFax.MaxLength = 50
        Me.TbNumberCGFax.Name = "TbNumberCGFax"
        Me.TbNumberCGFax.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberCGFax.Onchanged = False
        Me.TbNumberCGFax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGFax.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberCGFax.TabIndex = 30
        Me.TbNumberCGFax.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberCGPhone
        '
        Me.TbNumberCGPhone.DecLen = CType(0, Short)
        Me.TbNumberCGPhone.Location = New System.Drawing.Point(187, 255)
        Me.TbNumberCGPhone.MaxLength = 50
        Me.TbNumberCGPhone.Name = "TbNumberCGPhone"
        Me.TbNumberCGPhone.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberCGPhone.Onchanged = False
        Me.TbNumberCGPhone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGPhone.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberCGPhone.TabIndex = 29
        Me.TbNumberCGPhone.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberCGPin
        '
        Me.TbNumberCGPin.DecLen = CType(0, Short)
        Me.TbNumberCGPin.Location = New System.Drawing.Point(187, 229)
        Me.TbNumberCGPin.MaxLength = 6
        Me.TbNumberCGPin.Name = "TbNumberCGPin"
        Me.TbNumberCGPin.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberCGPin.Onchanged = False
        Me.TbNumberCGPin.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGPin.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberCGPin.TabIndex = 28
        Me.TbNumberCGPin.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberCGCity
        '
        Me.TbNumberCGCity.DecLen = CType(0, Short)
        Me.TbNumberCGCity.Location = New System.Drawing.Point(187, 177)
        Me.TbNumberCGCity.MaxLength = 50
        Me.TbNumberCGCity.Name = "TbNumberCGCity"
        Me.TbNumberCGCity.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberCGCity.Onchanged = False
        Me.TbNumberCGCity.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGCity.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberCGCity.TabIndex = 26
        Me.TbNumberCGCity.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberCGAdd3
        '
        Me.TbNumberCGAdd3.DecLen = CType(0, Short)
        Me.TbNumberCGAdd3.Location = New System.Drawing.Point(187, 151)
        Me.TbNumberCGAdd3.MaxLength = 50
        Me.TbNumberCGAdd3.Name = "TbNumberCGAdd3"
        Me.TbNumberCGAdd3.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberCGAdd3.Onchanged = False
        Me.TbNumberCGAdd3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGAdd3.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberCGAdd3.TabIndex = 25
        Me.TbNumberCGAdd3.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberCGAdd2
        '
        Me.TbNumberCGAdd2.DecLen = CType(0, Short)
        Me.TbNumberCGAdd2.Location = New System.Drawing.Point(187, 125)
        Me.TbNumberCGAdd2.MaxLength = 50
        Me.TbNumberCGAdd2.Name = "TbNumberCGAdd2"
        Me.TbNumberCGAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberCGAdd2.Onchanged = False
        Me.TbNumberCGAdd2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGAdd2.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberCGAdd2.TabIndex = 24
        Me.TbNumberCGAdd2.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberCGAdd1
        '
        Me.TbNumberCGAdd1.DecLen = CType(0, Short)
        Me.TbNumberCGAdd1.Location = New System.Drawing.Point(187, 99)
        Me.TbNumberCGAdd1.MaxLength = 50
        Me.TbNumberCGAdd1.Name = "TbNumberCGAdd1"
        Me.TbNumberCGAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberCGAdd1.Onchanged = False
        Me.TbNumberCGAdd1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGAdd1.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberCGAdd1.TabIndex = 23
        Me.TbNumberCGAdd1.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberCGName
        '
        Me.TbNumberCGName.DecLen = CType(0, Short)
        Me.TbNumberCGName.Location = New System.Drawing.Point(187, 73)
        Me.TbNumberCGName.MaxLength = 50
        Me.TbNumberCGName.Name = "TbNumberCGName"
        Me.TbNumberCGName.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberCGName.Onchanged = False
        Me.TbNumberCGName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGName.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberCGName.TabIndex = 22
        Me.TbNumberCGName.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TabPageArrival
        '
        Me.TabPageArrival.BackColor = System.Drawing.Color.PaleGreen
        Me.TabPageArrival.Controls.Add(Me.Label56)
        Me.TabPageArrival.Controls.Add(Me.LabelAR)
        Me.TabPageArrival.Controls.Add(Me.Button2Next)
        Me.TabPageArrival.Controls.Add(Me.GroupBox1)
        Me.TabPageArrival.Controls.Add(Me.CheckBoxPickUp)
        Me.TabPageArrival.Controls.Add(Me.Label33)
        Me.TabPageArrival.Controls.Add(Me.Label32)
        Me.TabPageArrival.Controls.Add(Me.ComboBoxHours)
        Me.TabPageArrival.Controls.Add(Me.DateTimePicker2)
        Me.TabPageArrival.Controls.Add(Me.Label31)
        Me.TabPageArrival.Controls.Add(Me.DateTimePicker1)
        Me.TabPageArrival.Controls.Add(Me.Label30)
        Me.TabPageArrival.Controls.Add(Me.DGV21)
        Me.TabPageArrival.Controls.Add(Me.TbNumberBookedBy)
        Me.TabPageArrival.Controls.Add(Me.TbNumberDays)
        Me.TabPageArrival.Location = New System.Drawing.Point(4, 49)
        Me.TabPageArrival.Name = "TabPageArrival"
        Me.TabPageArrival.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageArrival.Size = New System.Drawing.Size(835, 458)
        Me.TabPageArrival.TabIndex = 1
        Me.TabPageArrival.Text = "Arrival Date-PickUp etc. (F7)"
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(263, 74)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(135, 17)
        Me.Label56.TabIndex = 26
        Me.Label56.Text = "Available Rooms"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAR
        '
        Me.LabelAR.AutoSize = True
        Me.LabelAR.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAR.Location = New System.Drawing.Point(301, 91)
        Me.LabelAR.Name = "LabelAR"
        Me.LabelAR.Size = New System.Drawing.Size(43, 22)
        Me.LabelAR.TabIndex = 25
        Me.LabelAR.Text = "000"
        Me.LabelAR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2Next
        '
        Me.Button2Next.Location = New System.Drawing.Point(677, 372)
        Me.Button2Next.Name = "Button2Next"
        Me.Button2Next.Size = New System.Drawing.Size(75, 29)
        Me.Button2Next.TabIndex = 24
        Me.Button2Next.Text = "&Next"
        Me.Button2Next.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Cornsilk
        Me.GroupBox1.Controls.Add(Me.TbNumberPickUpFlightno)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.ComboBoxPickup)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.TbNumberPickUp)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Location = New System.Drawing.Point(151, 301)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(464, 101)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pick-Up Instructions"
        Me.GroupBox1.Visible = False
        '
        'TbNumberPickUpFlightno
        '
        Me.TbNumberPickUpFlightno.DecLen = CType(0, Short)
        Me.TbNumberPickUpFlightno.Location = New System.Drawing.Point(87, 76)
        Me.TbNumberPickUpFlightno.Name = "TbNumberPickUpFlightno"
        Me.TbNumberPickUpFlightno.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberPickUpFlightno.Onchanged = False
        Me.TbNumberPickUpFlightno.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberPickUpFlightno.Size = New System.Drawing.Size(213, 20)
        Me.TbNumberPickUpFlightno.TabIndex = 20
        Me.TbNumberPickUpFlightno.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(6, 71)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(75, 31)
        Me.Label36.TabIndex = 19
        Me.Label36.Text = "Flight/Train No. Name Details"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxPickup
        '
        Me.ComboBoxPickup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxPickup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxPickup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPickup.FormattingEnabled = True
        Me.ComboBoxPickup.Location = New System.Drawing.Point(248, 47)
        Me.ComboBoxPickup.Name = "ComboBoxPickup"
        Me.ComboBoxPickup.Size = New System.Drawing.Size(210, 22)
        Me.ComboBoxPickup.TabIndex = 18
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(87, 47)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(155, 20)
        Me.DateTimePicker3.TabIndex = 17
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(6, 47)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(75, 20)
        Me.Label35.TabIndex = 16
        Me.Label35.Text = "Pick-Up Time"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbNumberPickUp
        '
        Me.TbNumberPickUp.DecLen = CType(0, Short)
        Me.TbNumberPickUp.Location = New System.Drawing.Point(87, 17)
        Me.TbNumberPickUp.MaxLength = 100
        Me.TbNumberPickUp.Name = "TbNumberPickUp"
        Me.TbNumberPickUp.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberPickUp.Onchanged = False
        Me.TbNumberPickUp.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberPickUp.Size = New System.Drawing.Size(371, 20)
        Me.TbNumberPickUp.TabIndex = 15
        Me.TbNumberPickUp.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(6, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(75, 20)
        Me.Label34.TabIndex = 14
        Me.Label34.Text = "Pick-Up"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBoxPickUp
        '
        Me.CheckBoxPickUp.AutoSize = True
        Me.CheckBoxPickUp.Location = New System.Drawing.Point(33, 310)
        Me.CheckBoxPickUp.Name = "CheckBoxPickUp"
        Me.CheckBoxPickUp.Size = New System.Drawing.Size(108, 18)
        Me.CheckBoxPickUp.TabIndex = 22
        Me.CheckBoxPickUp.Text = "Pick-Up Required"
        Me.CheckBoxPickUp.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Red
        Me.Label33.Location = New System.Drawing.Point(277, 158)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(167, 17)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "Use <TAB> to Move to Next Field"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label33.Visible = False
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(30, 158)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(265, 17)
        Me.Label32.TabIndex = 20
        Me.Label32.Text = "Booked By Whom/How & Other Booking Instructions"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxHours
        '
        Me.ComboBoxHours.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxHours.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxHours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxHours.FormattingEnabled = True
        Me.ComboBoxHours.Location = New System.Drawing.Point(141, 127)
        Me.ComboBoxHours.Name = "ComboBoxHours"
        Me.ComboBoxHours.Size = New System.Drawing.Size(76, 22)
        Me.ComboBoxHours.TabIndex = 18
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker2.Enabled = False
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(33, 128)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(95, 20)
        Me.DateTimePicker2.TabIndex = 17
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(100, 96)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 17)
        Me.Label31.TabIndex = 16
        Me.Label31.Text = "Days"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(32, 59)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(149, 20)
        Me.DateTimePicker1.TabIndex = 14
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(29, 39)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(123, 17)
        Me.Label30.TabIndex = 13
        Me.Label30.Text = "Arrival Date && Time"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGV21
        '
        Me.DGV21.AllowUserToAddRows = False
        Me.DGV21.AllowUserToResizeColumns = False
        Me.DGV21.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.DGV21.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV21.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV21.Location = New System.Drawing.Point(453, 6)
        Me.DGV21.Name = "DGV21"
        Me.DGV21.ReadOnly = True
        Me.DGV21.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.DGV21.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV21.RowTemplate.Height = 18
        Me.DGV21.Size = New System.Drawing.Size(299, 176)
        Me.DGV21.TabIndex = 0
        '
        'TbNumberBookedBy
        '
        Me.TbNumberBookedBy.DecLen = CType(0, Short)
        Me.TbNumberBookedBy.Location = New System.Drawing.Point(32, 178)
        Me.TbNumberBookedBy.MaxLength = 400
        Me.TbNumberBookedBy.Multiline = True
        Me.TbNumberBookedBy.Name = "TbNumberBookedBy"
        Me.TbNumberBookedBy.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberBookedBy.Onchanged = False
        Me.TbNumberBookedBy.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberBookedBy.Size = New System.Drawing.Size(412, 122)
        Me.TbNumberBookedBy.TabIndex = 19
        Me.TbNumberBookedBy.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberDays
        '
        Me.TbNumberDays.DecLen = CType(0, Short)
        Me.TbNumberDays.Location = New System.Drawing.Point(33, 95)
        Me.TbNumberDays.Name = "TbNumberDays"
        Me.TbNumberDays.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TbNumberDays.Onchanged = False
        Me.TbNumberDays.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberDays.Size = New System.Drawing.Size(61, 20)
        Me.TbNumberDays.TabIndex = 15
        Me.TbNumberDays.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TabPageNoofRooms
        '
        Me.TabPageNoofRooms.BackColor = System.Drawing.Color.Yellow
        Me.TabPageNoofRooms.Controls.Add(Me.TBNumberAutoBillAmt)
        Me.TabPageNoofRooms.Controls.Add(Me.Label79)
        Me.TabPageNoofRooms.Controls.Add(Me.Label78)
        Me.TabPageNoofRooms.Controls.Add(Me.TBExtraBed)
        Me.TabPageNoofRooms.Controls.Add(Me.ButtonDelete)
        Me.TabPageNoofRooms.Controls.Add(Me.ComboBoxLT)
        Me.TabPageNoofRooms.Controls.Add(Me.ComboBoxFoodPlan)
        Me.TabPageNoofRooms.Controls.Add(Me.ComboBoxRoomType)
        Me.TabPageNoofRooms.Controls.Add(Me.Label66)
        Me.TabPageNoofRooms.Controls.Add(Me.ComboBoxRentType)
        Me.TabPageNoofRooms.Controls.Add(Me.Label64)
        Me.TabPageNoofRooms.Controls.Add(Me.DGV22)
        Me.TabPageNoofRooms.Controls.Add(Me.Label57)
        Me.TabPageNoofRooms.Controls.Add(Me.Label55)
        Me.TabPageNoofRooms.Controls.Add(Me.ButtonCancel)
        Me.TabPageNoofRooms.Controls.Add(Me.ButtonUpdateR)
        Me.TabPageNoofRooms.Controls.Add(Me.ButtonEdit)
        Me.TabPageNoofRooms.Controls.Add(Me.ButtonNew)
        Me.TabPageNoofRooms.Controls.Add(Me.LabelWarning)
        Me.TabPageNoofRooms.Controls.Add(Me.Button3Next)
        Me.TabPageNoofRooms.Controls.Add(Me.DGV1)
        Me.TabPageNoofRooms.Controls.Add(Me.Label60)
        Me.TabPageNoofRooms.Controls.Add(Me.Label59)
        Me.TabPageNoofRooms.Controls.Add(Me.Label58)
        Me.TabPageNoofRooms.Controls.Add(Me.Label61)
        Me.TabPageNoofRooms.Controls.Add(Me.Label62)
        Me.TabPageNoofRooms.Controls.Add(Me.Label63)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberFood)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberSC)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberDiscount)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberRent2)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberRent1)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberNOR)
        Me.TabPageNoofRooms.Location = New System.Drawing.Point(4, 49)
        Me.TabPageNoofRooms.Name = "TabPageNoofRooms"
        Me.TabPageNoofRooms.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNoofRooms.Size = New System.Drawing.Size(835, 458)
        Me.TabPageNoofRooms.TabIndex = 2
        Me.TabPageNoofRooms.Text = "No.of Rooms Required (F7)"
        '
        'TBNumberAutoBillAmt
        '
        Me.TBNumberAutoBillAmt.DecLen = CType(2, Short)
        Me.TBNumberAutoBillAmt.Enabled = False
        Me.TBNumberAutoBillAmt.Location = New System.Drawing.Point(734, 199)
        Me.TBNumberAutoBillAmt.MaxLength = 12
        Me.TBNumberAutoBillAmt.Name = "TBNumberAutoBillAmt"
        Me.TBNumberAutoBillAmt.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TBNumberAutoBillAmt.Onchanged = False
        Me.TBNumberAutoBillAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBNumberAutoBillAmt.Size = New System.Drawing.Size(64, 20)
        Me.TBNumberAutoBillAmt.TabIndex = 57
        Me.TBNumberAutoBillAmt.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(736, 171)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(54, 29)
        Me.Label79.TabIndex = 58
        Me.Label79.Text = "Auto Bill Amt"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(676, 183)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(54, 17)
        Me.Label78.TabIndex = 56
        Me.Label78.Text = "ExtraBed"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBExtraBed
        '
        Me.TBExtraBed.DecLen = CType(2, Short)
        Me.TBExtraBed.Enabled = False
        Me.TBExtraBed.Location = New System.Drawing.Point(669, 199)
        Me.TBExtraBed.MaxLength = 12
        Me.TBExtraBed.Name = "TBExtraBed"
        Me.TBExtraBed.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TBExtraBed.Onchanged = False
        Me.TBExtraBed.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBExtraBed.Size = New System.Drawing.Size(63, 20)
        Me.TBExtraBed.TabIndex = 55
        Me.TBExtraBed.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(375, 373)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(62, 26)
        Me.ButtonDelete.TabIndex = 54
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ComboBoxLT
        '
        Me.ComboBoxLT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxLT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxLT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLT.Enabled = False
        Me.ComboBoxLT.FormattingEnabled = True
        Me.ComboBoxLT.Items.AddRange(New Object() {"0-LT Extra", "1-LT Inclusive", "2-Tariff+OtherChgs"})
        Me.ComboBoxLT.Location = New System.Drawing.Point(545, 199)
        Me.ComboBoxLT.Name = "ComboBoxLT"
        Me.ComboBoxLT.Size = New System.Drawing.Size(62, 22)
        Me.ComboBoxLT.TabIndex = 41
        '
        'ComboBoxFoodPlan
        '
        Me.ComboBoxFoodPlan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxFoodPlan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFoodPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFoodPlan.Enabled = False
        Me.ComboBoxFoodPlan.FormattingEnabled = True
        Me.ComboBoxFoodPlan.Location = New System.Drawing.Point(129, 197)
        Me.ComboBoxFoodPlan.Name = "ComboBoxFoodPlan"
        Me.ComboBoxFoodPlan.Size = New System.Drawing.Size(100, 22)
        Me.ComboBoxFoodPlan.TabIndex = 27
        '
        'ComboBoxRoomType
        '
        Me.ComboBoxRoomType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRoomType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRoomType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRoomType.Enabled = False
        Me.ComboBoxRoomType.FormattingEnabled = True
        Me.ComboBoxRoomType.Location = New System.Drawing.Point(6, 197)
        Me.ComboBoxRoomType.Name = "ComboBoxRoomType"
        Me.ComboBoxRoomType.Size = New System.Drawing.Size(123, 22)
        Me.ComboBoxRoomType.TabIndex = 26
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(165, 17)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(68, 17)
        Me.Label66.TabIndex = 53
        Me.Label66.Text = "Rent Type"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxRentType
        '
        Me.ComboBoxRentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRentType.FormattingEnabled = True
        Me.ComboBoxRentType.Location = New System.Drawing.Point(239, 15)
        Me.ComboBoxRentType.Name = "ComboBoxRentType"
        Me.ComboBoxRentType.Size = New System.Drawing.Size(207, 22)
        Me.ComboBoxRentType.TabIndex = 52
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(614, 183)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(54, 17)
        Me.Label64.TabIndex = 51
        Me.Label64.Text = "Food Amt"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGV22
        '
        Me.DGV22.AllowUserToAddRows = False
        Me.DGV22.AllowUserToResizeColumns = False
        Me.DGV22.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        Me.DGV22.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV22.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV22.Location = New System.Drawing.Point(530, 6)
        Me.DGV22.Name = "DGV22"
        Me.DGV22.ReadOnly = True
        Me.DGV22.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.DGV22.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV22.RowTemplate.Height = 18
        Me.DGV22.Size = New System.Drawing.Size(299, 172)
        Me.DGV22.TabIndex = 42
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(126, 182)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(58, 17)
        Me.Label57.TabIndex = 44
        Me.Label57.Text = "Food Plan"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(6, 182)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(123, 17)
        Me.Label55.TabIndex = 43
        Me.Label55.Text = "Room Type"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.Location = New System.Drawing.Point(307, 373)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(62, 26)
        Me.ButtonCancel.TabIndex = 40
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonUpdateR
        '
        Me.ButtonUpdateR.Enabled = False
        Me.ButtonUpdateR.Location = New System.Drawing.Point(240, 373)
        Me.ButtonUpdateR.Name = "ButtonUpdateR"
        Me.ButtonUpdateR.Size = New System.Drawing.Size(62, 26)
        Me.ButtonUpdateR.TabIndex = 39
        Me.ButtonUpdateR.Text = "&Update"
        Me.ButtonUpdateR.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(172, 373)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(62, 26)
        Me.ButtonEdit.TabIndex = 38
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(103, 373)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(62, 26)
        Me.ButtonNew.TabIndex = 36
        Me.ButtonNew.Text = "&Next (N)"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'LabelWarning
        '
        Me.LabelWarning.BackColor = System.Drawing.Color.PapayaWhip
        Me.LabelWarning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWarning.ForeColor = System.Drawing.Color.Red
        Me.LabelWarning.Location = New System.Drawing.Point(6, 37)
        Me.LabelWarning.Name = "LabelWarning"
        Me.LabelWarning.Size = New System.Drawing.Size(94, 145)
        Me.LabelWarning.TabIndex = 35
        Me.LabelWarning.Text = "Red Color indicates that you are booking for rooms more than the number of rooms " & _
    "available on that room"
        Me.LabelWarning.Visible = False
        '
        'Button3Next
        '
        Me.Button3Next.Location = New System.Drawing.Point(754, 373)
        Me.Button3Next.Name = "Button3Next"
        Me.Button3Next.Size = New System.Drawing.Size(75, 29)
        Me.Button3Next.TabIndex = 25
        Me.Button3Next.Text = "&Next"
        Me.Button3Next.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(3, 221)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(826, 146)
        Me.DGV1.TabIndex = 0
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(352, 183)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(66, 17)
        Me.Label60.TabIndex = 47
        Me.Label60.Text = "Rent for Dbl"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(290, 183)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(79, 17)
        Me.Label59.TabIndex = 46
        Me.Label59.Text = "Rent for Single"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(226, 171)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(77, 29)
        Me.Label58.TabIndex = 45
        Me.Label58.Text = "No.of Rooms Reqd."
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(415, 183)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(60, 17)
        Me.Label61.TabIndex = 48
        Me.Label61.Text = "Discount"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(478, 183)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(66, 17)
        Me.Label62.TabIndex = 49
        Me.Label62.Text = "Ser.Charges"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Arial Narrow", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(543, 182)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(66, 17)
        Me.Label63.TabIndex = 50
        Me.Label63.Text = "GST IN/EXclude"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbNumberFood
        '
        Me.TbNumberFood.DecLen = CType(2, Short)
        Me.TbNumberFood.Enabled = False
        Me.TbNumberFood.Location = New System.Drawing.Point(607, 199)
        Me.TbNumberFood.MaxLength = 12
        Me.TbNumberFood.Name = "TbNumberFood"
        Me.TbNumberFood.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TbNumberFood.Onchanged = False
        Me.TbNumberFood.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberFood.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberFood.TabIndex = 34
        Me.TbNumberFood.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberSC
        '
        Me.TbNumberSC.DecLen = CType(2, Short)
        Me.TbNumberSC.Enabled = False
        Me.TbNumberSC.Location = New System.Drawing.Point(481, 199)
        Me.TbNumberSC.MaxLength = 5
        Me.TbNumberSC.Name = "TbNumberSC"
        Me.TbNumberSC.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TbNumberSC.Onchanged = False
        Me.TbNumberSC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberSC.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberSC.TabIndex = 32
        Me.TbNumberSC.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberDiscount
        '
        Me.TbNumberDiscount.DecLen = CType(2, Short)
        Me.TbNumberDiscount.Enabled = False
        Me.TbNumberDiscount.Location = New System.Drawing.Point(418, 199)
        Me.TbNumberDiscount.MaxLength = 5
        Me.TbNumberDiscount.Name = "TbNumberDiscount"
        Me.TbNumberDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TbNumberDiscount.Onchanged = False
        Me.TbNumberDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberDiscount.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberDiscount.TabIndex = 31
        Me.TbNumberDiscount.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberRent2
        '
        Me.TbNumberRent2.DecLen = CType(2, Short)
        Me.TbNumberRent2.Enabled = False
        Me.TbNumberRent2.Location = New System.Drawing.Point(355, 199)
        Me.TbNumberRent2.MaxLength = 12
        Me.TbNumberRent2.Name = "TbNumberRent2"
        Me.TbNumberRent2.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TbNumberRent2.Onchanged = False
        Me.TbNumberRent2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberRent2.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberRent2.TabIndex = 30
        Me.TbNumberRent2.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberRent1
        '
        Me.TbNumberRent1.DecLen = CType(2, Short)
        Me.TbNumberRent1.Enabled = False
        Me.TbNumberRent1.Location = New System.Drawing.Point(292, 199)
        Me.TbNumberRent1.MaxLength = 12
        Me.TbNumberRent1.Name = "TbNumberRent1"
        Me.TbNumberRent1.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TbNumberRent1.Onchanged = False
        Me.TbNumberRent1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberRent1.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberRent1.TabIndex = 29
        Me.TbNumberRent1.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberNOR
        '
        Me.TbNumberNOR.DecLen = CType(0, Short)
        Me.TbNumberNOR.Enabled = False
        Me.TbNumberNOR.Location = New System.Drawing.Point(229, 199)
        Me.TbNumberNOR.MaxLength = 2
        Me.TbNumberNOR.Name = "TbNumberNOR"
        Me.TbNumberNOR.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TbNumberNOR.Onchanged = False
        Me.TbNumberNOR.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNOR.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberNOR.TabIndex = 28
        Me.TbNumberNOR.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TabPageAdvanceReceipt
        '
        Me.TabPageAdvanceReceipt.BackColor = System.Drawing.Color.MistyRose
        Me.TabPageAdvanceReceipt.Controls.Add(Me.TBExtraBedCharges)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.Label74)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.Label73)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.TBExtraBeds)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.Label72)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.LBL_Days)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.LBL_Date)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.LBL_Name)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.Button4Next)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.Label39)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.DTTent)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.Label38)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.Chk_Tent)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.TabControlAdvance)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.TbNumberMemo)
        Me.TabPageAdvanceReceipt.Location = New System.Drawing.Point(4, 49)
        Me.TabPageAdvanceReceipt.Name = "TabPageAdvanceReceipt"
        Me.TabPageAdvanceReceipt.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAdvanceReceipt.Size = New System.Drawing.Size(835, 458)
        Me.TabPageAdvanceReceipt.TabIndex = 3
        Me.TabPageAdvanceReceipt.Text = "Advance Receipt, Tentative etc. (F7)"
        '
        'TBExtraBedCharges
        '
        Me.TBExtraBedCharges.DecLen = CType(0, Short)
        Me.TBExtraBedCharges.Location = New System.Drawing.Point(526, 213)
        Me.TBExtraBedCharges.Name = "TBExtraBedCharges"
        Me.TBExtraBedCharges.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TBExtraBedCharges.Onchanged = False
        Me.TBExtraBedCharges.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBExtraBedCharges.Size = New System.Drawing.Size(95, 20)
        Me.TBExtraBedCharges.TabIndex = 34
        Me.TBExtraBedCharges.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        Me.TBExtraBedCharges.Visible = False
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Yellow
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.DarkRed
        Me.Label74.Location = New System.Drawing.Point(364, 17)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(399, 123)
        Me.Label74.TabIndex = 33
        Me.Label74.Text = resources.GetString("Label74.Text")
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(386, 199)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(134, 47)
        Me.Label73.TabIndex = 32
        Me.Label73.Text = "Amount to be Charged for Each Extra Bed (Disabled)"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label73.Visible = False
        '
        'TBExtraBeds
        '
        Me.TBExtraBeds.DecLen = CType(0, Short)
        Me.TBExtraBeds.Location = New System.Drawing.Point(526, 179)
        Me.TBExtraBeds.Name = "TBExtraBeds"
        Me.TBExtraBeds.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TBExtraBeds.Onchanged = False
        Me.TBExtraBeds.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBExtraBeds.Size = New System.Drawing.Size(95, 20)
        Me.TBExtraBeds.TabIndex = 31
        Me.TBExtraBeds.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        Me.TBExtraBeds.Visible = False
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(379, 182)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(141, 17)
        Me.Label72.TabIndex = 30
        Me.Label72.Text = "Extra Beds (Disabled)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label72.Visible = False
        '
        'LBL_Days
        '
        Me.LBL_Days.Location = New System.Drawing.Point(6, 57)
        Me.LBL_Days.Name = "LBL_Days"
        Me.LBL_Days.Size = New System.Drawing.Size(123, 17)
        Me.LBL_Days.TabIndex = 29
        Me.LBL_Days.Text = "Arrival Date && Time"
        Me.LBL_Days.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Date
        '
        Me.LBL_Date.Location = New System.Drawing.Point(6, 31)
        Me.LBL_Date.Name = "LBL_Date"
        Me.LBL_Date.Size = New System.Drawing.Size(123, 17)
        Me.LBL_Date.TabIndex = 28
        Me.LBL_Date.Text = "Arrival Date && Time"
        Me.LBL_Date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Name
        '
        Me.LBL_Name.Location = New System.Drawing.Point(6, 3)
        Me.LBL_Name.Name = "LBL_Name"
        Me.LBL_Name.Size = New System.Drawing.Size(123, 17)
        Me.LBL_Name.TabIndex = 27
        Me.LBL_Name.Text = "Arrival Date && Time"
        Me.LBL_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4Next
        '
        Me.Button4Next.Location = New System.Drawing.Point(677, 373)
        Me.Button4Next.Name = "Button4Next"
        Me.Button4Next.Size = New System.Drawing.Size(75, 29)
        Me.Button4Next.TabIndex = 26
        Me.Button4Next.Text = "&Next"
        Me.Button4Next.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(10, 313)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(413, 31)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "Reservation Memorundum (Will be poped up at the time of Check-In and Check-Out - " & _
    "Max 200 Characters)"
        '
        'DTTent
        '
        Me.DTTent.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DTTent.Enabled = False
        Me.DTTent.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTTent.Location = New System.Drawing.Point(526, 312)
        Me.DTTent.Name = "DTTent"
        Me.DTTent.Size = New System.Drawing.Size(147, 20)
        Me.DTTent.TabIndex = 3
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(521, 279)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(152, 30)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "Tentative Reservation to be kept alive upto"
        '
        'Chk_Tent
        '
        Me.Chk_Tent.AutoSize = True
        Me.Chk_Tent.Location = New System.Drawing.Point(524, 259)
        Me.Chk_Tent.Name = "Chk_Tent"
        Me.Chk_Tent.Size = New System.Drawing.Size(125, 18)
        Me.Chk_Tent.TabIndex = 1
        Me.Chk_Tent.Text = "Is tentative Booking?"
        Me.Chk_Tent.UseVisualStyleBackColor = True
        '
        'TabControlAdvance
        '
        Me.TabControlAdvance.Controls.Add(Me.TabPageAdvance)
        Me.TabControlAdvance.Controls.Add(Me.TabPageCrcardHold)
        Me.TabControlAdvance.ItemSize = New System.Drawing.Size(150, 25)
        Me.TabControlAdvance.Location = New System.Drawing.Point(9, 77)
        Me.TabControlAdvance.Name = "TabControlAdvance"
        Me.TabControlAdvance.SelectedIndex = 0
        Me.TabControlAdvance.Size = New System.Drawing.Size(352, 233)
        Me.TabControlAdvance.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControlAdvance.TabIndex = 0
        '
        'TabPageAdvance
        '
        Me.TabPageAdvance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageAdvance.BackgroundImage = CType(resources.GetObject("TabPageAdvance.BackgroundImage"), System.Drawing.Image)
        Me.TabPageAdvance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageAdvance.Controls.Add(Me.Label41)
        Me.TabPageAdvance.Controls.Add(Me.TbNumberAdvance)
        Me.TabPageAdvance.Controls.Add(Me.TabControlAdvanceMode)
        Me.TabPageAdvance.Location = New System.Drawing.Point(4, 29)
        Me.TabPageAdvance.Name = "TabPageAdvance"
        Me.TabPageAdvance.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAdvance.Size = New System.Drawing.Size(344, 200)
        Me.TabPageAdvance.TabIndex = 0
        Me.TabPageAdvance.Text = "Advance Receipt (F6)"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(76, 17)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(99, 14)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "Advance Received"
        '
        'TbNumberAdvance
        '
        Me.TbNumberAdvance.DecLen = CType(2, Short)
        Me.TbNumberAdvance.Location = New System.Drawing.Point(181, 14)
        Me.TbNumberAdvance.Name = "TbNumberAdvance"
        Me.TbNumberAdvance.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TbNumberAdvance.Onchanged = False
        Me.TbNumberAdvance.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberAdvance.Size = New System.Drawing.Size(87, 20)
        Me.TbNumberAdvance.TabIndex = 1
        Me.TbNumberAdvance.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TabControlAdvanceMode
        '
        Me.TabControlAdvanceMode.Controls.Add(Me.TabPageCash)
        Me.TabControlAdvanceMode.Controls.Add(Me.TabPageCrCard)
        Me.TabControlAdvanceMode.Controls.Add(Me.TabPageDDCH)
        Me.TabControlAdvanceMode.Controls.Add(Me.TabPageGLAC)
        Me.TabControlAdvanceMode.ItemSize = New System.Drawing.Size(80, 18)
        Me.TabControlAdvanceMode.Location = New System.Drawing.Point(11, 40)
        Me.TabControlAdvanceMode.Name = "TabControlAdvanceMode"
        Me.TabControlAdvanceMode.SelectedIndex = 0
        Me.TabControlAdvanceMode.Size = New System.Drawing.Size(327, 154)
        Me.TabControlAdvanceMode.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControlAdvanceMode.TabIndex = 0
        '
        'TabPageCash
        '
        Me.TabPageCash.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageCash.BackgroundImage = CType(resources.GetObject("TabPageCash.BackgroundImage"), System.Drawing.Image)
        Me.TabPageCash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageCash.Controls.Add(Me.Label40)
        Me.TabPageCash.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCash.Name = "TabPageCash"
        Me.TabPageCash.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCash.Size = New System.Drawing.Size(319, 128)
        Me.TabPageCash.TabIndex = 0
        Me.TabPageCash.Text = "Cash (F9)"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(84, 42)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(137, 23)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Cash Payment"
        '
        'TabPageCrCard
        '
        Me.TabPageCrCard.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageCrCard.BackgroundImage = CType(resources.GetObject("TabPageCrCard.BackgroundImage"), System.Drawing.Image)
        Me.TabPageCrCard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageCrCard.Controls.Add(Me.CrCardType)
        Me.TabPageCrCard.Controls.Add(Me.CrCardNo)
        Me.TabPageCrCard.Controls.Add(Me.Label42)
        Me.TabPageCrCard.Controls.Add(Me.Label43)
        Me.TabPageCrCard.Controls.Add(Me.Label44)
        Me.TabPageCrCard.Controls.Add(Me.CrCardHolder)
        Me.TabPageCrCard.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCrCard.Name = "TabPageCrCard"
        Me.TabPageCrCard.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCrCard.Size = New System.Drawing.Size(319, 128)
        Me.TabPageCrCard.TabIndex = 1
        Me.TabPageCrCard.Text = "Cr.Card (F9)"
        '
        'CrCardType
        '
        Me.CrCardType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CrCardType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CrCardType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CrCardType.FormattingEnabled = True
        Me.CrCardType.Location = New System.Drawing.Point(110, 89)
        Me.CrCardType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CrCardType.Name = "CrCardType"
        Me.CrCardType.Size = New System.Drawing.Size(188, 22)
        Me.CrCardType.TabIndex = 15
        '
        'CrCardNo
        '
        Me.CrCardNo.Location = New System.Drawing.Point(110, 29)
        Me.CrCardNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CrCardNo.Mask = "0000 0000 0000 0000"
        Me.CrCardNo.Name = "CrCardNo"
        Me.CrCardNo.Size = New System.Drawing.Size(188, 20)
        Me.CrCardNo.TabIndex = 13
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(37, 94)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(57, 14)
        Me.Label42.TabIndex = 18
        Me.Label42.Text = "Card Bank"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(29, 62)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 14)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "Card Holder"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(22, 33)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(70, 14)
        Me.Label44.TabIndex = 16
        Me.Label44.Text = "Card Number"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CrCardHolder
        '
        Me.CrCardHolder.DecLen = CType(0, Short)
        Me.CrCardHolder.Location = New System.Drawing.Point(110, 61)
        Me.CrCardHolder.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CrCardHolder.Name = "CrCardHolder"
        Me.CrCardHolder.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.CrCardHolder.Onchanged = False
        Me.CrCardHolder.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.CrCardHolder.Size = New System.Drawing.Size(186, 20)
        Me.CrCardHolder.TabIndex = 14
        Me.CrCardHolder.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TabPageDDCH
        '
        Me.TabPageDDCH.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDDCH.BackgroundImage = CType(resources.GetObject("TabPageDDCH.BackgroundImage"), System.Drawing.Image)
        Me.TabPageDDCH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageDDCH.Controls.Add(Me.Label45)
        Me.TabPageDDCH.Controls.Add(Me.Label46)
        Me.TabPageDDCH.Controls.Add(Me.Label47)
        Me.TabPageDDCH.Controls.Add(Me.TbDrawer)
        Me.TabPageDDCH.Controls.Add(Me.TbChequeBank)
        Me.TabPageDDCH.Controls.Add(Me.TbChqNumber)
        Me.TabPageDDCH.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDDCH.Name = "TabPageDDCH"
        Me.TabPageDDCH.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDDCH.Size = New System.Drawing.Size(319, 128)
        Me.TabPageDDCH.TabIndex = 2
        Me.TabPageDDCH.Text = "DD/Cheque (F9)"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(49, 85)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(74, 14)
        Me.Label45.TabIndex = 21
        Me.Label45.Text = "Drawer Name"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(49, 57)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(73, 14)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "Drawee Bank"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(33, 29)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(83, 14)
        Me.Label47.TabIndex = 17
        Me.Label47.Text = "Cheque / DD No"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbDrawer
        '
        Me.TbDrawer.BackColor = System.Drawing.Color.White
        Me.TbDrawer.DecLen = CType(0, Short)
        Me.TbDrawer.Location = New System.Drawing.Point(127, 82)
        Me.TbDrawer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbDrawer.MaxLength = 50
        Me.TbDrawer.Name = "TbDrawer"
        Me.TbDrawer.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbDrawer.Onchanged = False
        Me.TbDrawer.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbDrawer.Size = New System.Drawing.Size(177, 20)
        Me.TbDrawer.TabIndex = 19
        Me.TbDrawer.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbChequeBank
        '
        Me.TbChequeBank.BackColor = System.Drawing.Color.White
        Me.TbChequeBank.DecLen = CType(0, Short)
        Me.TbChequeBank.Location = New System.Drawing.Point(127, 54)
        Me.TbChequeBank.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbChequeBank.MaxLength = 50
        Me.TbChequeBank.Name = "TbChequeBank"
        Me.TbChequeBank.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbChequeBank.Onchanged = False
        Me.TbChequeBank.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbChequeBank.Size = New System.Drawing.Size(177, 20)
        Me.TbChequeBank.TabIndex = 18
        Me.TbChequeBank.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbChqNumber
        '
        Me.TbChqNumber.BackColor = System.Drawing.Color.White
        Me.TbChqNumber.DecLen = CType(6, Short)
        Me.TbChqNumber.Location = New System.Drawing.Point(127, 26)
        Me.TbChqNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbChqNumber.MaxLength = 6
        Me.TbChqNumber.Name = "TbChqNumber"
        Me.TbChqNumber.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbChqNumber.Onchanged = False
        Me.TbChqNumber.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbChqNumber.Size = New System.Drawing.Size(177, 20)
        Me.TbChqNumber.TabIndex = 16
        Me.TbChqNumber.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TabPageGLAC
        '
        Me.TabPageGLAC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageGLAC.BackgroundImage = CType(resources.GetObject("TabPageGLAC.BackgroundImage"), System.Drawing.Image)
        Me.TabPageGLAC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageGLAC.Controls.Add(Me.TbGLACTEXT)
        Me.TabPageGLAC.Controls.Add(Me.Label48)
        Me.TabPageGLAC.Controls.Add(Me.ComboBoxGL)
        Me.TabPageGLAC.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGLAC.Name = "TabPageGLAC"
        Me.TabPageGLAC.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGLAC.Size = New System.Drawing.Size(319, 128)
        Me.TabPageGLAC.TabIndex = 3
        Me.TabPageGLAC.Text = "GL A/C (F9)"
        '
        'TbGLACTEXT
        '
        Me.TbGLACTEXT.DecLen = CType(0, Short)
        Me.TbGLACTEXT.Location = New System.Drawing.Point(20, 81)
        Me.TbGLACTEXT.MaxLength = 50
        Me.TbGLACTEXT.Name = "TbGLACTEXT"
        Me.TbGLACTEXT.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbGLACTEXT.Onchanged = False
        Me.TbGLACTEXT.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbGLACTEXT.Size = New System.Drawing.Size(276, 20)
        Me.TbGLACTEXT.TabIndex = 16
        Me.TbGLACTEXT.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(23, 36)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(115, 14)
        Me.Label48.TabIndex = 15
        Me.Label48.Text = "Select the GL Account"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxGL
        '
        Me.ComboBoxGL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxGL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGL.FormattingEnabled = True
        Me.ComboBoxGL.Location = New System.Drawing.Point(20, 53)
        Me.ComboBoxGL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxGL.Name = "ComboBoxGL"
        Me.ComboBoxGL.Size = New System.Drawing.Size(279, 22)
        Me.ComboBoxGL.TabIndex = 14
        '
        'TabPageCrcardHold
        '
        Me.TabPageCrcardHold.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageCrcardHold.BackgroundImage = CType(resources.GetObject("TabPageCrcardHold.BackgroundImage"), System.Drawing.Image)
        Me.TabPageCrcardHold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageCrcardHold.Controls.Add(Me.DateTimePicker4)
        Me.TabPageCrcardHold.Controls.Add(Me.ComboBoxHoldBank)
        Me.TabPageCrcardHold.Controls.Add(Me.Label54)
        Me.TabPageCrcardHold.Controls.Add(Me.Label53)
        Me.TabPageCrcardHold.Controls.Add(Me.Label52)
        Me.TabPageCrcardHold.Controls.Add(Me.Label51)
        Me.TabPageCrcardHold.Controls.Add(Me.Label50)
        Me.TabPageCrcardHold.Controls.Add(Me.MEBHoldNumber)
        Me.TabPageCrcardHold.Controls.Add(Me.Label49)
        Me.TabPageCrcardHold.Controls.Add(Me.TbNumberHoldRef)
        Me.TabPageCrcardHold.Controls.Add(Me.TbNumberHoldHolderName)
        Me.TabPageCrcardHold.Controls.Add(Me.TbNumberHoldAmount)
        Me.TabPageCrcardHold.Location = New System.Drawing.Point(4, 29)
        Me.TabPageCrcardHold.Name = "TabPageCrcardHold"
        Me.TabPageCrcardHold.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCrcardHold.Size = New System.Drawing.Size(344, 200)
        Me.TabPageCrcardHold.TabIndex = 1
        Me.TabPageCrcardHold.Text = "Hold Credit Card (F6)"
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(132, 151)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(116, 20)
        Me.DateTimePicker4.TabIndex = 23
        '
        'ComboBoxHoldBank
        '
        Me.ComboBoxHoldBank.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxHoldBank.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxHoldBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxHoldBank.FormattingEnabled = True
        Me.ComboBoxHoldBank.Location = New System.Drawing.Point(132, 102)
        Me.ComboBoxHoldBank.Name = "ComboBoxHoldBank"
        Me.ComboBoxHoldBank.Size = New System.Drawing.Size(118, 22)
        Me.ComboBoxHoldBank.TabIndex = 21
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Location = New System.Drawing.Point(19, 154)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(107, 18)
        Me.Label54.TabIndex = 19
        Me.Label54.Text = "Hold Due Date"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(19, 129)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(107, 18)
        Me.Label53.TabIndex = 18
        Me.Label53.Text = "Reference Number"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(19, 104)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(107, 18)
        Me.Label52.TabIndex = 17
        Me.Label52.Text = "Cr.Card Bank"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(19, 79)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(107, 18)
        Me.Label51.TabIndex = 16
        Me.Label51.Text = "Cr.Card Holder Name"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(19, 54)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(107, 18)
        Me.Label50.TabIndex = 15
        Me.Label50.Text = "Credit Card Number"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MEBHoldNumber
        '
        Me.MEBHoldNumber.Location = New System.Drawing.Point(132, 54)
        Me.MEBHoldNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MEBHoldNumber.Mask = "0000 0000 0000 0000"
        Me.MEBHoldNumber.Name = "MEBHoldNumber"
        Me.MEBHoldNumber.Size = New System.Drawing.Size(183, 20)
        Me.MEBHoldNumber.TabIndex = 14
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(19, 29)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(107, 18)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Hold Amount"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbNumberHoldRef
        '
        Me.TbNumberHoldRef.BackColor = System.Drawing.Color.White
        Me.TbNumberHoldRef.DecLen = CType(0, Short)
        Me.TbNumberHoldRef.Location = New System.Drawing.Point(132, 127)
        Me.TbNumberHoldRef.MaxLength = 50
        Me.TbNumberHoldRef.Name = "TbNumberHoldRef"
        Me.TbNumberHoldRef.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberHoldRef.Onchanged = False
        Me.TbNumberHoldRef.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberHoldRef.Size = New System.Drawing.Size(183, 20)
        Me.TbNumberHoldRef.TabIndex = 22
        Me.TbNumberHoldRef.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberHoldHolderName
        '
        Me.TbNumberHoldHolderName.BackColor = System.Drawing.Color.White
        Me.TbNumberHoldHolderName.DecLen = CType(0, Short)
        Me.TbNumberHoldHolderName.Location = New System.Drawing.Point(132, 78)
        Me.TbNumberHoldHolderName.MaxLength = 50
        Me.TbNumberHoldHolderName.Name = "TbNumberHoldHolderName"
        Me.TbNumberHoldHolderName.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberHoldHolderName.Onchanged = False
        Me.TbNumberHoldHolderName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberHoldHolderName.Size = New System.Drawing.Size(183, 20)
        Me.TbNumberHoldHolderName.TabIndex = 20
        Me.TbNumberHoldHolderName.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberHoldAmount
        '
        Me.TbNumberHoldAmount.BackColor = System.Drawing.Color.White
        Me.TbNumberHoldAmount.DecLen = CType(2, Short)
        Me.TbNumberHoldAmount.Location = New System.Drawing.Point(132, 30)
        Me.TbNumberHoldAmount.MaxLength = 12
        Me.TbNumberHoldAmount.Name = "TbNumberHoldAmount"
        Me.TbNumberHoldAmount.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberHoldAmount.Onchanged = False
        Me.TbNumberHoldAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberHoldAmount.Size = New System.Drawing.Size(183, 20)
        Me.TbNumberHoldAmount.TabIndex = 1
        Me.TbNumberHoldAmount.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TbNumberMemo
        '
        Me.TbNumberMemo.DecLen = CType(0, Short)
        Me.TbNumberMemo.Location = New System.Drawing.Point(10, 338)
        Me.TbNumberMemo.MaxLength = 400
        Me.TbNumberMemo.Multiline = True
        Me.TbNumberMemo.Name = "TbNumberMemo"
        Me.TbNumberMemo.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TbNumberMemo.Onchanged = False
        Me.TbNumberMemo.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberMemo.Size = New System.Drawing.Size(412, 67)
        Me.TbNumberMemo.TabIndex = 4
        Me.TbNumberMemo.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TabPageRoomBlock
        '
        Me.TabPageRoomBlock.BackColor = System.Drawing.Color.Lavender
        Me.TabPageRoomBlock.Controls.Add(Me.CheckBoxOTACommission)
        Me.TabPageRoomBlock.Controls.Add(Me.GroupBoxOTA)
        Me.TabPageRoomBlock.Controls.Add(Me.TBStaahID)
        Me.TabPageRoomBlock.Controls.Add(Me.Label76)
        Me.TabPageRoomBlock.Controls.Add(Me.Label71)
        Me.TabPageRoomBlock.Controls.Add(Me.GroupBox2)
        Me.TabPageRoomBlock.Controls.Add(Me.Label67)
        Me.TabPageRoomBlock.Controls.Add(Me.ComboBoxMktMGR)
        Me.TabPageRoomBlock.Controls.Add(Me.Label65)
        Me.TabPageRoomBlock.Controls.Add(Me.CBNoReset)
        Me.TabPageRoomBlock.Controls.Add(Me.LabelSelection)
        Me.TabPageRoomBlock.Controls.Add(Me.LinkLabel2)
        Me.TabPageRoomBlock.Controls.Add(Me.CheckBox2)
        Me.TabPageRoomBlock.Controls.Add(Me.ListView1)
        Me.TabPageRoomBlock.Controls.Add(Me.GridBlock)
        Me.TabPageRoomBlock.Controls.Add(Me.ButtonUpdate)
        Me.TabPageRoomBlock.Location = New System.Drawing.Point(4, 49)
        Me.TabPageRoomBlock.Name = "TabPageRoomBlock"
        Me.TabPageRoomBlock.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRoomBlock.Size = New System.Drawing.Size(835, 458)
        Me.TabPageRoomBlock.TabIndex = 4
        Me.TabPageRoomBlock.Text = "Room Blocking (F7)"
        '
        'CheckBoxOTACommission
        '
        Me.CheckBoxOTACommission.AutoSize = True
        Me.CheckBoxOTACommission.Location = New System.Drawing.Point(43, 348)
        Me.CheckBoxOTACommission.Name = "CheckBoxOTACommission"
        Me.CheckBoxOTACommission.Size = New System.Drawing.Size(144, 18)
        Me.CheckBoxOTACommission.TabIndex = 95
        Me.CheckBoxOTACommission.Text = "OTA Commission Posting"
        Me.CheckBoxOTACommission.UseVisualStyleBackColor = True
        Me.CheckBoxOTACommission.Visible = False
        '
        'GroupBoxOTA
        '
        Me.GroupBoxOTA.BackColor = System.Drawing.Color.Khaki
        Me.GroupBoxOTA.Controls.Add(Me.Label86)
        Me.GroupBoxOTA.Controls.Add(Me.TBTDSAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBTDSRate)
        Me.GroupBoxOTA.Controls.Add(Me.Label87)
        Me.GroupBoxOTA.Controls.Add(Me.Label80)
        Me.GroupBoxOTA.Controls.Add(Me.Label81)
        Me.GroupBoxOTA.Controls.Add(Me.Label82)
        Me.GroupBoxOTA.Controls.Add(Me.TBTCSAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBGSTAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBCommAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBTCSRate)
        Me.GroupBoxOTA.Controls.Add(Me.TBGSTRate)
        Me.GroupBoxOTA.Controls.Add(Me.TBCommRate)
        Me.GroupBoxOTA.Controls.Add(Me.Label83)
        Me.GroupBoxOTA.Controls.Add(Me.Label84)
        Me.GroupBoxOTA.Controls.Add(Me.Label85)
        Me.GroupBoxOTA.Location = New System.Drawing.Point(43, 368)
        Me.GroupBoxOTA.Name = "GroupBoxOTA"
        Me.GroupBoxOTA.Size = New System.Drawing.Size(343, 87)
        Me.GroupBoxOTA.TabIndex = 94
        Me.GroupBoxOTA.TabStop = False
        Me.GroupBoxOTA.Visible = False
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Location = New System.Drawing.Point(204, 64)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(44, 14)
        Me.Label86.TabIndex = 87
        Me.Label86.Text = "Amount"
        '
        'TBTDSAmt
        '
        Me.TBTDSAmt.DecLen = CType(2, Short)
        Me.TBTDSAmt.Location = New System.Drawing.Point(250, 64)
        Me.TBTDSAmt.Name = "TBTDSAmt"
        Me.TBTDSAmt.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TBTDSAmt.Onchanged = False
        Me.TBTDSAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTDSAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBTDSAmt.TabIndex = 86
        Me.TBTDSAmt.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TBTDSRate
        '
        Me.TBTDSRate.DecLen = CType(2, Short)
        Me.TBTDSRate.Location = New System.Drawing.Point(130, 64)
        Me.TBTDSRate.Name = "TBTDSRate"
        Me.TBTDSRate.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TBTDSRate.Onchanged = False
        Me.TBTDSRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTDSRate.Size = New System.Drawing.Size(63, 20)
        Me.TBTDSRate.TabIndex = 85
        Me.TBTDSRate.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Location = New System.Drawing.Point(5, 67)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(119, 13)
        Me.Label87.TabIndex = 84
        Me.Label87.Text = "TDS on Commission %"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Location = New System.Drawing.Point(204, 45)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(44, 14)
        Me.Label80.TabIndex = 83
        Me.Label80.Text = "Amount"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Location = New System.Drawing.Point(204, 25)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(44, 14)
        Me.Label81.TabIndex = 82
        Me.Label81.Text = "Amount"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Location = New System.Drawing.Point(204, 8)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(44, 14)
        Me.Label82.TabIndex = 81
        Me.Label82.Text = "Amount"
        '
        'TBTCSAmt
        '
        Me.TBTCSAmt.DecLen = CType(2, Short)
        Me.TBTCSAmt.Location = New System.Drawing.Point(250, 45)
        Me.TBTCSAmt.Name = "TBTCSAmt"
        Me.TBTCSAmt.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TBTCSAmt.Onchanged = False
        Me.TBTCSAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCSAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBTCSAmt.TabIndex = 80
        Me.TBTCSAmt.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TBGSTAmt
        '
        Me.TBGSTAmt.DecLen = CType(2, Short)
        Me.TBGSTAmt.Location = New System.Drawing.Point(250, 25)
        Me.TBGSTAmt.Name = "TBGSTAmt"
        Me.TBGSTAmt.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TBGSTAmt.Onchanged = False
        Me.TBGSTAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBGSTAmt.TabIndex = 79
        Me.TBGSTAmt.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TBCommAmt
        '
        Me.TBCommAmt.DecLen = CType(2, Short)
        Me.TBCommAmt.Location = New System.Drawing.Point(250, 5)
        Me.TBCommAmt.Name = "TBCommAmt"
        Me.TBCommAmt.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TBCommAmt.Onchanged = False
        Me.TBCommAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCommAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBCommAmt.TabIndex = 78
        Me.TBCommAmt.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TBTCSRate
        '
        Me.TBTCSRate.DecLen = CType(2, Short)
        Me.TBTCSRate.Location = New System.Drawing.Point(130, 45)
        Me.TBTCSRate.Name = "TBTCSRate"
        Me.TBTCSRate.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TBTCSRate.Onchanged = False
        Me.TBTCSRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCSRate.Size = New System.Drawing.Size(63, 20)
        Me.TBTCSRate.TabIndex = 77
        Me.TBTCSRate.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TBGSTRate
        '
        Me.TBGSTRate.DecLen = CType(2, Short)
        Me.TBGSTRate.Location = New System.Drawing.Point(130, 25)
        Me.TBGSTRate.Name = "TBGSTRate"
        Me.TBGSTRate.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TBGSTRate.Onchanged = False
        Me.TBGSTRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTRate.Size = New System.Drawing.Size(63, 20)
        Me.TBGSTRate.TabIndex = 76
        Me.TBGSTRate.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'TBCommRate
        '
        Me.TBCommRate.DecLen = CType(2, Short)
        Me.TBCommRate.Location = New System.Drawing.Point(130, 5)
        Me.TBCommRate.Name = "TBCommRate"
        Me.TBCommRate.NumOnly = JalroDex.TBNUmber.Numonly1.DECIMAL
        Me.TBCommRate.Onchanged = False
        Me.TBCommRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCommRate.Size = New System.Drawing.Size(63, 20)
        Me.TBCommRate.TabIndex = 75
        Me.TBCommRate.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Location = New System.Drawing.Point(5, 48)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(119, 13)
        Me.Label83.TabIndex = 74
        Me.Label83.Text = "TCS on Commission %"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Location = New System.Drawing.Point(5, 28)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(119, 13)
        Me.Label84.TabIndex = 73
        Me.Label84.Text = "GST on Commission %"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Location = New System.Drawing.Point(5, 8)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(119, 13)
        Me.Label85.TabIndex = 72
        Me.Label85.Text = "OTA Commission %"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBStaahID
        '
        Me.TBStaahID.DecLen = CType(0, Short)
        Me.TBStaahID.Location = New System.Drawing.Point(577, 282)
        Me.TBStaahID.Name = "TBStaahID"
        Me.TBStaahID.NumOnly = JalroDex.TBNUmber.Numonly1.DONTCARE
        Me.TBStaahID.Onchanged = False
        Me.TBStaahID.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBStaahID.Size = New System.Drawing.Size(175, 20)
        Me.TBStaahID.TabIndex = 93
        Me.TBStaahID.TextCase = JalroDex.TBNUmber.TextCase1.NOCHANGE
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.DarkRed
        Me.Label76.Location = New System.Drawing.Point(578, 265)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(105, 14)
        Me.Label76.TabIndex = 92
        Me.Label76.Text = "Voucher No. (if any)"
        '
        'Label71
        '
        Me.Label71.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label71.Location = New System.Drawing.Point(589, 43)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(121, 49)
        Me.Label71.TabIndex = 6
        Me.Label71.Text = "Do not update BirthDay and WeddingDayfor Group Rooms"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.GroupBox2.Controls.Add(Me.CBDOB)
        Me.GroupBox2.Controls.Add(Me.CBDOM)
        Me.GroupBox2.Controls.Add(Me.Label69)
        Me.GroupBox2.Controls.Add(Me.DTPDOM)
        Me.GroupBox2.Controls.Add(Me.Label70)
        Me.GroupBox2.Controls.Add(Me.DTPDOB)
        Me.GroupBox2.Location = New System.Drawing.Point(590, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(126, 105)
        Me.GroupBox2.TabIndex = 91
        Me.GroupBox2.TabStop = False
        '
        'CBDOB
        '
        Me.CBDOB.AutoSize = True
        Me.CBDOB.Location = New System.Drawing.Point(8, 10)
        Me.CBDOB.Name = "CBDOB"
        Me.CBDOB.Size = New System.Drawing.Size(15, 14)
        Me.CBDOB.TabIndex = 5
        Me.CBDOB.UseVisualStyleBackColor = True
        '
        'CBDOM
        '
        Me.CBDOM.AutoSize = True
        Me.CBDOM.Location = New System.Drawing.Point(8, 53)
        Me.CBDOM.Name = "CBDOM"
        Me.CBDOM.Size = New System.Drawing.Size(15, 14)
        Me.CBDOM.TabIndex = 4
        Me.CBDOM.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(29, 53)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(87, 14)
        Me.Label69.TabIndex = 3
        Me.Label69.Text = "Date of Wedding"
        '
        'DTPDOM
        '
        Me.DTPDOM.CustomFormat = "dd MMM"
        Me.DTPDOM.Enabled = False
        Me.DTPDOM.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDOM.Location = New System.Drawing.Point(56, 73)
        Me.DTPDOM.Name = "DTPDOM"
        Me.DTPDOM.Size = New System.Drawing.Size(61, 20)
        Me.DTPDOM.TabIndex = 2
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(51, 10)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(67, 14)
        Me.Label70.TabIndex = 1
        Me.Label70.Text = "Date of Birth"
        '
        'DTPDOB
        '
        Me.DTPDOB.CustomFormat = "dd MMM"
        Me.DTPDOB.Enabled = False
        Me.DTPDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDOB.Location = New System.Drawing.Point(56, 26)
        Me.DTPDOB.Name = "DTPDOB"
        Me.DTPDOB.Size = New System.Drawing.Size(61, 20)
        Me.DTPDOB.TabIndex = 0
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.ForeColor = System.Drawing.Color.DarkRed
        Me.Label67.Location = New System.Drawing.Point(578, 223)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(150, 14)
        Me.Label67.TabIndex = 35
        Me.Label67.Text = "Marketing Manager (or Direct)"
        '
        'ComboBoxMktMGR
        '
        Me.ComboBoxMktMGR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxMktMGR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxMktMGR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMktMGR.FormattingEnabled = True
        Me.ComboBoxMktMGR.Location = New System.Drawing.Point(578, 240)
        Me.ComboBoxMktMGR.Name = "ComboBoxMktMGR"
        Me.ComboBoxMktMGR.Size = New System.Drawing.Size(174, 22)
        Me.ComboBoxMktMGR.TabIndex = 34
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.DarkRed
        Me.Label65.Location = New System.Drawing.Point(427, 377)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(245, 14)
        Me.Label65.TabIndex = 33
        Me.Label65.Text = "Use it for Recurring Bookings (Repeating Guests)"
        '
        'CBNoReset
        '
        Me.CBNoReset.AutoSize = True
        Me.CBNoReset.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBNoReset.Location = New System.Drawing.Point(508, 357)
        Me.CBNoReset.Name = "CBNoReset"
        Me.CBNoReset.Size = New System.Drawing.Size(159, 18)
        Me.CBNoReset.TabIndex = 32
        Me.CBNoReset.Text = "Do not Initialize Informations"
        Me.CBNoReset.UseVisualStyleBackColor = True
        '
        'LabelSelection
        '
        Me.LabelSelection.Location = New System.Drawing.Point(462, 305)
        Me.LabelSelection.Name = "LabelSelection"
        Me.LabelSelection.Size = New System.Drawing.Size(109, 20)
        Me.LabelSelection.TabIndex = 31
        Me.LabelSelection.Text = "........."
        Me.LabelSelection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(363, 313)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(96, 14)
        Me.LinkLabel2.TabIndex = 30
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Auto Select (FIFO)"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(229, 314)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(116, 18)
        Me.CheckBox2.TabIndex = 29
        Me.CheckBox2.Text = "Check/UnCheck All"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Location = New System.Drawing.Point(229, 35)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(343, 262)
        Me.ListView1.TabIndex = 28
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'GridBlock
        '
        Me.GridBlock.AllowUserToAddRows = False
        Me.GridBlock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridBlock.Location = New System.Drawing.Point(43, 36)
        Me.GridBlock.Name = "GridBlock"
        Me.GridBlock.ReadOnly = True
        Me.GridBlock.RowHeadersVisible = False
        Me.GridBlock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridBlock.Size = New System.Drawing.Size(173, 301)
        Me.GridBlock.TabIndex = 27
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.ImageIndex = 0
        Me.ButtonUpdate.ImageList = Me.ImageList1
        Me.ButtonUpdate.Location = New System.Drawing.Point(672, 337)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(80, 55)
        Me.ButtonUpdate.TabIndex = 26
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Green-Off.gif")
        Me.ImageList1.Images.SetKeyName(1, "Green-On.gif")
        Me.ImageList1.Images.SetKeyName(2, "Red-On.gif")
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(717, -3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(300, 40)
        Me.Label37.TabIndex = 22
        Me.Label37.Text = "Reservations Entry"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Frm_Reservation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkKhaki
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Reservation"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Enter Reservation"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageName.ResumeLayout(False)
        Me.TabPageName.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPageNewGuest.ResumeLayout(False)
        Me.TabPageNewGuest.PerformLayout()
        Me.TabPageRegularGuest.ResumeLayout(False)
        Me.TabPageRegularGuest.PerformLayout()
        Me.TabPageCompanyGuest.ResumeLayout(False)
        Me.TabPageCompanyGuest.PerformLayout()
        Me.TabPageArrival.ResumeLayout(False)
        Me.TabPageArrival.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageNoofRooms.ResumeLayout(False)
        Me.TabPageNoofRooms.PerformLayout()
        CType(Me.DGV22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAdvanceReceipt.ResumeLayout(False)
        Me.TabPageAdvanceReceipt.PerformLayout()
        Me.TabControlAdvance.ResumeLayout(False)
        Me.TabPageAdvance.ResumeLayout(False)
        Me.TabPageAdvance.PerformLayout()
        Me.TabControlAdvanceMode.ResumeLayout(False)
        Me.TabPageCash.ResumeLayout(False)
        Me.TabPageCash.PerformLayout()
        Me.TabPageCrCard.ResumeLayout(False)
        Me.TabPageCrCard.PerformLayout()
        Me.TabPageDDCH.ResumeLayout(False)
        Me.TabPageDDCH.PerformLayout()
        Me.TabPageGLAC.ResumeLayout(False)
        Me.TabPageGLAC.PerformLayout()
        Me.TabPageCrcardHold.ResumeLayout(False)
        Me.TabPageCrcardHold.PerformLayout()
        Me.TabPageRoomBlock.ResumeLayout(False)
        Me.TabPageRoomBlock.PerformLayout()
        Me.GroupBoxOTA.ResumeLayout(False)
        Me.GroupBoxOTA.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.GridBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
