Partial Class Frm_BillModify4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonSubmit = New System.Windows.Forms.Button()
        Me.CBFY = New JalroDex.PBCombobox(Me.components)
        Me.TBBNO = New JalroDex.TBNUmber()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelRNo = New System.Windows.Forms.Label()
        Me.LabelGuestName = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TBFood = New JalroDex.TBNUmber()
        Me.TBExtraBED = New JalroDex.TBNUmber()
        Me.LabelTxndt = New System.Windows.Forms.Label()
        Me.TBHeads = New JalroDex.TBNUmber()
        Me.TbSCAmt = New JalroDex.TBNUmber()
        Me.TBLTAmt = New JalroDex.TBNUmber()
        Me.TBDiscAmt = New JalroDex.TBNUmber()
        Me.TbRent = New JalroDex.TBNUmber()
        Me.TBRent1 = New JalroDex.TBNUmber()
        Me.TBCNT = New JalroDex.TBNUmber()
        Me.TBFood1 = New JalroDex.TBNUmber()
        Me.TBEXTRABED1 = New JalroDex.TBNUmber()
        Me.TBHeads1 = New JalroDex.TBNUmber()
        Me.TBSCAmt1 = New JalroDex.TBNUmber()
        Me.TBLTAmt1 = New JalroDex.TBNUmber()
        Me.TBDISCAMT1 = New JalroDex.TBNUmber()
        Me.ButtonSingle = New System.Windows.Forms.Button()
        Me.ListViewAllRNo = New System.Windows.Forms.ListView()
        Me.Gride = New System.Windows.Forms.DataGridView()
        Me.CB_IgnoreHistory = New System.Windows.Forms.CheckBox()
        Me.LabelHeads = New System.Windows.Forms.Label()
        Me.ComboBoxLT = New System.Windows.Forms.ComboBox()
        Me.ComboBoxRentType = New System.Windows.Forms.ComboBox()
        Me.TBSC = New JalroDex.TBNUmber()
        Me.TBDiscount = New JalroDex.TBNUmber()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TbRno = New JalroDex.TBNUmber()
        Me.LabelNettRent = New System.Windows.Forms.Label()
        Me.CheckBoxLT2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDiscoutInclude = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GridVR = New System.Windows.Forms.DataGridView()
        Me.LabelDouble = New System.Windows.Forms.Label()
        Me.LabelSingle = New System.Windows.Forms.Label()
        Me.LabelChkOut = New System.Windows.Forms.Label()
        Me.LabelChkIn = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelMop = New System.Windows.Forms.Label()
        Me.TBNewAmt = New JalroDex.TBNUmber()
        Me.TBFoodBill = New JalroDex.TBNUmber()
        Me.TBSplDiscount = New JalroDex.TBNUmber()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LabelAdvance = New System.Windows.Forms.Label()
        Me.LabelDifference = New System.Windows.Forms.Label()
        Me.LabelBillAmt = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TBGSTEXBED1 = New JalroDex.TBNUmber()
        Me.TBGSTEXBED = New JalroDex.TBNUmber()
        Me.TBGSTFood1 = New JalroDex.TBNUmber()
        Me.TBGSTFood = New JalroDex.TBNUmber()
        Me.LabelNettRent1 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelLineAmt = New System.Windows.Forms.Label()
        Me.LabelModifiedamt = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LabelGSTGain = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LabelGSTGainOverAll = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LabelOGST = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LabelRentDiff = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxnDT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExtraBed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Food = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Discount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTRLNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OTHERCHGS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LRATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EXBEDGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FOODGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label19 = New System.Windows.Forms.Label()
        CType(Me.Gride, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridVR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(906, 517)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(80, 81)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonSubmit
        '
        Me.ButtonSubmit.Location = New System.Drawing.Point(194, 25)
        Me.ButtonSubmit.Name = "ButtonSubmit"
        Me.ButtonSubmit.Size = New System.Drawing.Size(62, 26)
        Me.ButtonSubmit.TabIndex = 3
        Me.ButtonSubmit.Text = "&Submit"
        Me.ButtonSubmit.UseVisualStyleBackColor = True
        '
        'CBFY
        '
        Me.CBFY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBFY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBFY.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBFY.FormattingEnabled = True
        Me.CBFY.Location = New System.Drawing.Point(76, 1)
        Me.CBFY.Name = "CBFY"
        Me.CBFY.Size = New System.Drawing.Size(143, 21)
        Me.CBFY.TabIndex = 5
        '
        'TBBNO
        '
        Me.TBBNO.DecLen = CType(0, Short)
        Me.TBBNO.Location = New System.Drawing.Point(76, 27)
        Me.TBBNO.Name = "TBBNO"
        Me.TBBNO.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBBNO.Onchanged = False
        Me.TBBNO.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBNO.Size = New System.Drawing.Size(109, 20)
        Me.TBBNO.TabIndex = 6
        Me.TBBNO.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Fin.Year"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(261, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 19)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Guest Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(261, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 19)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Room No."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRNo
        '
        Me.LabelRNo.BackColor = System.Drawing.Color.Yellow
        Me.LabelRNo.Location = New System.Drawing.Point(363, 58)
        Me.LabelRNo.Name = "LabelRNo"
        Me.LabelRNo.Size = New System.Drawing.Size(188, 19)
        Me.LabelRNo.TabIndex = 15
        Me.LabelRNo.Text = "Room No."
        '
        'LabelGuestName
        '
        Me.LabelGuestName.BackColor = System.Drawing.Color.Yellow
        Me.LabelGuestName.Location = New System.Drawing.Point(363, 1)
        Me.LabelGuestName.Name = "LabelGuestName"
        Me.LabelGuestName.Size = New System.Drawing.Size(188, 19)
        Me.LabelGuestName.TabIndex = 12
        Me.LabelGuestName.Text = "Guest Name"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(153, 339)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 13)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = "Bundle Service"
        '
        'TBFood
        '
        Me.TBFood.DecLen = CType(2, Short)
        Me.TBFood.Enabled = False
        Me.TBFood.Location = New System.Drawing.Point(223, 355)
        Me.TBFood.Name = "TBFood"
        Me.TBFood.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBFood.Onchanged = False
        Me.TBFood.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFood.Size = New System.Drawing.Size(68, 20)
        Me.TBFood.TabIndex = 67
        Me.TBFood.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBExtraBED
        '
        Me.TBExtraBED.DecLen = CType(2, Short)
        Me.TBExtraBED.Enabled = False
        Me.TBExtraBED.Location = New System.Drawing.Point(156, 355)
        Me.TBExtraBED.Name = "TBExtraBED"
        Me.TBExtraBED.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBExtraBED.Onchanged = False
        Me.TBExtraBED.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBExtraBED.Size = New System.Drawing.Size(68, 20)
        Me.TBExtraBED.TabIndex = 66
        Me.TBExtraBED.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'LabelTxndt
        '
        Me.LabelTxndt.BackColor = System.Drawing.Color.SeaShell
        Me.LabelTxndt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTxndt.Location = New System.Drawing.Point(14, 355)
        Me.LabelTxndt.Name = "LabelTxndt"
        Me.LabelTxndt.Size = New System.Drawing.Size(71, 19)
        Me.LabelTxndt.TabIndex = 65
        Me.LabelTxndt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBHeads
        '
        Me.TBHeads.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBHeads.DecLen = CType(0, Short)
        Me.TBHeads.Location = New System.Drawing.Point(495, 355)
        Me.TBHeads.Name = "TBHeads"
        Me.TBHeads.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBHeads.Onchanged = False
        Me.TBHeads.ReadOnly = True
        Me.TBHeads.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBHeads.Size = New System.Drawing.Size(68, 20)
        Me.TBHeads.TabIndex = 64
        Me.TBHeads.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TbSCAmt
        '
        Me.TbSCAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbSCAmt.DecLen = CType(0, Short)
        Me.TbSCAmt.Location = New System.Drawing.Point(428, 355)
        Me.TbSCAmt.Name = "TbSCAmt"
        Me.TbSCAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TbSCAmt.Onchanged = False
        Me.TbSCAmt.ReadOnly = True
        Me.TbSCAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbSCAmt.Size = New System.Drawing.Size(68, 20)
        Me.TbSCAmt.TabIndex = 63
        Me.TbSCAmt.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBLTAmt
        '
        Me.TBLTAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBLTAmt.DecLen = CType(0, Short)
        Me.TBLTAmt.Location = New System.Drawing.Point(361, 355)
        Me.TBLTAmt.Name = "TBLTAmt"
        Me.TBLTAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBLTAmt.Onchanged = False
        Me.TBLTAmt.ReadOnly = True
        Me.TBLTAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLTAmt.Size = New System.Drawing.Size(68, 20)
        Me.TBLTAmt.TabIndex = 62
        Me.TBLTAmt.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBDiscAmt
        '
        Me.TBDiscAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscAmt.DecLen = CType(0, Short)
        Me.TBDiscAmt.Location = New System.Drawing.Point(292, 355)
        Me.TBDiscAmt.Name = "TBDiscAmt"
        Me.TBDiscAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBDiscAmt.Onchanged = False
        Me.TBDiscAmt.ReadOnly = True
        Me.TBDiscAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscAmt.Size = New System.Drawing.Size(68, 20)
        Me.TBDiscAmt.TabIndex = 61
        Me.TBDiscAmt.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TbRent
        '
        Me.TbRent.DecLen = CType(2, Short)
        Me.TbRent.Enabled = False
        Me.TbRent.Location = New System.Drawing.Point(91, 355)
        Me.TbRent.MaxLength = 12
        Me.TbRent.Name = "TbRent"
        Me.TbRent.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TbRent.Onchanged = False
        Me.TbRent.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbRent.Size = New System.Drawing.Size(66, 20)
        Me.TbRent.TabIndex = 60
        Me.TbRent.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBRent1
        '
        Me.TBRent1.DecLen = CType(2, Short)
        Me.TBRent1.Enabled = False
        Me.TBRent1.Location = New System.Drawing.Point(91, 397)
        Me.TBRent1.MaxLength = 12
        Me.TBRent1.Name = "TBRent1"
        Me.TBRent1.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBRent1.Onchanged = False
        Me.TBRent1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRent1.Size = New System.Drawing.Size(66, 20)
        Me.TBRent1.TabIndex = 69
        Me.TBRent1.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBCNT
        '
        Me.TBCNT.BackColor = System.Drawing.Color.White
        Me.TBCNT.DecLen = CType(0, Short)
        Me.TBCNT.Enabled = False
        Me.TBCNT.Location = New System.Drawing.Point(49, 397)
        Me.TBCNT.MaxLength = 12
        Me.TBCNT.Name = "TBCNT"
        Me.TBCNT.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBCNT.Onchanged = False
        Me.TBCNT.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCNT.Size = New System.Drawing.Size(36, 20)
        Me.TBCNT.TabIndex = 70
        Me.TBCNT.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBFood1
        '
        Me.TBFood1.DecLen = CType(2, Short)
        Me.TBFood1.Enabled = False
        Me.TBFood1.Location = New System.Drawing.Point(223, 397)
        Me.TBFood1.Name = "TBFood1"
        Me.TBFood1.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBFood1.Onchanged = False
        Me.TBFood1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFood1.Size = New System.Drawing.Size(68, 20)
        Me.TBFood1.TabIndex = 76
        Me.TBFood1.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBEXTRABED1
        '
        Me.TBEXTRABED1.DecLen = CType(2, Short)
        Me.TBEXTRABED1.Enabled = False
        Me.TBEXTRABED1.Location = New System.Drawing.Point(156, 397)
        Me.TBEXTRABED1.Name = "TBEXTRABED1"
        Me.TBEXTRABED1.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBEXTRABED1.Onchanged = False
        Me.TBEXTRABED1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEXTRABED1.Size = New System.Drawing.Size(68, 20)
        Me.TBEXTRABED1.TabIndex = 75
        Me.TBEXTRABED1.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBHeads1
        '
        Me.TBHeads1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBHeads1.DecLen = CType(0, Short)
        Me.TBHeads1.Location = New System.Drawing.Point(495, 397)
        Me.TBHeads1.Name = "TBHeads1"
        Me.TBHeads1.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBHeads1.Onchanged = False
        Me.TBHeads1.ReadOnly = True
        Me.TBHeads1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBHeads1.Size = New System.Drawing.Size(68, 20)
        Me.TBHeads1.TabIndex = 74
        Me.TBHeads1.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBSCAmt1
        '
        Me.TBSCAmt1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBSCAmt1.DecLen = CType(0, Short)
        Me.TBSCAmt1.Location = New System.Drawing.Point(428, 397)
        Me.TBSCAmt1.Name = "TBSCAmt1"
        Me.TBSCAmt1.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBSCAmt1.Onchanged = False
        Me.TBSCAmt1.ReadOnly = True
        Me.TBSCAmt1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSCAmt1.Size = New System.Drawing.Size(68, 20)
        Me.TBSCAmt1.TabIndex = 73
        Me.TBSCAmt1.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBLTAmt1
        '
        Me.TBLTAmt1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBLTAmt1.DecLen = CType(0, Short)
        Me.TBLTAmt1.Location = New System.Drawing.Point(361, 397)
        Me.TBLTAmt1.Name = "TBLTAmt1"
        Me.TBLTAmt1.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBLTAmt1.Onchanged = False
        Me.TBLTAmt1.ReadOnly = True
        Me.TBLTAmt1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLTAmt1.Size = New System.Drawing.Size(68, 20)
        Me.TBLTAmt1.TabIndex = 72
        Me.TBLTAmt1.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBDISCAMT1
        '
        Me.TBDISCAMT1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBDISCAMT1.DecLen = CType(0, Short)
        Me.TBDISCAMT1.Location = New System.Drawing.Point(292, 397)
        Me.TBDISCAMT1.Name = "TBDISCAMT1"
        Me.TBDISCAMT1.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBDISCAMT1.Onchanged = False
        Me.TBDISCAMT1.ReadOnly = True
        Me.TBDISCAMT1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDISCAMT1.Size = New System.Drawing.Size(68, 20)
        Me.TBDISCAMT1.TabIndex = 71
        Me.TBDISCAMT1.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'ButtonSingle
        '
        Me.ButtonSingle.Location = New System.Drawing.Point(401, 478)
        Me.ButtonSingle.Name = "ButtonSingle"
        Me.ButtonSingle.Size = New System.Drawing.Size(81, 44)
        Me.ButtonSingle.TabIndex = 77
        Me.ButtonSingle.Text = "Update Entry"
        Me.ButtonSingle.UseVisualStyleBackColor = True
        '
        'ListViewAllRNo
        '
        Me.ListViewAllRNo.CheckBoxes = True
        Me.ListViewAllRNo.FullRowSelect = True
        Me.ListViewAllRNo.Location = New System.Drawing.Point(707, 93)
        Me.ListViewAllRNo.MultiSelect = False
        Me.ListViewAllRNo.Name = "ListViewAllRNo"
        Me.ListViewAllRNo.Size = New System.Drawing.Size(288, 261)
        Me.ListViewAllRNo.TabIndex = 78
        Me.ListViewAllRNo.UseCompatibleStateImageBehavior = False
        Me.ListViewAllRNo.View = System.Windows.Forms.View.List
        '
        'Gride
        '
        Me.Gride.AllowUserToAddRows = False
        Me.Gride.AllowUserToDeleteRows = False
        Me.Gride.AllowUserToOrderColumns = True
        Me.Gride.AllowUserToResizeRows = False
        Me.Gride.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gride.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TxnDT, Me.Rent, Me.ExtraBed, Me.Food, Me.Discount, Me.LT, Me.SC, Me.ST, Me.CTRLNO, Me.OTHERCHGS, Me.LRATE, Me.EXBEDGST, Me.FOODGST, Me.TOTALGST})
        Me.Gride.Location = New System.Drawing.Point(12, 97)
        Me.Gride.MultiSelect = False
        Me.Gride.Name = "Gride"
        Me.Gride.ReadOnly = True
        Me.Gride.RowHeadersVisible = False
        Me.Gride.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Gride.Size = New System.Drawing.Size(689, 237)
        Me.Gride.TabIndex = 79
        '
        'CB_IgnoreHistory
        '
        Me.CB_IgnoreHistory.AutoSize = True
        Me.CB_IgnoreHistory.BackColor = System.Drawing.Color.Transparent
        Me.CB_IgnoreHistory.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_IgnoreHistory.Location = New System.Drawing.Point(12, 77)
        Me.CB_IgnoreHistory.Name = "CB_IgnoreHistory"
        Me.CB_IgnoreHistory.Size = New System.Drawing.Size(117, 17)
        Me.CB_IgnoreHistory.TabIndex = 83
        Me.CB_IgnoreHistory.Text = "Ignore Rent History" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CB_IgnoreHistory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_IgnoreHistory.UseVisualStyleBackColor = False
        '
        'LabelHeads
        '
        Me.LabelHeads.AutoSize = True
        Me.LabelHeads.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeads.Location = New System.Drawing.Point(266, 81)
        Me.LabelHeads.Name = "LabelHeads"
        Me.LabelHeads.Size = New System.Drawing.Size(74, 13)
        Me.LabelHeads.TabIndex = 82
        Me.LabelHeads.Text = "LabelHeads"
        '
        'ComboBoxLT
        '
        Me.ComboBoxLT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxLT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxLT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLT.FormattingEnabled = True
        Me.ComboBoxLT.Items.AddRange(New Object() {"0-LT Extra", "1-LT Inclusive", "2-Rent+Other.Chgs"})
        Me.ComboBoxLT.Location = New System.Drawing.Point(136, 75)
        Me.ComboBoxLT.Name = "ComboBoxLT"
        Me.ComboBoxLT.Size = New System.Drawing.Size(127, 21)
        Me.ComboBoxLT.TabIndex = 81
        '
        'ComboBoxRentType
        '
        Me.ComboBoxRentType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxRentType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRentType.FormattingEnabled = True
        Me.ComboBoxRentType.Location = New System.Drawing.Point(376, 75)
        Me.ComboBoxRentType.Name = "ComboBoxRentType"
        Me.ComboBoxRentType.Size = New System.Drawing.Size(171, 21)
        Me.ComboBoxRentType.TabIndex = 90
        '
        'TBSC
        '
        Me.TBSC.DecLen = CType(2, Short)
        Me.TBSC.Location = New System.Drawing.Point(733, 24)
        Me.TBSC.MaxLength = 5
        Me.TBSC.Name = "TBSC"
        Me.TBSC.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBSC.Onchanged = False
        Me.TBSC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSC.Size = New System.Drawing.Size(66, 20)
        Me.TBSC.TabIndex = 89
        Me.TBSC.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBDiscount
        '
        Me.TBDiscount.DecLen = CType(2, Short)
        Me.TBDiscount.Location = New System.Drawing.Point(733, 2)
        Me.TBDiscount.MaxLength = 5
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBDiscount.Onchanged = False
        Me.TBDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscount.Size = New System.Drawing.Size(66, 20)
        Me.TBDiscount.TabIndex = 88
        Me.TBDiscount.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(650, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 19)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "Service Chgs"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(650, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 19)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Discount"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(790, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 19)
        Me.Label8.TabIndex = 85
        Me.Label8.Text = "Room No."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbRno
        '
        Me.TbRno.DecLen = CType(0, Short)
        Me.TbRno.Location = New System.Drawing.Point(859, 2)
        Me.TbRno.MaxLength = 6
        Me.TbRno.Name = "TbRno"
        Me.TbRno.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TbRno.Onchanged = False
        Me.TbRno.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbRno.Size = New System.Drawing.Size(66, 20)
        Me.TbRno.TabIndex = 84
        Me.TbRno.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'LabelNettRent
        '
        Me.LabelNettRent.BackColor = System.Drawing.Color.Transparent
        Me.LabelNettRent.Location = New System.Drawing.Point(92, 337)
        Me.LabelNettRent.Name = "LabelNettRent"
        Me.LabelNettRent.Size = New System.Drawing.Size(65, 17)
        Me.LabelNettRent.TabIndex = 91
        Me.LabelNettRent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBoxLT2
        '
        Me.CheckBoxLT2.AutoSize = True
        Me.CheckBoxLT2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxLT2.Location = New System.Drawing.Point(945, 5)
        Me.CheckBoxLT2.Name = "CheckBoxLT2"
        Me.CheckBoxLT2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBoxLT2.Size = New System.Drawing.Size(50, 17)
        Me.CheckBoxLT2.TabIndex = 92
        Me.CheckBoxLT2.Text = "LT/2"
        Me.CheckBoxLT2.UseVisualStyleBackColor = False
        '
        'CheckBoxDiscoutInclude
        '
        Me.CheckBoxDiscoutInclude.AutoSize = True
        Me.CheckBoxDiscoutInclude.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxDiscoutInclude.Location = New System.Drawing.Point(803, 26)
        Me.CheckBoxDiscoutInclude.Name = "CheckBoxDiscoutInclude"
        Me.CheckBoxDiscoutInclude.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBoxDiscoutInclude.Size = New System.Drawing.Size(192, 17)
        Me.CheckBoxDiscoutInclude.TabIndex = 93
        Me.CheckBoxDiscoutInclude.Text = "Include Discount for LT Calculation"
        Me.CheckBoxDiscoutInclude.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxDiscoutInclude.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(2, 427)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(165, 19)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = "Vacant Rooms During The Stay"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GridVR
        '
        Me.GridVR.AllowUserToAddRows = False
        Me.GridVR.AllowUserToDeleteRows = False
        Me.GridVR.AllowUserToOrderColumns = True
        Me.GridVR.AllowUserToResizeColumns = False
        Me.GridVR.AllowUserToResizeRows = False
        Me.GridVR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridVR.Location = New System.Drawing.Point(5, 444)
        Me.GridVR.Name = "GridVR"
        Me.GridVR.ReadOnly = True
        Me.GridVR.Size = New System.Drawing.Size(162, 98)
        Me.GridVR.TabIndex = 94
        '
        'LabelDouble
        '
        Me.LabelDouble.BackColor = System.Drawing.Color.Transparent
        Me.LabelDouble.Location = New System.Drawing.Point(866, 72)
        Me.LabelDouble.Name = "LabelDouble"
        Me.LabelDouble.Size = New System.Drawing.Size(129, 19)
        Me.LabelDouble.TabIndex = 102
        Me.LabelDouble.Text = "Tartiff-Double"
        Me.LabelDouble.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSingle
        '
        Me.LabelSingle.BackColor = System.Drawing.Color.Transparent
        Me.LabelSingle.Location = New System.Drawing.Point(866, 48)
        Me.LabelSingle.Name = "LabelSingle"
        Me.LabelSingle.Size = New System.Drawing.Size(129, 19)
        Me.LabelSingle.TabIndex = 101
        Me.LabelSingle.Text = "Tartiff-Single"
        Me.LabelSingle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelChkOut
        '
        Me.LabelChkOut.BackColor = System.Drawing.Color.Yellow
        Me.LabelChkOut.Location = New System.Drawing.Point(363, 39)
        Me.LabelChkOut.Name = "LabelChkOut"
        Me.LabelChkOut.Size = New System.Drawing.Size(188, 19)
        Me.LabelChkOut.TabIndex = 99
        Me.LabelChkOut.Text = "COD"
        Me.LabelChkOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelChkIn
        '
        Me.LabelChkIn.BackColor = System.Drawing.Color.Yellow
        Me.LabelChkIn.Location = New System.Drawing.Point(363, 20)
        Me.LabelChkIn.Name = "LabelChkIn"
        Me.LabelChkIn.Size = New System.Drawing.Size(188, 19)
        Me.LabelChkIn.TabIndex = 98
        Me.LabelChkIn.Text = "CID"
        Me.LabelChkIn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(261, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 19)
        Me.Label10.TabIndex = 97
        Me.Label10.Text = "Check-Out Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(261, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 19)
        Me.Label11.TabIndex = 96
        Me.Label11.Text = "Check-In Date"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelMop
        '
        Me.LabelMop.BackColor = System.Drawing.Color.Transparent
        Me.LabelMop.Location = New System.Drawing.Point(576, 48)
        Me.LabelMop.Name = "LabelMop"
        Me.LabelMop.Size = New System.Drawing.Size(105, 19)
        Me.LabelMop.TabIndex = 100
        Me.LabelMop.Text = "COD"
        Me.LabelMop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBNewAmt
        '
        Me.TBNewAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBNewAmt.DecLen = CType(2, Short)
        Me.TBNewAmt.Location = New System.Drawing.Point(898, 415)
        Me.TBNewAmt.MaxLength = 12
        Me.TBNewAmt.Name = "TBNewAmt"
        Me.TBNewAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBNewAmt.Onchanged = False
        Me.TBNewAmt.ReadOnly = True
        Me.TBNewAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBNewAmt.Size = New System.Drawing.Size(88, 20)
        Me.TBNewAmt.TabIndex = 108
        Me.TBNewAmt.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBFoodBill
        '
        Me.TBFoodBill.DecLen = CType(2, Short)
        Me.TBFoodBill.Location = New System.Drawing.Point(898, 392)
        Me.TBFoodBill.MaxLength = 12
        Me.TBFoodBill.Name = "TBFoodBill"
        Me.TBFoodBill.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBFoodBill.Onchanged = False
        Me.TBFoodBill.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFoodBill.Size = New System.Drawing.Size(88, 20)
        Me.TBFoodBill.TabIndex = 107
        Me.TBFoodBill.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBSplDiscount
        '
        Me.TBSplDiscount.DecLen = CType(2, Short)
        Me.TBSplDiscount.Location = New System.Drawing.Point(898, 368)
        Me.TBSplDiscount.MaxLength = 12
        Me.TBSplDiscount.Name = "TBSplDiscount"
        Me.TBSplDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBSplDiscount.Onchanged = False
        Me.TBSplDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSplDiscount.Size = New System.Drawing.Size(88, 20)
        Me.TBSplDiscount.TabIndex = 106
        Me.TBSplDiscount.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(794, 415)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(98, 19)
        Me.Label13.TabIndex = 105
        Me.Label13.Text = "Modified Amount"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(794, 393)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 19)
        Me.Label14.TabIndex = 104
        Me.Label14.Text = "External Food Bill"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(794, 368)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 19)
        Me.Label15.TabIndex = 103
        Me.Label15.Text = "Spl.Discount"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelAdvance
        '
        Me.LabelAdvance.BackColor = System.Drawing.Color.Transparent
        Me.LabelAdvance.Location = New System.Drawing.Point(699, 466)
        Me.LabelAdvance.Name = "LabelAdvance"
        Me.LabelAdvance.Size = New System.Drawing.Size(85, 19)
        Me.LabelAdvance.TabIndex = 114
        Me.LabelAdvance.Text = "Advance"
        Me.LabelAdvance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDifference
        '
        Me.LabelDifference.BackColor = System.Drawing.Color.White
        Me.LabelDifference.ForeColor = System.Drawing.Color.Red
        Me.LabelDifference.Location = New System.Drawing.Point(699, 447)
        Me.LabelDifference.Name = "LabelDifference"
        Me.LabelDifference.Size = New System.Drawing.Size(85, 19)
        Me.LabelDifference.TabIndex = 113
        Me.LabelDifference.Text = "0.00"
        Me.LabelDifference.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBillAmt
        '
        Me.LabelBillAmt.BackColor = System.Drawing.Color.Transparent
        Me.LabelBillAmt.Location = New System.Drawing.Point(699, 428)
        Me.LabelBillAmt.Name = "LabelBillAmt"
        Me.LabelBillAmt.Size = New System.Drawing.Size(85, 19)
        Me.LabelBillAmt.TabIndex = 112
        Me.LabelBillAmt.Text = "Advance"
        Me.LabelBillAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(596, 466)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 19)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "Advance"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(596, 447)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 19)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "Difference"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(596, 428)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 19)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Original Bill Amount"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 115
        Me.Label16.Text = "System No."
        '
        'TBGSTEXBED1
        '
        Me.TBGSTEXBED1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTEXBED1.DecLen = CType(0, Short)
        Me.TBGSTEXBED1.Location = New System.Drawing.Point(563, 397)
        Me.TBGSTEXBED1.Name = "TBGSTEXBED1"
        Me.TBGSTEXBED1.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBGSTEXBED1.Onchanged = False
        Me.TBGSTEXBED1.ReadOnly = True
        Me.TBGSTEXBED1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTEXBED1.Size = New System.Drawing.Size(68, 20)
        Me.TBGSTEXBED1.TabIndex = 117
        Me.TBGSTEXBED1.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBGSTEXBED
        '
        Me.TBGSTEXBED.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTEXBED.DecLen = CType(0, Short)
        Me.TBGSTEXBED.Location = New System.Drawing.Point(562, 355)
        Me.TBGSTEXBED.Name = "TBGSTEXBED"
        Me.TBGSTEXBED.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBGSTEXBED.Onchanged = False
        Me.TBGSTEXBED.ReadOnly = True
        Me.TBGSTEXBED.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTEXBED.Size = New System.Drawing.Size(68, 20)
        Me.TBGSTEXBED.TabIndex = 116
        Me.TBGSTEXBED.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBGSTFood1
        '
        Me.TBGSTFood1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTFood1.DecLen = CType(0, Short)
        Me.TBGSTFood1.Location = New System.Drawing.Point(631, 397)
        Me.TBGSTFood1.Name = "TBGSTFood1"
        Me.TBGSTFood1.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBGSTFood1.Onchanged = False
        Me.TBGSTFood1.ReadOnly = True
        Me.TBGSTFood1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTFood1.Size = New System.Drawing.Size(68, 20)
        Me.TBGSTFood1.TabIndex = 119
        Me.TBGSTFood1.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'TBGSTFood
        '
        Me.TBGSTFood.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTFood.DecLen = CType(0, Short)
        Me.TBGSTFood.Location = New System.Drawing.Point(630, 355)
        Me.TBGSTFood.Name = "TBGSTFood"
        Me.TBGSTFood.NumOnly = JalroDex.TBNUmber.Numonly1.Num_Dec
        Me.TBGSTFood.Onchanged = False
        Me.TBGSTFood.ReadOnly = True
        Me.TBGSTFood.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTFood.Size = New System.Drawing.Size(68, 20)
        Me.TBGSTFood.TabIndex = 118
        Me.TBGSTFood.TextCase = JalroDex.TBNUmber.TextCase1.ToUpper
        '
        'LabelNettRent1
        '
        Me.LabelNettRent1.BackColor = System.Drawing.Color.Transparent
        Me.LabelNettRent1.Location = New System.Drawing.Point(92, 377)
        Me.LabelNettRent1.Name = "LabelNettRent1"
        Me.LabelNettRent1.Size = New System.Drawing.Size(65, 17)
        Me.LabelNettRent1.TabIndex = 120
        Me.LabelNettRent1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(218, 431)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 13)
        Me.Label18.TabIndex = 121
        Me.Label18.Text = "Original Line Amount "
        '
        'LabelLineAmt
        '
        Me.LabelLineAmt.AutoSize = True
        Me.LabelLineAmt.Location = New System.Drawing.Point(347, 431)
        Me.LabelLineAmt.Name = "LabelLineAmt"
        Me.LabelLineAmt.Size = New System.Drawing.Size(13, 13)
        Me.LabelLineAmt.TabIndex = 122
        Me.LabelLineAmt.Text = "0"
        '
        'LabelModifiedamt
        '
        Me.LabelModifiedamt.AutoSize = True
        Me.LabelModifiedamt.Location = New System.Drawing.Point(347, 453)
        Me.LabelModifiedamt.Name = "LabelModifiedamt"
        Me.LabelModifiedamt.Size = New System.Drawing.Size(13, 13)
        Me.LabelModifiedamt.TabIndex = 124
        Me.LabelModifiedamt.Text = "0"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(220, 453)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(86, 13)
        Me.Label20.TabIndex = 123
        Me.Label20.Text = "Modified Amount"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(820, 517)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 81)
        Me.Button1.TabIndex = 125
        Me.Button1.Text = "&Modify"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LabelGSTGain
        '
        Me.LabelGSTGain.AutoSize = True
        Me.LabelGSTGain.Location = New System.Drawing.Point(347, 472)
        Me.LabelGSTGain.Name = "LabelGSTGain"
        Me.LabelGSTGain.Size = New System.Drawing.Size(13, 13)
        Me.LabelGSTGain.TabIndex = 127
        Me.LabelGSTGain.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(220, 472)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(105, 13)
        Me.Label21.TabIndex = 126
        Me.Label21.Text = "GST Gain (this entry)"
        '
        'LabelGSTGainOverAll
        '
        Me.LabelGSTGainOverAll.AutoSize = True
        Me.LabelGSTGainOverAll.Location = New System.Drawing.Point(347, 494)
        Me.LabelGSTGainOverAll.Name = "LabelGSTGainOverAll"
        Me.LabelGSTGainOverAll.Size = New System.Drawing.Size(13, 13)
        Me.LabelGSTGainOverAll.TabIndex = 129
        Me.LabelGSTGainOverAll.Text = "0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(220, 494)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 13)
        Me.Label22.TabIndex = 128
        Me.Label22.Text = "GST Gain (Over All)"
        '
        'LabelOGST
        '
        Me.LabelOGST.AutoSize = True
        Me.LabelOGST.Location = New System.Drawing.Point(519, 431)
        Me.LabelOGST.Name = "LabelOGST"
        Me.LabelOGST.Size = New System.Drawing.Size(13, 13)
        Me.LabelOGST.TabIndex = 131
        Me.LabelOGST.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(398, 431)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 13)
        Me.Label23.TabIndex = 130
        Me.Label23.Text = "Original GST"
        '
        'LabelRentDiff
        '
        Me.LabelRentDiff.AutoSize = True
        Me.LabelRentDiff.BackColor = System.Drawing.Color.White
        Me.LabelRentDiff.ForeColor = System.Drawing.Color.Red
        Me.LabelRentDiff.Location = New System.Drawing.Point(519, 453)
        Me.LabelRentDiff.Name = "LabelRentDiff"
        Me.LabelRentDiff.Size = New System.Drawing.Size(13, 13)
        Me.LabelRentDiff.TabIndex = 133
        Me.LabelRentDiff.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(398, 453)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 13)
        Me.Label24.TabIndex = 132
        Me.Label24.Text = "Difference"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(495, 478)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 44)
        Me.Button2.TabIndex = 134
        Me.Button2.Text = "Update All Similar Entries"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Txn.Date"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Rent"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "ExtraBed"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Food"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Discount"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 50
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "LT"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "SC"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "ST"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "CTRLNO"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 5
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "OTHERCHGS"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 50
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "LRATE"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 50
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "EXBEDGST"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 50
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "FOODGST"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 50
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "TOTALGST"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'TxnDT
        '
        Me.TxnDT.HeaderText = "Txn.Date"
        Me.TxnDT.Name = "TxnDT"
        Me.TxnDT.ReadOnly = True
        Me.TxnDT.Width = 50
        '
        'Rent
        '
        Me.Rent.HeaderText = "Rent"
        Me.Rent.Name = "Rent"
        Me.Rent.ReadOnly = True
        Me.Rent.Width = 50
        '
        'ExtraBed
        '
        Me.ExtraBed.HeaderText = "ExtraBed"
        Me.ExtraBed.Name = "ExtraBed"
        Me.ExtraBed.ReadOnly = True
        Me.ExtraBed.Width = 50
        '
        'Food
        '
        Me.Food.HeaderText = "Food"
        Me.Food.Name = "Food"
        Me.Food.ReadOnly = True
        Me.Food.Width = 50
        '
        'Discount
        '
        Me.Discount.HeaderText = "Discount"
        Me.Discount.Name = "Discount"
        Me.Discount.ReadOnly = True
        Me.Discount.Width = 50
        '
        'LT
        '
        Me.LT.HeaderText = "LT"
        Me.LT.Name = "LT"
        Me.LT.ReadOnly = True
        Me.LT.Width = 50
        '
        'SC
        '
        Me.SC.HeaderText = "SC"
        Me.SC.Name = "SC"
        Me.SC.ReadOnly = True
        Me.SC.Width = 50
        '
        'ST
        '
        Me.ST.HeaderText = "ST"
        Me.ST.Name = "ST"
        Me.ST.ReadOnly = True
        Me.ST.Width = 50
        '
        'CTRLNO
        '
        Me.CTRLNO.HeaderText = "CTRLNO"
        Me.CTRLNO.Name = "CTRLNO"
        Me.CTRLNO.ReadOnly = True
        Me.CTRLNO.Width = 5
        '
        'OTHERCHGS
        '
        Me.OTHERCHGS.HeaderText = "OTHERCHGS"
        Me.OTHERCHGS.Name = "OTHERCHGS"
        Me.OTHERCHGS.ReadOnly = True
        Me.OTHERCHGS.Width = 50
        '
        'LRATE
        '
        Me.LRATE.HeaderText = "LRATE"
        Me.LRATE.Name = "LRATE"
        Me.LRATE.ReadOnly = True
        Me.LRATE.Width = 50
        '
        'EXBEDGST
        '
        Me.EXBEDGST.HeaderText = "EXBEDGST"
        Me.EXBEDGST.Name = "EXBEDGST"
        Me.EXBEDGST.ReadOnly = True
        Me.EXBEDGST.Width = 50
        '
        'FOODGST
        '
        Me.FOODGST.HeaderText = "FOODGST"
        Me.FOODGST.Name = "FOODGST"
        Me.FOODGST.ReadOnly = True
        Me.FOODGST.Width = 50
        '
        'TOTALGST
        '
        Me.TOTALGST.HeaderText = "TOTALGST"
        Me.TOTALGST.Name = "TOTALGST"
        Me.TOTALGST.ReadOnly = True
        Me.TOTALGST.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(709, 358)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 13)
        Me.Label19.TabIndex = 135
        Me.Label19.Text = "Label19"
        '
        'Frm_BillModify4
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.PeachPuff
        Me.ClientSize = New System.Drawing.Size(998, 651)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.LabelRentDiff)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.LabelOGST)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.LabelGSTGainOverAll)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.LabelGSTGain)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelModifiedamt)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.LabelLineAmt)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.LabelNettRent1)
        Me.Controls.Add(Me.TBGSTFood1)
        Me.Controls.Add(Me.TBGSTFood)
        Me.Controls.Add(Me.TBGSTEXBED1)
        Me.Controls.Add(Me.TBGSTEXBED)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.LabelAdvance)
        Me.Controls.Add(Me.LabelDifference)
        Me.Controls.Add(Me.LabelBillAmt)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBNewAmt)
        Me.Controls.Add(Me.TBFoodBill)
        Me.Controls.Add(Me.TBSplDiscount)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.LabelDouble)
        Me.Controls.Add(Me.LabelSingle)
        Me.Controls.Add(Me.LabelChkOut)
        Me.Controls.Add(Me.LabelChkIn)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LabelMop)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GridVR)
        Me.Controls.Add(Me.CheckBoxDiscoutInclude)
        Me.Controls.Add(Me.CheckBoxLT2)
        Me.Controls.Add(Me.LabelNettRent)
        Me.Controls.Add(Me.ComboBoxRentType)
        Me.Controls.Add(Me.TBSC)
        Me.Controls.Add(Me.TBDiscount)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TbRno)
        Me.Controls.Add(Me.CB_IgnoreHistory)
        Me.Controls.Add(Me.LabelHeads)
        Me.Controls.Add(Me.ComboBoxLT)
        Me.Controls.Add(Me.Gride)
        Me.Controls.Add(Me.ListViewAllRNo)
        Me.Controls.Add(Me.ButtonSingle)
        Me.Controls.Add(Me.TBFood1)
        Me.Controls.Add(Me.TBEXTRABED1)
        Me.Controls.Add(Me.TBHeads1)
        Me.Controls.Add(Me.TBSCAmt1)
        Me.Controls.Add(Me.TBLTAmt1)
        Me.Controls.Add(Me.TBDISCAMT1)
        Me.Controls.Add(Me.TBCNT)
        Me.Controls.Add(Me.TBRent1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TBFood)
        Me.Controls.Add(Me.TBExtraBED)
        Me.Controls.Add(Me.LabelTxndt)
        Me.Controls.Add(Me.TBHeads)
        Me.Controls.Add(Me.TbSCAmt)
        Me.Controls.Add(Me.TBLTAmt)
        Me.Controls.Add(Me.TBDiscAmt)
        Me.Controls.Add(Me.TbRent)
        Me.Controls.Add(Me.LabelRNo)
        Me.Controls.Add(Me.LabelGuestName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBBNO)
        Me.Controls.Add(Me.CBFY)
        Me.Controls.Add(Me.ButtonSubmit)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_BillModify4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bill 4"
        CType(Me.Gride, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridVR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
