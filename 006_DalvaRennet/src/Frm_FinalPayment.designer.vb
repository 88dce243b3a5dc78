Partial Class Frm_FinalPayment
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FinalPayment))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonCheckOut = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonMemo = New System.Windows.Forms.Button
        Me.CBBill = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButtonWIN = New System.Windows.Forms.Button
        Me.ButtonDMP = New System.Windows.Forms.Button
        Me.CBPRoforma = New System.Windows.Forms.CheckBox
        Me.RBCurrent = New System.Windows.Forms.RadioButton
        Me.RBAll = New System.Windows.Forms.RadioButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabCash = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabCrCard = New System.Windows.Forms.TabPage
        Me.CrcardType = New System.Windows.Forms.ComboBox
        Me.CrCardNum = New System.Windows.Forms.MaskedTextBox
        Me.CrCardHolder = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabDDCH = New System.Windows.Forms.TabPage
        Me.TbChqDrawer = New JalroDex.TBNUmber
        Me.TbChqBank = New JalroDex.TBNUmber
        Me.TbChqNo = New JalroDex.TBNUmber
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabGL = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PbList1 = New JalroDex.PBList
        Me.Label14 = New System.Windows.Forms.Label
        Me.ButtonRefresh = New System.Windows.Forms.Button
        Me.ButtonOpen = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.TBGL = New JalroDex.TBNUmber
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabRoomAc = New System.Windows.Forms.TabPage
        Me.LabelOtherRoomGuest = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ComboBoxRno = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelCRCardHold = New System.Windows.Forms.Label
        Me.LabelFinalAmt = New System.Windows.Forms.Label
        Me.LabelRno = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TBSplDiscAuth = New JalroDex.TBNUmber
        Me.TBSplDiscReason = New JalroDex.TBNUmber
        Me.TBEXFood = New JalroDex.TBNUmber
        Me.TBSplDiscount = New JalroDex.TBNUmber
        Me.GridMOP = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Button2 = New System.Windows.Forms.Button
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Amount1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Company = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Details1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabCash.SuspendLayout()
        Me.TabCrCard.SuspendLayout()
        Me.TabDDCH.SuspendLayout()
        Me.TabGL.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabRoomAc.SuspendLayout()
        CType(Me.GridMOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonCheckOut
        '
        Me.ButtonCheckOut.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonCheckOut.Location = New System.Drawing.Point(634, 396)
        Me.ButtonCheckOut.Name = "ButtonCheckOut"
        Me.ButtonCheckOut.Size = New System.Drawing.Size(101, 32)
        Me.ButtonCheckOut.TabIndex = 2
        Me.ButtonCheckOut.Text = "&Check Out"
        Me.ButtonCheckOut.UseVisualStyleBackColor = False
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(521, 396)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(101, 32)
        Me.ButtonCancel.TabIndex = 3
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonMemo
        '
        Me.ButtonMemo.Location = New System.Drawing.Point(408, 396)
        Me.ButtonMemo.Name = "ButtonMemo"
        Me.ButtonMemo.Size = New System.Drawing.Size(101, 32)
        Me.ButtonMemo.TabIndex = 4
        Me.ButtonMemo.Text = "&Memorandum"
        Me.ButtonMemo.UseVisualStyleBackColor = True
        '
        'CBBill
        '
        Me.CBBill.AutoSize = True
        Me.CBBill.BackColor = System.Drawing.Color.Transparent
        Me.CBBill.Location = New System.Drawing.Point(6, 337)
        Me.CBBill.Name = "CBBill"
        Me.CBBill.Size = New System.Drawing.Size(148, 17)
        Me.CBBill.TabIndex = 5
        Me.CBBill.Text = "&Display Bill Before Printing"
        Me.CBBill.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Wheat
        Me.GroupBox1.Controls.Add(Me.ButtonWIN)
        Me.GroupBox1.Controls.Add(Me.ButtonDMP)
        Me.GroupBox1.Controls.Add(Me.CBPRoforma)
        Me.GroupBox1.Controls.Add(Me.RBCurrent)
        Me.GroupBox1.Controls.Add(Me.RBAll)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(160, 330)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(231, 97)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Profofrma"
        '
        'ButtonWIN
        '
        Me.ButtonWIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonWIN.Location = New System.Drawing.Point(172, 15)
        Me.ButtonWIN.Name = "ButtonWIN"
        Me.ButtonWIN.Size = New System.Drawing.Size(53, 25)
        Me.ButtonWIN.TabIndex = 4
        Me.ButtonWIN.Text = "WIN"
        Me.ButtonWIN.UseVisualStyleBackColor = True
        '
        'ButtonDMP
        '
        Me.ButtonDMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDMP.Location = New System.Drawing.Point(172, 46)
        Me.ButtonDMP.Name = "ButtonDMP"
        Me.ButtonDMP.Size = New System.Drawing.Size(53, 25)
        Me.ButtonDMP.TabIndex = 3
        Me.ButtonDMP.Text = "DMP"
        Me.ButtonDMP.UseVisualStyleBackColor = True
        '
        'CBPRoforma
        '
        Me.CBPRoforma.AutoSize = True
        Me.CBPRoforma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBPRoforma.Location = New System.Drawing.Point(20, 74)
        Me.CBPRoforma.Name = "CBPRoforma"
        Me.CBPRoforma.Size = New System.Drawing.Size(177, 17)
        Me.CBPRoforma.TabIndex = 2
        Me.CBPRoforma.Text = "Display Proforma Before Printing"
        Me.CBPRoforma.UseVisualStyleBackColor = True
        '
        'RBCurrent
        '
        Me.RBCurrent.AutoSize = True
        Me.RBCurrent.Checked = True
        Me.RBCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBCurrent.Location = New System.Drawing.Point(20, 46)
        Me.RBCurrent.Name = "RBCurrent"
        Me.RBCurrent.Size = New System.Drawing.Size(106, 17)
        Me.RBCurrent.TabIndex = 1
        Me.RBCurrent.TabStop = True
        Me.RBCurrent.Text = "Current Company"
        Me.RBCurrent.UseVisualStyleBackColor = True
        '
        'RBAll
        '
        Me.RBAll.AutoSize = True
        Me.RBAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBAll.Location = New System.Drawing.Point(20, 23)
        Me.RBAll.Name = "RBAll"
        Me.RBAll.Size = New System.Drawing.Size(91, 17)
        Me.RBAll.TabIndex = 0
        Me.RBAll.Text = "All Companies"
        Me.RBAll.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabCash)
        Me.TabControl1.Controls.Add(Me.TabCrCard)
        Me.TabControl1.Controls.Add(Me.TabDDCH)
        Me.TabControl1.Controls.Add(Me.TabGL)
        Me.TabControl1.Controls.Add(Me.TabRoomAc)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(80, 40)
        Me.TabControl1.Location = New System.Drawing.Point(-3, 1)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(15, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(405, 326)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 7
        '
        'TabCash
        '
        Me.TabCash.BackgroundImage = CType(resources.GetObject("TabCash.BackgroundImage"), System.Drawing.Image)
        Me.TabCash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabCash.Controls.Add(Me.Label1)
        Me.TabCash.Location = New System.Drawing.Point(4, 44)
        Me.TabCash.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabCash.Name = "TabCash"
        Me.TabCash.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabCash.Size = New System.Drawing.Size(397, 278)
        Me.TabCash.TabIndex = 0
        Me.TabCash.Text = "Cash"
        Me.TabCash.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(151, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cash"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabCrCard
        '
        Me.TabCrCard.BackgroundImage = CType(resources.GetObject("TabCrCard.BackgroundImage"), System.Drawing.Image)
        Me.TabCrCard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabCrCard.Controls.Add(Me.CrcardType)
        Me.TabCrCard.Controls.Add(Me.CrCardNum)
        Me.TabCrCard.Controls.Add(Me.CrCardHolder)
        Me.TabCrCard.Controls.Add(Me.Label9)
        Me.TabCrCard.Controls.Add(Me.Label8)
        Me.TabCrCard.Controls.Add(Me.Label7)
        Me.TabCrCard.Location = New System.Drawing.Point(4, 44)
        Me.TabCrCard.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabCrCard.Name = "TabCrCard"
        Me.TabCrCard.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabCrCard.Size = New System.Drawing.Size(397, 278)
        Me.TabCrCard.TabIndex = 1
        Me.TabCrCard.Text = "Cr.Card"
        Me.TabCrCard.UseVisualStyleBackColor = True
        '
        'CrcardType
        '
        Me.CrcardType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CrcardType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CrcardType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CrcardType.FormattingEnabled = True
        Me.CrcardType.Location = New System.Drawing.Point(142, 167)
        Me.CrcardType.Name = "CrcardType"
        Me.CrcardType.Size = New System.Drawing.Size(194, 22)
        Me.CrcardType.TabIndex = 16
        '
        'CrCardNum
        '
        Me.CrCardNum.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.CrCardNum.Location = New System.Drawing.Point(142, 79)
        Me.CrCardNum.Mask = "0000-0000-0000-0000"
        Me.CrCardNum.Name = "CrCardNum"
        Me.CrCardNum.Size = New System.Drawing.Size(194, 20)
        Me.CrCardNum.TabIndex = 14
        '
        'CrCardHolder
        '
        Me.CrCardHolder.Location = New System.Drawing.Point(142, 119)
        Me.CrCardHolder.MaxLength = 50
        Me.CrCardHolder.Name = "CrCardHolder"
        Me.CrCardHolder.Size = New System.Drawing.Size(194, 20)
        Me.CrCardHolder.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(65, 170)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 14)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Card Type"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(28, 126)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 14)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Card Holder Name"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(21, 79)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 14)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Credit Card Number"
        '
        'TabDDCH
        '
        Me.TabDDCH.BackgroundImage = CType(resources.GetObject("TabDDCH.BackgroundImage"), System.Drawing.Image)
        Me.TabDDCH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabDDCH.Controls.Add(Me.TbChqDrawer)
        Me.TabDDCH.Controls.Add(Me.TbChqBank)
        Me.TabDDCH.Controls.Add(Me.TbChqNo)
        Me.TabDDCH.Controls.Add(Me.Label4)
        Me.TabDDCH.Controls.Add(Me.Label5)
        Me.TabDDCH.Controls.Add(Me.Label6)
        Me.TabDDCH.Location = New System.Drawing.Point(4, 44)
        Me.TabDDCH.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabDDCH.Name = "TabDDCH"
        Me.TabDDCH.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabDDCH.Size = New System.Drawing.Size(397, 278)
        Me.TabDDCH.TabIndex = 2
        Me.TabDDCH.Text = "DD/Cheque"
        Me.TabDDCH.UseVisualStyleBackColor = True
        '
        'TbChqDrawer
        '
        Me.TbChqDrawer.DecLen = CType(0, Short)
        Me.TbChqDrawer.Location = New System.Drawing.Point(155, 168)
        Me.TbChqDrawer.MaxLength = 50
        Me.TbChqDrawer.Name = "TbChqDrawer"
        Me.TbChqDrawer.NumOnly = JalroDex.TBNUmber.Numonly1.N_Y
        Me.TbChqDrawer.Onchanged = False
        Me.TbChqDrawer.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbChqDrawer.Size = New System.Drawing.Size(177, 20)
        Me.TbChqDrawer.TabIndex = 19
        Me.TbChqDrawer.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbChqBank
        '
        Me.TbChqBank.DecLen = CType(0, Short)
        Me.TbChqBank.Location = New System.Drawing.Point(155, 121)
        Me.TbChqBank.MaxLength = 50
        Me.TbChqBank.Name = "TbChqBank"
        Me.TbChqBank.NumOnly = JalroDex.TBNUmber.Numonly1.N_Y
        Me.TbChqBank.Onchanged = False
        Me.TbChqBank.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbChqBank.Size = New System.Drawing.Size(177, 20)
        Me.TbChqBank.TabIndex = 18
        Me.TbChqBank.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbChqNo
        '
        Me.TbChqNo.BackColor = System.Drawing.Color.White
        Me.TbChqNo.DecLen = CType(0, Short)
        Me.TbChqNo.Location = New System.Drawing.Point(154, 74)
        Me.TbChqNo.MaxLength = 6
        Me.TbChqNo.Name = "TbChqNo"
        Me.TbChqNo.NumOnly = JalroDex.TBNUmber.Numonly1.N_Y
        Me.TbChqNo.Onchanged = False
        Me.TbChqNo.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbChqNo.Size = New System.Drawing.Size(179, 20)
        Me.TbChqNo.TabIndex = 17
        Me.TbChqNo.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(105, 171)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 14)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Drawer"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(76, 124)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 14)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Drawee Bank"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(48, 77)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 14)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Cheque/DD Number"
        '
        'TabGL
        '
        Me.TabGL.BackgroundImage = CType(resources.GetObject("TabGL.BackgroundImage"), System.Drawing.Image)
        Me.TabGL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabGL.Controls.Add(Me.Panel1)
        Me.TabGL.Controls.Add(Me.Label15)
        Me.TabGL.Location = New System.Drawing.Point(4, 44)
        Me.TabGL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabGL.Name = "TabGL"
        Me.TabGL.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabGL.Size = New System.Drawing.Size(397, 278)
        Me.TabGL.TabIndex = 3
        Me.TabGL.Text = "GL Account"
        Me.TabGL.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Location = New System.Drawing.Point(8, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(382, 274)
        Me.Panel1.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PbList1)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.ButtonRefresh)
        Me.Panel2.Controls.Add(Me.ButtonOpen)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(361, 261)
        Me.Panel2.TabIndex = 5
        '
        'PbList1
        '
        Me.PbList1.BackColor = System.Drawing.Color.Maroon
        Me.PbList1.CNSTR = Nothing
        Me.PbList1.DPMember = Nothing
        Me.PbList1.ListItemsCount = 12
        Me.PbList1.Location = New System.Drawing.Point(15, 22)
        Me.PbList1.Name = "PbList1"
        Me.PbList1.Size = New System.Drawing.Size(330, 193)
        Me.PbList1.SQL = Nothing
        Me.PbList1.TabIndex = 4
        Me.PbList1.VALMember = Nothing
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 14)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Select The GL Account"
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(189, 214)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(75, 30)
        Me.ButtonRefresh.TabIndex = 2
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonOpen
        '
        Me.ButtonOpen.Location = New System.Drawing.Point(270, 214)
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ButtonOpen.Size = New System.Drawing.Size(75, 30)
        Me.ButtonOpen.TabIndex = 1
        Me.ButtonOpen.Text = "New GL A/C"
        Me.ButtonOpen.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.TBGL)
        Me.Panel3.Location = New System.Drawing.Point(370, 25)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(322, 193)
        Me.Panel3.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(27, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(196, 14)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Enter the GL Account (Company Name)"
        '
        'TBGL
        '
        Me.TBGL.DecLen = CType(0, Short)
        Me.TBGL.Location = New System.Drawing.Point(24, 87)
        Me.TBGL.Name = "TBGL"
        Me.TBGL.NumOnly = JalroDex.TBNUmber.Numonly1.N_Y
        Me.TBGL.Onchanged = False
        Me.TBGL.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGL.Size = New System.Drawing.Size(280, 20)
        Me.TBGL.TabIndex = 4
        Me.TBGL.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(99, 124)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(143, 14)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Enter the Title of The Acount"
        '
        'TabRoomAc
        '
        Me.TabRoomAc.BackgroundImage = CType(resources.GetObject("TabRoomAc.BackgroundImage"), System.Drawing.Image)
        Me.TabRoomAc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabRoomAc.Controls.Add(Me.LabelOtherRoomGuest)
        Me.TabRoomAc.Controls.Add(Me.Label10)
        Me.TabRoomAc.Controls.Add(Me.ComboBoxRno)
        Me.TabRoomAc.Location = New System.Drawing.Point(4, 44)
        Me.TabRoomAc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabRoomAc.Name = "TabRoomAc"
        Me.TabRoomAc.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabRoomAc.Size = New System.Drawing.Size(397, 278)
        Me.TabRoomAc.TabIndex = 4
        Me.TabRoomAc.Text = "Other Room A/C"
        Me.TabRoomAc.UseVisualStyleBackColor = True
        '
        'LabelOtherRoomGuest
        '
        Me.LabelOtherRoomGuest.AutoSize = True
        Me.LabelOtherRoomGuest.Location = New System.Drawing.Point(240, 100)
        Me.LabelOtherRoomGuest.Name = "LabelOtherRoomGuest"
        Me.LabelOtherRoomGuest.Size = New System.Drawing.Size(40, 14)
        Me.LabelOtherRoomGuest.TabIndex = 2
        Me.LabelOtherRoomGuest.Text = "..........."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(105, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 14)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Select Room"
        '
        'ComboBoxRno
        '
        Me.ComboBoxRno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRno.FormattingEnabled = True
        Me.ComboBoxRno.Location = New System.Drawing.Point(105, 98)
        Me.ComboBoxRno.Name = "ComboBoxRno"
        Me.ComboBoxRno.Size = New System.Drawing.Size(114, 22)
        Me.ComboBoxRno.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label2.Location = New System.Drawing.Point(409, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 22)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Spl.Discount"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label3.Location = New System.Drawing.Point(592, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 22)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Ex. Food Bill"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCRCardHold
        '
        Me.LabelCRCardHold.BackColor = System.Drawing.Color.Brown
        Me.LabelCRCardHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCRCardHold.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelCRCardHold.Location = New System.Drawing.Point(408, 344)
        Me.LabelCRCardHold.Name = "LabelCRCardHold"
        Me.LabelCRCardHold.Size = New System.Drawing.Size(325, 16)
        Me.LabelCRCardHold.TabIndex = 12
        Me.LabelCRCardHold.Text = "Cr Card Hold"
        Me.LabelCRCardHold.Visible = False
        '
        'LabelFinalAmt
        '
        Me.LabelFinalAmt.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFinalAmt.Location = New System.Drawing.Point(408, 360)
        Me.LabelFinalAmt.Name = "LabelFinalAmt"
        Me.LabelFinalAmt.Size = New System.Drawing.Size(325, 33)
        Me.LabelFinalAmt.TabIndex = 14
        Me.LabelFinalAmt.Text = "0"
        Me.LabelFinalAmt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelRno
        '
        Me.LabelRno.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRno.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelRno.Location = New System.Drawing.Point(425, 3)
        Me.LabelRno.Name = "LabelRno"
        Me.LabelRno.Size = New System.Drawing.Size(311, 31)
        Me.LabelRno.TabIndex = 15
        Me.LabelRno.Text = "Label11"
        Me.LabelRno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label11.Location = New System.Drawing.Point(409, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(138, 22)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Reason for Spl.Discount"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label13.Location = New System.Drawing.Point(409, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(169, 22)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Spl.Discount Authorised By Whom"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBSplDiscAuth
        '
        Me.TBSplDiscAuth.DecLen = CType(0, Short)
        Me.TBSplDiscAuth.Location = New System.Drawing.Point(588, 130)
        Me.TBSplDiscAuth.MaxLength = 50
        Me.TBSplDiscAuth.Name = "TBSplDiscAuth"
        Me.TBSplDiscAuth.NumOnly = JalroDex.TBNUmber.Numonly1.N_Y
        Me.TBSplDiscAuth.Onchanged = False
        Me.TBSplDiscAuth.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSplDiscAuth.Size = New System.Drawing.Size(148, 20)
        Me.TBSplDiscAuth.TabIndex = 21
        Me.TBSplDiscAuth.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBSplDiscReason
        '
        Me.TBSplDiscReason.DecLen = CType(0, Short)
        Me.TBSplDiscReason.Location = New System.Drawing.Point(411, 87)
        Me.TBSplDiscReason.MaxLength = 200
        Me.TBSplDiscReason.Multiline = True
        Me.TBSplDiscReason.Name = "TBSplDiscReason"
        Me.TBSplDiscReason.NumOnly = JalroDex.TBNUmber.Numonly1.N_Y
        Me.TBSplDiscReason.Onchanged = False
        Me.TBSplDiscReason.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSplDiscReason.Size = New System.Drawing.Size(326, 39)
        Me.TBSplDiscReason.TabIndex = 19
        Me.TBSplDiscReason.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBEXFood
        '
        Me.TBEXFood.BackColor = System.Drawing.Color.White
        Me.TBEXFood.DecLen = CType(2, Short)
        Me.TBEXFood.Location = New System.Drawing.Point(668, 43)
        Me.TBEXFood.Name = "TBEXFood"
        Me.TBEXFood.NumOnly = JalroDex.TBNUmber.Numonly1.Y_Y
        Me.TBEXFood.Onchanged = False
        Me.TBEXFood.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEXFood.Size = New System.Drawing.Size(69, 20)
        Me.TBEXFood.TabIndex = 11
        Me.TBEXFood.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBSplDiscount
        '
        Me.TBSplDiscount.BackColor = System.Drawing.Color.White
        Me.TBSplDiscount.DecLen = CType(2, Short)
        Me.TBSplDiscount.Location = New System.Drawing.Point(484, 43)
        Me.TBSplDiscount.MaxLength = 10
        Me.TBSplDiscount.Name = "TBSplDiscount"
        Me.TBSplDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.Y_Y
        Me.TBSplDiscount.Onchanged = False
        Me.TBSplDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSplDiscount.Size = New System.Drawing.Size(69, 20)
        Me.TBSplDiscount.TabIndex = 9
        Me.TBSplDiscount.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'GridMOP
        '
        Me.GridMOP.AllowUserToAddRows = False
        Me.GridMOP.AllowUserToDeleteRows = False
        Me.GridMOP.AllowUserToResizeRows = False
        Me.GridMOP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridMOP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BillType, Me.Amount1, Me.Company, Me.Mode, Me.Details1})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridMOP.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridMOP.Location = New System.Drawing.Point(408, 153)
        Me.GridMOP.MultiSelect = False
        Me.GridMOP.Name = "GridMOP"
        Me.GridMOP.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMOP.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.GridMOP.RowTemplate.Height = 16
        Me.GridMOP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridMOP.Size = New System.Drawing.Size(328, 188)
        Me.GridMOP.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.DataGridView1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 353)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(37, 139)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Memorandum"
        Me.GroupBox2.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(3, 74)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(31, 62)
        Me.Panel4.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(557, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(127, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "OK And Proceed"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 16)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(31, 120)
        Me.DataGridView1.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(65, 369)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 57)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "Receive Advance"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Bill Type"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Mode"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 40
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Details"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'BillType
        '
        Me.BillType.HeaderText = "Bill Type"
        Me.BillType.Name = "BillType"
        Me.BillType.ReadOnly = True
        Me.BillType.Width = 50
        '
        'Amount1
        '
        Me.Amount1.HeaderText = "Company"
        Me.Amount1.Name = "Amount1"
        Me.Amount1.ReadOnly = True
        Me.Amount1.Width = 70
        '
        'Company
        '
        Me.Company.HeaderText = "Amount"
        Me.Company.Name = "Company"
        Me.Company.ReadOnly = True
        Me.Company.Width = 60
        '
        'Mode
        '
        Me.Mode.HeaderText = "Mode"
        Me.Mode.Name = "Mode"
        Me.Mode.ReadOnly = True
        Me.Mode.Width = 50
        '
        'Details1
        '
        Me.Details1.HeaderText = "Details"
        Me.Details1.Name = "Details1"
        Me.Details1.ReadOnly = True
        Me.Details1.Width = 75
        '
        'Frm_FinalPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(738, 430)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GridMOP)
        Me.Controls.Add(Me.TBSplDiscAuth)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TBSplDiscReason)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LabelRno)
        Me.Controls.Add(Me.LabelFinalAmt)
        Me.Controls.Add(Me.LabelCRCardHold)
        Me.Controls.Add(Me.TBEXFood)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBSplDiscount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CBBill)
        Me.Controls.Add(Me.ButtonMemo)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonCheckOut)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_FinalPayment"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Check-Out Mode Of Payment"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabCash.ResumeLayout(False)
        Me.TabCash.PerformLayout()
        Me.TabCrCard.ResumeLayout(False)
        Me.TabCrCard.PerformLayout()
        Me.TabDDCH.ResumeLayout(False)
        Me.TabDDCH.PerformLayout()
        Me.TabGL.ResumeLayout(False)
        Me.TabGL.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabRoomAc.ResumeLayout(False)
        Me.TabRoomAc.PerformLayout()
        CType(Me.GridMOP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
