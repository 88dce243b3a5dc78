Partial Class Frm_MenuList
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_MenuList))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TPEditItem = New System.Windows.Forms.TabPage()
        Me.ComboBoxsubClass = New JalroDex.PBCombobox(Me.components)
        Me.ComboBoxClass = New JalroDex.PBCombobox(Me.components)
        Me.ComboBoxGrp = New JalroDex.PBCombobox(Me.components)
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBoxUpdateAll = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TBtax = New JalroDex.TBNUmber()
        Me.TBRate2 = New JalroDex.TBNUmber()
        Me.TBRate1 = New JalroDex.TBNUmber()
        Me.TBRate = New JalroDex.TBNUmber()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ButtonUpdate1 = New System.Windows.Forms.Button()
        Me.ButtonUpdate2 = New System.Windows.Forms.Button()
        Me.CheckBoxFlexiRate = New System.Windows.Forms.CheckBox()
        Me.TBName = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxItems = New System.Windows.Forms.ComboBox()
        Me.TPNewItem = New System.Windows.Forms.TabPage()
        Me.ComboBoxSubClass2 = New JalroDex.PBCombobox(Me.components)
        Me.ComboBoxClass2 = New JalroDex.PBCombobox(Me.components)
        Me.ComboBoxGrp2 = New JalroDex.PBCombobox(Me.components)
        Me.CheckBoxTaxORGST = New System.Windows.Forms.CheckBox()
        Me.LabelSelectOutlet = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TBHSN = New JalroDex.TBNUmber()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TBCode = New JalroDex.TBNUmber()
        Me.ButtonUpdate3 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.RGrid1 = New System.Windows.Forms.DataGridView()
        Me.Preference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteThisRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckBoxAddAll = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNewFlexiRate = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBNewTax = New JalroDex.TBNUmber()
        Me.TBNewRate = New JalroDex.TBNUmber()
        Me.TBPreference = New JalroDex.TBNUmber()
        Me.TBName2 = New JalroDex.TBNUmber()
        Me.TPNewGroup = New System.Windows.Forms.TabPage()
        Me.TbnUmber3 = New JalroDex.TBNUmber()
        Me.TbnUmber2 = New JalroDex.TBNUmber()
        Me.TbnUmber1 = New JalroDex.TBNUmber()
        Me.DGVClass2 = New System.Windows.Forms.DataGridView()
        Me.DGVClass = New System.Windows.Forms.DataGridView()
        Me.DGVGroup = New System.Windows.Forms.DataGridView()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TBGroup = New JalroDex.TBNUmber()
        Me.TPBulkAdd = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RB3 = New System.Windows.Forms.RadioButton()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.ComboBoxOutlets3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxOutlets2 = New System.Windows.Forms.ComboBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ComboBoxOutlets1 = New System.Windows.Forms.ComboBox()
        Me.TabPageBulkFromOtherChannel = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CBSourceOutlet = New System.Windows.Forms.ComboBox()
        Me.ButtonPopulate = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CBTargetChannel = New System.Windows.Forms.ComboBox()
        Me.CBSourceChannel = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ComboBoxChannel = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1.SuspendLayout()
        Me.TPEditItem.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TPNewItem.SuspendLayout()
        CType(Me.RGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TPNewGroup.SuspendLayout()
        CType(Me.DGVClass2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TPBulkAdd.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageBulkFromOtherChannel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonClose.Location = New System.Drawing.Point(885, 571)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(119, 46)
        Me.ButtonClose.TabIndex = 92
        Me.ButtonClose.Text = "&Exit"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TPEditItem)
        Me.TabControl1.Controls.Add(Me.TPNewItem)
        Me.TabControl1.Controls.Add(Me.TPNewGroup)
        Me.TabControl1.Controls.Add(Me.TPBulkAdd)
        Me.TabControl1.Controls.Add(Me.TabPageBulkFromOtherChannel)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.ItemSize = New System.Drawing.Size(180, 50)
        Me.TabControl1.Location = New System.Drawing.Point(53, 90)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(910, 463)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 95
        '
        'TPEditItem
        '
        Me.TPEditItem.BackColor = System.Drawing.Color.Khaki
        Me.TPEditItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPEditItem.Controls.Add(Me.ComboBoxsubClass)
        Me.TPEditItem.Controls.Add(Me.ComboBoxClass)
        Me.TPEditItem.Controls.Add(Me.ComboBoxGrp)
        Me.TPEditItem.Controls.Add(Me.Button8)
        Me.TPEditItem.Controls.Add(Me.Button5)
        Me.TPEditItem.Controls.Add(Me.Button4)
        Me.TPEditItem.Controls.Add(Me.ComboBoxOutlet)
        Me.TPEditItem.Controls.Add(Me.Label6)
        Me.TPEditItem.Controls.Add(Me.Label5)
        Me.TPEditItem.Controls.Add(Me.Label4)
        Me.TPEditItem.Controls.Add(Me.Label3)
        Me.TPEditItem.Controls.Add(Me.Panel1)
        Me.TPEditItem.Controls.Add(Me.ButtonUpdate2)
        Me.TPEditItem.Controls.Add(Me.CheckBoxFlexiRate)
        Me.TPEditItem.Controls.Add(Me.TBName)
        Me.TPEditItem.Controls.Add(Me.Label2)
        Me.TPEditItem.Controls.Add(Me.ComboBoxItems)
        Me.TPEditItem.ImageIndex = 0
        Me.TPEditItem.Location = New System.Drawing.Point(4, 54)
        Me.TPEditItem.Name = "TPEditItem"
        Me.TPEditItem.Padding = New System.Windows.Forms.Padding(3)
        Me.TPEditItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPEditItem.Size = New System.Drawing.Size(902, 405)
        Me.TPEditItem.TabIndex = 0
        Me.TPEditItem.Text = "Edit Item (Name/Rate/Group)"
        '
        'ComboBoxsubClass
        '
        Me.ComboBoxsubClass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxsubClass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxsubClass.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxsubClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxsubClass.FormattingEnabled = True
        Me.ComboBoxsubClass.Location = New System.Drawing.Point(484, 116)
        Me.ComboBoxsubClass.Name = "ComboBoxsubClass"
        Me.ComboBoxsubClass.Size = New System.Drawing.Size(233, 22)
        Me.ComboBoxsubClass.TabIndex = 118
        '
        'ComboBoxClass
        '
        Me.ComboBoxClass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxClass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxClass.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxClass.FormattingEnabled = True
        Me.ComboBoxClass.Location = New System.Drawing.Point(484, 84)
        Me.ComboBoxClass.Name = "ComboBoxClass"
        Me.ComboBoxClass.Size = New System.Drawing.Size(233, 22)
        Me.ComboBoxClass.TabIndex = 117
        '
        'ComboBoxGrp
        '
        Me.ComboBoxGrp.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxGrp.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGrp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxGrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGrp.FormattingEnabled = True
        Me.ComboBoxGrp.Location = New System.Drawing.Point(484, 53)
        Me.ComboBoxGrp.Name = "ComboBoxGrp"
        Me.ComboBoxGrp.Size = New System.Drawing.Size(233, 22)
        Me.ComboBoxGrp.TabIndex = 116
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.DarkRed
        Me.Button8.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button8.Location = New System.Drawing.Point(18, 96)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(265, 28)
        Me.Button8.TabIndex = 115
        Me.Button8.Text = "DELETE this item FROM the Selected Outlet Below"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(18, 62)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(265, 28)
        Me.Button5.TabIndex = 114
        Me.Button5.Text = "Enroll this item in all Outlets"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(18, 116)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(265, 28)
        Me.Button4.TabIndex = 113
        Me.Button4.Text = "Enroll this item in the Selected Outlet Below"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxOutlet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(18, 144)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(265, 23)
        Me.ComboBoxOutlet.TabIndex = 112
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(368, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(110, 20)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Sub-Class Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(368, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 110
        Me.Label5.Text = "Class Name"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(368, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Group Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(347, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(131, 20)
        Me.Label3.TabIndex = 108
        Me.Label3.Text = "Item Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkKhaki
        Me.Panel1.Controls.Add(Me.CheckBoxUpdateAll)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.TBtax)
        Me.Panel1.Controls.Add(Me.TBRate2)
        Me.Panel1.Controls.Add(Me.TBRate1)
        Me.Panel1.Controls.Add(Me.TBRate)
        Me.Panel1.Controls.Add(Me.Grid1)
        Me.Panel1.Controls.Add(Me.ButtonUpdate1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 176)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(896, 226)
        Me.Panel1.TabIndex = 107
        '
        'CheckBoxUpdateAll
        '
        Me.CheckBoxUpdateAll.AutoSize = True
        Me.CheckBoxUpdateAll.Location = New System.Drawing.Point(3, 196)
        Me.CheckBoxUpdateAll.Name = "CheckBoxUpdateAll"
        Me.CheckBoxUpdateAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBoxUpdateAll.Size = New System.Drawing.Size(123, 19)
        Me.CheckBoxUpdateAll.TabIndex = 111
        Me.CheckBoxUpdateAll.Text = "Update All Outlets"
        Me.CheckBoxUpdateAll.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Enabled = False
        Me.LinkLabel1.Location = New System.Drawing.Point(606, 196)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(46, 15)
        Me.LinkLabel1.TabIndex = 110
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Cancel"
        '
        'TBtax
        '
        Me.TBtax.DecLen = CType(2, Short)
        Me.TBtax.Enabled = False
        Me.TBtax.Location = New System.Drawing.Point(464, 194)
        Me.TBtax.Name = "TBtax"
        Me.TBtax.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBtax.Onchanged = False
        Me.TBtax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBtax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBtax.Size = New System.Drawing.Size(74, 21)
        Me.TBtax.TabIndex = 109
        Me.TBtax.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'TBRate2
        '
        Me.TBRate2.DecLen = CType(2, Short)
        Me.TBRate2.Enabled = False
        Me.TBRate2.Location = New System.Drawing.Point(384, 193)
        Me.TBRate2.Name = "TBRate2"
        Me.TBRate2.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBRate2.Onchanged = False
        Me.TBRate2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBRate2.Size = New System.Drawing.Size(74, 21)
        Me.TBRate2.TabIndex = 108
        Me.TBRate2.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'TBRate1
        '
        Me.TBRate1.DecLen = CType(2, Short)
        Me.TBRate1.Enabled = False
        Me.TBRate1.Location = New System.Drawing.Point(304, 193)
        Me.TBRate1.Name = "TBRate1"
        Me.TBRate1.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBRate1.Onchanged = False
        Me.TBRate1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBRate1.Size = New System.Drawing.Size(74, 21)
        Me.TBRate1.TabIndex = 107
        Me.TBRate1.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'TBRate
        '
        Me.TBRate.DecLen = CType(2, Short)
        Me.TBRate.Enabled = False
        Me.TBRate.Location = New System.Drawing.Point(224, 193)
        Me.TBRate.Name = "TBRate"
        Me.TBRate.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBRate.Onchanged = False
        Me.TBRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBRate.Size = New System.Drawing.Size(74, 21)
        Me.TBRate.TabIndex = 106
        Me.TBRate.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(4, 7)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(653, 179)
        Me.Grid1.TabIndex = 103
        '
        'ButtonUpdate1
        '
        Me.ButtonUpdate1.Enabled = False
        Me.ButtonUpdate1.Image = CType(resources.GetObject("ButtonUpdate1.Image"), System.Drawing.Image)
        Me.ButtonUpdate1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate1.Location = New System.Drawing.Point(664, 187)
        Me.ButtonUpdate1.Name = "ButtonUpdate1"
        Me.ButtonUpdate1.Size = New System.Drawing.Size(105, 35)
        Me.ButtonUpdate1.TabIndex = 105
        Me.ButtonUpdate1.Text = "&Update"
        Me.ButtonUpdate1.UseVisualStyleBackColor = True
        '
        'ButtonUpdate2
        '
        Me.ButtonUpdate2.Image = CType(resources.GetObject("ButtonUpdate2.Image"), System.Drawing.Image)
        Me.ButtonUpdate2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate2.Location = New System.Drawing.Point(609, 138)
        Me.ButtonUpdate2.Name = "ButtonUpdate2"
        Me.ButtonUpdate2.Size = New System.Drawing.Size(108, 36)
        Me.ButtonUpdate2.TabIndex = 106
        Me.ButtonUpdate2.Text = "&Update"
        Me.ButtonUpdate2.UseVisualStyleBackColor = True
        '
        'CheckBoxFlexiRate
        '
        Me.CheckBoxFlexiRate.AutoSize = True
        Me.CheckBoxFlexiRate.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxFlexiRate.Location = New System.Drawing.Point(484, 148)
        Me.CheckBoxFlexiRate.Name = "CheckBoxFlexiRate"
        Me.CheckBoxFlexiRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBoxFlexiRate.Size = New System.Drawing.Size(108, 19)
        Me.CheckBoxFlexiRate.TabIndex = 104
        Me.CheckBoxFlexiRate.Text = "Flexi-Rate Item"
        Me.CheckBoxFlexiRate.UseVisualStyleBackColor = False
        '
        'TBName
        '
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Location = New System.Drawing.Point(484, 26)
        Me.TBName.MaxLength = 30
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBName.Onchanged = False
        Me.TBName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBName.Size = New System.Drawing.Size(233, 21)
        Me.TBName.TabIndex = 99
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(20, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 15)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "Select the Item for Editing"
        '
        'ComboBoxItems
        '
        Me.ComboBoxItems.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxItems.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxItems.FormattingEnabled = True
        Me.ComboBoxItems.Location = New System.Drawing.Point(20, 21)
        Me.ComboBoxItems.Name = "ComboBoxItems"
        Me.ComboBoxItems.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxItems.Size = New System.Drawing.Size(265, 23)
        Me.ComboBoxItems.TabIndex = 97
        '
        'TPNewItem
        '
        Me.TPNewItem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TPNewItem.Controls.Add(Me.ComboBoxSubClass2)
        Me.TPNewItem.Controls.Add(Me.ComboBoxClass2)
        Me.TPNewItem.Controls.Add(Me.ComboBoxGrp2)
        Me.TPNewItem.Controls.Add(Me.CheckBoxTaxORGST)
        Me.TPNewItem.Controls.Add(Me.LabelSelectOutlet)
        Me.TPNewItem.Controls.Add(Me.ListView1)
        Me.TPNewItem.Controls.Add(Me.Label23)
        Me.TPNewItem.Controls.Add(Me.TBHSN)
        Me.TPNewItem.Controls.Add(Me.Label17)
        Me.TPNewItem.Controls.Add(Me.TBCode)
        Me.TPNewItem.Controls.Add(Me.ButtonUpdate3)
        Me.TPNewItem.Controls.Add(Me.Label13)
        Me.TPNewItem.Controls.Add(Me.Label12)
        Me.TPNewItem.Controls.Add(Me.ButtonAdd)
        Me.TPNewItem.Controls.Add(Me.Label11)
        Me.TPNewItem.Controls.Add(Me.RGrid1)
        Me.TPNewItem.Controls.Add(Me.CheckBoxAddAll)
        Me.TPNewItem.Controls.Add(Me.CheckBoxNewFlexiRate)
        Me.TPNewItem.Controls.Add(Me.Label7)
        Me.TPNewItem.Controls.Add(Me.Label8)
        Me.TPNewItem.Controls.Add(Me.Label9)
        Me.TPNewItem.Controls.Add(Me.Label10)
        Me.TPNewItem.Controls.Add(Me.TBNewTax)
        Me.TPNewItem.Controls.Add(Me.TBNewRate)
        Me.TPNewItem.Controls.Add(Me.TBPreference)
        Me.TPNewItem.Controls.Add(Me.TBName2)
        Me.TPNewItem.ImageIndex = 1
        Me.TPNewItem.Location = New System.Drawing.Point(4, 54)
        Me.TPNewItem.Name = "TPNewItem"
        Me.TPNewItem.Padding = New System.Windows.Forms.Padding(3)
        Me.TPNewItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPNewItem.Size = New System.Drawing.Size(902, 405)
        Me.TPNewItem.TabIndex = 1
        Me.TPNewItem.Text = "Add New Item"
        '
        'ComboBoxSubClass2
        '
        Me.ComboBoxSubClass2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxSubClass2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxSubClass2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxSubClass2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSubClass2.FormattingEnabled = True
        Me.ComboBoxSubClass2.Location = New System.Drawing.Point(203, 188)
        Me.ComboBoxSubClass2.Name = "ComboBoxSubClass2"
        Me.ComboBoxSubClass2.Size = New System.Drawing.Size(233, 22)
        Me.ComboBoxSubClass2.TabIndex = 140
        '
        'ComboBoxClass2
        '
        Me.ComboBoxClass2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxClass2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxClass2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxClass2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxClass2.FormattingEnabled = True
        Me.ComboBoxClass2.Location = New System.Drawing.Point(203, 159)
        Me.ComboBoxClass2.Name = "ComboBoxClass2"
        Me.ComboBoxClass2.Size = New System.Drawing.Size(233, 22)
        Me.ComboBoxClass2.TabIndex = 139
        '
        'ComboBoxGrp2
        '
        Me.ComboBoxGrp2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxGrp2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGrp2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxGrp2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGrp2.FormattingEnabled = True
        Me.ComboBoxGrp2.Location = New System.Drawing.Point(202, 130)
        Me.ComboBoxGrp2.Name = "ComboBoxGrp2"
        Me.ComboBoxGrp2.Size = New System.Drawing.Size(233, 22)
        Me.ComboBoxGrp2.TabIndex = 138
        '
        'CheckBoxTaxORGST
        '
        Me.CheckBoxTaxORGST.AutoSize = True
        Me.CheckBoxTaxORGST.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxTaxORGST.Location = New System.Drawing.Point(319, 251)
        Me.CheckBoxTaxORGST.Name = "CheckBoxTaxORGST"
        Me.CheckBoxTaxORGST.Size = New System.Drawing.Size(116, 19)
        Me.CheckBoxTaxORGST.TabIndex = 137
        Me.CheckBoxTaxORGST.Text = "VAT Eligible Item"
        Me.CheckBoxTaxORGST.UseVisualStyleBackColor = True
        '
        'LabelSelectOutlet
        '
        Me.LabelSelectOutlet.AutoSize = True
        Me.LabelSelectOutlet.Location = New System.Drawing.Point(224, 3)
        Me.LabelSelectOutlet.Name = "LabelSelectOutlet"
        Me.LabelSelectOutlet.Size = New System.Drawing.Size(76, 15)
        Me.LabelSelectOutlet.TabIndex = 136
        Me.LabelSelectOutlet.Text = "Select Outlet"
        Me.LabelSelectOutlet.Visible = False
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(309, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(587, 86)
        Me.ListView1.TabIndex = 135
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        Me.ListView1.Visible = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(469, 256)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(89, 20)
        Me.Label23.TabIndex = 133
        Me.Label23.Text = "HSN Code"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBHSN
        '
        Me.TBHSN.BackColor = System.Drawing.Color.White
        Me.TBHSN.DecLen = CType(0, Short)
        Me.TBHSN.Location = New System.Drawing.Point(465, 279)
        Me.TBHSN.MaxLength = 50
        Me.TBHSN.Name = "TBHSN"
        Me.TBHSN.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBHSN.Onchanged = False
        Me.TBHSN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBHSN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBHSN.Size = New System.Drawing.Size(168, 21)
        Me.TBHSN.TabIndex = 134
        Me.TBHSN.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(137, 270)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(226, 30)
        Me.Label17.TabIndex = 132
        Me.Label17.Text = "Enter desired manual Code for this Item" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Leave blank for Au" & _
            "to Generation)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBCode
        '
        Me.TBCode.DecLen = CType(0, Short)
        Me.TBCode.Location = New System.Drawing.Point(369, 279)
        Me.TBCode.Name = "TBCode"
        Me.TBCode.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBCode.Onchanged = False
        Me.TBCode.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCode.Size = New System.Drawing.Size(73, 21)
        Me.TBCode.TabIndex = 131
        Me.TBCode.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'ButtonUpdate3
        '
        Me.ButtonUpdate3.Image = CType(resources.GetObject("ButtonUpdate3.Image"), System.Drawing.Image)
        Me.ButtonUpdate3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate3.Location = New System.Drawing.Point(658, 271)
        Me.ButtonUpdate3.Name = "ButtonUpdate3"
        Me.ButtonUpdate3.Size = New System.Drawing.Size(108, 36)
        Me.ButtonUpdate3.TabIndex = 130
        Me.ButtonUpdate3.Text = "&Update"
        Me.ButtonUpdate3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(306, 224)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(62, 20)
        Me.Label13.TabIndex = 128
        Me.Label13.Text = "Sales Tax"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(189, 224)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(39, 20)
        Me.Label12.TabIndex = 127
        Me.Label12.Text = "Rate"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(703, 217)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(56, 26)
        Me.ButtonAdd.TabIndex = 125
        Me.ButtonAdd.Text = "&Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(673, 85)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 15)
        Me.Label11.TabIndex = 124
        Me.Label11.Text = "Preference List"
        '
        'RGrid1
        '
        Me.RGrid1.AllowUserToAddRows = False
        Me.RGrid1.AllowUserToResizeColumns = False
        Me.RGrid1.AllowUserToResizeRows = False
        Me.RGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.RGrid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Preference})
        Me.RGrid1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RGrid1.Location = New System.Drawing.Point(465, 103)
        Me.RGrid1.Name = "RGrid1"
        Me.RGrid1.ReadOnly = True
        Me.RGrid1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RGrid1.RowHeadersVisible = False
        Me.RGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RGrid1.Size = New System.Drawing.Size(294, 111)
        Me.RGrid1.TabIndex = 122
        '
        'Preference
        '
        Me.Preference.HeaderText = "Preference"
        Me.Preference.Name = "Preference"
        Me.Preference.ReadOnly = True
        Me.Preference.Width = 250
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteThisRowToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 26)
        '
        'DeleteThisRowToolStripMenuItem
        '
        Me.DeleteThisRowToolStripMenuItem.Name = "DeleteThisRowToolStripMenuItem"
        Me.DeleteThisRowToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.DeleteThisRowToolStripMenuItem.Text = "Delete this Row"
        '
        'CheckBoxAddAll
        '
        Me.CheckBoxAddAll.AutoSize = True
        Me.CheckBoxAddAll.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxAddAll.Checked = True
        Me.CheckBoxAddAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAddAll.Location = New System.Drawing.Point(39, 42)
        Me.CheckBoxAddAll.Name = "CheckBoxAddAll"
        Me.CheckBoxAddAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBoxAddAll.Size = New System.Drawing.Size(271, 19)
        Me.CheckBoxAddAll.TabIndex = 121
        Me.CheckBoxAddAll.Text = "Add to all the Outlets of the selected Channel"
        Me.CheckBoxAddAll.UseVisualStyleBackColor = False
        '
        'CheckBoxNewFlexiRate
        '
        Me.CheckBoxNewFlexiRate.AutoSize = True
        Me.CheckBoxNewFlexiRate.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxNewFlexiRate.Location = New System.Drawing.Point(202, 67)
        Me.CheckBoxNewFlexiRate.Name = "CheckBoxNewFlexiRate"
        Me.CheckBoxNewFlexiRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBoxNewFlexiRate.Size = New System.Drawing.Size(108, 19)
        Me.CheckBoxNewFlexiRate.TabIndex = 120
        Me.CheckBoxNewFlexiRate.Text = "Flexi-Rate Item"
        Me.CheckBoxNewFlexiRate.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(65, 188)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(131, 20)
        Me.Label7.TabIndex = 119
        Me.Label7.Text = "Sub-Class Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(65, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(131, 20)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "Class Name"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(65, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(131, 20)
        Me.Label9.TabIndex = 117
        Me.Label9.Text = "Group Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(65, 106)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(131, 20)
        Me.Label10.TabIndex = 116
        Me.Label10.Text = "Item Name (30 Chars)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBNewTax
        '
        Me.TBNewTax.BackColor = System.Drawing.Color.White
        Me.TBNewTax.DecLen = CType(2, Short)
        Me.TBNewTax.Location = New System.Drawing.Point(369, 224)
        Me.TBNewTax.Name = "TBNewTax"
        Me.TBNewTax.NumOnly = JalroDex.TBNUmber.Numonly1.Ye
        Me.TBNewTax.Onchanged = False
        Me.TBNewTax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBNewTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBNewTax.Size = New System.Drawing.Size(66, 21)
        Me.TBNewTax.TabIndex = 129
        Me.TBNewTax.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'TBNewRate
        '
        Me.TBNewRate.BackColor = System.Drawing.Color.White
        Me.TBNewRate.DecLen = CType(2, Short)
        Me.TBNewRate.Location = New System.Drawing.Point(234, 223)
        Me.TBNewRate.Name = "TBNewRate"
        Me.TBNewRate.NumOnly = JalroDex.TBNUmber.Numonly1.Ye
        Me.TBNewRate.Onchanged = False
        Me.TBNewRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBNewRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBNewRate.Size = New System.Drawing.Size(66, 21)
        Me.TBNewRate.TabIndex = 126
        Me.TBNewRate.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'TBPreference
        '
        Me.TBPreference.BackColor = System.Drawing.Color.White
        Me.TBPreference.DecLen = CType(0, Short)
        Me.TBPreference.Location = New System.Drawing.Point(465, 220)
        Me.TBPreference.MaxLength = 50
        Me.TBPreference.Name = "TBPreference"
        Me.TBPreference.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBPreference.Onchanged = False
        Me.TBPreference.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPreference.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBPreference.Size = New System.Drawing.Size(233, 21)
        Me.TBPreference.TabIndex = 123
        Me.TBPreference.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'TBName2
        '
        Me.TBName2.BackColor = System.Drawing.Color.White
        Me.TBName2.DecLen = CType(0, Short)
        Me.TBName2.Location = New System.Drawing.Point(202, 106)
        Me.TBName2.MaxLength = 30
        Me.TBName2.Name = "TBName2"
        Me.TBName2.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBName2.Onchanged = False
        Me.TBName2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBName2.Size = New System.Drawing.Size(233, 21)
        Me.TBName2.TabIndex = 112
        Me.TBName2.TextCase = JalroDex.TBNUmber.TextCase1.Capital
        '
        'TPNewGroup
        '
        Me.TPNewGroup.BackColor = System.Drawing.Color.MediumAquamarine
        Me.TPNewGroup.Controls.Add(Me.TbnUmber3)
        Me.TPNewGroup.Controls.Add(Me.TbnUmber2)
        Me.TPNewGroup.Controls.Add(Me.TbnUmber1)
        Me.TPNewGroup.Controls.Add(Me.DGVClass2)
        Me.TPNewGroup.Controls.Add(Me.DGVClass)
        Me.TPNewGroup.Controls.Add(Me.DGVGroup)
        Me.TPNewGroup.Controls.Add(Me.Button3)
        Me.TPNewGroup.Controls.Add(Me.Button2)
        Me.TPNewGroup.Controls.Add(Me.Button1)
        Me.TPNewGroup.Controls.Add(Me.TBGroup)
        Me.TPNewGroup.ImageIndex = 2
        Me.TPNewGroup.Location = New System.Drawing.Point(4, 54)
        Me.TPNewGroup.Name = "TPNewGroup"
        Me.TPNewGroup.Padding = New System.Windows.Forms.Padding(3)
        Me.TPNewGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPNewGroup.Size = New System.Drawing.Size(902, 405)
        Me.TPNewGroup.TabIndex = 2
        Me.TPNewGroup.Text = "New Group/Sub-Group/Class"
        '
        'TbnUmber3
        '
        Me.TbnUmber3.DecLen = CType(0, Short)
        Me.TbnUmber3.Enabled = False
        Me.TbnUmber3.Location = New System.Drawing.Point(25, 363)
        Me.TbnUmber3.MaxLength = 50
        Me.TbnUmber3.Name = "TbnUmber3"
        Me.TbnUmber3.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TbnUmber3.Onchanged = False
        Me.TbnUmber3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbnUmber3.Size = New System.Drawing.Size(237, 21)
        Me.TbnUmber3.TabIndex = 139
        Me.TbnUmber3.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'TbnUmber2
        '
        Me.TbnUmber2.DecLen = CType(0, Short)
        Me.TbnUmber2.Enabled = False
        Me.TbnUmber2.Location = New System.Drawing.Point(268, 177)
        Me.TbnUmber2.MaxLength = 50
        Me.TbnUmber2.Name = "TbnUmber2"
        Me.TbnUmber2.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TbnUmber2.Onchanged = False
        Me.TbnUmber2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbnUmber2.Size = New System.Drawing.Size(237, 21)
        Me.TbnUmber2.TabIndex = 138
        Me.TbnUmber2.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'TbnUmber1
        '
        Me.TbnUmber1.DecLen = CType(0, Short)
        Me.TbnUmber1.Enabled = False
        Me.TbnUmber1.Location = New System.Drawing.Point(25, 177)
        Me.TbnUmber1.MaxLength = 50
        Me.TbnUmber1.Name = "TbnUmber1"
        Me.TbnUmber1.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TbnUmber1.Onchanged = False
        Me.TbnUmber1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbnUmber1.Size = New System.Drawing.Size(237, 21)
        Me.TbnUmber1.TabIndex = 137
        Me.TbnUmber1.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'DGVClass2
        '
        Me.DGVClass2.AllowUserToAddRows = False
        Me.DGVClass2.AllowUserToDeleteRows = False
        Me.DGVClass2.AllowUserToResizeColumns = False
        Me.DGVClass2.AllowUserToResizeRows = False
        Me.DGVClass2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVClass2.Location = New System.Drawing.Point(25, 207)
        Me.DGVClass2.MultiSelect = False
        Me.DGVClass2.Name = "DGVClass2"
        Me.DGVClass2.RowHeadersVisible = False
        Me.DGVClass2.Size = New System.Drawing.Size(237, 150)
        Me.DGVClass2.TabIndex = 136
        '
        'DGVClass
        '
        Me.DGVClass.AllowUserToAddRows = False
        Me.DGVClass.AllowUserToDeleteRows = False
        Me.DGVClass.AllowUserToResizeColumns = False
        Me.DGVClass.AllowUserToResizeRows = False
        Me.DGVClass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVClass.Location = New System.Drawing.Point(268, 19)
        Me.DGVClass.MultiSelect = False
        Me.DGVClass.Name = "DGVClass"
        Me.DGVClass.RowHeadersVisible = False
        Me.DGVClass.Size = New System.Drawing.Size(237, 150)
        Me.DGVClass.TabIndex = 135
        '
        'DGVGroup
        '
        Me.DGVGroup.AllowUserToAddRows = False
        Me.DGVGroup.AllowUserToDeleteRows = False
        Me.DGVGroup.AllowUserToResizeColumns = False
        Me.DGVGroup.AllowUserToResizeRows = False
        Me.DGVGroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGroup.Location = New System.Drawing.Point(25, 19)
        Me.DGVGroup.MultiSelect = False
        Me.DGVGroup.Name = "DGVGroup"
        Me.DGVGroup.RowHeadersVisible = False
        Me.DGVGroup.Size = New System.Drawing.Size(237, 150)
        Me.DGVGroup.TabIndex = 134
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(605, 177)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(170, 36)
        Me.Button3.TabIndex = 133
        Me.Button3.Text = "&Update as Sub-Class"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(605, 121)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(170, 36)
        Me.Button2.TabIndex = 132
        Me.Button2.Text = "&Update as Class"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(605, 64)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(170, 36)
        Me.Button1.TabIndex = 131
        Me.Button1.Text = "&Update as Group"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TBGroup
        '
        Me.TBGroup.BackColor = System.Drawing.Color.White
        Me.TBGroup.DecLen = CType(0, Short)
        Me.TBGroup.Location = New System.Drawing.Point(605, 19)
        Me.TBGroup.MaxLength = 50
        Me.TBGroup.Name = "TBGroup"
        Me.TBGroup.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBGroup.Onchanged = False
        Me.TBGroup.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBGroup.Size = New System.Drawing.Size(170, 21)
        Me.TBGroup.TabIndex = 113
        Me.TBGroup.TextCase = JalroDex.TBNUmber.TextCase1.NoChange
        '
        'TPBulkAdd
        '
        Me.TPBulkAdd.BackColor = System.Drawing.Color.DarkGray
        Me.TPBulkAdd.Controls.Add(Me.Label16)
        Me.TPBulkAdd.Controls.Add(Me.Button7)
        Me.TPBulkAdd.Controls.Add(Me.Label15)
        Me.TPBulkAdd.Controls.Add(Me.Label14)
        Me.TPBulkAdd.Controls.Add(Me.GroupBox1)
        Me.TPBulkAdd.Controls.Add(Me.ComboBoxOutlets3)
        Me.TPBulkAdd.Controls.Add(Me.ComboBoxOutlets2)
        Me.TPBulkAdd.Controls.Add(Me.Button6)
        Me.TPBulkAdd.Controls.Add(Me.ComboBoxOutlets1)
        Me.TPBulkAdd.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.TPBulkAdd.Location = New System.Drawing.Point(4, 54)
        Me.TPBulkAdd.Name = "TPBulkAdd"
        Me.TPBulkAdd.Padding = New System.Windows.Forms.Padding(3)
        Me.TPBulkAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPBulkAdd.Size = New System.Drawing.Size(902, 405)
        Me.TPBulkAdd.TabIndex = 3
        Me.TPBulkAdd.Text = "Bulk Add from Other Outlets"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(71, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(213, 15)
        Me.Label16.TabIndex = 122
        Me.Label16.Text = "Update the Missed Items in this outlet"
        '
        'Button7
        '
        Me.Button7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button7.Location = New System.Drawing.Point(455, 317)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(128, 39)
        Me.Button7.TabIndex = 121
        Me.Button7.Text = "Update"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(142, 218)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(211, 15)
        Me.Label15.TabIndex = 120
        Me.Label15.Text = "with the RATE && STATUS of this Outlet"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(71, 164)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(300, 15)
        Me.Label14.TabIndex = 119
        Me.Label14.Text = "Update the RATE && STATUS for the items of this Outlet"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RB3)
        Me.GroupBox1.Controls.Add(Me.RB2)
        Me.GroupBox1.Controls.Add(Me.RB1)
        Me.GroupBox1.Location = New System.Drawing.Point(212, 273)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(196, 77)
        Me.GroupBox1.TabIndex = 118
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Leave the Status as"
        '
        'RB3
        '
        Me.RB3.AutoSize = True
        Me.RB3.Location = New System.Drawing.Point(6, 54)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(145, 19)
        Me.RB3.TabIndex = 2
        Me.RB3.Text = "'Available' for all Items"
        Me.RB3.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Location = New System.Drawing.Point(6, 37)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(139, 19)
        Me.RB2.TabIndex = 1
        Me.RB2.Text = "'Off Sale' for all Items"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Checked = True
        Me.RB1.Location = New System.Drawing.Point(6, 20)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(188, 19)
        Me.RB1.TabIndex = 0
        Me.RB1.TabStop = True
        Me.RB1.Text = "it is found in the Source Outlet"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'ComboBoxOutlets3
        '
        Me.ComboBoxOutlets3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxOutlets3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlets3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlets3.FormattingEnabled = True
        Me.ComboBoxOutlets3.Location = New System.Drawing.Point(143, 235)
        Me.ComboBoxOutlets3.Name = "ComboBoxOutlets3"
        Me.ComboBoxOutlets3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxOutlets3.Size = New System.Drawing.Size(265, 23)
        Me.ComboBoxOutlets3.TabIndex = 117
        '
        'ComboBoxOutlets2
        '
        Me.ComboBoxOutlets2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxOutlets2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlets2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlets2.FormattingEnabled = True
        Me.ComboBoxOutlets2.Location = New System.Drawing.Point(68, 187)
        Me.ComboBoxOutlets2.Name = "ComboBoxOutlets2"
        Me.ComboBoxOutlets2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxOutlets2.Size = New System.Drawing.Size(265, 23)
        Me.ComboBoxOutlets2.TabIndex = 116
        '
        'Button6
        '
        Me.Button6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button6.Location = New System.Drawing.Point(362, 51)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(128, 39)
        Me.Button6.TabIndex = 115
        Me.Button6.Text = "Update"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'ComboBoxOutlets1
        '
        Me.ComboBoxOutlets1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxOutlets1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlets1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlets1.FormattingEnabled = True
        Me.ComboBoxOutlets1.Location = New System.Drawing.Point(68, 58)
        Me.ComboBoxOutlets1.Name = "ComboBoxOutlets1"
        Me.ComboBoxOutlets1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxOutlets1.Size = New System.Drawing.Size(265, 23)
        Me.ComboBoxOutlets1.TabIndex = 113
        '
        'TabPageBulkFromOtherChannel
        '
        Me.TabPageBulkFromOtherChannel.Controls.Add(Me.Label22)
        Me.TabPageBulkFromOtherChannel.Controls.Add(Me.Label21)
        Me.TabPageBulkFromOtherChannel.Controls.Add(Me.Label20)
        Me.TabPageBulkFromOtherChannel.Controls.Add(Me.CBSourceOutlet)
        Me.TabPageBulkFromOtherChannel.Controls.Add(Me.ButtonPopulate)
        Me.TabPageBulkFromOtherChannel.Controls.Add(Me.Label19)
        Me.TabPageBulkFromOtherChannel.Controls.Add(Me.CBTargetChannel)
        Me.TabPageBulkFromOtherChannel.Controls.Add(Me.CBSourceChannel)
        Me.TabPageBulkFromOtherChannel.Controls.Add(Me.Label18)
        Me.TabPageBulkFromOtherChannel.Location = New System.Drawing.Point(4, 54)
        Me.TabPageBulkFromOtherChannel.Name = "TabPageBulkFromOtherChannel"
        Me.TabPageBulkFromOtherChannel.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBulkFromOtherChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabPageBulkFromOtherChannel.Size = New System.Drawing.Size(902, 405)
        Me.TabPageBulkFromOtherChannel.TabIndex = 4
        Me.TabPageBulkFromOtherChannel.Text = "Bulk Add From Other Channel Outlet"
        Me.TabPageBulkFromOtherChannel.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Yellow
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.ForeColor = System.Drawing.Color.IndianRed
        Me.Label22.Location = New System.Drawing.Point(545, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(285, 92)
        Me.Label22.TabIndex = 104
        Me.Label22.Text = resources.GetString("Label22.Text")
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(545, 205)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(303, 45)
        Me.Label21.TabIndex = 103
        Me.Label21.Text = "All the Outlets will be filled with the master table items " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "rat" & _
            "es of selected source outlet"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(545, 113)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 15)
        Me.Label20.TabIndex = 102
        Me.Label20.Text = "Source Outlet"
        '
        'CBSourceOutlet
        '
        Me.CBSourceOutlet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBSourceOutlet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBSourceOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSourceOutlet.FormattingEnabled = True
        Me.CBSourceOutlet.Location = New System.Drawing.Point(545, 131)
        Me.CBSourceOutlet.Name = "CBSourceOutlet"
        Me.CBSourceOutlet.Size = New System.Drawing.Size(265, 23)
        Me.CBSourceOutlet.TabIndex = 101
        '
        'ButtonPopulate
        '
        Me.ButtonPopulate.Location = New System.Drawing.Point(410, 280)
        Me.ButtonPopulate.Name = "ButtonPopulate"
        Me.ButtonPopulate.Size = New System.Drawing.Size(106, 30)
        Me.ButtonPopulate.TabIndex = 100
        Me.ButtonPopulate.Text = "&Populate"
        Me.ButtonPopulate.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(251, 199)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 15)
        Me.Label19.TabIndex = 99
        Me.Label19.Text = "Target Channel"
        '
        'CBTargetChannel
        '
        Me.CBTargetChannel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBTargetChannel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBTargetChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTargetChannel.FormattingEnabled = True
        Me.CBTargetChannel.Location = New System.Drawing.Point(251, 217)
        Me.CBTargetChannel.Name = "CBTargetChannel"
        Me.CBTargetChannel.Size = New System.Drawing.Size(265, 23)
        Me.CBTargetChannel.TabIndex = 98
        '
        'CBSourceChannel
        '
        Me.CBSourceChannel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBSourceChannel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBSourceChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSourceChannel.FormattingEnabled = True
        Me.CBSourceChannel.Location = New System.Drawing.Point(251, 131)
        Me.CBSourceChannel.Name = "CBSourceChannel"
        Me.CBSourceChannel.Size = New System.Drawing.Size(265, 23)
        Me.CBSourceChannel.TabIndex = 97
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(251, 113)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 15)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Source Channel"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "yes.ico")
        Me.ImageList1.Images.SetKeyName(1, "new.ico")
        Me.ImageList1.Images.SetKeyName(2, "list.ico")
        '
        'ComboBoxChannel
        '
        Me.ComboBoxChannel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxChannel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxChannel.FormattingEnabled = True
        Me.ComboBoxChannel.Location = New System.Drawing.Point(50, 49)
        Me.ComboBoxChannel.Name = "ComboBoxChannel"
        Me.ComboBoxChannel.Size = New System.Drawing.Size(265, 23)
        Me.ComboBoxChannel.TabIndex = 96
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(50, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 15)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "Select the Channel For Editing"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Preference"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 250
        '
        'Frm_MenuList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxChannel)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_MenuList"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Service A - Menu List Maintenance"
        Me.TabControl1.ResumeLayout(False)
        Me.TPEditItem.ResumeLayout(False)
        Me.TPEditItem.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TPNewItem.ResumeLayout(False)
        Me.TPNewItem.PerformLayout()
        CType(Me.RGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TPNewGroup.ResumeLayout(False)
        Me.TPNewGroup.PerformLayout()
        CType(Me.DGVClass2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TPBulkAdd.ResumeLayout(False)
        Me.TPBulkAdd.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPageBulkFromOtherChannel.ResumeLayout(False)
        Me.TabPageBulkFromOtherChannel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
