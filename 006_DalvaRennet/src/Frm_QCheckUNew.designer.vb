Partial Class Frm_QCheckUNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_QCheckUNew))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageGuestName = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CBDOB = New System.Windows.Forms.CheckBox()
        Me.CBDOM = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.DTPDOM = New System.Windows.Forms.DateTimePicker()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.DTPDOB = New System.Windows.Forms.DateTimePicker()
        Me.TbNumberVehicleNumber = New JalroDex.TBNUmber()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TbNumberIDProofNumber = New JalroDex.TBNUmber()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.ComboBoxIDType = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ButtonNGNext1 = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPageNewGuest = New System.Windows.Forms.TabPage()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TBNumberNGState = New JalroDex.PBTBList()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxNGAddress = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TbNumberNGEmail = New JalroDex.TBNUmber()
        Me.TbNumberNGFax = New JalroDex.TBNUmber()
        Me.TbNumberNGPhone = New JalroDex.TBNUmber()
        Me.TbNumberNGPIN = New JalroDex.TBNUmber()
        Me.TbNumberNGCity = New JalroDex.TBNUmber()
        Me.TbNumberNGAdd3 = New JalroDex.TBNUmber()
        Me.TbNumberNGAdd2 = New JalroDex.TBNUmber()
        Me.TbNumberNGAdd1 = New JalroDex.TBNUmber()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TbNumberNGName = New JalroDex.TBNUmber()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.PbList1 = New JalroDex.PBTBList()
        Me.TabPageRegularGuest = New System.Windows.Forms.TabPage()
        Me.LabelAddress = New System.Windows.Forms.Label()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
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
        Me.Label23 = New System.Windows.Forms.Label()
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
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LabelMKTMGR = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.CBADDCareOf = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.PbtbListCGState = New JalroDex.PBTBList()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ButtonCGCompanyNameRefresh = New System.Windows.Forms.Button()
        Me.ComboBoxCGCompanyName = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBoxCGAddress = New System.Windows.Forms.ComboBox()
        Me.TbNumberCGEmail = New JalroDex.TBNUmber()
        Me.TbNumberCGFax = New JalroDex.TBNUmber()
        Me.TbNumberCGPhone = New JalroDex.TBNUmber()
        Me.TbNumberCGPin = New JalroDex.TBNUmber()
        Me.TbNumberCGCity = New JalroDex.TBNUmber()
        Me.TbNumberCGAdd3 = New JalroDex.TBNUmber()
        Me.TbNumberCGAdd2 = New JalroDex.TBNUmber()
        Me.TbNumberCGAdd1 = New JalroDex.TBNUmber()
        Me.TbNumberCGName = New JalroDex.TBNUmber()
        Me.TabPageRentDiscount = New System.Windows.Forms.TabPage()
        Me.CheckBoxExpectedDepartureDate = New System.Windows.Forms.CheckBox()
        Me.TBEBC = New JalroDex.TBNUmber()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TBFood = New JalroDex.TBNUmber()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TBExtraBed = New JalroDex.TBNUmber()
        Me.LabelEBC = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxST = New System.Windows.Forms.CheckBox()
        Me.NREXST = New System.Windows.Forms.CheckBox()
        Me.CheckLT = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboBoxNationality = New System.Windows.Forms.ComboBox()
        Me.ComboBoxLT = New System.Windows.Forms.ComboBox()
        Me.ComboBoxRentType = New System.Windows.Forms.ComboBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LabelReservationInstructions = New System.Windows.Forms.Label()
        Me.Button2Next = New System.Windows.Forms.Button()
        Me.ListView1SplitOutlets = New System.Windows.Forms.ListView()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.DateTimePickerDepartureDate = New System.Windows.Forms.DateTimePicker()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.DateTimePickerArrivalDate = New System.Windows.Forms.DateTimePicker()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label2NettRent = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ComboBoxFoodPlan = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TbNumber2RegisterEntryNumber = New JalroDex.TBNUmber()
        Me.TbNumber2StayPeriodinDays = New JalroDex.TBNUmber()
        Me.TbNumber2Destination = New JalroDex.TBNUmber()
        Me.TbNumber2ArrivedFrom = New JalroDex.TBNUmber()
        Me.TbNumber2Discount = New JalroDex.TBNUmber()
        Me.TbNumber2SC = New JalroDex.TBNUmber()
        Me.TbNumber2Rent = New JalroDex.TBNUmber()
        Me.TbNumber2AddlFood = New JalroDex.TBNUmber()
        Me.TbNumber2Child = New JalroDex.TBNUmber()
        Me.TbNumber2Female = New JalroDex.TBNUmber()
        Me.TbNumber2Male = New JalroDex.TBNUmber()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.LabelNationalityFocus = New System.Windows.Forms.Label()
        Me.LabelLTVisible = New System.Windows.Forms.Label()
        Me.TabPageFinish = New System.Windows.Forms.TabPage()
        Me.CheckBoxOTACommission = New System.Windows.Forms.CheckBox()
        Me.GroupBoxOTA = New System.Windows.Forms.GroupBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TbTDSAmt = New JalroDex.TBNUmber()
        Me.TBTDSRate = New JalroDex.TBNUmber()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TBTCSAmt = New JalroDex.TBNUmber()
        Me.TBGSTAmt = New JalroDex.TBNUmber()
        Me.TBCommAmt = New JalroDex.TBNUmber()
        Me.TBTCSRate = New JalroDex.TBNUmber()
        Me.TBGSTRate = New JalroDex.TBNUmber()
        Me.TBCommRate = New JalroDex.TBNUmber()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.ComboBoxAutoBillItem = New System.Windows.Forms.ComboBox()
        Me.CheckBoxAutoBill = New System.Windows.Forms.CheckBox()
        Me.TbNumberAutoBillQuantity = New JalroDex.TBNUmber()
        Me.TbNumberAutoBillAmount = New JalroDex.TBNUmber()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CBMGR = New System.Windows.Forms.ComboBox()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPagePassportDetails = New System.Windows.Forms.TabPage()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.TabPageCoOccupants = New System.Windows.Forms.TabPage()
        Me.Grid1 = New JalroDex.MyDGV()
        Me.grid1rno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sex = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.age = New JalroDex.NumericDGVColumn()
        Me.Occupation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPageGroupDetails = New System.Windows.Forms.TabPage()
        Me.GGrid = New JalroDex.MyDGV()
        Me.RNOA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.male = New JalroDex.NumericDGVColumn()
        Me.Female = New JalroDex.NumericDGVColumn()
        Me.Child = New JalroDex.NumericDGVColumn()
        Me.GRNO = New JalroDex.NumericDGVColumn()
        Me.Rent = New JalroDex.NumericDGVColumn()
        Me.Nett = New JalroDex.NumericDGVColumn()
        Me.ExtraBed = New JalroDex.NumericDGVColumn()
        Me.Food = New JalroDex.NumericDGVColumn()
        Me.ORGRENT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelPackPax = New System.Windows.Forms.Label()
        Me.LabelPackageDays = New System.Windows.Forms.Label()
        Me.ButtonPack = New System.Windows.Forms.Button()
        Me.TbNumberFoodCost = New JalroDex.TBNUmber()
        Me.TbNumberPackAmount = New JalroDex.TBNUmber()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.CheckBoxIsPackage = New System.Windows.Forms.CheckBox()
        Me.ButtonFinish = New System.Windows.Forms.Button()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TbNumberTravelAgentVoucher = New JalroDex.TBNUmber()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.LabelRoomNo = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1.SuspendLayout()
        Me.TabPageGuestName.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPageNewGuest.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPageRegularGuest.SuspendLayout()
        Me.TabPageCompanyGuest.SuspendLayout()
        Me.TabPageRentDiscount.SuspendLayout()
        Me.TabPageFinish.SuspendLayout()
        Me.GroupBoxOTA.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPagePassportDetails.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCoOccupants.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageGroupDetails.SuspendLayout()
        CType(Me.GGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageGuestName)
        Me.TabControl1.Controls.Add(Me.TabPageRentDiscount)
        Me.TabControl1.Controls.Add(Me.TabPageFinish)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.ItemSize = New System.Drawing.Size(180, 30)
        Me.TabControl1.Location = New System.Drawing.Point(8, 33)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(722, 473)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPageGuestName
        '
        Me.TabPageGuestName.BackColor = System.Drawing.Color.Pink
        Me.TabPageGuestName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageGuestName.Controls.Add(Me.GroupBox2)
        Me.TabPageGuestName.Controls.Add(Me.TbNumberVehicleNumber)
        Me.TabPageGuestName.Controls.Add(Me.Label65)
        Me.TabPageGuestName.Controls.Add(Me.TbNumberIDProofNumber)
        Me.TabPageGuestName.Controls.Add(Me.Label64)
        Me.TabPageGuestName.Controls.Add(Me.ComboBoxIDType)
        Me.TabPageGuestName.Controls.Add(Me.Label63)
        Me.TabPageGuestName.Controls.Add(Me.ButtonNGNext1)
        Me.TabPageGuestName.Controls.Add(Me.TabControl2)
        Me.TabPageGuestName.Location = New System.Drawing.Point(4, 34)
        Me.TabPageGuestName.Name = "TabPageGuestName"
        Me.TabPageGuestName.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGuestName.Size = New System.Drawing.Size(714, 435)
        Me.TabPageGuestName.TabIndex = 0
        Me.TabPageGuestName.Text = "Guest Name & Address"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CBDOB)
        Me.GroupBox2.Controls.Add(Me.CBDOM)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.DTPDOM)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.DTPDOB)
        Me.GroupBox2.Location = New System.Drawing.Point(534, 197)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(166, 128)
        Me.GroupBox2.TabIndex = 90
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'CBDOB
        '
        Me.CBDOB.AutoSize = True
        Me.CBDOB.Location = New System.Drawing.Point(51, 28)
        Me.CBDOB.Name = "CBDOB"
        Me.CBDOB.Size = New System.Drawing.Size(15, 14)
        Me.CBDOB.TabIndex = 5
        Me.CBDOB.UseVisualStyleBackColor = True
        '
        'CBDOM
        '
        Me.CBDOM.AutoSize = True
        Me.CBDOM.Location = New System.Drawing.Point(51, 71)
        Me.CBDOM.Name = "CBDOM"
        Me.CBDOM.Size = New System.Drawing.Size(15, 14)
        Me.CBDOM.TabIndex = 4
        Me.CBDOM.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(72, 71)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 13)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Date of Wedding"
        '
        'DTPDOM
        '
        Me.DTPDOM.CustomFormat = "dd MMM"
        Me.DTPDOM.Enabled = False
        Me.DTPDOM.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDOM.Location = New System.Drawing.Point(99, 91)
        Me.DTPDOM.Name = "DTPDOM"
        Me.DTPDOM.Size = New System.Drawing.Size(61, 20)
        Me.DTPDOM.TabIndex = 2
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(94, 28)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(66, 13)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "Date of Birth"
        '
        'DTPDOB
        '
        Me.DTPDOB.CustomFormat = "dd MMM"
        Me.DTPDOB.Enabled = False
        Me.DTPDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDOB.Location = New System.Drawing.Point(99, 44)
        Me.DTPDOB.Name = "DTPDOB"
        Me.DTPDOB.Size = New System.Drawing.Size(61, 20)
        Me.DTPDOB.TabIndex = 0
        '
        'TbNumberVehicleNumber
        '
        Me.TbNumberVehicleNumber.DecLen = CType(0, Short)
        Me.TbNumberVehicleNumber.Location = New System.Drawing.Point(531, 158)
        Me.TbNumberVehicleNumber.MaxLength = 50
        Me.TbNumberVehicleNumber.Name = "TbNumberVehicleNumber"
        Me.TbNumberVehicleNumber.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberVehicleNumber.Onchanged = False
        Me.TbNumberVehicleNumber.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberVehicleNumber.Size = New System.Drawing.Size(169, 20)
        Me.TbNumberVehicleNumber.TabIndex = 4
        Me.TbNumberVehicleNumber.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(531, 140)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(115, 23)
        Me.Label65.TabIndex = 89
        Me.Label65.Text = "Vehicle Number"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbNumberIDProofNumber
        '
        Me.TbNumberIDProofNumber.DecLen = CType(0, Short)
        Me.TbNumberIDProofNumber.Location = New System.Drawing.Point(531, 113)
        Me.TbNumberIDProofNumber.MaxLength = 50
        Me.TbNumberIDProofNumber.Name = "TbNumberIDProofNumber"
        Me.TbNumberIDProofNumber.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberIDProofNumber.Onchanged = False
        Me.TbNumberIDProofNumber.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberIDProofNumber.Size = New System.Drawing.Size(169, 20)
        Me.TbNumberIDProofNumber.TabIndex = 3
        Me.TbNumberIDProofNumber.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(531, 99)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(115, 15)
        Me.Label64.TabIndex = 87
        Me.Label64.Text = "ID Proof Number"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxIDType
        '
        Me.ComboBoxIDType.FormattingEnabled = True
        Me.ComboBoxIDType.Items.AddRange(New Object() {"Select the ID Type Here", "Adhaar Card", "Identity Card", "Passport", "Driving License", "Voter ID Card", "If any other, Type here"})
        Me.ComboBoxIDType.Location = New System.Drawing.Point(531, 76)
        Me.ComboBoxIDType.Name = "ComboBoxIDType"
        Me.ComboBoxIDType.Size = New System.Drawing.Size(173, 21)
        Me.ComboBoxIDType.TabIndex = 2
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(531, 58)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(115, 25)
        Me.Label63.TabIndex = 85
        Me.Label63.Text = "Select the ID Type"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonNGNext1
        '
        Me.ButtonNGNext1.Location = New System.Drawing.Point(646, 352)
        Me.ButtonNGNext1.Name = "ButtonNGNext1"
        Me.ButtonNGNext1.Size = New System.Drawing.Size(54, 25)
        Me.ButtonNGNext1.TabIndex = 84
        Me.ButtonNGNext1.Text = "&Next"
        Me.ButtonNGNext1.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl2.Controls.Add(Me.TabPageNewGuest)
        Me.TabControl2.Controls.Add(Me.TabPageRegularGuest)
        Me.TabControl2.Controls.Add(Me.TabPageCompanyGuest)
        Me.TabControl2.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte), True)
        Me.TabControl2.ItemSize = New System.Drawing.Size(100, 35)
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Multiline = True
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(525, 377)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl2.TabIndex = 0
        '
        'TabPageNewGuest
        '
        Me.TabPageNewGuest.BackColor = System.Drawing.Color.NavajoWhite
        Me.TabPageNewGuest.BackgroundImage = CType(resources.GetObject("TabPageNewGuest.BackgroundImage"), System.Drawing.Image)
        Me.TabPageNewGuest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageNewGuest.Controls.Add(Me.Label36)
        Me.TabPageNewGuest.Controls.Add(Me.ListBox1)
        Me.TabPageNewGuest.Controls.Add(Me.TBNumberNGState)
        Me.TabPageNewGuest.Controls.Add(Me.Button2)
        Me.TabPageNewGuest.Controls.Add(Me.CheckBox1)
        Me.TabPageNewGuest.Controls.Add(Me.ComboBoxNGAddress)
        Me.TabPageNewGuest.Controls.Add(Me.Label19)
        Me.TabPageNewGuest.Controls.Add(Me.Label8)
        Me.TabPageNewGuest.Controls.Add(Me.Label7)
        Me.TabPageNewGuest.Controls.Add(Me.Label6)
        Me.TabPageNewGuest.Controls.Add(Me.Label5)
        Me.TabPageNewGuest.Controls.Add(Me.Label4)
        Me.TabPageNewGuest.Controls.Add(Me.Label3)
        Me.TabPageNewGuest.Controls.Add(Me.Label2)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGEmail)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGFax)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGPhone)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGPIN)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGCity)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGAdd3)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGAdd2)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGAdd1)
        Me.TabPageNewGuest.Controls.Add(Me.Label1)
        Me.TabPageNewGuest.Controls.Add(Me.TbNumberNGName)
        Me.TabPageNewGuest.Controls.Add(Me.Label38)
        Me.TabPageNewGuest.Controls.Add(Me.GroupBox4)
        Me.TabPageNewGuest.Location = New System.Drawing.Point(4, 4)
        Me.TabPageNewGuest.Name = "TabPageNewGuest"
        Me.TabPageNewGuest.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNewGuest.Size = New System.Drawing.Size(517, 334)
        Me.TabPageNewGuest.TabIndex = 0
        Me.TabPageNewGuest.Text = "New Guest"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(86, 185)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(11, 23)
        Me.Label36.TabIndex = 91
        Me.Label36.Text = "*"
        '
        'ListBox1
        '
        Me.ListBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(328, 78)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(177, 212)
        Me.ListBox1.TabIndex = 90
        Me.ListBox1.Visible = False
        '
        'TBNumberNGState
        '
        Me.TBNumberNGState.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TBNumberNGState.CNSTR = Nothing
        Me.TBNumberNGState.DPMember = Nothing
        Me.TBNumberNGState.ListItemsCount = 20
        Me.TBNumberNGState.Location = New System.Drawing.Point(97, 185)
        Me.TBNumberNGState.LSTWords = Me.ListBox1
        Me.TBNumberNGState.Name = "TBNumberNGState"
        Me.TBNumberNGState.SHLSTBOX = True
        Me.TBNumberNGState.Size = New System.Drawing.Size(216, 20)
        Me.TBNumberNGState.SQL = Nothing
        Me.TBNumberNGState.TabIndex = 23
        Me.TBNumberNGState.VALMember = Nothing
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(337, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 26)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "Clear All Fields"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(337, 62)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(138, 17)
        Me.CheckBox1.TabIndex = 21
        Me.CheckBox1.Text = "Update From Past Entry"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'ComboBoxNGAddress
        '
        Me.ComboBoxNGAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxNGAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxNGAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNGAddress.FormattingEnabled = True
        Me.ComboBoxNGAddress.Location = New System.Drawing.Point(97, 30)
        Me.ComboBoxNGAddress.Name = "ComboBoxNGAddress"
        Me.ComboBoxNGAddress.Size = New System.Drawing.Size(65, 21)
        Me.ComboBoxNGAddress.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte), True)
        Me.Label19.Location = New System.Drawing.Point(151, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(360, 24)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "New Guest"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(7, 286)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 23)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Email Address"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(-1, 261)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 26)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Additional Phone  Numbers"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(7, 234)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 23)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Phone Number"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(7, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 23)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "PIN"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(7, 182)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 23)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "State"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(7, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 23)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "City"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(7, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 23)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbNumberNGEmail
        '
        Me.TbNumberNGEmail.DecLen = CType(0, Short)
        Me.TbNumberNGEmail.Location = New System.Drawing.Point(97, 289)
        Me.TbNumberNGEmail.MaxLength = 500
        Me.TbNumberNGEmail.Name = "TbNumberNGEmail"
        Me.TbNumberNGEmail.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberNGEmail.Onchanged = False
        Me.TbNumberNGEmail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGEmail.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberNGEmail.TabIndex = 11
        Me.TbNumberNGEmail.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'TbNumberNGFax
        '
        Me.TbNumberNGFax.DecLen = CType(0, Short)
        Me.TbNumberNGFax.Location = New System.Drawing.Point(97, 263)
        Me.TbNumberNGFax.MaxLength = 50
        Me.TbNumberNGFax.Name = "TbNumberNGFax"
        Me.TbNumberNGFax.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberNGFax.Onchanged = False
        Me.TbNumberNGFax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGFax.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberNGFax.TabIndex = 10
        Me.TbNumberNGFax.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberNGPhone
        '
        Me.TbNumberNGPhone.DecLen = CType(0, Short)
        Me.TbNumberNGPhone.Location = New System.Drawing.Point(97, 237)
        Me.TbNumberNGPhone.MaxLength = 50
        Me.TbNumberNGPhone.Name = "TbNumberNGPhone"
        Me.TbNumberNGPhone.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberNGPhone.Onchanged = False
        Me.TbNumberNGPhone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGPhone.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberNGPhone.TabIndex = 9
        Me.TbNumberNGPhone.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberNGPIN
        '
        Me.TbNumberNGPIN.DecLen = CType(0, Short)
        Me.TbNumberNGPIN.Location = New System.Drawing.Point(97, 211)
        Me.TbNumberNGPIN.MaxLength = 6
        Me.TbNumberNGPIN.Name = "TbNumberNGPIN"
        Me.TbNumberNGPIN.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumberNGPIN.Onchanged = False
        Me.TbNumberNGPIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGPIN.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberNGPIN.TabIndex = 8
        Me.TbNumberNGPIN.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberNGCity
        '
        Me.TbNumberNGCity.DecLen = CType(0, Short)
        Me.TbNumberNGCity.Location = New System.Drawing.Point(97, 159)
        Me.TbNumberNGCity.MaxLength = 50
        Me.TbNumberNGCity.Name = "TbNumberNGCity"
        Me.TbNumberNGCity.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberNGCity.Onchanged = False
        Me.TbNumberNGCity.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGCity.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberNGCity.TabIndex = 6
        Me.TbNumberNGCity.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberNGAdd3
        '
        Me.TbNumberNGAdd3.DecLen = CType(0, Short)
        Me.TbNumberNGAdd3.Location = New System.Drawing.Point(97, 133)
        Me.TbNumberNGAdd3.MaxLength = 50
        Me.TbNumberNGAdd3.Name = "TbNumberNGAdd3"
        Me.TbNumberNGAdd3.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberNGAdd3.Onchanged = False
        Me.TbNumberNGAdd3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGAdd3.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberNGAdd3.TabIndex = 5
        Me.TbNumberNGAdd3.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberNGAdd2
        '
        Me.TbNumberNGAdd2.DecLen = CType(0, Short)
        Me.TbNumberNGAdd2.Location = New System.Drawing.Point(97, 107)
        Me.TbNumberNGAdd2.MaxLength = 50
        Me.TbNumberNGAdd2.Name = "TbNumberNGAdd2"
        Me.TbNumberNGAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberNGAdd2.Onchanged = False
        Me.TbNumberNGAdd2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGAdd2.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberNGAdd2.TabIndex = 4
        Me.TbNumberNGAdd2.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberNGAdd1
        '
        Me.TbNumberNGAdd1.DecLen = CType(0, Short)
        Me.TbNumberNGAdd1.Location = New System.Drawing.Point(97, 81)
        Me.TbNumberNGAdd1.MaxLength = 50
        Me.TbNumberNGAdd1.Name = "TbNumberNGAdd1"
        Me.TbNumberNGAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberNGAdd1.Onchanged = False
        Me.TbNumberNGAdd1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGAdd1.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberNGAdd1.TabIndex = 3
        Me.TbNumberNGAdd1.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(7, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Guest Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbNumberNGName
        '
        Me.TbNumberNGName.DecLen = CType(0, Short)
        Me.TbNumberNGName.Location = New System.Drawing.Point(97, 55)
        Me.TbNumberNGName.MaxLength = 50
        Me.TbNumberNGName.Name = "TbNumberNGName"
        Me.TbNumberNGName.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberNGName.Onchanged = False
        Me.TbNumberNGName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberNGName.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberNGName.TabIndex = 2
        Me.TbNumberNGName.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(316, 280)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(174, 41)
        Me.Label38.TabIndex = 96
        Me.Label38.Text = "Seperate the email addresses " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with COMMA"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ButtonUpdate)
        Me.GroupBox4.Controls.Add(Me.ListBox3)
        Me.GroupBox4.Controls.Add(Me.PbList1)
        Me.GroupBox4.Location = New System.Drawing.Point(321, 81)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(193, 206)
        Me.GroupBox4.TabIndex = 99
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        Me.GroupBox4.Visible = False
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(126, 182)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(60, 24)
        Me.ButtonUpdate.TabIndex = 99
        Me.ButtonUpdate.Text = "Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(12, 23)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(175, 160)
        Me.ListBox3.TabIndex = 98
        '
        'PbList1
        '
        Me.PbList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PbList1.CNSTR = Nothing
        Me.PbList1.DPMember = Nothing
        Me.PbList1.ListItemsCount = 0
        Me.PbList1.Location = New System.Drawing.Point(11, 5)
        Me.PbList1.Name = "PbList1"
        Me.PbList1.SHLSTBOX = False
        Me.PbList1.Size = New System.Drawing.Size(177, 20)
        Me.PbList1.SQL = Nothing
        Me.PbList1.TabIndex = 97
        Me.PbList1.VALMember = Nothing
        '
        'TabPageRegularGuest
        '
        Me.TabPageRegularGuest.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPageRegularGuest.BackgroundImage = CType(resources.GetObject("TabPageRegularGuest.BackgroundImage"), System.Drawing.Image)
        Me.TabPageRegularGuest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageRegularGuest.Controls.Add(Me.LabelAddress)
        Me.TabPageRegularGuest.Controls.Add(Me.LinkLabel4)
        Me.TabPageRegularGuest.Controls.Add(Me.LinkLabel3)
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
        Me.TabPageRegularGuest.Controls.Add(Me.Label23)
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
        Me.TabPageRegularGuest.Location = New System.Drawing.Point(4, 4)
        Me.TabPageRegularGuest.Name = "TabPageRegularGuest"
        Me.TabPageRegularGuest.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRegularGuest.Size = New System.Drawing.Size(517, 334)
        Me.TabPageRegularGuest.TabIndex = 1
        Me.TabPageRegularGuest.Text = "Regular Guest"
        '
        'LabelAddress
        '
        Me.LabelAddress.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress.Location = New System.Drawing.Point(99, 75)
        Me.LabelAddress.Name = "LabelAddress"
        Me.LabelAddress.Size = New System.Drawing.Size(28, 23)
        Me.LabelAddress.TabIndex = 66
        Me.LabelAddress.Text = "MR"
        Me.LabelAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel4.Location = New System.Drawing.Point(409, 308)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(97, 13)
        Me.LinkLabel4.TabIndex = 65
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Guest Rent Setting"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel3.Location = New System.Drawing.Point(409, 288)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(102, 13)
        Me.LinkLabel3.TabIndex = 64
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Guest Visit Statistics"
        '
        'LabelEmail
        '
        Me.LabelEmail.BackColor = System.Drawing.Color.Transparent
        Me.LabelEmail.Location = New System.Drawing.Point(99, 308)
        Me.LabelEmail.Name = "LabelEmail"
        Me.LabelEmail.Size = New System.Drawing.Size(189, 23)
        Me.LabelEmail.TabIndex = 63
        Me.LabelEmail.Text = "Guest Name"
        Me.LabelEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelFax
        '
        Me.LabelFax.BackColor = System.Drawing.Color.Transparent
        Me.LabelFax.Location = New System.Drawing.Point(99, 282)
        Me.LabelFax.Name = "LabelFax"
        Me.LabelFax.Size = New System.Drawing.Size(189, 23)
        Me.LabelFax.TabIndex = 62
        Me.LabelFax.Text = "Guest Name"
        Me.LabelFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPhone
        '
        Me.LabelPhone.BackColor = System.Drawing.Color.Transparent
        Me.LabelPhone.Location = New System.Drawing.Point(99, 256)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(189, 23)
        Me.LabelPhone.TabIndex = 61
        Me.LabelPhone.Text = "Guest Name"
        Me.LabelPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPin
        '
        Me.LabelPin.BackColor = System.Drawing.Color.Transparent
        Me.LabelPin.Location = New System.Drawing.Point(99, 230)
        Me.LabelPin.Name = "LabelPin"
        Me.LabelPin.Size = New System.Drawing.Size(189, 23)
        Me.LabelPin.TabIndex = 60
        Me.LabelPin.Text = "Guest Name"
        Me.LabelPin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelState
        '
        Me.LabelState.BackColor = System.Drawing.Color.Transparent
        Me.LabelState.Location = New System.Drawing.Point(99, 204)
        Me.LabelState.Name = "LabelState"
        Me.LabelState.Size = New System.Drawing.Size(189, 23)
        Me.LabelState.TabIndex = 59
        Me.LabelState.Text = "Guest Name"
        Me.LabelState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCity
        '
        Me.LabelCity.BackColor = System.Drawing.Color.Transparent
        Me.LabelCity.Location = New System.Drawing.Point(99, 178)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(189, 23)
        Me.LabelCity.TabIndex = 58
        Me.LabelCity.Text = "Guest Name"
        Me.LabelCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAdd3
        '
        Me.LabelAdd3.BackColor = System.Drawing.Color.Transparent
        Me.LabelAdd3.Location = New System.Drawing.Point(99, 154)
        Me.LabelAdd3.Name = "LabelAdd3"
        Me.LabelAdd3.Size = New System.Drawing.Size(189, 23)
        Me.LabelAdd3.TabIndex = 57
        Me.LabelAdd3.Text = "Guest Name"
        Me.LabelAdd3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAdd2
        '
        Me.LabelAdd2.BackColor = System.Drawing.Color.Transparent
        Me.LabelAdd2.Location = New System.Drawing.Point(99, 127)
        Me.LabelAdd2.Name = "LabelAdd2"
        Me.LabelAdd2.Size = New System.Drawing.Size(189, 23)
        Me.LabelAdd2.TabIndex = 56
        Me.LabelAdd2.Text = "Guest Name"
        Me.LabelAdd2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAdd1
        '
        Me.LabelAdd1.BackColor = System.Drawing.Color.Transparent
        Me.LabelAdd1.Location = New System.Drawing.Point(99, 100)
        Me.LabelAdd1.Name = "LabelAdd1"
        Me.LabelAdd1.Size = New System.Drawing.Size(189, 23)
        Me.LabelAdd1.TabIndex = 55
        Me.LabelAdd1.Text = "Guest Name"
        Me.LabelAdd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelGuestName
        '
        Me.LabelGuestName.BackColor = System.Drawing.Color.Transparent
        Me.LabelGuestName.Location = New System.Drawing.Point(124, 74)
        Me.LabelGuestName.Name = "LabelGuestName"
        Me.LabelGuestName.Size = New System.Drawing.Size(189, 23)
        Me.LabelGuestName.TabIndex = 54
        Me.LabelGuestName.Text = "Guest Name"
        Me.LabelGuestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(4, 308)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 23)
        Me.Label22.TabIndex = 53
        Me.Label22.Text = "Email Address"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(27, 282)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 23)
        Me.Label23.TabIndex = 52
        Me.Label23.Text = "Fax Number"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(1, 256)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 23)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "Phone Number"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(27, 230)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 23)
        Me.Label25.TabIndex = 50
        Me.Label25.Text = "PIN"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(27, 204)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 23)
        Me.Label26.TabIndex = 49
        Me.Label26.Text = "State"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(27, 178)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(68, 23)
        Me.Label27.TabIndex = 48
        Me.Label27.Text = "City"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(27, 100)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 23)
        Me.Label28.TabIndex = 47
        Me.Label28.Text = "Address"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(27, 74)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 23)
        Me.Label29.TabIndex = 46
        Me.Label29.Text = "Guest Name"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonRefreshNGComboboxGuestName
        '
        Me.ButtonRefreshNGComboboxGuestName.Location = New System.Drawing.Point(407, 43)
        Me.ButtonRefreshNGComboboxGuestName.Name = "ButtonRefreshNGComboboxGuestName"
        Me.ButtonRefreshNGComboboxGuestName.Size = New System.Drawing.Size(82, 21)
        Me.ButtonRefreshNGComboboxGuestName.TabIndex = 45
        Me.ButtonRefreshNGComboboxGuestName.Text = "&Search"
        Me.ButtonRefreshNGComboboxGuestName.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(46, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 13)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "Selection Mode"
        Me.Label21.Visible = False
        '
        'ComboBoxRGFields
        '
        Me.ComboBoxRGFields.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRGFields.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRGFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRGFields.FormattingEnabled = True
        Me.ComboBoxRGFields.Location = New System.Drawing.Point(49, 43)
        Me.ComboBoxRGFields.Name = "ComboBoxRGFields"
        Me.ComboBoxRGFields.Size = New System.Drawing.Size(133, 21)
        Me.ComboBoxRGFields.TabIndex = 43
        Me.ComboBoxRGFields.Visible = False
        '
        'ComboBoxRGGuestNames
        '
        Me.ComboBoxRGGuestNames.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRGGuestNames.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRGGuestNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRGGuestNames.FormattingEnabled = True
        Me.ComboBoxRGGuestNames.Location = New System.Drawing.Point(188, 43)
        Me.ComboBoxRGGuestNames.Name = "ComboBoxRGGuestNames"
        Me.ComboBoxRGGuestNames.Size = New System.Drawing.Size(213, 21)
        Me.ComboBoxRGGuestNames.TabIndex = 42
        Me.ComboBoxRGGuestNames.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte), True)
        Me.Label20.Location = New System.Drawing.Point(257, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(257, 23)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "Regular Guest"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPageCompanyGuest
        '
        Me.TabPageCompanyGuest.BackColor = System.Drawing.Color.Gold
        Me.TabPageCompanyGuest.BackgroundImage = CType(resources.GetObject("TabPageCompanyGuest.BackgroundImage"), System.Drawing.Image)
        Me.TabPageCompanyGuest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageCompanyGuest.Controls.Add(Me.Button3)
        Me.TabPageCompanyGuest.Controls.Add(Me.LabelMKTMGR)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label72)
        Me.TabPageCompanyGuest.Controls.Add(Me.CBADDCareOf)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label35)
        Me.TabPageCompanyGuest.Controls.Add(Me.ListBox2)
        Me.TabPageCompanyGuest.Controls.Add(Me.PbtbListCGState)
        Me.TabPageCompanyGuest.Controls.Add(Me.Button1)
        Me.TabPageCompanyGuest.Controls.Add(Me.LinkLabel1)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label18)
        Me.TabPageCompanyGuest.Controls.Add(Me.ButtonCGCompanyNameRefresh)
        Me.TabPageCompanyGuest.Controls.Add(Me.ComboBoxCGCompanyName)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label17)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label9)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label10)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label11)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label12)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label13)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label14)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label15)
        Me.TabPageCompanyGuest.Controls.Add(Me.Label16)
        Me.TabPageCompanyGuest.Controls.Add(Me.ComboBoxCGAddress)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGEmail)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGFax)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGPhone)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGPin)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGCity)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGAdd3)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGAdd2)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGAdd1)
        Me.TabPageCompanyGuest.Controls.Add(Me.TbNumberCGName)
        Me.TabPageCompanyGuest.Location = New System.Drawing.Point(4, 4)
        Me.TabPageCompanyGuest.Name = "TabPageCompanyGuest"
        Me.TabPageCompanyGuest.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCompanyGuest.Size = New System.Drawing.Size(517, 334)
        Me.TabPageCompanyGuest.TabIndex = 2
        Me.TabPageCompanyGuest.Text = "Company guest"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(388, 144)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(107, 21)
        Me.Button3.TabIndex = 52
        Me.Button3.Text = "Regular Guesy"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'LabelMKTMGR
        '
        Me.LabelMKTMGR.BackColor = System.Drawing.Color.Transparent
        Me.LabelMKTMGR.Location = New System.Drawing.Point(377, 287)
        Me.LabelMKTMGR.Name = "LabelMKTMGR"
        Me.LabelMKTMGR.Size = New System.Drawing.Size(130, 23)
        Me.LabelMKTMGR.TabIndex = 51
        Me.LabelMKTMGR.Text = "Marketing Manager"
        Me.LabelMKTMGR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Location = New System.Drawing.Point(378, 264)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(130, 23)
        Me.Label72.TabIndex = 50
        Me.Label72.Text = "Marketing Manager"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBADDCareOf
        '
        Me.CBADDCareOf.Location = New System.Drawing.Point(380, 95)
        Me.CBADDCareOf.Name = "CBADDCareOf"
        Me.CBADDCareOf.Size = New System.Drawing.Size(130, 52)
        Me.CBADDCareOf.TabIndex = 49
        Me.CBADDCareOf.Text = "ADD ""C/O Company Name"""
        Me.CBADDCareOf.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(144, 198)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(11, 23)
        Me.Label35.TabIndex = 45
        Me.Label35.Text = "*"
        '
        'ListBox2
        '
        Me.ListBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(383, 165)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(128, 160)
        Me.ListBox2.TabIndex = 44
        '
        'PbtbListCGState
        '
        Me.PbtbListCGState.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PbtbListCGState.CNSTR = Nothing
        Me.PbtbListCGState.DPMember = Nothing
        Me.PbtbListCGState.ListItemsCount = 12
        Me.PbtbListCGState.Location = New System.Drawing.Point(155, 196)
        Me.PbtbListCGState.LSTWords = Me.ListBox2
        Me.PbtbListCGState.Name = "PbtbListCGState"
        Me.PbtbListCGState.SHLSTBOX = True
        Me.PbtbListCGState.Size = New System.Drawing.Size(219, 23)
        Me.PbtbListCGState.SQL = Nothing
        Me.PbtbListCGState.TabIndex = 43
        Me.PbtbListCGState.VALMember = Nothing
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(381, 54)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(114, 44)
        Me.Button1.TabIndex = 42
        Me.Button1.Text = "&Pick Address From Company Data"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(377, 38)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(62, 13)
        Me.LinkLabel1.TabIndex = 41
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "View Profile"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte), True)
        Me.Label18.Location = New System.Drawing.Point(257, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(257, 23)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "Company/Travel Agent Guest"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonCGCompanyNameRefresh
        '
        Me.ButtonCGCompanyNameRefresh.Location = New System.Drawing.Point(320, 38)
        Me.ButtonCGCompanyNameRefresh.Name = "ButtonCGCompanyNameRefresh"
        Me.ButtonCGCompanyNameRefresh.Size = New System.Drawing.Size(54, 22)
        Me.ButtonCGCompanyNameRefresh.TabIndex = 39
        Me.ButtonCGCompanyNameRefresh.Text = "&Refresh"
        Me.ButtonCGCompanyNameRefresh.UseVisualStyleBackColor = True
        '
        'ComboBoxCGCompanyName
        '
        Me.ComboBoxCGCompanyName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCGCompanyName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCGCompanyName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCGCompanyName.FormattingEnabled = True
        Me.ComboBoxCGCompanyName.Location = New System.Drawing.Point(101, 38)
        Me.ComboBoxCGCompanyName.Name = "ComboBoxCGCompanyName"
        Me.ComboBoxCGCompanyName.Size = New System.Drawing.Size(213, 21)
        Me.ComboBoxCGCompanyName.TabIndex = 38
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(10, 37)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 23)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Select Company"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(22, 299)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 23)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Email Address"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(81, 273)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 23)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "Fax Number"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(7, 247)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(142, 23)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Phone Number"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(81, 221)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 23)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "PIN"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(81, 195)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 23)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "State"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(81, 169)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 23)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "City"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(81, 91)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 23)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "Address"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(81, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 23)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Guest Name"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxCGAddress
        '
        Me.ComboBoxCGAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxCGAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCGAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCGAddress.FormattingEnabled = True
        Me.ComboBoxCGAddress.Location = New System.Drawing.Point(10, 66)
        Me.ComboBoxCGAddress.Name = "ComboBoxCGAddress"
        Me.ComboBoxCGAddress.Size = New System.Drawing.Size(65, 21)
        Me.ComboBoxCGAddress.TabIndex = 1
        '
        'TbNumberCGEmail
        '
        Me.TbNumberCGEmail.DecLen = CType(0, Short)
        Me.TbNumberCGEmail.Location = New System.Drawing.Point(159, 300)
        Me.TbNumberCGEmail.MaxLength = 500
        Me.TbNumberCGEmail.Name = "TbNumberCGEmail"
        Me.TbNumberCGEmail.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberCGEmail.Onchanged = False
        Me.TbNumberCGEmail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGEmail.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberCGEmail.TabIndex = 29
        Me.TbNumberCGEmail.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'TbNumberCGFax
        '
        Me.TbNumberCGFax.DecLen = CType(0, Short)
        Me.TbNumberCGFax.Location = New System.Drawing.Point(159, 274)
        Me.TbNumberCGFax.MaxLength = 50
        Me.TbNumberCGFax.Name = "TbNumberCGFax"
        Me.TbNumberCGFax.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberCGFax.Onchanged = False
        Me.TbNumberCGFax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGFax.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberCGFax.TabIndex = 28
        Me.TbNumberCGFax.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberCGPhone
        '
        Me.TbNumberCGPhone.DecLen = CType(0, Short)
        Me.TbNumberCGPhone.Location = New System.Drawing.Point(159, 248)
        Me.TbNumberCGPhone.MaxLength = 50
        Me.TbNumberCGPhone.Name = "TbNumberCGPhone"
        Me.TbNumberCGPhone.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberCGPhone.Onchanged = False
        Me.TbNumberCGPhone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGPhone.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberCGPhone.TabIndex = 27
        Me.TbNumberCGPhone.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberCGPin
        '
        Me.TbNumberCGPin.DecLen = CType(0, Short)
        Me.TbNumberCGPin.Location = New System.Drawing.Point(159, 222)
        Me.TbNumberCGPin.MaxLength = 6
        Me.TbNumberCGPin.Name = "TbNumberCGPin"
        Me.TbNumberCGPin.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberCGPin.Onchanged = False
        Me.TbNumberCGPin.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGPin.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberCGPin.TabIndex = 26
        Me.TbNumberCGPin.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberCGCity
        '
        Me.TbNumberCGCity.DecLen = CType(0, Short)
        Me.TbNumberCGCity.Location = New System.Drawing.Point(159, 170)
        Me.TbNumberCGCity.MaxLength = 50
        Me.TbNumberCGCity.Name = "TbNumberCGCity"
        Me.TbNumberCGCity.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberCGCity.Onchanged = False
        Me.TbNumberCGCity.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGCity.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberCGCity.TabIndex = 24
        Me.TbNumberCGCity.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberCGAdd3
        '
        Me.TbNumberCGAdd3.DecLen = CType(0, Short)
        Me.TbNumberCGAdd3.Location = New System.Drawing.Point(159, 144)
        Me.TbNumberCGAdd3.MaxLength = 50
        Me.TbNumberCGAdd3.Name = "TbNumberCGAdd3"
        Me.TbNumberCGAdd3.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberCGAdd3.Onchanged = False
        Me.TbNumberCGAdd3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGAdd3.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberCGAdd3.TabIndex = 23
        Me.TbNumberCGAdd3.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberCGAdd2
        '
        Me.TbNumberCGAdd2.DecLen = CType(0, Short)
        Me.TbNumberCGAdd2.Location = New System.Drawing.Point(159, 118)
        Me.TbNumberCGAdd2.MaxLength = 50
        Me.TbNumberCGAdd2.Name = "TbNumberCGAdd2"
        Me.TbNumberCGAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberCGAdd2.Onchanged = False
        Me.TbNumberCGAdd2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGAdd2.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberCGAdd2.TabIndex = 22
        Me.TbNumberCGAdd2.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberCGAdd1
        '
        Me.TbNumberCGAdd1.DecLen = CType(0, Short)
        Me.TbNumberCGAdd1.Location = New System.Drawing.Point(159, 92)
        Me.TbNumberCGAdd1.MaxLength = 50
        Me.TbNumberCGAdd1.Name = "TbNumberCGAdd1"
        Me.TbNumberCGAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberCGAdd1.Onchanged = False
        Me.TbNumberCGAdd1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGAdd1.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberCGAdd1.TabIndex = 21
        Me.TbNumberCGAdd1.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberCGName
        '
        Me.TbNumberCGName.DecLen = CType(0, Short)
        Me.TbNumberCGName.Location = New System.Drawing.Point(159, 66)
        Me.TbNumberCGName.MaxLength = 50
        Me.TbNumberCGName.Name = "TbNumberCGName"
        Me.TbNumberCGName.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberCGName.Onchanged = False
        Me.TbNumberCGName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberCGName.Size = New System.Drawing.Size(216, 20)
        Me.TbNumberCGName.TabIndex = 19
        Me.TbNumberCGName.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TabPageRentDiscount
        '
        Me.TabPageRentDiscount.BackColor = System.Drawing.Color.Yellow
        Me.TabPageRentDiscount.BackgroundImage = CType(resources.GetObject("TabPageRentDiscount.BackgroundImage"), System.Drawing.Image)
        Me.TabPageRentDiscount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageRentDiscount.Controls.Add(Me.CheckBoxExpectedDepartureDate)
        Me.TabPageRentDiscount.Controls.Add(Me.TBEBC)
        Me.TabPageRentDiscount.Controls.Add(Me.Label70)
        Me.TabPageRentDiscount.Controls.Add(Me.TBFood)
        Me.TabPageRentDiscount.Controls.Add(Me.Label49)
        Me.TabPageRentDiscount.Controls.Add(Me.TBExtraBed)
        Me.TabPageRentDiscount.Controls.Add(Me.LabelEBC)
        Me.TabPageRentDiscount.Controls.Add(Me.CheckBox2)
        Me.TabPageRentDiscount.Controls.Add(Me.CheckBoxST)
        Me.TabPageRentDiscount.Controls.Add(Me.NREXST)
        Me.TabPageRentDiscount.Controls.Add(Me.CheckLT)
        Me.TabPageRentDiscount.Controls.Add(Me.Label31)
        Me.TabPageRentDiscount.Controls.Add(Me.ComboBoxNationality)
        Me.TabPageRentDiscount.Controls.Add(Me.ComboBoxLT)
        Me.TabPageRentDiscount.Controls.Add(Me.ComboBoxRentType)
        Me.TabPageRentDiscount.Controls.Add(Me.LinkLabel2)
        Me.TabPageRentDiscount.Controls.Add(Me.LabelReservationInstructions)
        Me.TabPageRentDiscount.Controls.Add(Me.Button2Next)
        Me.TabPageRentDiscount.Controls.Add(Me.ListView1SplitOutlets)
        Me.TabPageRentDiscount.Controls.Add(Me.Label58)
        Me.TabPageRentDiscount.Controls.Add(Me.DateTimePickerDepartureDate)
        Me.TabPageRentDiscount.Controls.Add(Me.Label57)
        Me.TabPageRentDiscount.Controls.Add(Me.DateTimePickerArrivalDate)
        Me.TabPageRentDiscount.Controls.Add(Me.Label56)
        Me.TabPageRentDiscount.Controls.Add(Me.Label55)
        Me.TabPageRentDiscount.Controls.Add(Me.Label54)
        Me.TabPageRentDiscount.Controls.Add(Me.Label53)
        Me.TabPageRentDiscount.Controls.Add(Me.Label50)
        Me.TabPageRentDiscount.Controls.Add(Me.Label51)
        Me.TabPageRentDiscount.Controls.Add(Me.Label47)
        Me.TabPageRentDiscount.Controls.Add(Me.Label2NettRent)
        Me.TabPageRentDiscount.Controls.Add(Me.Label48)
        Me.TabPageRentDiscount.Controls.Add(Me.Label46)
        Me.TabPageRentDiscount.Controls.Add(Me.Label45)
        Me.TabPageRentDiscount.Controls.Add(Me.Label44)
        Me.TabPageRentDiscount.Controls.Add(Me.Label43)
        Me.TabPageRentDiscount.Controls.Add(Me.Label42)
        Me.TabPageRentDiscount.Controls.Add(Me.ComboBoxFoodPlan)
        Me.TabPageRentDiscount.Controls.Add(Me.Label41)
        Me.TabPageRentDiscount.Controls.Add(Me.Label40)
        Me.TabPageRentDiscount.Controls.Add(Me.Label30)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2RegisterEntryNumber)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2StayPeriodinDays)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2Destination)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2ArrivedFrom)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2Discount)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2SC)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2Rent)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2AddlFood)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2Child)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2Female)
        Me.TabPageRentDiscount.Controls.Add(Me.TbNumber2Male)
        Me.TabPageRentDiscount.Controls.Add(Me.Label37)
        Me.TabPageRentDiscount.Controls.Add(Me.Label52)
        Me.TabPageRentDiscount.Controls.Add(Me.LabelNationalityFocus)
        Me.TabPageRentDiscount.Controls.Add(Me.LabelLTVisible)
        Me.TabPageRentDiscount.Location = New System.Drawing.Point(4, 34)
        Me.TabPageRentDiscount.Name = "TabPageRentDiscount"
        Me.TabPageRentDiscount.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRentDiscount.Size = New System.Drawing.Size(714, 435)
        Me.TabPageRentDiscount.TabIndex = 1
        Me.TabPageRentDiscount.Text = "Rent,Discount,Pax Details"
        '
        'CheckBoxExpectedDepartureDate
        '
        Me.CheckBoxExpectedDepartureDate.AutoSize = True
        Me.CheckBoxExpectedDepartureDate.Location = New System.Drawing.Point(637, 136)
        Me.CheckBoxExpectedDepartureDate.Name = "CheckBoxExpectedDepartureDate"
        Me.CheckBoxExpectedDepartureDate.Size = New System.Drawing.Size(44, 17)
        Me.CheckBoxExpectedDepartureDate.TabIndex = 106
        Me.CheckBoxExpectedDepartureDate.Text = "Edit"
        Me.CheckBoxExpectedDepartureDate.UseVisualStyleBackColor = True
        '
        'TBEBC
        '
        Me.TBEBC.DecLen = CType(2, Short)
        Me.TBEBC.Location = New System.Drawing.Point(339, 309)
        Me.TBEBC.Name = "TBEBC"
        Me.TBEBC.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBEBC.Onchanged = False
        Me.TBEBC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEBC.Size = New System.Drawing.Size(96, 20)
        Me.TBEBC.TabIndex = 98
        Me.TBEBC.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Location = New System.Drawing.Point(247, 198)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(93, 22)
        Me.Label70.TabIndex = 103
        Me.Label70.Text = "Food Plan Chgs"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBFood
        '
        Me.TBFood.DecLen = CType(2, Short)
        Me.TBFood.Location = New System.Drawing.Point(338, 198)
        Me.TBFood.MaxLength = 12
        Me.TBFood.Name = "TBFood"
        Me.TBFood.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBFood.Onchanged = False
        Me.TBFood.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFood.Size = New System.Drawing.Size(68, 20)
        Me.TBFood.TabIndex = 104
        Me.TBFood.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(96, 196)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(55, 23)
        Me.Label49.TabIndex = 101
        Me.Label49.Text = "Extra Bed"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBExtraBed
        '
        Me.TBExtraBed.DecLen = CType(2, Short)
        Me.TBExtraBed.Location = New System.Drawing.Point(157, 198)
        Me.TBExtraBed.MaxLength = 12
        Me.TBExtraBed.Name = "TBExtraBed"
        Me.TBExtraBed.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBExtraBed.Onchanged = False
        Me.TBExtraBed.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBExtraBed.Size = New System.Drawing.Size(94, 20)
        Me.TBExtraBed.TabIndex = 102
        Me.TBExtraBed.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'LabelEBC
        '
        Me.LabelEBC.Location = New System.Drawing.Point(339, 276)
        Me.LabelEBC.Name = "LabelEBC"
        Me.LabelEBC.Size = New System.Drawing.Size(96, 56)
        Me.LabelEBC.TabIndex = 99
        Me.LabelEBC.Text = "Extra Bed Charges Amount (Auto)"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Location = New System.Drawing.Point(457, 205)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox2.TabIndex = 95
        Me.CheckBox2.Text = "Check/UnCheck ALL"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBoxST
        '
        Me.CheckBoxST.AutoSize = True
        Me.CheckBoxST.Location = New System.Drawing.Point(5, 172)
        Me.CheckBoxST.Name = "CheckBoxST"
        Me.CheckBoxST.Size = New System.Drawing.Size(90, 17)
        Me.CheckBoxST.TabIndex = 94
        Me.CheckBoxST.Text = "ST Exempted"
        Me.CheckBoxST.UseVisualStyleBackColor = True
        Me.CheckBoxST.Visible = False
        '
        'NREXST
        '
        Me.NREXST.Location = New System.Drawing.Point(5, 188)
        Me.NREXST.Name = "NREXST"
        Me.NREXST.Size = New System.Drawing.Size(90, 46)
        Me.NREXST.TabIndex = 93
        Me.NREXST.Text = "Nett Rent Exculing Service Tax"
        Me.NREXST.UseVisualStyleBackColor = True
        Me.NREXST.Visible = False
        '
        'CheckLT
        '
        Me.CheckLT.AutoSize = True
        Me.CheckLT.Location = New System.Drawing.Point(5, 155)
        Me.CheckLT.Name = "CheckLT"
        Me.CheckLT.Size = New System.Drawing.Size(89, 17)
        Me.CheckLT.TabIndex = 92
        Me.CheckLT.Text = "LT Exempted"
        Me.CheckLT.UseVisualStyleBackColor = True
        Me.CheckLT.Visible = False
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(392, 163)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(59, 20)
        Me.Label31.TabIndex = 91
        Me.Label31.Text = "Nationality"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxNationality
        '
        Me.ComboBoxNationality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxNationality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxNationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNationality.FormattingEnabled = True
        Me.ComboBoxNationality.Location = New System.Drawing.Point(457, 162)
        Me.ComboBoxNationality.Name = "ComboBoxNationality"
        Me.ComboBoxNationality.Size = New System.Drawing.Size(192, 21)
        Me.ComboBoxNationality.TabIndex = 90
        '
        'ComboBoxLT
        '
        Me.ComboBoxLT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxLT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxLT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLT.FormattingEnabled = True
        Me.ComboBoxLT.Items.AddRange(New Object() {"1-GST Extra", "2-GST Inclusive", "3-Rent+Other.Chgs"})
        Me.ComboBoxLT.Location = New System.Drawing.Point(156, 174)
        Me.ComboBoxLT.Name = "ComboBoxLT"
        Me.ComboBoxLT.Size = New System.Drawing.Size(155, 21)
        Me.ComboBoxLT.TabIndex = 89
        '
        'ComboBoxRentType
        '
        Me.ComboBoxRentType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxRentType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRentType.FormattingEnabled = True
        Me.ComboBoxRentType.Location = New System.Drawing.Point(338, 136)
        Me.ComboBoxRentType.Name = "ComboBoxRentType"
        Me.ComboBoxRentType.Size = New System.Drawing.Size(113, 21)
        Me.ComboBoxRentType.TabIndex = 87
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.Location = New System.Drawing.Point(564, 59)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(70, 13)
        Me.LinkLabel2.TabIndex = 86
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "&Change Date"
        '
        'LabelReservationInstructions
        '
        Me.LabelReservationInstructions.BackColor = System.Drawing.Color.Transparent
        Me.LabelReservationInstructions.Location = New System.Drawing.Point(389, 12)
        Me.LabelReservationInstructions.Name = "LabelReservationInstructions"
        Me.LabelReservationInstructions.Size = New System.Drawing.Size(319, 42)
        Me.LabelReservationInstructions.TabIndex = 84
        Me.LabelReservationInstructions.Text = "Reservation Instruction"
        '
        'Button2Next
        '
        Me.Button2Next.Location = New System.Drawing.Point(654, 352)
        Me.Button2Next.Name = "Button2Next"
        Me.Button2Next.Size = New System.Drawing.Size(54, 25)
        Me.Button2Next.TabIndex = 83
        Me.Button2Next.Text = "&Next"
        Me.Button2Next.UseVisualStyleBackColor = True
        '
        'ListView1SplitOutlets
        '
        Me.ListView1SplitOutlets.CheckBoxes = True
        Me.ListView1SplitOutlets.Location = New System.Drawing.Point(457, 224)
        Me.ListView1SplitOutlets.Name = "ListView1SplitOutlets"
        Me.ListView1SplitOutlets.Size = New System.Drawing.Size(177, 121)
        Me.ListView1SplitOutlets.TabIndex = 82
        Me.ListView1SplitOutlets.UseCompatibleStateImageBehavior = False
        Me.ListView1SplitOutlets.View = System.Windows.Forms.View.List
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Location = New System.Drawing.Point(454, 186)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(209, 23)
        Me.Label58.TabIndex = 81
        Me.Label58.Text = "Seperate Bill for the Following Services"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePickerDepartureDate
        '
        Me.DateTimePickerDepartureDate.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DateTimePickerDepartureDate.Enabled = False
        Me.DateTimePickerDepartureDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerDepartureDate.Location = New System.Drawing.Point(457, 136)
        Me.DateTimePickerDepartureDate.Name = "DateTimePickerDepartureDate"
        Me.DateTimePickerDepartureDate.Size = New System.Drawing.Size(177, 20)
        Me.DateTimePickerDepartureDate.TabIndex = 79
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Location = New System.Drawing.Point(454, 110)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(150, 23)
        Me.Label57.TabIndex = 78
        Me.Label57.Text = "Expected Departure"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePickerArrivalDate
        '
        Me.DateTimePickerArrivalDate.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DateTimePickerArrivalDate.Enabled = False
        Me.DateTimePickerArrivalDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerArrivalDate.Location = New System.Drawing.Point(457, 80)
        Me.DateTimePickerArrivalDate.Name = "DateTimePickerArrivalDate"
        Me.DateTimePickerArrivalDate.Size = New System.Drawing.Size(177, 20)
        Me.DateTimePickerArrivalDate.TabIndex = 77
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Location = New System.Drawing.Point(454, 54)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(150, 23)
        Me.Label56.TabIndex = 76
        Me.Label56.Text = "Arrival Date && Time"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Location = New System.Drawing.Point(1, 359)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(150, 23)
        Me.Label55.TabIndex = 74
        Me.Label55.Text = "Register Entry Number"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Location = New System.Drawing.Point(1, 333)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(150, 23)
        Me.Label54.TabIndex = 72
        Me.Label54.Text = "Stay Period in Days"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(1, 307)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(150, 23)
        Me.Label53.TabIndex = 70
        Me.Label53.Text = "Desitnation"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(209, 256)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(44, 23)
        Me.Label50.TabIndex = 67
        Me.Label50.Text = "%"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(9, 255)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(141, 23)
        Me.Label51.TabIndex = 65
        Me.Label51.Text = "Discount"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(209, 230)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(44, 23)
        Me.Label47.TabIndex = 64
        Me.Label47.Text = "%"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2NettRent
        '
        Me.Label2NettRent.BackColor = System.Drawing.Color.Transparent
        Me.Label2NettRent.Location = New System.Drawing.Point(256, 146)
        Me.Label2NettRent.Name = "Label2NettRent"
        Me.Label2NettRent.Size = New System.Drawing.Size(84, 23)
        Me.Label2NettRent.TabIndex = 61
        Me.Label2NettRent.Text = "1500"
        Me.Label2NettRent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(9, 229)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(141, 23)
        Me.Label48.TabIndex = 58
        Me.Label48.Text = "Service Charges"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(119, 146)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(31, 23)
        Me.Label46.TabIndex = 56
        Me.Label46.Text = "Rent"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(0, 117)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(150, 23)
        Me.Label45.TabIndex = 55
        Me.Label45.Text = "Any specific Food Description"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(9, 90)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(141, 23)
        Me.Label44.TabIndex = 54
        Me.Label44.Text = "Food Plan"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(106, 64)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(44, 23)
        Me.Label43.TabIndex = 53
        Me.Label43.Text = "Child"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(106, 38)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(44, 23)
        Me.Label42.TabIndex = 52
        Me.Label42.Text = "Female"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxFoodPlan
        '
        Me.ComboBoxFoodPlan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxFoodPlan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFoodPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFoodPlan.FormattingEnabled = True
        Me.ComboBoxFoodPlan.Location = New System.Drawing.Point(157, 92)
        Me.ComboBoxFoodPlan.Name = "ComboBoxFoodPlan"
        Me.ComboBoxFoodPlan.Size = New System.Drawing.Size(175, 21)
        Me.ComboBoxFoodPlan.TabIndex = 51
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(6, 12)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(100, 23)
        Me.Label41.TabIndex = 48
        Me.Label41.Text = "Number of Pax"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(106, 12)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(44, 23)
        Me.Label40.TabIndex = 47
        Me.Label40.Text = "Male"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(335, 115)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 24)
        Me.Label30.TabIndex = 88
        Me.Label30.Text = "Rent Type"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbNumber2RegisterEntryNumber
        '
        Me.TbNumber2RegisterEntryNumber.DecLen = CType(0, Short)
        Me.TbNumber2RegisterEntryNumber.Location = New System.Drawing.Point(157, 361)
        Me.TbNumber2RegisterEntryNumber.MaxLength = 10
        Me.TbNumber2RegisterEntryNumber.Name = "TbNumber2RegisterEntryNumber"
        Me.TbNumber2RegisterEntryNumber.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumber2RegisterEntryNumber.Onchanged = False
        Me.TbNumber2RegisterEntryNumber.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2RegisterEntryNumber.Size = New System.Drawing.Size(67, 20)
        Me.TbNumber2RegisterEntryNumber.TabIndex = 75
        Me.TbNumber2RegisterEntryNumber.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumber2StayPeriodinDays
        '
        Me.TbNumber2StayPeriodinDays.DecLen = CType(0, Short)
        Me.TbNumber2StayPeriodinDays.Location = New System.Drawing.Point(157, 335)
        Me.TbNumber2StayPeriodinDays.MaxLength = 4
        Me.TbNumber2StayPeriodinDays.Name = "TbNumber2StayPeriodinDays"
        Me.TbNumber2StayPeriodinDays.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumber2StayPeriodinDays.Onchanged = False
        Me.TbNumber2StayPeriodinDays.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2StayPeriodinDays.Size = New System.Drawing.Size(49, 20)
        Me.TbNumber2StayPeriodinDays.TabIndex = 73
        Me.TbNumber2StayPeriodinDays.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumber2Destination
        '
        Me.TbNumber2Destination.DecLen = CType(0, Short)
        Me.TbNumber2Destination.Location = New System.Drawing.Point(157, 309)
        Me.TbNumber2Destination.MaxLength = 50
        Me.TbNumber2Destination.Name = "TbNumber2Destination"
        Me.TbNumber2Destination.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumber2Destination.Onchanged = False
        Me.TbNumber2Destination.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2Destination.Size = New System.Drawing.Size(128, 20)
        Me.TbNumber2Destination.TabIndex = 71
        Me.TbNumber2Destination.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumber2ArrivedFrom
        '
        Me.TbNumber2ArrivedFrom.DecLen = CType(0, Short)
        Me.TbNumber2ArrivedFrom.Location = New System.Drawing.Point(157, 283)
        Me.TbNumber2ArrivedFrom.MaxLength = 50
        Me.TbNumber2ArrivedFrom.Name = "TbNumber2ArrivedFrom"
        Me.TbNumber2ArrivedFrom.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumber2ArrivedFrom.Onchanged = False
        Me.TbNumber2ArrivedFrom.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2ArrivedFrom.Size = New System.Drawing.Size(128, 20)
        Me.TbNumber2ArrivedFrom.TabIndex = 69
        Me.TbNumber2ArrivedFrom.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumber2Discount
        '
        Me.TbNumber2Discount.DecLen = CType(2, Short)
        Me.TbNumber2Discount.Location = New System.Drawing.Point(157, 257)
        Me.TbNumber2Discount.MaxLength = 5
        Me.TbNumber2Discount.Name = "TbNumber2Discount"
        Me.TbNumber2Discount.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumber2Discount.Onchanged = False
        Me.TbNumber2Discount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2Discount.Size = New System.Drawing.Size(50, 20)
        Me.TbNumber2Discount.TabIndex = 66
        Me.TbNumber2Discount.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumber2SC
        '
        Me.TbNumber2SC.DecLen = CType(2, Short)
        Me.TbNumber2SC.Location = New System.Drawing.Point(157, 231)
        Me.TbNumber2SC.MaxLength = 5
        Me.TbNumber2SC.Name = "TbNumber2SC"
        Me.TbNumber2SC.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumber2SC.Onchanged = False
        Me.TbNumber2SC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2SC.Size = New System.Drawing.Size(50, 20)
        Me.TbNumber2SC.TabIndex = 62
        Me.TbNumber2SC.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumber2Rent
        '
        Me.TbNumber2Rent.DecLen = CType(2, Short)
        Me.TbNumber2Rent.Location = New System.Drawing.Point(157, 145)
        Me.TbNumber2Rent.MaxLength = 12
        Me.TbNumber2Rent.Name = "TbNumber2Rent"
        Me.TbNumber2Rent.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumber2Rent.Onchanged = False
        Me.TbNumber2Rent.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2Rent.Size = New System.Drawing.Size(94, 20)
        Me.TbNumber2Rent.TabIndex = 60
        Me.TbNumber2Rent.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumber2AddlFood
        '
        Me.TbNumber2AddlFood.DecLen = CType(0, Short)
        Me.TbNumber2AddlFood.Location = New System.Drawing.Point(157, 119)
        Me.TbNumber2AddlFood.MaxLength = 50
        Me.TbNumber2AddlFood.Name = "TbNumber2AddlFood"
        Me.TbNumber2AddlFood.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumber2AddlFood.Onchanged = False
        Me.TbNumber2AddlFood.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2AddlFood.Size = New System.Drawing.Size(175, 20)
        Me.TbNumber2AddlFood.TabIndex = 59
        Me.TbNumber2AddlFood.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumber2Child
        '
        Me.TbNumber2Child.BackColor = System.Drawing.Color.White
        Me.TbNumber2Child.DecLen = CType(0, Short)
        Me.TbNumber2Child.Location = New System.Drawing.Point(157, 66)
        Me.TbNumber2Child.MaxLength = 3
        Me.TbNumber2Child.Name = "TbNumber2Child"
        Me.TbNumber2Child.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumber2Child.Onchanged = False
        Me.TbNumber2Child.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2Child.Size = New System.Drawing.Size(40, 20)
        Me.TbNumber2Child.TabIndex = 50
        Me.TbNumber2Child.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumber2Female
        '
        Me.TbNumber2Female.BackColor = System.Drawing.Color.White
        Me.TbNumber2Female.DecLen = CType(0, Short)
        Me.TbNumber2Female.Location = New System.Drawing.Point(157, 40)
        Me.TbNumber2Female.MaxLength = 3
        Me.TbNumber2Female.Name = "TbNumber2Female"
        Me.TbNumber2Female.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumber2Female.Onchanged = False
        Me.TbNumber2Female.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2Female.Size = New System.Drawing.Size(40, 20)
        Me.TbNumber2Female.TabIndex = 49
        Me.TbNumber2Female.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumber2Male
        '
        Me.TbNumber2Male.BackColor = System.Drawing.Color.White
        Me.TbNumber2Male.DecLen = CType(0, Short)
        Me.TbNumber2Male.Location = New System.Drawing.Point(157, 14)
        Me.TbNumber2Male.MaxLength = 3
        Me.TbNumber2Male.Name = "TbNumber2Male"
        Me.TbNumber2Male.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumber2Male.Onchanged = False
        Me.TbNumber2Male.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2Male.Size = New System.Drawing.Size(40, 20)
        Me.TbNumber2Male.TabIndex = 0
        Me.TbNumber2Male.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(146, 285)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(11, 23)
        Me.Label37.TabIndex = 96
        Me.Label37.Text = "*"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(1, 281)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(150, 23)
        Me.Label52.TabIndex = 68
        Me.Label52.Text = "Arrived From"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNationalityFocus
        '
        Me.LabelNationalityFocus.BackColor = System.Drawing.Color.Cyan
        Me.LabelNationalityFocus.Location = New System.Drawing.Point(389, 160)
        Me.LabelNationalityFocus.Name = "LabelNationalityFocus"
        Me.LabelNationalityFocus.Size = New System.Drawing.Size(263, 28)
        Me.LabelNationalityFocus.TabIndex = 100
        Me.LabelNationalityFocus.Visible = False
        '
        'LabelLTVisible
        '
        Me.LabelLTVisible.BackColor = System.Drawing.Color.Cyan
        Me.LabelLTVisible.Location = New System.Drawing.Point(154, 172)
        Me.LabelLTVisible.Name = "LabelLTVisible"
        Me.LabelLTVisible.Size = New System.Drawing.Size(159, 25)
        Me.LabelLTVisible.TabIndex = 105
        Me.LabelLTVisible.Visible = False
        '
        'TabPageFinish
        '
        Me.TabPageFinish.BackColor = System.Drawing.Color.YellowGreen
        Me.TabPageFinish.BackgroundImage = CType(resources.GetObject("TabPageFinish.BackgroundImage"), System.Drawing.Image)
        Me.TabPageFinish.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageFinish.Controls.Add(Me.CheckBoxOTACommission)
        Me.TabPageFinish.Controls.Add(Me.GroupBoxOTA)
        Me.TabPageFinish.Controls.Add(Me.GroupBox3)
        Me.TabPageFinish.Controls.Add(Me.TBGSTIN)
        Me.TabPageFinish.Controls.Add(Me.Label39)
        Me.TabPageFinish.Controls.Add(Me.Label32)
        Me.TabPageFinish.Controls.Add(Me.CBMGR)
        Me.TabPageFinish.Controls.Add(Me.TabControl3)
        Me.TabPageFinish.Controls.Add(Me.GroupBox1)
        Me.TabPageFinish.Controls.Add(Me.CheckBoxIsPackage)
        Me.TabPageFinish.Controls.Add(Me.ButtonFinish)
        Me.TabPageFinish.Controls.Add(Me.Label62)
        Me.TabPageFinish.Controls.Add(Me.TbNumberTravelAgentVoucher)
        Me.TabPageFinish.Controls.Add(Me.Label71)
        Me.TabPageFinish.Location = New System.Drawing.Point(4, 34)
        Me.TabPageFinish.Name = "TabPageFinish"
        Me.TabPageFinish.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFinish.Size = New System.Drawing.Size(714, 435)
        Me.TabPageFinish.TabIndex = 2
        Me.TabPageFinish.Text = "Finish"
        '
        'CheckBoxOTACommission
        '
        Me.CheckBoxOTACommission.AutoSize = True
        Me.CheckBoxOTACommission.Location = New System.Drawing.Point(354, 387)
        Me.CheckBoxOTACommission.Name = "CheckBoxOTACommission"
        Me.CheckBoxOTACommission.Size = New System.Drawing.Size(144, 17)
        Me.CheckBoxOTACommission.TabIndex = 59
        Me.CheckBoxOTACommission.Text = "OTA Commission Posting"
        Me.CheckBoxOTACommission.UseVisualStyleBackColor = True
        '
        'GroupBoxOTA
        '
        Me.GroupBoxOTA.BackColor = System.Drawing.Color.Khaki
        Me.GroupBoxOTA.Controls.Add(Me.Label76)
        Me.GroupBoxOTA.Controls.Add(Me.TbTDSAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBTDSRate)
        Me.GroupBoxOTA.Controls.Add(Me.Label80)
        Me.GroupBoxOTA.Controls.Add(Me.Label79)
        Me.GroupBoxOTA.Controls.Add(Me.Label78)
        Me.GroupBoxOTA.Controls.Add(Me.Label77)
        Me.GroupBoxOTA.Controls.Add(Me.TBTCSAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBGSTAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBCommAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBTCSRate)
        Me.GroupBoxOTA.Controls.Add(Me.TBGSTRate)
        Me.GroupBoxOTA.Controls.Add(Me.TBCommRate)
        Me.GroupBoxOTA.Controls.Add(Me.Label75)
        Me.GroupBoxOTA.Controls.Add(Me.Label74)
        Me.GroupBoxOTA.Controls.Add(Me.Label73)
        Me.GroupBoxOTA.Location = New System.Drawing.Point(3, 341)
        Me.GroupBoxOTA.Name = "GroupBoxOTA"
        Me.GroupBoxOTA.Size = New System.Drawing.Size(343, 88)
        Me.GroupBoxOTA.TabIndex = 1
        Me.GroupBoxOTA.TabStop = False
        Me.GroupBoxOTA.Visible = False
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Location = New System.Drawing.Point(203, 63)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(43, 13)
        Me.Label76.TabIndex = 87
        Me.Label76.Text = "Amount"
        '
        'TbTDSAmt
        '
        Me.TbTDSAmt.DecLen = CType(2, Short)
        Me.TbTDSAmt.Location = New System.Drawing.Point(250, 63)
        Me.TbTDSAmt.Name = "TbTDSAmt"
        Me.TbTDSAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbTDSAmt.Onchanged = False
        Me.TbTDSAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbTDSAmt.Size = New System.Drawing.Size(91, 20)
        Me.TbTDSAmt.TabIndex = 86
        Me.TbTDSAmt.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TBTDSRate
        '
        Me.TBTDSRate.DecLen = CType(2, Short)
        Me.TBTDSRate.Location = New System.Drawing.Point(130, 63)
        Me.TBTDSRate.Name = "TBTDSRate"
        Me.TBTDSRate.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTDSRate.Onchanged = False
        Me.TBTDSRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTDSRate.Size = New System.Drawing.Size(63, 20)
        Me.TBTDSRate.TabIndex = 85
        Me.TBTDSRate.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Location = New System.Drawing.Point(4, 66)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(119, 13)
        Me.Label80.TabIndex = 84
        Me.Label80.Text = "TDS on Commission %"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Location = New System.Drawing.Point(204, 45)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(43, 13)
        Me.Label79.TabIndex = 83
        Me.Label79.Text = "Amount"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Location = New System.Drawing.Point(204, 25)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(43, 13)
        Me.Label78.TabIndex = 82
        Me.Label78.Text = "Amount"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Location = New System.Drawing.Point(204, 8)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(43, 13)
        Me.Label77.TabIndex = 81
        Me.Label77.Text = "Amount"
        '
        'TBTCSAmt
        '
        Me.TBTCSAmt.DecLen = CType(2, Short)
        Me.TBTCSAmt.Location = New System.Drawing.Point(250, 45)
        Me.TBTCSAmt.Name = "TBTCSAmt"
        Me.TBTCSAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTCSAmt.Onchanged = False
        Me.TBTCSAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCSAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBTCSAmt.TabIndex = 80
        Me.TBTCSAmt.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TBGSTAmt
        '
        Me.TBGSTAmt.DecLen = CType(2, Short)
        Me.TBGSTAmt.Location = New System.Drawing.Point(250, 25)
        Me.TBGSTAmt.Name = "TBGSTAmt"
        Me.TBGSTAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBGSTAmt.Onchanged = False
        Me.TBGSTAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBGSTAmt.TabIndex = 79
        Me.TBGSTAmt.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TBCommAmt
        '
        Me.TBCommAmt.DecLen = CType(2, Short)
        Me.TBCommAmt.Location = New System.Drawing.Point(250, 5)
        Me.TBCommAmt.Name = "TBCommAmt"
        Me.TBCommAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBCommAmt.Onchanged = False
        Me.TBCommAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCommAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBCommAmt.TabIndex = 78
        Me.TBCommAmt.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TBTCSRate
        '
        Me.TBTCSRate.DecLen = CType(2, Short)
        Me.TBTCSRate.Location = New System.Drawing.Point(130, 45)
        Me.TBTCSRate.Name = "TBTCSRate"
        Me.TBTCSRate.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTCSRate.Onchanged = False
        Me.TBTCSRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCSRate.Size = New System.Drawing.Size(63, 20)
        Me.TBTCSRate.TabIndex = 77
        Me.TBTCSRate.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TBGSTRate
        '
        Me.TBGSTRate.DecLen = CType(2, Short)
        Me.TBGSTRate.Location = New System.Drawing.Point(130, 25)
        Me.TBGSTRate.Name = "TBGSTRate"
        Me.TBGSTRate.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBGSTRate.Onchanged = False
        Me.TBGSTRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTRate.Size = New System.Drawing.Size(63, 20)
        Me.TBGSTRate.TabIndex = 76
        Me.TBGSTRate.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TBCommRate
        '
        Me.TBCommRate.DecLen = CType(2, Short)
        Me.TBCommRate.Location = New System.Drawing.Point(130, 5)
        Me.TBCommRate.Name = "TBCommRate"
        Me.TBCommRate.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBCommRate.Onchanged = False
        Me.TBCommRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCommRate.Size = New System.Drawing.Size(63, 20)
        Me.TBCommRate.TabIndex = 75
        Me.TBCommRate.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Location = New System.Drawing.Point(5, 48)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(119, 13)
        Me.Label75.TabIndex = 74
        Me.Label75.Text = "TCS on Commission %"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Location = New System.Drawing.Point(5, 28)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(119, 13)
        Me.Label74.TabIndex = 73
        Me.Label74.Text = "GST on Commission %"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Location = New System.Drawing.Point(5, 8)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(119, 13)
        Me.Label73.TabIndex = 72
        Me.Label73.Text = "OTA Commission %"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.ComboBoxAutoBillItem)
        Me.GroupBox3.Controls.Add(Me.CheckBoxAutoBill)
        Me.GroupBox3.Controls.Add(Me.TbNumberAutoBillQuantity)
        Me.GroupBox3.Controls.Add(Me.TbNumberAutoBillAmount)
        Me.GroupBox3.Controls.Add(Me.Label59)
        Me.GroupBox3.Location = New System.Drawing.Point(351, 268)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(216, 106)
        Me.GroupBox3.TabIndex = 57
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Auto Food Bill"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Location = New System.Drawing.Point(116, 60)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(46, 13)
        Me.Label61.TabIndex = 45
        Me.Label61.Text = "Quantity"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Location = New System.Drawing.Point(3, 60)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(30, 13)
        Me.Label60.TabIndex = 44
        Me.Label60.Text = "Rate"
        '
        'ComboBoxAutoBillItem
        '
        Me.ComboBoxAutoBillItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxAutoBillItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxAutoBillItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAutoBillItem.FormattingEnabled = True
        Me.ComboBoxAutoBillItem.Location = New System.Drawing.Point(2, 30)
        Me.ComboBoxAutoBillItem.Name = "ComboBoxAutoBillItem"
        Me.ComboBoxAutoBillItem.Size = New System.Drawing.Size(213, 21)
        Me.ComboBoxAutoBillItem.TabIndex = 43
        '
        'CheckBoxAutoBill
        '
        Me.CheckBoxAutoBill.AutoSize = True
        Me.CheckBoxAutoBill.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxAutoBill.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxAutoBill.Location = New System.Drawing.Point(122, 83)
        Me.CheckBoxAutoBill.Name = "CheckBoxAutoBill"
        Me.CheckBoxAutoBill.Size = New System.Drawing.Size(91, 17)
        Me.CheckBoxAutoBill.TabIndex = 1
        Me.CheckBoxAutoBill.Text = "Auto Food Bill"
        Me.CheckBoxAutoBill.UseVisualStyleBackColor = False
        '
        'TbNumberAutoBillQuantity
        '
        Me.TbNumberAutoBillQuantity.DecLen = CType(0, Short)
        Me.TbNumberAutoBillQuantity.Location = New System.Drawing.Point(163, 56)
        Me.TbNumberAutoBillQuantity.MaxLength = 2
        Me.TbNumberAutoBillQuantity.Name = "TbNumberAutoBillQuantity"
        Me.TbNumberAutoBillQuantity.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumberAutoBillQuantity.Onchanged = False
        Me.TbNumberAutoBillQuantity.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberAutoBillQuantity.Size = New System.Drawing.Size(51, 20)
        Me.TbNumberAutoBillQuantity.TabIndex = 47
        Me.TbNumberAutoBillQuantity.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberAutoBillAmount
        '
        Me.TbNumberAutoBillAmount.DecLen = CType(2, Short)
        Me.TbNumberAutoBillAmount.Location = New System.Drawing.Point(36, 56)
        Me.TbNumberAutoBillAmount.MaxLength = 10
        Me.TbNumberAutoBillAmount.Name = "TbNumberAutoBillAmount"
        Me.TbNumberAutoBillAmount.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumberAutoBillAmount.Onchanged = False
        Me.TbNumberAutoBillAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberAutoBillAmount.Size = New System.Drawing.Size(71, 20)
        Me.TbNumberAutoBillAmount.TabIndex = 46
        Me.TbNumberAutoBillAmount.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Location = New System.Drawing.Point(6, 16)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(125, 13)
        Me.Label59.TabIndex = 2
        Me.Label59.Text = "Select Items To Be Billed"
        '
        'TBGSTIN
        '
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(124, 291)
        Me.TBGSTIN.MaxLength = 15
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(128, 20)
        Me.TBGSTIN.TabIndex = 56
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(19, 294)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(99, 13)
        Me.Label39.TabIndex = 55
        Me.Label39.Text = "GSTIN"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(19, 271)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(99, 13)
        Me.Label32.TabIndex = 54
        Me.Label32.Text = "Marketing Manager"
        '
        'CBMGR
        '
        Me.CBMGR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBMGR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBMGR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBMGR.FormattingEnabled = True
        Me.CBMGR.Location = New System.Drawing.Point(124, 267)
        Me.CBMGR.Name = "CBMGR"
        Me.CBMGR.Size = New System.Drawing.Size(186, 21)
        Me.CBMGR.TabIndex = 53
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPagePassportDetails)
        Me.TabControl3.Controls.Add(Me.TabPageCoOccupants)
        Me.TabControl3.Controls.Add(Me.TabPageGroupDetails)
        Me.TabControl3.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl3.ItemSize = New System.Drawing.Size(62, 35)
        Me.TabControl3.Location = New System.Drawing.Point(0, 3)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(545, 261)
        Me.TabControl3.TabIndex = 0
        '
        'TabPagePassportDetails
        '
        Me.TabPagePassportDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPagePassportDetails.Controls.Add(Me.Grid2)
        Me.TabPagePassportDetails.Location = New System.Drawing.Point(4, 39)
        Me.TabPagePassportDetails.Name = "TabPagePassportDetails"
        Me.TabPagePassportDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePassportDetails.Size = New System.Drawing.Size(537, 218)
        Me.TabPagePassportDetails.TabIndex = 0
        Me.TabPagePassportDetails.Text = "Passport & Visa Details"
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.AllowUserToOrderColumns = True
        Me.Grid2.AllowUserToResizeColumns = False
        Me.Grid2.AllowUserToResizeRows = False
        Me.Grid2.BackgroundColor = System.Drawing.Color.LemonChiffon
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid2.Location = New System.Drawing.Point(3, 3)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid2.Size = New System.Drawing.Size(531, 206)
        Me.Grid2.TabIndex = 0
        '
        'TabPageCoOccupants
        '
        Me.TabPageCoOccupants.BackColor = System.Drawing.Color.MediumAquamarine
        Me.TabPageCoOccupants.Controls.Add(Me.Grid1)
        Me.TabPageCoOccupants.Location = New System.Drawing.Point(4, 39)
        Me.TabPageCoOccupants.Name = "TabPageCoOccupants"
        Me.TabPageCoOccupants.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCoOccupants.Size = New System.Drawing.Size(537, 218)
        Me.TabPageCoOccupants.TabIndex = 1
        Me.TabPageCoOccupants.Text = "Co-Occupants Details"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grid1rno, Me.gname, Me.fname, Me.sex, Me.age, Me.Occupation})
        Me.Grid1.DecLen = CType(0, Short)
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.Location = New System.Drawing.Point(3, 3)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.NumOnly = CType(0, Short)
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(531, 212)
        Me.Grid1.TabIndex = 0
        '
        'grid1rno
        '
        Me.grid1rno.HeaderText = "RNO"
        Me.grid1rno.Name = "grid1rno"
        Me.grid1rno.ReadOnly = True
        Me.grid1rno.Width = 60
        '
        'gname
        '
        Me.gname.HeaderText = "Guest Name"
        Me.gname.Name = "gname"
        Me.gname.Width = 150
        '
        'fname
        '
        Me.fname.HeaderText = "Father/Husband Name"
        Me.fname.Name = "fname"
        Me.fname.Width = 120
        '
        'sex
        '
        Me.sex.HeaderText = "SEX"
        Me.sex.Items.AddRange(New Object() {"Male", "Female"})
        Me.sex.Name = "sex"
        Me.sex.Width = 60
        '
        'age
        '
        Me.age.HeaderText = "AGE"
        Me.age.Name = "age"
        Me.age.Width = 50
        '
        'Occupation
        '
        Me.Occupation.HeaderText = "Occupation"
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Width = 80
        '
        'TabPageGroupDetails
        '
        Me.TabPageGroupDetails.BackColor = System.Drawing.Color.HotPink
        Me.TabPageGroupDetails.Controls.Add(Me.GGrid)
        Me.TabPageGroupDetails.Location = New System.Drawing.Point(4, 39)
        Me.TabPageGroupDetails.Name = "TabPageGroupDetails"
        Me.TabPageGroupDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGroupDetails.Size = New System.Drawing.Size(537, 218)
        Me.TabPageGroupDetails.TabIndex = 2
        Me.TabPageGroupDetails.Text = "Group Room Details"
        '
        'GGrid
        '
        Me.GGrid.AllowUserToAddRows = False
        Me.GGrid.AllowUserToDeleteRows = False
        Me.GGrid.AllowUserToResizeColumns = False
        Me.GGrid.AllowUserToResizeRows = False
        Me.GGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RNOA, Me.male, Me.Female, Me.Child, Me.GRNO, Me.Rent, Me.Nett, Me.ExtraBed, Me.Food, Me.ORGRENT, Me.RNO})
        Me.GGrid.DecLen = CType(0, Short)
        Me.GGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GGrid.Location = New System.Drawing.Point(3, 3)
        Me.GGrid.Name = "GGrid"
        Me.GGrid.NumOnly = CType(0, Short)
        Me.GGrid.RowHeadersVisible = False
        Me.GGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GGrid.Size = New System.Drawing.Size(531, 212)
        Me.GGrid.TabIndex = 1
        '
        'RNOA
        '
        Me.RNOA.HeaderText = "RNO"
        Me.RNOA.Name = "RNOA"
        Me.RNOA.ReadOnly = True
        Me.RNOA.Width = 60
        '
        'male
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.male.DefaultCellStyle = DataGridViewCellStyle13
        Me.male.HeaderText = "Male"
        Me.male.Name = "male"
        Me.male.Width = 50
        '
        'Female
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.Female.DefaultCellStyle = DataGridViewCellStyle14
        Me.Female.HeaderText = "Female"
        Me.Female.Name = "Female"
        Me.Female.Width = 50
        '
        'Child
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.Child.DefaultCellStyle = DataGridViewCellStyle15
        Me.Child.HeaderText = "Child"
        Me.Child.Name = "Child"
        Me.Child.Width = 50
        '
        'GRNO
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "0"
        DataGridViewCellStyle16.NullValue = "0"
        Me.GRNO.DefaultCellStyle = DataGridViewCellStyle16
        Me.GRNO.HeaderText = "GRNO"
        Me.GRNO.Name = "GRNO"
        Me.GRNO.Width = 60
        '
        'Rent
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Rent.DefaultCellStyle = DataGridViewCellStyle17
        Me.Rent.HeaderText = "Rent"
        Me.Rent.Name = "Rent"
        Me.Rent.Width = 70
        '
        'Nett
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.Nett.DefaultCellStyle = DataGridViewCellStyle20
        Me.Nett.HeaderText = "NettRent"
        Me.Nett.Name = "Nett"
        Me.Nett.Width = 60
        '
        'ExtraBed
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.ExtraBed.DefaultCellStyle = DataGridViewCellStyle21
        Me.ExtraBed.HeaderText = "Extra Bed"
        Me.ExtraBed.Name = "ExtraBed"
        Me.ExtraBed.Width = 60
        '
        'Food
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.Food.DefaultCellStyle = DataGridViewCellStyle18
        Me.Food.HeaderText = "Food Chgs"
        Me.Food.Name = "Food"
        Me.Food.Width = 60
        '
        'ORGRENT
        '
        Me.ORGRENT.HeaderText = "ORGRENT"
        Me.ORGRENT.Name = "ORGRENT"
        Me.ORGRENT.Visible = False
        '
        'RNO
        '
        Me.RNO.HeaderText = "RNO"
        Me.RNO.Name = "RNO"
        Me.RNO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RNO.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox1.Controls.Add(Me.LabelPackPax)
        Me.GroupBox1.Controls.Add(Me.LabelPackageDays)
        Me.GroupBox1.Controls.Add(Me.ButtonPack)
        Me.GroupBox1.Controls.Add(Me.TbNumberFoodCost)
        Me.GroupBox1.Controls.Add(Me.TbNumberPackAmount)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Controls.Add(Me.Label68)
        Me.GroupBox1.Controls.Add(Me.Label67)
        Me.GroupBox1.Controls.Add(Me.Label66)
        Me.GroupBox1.Location = New System.Drawing.Point(551, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(157, 217)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Package Details"
        Me.GroupBox1.Visible = False
        '
        'LabelPackPax
        '
        Me.LabelPackPax.Location = New System.Drawing.Point(95, 64)
        Me.LabelPackPax.Name = "LabelPackPax"
        Me.LabelPackPax.Size = New System.Drawing.Size(42, 18)
        Me.LabelPackPax.TabIndex = 65
        Me.LabelPackPax.Text = "Pax"
        '
        'LabelPackageDays
        '
        Me.LabelPackageDays.Location = New System.Drawing.Point(95, 35)
        Me.LabelPackageDays.Name = "LabelPackageDays"
        Me.LabelPackageDays.Size = New System.Drawing.Size(42, 18)
        Me.LabelPackageDays.TabIndex = 64
        Me.LabelPackageDays.Text = "Days"
        '
        'ButtonPack
        '
        Me.ButtonPack.Location = New System.Drawing.Point(9, 163)
        Me.ButtonPack.Name = "ButtonPack"
        Me.ButtonPack.Size = New System.Drawing.Size(141, 27)
        Me.ButtonPack.TabIndex = 63
        Me.ButtonPack.Text = "Generate Package"
        Me.ButtonPack.UseVisualStyleBackColor = True
        '
        'TbNumberFoodCost
        '
        Me.TbNumberFoodCost.DecLen = CType(2, Short)
        Me.TbNumberFoodCost.Location = New System.Drawing.Point(95, 115)
        Me.TbNumberFoodCost.MaxLength = 5
        Me.TbNumberFoodCost.Name = "TbNumberFoodCost"
        Me.TbNumberFoodCost.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumberFoodCost.Onchanged = False
        Me.TbNumberFoodCost.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberFoodCost.Size = New System.Drawing.Size(56, 20)
        Me.TbNumberFoodCost.TabIndex = 62
        Me.TbNumberFoodCost.Text = "1500"
        Me.TbNumberFoodCost.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'TbNumberPackAmount
        '
        Me.TbNumberPackAmount.DecLen = CType(2, Short)
        Me.TbNumberPackAmount.Location = New System.Drawing.Point(95, 89)
        Me.TbNumberPackAmount.MaxLength = 12
        Me.TbNumberPackAmount.Name = "TbNumberPackAmount"
        Me.TbNumberPackAmount.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TbNumberPackAmount.Onchanged = False
        Me.TbNumberPackAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberPackAmount.Size = New System.Drawing.Size(56, 20)
        Me.TbNumberPackAmount.TabIndex = 61
        Me.TbNumberPackAmount.Text = "1500"
        Me.TbNumberPackAmount.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(6, 119)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(95, 18)
        Me.Label69.TabIndex = 3
        Me.Label69.Text = "Food Cost (%)"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(6, 92)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(95, 18)
        Me.Label68.TabIndex = 2
        Me.Label68.Text = "Package Amount"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(6, 64)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(95, 18)
        Me.Label67.TabIndex = 1
        Me.Label67.Text = "Package Pax"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(6, 35)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(95, 18)
        Me.Label66.TabIndex = 0
        Me.Label66.Text = "Package Days"
        '
        'CheckBoxIsPackage
        '
        Me.CheckBoxIsPackage.AutoSize = True
        Me.CheckBoxIsPackage.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxIsPackage.Location = New System.Drawing.Point(551, 25)
        Me.CheckBoxIsPackage.Name = "CheckBoxIsPackage"
        Me.CheckBoxIsPackage.Size = New System.Drawing.Size(89, 17)
        Me.CheckBoxIsPackage.TabIndex = 51
        Me.CheckBoxIsPackage.Text = "Is Package ?"
        Me.CheckBoxIsPackage.UseVisualStyleBackColor = False
        '
        'ButtonFinish
        '
        Me.ButtonFinish.Location = New System.Drawing.Point(571, 300)
        Me.ButtonFinish.Name = "ButtonFinish"
        Me.ButtonFinish.Size = New System.Drawing.Size(137, 55)
        Me.ButtonFinish.TabIndex = 50
        Me.ButtonFinish.Text = "&Update Details"
        Me.ButtonFinish.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Location = New System.Drawing.Point(6, 309)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(112, 35)
        Me.Label62.TabIndex = 48
        Me.Label62.Text = "Travel Agent Voucher Number (If Any)"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbNumberTravelAgentVoucher
        '
        Me.TbNumberTravelAgentVoucher.DecLen = CType(0, Short)
        Me.TbNumberTravelAgentVoucher.Location = New System.Drawing.Point(124, 313)
        Me.TbNumberTravelAgentVoucher.Name = "TbNumberTravelAgentVoucher"
        Me.TbNumberTravelAgentVoucher.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumberTravelAgentVoucher.Onchanged = False
        Me.TbNumberTravelAgentVoucher.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumberTravelAgentVoucher.Size = New System.Drawing.Size(181, 20)
        Me.TbNumberTravelAgentVoucher.TabIndex = 49
        Me.TbNumberTravelAgentVoucher.TextCase = JalroDex.TBNUmber.TextCase1.DEFAULTCASE
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Cyan
        Me.Label71.Location = New System.Drawing.Point(9, 264)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(305, 28)
        Me.Label71.TabIndex = 58
        Me.Label71.Visible = False
        '
        'LabelRoomNo
        '
        Me.LabelRoomNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelRoomNo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRoomNo.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LabelRoomNo.Location = New System.Drawing.Point(247, 7)
        Me.LabelRoomNo.Name = "LabelRoomNo"
        Me.LabelRoomNo.Size = New System.Drawing.Size(483, 23)
        Me.LabelRoomNo.TabIndex = 0
        Me.LabelRoomNo.Text = "Guest Name"
        Me.LabelRoomNo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "RNO"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Guest Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Father/Husband Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 120
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Occupation"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "RNO"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "ORGRENT"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'Frm_QCheckUNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(742, 504)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.LabelRoomNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_QCheckUNew"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quick Check-In - Update"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageGuestName.ResumeLayout(False)
        Me.TabPageGuestName.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPageNewGuest.ResumeLayout(False)
        Me.TabPageNewGuest.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TabPageRegularGuest.ResumeLayout(False)
        Me.TabPageRegularGuest.PerformLayout()
        Me.TabPageCompanyGuest.ResumeLayout(False)
        Me.TabPageCompanyGuest.PerformLayout()
        Me.TabPageRentDiscount.ResumeLayout(False)
        Me.TabPageRentDiscount.PerformLayout()
        Me.TabPageFinish.ResumeLayout(False)
        Me.TabPageFinish.PerformLayout()
        Me.GroupBoxOTA.ResumeLayout(False)
        Me.GroupBoxOTA.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPagePassportDetails.ResumeLayout(False)
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCoOccupants.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageGroupDetails.ResumeLayout(False)
        CType(Me.GGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
