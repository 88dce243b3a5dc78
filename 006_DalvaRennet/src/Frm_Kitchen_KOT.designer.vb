Partial Class Frm_Kitchen_KOT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Kitchen_KOT))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboServiceType = New System.Windows.Forms.ComboBox()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TBTable = New System.Windows.Forms.TabPage()
        Me.TBTABLENO = New JalroDex.PBList()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBRS = New System.Windows.Forms.TabPage()
        Me.LabelCo = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PbList2 = New JalroDex.PBList()
        Me.ButtonRefreshRooms = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBDDly = New System.Windows.Forms.TabPage()
        Me.TXTSelection = New JalroDex.TBNUmber()
        Me.LabelDDly2 = New System.Windows.Forms.Label()
        Me.LabelDDly1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ComboBoxChannel = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PanelFinal = New System.Windows.Forms.Panel()
        Me.Labelscdefault = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBSC = New JalroDex.TBNUmber()
        Me.Labelst = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.KOTText = New JalroDex.TBNUmber()
        Me.WaiterLabel = New System.Windows.Forms.Label()
        Me.WaiterText = New System.Windows.Forms.ComboBox()
        Me.KOTLabel = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LstWords = New System.Windows.Forms.ListBox()
        Me.Grid1 = New JalroDex.MyDGV()
        Me.PBList1 = New JalroDex.PBTBList()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.CheckBoxAutoQty = New System.Windows.Forms.CheckBox()
        Me.CBFRate = New System.Windows.Forms.CheckBox()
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
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New JalroDex.NumericDGVColumn()
        Me.Column3 = New JalroDex.NumericDGVColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TAXORGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOTAX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1.SuspendLayout()
        Me.TBTable.SuspendLayout()
        Me.TBRS.SuspendLayout()
        Me.TBDDly.SuspendLayout()
        Me.PanelFinal.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonClose.Location = New System.Drawing.Point(897, 565)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(102, 40)
        Me.ButtonClose.TabIndex = 5
        Me.ButtonClose.Text = "&Exit"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(245, 39)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(173, 19)
        Me.CheckBox1.TabIndex = 40
        Me.CheckBox1.Text = "Select Through Code <F5>"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 20)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Rate Type 1"
        '
        'ComboServiceType
        '
        Me.ComboServiceType.BackColor = System.Drawing.Color.SpringGreen
        Me.ComboServiceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboServiceType.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboServiceType.FormattingEnabled = True
        Me.ComboServiceType.Items.AddRange(New Object() {"Table Service", "Room Service", "Door Delivery"})
        Me.ComboServiceType.Location = New System.Drawing.Point(12, 34)
        Me.ComboServiceType.Name = "ComboServiceType"
        Me.ComboServiceType.Size = New System.Drawing.Size(181, 24)
        Me.ComboServiceType.TabIndex = 0
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(576, 165)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(206, 132)
        Me.CheckedListBox1.TabIndex = 4
        Me.CheckedListBox1.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.PaleGreen
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Location = New System.Drawing.Point(576, 189)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(182, 14)
        Me.TextBox4.TabIndex = 5
        Me.TextBox4.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TBTable)
        Me.TabControl1.Controls.Add(Me.TBRS)
        Me.TabControl1.Controls.Add(Me.TBDDly)
        Me.TabControl1.ItemSize = New System.Drawing.Size(125, 18)
        Me.TabControl1.Location = New System.Drawing.Point(12, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(382, 103)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TBTable
        '
        Me.TBTable.BackgroundImage = CType(resources.GetObject("TBTable.BackgroundImage"), System.Drawing.Image)
        Me.TBTable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TBTable.Controls.Add(Me.TBTABLENO)
        Me.TBTable.Controls.Add(Me.Label1)
        Me.TBTable.Location = New System.Drawing.Point(4, 22)
        Me.TBTable.Name = "TBTable"
        Me.TBTable.Padding = New System.Windows.Forms.Padding(3)
        Me.TBTable.Size = New System.Drawing.Size(374, 77)
        Me.TBTable.TabIndex = 0
        Me.TBTable.Text = "Table"
        Me.TBTable.UseVisualStyleBackColor = True
        '
        'TBTABLENO
        '
        Me.TBTABLENO.BackColor = System.Drawing.Color.Maroon
        Me.TBTABLENO.CNSTR = Nothing
        Me.TBTABLENO.DPMember = Nothing
        Me.TBTABLENO.ListItemsCount = 0
        Me.TBTABLENO.Location = New System.Drawing.Point(182, 6)
        Me.TBTABLENO.Name = "TBTABLENO"
        Me.TBTABLENO.Size = New System.Drawing.Size(97, 65)
        Me.TBTABLENO.SQL = Nothing
        Me.TBTABLENO.TabIndex = 2
        Me.TBTABLENO.VALMember = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(59, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter Table Number"
        '
        'TBRS
        '
        Me.TBRS.BackgroundImage = CType(resources.GetObject("TBRS.BackgroundImage"), System.Drawing.Image)
        Me.TBRS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TBRS.Controls.Add(Me.LabelCo)
        Me.TBRS.Controls.Add(Me.Label9)
        Me.TBRS.Controls.Add(Me.PbList2)
        Me.TBRS.Controls.Add(Me.ButtonRefreshRooms)
        Me.TBRS.Controls.Add(Me.Label3)
        Me.TBRS.Controls.Add(Me.Label2)
        Me.TBRS.Location = New System.Drawing.Point(4, 22)
        Me.TBRS.Name = "TBRS"
        Me.TBRS.Padding = New System.Windows.Forms.Padding(3)
        Me.TBRS.Size = New System.Drawing.Size(374, 77)
        Me.TBRS.TabIndex = 1
        Me.TBRS.Text = "Room  A/C"
        Me.TBRS.UseVisualStyleBackColor = True
        '
        'LabelCo
        '
        Me.LabelCo.BackColor = System.Drawing.Color.Transparent
        Me.LabelCo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCo.ForeColor = System.Drawing.Color.ForestGreen
        Me.LabelCo.Location = New System.Drawing.Point(133, 54)
        Me.LabelCo.Name = "LabelCo"
        Me.LabelCo.Size = New System.Drawing.Size(237, 21)
        Me.LabelCo.TabIndex = 6
        Me.LabelCo.Text = "Guest Name"
        Me.LabelCo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DarkRed
        Me.Label9.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Yellow
        Me.Label9.Location = New System.Drawing.Point(305, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 37)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Room Number"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PbList2
        '
        Me.PbList2.BackColor = System.Drawing.Color.Maroon
        Me.PbList2.CNSTR = Nothing
        Me.PbList2.DPMember = Nothing
        Me.PbList2.ListItemsCount = 4
        Me.PbList2.Location = New System.Drawing.Point(0, 3)
        Me.PbList2.Name = "PbList2"
        Me.PbList2.Size = New System.Drawing.Size(131, 71)
        Me.PbList2.SQL = Nothing
        Me.PbList2.TabIndex = 4
        Me.PbList2.VALMember = Nothing
        '
        'ButtonRefreshRooms
        '
        Me.ButtonRefreshRooms.Location = New System.Drawing.Point(243, 0)
        Me.ButtonRefreshRooms.Name = "ButtonRefreshRooms"
        Me.ButtonRefreshRooms.Size = New System.Drawing.Size(62, 23)
        Me.ButtonRefreshRooms.TabIndex = 3
        Me.ButtonRefreshRooms.Text = "&Refresh"
        Me.ButtonRefreshRooms.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(130, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(241, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Guest Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(137, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Select Room No"
        '
        'TBDDly
        '
        Me.TBDDly.BackgroundImage = CType(resources.GetObject("TBDDly.BackgroundImage"), System.Drawing.Image)
        Me.TBDDly.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TBDDly.Controls.Add(Me.TXTSelection)
        Me.TBDDly.Controls.Add(Me.LabelDDly2)
        Me.TBDDly.Controls.Add(Me.LabelDDly1)
        Me.TBDDly.Controls.Add(Me.Label5)
        Me.TBDDly.Controls.Add(Me.ButtonRefresh)
        Me.TBDDly.Controls.Add(Me.ButtonEdit)
        Me.TBDDly.Controls.Add(Me.ButtonNew)
        Me.TBDDly.Location = New System.Drawing.Point(4, 22)
        Me.TBDDly.Name = "TBDDly"
        Me.TBDDly.Padding = New System.Windows.Forms.Padding(3)
        Me.TBDDly.Size = New System.Drawing.Size(374, 77)
        Me.TBDDly.TabIndex = 2
        Me.TBDDly.Text = "Door Delivery"
        Me.TBDDly.UseVisualStyleBackColor = True
        '
        'TXTSelection
        '
        Me.TXTSelection.DecLen = CType(0, Short)
        Me.TXTSelection.Location = New System.Drawing.Point(6, 16)
        Me.TXTSelection.Name = "TXTSelection"
        Me.TXTSelection.NumOnly = JalroDex.TBNUmber.Numonly1.string_type
        Me.TXTSelection.Onchanged = False
        Me.TXTSelection.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TXTSelection.Size = New System.Drawing.Size(212, 21)
        Me.TXTSelection.TabIndex = 8
        Me.TXTSelection.TextCase = JalroDex.TBNUmber.TextCase1.uppercase
        '
        'LabelDDly2
        '
        Me.LabelDDly2.BackColor = System.Drawing.Color.Transparent
        Me.LabelDDly2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDDly2.Location = New System.Drawing.Point(6, 60)
        Me.LabelDDly2.Name = "LabelDDly2"
        Me.LabelDDly2.Size = New System.Drawing.Size(362, 13)
        Me.LabelDDly2.TabIndex = 7
        Me.LabelDDly2.Text = " "
        Me.LabelDDly2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDDly1
        '
        Me.LabelDDly1.BackColor = System.Drawing.Color.Transparent
        Me.LabelDDly1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDDly1.Location = New System.Drawing.Point(6, 40)
        Me.LabelDDly1.Name = "LabelDDly1"
        Me.LabelDDly1.Size = New System.Drawing.Size(362, 13)
        Me.LabelDDly1.TabIndex = 6
        Me.LabelDDly1.Text = " "
        Me.LabelDDly1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(2, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Customer ID"
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(313, 15)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(60, 21)
        Me.ButtonRefresh.TabIndex = 4
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(270, 15)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(44, 21)
        Me.ButtonEdit.TabIndex = 3
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(223, 15)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(47, 21)
        Me.ButtonNew.TabIndex = 1
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ComboBoxChannel
        '
        Me.ComboBoxChannel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxChannel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxChannel.FormattingEnabled = True
        Me.ComboBoxChannel.Location = New System.Drawing.Point(773, 32)
        Me.ComboBoxChannel.Name = "ComboBoxChannel"
        Me.ComboBoxChannel.Size = New System.Drawing.Size(231, 23)
        Me.ComboBoxChannel.TabIndex = 44
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(906, 57)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 26)
        Me.Button1.TabIndex = 45
        Me.Button1.Text = "&Set Outlets"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PanelFinal
        '
        Me.PanelFinal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFinal.Controls.Add(Me.Labelscdefault)
        Me.PanelFinal.Controls.Add(Me.Label11)
        Me.PanelFinal.Controls.Add(Me.TBSC)
        Me.PanelFinal.Controls.Add(Me.Labelst)
        Me.PanelFinal.Controls.Add(Me.Label10)
        Me.PanelFinal.Controls.Add(Me.KOTText)
        Me.PanelFinal.Controls.Add(Me.WaiterLabel)
        Me.PanelFinal.Controls.Add(Me.WaiterText)
        Me.PanelFinal.Controls.Add(Me.KOTLabel)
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
        Me.PanelFinal.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.PanelFinal.Location = New System.Drawing.Point(650, 105)
        Me.PanelFinal.Name = "PanelFinal"
        Me.PanelFinal.Size = New System.Drawing.Size(354, 237)
        Me.PanelFinal.TabIndex = 81
        Me.PanelFinal.Visible = False
        '
        'Labelscdefault
        '
        Me.Labelscdefault.Location = New System.Drawing.Point(79, 92)
        Me.Labelscdefault.Name = "Labelscdefault"
        Me.Labelscdefault.Size = New System.Drawing.Size(108, 15)
        Me.Labelscdefault.TabIndex = 16
        Me.Labelscdefault.Text = "Service Charges"
        Me.Labelscdefault.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(59, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(14, 25)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "%"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSC
        '
        Me.TBSC.DecLen = CType(2, Short)
        Me.TBSC.Location = New System.Drawing.Point(3, 78)
        Me.TBSC.Name = "TBSC"
        Me.TBSC.NumOnly = JalroDex.TBNUmber.Numonly1.numeric
        Me.TBSC.Onchanged = False
        Me.TBSC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSC.Size = New System.Drawing.Size(54, 20)
        Me.TBSC.TabIndex = 14
        Me.TBSC.TextCase = JalroDex.TBNUmber.TextCase1.uppercase
        '
        'Labelst
        '
        Me.Labelst.Location = New System.Drawing.Point(196, 108)
        Me.Labelst.Name = "Labelst"
        Me.Labelst.Size = New System.Drawing.Size(117, 19)
        Me.Labelst.TabIndex = 13
        Me.Labelst.Text = "0.00"
        Me.Labelst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(18, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(169, 25)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Service Tax && CESS"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KOTText
        '
        Me.KOTText.DecLen = CType(0, Short)
        Me.KOTText.Location = New System.Drawing.Point(56, -2)
        Me.KOTText.MaxLength = 50
        Me.KOTText.Name = "KOTText"
        Me.KOTText.NumOnly = JalroDex.TBNUmber.Numonly1.numeric
        Me.KOTText.Onchanged = False
        Me.KOTText.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.KOTText.Size = New System.Drawing.Size(76, 20)
        Me.KOTText.TabIndex = 0
        Me.KOTText.TextCase = JalroDex.TBNUmber.TextCase1.uppercase
        '
        'WaiterLabel
        '
        Me.WaiterLabel.AutoSize = True
        Me.WaiterLabel.Location = New System.Drawing.Point(149, 1)
        Me.WaiterLabel.Name = "WaiterLabel"
        Me.WaiterLabel.Size = New System.Drawing.Size(38, 14)
        Me.WaiterLabel.TabIndex = 4
        Me.WaiterLabel.Text = "Waiter"
        '
        'WaiterText
        '
        Me.WaiterText.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.WaiterText.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.WaiterText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WaiterText.FormattingEnabled = True
        Me.WaiterText.Location = New System.Drawing.Point(207, -2)
        Me.WaiterText.Name = "WaiterText"
        Me.WaiterText.Size = New System.Drawing.Size(140, 22)
        Me.WaiterText.TabIndex = 1
        '
        'KOTLabel
        '
        Me.KOTLabel.AutoSize = True
        Me.KOTLabel.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.KOTLabel.Location = New System.Drawing.Point(3, 1)
        Me.KOTLabel.Name = "KOTLabel"
        Me.KOTLabel.Size = New System.Drawing.Size(47, 14)
        Me.KOTLabel.TabIndex = 11
        Me.KOTLabel.Text = "KOT No."
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(196, 190)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(117, 19)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "0.00"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(196, 159)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(117, 19)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "0.00"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(196, 135)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 19)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "0.00"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(196, 78)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(117, 19)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "0.00"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(196, 54)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(117, 19)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "0.00"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(196, 29)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(117, 19)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "0.00"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(36, 190)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(190, 27)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "0.00"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(18, 155)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(169, 25)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Discount && Round Off"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(18, 130)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(169, 25)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Final Total"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(96, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 25)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Service Charges"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(18, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(169, 25)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Tax"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(18, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(169, 25)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Total"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(789, 565)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(102, 40)
        Me.ButtonUpdate.TabIndex = 4
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(627, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(377, 26)
        Me.Label6.TabIndex = 82
        Me.Label6.Text = "Service A - Running Orders"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(454, 529)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(116, 25)
        Me.Button2.TabIndex = 83
        Me.Button2.Text = "&Next"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(195, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 15)
        Me.Label7.TabIndex = 84
        Me.Label7.Text = "<F3>"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(105, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 20)
        Me.Label8.TabIndex = 85
        Me.Label8.Text = "<F4>"
        '
        'LstWords
        '
        Me.LstWords.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.LstWords.FormattingEnabled = True
        Me.LstWords.ItemHeight = 15
        Me.LstWords.Location = New System.Drawing.Point(396, 60)
        Me.LstWords.Name = "LstWords"
        Me.LstWords.Size = New System.Drawing.Size(236, 229)
        Me.LstWords.TabIndex = 8
        Me.LstWords.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.TAXORGST, Me.NOTAX})
        Me.Grid1.DecLen = CType(0, Short)
        Me.Grid1.Location = New System.Drawing.Point(15, 167)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.NumOnly = CType(0, Short)
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(555, 349)
        Me.Grid1.TabIndex = 1
        '
        'PBList1
        '
        Me.PBList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PBList1.CNSTR = Nothing
        Me.PBList1.DPMember = Nothing
        Me.PBList1.ListItemsCount = 25
        Me.PBList1.Location = New System.Drawing.Point(-3, 597)
        Me.PBList1.LSTWords = Me.ListBox1
        Me.PBList1.Name = "PBList1"
        Me.PBList1.SHLSTBOX = True
        Me.PBList1.Size = New System.Drawing.Size(532, 73)
        Me.PBList1.SQL = Nothing
        Me.PBList1.TabIndex = 2
        Me.PBList1.VALMember = Nothing
        Me.PBList1.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.LightCyan
        Me.ListBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(316, 167)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(254, 349)
        Me.ListBox1.TabIndex = 0
        Me.ListBox1.Visible = False
        '
        'CheckBoxAutoQty
        '
        Me.CheckBoxAutoQty.AutoSize = True
        Me.CheckBoxAutoQty.Location = New System.Drawing.Point(19, 530)
        Me.CheckBoxAutoQty.Name = "CheckBoxAutoQty"
        Me.CheckBoxAutoQty.Size = New System.Drawing.Size(97, 19)
        Me.CheckBoxAutoQty.TabIndex = 86
        Me.CheckBoxAutoQty.Text = "&Auto Quantity"
        Me.CheckBoxAutoQty.UseVisualStyleBackColor = True
        '
        'CBFRate
        '
        Me.CBFRate.AutoSize = True
        Me.CBFRate.Location = New System.Drawing.Point(773, 60)
        Me.CBFRate.Name = "CBFRate"
        Me.CBFRate.Size = New System.Drawing.Size(80, 19)
        Me.CBFRate.TabIndex = 87
        Me.CBFRate.Text = "Flexi Rate"
        Me.CBFRate.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 300
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn2.HeaderText = "Rate"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn3.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Column5"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Column6"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Column7"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Column8"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Column9"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Column10"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Column11"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Column12"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Item Name"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 300
        '
        'Column2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column2.HeaderText = "Rate"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column2.Width = 70
        '
        'Column3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column3.HeaderText = "Qty"
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column3.Width = 70
        '
        'Column4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column4.HeaderText = "Amount"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 80
        '
        'Column5
        '
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "Column6"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Column7"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "Column8"
        Me.Column8.Name = "Column8"
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "Column9"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "Column10"
        Me.Column10.Name = "Column10"
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "Column11"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "Column12"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Visible = False
        '
        'TAXORGST
        '
        Me.TAXORGST.HeaderText = "TAXORGST"
        Me.TAXORGST.Name = "TAXORGST"
        Me.TAXORGST.Visible = False
        '
        'NOTAX
        '
        Me.NOTAX.HeaderText = "NOTAX"
        Me.NOTAX.Name = "NOTAX"
        Me.NOTAX.ReadOnly = True
        Me.NOTAX.Visible = False
        '
        'Frm_Kitchen_KOT
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.CBFRate)
        Me.Controls.Add(Me.CheckBoxAutoQty)
        Me.Controls.Add(Me.PBList1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.LstWords)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.PanelFinal)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBoxChannel)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboServiceType)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.Grid1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Kitchen_KOT"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Running Order - For Single/Multi Outlets"
        Me.TabControl1.ResumeLayout(False)
        Me.TBTable.ResumeLayout(False)
        Me.TBTable.PerformLayout()
        Me.TBRS.ResumeLayout(False)
        Me.TBRS.PerformLayout()
        Me.TBDDly.ResumeLayout(False)
        Me.TBDDly.PerformLayout()
        Me.PanelFinal.ResumeLayout(False)
        Me.PanelFinal.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
