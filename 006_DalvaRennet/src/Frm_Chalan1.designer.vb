Partial Class Frm_Chalan1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Chalan1))
        Me.ButtonUpdate = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.LabelGuestName = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBoxRoom = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ComboBoxRG = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TB1Phone = New JalroDex.TBNUmber
        Me.TB1City = New JalroDex.TBNUmber
        Me.TB1Add3 = New JalroDex.TBNUmber
        Me.TB1Add2 = New JalroDex.TBNUmber
        Me.TB1Add1 = New JalroDex.TBNUmber
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Tb2Name = New JalroDex.TBNUmber
        Me.Tb2Phone = New JalroDex.TBNUmber
        Me.Tb2City = New JalroDex.TBNUmber
        Me.Tb2Add3 = New JalroDex.TBNUmber
        Me.TB2Add2 = New JalroDex.TBNUmber
        Me.Tb2Add1 = New JalroDex.TBNUmber
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.TBINo = New JalroDex.TBNUmber
        Me.Label1 = New System.Windows.Forms.Label
        Me.CBVehicleType = New System.Windows.Forms.ComboBox
        Me.CBVehicleMake = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TPCustomRate = New System.Windows.Forms.TabPage
        Me.TBTourDetails = New JalroDex.TBNUmber
        Me.GB1TA = New System.Windows.Forms.GroupBox
        Me.ComboBoxCustomTA = New System.Windows.Forms.ComboBox
        Me.CB1NT = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TPFixed = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TBFixed1TARate = New JalroDex.TBNUmber
        Me.Label14 = New System.Windows.Forms.Label
        Me.TBFixed1GuestRate = New JalroDex.TBNUmber
        Me.Label13 = New System.Windows.Forms.Label
        Me.TPTimed = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TBTimed1DriverBataTA = New JalroDex.TBNUmber
        Me.TBTimed1RateperHourTA = New JalroDex.TBNUmber
        Me.TBTimed1RateperKMTA = New JalroDex.TBNUmber
        Me.TBTimed1AmountTA = New JalroDex.TBNUmber
        Me.TBTimed1MaxHrsTA = New JalroDex.TBNUmber
        Me.TBTimed1MaxKMTA = New JalroDex.TBNUmber
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TBTimed1DriverBataGuest = New JalroDex.TBNUmber
        Me.TBTimed1RateperHourGuest = New JalroDex.TBNUmber
        Me.TBtimed1RateperKMGuest = New JalroDex.TBNUmber
        Me.TBTimed1AmountGuest = New JalroDex.TBNUmber
        Me.TBTimed1MaxHrsGuest = New JalroDex.TBNUmber
        Me.TBTimed1MaxKMGuest = New JalroDex.TBNUmber
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TPPerKM = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TB3BataTA = New JalroDex.TBNUmber
        Me.TB3RateperKMTA = New JalroDex.TBNUmber
        Me.TB3TAMin = New JalroDex.TBNUmber
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TB3BataGuest = New JalroDex.TBNUmber
        Me.TB3RateperKMGuest = New JalroDex.TBNUmber
        Me.TB3GuestMin = New JalroDex.TBNUmber
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TPPreDefined = New System.Windows.Forms.TabPage
        Me.GB2TA = New System.Windows.Forms.GroupBox
        Me.ComboBoxPreDefinedTA = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.CBPredefinedRates = New System.Windows.Forms.ComboBox
        Me.CB2NOTA = New System.Windows.Forms.CheckBox
        Me.TBAdditionalInfo = New JalroDex.TBNUmber
        Me.Label36 = New System.Windows.Forms.Label
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label38 = New System.Windows.Forms.Label
        Me.TBVehicleNumber = New JalroDex.TBNUmber
        Me.TBChalanNo = New JalroDex.TBNUmber
        Me.TBDriverName = New JalroDex.TBNUmber
        Me.TBMeterReading = New JalroDex.TBNUmber
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.TBDriverPhoneNO = New JalroDex.TBNUmber
        Me.CHKDrivers = New System.Windows.Forms.CheckBox
        Me.CBDrivers = New System.Windows.Forms.ComboBox
        Me.CBCars = New System.Windows.Forms.ComboBox
        Me.CHKCars = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TPCustomRate.SuspendLayout()
        Me.GB1TA.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TPFixed.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TPTimed.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TPPerKM.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TPPreDefined.SuspendLayout()
        Me.GB2TA.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(804, 574)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(97, 40)
        Me.ButtonUpdate.TabIndex = 17
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(907, 574)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(97, 40)
        Me.ButtonExit.TabIndex = 16
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(100, 30)
        Me.TabControl1.Location = New System.Drawing.Point(32, 53)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(419, 260)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LabelGuestName)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ComboBoxRoom)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(411, 222)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Room Guest"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LabelGuestName
        '
        Me.LabelGuestName.AutoSize = True
        Me.LabelGuestName.ForeColor = System.Drawing.Color.Red
        Me.LabelGuestName.Location = New System.Drawing.Point(48, 111)
        Me.LabelGuestName.Name = "LabelGuestName"
        Me.LabelGuestName.Size = New System.Drawing.Size(126, 15)
        Me.LabelGuestName.TabIndex = 87
        Me.LabelGuestName.Text = "Select Room Number"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 15)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Select Room Number"
        '
        'ComboBoxRoom
        '
        Me.ComboBoxRoom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRoom.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRoom.FormattingEnabled = True
        Me.ComboBoxRoom.Location = New System.Drawing.Point(51, 67)
        Me.ComboBoxRoom.Name = "ComboBoxRoom"
        Me.ComboBoxRoom.Size = New System.Drawing.Size(109, 23)
        Me.ComboBoxRoom.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ComboBoxRG)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.TB1Phone)
        Me.TabPage2.Controls.Add(Me.TB1City)
        Me.TabPage2.Controls.Add(Me.TB1Add3)
        Me.TabPage2.Controls.Add(Me.TB1Add2)
        Me.TabPage2.Controls.Add(Me.TB1Add1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(411, 222)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "From Guest Database"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ComboBoxRG
        '
        Me.ComboBoxRG.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRG.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRG.FormattingEnabled = True
        Me.ComboBoxRG.Location = New System.Drawing.Point(30, 28)
        Me.ComboBoxRG.Name = "ComboBoxRG"
        Me.ComboBoxRG.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxRG.TabIndex = 93
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 15)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Select the Guest"
        '
        'TB1Phone
        '
        Me.TB1Phone.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB1Phone.DecLen = CType(0, Short)
        Me.TB1Phone.Location = New System.Drawing.Point(30, 165)
        Me.TB1Phone.MaxLength = 50
        Me.TB1Phone.Name = "TB1Phone"
        Me.TB1Phone.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TB1Phone.Onchanged = False
        Me.TB1Phone.ReadOnly = True
        Me.TB1Phone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB1Phone.Size = New System.Drawing.Size(280, 21)
        Me.TB1Phone.TabIndex = 92
        Me.TB1Phone.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TB1City
        '
        Me.TB1City.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB1City.DecLen = CType(0, Short)
        Me.TB1City.Location = New System.Drawing.Point(30, 138)
        Me.TB1City.MaxLength = 50
        Me.TB1City.Name = "TB1City"
        Me.TB1City.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TB1City.Onchanged = False
        Me.TB1City.ReadOnly = True
        Me.TB1City.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB1City.Size = New System.Drawing.Size(280, 21)
        Me.TB1City.TabIndex = 91
        Me.TB1City.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TB1Add3
        '
        Me.TB1Add3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add3.DecLen = CType(0, Short)
        Me.TB1Add3.Location = New System.Drawing.Point(30, 111)
        Me.TB1Add3.MaxLength = 50
        Me.TB1Add3.Name = "TB1Add3"
        Me.TB1Add3.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TB1Add3.Onchanged = False
        Me.TB1Add3.ReadOnly = True
        Me.TB1Add3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add3.Size = New System.Drawing.Size(280, 21)
        Me.TB1Add3.TabIndex = 90
        Me.TB1Add3.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TB1Add2
        '
        Me.TB1Add2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add2.DecLen = CType(0, Short)
        Me.TB1Add2.Location = New System.Drawing.Point(30, 84)
        Me.TB1Add2.MaxLength = 50
        Me.TB1Add2.Name = "TB1Add2"
        Me.TB1Add2.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TB1Add2.Onchanged = False
        Me.TB1Add2.ReadOnly = True
        Me.TB1Add2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add2.Size = New System.Drawing.Size(280, 21)
        Me.TB1Add2.TabIndex = 89
        Me.TB1Add2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TB1Add1
        '
        Me.TB1Add1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add1.DecLen = CType(0, Short)
        Me.TB1Add1.Location = New System.Drawing.Point(30, 57)
        Me.TB1Add1.MaxLength = 50
        Me.TB1Add1.Name = "TB1Add1"
        Me.TB1Add1.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TB1Add1.Onchanged = False
        Me.TB1Add1.ReadOnly = True
        Me.TB1Add1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add1.Size = New System.Drawing.Size(280, 21)
        Me.TB1Add1.TabIndex = 88
        Me.TB1Add1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Tb2Name)
        Me.TabPage3.Controls.Add(Me.Tb2Phone)
        Me.TabPage3.Controls.Add(Me.Tb2City)
        Me.TabPage3.Controls.Add(Me.Tb2Add3)
        Me.TabPage3.Controls.Add(Me.TB2Add2)
        Me.TabPage3.Controls.Add(Me.Tb2Add1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(411, 222)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "General Customer"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 15)
        Me.Label7.TabIndex = 102
        Me.Label7.Text = "Phone Number"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 15)
        Me.Label6.TabIndex = 101
        Me.Label6.Text = "City"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 15)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "Address"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Name"
        '
        'Tb2Name
        '
        Me.Tb2Name.BackColor = System.Drawing.Color.White
        Me.Tb2Name.DecLen = CType(0, Short)
        Me.Tb2Name.Location = New System.Drawing.Point(127, 29)
        Me.Tb2Name.MaxLength = 50
        Me.Tb2Name.Name = "Tb2Name"
        Me.Tb2Name.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.Tb2Name.Onchanged = False
        Me.Tb2Name.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Tb2Name.Size = New System.Drawing.Size(252, 21)
        Me.Tb2Name.TabIndex = 0
        Me.Tb2Name.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Tb2Phone
        '
        Me.Tb2Phone.DecLen = CType(0, Short)
        Me.Tb2Phone.Location = New System.Drawing.Point(127, 164)
        Me.Tb2Phone.MaxLength = 50
        Me.Tb2Phone.Name = "Tb2Phone"
        Me.Tb2Phone.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.Tb2Phone.Onchanged = False
        Me.Tb2Phone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Tb2Phone.Size = New System.Drawing.Size(252, 21)
        Me.Tb2Phone.TabIndex = 5
        Me.Tb2Phone.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Tb2City
        '
        Me.Tb2City.DecLen = CType(0, Short)
        Me.Tb2City.Location = New System.Drawing.Point(127, 137)
        Me.Tb2City.MaxLength = 50
        Me.Tb2City.Name = "Tb2City"
        Me.Tb2City.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.Tb2City.Onchanged = False
        Me.Tb2City.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Tb2City.Size = New System.Drawing.Size(252, 21)
        Me.Tb2City.TabIndex = 4
        Me.Tb2City.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Tb2Add3
        '
        Me.Tb2Add3.DecLen = CType(0, Short)
        Me.Tb2Add3.Location = New System.Drawing.Point(127, 110)
        Me.Tb2Add3.MaxLength = 50
        Me.Tb2Add3.Name = "Tb2Add3"
        Me.Tb2Add3.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.Tb2Add3.Onchanged = False
        Me.Tb2Add3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Tb2Add3.Size = New System.Drawing.Size(252, 21)
        Me.Tb2Add3.TabIndex = 3
        Me.Tb2Add3.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TB2Add2
        '
        Me.TB2Add2.DecLen = CType(0, Short)
        Me.TB2Add2.Location = New System.Drawing.Point(127, 83)
        Me.TB2Add2.MaxLength = 50
        Me.TB2Add2.Name = "TB2Add2"
        Me.TB2Add2.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TB2Add2.Onchanged = False
        Me.TB2Add2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB2Add2.Size = New System.Drawing.Size(252, 21)
        Me.TB2Add2.TabIndex = 2
        Me.TB2Add2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Tb2Add1
        '
        Me.Tb2Add1.BackColor = System.Drawing.Color.White
        Me.Tb2Add1.DecLen = CType(0, Short)
        Me.Tb2Add1.Location = New System.Drawing.Point(127, 56)
        Me.Tb2Add1.MaxLength = 50
        Me.Tb2Add1.Name = "Tb2Add1"
        Me.Tb2Add1.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.Tb2Add1.Onchanged = False
        Me.Tb2Add1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Tb2Add1.Size = New System.Drawing.Size(252, 21)
        Me.Tb2Add1.TabIndex = 1
        Me.Tb2Add1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(411, 222)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Tour Package"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.TBINo)
        Me.Panel1.Location = New System.Drawing.Point(50, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(310, 103)
        Me.Panel1.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(142, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(119, 29)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Search Itinerary"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(16, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(102, 15)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "Entry Itinerary No."
        '
        'TBINo
        '
        Me.TBINo.DecLen = CType(0, Short)
        Me.TBINo.Location = New System.Drawing.Point(142, 19)
        Me.TBINo.Name = "TBINo"
        Me.TBINo.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBINo.Onchanged = False
        Me.TBINo.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBINo.Size = New System.Drawing.Size(119, 21)
        Me.TBINo.TabIndex = 0
        Me.TBINo.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(29, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 15)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Enter the Customer Details "
        '
        'CBVehicleType
        '
        Me.CBVehicleType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBVehicleType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBVehicleType.FormattingEnabled = True
        Me.CBVehicleType.Items.AddRange(New Object() {"Car", "Van", "Bus", "Mini Bus", "Tempo", "Truck", ""})
        Me.CBVehicleType.Location = New System.Drawing.Point(159, 330)
        Me.CBVehicleType.Name = "CBVehicleType"
        Me.CBVehicleType.Size = New System.Drawing.Size(200, 23)
        Me.CBVehicleType.TabIndex = 6
        '
        'CBVehicleMake
        '
        Me.CBVehicleMake.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBVehicleMake.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBVehicleMake.FormattingEnabled = True
        Me.CBVehicleMake.Location = New System.Drawing.Point(159, 364)
        Me.CBVehicleMake.Name = "CBVehicleMake"
        Me.CBVehicleMake.Size = New System.Drawing.Size(200, 23)
        Me.CBVehicleMake.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(47, 338)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 15)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "Vehicle Type"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(47, 367)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 15)
        Me.Label9.TabIndex = 104
        Me.Label9.Text = "Vehicle Make"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(47, 431)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 15)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "Meter Reading"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(47, 458)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 15)
        Me.Label11.TabIndex = 106
        Me.Label11.Text = "Driver Name"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TPCustomRate)
        Me.TabControl2.Controls.Add(Me.TPPreDefined)
        Me.TabControl2.ItemSize = New System.Drawing.Size(250, 30)
        Me.TabControl2.Location = New System.Drawing.Point(453, 53)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(534, 460)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl2.TabIndex = 107
        '
        'TPCustomRate
        '
        Me.TPCustomRate.BackColor = System.Drawing.Color.Plum
        Me.TPCustomRate.Controls.Add(Me.TBTourDetails)
        Me.TPCustomRate.Controls.Add(Me.GB1TA)
        Me.TPCustomRate.Controls.Add(Me.CB1NT)
        Me.TPCustomRate.Controls.Add(Me.Label12)
        Me.TPCustomRate.Controls.Add(Me.TabControl3)
        Me.TPCustomRate.Location = New System.Drawing.Point(4, 34)
        Me.TPCustomRate.Name = "TPCustomRate"
        Me.TPCustomRate.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCustomRate.Size = New System.Drawing.Size(526, 422)
        Me.TPCustomRate.TabIndex = 0
        Me.TPCustomRate.Text = "Custom Rates"
        '
        'TBTourDetails
        '
        Me.TBTourDetails.DecLen = CType(0, Short)
        Me.TBTourDetails.Location = New System.Drawing.Point(181, 9)
        Me.TBTourDetails.MaxLength = 200
        Me.TBTourDetails.Multiline = True
        Me.TBTourDetails.Name = "TBTourDetails"
        Me.TBTourDetails.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBTourDetails.Onchanged = False
        Me.TBTourDetails.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTourDetails.Size = New System.Drawing.Size(345, 66)
        Me.TBTourDetails.TabIndex = 1
        Me.TBTourDetails.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'GB1TA
        '
        Me.GB1TA.Controls.Add(Me.ComboBoxCustomTA)
        Me.GB1TA.Location = New System.Drawing.Point(174, 81)
        Me.GB1TA.Name = "GB1TA"
        Me.GB1TA.Size = New System.Drawing.Size(345, 53)
        Me.GB1TA.TabIndex = 107
        Me.GB1TA.TabStop = False
        Me.GB1TA.Text = "Travel Agent"
        '
        'ComboBoxCustomTA
        '
        Me.ComboBoxCustomTA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCustomTA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCustomTA.FormattingEnabled = True
        Me.ComboBoxCustomTA.Location = New System.Drawing.Point(6, 14)
        Me.ComboBoxCustomTA.Name = "ComboBoxCustomTA"
        Me.ComboBoxCustomTA.Size = New System.Drawing.Size(333, 23)
        Me.ComboBoxCustomTA.TabIndex = 0
        '
        'CB1NT
        '
        Me.CB1NT.AutoSize = True
        Me.CB1NT.BackColor = System.Drawing.Color.Transparent
        Me.CB1NT.Location = New System.Drawing.Point(56, 99)
        Me.CB1NT.Name = "CB1NT"
        Me.CB1NT.Size = New System.Drawing.Size(111, 19)
        Me.CB1NT.TabIndex = 105
        Me.CB1NT.Text = "No Travel Agent"
        Me.CB1NT.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(94, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 15)
        Me.Label12.TabIndex = 104
        Me.Label12.Text = "Tour Details"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TPFixed)
        Me.TabControl3.Controls.Add(Me.TPTimed)
        Me.TabControl3.Controls.Add(Me.TPPerKM)
        Me.TabControl3.ItemSize = New System.Drawing.Size(160, 30)
        Me.TabControl3.Location = New System.Drawing.Point(3, 150)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(520, 263)
        Me.TabControl3.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl3.TabIndex = 0
        '
        'TPFixed
        '
        Me.TPFixed.BackColor = System.Drawing.Color.Bisque
        Me.TPFixed.Controls.Add(Me.GroupBox5)
        Me.TPFixed.Controls.Add(Me.TBFixed1GuestRate)
        Me.TPFixed.Controls.Add(Me.Label13)
        Me.TPFixed.Location = New System.Drawing.Point(4, 34)
        Me.TPFixed.Name = "TPFixed"
        Me.TPFixed.Padding = New System.Windows.Forms.Padding(3)
        Me.TPFixed.Size = New System.Drawing.Size(512, 225)
        Me.TPFixed.TabIndex = 0
        Me.TPFixed.Text = "Fixed"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TBFixed1TARate)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Location = New System.Drawing.Point(42, 98)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(422, 41)
        Me.GroupBox5.TabIndex = 107
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Travel Agent Rate"
        '
        'TBFixed1TARate
        '
        Me.TBFixed1TARate.DecLen = CType(2, Short)
        Me.TBFixed1TARate.Location = New System.Drawing.Point(299, 9)
        Me.TBFixed1TARate.Name = "TBFixed1TARate"
        Me.TBFixed1TARate.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBFixed1TARate.Onchanged = False
        Me.TBFixed1TARate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFixed1TARate.Size = New System.Drawing.Size(106, 21)
        Me.TBFixed1TARate.TabIndex = 0
        Me.TBFixed1TARate.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(259, 15)
        Me.Label14.TabIndex = 106
        Me.Label14.Text = "Enter the Amount to be paid to the Travel Agent"
        '
        'TBFixed1GuestRate
        '
        Me.TBFixed1GuestRate.BackColor = System.Drawing.Color.White
        Me.TBFixed1GuestRate.DecLen = CType(2, Short)
        Me.TBFixed1GuestRate.Location = New System.Drawing.Point(341, 67)
        Me.TBFixed1GuestRate.Name = "TBFixed1GuestRate"
        Me.TBFixed1GuestRate.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBFixed1GuestRate.Onchanged = False
        Me.TBFixed1GuestRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFixed1GuestRate.Size = New System.Drawing.Size(106, 21)
        Me.TBFixed1GuestRate.TabIndex = 1
        Me.TBFixed1GuestRate.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(59, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(262, 15)
        Me.Label13.TabIndex = 105
        Me.Label13.Text = "Enter the Amount to be charged from the Guest"
        '
        'TPTimed
        '
        Me.TPTimed.BackColor = System.Drawing.Color.SeaGreen
        Me.TPTimed.Controls.Add(Me.GroupBox2)
        Me.TPTimed.Controls.Add(Me.GroupBox1)
        Me.TPTimed.Location = New System.Drawing.Point(4, 34)
        Me.TPTimed.Name = "TPTimed"
        Me.TPTimed.Padding = New System.Windows.Forms.Padding(3)
        Me.TPTimed.Size = New System.Drawing.Size(512, 225)
        Me.TPTimed.TabIndex = 1
        Me.TPTimed.Text = "Timed Tour"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Linen
        Me.GroupBox2.Controls.Add(Me.TBTimed1DriverBataTA)
        Me.GroupBox2.Controls.Add(Me.TBTimed1RateperHourTA)
        Me.GroupBox2.Controls.Add(Me.TBTimed1RateperKMTA)
        Me.GroupBox2.Controls.Add(Me.TBTimed1AmountTA)
        Me.GroupBox2.Controls.Add(Me.TBTimed1MaxHrsTA)
        Me.GroupBox2.Controls.Add(Me.TBTimed1MaxKMTA)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Location = New System.Drawing.Point(259, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(244, 200)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rate for the Travel Agent"
        '
        'TBTimed1DriverBataTA
        '
        Me.TBTimed1DriverBataTA.DecLen = CType(2, Short)
        Me.TBTimed1DriverBataTA.Location = New System.Drawing.Point(173, 166)
        Me.TBTimed1DriverBataTA.Name = "TBTimed1DriverBataTA"
        Me.TBTimed1DriverBataTA.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1DriverBataTA.Onchanged = False
        Me.TBTimed1DriverBataTA.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1DriverBataTA.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1DriverBataTA.TabIndex = 5
        Me.TBTimed1DriverBataTA.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBTimed1RateperHourTA
        '
        Me.TBTimed1RateperHourTA.DecLen = CType(2, Short)
        Me.TBTimed1RateperHourTA.Location = New System.Drawing.Point(173, 138)
        Me.TBTimed1RateperHourTA.Name = "TBTimed1RateperHourTA"
        Me.TBTimed1RateperHourTA.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1RateperHourTA.Onchanged = False
        Me.TBTimed1RateperHourTA.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1RateperHourTA.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1RateperHourTA.TabIndex = 4
        Me.TBTimed1RateperHourTA.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBTimed1RateperKMTA
        '
        Me.TBTimed1RateperKMTA.DecLen = CType(2, Short)
        Me.TBTimed1RateperKMTA.Location = New System.Drawing.Point(173, 110)
        Me.TBTimed1RateperKMTA.Name = "TBTimed1RateperKMTA"
        Me.TBTimed1RateperKMTA.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1RateperKMTA.Onchanged = False
        Me.TBTimed1RateperKMTA.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1RateperKMTA.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1RateperKMTA.TabIndex = 3
        Me.TBTimed1RateperKMTA.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBTimed1AmountTA
        '
        Me.TBTimed1AmountTA.DecLen = CType(2, Short)
        Me.TBTimed1AmountTA.Location = New System.Drawing.Point(173, 82)
        Me.TBTimed1AmountTA.Name = "TBTimed1AmountTA"
        Me.TBTimed1AmountTA.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1AmountTA.Onchanged = False
        Me.TBTimed1AmountTA.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1AmountTA.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1AmountTA.TabIndex = 2
        Me.TBTimed1AmountTA.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBTimed1MaxHrsTA
        '
        Me.TBTimed1MaxHrsTA.DecLen = CType(0, Short)
        Me.TBTimed1MaxHrsTA.Location = New System.Drawing.Point(173, 54)
        Me.TBTimed1MaxHrsTA.Name = "TBTimed1MaxHrsTA"
        Me.TBTimed1MaxHrsTA.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1MaxHrsTA.Onchanged = False
        Me.TBTimed1MaxHrsTA.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1MaxHrsTA.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1MaxHrsTA.TabIndex = 1
        Me.TBTimed1MaxHrsTA.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBTimed1MaxKMTA
        '
        Me.TBTimed1MaxKMTA.DecLen = CType(0, Short)
        Me.TBTimed1MaxKMTA.Location = New System.Drawing.Point(173, 26)
        Me.TBTimed1MaxKMTA.Name = "TBTimed1MaxKMTA"
        Me.TBTimed1MaxKMTA.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1MaxKMTA.Onchanged = False
        Me.TBTimed1MaxKMTA.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1MaxKMTA.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1MaxKMTA.TabIndex = 0
        Me.TBTimed1MaxKMTA.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(9, 169)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(152, 15)
        Me.Label21.TabIndex = 110
        Me.Label21.Text = "6.Driver Bata for Night Stay"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(9, 141)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(157, 15)
        Me.Label22.TabIndex = 109
        Me.Label22.Text = "5.Rate Per Hour Beyond (2)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(9, 113)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(147, 15)
        Me.Label23.TabIndex = 108
        Me.Label23.Text = "4.Rate Per KM Beyond (1)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(9, 85)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 15)
        Me.Label24.TabIndex = 107
        Me.Label24.Text = "3.Amount"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(9, 57)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(107, 15)
        Me.Label25.TabIndex = 106
        Me.Label25.Text = "2.Maximum Hours"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(9, 29)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(134, 15)
        Me.Label26.TabIndex = 105
        Me.Label26.Text = "1.Maximum Kilo Meters"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightYellow
        Me.GroupBox1.Controls.Add(Me.TBTimed1DriverBataGuest)
        Me.GroupBox1.Controls.Add(Me.TBTimed1RateperHourGuest)
        Me.GroupBox1.Controls.Add(Me.TBtimed1RateperKMGuest)
        Me.GroupBox1.Controls.Add(Me.TBTimed1AmountGuest)
        Me.GroupBox1.Controls.Add(Me.TBTimed1MaxHrsGuest)
        Me.GroupBox1.Controls.Add(Me.TBTimed1MaxKMGuest)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(244, 200)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rate for the Guest"
        '
        'TBTimed1DriverBataGuest
        '
        Me.TBTimed1DriverBataGuest.DecLen = CType(2, Short)
        Me.TBTimed1DriverBataGuest.Location = New System.Drawing.Point(173, 166)
        Me.TBTimed1DriverBataGuest.Name = "TBTimed1DriverBataGuest"
        Me.TBTimed1DriverBataGuest.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1DriverBataGuest.Onchanged = False
        Me.TBTimed1DriverBataGuest.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1DriverBataGuest.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1DriverBataGuest.TabIndex = 6
        Me.TBTimed1DriverBataGuest.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBTimed1RateperHourGuest
        '
        Me.TBTimed1RateperHourGuest.DecLen = CType(2, Short)
        Me.TBTimed1RateperHourGuest.Location = New System.Drawing.Point(173, 138)
        Me.TBTimed1RateperHourGuest.Name = "TBTimed1RateperHourGuest"
        Me.TBTimed1RateperHourGuest.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1RateperHourGuest.Onchanged = False
        Me.TBTimed1RateperHourGuest.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1RateperHourGuest.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1RateperHourGuest.TabIndex = 5
        Me.TBTimed1RateperHourGuest.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBtimed1RateperKMGuest
        '
        Me.TBtimed1RateperKMGuest.DecLen = CType(2, Short)
        Me.TBtimed1RateperKMGuest.Location = New System.Drawing.Point(173, 110)
        Me.TBtimed1RateperKMGuest.Name = "TBtimed1RateperKMGuest"
        Me.TBtimed1RateperKMGuest.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBtimed1RateperKMGuest.Onchanged = False
        Me.TBtimed1RateperKMGuest.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBtimed1RateperKMGuest.Size = New System.Drawing.Size(65, 21)
        Me.TBtimed1RateperKMGuest.TabIndex = 4
        Me.TBtimed1RateperKMGuest.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBTimed1AmountGuest
        '
        Me.TBTimed1AmountGuest.DecLen = CType(2, Short)
        Me.TBTimed1AmountGuest.Location = New System.Drawing.Point(173, 82)
        Me.TBTimed1AmountGuest.Name = "TBTimed1AmountGuest"
        Me.TBTimed1AmountGuest.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1AmountGuest.Onchanged = False
        Me.TBTimed1AmountGuest.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1AmountGuest.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1AmountGuest.TabIndex = 3
        Me.TBTimed1AmountGuest.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBTimed1MaxHrsGuest
        '
        Me.TBTimed1MaxHrsGuest.DecLen = CType(0, Short)
        Me.TBTimed1MaxHrsGuest.Location = New System.Drawing.Point(173, 54)
        Me.TBTimed1MaxHrsGuest.Name = "TBTimed1MaxHrsGuest"
        Me.TBTimed1MaxHrsGuest.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1MaxHrsGuest.Onchanged = False
        Me.TBTimed1MaxHrsGuest.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1MaxHrsGuest.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1MaxHrsGuest.TabIndex = 2
        Me.TBTimed1MaxHrsGuest.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBTimed1MaxKMGuest
        '
        Me.TBTimed1MaxKMGuest.DecLen = CType(0, Short)
        Me.TBTimed1MaxKMGuest.Location = New System.Drawing.Point(173, 26)
        Me.TBTimed1MaxKMGuest.Name = "TBTimed1MaxKMGuest"
        Me.TBTimed1MaxKMGuest.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBTimed1MaxKMGuest.Onchanged = False
        Me.TBTimed1MaxKMGuest.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTimed1MaxKMGuest.Size = New System.Drawing.Size(65, 21)
        Me.TBTimed1MaxKMGuest.TabIndex = 1
        Me.TBTimed1MaxKMGuest.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(9, 169)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(152, 15)
        Me.Label20.TabIndex = 110
        Me.Label20.Text = "6.Driver Bata for Night Stay"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(9, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(157, 15)
        Me.Label19.TabIndex = 109
        Me.Label19.Text = "5.Rate Per Hour Beyond (2)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(9, 113)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(147, 15)
        Me.Label18.TabIndex = 108
        Me.Label18.Text = "4.Rate Per KM Beyond (1)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(9, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 15)
        Me.Label17.TabIndex = 107
        Me.Label17.Text = "3.Amount"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(9, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 15)
        Me.Label16.TabIndex = 106
        Me.Label16.Text = "2.Maximum Hours"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(9, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(134, 15)
        Me.Label15.TabIndex = 105
        Me.Label15.Text = "1.Maximum Kilo Meters"
        '
        'TPPerKM
        '
        Me.TPPerKM.BackColor = System.Drawing.Color.LightYellow
        Me.TPPerKM.Controls.Add(Me.GroupBox4)
        Me.TPPerKM.Controls.Add(Me.GroupBox3)
        Me.TPPerKM.Location = New System.Drawing.Point(4, 34)
        Me.TPPerKM.Name = "TPPerKM"
        Me.TPPerKM.Padding = New System.Windows.Forms.Padding(3)
        Me.TPPerKM.Size = New System.Drawing.Size(512, 225)
        Me.TPPerKM.TabIndex = 2
        Me.TPPerKM.Text = "Per KM Rate (Long Trip)"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.YellowGreen
        Me.GroupBox4.Controls.Add(Me.TB3BataTA)
        Me.GroupBox4.Controls.Add(Me.TB3RateperKMTA)
        Me.GroupBox4.Controls.Add(Me.TB3TAMin)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Location = New System.Drawing.Point(265, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(244, 200)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Rate for the Travel Agent"
        '
        'TB3BataTA
        '
        Me.TB3BataTA.DecLen = CType(2, Short)
        Me.TB3BataTA.Location = New System.Drawing.Point(173, 137)
        Me.TB3BataTA.Name = "TB3BataTA"
        Me.TB3BataTA.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TB3BataTA.Onchanged = False
        Me.TB3BataTA.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB3BataTA.Size = New System.Drawing.Size(65, 21)
        Me.TB3BataTA.TabIndex = 2
        Me.TB3BataTA.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TB3RateperKMTA
        '
        Me.TB3RateperKMTA.DecLen = CType(2, Short)
        Me.TB3RateperKMTA.Location = New System.Drawing.Point(173, 94)
        Me.TB3RateperKMTA.Name = "TB3RateperKMTA"
        Me.TB3RateperKMTA.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TB3RateperKMTA.Onchanged = False
        Me.TB3RateperKMTA.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB3RateperKMTA.Size = New System.Drawing.Size(65, 21)
        Me.TB3RateperKMTA.TabIndex = 1
        Me.TB3RateperKMTA.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TB3TAMin
        '
        Me.TB3TAMin.DecLen = CType(2, Short)
        Me.TB3TAMin.Location = New System.Drawing.Point(173, 52)
        Me.TB3TAMin.Name = "TB3TAMin"
        Me.TB3TAMin.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TB3TAMin.Onchanged = False
        Me.TB3TAMin.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB3TAMin.Size = New System.Drawing.Size(65, 21)
        Me.TB3TAMin.TabIndex = 0
        Me.TB3TAMin.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(9, 140)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(142, 15)
        Me.Label30.TabIndex = 110
        Me.Label30.Text = "Driver Bata for Night Stay"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(9, 100)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(112, 15)
        Me.Label31.TabIndex = 109
        Me.Label31.Text = "Rate Per Kilo Meter"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(9, 55)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(109, 15)
        Me.Label32.TabIndex = 108
        Me.Label32.Text = "Minimum Charges"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox3.Controls.Add(Me.TB3BataGuest)
        Me.GroupBox3.Controls.Add(Me.TB3RateperKMGuest)
        Me.GroupBox3.Controls.Add(Me.TB3GuestMin)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 11)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(244, 200)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rate for the Guest"
        '
        'TB3BataGuest
        '
        Me.TB3BataGuest.DecLen = CType(2, Short)
        Me.TB3BataGuest.Location = New System.Drawing.Point(173, 137)
        Me.TB3BataGuest.Name = "TB3BataGuest"
        Me.TB3BataGuest.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TB3BataGuest.Onchanged = False
        Me.TB3BataGuest.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB3BataGuest.Size = New System.Drawing.Size(65, 21)
        Me.TB3BataGuest.TabIndex = 2
        Me.TB3BataGuest.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TB3RateperKMGuest
        '
        Me.TB3RateperKMGuest.DecLen = CType(2, Short)
        Me.TB3RateperKMGuest.Location = New System.Drawing.Point(173, 94)
        Me.TB3RateperKMGuest.Name = "TB3RateperKMGuest"
        Me.TB3RateperKMGuest.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TB3RateperKMGuest.Onchanged = False
        Me.TB3RateperKMGuest.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB3RateperKMGuest.Size = New System.Drawing.Size(65, 21)
        Me.TB3RateperKMGuest.TabIndex = 1
        Me.TB3RateperKMGuest.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TB3GuestMin
        '
        Me.TB3GuestMin.DecLen = CType(2, Short)
        Me.TB3GuestMin.Location = New System.Drawing.Point(173, 52)
        Me.TB3GuestMin.Name = "TB3GuestMin"
        Me.TB3GuestMin.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TB3GuestMin.Onchanged = False
        Me.TB3GuestMin.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB3GuestMin.Size = New System.Drawing.Size(65, 21)
        Me.TB3GuestMin.TabIndex = 0
        Me.TB3GuestMin.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(9, 140)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(142, 15)
        Me.Label27.TabIndex = 110
        Me.Label27.Text = "Driver Bata for Night Stay"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(9, 100)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(112, 15)
        Me.Label28.TabIndex = 109
        Me.Label28.Text = "Rate Per Kilo Meter"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(9, 55)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(109, 15)
        Me.Label29.TabIndex = 108
        Me.Label29.Text = "Minimum Charges"
        '
        'TPPreDefined
        '
        Me.TPPreDefined.BackColor = System.Drawing.Color.Lavender
        Me.TPPreDefined.Controls.Add(Me.GB2TA)
        Me.TPPreDefined.Controls.Add(Me.Label35)
        Me.TPPreDefined.Controls.Add(Me.Label33)
        Me.TPPreDefined.Controls.Add(Me.CBPredefinedRates)
        Me.TPPreDefined.Controls.Add(Me.CB2NOTA)
        Me.TPPreDefined.Controls.Add(Me.TBAdditionalInfo)
        Me.TPPreDefined.Location = New System.Drawing.Point(4, 34)
        Me.TPPreDefined.Name = "TPPreDefined"
        Me.TPPreDefined.Padding = New System.Windows.Forms.Padding(3)
        Me.TPPreDefined.Size = New System.Drawing.Size(526, 422)
        Me.TPPreDefined.TabIndex = 1
        Me.TPPreDefined.Text = "Pre-Defined Rates"
        '
        'GB2TA
        '
        Me.GB2TA.Controls.Add(Me.ComboBoxPreDefinedTA)
        Me.GB2TA.Location = New System.Drawing.Point(78, 89)
        Me.GB2TA.Name = "GB2TA"
        Me.GB2TA.Size = New System.Drawing.Size(378, 51)
        Me.GB2TA.TabIndex = 0
        Me.GB2TA.TabStop = False
        Me.GB2TA.Text = "Select Travel Agent"
        '
        'ComboBoxPreDefinedTA
        '
        Me.ComboBoxPreDefinedTA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxPreDefinedTA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxPreDefinedTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPreDefinedTA.FormattingEnabled = True
        Me.ComboBoxPreDefinedTA.Location = New System.Drawing.Point(6, 21)
        Me.ComboBoxPreDefinedTA.Name = "ComboBoxPreDefinedTA"
        Me.ComboBoxPreDefinedTA.Size = New System.Drawing.Size(367, 23)
        Me.ComboBoxPreDefinedTA.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(75, 217)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(126, 15)
        Me.Label35.TabIndex = 111
        Me.Label35.Text = "Additional Information"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(81, 153)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(73, 15)
        Me.Label33.TabIndex = 109
        Me.Label33.Text = "Tour Details"
        '
        'CBPredefinedRates
        '
        Me.CBPredefinedRates.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.CBPredefinedRates.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBPredefinedRates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBPredefinedRates.FormattingEnabled = True
        Me.CBPredefinedRates.Location = New System.Drawing.Point(84, 171)
        Me.CBPredefinedRates.Name = "CBPredefinedRates"
        Me.CBPredefinedRates.Size = New System.Drawing.Size(367, 23)
        Me.CBPredefinedRates.TabIndex = 1
        '
        'CB2NOTA
        '
        Me.CB2NOTA.AutoSize = True
        Me.CB2NOTA.BackColor = System.Drawing.Color.Transparent
        Me.CB2NOTA.Location = New System.Drawing.Point(77, 59)
        Me.CB2NOTA.Name = "CB2NOTA"
        Me.CB2NOTA.Size = New System.Drawing.Size(111, 19)
        Me.CB2NOTA.TabIndex = 0
        Me.CB2NOTA.Text = "No Travel Agent"
        Me.CB2NOTA.UseVisualStyleBackColor = False
        '
        'TBAdditionalInfo
        '
        Me.TBAdditionalInfo.DecLen = CType(0, Short)
        Me.TBAdditionalInfo.Location = New System.Drawing.Point(78, 235)
        Me.TBAdditionalInfo.MaxLength = 50
        Me.TBAdditionalInfo.Name = "TBAdditionalInfo"
        Me.TBAdditionalInfo.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBAdditionalInfo.Onchanged = False
        Me.TBAdditionalInfo.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdditionalInfo.Size = New System.Drawing.Size(279, 21)
        Me.TBAdditionalInfo.TabIndex = 2
        Me.TBAdditionalInfo.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(841, 516)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(146, 15)
        Me.Label36.TabIndex = 113
        Me.Label36.Text = "Chalan Number (Manual)"
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxOutlet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(772, 12)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(232, 23)
        Me.ComboBoxOutlet.TabIndex = 115
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(637, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(129, 15)
        Me.Label37.TabIndex = 108
        Me.Label37.Text = "Select the Travel Desk"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(47, 504)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(158, 15)
        Me.Label34.TabIndex = 116
        Me.Label34.Text = "Chalan Date (Starting Date)"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(207, 501)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(152, 21)
        Me.DateTimePicker1.TabIndex = 14
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(47, 399)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(94, 15)
        Me.Label38.TabIndex = 118
        Me.Label38.Text = "Vehicle Number"
        '
        'TBVehicleNumber
        '
        Me.TBVehicleNumber.DecLen = CType(0, Short)
        Me.TBVehicleNumber.Location = New System.Drawing.Point(159, 396)
        Me.TBVehicleNumber.MaxLength = 20
        Me.TBVehicleNumber.Name = "TBVehicleNumber"
        Me.TBVehicleNumber.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBVehicleNumber.Onchanged = False
        Me.TBVehicleNumber.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBVehicleNumber.Size = New System.Drawing.Size(126, 21)
        Me.TBVehicleNumber.TabIndex = 9
        Me.TBVehicleNumber.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBChalanNo
        '
        Me.TBChalanNo.DecLen = CType(0, Short)
        Me.TBChalanNo.Location = New System.Drawing.Point(894, 534)
        Me.TBChalanNo.MaxLength = 15
        Me.TBChalanNo.Name = "TBChalanNo"
        Me.TBChalanNo.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBChalanNo.Onchanged = False
        Me.TBChalanNo.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBChalanNo.Size = New System.Drawing.Size(93, 21)
        Me.TBChalanNo.TabIndex = 15
        Me.TBChalanNo.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBDriverName
        '
        Me.TBDriverName.DecLen = CType(0, Short)
        Me.TBDriverName.Location = New System.Drawing.Point(159, 455)
        Me.TBDriverName.MaxLength = 30
        Me.TBDriverName.Name = "TBDriverName"
        Me.TBDriverName.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBDriverName.Onchanged = False
        Me.TBDriverName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDriverName.Size = New System.Drawing.Size(200, 21)
        Me.TBDriverName.TabIndex = 4
        Me.TBDriverName.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBMeterReading
        '
        Me.TBMeterReading.DecLen = CType(0, Short)
        Me.TBMeterReading.Location = New System.Drawing.Point(159, 428)
        Me.TBMeterReading.Name = "TBMeterReading"
        Me.TBMeterReading.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal1
        Me.TBMeterReading.Onchanged = False
        Me.TBMeterReading.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBMeterReading.Size = New System.Drawing.Size(126, 21)
        Me.TBMeterReading.TabIndex = 10
        Me.TBMeterReading.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(365, 502)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 141
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(47, 481)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(100, 15)
        Me.Label40.TabIndex = 143
        Me.Label40.Text = "Driver Phone No."
        '
        'TBDriverPhoneNO
        '
        Me.TBDriverPhoneNO.DecLen = CType(0, Short)
        Me.TBDriverPhoneNO.Location = New System.Drawing.Point(159, 478)
        Me.TBDriverPhoneNO.MaxLength = 30
        Me.TBDriverPhoneNO.Name = "TBDriverPhoneNO"
        Me.TBDriverPhoneNO.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBDriverPhoneNO.Onchanged = False
        Me.TBDriverPhoneNO.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDriverPhoneNO.Size = New System.Drawing.Size(200, 21)
        Me.TBDriverPhoneNO.TabIndex = 12
        Me.TBDriverPhoneNO.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'CHKDrivers
        '
        Me.CHKDrivers.AutoSize = True
        Me.CHKDrivers.Location = New System.Drawing.Point(361, 458)
        Me.CHKDrivers.Name = "CHKDrivers"
        Me.CHKDrivers.Size = New System.Drawing.Size(86, 19)
        Me.CHKDrivers.TabIndex = 13
        Me.CHKDrivers.Text = "Own Driver"
        Me.CHKDrivers.UseVisualStyleBackColor = True
        '
        'CBDrivers
        '
        Me.CBDrivers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.CBDrivers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBDrivers.FormattingEnabled = True
        Me.CBDrivers.Location = New System.Drawing.Point(159, 453)
        Me.CBDrivers.Name = "CBDrivers"
        Me.CBDrivers.Size = New System.Drawing.Size(184, 23)
        Me.CBDrivers.TabIndex = 11
        Me.CBDrivers.Visible = False
        '
        'CBCars
        '
        Me.CBCars.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBCars.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBCars.FormattingEnabled = True
        Me.CBCars.Location = New System.Drawing.Point(159, 364)
        Me.CBCars.Name = "CBCars"
        Me.CBCars.Size = New System.Drawing.Size(184, 23)
        Me.CBCars.TabIndex = 7
        Me.CBCars.Visible = False
        '
        'CHKCars
        '
        Me.CHKCars.AutoSize = True
        Me.CHKCars.Location = New System.Drawing.Point(361, 366)
        Me.CHKCars.Name = "CHKCars"
        Me.CHKCars.Size = New System.Drawing.Size(74, 19)
        Me.CHKCars.TabIndex = 8
        Me.CHKCars.Text = "Own Car"
        Me.CHKCars.UseVisualStyleBackColor = True
        '
        'Frm_Chalan1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.CHKCars)
        Me.Controls.Add(Me.CBCars)
        Me.Controls.Add(Me.CBDrivers)
        Me.Controls.Add(Me.CHKDrivers)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.TBDriverPhoneNO)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TBVehicleNumber)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.TBChalanNo)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TBDriverName)
        Me.Controls.Add(Me.TBMeterReading)
        Me.Controls.Add(Me.CBVehicleMake)
        Me.Controls.Add(Me.CBVehicleType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonExit)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Chalan1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "11"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TPCustomRate.ResumeLayout(False)
        Me.TPCustomRate.PerformLayout()
        Me.GB1TA.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TPFixed.ResumeLayout(False)
        Me.TPFixed.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TPTimed.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TPPerKM.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TPPreDefined.ResumeLayout(False)
        Me.TPPreDefined.PerformLayout()
        Me.GB2TA.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
