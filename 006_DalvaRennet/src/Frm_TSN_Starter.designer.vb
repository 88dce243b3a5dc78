Partial Class Frm_TSN_Starter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TSN_Starter))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Boutlet2 = New System.Windows.Forms.Button()
        Me.BOutlet1 = New System.Windows.Forms.Button()
        Me.BOutlet0 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LabelSTrate = New System.Windows.Forms.Label()
        Me.LabelCode = New System.Windows.Forms.Label()
        Me.LabelRate = New System.Windows.Forms.Label()
        Me.Labelitem = New System.Windows.Forms.Label()
        Me.TBQty = New JalroDex.TBNUmber()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonEnter = New System.Windows.Forms.Button()
        Me.ButtonBack = New System.Windows.Forms.Button()
        Me.ButtonNO0 = New System.Windows.Forms.Button()
        Me.ButtonNO9 = New System.Windows.Forms.Button()
        Me.ButtonNO8 = New System.Windows.Forms.Button()
        Me.ButtonNO7 = New System.Windows.Forms.Button()
        Me.ButtonNO6 = New System.Windows.Forms.Button()
        Me.ButtonNO5 = New System.Windows.Forms.Button()
        Me.ButtonNO4 = New System.Windows.Forms.Button()
        Me.ButtonNO3 = New System.Windows.Forms.Button()
        Me.ButtonNO2 = New System.Windows.Forms.Button()
        Me.ButtonNO1 = New System.Windows.Forms.Button()
        Me.LabelTime = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.BService2 = New System.Windows.Forms.Button()
        Me.BService3 = New System.Windows.Forms.Button()
        Me.BService1 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LabelSubClass = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.ButtonKOT = New System.Windows.Forms.Button()
        Me.ButtonBill = New System.Windows.Forms.Button()
        Me.LVBill = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.minus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.plus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Delete = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LVKOT = New System.Windows.Forms.ListView()
        Me.SNO = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ItemName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Qty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.rate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.icode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.strate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.amt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.stamt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DeleteKOT = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ButtonGenerateKOT = New System.Windows.Forms.Button()
        Me.LabelClass = New System.Windows.Forms.Label()
        Me.LabelGroup = New System.Windows.Forms.Label()
        Me.LabelPendType = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelTNO = New System.Windows.Forms.Label()
        Me.LVTables = New System.Windows.Forms.ListView()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelTable = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelRooms = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LVRooms = New System.Windows.Forms.ListView()
        Me.PanelDDLY = New System.Windows.Forms.Panel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PbList1 = New JalroDex.PBList()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LVDDLY = New System.Windows.Forms.ListView()
        Me.PanelGroup = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LVGroup = New System.Windows.Forms.ListView()
        Me.PanelClass = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LVClass = New System.Windows.Forms.ListView()
        Me.PanelSubClass = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LVSubClass = New System.Windows.Forms.ListView()
        Me.PanelItems = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LVItems = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncreaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DecreaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PanelTable.SuspendLayout()
        Me.PanelRooms.SuspendLayout()
        Me.PanelDDLY.SuspendLayout()
        Me.PanelGroup.SuspendLayout()
        Me.PanelClass.SuspendLayout()
        Me.PanelSubClass.SuspendLayout()
        Me.PanelItems.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button2.Font = New System.Drawing.Font("Stencil", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(0, 0)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 42)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Rate Type 1"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(683, 5)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(249, 27)
        Me.ComboBox1.TabIndex = 3
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Yellow
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(524, -2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(152, 42)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Set Outlets"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.BlueViolet
        Me.ImageList1.Images.SetKeyName(0, "outlet1.jpg")
        Me.ImageList1.Images.SetKeyName(1, "outlet2.jpg")
        Me.ImageList1.Images.SetKeyName(2, "outlet3.jpg")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Orange
        Me.Panel1.Controls.Add(Me.Boutlet2)
        Me.Panel1.Controls.Add(Me.BOutlet1)
        Me.Panel1.Controls.Add(Me.BOutlet0)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 62)
        Me.Panel1.TabIndex = 6
        '
        'Boutlet2
        '
        Me.Boutlet2.BackColor = System.Drawing.Color.YellowGreen
        Me.Boutlet2.FlatAppearance.BorderSize = 0
        Me.Boutlet2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Boutlet2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boutlet2.Location = New System.Drawing.Point(384, 1)
        Me.Boutlet2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Boutlet2.Name = "Boutlet2"
        Me.Boutlet2.Size = New System.Drawing.Size(133, 42)
        Me.Boutlet2.TabIndex = 8
        Me.Boutlet2.Text = "Rate Type 1"
        Me.Boutlet2.UseVisualStyleBackColor = False
        Me.Boutlet2.Visible = False
        '
        'BOutlet1
        '
        Me.BOutlet1.BackColor = System.Drawing.Color.YellowGreen
        Me.BOutlet1.FlatAppearance.BorderSize = 0
        Me.BOutlet1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BOutlet1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BOutlet1.Location = New System.Drawing.Point(251, 1)
        Me.BOutlet1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BOutlet1.Name = "BOutlet1"
        Me.BOutlet1.Size = New System.Drawing.Size(133, 42)
        Me.BOutlet1.TabIndex = 7
        Me.BOutlet1.Text = "Rate Type 1"
        Me.BOutlet1.UseVisualStyleBackColor = False
        Me.BOutlet1.Visible = False
        '
        'BOutlet0
        '
        Me.BOutlet0.BackColor = System.Drawing.Color.YellowGreen
        Me.BOutlet0.FlatAppearance.BorderSize = 0
        Me.BOutlet0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BOutlet0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BOutlet0.Location = New System.Drawing.Point(118, 1)
        Me.BOutlet0.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BOutlet0.Name = "BOutlet0"
        Me.BOutlet0.Size = New System.Drawing.Size(133, 42)
        Me.BOutlet0.TabIndex = 6
        Me.BOutlet0.Text = "Rate Type 1"
        Me.BOutlet0.UseVisualStyleBackColor = False
        Me.BOutlet0.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Red
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.Font = New System.Drawing.Font("Stencil", 60.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(964, 0)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 60)
        Me.Button1.TabIndex = 1
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Orange
        Me.Panel2.Controls.Add(Me.LabelSTrate)
        Me.Panel2.Controls.Add(Me.LabelCode)
        Me.Panel2.Controls.Add(Me.LabelRate)
        Me.Panel2.Controls.Add(Me.Labelitem)
        Me.Panel2.Controls.Add(Me.TBQty)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.LabelTime)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.BService2)
        Me.Panel2.Controls.Add(Me.BService3)
        Me.Panel2.Controls.Add(Me.BService1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(198, 706)
        Me.Panel2.TabIndex = 7
        '
        'LabelSTrate
        '
        Me.LabelSTrate.AutoSize = True
        Me.LabelSTrate.Location = New System.Drawing.Point(89, 652)
        Me.LabelSTrate.Name = "LabelSTrate"
        Me.LabelSTrate.Size = New System.Drawing.Size(66, 19)
        Me.LabelSTrate.TabIndex = 19
        Me.LabelSTrate.Text = "Label9"
        '
        'LabelCode
        '
        Me.LabelCode.AutoSize = True
        Me.LabelCode.Location = New System.Drawing.Point(17, 652)
        Me.LabelCode.Name = "LabelCode"
        Me.LabelCode.Size = New System.Drawing.Size(66, 19)
        Me.LabelCode.TabIndex = 18
        Me.LabelCode.Text = "Label9"
        '
        'LabelRate
        '
        Me.LabelRate.AutoSize = True
        Me.LabelRate.Location = New System.Drawing.Point(88, 633)
        Me.LabelRate.Name = "LabelRate"
        Me.LabelRate.Size = New System.Drawing.Size(66, 19)
        Me.LabelRate.TabIndex = 17
        Me.LabelRate.Text = "Label9"
        '
        'Labelitem
        '
        Me.Labelitem.AutoSize = True
        Me.Labelitem.Location = New System.Drawing.Point(17, 633)
        Me.Labelitem.Name = "Labelitem"
        Me.Labelitem.Size = New System.Drawing.Size(66, 19)
        Me.Labelitem.TabIndex = 16
        Me.Labelitem.Text = "Label9"
        '
        'TBQty
        '
        Me.TBQty.DecLen = CType(0, Short)
        Me.TBQty.Location = New System.Drawing.Point(29, 266)
        Me.TBQty.Name = "TBQty"
        Me.TBQty.NumOnly = JalroDex.TBNUmber.Numonly1.Positive_Including_Zero
        Me.TBQty.Onchanged = False
        Me.TBQty.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBQty.Size = New System.Drawing.Size(142, 26)
        Me.TBQty.TabIndex = 15
        Me.TBQty.TextCase = JalroDex.TBNUmber.TextCase1.Blocked
        Me.TBQty.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonEnter)
        Me.GroupBox1.Controls.Add(Me.ButtonBack)
        Me.GroupBox1.Controls.Add(Me.ButtonNO0)
        Me.GroupBox1.Controls.Add(Me.ButtonNO9)
        Me.GroupBox1.Controls.Add(Me.ButtonNO8)
        Me.GroupBox1.Controls.Add(Me.ButtonNO7)
        Me.GroupBox1.Controls.Add(Me.ButtonNO6)
        Me.GroupBox1.Controls.Add(Me.ButtonNO5)
        Me.GroupBox1.Controls.Add(Me.ButtonNO4)
        Me.GroupBox1.Controls.Add(Me.ButtonNO3)
        Me.GroupBox1.Controls.Add(Me.ButtonNO2)
        Me.GroupBox1.Controls.Add(Me.ButtonNO1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 298)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(188, 322)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'ButtonEnter
        '
        Me.ButtonEnter.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonEnter.BackgroundImage = CType(resources.GetObject("ButtonEnter.BackgroundImage"), System.Drawing.Image)
        Me.ButtonEnter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonEnter.FlatAppearance.BorderSize = 0
        Me.ButtonEnter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonEnter.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEnter.Location = New System.Drawing.Point(125, 263)
        Me.ButtonEnter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonEnter.Name = "ButtonEnter"
        Me.ButtonEnter.Size = New System.Drawing.Size(54, 54)
        Me.ButtonEnter.TabIndex = 19
        Me.ButtonEnter.UseVisualStyleBackColor = False
        '
        'ButtonBack
        '
        Me.ButtonBack.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonBack.BackgroundImage = CType(resources.GetObject("ButtonBack.BackgroundImage"), System.Drawing.Image)
        Me.ButtonBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonBack.FlatAppearance.BorderSize = 0
        Me.ButtonBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBack.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBack.Location = New System.Drawing.Point(125, 205)
        Me.ButtonBack.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(54, 54)
        Me.ButtonBack.TabIndex = 18
        Me.ButtonBack.UseVisualStyleBackColor = False
        '
        'ButtonNO0
        '
        Me.ButtonNO0.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonNO0.FlatAppearance.BorderSize = 0
        Me.ButtonNO0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO0.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNO0.Location = New System.Drawing.Point(66, 205)
        Me.ButtonNO0.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNO0.Name = "ButtonNO0"
        Me.ButtonNO0.Size = New System.Drawing.Size(54, 54)
        Me.ButtonNO0.TabIndex = 17
        Me.ButtonNO0.Text = "0"
        Me.ButtonNO0.UseVisualStyleBackColor = False
        '
        'ButtonNO9
        '
        Me.ButtonNO9.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonNO9.FlatAppearance.BorderSize = 0
        Me.ButtonNO9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO9.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNO9.Location = New System.Drawing.Point(125, 146)
        Me.ButtonNO9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNO9.Name = "ButtonNO9"
        Me.ButtonNO9.Size = New System.Drawing.Size(54, 54)
        Me.ButtonNO9.TabIndex = 16
        Me.ButtonNO9.Text = "9"
        Me.ButtonNO9.UseVisualStyleBackColor = False
        '
        'ButtonNO8
        '
        Me.ButtonNO8.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonNO8.FlatAppearance.BorderSize = 0
        Me.ButtonNO8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO8.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNO8.Location = New System.Drawing.Point(66, 146)
        Me.ButtonNO8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNO8.Name = "ButtonNO8"
        Me.ButtonNO8.Size = New System.Drawing.Size(54, 54)
        Me.ButtonNO8.TabIndex = 15
        Me.ButtonNO8.Text = "8"
        Me.ButtonNO8.UseVisualStyleBackColor = False
        '
        'ButtonNO7
        '
        Me.ButtonNO7.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonNO7.FlatAppearance.BorderSize = 0
        Me.ButtonNO7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO7.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNO7.Location = New System.Drawing.Point(7, 146)
        Me.ButtonNO7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNO7.Name = "ButtonNO7"
        Me.ButtonNO7.Size = New System.Drawing.Size(54, 54)
        Me.ButtonNO7.TabIndex = 14
        Me.ButtonNO7.Text = "7"
        Me.ButtonNO7.UseVisualStyleBackColor = False
        '
        'ButtonNO6
        '
        Me.ButtonNO6.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonNO6.FlatAppearance.BorderSize = 0
        Me.ButtonNO6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO6.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNO6.Location = New System.Drawing.Point(125, 86)
        Me.ButtonNO6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNO6.Name = "ButtonNO6"
        Me.ButtonNO6.Size = New System.Drawing.Size(54, 54)
        Me.ButtonNO6.TabIndex = 13
        Me.ButtonNO6.Text = "6"
        Me.ButtonNO6.UseVisualStyleBackColor = False
        '
        'ButtonNO5
        '
        Me.ButtonNO5.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonNO5.FlatAppearance.BorderSize = 0
        Me.ButtonNO5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO5.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNO5.Location = New System.Drawing.Point(66, 86)
        Me.ButtonNO5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNO5.Name = "ButtonNO5"
        Me.ButtonNO5.Size = New System.Drawing.Size(54, 54)
        Me.ButtonNO5.TabIndex = 12
        Me.ButtonNO5.Text = "5"
        Me.ButtonNO5.UseVisualStyleBackColor = False
        '
        'ButtonNO4
        '
        Me.ButtonNO4.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonNO4.FlatAppearance.BorderSize = 0
        Me.ButtonNO4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO4.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNO4.Location = New System.Drawing.Point(7, 86)
        Me.ButtonNO4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNO4.Name = "ButtonNO4"
        Me.ButtonNO4.Size = New System.Drawing.Size(54, 54)
        Me.ButtonNO4.TabIndex = 11
        Me.ButtonNO4.Text = "4"
        Me.ButtonNO4.UseVisualStyleBackColor = False
        '
        'ButtonNO3
        '
        Me.ButtonNO3.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonNO3.FlatAppearance.BorderSize = 0
        Me.ButtonNO3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO3.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNO3.Location = New System.Drawing.Point(125, 27)
        Me.ButtonNO3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNO3.Name = "ButtonNO3"
        Me.ButtonNO3.Size = New System.Drawing.Size(54, 54)
        Me.ButtonNO3.TabIndex = 10
        Me.ButtonNO3.Text = "3"
        Me.ButtonNO3.UseVisualStyleBackColor = False
        '
        'ButtonNO2
        '
        Me.ButtonNO2.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonNO2.FlatAppearance.BorderSize = 0
        Me.ButtonNO2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO2.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNO2.Location = New System.Drawing.Point(66, 27)
        Me.ButtonNO2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNO2.Name = "ButtonNO2"
        Me.ButtonNO2.Size = New System.Drawing.Size(54, 54)
        Me.ButtonNO2.TabIndex = 9
        Me.ButtonNO2.Text = "2"
        Me.ButtonNO2.UseVisualStyleBackColor = False
        '
        'ButtonNO1
        '
        Me.ButtonNO1.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonNO1.FlatAppearance.BorderSize = 0
        Me.ButtonNO1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO1.Font = New System.Drawing.Font("Arial", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNO1.Location = New System.Drawing.Point(7, 27)
        Me.ButtonNO1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNO1.Name = "ButtonNO1"
        Me.ButtonNO1.Size = New System.Drawing.Size(54, 54)
        Me.ButtonNO1.TabIndex = 8
        Me.ButtonNO1.Text = "1"
        Me.ButtonNO1.UseVisualStyleBackColor = False
        '
        'LabelTime
        '
        Me.LabelTime.AutoSize = True
        Me.LabelTime.Location = New System.Drawing.Point(9, 678)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(50, 19)
        Me.LabelTime.TabIndex = 14
        Me.LabelTime.Text = "00:00"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.LightSalmon
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button7.FlatAppearance.BorderSize = 5
        Me.Button7.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Stencil", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(44, 213)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(110, 42)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "Items"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.LightSalmon
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button6.FlatAppearance.BorderSize = 5
        Me.Button6.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Stencil", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(44, 161)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(110, 42)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "Sub-Class"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.LightSalmon
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button5.FlatAppearance.BorderSize = 5
        Me.Button5.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Stencil", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(44, 109)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(110, 42)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "Class"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.LightSalmon
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button4.FlatAppearance.BorderSize = 5
        Me.Button4.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Stencil", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(44, 57)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 42)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "Group"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'BService2
        '
        Me.BService2.BackColor = System.Drawing.Color.LemonChiffon
        Me.BService2.FlatAppearance.BorderSize = 0
        Me.BService2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BService2.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BService2.Location = New System.Drawing.Point(71, 5)
        Me.BService2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BService2.Name = "BService2"
        Me.BService2.Size = New System.Drawing.Size(59, 42)
        Me.BService2.TabIndex = 9
        Me.BService2.Text = "Rooms"
        Me.BService2.UseVisualStyleBackColor = False
        '
        'BService3
        '
        Me.BService3.BackColor = System.Drawing.Color.LemonChiffon
        Me.BService3.FlatAppearance.BorderSize = 0
        Me.BService3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BService3.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BService3.Location = New System.Drawing.Point(138, 5)
        Me.BService3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BService3.Name = "BService3"
        Me.BService3.Size = New System.Drawing.Size(59, 42)
        Me.BService3.TabIndex = 8
        Me.BService3.Text = "Door Deivary"
        Me.BService3.UseVisualStyleBackColor = False
        '
        'BService1
        '
        Me.BService1.BackColor = System.Drawing.Color.LemonChiffon
        Me.BService1.FlatAppearance.BorderSize = 0
        Me.BService1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BService1.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BService1.Location = New System.Drawing.Point(4, 5)
        Me.BService1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BService1.Name = "BService1"
        Me.BService1.Size = New System.Drawing.Size(59, 42)
        Me.BService1.TabIndex = 7
        Me.BService1.Text = "Tables"
        Me.BService1.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Orange
        Me.Panel3.Controls.Add(Me.LabelSubClass)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.LabelClass)
        Me.Panel3.Controls.Add(Me.LabelGroup)
        Me.Panel3.Controls.Add(Me.LabelPendType)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.LabelTNO)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(646, 62)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(378, 706)
        Me.Panel3.TabIndex = 8
        '
        'LabelSubClass
        '
        Me.LabelSubClass.AutoSize = True
        Me.LabelSubClass.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSubClass.Location = New System.Drawing.Point(11, 123)
        Me.LabelSubClass.Name = "LabelSubClass"
        Me.LabelSubClass.Size = New System.Drawing.Size(58, 16)
        Me.LabelSubClass.TabIndex = 7
        Me.LabelSubClass.Text = "Label10"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.ButtonKOT)
        Me.GroupBox2.Controls.Add(Me.ButtonBill)
        Me.GroupBox2.Controls.Add(Me.LVBill)
        Me.GroupBox2.Controls.Add(Me.LVKOT)
        Me.GroupBox2.Controls.Add(Me.ButtonGenerateKOT)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 147)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(375, 536)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.LemonChiffon
        Me.Button11.FlatAppearance.BorderSize = 0
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(3, 190)
        Me.Button11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(153, 42)
        Me.Button11.TabIndex = 33
        Me.Button11.Text = "Clear List"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'ButtonKOT
        '
        Me.ButtonKOT.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKOT.Location = New System.Drawing.Point(0, 488)
        Me.ButtonKOT.Name = "ButtonKOT"
        Me.ButtonKOT.Size = New System.Drawing.Size(131, 50)
        Me.ButtonKOT.TabIndex = 32
        Me.ButtonKOT.Text = "Print Bill"
        Me.ButtonKOT.UseVisualStyleBackColor = True
        '
        'ButtonBill
        '
        Me.ButtonBill.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBill.Location = New System.Drawing.Point(246, 486)
        Me.ButtonBill.Name = "ButtonBill"
        Me.ButtonBill.Size = New System.Drawing.Size(131, 50)
        Me.ButtonBill.TabIndex = 31
        Me.ButtonBill.Text = "Generate Bill"
        Me.ButtonBill.UseVisualStyleBackColor = True
        '
        'LVBill
        '
        Me.LVBill.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.minus, Me.plus, Me.Delete})
        Me.LVBill.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVBill.FullRowSelect = True
        Me.LVBill.HideSelection = False
        Me.LVBill.Location = New System.Drawing.Point(0, 232)
        Me.LVBill.MultiSelect = False
        Me.LVBill.Name = "LVBill"
        Me.LVBill.Size = New System.Drawing.Size(378, 257)
        Me.LVBill.TabIndex = 26
        Me.LVBill.UseCompatibleStateImageBehavior = False
        Me.LVBill.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "S.No"
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Item Name"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Qty"
        Me.ColumnHeader3.Width = 50
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Icode"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 0
        '
        'minus
        '
        Me.minus.Text = "-"
        Me.minus.Width = 30
        '
        'plus
        '
        Me.plus.Text = "+"
        Me.plus.Width = 30
        '
        'Delete
        '
        Me.Delete.Text = "X"
        Me.Delete.Width = 30
        '
        'LVKOT
        '
        Me.LVKOT.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SNO, Me.ItemName, Me.Qty, Me.rate, Me.icode, Me.strate, Me.amt, Me.stamt, Me.DeleteKOT})
        Me.LVKOT.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVKOT.FullRowSelect = True
        Me.LVKOT.HideSelection = False
        Me.LVKOT.Location = New System.Drawing.Point(0, 14)
        Me.LVKOT.MultiSelect = False
        Me.LVKOT.Name = "LVKOT"
        Me.LVKOT.Size = New System.Drawing.Size(375, 175)
        Me.LVKOT.TabIndex = 24
        Me.LVKOT.UseCompatibleStateImageBehavior = False
        Me.LVKOT.View = System.Windows.Forms.View.Details
        '
        'SNO
        '
        Me.SNO.Text = "S.No"
        Me.SNO.Width = 30
        '
        'ItemName
        '
        Me.ItemName.Text = "Item Name"
        Me.ItemName.Width = 250
        '
        'Qty
        '
        Me.Qty.Text = "Qty"
        Me.Qty.Width = 40
        '
        'rate
        '
        Me.rate.Text = "rate"
        Me.rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.rate.Width = 0
        '
        'icode
        '
        Me.icode.Text = "icode"
        Me.icode.Width = 0
        '
        'strate
        '
        Me.strate.Width = 0
        '
        'amt
        '
        Me.amt.DisplayIndex = 7
        Me.amt.Width = 0
        '
        'stamt
        '
        Me.stamt.DisplayIndex = 8
        Me.stamt.Width = 0
        '
        'DeleteKOT
        '
        Me.DeleteKOT.DisplayIndex = 6
        Me.DeleteKOT.Text = "X"
        Me.DeleteKOT.Width = 30
        '
        'ButtonGenerateKOT
        '
        Me.ButtonGenerateKOT.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonGenerateKOT.FlatAppearance.BorderSize = 0
        Me.ButtonGenerateKOT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGenerateKOT.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGenerateKOT.Location = New System.Drawing.Point(164, 190)
        Me.ButtonGenerateKOT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonGenerateKOT.Name = "ButtonGenerateKOT"
        Me.ButtonGenerateKOT.Size = New System.Drawing.Size(214, 42)
        Me.ButtonGenerateKOT.TabIndex = 15
        Me.ButtonGenerateKOT.Text = "Generate KOT"
        Me.ButtonGenerateKOT.UseVisualStyleBackColor = False
        '
        'LabelClass
        '
        Me.LabelClass.AutoSize = True
        Me.LabelClass.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelClass.Location = New System.Drawing.Point(11, 107)
        Me.LabelClass.Name = "LabelClass"
        Me.LabelClass.Size = New System.Drawing.Size(50, 16)
        Me.LabelClass.TabIndex = 6
        Me.LabelClass.Text = "Label9"
        '
        'LabelGroup
        '
        Me.LabelGroup.AutoSize = True
        Me.LabelGroup.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGroup.Location = New System.Drawing.Point(11, 91)
        Me.LabelGroup.Name = "LabelGroup"
        Me.LabelGroup.Size = New System.Drawing.Size(39, 16)
        Me.LabelGroup.TabIndex = 5
        Me.LabelGroup.Text = "8888"
        '
        'LabelPendType
        '
        Me.LabelPendType.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.LabelPendType.Font = New System.Drawing.Font("Arial Narrow", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPendType.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelPendType.Location = New System.Drawing.Point(8, 0)
        Me.LabelPendType.Name = "LabelPendType"
        Me.LabelPendType.Size = New System.Drawing.Size(206, 32)
        Me.LabelPendType.TabIndex = 4
        Me.LabelPendType.Text = "25"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Label3"
        '
        'LabelTNO
        '
        Me.LabelTNO.AutoSize = True
        Me.LabelTNO.Font = New System.Drawing.Font("Stencil", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTNO.Location = New System.Drawing.Point(8, 30)
        Me.LabelTNO.Name = "LabelTNO"
        Me.LabelTNO.Size = New System.Drawing.Size(46, 32)
        Me.LabelTNO.TabIndex = 2
        Me.LabelTNO.Text = "25"
        '
        'LVTables
        '
        Me.LVTables.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LVTables.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.LVTables.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVTables.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVTables.GridLines = True
        Me.LVTables.HideSelection = False
        Me.LVTables.Location = New System.Drawing.Point(-54, 106)
        Me.LVTables.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LVTables.MultiSelect = False
        Me.LVTables.Name = "LVTables"
        Me.LVTables.OwnerDraw = True
        Me.LVTables.Size = New System.Drawing.Size(35, 455)
        Me.LVTables.TabIndex = 9
        Me.LVTables.TileSize = New System.Drawing.Size(50, 50)
        Me.LVTables.UseCompatibleStateImageBehavior = False
        Me.LVTables.View = System.Windows.Forms.View.Tile
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "tables.jpg")
        Me.ImageList2.Images.SetKeyName(1, "table-sitting-Green.gif")
        Me.ImageList2.Images.SetKeyName(2, "table-sitting-RED.gif")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'PanelTable
        '
        Me.PanelTable.Controls.Add(Me.Label1)
        Me.PanelTable.Controls.Add(Me.LVTables)
        Me.PanelTable.Font = New System.Drawing.Font("Stencil", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelTable.Location = New System.Drawing.Point(340, 356)
        Me.PanelTable.Name = "PanelTable"
        Me.PanelTable.Size = New System.Drawing.Size(225, 254)
        Me.PanelTable.TabIndex = 10
        Me.PanelTable.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Stencil", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(520, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 19)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Table Service"
        '
        'PanelRooms
        '
        Me.PanelRooms.Controls.Add(Me.Label2)
        Me.PanelRooms.Controls.Add(Me.LVRooms)
        Me.PanelRooms.Location = New System.Drawing.Point(225, 183)
        Me.PanelRooms.Name = "PanelRooms"
        Me.PanelRooms.Size = New System.Drawing.Size(127, 63)
        Me.PanelRooms.TabIndex = 11
        Me.PanelRooms.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(520, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 19)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Room Service"
        '
        'LVRooms
        '
        Me.LVRooms.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LVRooms.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.LVRooms.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVRooms.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVRooms.GridLines = True
        Me.LVRooms.HideSelection = False
        Me.LVRooms.Location = New System.Drawing.Point(41, 18)
        Me.LVRooms.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LVRooms.MultiSelect = False
        Me.LVRooms.Name = "LVRooms"
        Me.LVRooms.OwnerDraw = True
        Me.LVRooms.Size = New System.Drawing.Size(68, 38)
        Me.LVRooms.TabIndex = 9
        Me.LVRooms.TileSize = New System.Drawing.Size(100, 50)
        Me.LVRooms.UseCompatibleStateImageBehavior = False
        Me.LVRooms.View = System.Windows.Forms.View.Tile
        '
        'PanelDDLY
        '
        Me.PanelDDLY.Controls.Add(Me.TextBox4)
        Me.PanelDDLY.Controls.Add(Me.TextBox3)
        Me.PanelDDLY.Controls.Add(Me.TextBox2)
        Me.PanelDDLY.Controls.Add(Me.TextBox1)
        Me.PanelDDLY.Controls.Add(Me.PbList1)
        Me.PanelDDLY.Controls.Add(Me.Label4)
        Me.PanelDDLY.Controls.Add(Me.LVDDLY)
        Me.PanelDDLY.Location = New System.Drawing.Point(372, 189)
        Me.PanelDDLY.Name = "PanelDDLY"
        Me.PanelDDLY.Size = New System.Drawing.Size(241, 95)
        Me.PanelDDLY.TabIndex = 12
        Me.PanelDDLY.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Location = New System.Drawing.Point(346, 82)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(267, 19)
        Me.TextBox4.TabIndex = 15
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Location = New System.Drawing.Point(346, 63)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(267, 19)
        Me.TextBox3.TabIndex = 14
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(346, 101)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(267, 19)
        Me.TextBox2.TabIndex = 13
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(346, 44)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(267, 19)
        Me.TextBox1.TabIndex = 12
        '
        'PbList1
        '
        Me.PbList1.BackColor = System.Drawing.Color.Maroon
        Me.PbList1.CNSTR = Nothing
        Me.PbList1.DPMember = Nothing
        Me.PbList1.Font = New System.Drawing.Font("Stencil", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PbList1.ListItemsCount = 17
        Me.PbList1.Location = New System.Drawing.Point(12, 21)
        Me.PbList1.Name = "PbList1"
        Me.PbList1.Size = New System.Drawing.Size(247, 350)
        Me.PbList1.SQL = Nothing
        Me.PbList1.TabIndex = 11
        Me.PbList1.VALMember = Nothing
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(509, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 19)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Door Delivery"
        '
        'LVDDLY
        '
        Me.LVDDLY.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LVDDLY.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.LVDDLY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVDDLY.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVDDLY.GridLines = True
        Me.LVDDLY.HideSelection = False
        Me.LVDDLY.Location = New System.Drawing.Point(91, 34)
        Me.LVDDLY.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LVDDLY.MultiSelect = False
        Me.LVDDLY.Name = "LVDDLY"
        Me.LVDDLY.OwnerDraw = True
        Me.LVDDLY.Size = New System.Drawing.Size(119, 48)
        Me.LVDDLY.TabIndex = 9
        Me.LVDDLY.TileSize = New System.Drawing.Size(275, 50)
        Me.LVDDLY.UseCompatibleStateImageBehavior = False
        Me.LVDDLY.View = System.Windows.Forms.View.Tile
        '
        'PanelGroup
        '
        Me.PanelGroup.Controls.Add(Me.Label5)
        Me.PanelGroup.Controls.Add(Me.LVGroup)
        Me.PanelGroup.Location = New System.Drawing.Point(225, 295)
        Me.PanelGroup.Name = "PanelGroup"
        Me.PanelGroup.Size = New System.Drawing.Size(50, 50)
        Me.PanelGroup.TabIndex = 13
        Me.PanelGroup.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(520, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 19)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Group"
        '
        'LVGroup
        '
        Me.LVGroup.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LVGroup.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.LVGroup.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVGroup.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVGroup.GridLines = True
        Me.LVGroup.HideSelection = False
        Me.LVGroup.Location = New System.Drawing.Point(3, 13)
        Me.LVGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LVGroup.MultiSelect = False
        Me.LVGroup.Name = "LVGroup"
        Me.LVGroup.OwnerDraw = True
        Me.LVGroup.Size = New System.Drawing.Size(32, 33)
        Me.LVGroup.TabIndex = 9
        Me.LVGroup.TileSize = New System.Drawing.Size(200, 50)
        Me.LVGroup.UseCompatibleStateImageBehavior = False
        Me.LVGroup.View = System.Windows.Forms.View.Tile
        '
        'PanelClass
        '
        Me.PanelClass.Controls.Add(Me.Label6)
        Me.PanelClass.Controls.Add(Me.LVClass)
        Me.PanelClass.Location = New System.Drawing.Point(291, 290)
        Me.PanelClass.Name = "PanelClass"
        Me.PanelClass.Size = New System.Drawing.Size(50, 55)
        Me.PanelClass.TabIndex = 14
        Me.PanelClass.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(520, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 19)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Class"
        '
        'LVClass
        '
        Me.LVClass.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LVClass.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.LVClass.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVClass.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVClass.GridLines = True
        Me.LVClass.HideSelection = False
        Me.LVClass.Location = New System.Drawing.Point(3, 14)
        Me.LVClass.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LVClass.MultiSelect = False
        Me.LVClass.Name = "LVClass"
        Me.LVClass.OwnerDraw = True
        Me.LVClass.Size = New System.Drawing.Size(34, 37)
        Me.LVClass.TabIndex = 9
        Me.LVClass.TileSize = New System.Drawing.Size(200, 50)
        Me.LVClass.UseCompatibleStateImageBehavior = False
        Me.LVClass.View = System.Windows.Forms.View.Tile
        '
        'PanelSubClass
        '
        Me.PanelSubClass.Controls.Add(Me.Label7)
        Me.PanelSubClass.Controls.Add(Me.LVSubClass)
        Me.PanelSubClass.Location = New System.Drawing.Point(372, 290)
        Me.PanelSubClass.Name = "PanelSubClass"
        Me.PanelSubClass.Size = New System.Drawing.Size(50, 55)
        Me.PanelSubClass.TabIndex = 15
        Me.PanelSubClass.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(520, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 19)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Sub-Class"
        '
        'LVSubClass
        '
        Me.LVSubClass.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LVSubClass.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.LVSubClass.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVSubClass.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVSubClass.GridLines = True
        Me.LVSubClass.HideSelection = False
        Me.LVSubClass.Location = New System.Drawing.Point(17, 14)
        Me.LVSubClass.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LVSubClass.MultiSelect = False
        Me.LVSubClass.Name = "LVSubClass"
        Me.LVSubClass.OwnerDraw = True
        Me.LVSubClass.Size = New System.Drawing.Size(19, 21)
        Me.LVSubClass.TabIndex = 9
        Me.LVSubClass.TileSize = New System.Drawing.Size(200, 50)
        Me.LVSubClass.UseCompatibleStateImageBehavior = False
        Me.LVSubClass.View = System.Windows.Forms.View.Tile
        '
        'PanelItems
        '
        Me.PanelItems.Controls.Add(Me.Label8)
        Me.PanelItems.Controls.Add(Me.LVItems)
        Me.PanelItems.Location = New System.Drawing.Point(225, 74)
        Me.PanelItems.Name = "PanelItems"
        Me.PanelItems.Size = New System.Drawing.Size(357, 87)
        Me.PanelItems.TabIndex = 16
        Me.PanelItems.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(520, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 19)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Sub-Class"
        '
        'LVItems
        '
        Me.LVItems.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LVItems.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.LVItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVItems.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVItems.GridLines = True
        Me.LVItems.HideSelection = False
        Me.LVItems.Location = New System.Drawing.Point(41, 38)
        Me.LVItems.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LVItems.MultiSelect = False
        Me.LVItems.Name = "LVItems"
        Me.LVItems.OwnerDraw = True
        Me.LVItems.Size = New System.Drawing.Size(117, 28)
        Me.LVItems.TabIndex = 9
        Me.LVItems.TileSize = New System.Drawing.Size(150, 40)
        Me.LVItems.UseCompatibleStateImageBehavior = False
        Me.LVItems.View = System.Windows.Forms.View.Tile
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem, Me.IncreaseToolStripMenuItem, Me.DecreaseToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(211, 106)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(210, 34)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'IncreaseToolStripMenuItem
        '
        Me.IncreaseToolStripMenuItem.Name = "IncreaseToolStripMenuItem"
        Me.IncreaseToolStripMenuItem.Size = New System.Drawing.Size(210, 34)
        Me.IncreaseToolStripMenuItem.Text = "Increase"
        '
        'DecreaseToolStripMenuItem
        '
        Me.DecreaseToolStripMenuItem.Name = "DecreaseToolStripMenuItem"
        Me.DecreaseToolStripMenuItem.Size = New System.Drawing.Size(210, 34)
        Me.DecreaseToolStripMenuItem.Text = "Decrease"
        '
        'Frm_TSN_Starter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelItems)
        Me.Controls.Add(Me.PanelSubClass)
        Me.Controls.Add(Me.PanelClass)
        Me.Controls.Add(Me.PanelGroup)
        Me.Controls.Add(Me.PanelDDLY)
        Me.Controls.Add(Me.PanelRooms)
        Me.Controls.Add(Me.PanelTable)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Stencil", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Frm_TSN_Starter"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_TSN_Starter"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.PanelTable.ResumeLayout(False)
        Me.PanelTable.PerformLayout()
        Me.PanelRooms.ResumeLayout(False)
        Me.PanelRooms.PerformLayout()
        Me.PanelDDLY.ResumeLayout(False)
        Me.PanelDDLY.PerformLayout()
        Me.PanelGroup.ResumeLayout(False)
        Me.PanelGroup.PerformLayout()
        Me.PanelClass.ResumeLayout(False)
        Me.PanelClass.PerformLayout()
        Me.PanelSubClass.ResumeLayout(False)
        Me.PanelSubClass.PerformLayout()
        Me.PanelItems.ResumeLayout(False)
        Me.PanelItems.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
