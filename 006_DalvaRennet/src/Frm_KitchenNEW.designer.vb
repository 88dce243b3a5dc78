<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_KitchenNEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_KitchenNEW))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboPaymentMode = New System.Windows.Forms.ComboBox()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.NumericDGVColumn1 = New JalroDex.NumericDGVColumn()
        Me.PBList1 = New JalroDex.PBTBList()
        Me.Grid1 = New JalroDex.MyDGV()
        Me.iname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qty = New JalroDex.NumericDGVColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.str2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rate1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.taxamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.str1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.disc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ST1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CESS1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cess2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.taxorgst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.notax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelFinal = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LabelNDiscGST = New System.Windows.Forms.Label()
        Me.TBSC = New JalroDex.TBNUmber()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBPCAmt = New JalroDex.TBNUmber()
        Me.TBPCP = New JalroDex.TBNUmber()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LabelPackingChgs = New System.Windows.Forms.Label()
        Me.LabelPKGCHGSName = New System.Windows.Forms.Label()
        Me.Labelcess2 = New System.Windows.Forms.Label()
        Me.Labelcessname2 = New System.Windows.Forms.Label()
        Me.Labelcess1 = New System.Windows.Forms.Label()
        Me.Labelcessname1 = New System.Windows.Forms.Label()
        Me.DiscountText = New JalroDex.TBNUmber()
        Me.KOTText = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TBDiscount = New JalroDex.TBNUmber()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.KOTLabel = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ButtonCoupons = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LabelST = New System.Windows.Forms.Label()
        Me.LabelSTNAME = New System.Windows.Forms.Label()
        Me.MEB_Pax = New System.Windows.Forms.MaskedTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.DiscountLabel = New System.Windows.Forms.Label()
        Me.WaiterLabel = New System.Windows.Forms.Label()
        Me.WaiterText = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LabelWaiterBorder = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel_Controls = New System.Windows.Forms.Panel()
        Me.CheckBoxDiscount = New System.Windows.Forms.CheckBox()
        Me.CheckBoxWaiter = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKOT = New System.Windows.Forms.CheckBox()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.TextBox4 = New JalroDex.TBNUmber()
        Me.BtnGenerate = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBGuestName = New JalroDex.TBNUmber()
        Me.LabelGuestName = New System.Windows.Forms.Label()
        Me.CBGuestName = New System.Windows.Forms.CheckBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.TBGSTINsplit = New JalroDex.TBNUmber()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Labelhelp = New System.Windows.Forms.Label()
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
        Me.KitPayment1 = New JalroDex.KITPayment()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFinal.SuspendLayout()
        Me.Panel_Controls.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(863, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Select The POS (Outlet)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox2
        '
        Me.ComboBox2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox2.BackColor = System.Drawing.Color.Gold
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBox2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ComboBox2.ForeColor = System.Drawing.Color.DarkViolet
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.IntegralHeight = False
        Me.ComboBox2.Location = New System.Drawing.Point(728, 30)
        Me.ComboBox2.MaxDropDownItems = 15
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(256, 24)
        Me.ComboBox2.Sorted = True
        Me.ComboBox2.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(369, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(233, 87)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(5, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(188, 31)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "If you are making for yesterday then do not change the time."
        Me.Label9.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy  HH:mm tt"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(0, 64)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(222, 20)
        Me.DateTimePicker1.TabIndex = 1
        Me.DateTimePicker1.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(6, 41)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "Past Date"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(205, 68)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox1.TabIndex = 37
        Me.CheckBox1.Text = "Select Through Code"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 20)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Rate Type 1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Select The Mode of Payment"
        '
        'ComboPaymentMode
        '
        Me.ComboPaymentMode.BackColor = System.Drawing.Color.SpringGreen
        Me.ComboPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaymentMode.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboPaymentMode.FormattingEnabled = True
        Me.ComboPaymentMode.Items.AddRange(New Object() {"Cash Payment", "Room Account", "Bill Receivable", "GL Accounts", "Credit Cards", "Complementary"})
        Me.ComboPaymentMode.Location = New System.Drawing.Point(15, 62)
        Me.ComboPaymentMode.Name = "ComboPaymentMode"
        Me.ComboPaymentMode.Size = New System.Drawing.Size(181, 24)
        Me.ComboPaymentMode.TabIndex = 34
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(919, 579)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(74, 35)
        Me.ButtonExit.TabIndex = 40
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'NumericDGVColumn1
        '
        Me.NumericDGVColumn1.HeaderText = "Quantity"
        Me.NumericDGVColumn1.Name = "NumericDGVColumn1"
        Me.NumericDGVColumn1.Width = 70
        '
        'PBList1
        '
        Me.PBList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PBList1.CNSTR = Nothing
        Me.PBList1.DPMember = Nothing
        Me.PBList1.ListItemsCount = 25
        Me.PBList1.Location = New System.Drawing.Point(13, 120)
        Me.PBList1.Name = "PBList1"
        Me.PBList1.SHLSTBOX = False
        Me.PBList1.Size = New System.Drawing.Size(252, 20)
        Me.PBList1.SQL = Nothing
        Me.PBList1.TabIndex = 44
        Me.PBList1.VALMember = Nothing
        Me.PBList1.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.iname, Me.Rate, Me.qty, Me.Amount, Me.tax, Me.str2, Me.code, Me.rate1, Me.amt1, Me.taxamt, Me.str1, Me.disc1, Me.ST1, Me.CESS1, Me.SC1, Me.cess2, Me.taxorgst, Me.notax})
        Me.Grid1.DecLen = CType(0, Short)
        Me.Grid1.Location = New System.Drawing.Point(15, 91)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.NumOnly = CType(0, Short)
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(551, 368)
        Me.Grid1.TabIndex = 46
        '
        'iname
        '
        Me.iname.HeaderText = "Item Name"
        Me.iname.Name = "iname"
        Me.iname.Width = 250
        '
        'Rate
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Rate.DefaultCellStyle = DataGridViewCellStyle1
        Me.Rate.HeaderText = "Rate"
        Me.Rate.Name = "Rate"
        Me.Rate.ReadOnly = True
        Me.Rate.Width = 80
        '
        'qty
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.qty.DefaultCellStyle = DataGridViewCellStyle2
        Me.qty.HeaderText = "Quantity"
        Me.qty.Name = "qty"
        Me.qty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.qty.Width = 80
        '
        'Amount
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle3
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        Me.Amount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'tax
        '
        Me.tax.HeaderText = "tax"
        Me.tax.Name = "tax"
        Me.tax.Visible = False
        '
        'str2
        '
        Me.str2.HeaderText = "str2"
        Me.str2.Name = "str2"
        Me.str2.Visible = False
        '
        'code
        '
        Me.code.HeaderText = "code"
        Me.code.Name = "code"
        Me.code.Visible = False
        '
        'rate1
        '
        Me.rate1.HeaderText = "rate1"
        Me.rate1.Name = "rate1"
        Me.rate1.Visible = False
        '
        'amt1
        '
        Me.amt1.HeaderText = "amt1"
        Me.amt1.Name = "amt1"
        Me.amt1.Visible = False
        '
        'taxamt
        '
        Me.taxamt.HeaderText = "taxamt"
        Me.taxamt.Name = "taxamt"
        Me.taxamt.Visible = False
        '
        'str1
        '
        Me.str1.HeaderText = "str1"
        Me.str1.Name = "str1"
        Me.str1.Visible = False
        '
        'disc1
        '
        Me.disc1.HeaderText = "disc1"
        Me.disc1.Name = "disc1"
        Me.disc1.Visible = False
        '
        'ST1
        '
        Me.ST1.HeaderText = "Service Tax"
        Me.ST1.Name = "ST1"
        Me.ST1.Visible = False
        '
        'CESS1
        '
        Me.CESS1.HeaderText = "CESS"
        Me.CESS1.Name = "CESS1"
        Me.CESS1.Visible = False
        '
        'SC1
        '
        Me.SC1.HeaderText = "SC"
        Me.SC1.Name = "SC1"
        Me.SC1.Visible = False
        '
        'cess2
        '
        Me.cess2.HeaderText = "cess2"
        Me.cess2.Name = "cess2"
        Me.cess2.Visible = False
        '
        'taxorgst
        '
        Me.taxorgst.HeaderText = "taxorgst"
        Me.taxorgst.Name = "taxorgst"
        Me.taxorgst.Visible = False
        '
        'notax
        '
        Me.notax.HeaderText = "NOTAX"
        Me.notax.Name = "notax"
        Me.notax.ReadOnly = True
        Me.notax.Visible = False
        '
        'PanelFinal
        '
        Me.PanelFinal.BackColor = System.Drawing.Color.DarkKhaki
        Me.PanelFinal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFinal.Controls.Add(Me.Label32)
        Me.PanelFinal.Controls.Add(Me.LabelNDiscGST)
        Me.PanelFinal.Controls.Add(Me.TBSC)
        Me.PanelFinal.Controls.Add(Me.Label14)
        Me.PanelFinal.Controls.Add(Me.Label12)
        Me.PanelFinal.Controls.Add(Me.TBPCAmt)
        Me.PanelFinal.Controls.Add(Me.TBPCP)
        Me.PanelFinal.Controls.Add(Me.Label11)
        Me.PanelFinal.Controls.Add(Me.Label10)
        Me.PanelFinal.Controls.Add(Me.LabelPackingChgs)
        Me.PanelFinal.Controls.Add(Me.LabelPKGCHGSName)
        Me.PanelFinal.Controls.Add(Me.Labelcess2)
        Me.PanelFinal.Controls.Add(Me.Labelcessname2)
        Me.PanelFinal.Controls.Add(Me.Labelcess1)
        Me.PanelFinal.Controls.Add(Me.Labelcessname1)
        Me.PanelFinal.Controls.Add(Me.DiscountText)
        Me.PanelFinal.Controls.Add(Me.KOTText)
        Me.PanelFinal.Controls.Add(Me.Button1)
        Me.PanelFinal.Controls.Add(Me.TBDiscount)
        Me.PanelFinal.Controls.Add(Me.Label8)
        Me.PanelFinal.Controls.Add(Me.Label6)
        Me.PanelFinal.Controls.Add(Me.KOTLabel)
        Me.PanelFinal.Controls.Add(Me.Label35)
        Me.PanelFinal.Controls.Add(Me.ButtonCoupons)
        Me.PanelFinal.Controls.Add(Me.Label34)
        Me.PanelFinal.Controls.Add(Me.LabelST)
        Me.PanelFinal.Controls.Add(Me.LabelSTNAME)
        Me.PanelFinal.Controls.Add(Me.MEB_Pax)
        Me.PanelFinal.Controls.Add(Me.Label27)
        Me.PanelFinal.Controls.Add(Me.DiscountLabel)
        Me.PanelFinal.Controls.Add(Me.WaiterLabel)
        Me.PanelFinal.Controls.Add(Me.WaiterText)
        Me.PanelFinal.Controls.Add(Me.Label26)
        Me.PanelFinal.Controls.Add(Me.Label25)
        Me.PanelFinal.Controls.Add(Me.Label24)
        Me.PanelFinal.Controls.Add(Me.Label23)
        Me.PanelFinal.Controls.Add(Me.Label22)
        Me.PanelFinal.Controls.Add(Me.Label21)
        Me.PanelFinal.Controls.Add(Me.Label20)
        Me.PanelFinal.Controls.Add(Me.Label19)
        Me.PanelFinal.Controls.Add(Me.Label18)
        Me.PanelFinal.Controls.Add(Me.Label16)
        Me.PanelFinal.Controls.Add(Me.Label15)
        Me.PanelFinal.Controls.Add(Me.LabelWaiterBorder)
        Me.PanelFinal.Controls.Add(Me.Label7)
        Me.PanelFinal.Controls.Add(Me.Label17)
        Me.PanelFinal.Location = New System.Drawing.Point(608, 70)
        Me.PanelFinal.Name = "PanelFinal"
        Me.PanelFinal.Size = New System.Drawing.Size(388, 281)
        Me.PanelFinal.TabIndex = 47
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(147, 239)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(49, 35)
        Me.Label32.TabIndex = 48
        Me.Label32.Text = "Less GST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on Nett " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Discount" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNDiscGST
        '
        Me.LabelNDiscGST.Location = New System.Drawing.Point(198, 242)
        Me.LabelNDiscGST.Name = "LabelNDiscGST"
        Me.LabelNDiscGST.Size = New System.Drawing.Size(41, 16)
        Me.LabelNDiscGST.TabIndex = 47
        Me.LabelNDiscGST.Text = "0.00"
        Me.LabelNDiscGST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSC
        '
        Me.TBSC.DecLen = CType(2, Short)
        Me.TBSC.Location = New System.Drawing.Point(214, 40)
        Me.TBSC.Name = "TBSC"
        Me.TBSC.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBSC.Onchanged = False
        Me.TBSC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSC.Size = New System.Drawing.Size(59, 20)
        Me.TBSC.TabIndex = 46
        Me.TBSC.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(271, 43)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "%"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(85, 139)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 13)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Rs"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBPCAmt
        '
        Me.TBPCAmt.DecLen = CType(2, Short)
        Me.TBPCAmt.Location = New System.Drawing.Point(105, 135)
        Me.TBPCAmt.Name = "TBPCAmt"
        Me.TBPCAmt.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBPCAmt.Onchanged = False
        Me.TBPCAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPCAmt.Size = New System.Drawing.Size(63, 20)
        Me.TBPCAmt.TabIndex = 42
        Me.TBPCAmt.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBPCP
        '
        Me.TBPCP.DecLen = CType(2, Short)
        Me.TBPCP.Location = New System.Drawing.Point(22, 135)
        Me.TBPCP.Name = "TBPCP"
        Me.TBPCP.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBPCP.Onchanged = False
        Me.TBPCP.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPCP.Size = New System.Drawing.Size(63, 20)
        Me.TBPCP.TabIndex = 41
        Me.TBPCP.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 138)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "%"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(39, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 20)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Packing Charges"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelPackingChgs
        '
        Me.LabelPackingChgs.Location = New System.Drawing.Point(283, 122)
        Me.LabelPackingChgs.Name = "LabelPackingChgs"
        Me.LabelPackingChgs.Size = New System.Drawing.Size(100, 16)
        Me.LabelPackingChgs.TabIndex = 38
        Me.LabelPackingChgs.Text = "0.00"
        Me.LabelPackingChgs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPKGCHGSName
        '
        Me.LabelPKGCHGSName.Location = New System.Drawing.Point(161, 118)
        Me.LabelPKGCHGSName.Name = "LabelPKGCHGSName"
        Me.LabelPKGCHGSName.Size = New System.Drawing.Size(115, 20)
        Me.LabelPKGCHGSName.TabIndex = 37
        Me.LabelPKGCHGSName.Text = "Packing Charges"
        Me.LabelPKGCHGSName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelcess2
        '
        Me.Labelcess2.Location = New System.Drawing.Point(282, 103)
        Me.Labelcess2.Name = "Labelcess2"
        Me.Labelcess2.Size = New System.Drawing.Size(100, 16)
        Me.Labelcess2.TabIndex = 36
        Me.Labelcess2.Text = "0.00"
        Me.Labelcess2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelcessname2
        '
        Me.Labelcessname2.Location = New System.Drawing.Point(160, 99)
        Me.Labelcessname2.Name = "Labelcessname2"
        Me.Labelcessname2.Size = New System.Drawing.Size(115, 20)
        Me.Labelcessname2.TabIndex = 35
        Me.Labelcessname2.Text = "cess2"
        Me.Labelcessname2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelcess1
        '
        Me.Labelcess1.Location = New System.Drawing.Point(282, 83)
        Me.Labelcess1.Name = "Labelcess1"
        Me.Labelcess1.Size = New System.Drawing.Size(100, 16)
        Me.Labelcess1.TabIndex = 34
        Me.Labelcess1.Text = "0.00"
        Me.Labelcess1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelcessname1
        '
        Me.Labelcessname1.Location = New System.Drawing.Point(160, 79)
        Me.Labelcessname1.Name = "Labelcessname1"
        Me.Labelcessname1.Size = New System.Drawing.Size(115, 20)
        Me.Labelcessname1.TabIndex = 33
        Me.Labelcessname1.Text = "cess1"
        Me.Labelcessname1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DiscountText
        '
        Me.DiscountText.DecLen = CType(2, Short)
        Me.DiscountText.Location = New System.Drawing.Point(52, 52)
        Me.DiscountText.Name = "DiscountText"
        Me.DiscountText.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.DiscountText.Onchanged = False
        Me.DiscountText.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.DiscountText.Size = New System.Drawing.Size(59, 20)
        Me.DiscountText.TabIndex = 32
        Me.DiscountText.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'KOTText
        '
        Me.KOTText.DecLen = CType(0, Short)
        Me.KOTText.Location = New System.Drawing.Point(52, 2)
        Me.KOTText.Name = "KOTText"
        Me.KOTText.NumOnly = JalroDex.TBNUmber.Numonly1.numeric
        Me.KOTText.Onchanged = False
        Me.KOTText.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.KOTText.Size = New System.Drawing.Size(63, 20)
        Me.KOTText.TabIndex = 30
        Me.KOTText.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(-2, 224)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(142, 20)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Allow Nett Discount"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TBDiscount
        '
        Me.TBDiscount.DecLen = CType(2, Short)
        Me.TBDiscount.Enabled = False
        Me.TBDiscount.Location = New System.Drawing.Point(287, 223)
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.numeric
        Me.TBDiscount.Onchanged = False
        Me.TBDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscount.Size = New System.Drawing.Size(94, 20)
        Me.TBDiscount.TabIndex = 28
        Me.TBDiscount.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label8.Location = New System.Drawing.Point(178, 222)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 20)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Nett Discount"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(259, 183)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 2)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Label6"
        '
        'KOTLabel
        '
        Me.KOTLabel.AutoSize = True
        Me.KOTLabel.Location = New System.Drawing.Point(3, 5)
        Me.KOTLabel.Name = "KOTLabel"
        Me.KOTLabel.Size = New System.Drawing.Size(49, 13)
        Me.KOTLabel.TabIndex = 13
        Me.KOTLabel.Text = "KOT No."
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(282, 201)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 16)
        Me.Label35.TabIndex = 25
        Me.Label35.Text = "0.00"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonCoupons
        '
        Me.ButtonCoupons.Location = New System.Drawing.Point(-2, 244)
        Me.ButtonCoupons.Name = "ButtonCoupons"
        Me.ButtonCoupons.Size = New System.Drawing.Size(142, 30)
        Me.ButtonCoupons.TabIndex = 23
        Me.ButtonCoupons.Text = "Add Coupons (F4)"
        Me.ButtonCoupons.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label34.Location = New System.Drawing.Point(149, 200)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(126, 20)
        Me.Label34.TabIndex = 24
        Me.Label34.Text = "Less Coupon Amount"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelST
        '
        Me.LabelST.Location = New System.Drawing.Point(282, 63)
        Me.LabelST.Name = "LabelST"
        Me.LabelST.Size = New System.Drawing.Size(100, 16)
        Me.LabelST.TabIndex = 22
        Me.LabelST.Text = "0.00"
        Me.LabelST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSTNAME
        '
        Me.LabelSTNAME.Location = New System.Drawing.Point(160, 59)
        Me.LabelSTNAME.Name = "LabelSTNAME"
        Me.LabelSTNAME.Size = New System.Drawing.Size(115, 20)
        Me.LabelSTNAME.TabIndex = 21
        Me.LabelSTNAME.Text = "Service Tax"
        Me.LabelSTNAME.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MEB_Pax
        '
        Me.MEB_Pax.Location = New System.Drawing.Point(52, 78)
        Me.MEB_Pax.Mask = "000"
        Me.MEB_Pax.Name = "MEB_Pax"
        Me.MEB_Pax.Size = New System.Drawing.Size(41, 20)
        Me.MEB_Pax.TabIndex = 20
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(21, 84)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(25, 13)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "Pax"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DiscountLabel
        '
        Me.DiscountLabel.AutoSize = True
        Me.DiscountLabel.Location = New System.Drawing.Point(-3, 56)
        Me.DiscountLabel.Name = "DiscountLabel"
        Me.DiscountLabel.Size = New System.Drawing.Size(49, 13)
        Me.DiscountLabel.TabIndex = 17
        Me.DiscountLabel.Text = "Discount"
        '
        'WaiterLabel
        '
        Me.WaiterLabel.AutoSize = True
        Me.WaiterLabel.Location = New System.Drawing.Point(8, 26)
        Me.WaiterLabel.Name = "WaiterLabel"
        Me.WaiterLabel.Size = New System.Drawing.Size(38, 13)
        Me.WaiterLabel.TabIndex = 16
        Me.WaiterLabel.Text = "Waiter"
        Me.WaiterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WaiterText
        '
        Me.WaiterText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WaiterText.FormattingEnabled = True
        Me.WaiterText.Location = New System.Drawing.Point(51, 25)
        Me.WaiterText.Name = "WaiterText"
        Me.WaiterText.Size = New System.Drawing.Size(104, 21)
        Me.WaiterText.TabIndex = 15
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(282, 187)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 16)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "0.00"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(282, 162)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 16)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "0.00"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(282, 142)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 16)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "0.00"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(282, 43)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 16)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "0.00"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(282, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 16)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "0.00"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(282, 3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 16)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "0.00"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(242, 242)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(144, 33)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "250000.00"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(160, 158)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(115, 20)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Discount && Round Off"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(160, 138)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 20)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Final Total"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(160, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(115, 20)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Tax"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(160, -1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 20)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Total"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelWaiterBorder
        '
        Me.LabelWaiterBorder.BackColor = System.Drawing.Color.Cyan
        Me.LabelWaiterBorder.Location = New System.Drawing.Point(48, 21)
        Me.LabelWaiterBorder.Name = "LabelWaiterBorder"
        Me.LabelWaiterBorder.Size = New System.Drawing.Size(110, 29)
        Me.LabelWaiterBorder.TabIndex = 44
        Me.LabelWaiterBorder.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(109, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "%"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(169, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 20)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "S.CHGS "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(501, 466)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(68, 32)
        Me.Button4.TabIndex = 80
        Me.Button4.Text = "&Next"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(205, 496)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(164, 34)
        Me.Button3.TabIndex = 79
        Me.Button3.Text = "&Refresh Item List <F6>"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.DarkRed
        Me.Label28.Location = New System.Drawing.Point(202, 462)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(250, 36)
        Me.Label28.TabIndex = 78
        Me.Label28.Text = "Use <Insert Key> to move from this Grid to Next Step"
        '
        'Panel_Controls
        '
        Me.Panel_Controls.BackColor = System.Drawing.Color.Goldenrod
        Me.Panel_Controls.Controls.Add(Me.CheckBoxDiscount)
        Me.Panel_Controls.Controls.Add(Me.CheckBoxWaiter)
        Me.Panel_Controls.Controls.Add(Me.CheckBoxKOT)
        Me.Panel_Controls.Location = New System.Drawing.Point(18, 466)
        Me.Panel_Controls.Name = "Panel_Controls"
        Me.Panel_Controls.Size = New System.Drawing.Size(181, 63)
        Me.Panel_Controls.TabIndex = 77
        '
        'CheckBoxDiscount
        '
        Me.CheckBoxDiscount.AutoSize = True
        Me.CheckBoxDiscount.Location = New System.Drawing.Point(16, 37)
        Me.CheckBoxDiscount.Name = "CheckBoxDiscount"
        Me.CheckBoxDiscount.Size = New System.Drawing.Size(104, 17)
        Me.CheckBoxDiscount.TabIndex = 2
        Me.CheckBoxDiscount.Text = "Discount Control"
        Me.CheckBoxDiscount.UseVisualStyleBackColor = True
        '
        'CheckBoxWaiter
        '
        Me.CheckBoxWaiter.AutoSize = True
        Me.CheckBoxWaiter.Location = New System.Drawing.Point(16, 20)
        Me.CheckBoxWaiter.Name = "CheckBoxWaiter"
        Me.CheckBoxWaiter.Size = New System.Drawing.Size(93, 17)
        Me.CheckBoxWaiter.TabIndex = 1
        Me.CheckBoxWaiter.Text = "Waiter Control"
        Me.CheckBoxWaiter.UseVisualStyleBackColor = True
        '
        'CheckBoxKOT
        '
        Me.CheckBoxKOT.AutoSize = True
        Me.CheckBoxKOT.Location = New System.Drawing.Point(16, 4)
        Me.CheckBoxKOT.Name = "CheckBoxKOT"
        Me.CheckBoxKOT.Size = New System.Drawing.Size(84, 17)
        Me.CheckBoxKOT.TabIndex = 0
        Me.CheckBoxKOT.Text = "KOT Control"
        Me.CheckBoxKOT.UseVisualStyleBackColor = True
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(570, 91)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(206, 139)
        Me.CheckedListBox1.TabIndex = 81
        Me.CheckedListBox1.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.DecLen = CType(0, Short)
        Me.TextBox4.Location = New System.Drawing.Point(608, 62)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TextBox4.Onchanged = False
        Me.TextBox4.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TextBox4.Size = New System.Drawing.Size(168, 20)
        Me.TextBox4.TabIndex = 82
        Me.TextBox4.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.TextBox4.Visible = False
        '
        'BtnGenerate
        '
        Me.BtnGenerate.Location = New System.Drawing.Point(830, 579)
        Me.BtnGenerate.Name = "BtnGenerate"
        Me.BtnGenerate.Size = New System.Drawing.Size(83, 35)
        Me.BtnGenerate.TabIndex = 83
        Me.BtnGenerate.Text = "&Generate"
        Me.BtnGenerate.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "Label3"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 85
        Me.Label5.Text = "Label5"
        '
        'TBGuestName
        '
        Me.TBGuestName.DecLen = CType(0, Short)
        Me.TBGuestName.Location = New System.Drawing.Point(355, 536)
        Me.TBGuestName.Name = "TBGuestName"
        Me.TBGuestName.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBGuestName.Onchanged = False
        Me.TBGuestName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGuestName.Size = New System.Drawing.Size(211, 20)
        Me.TBGuestName.TabIndex = 86
        Me.TBGuestName.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'LabelGuestName
        '
        Me.LabelGuestName.AutoSize = True
        Me.LabelGuestName.Location = New System.Drawing.Point(283, 539)
        Me.LabelGuestName.Name = "LabelGuestName"
        Me.LabelGuestName.Size = New System.Drawing.Size(66, 13)
        Me.LabelGuestName.TabIndex = 87
        Me.LabelGuestName.Text = "Guest Name"
        '
        'CBGuestName
        '
        Me.CBGuestName.AutoSize = True
        Me.CBGuestName.Location = New System.Drawing.Point(452, 513)
        Me.CBGuestName.Name = "CBGuestName"
        Me.CBGuestName.Size = New System.Drawing.Size(117, 17)
        Me.CBGuestName.TabIndex = 88
        Me.CBGuestName.Text = "Guest Name in Bills"
        Me.CBGuestName.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(581, 89)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(384, 368)
        Me.ListBox1.TabIndex = 90
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(572, 578)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 91
        Me.Label13.Text = "GSTIN/VAT (?)"
        '
        'TBGSTIN
        '
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(661, 575)
        Me.TBGSTIN.MaxLength = 50
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(136, 20)
        Me.TBGSTIN.TabIndex = 92
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBGSTINsplit
        '
        Me.TBGSTINsplit.DecLen = CType(0, Short)
        Me.TBGSTINsplit.Location = New System.Drawing.Point(661, 594)
        Me.TBGSTINsplit.MaxLength = 50
        Me.TBGSTINsplit.Name = "TBGSTINsplit"
        Me.TBGSTINsplit.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBGSTINsplit.Onchanged = False
        Me.TBGSTINsplit.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTINsplit.Size = New System.Drawing.Size(136, 20)
        Me.TBGSTINsplit.TabIndex = 94
        Me.TBGSTINsplit.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(525, 597)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 13)
        Me.Label29.TabIndex = 93
        Me.Label29.Text = "GSTIN for Split Bill (if any)"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Red
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label30.Location = New System.Drawing.Point(797, 575)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(20, 38)
        Me.Label30.TabIndex = 95
        Me.Label30.Text = "?"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Labelhelp
        '
        Me.Labelhelp.BackColor = System.Drawing.Color.Yellow
        Me.Labelhelp.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelhelp.Location = New System.Drawing.Point(323, 366)
        Me.Labelhelp.Name = "Labelhelp"
        Me.Labelhelp.Size = New System.Drawing.Size(224, 247)
        Me.Labelhelp.TabIndex = 96
        Me.Labelhelp.Text = resources.GetString("Labelhelp.Text")
        Me.Labelhelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Labelhelp.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item Rate"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn2.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn3.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "tax"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "str2"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "code"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "rate1"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "amt1"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "taxamt"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "str1"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "disc1"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Service Tax"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "CESS"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "SC"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "cess2"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "taxorgst"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'KitPayment1
        '
        Me.KitPayment1.BTN = Nothing
        Me.KitPayment1.CNSTRKP = Nothing
        Me.KitPayment1.CRName = Nothing
        Me.KitPayment1.CRNum = Nothing
        Me.KitPayment1.CRType = Nothing
        Me.KitPayment1.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KitPayment1.GLACTNO = 0
        Me.KitPayment1.GLForm = Nothing
        Me.KitPayment1.Location = New System.Drawing.Point(581, 358)
        Me.KitPayment1.mAMT = New Decimal(New Integer() {0, 0, 0, 0})
        Me.KitPayment1.Margin = New System.Windows.Forms.Padding(4)
        Me.KitPayment1.mFY = 0
        Me.KitPayment1.mGNO = 0
        Me.KitPayment1.MOP = 0
        Me.KitPayment1.mRNo = 0
        Me.KitPayment1.Name = "KitPayment1"
        Me.KitPayment1.OBJ = Nothing
        Me.KitPayment1.Size = New System.Drawing.Size(414, 210)
        Me.KitPayment1.TabIndex = 97
        '
        'Frm_KitchenNEW
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.ControlBox = False
        Me.Controls.Add(Me.KitPayment1)
        Me.Controls.Add(Me.Labelhelp)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.TBGSTINsplit)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.TBGSTIN)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CBGuestName)
        Me.Controls.Add(Me.LabelGuestName)
        Me.Controls.Add(Me.TBGuestName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnGenerate)
        Me.Controls.Add(Me.PanelFinal)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Panel_Controls)
        Me.Controls.Add(Me.PBList1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboPaymentMode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_KitchenNEW"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "POS - Billing"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFinal.ResumeLayout(False)
        Me.PanelFinal.PerformLayout()
        Me.Panel_Controls.ResumeLayout(False)
        Me.Panel_Controls.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
