Partial Class Frm_KOT_Final
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_KOT_Final))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ComboBoxCo = New System.Windows.Forms.ComboBox()
        Me.ComboServiceType = New System.Windows.Forms.ComboBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.Chek = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditThisItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteThisItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintThisKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShiftThisItemToOtherTableRoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonDeleteKOT = New System.Windows.Forms.Button()
        Me.ButtonDeleteItems = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Grid3 = New System.Windows.Forms.DataGridView()
        Me.Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Discount = New JalroDex.NumericDGVColumn()
        Me.OutletName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.addcoupon = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Couponamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.couponctr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TPCash = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPRS = New System.Windows.Forms.TabPage()
        Me.LabelCo = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TBGSTINRoom = New JalroDex.TBNUmber()
        Me.CheckBoxFreeFood = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RoomCombo = New System.Windows.Forms.ComboBox()
        Me.TPBR = New System.Windows.Forms.TabPage()
        Me.BillRecText = New JalroDex.TBNUmber()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TPGL = New System.Windows.Forms.TabPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TBGSTINGLAC = New JalroDex.TBNUmber()
        Me.Btn_Refresh = New System.Windows.Forms.Button()
        Me.Btn_New = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GLACCombo = New System.Windows.Forms.ComboBox()
        Me.TPCrCard = New System.Windows.Forms.TabPage()
        Me.CrCardType = New System.Windows.Forms.ComboBox()
        Me.CrCardHolder = New System.Windows.Forms.TextBox()
        Me.CrCardNo = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBComp = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TBCompName = New JalroDex.TBNUmber()
        Me.ButtonHidePanel7 = New System.Windows.Forms.Button()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Btn_Del = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComParty = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.KitPayment1 = New JalroDex.KITPayment()
        Me.TbnUmber1 = New JalroDex.TBNUmber()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ButtonBack = New System.Windows.Forms.Button()
        Me.ButtonGenerate = New System.Windows.Forms.Button()
        Me.RTBClient = New System.Windows.Forms.ListView()
        Me.SNO = New System.Windows.Forms.ColumnHeader()
        Me.ItemName = New System.Windows.Forms.ColumnHeader()
        Me.Quantity = New System.Windows.Forms.ColumnHeader()
        Me.Amount = New System.Windows.Forms.ColumnHeader()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TBPax = New JalroDex.TBNUmber()
        Me.TBTableNo = New JalroDex.TBNUmber()
        Me.NumericDGVColumn1 = New JalroDex.NumericDGVColumn()
        Me.TBPackingChgs = New JalroDex.TBNUmber()
        Me.LabelPkgChgsName = New System.Windows.Forms.Label()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TBGSTINsplit = New JalroDex.TBNUmber()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CBToTable = New System.Windows.Forms.ComboBox()
        Me.CBFromTable = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ButtonShiftRoom = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CBToROOM = New System.Windows.Forms.ComboBox()
        Me.CBFromRoom = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TBGuestName = New JalroDex.TBNUmber()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TPCash.SuspendLayout()
        Me.TPRS.SuspendLayout()
        Me.TPBR.SuspendLayout()
        Me.TPGL.SuspendLayout()
        Me.TPCrCard.SuspendLayout()
        Me.TBComp.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxCo
        '
        Me.ComboBoxCo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxCo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCo.FormattingEnabled = True
        Me.ComboBoxCo.Location = New System.Drawing.Point(769, 25)
        Me.ComboBoxCo.Name = "ComboBoxCo"
        Me.ComboBoxCo.Size = New System.Drawing.Size(235, 23)
        Me.ComboBoxCo.TabIndex = 38
        '
        'ComboServiceType
        '
        Me.ComboServiceType.BackColor = System.Drawing.Color.SpringGreen
        Me.ComboServiceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboServiceType.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboServiceType.FormattingEnabled = True
        Me.ComboServiceType.Items.AddRange(New Object() {"Table Service", "Room Service", "Door Delivery"})
        Me.ComboServiceType.Location = New System.Drawing.Point(61, 25)
        Me.ComboServiceType.Name = "ComboServiceType"
        Me.ComboServiceType.Size = New System.Drawing.Size(229, 24)
        Me.ComboServiceType.TabIndex = 39
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Check})
        Me.Grid1.Location = New System.Drawing.Point(61, 71)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(378, 312)
        Me.Grid1.TabIndex = 40
        '
        'Check
        '
        Me.Check.HeaderText = "Check"
        Me.Check.Name = "Check"
        Me.Check.ReadOnly = True
        Me.Check.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Check.Width = 50
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chek})
        Me.Grid2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Grid2.Location = New System.Drawing.Point(462, 71)
        Me.Grid2.MultiSelect = False
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid2.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grid2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid2.Size = New System.Drawing.Size(378, 312)
        Me.Grid2.TabIndex = 41
        '
        'Chek
        '
        Me.Chek.HeaderText = "Check"
        Me.Chek.Name = "Chek"
        Me.Chek.ReadOnly = True
        Me.Chek.Width = 50
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditThisItemToolStripMenuItem, Me.DeleteThisItemToolStripMenuItem, Me.PrintThisKToolStripMenuItem, Me.ShiftThisItemToOtherTableRoomToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(275, 92)
        '
        'EditThisItemToolStripMenuItem
        '
        Me.EditThisItemToolStripMenuItem.Name = "EditThisItemToolStripMenuItem"
        Me.EditThisItemToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.EditThisItemToolStripMenuItem.Text = "1-Edit This Item"
        '
        'DeleteThisItemToolStripMenuItem
        '
        Me.DeleteThisItemToolStripMenuItem.Name = "DeleteThisItemToolStripMenuItem"
        Me.DeleteThisItemToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.DeleteThisItemToolStripMenuItem.Text = "2-Delete This Item"
        '
        'PrintThisKToolStripMenuItem
        '
        Me.PrintThisKToolStripMenuItem.Name = "PrintThisKToolStripMenuItem"
        Me.PrintThisKToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.PrintThisKToolStripMenuItem.Text = "3-Print This KOT"
        '
        'ShiftThisItemToOtherTableRoomToolStripMenuItem
        '
        Me.ShiftThisItemToOtherTableRoomToolStripMenuItem.Name = "ShiftThisItemToOtherTableRoomToolStripMenuItem"
        Me.ShiftThisItemToOtherTableRoomToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.ShiftThisItemToOtherTableRoomToolStripMenuItem.Text = "4-Shift This Item to Other Table/Room"
        '
        'ButtonDeleteKOT
        '
        Me.ButtonDeleteKOT.Location = New System.Drawing.Point(61, 389)
        Me.ButtonDeleteKOT.Name = "ButtonDeleteKOT"
        Me.ButtonDeleteKOT.Size = New System.Drawing.Size(131, 31)
        Me.ButtonDeleteKOT.TabIndex = 42
        Me.ButtonDeleteKOT.Text = "Delete Selected"
        Me.ButtonDeleteKOT.UseVisualStyleBackColor = True
        '
        'ButtonDeleteItems
        '
        Me.ButtonDeleteItems.Location = New System.Drawing.Point(462, 389)
        Me.ButtonDeleteItems.Name = "ButtonDeleteItems"
        Me.ButtonDeleteItems.Size = New System.Drawing.Size(131, 31)
        Me.ButtonDeleteItems.TabIndex = 43
        Me.ButtonDeleteItems.Text = "Delete Selected"
        Me.ButtonDeleteItems.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(61, 444)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 15)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Enter Table/Guest/Customer No."
        '
        'Grid3
        '
        Me.Grid3.AllowUserToAddRows = False
        Me.Grid3.AllowUserToDeleteRows = False
        Me.Grid3.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Grid3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.Grid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Code, Me.Discount, Me.OutletName, Me.addcoupon, Me.Couponamt, Me.couponctr})
        Me.Grid3.Location = New System.Drawing.Point(462, 444)
        Me.Grid3.MultiSelect = False
        Me.Grid3.Name = "Grid3"
        Me.Grid3.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid3.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.Grid3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid3.Size = New System.Drawing.Size(378, 104)
        Me.Grid3.TabIndex = 46
        '
        'Code
        '
        Me.Code.HeaderText = "Code"
        Me.Code.Name = "Code"
        Me.Code.ReadOnly = True
        Me.Code.Visible = False
        '
        'Discount
        '
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Discount.DefaultCellStyle = DataGridViewCellStyle10
        Me.Discount.HeaderText = "Discount (%)"
        Me.Discount.Name = "Discount"
        Me.Discount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Discount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Discount.ToolTipText = "Enter the Discount in Percentage for this Outlet"
        '
        'OutletName
        '
        Me.OutletName.HeaderText = "Outlet Name"
        Me.OutletName.Name = "OutletName"
        Me.OutletName.ReadOnly = True
        '
        'addcoupon
        '
        Me.addcoupon.HeaderText = "ADD Coupons"
        Me.addcoupon.Name = "addcoupon"
        Me.addcoupon.Text = "Add Coupons"
        Me.addcoupon.UseColumnTextForButtonValue = True
        '
        'Couponamt
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Couponamt.DefaultCellStyle = DataGridViewCellStyle9
        Me.Couponamt.HeaderText = "CouponAmt"
        Me.Couponamt.Name = "Couponamt"
        Me.Couponamt.ReadOnly = True
        Me.Couponamt.Width = 80
        '
        'couponctr
        '
        Me.couponctr.HeaderText = "couponctr"
        Me.couponctr.Name = "couponctr"
        Me.couponctr.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TPCash)
        Me.TabControl1.Controls.Add(Me.TPRS)
        Me.TabControl1.Controls.Add(Me.TPBR)
        Me.TabControl1.Controls.Add(Me.TPGL)
        Me.TabControl1.Controls.Add(Me.TPCrCard)
        Me.TabControl1.Controls.Add(Me.TBComp)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.TabControl1.ItemSize = New System.Drawing.Size(110, 19)
        Me.TabControl1.Location = New System.Drawing.Point(11, 18)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(3, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(350, 230)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 84
        '
        'TPCash
        '
        Me.TPCash.BackgroundImage = CType(resources.GetObject("TPCash.BackgroundImage"), System.Drawing.Image)
        Me.TPCash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPCash.Controls.Add(Me.Label4)
        Me.TPCash.Location = New System.Drawing.Point(4, 42)
        Me.TPCash.Name = "TPCash"
        Me.TPCash.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCash.Size = New System.Drawing.Size(342, 184)
        Me.TPCash.TabIndex = 0
        Me.TPCash.Text = "Cash"
        Me.TPCash.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(138, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 26)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "C a s h"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TPRS
        '
        Me.TPRS.BackgroundImage = CType(resources.GetObject("TPRS.BackgroundImage"), System.Drawing.Image)
        Me.TPRS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPRS.Controls.Add(Me.LabelCo)
        Me.TPRS.Controls.Add(Me.Label20)
        Me.TPRS.Controls.Add(Me.TBGSTINRoom)
        Me.TPRS.Controls.Add(Me.CheckBoxFreeFood)
        Me.TPRS.Controls.Add(Me.Label7)
        Me.TPRS.Controls.Add(Me.Label6)
        Me.TPRS.Controls.Add(Me.RoomCombo)
        Me.TPRS.Location = New System.Drawing.Point(4, 23)
        Me.TPRS.Name = "TPRS"
        Me.TPRS.Padding = New System.Windows.Forms.Padding(3)
        Me.TPRS.Size = New System.Drawing.Size(342, 203)
        Me.TPRS.TabIndex = 1
        Me.TPRS.Text = "Room Service"
        Me.TPRS.UseVisualStyleBackColor = True
        '
        'LabelCo
        '
        Me.LabelCo.AutoSize = True
        Me.LabelCo.ForeColor = System.Drawing.Color.Red
        Me.LabelCo.Location = New System.Drawing.Point(96, 94)
        Me.LabelCo.Name = "LabelCo"
        Me.LabelCo.Size = New System.Drawing.Size(45, 14)
        Me.LabelCo.TabIndex = 14
        Me.LabelCo.Text = "Label22"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(96, 141)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 14)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "GSTIN"
        '
        'TBGSTINRoom
        '
        Me.TBGSTINRoom.DecLen = CType(0, Short)
        Me.TBGSTINRoom.Location = New System.Drawing.Point(147, 138)
        Me.TBGSTINRoom.Name = "TBGSTINRoom"
        Me.TBGSTINRoom.NumOnly = JalroDex.TBNUmber.Numonly1.Alpha_num
        Me.TBGSTINRoom.Onchanged = False
        Me.TBGSTINRoom.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTINRoom.Size = New System.Drawing.Size(123, 20)
        Me.TBGSTINRoom.TabIndex = 12
        Me.TBGSTINRoom.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'CheckBoxFreeFood
        '
        Me.CheckBoxFreeFood.AutoSize = True
        Me.CheckBoxFreeFood.Location = New System.Drawing.Point(97, 111)
        Me.CheckBoxFreeFood.Name = "CheckBoxFreeFood"
        Me.CheckBoxFreeFood.Size = New System.Drawing.Size(151, 18)
        Me.CheckBoxFreeFood.TabIndex = 7
        Me.CheckBoxFreeFood.Text = "Free Food Under Package"
        Me.CheckBoxFreeFood.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(94, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Room Account"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(94, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Label6"
        '
        'RoomCombo
        '
        Me.RoomCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RoomCombo.FormattingEnabled = True
        Me.RoomCombo.Location = New System.Drawing.Point(97, 56)
        Me.RoomCombo.Name = "RoomCombo"
        Me.RoomCombo.Size = New System.Drawing.Size(121, 22)
        Me.RoomCombo.TabIndex = 4
        '
        'TPBR
        '
        Me.TPBR.BackgroundImage = CType(resources.GetObject("TPBR.BackgroundImage"), System.Drawing.Image)
        Me.TPBR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPBR.Controls.Add(Me.BillRecText)
        Me.TPBR.Controls.Add(Me.Label9)
        Me.TPBR.Location = New System.Drawing.Point(4, 23)
        Me.TPBR.Name = "TPBR"
        Me.TPBR.Padding = New System.Windows.Forms.Padding(3)
        Me.TPBR.Size = New System.Drawing.Size(342, 203)
        Me.TPBR.TabIndex = 2
        Me.TPBR.Text = "Bill Receivable"
        Me.TPBR.UseVisualStyleBackColor = True
        '
        'BillRecText
        '
        Me.BillRecText.BackColor = System.Drawing.Color.White
        Me.BillRecText.DecLen = CType(0, Short)
        Me.BillRecText.Location = New System.Drawing.Point(80, 75)
        Me.BillRecText.MaxLength = 50
        Me.BillRecText.Name = "BillRecText"
        Me.BillRecText.NumOnly = JalroDex.TBNUmber.Numonly1.Alpha_num
        Me.BillRecText.Onchanged = False
        Me.BillRecText.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.BillRecText.Size = New System.Drawing.Size(231, 20)
        Me.BillRecText.TabIndex = 35
        Me.BillRecText.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(77, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 14)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Bills Receivable A/C"
        '
        'TPGL
        '
        Me.TPGL.BackgroundImage = CType(resources.GetObject("TPGL.BackgroundImage"), System.Drawing.Image)
        Me.TPGL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPGL.Controls.Add(Me.Label18)
        Me.TPGL.Controls.Add(Me.TBGSTINGLAC)
        Me.TPGL.Controls.Add(Me.Btn_Refresh)
        Me.TPGL.Controls.Add(Me.Btn_New)
        Me.TPGL.Controls.Add(Me.Label8)
        Me.TPGL.Controls.Add(Me.GLACCombo)
        Me.TPGL.Location = New System.Drawing.Point(4, 42)
        Me.TPGL.Name = "TPGL"
        Me.TPGL.Padding = New System.Windows.Forms.Padding(3)
        Me.TPGL.Size = New System.Drawing.Size(342, 184)
        Me.TPGL.TabIndex = 4
        Me.TPGL.Text = "GL A/C"
        Me.TPGL.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(135, 90)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 14)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "GSTIN"
        '
        'TBGSTINGLAC
        '
        Me.TBGSTINGLAC.DecLen = CType(0, Short)
        Me.TBGSTINGLAC.Location = New System.Drawing.Point(186, 87)
        Me.TBGSTINGLAC.Name = "TBGSTINGLAC"
        Me.TBGSTINGLAC.NumOnly = JalroDex.TBNUmber.Numonly1.Alpha_num
        Me.TBGSTINGLAC.Onchanged = False
        Me.TBGSTINGLAC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTINGLAC.Size = New System.Drawing.Size(123, 20)
        Me.TBGSTINGLAC.TabIndex = 10
        Me.TBGSTINGLAC.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'Btn_Refresh
        '
        Me.Btn_Refresh.Location = New System.Drawing.Point(154, 126)
        Me.Btn_Refresh.Name = "Btn_Refresh"
        Me.Btn_Refresh.Size = New System.Drawing.Size(75, 44)
        Me.Btn_Refresh.TabIndex = 9
        Me.Btn_Refresh.Text = "Refresh" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "List" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Btn_Refresh.UseVisualStyleBackColor = True
        '
        'Btn_New
        '
        Me.Btn_New.Location = New System.Drawing.Point(235, 126)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(75, 44)
        Me.Btn_New.TabIndex = 8
        Me.Btn_New.Text = "Open" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "New A/C"
        Me.Btn_New.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(33, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "GL Account"
        '
        'GLACCombo
        '
        Me.GLACCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.GLACCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.GLACCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GLACCombo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GLACCombo.FormattingEnabled = True
        Me.GLACCombo.Location = New System.Drawing.Point(36, 54)
        Me.GLACCombo.Name = "GLACCombo"
        Me.GLACCombo.Size = New System.Drawing.Size(276, 24)
        Me.GLACCombo.TabIndex = 6
        '
        'TPCrCard
        '
        Me.TPCrCard.BackgroundImage = CType(resources.GetObject("TPCrCard.BackgroundImage"), System.Drawing.Image)
        Me.TPCrCard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPCrCard.Controls.Add(Me.CrCardType)
        Me.TPCrCard.Controls.Add(Me.CrCardHolder)
        Me.TPCrCard.Controls.Add(Me.CrCardNo)
        Me.TPCrCard.Controls.Add(Me.Label13)
        Me.TPCrCard.Controls.Add(Me.Label12)
        Me.TPCrCard.Controls.Add(Me.Label11)
        Me.TPCrCard.Controls.Add(Me.Label10)
        Me.TPCrCard.Location = New System.Drawing.Point(4, 42)
        Me.TPCrCard.Name = "TPCrCard"
        Me.TPCrCard.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCrCard.Size = New System.Drawing.Size(342, 184)
        Me.TPCrCard.TabIndex = 3
        Me.TPCrCard.Text = "Cr.Card"
        Me.TPCrCard.UseVisualStyleBackColor = True
        '
        'CrCardType
        '
        Me.CrCardType.FormattingEnabled = True
        Me.CrCardType.Location = New System.Drawing.Point(143, 138)
        Me.CrCardType.Name = "CrCardType"
        Me.CrCardType.Size = New System.Drawing.Size(162, 22)
        Me.CrCardType.TabIndex = 9
        '
        'CrCardHolder
        '
        Me.CrCardHolder.Location = New System.Drawing.Point(143, 100)
        Me.CrCardHolder.Name = "CrCardHolder"
        Me.CrCardHolder.Size = New System.Drawing.Size(162, 20)
        Me.CrCardHolder.TabIndex = 8
        '
        'CrCardNo
        '
        Me.CrCardNo.Location = New System.Drawing.Point(143, 60)
        Me.CrCardNo.Mask = "0000 0000 0000 0000"
        Me.CrCardNo.Name = "CrCardNo"
        Me.CrCardNo.Size = New System.Drawing.Size(162, 20)
        Me.CrCardNo.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(52, 146)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 14)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Card Bank"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(52, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 14)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Card Holder"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(52, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 14)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Card Number"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(37, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 14)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Credit Card"
        '
        'TBComp
        '
        Me.TBComp.BackgroundImage = CType(resources.GetObject("TBComp.BackgroundImage"), System.Drawing.Image)
        Me.TBComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TBComp.Controls.Add(Me.Panel7)
        Me.TBComp.Controls.Add(Me.Button1)
        Me.TBComp.Controls.Add(Me.Btn_Del)
        Me.TBComp.Controls.Add(Me.Label14)
        Me.TBComp.Controls.Add(Me.ComParty)
        Me.TBComp.Location = New System.Drawing.Point(4, 42)
        Me.TBComp.Name = "TBComp"
        Me.TBComp.Padding = New System.Windows.Forms.Padding(3)
        Me.TBComp.Size = New System.Drawing.Size(342, 184)
        Me.TBComp.TabIndex = 5
        Me.TBComp.Text = "Complementary"
        Me.TBComp.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.TBCompName)
        Me.Panel7.Controls.Add(Me.ButtonHidePanel7)
        Me.Panel7.Controls.Add(Me.ButtonAdd)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(3, 138)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(336, 43)
        Me.Panel7.TabIndex = 33
        Me.Panel7.Visible = False
        '
        'TBCompName
        '
        Me.TBCompName.DecLen = CType(0, Short)
        Me.TBCompName.Location = New System.Drawing.Point(20, 10)
        Me.TBCompName.MaxLength = 50
        Me.TBCompName.Name = "TBCompName"
        Me.TBCompName.NumOnly = JalroDex.TBNUmber.Numonly1.Alpha_num
        Me.TBCompName.Onchanged = False
        Me.TBCompName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCompName.Size = New System.Drawing.Size(181, 20)
        Me.TBCompName.TabIndex = 38
        Me.TBCompName.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'ButtonHidePanel7
        '
        Me.ButtonHidePanel7.Location = New System.Drawing.Point(263, 12)
        Me.ButtonHidePanel7.Name = "ButtonHidePanel7"
        Me.ButtonHidePanel7.Size = New System.Drawing.Size(54, 21)
        Me.ButtonHidePanel7.TabIndex = 37
        Me.ButtonHidePanel7.Text = "Hide"
        Me.ButtonHidePanel7.UseVisualStyleBackColor = True
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(205, 12)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(54, 21)
        Me.ButtonAdd.TabIndex = 36
        Me.ButtonAdd.Text = "&Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(130, 109)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "&New"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Btn_Del
        '
        Me.Btn_Del.Location = New System.Drawing.Point(211, 109)
        Me.Btn_Del.Name = "Btn_Del"
        Me.Btn_Del.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Del.TabIndex = 31
        Me.Btn_Del.Text = "&Delete"
        Me.Btn_Del.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 14)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Complementary"
        '
        'ComParty
        '
        Me.ComParty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComParty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComParty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComParty.FormattingEnabled = True
        Me.ComParty.Location = New System.Drawing.Point(20, 38)
        Me.ComParty.Name = "ComParty"
        Me.ComParty.Size = New System.Drawing.Size(266, 22)
        Me.ComParty.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(65, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 15)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Select Pending Type (F3)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(65, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(217, 15)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "Select Outstanding Item for Settlement"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(771, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 15)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = "Select Company"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Ivory
        Me.GroupBox1.Controls.Add(Me.SplitContainer1)
        Me.GroupBox1.Location = New System.Drawing.Point(51, 234)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(862, 75)
        Me.GroupBox1.TabIndex = 89
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Running Order Bill Settlement"
        Me.GroupBox1.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 17)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.OliveDrab
        Me.SplitContainer1.Panel1.Controls.Add(Me.KitPayment1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TbnUmber1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label19)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonBack)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonGenerate)
        Me.SplitContainer1.Size = New System.Drawing.Size(856, 55)
        Me.SplitContainer1.SplitterDistance = 420
        Me.SplitContainer1.TabIndex = 90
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
        Me.KitPayment1.Location = New System.Drawing.Point(12, 45)
        Me.KitPayment1.mAMT = New Decimal(New Integer() {0, 0, 0, 0})
        Me.KitPayment1.Margin = New System.Windows.Forms.Padding(4)
        Me.KitPayment1.mFY = 0
        Me.KitPayment1.mGNO = 0
        Me.KitPayment1.MOP = 0
        Me.KitPayment1.mRNo = 0
        Me.KitPayment1.Name = "KitPayment1"
        Me.KitPayment1.OBJ = Nothing
        Me.KitPayment1.Size = New System.Drawing.Size(399, 257)
        Me.KitPayment1.TabIndex = 87
        Me.KitPayment1.Visible = False
        '
        'TbnUmber1
        '
        Me.TbnUmber1.DecLen = CType(2, Short)
        Me.TbnUmber1.Location = New System.Drawing.Point(288, 23)
        Me.TbnUmber1.Name = "TbnUmber1"
        Me.TbnUmber1.NumOnly = JalroDex.TBNUmber.Numonly1.Num
        Me.TbnUmber1.Onchanged = False
        Me.TbnUmber1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbnUmber1.Size = New System.Drawing.Size(80, 21)
        Me.TbnUmber1.TabIndex = 89
        Me.TbnUmber1.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(169, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(119, 15)
        Me.Label19.TabIndex = 88
        Me.Label19.Text = "Part Payment (if any)"
        '
        'ButtonBack
        '
        Me.ButtonBack.Location = New System.Drawing.Point(168, 254)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(88, 28)
        Me.ButtonBack.TabIndex = 86
        Me.ButtonBack.Text = "&Back"
        Me.ButtonBack.UseVisualStyleBackColor = True
        '
        'ButtonGenerate
        '
        Me.ButtonGenerate.Location = New System.Drawing.Point(262, 254)
        Me.ButtonGenerate.Name = "ButtonGenerate"
        Me.ButtonGenerate.Size = New System.Drawing.Size(94, 28)
        Me.ButtonGenerate.TabIndex = 85
        Me.ButtonGenerate.Text = "&Generate Bill"
        Me.ButtonGenerate.UseVisualStyleBackColor = True
        '
        'RTBClient
        '
        Me.RTBClient.AllowDrop = True
        Me.RTBClient.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SNO, Me.ItemName, Me.Quantity, Me.Amount})
        Me.RTBClient.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.RTBClient.HideSelection = False
        Me.RTBClient.Location = New System.Drawing.Point(180, 4)
        Me.RTBClient.Name = "RTBClient"
        Me.RTBClient.Size = New System.Drawing.Size(102, 44)
        Me.RTBClient.TabIndex = 104
        Me.RTBClient.UseCompatibleStateImageBehavior = False
        Me.RTBClient.View = System.Windows.Forms.View.Details
        '
        'SNO
        '
        Me.SNO.Text = "SNo."
        Me.SNO.Width = 40
        '
        'ItemName
        '
        Me.ItemName.Text = "Item Name"
        Me.ItemName.Width = 300
        '
        'Quantity
        '
        Me.Quantity.Text = "Quantity"
        Me.Quantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Quantity.Width = 75
        '
        'Amount
        '
        Me.Amount.Text = "Amount"
        Me.Amount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Amount.Width = 75
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(850, 378)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 15)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "Enter No. of PAX"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(853, 353)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(132, 19)
        Me.CheckBox1.TabIndex = 94
        Me.CheckBox1.Text = "Do not Print KOT(s)"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'TBPax
        '
        Me.TBPax.BackColor = System.Drawing.Color.White
        Me.TBPax.DecLen = CType(0, Short)
        Me.TBPax.Location = New System.Drawing.Point(853, 396)
        Me.TBPax.MaxLength = 50
        Me.TBPax.Name = "TBPax"
        Me.TBPax.NumOnly = JalroDex.TBNUmber.Numonly1.Num
        Me.TBPax.Onchanged = False
        Me.TBPax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPax.Size = New System.Drawing.Size(60, 21)
        Me.TBPax.TabIndex = 91
        Me.TBPax.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'TBTableNo
        '
        Me.TBTableNo.BackColor = System.Drawing.Color.White
        Me.TBTableNo.DecLen = CType(0, Short)
        Me.TBTableNo.Location = New System.Drawing.Point(147, 462)
        Me.TBTableNo.MaxLength = 50
        Me.TBTableNo.Name = "TBTableNo"
        Me.TBTableNo.NumOnly = JalroDex.TBNUmber.Numonly1.Alpha_num
        Me.TBTableNo.Onchanged = False
        Me.TBTableNo.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTableNo.Size = New System.Drawing.Size(89, 21)
        Me.TBTableNo.TabIndex = 0
        Me.TBTableNo.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'NumericDGVColumn1
        '
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumericDGVColumn1.DefaultCellStyle = DataGridViewCellStyle11
        Me.NumericDGVColumn1.HeaderText = "Discount (%)"
        Me.NumericDGVColumn1.Name = "NumericDGVColumn1"
        Me.NumericDGVColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumericDGVColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.NumericDGVColumn1.ToolTipText = "Enter the Discount in Percentage for this Outlet"
        '
        'TBPackingChgs
        '
        Me.TBPackingChgs.BackColor = System.Drawing.Color.White
        Me.TBPackingChgs.DecLen = CType(2, Short)
        Me.TBPackingChgs.Location = New System.Drawing.Point(853, 438)
        Me.TBPackingChgs.MaxLength = 50
        Me.TBPackingChgs.Name = "TBPackingChgs"
        Me.TBPackingChgs.NumOnly = JalroDex.TBNUmber.Numonly1.Num
        Me.TBPackingChgs.Onchanged = False
        Me.TBPackingChgs.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPackingChgs.Size = New System.Drawing.Size(92, 21)
        Me.TBPackingChgs.TabIndex = 96
        Me.TBPackingChgs.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'LabelPkgChgsName
        '
        Me.LabelPkgChgsName.AutoSize = True
        Me.LabelPkgChgsName.Location = New System.Drawing.Point(850, 420)
        Me.LabelPkgChgsName.Name = "LabelPkgChgsName"
        Me.LabelPkgChgsName.Size = New System.Drawing.Size(102, 15)
        Me.LabelPkgChgsName.TabIndex = 97
        Me.LabelPkgChgsName.Text = "Packing Charges"
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(635, 575)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(119, 46)
        Me.ButtonUpdate.TabIndex = 88
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Image = CType(resources.GetObject("ButtonRefresh.Image"), System.Drawing.Image)
        Me.ButtonRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonRefresh.Location = New System.Drawing.Point(760, 575)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(119, 46)
        Me.ButtonRefresh.TabIndex = 37
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonClose.Location = New System.Drawing.Point(885, 575)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(119, 46)
        Me.ButtonClose.TabIndex = 36
        Me.ButtonClose.Text = "&Exit"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(850, 509)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 15)
        Me.Label21.TabIndex = 99
        Me.Label21.Text = "GSTIN"
        '
        'TBGSTIN
        '
        Me.TBGSTIN.BackColor = System.Drawing.Color.White
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(853, 527)
        Me.TBGSTIN.MaxLength = 15
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.Alpha_num
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(151, 21)
        Me.TBGSTIN.TabIndex = 98
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(690, 557)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(157, 15)
        Me.Label22.TabIndex = 101
        Me.Label22.Text = "GSTIN for Split Bills (if split)"
        '
        'TBGSTINsplit
        '
        Me.TBGSTINsplit.BackColor = System.Drawing.Color.White
        Me.TBGSTINsplit.DecLen = CType(0, Short)
        Me.TBGSTINsplit.Location = New System.Drawing.Point(853, 551)
        Me.TBGSTINsplit.MaxLength = 15
        Me.TBGSTINsplit.Name = "TBGSTINsplit"
        Me.TBGSTINsplit.NumOnly = JalroDex.TBNUmber.Numonly1.Alpha_num
        Me.TBGSTINsplit.Onchanged = False
        Me.TBGSTINsplit.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTINsplit.Size = New System.Drawing.Size(151, 21)
        Me.TBGSTINsplit.TabIndex = 100
        Me.TBGSTINsplit.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Location = New System.Drawing.Point(285, 401)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(154, 188)
        Me.TabControl2.TabIndex = 102
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.CBToTable)
        Me.TabPage1.Controls.Add(Me.CBFromTable)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(146, 160)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Shift Table"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(25, 109)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 26)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Transfer"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(22, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 15)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "To"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 15)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "From"
        '
        'CBToTable
        '
        Me.CBToTable.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBToTable.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBToTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBToTable.FormattingEnabled = True
        Me.CBToTable.Location = New System.Drawing.Point(25, 80)
        Me.CBToTable.Name = "CBToTable"
        Me.CBToTable.Size = New System.Drawing.Size(93, 23)
        Me.CBToTable.TabIndex = 6
        '
        'CBFromTable
        '
        Me.CBFromTable.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBFromTable.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBFromTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBFromTable.FormattingEnabled = True
        Me.CBFromTable.Location = New System.Drawing.Point(6, 36)
        Me.CBFromTable.Name = "CBFromTable"
        Me.CBFromTable.Size = New System.Drawing.Size(93, 23)
        Me.CBFromTable.TabIndex = 5
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ButtonShiftRoom)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.CBToROOM)
        Me.TabPage2.Controls.Add(Me.CBFromRoom)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(146, 160)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Shift Room"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ButtonShiftRoom
        '
        Me.ButtonShiftRoom.Location = New System.Drawing.Point(36, 120)
        Me.ButtonShiftRoom.Name = "ButtonShiftRoom"
        Me.ButtonShiftRoom.Size = New System.Drawing.Size(93, 26)
        Me.ButtonShiftRoom.TabIndex = 14
        Me.ButtonShiftRoom.Text = "Transfer"
        Me.ButtonShiftRoom.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(33, 69)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(20, 15)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "To"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(17, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(36, 15)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "From"
        '
        'CBToROOM
        '
        Me.CBToROOM.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBToROOM.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBToROOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBToROOM.FormattingEnabled = True
        Me.CBToROOM.Location = New System.Drawing.Point(36, 87)
        Me.CBToROOM.Name = "CBToROOM"
        Me.CBToROOM.Size = New System.Drawing.Size(93, 23)
        Me.CBToROOM.TabIndex = 11
        '
        'CBFromRoom
        '
        Me.CBFromRoom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBFromRoom.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBFromRoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBFromRoom.FormattingEnabled = True
        Me.CBFromRoom.Location = New System.Drawing.Point(17, 43)
        Me.CBFromRoom.Name = "CBFromRoom"
        Me.CBFromRoom.Size = New System.Drawing.Size(93, 23)
        Me.CBFromRoom.TabIndex = 10
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(752, 389)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 31)
        Me.Button3.TabIndex = 103
        Me.Button3.Text = "Show Bill"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Outlet Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn3.HeaderText = "CouponAmt"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "couponctr"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(850, 464)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 15)
        Me.Label25.TabIndex = 105
        Me.Label25.Text = "Guest Name"
        '
        'TBGuestName
        '
        Me.TBGuestName.DecLen = CType(0, Short)
        Me.TBGuestName.Location = New System.Drawing.Point(853, 481)
        Me.TBGuestName.MaxLength = 50
        Me.TBGuestName.Name = "TBGuestName"
        Me.TBGuestName.NumOnly = JalroDex.TBNUmber.Numonly1.Alpha_num
        Me.TBGuestName.Onchanged = False
        Me.TBGuestName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGuestName.Size = New System.Drawing.Size(151, 21)
        Me.TBGuestName.TabIndex = 106
        Me.TBGuestName.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase
        '
        'Frm_KOT_Final
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.PeachPuff
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.RTBClient)
        Me.Controls.Add(Me.TBGuestName)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TBGSTINsplit)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TBGSTIN)
        Me.Controls.Add(Me.LabelPkgChgsName)
        Me.Controls.Add(Me.TBPackingChgs)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.TBPax)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Grid3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonDeleteItems)
        Me.Controls.Add(Me.TBTableNo)
        Me.Controls.Add(Me.ButtonDeleteKOT)
        Me.Controls.Add(Me.Grid2)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.ComboServiceType)
        Me.Controls.Add(Me.ComboBoxCo)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.Button3)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_KOT_Final"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "KOT - Running Order Final Bill"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TPCash.ResumeLayout(False)
        Me.TPCash.PerformLayout()
        Me.TPRS.ResumeLayout(False)
        Me.TPRS.PerformLayout()
        Me.TPBR.ResumeLayout(False)
        Me.TPBR.PerformLayout()
        Me.TPGL.ResumeLayout(False)
        Me.TPGL.PerformLayout()
        Me.TPCrCard.ResumeLayout(False)
        Me.TPCrCard.PerformLayout()
        Me.TBComp.ResumeLayout(False)
        Me.TBComp.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
