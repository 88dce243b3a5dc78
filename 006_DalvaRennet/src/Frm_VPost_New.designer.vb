Partial Class Frm_VPost_New
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_VPost_New))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Grid1 = New JalroDex.MyDGV()
        Me.CRDR = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.actname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Balance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Narration = New JalroDex.NumericDGVColumn()
        Me.Amount = New JalroDex.NumericDGVColumn()
        Me.cgp_actno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.asset = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tdno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.flag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.onac = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.td = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.payee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fdrsno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SELLER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BILLNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BILLDATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTAMT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PERCENTAGE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ACTNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SELLERNAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CASHPURCHASE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GSTIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RTXNNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.already = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteThisRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepeatTheEarlierEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBoxCompany = New System.Windows.Forms.ComboBox()
        Me.ComboBoxFY = New System.Windows.Forms.ComboBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TBSearch = New JalroDex.TBNUmber()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBoxPrintVoucher = New System.Windows.Forms.CheckBox()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TB_MVCHNO = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.ButtonDeactivate = New System.Windows.Forms.Button()
        Me.PbList1 = New JalroDex.PBTBList()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBoxPLTRFR = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LabelWait = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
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
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid1
        '
        Me.Grid1.AccessibleName = "GRID1"
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CRDR, Me.actname, Me.Balance, Me.Narration, Me.Amount, Me.cgp_actno, Me.asset, Me.tdno, Me.flag, Me.onac, Me.td, Me.payee, Me.fdrsno, Me.SELLER, Me.BILLNO, Me.BILLDATE, Me.TOTAMT, Me.PERCENTAGE, Me.ACTNO, Me.SELLERNAME, Me.CASHPURCHASE, Me.GSTIN, Me.RTXNNO, Me.already})
        Me.Grid1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Grid1.DecLen = CType(0, Short)
        Me.Grid1.Location = New System.Drawing.Point(12, 59)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.NumOnly = CType(0, Short)
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(982, 322)
        Me.Grid1.TabIndex = 0
        '
        'CRDR
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.CRDR.DefaultCellStyle = DataGridViewCellStyle1
        Me.CRDR.FillWeight = 80.0!
        Me.CRDR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CRDR.Frozen = True
        Me.CRDR.HeaderText = "CrDr"
        Me.CRDR.Items.AddRange(New Object() {"Credit", "Debit"})
        Me.CRDR.Name = "CRDR"
        Me.CRDR.ToolTipText = "Press 'D' or 'C' "
        Me.CRDR.Width = 80
        '
        'actname
        '
        Me.actname.Frozen = True
        Me.actname.HeaderText = "actname"
        Me.actname.Name = "actname"
        Me.actname.Width = 200
        '
        'Balance
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Balance.DefaultCellStyle = DataGridViewCellStyle2
        Me.Balance.Frozen = True
        Me.Balance.HeaderText = "Balance"
        Me.Balance.Name = "Balance"
        Me.Balance.ReadOnly = True
        '
        'Narration
        '
        Me.Narration.Frozen = True
        Me.Narration.HeaderText = "Narration"
        Me.Narration.Name = "Narration"
        Me.Narration.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Narration.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Narration.Width = 450
        '
        'Amount
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0.00"
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle3
        Me.Amount.Frozen = True
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        '
        'cgp_actno
        '
        Me.cgp_actno.Frozen = True
        Me.cgp_actno.HeaderText = "cgp_actno"
        Me.cgp_actno.Name = "cgp_actno"
        Me.cgp_actno.Visible = False
        '
        'asset
        '
        Me.asset.Frozen = True
        Me.asset.HeaderText = "asset"
        Me.asset.Name = "asset"
        Me.asset.Visible = False
        '
        'tdno
        '
        Me.tdno.Frozen = True
        Me.tdno.HeaderText = "tdno"
        Me.tdno.Name = "tdno"
        Me.tdno.Visible = False
        '
        'flag
        '
        Me.flag.Frozen = True
        Me.flag.HeaderText = "flag"
        Me.flag.Name = "flag"
        Me.flag.Visible = False
        '
        'onac
        '
        Me.onac.Frozen = True
        Me.onac.HeaderText = "onac"
        Me.onac.Name = "onac"
        Me.onac.Visible = False
        '
        'td
        '
        Me.td.Frozen = True
        Me.td.HeaderText = "td"
        Me.td.Name = "td"
        Me.td.Visible = False
        '
        'payee
        '
        Me.payee.Frozen = True
        Me.payee.HeaderText = "payee"
        Me.payee.Name = "payee"
        Me.payee.Visible = False
        '
        'fdrsno
        '
        Me.fdrsno.Frozen = True
        Me.fdrsno.HeaderText = "fdrsno"
        Me.fdrsno.Name = "fdrsno"
        Me.fdrsno.Visible = False
        '
        'SELLER
        '
        Me.SELLER.Frozen = True
        Me.SELLER.HeaderText = "SELLER"
        Me.SELLER.Name = "SELLER"
        Me.SELLER.Visible = False
        Me.SELLER.Width = 50
        '
        'BILLNO
        '
        Me.BILLNO.Frozen = True
        Me.BILLNO.HeaderText = "BILLNO"
        Me.BILLNO.Name = "BILLNO"
        Me.BILLNO.Visible = False
        '
        'BILLDATE
        '
        Me.BILLDATE.Frozen = True
        Me.BILLDATE.HeaderText = "BILLDATE"
        Me.BILLDATE.Name = "BILLDATE"
        Me.BILLDATE.Visible = False
        '
        'TOTAMT
        '
        Me.TOTAMT.Frozen = True
        Me.TOTAMT.HeaderText = "TOTAMT"
        Me.TOTAMT.Name = "TOTAMT"
        Me.TOTAMT.Visible = False
        '
        'PERCENTAGE
        '
        Me.PERCENTAGE.Frozen = True
        Me.PERCENTAGE.HeaderText = "PERCENTAGE"
        Me.PERCENTAGE.Name = "PERCENTAGE"
        Me.PERCENTAGE.Visible = False
        '
        'ACTNO
        '
        Me.ACTNO.Frozen = True
        Me.ACTNO.HeaderText = "ACTNO"
        Me.ACTNO.Name = "ACTNO"
        Me.ACTNO.Visible = False
        '
        'SELLERNAME
        '
        Me.SELLERNAME.Frozen = True
        Me.SELLERNAME.HeaderText = "SELLERNAME"
        Me.SELLERNAME.Name = "SELLERNAME"
        Me.SELLERNAME.Visible = False
        '
        'CASHPURCHASE
        '
        Me.CASHPURCHASE.HeaderText = "CASHPURCHASE"
        Me.CASHPURCHASE.Name = "CASHPURCHASE"
        Me.CASHPURCHASE.Visible = False
        '
        'GSTIN
        '
        Me.GSTIN.HeaderText = "GSTIN"
        Me.GSTIN.Name = "GSTIN"
        Me.GSTIN.Visible = False
        '
        'RTXNNO
        '
        Me.RTXNNO.HeaderText = "RTXNNO"
        Me.RTXNNO.Name = "RTXNNO"
        Me.RTXNNO.Visible = False
        '
        'already
        '
        Me.already.HeaderText = "already"
        Me.already.Name = "already"
        Me.already.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteThisRowToolStripMenuItem, Me.RepeatTheEarlierEntryToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(240, 48)
        '
        'DeleteThisRowToolStripMenuItem
        '
        Me.DeleteThisRowToolStripMenuItem.Name = "DeleteThisRowToolStripMenuItem"
        Me.DeleteThisRowToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.DeleteThisRowToolStripMenuItem.Text = "Delete This Row"
        '
        'RepeatTheEarlierEntryToolStripMenuItem
        '
        Me.RepeatTheEarlierEntryToolStripMenuItem.Name = "RepeatTheEarlierEntryToolStripMenuItem"
        Me.RepeatTheEarlierEntryToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.RepeatTheEarlierEntryToolStripMenuItem.Text = "Repeat Previous Entry Vouchers"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label12.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(916, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 12)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "F7>"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(781, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 12)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "<F6"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(317, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(207, 12)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Press <F4> To Repeat Previous Narration"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(916, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "<Ctrl+D>"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(271, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "<F3>"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(726, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Txn.Type"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(726, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Txn. Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(916, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "<F10>"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxType
        '
        Me.ComboBoxType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxType.FormattingEnabled = True
        Me.ComboBoxType.Items.AddRange(New Object() {"Payments", "Receipts", "Journal Entries"})
        Me.ComboBoxType.Location = New System.Drawing.Point(803, 35)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(110, 21)
        Me.ComboBoxType.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(611, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(611, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(801, 11)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(112, 20)
        Me.DateTimePicker1.TabIndex = 31
        '
        'ComboBoxCompany
        '
        Me.ComboBoxCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompany.FormattingEnabled = True
        Me.ComboBoxCompany.Location = New System.Drawing.Point(12, 23)
        Me.ComboBoxCompany.Name = "ComboBoxCompany"
        Me.ComboBoxCompany.Size = New System.Drawing.Size(288, 21)
        Me.ComboBoxCompany.TabIndex = 29
        '
        'ComboBoxFY
        '
        Me.ComboBoxFY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxFY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFY.FormattingEnabled = True
        Me.ComboBoxFY.Location = New System.Drawing.Point(306, 23)
        Me.ComboBoxFY.Name = "ComboBoxFY"
        Me.ComboBoxFY.Size = New System.Drawing.Size(218, 21)
        Me.ComboBoxFY.TabIndex = 30
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(163, 517)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(72, 26)
        Me.Button7.TabIndex = 57
        Me.Button7.Text = "PBACC"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TBSearch)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(246, 488)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(646, 132)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'TBSearch
        '
        Me.TBSearch.DecLen = CType(0, Short)
        Me.TBSearch.Location = New System.Drawing.Point(192, 16)
        Me.TBSearch.Name = "TBSearch"
        Me.TBSearch.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBSearch.Onchanged = False
        Me.TBSearch.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSearch.Size = New System.Drawing.Size(199, 20)
        Me.TBSearch.TabIndex = 33
        Me.TBSearch.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(397, 17)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(66, 21)
        Me.Button6.TabIndex = 32
        Me.Button6.Text = "Search"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Location = New System.Drawing.Point(6, 49)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV2.Size = New System.Drawing.Size(628, 71)
        Me.DGV2.TabIndex = 31
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(107, 19)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(61, 17)
        Me.RadioButton2.TabIndex = 30
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Amount"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(67, 17)
        Me.RadioButton1.TabIndex = 29
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Chq. No."
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(12, 481)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(223, 30)
        Me.Button5.TabIndex = 54
        Me.Button5.Text = "Retrieve Saved Entries"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ColumnHeadersVisible = False
        Me.DGV1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DGV1.GridColor = System.Drawing.SystemColors.Control
        Me.DGV1.Location = New System.Drawing.Point(348, 399)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Maroon
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.RowTemplate.Height = 14
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV1.Size = New System.Drawing.Size(272, 132)
        Me.DGV1.TabIndex = 55
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(12, 445)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(223, 30)
        Me.Button4.TabIndex = 53
        Me.Button4.Text = "Save these entries for Recap"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(348, 410)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(244, 118)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'CheckBoxPrintVoucher
        '
        Me.CheckBoxPrintVoucher.AutoSize = True
        Me.CheckBoxPrintVoucher.Location = New System.Drawing.Point(733, 465)
        Me.CheckBoxPrintVoucher.Name = "CheckBoxPrintVoucher"
        Me.CheckBoxPrintVoucher.Size = New System.Drawing.Size(111, 17)
        Me.CheckBoxPrintVoucher.TabIndex = 50
        Me.CheckBoxPrintVoucher.Text = "Print Voucher (F7)"
        Me.CheckBoxPrintVoucher.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(246, 412)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(96, 27)
        Me.ButtonRefresh.TabIndex = 49
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(652, 413)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(21, 27)
        Me.Button2.TabIndex = 48
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(679, 417)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(166, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Voucher Number (If any) (Manual)"
        '
        'TB_MVCHNO
        '
        Me.TB_MVCHNO.DecLen = CType(0, Short)
        Me.TB_MVCHNO.Location = New System.Drawing.Point(783, 436)
        Me.TB_MVCHNO.Name = "TB_MVCHNO"
        Me.TB_MVCHNO.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TB_MVCHNO.Onchanged = False
        Me.TB_MVCHNO.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB_MVCHNO.Size = New System.Drawing.Size(129, 20)
        Me.TB_MVCHNO.TabIndex = 43
        Me.TB_MVCHNO.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 412)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(223, 27)
        Me.Button1.TabIndex = 46
        Me.Button1.Text = "Open New Acount < CTRL + N >"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(918, 542)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(76, 30)
        Me.ButtonSave.TabIndex = 44
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        AddHandler Me.ButtonSave.Click, AddressOf Me.ButtonSave_Click_1
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(918, 578)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(76, 30)
        Me.ButtonExit.TabIndex = 45
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(12, 517)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(72, 26)
        Me.Button8.TabIndex = 60
        Me.Button8.Text = "&Clear All"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'ButtonDeactivate
        '
        Me.ButtonDeactivate.Location = New System.Drawing.Point(85, 517)
        Me.ButtonDeactivate.Name = "ButtonDeactivate"
        Me.ButtonDeactivate.Size = New System.Drawing.Size(77, 26)
        Me.ButtonDeactivate.TabIndex = 61
        Me.ButtonDeactivate.Text = "Deactivate"
        Me.ButtonDeactivate.UseVisualStyleBackColor = True
        '
        'PbList1
        '
        Me.PbList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PbList1.CNSTR = Nothing
        Me.PbList1.DPMember = Nothing
        Me.PbList1.ListItemsCount = 25
        Me.PbList1.Location = New System.Drawing.Point(24, 97)
        Me.PbList1.Name = "PbList1"
        Me.PbList1.SHLSTBOX = True
        Me.PbList1.Size = New System.Drawing.Size(276, 22)
        Me.PbList1.SQL = Nothing
        Me.PbList1.TabIndex = 62
        Me.PbList1.VALMember = Nothing
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(628, 82)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(366, 303)
        Me.ListBox1.TabIndex = 63
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox2.Controls.Add(Me.CheckBoxPLTRFR)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 552)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(223, 56)
        Me.GroupBox2.TabIndex = 64
        Me.GroupBox2.TabStop = False
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(93, 7)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(124, 20)
        Me.DateTimePicker2.TabIndex = 56
        Me.DateTimePicker2.Visible = False
        '
        'CheckBoxPLTRFR
        '
        Me.CheckBoxPLTRFR.AutoSize = True
        Me.CheckBoxPLTRFR.Checked = True
        Me.CheckBoxPLTRFR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxPLTRFR.Location = New System.Drawing.Point(0, 33)
        Me.CheckBoxPLTRFR.Name = "CheckBoxPLTRFR"
        Me.CheckBoxPLTRFR.Size = New System.Drawing.Size(137, 17)
        Me.CheckBoxPLTRFR.TabIndex = 55
        Me.CheckBoxPLTRFR.Text = "Transfer Entire Balance"
        Me.CheckBoxPLTRFR.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(0, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(87, 28)
        Me.Button3.TabIndex = 54
        Me.Button3.Text = "&PL Transfer"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'LabelWait
        '
        Me.LabelWait.BackColor = System.Drawing.Color.SeaGreen
        Me.LabelWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWait.ForeColor = System.Drawing.Color.Yellow
        Me.LabelWait.Location = New System.Drawing.Point(377, 224)
        Me.LabelWait.Name = "LabelWait"
        Me.LabelWait.Size = New System.Drawing.Size(295, 63)
        Me.LabelWait.TabIndex = 65
        Me.LabelWait.Text = "Please Wait......"
        Me.LabelWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelWait.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(261, 451)
        Me.TextBox1.MaxLength = 500
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(30, 102)
        Me.TextBox1.TabIndex = 66
        Me.TextBox1.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(527, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 13)
        Me.Label13.TabIndex = 67
        Me.Label13.Text = "alt+<F6>  for narration"
        Me.Label13.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Cr/Dr"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "actname"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.Frozen = True
        Me.DataGridViewTextBoxColumn3.HeaderText = "Narration"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 500
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.Frozen = True
        Me.DataGridViewTextBoxColumn4.HeaderText = "asset"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.Frozen = True
        Me.DataGridViewTextBoxColumn5.HeaderText = "tdno"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.Frozen = True
        Me.DataGridViewTextBoxColumn6.HeaderText = "flag"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.Frozen = True
        Me.DataGridViewTextBoxColumn7.HeaderText = "cgp_actno"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.Frozen = True
        Me.DataGridViewTextBoxColumn8.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.Frozen = True
        Me.DataGridViewTextBoxColumn9.HeaderText = "onac"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.Frozen = True
        Me.DataGridViewTextBoxColumn10.HeaderText = "payee"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.Frozen = True
        Me.DataGridViewTextBoxColumn11.HeaderText = "fdrsno"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = 50
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.Frozen = True
        Me.DataGridViewTextBoxColumn12.HeaderText = "BILLNO"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.Frozen = True
        Me.DataGridViewTextBoxColumn13.HeaderText = "BILLDATE"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.Frozen = True
        Me.DataGridViewTextBoxColumn14.HeaderText = "TOTAMT"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.Frozen = True
        Me.DataGridViewTextBoxColumn15.HeaderText = "ACTNO"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.Frozen = True
        Me.DataGridViewTextBoxColumn16.HeaderText = "PERCENTAGE"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.Frozen = True
        Me.DataGridViewTextBoxColumn17.HeaderText = "SELLERNAME"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "CASHPURCHASE"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Visible = False
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "GSTIN"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "RTXNNO"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "already"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'Frm_VPost_New
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Moccasin
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.LabelWait)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PbList1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ButtonDeactivate)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CheckBoxPrintVoucher)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TB_MVCHNO)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.Controls.Add(Me.ComboBoxFY)
        Me.Controls.Add(Me.Grid1)
        Me.KeyPreview = True
        Me.Name = "Frm_VPost_New"
        Me.Text = "Frm_VPost_New"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
