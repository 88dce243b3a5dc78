Partial Class Frm_StoreEditPurchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_StoreEditPurchase))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBPEttyCash = New System.Windows.Forms.RadioButton()
        Me.RBCashInHand = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RBCredit = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxSuppliers = New System.Windows.Forms.ComboBox()
        Me.RBCash = New System.Windows.Forms.RadioButton()
        Me.CheckBoxCalculateTax = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.TBTotalAmount = New JalroDex.TBNUmber()
        Me.TBDiscount = New JalroDex.TBNUmber()
        Me.TBOTherCharges = New JalroDex.TBNUmber()
        Me.TBCGST = New JalroDex.TBNUmber()
        Me.TBAmount = New JalroDex.TBNUmber()
        Me.TBInvoice = New JalroDex.TBNUmber()
        Me.PBList1 = New JalroDex.PBTBList()
        Me.Grid1 = New JalroDex.MyDGV()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.CGSTRATE = New JalroDex.NumericDGVColumn()
        Me.CGSTAMT = New JalroDex.NumericDGVColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SGSTRATE = New JalroDex.NumericDGVColumn()
        Me.SGSTAMT = New JalroDex.NumericDGVColumn()
        Me.IGSTRATE = New JalroDex.NumericDGVColumn()
        Me.IGSTAMT = New JalroDex.NumericDGVColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STRATE = New JalroDex.NumericDGVColumn()
        Me.SALETAX = New JalroDex.NumericDGVColumn()
        Me.CESSRATE = New JalroDex.NumericDGVColumn()
        Me.CESSAMT = New JalroDex.NumericDGVColumn()
        Me.orgqty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ORGCTRLNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ORGName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HCTRLNO2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EXCISERATE = New JalroDex.NumericDGVColumn()
        Me.EXCISEAMT = New JalroDex.NumericDGVColumn()
        Me.TCSRATE = New JalroDex.NumericDGVColumn()
        Me.TCSAMT = New JalroDex.NumericDGVColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteTheSelectedRowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBSGST = New JalroDex.TBNUmber()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBIGST = New JalroDex.TBNUmber()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBSaleTax = New JalroDex.TBNUmber()
        Me.LabelMSG = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TBTCS = New JalroDex.TBNUmber()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TBEXCISE = New JalroDex.TBNUmber()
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
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TBGSIN = New JalroDex.TBNUmber()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TBSupplierName = New JalroDex.TBNUmber()
        Me.CBGSTRegistered = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label4.Location = New System.Drawing.Point(6, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, COLLUPERHU)
        Me.Label4.TabIndex = COLTCSAMT
        Me.Label4.Text = "Select Suppliers"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(395, 602)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 16)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "Total Amount"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(430, 575)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 16)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "Discount"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(355, 543)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 16)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "Other Charges"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(COLORGCTRLNO, 546)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 16)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "CGST"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(COLORGCTRLNO, 520)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 16)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "Amount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IntegralHeight = False
        Me.ComboBox1.Location = New System.Drawing.Point(293, -2)
        Me.ComboBox1.MaxDropDownItems = COLLUPERHU
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(331, COLCESSAMT)
        Me.ComboBox1.Sorted = True
        Me.ComboBox1.TabIndex = 7
        Me.ComboBox1.Visible = False
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(719, 576)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(92, 40)
        Me.ButtonUpdate.TabIndex = COLSTRATE
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.RBPEttyCash)
        Me.GroupBox2.Controls.Add(Me.RBCashInHand)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox2.Location = New System.Drawing.Point(176, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(135, 49)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'RBPEttyCash
        '
        Me.RBPEttyCash.AutoSize = True
        Me.RBPEttyCash.Location = New System.Drawing.Point(4, COLTCSRATE)
        Me.RBPEttyCash.Name = "RBPEttyCash"
        Me.RBPEttyCash.Size = New System.Drawing.Size(129, COLIGSTAMT)
        Me.RBPEttyCash.TabIndex = 1
        Me.RBPEttyCash.Text = "Petty Cash Account"
        Me.RBPEttyCash.UseVisualStyleBackColor = True
        '
        'RBCashInHand
        '
        Me.RBCashInHand.AutoSize = True
        Me.RBCashInHand.Checked = True
        Me.RBCashInHand.Location = New System.Drawing.Point(4, COLCGSTAMT)
        Me.RBCashInHand.Name = "RBCashInHand"
        Me.RBCashInHand.Size = New System.Drawing.Size(122, COLIGSTAMT)
        Me.RBCashInHand.TabIndex = 0
        Me.RBCashInHand.TabStop = True
        Me.RBCashInHand.Text = "Cash in Hand A/C"
        Me.RBCashInHand.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label3.Location = New System.Drawing.Point(229, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, COLLUPERHU)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "Invoice Number"
        '
        'RBCredit
        '
        Me.RBCredit.AutoSize = True
        Me.RBCredit.Location = New System.Drawing.Point(4, COLTCSRATE)
        Me.RBCredit.Name = "RBCredit"
        Me.RBCredit.Size = New System.Drawing.Size(114, COLIGSTAMT)
        Me.RBCredit.TabIndex = 1
        Me.RBCredit.TabStop = True
        Me.RBCredit.Text = "Credit Purchase"
        Me.RBCredit.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.ComboBoxSuppliers)
        Me.GroupBox3.Location = New System.Drawing.Point(472, COLORGHCTRLNO2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(378, 54)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'ComboBoxSuppliers
        '
        Me.ComboBoxSuppliers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxSuppliers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxSuppliers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSuppliers.FormattingEnabled = True
        Me.ComboBoxSuppliers.Location = New System.Drawing.Point(6, COLSALETAX)
        Me.ComboBoxSuppliers.Name = "ComboBoxSuppliers"
        Me.ComboBoxSuppliers.Size = New System.Drawing.Size(363, COLCESSRATE)
        Me.ComboBoxSuppliers.TabIndex = COLORGNAME
        '
        'RBCash
        '
        Me.RBCash.AutoSize = True
        Me.RBCash.Checked = True
        Me.RBCash.Location = New System.Drawing.Point(4, COLCGSTAMT)
        Me.RBCash.Name = "RBCash"
        Me.RBCash.Size = New System.Drawing.Size(111, COLIGSTAMT)
        Me.RBCash.TabIndex = 0
        Me.RBCash.TabStop = True
        Me.RBCash.Text = "Cash Purchase"
        Me.RBCash.UseVisualStyleBackColor = True
        '
        'CheckBoxCalculateTax
        '
        Me.CheckBoxCalculateTax.AutoSize = True
        Me.CheckBoxCalculateTax.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxCalculateTax.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBoxCalculateTax.Location = New System.Drawing.Point(328, 45)
        Me.CheckBoxCalculateTax.Name = "CheckBoxCalculateTax"
        Me.CheckBoxCalculateTax.Size = New System.Drawing.Size(99, COLIGSTAMT)
        Me.CheckBoxCalculateTax.TabIndex = 55
        Me.CheckBoxCalculateTax.Text = "Calculate Tax"
        Me.CheckBoxCalculateTax.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.RBCredit)
        Me.GroupBox1.Controls.Add(Me.RBCash)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox1.Location = New System.Drawing.Point(COLORGHCTRLNO2, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(116, 49)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label1.Location = New System.Drawing.Point(33, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, COLLUPERHU)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "Txn.Date"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy HH:mm"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(90, 71)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(133, COLSTRATE1)
        Me.DateTimePicker1.TabIndex = 3
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(818, 575)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(92, 40)
        Me.ButtonExit.TabIndex = COLLUPERHU
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'TBTotalAmount
        '
        Me.TBTotalAmount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBTotalAmount.DecLen = CType(0, Short)
        Me.TBTotalAmount.Location = New System.Drawing.Point(505, 599)
        Me.TBTotalAmount.Name = "TBTotalAmount"
        Me.TBTotalAmount.NumOnly = JalroDex.TBNUmber.Numonly1.Yes
        Me.TBTotalAmount.Onchanged = False
        Me.TBTotalAmount.ReadOnly = True
        Me.TBTotalAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTotalAmount.Size = New System.Drawing.Size(150, COLSTRATE1)
        Me.TBTotalAmount.TabIndex = COLCTRLNO
        Me.TBTotalAmount.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBDiscount
        '
        Me.TBDiscount.DecLen = CType(2, Short)
        Me.TBDiscount.Location = New System.Drawing.Point(505, 570)
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.Yes
        Me.TBDiscount.Onchanged = False
        Me.TBDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscount.Size = New System.Drawing.Size(150, COLSTRATE1)
        Me.TBDiscount.TabIndex = COLCGSTAMT
        Me.TBDiscount.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBOTherCharges
        '
        Me.TBOTherCharges.DecLen = CType(2, Short)
        Me.TBOTherCharges.Location = New System.Drawing.Point(505, 541)
        Me.TBOTherCharges.Name = "TBOTherCharges"
        Me.TBOTherCharges.NumOnly = JalroDex.TBNUmber.Numonly1.Yes
        Me.TBOTherCharges.Onchanged = False
        Me.TBOTherCharges.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBOTherCharges.Size = New System.Drawing.Size(150, COLSTRATE1)
        Me.TBOTherCharges.TabIndex = COLCGSTRATE
        Me.TBOTherCharges.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBCGST
        '
        Me.TBCGST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBCGST.DecLen = CType(0, Short)
        Me.TBCGST.Location = New System.Drawing.Point(176, 544)
        Me.TBCGST.Name = "TBCGST"
        Me.TBCGST.NumOnly = JalroDex.TBNUmber.Numonly1.Yes
        Me.TBCGST.Onchanged = False
        Me.TBCGST.ReadOnly = True
        Me.TBCGST.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCGST.Size = New System.Drawing.Size(150, COLSTRATE1)
        Me.TBCGST.TabIndex = COLDAMT
        Me.TBCGST.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBAmount
        '
        Me.TBAmount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBAmount.DecLen = CType(0, Short)
        Me.TBAmount.Location = New System.Drawing.Point(176, 517)
        Me.TBAmount.Name = "TBAmount"
        Me.TBAmount.NumOnly = JalroDex.TBNUmber.Numonly1.Yes
        Me.TBAmount.Onchanged = False
        Me.TBAmount.ReadOnly = True
        Me.TBAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAmount.Size = New System.Drawing.Size(150, COLSTRATE1)
        Me.TBAmount.TabIndex = 9
        Me.TBAmount.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBInvoice
        '
        Me.TBInvoice.DecLen = CType(0, Short)
        Me.TBInvoice.Location = New System.Drawing.Point(328, 70)
        Me.TBInvoice.Name = "TBInvoice"
        Me.TBInvoice.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBInvoice.Onchanged = False
        Me.TBInvoice.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBInvoice.Size = New System.Drawing.Size(128, COLSTRATE1)
        Me.TBInvoice.TabIndex = 4
        Me.TBInvoice.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'PBList1
        '
        Me.PBList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PBList1.CNSTR = Nothing
        Me.PBList1.DPMember = Nothing
        Me.PBList1.ListItemsCount = COLORGHSN
        Me.PBList1.Location = New System.Drawing.Point(COLTCSAMT, 190)
        Me.PBList1.Name = "PBList1"
        Me.PBList1.SHLSTBOX = False
        Me.PBList1.Size = New System.Drawing.Size(199, COLORGQTY)
        Me.PBList1.SQL = Nothing
        Me.PBList1.TabIndex = 79
        Me.PBList1.VALMember = Nothing
        Me.PBList1.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.CGSTRATE, Me.CGSTAMT, Me.Column14, Me.Column15, Me.Column16, Me.SGSTRATE, Me.SGSTAMT, Me.IGSTRATE, Me.IGSTAMT, Me.Column17, Me.STRATE, Me.SALETAX, Me.CESSRATE, Me.CESSAMT, Me.orgqty, Me.ORGCTRLNO, Me.ORGName, Me.HCTRLNO2, Me.EXCISERATE, Me.EXCISEAMT, Me.TCSRATE, Me.TCSAMT})
        Me.Grid1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Grid1.DecLen = CType(0, Short)
        Me.Grid1.Location = New System.Drawing.Point(7, 96)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.NumOnly = CType(0, Short)
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(1149, 411)
        Me.Grid1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Item Name"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 250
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
        'CGSTRATE
        '
        Me.CGSTRATE.HeaderText = "CGST RATE"
        Me.CGSTRATE.Name = "CGSTRATE"
        Me.CGSTRATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CGSTRATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CGSTRATE.Width = 70
        '
        'CGSTAMT
        '
        Me.CGSTAMT.HeaderText = "CGST AMT"
        Me.CGSTAMT.Name = "CGSTAMT"
        Me.CGSTAMT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CGSTAMT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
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
        Me.SGSTRATE.HeaderText = "SGST RATE"
        Me.SGSTRATE.Name = "SGSTRATE"
        Me.SGSTRATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SGSTRATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.SGSTRATE.Width = 70
        '
        'SGSTAMT
        '
        Me.SGSTAMT.HeaderText = "SGST AMT"
        Me.SGSTAMT.Name = "SGSTAMT"
        Me.SGSTAMT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SGSTAMT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'IGSTRATE
        '
        Me.IGSTRATE.HeaderText = "IGST RATE"
        Me.IGSTRATE.Name = "IGSTRATE"
        Me.IGSTRATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IGSTRATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IGSTRATE.Width = 70
        '
        'IGSTAMT
        '
        Me.IGSTAMT.HeaderText = "IGST AMT"
        Me.IGSTAMT.Name = "IGSTAMT"
        Me.IGSTAMT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IGSTAMT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IGSTAMT.Width = 70
        '
        'Column17
        '
        Me.Column17.HeaderText = "Column17"
        Me.Column17.Name = "Column17"
        Me.Column17.Visible = False
        '
        'STRATE
        '
        Me.STRATE.HeaderText = "VAT.RATE"
        Me.STRATE.Name = "STRATE"
        Me.STRATE.Width = 60
        '
        'SALETAX
        '
        Me.SALETAX.HeaderText = "VAT AMT"
        Me.SALETAX.Name = "SALETAX"
        Me.SALETAX.Width = 70
        '
        'CESSRATE
        '
        Me.CESSRATE.HeaderText = "CESSRATE"
        Me.CESSRATE.Name = "CESSRATE"
        '
        'CESSAMT
        '
        Me.CESSAMT.HeaderText = "CESSAMT"
        Me.CESSAMT.Name = "CESSAMT"
        '
        'orgqty
        '
        Me.orgqty.HeaderText = "ORGQTY"
        Me.orgqty.Name = "orgqty"
        Me.orgqty.Visible = False
        '
        'ORGCTRLNO
        '
        Me.ORGCTRLNO.HeaderText = "ORGCTRLNO"
        Me.ORGCTRLNO.Name = "ORGCTRLNO"
        Me.ORGCTRLNO.Visible = False
        '
        'ORGName
        '
        Me.ORGName.HeaderText = "ORGName"
        Me.ORGName.Name = "ORGName"
        Me.ORGName.Visible = False
        '
        'HCTRLNO2
        '
        Me.HCTRLNO2.HeaderText = "HCTRLNO2"
        Me.HCTRLNO2.Name = "HCTRLNO2"
        Me.HCTRLNO2.Visible = False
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
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteTheSelectedRowsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(216, COLORGCTRLNO)
        '
        'DeleteTheSelectedRowsToolStripMenuItem
        '
        Me.DeleteTheSelectedRowsToolStripMenuItem.Name = "DeleteTheSelectedRowsToolStripMenuItem"
        Me.DeleteTheSelectedRowsToolStripMenuItem.Size = New System.Drawing.Size(215, COLSALETAX)
        Me.DeleteTheSelectedRowsToolStripMenuItem.Text = "Delete The Selected Row(s)"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = COLLUPERHU
        Me.ListBox1.Location = New System.Drawing.Point(723, 98)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(273, 409)
        Me.ListBox1.TabIndex = 80
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(COLORGCTRLNO, 573)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 16)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "SGST"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSGST
        '
        Me.TBSGST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBSGST.DecLen = CType(0, Short)
        Me.TBSGST.Location = New System.Drawing.Point(176, 571)
        Me.TBSGST.Name = "TBSGST"
        Me.TBSGST.NumOnly = JalroDex.TBNUmber.Numonly1.Yes
        Me.TBSGST.Onchanged = False
        Me.TBSGST.ReadOnly = True
        Me.TBSGST.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSGST.Size = New System.Drawing.Size(150, COLSTRATE1)
        Me.TBSGST.TabIndex = 81
        Me.TBSGST.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(COLORGCTRLNO, 600)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(143, 16)
        Me.Label10.TabIndex = 84
        Me.Label10.Text = "IGST"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBIGST
        '
        Me.TBIGST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBIGST.DecLen = CType(0, Short)
        Me.TBIGST.Location = New System.Drawing.Point(176, 598)
        Me.TBIGST.Name = "TBIGST"
        Me.TBIGST.NumOnly = JalroDex.TBNUmber.Numonly1.Yes
        Me.TBIGST.Onchanged = False
        Me.TBIGST.ReadOnly = True
        Me.TBIGST.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBIGST.Size = New System.Drawing.Size(150, COLSTRATE1)
        Me.TBIGST.TabIndex = 83
        Me.TBIGST.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(332, 514)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(165, 16)
        Me.Label11.TabIndex = 86
        Me.Label11.Text = "Sale TAX (VAT) (for old bills)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSaleTax
        '
        Me.TBSaleTax.DecLen = CType(2, Short)
        Me.TBSaleTax.Location = New System.Drawing.Point(504, 512)
        Me.TBSaleTax.Name = "TBSaleTax"
        Me.TBSaleTax.NumOnly = JalroDex.TBNUmber.Numonly1.Yes
        Me.TBSaleTax.Onchanged = False
        Me.TBSaleTax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSaleTax.Size = New System.Drawing.Size(150, COLSTRATE1)
        Me.TBSaleTax.TabIndex = 85
        Me.TBSaleTax.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'LabelMSG
        '
        Me.LabelMSG.BackColor = System.Drawing.Color.Teal
        Me.LabelMSG.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMSG.ForeColor = System.Drawing.Color.Yellow
        Me.LabelMSG.Location = New System.Drawing.Point(325, 224)
        Me.LabelMSG.Name = "LabelMSG"
        Me.LabelMSG.Size = New System.Drawing.Size(383, 173)
        Me.LabelMSG.TabIndex = 87
        Me.LabelMSG.Text = "Processing...Please Wait"
        Me.LabelMSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(661, 542)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 16)
        Me.Label14.TabIndex = 91
        Me.Label14.Text = "TCS"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBTCS
        '
        Me.TBTCS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBTCS.DecLen = CType(0, Short)
        Me.TBTCS.Location = New System.Drawing.Point(719, 542)
        Me.TBTCS.Name = "TBTCS"
        Me.TBTCS.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTCS.Onchanged = False
        Me.TBTCS.ReadOnly = True
        Me.TBTCS.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCS.Size = New System.Drawing.Size(150, COLSTRATE1)
        Me.TBTCS.TabIndex = 90
        Me.TBTCS.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(660, 510)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 16)
        Me.Label13.TabIndex = 89
        Me.Label13.Text = "EXCISE"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBEXCISE
        '
        Me.TBEXCISE.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBEXCISE.DecLen = CType(0, Short)
        Me.TBEXCISE.Location = New System.Drawing.Point(719, 512)
        Me.TBEXCISE.Name = "TBEXCISE"
        Me.TBEXCISE.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBEXCISE.Onchanged = False
        Me.TBEXCISE.ReadOnly = True
        Me.TBEXCISE.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEXCISE.Size = New System.Drawing.Size(150, COLSTRATE1)
        Me.TBEXCISE.TabIndex = 88
        Me.TBEXCISE.TextCase = JalroDex.TBNUmber.TextCase1.Normal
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
        Me.DataGridViewTextBoxColumn6.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Discount Amt."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 70
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Sale Tax Amount"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 70
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Column14"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Column15"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Column16"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "SGST RATE"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "SGST AMT"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "IGST RATE"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "IGST AMT"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.TBGSIN)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.TBSupplierName)
        Me.GroupBox5.Controls.Add(Me.CBGSTRegistered)
        Me.GroupBox5.Location = New System.Drawing.Point(462, 2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(446, 106)
        Me.GroupBox5.TabIndex = 92
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "CASH Bill - GST ITC Claim"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(COLCGSTRATE, 79)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, COLLUPERHU)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "GSTIN"
        '
        'TBGSIN
        '
        Me.TBGSIN.DecLen = CType(0, Short)
        Me.TBGSIN.Location = New System.Drawing.Point(124, 73)
        Me.TBGSIN.MaxLength = COLLUPERHU
        Me.TBGSIN.Name = "TBGSIN"
        Me.TBGSIN.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBGSIN.Onchanged = False
        Me.TBGSIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSIN.Size = New System.Drawing.Size(276, COLSTRATE1)
        Me.TBGSIN.TabIndex = 3
        Me.TBGSIN.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(COLCGSTRATE, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, COLLUPERHU)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Supplier Name"
        '
        'TBSupplierName
        '
        Me.TBSupplierName.DecLen = CType(0, Short)
        Me.TBSupplierName.Location = New System.Drawing.Point(124, 46)
        Me.TBSupplierName.MaxLength = 50
        Me.TBSupplierName.Name = "TBSupplierName"
        Me.TBSupplierName.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBSupplierName.Onchanged = False
        Me.TBSupplierName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSupplierName.Size = New System.Drawing.Size(276, COLSTRATE1)
        Me.TBSupplierName.TabIndex = 1
        Me.TBSupplierName.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'CBGSTRegistered
        '
        Me.CBGSTRegistered.AutoSize = True
        Me.CBGSTRegistered.Location = New System.Drawing.Point(16, COLORGQTY)
        Me.CBGSTRegistered.Name = "CBGSTRegistered"
        Me.CBGSTRegistered.Size = New System.Drawing.Size(124, COLIGSTAMT)
        Me.CBGSTRegistered.TabIndex = 0
        Me.CBGSTRegistered.Text = "GST Registered ?"
        Me.CBGSTRegistered.UseVisualStyleBackColor = True
        '
        'Frm_StoreEditPurchase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1156, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TBTCS)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TBEXCISE)
        Me.Controls.Add(Me.LabelMSG)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TBSaleTax)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TBIGST)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBSGST)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PBList1)
        Me.Controls.Add(Me.Grid1)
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
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TBInvoice)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.CheckBoxCalculateTax)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_StoreEditPurchase"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Edit - Store Purchase Chalans"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
