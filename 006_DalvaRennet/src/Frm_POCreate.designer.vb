Partial Class Frm_POCreate
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_POCreate))
        Me.Buttonclose = New System.Windows.Forms.Button()
        Me.PbCStore = New JalroDex.PBCombobox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PBCSeller = New JalroDex.PBCombobox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PBList1 = New JalroDex.PBTBList()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TBTCS = New JalroDex.TBNUmber()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TBEXCISE = New JalroDex.TBNUmber()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBSaleTax = New JalroDex.TBNUmber()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBIGST = New JalroDex.TBNUmber()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBSGST = New JalroDex.TBNUmber()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.CBPrinter = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBTotalAmount = New JalroDex.TBNUmber()
        Me.TBDiscount = New JalroDex.TBNUmber()
        Me.TBOTherCharges = New JalroDex.TBNUmber()
        Me.TBCGST = New JalroDex.TBNUmber()
        Me.TBAmount = New JalroDex.TBNUmber()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LabelFormat = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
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
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Buttonclose
        '
        Me.Buttonclose.Location = New System.Drawing.Point(873, 546)
        Me.Buttonclose.Name = "Buttonclose"
        Me.Buttonclose.Size = New System.Drawing.Size(92, 40)
        Me.Buttonclose.TabIndex = 0
        Me.Buttonclose.Text = "&Close"
        Me.Buttonclose.UseVisualStyleBackColor = True
        '
        'PbCStore
        '
        Me.PbCStore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PbCStore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PbCStore.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PbCStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PbCStore.FormattingEnabled = True
        Me.PbCStore.Location = New System.Drawing.Point(0, 24)
        Me.PbCStore.Name = "PbCStore"
        Me.PbCStore.Size = New System.Drawing.Size(245, 21)
        Me.PbCStore.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Store"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.hsn, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.SGSTRATE, Me.SGSTAMT, Me.IGSTRATE, Me.IGSTAMT, Me.orghsn, Me.strate, Me.stamt, Me.cessrate, Me.CESSAMT, Me.EXCISERATE, Me.EXCISEAMT, Me.TCSRATE, Me.TCSAMT})
        Me.Grid1.DecLen = CType(0, Short)
        Me.Grid1.Location = New System.Drawing.Point(6, 108)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.NumOnly = CType(0, Short)
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(972, 391)
        Me.Grid1.TabIndex = 53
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
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(4, 76)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(241, 20)
        Me.DateTimePicker1.TabIndex = 54
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Purchase ORder Date"
        '
        'PBCSeller
        '
        Me.PBCSeller.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCSeller.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCSeller.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCSeller.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCSeller.FormattingEnabled = True
        Me.PBCSeller.Location = New System.Drawing.Point(279, 57)
        Me.PBCSeller.Name = "PBCSeller"
        Me.PBCSeller.Size = New System.Drawing.Size(245, 21)
        Me.PBCSeller.TabIndex = 56
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(276, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Seller Name"
        '
        'PBList1
        '
        Me.PBList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PBList1.CNSTR = Nothing
        Me.PBList1.DPMember = Nothing
        Me.PBList1.ListItemsCount = 0
        Me.PBList1.Location = New System.Drawing.Point(16, 230)
        Me.PBList1.Name = "PBList1"
        Me.PBList1.SHLSTBOX = False
        Me.PBList1.Size = New System.Drawing.Size(254, 21)
        Me.PBList1.SQL = Nothing
        Me.PBList1.TabIndex = 58
        Me.PBList1.VALMember = Nothing
        Me.PBList1.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(690, 107)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(250, 368)
        Me.ListBox1.TabIndex = 59
        Me.ListBox1.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label15.Location = New System.Drawing.Point(1, 496)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(138, 13)
        Me.Label15.TabIndex = 96
        Me.Label15.Text = "Press <F3> to goto next line"
        '
        'TBTCS
        '
        Me.TBTCS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBTCS.DecLen = CType(0, Short)
        Me.TBTCS.Location = New System.Drawing.Point(790, 514)
        Me.TBTCS.Name = "TBTCS"
        Me.TBTCS.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBTCS.Onchanged = False
        Me.TBTCS.ReadOnly = True
        Me.TBTCS.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCS.Size = New System.Drawing.Size(150, 20)
        Me.TBTCS.TabIndex = 95
        Me.TBTCS.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(633, 495)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 16)
        Me.Label13.TabIndex = 94
        Me.Label13.Text = "EXCISE"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBEXCISE
        '
        Me.TBEXCISE.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBEXCISE.DecLen = CType(0, Short)
        Me.TBEXCISE.Location = New System.Drawing.Point(636, 514)
        Me.TBEXCISE.Name = "TBEXCISE"
        Me.TBEXCISE.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBEXCISE.Onchanged = False
        Me.TBEXCISE.ReadOnly = True
        Me.TBEXCISE.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEXCISE.Size = New System.Drawing.Size(150, 20)
        Me.TBEXCISE.TabIndex = 93
        Me.TBEXCISE.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(308, 502)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 16)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = "Sale TAX (VAT) for old bills"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSaleTax
        '
        Me.TBSaleTax.DecLen = CType(2, Short)
        Me.TBSaleTax.Location = New System.Drawing.Point(477, 500)
        Me.TBSaleTax.Name = "TBSaleTax"
        Me.TBSaleTax.NumOnly = CType(1, JalroDex.TBNUmber.Numonly1)
        Me.TBSaleTax.Onchanged = False
        Me.TBSaleTax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSaleTax.Size = New System.Drawing.Size(150, 20)
        Me.TBSaleTax.TabIndex = 91
        Me.TBSaleTax.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(90, 598)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 16)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "IGST"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBIGST
        '
        Me.TBIGST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBIGST.DecLen = CType(0, Short)
        Me.TBIGST.Location = New System.Drawing.Point(163, 596)
        Me.TBIGST.Name = "TBIGST"
        Me.TBIGST.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBIGST.Onchanged = False
        Me.TBIGST.ReadOnly = True
        Me.TBIGST.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBIGST.Size = New System.Drawing.Size(150, 20)
        Me.TBIGST.TabIndex = 89
        Me.TBIGST.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(90, 571)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 16)
        Me.Label10.TabIndex = 88
        Me.Label10.Text = "SGST"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSGST
        '
        Me.TBSGST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBSGST.DecLen = CType(0, Short)
        Me.TBSGST.Location = New System.Drawing.Point(163, 569)
        Me.TBSGST.Name = "TBSGST"
        Me.TBSGST.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBSGST.Onchanged = False
        Me.TBSGST.ReadOnly = True
        Me.TBSGST.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSGST.Size = New System.Drawing.Size(150, 20)
        Me.TBSGST.TabIndex = 87
        Me.TBSGST.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(37, 596)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(47, 13)
        Me.LinkLabel2.TabIndex = 86
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Retrieve"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(-3, 596)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(32, 13)
        Me.LinkLabel1.TabIndex = 85
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Save"
        '
        'CBPrinter
        '
        Me.CBPrinter.AutoSize = True
        Me.CBPrinter.BackColor = System.Drawing.Color.Transparent
        Me.CBPrinter.Location = New System.Drawing.Point(636, 572)
        Me.CBPrinter.Name = "CBPrinter"
        Me.CBPrinter.Size = New System.Drawing.Size(119, 17)
        Me.CBPrinter.TabIndex = 84
        Me.CBPrinter.Text = "Print to DMP Printer"
        Me.CBPrinter.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(370, 586)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 16)
        Me.Label9.TabIndex = 81
        Me.Label9.Text = "Total Amount"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(327, 554)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 16)
        Me.Label8.TabIndex = 80
        Me.Label8.Text = "Discount"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(327, 529)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 16)
        Me.Label7.TabIndex = 79
        Me.Label7.Text = "Other Charges"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(89, 545)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 16)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "CGST"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(13, 519)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 16)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "Amount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBTotalAmount
        '
        Me.TBTotalAmount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBTotalAmount.DecLen = CType(0, Short)
        Me.TBTotalAmount.Location = New System.Drawing.Point(476, 581)
        Me.TBTotalAmount.Name = "TBTotalAmount"
        Me.TBTotalAmount.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBTotalAmount.Onchanged = False
        Me.TBTotalAmount.ReadOnly = True
        Me.TBTotalAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTotalAmount.Size = New System.Drawing.Size(150, 20)
        Me.TBTotalAmount.TabIndex = 76
        Me.TBTotalAmount.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'TBDiscount
        '
        Me.TBDiscount.DecLen = CType(2, Short)
        Me.TBDiscount.Location = New System.Drawing.Point(477, 554)
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.NumOnly = CType(1, JalroDex.TBNUmber.Numonly1)
        Me.TBDiscount.Onchanged = False
        Me.TBDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscount.Size = New System.Drawing.Size(150, 20)
        Me.TBDiscount.TabIndex = 75
        Me.TBDiscount.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'TBOTherCharges
        '
        Me.TBOTherCharges.DecLen = CType(2, Short)
        Me.TBOTherCharges.Location = New System.Drawing.Point(477, 527)
        Me.TBOTherCharges.Name = "TBOTherCharges"
        Me.TBOTherCharges.NumOnly = CType(1, JalroDex.TBNUmber.Numonly1)
        Me.TBOTherCharges.Onchanged = False
        Me.TBOTherCharges.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBOTherCharges.Size = New System.Drawing.Size(150, 20)
        Me.TBOTherCharges.TabIndex = 74
        Me.TBOTherCharges.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'TBCGST
        '
        Me.TBCGST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBCGST.DecLen = CType(0, Short)
        Me.TBCGST.Location = New System.Drawing.Point(162, 543)
        Me.TBCGST.Name = "TBCGST"
        Me.TBCGST.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBCGST.Onchanged = False
        Me.TBCGST.ReadOnly = True
        Me.TBCGST.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCGST.Size = New System.Drawing.Size(150, 20)
        Me.TBCGST.TabIndex = 73
        Me.TBCGST.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'TBAmount
        '
        Me.TBAmount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBAmount.DecLen = CType(0, Short)
        Me.TBAmount.Location = New System.Drawing.Point(162, 516)
        Me.TBAmount.Name = "TBAmount"
        Me.TBAmount.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBAmount.Onchanged = False
        Me.TBAmount.ReadOnly = True
        Me.TBAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAmount.Size = New System.Drawing.Size(150, 20)
        Me.TBAmount.TabIndex = 72
        Me.TBAmount.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(775, 545)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(92, 40)
        Me.ButtonUpdate.TabIndex = 71
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.LabelFormat)
        Me.GroupBox4.Location = New System.Drawing.Point(583, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(136, 67)
        Me.GroupBox4.TabIndex = 97
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LU Format"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 21)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(66, 20)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Change"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LabelFormat
        '
        Me.LabelFormat.AutoSize = True
        Me.LabelFormat.Location = New System.Drawing.Point(78, 47)
        Me.LabelFormat.Name = "LabelFormat"
        Me.LabelFormat.Size = New System.Drawing.Size(45, 13)
        Me.LabelFormat.TabIndex = 0
        Me.LabelFormat.Text = "Label13"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(774, 76)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(139, 24)
        Me.Button1.TabIndex = 98
        Me.Button1.Text = "Refresh Item List"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 250
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "HSN"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Current Stock"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Lower Unit"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Higher Unit"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 50
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Previous Rate"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Column14"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Column15"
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
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(732, -4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(252, 77)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Purchare Order Creation"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_POCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 651)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TBTCS)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TBEXCISE)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TBSaleTax)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TBIGST)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TBSGST)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.CBPrinter)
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
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PBList1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PBCSeller)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PbCStore)
        Me.Controls.Add(Me.Buttonclose)
        Me.Name = "Frm_POCreate"
        Me.Text = "Purchase Order Creation"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents components As System.ComponentModel.Container
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
