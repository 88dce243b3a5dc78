Partial Class Frm_SelectKit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SelectKit))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TBChannelOpening = New System.Windows.Forms.TabPage()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxCo = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBShName = New JalroDex.TBNUmber()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBChannelName = New JalroDex.TBNUmber()
        Me.TBOutletOpening = New System.Windows.Forms.TabPage()
        Me.ButtonAddOutlet = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBSCAfterDiscount = New System.Windows.Forms.RadioButton()
        Me.RBSCBeforeDiscount = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBSTAfterDiscount = New System.Windows.Forms.RadioButton()
        Me.RBSTBeforeDiscount = New System.Windows.Forms.RadioButton()
        Me.CheckBoxFreeFoodNotVouched = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSCwithHotelBill = New System.Windows.Forms.CheckBox()
        Me.CheckBoxThroCo1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxLT = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPriceInclTax = New System.Windows.Forms.CheckBox()
        Me.ComboBoxChannel = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBOutletName = New JalroDex.TBNUmber()
        Me.TBChannelEdit = New System.Windows.Forms.TabPage()
        Me.ButtonUpdateChChange = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBoxChannelEdit = New System.Windows.Forms.ComboBox()
        Me.TBChannelNEWName = New JalroDex.TBNUmber()
        Me.TBOutletEdit = New System.Windows.Forms.TabPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TBFSSAI = New JalroDex.TBNUmber()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LabelChannelName = New System.Windows.Forms.Label()
        Me.LabelCompanyName = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxDDLY = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRS = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTable = New System.Windows.Forms.CheckBox()
        Me.TBSC = New JalroDex.TBNUmber()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBoxLT_Eligible = New System.Windows.Forms.CheckBox()
        Me.CheckBoxST = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSC = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKOT = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBSaleTaxNo = New JalroDex.TBNUmber()
        Me.ButtonUpdateOutletEdit = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox()
        Me.TBOutletNewName = New JalroDex.TBNUmber()
        Me.TBBillTitle = New System.Windows.Forms.TabPage()
        Me.TBLiquor = New JalroDex.TBNUmber()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonInfoDetail = New System.Windows.Forms.Button()
        Me.ButtonUpdateSetting = New System.Windows.Forms.Button()
        Me.ButtonReset = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Outlet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coname = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.chname = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.olname = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.infoline = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.infolinedetail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Greetingline = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.forstamp = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.nokotaddress = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.VATName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillPrefix = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SAC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHOWSC = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LabelCompany = New System.Windows.Forms.Label()
        Me.LabelChannel = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ButtonLogo = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboBoxOutletLogo = New System.Windows.Forms.ComboBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        Me.TBSACnew = New JalroDex.TBNUmber()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TBBillPrefix = New JalroDex.TBNUmber()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TBChannelOpening.SuspendLayout()
        Me.TBOutletOpening.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TBChannelEdit.SuspendLayout()
        Me.TBOutletEdit.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TBBillTitle.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonClose.Location = New System.Drawing.Point(943, 539)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(61, 65)
        Me.ButtonClose.TabIndex = 9
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TBChannelOpening)
        Me.TabControl1.Controls.Add(Me.TBOutletOpening)
        Me.TabControl1.Controls.Add(Me.TBChannelEdit)
        Me.TabControl1.Controls.Add(Me.TBOutletEdit)
        Me.TabControl1.Controls.Add(Me.TBBillTitle)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.ItemSize = New System.Drawing.Size(150, 25)
        Me.TabControl1.Location = New System.Drawing.Point(12, 88)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(956, 405)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 10
        '
        'TBChannelOpening
        '
        Me.TBChannelOpening.BackgroundImage = CType(resources.GetObject("TBChannelOpening.BackgroundImage"), System.Drawing.Image)
        Me.TBChannelOpening.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TBChannelOpening.Controls.Add(Me.ButtonUpdate)
        Me.TBChannelOpening.Controls.Add(Me.Label3)
        Me.TBChannelOpening.Controls.Add(Me.ComboBoxCo)
        Me.TBChannelOpening.Controls.Add(Me.Label2)
        Me.TBChannelOpening.Controls.Add(Me.TBShName)
        Me.TBChannelOpening.Controls.Add(Me.Label1)
        Me.TBChannelOpening.Controls.Add(Me.TBChannelName)
        Me.TBChannelOpening.Location = New System.Drawing.Point(4, 29)
        Me.TBChannelOpening.Name = "TBChannelOpening"
        Me.TBChannelOpening.Padding = New System.Windows.Forms.Padding(3)
        Me.TBChannelOpening.Size = New System.Drawing.Size(948, 372)
        Me.TBChannelOpening.TabIndex = 0
        Me.TBChannelOpening.Text = "New Channel Opening"
        Me.TBChannelOpening.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(456, 276)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(117, 41)
        Me.ButtonUpdate.TabIndex = 6
        Me.ButtonUpdate.Text = "Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(32, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 29)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Select the Company to which this channel belongs"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxCo
        '
        Me.ComboBoxCo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxCo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCo.FormattingEnabled = True
        Me.ComboBoxCo.Location = New System.Drawing.Point(240, 173)
        Me.ComboBoxCo.Name = "ComboBoxCo"
        Me.ComboBoxCo.Size = New System.Drawing.Size(204, 21)
        Me.ComboBoxCo.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(71, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(162, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Enter Short Name (10 Chars)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBShName
        '
        Me.TBShName.DecLen = CType(0, Short)
        Me.TBShName.Location = New System.Drawing.Point(239, 215)
        Me.TBShName.MaxLength = 10
        Me.TBShName.Name = "TBShName"
        Me.TBShName.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBShName.Onchanged = False
        Me.TBShName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBShName.Size = New System.Drawing.Size(147, 20)
        Me.TBShName.TabIndex = 2
        Me.TBShName.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(119, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter New Channel Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBChannelName
        '
        Me.TBChannelName.BackColor = System.Drawing.Color.White
        Me.TBChannelName.DecLen = CType(0, Short)
        Me.TBChannelName.Location = New System.Drawing.Point(239, 132)
        Me.TBChannelName.MaxLength = 50
        Me.TBChannelName.Name = "TBChannelName"
        Me.TBChannelName.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBChannelName.Onchanged = False
        Me.TBChannelName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBChannelName.Size = New System.Drawing.Size(206, 20)
        Me.TBChannelName.TabIndex = 0
        Me.TBChannelName.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'TBOutletOpening
        '
        Me.TBOutletOpening.BackgroundImage = CType(resources.GetObject("TBOutletOpening.BackgroundImage"), System.Drawing.Image)
        Me.TBOutletOpening.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TBOutletOpening.Controls.Add(Me.TBSACnew)
        Me.TBOutletOpening.Controls.Add(Me.Label28)
        Me.TBOutletOpening.Controls.Add(Me.TBBillPrefix)
        Me.TBOutletOpening.Controls.Add(Me.Label24)
        Me.TBOutletOpening.Controls.Add(Me.ButtonAddOutlet)
        Me.TBOutletOpening.Controls.Add(Me.GroupBox2)
        Me.TBOutletOpening.Controls.Add(Me.GroupBox1)
        Me.TBOutletOpening.Controls.Add(Me.CheckBoxFreeFoodNotVouched)
        Me.TBOutletOpening.Controls.Add(Me.CheckBoxSCwithHotelBill)
        Me.TBOutletOpening.Controls.Add(Me.CheckBoxThroCo1)
        Me.TBOutletOpening.Controls.Add(Me.CheckBoxLT)
        Me.TBOutletOpening.Controls.Add(Me.CheckBoxPriceInclTax)
        Me.TBOutletOpening.Controls.Add(Me.ComboBoxChannel)
        Me.TBOutletOpening.Controls.Add(Me.Label5)
        Me.TBOutletOpening.Controls.Add(Me.Label4)
        Me.TBOutletOpening.Controls.Add(Me.TBOutletName)
        Me.TBOutletOpening.Location = New System.Drawing.Point(4, 29)
        Me.TBOutletOpening.Name = "TBOutletOpening"
        Me.TBOutletOpening.Padding = New System.Windows.Forms.Padding(3)
        Me.TBOutletOpening.Size = New System.Drawing.Size(948, 372)
        Me.TBOutletOpening.TabIndex = 1
        Me.TBOutletOpening.Text = "New Outlet Opening"
        Me.TBOutletOpening.UseVisualStyleBackColor = True
        '
        'ButtonAddOutlet
        '
        Me.ButtonAddOutlet.BackColor = System.Drawing.Color.Transparent
        Me.ButtonAddOutlet.Location = New System.Drawing.Point(474, 310)
        Me.ButtonAddOutlet.Name = "ButtonAddOutlet"
        Me.ButtonAddOutlet.Size = New System.Drawing.Size(104, 41)
        Me.ButtonAddOutlet.TabIndex = 13
        Me.ButtonAddOutlet.Text = "Add This Outlet"
        Me.ButtonAddOutlet.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RBSCAfterDiscount)
        Me.GroupBox2.Controls.Add(Me.RBSCBeforeDiscount)
        Me.GroupBox2.Location = New System.Drawing.Point(326, 194)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(218, 78)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Service Charges to be applied"
        '
        'RBSCAfterDiscount
        '
        Me.RBSCAfterDiscount.AutoSize = True
        Me.RBSCAfterDiscount.Location = New System.Drawing.Point(28, 48)
        Me.RBSCAfterDiscount.Name = "RBSCAfterDiscount"
        Me.RBSCAfterDiscount.Size = New System.Drawing.Size(92, 17)
        Me.RBSCAfterDiscount.TabIndex = 2
        Me.RBSCAfterDiscount.Text = "After Discount"
        Me.RBSCAfterDiscount.UseVisualStyleBackColor = True
        '
        'RBSCBeforeDiscount
        '
        Me.RBSCBeforeDiscount.AutoSize = True
        Me.RBSCBeforeDiscount.Checked = True
        Me.RBSCBeforeDiscount.Location = New System.Drawing.Point(28, 25)
        Me.RBSCBeforeDiscount.Name = "RBSCBeforeDiscount"
        Me.RBSCBeforeDiscount.Size = New System.Drawing.Size(101, 17)
        Me.RBSCBeforeDiscount.TabIndex = 1
        Me.RBSCBeforeDiscount.TabStop = True
        Me.RBSCBeforeDiscount.Text = "Before Discount"
        Me.RBSCBeforeDiscount.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBSTAfterDiscount)
        Me.GroupBox1.Controls.Add(Me.RBSTBeforeDiscount)
        Me.GroupBox1.Location = New System.Drawing.Point(118, 194)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(182, 78)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sales Tax to be applied before"
        '
        'RBSTAfterDiscount
        '
        Me.RBSTAfterDiscount.AutoSize = True
        Me.RBSTAfterDiscount.Location = New System.Drawing.Point(25, 47)
        Me.RBSTAfterDiscount.Name = "RBSTAfterDiscount"
        Me.RBSTAfterDiscount.Size = New System.Drawing.Size(92, 17)
        Me.RBSTAfterDiscount.TabIndex = 1
        Me.RBSTAfterDiscount.Text = "After Discount"
        Me.RBSTAfterDiscount.UseVisualStyleBackColor = True
        '
        'RBSTBeforeDiscount
        '
        Me.RBSTBeforeDiscount.AutoSize = True
        Me.RBSTBeforeDiscount.Checked = True
        Me.RBSTBeforeDiscount.Location = New System.Drawing.Point(25, 24)
        Me.RBSTBeforeDiscount.Name = "RBSTBeforeDiscount"
        Me.RBSTBeforeDiscount.Size = New System.Drawing.Size(101, 17)
        Me.RBSTBeforeDiscount.TabIndex = 0
        Me.RBSTBeforeDiscount.TabStop = True
        Me.RBSTBeforeDiscount.Text = "Before Discount"
        Me.RBSTBeforeDiscount.UseVisualStyleBackColor = True
        '
        'CheckBoxFreeFoodNotVouched
        '
        Me.CheckBoxFreeFoodNotVouched.AutoSize = True
        Me.CheckBoxFreeFoodNotVouched.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxFreeFoodNotVouched.Checked = True
        Me.CheckBoxFreeFoodNotVouched.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxFreeFoodNotVouched.Location = New System.Drawing.Point(280, 169)
        Me.CheckBoxFreeFoodNotVouched.Name = "CheckBoxFreeFoodNotVouched"
        Me.CheckBoxFreeFoodNotVouched.Size = New System.Drawing.Size(244, 17)
        Me.CheckBoxFreeFoodNotVouched.TabIndex = 10
        Me.CheckBoxFreeFoodNotVouched.Text = "Free Food Under Package Not to be vouched"
        Me.CheckBoxFreeFoodNotVouched.UseVisualStyleBackColor = False
        '
        'CheckBoxSCwithHotelBill
        '
        Me.CheckBoxSCwithHotelBill.AutoSize = True
        Me.CheckBoxSCwithHotelBill.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxSCwithHotelBill.Location = New System.Drawing.Point(280, 146)
        Me.CheckBoxSCwithHotelBill.Name = "CheckBoxSCwithHotelBill"
        Me.CheckBoxSCwithHotelBill.Size = New System.Drawing.Size(225, 17)
        Me.CheckBoxSCwithHotelBill.TabIndex = 9
        Me.CheckBoxSCwithHotelBill.Text = "Service Charges to be levied with hotel bill"
        Me.CheckBoxSCwithHotelBill.UseVisualStyleBackColor = False
        '
        'CheckBoxThroCo1
        '
        Me.CheckBoxThroCo1.AutoSize = True
        Me.CheckBoxThroCo1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxThroCo1.Location = New System.Drawing.Point(280, 123)
        Me.CheckBoxThroCo1.Name = "CheckBoxThroCo1"
        Me.CheckBoxThroCo1.Size = New System.Drawing.Size(264, 17)
        Me.CheckBoxThroCo1.TabIndex = 8
        Me.CheckBoxThroCo1.Text = "Room Service A/C Through Hotels Main Company"
        Me.CheckBoxThroCo1.UseVisualStyleBackColor = False
        '
        'CheckBoxLT
        '
        Me.CheckBoxLT.AutoSize = True
        Me.CheckBoxLT.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxLT.Location = New System.Drawing.Point(118, 146)
        Me.CheckBoxLT.Name = "CheckBoxLT"
        Me.CheckBoxLT.Size = New System.Drawing.Size(130, 17)
        Me.CheckBoxLT.TabIndex = 7
        Me.CheckBoxLT.Text = "Luxury Tax Applicable"
        Me.CheckBoxLT.UseVisualStyleBackColor = False
        '
        'CheckBoxPriceInclTax
        '
        Me.CheckBoxPriceInclTax.AutoSize = True
        Me.CheckBoxPriceInclTax.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxPriceInclTax.Location = New System.Drawing.Point(118, 123)
        Me.CheckBoxPriceInclTax.Name = "CheckBoxPriceInclTax"
        Me.CheckBoxPriceInclTax.Size = New System.Drawing.Size(128, 17)
        Me.CheckBoxPriceInclTax.TabIndex = 6
        Me.CheckBoxPriceInclTax.Text = "Price Inclusive of Tax"
        Me.CheckBoxPriceInclTax.UseVisualStyleBackColor = False
        '
        'ComboBoxChannel
        '
        Me.ComboBoxChannel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxChannel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxChannel.FormattingEnabled = True
        Me.ComboBoxChannel.Location = New System.Drawing.Point(245, 80)
        Me.ComboBoxChannel.Name = "ComboBoxChannel"
        Me.ComboBoxChannel.Size = New System.Drawing.Size(204, 21)
        Me.ComboBoxChannel.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(46, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(193, 17)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Select the Channel It Belongs"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(46, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 17)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "EnterNew Outlet Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBOutletName
        '
        Me.TBOutletName.BackColor = System.Drawing.Color.White
        Me.TBOutletName.DecLen = CType(0, Short)
        Me.TBOutletName.Location = New System.Drawing.Point(245, 44)
        Me.TBOutletName.Name = "TBOutletName"
        Me.TBOutletName.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBOutletName.Onchanged = False
        Me.TBOutletName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBOutletName.Size = New System.Drawing.Size(204, 20)
        Me.TBOutletName.TabIndex = 0
        Me.TBOutletName.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'TBChannelEdit
        '
        Me.TBChannelEdit.BackgroundImage = CType(resources.GetObject("TBChannelEdit.BackgroundImage"), System.Drawing.Image)
        Me.TBChannelEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TBChannelEdit.Controls.Add(Me.ButtonUpdateChChange)
        Me.TBChannelEdit.Controls.Add(Me.Label6)
        Me.TBChannelEdit.Controls.Add(Me.Label7)
        Me.TBChannelEdit.Controls.Add(Me.ComboBoxChannelEdit)
        Me.TBChannelEdit.Controls.Add(Me.TBChannelNEWName)
        Me.TBChannelEdit.Location = New System.Drawing.Point(4, 29)
        Me.TBChannelEdit.Name = "TBChannelEdit"
        Me.TBChannelEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.TBChannelEdit.Size = New System.Drawing.Size(948, 372)
        Me.TBChannelEdit.TabIndex = 2
        Me.TBChannelEdit.Text = "Channel Details Editing"
        Me.TBChannelEdit.UseVisualStyleBackColor = True
        '
        'ButtonUpdateChChange
        '
        Me.ButtonUpdateChChange.Location = New System.Drawing.Point(446, 235)
        Me.ButtonUpdateChChange.Name = "ButtonUpdateChChange"
        Me.ButtonUpdateChChange.Size = New System.Drawing.Size(99, 46)
        Me.ButtonUpdateChChange.TabIndex = 10
        Me.ButtonUpdateChChange.Text = "&Update"
        Me.ButtonUpdateChChange.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(129, 174)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 17)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Enter New Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(129, 135)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 17)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Select the Channel"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxChannelEdit
        '
        Me.ComboBoxChannelEdit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxChannelEdit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxChannelEdit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxChannelEdit.FormattingEnabled = True
        Me.ComboBoxChannelEdit.Location = New System.Drawing.Point(276, 131)
        Me.ComboBoxChannelEdit.Name = "ComboBoxChannelEdit"
        Me.ComboBoxChannelEdit.Size = New System.Drawing.Size(204, 21)
        Me.ComboBoxChannelEdit.TabIndex = 7
        '
        'TBChannelNEWName
        '
        Me.TBChannelNEWName.BackColor = System.Drawing.Color.White
        Me.TBChannelNEWName.DecLen = CType(0, Short)
        Me.TBChannelNEWName.Location = New System.Drawing.Point(276, 172)
        Me.TBChannelNEWName.MaxLength = 50
        Me.TBChannelNEWName.Name = "TBChannelNEWName"
        Me.TBChannelNEWName.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBChannelNEWName.Onchanged = False
        Me.TBChannelNEWName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBChannelNEWName.Size = New System.Drawing.Size(204, 20)
        Me.TBChannelNEWName.TabIndex = 6
        Me.TBChannelNEWName.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'TBOutletEdit
        '
        Me.TBOutletEdit.BackgroundImage = CType(resources.GetObject("TBOutletEdit.BackgroundImage"), System.Drawing.Image)
        Me.TBOutletEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TBOutletEdit.Controls.Add(Me.Label18)
        Me.TBOutletEdit.Controls.Add(Me.TBFSSAI)
        Me.TBOutletEdit.Controls.Add(Me.Label14)
        Me.TBOutletEdit.Controls.Add(Me.Label13)
        Me.TBOutletEdit.Controls.Add(Me.LabelChannelName)
        Me.TBOutletEdit.Controls.Add(Me.LabelCompanyName)
        Me.TBOutletEdit.Controls.Add(Me.GroupBox3)
        Me.TBOutletEdit.Controls.Add(Me.TBSC)
        Me.TBOutletEdit.Controls.Add(Me.Label11)
        Me.TBOutletEdit.Controls.Add(Me.CheckBoxLT_Eligible)
        Me.TBOutletEdit.Controls.Add(Me.CheckBoxST)
        Me.TBOutletEdit.Controls.Add(Me.CheckBoxSC)
        Me.TBOutletEdit.Controls.Add(Me.CheckBoxKOT)
        Me.TBOutletEdit.Controls.Add(Me.Label10)
        Me.TBOutletEdit.Controls.Add(Me.TBSaleTaxNo)
        Me.TBOutletEdit.Controls.Add(Me.ButtonUpdateOutletEdit)
        Me.TBOutletEdit.Controls.Add(Me.Label8)
        Me.TBOutletEdit.Controls.Add(Me.Label9)
        Me.TBOutletEdit.Controls.Add(Me.ComboBoxOutlet)
        Me.TBOutletEdit.Controls.Add(Me.TBOutletNewName)
        Me.TBOutletEdit.Location = New System.Drawing.Point(4, 29)
        Me.TBOutletEdit.Name = "TBOutletEdit"
        Me.TBOutletEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.TBOutletEdit.Size = New System.Drawing.Size(948, 372)
        Me.TBOutletEdit.TabIndex = 3
        Me.TBOutletEdit.Text = "Outlet Details Editing"
        Me.TBOutletEdit.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(62, 85)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(119, 17)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "FSSAI"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBFSSAI
        '
        Me.TBFSSAI.BackColor = System.Drawing.Color.White
        Me.TBFSSAI.DecLen = CType(0, Short)
        Me.TBFSSAI.Location = New System.Drawing.Point(209, 84)
        Me.TBFSSAI.MaxLength = 50
        Me.TBFSSAI.Name = "TBFSSAI"
        Me.TBFSSAI.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBFSSAI.Onchanged = False
        Me.TBFSSAI.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFSSAI.Size = New System.Drawing.Size(204, 20)
        Me.TBFSSAI.TabIndex = 29
        Me.TBFSSAI.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(419, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 13)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Channel Name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(419, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Company Name"
        '
        'LabelChannelName
        '
        Me.LabelChannelName.AutoSize = True
        Me.LabelChannelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelChannelName.Location = New System.Drawing.Point(518, 42)
        Me.LabelChannelName.Name = "LabelChannelName"
        Me.LabelChannelName.Size = New System.Drawing.Size(72, 13)
        Me.LabelChannelName.TabIndex = 26
        Me.LabelChannelName.Text = "Channelname"
        '
        'LabelCompanyName
        '
        Me.LabelCompanyName.AutoSize = True
        Me.LabelCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.LabelCompanyName.Location = New System.Drawing.Point(518, 25)
        Me.LabelCompanyName.Name = "LabelCompanyName"
        Me.LabelCompanyName.Size = New System.Drawing.Size(76, 13)
        Me.LabelCompanyName.TabIndex = 25
        Me.LabelCompanyName.Text = "companyname"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.CheckBoxDDLY)
        Me.GroupBox3.Controls.Add(Me.CheckBoxRS)
        Me.GroupBox3.Controls.Add(Me.CheckBoxTable)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(282, 200)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(220, 118)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ser.Chgs on Running Order Finalising"
        Me.GroupBox3.Visible = False
        '
        'CheckBoxDDLY
        '
        Me.CheckBoxDDLY.AutoSize = True
        Me.CheckBoxDDLY.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxDDLY.Location = New System.Drawing.Point(22, 78)
        Me.CheckBoxDDLY.Name = "CheckBoxDDLY"
        Me.CheckBoxDDLY.Size = New System.Drawing.Size(107, 17)
        Me.CheckBoxDDLY.TabIndex = 23
        Me.CheckBoxDDLY.Text = "On Door Delivery"
        Me.CheckBoxDDLY.UseVisualStyleBackColor = False
        '
        'CheckBoxRS
        '
        Me.CheckBoxRS.AutoSize = True
        Me.CheckBoxRS.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxRS.Location = New System.Drawing.Point(22, 55)
        Me.CheckBoxRS.Name = "CheckBoxRS"
        Me.CheckBoxRS.Size = New System.Drawing.Size(115, 17)
        Me.CheckBoxRS.TabIndex = 22
        Me.CheckBoxRS.Text = "On Room Services"
        Me.CheckBoxRS.UseVisualStyleBackColor = False
        '
        'CheckBoxTable
        '
        Me.CheckBoxTable.AutoSize = True
        Me.CheckBoxTable.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxTable.Location = New System.Drawing.Point(22, 32)
        Me.CheckBoxTable.Name = "CheckBoxTable"
        Me.CheckBoxTable.Size = New System.Drawing.Size(109, 17)
        Me.CheckBoxTable.TabIndex = 21
        Me.CheckBoxTable.Text = "On Table Service"
        Me.CheckBoxTable.UseVisualStyleBackColor = False
        '
        'TBSC
        '
        Me.TBSC.DecLen = CType(2, Short)
        Me.TBSC.Location = New System.Drawing.Point(209, 198)
        Me.TBSC.MaxLength = 5
        Me.TBSC.Name = "TBSC"
        Me.TBSC.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBSC.Onchanged = False
        Me.TBSC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSC.Size = New System.Drawing.Size(67, 20)
        Me.TBSC.TabIndex = 23
        Me.TBSC.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(48, 198)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(156, 17)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Service Charges (Default Rate)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBoxLT_Eligible
        '
        Me.CheckBoxLT_Eligible.AutoSize = True
        Me.CheckBoxLT_Eligible.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxLT_Eligible.Location = New System.Drawing.Point(209, 179)
        Me.CheckBoxLT_Eligible.Name = "CheckBoxLT_Eligible"
        Me.CheckBoxLT_Eligible.Size = New System.Drawing.Size(114, 17)
        Me.CheckBoxLT_Eligible.TabIndex = 21
        Me.CheckBoxLT_Eligible.Text = "Luxury Tax Eligible"
        Me.CheckBoxLT_Eligible.UseVisualStyleBackColor = False
        '
        'CheckBoxST
        '
        Me.CheckBoxST.AutoSize = True
        Me.CheckBoxST.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxST.Location = New System.Drawing.Point(209, 156)
        Me.CheckBoxST.Name = "CheckBoxST"
        Me.CheckBoxST.Size = New System.Drawing.Size(138, 17)
        Me.CheckBoxST.TabIndex = 20
        Me.CheckBoxST.Text = "Sale Tax After Discount"
        Me.CheckBoxST.UseVisualStyleBackColor = False
        '
        'CheckBoxSC
        '
        Me.CheckBoxSC.AutoSize = True
        Me.CheckBoxSC.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxSC.Location = New System.Drawing.Point(209, 133)
        Me.CheckBoxSC.Name = "CheckBoxSC"
        Me.CheckBoxSC.Size = New System.Drawing.Size(174, 17)
        Me.CheckBoxSC.TabIndex = 19
        Me.CheckBoxSC.Text = "Service Charges After Discount"
        Me.CheckBoxSC.UseVisualStyleBackColor = False
        '
        'CheckBoxKOT
        '
        Me.CheckBoxKOT.AutoSize = True
        Me.CheckBoxKOT.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxKOT.Location = New System.Drawing.Point(209, 110)
        Me.CheckBoxKOT.Name = "CheckBoxKOT"
        Me.CheckBoxKOT.Size = New System.Drawing.Size(183, 17)
        Me.CheckBoxKOT.TabIndex = 18
        Me.CheckBoxKOT.Text = "System Generated KOT Numbers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CheckBoxKOT.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(62, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 17)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Sale Tax Number"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSaleTaxNo
        '
        Me.TBSaleTaxNo.BackColor = System.Drawing.Color.White
        Me.TBSaleTaxNo.DecLen = CType(0, Short)
        Me.TBSaleTaxNo.Location = New System.Drawing.Point(209, 63)
        Me.TBSaleTaxNo.MaxLength = 50
        Me.TBSaleTaxNo.Name = "TBSaleTaxNo"
        Me.TBSaleTaxNo.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBSaleTaxNo.Onchanged = False
        Me.TBSaleTaxNo.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSaleTaxNo.Size = New System.Drawing.Size(204, 20)
        Me.TBSaleTaxNo.TabIndex = 16
        Me.TBSaleTaxNo.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'ButtonUpdateOutletEdit
        '
        Me.ButtonUpdateOutletEdit.Location = New System.Drawing.Point(654, 305)
        Me.ButtonUpdateOutletEdit.Name = "ButtonUpdateOutletEdit"
        Me.ButtonUpdateOutletEdit.Size = New System.Drawing.Size(85, 46)
        Me.ButtonUpdateOutletEdit.TabIndex = 15
        Me.ButtonUpdateOutletEdit.Text = "&Update"
        Me.ButtonUpdateOutletEdit.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(62, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 17)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Enter New Name"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(62, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 17)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Select the Outlet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxOutlet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(209, 21)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(204, 21)
        Me.ComboBoxOutlet.TabIndex = 12
        '
        'TBOutletNewName
        '
        Me.TBOutletNewName.BackColor = System.Drawing.Color.White
        Me.TBOutletNewName.DecLen = CType(0, Short)
        Me.TBOutletNewName.Location = New System.Drawing.Point(209, 43)
        Me.TBOutletNewName.MaxLength = 50
        Me.TBOutletNewName.Name = "TBOutletNewName"
        Me.TBOutletNewName.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBOutletNewName.Onchanged = False
        Me.TBOutletNewName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBOutletNewName.Size = New System.Drawing.Size(204, 20)
        Me.TBOutletNewName.TabIndex = 11
        Me.TBOutletNewName.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'TBBillTitle
        '
        Me.TBBillTitle.BackColor = System.Drawing.Color.PowderBlue
        Me.TBBillTitle.Controls.Add(Me.TBLiquor)
        Me.TBBillTitle.Controls.Add(Me.Label12)
        Me.TBBillTitle.Controls.Add(Me.ButtonInfoDetail)
        Me.TBBillTitle.Controls.Add(Me.ButtonUpdateSetting)
        Me.TBBillTitle.Controls.Add(Me.ButtonReset)
        Me.TBBillTitle.Controls.Add(Me.DGV1)
        Me.TBBillTitle.Location = New System.Drawing.Point(4, 29)
        Me.TBBillTitle.Name = "TBBillTitle"
        Me.TBBillTitle.Size = New System.Drawing.Size(948, 372)
        Me.TBBillTitle.TabIndex = 4
        Me.TBBillTitle.Text = "Bill Print Setting"
        '
        'TBLiquor
        '
        Me.TBLiquor.DecLen = CType(0, Short)
        Me.TBLiquor.Location = New System.Drawing.Point(302, 326)
        Me.TBLiquor.Name = "TBLiquor"
        Me.TBLiquor.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBLiquor.Onchanged = False
        Me.TBLiquor.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLiquor.Size = New System.Drawing.Size(114, 20)
        Me.TBLiquor.TabIndex = 5
        Me.TBLiquor.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(205, 329)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "20% String Name "
        '
        'ButtonInfoDetail
        '
        Me.ButtonInfoDetail.Location = New System.Drawing.Point(3, 331)
        Me.ButtonInfoDetail.Name = "ButtonInfoDetail"
        Me.ButtonInfoDetail.Size = New System.Drawing.Size(186, 30)
        Me.ButtonInfoDetail.TabIndex = 3
        Me.ButtonInfoDetail.Text = "Update Info Detail to All Outlets"
        Me.ButtonInfoDetail.UseVisualStyleBackColor = True
        '
        'ButtonUpdateSetting
        '
        Me.ButtonUpdateSetting.Location = New System.Drawing.Point(652, 330)
        Me.ButtonUpdateSetting.Name = "ButtonUpdateSetting"
        Me.ButtonUpdateSetting.Size = New System.Drawing.Size(92, 32)
        Me.ButtonUpdateSetting.TabIndex = 2
        Me.ButtonUpdateSetting.Text = "Update Setting"
        Me.ButtonUpdateSetting.UseVisualStyleBackColor = True
        '
        'ButtonReset
        '
        Me.ButtonReset.Location = New System.Drawing.Point(554, 330)
        Me.ButtonReset.Name = "ButtonReset"
        Me.ButtonReset.Size = New System.Drawing.Size(92, 32)
        Me.ButtonReset.TabIndex = 1
        Me.ButtonReset.Text = "&Reset"
        Me.ButtonReset.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Outlet, Me.coname, Me.chname, Me.olname, Me.infoline, Me.code, Me.infolinedetail, Me.Greetingline, Me.forstamp, Me.nokotaddress, Me.VATName, Me.BillPrefix, Me.SAC, Me.SHOWSC})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV1.Size = New System.Drawing.Size(948, 315)
        Me.DGV1.TabIndex = 0
        '
        'Outlet
        '
        Me.Outlet.Frozen = True
        Me.Outlet.HeaderText = "Outlet Name"
        Me.Outlet.Name = "Outlet"
        Me.Outlet.ReadOnly = True
        '
        'coname
        '
        Me.coname.HeaderText = "CO. Name"
        Me.coname.Name = "coname"
        Me.coname.Width = 40
        '
        'chname
        '
        Me.chname.HeaderText = "Channel Name"
        Me.chname.Name = "chname"
        Me.chname.Width = 50
        '
        'olname
        '
        Me.olname.HeaderText = "Outlet Name"
        Me.olname.Name = "olname"
        Me.olname.Width = 40
        '
        'infoline
        '
        Me.infoline.HeaderText = "Info Line"
        Me.infoline.Name = "infoline"
        Me.infoline.Width = 40
        '
        'code
        '
        Me.code.HeaderText = "code"
        Me.code.Name = "code"
        Me.code.Visible = False
        '
        'infolinedetail
        '
        Me.infolinedetail.HeaderText = "Info Line"
        Me.infolinedetail.MaxInputLength = 100
        Me.infolinedetail.Name = "infolinedetail"
        Me.infolinedetail.Width = 250
        '
        'Greetingline
        '
        Me.Greetingline.HeaderText = "greetingline"
        Me.Greetingline.Name = "Greetingline"
        Me.Greetingline.Width = 250
        '
        'forstamp
        '
        Me.forstamp.HeaderText = "For Stamp"
        Me.forstamp.Name = "forstamp"
        Me.forstamp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'nokotaddress
        '
        Me.nokotaddress.HeaderText = "No KOT Address"
        Me.nokotaddress.Name = "nokotaddress"
        Me.nokotaddress.Width = 70
        '
        'VATName
        '
        Me.VATName.HeaderText = "TAX Name"
        Me.VATName.MaxInputLength = 30
        Me.VATName.Name = "VATName"
        '
        'BillPrefix
        '
        Me.BillPrefix.HeaderText = "BillPreFix"
        Me.BillPrefix.Name = "BillPrefix"
        '
        'SAC
        '
        Me.SAC.HeaderText = "SAC"
        Me.SAC.Name = "SAC"
        '
        'SHOWSC
        '
        Me.SHOWSC.HeaderText = "SHOWSC"
        Me.SHOWSC.Name = "SHOWSC"
        Me.SHOWSC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SHOWSC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.LabelCompany)
        Me.TabPage1.Controls.Add(Me.LabelChannel)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.ButtonLogo)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.ComboBoxOutletLogo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(948, 372)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "Logo Setting"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(295, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 13)
        Me.Label17.TabIndex = 174
        Me.Label17.Text = "Channel"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(295, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 173
        Me.Label16.Text = "Company"
        '
        'LabelCompany
        '
        Me.LabelCompany.AutoSize = True
        Me.LabelCompany.ForeColor = System.Drawing.Color.Red
        Me.LabelCompany.Location = New System.Drawing.Point(359, 16)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(45, 13)
        Me.LabelCompany.TabIndex = 172
        Me.LabelCompany.Text = "Label17"
        '
        'LabelChannel
        '
        Me.LabelChannel.AutoSize = True
        Me.LabelChannel.ForeColor = System.Drawing.Color.Red
        Me.LabelChannel.Location = New System.Drawing.Point(359, 40)
        Me.LabelChannel.Name = "LabelChannel"
        Me.LabelChannel.Size = New System.Drawing.Size(45, 13)
        Me.LabelChannel.TabIndex = 171
        Me.LabelChannel.Text = "Label16"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(290, 165)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(288, 42)
        Me.Label15.TabIndex = 170
        Me.Label15.Text = "File Name"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonLogo
        '
        Me.ButtonLogo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonLogo.Location = New System.Drawing.Point(415, 127)
        Me.ButtonLogo.Name = "ButtonLogo"
        Me.ButtonLogo.Size = New System.Drawing.Size(163, 35)
        Me.ButtonLogo.TabIndex = 169
        Me.ButtonLogo.Text = "Select Picture"
        Me.ButtonLogo.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(415, 210)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(163, 35)
        Me.Button1.TabIndex = 168
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(59, 58)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(204, 241)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'ComboBoxOutletLogo
        '
        Me.ComboBoxOutletLogo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxOutletLogo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutletLogo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutletLogo.FormattingEnabled = True
        Me.ComboBoxOutletLogo.Location = New System.Drawing.Point(59, 22)
        Me.ComboBoxOutletLogo.Name = "ComboBoxOutletLogo"
        Me.ComboBoxOutletLogo.Size = New System.Drawing.Size(204, 21)
        Me.ComboBoxOutletLogo.TabIndex = 13
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Outlet Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "code"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Info Line"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 100
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 300
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "greetingline"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 250
        '
        'TBSACnew
        '
        Me.TBSACnew.DecLen = CType(0, Short)
        Me.TBSACnew.Location = New System.Drawing.Point(280, 298)
        Me.TBSACnew.MaxLength = 10
        Me.TBSACnew.Name = "TBSACnew"
        Me.TBSACnew.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBSACnew.Onchanged = False
        Me.TBSACnew.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSACnew.Size = New System.Drawing.Size(82, 20)
        Me.TBSACnew.TabIndex = 99
        Me.TBSACnew.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(195, 301)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(78, 13)
        Me.Label28.TabIndex = 98
        Me.Label28.Text = "SAC (hsncode)"
        '
        'TBBillPrefix
        '
        Me.TBBillPrefix.DecLen = CType(0, Short)
        Me.TBBillPrefix.Location = New System.Drawing.Point(280, 277)
        Me.TBBillPrefix.MaxLength = 3
        Me.TBBillPrefix.Name = "TBBillPrefix"
        Me.TBBillPrefix.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBBillPrefix.Onchanged = False
        Me.TBBillPrefix.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBillPrefix.Size = New System.Drawing.Size(82, 20)
        Me.TBBillPrefix.TabIndex = 97
        Me.TBBillPrefix.TextCase = JalroDex.TBNUmber.TextCase1.Both
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(216, 280)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(52, 13)
        Me.Label24.TabIndex = 96
        Me.Label24.Text = "Bill PreFix"
        '
        'Frm_SelectKit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SelectKit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Services ""A"" Channels and Outlet Maintenance"
        Me.TabControl1.ResumeLayout(False)
        Me.TBChannelOpening.ResumeLayout(False)
        Me.TBChannelOpening.PerformLayout()
        Me.TBOutletOpening.ResumeLayout(False)
        Me.TBOutletOpening.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TBChannelEdit.ResumeLayout(False)
        Me.TBChannelEdit.PerformLayout()
        Me.TBOutletEdit.ResumeLayout(False)
        Me.TBOutletEdit.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TBBillTitle.ResumeLayout(False)
        Me.TBBillTitle.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
