Partial Class Frm_BnqBooking
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_BnqBooking))
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label40 = New System.Windows.Forms.Label
        Me.TBGSTIN = New JalroDex.TBNUmber
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TBEmail = New JalroDex.TBNUmber
        Me.TBFax = New JalroDex.TBNUmber
        Me.TBPhone = New JalroDex.TBNUmber
        Me.TBPin = New JalroDex.TBNUmber
        Me.TBState = New JalroDex.TBNUmber
        Me.TBCity = New JalroDex.TBNUmber
        Me.TBAdd3 = New JalroDex.TBNUmber
        Me.TBAdd2 = New JalroDex.TBNUmber
        Me.TBAdd1 = New JalroDex.TBNUmber
        Me.TBName = New JalroDex.TBNUmber
        Me.CBAddress = New System.Windows.Forms.ComboBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBoxRG = New System.Windows.Forms.ComboBox
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.LabelCOGSTIN = New System.Windows.Forms.Label
        Me.LabelCOEMAIL = New System.Windows.Forms.Label
        Me.LabelCOFAX = New System.Windows.Forms.Label
        Me.LabelCOPHONE = New System.Windows.Forms.Label
        Me.LabelCOPIN = New System.Windows.Forms.Label
        Me.LabelCOSTATE = New System.Windows.Forms.Label
        Me.LabelCOCITY = New System.Windows.Forms.Label
        Me.LabelCOADD3 = New System.Windows.Forms.Label
        Me.LabelCOADD2 = New System.Windows.Forms.Label
        Me.LabelCOADD1 = New System.Windows.Forms.Label
        Me.LabelCONAME = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.PBTBList1 = New JalroDex.PBTBList
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label39 = New System.Windows.Forms.Label
        Me.TBFoodRateperHead = New JalroDex.TBNUmber
        Me.RBNonVeg = New System.Windows.Forms.RadioButton
        Me.RBVeg = New System.Windows.Forms.RadioButton
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBoxFunction = New System.Windows.Forms.ComboBox
        Me.ComboBoxHalls = New System.Windows.Forms.ComboBox
        Me.TBContactPhone = New JalroDex.TBNUmber
        Me.TBContactPerson = New JalroDex.TBNUmber
        Me.TBMaxPax = New JalroDex.TBNUmber
        Me.TBMinPax = New JalroDex.TBNUmber
        Me.TBRatePerHEad = New JalroDex.TBNUmber
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.ListView4 = New System.Windows.Forms.ListView
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.DGV2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ButtonUpdate = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.TBAdvance = New JalroDex.TBNUmber
        Me.TabControl4 = New System.Windows.Forms.TabControl
        Me.TabCash = New System.Windows.Forms.TabPage
        Me.Label29 = New System.Windows.Forms.Label
        Me.TabCrCard = New System.Windows.Forms.TabPage
        Me.CrCardHolder = New JalroDex.TBNUmber
        Me.CrCardType = New System.Windows.Forms.ComboBox
        Me.CrCardNo = New System.Windows.Forms.MaskedTextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.TabDDChq = New System.Windows.Forms.TabPage
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TbDrawer = New JalroDex.TBNUmber
        Me.TbChequeBank = New JalroDex.TBNUmber
        Me.TbChqNumber = New JalroDex.TBNUmber
        Me.TabGL = New System.Windows.Forms.TabPage
        Me.TbGLACTEXT = New JalroDex.TBNUmber
        Me.Label36 = New System.Windows.Forms.Label
        Me.ComboBoxGL = New System.Windows.Forms.ComboBox
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.Label38 = New System.Windows.Forms.Label
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabCash.SuspendLayout()
        Me.TabCrCard.SuspendLayout()
        Me.TabDDChq.SuspendLayout()
        Me.TabGL.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.BackColor = System.Drawing.Color.OliveDrab
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(907, 559)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(97, 40)
        Me.ButtonExit.TabIndex = 87
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(72, 96)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox1.TabIndex = 89
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.ItemSize = New System.Drawing.Size(215, 30)
        Me.TabControl1.Location = New System.Drawing.Point(72, 123)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(878, 430)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 90
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Goldenrod
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(870, 392)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Name & Address (F9)"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl2.ItemSize = New System.Drawing.Size(215, 30)
        Me.TabControl2.Location = New System.Drawing.Point(6, 20)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(858, 366)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl2.TabIndex = 91
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.TabPage7.Controls.Add(Me.Label40)
        Me.TabPage7.Controls.Add(Me.TBGSTIN)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Controls.Add(Me.Label6)
        Me.TabPage7.Controls.Add(Me.Label5)
        Me.TabPage7.Controls.Add(Me.Label4)
        Me.TabPage7.Controls.Add(Me.Label3)
        Me.TabPage7.Controls.Add(Me.Label2)
        Me.TabPage7.Controls.Add(Me.Label1)
        Me.TabPage7.Controls.Add(Me.TBEmail)
        Me.TabPage7.Controls.Add(Me.TBFax)
        Me.TabPage7.Controls.Add(Me.TBPhone)
        Me.TabPage7.Controls.Add(Me.TBPin)
        Me.TabPage7.Controls.Add(Me.TBState)
        Me.TabPage7.Controls.Add(Me.TBCity)
        Me.TabPage7.Controls.Add(Me.TBAdd3)
        Me.TabPage7.Controls.Add(Me.TBAdd2)
        Me.TabPage7.Controls.Add(Me.TBAdd1)
        Me.TabPage7.Controls.Add(Me.TBName)
        Me.TabPage7.Controls.Add(Me.CBAddress)
        Me.TabPage7.Location = New System.Drawing.Point(4, 34)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(850, 328)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "New Customer"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(39, 302)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(96, 16)
        Me.Label40.TabIndex = 109
        Me.Label40.Text = "Buyer GSTN"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBGSTIN
        '
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(141, 302)
        Me.TBGSTIN.MaxLength = 15
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(252, 20)
        Me.TBGSTIN.TabIndex = 108
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.UPPERCASE
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(39, 272)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "email"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(39, 246)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "Fax"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(39, 220)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 105
        Me.Label5.Text = "Phones"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(39, 194)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "PIN"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(39, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "State"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(39, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "City"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(39, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Adddress"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBEmail
        '
        Me.TBEmail.DecLen = CType(0, Short)
        Me.TBEmail.Location = New System.Drawing.Point(141, 272)
        Me.TBEmail.MaxLength = 200
        Me.TBEmail.Name = "TBEmail"
        Me.TBEmail.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBEmail.Onchanged = False
        Me.TBEmail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEmail.Size = New System.Drawing.Size(252, 20)
        Me.TBEmail.TabIndex = 100
        Me.TBEmail.TextCase = JalroDex.TBNUmber.TextCase1.UPPERCASE
        '
        'TBFax
        '
        Me.TBFax.DecLen = CType(0, Short)
        Me.TBFax.Location = New System.Drawing.Point(141, 246)
        Me.TBFax.MaxLength = 50
        Me.TBFax.Name = "TBFax"
        Me.TBFax.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBFax.Onchanged = False
        Me.TBFax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFax.Size = New System.Drawing.Size(252, 20)
        Me.TBFax.TabIndex = 99
        Me.TBFax.TextCase = JalroDex.TBNUmber.TextCase1.PROPER
        '
        'TBPhone
        '
        Me.TBPhone.DecLen = CType(0, Short)
        Me.TBPhone.Location = New System.Drawing.Point(141, 220)
        Me.TBPhone.MaxLength = 50
        Me.TBPhone.Name = "TBPhone"
        Me.TBPhone.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBPhone.Onchanged = False
        Me.TBPhone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPhone.Size = New System.Drawing.Size(252, 20)
        Me.TBPhone.TabIndex = 98
        Me.TBPhone.TextCase = JalroDex.TBNUmber.TextCase1.SENTENCE
        '
        'TBPin
        '
        Me.TBPin.DecLen = CType(0, Short)
        Me.TBPin.Location = New System.Drawing.Point(141, 194)
        Me.TBPin.MaxLength = 10
        Me.TBPin.Name = "TBPin"
        Me.TBPin.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBPin.Onchanged = False
        Me.TBPin.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPin.Size = New System.Drawing.Size(252, 20)
        Me.TBPin.TabIndex = 97
        Me.TBPin.TextCase = JalroDex.TBNUmber.TextCase1.SENTENCE
        '
        'TBState
        '
        Me.TBState.DecLen = CType(0, Short)
        Me.TBState.Location = New System.Drawing.Point(141, 168)
        Me.TBState.MaxLength = 50
        Me.TBState.Name = "TBState"
        Me.TBState.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBState.Onchanged = False
        Me.TBState.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBState.Size = New System.Drawing.Size(252, 20)
        Me.TBState.TabIndex = 96
        Me.TBState.TextCase = JalroDex.TBNUmber.TextCase1.SENTENCE
        '
        'TBCity
        '
        Me.TBCity.DecLen = CType(0, Short)
        Me.TBCity.Location = New System.Drawing.Point(141, 142)
        Me.TBCity.MaxLength = 50
        Me.TBCity.Name = "TBCity"
        Me.TBCity.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBCity.Onchanged = False
        Me.TBCity.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCity.Size = New System.Drawing.Size(252, 20)
        Me.TBCity.TabIndex = 95
        Me.TBCity.TextCase = JalroDex.TBNUmber.TextCase1.SENTENCE
        '
        'TBAdd3
        '
        Me.TBAdd3.DecLen = CType(0, Short)
        Me.TBAdd3.Location = New System.Drawing.Point(141, 116)
        Me.TBAdd3.MaxLength = 50
        Me.TBAdd3.Name = "TBAdd3"
        Me.TBAdd3.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBAdd3.Onchanged = False
        Me.TBAdd3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd3.Size = New System.Drawing.Size(252, 20)
        Me.TBAdd3.TabIndex = 94
        Me.TBAdd3.TextCase = JalroDex.TBNUmber.TextCase1.SENTENCE
        '
        'TBAdd2
        '
        Me.TBAdd2.DecLen = CType(0, Short)
        Me.TBAdd2.Location = New System.Drawing.Point(141, 90)
        Me.TBAdd2.MaxLength = 50
        Me.TBAdd2.Name = "TBAdd2"
        Me.TBAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBAdd2.Onchanged = False
        Me.TBAdd2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd2.Size = New System.Drawing.Size(252, 20)
        Me.TBAdd2.TabIndex = 93
        Me.TBAdd2.TextCase = JalroDex.TBNUmber.TextCase1.SENTENCE
        '
        'TBAdd1
        '
        Me.TBAdd1.DecLen = CType(0, Short)
        Me.TBAdd1.Location = New System.Drawing.Point(141, 64)
        Me.TBAdd1.MaxLength = 50
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBAdd1.Onchanged = False
        Me.TBAdd1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd1.Size = New System.Drawing.Size(252, 20)
        Me.TBAdd1.TabIndex = 92
        Me.TBAdd1.TextCase = JalroDex.TBNUmber.TextCase1.SENTENCE
        '
        'TBName
        '
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Location = New System.Drawing.Point(141, 38)
        Me.TBName.MaxLength = 50
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBName.Onchanged = False
        Me.TBName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBName.Size = New System.Drawing.Size(252, 20)
        Me.TBName.TabIndex = 91
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.SENTENCE
        '
        'CBAddress
        '
        Me.CBAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBAddress.FormattingEnabled = True
        Me.CBAddress.Location = New System.Drawing.Point(39, 38)
        Me.CBAddress.Name = "CBAddress"
        Me.CBAddress.Size = New System.Drawing.Size(96, 21)
        Me.CBAddress.TabIndex = 90
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.Wheat
        Me.TabPage8.Controls.Add(Me.Label41)
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.Label17)
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.TabPage8.Controls.Add(Me.Label15)
        Me.TabPage8.Controls.Add(Me.Label14)
        Me.TabPage8.Controls.Add(Me.Label13)
        Me.TabPage8.Controls.Add(Me.Label12)
        Me.TabPage8.Controls.Add(Me.Label11)
        Me.TabPage8.Controls.Add(Me.Label10)
        Me.TabPage8.Controls.Add(Me.Label9)
        Me.TabPage8.Controls.Add(Me.Label8)
        Me.TabPage8.Controls.Add(Me.ComboBoxRG)
        Me.TabPage8.Location = New System.Drawing.Point(4, 34)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(850, 328)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "Regular Customer"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(428, 260)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(257, 16)
        Me.Label41.TabIndex = 113
        Me.Label41.Text = "Buyers GSTIN"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(428, 228)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(257, 16)
        Me.Label18.TabIndex = 112
        Me.Label18.Text = "email"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(428, 207)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(257, 16)
        Me.Label17.TabIndex = 111
        Me.Label17.Text = "fax"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(428, 186)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(257, 16)
        Me.Label16.TabIndex = 110
        Me.Label16.Text = "Phones"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(428, 165)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(257, 16)
        Me.Label15.TabIndex = 109
        Me.Label15.Text = "PIN"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(428, 144)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(257, 16)
        Me.Label14.TabIndex = 108
        Me.Label14.Text = "state"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(428, 123)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(257, 16)
        Me.Label13.TabIndex = 107
        Me.Label13.Text = "city"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(428, 102)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(257, 16)
        Me.Label12.TabIndex = 106
        Me.Label12.Text = "Adddress"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(428, 81)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(257, 16)
        Me.Label11.TabIndex = 105
        Me.Label11.Text = "Adddress"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(428, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(257, 16)
        Me.Label10.TabIndex = 104
        Me.Label10.Text = "Adddress"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(428, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(257, 16)
        Me.Label9.TabIndex = 103
        Me.Label9.Text = "name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(337, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 16)
        Me.Label8.TabIndex = 102
        Me.Label8.Text = "Adddress"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxRG
        '
        Me.ComboBoxRG.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxRG.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRG.FormattingEnabled = True
        Me.ComboBoxRG.Location = New System.Drawing.Point(32, 34)
        Me.ComboBoxRG.Name = "ComboBoxRG"
        Me.ComboBoxRG.Size = New System.Drawing.Size(282, 21)
        Me.ComboBoxRG.TabIndex = 91
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.RosyBrown
        Me.TabPage12.Controls.Add(Me.LabelCOGSTIN)
        Me.TabPage12.Controls.Add(Me.LabelCOEMAIL)
        Me.TabPage12.Controls.Add(Me.LabelCOFAX)
        Me.TabPage12.Controls.Add(Me.LabelCOPHONE)
        Me.TabPage12.Controls.Add(Me.LabelCOPIN)
        Me.TabPage12.Controls.Add(Me.LabelCOSTATE)
        Me.TabPage12.Controls.Add(Me.LabelCOCITY)
        Me.TabPage12.Controls.Add(Me.LabelCOADD3)
        Me.TabPage12.Controls.Add(Me.LabelCOADD2)
        Me.TabPage12.Controls.Add(Me.LabelCOADD1)
        Me.TabPage12.Controls.Add(Me.LabelCONAME)
        Me.TabPage12.Controls.Add(Me.Label42)
        Me.TabPage12.Controls.Add(Me.Label43)
        Me.TabPage12.Controls.Add(Me.Label44)
        Me.TabPage12.Controls.Add(Me.Label45)
        Me.TabPage12.Controls.Add(Me.Label46)
        Me.TabPage12.Controls.Add(Me.Label47)
        Me.TabPage12.Controls.Add(Me.Label48)
        Me.TabPage12.Controls.Add(Me.Label49)
        Me.TabPage12.Controls.Add(Me.Label50)
        Me.TabPage12.Controls.Add(Me.Label51)
        Me.TabPage12.Controls.Add(Me.Label52)
        Me.TabPage12.Controls.Add(Me.ListBox1)
        Me.TabPage12.Controls.Add(Me.PBTBList1)
        Me.TabPage12.Location = New System.Drawing.Point(4, 34)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(850, 328)
        Me.TabPage12.TabIndex = 4
        Me.TabPage12.Text = "Company Client"
        '
        'LabelCOGSTIN
        '
        Me.LabelCOGSTIN.Location = New System.Drawing.Point(429, 286)
        Me.LabelCOGSTIN.Name = "LabelCOGSTIN"
        Me.LabelCOGSTIN.Size = New System.Drawing.Size(257, 16)
        Me.LabelCOGSTIN.TabIndex = 137
        Me.LabelCOGSTIN.Text = "Buyers GSTIN"
        Me.LabelCOGSTIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOEMAIL
        '
        Me.LabelCOEMAIL.Location = New System.Drawing.Point(429, 254)
        Me.LabelCOEMAIL.Name = "LabelCOEMAIL"
        Me.LabelCOEMAIL.Size = New System.Drawing.Size(257, 16)
        Me.LabelCOEMAIL.TabIndex = 136
        Me.LabelCOEMAIL.Text = "email"
        Me.LabelCOEMAIL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOFAX
        '
        Me.LabelCOFAX.Location = New System.Drawing.Point(429, 233)
        Me.LabelCOFAX.Name = "LabelCOFAX"
        Me.LabelCOFAX.Size = New System.Drawing.Size(257, 16)
        Me.LabelCOFAX.TabIndex = 135
        Me.LabelCOFAX.Text = "fax"
        Me.LabelCOFAX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOPHONE
        '
        Me.LabelCOPHONE.Location = New System.Drawing.Point(429, 212)
        Me.LabelCOPHONE.Name = "LabelCOPHONE"
        Me.LabelCOPHONE.Size = New System.Drawing.Size(257, 16)
        Me.LabelCOPHONE.TabIndex = 134
        Me.LabelCOPHONE.Text = "Phones"
        Me.LabelCOPHONE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOPIN
        '
        Me.LabelCOPIN.Location = New System.Drawing.Point(429, 191)
        Me.LabelCOPIN.Name = "LabelCOPIN"
        Me.LabelCOPIN.Size = New System.Drawing.Size(257, 16)
        Me.LabelCOPIN.TabIndex = 133
        Me.LabelCOPIN.Text = "PIN"
        Me.LabelCOPIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOSTATE
        '
        Me.LabelCOSTATE.Location = New System.Drawing.Point(429, 170)
        Me.LabelCOSTATE.Name = "LabelCOSTATE"
        Me.LabelCOSTATE.Size = New System.Drawing.Size(257, 16)
        Me.LabelCOSTATE.TabIndex = 132
        Me.LabelCOSTATE.Text = "state"
        Me.LabelCOSTATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOCITY
        '
        Me.LabelCOCITY.Location = New System.Drawing.Point(429, 149)
        Me.LabelCOCITY.Name = "LabelCOCITY"
        Me.LabelCOCITY.Size = New System.Drawing.Size(257, 16)
        Me.LabelCOCITY.TabIndex = 131
        Me.LabelCOCITY.Text = "city"
        Me.LabelCOCITY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOADD3
        '
        Me.LabelCOADD3.Location = New System.Drawing.Point(429, 128)
        Me.LabelCOADD3.Name = "LabelCOADD3"
        Me.LabelCOADD3.Size = New System.Drawing.Size(257, 16)
        Me.LabelCOADD3.TabIndex = 130
        Me.LabelCOADD3.Text = "Adddress"
        Me.LabelCOADD3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOADD2
        '
        Me.LabelCOADD2.Location = New System.Drawing.Point(429, 107)
        Me.LabelCOADD2.Name = "LabelCOADD2"
        Me.LabelCOADD2.Size = New System.Drawing.Size(257, 16)
        Me.LabelCOADD2.TabIndex = 129
        Me.LabelCOADD2.Text = "Adddress"
        Me.LabelCOADD2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOADD1
        '
        Me.LabelCOADD1.Location = New System.Drawing.Point(429, 86)
        Me.LabelCOADD1.Name = "LabelCOADD1"
        Me.LabelCOADD1.Size = New System.Drawing.Size(257, 16)
        Me.LabelCOADD1.TabIndex = 128
        Me.LabelCOADD1.Text = "Adddress"
        Me.LabelCOADD1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCONAME
        '
        Me.LabelCONAME.Location = New System.Drawing.Point(429, 65)
        Me.LabelCONAME.Name = "LabelCONAME"
        Me.LabelCONAME.Size = New System.Drawing.Size(257, 16)
        Me.LabelCONAME.TabIndex = 127
        Me.LabelCONAME.Text = "name"
        Me.LabelCONAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(333, 286)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(90, 16)
        Me.Label42.TabIndex = 125
        Me.Label42.Text = "Buyers GSTIN"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(333, 254)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(90, 16)
        Me.Label43.TabIndex = 124
        Me.Label43.Text = "email"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(333, 233)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(90, 16)
        Me.Label44.TabIndex = 123
        Me.Label44.Text = "fax"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(333, 212)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(90, 16)
        Me.Label45.TabIndex = 122
        Me.Label45.Text = "Phones"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(333, 191)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(90, 16)
        Me.Label46.TabIndex = 121
        Me.Label46.Text = "PIN"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(333, 170)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(90, 16)
        Me.Label47.TabIndex = 120
        Me.Label47.Text = "state"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(333, 149)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(90, 16)
        Me.Label48.TabIndex = 119
        Me.Label48.Text = "city"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(333, 128)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(90, 16)
        Me.Label49.TabIndex = 118
        Me.Label49.Text = "Adddress"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(333, 107)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(90, 16)
        Me.Label50.TabIndex = 117
        Me.Label50.Text = "Adddress"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(333, 86)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(90, 16)
        Me.Label51.TabIndex = 116
        Me.Label51.Text = "Adddress"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(333, 65)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(90, 16)
        Me.Label52.TabIndex = 115
        Me.Label52.Text = "name"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(44, 65)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(276, 251)
        Me.ListBox1.TabIndex = 1
        '
        'PBTBList1
        '
        Me.PBTBList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PBTBList1.CNSTR = Nothing
        Me.PBTBList1.DPMember = Nothing
        Me.PBTBList1.ListItemsCount = 0
        Me.PBTBList1.Location = New System.Drawing.Point(43, 32)
        Me.PBTBList1.Name = "PBTBList1"
        Me.PBTBList1.SHLSTBOX = False
        Me.PBTBList1.Size = New System.Drawing.Size(277, 23)
        Me.PBTBList1.SQL = Nothing
        Me.PBTBList1.TabIndex = 0
        Me.PBTBList1.VALMember = Nothing
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.DarkGray
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.TBFoodRateperHead)
        Me.TabPage2.Controls.Add(Me.RBNonVeg)
        Me.TabPage2.Controls.Add(Me.RBVeg)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.DateTimePicker2)
        Me.TabPage2.Controls.Add(Me.DateTimePicker1)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.ComboBoxFunction)
        Me.TabPage2.Controls.Add(Me.ComboBoxHalls)
        Me.TabPage2.Controls.Add(Me.TBContactPhone)
        Me.TabPage2.Controls.Add(Me.TBContactPerson)
        Me.TabPage2.Controls.Add(Me.TBMaxPax)
        Me.TabPage2.Controls.Add(Me.TBMinPax)
        Me.TabPage2.Controls.Add(Me.TBRatePerHEad)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(870, 392)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Booking Details (F9)"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(18, 198)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(221, 16)
        Me.Label39.TabIndex = 121
        Me.Label39.Text = "Rate Per Head on Food Charges"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBFoodRateperHead
        '
        Me.TBFoodRateperHead.DecLen = CType(2, Short)
        Me.TBFoodRateperHead.Location = New System.Drawing.Point(245, 193)
        Me.TBFoodRateperHead.Name = "TBFoodRateperHead"
        Me.TBFoodRateperHead.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBFoodRateperHead.Onchanged = False
        Me.TBFoodRateperHead.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFoodRateperHead.Size = New System.Drawing.Size(93, 20)
        Me.TBFoodRateperHead.TabIndex = 122
        Me.TBFoodRateperHead.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'RBNonVeg
        '
        Me.RBNonVeg.AutoSize = True
        Me.RBNonVeg.Location = New System.Drawing.Point(505, 262)
        Me.RBNonVeg.Name = "RBNonVeg"
        Me.RBNonVeg.Size = New System.Drawing.Size(126, 17)
        Me.RBNonVeg.TabIndex = 120
        Me.RBNonVeg.Text = "Non-Vegetarian Food"
        Me.RBNonVeg.UseVisualStyleBackColor = True
        '
        'RBVeg
        '
        Me.RBVeg.AutoSize = True
        Me.RBVeg.Checked = True
        Me.RBVeg.Location = New System.Drawing.Point(505, 239)
        Me.RBVeg.Name = "RBVeg"
        Me.RBVeg.Size = New System.Drawing.Size(103, 17)
        Me.RBVeg.TabIndex = 119
        Me.RBVeg.TabStop = True
        Me.RBVeg.Text = "Vegetarian Food"
        Me.RBVeg.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(397, 198)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(100, 16)
        Me.Label27.TabIndex = 116
        Me.Label27.Text = "Phone Number"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(397, 168)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 16)
        Me.Label26.TabIndex = 115
        Me.Label26.Text = "Contact Person"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(18, 258)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(221, 16)
        Me.Label25.TabIndex = 111
        Me.Label25.Text = "Maximum Pax"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(18, 229)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(221, 16)
        Me.Label24.TabIndex = 110
        Me.Label24.Text = "Minimum Pax"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(18, 169)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(221, 16)
        Me.Label23.TabIndex = 109
        Me.Label23.Text = "Rate Per Head on Banquet Charges"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(344, 88)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(153, 16)
        Me.Label22.TabIndex = 108
        Me.Label22.Text = "Ending Date && Time"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(503, 86)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(172, 20)
        Me.DateTimePicker2.TabIndex = 107
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(503, 48)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(172, 20)
        Me.DateTimePicker1.TabIndex = 106
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(27, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(144, 16)
        Me.Label21.TabIndex = 105
        Me.Label21.Text = "Function"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(344, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(153, 16)
        Me.Label20.TabIndex = 104
        Me.Label20.Text = "Function Starting Date && Time"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(27, 50)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(144, 16)
        Me.Label19.TabIndex = 103
        Me.Label19.Text = "Select The Hall"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxFunction
        '
        Me.ComboBoxFunction.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxFunction.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFunction.FormattingEnabled = True
        Me.ComboBoxFunction.Location = New System.Drawing.Point(177, 87)
        Me.ComboBoxFunction.Name = "ComboBoxFunction"
        Me.ComboBoxFunction.Size = New System.Drawing.Size(161, 21)
        Me.ComboBoxFunction.TabIndex = 93
        '
        'ComboBoxHalls
        '
        Me.ComboBoxHalls.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxHalls.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxHalls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxHalls.FormattingEnabled = True
        Me.ComboBoxHalls.Location = New System.Drawing.Point(177, 49)
        Me.ComboBoxHalls.Name = "ComboBoxHalls"
        Me.ComboBoxHalls.Size = New System.Drawing.Size(161, 21)
        Me.ComboBoxHalls.TabIndex = 92
        '
        'TBContactPhone
        '
        Me.TBContactPhone.DecLen = CType(0, Short)
        Me.TBContactPhone.Location = New System.Drawing.Point(503, 198)
        Me.TBContactPhone.MaxLength = 50
        Me.TBContactPhone.Name = "TBContactPhone"
        Me.TBContactPhone.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBContactPhone.Onchanged = False
        Me.TBContactPhone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBContactPhone.Size = New System.Drawing.Size(184, 20)
        Me.TBContactPhone.TabIndex = 118
        Me.TBContactPhone.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'TBContactPerson
        '
        Me.TBContactPerson.DecLen = CType(0, Short)
        Me.TBContactPerson.Location = New System.Drawing.Point(503, 168)
        Me.TBContactPerson.MaxLength = 50
        Me.TBContactPerson.Name = "TBContactPerson"
        Me.TBContactPerson.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TBContactPerson.Onchanged = False
        Me.TBContactPerson.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBContactPerson.Size = New System.Drawing.Size(184, 20)
        Me.TBContactPerson.TabIndex = 117
        Me.TBContactPerson.TextCase = JalroDex.TBNUmber.TextCase1.SENTENCE
        '
        'TBMaxPax
        '
        Me.TBMaxPax.DecLen = CType(0, Short)
        Me.TBMaxPax.Location = New System.Drawing.Point(245, 253)
        Me.TBMaxPax.Name = "TBMaxPax"
        Me.TBMaxPax.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBMaxPax.Onchanged = False
        Me.TBMaxPax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBMaxPax.Size = New System.Drawing.Size(93, 20)
        Me.TBMaxPax.TabIndex = 114
        Me.TBMaxPax.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'TBMinPax
        '
        Me.TBMinPax.DecLen = CType(0, Short)
        Me.TBMinPax.Location = New System.Drawing.Point(245, 224)
        Me.TBMinPax.Name = "TBMinPax"
        Me.TBMinPax.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBMinPax.Onchanged = False
        Me.TBMinPax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBMinPax.Size = New System.Drawing.Size(93, 20)
        Me.TBMinPax.TabIndex = 113
        Me.TBMinPax.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'TBRatePerHEad
        '
        Me.TBRatePerHEad.DecLen = CType(2, Short)
        Me.TBRatePerHEad.Location = New System.Drawing.Point(245, 164)
        Me.TBRatePerHEad.Name = "TBRatePerHEad"
        Me.TBRatePerHEad.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBRatePerHEad.Onchanged = False
        Me.TBRatePerHEad.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRatePerHEad.Size = New System.Drawing.Size(93, 20)
        Me.TBRatePerHEad.TabIndex = 112
        Me.TBRatePerHEad.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.TabControl3)
        Me.TabPage3.Controls.Add(Me.DGV1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(870, 392)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Food and Other Details (F9)"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(775, 358)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "&Next"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(18, 4)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(179, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Other Instructions and Requirements"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabControl3.Controls.Add(Me.TabPage6)
        Me.TabControl3.Controls.Add(Me.TabPage9)
        Me.TabControl3.Controls.Add(Me.TabPage10)
        Me.TabControl3.Controls.Add(Me.TabPage11)
        Me.TabControl3.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl3.ItemSize = New System.Drawing.Size(125, 30)
        Me.TabControl3.Location = New System.Drawing.Point(16, 141)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(733, 245)
        Me.TabControl3.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl3.TabIndex = 1
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.LightSalmon
        Me.TabPage5.Controls.Add(Me.ListView1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 34)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(725, 207)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Quincher Starter (F7)"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.LightSalmon
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Location = New System.Drawing.Point(3, 3)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(719, 201)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.PaleGreen
        Me.TabPage6.Controls.Add(Me.ListView2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 34)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(725, 207)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Appetizers (F7)"
        '
        'ListView2
        '
        Me.ListView2.BackColor = System.Drawing.Color.PaleGreen
        Me.ListView2.CheckBoxes = True
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.Location = New System.Drawing.Point(3, 3)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(719, 201)
        Me.ListView2.TabIndex = 1
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.List
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.SkyBlue
        Me.TabPage9.Controls.Add(Me.ListView3)
        Me.TabPage9.Location = New System.Drawing.Point(4, 34)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(725, 207)
        Me.TabPage9.TabIndex = 2
        Me.TabPage9.Text = "Main Course (F7)"
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.Color.SkyBlue
        Me.ListView3.CheckBoxes = True
        Me.ListView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView3.Location = New System.Drawing.Point(3, 3)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(719, 201)
        Me.ListView3.TabIndex = 1
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.List
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.Gold
        Me.TabPage10.Controls.Add(Me.ListView4)
        Me.TabPage10.Location = New System.Drawing.Point(4, 34)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(725, 207)
        Me.TabPage10.TabIndex = 3
        Me.TabPage10.Text = "Deserts (F7)"
        '
        'ListView4
        '
        Me.ListView4.BackColor = System.Drawing.Color.Gold
        Me.ListView4.CheckBoxes = True
        Me.ListView4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView4.Location = New System.Drawing.Point(3, 3)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(719, 201)
        Me.ListView4.TabIndex = 1
        Me.ListView4.UseCompatibleStateImageBehavior = False
        Me.ListView4.View = System.Windows.Forms.View.List
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.Violet
        Me.TabPage11.Controls.Add(Me.DGV2)
        Me.TabPage11.Location = New System.Drawing.Point(4, 34)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(725, 207)
        Me.TabPage11.TabIndex = 4
        Me.TabPage11.Text = "Additional Items (F7)"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToResizeColumns = False
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.ColumnHeadersVisible = False
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        Me.DGV2.Location = New System.Drawing.Point(44, 30)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(572, 144)
        Me.DGV2.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 150
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 500
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ColumnHeadersVisible = False
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DGV1.Location = New System.Drawing.Point(16, 20)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(508, 115)
        Me.DGV1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.MaxInputLength = 150
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 500
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Thistle
        Me.TabPage4.Controls.Add(Me.CheckBox1)
        Me.TabPage4.Controls.Add(Me.ButtonUpdate)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.TBAdvance)
        Me.TabPage4.Controls.Add(Me.TabControl4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(870, 392)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Advance Received (F9)"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(541, 366)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(192, 17)
        Me.CheckBox1.TabIndex = 14
        Me.CheckBox1.Text = "Do not initialize fields after updation"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(763, 361)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(101, 25)
        Me.ButtonUpdate.TabIndex = 13
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(214, 23)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 13)
        Me.Label37.TabIndex = 12
        Me.Label37.Text = "Advance Amount"
        '
        'TBAdvance
        '
        Me.TBAdvance.DecLen = CType(2, Short)
        Me.TBAdvance.Location = New System.Drawing.Point(213, 39)
        Me.TBAdvance.Name = "TBAdvance"
        Me.TBAdvance.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBAdvance.Onchanged = False
        Me.TBAdvance.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdvance.Size = New System.Drawing.Size(172, 20)
        Me.TBAdvance.TabIndex = 11
        Me.TBAdvance.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabCash)
        Me.TabControl4.Controls.Add(Me.TabCrCard)
        Me.TabControl4.Controls.Add(Me.TabDDChq)
        Me.TabControl4.Controls.Add(Me.TabGL)
        Me.TabControl4.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl4.ItemSize = New System.Drawing.Size(80, 30)
        Me.TabControl4.Location = New System.Drawing.Point(213, 66)
        Me.TabControl4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(445, 260)
        Me.TabControl4.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl4.TabIndex = 10
        '
        'TabCash
        '
        Me.TabCash.BackColor = System.Drawing.Color.LightGreen
        Me.TabCash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabCash.Controls.Add(Me.Label29)
        Me.TabCash.Location = New System.Drawing.Point(4, 34)
        Me.TabCash.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabCash.Name = "TabCash"
        Me.TabCash.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabCash.Size = New System.Drawing.Size(437, 222)
        Me.TabCash.TabIndex = 0
        Me.TabCash.Text = "Cash"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Arial Black", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(100, 72)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(252, 54)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Cash Payment"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabCrCard
        '
        Me.TabCrCard.BackColor = System.Drawing.Color.SandyBrown
        Me.TabCrCard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabCrCard.Controls.Add(Me.CrCardHolder)
        Me.TabCrCard.Controls.Add(Me.CrCardType)
        Me.TabCrCard.Controls.Add(Me.CrCardNo)
        Me.TabCrCard.Controls.Add(Me.Label30)
        Me.TabCrCard.Controls.Add(Me.Label31)
        Me.TabCrCard.Controls.Add(Me.Label32)
        Me.TabCrCard.Location = New System.Drawing.Point(4, 34)
        Me.TabCrCard.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabCrCard.Name = "TabCrCard"
        Me.TabCrCard.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabCrCard.Size = New System.Drawing.Size(437, 222)
        Me.TabCrCard.TabIndex = 1
        Me.TabCrCard.Text = "Credit Card"
        '
        'CrCardHolder
        '
        Me.CrCardHolder.DecLen = CType(0, Short)
        Me.CrCardHolder.Location = New System.Drawing.Point(185, 99)
        Me.CrCardHolder.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CrCardHolder.Name = "CrCardHolder"
        Me.CrCardHolder.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.CrCardHolder.Onchanged = False
        Me.CrCardHolder.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.CrCardHolder.Size = New System.Drawing.Size(186, 20)
        Me.CrCardHolder.TabIndex = 8
        Me.CrCardHolder.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'CrCardType
        '
        Me.CrCardType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CrCardType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CrCardType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CrCardType.FormattingEnabled = True
        Me.CrCardType.Location = New System.Drawing.Point(184, 140)
        Me.CrCardType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CrCardType.Name = "CrCardType"
        Me.CrCardType.Size = New System.Drawing.Size(188, 21)
        Me.CrCardType.TabIndex = 9
        '
        'CrCardNo
        '
        Me.CrCardNo.Location = New System.Drawing.Point(184, 44)
        Me.CrCardNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CrCardNo.Mask = "0000 0000 0000 0000"
        Me.CrCardNo.Name = "CrCardNo"
        Me.CrCardNo.Size = New System.Drawing.Size(188, 20)
        Me.CrCardNo.TabIndex = 7
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(111, 145)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 13)
        Me.Label30.TabIndex = 12
        Me.Label30.Text = "Card Bank"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(104, 100)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(63, 13)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = "Card Holder"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(96, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 13)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "Card Number"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabDDChq
        '
        Me.TabDDChq.BackColor = System.Drawing.Color.Olive
        Me.TabDDChq.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabDDChq.Controls.Add(Me.Label33)
        Me.TabDDChq.Controls.Add(Me.Label34)
        Me.TabDDChq.Controls.Add(Me.Label35)
        Me.TabDDChq.Controls.Add(Me.TbDrawer)
        Me.TabDDChq.Controls.Add(Me.TbChequeBank)
        Me.TabDDChq.Controls.Add(Me.TbChqNumber)
        Me.TabDDChq.Location = New System.Drawing.Point(4, 34)
        Me.TabDDChq.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabDDChq.Name = "TabDDChq"
        Me.TabDDChq.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabDDChq.Size = New System.Drawing.Size(437, 222)
        Me.TabDDChq.TabIndex = 2
        Me.TabDDChq.Text = "DD/Cheque"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(86, 147)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 13)
        Me.Label33.TabIndex = 15
        Me.Label33.Text = "Drawer Name"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(86, 103)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 13)
        Me.Label34.TabIndex = 14
        Me.Label34.Text = "Drawee Bank"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(68, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 13)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "Cheque / DD No"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbDrawer
        '
        Me.TbDrawer.BackColor = System.Drawing.Color.White
        Me.TbDrawer.DecLen = CType(0, Short)
        Me.TbDrawer.Location = New System.Drawing.Point(180, 142)
        Me.TbDrawer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbDrawer.MaxLength = 50
        Me.TbDrawer.Name = "TbDrawer"
        Me.TbDrawer.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TbDrawer.Onchanged = False
        Me.TbDrawer.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbDrawer.Size = New System.Drawing.Size(177, 20)
        Me.TbDrawer.TabIndex = 13
        Me.TbDrawer.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'TbChequeBank
        '
        Me.TbChequeBank.BackColor = System.Drawing.Color.White
        Me.TbChequeBank.DecLen = CType(0, Short)
        Me.TbChequeBank.Location = New System.Drawing.Point(180, 95)
        Me.TbChequeBank.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbChequeBank.MaxLength = 50
        Me.TbChequeBank.Name = "TbChequeBank"
        Me.TbChequeBank.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TbChequeBank.Onchanged = False
        Me.TbChequeBank.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbChequeBank.Size = New System.Drawing.Size(177, 20)
        Me.TbChequeBank.TabIndex = 12
        Me.TbChequeBank.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'TbChqNumber
        '
        Me.TbChqNumber.BackColor = System.Drawing.Color.White
        Me.TbChqNumber.DecLen = CType(6, Short)
        Me.TbChqNumber.Location = New System.Drawing.Point(180, 48)
        Me.TbChqNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbChqNumber.MaxLength = 6
        Me.TbChqNumber.Name = "TbChqNumber"
        Me.TbChqNumber.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TbChqNumber.Onchanged = False
        Me.TbChqNumber.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbChqNumber.Size = New System.Drawing.Size(177, 20)
        Me.TbChqNumber.TabIndex = 0
        Me.TbChqNumber.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'TabGL
        '
        Me.TabGL.BackColor = System.Drawing.Color.Orchid
        Me.TabGL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabGL.Controls.Add(Me.TbGLACTEXT)
        Me.TabGL.Controls.Add(Me.Label36)
        Me.TabGL.Controls.Add(Me.ComboBoxGL)
        Me.TabGL.Location = New System.Drawing.Point(4, 34)
        Me.TabGL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabGL.Name = "TabGL"
        Me.TabGL.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabGL.Size = New System.Drawing.Size(437, 222)
        Me.TabGL.TabIndex = 3
        Me.TabGL.Text = "GL Account"
        '
        'TbGLACTEXT
        '
        Me.TbGLACTEXT.DecLen = CType(0, Short)
        Me.TbGLACTEXT.Location = New System.Drawing.Point(92, 96)
        Me.TbGLACTEXT.MaxLength = 50
        Me.TbGLACTEXT.Name = "TbGLACTEXT"
        Me.TbGLACTEXT.NumOnly = JalroDex.TBNUmber.Numonly1.NO
        Me.TbGLACTEXT.Onchanged = False
        Me.TbGLACTEXT.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbGLACTEXT.Size = New System.Drawing.Size(276, 20)
        Me.TbGLACTEXT.TabIndex = 13
        Me.TbGLACTEXT.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(92, 72)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(115, 13)
        Me.Label36.TabIndex = 12
        Me.Label36.Text = "Select the GL Account"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxGL
        '
        Me.ComboBoxGL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxGL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGL.FormattingEnabled = True
        Me.ComboBoxGL.Location = New System.Drawing.Point(92, 96)
        Me.ComboBoxGL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxGL.Name = "ComboBoxGL"
        Me.ComboBoxGL.Size = New System.Drawing.Size(279, 21)
        Me.ComboBoxGL.TabIndex = 0
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(806, 97)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(144, 20)
        Me.DateTimePicker3.TabIndex = 91
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(866, 81)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(84, 13)
        Me.Label38.TabIndex = 92
        Me.Label38.Text = "Date of Booking"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 150
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 500
        '
        'Frm_BnqBooking
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkKhaki
        Me.ClientSize = New System.Drawing.Size(1016, 683)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.DateTimePicker3)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ButtonExit)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_BnqBooking"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Banquet Booking"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabControl4.ResumeLayout(False)
        Me.TabCash.ResumeLayout(False)
        Me.TabCrCard.ResumeLayout(False)
        Me.TabCrCard.PerformLayout()
        Me.TabDDChq.ResumeLayout(False)
        Me.TabDDChq.PerformLayout()
        Me.TabGL.ResumeLayout(False)
        Me.TabGL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
