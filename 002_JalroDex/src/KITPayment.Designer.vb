<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KITPayment
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TPCash = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TPRS = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelCO = New System.Windows.Forms.Label()
        Me.CBAutoDiscount = New System.Windows.Forms.CheckBox()
        Me.FFCheckBox = New System.Windows.Forms.CheckBox()
        Me.LBLGuestName = New System.Windows.Forms.Label()
        Me.TBBR = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GLAC = New System.Windows.Forms.TabPage()
        Me.TPCRCD = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CrCardType = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CRCardNo = New System.Windows.Forms.MaskedTextBox()
        Me.TPComp = New System.Windows.Forms.TabPage()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TBBalance = New JalroDex.TBNUmber()
        Me.TBTenderAmt = New JalroDex.TBNUmber()
        Me.PbList3 = New JalroDex.PBList()
        Me.TBBRName = New JalroDex.TBNUmber()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PbList1 = New JalroDex.PBTBList()
        Me.TBGSTIN = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CrCardName = New JalroDex.TBNUmber()
        Me.TBCompName = New JalroDex.TBNUmber()
        Me.PbList2 = New JalroDex.PBList()
        Me.TabControl1.SuspendLayout()
        Me.TPCash.SuspendLayout()
        Me.TPRS.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TBBR.SuspendLayout()
        Me.GLAC.SuspendLayout()
        Me.TPCRCD.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TPComp.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TPCash)
        Me.TabControl1.Controls.Add(Me.TPRS)
        Me.TabControl1.Controls.Add(Me.TBBR)
        Me.TabControl1.Controls.Add(Me.GLAC)
        Me.TabControl1.Controls.Add(Me.TPCRCD)
        Me.TabControl1.Controls.Add(Me.TPComp)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(75, 30)
        Me.TabControl1.Location = New System.Drawing.Point(1, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(479, 337)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TPCash
        '
        Me.TPCash.BackColor = System.Drawing.Color.Beige
        Me.TPCash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPCash.Controls.Add(Me.Label9)
        Me.TPCash.Controls.Add(Me.TBBalance)
        Me.TPCash.Controls.Add(Me.Label8)
        Me.TPCash.Controls.Add(Me.Label7)
        Me.TPCash.Controls.Add(Me.TBTenderAmt)
        Me.TPCash.Controls.Add(Me.Label1)
        Me.TPCash.Location = New System.Drawing.Point(4, 34)
        Me.TPCash.Margin = New System.Windows.Forms.Padding(4)
        Me.TPCash.Name = "TPCash"
        Me.TPCash.Padding = New System.Windows.Forms.Padding(4)
        Me.TPCash.Size = New System.Drawing.Size(471, 299)
        Me.TPCash.TabIndex = 0
        Me.TPCash.Text = "Cash "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(166, 105)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Label9"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Balance to Pay"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(164, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Enter the Tendered Amount"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cash Payment"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TPRS
        '
        Me.TPRS.BackColor = System.Drawing.Color.OliveDrab
        Me.TPRS.Controls.Add(Me.GroupBox2)
        Me.TPRS.Location = New System.Drawing.Point(4, 34)
        Me.TPRS.Margin = New System.Windows.Forms.Padding(4)
        Me.TPRS.Name = "TPRS"
        Me.TPRS.Padding = New System.Windows.Forms.Padding(4)
        Me.TPRS.Size = New System.Drawing.Size(471, 299)
        Me.TPRS.TabIndex = 1
        Me.TPRS.Text = "Room Acct."
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.YellowGreen
        Me.GroupBox2.Controls.Add(Me.LabelCO)
        Me.GroupBox2.Controls.Add(Me.CBAutoDiscount)
        Me.GroupBox2.Controls.Add(Me.FFCheckBox)
        Me.GroupBox2.Controls.Add(Me.PbList3)
        Me.GroupBox2.Controls.Add(Me.LBLGuestName)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(384, 193)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'LabelCO
        '
        Me.LabelCO.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCO.ForeColor = System.Drawing.Color.MediumBlue
        Me.LabelCO.Location = New System.Drawing.Point(124, 55)
        Me.LabelCO.Name = "LabelCO"
        Me.LabelCO.Size = New System.Drawing.Size(230, 23)
        Me.LabelCO.TabIndex = 5
        Me.LabelCO.Text = "test client"
        Me.LabelCO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CBAutoDiscount
        '
        Me.CBAutoDiscount.AutoSize = True
        Me.CBAutoDiscount.Location = New System.Drawing.Point(124, 12)
        Me.CBAutoDiscount.Name = "CBAutoDiscount"
        Me.CBAutoDiscount.Size = New System.Drawing.Size(135, 17)
        Me.CBAutoDiscount.TabIndex = 4
        Me.CBAutoDiscount.Text = "Stop Auto Discount"
        Me.CBAutoDiscount.UseVisualStyleBackColor = True
        '
        'FFCheckBox
        '
        Me.FFCheckBox.AutoSize = True
        Me.FFCheckBox.Location = New System.Drawing.Point(124, 82)
        Me.FFCheckBox.Name = "FFCheckBox"
        Me.FFCheckBox.Size = New System.Drawing.Size(172, 17)
        Me.FFCheckBox.TabIndex = 3
        Me.FFCheckBox.Text = "Free Food Under Package"
        Me.FFCheckBox.UseVisualStyleBackColor = True
        '
        'LBLGuestName
        '
        Me.LBLGuestName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLGuestName.ForeColor = System.Drawing.Color.Black
        Me.LBLGuestName.Location = New System.Drawing.Point(124, 32)
        Me.LBLGuestName.Name = "LBLGuestName"
        Me.LBLGuestName.Size = New System.Drawing.Size(230, 23)
        Me.LBLGuestName.TabIndex = 1
        Me.LBLGuestName.Text = "test client"
        Me.LBLGuestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBBR
        '
        Me.TBBR.Controls.Add(Me.Label2)
        Me.TBBR.Controls.Add(Me.TBBRName)
        Me.TBBR.Location = New System.Drawing.Point(4, 34)
        Me.TBBR.Name = "TBBR"
        Me.TBBR.Padding = New System.Windows.Forms.Padding(3)
        Me.TBBR.Size = New System.Drawing.Size(471, 299)
        Me.TBBR.TabIndex = 5
        Me.TBBR.Text = "Bills Rec."
        Me.TBBR.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Enter Client Name"
        '
        'GLAC
        '
        Me.GLAC.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GLAC.Controls.Add(Me.SplitContainer1)
        Me.GLAC.Location = New System.Drawing.Point(4, 34)
        Me.GLAC.Margin = New System.Windows.Forms.Padding(4)
        Me.GLAC.Name = "GLAC"
        Me.GLAC.Padding = New System.Windows.Forms.Padding(4)
        Me.GLAC.Size = New System.Drawing.Size(471, 299)
        Me.GLAC.TabIndex = 3
        Me.GLAC.Text = "GL A/C"
        '
        'TPCRCD
        '
        Me.TPCRCD.BackColor = System.Drawing.Color.PeachPuff
        Me.TPCRCD.Controls.Add(Me.GroupBox1)
        Me.TPCRCD.Location = New System.Drawing.Point(4, 34)
        Me.TPCRCD.Margin = New System.Windows.Forms.Padding(4)
        Me.TPCRCD.Name = "TPCRCD"
        Me.TPCRCD.Padding = New System.Windows.Forms.Padding(4)
        Me.TPCRCD.Size = New System.Drawing.Size(471, 299)
        Me.TPCRCD.TabIndex = 2
        Me.TPCRCD.Text = "Cr.Card"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CrCardType)
        Me.GroupBox1.Controls.Add(Me.CrCardName)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.CRCardNo)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(336, 149)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'CrCardType
        '
        Me.CrCardType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CrCardType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CrCardType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CrCardType.FormattingEnabled = True
        Me.CrCardType.Items.AddRange(New Object() {"Visa", "Master", "American Express", "Others"})
        Me.CrCardType.Location = New System.Drawing.Point(136, 93)
        Me.CrCardType.Name = "CrCardType"
        Me.CrCardType.Size = New System.Drawing.Size(169, 21)
        Me.CrCardType.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(29, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 24)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Cr.Card Type"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 24)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Cr.Card Holder"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(29, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 24)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Cr.Card No."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CRCardNo
        '
        Me.CRCardNo.Location = New System.Drawing.Point(136, 21)
        Me.CRCardNo.Mask = "0000-0000-0000-0000"
        Me.CRCardNo.Name = "CRCardNo"
        Me.CRCardNo.Size = New System.Drawing.Size(170, 21)
        Me.CRCardNo.TabIndex = 0
        '
        'TPComp
        '
        Me.TPComp.BackColor = System.Drawing.Color.Pink
        Me.TPComp.Controls.Add(Me.SplitContainer3)
        Me.TPComp.Controls.Add(Me.SplitContainer2)
        Me.TPComp.Location = New System.Drawing.Point(4, 34)
        Me.TPComp.Margin = New System.Windows.Forms.Padding(4)
        Me.TPComp.Name = "TPComp"
        Me.TPComp.Padding = New System.Windows.Forms.Padding(4)
        Me.TPComp.Size = New System.Drawing.Size(471, 299)
        Me.TPComp.TabIndex = 4
        Me.TPComp.Text = "Complementary"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Location = New System.Drawing.Point(29, 18)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer3.Panel1.Controls.Add(Me.TBCompName)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.Button6)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Button5)
        Me.SplitContainer3.Size = New System.Drawing.Size(20, 54)
        Me.SplitContainer3.SplitterDistance = 25
        Me.SplitContainer3.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Enter Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(3, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 29)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "&Back"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(89, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 29)
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "&Update"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Location = New System.Drawing.Point(222, 86)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.PbList2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Button4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Button3)
        Me.SplitContainer2.Size = New System.Drawing.Size(245, 209)
        Me.SplitContainer2.SplitterDistance = 119
        Me.SplitContainer2.TabIndex = 0
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(4, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(76, 30)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "&Refresh"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(4, 39)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(76, 30)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "&New"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TBBalance
        '
        Me.TBBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBBalance.DecLen = 0
        Me.TBBalance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBBalance.Location = New System.Drawing.Point(44, 130)
        Me.TBBalance.Name = "TBBalance"
        Me.TBBalance.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBBalance.Onchanged = False
        Me.TBBalance.ReadOnly = True
        Me.TBBalance.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBalance.Size = New System.Drawing.Size(128, 24)
        Me.TBBalance.TabIndex = 4
        Me.TBBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBBalance.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBTenderAmt
        '
        Me.TBTenderAmt.BackColor = System.Drawing.Color.White
        Me.TBTenderAmt.DecLen = 0
        Me.TBTenderAmt.Location = New System.Drawing.Point(44, 72)
        Me.TBTenderAmt.Name = "TBTenderAmt"
        Me.TBTenderAmt.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBTenderAmt.Onchanged = False
        Me.TBTenderAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTenderAmt.Size = New System.Drawing.Size(128, 21)
        Me.TBTenderAmt.TabIndex = 1
        Me.TBTenderAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBTenderAmt.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'PbList3
        '
        Me.PbList3.BackColor = System.Drawing.Color.Maroon
        Me.PbList3.CNSTR = Nothing
        Me.PbList3.DPMember = Nothing
        Me.PbList3.ListItemsCount = 8
        Me.PbList3.Location = New System.Drawing.Point(16, 12)
        Me.PbList3.Name = "PbList3"
        Me.PbList3.Size = New System.Drawing.Size(102, 165)
        Me.PbList3.SQL = Nothing
        Me.PbList3.TabIndex = 2
        Me.PbList3.VALMember = Nothing
        '
        'TBBRName
        '
        Me.TBBRName.BackColor = System.Drawing.Color.White
        Me.TBBRName.DecLen = 0
        Me.TBBRName.Location = New System.Drawing.Point(15, 26)
        Me.TBBRName.Name = "TBBRName"
        Me.TBBRName.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBBRName.Onchanged = False
        Me.TBBRName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBRName.Size = New System.Drawing.Size(226, 21)
        Me.TBBRName.TabIndex = 0
        Me.TBBRName.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PbList1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TBGSTIN)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button1)
        Me.SplitContainer1.Size = New System.Drawing.Size(463, 291)
        Me.SplitContainer1.SplitterDistance = 288
        Me.SplitContainer1.TabIndex = 0
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(0, 25)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(288, 266)
        Me.ListBox1.TabIndex = 2
        '
        'PbList1
        '
        Me.PbList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PbList1.CNSTR = Nothing
        Me.PbList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PbList1.DPMember = Nothing
        Me.PbList1.ListItemsCount = 0
        Me.PbList1.Location = New System.Drawing.Point(0, 0)
        Me.PbList1.Name = "PbList1"
        Me.PbList1.SHLSTBOX = False
        Me.PbList1.Size = New System.Drawing.Size(288, 25)
        Me.PbList1.SQL = Nothing
        Me.PbList1.TabIndex = 1
        Me.PbList1.VALMember = Nothing
        '
        'TBGSTIN
        '
        Me.TBGSTIN.Location = New System.Drawing.Point(13, 116)
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.ReadOnly = True
        Me.TBGSTIN.Size = New System.Drawing.Size(140, 21)
        Me.TBGSTIN.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(13, 46)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 29)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&Refresh"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(13, 81)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&New GL A/C"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CrCardName
        '
        Me.CrCardName.DecLen = 0
        Me.CrCardName.Location = New System.Drawing.Point(134, 59)
        Me.CrCardName.MaxLength = 50
        Me.CrCardName.Name = "CrCardName"
        Me.CrCardName.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.CrCardName.Onchanged = False
        Me.CrCardName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.CrCardName.Size = New System.Drawing.Size(171, 21)
        Me.CrCardName.TabIndex = 4
        Me.CrCardName.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBCompName
        '
        Me.TBCompName.DecLen = 0
        Me.TBCompName.Location = New System.Drawing.Point(28, 50)
        Me.TBCompName.Name = "TBCompName"
        Me.TBCompName.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBCompName.Onchanged = False
        Me.TBCompName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCompName.Size = New System.Drawing.Size(259, 21)
        Me.TBCompName.TabIndex = 0
        Me.TBCompName.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'PbList2
        '
        Me.PbList2.BackColor = System.Drawing.Color.Maroon
        Me.PbList2.CNSTR = Nothing
        Me.PbList2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PbList2.DPMember = Nothing
        Me.PbList2.ListItemsCount = 10
        Me.PbList2.Location = New System.Drawing.Point(0, 0)
        Me.PbList2.Name = "PbList2"
        Me.PbList2.Size = New System.Drawing.Size(119, 209)
        Me.PbList2.SQL = Nothing
        Me.PbList2.TabIndex = 0
        Me.PbList2.VALMember = Nothing
        '
        'KITPayment
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "KITPayment"
        Me.Size = New System.Drawing.Size(476, 336)
        Me.TabControl1.ResumeLayout(False)
        Me.TPCash.ResumeLayout(False)
        Me.TPCash.PerformLayout()
        Me.TPRS.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TBBR.ResumeLayout(False)
        Me.TBBR.PerformLayout()
        Me.GLAC.ResumeLayout(False)
        Me.TPCRCD.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TPComp.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TPCash As System.Windows.Forms.TabPage
    Friend WithEvents TPComp As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LBLGuestName As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GLAC As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TBBR As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents CRCardNo As System.Windows.Forms.MaskedTextBox
    Public WithEvents CrCardType As System.Windows.Forms.ComboBox
    Public WithEvents CrCardName As JalroDex.TBNUmber
    Public WithEvents PbList2 As JalroDex.PBList
    Public WithEvents TBBRName As JalroDex.TBNUmber
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBCompName As JalroDex.TBNUmber
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents CBAutoDiscount As System.Windows.Forms.CheckBox
    Public WithEvents FFCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents PbList3 As JalroDex.PBList
    Friend WithEvents TBBalance As JalroDex.TBNUmber
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBTenderAmt As JalroDex.TBNUmber
    Public WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TBGSTIN As System.Windows.Forms.TextBox
    Friend WithEvents LabelCO As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents TPRS As System.Windows.Forms.TabPage
    Public WithEvents TPCRCD As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents PbList1 As JalroDex.PBTBList
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox

End Class
