Partial Class Frm_StorePurchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_StorePurchase))
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBoxStores = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBCredit = New System.Windows.Forms.RadioButton()
        Me.RBCash = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBPEttyCash = New System.Windows.Forms.RadioButton()
        Me.RBCashInHand = New System.Windows.Forms.RadioButton()
        Me.CheckBoxCalculateTax = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBoxSuppliers = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox()
        Me.CheckBoxImmediateIssue = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TBTotalAmount = New JalroDex.TBNUmber()
        Me.TBDiscount = New JalroDex.TBNUmber()
        Me.TBOTherCharges = New JalroDex.TBNUmber()
        Me.TBCGST = New JalroDex.TBNUmber()
        Me.TBAmount = New JalroDex.TBNUmber()
        Me.TBInvoice = New JalroDex.TBNUmber()
        Me.Grid1 = New JalroDex.MyDGV()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hsn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New JalroDex.NumericDGVColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New JalroDex.NumericDGVColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New JalroDex.NumericDGVColumn()
        Me.Column9 = New JalroDex.NumericDGVColumn()
        Me.Column10 = New JalroDex.NumericDGVColumn()
        Me.Column11 = New JalroDex.NumericDGVColumn()
        Me.Column12 = New JalroDex.NumericDGVColumn()
        Me.Column13 = New JalroDex.NumericDGVColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SGSTRATE = New JalroDex.NumericDGVColumn()
        Me.SGSTAMT = New JalroDex.NumericDGVColumn()
        Me.IGSTRATE = New JalroDex.NumericDGVColumn()
        Me.IGSTAMT = New JalroDex.NumericDGVColumn()
        Me.orghsn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.strate = New JalroDex.NumericDGVColumn()
        Me.stamt = New JalroDex.NumericDGVColumn()
        Me.cessrate = New JalroDex.NumericDGVColumn()
        Me.CESSAMT = New JalroDex.NumericDGVColumn()
        Me.EXCISERATE = New JalroDex.NumericDGVColumn()
        Me.EXCISEAMT = New JalroDex.NumericDGVColumn()
        Me.TCSRATE = New JalroDex.NumericDGVColumn()
        Me.TCSAMT = New JalroDex.NumericDGVColumn()
        Me.PBList1 = New JalroDex.PBTBList()
        Me.CBPrinter = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBSGST = New JalroDex.TBNUmber()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBIGST = New JalroDex.TBNUmber()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBSaleTax = New JalroDex.TBNUmber()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LabelFormat = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TBEXCISE = New JalroDex.TBNUmber()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TBTCS = New JalroDex.TBNUmber()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TBGSIN = New JalroDex.TBNUmber()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TBSupplierName = New JalroDex.TBNUmber()
        Me.CBGSTRegistered = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TBPONO = New JalroDex.TBNUmber()
        Me.ButtonPurchaseORder = New System.Windows.Forms.Button()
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
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(815, 569)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(92, 40)
        Me.ButtonUpdate.TabIndex = COLDRATE
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(913, 569)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(77, 40)
        Me.ButtonExit.TabIndex = COLDAMT
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label1.Location = New System.Drawing.Point(COLSGSTRATE, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, COLSTRATE)
        Me.Label1.TabIndex = COLTCSRATE
        Me.Label1.Text = "Txn.Date"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(74, 121)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(122, COLORGHSN)
        Me.DateTimePicker1.TabIndex = 5
        '
        'ComboBoxStores
        '
        Me.ComboBoxStores.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxStores.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxStores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStores.FormattingEnabled = True
        Me.ComboBoxStores.Location = New System.Drawing.Point(COLCGSTRATE, 35)
        Me.ComboBoxStores.Name = "ComboBoxStores"
        Me.ComboBoxStores.Size = New System.Drawing.Size(304, COLSALETAX)
        Me.ComboBoxStores.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.RBCredit)
        Me.GroupBox1.Controls.Add(Me.RBCash)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox1.Location = New System.Drawing.Point(COLCGSTRATE, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(116, 53)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'RBCredit
        '
        Me.RBCredit.AutoSize = True
        Me.RBCredit.Location = New System.Drawing.Point(4, 31)
        Me.RBCredit.Name = "RBCredit"
        Me.RBCredit.Size = New System.Drawing.Size(114, COLIGSTRATE)
        Me.RBCredit.TabIndex = 1
        Me.RBCredit.TabStop = True
        Me.RBCredit.Text = "Credit Purchase"
        Me.RBCredit.UseVisualStyleBackColor = True
        '
        'RBCash
        '
        Me.RBCash.AutoSize = True
        Me.RBCash.Checked = True
        Me.RBCash.Location = New System.Drawing.Point(4, COLCGSTRATE)
        Me.RBCash.Name = "RBCash"
        Me.RBCash.Size = New System.Drawing.Size(111, COLIGSTRATE)
        Me.RBCash.TabIndex = 0
        Me.RBCash.TabStop = True
        Me.RBCash.Text = "Cash Purchase"
        Me.RBCash.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label2.Location = New System.Drawing.Point(9, COLIGSTRATE)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, COLSTRATE)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Select Store"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label3.Location = New System.Drawing.Point(213, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, COLSTRATE)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Invoice Number"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.RBPEttyCash)
        Me.GroupBox2.Controls.Add(Me.RBCashInHand)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox2.Location = New System.Drawing.Point(160, 62)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(135, 53)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'RBPEttyCash
        '
        Me.RBPEttyCash.AutoSize = True
        Me.RBPEttyCash.Location = New System.Drawing.Point(4, 31)
        Me.RBPEttyCash.Name = "RBPEttyCash"
        Me.RBPEttyCash.Size = New System.Drawing.Size(129, COLIGSTRATE)
        Me.RBPEttyCash.TabIndex = 1
        Me.RBPEttyCash.Text = "Petty Cash Account"
        Me.RBPEttyCash.UseVisualStyleBackColor = True
        '
        'RBCashInHand
        '
        Me.RBCashInHand.AutoSize = True
        Me.RBCashInHand.Checked = True
        Me.RBCashInHand.Location = New System.Drawing.Point(4, COLCGSTRATE)
        Me.RBCashInHand.Name = "RBCashInHand"
        Me.RBCashInHand.Size = New System.Drawing.Size(122, COLIGSTRATE)
        Me.RBCashInHand.TabIndex = 0
        Me.RBCashInHand.TabStop = True
        Me.RBCashInHand.Text = "Cash in Hand A/C"
        Me.RBCashInHand.UseVisualStyleBackColor = True
        '
        'CheckBoxCalculateTax
        '
        Me.CheckBoxCalculateTax.AutoSize = True
        Me.CheckBoxCalculateTax.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxCalculateTax.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBoxCalculateTax.Location = New System.Drawing.Point(312, 95)
        Me.CheckBoxCalculateTax.Name = "CheckBoxCalculateTax"
        Me.CheckBoxCalculateTax.Size = New System.Drawing.Size(99, COLIGSTRATE)
        Me.CheckBoxCalculateTax.TabIndex = 3
        Me.CheckBoxCalculateTax.Text = "Calculate Tax"
        Me.CheckBoxCalculateTax.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.ComboBoxSuppliers)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(458, 34)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(378, 107)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label4.Location = New System.Drawing.Point(6, COLTCSRATE)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, COLSTRATE)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Select Suppliers"
        '
        'ComboBoxSuppliers
        '
        Me.ComboBoxSuppliers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxSuppliers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxSuppliers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSuppliers.FormattingEnabled = True
        Me.ComboBoxSuppliers.Location = New System.Drawing.Point(6, 55)
        Me.ComboBoxSuppliers.Name = "ComboBoxSuppliers"
        Me.ComboBoxSuppliers.Size = New System.Drawing.Size(363, COLSALETAX)
        Me.ComboBoxSuppliers.TabIndex = COLEXCISEAMT
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IntegralHeight = False
        Me.ComboBox1.Location = New System.Drawing.Point(-191, 30)
        Me.ComboBox1.MaxDropDownItems = COLSTRATE
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(331, COLCESSRATE)
        Me.ComboBox1.Sorted = True
        Me.ComboBox1.TabIndex = 8
        Me.ComboBox1.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(COLSGSTRATE, 496)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 16)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Amount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(93, 522)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 16)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "CGST"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(331, 506)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 16)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Other Charges"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(331, 531)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 16)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Discount"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(374, 563)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 16)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Total Amount"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxOutlet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(748, 538)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(242, COLSALETAX)
        Me.ComboBoxOutlet.TabIndex = 50
        Me.ComboBoxOutlet.Visible = False
        '
        'CheckBoxImmediateIssue
        '
        Me.CheckBoxImmediateIssue.AutoSize = True
        Me.CheckBoxImmediateIssue.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxImmediateIssue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxImmediateIssue.Location = New System.Drawing.Point(840, 519)
        Me.CheckBoxImmediateIssue.Name = "CheckBoxImmediateIssue"
        Me.CheckBoxImmediateIssue.Size = New System.Drawing.Size(150, COLIGSTRATE)
        Me.CheckBoxImmediateIssue.TabIndex = 49
        Me.CheckBoxImmediateIssue.Text = "<F9> Immediate Issue"
        Me.CheckBoxImmediateIssue.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1016, 140)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(139, COLCESSAMT)
        Me.Button1.TabIndex = 51
        Me.Button1.Text = "Refresh Item List"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TBTotalAmount
        '
        Me.TBTotalAmount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBTotalAmount.DecLen = CType(0, Short)
        Me.TBTotalAmount.Location = New System.Drawing.Point(480, 558)
        Me.TBTotalAmount.Name = "TBTotalAmount"
        Me.TBTotalAmount.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBTotalAmount.Onchanged = False
        Me.TBTotalAmount.ReadOnly = True
        Me.TBTotalAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTotalAmount.Size = New System.Drawing.Size(150, COLORGHSN)
        Me.TBTotalAmount.TabIndex = 43
        Me.TBTotalAmount.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'TBDiscount
        '
        Me.TBDiscount.DecLen = CType(2, Short)
        Me.TBDiscount.Location = New System.Drawing.Point(481, 531)
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.Positive
        Me.TBDiscount.Onchanged = False
        Me.TBDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscount.Size = New System.Drawing.Size(150, COLORGHSN)
        Me.TBDiscount.TabIndex = 42
        Me.TBDiscount.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'TBOTherCharges
        '
        Me.TBOTherCharges.DecLen = CType(2, Short)
        Me.TBOTherCharges.Location = New System.Drawing.Point(481, 504)
        Me.TBOTherCharges.Name = "TBOTherCharges"
        Me.TBOTherCharges.NumOnly = JalroDex.TBNUmber.Numonly1.Positive
        Me.TBOTherCharges.Onchanged = False
        Me.TBOTherCharges.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBOTherCharges.Size = New System.Drawing.Size(150, COLORGHSN)
        Me.TBOTherCharges.TabIndex = 41
        Me.TBOTherCharges.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'TBCGST
        '
        Me.TBCGST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBCGST.DecLen = CType(0, Short)
        Me.TBCGST.Location = New System.Drawing.Point(166, 520)
        Me.TBCGST.Name = "TBCGST"
        Me.TBCGST.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBCGST.Onchanged = False
        Me.TBCGST.ReadOnly = True
        Me.TBCGST.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCGST.Size = New System.Drawing.Size(150, COLORGHSN)
        Me.TBCGST.TabIndex = 40
        Me.TBCGST.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'TBAmount
        '
        Me.TBAmount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBAmount.DecLen = CType(0, Short)
        Me.TBAmount.Location = New System.Drawing.Point(166, 493)
        Me.TBAmount.Name = "TBAmount"
        Me.TBAmount.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBAmount.Onchanged = False
        Me.TBAmount.ReadOnly = True
        Me.TBAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAmount.Size = New System.Drawing.Size(150, COLORGHSN)
        Me.TBAmount.TabIndex = 39
        Me.TBAmount.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'TBInvoice
        '
        Me.TBInvoice.DecLen = CType(0, Short)
        Me.TBInvoice.Location = New System.Drawing.Point(312, 120)
        Me.TBInvoice.Name = "TBInvoice"
        Me.TBInvoice.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBInvoice.Onchanged = False
        Me.TBInvoice.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBInvoice.Size = New System.Drawing.Size(128, COLORGHSN)
        Me.TBInvoice.TabIndex = 6
        Me.TBInvoice.TextCase = JalroDex.TBNUmber.TextCase1.UPPER
        '
        'Grid1
        '
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.hsn, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.SGSTRATE, Me.SGSTAMT, Me.IGSTRATE, Me.IGSTAMT, Me.orghsn, Me.strate, Me.stamt, Me.cessrate, Me.CESSAMT, Me.EXCISERATE, Me.EXCISEAMT, Me.TCSRATE, Me.TCSAMT})
        Me.Grid1.DecLen = CType(0, Short)
        Me.Grid1.Location = New System.Drawing.Point(0, 164)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.NumOnly = CType(0, Short)
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(1147, 305)
        Me.Grid1.TabIndex = 52
        '
        'Column1
        '
        Me.Column1.HeaderText = "Item Name"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 250
        '
        'hsn
        '
        Me.hsn.HeaderText = "HSN"
        Me.hsn.Name = "hsn"
        Me.hsn.Width = 60
        '
        'Column2
        '
        Me.Column2.HeaderText = "Current Stock"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 60
        '
        'Column3
        '
        Me.Column3.HeaderText = "Lower Unit"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 50
        '
        'Column4
        '
        Me.Column4.HeaderText = "Qty.in Lower Unit"
        Me.Column4.Name = "Column4"
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column4.Width = 70
        '
        'Column5
        '
        Me.Column5.HeaderText = "Higher Unit"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 50
        '
        'Column6
        '
        Me.Column6.HeaderText = "QTY in Higher Unit"
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column6.Width = 60
        '
        'Column7
        '
        Me.Column7.HeaderText = "Previous Rate"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 60
        '
        'Column8
        '
        Me.Column8.HeaderText = "Rate"
        Me.Column8.Name = "Column8"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column8.Width = 70
        '
        'Column9
        '
        Me.Column9.HeaderText = "Price"
        Me.Column9.Name = "Column9"
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column9.Width = 60
        '
        'Column10
        '
        Me.Column10.HeaderText = "Discount Rate"
        Me.Column10.Name = "Column10"
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column10.Width = 50
        '
        'Column11
        '
        Me.Column11.HeaderText = "Discount Amt."
        Me.Column11.Name = "Column11"
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column11.Width = 70
        '
        'Column12
        '
        Me.Column12.HeaderText = "CGST Rate"
        Me.Column12.Name = "Column12"
        Me.Column12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column12.Width = 60
        '
        'Column13
        '
        Me.Column13.HeaderText = "CGST Amount"
        Me.Column13.Name = "Column13"
        Me.Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column13.Width = 70
        '
        'Column14
        '
        Me.Column14.HeaderText = "Column14"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'Column15
        '
        Me.Column15.HeaderText = "Column15"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Visible = False
        '
        'Column16
        '
        Me.Column16.HeaderText = "Column16"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Visible = False
        '
        'SGSTRATE
        '
        Me.SGSTRATE.HeaderText = "SGST Rate"
        Me.SGSTRATE.Name = "SGSTRATE"
        Me.SGSTRATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SGSTRATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.SGSTRATE.Width = 60
        '
        'SGSTAMT
        '
        Me.SGSTAMT.HeaderText = "SGST Amount"
        Me.SGSTAMT.Name = "SGSTAMT"
        Me.SGSTAMT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SGSTAMT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.SGSTAMT.Width = 70
        '
        'IGSTRATE
        '
        Me.IGSTRATE.HeaderText = "IGST Rate"
        Me.IGSTRATE.Name = "IGSTRATE"
        Me.IGSTRATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IGSTRATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IGSTRATE.Width = 60
        '
        'IGSTAMT
        '
        Me.IGSTAMT.HeaderText = "IGST Amount"
        Me.IGSTAMT.Name = "IGSTAMT"
        Me.IGSTAMT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IGSTAMT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IGSTAMT.Width = 70
        '
        'orghsn
        '
        Me.orghsn.HeaderText = "orghsn"
        Me.orghsn.Name = "orghsn"
        Me.orghsn.ReadOnly = True
        Me.orghsn.Visible = False
        '
        'strate
        '
        Me.strate.HeaderText = "VAT RATE"
        Me.strate.Name = "strate"
        Me.strate.Width = 60
        '
        'stamt
        '
        Me.stamt.HeaderText = "VAT Amount"
        Me.stamt.Name = "stamt"
        Me.stamt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.stamt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.stamt.Width = 70
        '
        'cessrate
        '
        Me.cessrate.HeaderText = "CESSRATE"
        Me.cessrate.Name = "cessrate"
        Me.cessrate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cessrate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'CESSAMT
        '
        Me.CESSAMT.HeaderText = "CESSAMT"
        Me.CESSAMT.Name = "CESSAMT"
        Me.CESSAMT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CESSAMT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'EXCISERATE
        '
        Me.EXCISERATE.HeaderText = "EXCISERATE"
        Me.EXCISERATE.Name = "EXCISERATE"
        '
        'EXCISEAMT
        '
        Me.EXCISEAMT.HeaderText = "EXCISEAMT"
        Me.EXCISEAMT.Name = "EXCISEAMT"
        '
        'TCSRATE
        '
        Me.TCSRATE.HeaderText = "TCSRATE"
        Me.TCSRATE.Name = "TCSRATE"
        '
        'TCSAMT
        '
        Me.TCSAMT.HeaderText = "TCSAMT"
        Me.TCSAMT.Name = "TCSAMT"
        '
        'PBList1
        '
        Me.PBList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PBList1.CNSTR = Nothing
        Me.PBList1.DPMember = Nothing
        Me.PBList1.ListItemsCount = COLIGSTAMT
        Me.PBList1.Location = New System.Drawing.Point(-1, 32718)
        Me.PBList1.Name = "PBList1"
        Me.PBList1.SHLSTBOX = False
        Me.PBList1.Size = New System.Drawing.Size(65535, 16048)
        Me.PBList1.SQL = Nothing
        Me.PBList1.TabIndex = 53
        Me.PBList1.VALMember = Nothing
        Me.PBList1.Visible = False
        '
        'CBPrinter
        '
        Me.CBPrinter.AutoSize = True
        Me.CBPrinter.BackColor = System.Drawing.Color.Transparent
        Me.CBPrinter.Location = New System.Drawing.Point(677, 581)
        Me.CBPrinter.Name = "CBPrinter"
        Me.CBPrinter.Size = New System.Drawing.Size(132, COLIGSTRATE)
        Me.CBPrinter.TabIndex = 55
        Me.CBPrinter.Text = "Print to DMP Printer"
        Me.CBPrinter.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(7, 538)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(34, COLSTRATE)
        Me.LinkLabel1.TabIndex = 56
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Save"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(47, 538)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(52, COLSTRATE)
        Me.LinkLabel2.TabIndex = 57
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Retrieve"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = COLSTRATE
        Me.ListBox1.Location = New System.Drawing.Point(1377, 135)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(294, 304)
        Me.ListBox1.TabIndex = 58
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(94, 548)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 16)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "SGST"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSGST
        '
        Me.TBSGST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBSGST.DecLen = CType(0, Short)
        Me.TBSGST.Location = New System.Drawing.Point(167, 546)
        Me.TBSGST.Name = "TBSGST"
        Me.TBSGST.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBSGST.Onchanged = False
        Me.TBSGST.ReadOnly = True
        Me.TBSGST.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSGST.Size = New System.Drawing.Size(150, COLORGHSN)
        Me.TBSGST.TabIndex = 59
        Me.TBSGST.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(94, 575)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 16)
        Me.Label11.TabIndex = 62
        Me.Label11.Text = "IGST"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBIGST
        '
        Me.TBIGST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBIGST.DecLen = CType(0, Short)
        Me.TBIGST.Location = New System.Drawing.Point(167, 573)
        Me.TBIGST.Name = "TBIGST"
        Me.TBIGST.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBIGST.Onchanged = False
        Me.TBIGST.ReadOnly = True
        Me.TBIGST.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBIGST.Size = New System.Drawing.Size(150, COLORGHSN)
        Me.TBIGST.TabIndex = 61
        Me.TBIGST.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(312, 479)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 16)
        Me.Label12.TabIndex = 64
        Me.Label12.Text = "Sale TAX (VAT) for old bills"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSaleTax
        '
        Me.TBSaleTax.DecLen = CType(2, Short)
        Me.TBSaleTax.Location = New System.Drawing.Point(481, 477)
        Me.TBSaleTax.Name = "TBSaleTax"
        Me.TBSaleTax.NumOnly = JalroDex.TBNUmber.Numonly1.Positive
        Me.TBSaleTax.Onchanged = False
        Me.TBSaleTax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSaleTax.Size = New System.Drawing.Size(150, COLORGHSN)
        Me.TBSaleTax.TabIndex = 63
        Me.TBSaleTax.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.LabelFormat)
        Me.GroupBox4.Location = New System.Drawing.Point(1019, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(136, 67)
        Me.GroupBox4.TabIndex = 65
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LU Format"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(COLSTRATE, COLORGHSN)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(66, COLCESSRATE)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Change"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LabelFormat
        '
        Me.LabelFormat.AutoSize = True
        Me.LabelFormat.Location = New System.Drawing.Point(78, 47)
        Me.LabelFormat.Name = "LabelFormat"
        Me.LabelFormat.Size = New System.Drawing.Size(52, COLSTRATE)
        Me.LabelFormat.TabIndex = 0
        Me.LabelFormat.Text = "Label13"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(637, 472)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 16)
        Me.Label13.TabIndex = 67
        Me.Label13.Text = "EXCISE"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBEXCISE
        '
        Me.TBEXCISE.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBEXCISE.DecLen = CType(0, Short)
        Me.TBEXCISE.Location = New System.Drawing.Point(640, 491)
        Me.TBEXCISE.Name = "TBEXCISE"
        Me.TBEXCISE.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBEXCISE.Onchanged = False
        Me.TBEXCISE.ReadOnly = True
        Me.TBEXCISE.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEXCISE.Size = New System.Drawing.Size(150, COLORGHSN)
        Me.TBEXCISE.TabIndex = 66
        Me.TBEXCISE.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(791, 472)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 16)
        Me.Label14.TabIndex = 69
        Me.Label14.Text = "TCS"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBTCS
        '
        Me.TBTCS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBTCS.DecLen = CType(0, Short)
        Me.TBTCS.Location = New System.Drawing.Point(794, 491)
        Me.TBTCS.Name = "TBTCS"
        Me.TBTCS.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBTCS.Onchanged = False
        Me.TBTCS.ReadOnly = True
        Me.TBTCS.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCS.Size = New System.Drawing.Size(150, COLORGHSN)
        Me.TBTCS.TabIndex = 68
        Me.TBTCS.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label15.Location = New System.Drawing.Point(5, 473)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(159, COLSTRATE)
        Me.Label15.TabIndex = 70
        Me.Label15.Text = "Press <F3> to goto next line"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.TBGSIN)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.TBSupplierName)
        Me.GroupBox5.Controls.Add(Me.CBGSTRegistered)
        Me.GroupBox5.Location = New System.Drawing.Point(446, 36)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(446, 106)
        Me.GroupBox5.TabIndex = 71
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "CASH Bill - GST ITC Claim"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(COLDAMT, 79)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, COLSTRATE)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "GSTIN"
        '
        'TBGSIN
        '
        Me.TBGSIN.DecLen = CType(0, Short)
        Me.TBGSIN.Location = New System.Drawing.Point(124, 73)
        Me.TBGSIN.MaxLength = COLSTRATE
        Me.TBGSIN.Name = "TBGSIN"
        Me.TBGSIN.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBGSIN.Onchanged = False
        Me.TBGSIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSIN.Size = New System.Drawing.Size(276, COLORGHSN)
        Me.TBGSIN.TabIndex = 3
        Me.TBGSIN.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(COLDAMT, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, COLSTRATE)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Supplier Name"
        '
        'TBSupplierName
        '
        Me.TBSupplierName.DecLen = CType(0, Short)
        Me.TBSupplierName.Location = New System.Drawing.Point(124, 46)
        Me.TBSupplierName.MaxLength = 50
        Me.TBSupplierName.Name = "TBSupplierName"
        Me.TBSupplierName.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBSupplierName.Onchanged = False
        Me.TBSupplierName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSupplierName.Size = New System.Drawing.Size(276, COLORGHSN)
        Me.TBSupplierName.TabIndex = 1
        Me.TBSupplierName.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'CBGSTRegistered
        '
        Me.CBGSTRegistered.AutoSize = True
        Me.CBGSTRegistered.Location = New System.Drawing.Point(16, COLCESSAMT)
        Me.CBGSTRegistered.Name = "CBGSTRegistered"
        Me.CBGSTRegistered.Size = New System.Drawing.Size(124, COLIGSTRATE)
        Me.CBGSTRegistered.TabIndex = 0
        Me.CBGSTRegistered.Text = "GST Registered ?"
        Me.CBGSTRegistered.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(COLCGSTAMT, COLIGSTRATE)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 46)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "Pcik from purchase order no"
        '
        'TBPONO
        '
        Me.TBPONO.DecLen = CType(0, Short)
        Me.TBPONO.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBPONO.Location = New System.Drawing.Point(77, COLTCSAMT)
        Me.TBPONO.Name = "TBPONO"
        Me.TBPONO.NumOnly = JalroDex.TBNUmber.Numonly1.BothPositiveNegative
        Me.TBPONO.Onchanged = False
        Me.TBPONO.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPONO.Size = New System.Drawing.Size(92, COLEXCISERATE)
        Me.TBPONO.TabIndex = 73
        Me.TBPONO.TextCase = JalroDex.TBNUmber.TextCase1.NONE_UPPER_LOWER
        '
        'ButtonPurchaseORder
        '
        Me.ButtonPurchaseORder.Location = New System.Drawing.Point(174, COLIGSTAMT)
        Me.ButtonPurchaseORder.Name = "ButtonPurchaseORder"
        Me.ButtonPurchaseORder.Size = New System.Drawing.Size(75, 41)
        Me.ButtonPurchaseORder.TabIndex = 74
        Me.ButtonPurchaseORder.Text = "Purchase ORder"
        Me.ButtonPurchaseORder.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 250
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Current Stock"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Lower Unit"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Higher Unit"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Previous Rate"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Column14"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Column15"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Column16"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Column16"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "orghsn"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "ST Amount"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 70
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(151, 474)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(172, COLSTRATE)
        Me.Label19.TabIndex = 75
        Me.Label19.Text = "Press <ctrl+U> to delete a row"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Yellow
        Me.GroupBox6.Controls.Add(Me.TBPONO)
        Me.GroupBox6.Controls.Add(Me.ButtonPurchaseORder)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Location = New System.Drawing.Point(898, 64)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(257, 74)
        Me.GroupBox6.TabIndex = 76
        Me.GroupBox6.TabStop = False
        '
        'Frm_StorePurchase
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1156, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TBTCS)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TBEXCISE)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TBSaleTax)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TBIGST)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TBSGST)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.CBPrinter)
        Me.Controls.Add(Me.PBList1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.CheckBoxImmediateIssue)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBTotalAmount)
        Me.Controls.Add(Me.TBDiscount)
        Me.Controls.Add(Me.TBOTherCharges)
        Me.Controls.Add(Me.TBCGST)
        Me.Controls.Add(Me.TBAmount)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.CheckBoxCalculateTax)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TBInvoice)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.ComboBoxStores)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.Grid1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_StorePurchase"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Stores - Purchase (receiving Materials)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ButtonPurchaseORder As System.Windows.Forms.Button
    Friend WithEvents CBGSTRegistered As System.Windows.Forms.CheckBox
    Friend WithEvents CESSAMT As JalroDex.NumericDGVColumn
    Friend WithEvents cessrate As JalroDex.NumericDGVColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As JalroDex.NumericDGVColumn
    Friend WithEvents Column11 As JalroDex.NumericDGVColumn
    Friend WithEvents Column12 As JalroDex.NumericDGVColumn
    Friend WithEvents Column13 As JalroDex.NumericDGVColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As JalroDex.NumericDGVColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As JalroDex.NumericDGVColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As JalroDex.NumericDGVColumn
    Friend WithEvents Column9 As JalroDex.NumericDGVColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EXCISEAMT As JalroDex.NumericDGVColumn
    Friend WithEvents EXCISERATE As JalroDex.NumericDGVColumn
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents IGSTAMT As JalroDex.NumericDGVColumn
    Friend WithEvents IGSTRATE As JalroDex.NumericDGVColumn
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LabelFormat As System.Windows.Forms.Label
    Friend WithEvents orghsn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGSTAMT As JalroDex.NumericDGVColumn
    Friend WithEvents SGSTRATE As JalroDex.NumericDGVColumn
    Friend WithEvents stamt As JalroDex.NumericDGVColumn
    Friend WithEvents TBEXCISE As JalroDex.TBNUmber
    Friend WithEvents TBGSIN As JalroDex.TBNUmber
    Friend WithEvents TBIGST As JalroDex.TBNUmber
    Friend WithEvents TBPONO As JalroDex.TBNUmber
    Friend WithEvents TBSaleTax As JalroDex.TBNUmber
    Friend WithEvents TBSupplierName As JalroDex.TBNUmber
    Friend WithEvents TBTCS As JalroDex.TBNUmber
    Friend WithEvents TCSAMT As JalroDex.NumericDGVColumn
    Friend WithEvents TCSRATE As JalroDex.NumericDGVColumn
End Class
