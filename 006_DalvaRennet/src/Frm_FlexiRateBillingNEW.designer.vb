<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FlexiRateBillingNEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.BtnGenerate = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboPaymentMode = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Panel_Controls = New System.Windows.Forms.Panel
        Me.CheckBoxDiscount = New System.Windows.Forms.CheckBox
        Me.CheckBoxWaiter = New System.Windows.Forms.CheckBox
        Me.CheckBoxKOT = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.PanelFinal = New System.Windows.Forms.Panel
        Me.TBPCAmt = New JalroDex.TBNUmber
        Me.TBPCP = New JalroDex.TBNUmber
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelPackingChgs = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Labelcess2 = New System.Windows.Forms.Label
        Me.Labelcessname2 = New System.Windows.Forms.Label
        Me.Labelcess1 = New System.Windows.Forms.Label
        Me.Labelcessname1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TBDiscount = New JalroDex.TBNUmber
        Me.Label8 = New System.Windows.Forms.Label
        Me.KOTLabel = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.ButtonCoupons = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.LabelST = New System.Windows.Forms.Label
        Me.Labelgst = New System.Windows.Forms.Label
        Me.MEB_Pax = New System.Windows.Forms.MaskedTextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.DiscountText = New System.Windows.Forms.MaskedTextBox
        Me.DiscountLabel = New System.Windows.Forms.Label
        Me.WaiterLabel = New System.Windows.Forms.Label
        Me.WaiterText = New System.Windows.Forms.ComboBox
        Me.KotText = New System.Windows.Forms.MaskedTextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Grid1 = New JalroDex.MyDGV
        Me.PBList1 = New JalroDex.PBTBList
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.TBGSTINsplit = New JalroDex.TBNUmber
        Me.Label29 = New System.Windows.Forms.Label
        Me.TBGSTIN = New JalroDex.TBNUmber
        Me.Label13 = New System.Windows.Forms.Label
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KitPayment1 = New JalroDex.KITPayment
        Me.iname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rate = New JalroDex.NumericDGVColumn
        Me.qty = New JalroDex.NumericDGVColumn
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.str2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.code = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rate1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.amt1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.taxamt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.str1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.disc1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.st1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cess1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sc1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cess2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.taxorgst = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NOTAX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel_Controls.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelFinal.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnGenerate
        '
        Me.BtnGenerate.Location = New System.Drawing.Point(775, 587)
        Me.BtnGenerate.Name = "BtnGenerate"
        Me.BtnGenerate.Size = New System.Drawing.Size(99, 37)
        Me.BtnGenerate.TabIndex = 71
        Me.BtnGenerate.Text = "&Generate"
        Me.BtnGenerate.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(882, 587)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(99, 37)
        Me.Button2.TabIndex = 72
        Me.Button2.Text = "&Exit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label3.Location = New System.Drawing.Point(633, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(387, 32)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Service A - Flexi-Rate Billing"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(853, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 16)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Select The POS (Outlet)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 16)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Select The Mode of Payment"
        '
        'ComboPaymentMode
        '
        Me.ComboPaymentMode.BackColor = System.Drawing.Color.SpringGreen
        Me.ComboPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaymentMode.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboPaymentMode.FormattingEnabled = True
        Me.ComboPaymentMode.Items.AddRange(New Object() {"Cash Payment", "Room Account", "Bill Receivable", "GL Accounts", "Credit Cards", "Complementary"})
        Me.ComboPaymentMode.Location = New System.Drawing.Point(12, 73)
        Me.ComboPaymentMode.Name = "ComboPaymentMode"
        Me.ComboPaymentMode.Size = New System.Drawing.Size(210, 24)
        Me.ComboPaymentMode.TabIndex = 75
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
        Me.ComboBox2.Location = New System.Drawing.Point(712, 54)
        Me.ComboBox2.MaxDropDownItems = 15
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(298, 24)
        Me.ComboBox2.Sorted = True
        Me.ComboBox2.TabIndex = 74
        '
        'Panel_Controls
        '
        Me.Panel_Controls.BackColor = System.Drawing.Color.Goldenrod
        Me.Panel_Controls.Controls.Add(Me.CheckBoxDiscount)
        Me.Panel_Controls.Controls.Add(Me.CheckBoxWaiter)
        Me.Panel_Controls.Controls.Add(Me.CheckBoxKOT)
        Me.Panel_Controls.Location = New System.Drawing.Point(12, 478)
        Me.Panel_Controls.Name = "Panel_Controls"
        Me.Panel_Controls.Size = New System.Drawing.Size(173, 78)
        Me.Panel_Controls.TabIndex = 81
        '
        'CheckBoxDiscount
        '
        Me.CheckBoxDiscount.AutoSize = True
        Me.CheckBoxDiscount.Location = New System.Drawing.Point(19, 46)
        Me.CheckBoxDiscount.Name = "CheckBoxDiscount"
        Me.CheckBoxDiscount.Size = New System.Drawing.Size(132, 20)
        Me.CheckBoxDiscount.TabIndex = 2
        Me.CheckBoxDiscount.Text = "Discount Control"
        Me.CheckBoxDiscount.UseVisualStyleBackColor = True
        '
        'CheckBoxWaiter
        '
        Me.CheckBoxWaiter.AutoSize = True
        Me.CheckBoxWaiter.Location = New System.Drawing.Point(19, 25)
        Me.CheckBoxWaiter.Name = "CheckBoxWaiter"
        Me.CheckBoxWaiter.Size = New System.Drawing.Size(117, 20)
        Me.CheckBoxWaiter.TabIndex = 1
        Me.CheckBoxWaiter.Text = "Waiter Control"
        Me.CheckBoxWaiter.UseVisualStyleBackColor = True
        '
        'CheckBoxKOT
        '
        Me.CheckBoxKOT.AutoSize = True
        Me.CheckBoxKOT.Location = New System.Drawing.Point(19, 5)
        Me.CheckBoxKOT.Name = "CheckBoxKOT"
        Me.CheckBoxKOT.Size = New System.Drawing.Size(106, 20)
        Me.CheckBoxKOT.TabIndex = 0
        Me.CheckBoxKOT.Text = "KOT Control"
        Me.CheckBoxKOT.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(5, 7)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(89, 20)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "Past Date"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Goldenrod
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(335, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 76)
        Me.GroupBox1.TabIndex = 79
        Me.GroupBox1.TabStop = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy  HH:mm tt"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(19, 33)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(187, 23)
        Me.DateTimePicker1.TabIndex = 1
        '
        'PanelFinal
        '
        Me.PanelFinal.BackColor = System.Drawing.Color.DarkKhaki
        Me.PanelFinal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFinal.Controls.Add(Me.TBPCAmt)
        Me.PanelFinal.Controls.Add(Me.TBPCP)
        Me.PanelFinal.Controls.Add(Me.Label5)
        Me.PanelFinal.Controls.Add(Me.LabelPackingChgs)
        Me.PanelFinal.Controls.Add(Me.Label11)
        Me.PanelFinal.Controls.Add(Me.Labelcess2)
        Me.PanelFinal.Controls.Add(Me.Labelcessname2)
        Me.PanelFinal.Controls.Add(Me.Labelcess1)
        Me.PanelFinal.Controls.Add(Me.Labelcessname1)
        Me.PanelFinal.Controls.Add(Me.Button1)
        Me.PanelFinal.Controls.Add(Me.TBDiscount)
        Me.PanelFinal.Controls.Add(Me.Label8)
        Me.PanelFinal.Controls.Add(Me.KOTLabel)
        Me.PanelFinal.Controls.Add(Me.Label35)
        Me.PanelFinal.Controls.Add(Me.ButtonCoupons)
        Me.PanelFinal.Controls.Add(Me.Label34)
        Me.PanelFinal.Controls.Add(Me.LabelST)
        Me.PanelFinal.Controls.Add(Me.Labelgst)
        Me.PanelFinal.Controls.Add(Me.MEB_Pax)
        Me.PanelFinal.Controls.Add(Me.Label27)
        Me.PanelFinal.Controls.Add(Me.DiscountText)
        Me.PanelFinal.Controls.Add(Me.DiscountLabel)
        Me.PanelFinal.Controls.Add(Me.WaiterLabel)
        Me.PanelFinal.Controls.Add(Me.WaiterText)
        Me.PanelFinal.Controls.Add(Me.KotText)
        Me.PanelFinal.Controls.Add(Me.Label26)
        Me.PanelFinal.Controls.Add(Me.Label25)
        Me.PanelFinal.Controls.Add(Me.Label24)
        Me.PanelFinal.Controls.Add(Me.Label23)
        Me.PanelFinal.Controls.Add(Me.Label22)
        Me.PanelFinal.Controls.Add(Me.Label21)
        Me.PanelFinal.Controls.Add(Me.Label20)
        Me.PanelFinal.Controls.Add(Me.Label19)
        Me.PanelFinal.Controls.Add(Me.Label18)
        Me.PanelFinal.Controls.Add(Me.Label17)
        Me.PanelFinal.Controls.Add(Me.Label16)
        Me.PanelFinal.Controls.Add(Me.Label15)
        Me.PanelFinal.Controls.Add(Me.Label7)
        Me.PanelFinal.Controls.Add(Me.Label6)
        Me.PanelFinal.Location = New System.Drawing.Point(579, 79)
        Me.PanelFinal.Name = "PanelFinal"
        Me.PanelFinal.Size = New System.Drawing.Size(425, 293)
        Me.PanelFinal.TabIndex = 87
        '
        'TBPCAmt
        '
        Me.TBPCAmt.DecLen = CType(2, Short)
        Me.TBPCAmt.Location = New System.Drawing.Point(105, 148)
        Me.TBPCAmt.MaxLength = 4
        Me.TBPCAmt.Name = "TBPCAmt"
        Me.TBPCAmt.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBPCAmt.Onchanged = False
        Me.TBPCAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPCAmt.Size = New System.Drawing.Size(61, 23)
        Me.TBPCAmt.TabIndex = 43
        Me.TBPCAmt.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBPCP
        '
        Me.TBPCP.DecLen = CType(2, Short)
        Me.TBPCP.Location = New System.Drawing.Point(23, 149)
        Me.TBPCP.MaxLength = 4
        Me.TBPCP.Name = "TBPCP"
        Me.TBPCP.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBPCP.Onchanged = False
        Me.TBPCP.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPCP.Size = New System.Drawing.Size(61, 23)
        Me.TBPCP.TabIndex = 40
        Me.TBPCP.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 16)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Packing Charges"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPackingChgs
        '
        Me.LabelPackingChgs.Location = New System.Drawing.Point(318, 121)
        Me.LabelPackingChgs.Name = "LabelPackingChgs"
        Me.LabelPackingChgs.Size = New System.Drawing.Size(100, 16)
        Me.LabelPackingChgs.TabIndex = 38
        Me.LabelPackingChgs.Text = "0.00"
        Me.LabelPackingChgs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(198, 121)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(124, 16)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "Packing Charges"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelcess2
        '
        Me.Labelcess2.Location = New System.Drawing.Point(317, 101)
        Me.Labelcess2.Name = "Labelcess2"
        Me.Labelcess2.Size = New System.Drawing.Size(100, 16)
        Me.Labelcess2.TabIndex = 36
        Me.Labelcess2.Text = "0.00"
        Me.Labelcess2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelcessname2
        '
        Me.Labelcessname2.Location = New System.Drawing.Point(198, 101)
        Me.Labelcessname2.Name = "Labelcessname2"
        Me.Labelcessname2.Size = New System.Drawing.Size(124, 16)
        Me.Labelcessname2.TabIndex = 35
        Me.Labelcessname2.Text = "cessname2"
        Me.Labelcessname2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelcess1
        '
        Me.Labelcess1.Location = New System.Drawing.Point(318, 81)
        Me.Labelcess1.Name = "Labelcess1"
        Me.Labelcess1.Size = New System.Drawing.Size(100, 16)
        Me.Labelcess1.TabIndex = 34
        Me.Labelcess1.Text = "0.00"
        Me.Labelcess1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelcessname1
        '
        Me.Labelcessname1.Location = New System.Drawing.Point(198, 81)
        Me.Labelcessname1.Name = "Labelcessname1"
        Me.Labelcessname1.Size = New System.Drawing.Size(124, 16)
        Me.Labelcessname1.TabIndex = 33
        Me.Labelcessname1.Text = "cessname1"
        Me.Labelcessname1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(3, 226)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(142, 24)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "Allow Nett Discount"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TBDiscount
        '
        Me.TBDiscount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscount.DecLen = CType(2, Short)
        Me.TBDiscount.Location = New System.Drawing.Point(322, 227)
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBDiscount.Onchanged = False
        Me.TBDiscount.ReadOnly = True
        Me.TBDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscount.Size = New System.Drawing.Size(94, 23)
        Me.TBDiscount.TabIndex = 31
        Me.TBDiscount.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label8.Location = New System.Drawing.Point(221, 226)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 20)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Nett Discount"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KOTLabel
        '
        Me.KOTLabel.AutoSize = True
        Me.KOTLabel.Location = New System.Drawing.Point(3, 5)
        Me.KOTLabel.Name = "KOTLabel"
        Me.KOTLabel.Size = New System.Drawing.Size(62, 16)
        Me.KOTLabel.TabIndex = 13
        Me.KOTLabel.Text = "KOT No."
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(317, 204)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 16)
        Me.Label35.TabIndex = 25
        Me.Label35.Text = "0.00"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonCoupons
        '
        Me.ButtonCoupons.Location = New System.Drawing.Point(3, 256)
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
        Me.Label34.Location = New System.Drawing.Point(160, 203)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(156, 20)
        Me.Label34.TabIndex = 24
        Me.Label34.Text = "Less Coupon Amount"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelST
        '
        Me.LabelST.Location = New System.Drawing.Point(318, 61)
        Me.LabelST.Name = "LabelST"
        Me.LabelST.Size = New System.Drawing.Size(100, 16)
        Me.LabelST.TabIndex = 22
        Me.LabelST.Text = "0.00"
        Me.LabelST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelgst
        '
        Me.Labelgst.Location = New System.Drawing.Point(198, 61)
        Me.Labelgst.Name = "Labelgst"
        Me.Labelgst.Size = New System.Drawing.Size(124, 16)
        Me.Labelgst.TabIndex = 21
        Me.Labelgst.Text = "Service Tax"
        Me.Labelgst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MEB_Pax
        '
        Me.MEB_Pax.Location = New System.Drawing.Point(71, 85)
        Me.MEB_Pax.Mask = "000"
        Me.MEB_Pax.Name = "MEB_Pax"
        Me.MEB_Pax.Size = New System.Drawing.Size(41, 23)
        Me.MEB_Pax.TabIndex = 20
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(34, 89)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(31, 16)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "Pax"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DiscountText
        '
        Me.DiscountText.Location = New System.Drawing.Point(71, 56)
        Me.DiscountText.Mask = "00.00 %"
        Me.DiscountText.Name = "DiscountText"
        Me.DiscountText.Size = New System.Drawing.Size(66, 23)
        Me.DiscountText.TabIndex = 18
        '
        'DiscountLabel
        '
        Me.DiscountLabel.AutoSize = True
        Me.DiscountLabel.Location = New System.Drawing.Point(2, 59)
        Me.DiscountLabel.Name = "DiscountLabel"
        Me.DiscountLabel.Size = New System.Drawing.Size(63, 16)
        Me.DiscountLabel.TabIndex = 17
        Me.DiscountLabel.Text = "Discount"
        '
        'WaiterLabel
        '
        Me.WaiterLabel.AutoSize = True
        Me.WaiterLabel.Location = New System.Drawing.Point(17, 32)
        Me.WaiterLabel.Name = "WaiterLabel"
        Me.WaiterLabel.Size = New System.Drawing.Size(48, 16)
        Me.WaiterLabel.TabIndex = 16
        Me.WaiterLabel.Text = "Waiter"
        Me.WaiterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WaiterText
        '
        Me.WaiterText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WaiterText.FormattingEnabled = True
        Me.WaiterText.Location = New System.Drawing.Point(71, 26)
        Me.WaiterText.Name = "WaiterText"
        Me.WaiterText.Size = New System.Drawing.Size(121, 24)
        Me.WaiterText.TabIndex = 15
        '
        'KotText
        '
        Me.KotText.Location = New System.Drawing.Point(71, -2)
        Me.KotText.Mask = "00000"
        Me.KotText.Name = "KotText"
        Me.KotText.Size = New System.Drawing.Size(66, 23)
        Me.KotText.TabIndex = 14
        Me.KotText.ValidatingType = GetType(Integer)
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(317, 187)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 16)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "0.00"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(317, 168)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 16)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "0.00"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(317, 148)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 16)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "0.00"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(318, 41)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 16)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "0.00"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(318, 21)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 16)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "0.00"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(318, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 16)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "0.00"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(274, 251)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(144, 33)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "250000.00"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(173, 164)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(145, 16)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Discount && Round Off"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(194, 144)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(124, 16)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Final Total"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(198, 41)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(124, 16)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Service Charges"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(198, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(124, 16)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Tax"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(198, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(124, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Total"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(81, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 16)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Rs"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 16)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "%"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(498, 478)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(68, 32)
        Me.Button4.TabIndex = 90
        Me.Button4.Text = "&Next"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(202, 513)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(164, 34)
        Me.Button3.TabIndex = 89
        Me.Button3.Text = "&Refresh Item List <F6>"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.DarkRed
        Me.Label28.Location = New System.Drawing.Point(199, 474)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(250, 36)
        Me.Label28.TabIndex = 88
        Me.Label28.Text = "Use <Insert Key> to move from this Grid to Next Step"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(120, 24)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(162, 20)
        Me.CheckBox1.TabIndex = 83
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
        Me.Label4.Location = New System.Drawing.Point(12, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 20)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "Rate Type 1"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.iname, Me.Rate, Me.qty, Me.Amount, Me.tax, Me.str2, Me.code, Me.rate1, Me.amt1, Me.taxamt, Me.str1, Me.disc1, Me.st1, Me.cess1, Me.sc1, Me.cess2, Me.taxorgst, Me.NOTAX})
        Me.Grid1.DecLen = CType(0, Short)
        Me.Grid1.Location = New System.Drawing.Point(12, 103)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.NumOnly = CType(0, Short)
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(551, 368)
        Me.Grid1.TabIndex = 86
        '
        'PBList1
        '
        Me.PBList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PBList1.CNSTR = Nothing
        Me.PBList1.DPMember = Nothing
        Me.PBList1.ListItemsCount = 25
        Me.PBList1.Location = New System.Drawing.Point(44, 304)
        Me.PBList1.Margin = New System.Windows.Forms.Padding(3, 14, 3, 14)
        Me.PBList1.Name = "PBList1"
        Me.PBList1.SHLSTBOX = False
        Me.PBList1.Size = New System.Drawing.Size(402, 44)
        Me.PBList1.SQL = Nothing
        Me.PBList1.TabIndex = 91
        Me.PBList1.VALMember = Nothing
        Me.PBList1.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(579, 105)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(286, 372)
        Me.ListBox1.TabIndex = 92
        '
        'TBGSTINsplit
        '
        Me.TBGSTINsplit.DecLen = CType(0, Short)
        Me.TBGSTINsplit.Location = New System.Drawing.Point(434, 555)
        Me.TBGSTINsplit.MaxLength = 15
        Me.TBGSTINsplit.Name = "TBGSTINsplit"
        Me.TBGSTINsplit.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBGSTINsplit.Onchanged = False
        Me.TBGSTINsplit.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTINsplit.Size = New System.Drawing.Size(136, 23)
        Me.TBGSTINsplit.TabIndex = 98
        Me.TBGSTINsplit.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(258, 558)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(171, 16)
        Me.Label29.TabIndex = 97
        Me.Label29.Text = "GSTIN for Split Bill (if any)"
        '
        'TBGSTIN
        '
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(434, 536)
        Me.TBGSTIN.MaxLength = 15
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(136, 23)
        Me.TBGSTIN.TabIndex = 96
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(380, 540)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 16)
        Me.Label13.TabIndex = 95
        Me.Label13.Text = "GSTIN"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 250
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn2.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "tax"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "str2"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "code"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "rate1"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "amt1"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "taxamt"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "str1"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "disc1"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Service Tax"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "CESS"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Service Chgs"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "cess2"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Visible = False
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
        Me.KitPayment1.Location = New System.Drawing.Point(573, 373)
        Me.KitPayment1.mAMT = CType(0, Decimal)
        Me.KitPayment1.Margin = New System.Windows.Forms.Padding(4)
        Me.KitPayment1.mFY = 0
        Me.KitPayment1.mGNO = 0
        Me.KitPayment1.MOP = 0
        Me.KitPayment1.mRNo = 0
        Me.KitPayment1.Name = "KitPayment1"
        Me.KitPayment1.OBJ = Nothing
        Me.KitPayment1.Size = New System.Drawing.Size(436, 207)
        Me.KitPayment1.TabIndex = 99
        '
        'iname
        '
        Me.iname.HeaderText = "Item Name"
        Me.iname.Name = "iname"
        Me.iname.Width = 250
        '
        'Rate
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.Rate.DefaultCellStyle = DataGridViewCellStyle2
        Me.Rate.HeaderText = "Rate"
        Me.Rate.Name = "Rate"
        Me.Rate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Rate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Rate.Width = 80
        '
        'qty
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.qty.DefaultCellStyle = DataGridViewCellStyle3
        Me.qty.HeaderText = "Quantity"
        Me.qty.Name = "qty"
        Me.qty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.qty.Width = 80
        '
        'Amount
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle4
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
        'st1
        '
        Me.st1.HeaderText = "Service Tax"
        Me.st1.Name = "st1"
        '
        'cess1
        '
        Me.cess1.HeaderText = "CESS"
        Me.cess1.Name = "cess1"
        '
        'sc1
        '
        Me.sc1.HeaderText = "Service Chgs"
        Me.sc1.Name = "sc1"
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
        'NOTAX
        '
        Me.NOTAX.HeaderText = "NOTAX"
        Me.NOTAX.Name = "NOTAX"
        Me.NOTAX.ReadOnly = True
        Me.NOTAX.Visible = False
        '
        'Frm_FlexiRateBillingNEW
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.KitPayment1)
        Me.Controls.Add(Me.TBGSTINsplit)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.TBGSTIN)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PBList1)
        Me.Controls.Add(Me.PanelFinal)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Panel_Controls)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboPaymentMode)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.BtnGenerate)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ListBox1)
        Me.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_FlexiRateBillingNEW"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Services ""A"" - flexi Rate Billing"
        Me.Panel_Controls.ResumeLayout(False)
        Me.Panel_Controls.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelFinal.ResumeLayout(False)
        Me.PanelFinal.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
