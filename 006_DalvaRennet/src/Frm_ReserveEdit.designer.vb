Partial Class Frm_ReserveEdit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ReserveEdit))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageName = New System.Windows.Forms.TabPage()
        Me.Button1Next = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPageNewGuest = New System.Windows.Forms.TabPage()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TBNumberNGState = New JalroDex.PBTBList()
        Me.Label9 = New System.Windows.Forms.Label()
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
        Me.Label14 = New System.Windows.Forms.Label()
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBAutoBillAmt = New JalroDex.TBNUmber()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBExtraBed = New JalroDex.TBNUmber()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ComboBoxRentType = New System.Windows.Forms.ComboBox()
        Me.DGV22 = New System.Windows.Forms.DataGridView()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ComboBoxLT = New System.Windows.Forms.ComboBox()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonUpdateR = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.LabelWarning = New System.Windows.Forms.Label()
        Me.ComboBoxFoodPlan = New System.Windows.Forms.ComboBox()
        Me.ComboBoxRoomType = New System.Windows.Forms.ComboBox()
        Me.Button3Next = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TBFood = New JalroDex.TBNUmber()
        Me.TbNumberSC = New JalroDex.TBNUmber()
        Me.TbNumberDiscount = New JalroDex.TBNUmber()
        Me.TbNumberRent2 = New JalroDex.TBNUmber()
        Me.TbNumberRent1 = New JalroDex.TBNUmber()
        Me.TbNumberNOR = New JalroDex.TBNUmber()
        Me.TabPageAdvanceReceipt = New System.Windows.Forms.TabPage()
        Me.TbNumberMemo = New JalroDex.TBNUmber()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TBExtraBedCharges = New JalroDex.TBNUmber()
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
        Me.CrCardHolder = New JalroDex.TBNUmber()
        Me.CrCardType = New System.Windows.Forms.ComboBox()
        Me.CrCardNo = New System.Windows.Forms.MaskedTextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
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
        Me.TabPageRoomBlock = New System.Windows.Forms.TabPage()
        Me.CheckBoxOTACommission = New System.Windows.Forms.CheckBox()
        Me.GroupBoxOTA = New System.Windows.Forms.GroupBox()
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
        Me.LabelSelection = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.GridBlock = New System.Windows.Forms.DataGridView()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBTDSAmt = New JalroDex.TBNUmber()
        Me.TBTDSRate = New JalroDex.TBNUmber()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPageName.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPageNewGuest.SuspendLayout()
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
        CType(Me.GridBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(781, 467)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(95, 28)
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
        Me.TabControl1.Location = New System.Drawing.Point(3, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(874, 461)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 1
        '
        'TabPageName
        '
        Me.TabPageName.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.TabPageName.BackgroundImage = CType(resources.GetObject("TabPageName.BackgroundImage"), System.Drawing.Image)
        Me.TabPageName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageName.Controls.Add(Me.Button1Next)
        Me.TabPageName.Controls.Add(Me.TabControl2)
        Me.TabPageName.Location = New System.Drawing.Point(4, 49)
        Me.TabPageName.Name = "TabPageName"
        Me.TabPageName.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageName.Size = New System.Drawing.Size(866, 408)
        Me.TabPageName.TabIndex = 0
        Me.TabPageName.Text = "Nam,e & Address (F7)"
        '
        'Button1Next
        '
        Me.Button1Next.Location = New System.Drawing.Point(677, 372)
        Me.Button1Next.Name = "Button1Next"
        Me.Button1Next.Size = New System.Drawing.Size(75, 29)
        Me.Button1Next.TabIndex = 1
        Me.Button1Next.Text = "&Next"
        Me.Button1Next.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPageNewGuest)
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
        Me.TabPageNewGuest.Controls.Add(Me.Label77)
        Me.TabPageNewGuest.Controls.Add(Me.TBGSTIN)
        Me.TabPageNewGuest.Controls.Add(Me.Label13)
        Me.TabPageNewGuest.Controls.Add(Me.ListBox1)
        Me.TabPageNewGuest.Controls.Add(Me.TBNumberNGState)
        Me.TabPageNewGuest.Controls.Add(Me.Label9)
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
        Me.TabPageNewGuest.Controls.Add(Me.Label14)
        Me.TabPageNewGuest.Location = New System.Drawing.Point(4, 39)
        Me.TabPageNewGuest.Name = "TabPageNewGuest"
        Me.TabPageNewGuest.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNewGuest.Size = New System.Drawing.Size(657, 356)
        Me.TabPageNewGuest.TabIndex = 0
        Me.TabPageNewGuest.Text = "New Guest (F5)"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Location = New System.Drawing.Point(96, 333)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(93, 17)
        Me.Label77.TabIndex = 98
        Me.Label77.Text = "GSTIN"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBGSTIN
        '
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(195, 331)
        Me.TBGSTIN.MaxLength = 15
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(237, 20)
        Me.TBGSTIN.TabIndex = 97
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.BothUpperLower
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(6, 267)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(183, 36)
        Me.Label13.TabIndex = 95
        Me.Label13.Text = "Phone Number of Booking Person"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListBox1
        '
        Me.ListBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(445, 78)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(199, 238)
        Me.ListBox1.TabIndex = 21
        '
        'TBNumberNGState
        '
        Me.TBNumberNGState.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TBNumberNGState.CNSTR = Nothing
        Me.TBNumberNGState.DPMember = Nothing
        Me.TBNumberNGState.ListItemsCount = 0
        Me.TBNumberNGState.Location = New System.Drawing.Point(195, 196)
        Me.TBNumberNGState.LSTWords = Me.ListBox1
        Me.TBNumberNGState.Name = "TBNumberNGState"
        Me.TBNumberNGState.SHLSTBOX = True
        Me.TBNumberNGState.Size = New System.Drawing.Size(233, 23)
        Me.TBNumberNGState.SQL = Nothing
        Me.TBNumberNGState.TabIndex = 20
        Me.TBNumberNGState.VALMember = Nothing
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(96, 303)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 17)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "EMail Address"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(96, 250)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 17)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Phone Number"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(96, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "PIN"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(96, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 17)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "State"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(96, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "City"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(96, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Address"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(96, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbNumberNGEMail
        '
        Me.TbNumberNGEMail.DecLen = CType(0, Short)
        Me.TbNumberNGEMail.Location = New System.Drawing.Point(195, 302)
        Me.TbNumberNGEMail.MaxLength = 200
        Me.TbNumberNGEMail.Name = "TbNumberNGEMail"
        Me.TbNumberNGEMail.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberNGEMail.Onchanged = False
        Me.TbNumberNGEMail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGEMail.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGEMail.TabIndex = 11
        Me.TbNumberNGEMail.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberNGFax
        '
        Me.TbNumberNGFax.DecLen = CType(0, Short)
        Me.TbNumberNGFax.Location = New System.Drawing.Point(195, 275)
        Me.TbNumberNGFax.MaxLength = 50
        Me.TbNumberNGFax.Name = "TbNumberNGFax"
        Me.TbNumberNGFax.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberNGFax.Onchanged = False
        Me.TbNumberNGFax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGFax.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGFax.TabIndex = 10
        Me.TbNumberNGFax.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberNGPhone
        '
        Me.TbNumberNGPhone.DecLen = CType(0, Short)
        Me.TbNumberNGPhone.Location = New System.Drawing.Point(195, 249)
        Me.TbNumberNGPhone.MaxLength = 50
        Me.TbNumberNGPhone.Name = "TbNumberNGPhone"
        Me.TbNumberNGPhone.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberNGPhone.Onchanged = False
        Me.TbNumberNGPhone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGPhone.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGPhone.TabIndex = 9
        Me.TbNumberNGPhone.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberNGPIN
        '
        Me.TbNumberNGPIN.DecLen = CType(0, Short)
        Me.TbNumberNGPIN.Location = New System.Drawing.Point(195, 223)
        Me.TbNumberNGPIN.MaxLength = 6
        Me.TbNumberNGPIN.Name = "TbNumberNGPIN"
        Me.TbNumberNGPIN.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberNGPIN.Onchanged = False
        Me.TbNumberNGPIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGPIN.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGPIN.TabIndex = 8
        Me.TbNumberNGPIN.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberNGCity
        '
        Me.TbNumberNGCity.DecLen = CType(0, Short)
        Me.TbNumberNGCity.Location = New System.Drawing.Point(195, 171)
        Me.TbNumberNGCity.MaxLength = 50
        Me.TbNumberNGCity.Name = "TbNumberNGCity"
        Me.TbNumberNGCity.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberNGCity.Onchanged = False
        Me.TbNumberNGCity.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGCity.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGCity.TabIndex = 6
        Me.TbNumberNGCity.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberNGadd3
        '
        Me.TbNumberNGadd3.DecLen = CType(0, Short)
        Me.TbNumberNGadd3.Location = New System.Drawing.Point(195, 145)
        Me.TbNumberNGadd3.MaxLength = 50
        Me.TbNumberNGadd3.Name = "TbNumberNGadd3"
        Me.TbNumberNGadd3.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberNGadd3.Onchanged = False
        Me.TbNumberNGadd3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGadd3.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGadd3.TabIndex = 5
        Me.TbNumberNGadd3.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberNGAdd2
        '
        Me.TbNumberNGAdd2.DecLen = CType(0, Short)
        Me.TbNumberNGAdd2.Location = New System.Drawing.Point(195, 119)
        Me.TbNumberNGAdd2.MaxLength = 50
        Me.TbNumberNGAdd2.Name = "TbNumberNGAdd2"
        Me.TbNumberNGAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberNGAdd2.Onchanged = False
        Me.TbNumberNGAdd2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGAdd2.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGAdd2.TabIndex = 4
        Me.TbNumberNGAdd2.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberNGAdd1
        '
        Me.TbNumberNGAdd1.DecLen = CType(0, Short)
        Me.TbNumberNGAdd1.Location = New System.Drawing.Point(195, 93)
        Me.TbNumberNGAdd1.MaxLength = 50
        Me.TbNumberNGAdd1.Name = "TbNumberNGAdd1"
        Me.TbNumberNGAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberNGAdd1.Onchanged = False
        Me.TbNumberNGAdd1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGAdd1.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGAdd1.TabIndex = 3
        Me.TbNumberNGAdd1.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberNGName
        '
        Me.TbNumberNGName.DecLen = CType(0, Short)
        Me.TbNumberNGName.Location = New System.Drawing.Point(195, 67)
        Me.TbNumberNGName.MaxLength = 50
        Me.TbNumberNGName.Name = "TbNumberNGName"
        Me.TbNumberNGName.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberNGName.Onchanged = False
        Me.TbNumberNGName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGName.Size = New System.Drawing.Size(237, 20)
        Me.TbNumberNGName.TabIndex = 2
        Me.TbNumberNGName.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(505, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "New Guest"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ComboBoxNGAddress
        '
        Me.ComboBoxNGAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxNGAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxNGAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNGAddress.FormattingEnabled = True
        Me.ComboBoxNGAddress.Location = New System.Drawing.Point(195, 40)
        Me.ComboBoxNGAddress.Name = "ComboBoxNGAddress"
        Me.ComboBoxNGAddress.Size = New System.Drawing.Size(66, 21)
        Me.ComboBoxNGAddress.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(438, 302)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(174, 41)
        Me.Label14.TabIndex = 96
        Me.Label14.Text = "Seperate the email addresses " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with COMMA"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.TabPageArrival.Size = New System.Drawing.Size(866, 408)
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
        Me.TbNumberPickUpFlightno.Location = New System.Drawing.Point(89, 76)
        Me.TbNumberPickUpFlightno.Name = "TbNumberPickUpFlightno"
        Me.TbNumberPickUpFlightno.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberPickUpFlightno.Onchanged = False
        Me.TbNumberPickUpFlightno.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberPickUpFlightno.Size = New System.Drawing.Size(213, 20)
        Me.TbNumberPickUpFlightno.TabIndex = 20
        Me.TbNumberPickUpFlightno.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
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
        Me.ComboBoxPickup.Location = New System.Drawing.Point(253, 47)
        Me.ComboBoxPickup.Name = "ComboBoxPickup"
        Me.ComboBoxPickup.Size = New System.Drawing.Size(205, 21)
        Me.ComboBoxPickup.TabIndex = 18
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(87, 47)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(160, 20)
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
        Me.TbNumberPickUp.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberPickUp.Onchanged = False
        Me.TbNumberPickUp.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberPickUp.Size = New System.Drawing.Size(371, 20)
        Me.TbNumberPickUp.TabIndex = 15
        Me.TbNumberPickUp.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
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
        Me.CheckBoxPickUp.Size = New System.Drawing.Size(110, 17)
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
        Me.ComboBoxHours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxHours.FormattingEnabled = True
        Me.ComboBoxHours.Location = New System.Drawing.Point(141, 127)
        Me.ComboBoxHours.Name = "ComboBoxHours"
        Me.ComboBoxHours.Size = New System.Drawing.Size(76, 21)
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Narrow", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV21.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV21.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Narrow", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV21.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV21.Location = New System.Drawing.Point(453, 6)
        Me.DGV21.Name = "DGV21"
        Me.DGV21.ReadOnly = True
        Me.DGV21.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.DGV21.RowsDefaultCellStyle = DataGridViewCellStyle4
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
        Me.TbNumberBookedBy.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberBookedBy.Onchanged = False
        Me.TbNumberBookedBy.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberBookedBy.Size = New System.Drawing.Size(412, 122)
        Me.TbNumberBookedBy.TabIndex = 19
        Me.TbNumberBookedBy.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberDays
        '
        Me.TbNumberDays.DecLen = CType(0, Short)
        Me.TbNumberDays.Location = New System.Drawing.Point(33, 95)
        Me.TbNumberDays.Name = "TbNumberDays"
        Me.TbNumberDays.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberDays.Onchanged = False
        Me.TbNumberDays.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberDays.Size = New System.Drawing.Size(61, 20)
        Me.TbNumberDays.TabIndex = 15
        Me.TbNumberDays.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TabPageNoofRooms
        '
        Me.TabPageNoofRooms.BackColor = System.Drawing.Color.Yellow
        Me.TabPageNoofRooms.Controls.Add(Me.Label10)
        Me.TabPageNoofRooms.Controls.Add(Me.TBAutoBillAmt)
        Me.TabPageNoofRooms.Controls.Add(Me.Label8)
        Me.TabPageNoofRooms.Controls.Add(Me.TBExtraBed)
        Me.TabPageNoofRooms.Controls.Add(Me.ButtonDelete)
        Me.TabPageNoofRooms.Controls.Add(Me.Label66)
        Me.TabPageNoofRooms.Controls.Add(Me.ComboBoxRentType)
        Me.TabPageNoofRooms.Controls.Add(Me.DGV22)
        Me.TabPageNoofRooms.Controls.Add(Me.Label57)
        Me.TabPageNoofRooms.Controls.Add(Me.Label55)
        Me.TabPageNoofRooms.Controls.Add(Me.ComboBoxLT)
        Me.TabPageNoofRooms.Controls.Add(Me.ButtonCancel)
        Me.TabPageNoofRooms.Controls.Add(Me.ButtonUpdateR)
        Me.TabPageNoofRooms.Controls.Add(Me.ButtonEdit)
        Me.TabPageNoofRooms.Controls.Add(Me.ButtonNew)
        Me.TabPageNoofRooms.Controls.Add(Me.LabelWarning)
        Me.TabPageNoofRooms.Controls.Add(Me.ComboBoxFoodPlan)
        Me.TabPageNoofRooms.Controls.Add(Me.ComboBoxRoomType)
        Me.TabPageNoofRooms.Controls.Add(Me.Button3Next)
        Me.TabPageNoofRooms.Controls.Add(Me.DGV1)
        Me.TabPageNoofRooms.Controls.Add(Me.Label64)
        Me.TabPageNoofRooms.Controls.Add(Me.Label60)
        Me.TabPageNoofRooms.Controls.Add(Me.Label59)
        Me.TabPageNoofRooms.Controls.Add(Me.Label61)
        Me.TabPageNoofRooms.Controls.Add(Me.Label62)
        Me.TabPageNoofRooms.Controls.Add(Me.Label63)
        Me.TabPageNoofRooms.Controls.Add(Me.Label58)
        Me.TabPageNoofRooms.Controls.Add(Me.TBFood)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberSC)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberDiscount)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberRent2)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberRent1)
        Me.TabPageNoofRooms.Controls.Add(Me.TbNumberNOR)
        Me.TabPageNoofRooms.Location = New System.Drawing.Point(4, 49)
        Me.TabPageNoofRooms.Name = "TabPageNoofRooms"
        Me.TabPageNoofRooms.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNoofRooms.Size = New System.Drawing.Size(866, 408)
        Me.TabPageNoofRooms.TabIndex = 2
        Me.TabPageNoofRooms.Text = "No.of Rooms Required (F7)"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(757, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 17)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Auto Bill Amt"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBAutoBillAmt
        '
        Me.TBAutoBillAmt.DecLen = CType(0, Short)
        Me.TBAutoBillAmt.Enabled = False
        Me.TBAutoBillAmt.Location = New System.Drawing.Point(755, 200)
        Me.TBAutoBillAmt.MaxLength = 12
        Me.TBAutoBillAmt.Name = "TBAutoBillAmt"
        Me.TBAutoBillAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBAutoBillAmt.Onchanged = False
        Me.TBAutoBillAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAutoBillAmt.Size = New System.Drawing.Size(63, 20)
        Me.TBAutoBillAmt.TabIndex = 59
        Me.TBAutoBillAmt.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(691, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 17)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "ExtraBed"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBExtraBed
        '
        Me.TBExtraBed.DecLen = CType(0, Short)
        Me.TBExtraBed.Enabled = False
        Me.TBExtraBed.Location = New System.Drawing.Point(689, 199)
        Me.TBExtraBed.MaxLength = 12
        Me.TBExtraBed.Name = "TBExtraBed"
        Me.TBExtraBed.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBExtraBed.Onchanged = False
        Me.TBExtraBed.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBExtraBed.Size = New System.Drawing.Size(63, 20)
        Me.TBExtraBed.TabIndex = 57
        Me.TBExtraBed.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(401, 373)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(94, 26)
        Me.ButtonDelete.TabIndex = 56
        Me.ButtonDelete.Text = "&Delete Row"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(166, 8)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(68, 17)
        Me.Label66.TabIndex = 55
        Me.Label66.Text = "Rent Type"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxRentType
        '
        Me.ComboBoxRentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRentType.FormattingEnabled = True
        Me.ComboBoxRentType.Location = New System.Drawing.Point(240, 6)
        Me.ComboBoxRentType.Name = "ComboBoxRentType"
        Me.ComboBoxRentType.Size = New System.Drawing.Size(207, 21)
        Me.ComboBoxRentType.TabIndex = 54
        '
        'DGV22
        '
        Me.DGV22.AllowUserToAddRows = False
        Me.DGV22.AllowUserToResizeColumns = False
        Me.DGV22.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.DGV22.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial Narrow", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV22.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV22.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial Narrow", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV22.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGV22.Location = New System.Drawing.Point(538, 5)
        Me.DGV22.Name = "DGV22"
        Me.DGV22.ReadOnly = True
        Me.DGV22.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        Me.DGV22.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV22.RowTemplate.Height = 18
        Me.DGV22.Size = New System.Drawing.Size(299, 176)
        Me.DGV22.TabIndex = 42
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(146, 178)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(58, 17)
        Me.Label57.TabIndex = 44
        Me.Label57.Text = "Food Plan"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(6, 179)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(123, 17)
        Me.Label55.TabIndex = 43
        Me.Label55.Text = "Room Type"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxLT
        '
        Me.ComboBoxLT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxLT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxLT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLT.Enabled = False
        Me.ComboBoxLT.FormattingEnabled = True
        Me.ComboBoxLT.Items.AddRange(New Object() {"0-LT Extra", "1-LT Inclusive", "2-Tariff+OtherChgs"})
        Me.ComboBoxLT.Location = New System.Drawing.Point(565, 199)
        Me.ComboBoxLT.Name = "ComboBoxLT"
        Me.ComboBoxLT.Size = New System.Drawing.Size(62, 21)
        Me.ComboBoxLT.TabIndex = 41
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
        Me.LabelWarning.Location = New System.Drawing.Point(3, 18)
        Me.LabelWarning.Name = "LabelWarning"
        Me.LabelWarning.Size = New System.Drawing.Size(94, 145)
        Me.LabelWarning.TabIndex = 35
        Me.LabelWarning.Text = "Red Color indicates that you are booking for rooms more than the number of rooms a" & _
            "vailable on that room"
        Me.LabelWarning.Visible = False
        '
        'ComboBoxFoodPlan
        '
        Me.ComboBoxFoodPlan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxFoodPlan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFoodPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFoodPlan.Enabled = False
        Me.ComboBoxFoodPlan.FormattingEnabled = True
        Me.ComboBoxFoodPlan.Location = New System.Drawing.Point(149, 199)
        Me.ComboBoxFoodPlan.Name = "ComboBoxFoodPlan"
        Me.ComboBoxFoodPlan.Size = New System.Drawing.Size(100, 21)
        Me.ComboBoxFoodPlan.TabIndex = 27
        '
        'ComboBoxRoomType
        '
        Me.ComboBoxRoomType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxRoomType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRoomType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRoomType.Enabled = False
        Me.ComboBoxRoomType.FormattingEnabled = True
        Me.ComboBoxRoomType.Location = New System.Drawing.Point(6, 199)
        Me.ComboBoxRoomType.Name = "ComboBoxRoomType"
        Me.ComboBoxRoomType.Size = New System.Drawing.Size(143, 21)
        Me.ComboBoxRoomType.TabIndex = 26
        '
        'Button3Next
        '
        Me.Button3Next.Location = New System.Drawing.Point(759, 370)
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
        Me.DGV1.Location = New System.Drawing.Point(6, 226)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(831, 146)
        Me.DGV1.TabIndex = 0
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(629, 182)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(61, 17)
        Me.Label64.TabIndex = 51
        Me.Label64.Text = "Food Amt"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(375, 182)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(66, 17)
        Me.Label60.TabIndex = 47
        Me.Label60.Text = "Rent for Dbl"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(310, 182)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(79, 17)
        Me.Label59.TabIndex = 46
        Me.Label59.Text = "Rent for Single"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(435, 182)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(60, 17)
        Me.Label61.TabIndex = 48
        Me.Label61.Text = "Discount"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(498, 182)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(66, 17)
        Me.Label62.TabIndex = 49
        Me.Label62.Text = "Ser.Charges"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Arial Narrow", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(561, 182)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(66, 17)
        Me.Label63.TabIndex = 50
        Me.Label63.Text = "GST IN/EXclude"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(246, 170)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(77, 29)
        Me.Label58.TabIndex = 45
        Me.Label58.Text = "No.of Rooms Reqd."
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBFood
        '
        Me.TBFood.DecLen = CType(0, Short)
        Me.TBFood.Enabled = False
        Me.TBFood.Location = New System.Drawing.Point(627, 199)
        Me.TBFood.MaxLength = 12
        Me.TBFood.Name = "TBFood"
        Me.TBFood.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBFood.Onchanged = False
        Me.TBFood.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFood.Size = New System.Drawing.Size(63, 20)
        Me.TBFood.TabIndex = 34
        Me.TBFood.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberSC
        '
        Me.TbNumberSC.DecLen = CType(0, Short)
        Me.TbNumberSC.Enabled = False
        Me.TbNumberSC.Location = New System.Drawing.Point(501, 199)
        Me.TbNumberSC.MaxLength = 5
        Me.TbNumberSC.Name = "TbNumberSC"
        Me.TbNumberSC.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberSC.Onchanged = False
        Me.TbNumberSC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberSC.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberSC.TabIndex = 32
        Me.TbNumberSC.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberDiscount
        '
        Me.TbNumberDiscount.DecLen = CType(0, Short)
        Me.TbNumberDiscount.Enabled = False
        Me.TbNumberDiscount.Location = New System.Drawing.Point(438, 199)
        Me.TbNumberDiscount.MaxLength = 5
        Me.TbNumberDiscount.Name = "TbNumberDiscount"
        Me.TbNumberDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberDiscount.Onchanged = False
        Me.TbNumberDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberDiscount.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberDiscount.TabIndex = 31
        Me.TbNumberDiscount.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberRent2
        '
        Me.TbNumberRent2.DecLen = CType(0, Short)
        Me.TbNumberRent2.Enabled = False
        Me.TbNumberRent2.Location = New System.Drawing.Point(375, 199)
        Me.TbNumberRent2.MaxLength = 12
        Me.TbNumberRent2.Name = "TbNumberRent2"
        Me.TbNumberRent2.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberRent2.Onchanged = False
        Me.TbNumberRent2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberRent2.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberRent2.TabIndex = 30
        Me.TbNumberRent2.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberRent1
        '
        Me.TbNumberRent1.DecLen = CType(0, Short)
        Me.TbNumberRent1.Enabled = False
        Me.TbNumberRent1.Location = New System.Drawing.Point(312, 199)
        Me.TbNumberRent1.MaxLength = 12
        Me.TbNumberRent1.Name = "TbNumberRent1"
        Me.TbNumberRent1.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberRent1.Onchanged = False
        Me.TbNumberRent1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberRent1.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberRent1.TabIndex = 29
        Me.TbNumberRent1.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberNOR
        '
        Me.TbNumberNOR.DecLen = CType(0, Short)
        Me.TbNumberNOR.Enabled = False
        Me.TbNumberNOR.Location = New System.Drawing.Point(249, 199)
        Me.TbNumberNOR.MaxLength = 2
        Me.TbNumberNOR.Name = "TbNumberNOR"
        Me.TbNumberNOR.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberNOR.Onchanged = False
        Me.TbNumberNOR.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNOR.Size = New System.Drawing.Size(63, 20)
        Me.TbNumberNOR.TabIndex = 28
        Me.TbNumberNOR.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TabPageAdvanceReceipt
        '
        Me.TabPageAdvanceReceipt.BackColor = System.Drawing.Color.MistyRose
        Me.TabPageAdvanceReceipt.Controls.Add(Me.TbNumberMemo)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.Label74)
        Me.TabPageAdvanceReceipt.Controls.Add(Me.TBExtraBedCharges)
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
        Me.TabPageAdvanceReceipt.Location = New System.Drawing.Point(4, 49)
        Me.TabPageAdvanceReceipt.Name = "TabPageAdvanceReceipt"
        Me.TabPageAdvanceReceipt.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAdvanceReceipt.Size = New System.Drawing.Size(866, 408)
        Me.TabPageAdvanceReceipt.TabIndex = 3
        Me.TabPageAdvanceReceipt.Text = "Advance Receipt, Tentative etc. (F7)"
        '
        'TbNumberMemo
        '
        Me.TbNumberMemo.DecLen = CType(0, Short)
        Me.TbNumberMemo.Location = New System.Drawing.Point(252, 312)
        Me.TbNumberMemo.MaxLength = 400
        Me.TbNumberMemo.Multiline = True
        Me.TbNumberMemo.Name = "TbNumberMemo"
        Me.TbNumberMemo.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberMemo.Onchanged = False
        Me.TbNumberMemo.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberMemo.Size = New System.Drawing.Size(412, 67)
        Me.TbNumberMemo.TabIndex = 4
        Me.TbNumberMemo.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Yellow
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.DarkRed
        Me.Label74.Location = New System.Drawing.Point(402, 3)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(357, 123)
        Me.Label74.TabIndex = 39
        Me.Label74.Text = resources.GetString("Label74.Text")
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBExtraBedCharges
        '
        Me.TBExtraBedCharges.DecLen = CType(0, Short)
        Me.TBExtraBedCharges.Location = New System.Drawing.Point(544, 172)
        Me.TBExtraBedCharges.Name = "TBExtraBedCharges"
        Me.TBExtraBedCharges.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBExtraBedCharges.Onchanged = False
        Me.TBExtraBedCharges.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBExtraBedCharges.Size = New System.Drawing.Size(95, 20)
        Me.TBExtraBedCharges.TabIndex = 38
        Me.TBExtraBedCharges.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        Me.TBExtraBedCharges.Visible = False
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(404, 158)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(107, 43)
        Me.Label73.TabIndex = 37
        Me.Label73.Text = "Charged for Each Extra Bed"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label73.Visible = False
        '
        'TBExtraBeds
        '
        Me.TBExtraBeds.DecLen = CType(0, Short)
        Me.TBExtraBeds.Location = New System.Drawing.Point(544, 138)
        Me.TBExtraBeds.Name = "TBExtraBeds"
        Me.TBExtraBeds.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBExtraBeds.Onchanged = False
        Me.TBExtraBeds.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBExtraBeds.Size = New System.Drawing.Size(95, 20)
        Me.TBExtraBeds.TabIndex = 36
        Me.TBExtraBeds.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        Me.TBExtraBeds.Visible = False
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(455, 141)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(72, 17)
        Me.Label72.TabIndex = 35
        Me.Label72.Text = "Extra Beds"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label72.Visible = False
        '
        'LBL_Days
        '
        Me.LBL_Days.Location = New System.Drawing.Point(42, 37)
        Me.LBL_Days.Name = "LBL_Days"
        Me.LBL_Days.Size = New System.Drawing.Size(123, 17)
        Me.LBL_Days.TabIndex = 29
        Me.LBL_Days.Text = "Arrival Date && Time"
        Me.LBL_Days.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Date
        '
        Me.LBL_Date.Location = New System.Drawing.Point(42, 20)
        Me.LBL_Date.Name = "LBL_Date"
        Me.LBL_Date.Size = New System.Drawing.Size(123, 17)
        Me.LBL_Date.TabIndex = 28
        Me.LBL_Date.Text = "Arrival Date && Time"
        Me.LBL_Date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Name
        '
        Me.LBL_Name.Location = New System.Drawing.Point(42, 3)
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
        Me.Label39.Location = New System.Drawing.Point(160, 293)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(510, 20)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "Reservation Memorundum (Will be poped up at the time of Check-In and Check-Out - " & _
            "Max 200 Characters)"
        '
        'DTTent
        '
        Me.DTTent.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DTTent.Enabled = False
        Me.DTTent.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTTent.Location = New System.Drawing.Point(544, 259)
        Me.DTTent.Name = "DTTent"
        Me.DTTent.Size = New System.Drawing.Size(147, 20)
        Me.DTTent.TabIndex = 3
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(541, 226)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(152, 30)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "Tentative Reservation to be kept alive upto"
        '
        'Chk_Tent
        '
        Me.Chk_Tent.AutoSize = True
        Me.Chk_Tent.Location = New System.Drawing.Point(544, 206)
        Me.Chk_Tent.Name = "Chk_Tent"
        Me.Chk_Tent.Size = New System.Drawing.Size(126, 17)
        Me.Chk_Tent.TabIndex = 1
        Me.Chk_Tent.Text = "Is tentative Booking?"
        Me.Chk_Tent.UseVisualStyleBackColor = True
        '
        'TabControlAdvance
        '
        Me.TabControlAdvance.Controls.Add(Me.TabPageAdvance)
        Me.TabControlAdvance.Controls.Add(Me.TabPageCrcardHold)
        Me.TabControlAdvance.ItemSize = New System.Drawing.Size(150, 25)
        Me.TabControlAdvance.Location = New System.Drawing.Point(45, 57)
        Me.TabControlAdvance.Name = "TabControlAdvance"
        Me.TabControlAdvance.SelectedIndex = 0
        Me.TabControlAdvance.Size = New System.Drawing.Size(352, 233)
        Me.TabControlAdvance.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControlAdvance.TabIndex = 0
        Me.TabControlAdvance.Visible = False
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
        Me.Label41.Size = New System.Drawing.Size(99, 13)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "Advance Received"
        '
        'TbNumberAdvance
        '
        Me.TbNumberAdvance.DecLen = CType(2, Short)
        Me.TbNumberAdvance.Location = New System.Drawing.Point(181, 14)
        Me.TbNumberAdvance.Name = "TbNumberAdvance"
        Me.TbNumberAdvance.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberAdvance.Onchanged = False
        Me.TbNumberAdvance.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberAdvance.Size = New System.Drawing.Size(87, 20)
        Me.TbNumberAdvance.TabIndex = 1
        Me.TbNumberAdvance.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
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
        Me.TabPageCrCard.Controls.Add(Me.CrCardHolder)
        Me.TabPageCrCard.Controls.Add(Me.CrCardType)
        Me.TabPageCrCard.Controls.Add(Me.CrCardNo)
        Me.TabPageCrCard.Controls.Add(Me.Label42)
        Me.TabPageCrCard.Controls.Add(Me.Label43)
        Me.TabPageCrCard.Controls.Add(Me.Label44)
        Me.TabPageCrCard.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCrCard.Name = "TabPageCrCard"
        Me.TabPageCrCard.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCrCard.Size = New System.Drawing.Size(319, 128)
        Me.TabPageCrCard.TabIndex = 1
        Me.TabPageCrCard.Text = "Cr.Card (F9)"
        '
        'CrCardHolder
        '
        Me.CrCardHolder.DecLen = CType(0, Short)
        Me.CrCardHolder.Location = New System.Drawing.Point(110, 61)
        Me.CrCardHolder.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CrCardHolder.Name = "CrCardHolder"
        Me.CrCardHolder.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.CrCardHolder.Onchanged = False
        Me.CrCardHolder.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.CrCardHolder.Size = New System.Drawing.Size(186, 20)
        Me.CrCardHolder.TabIndex = 14
        Me.CrCardHolder.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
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
        Me.CrCardType.Size = New System.Drawing.Size(188, 21)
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
        Me.Label42.Size = New System.Drawing.Size(57, 13)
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
        Me.Label43.Size = New System.Drawing.Size(63, 13)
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
        Me.Label44.Size = New System.Drawing.Size(69, 13)
        Me.Label44.TabIndex = 16
        Me.Label44.Text = "Card Number"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Label45.Size = New System.Drawing.Size(72, 13)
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
        Me.Label46.Size = New System.Drawing.Size(72, 13)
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
        Me.Label47.Size = New System.Drawing.Size(88, 13)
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
        Me.TbDrawer.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbDrawer.Onchanged = False
        Me.TbDrawer.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbDrawer.Size = New System.Drawing.Size(177, 20)
        Me.TbDrawer.TabIndex = 19
        Me.TbDrawer.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbChequeBank
        '
        Me.TbChequeBank.BackColor = System.Drawing.Color.White
        Me.TbChequeBank.DecLen = CType(0, Short)
        Me.TbChequeBank.Location = New System.Drawing.Point(127, 54)
        Me.TbChequeBank.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbChequeBank.MaxLength = 50
        Me.TbChequeBank.Name = "TbChequeBank"
        Me.TbChequeBank.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbChequeBank.Onchanged = False
        Me.TbChequeBank.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbChequeBank.Size = New System.Drawing.Size(177, 20)
        Me.TbChequeBank.TabIndex = 18
        Me.TbChequeBank.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbChqNumber
        '
        Me.TbChqNumber.BackColor = System.Drawing.Color.White
        Me.TbChqNumber.DecLen = CType(6, Short)
        Me.TbChqNumber.Location = New System.Drawing.Point(127, 26)
        Me.TbChqNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbChqNumber.MaxLength = 6
        Me.TbChqNumber.Name = "TbChqNumber"
        Me.TbChqNumber.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbChqNumber.Onchanged = False
        Me.TbChqNumber.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbChqNumber.Size = New System.Drawing.Size(177, 20)
        Me.TbChqNumber.TabIndex = 16
        Me.TbChqNumber.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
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
        Me.TbGLACTEXT.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbGLACTEXT.Onchanged = False
        Me.TbGLACTEXT.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbGLACTEXT.Size = New System.Drawing.Size(276, 20)
        Me.TbGLACTEXT.TabIndex = 16
        Me.TbGLACTEXT.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(23, 36)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(115, 13)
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
        Me.ComboBoxGL.Size = New System.Drawing.Size(279, 21)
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
        Me.ComboBoxHoldBank.Size = New System.Drawing.Size(118, 21)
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
        Me.TbNumberHoldRef.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberHoldRef.Onchanged = False
        Me.TbNumberHoldRef.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberHoldRef.Size = New System.Drawing.Size(183, 20)
        Me.TbNumberHoldRef.TabIndex = 22
        Me.TbNumberHoldRef.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberHoldHolderName
        '
        Me.TbNumberHoldHolderName.BackColor = System.Drawing.Color.White
        Me.TbNumberHoldHolderName.DecLen = CType(0, Short)
        Me.TbNumberHoldHolderName.Location = New System.Drawing.Point(132, 78)
        Me.TbNumberHoldHolderName.MaxLength = 50
        Me.TbNumberHoldHolderName.Name = "TbNumberHoldHolderName"
        Me.TbNumberHoldHolderName.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberHoldHolderName.Onchanged = False
        Me.TbNumberHoldHolderName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberHoldHolderName.Size = New System.Drawing.Size(183, 20)
        Me.TbNumberHoldHolderName.TabIndex = 20
        Me.TbNumberHoldHolderName.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TbNumberHoldAmount
        '
        Me.TbNumberHoldAmount.BackColor = System.Drawing.Color.White
        Me.TbNumberHoldAmount.DecLen = CType(2, Short)
        Me.TbNumberHoldAmount.Location = New System.Drawing.Point(132, 30)
        Me.TbNumberHoldAmount.MaxLength = 12
        Me.TbNumberHoldAmount.Name = "TbNumberHoldAmount"
        Me.TbNumberHoldAmount.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TbNumberHoldAmount.Onchanged = False
        Me.TbNumberHoldAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberHoldAmount.Size = New System.Drawing.Size(183, 20)
        Me.TbNumberHoldAmount.TabIndex = 1
        Me.TbNumberHoldAmount.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TabPageRoomBlock
        '
        Me.TabPageRoomBlock.BackColor = System.Drawing.Color.Lavender
        Me.TabPageRoomBlock.Controls.Add(Me.CheckBoxOTACommission)
        Me.TabPageRoomBlock.Controls.Add(Me.GroupBoxOTA)
        Me.TabPageRoomBlock.Controls.Add(Me.TBStaahID)
        Me.TabPageRoomBlock.Controls.Add(Me.Label76)
        Me.TabPageRoomBlock.Controls.Add(Me.LabelSelection)
        Me.TabPageRoomBlock.Controls.Add(Me.LinkLabel2)
        Me.TabPageRoomBlock.Controls.Add(Me.CheckBox2)
        Me.TabPageRoomBlock.Controls.Add(Me.ListView1)
        Me.TabPageRoomBlock.Controls.Add(Me.GridBlock)
        Me.TabPageRoomBlock.Controls.Add(Me.ButtonUpdate)
        Me.TabPageRoomBlock.Location = New System.Drawing.Point(4, 49)
        Me.TabPageRoomBlock.Name = "TabPageRoomBlock"
        Me.TabPageRoomBlock.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRoomBlock.Size = New System.Drawing.Size(866, 408)
        Me.TabPageRoomBlock.TabIndex = 4
        Me.TabPageRoomBlock.Text = "Room Blocking (F7)"
        '
        'CheckBoxOTACommission
        '
        Me.CheckBoxOTACommission.AutoSize = True
        Me.CheckBoxOTACommission.Location = New System.Drawing.Point(43, 294)
        Me.CheckBoxOTACommission.Name = "CheckBoxOTACommission"
        Me.CheckBoxOTACommission.Size = New System.Drawing.Size(144, 17)
        Me.CheckBoxOTACommission.TabIndex = 97
        Me.CheckBoxOTACommission.Text = "OTA Commission Posting"
        Me.CheckBoxOTACommission.UseVisualStyleBackColor = True
        '
        'GroupBoxOTA
        '
        Me.GroupBoxOTA.BackColor = System.Drawing.Color.Khaki
        Me.GroupBoxOTA.Controls.Add(Me.Label11)
        Me.GroupBoxOTA.Controls.Add(Me.TBTDSAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBTDSRate)
        Me.GroupBoxOTA.Controls.Add(Me.Label12)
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
        Me.GroupBoxOTA.Location = New System.Drawing.Point(43, 317)
        Me.GroupBoxOTA.Name = "GroupBoxOTA"
        Me.GroupBoxOTA.Size = New System.Drawing.Size(343, 84)
        Me.GroupBoxOTA.TabIndex = 96
        Me.GroupBoxOTA.TabStop = False
        Me.GroupBoxOTA.Visible = False
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Location = New System.Drawing.Point(204, 45)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(43, 13)
        Me.Label80.TabIndex = 83
        Me.Label80.Text = "Amount"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Location = New System.Drawing.Point(204, 25)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(43, 13)
        Me.Label81.TabIndex = 82
        Me.Label81.Text = "Amount"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Location = New System.Drawing.Point(204, 8)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(43, 13)
        Me.Label82.TabIndex = 81
        Me.Label82.Text = "Amount"
        '
        'TBTCSAmt
        '
        Me.TBTCSAmt.DecLen = CType(2, Short)
        Me.TBTCSAmt.Location = New System.Drawing.Point(250, 45)
        Me.TBTCSAmt.Name = "TBTCSAmt"
        Me.TBTCSAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Deci
        Me.TBTCSAmt.Onchanged = False
        Me.TBTCSAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCSAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBTCSAmt.TabIndex = 80
        Me.TBTCSAmt.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBGSTAmt
        '
        Me.TBGSTAmt.DecLen = CType(2, Short)
        Me.TBGSTAmt.Location = New System.Drawing.Point(250, 25)
        Me.TBGSTAmt.Name = "TBGSTAmt"
        Me.TBGSTAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Deci
        Me.TBGSTAmt.Onchanged = False
        Me.TBGSTAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBGSTAmt.TabIndex = 79
        Me.TBGSTAmt.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBCommAmt
        '
        Me.TBCommAmt.DecLen = CType(2, Short)
        Me.TBCommAmt.Location = New System.Drawing.Point(250, 5)
        Me.TBCommAmt.Name = "TBCommAmt"
        Me.TBCommAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Deci
        Me.TBCommAmt.Onchanged = False
        Me.TBCommAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCommAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBCommAmt.TabIndex = 78
        Me.TBCommAmt.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBTCSRate
        '
        Me.TBTCSRate.DecLen = CType(2, Short)
        Me.TBTCSRate.Location = New System.Drawing.Point(130, 45)
        Me.TBTCSRate.Name = "TBTCSRate"
        Me.TBTCSRate.NumOnly = JalroDex.TBNUmber.Numonly1.Deci
        Me.TBTCSRate.Onchanged = False
        Me.TBTCSRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCSRate.Size = New System.Drawing.Size(63, 20)
        Me.TBTCSRate.TabIndex = 77
        Me.TBTCSRate.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBGSTRate
        '
        Me.TBGSTRate.DecLen = CType(2, Short)
        Me.TBGSTRate.Location = New System.Drawing.Point(130, 25)
        Me.TBGSTRate.Name = "TBGSTRate"
        Me.TBGSTRate.NumOnly = JalroDex.TBNUmber.Numonly1.Deci
        Me.TBGSTRate.Onchanged = False
        Me.TBGSTRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTRate.Size = New System.Drawing.Size(63, 20)
        Me.TBGSTRate.TabIndex = 76
        Me.TBGSTRate.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBCommRate
        '
        Me.TBCommRate.DecLen = CType(2, Short)
        Me.TBCommRate.Location = New System.Drawing.Point(130, 5)
        Me.TBCommRate.Name = "TBCommRate"
        Me.TBCommRate.NumOnly = JalroDex.TBNUmber.Numonly1.Deci
        Me.TBCommRate.Onchanged = False
        Me.TBCommRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCommRate.Size = New System.Drawing.Size(63, 20)
        Me.TBCommRate.TabIndex = 75
        Me.TBCommRate.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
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
        Me.TBStaahID.Location = New System.Drawing.Point(577, 278)
        Me.TBStaahID.Name = "TBStaahID"
        Me.TBStaahID.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBStaahID.Onchanged = False
        Me.TBStaahID.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBStaahID.Size = New System.Drawing.Size(175, 20)
        Me.TBStaahID.TabIndex = 95
        Me.TBStaahID.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.DarkRed
        Me.Label76.Location = New System.Drawing.Point(578, 261)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(101, 13)
        Me.Label76.TabIndex = 94
        Me.Label76.Text = "Voucher No. (if any)"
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
        Me.LinkLabel2.Location = New System.Drawing.Point(356, 271)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(94, 13)
        Me.LinkLabel2.TabIndex = 30
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Auto Select (FIFO)"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(229, 271)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(121, 17)
        Me.CheckBox2.TabIndex = 29
        Me.CheckBox2.Text = "Check/UnCheck All"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Location = New System.Drawing.Point(229, 3)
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
        Me.GridBlock.Location = New System.Drawing.Point(43, 4)
        Me.GridBlock.Name = "GridBlock"
        Me.GridBlock.ReadOnly = True
        Me.GridBlock.RowHeadersVisible = False
        Me.GridBlock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridBlock.Size = New System.Drawing.Size(173, 284)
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
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(204, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "Amount"
        '
        'TBTDSAmt
        '
        Me.TBTDSAmt.DecLen = CType(2, Short)
        Me.TBTDSAmt.Location = New System.Drawing.Point(250, 64)
        Me.TBTDSAmt.Name = "TBTDSAmt"
        Me.TBTDSAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Deci
        Me.TBTDSAmt.Onchanged = False
        Me.TBTDSAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTDSAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBTDSAmt.TabIndex = 86
        Me.TBTDSAmt.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBTDSRate
        '
        Me.TBTDSRate.DecLen = CType(2, Short)
        Me.TBTDSRate.Location = New System.Drawing.Point(130, 64)
        Me.TBTDSRate.Name = "TBTDSRate"
        Me.TBTDSRate.NumOnly = JalroDex.TBNUmber.Numonly1.Deci
        Me.TBTDSRate.Onchanged = False
        Me.TBTDSRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTDSRate.Size = New System.Drawing.Size(63, 20)
        Me.TBTDSRate.TabIndex = 85
        Me.TBTDSRate.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(5, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 13)
        Me.Label12.TabIndex = 84
        Me.Label12.Text = "TDS on Commission %"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_ReserveEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(889, 502)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ReserveEdit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Reservations"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageName.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPageNewGuest.ResumeLayout(False)
        Me.TabPageNewGuest.PerformLayout()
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
        CType(Me.GridBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
