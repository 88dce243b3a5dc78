<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_PhOutletOpen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_PhOutletOpen))
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBoxSTTAbleOpen = New System.Windows.Forms.ComboBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TBSTRate = New JalroDex.TBNUmber()
        Me.LabelSTRate = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TBSTName = New JalroDex.TBNUmber()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBoxGLfornoselfdeal = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBoxGL = New System.Windows.Forms.ComboBox()
        Me.CBSelfDeal = New System.Windows.Forms.CheckBox()
        Me.ButtonOther = New System.Windows.Forms.Button()
        Me.ButtonSTD = New System.Windows.Forms.Button()
        Me.ButtonLocal = New System.Windows.Forms.Button()
        Me.CBFree = New System.Windows.Forms.CheckBox()
        Me.CBLux = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxCO1 = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TBBillPrefix = New JalroDex.TBNUmber()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBoxSTTableOpen2 = New System.Windows.Forms.ComboBox()
        Me.TBSTRate2 = New JalroDex.TBNUmber()
        Me.LabelSTName2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBoxGLCO1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBoxGLRS = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxGLDiscount = New System.Windows.Forms.ComboBox()
        Me.ComboBoxGLSales = New System.Windows.Forms.ComboBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxCO2 = New System.Windows.Forms.ComboBox()
        Me.TBSTName2 = New JalroDex.TBNUmber()
        Me.TBChannelSHName = New JalroDex.TBNUmber()
        Me.TBChannelName = New JalroDex.TBNUmber()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ComboBoxGLAccount = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TBSAC = New JalroDex.TBNUmber()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LabelCompanyName = New System.Windows.Forms.Label()
        Me.TBBillPreFixEdit = New JalroDex.TBNUmber()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBoxSTTable = New System.Windows.Forms.ComboBox()
        Me.LabelSTName3 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.CBGLDiscount3 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CBGLInHotelBooks = New System.Windows.Forms.ComboBox()
        Me.CBGLRSDueinHotelBook3 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonSave3 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CBGLSales3 = New System.Windows.Forms.ComboBox()
        Me.CBFree3 = New System.Windows.Forms.CheckBox()
        Me.CBLT3 = New System.Windows.Forms.CheckBox()
        Me.CBSelfDeal3 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxPH = New System.Windows.Forms.ComboBox()
        Me.TBSTName3 = New JalroDex.TBNUmber()
        Me.TBStrate3 = New JalroDex.TBNUmber()
        Me.TBSCRate = New JalroDex.TBNUmber()
        Me.TBNewShortName = New JalroDex.TBNUmber()
        Me.TBNewName = New JalroDex.TBNUmber()
        Me.TBSACnew = New JalroDex.TBNUmber()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(907, 564)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(97, 40)
        Me.ButtonExit.TabIndex = 82
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.ItemSize = New System.Drawing.Size(200, 30)
        Me.TabControl1.Location = New System.Drawing.Point(203, 76)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(626, 423)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 84
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.ComboBoxSTTAbleOpen)
        Me.TabPage1.Controls.Add(Me.Button5)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.TBSTRate)
        Me.TabPage1.Controls.Add(Me.LabelSTRate)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TBSTName)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.ButtonOther)
        Me.TabPage1.Controls.Add(Me.ButtonSTD)
        Me.TabPage1.Controls.Add(Me.ButtonLocal)
        Me.TabPage1.Controls.Add(Me.CBFree)
        Me.TabPage1.Controls.Add(Me.CBLux)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ComboBoxCO1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(618, 385)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Open Default Accounts"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(422, 122)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(127, 13)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "Select Service Tax Table"
        Me.Label22.Visible = False
        '
        'ComboBoxSTTAbleOpen
        '
        Me.ComboBoxSTTAbleOpen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSTTAbleOpen.FormattingEnabled = True
        Me.ComboBoxSTTAbleOpen.Location = New System.Drawing.Point(425, 138)
        Me.ComboBoxSTTAbleOpen.Name = "ComboBoxSTTAbleOpen"
        Me.ComboBoxSTTAbleOpen.Size = New System.Drawing.Size(187, 21)
        Me.ComboBoxSTTAbleOpen.TabIndex = 21
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(576, 306)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(39, 31)
        Me.Button5.TabIndex = 19
        Me.Button5.Text = "ST"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(576, 252)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(39, 31)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "ST"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(576, 199)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(39, 31)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "ST"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'TBSTRate
        '
        Me.TBSTRate.DecLen = CType(2, Short)
        Me.TBSTRate.Location = New System.Drawing.Point(425, 70)
        Me.TBSTRate.Name = "TBSTRate"
        Me.TBSTRate.NumOnly = JalroDex.TBNUmber.Numonly1.ZeroPositive
        Me.TBSTRate.Onchanged = False
        Me.TBSTRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSTRate.Size = New System.Drawing.Size(57, 20)
        Me.TBSTRate.TabIndex = 16
        Me.TBSTRate.Text = "0.00"
        Me.TBSTRate.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        Me.TBSTRate.Visible = False
        '
        'LabelSTRate
        '
        Me.LabelSTRate.AutoSize = True
        Me.LabelSTRate.BackColor = System.Drawing.Color.Transparent
        Me.LabelSTRate.Location = New System.Drawing.Point(422, 54)
        Me.LabelSTRate.Name = "LabelSTRate"
        Me.LabelSTRate.Size = New System.Drawing.Size(47, 13)
        Me.LabelSTRate.TabIndex = 15
        Me.LabelSTRate.Text = "ST Rate"
        Me.LabelSTRate.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(422, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(162, 13)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Name of the Tax In your Territory"
        Me.Label18.Visible = False
        '
        'TBSTName
        '
        Me.TBSTName.DecLen = CType(0, Short)
        Me.TBSTName.Location = New System.Drawing.Point(425, 31)
        Me.TBSTName.Name = "TBSTName"
        Me.TBSTName.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBSTName.Onchanged = False
        Me.TBSTName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSTName.Size = New System.Drawing.Size(147, 20)
        Me.TBSTName.TabIndex = 13
        Me.TBSTName.Text = "Sales Tax"
        Me.TBSTName.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        Me.TBSTName.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.CBSelfDeal)
        Me.GroupBox1.Location = New System.Drawing.Point(35, 70)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 196)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "No-SelfDeal Settings"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.ComboBoxGLfornoselfdeal)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.ComboBoxGL)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(346, 135)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(10, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(349, 29)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Select the A/C in the Books of Hotel  to which the selected company's dues will b" & _
    "e credited"
        '
        'ComboBoxGLfornoselfdeal
        '
        Me.ComboBoxGLfornoselfdeal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGLfornoselfdeal.FormattingEnabled = True
        Me.ComboBoxGLfornoselfdeal.Location = New System.Drawing.Point(10, 104)
        Me.ComboBoxGLfornoselfdeal.Name = "ComboBoxGLfornoselfdeal"
        Me.ComboBoxGLfornoselfdeal.Size = New System.Drawing.Size(329, 21)
        Me.ComboBoxGLfornoselfdeal.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(10, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(316, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Select the Account to which the Room Service A/C to be debited"
        '
        'ComboBoxGL
        '
        Me.ComboBoxGL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGL.FormattingEnabled = True
        Me.ComboBoxGL.Location = New System.Drawing.Point(10, 34)
        Me.ComboBoxGL.Name = "ComboBoxGL"
        Me.ComboBoxGL.Size = New System.Drawing.Size(329, 21)
        Me.ComboBoxGL.TabIndex = 12
        '
        'CBSelfDeal
        '
        Me.CBSelfDeal.BackColor = System.Drawing.Color.Transparent
        Me.CBSelfDeal.Location = New System.Drawing.Point(10, 19)
        Me.CBSelfDeal.Name = "CBSelfDeal"
        Me.CBSelfDeal.Size = New System.Drawing.Size(346, 30)
        Me.CBSelfDeal.TabIndex = 1
        Me.CBSelfDeal.Text = "Check if the Room Service Bills To be Collected through the Hotel"
        Me.CBSelfDeal.UseVisualStyleBackColor = False
        '
        'ButtonOther
        '
        Me.ButtonOther.Enabled = False
        Me.ButtonOther.Location = New System.Drawing.Point(425, 306)
        Me.ButtonOther.Name = "ButtonOther"
        Me.ButtonOther.Size = New System.Drawing.Size(148, 31)
        Me.ButtonOther.TabIndex = 7
        Me.ButtonOther.Text = "Other Charges Channel"
        Me.ButtonOther.UseVisualStyleBackColor = True
        '
        'ButtonSTD
        '
        Me.ButtonSTD.Enabled = False
        Me.ButtonSTD.Location = New System.Drawing.Point(425, 252)
        Me.ButtonSTD.Name = "ButtonSTD"
        Me.ButtonSTD.Size = New System.Drawing.Size(148, 31)
        Me.ButtonSTD.TabIndex = 6
        Me.ButtonSTD.Text = "STD Calls Channel"
        Me.ButtonSTD.UseVisualStyleBackColor = True
        '
        'ButtonLocal
        '
        Me.ButtonLocal.Enabled = False
        Me.ButtonLocal.Location = New System.Drawing.Point(425, 199)
        Me.ButtonLocal.Name = "ButtonLocal"
        Me.ButtonLocal.Size = New System.Drawing.Size(148, 31)
        Me.ButtonLocal.TabIndex = 5
        Me.ButtonLocal.Text = "Local Calls - Channel"
        Me.ButtonLocal.UseVisualStyleBackColor = True
        '
        'CBFree
        '
        Me.CBFree.BackColor = System.Drawing.Color.Transparent
        Me.CBFree.Location = New System.Drawing.Point(181, 284)
        Me.CBFree.Name = "CBFree"
        Me.CBFree.Size = New System.Drawing.Size(216, 53)
        Me.CBFree.TabIndex = 4
        Me.CBFree.Text = "Free Items Under Package NOT to be Vouched"
        Me.CBFree.UseVisualStyleBackColor = False
        '
        'CBLux
        '
        Me.CBLux.BackColor = System.Drawing.Color.Transparent
        Me.CBLux.Location = New System.Drawing.Point(35, 284)
        Me.CBLux.Name = "CBLux"
        Me.CBLux.Size = New System.Drawing.Size(140, 53)
        Me.CBLux.TabIndex = 3
        Me.CBLux.Text = "Luxury Tax Applicable"
        Me.CBLux.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(33, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select the Company to which this Channel belongs"
        '
        'ComboBoxCO1
        '
        Me.ComboBoxCO1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCO1.FormattingEnabled = True
        Me.ComboBoxCO1.Location = New System.Drawing.Point(36, 43)
        Me.ComboBoxCO1.Name = "ComboBoxCO1"
        Me.ComboBoxCO1.Size = New System.Drawing.Size(228, 21)
        Me.ComboBoxCO1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPage2.Controls.Add(Me.TBSACnew)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.TBBillPrefix)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.ComboBoxSTTableOpen2)
        Me.TabPage2.Controls.Add(Me.TBSTRate2)
        Me.TabPage2.Controls.Add(Me.LabelSTName2)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.ComboBoxGLDiscount)
        Me.TabPage2.Controls.Add(Me.ComboBoxGLSales)
        Me.TabPage2.Controls.Add(Me.CheckBox4)
        Me.TabPage2.Controls.Add(Me.CheckBox5)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.CheckBox6)
        Me.TabPage2.Controls.Add(Me.ComboBoxCO2)
        Me.TabPage2.Controls.Add(Me.TBSTName2)
        Me.TabPage2.Controls.Add(Me.TBChannelSHName)
        Me.TabPage2.Controls.Add(Me.TBChannelName)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(618, 385)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Add New Channels"
        '
        'TBBillPrefix
        '
        Me.TBBillPrefix.DecLen = CType(0, Short)
        Me.TBBillPrefix.Location = New System.Drawing.Point(314, 345)
        Me.TBBillPrefix.MaxLength = 3
        Me.TBBillPrefix.Name = "TBBillPrefix"
        Me.TBBillPrefix.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBBillPrefix.Onchanged = False
        Me.TBBillPrefix.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBillPrefix.Size = New System.Drawing.Size(82, 20)
        Me.TBBillPrefix.TabIndex = 93
        Me.TBBillPrefix.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(250, 348)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(52, 13)
        Me.Label24.TabIndex = 92
        Me.Label24.Text = "Bill PreFix"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(175, 317)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(127, 13)
        Me.Label23.TabIndex = 91
        Me.Label23.Text = "Select Service Tax Table"
        Me.Label23.Visible = False
        '
        'ComboBoxSTTableOpen2
        '
        Me.ComboBoxSTTableOpen2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSTTableOpen2.FormattingEnabled = True
        Me.ComboBoxSTTableOpen2.Location = New System.Drawing.Point(312, 314)
        Me.ComboBoxSTTableOpen2.Name = "ComboBoxSTTableOpen2"
        Me.ComboBoxSTTableOpen2.Size = New System.Drawing.Size(187, 21)
        Me.ComboBoxSTTableOpen2.TabIndex = 90
        '
        'TBSTRate2
        '
        Me.TBSTRate2.DecLen = CType(2, Short)
        Me.TBSTRate2.Location = New System.Drawing.Point(125, 341)
        Me.TBSTRate2.Name = "TBSTRate2"
        Me.TBSTRate2.NumOnly = JalroDex.TBNUmber.Numonly1.ZeroPositive
        Me.TBSTRate2.Onchanged = False
        Me.TBSTRate2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSTRate2.Size = New System.Drawing.Size(57, 20)
        Me.TBSTRate2.TabIndex = 89
        Me.TBSTRate2.Text = "0.00"
        Me.TBSTRate2.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        Me.TBSTRate2.Visible = False
        '
        'LabelSTName2
        '
        Me.LabelSTName2.AutoSize = True
        Me.LabelSTName2.BackColor = System.Drawing.Color.Transparent
        Me.LabelSTName2.Location = New System.Drawing.Point(122, 325)
        Me.LabelSTName2.Name = "LabelSTName2"
        Me.LabelSTName2.Size = New System.Drawing.Size(47, 13)
        Me.LabelSTName2.TabIndex = 88
        Me.LabelSTName2.Text = "ST Rate"
        Me.LabelSTName2.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(-46, 325)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(162, 13)
        Me.Label20.TabIndex = 87
        Me.Label20.Text = "Name of the Tax In your Territory"
        Me.Label20.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.ComboBoxGLCO1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.ComboBoxGLRS)
        Me.GroupBox3.Location = New System.Drawing.Point(36, 233)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(563, 75)
        Me.GroupBox3.TabIndex = 85
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(30, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(204, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Select The Account in the Books of Hotel"
        '
        'ComboBoxGLCO1
        '
        Me.ComboBoxGLCO1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxGLCO1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGLCO1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGLCO1.FormattingEnabled = True
        Me.ComboBoxGLCO1.Location = New System.Drawing.Point(276, 43)
        Me.ComboBoxGLCO1.Name = "ComboBoxGLCO1"
        Me.ComboBoxGLCO1.Size = New System.Drawing.Size(287, 21)
        Me.ComboBoxGLCO1.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(57, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(178, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Select Room Service Dues Account"
        '
        'ComboBoxGLRS
        '
        Me.ComboBoxGLRS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxGLRS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGLRS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGLRS.FormattingEnabled = True
        Me.ComboBoxGLRS.Location = New System.Drawing.Point(275, 13)
        Me.ComboBoxGLRS.Name = "ComboBoxGLRS"
        Me.ComboBoxGLRS.Size = New System.Drawing.Size(287, 21)
        Me.ComboBoxGLRS.TabIndex = 12
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.Location = New System.Drawing.Point(502, 325)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(97, 40)
        Me.Button4.TabIndex = 84
        Me.Button4.Text = "&Save"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(142, 217)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Select 'Discount' Account"
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(158, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Select 'Sales' Account"
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(26, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(251, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Enter a Short Name for this Channel (10 Characters)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(25, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(153, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "New Channel Name (50 Chars)"
        '
        'ComboBoxGLDiscount
        '
        Me.ComboBoxGLDiscount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxGLDiscount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGLDiscount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGLDiscount.FormattingEnabled = True
        Me.ComboBoxGLDiscount.Location = New System.Drawing.Point(312, 214)
        Me.ComboBoxGLDiscount.Name = "ComboBoxGLDiscount"
        Me.ComboBoxGLDiscount.Size = New System.Drawing.Size(287, 21)
        Me.ComboBoxGLDiscount.TabIndex = 11
        Me.ComboBoxGLDiscount.Visible = False
        '
        'ComboBoxGLSales
        '
        Me.ComboBoxGLSales.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxGLSales.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGLSales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGLSales.FormattingEnabled = True
        Me.ComboBoxGLSales.Location = New System.Drawing.Point(312, 187)
        Me.ComboBoxGLSales.Name = "ComboBoxGLSales"
        Me.ComboBoxGLSales.Size = New System.Drawing.Size(287, 21)
        Me.ComboBoxGLSales.TabIndex = 10
        Me.ComboBoxGLSales.Visible = False
        '
        'CheckBox4
        '
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Location = New System.Drawing.Point(370, 97)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(229, 53)
        Me.CheckBox4.TabIndex = 9
        Me.CheckBox4.Text = "Free Items Under Package NOT to be Vouched"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.Location = New System.Drawing.Point(370, 57)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(229, 53)
        Me.CheckBox5.TabIndex = 8
        Me.CheckBox5.Text = "Luxury Tax Applicable"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(25, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(246, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Select the Company to which this Channel belongs"
        '
        'CheckBox6
        '
        Me.CheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox6.Location = New System.Drawing.Point(370, 18)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(229, 53)
        Me.CheckBox6.TabIndex = 6
        Me.CheckBox6.Text = "Check if the Room Service Bills To be Collected through the Hotel"
        Me.CheckBox6.UseVisualStyleBackColor = False
        Me.CheckBox6.Visible = False
        '
        'ComboBoxCO2
        '
        Me.ComboBoxCO2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxCO2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCO2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCO2.FormattingEnabled = True
        Me.ComboBoxCO2.Location = New System.Drawing.Point(29, 34)
        Me.ComboBoxCO2.Name = "ComboBoxCO2"
        Me.ComboBoxCO2.Size = New System.Drawing.Size(261, 21)
        Me.ComboBoxCO2.TabIndex = 5
        '
        'TBSTName2
        '
        Me.TBSTName2.DecLen = CType(0, Short)
        Me.TBSTName2.Location = New System.Drawing.Point(-43, 341)
        Me.TBSTName2.Name = "TBSTName2"
        Me.TBSTName2.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBSTName2.Onchanged = False
        Me.TBSTName2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSTName2.Size = New System.Drawing.Size(147, 20)
        Me.TBSTName2.TabIndex = 86
        Me.TBSTName2.Text = "Sales Tax"
        Me.TBSTName2.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        Me.TBSTName2.Visible = False
        '
        'TBChannelSHName
        '
        Me.TBChannelSHName.DecLen = CType(0, Short)
        Me.TBChannelSHName.Location = New System.Drawing.Point(28, 157)
        Me.TBChannelSHName.MaxLength = 10
        Me.TBChannelSHName.Name = "TBChannelSHName"
        Me.TBChannelSHName.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBChannelSHName.Onchanged = False
        Me.TBChannelSHName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBChannelSHName.Size = New System.Drawing.Size(154, 20)
        Me.TBChannelSHName.TabIndex = 17
        Me.TBChannelSHName.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBChannelName
        '
        Me.TBChannelName.DecLen = CType(0, Short)
        Me.TBChannelName.Location = New System.Drawing.Point(29, 90)
        Me.TBChannelName.MaxLength = 50
        Me.TBChannelName.Name = "TBChannelName"
        Me.TBChannelName.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBChannelName.Onchanged = False
        Me.TBChannelName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBChannelName.Size = New System.Drawing.Size(261, 20)
        Me.TBChannelName.TabIndex = 14
        Me.TBChannelName.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Gold
        Me.TabPage3.Controls.Add(Me.ComboBoxGLAccount)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.TBSAC)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.LabelCompanyName)
        Me.TabPage3.Controls.Add(Me.TBBillPreFixEdit)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.ComboBoxSTTable)
        Me.TabPage3.Controls.Add(Me.LabelSTName3)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Button6)
        Me.TabPage3.Controls.Add(Me.CBGLDiscount3)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.ButtonSave3)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.CBGLSales3)
        Me.TabPage3.Controls.Add(Me.CBFree3)
        Me.TabPage3.Controls.Add(Me.CBLT3)
        Me.TabPage3.Controls.Add(Me.CBSelfDeal3)
        Me.TabPage3.Controls.Add(Me.ComboBoxPH)
        Me.TabPage3.Controls.Add(Me.TBSTName3)
        Me.TabPage3.Controls.Add(Me.TBStrate3)
        Me.TabPage3.Controls.Add(Me.TBSCRate)
        Me.TabPage3.Controls.Add(Me.TBNewShortName)
        Me.TabPage3.Controls.Add(Me.TBNewName)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(618, 385)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Edit Channel Details"
        '
        'ComboBoxGLAccount
        '
        Me.ComboBoxGLAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxGLAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGLAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGLAccount.FormattingEnabled = True
        Me.ComboBoxGLAccount.Location = New System.Drawing.Point(310, 249)
        Me.ComboBoxGLAccount.Name = "ComboBoxGLAccount"
        Me.ComboBoxGLAccount.Size = New System.Drawing.Size(287, 21)
        Me.ComboBoxGLAccount.TabIndex = 116
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(140, 252)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(105, 13)
        Me.Label27.TabIndex = 117
        Me.Label27.Text = "Select GST Account"
        '
        'TBSAC
        '
        Me.TBSAC.DecLen = CType(0, Short)
        Me.TBSAC.Location = New System.Drawing.Point(311, 366)
        Me.TBSAC.MaxLength = 15
        Me.TBSAC.Name = "TBSAC"
        Me.TBSAC.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBSAC.Onchanged = False
        Me.TBSAC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSAC.Size = New System.Drawing.Size(98, 20)
        Me.TBSAC.TabIndex = 113
        Me.TBSAC.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase_on_databack
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(246, 369)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(28, 13)
        Me.Label26.TabIndex = 112
        Me.Label26.Text = "SAC"
        '
        'LabelCompanyName
        '
        Me.LabelCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.LabelCompanyName.Location = New System.Drawing.Point(115, 51)
        Me.LabelCompanyName.Name = "LabelCompanyName"
        Me.LabelCompanyName.Size = New System.Drawing.Size(176, 13)
        Me.LabelCompanyName.TabIndex = 111
        Me.LabelCompanyName.Text = "New Channel Name"
        Me.LabelCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBBillPreFixEdit
        '
        Me.TBBillPreFixEdit.DecLen = CType(0, Short)
        Me.TBBillPreFixEdit.Location = New System.Drawing.Point(311, 346)
        Me.TBBillPreFixEdit.MaxLength = 3
        Me.TBBillPreFixEdit.Name = "TBBillPreFixEdit"
        Me.TBBillPreFixEdit.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBBillPreFixEdit.Onchanged = False
        Me.TBBillPreFixEdit.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBillPreFixEdit.Size = New System.Drawing.Size(82, 20)
        Me.TBBillPreFixEdit.TabIndex = 110
        Me.TBBillPreFixEdit.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase_on_databack
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(246, 349)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(52, 13)
        Me.Label25.TabIndex = 109
        Me.Label25.Text = "Bill PreFix"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(210, 329)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 13)
        Me.Label21.TabIndex = 108
        Me.Label21.Text = "Select Tax Table"
        '
        'ComboBoxSTTable
        '
        Me.ComboBoxSTTable.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxSTTable.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxSTTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSTTable.FormattingEnabled = True
        Me.ComboBoxSTTable.Location = New System.Drawing.Point(311, 324)
        Me.ComboBoxSTTable.Name = "ComboBoxSTTable"
        Me.ComboBoxSTTable.Size = New System.Drawing.Size(183, 21)
        Me.ComboBoxSTTable.TabIndex = 107
        '
        'LabelSTName3
        '
        Me.LabelSTName3.AutoSize = True
        Me.LabelSTName3.BackColor = System.Drawing.Color.Transparent
        Me.LabelSTName3.Location = New System.Drawing.Point(320, 188)
        Me.LabelSTName3.Name = "LabelSTName3"
        Me.LabelSTName3.Size = New System.Drawing.Size(75, 13)
        Me.LabelSTName3.TabIndex = 106
        Me.LabelSTName3.Text = "Sale Tax Rate"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(320, 166)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 13)
        Me.Label19.TabIndex = 104
        Me.Label19.Text = "SALE TAX Name"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(35, 322)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(154, 34)
        Me.Button6.TabIndex = 102
        Me.Button6.Text = "Open Sale Tax Account"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'CBGLDiscount3
        '
        Me.CBGLDiscount3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBGLDiscount3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBGLDiscount3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBGLDiscount3.FormattingEnabled = True
        Me.CBGLDiscount3.Location = New System.Drawing.Point(311, 228)
        Me.CBGLDiscount3.Name = "CBGLDiscount3"
        Me.CBGLDiscount3.Size = New System.Drawing.Size(287, 21)
        Me.CBGLDiscount3.TabIndex = 90
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(356, 144)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(128, 13)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "Service Charges (Default)"
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(294, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(37, 35)
        Me.Button2.TabIndex = 99
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CBGLInHotelBooks)
        Me.GroupBox4.Controls.Add(Me.CBGLRSDueinHotelBook3)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Location = New System.Drawing.Point(35, 264)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(563, 56)
        Me.GroupBox4.TabIndex = 98
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Visible = False
        '
        'CBGLInHotelBooks
        '
        Me.CBGLInHotelBooks.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBGLInHotelBooks.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBGLInHotelBooks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBGLInHotelBooks.FormattingEnabled = True
        Me.CBGLInHotelBooks.Location = New System.Drawing.Point(276, 31)
        Me.CBGLInHotelBooks.Name = "CBGLInHotelBooks"
        Me.CBGLInHotelBooks.Size = New System.Drawing.Size(287, 21)
        Me.CBGLInHotelBooks.TabIndex = 23
        '
        'CBGLRSDueinHotelBook3
        '
        Me.CBGLRSDueinHotelBook3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBGLRSDueinHotelBook3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBGLRSDueinHotelBook3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBGLRSDueinHotelBook3.FormattingEnabled = True
        Me.CBGLRSDueinHotelBook3.Location = New System.Drawing.Point(276, 8)
        Me.CBGLRSDueinHotelBook3.Name = "CBGLRSDueinHotelBook3"
        Me.CBGLRSDueinHotelBook3.Size = New System.Drawing.Size(287, 21)
        Me.CBGLRSDueinHotelBook3.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(31, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(204, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Select The Account in the Books of Hotel"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(57, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(178, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Select Room Service Dues Account"
        '
        'ButtonSave3
        '
        Me.ButtonSave3.Image = CType(resources.GetObject("ButtonSave3.Image"), System.Drawing.Image)
        Me.ButtonSave3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonSave3.Location = New System.Drawing.Point(500, 322)
        Me.ButtonSave3.Name = "ButtonSave3"
        Me.ButtonSave3.Size = New System.Drawing.Size(97, 40)
        Me.ButtonSave3.TabIndex = 97
        Me.ButtonSave3.Text = "&Save"
        Me.ButtonSave3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSave3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(141, 231)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(129, 13)
        Me.Label13.TabIndex = 96
        Me.Label13.Text = "Select 'Discount' Account"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(157, 210)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(113, 13)
        Me.Label14.TabIndex = 95
        Me.Label14.Text = "Select 'Sales' Account"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(25, 130)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(266, 13)
        Me.Label15.TabIndex = 93
        Me.Label15.Text = "Enter a Short Name for this Channel (10-15 Characters)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(24, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 13)
        Me.Label16.TabIndex = 92
        Me.Label16.Text = "New Channel Name"
        '
        'CBGLSales3
        '
        Me.CBGLSales3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBGLSales3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBGLSales3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBGLSales3.FormattingEnabled = True
        Me.CBGLSales3.Location = New System.Drawing.Point(311, 207)
        Me.CBGLSales3.Name = "CBGLSales3"
        Me.CBGLSales3.Size = New System.Drawing.Size(287, 21)
        Me.CBGLSales3.TabIndex = 89
        '
        'CBFree3
        '
        Me.CBFree3.BackColor = System.Drawing.Color.Transparent
        Me.CBFree3.Location = New System.Drawing.Point(369, 90)
        Me.CBFree3.Name = "CBFree3"
        Me.CBFree3.Size = New System.Drawing.Size(229, 33)
        Me.CBFree3.TabIndex = 88
        Me.CBFree3.Text = "Free Items Under Package NOT to be Vouched"
        Me.CBFree3.UseVisualStyleBackColor = False
        '
        'CBLT3
        '
        Me.CBLT3.BackColor = System.Drawing.Color.Transparent
        Me.CBLT3.Location = New System.Drawing.Point(369, 50)
        Me.CBLT3.Name = "CBLT3"
        Me.CBLT3.Size = New System.Drawing.Size(229, 53)
        Me.CBLT3.TabIndex = 87
        Me.CBLT3.Text = "Luxury Tax Applicable"
        Me.CBLT3.UseVisualStyleBackColor = False
        '
        'CBSelfDeal3
        '
        Me.CBSelfDeal3.BackColor = System.Drawing.Color.Transparent
        Me.CBSelfDeal3.Location = New System.Drawing.Point(369, 11)
        Me.CBSelfDeal3.Name = "CBSelfDeal3"
        Me.CBSelfDeal3.Size = New System.Drawing.Size(229, 53)
        Me.CBSelfDeal3.TabIndex = 86
        Me.CBSelfDeal3.Text = "Check if the Room Service Bills To be Collected through the Hotel"
        Me.CBSelfDeal3.UseVisualStyleBackColor = False
        '
        'ComboBoxPH
        '
        Me.ComboBoxPH.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxPH.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxPH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPH.FormattingEnabled = True
        Me.ComboBoxPH.Location = New System.Drawing.Point(27, 27)
        Me.ComboBoxPH.Name = "ComboBoxPH"
        Me.ComboBoxPH.Size = New System.Drawing.Size(261, 21)
        Me.ComboBoxPH.TabIndex = 85
        '
        'TBSTName3
        '
        Me.TBSTName3.DecLen = CType(0, Short)
        Me.TBSTName3.Location = New System.Drawing.Point(415, 163)
        Me.TBSTName3.Name = "TBSTName3"
        Me.TBSTName3.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBSTName3.Onchanged = False
        Me.TBSTName3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSTName3.Size = New System.Drawing.Size(182, 20)
        Me.TBSTName3.TabIndex = 105
        Me.TBSTName3.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBStrate3
        '
        Me.TBStrate3.DecLen = CType(2, Short)
        Me.TBStrate3.Location = New System.Drawing.Point(510, 185)
        Me.TBStrate3.Name = "TBStrate3"
        Me.TBStrate3.NumOnly = JalroDex.TBNUmber.Numonly1.ZeroPositive
        Me.TBStrate3.Onchanged = False
        Me.TBStrate3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBStrate3.Size = New System.Drawing.Size(88, 20)
        Me.TBStrate3.TabIndex = 103
        Me.TBStrate3.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBSCRate
        '
        Me.TBSCRate.DecLen = CType(2, Short)
        Me.TBSCRate.Location = New System.Drawing.Point(510, 141)
        Me.TBSCRate.Name = "TBSCRate"
        Me.TBSCRate.NumOnly = JalroDex.TBNUmber.Numonly1.ZeroPositive
        Me.TBSCRate.Onchanged = False
        Me.TBSCRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSCRate.Size = New System.Drawing.Size(88, 20)
        Me.TBSCRate.TabIndex = 100
        Me.TBSCRate.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBNewShortName
        '
        Me.TBNewShortName.DecLen = CType(0, Short)
        Me.TBNewShortName.Location = New System.Drawing.Point(27, 150)
        Me.TBNewShortName.MaxLength = 15
        Me.TBNewShortName.Name = "TBNewShortName"
        Me.TBNewShortName.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBNewShortName.Onchanged = False
        Me.TBNewShortName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBNewShortName.Size = New System.Drawing.Size(154, 20)
        Me.TBNewShortName.TabIndex = 94
        Me.TBNewShortName.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBNewName
        '
        Me.TBNewName.DecLen = CType(0, Short)
        Me.TBNewName.Location = New System.Drawing.Point(28, 83)
        Me.TBNewName.MaxLength = 50
        Me.TBNewName.Name = "TBNewName"
        Me.TBNewName.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBNewName.Onchanged = False
        Me.TBNewName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBNewName.Size = New System.Drawing.Size(261, 20)
        Me.TBNewName.TabIndex = 91
        Me.TBNewName.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBSACnew
        '
        Me.TBSACnew.DecLen = CType(0, Short)
        Me.TBSACnew.Location = New System.Drawing.Point(314, 366)
        Me.TBSACnew.MaxLength = 10
        Me.TBSACnew.Name = "TBSACnew"
        Me.TBSACnew.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBSACnew.Onchanged = False
        Me.TBSACnew.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSACnew.Size = New System.Drawing.Size(82, 20)
        Me.TBSACnew.TabIndex = 95
        Me.TBSACnew.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(229, 369)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(78, 13)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = "SAC (hsncode)"
        '
        'Frm_PhOutletOpen
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1005, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_PhOutletOpen"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Abstract Service Channel Opening"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CBSelfDeal As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxCO1 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonOther As System.Windows.Forms.Button
    Friend WithEvents ButtonSTD As System.Windows.Forms.Button
    Friend WithEvents ButtonLocal As System.Windows.Forms.Button
    Friend WithEvents CBFree As System.Windows.Forms.CheckBox
    Friend WithEvents CBLux As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxGLCO1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxGLRS As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxGLDiscount As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxGLSales As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxCO2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBChannelSHName As JalroDex.TBNUmber
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBChannelName As JalroDex.TBNUmber
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxGLfornoselfdeal As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxGL As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxPH As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButtonSave3 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CBGLDiscount3 As System.Windows.Forms.ComboBox
    Friend WithEvents CBGLSales3 As System.Windows.Forms.ComboBox
    Friend WithEvents CBFree3 As System.Windows.Forms.CheckBox
    Friend WithEvents CBLT3 As System.Windows.Forms.CheckBox
    Friend WithEvents CBSelfDeal3 As System.Windows.Forms.CheckBox
    Friend WithEvents TBNewShortName As JalroDex.TBNUmber
    Friend WithEvents TBNewName As JalroDex.TBNUmber
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TBSCRate As JalroDex.TBNUmber
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TBSTName As JalroDex.TBNUmber
    Friend WithEvents TBSTRate As JalroDex.TBNUmber
    Friend WithEvents LabelSTRate As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TBSTRate2 As JalroDex.TBNUmber
    Friend WithEvents LabelSTName2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TBSTName2 As JalroDex.TBNUmber
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TBSTName3 As JalroDex.TBNUmber
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TBStrate3 As JalroDex.TBNUmber
    Friend WithEvents LabelSTName3 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSTTable As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSTTAbleOpen As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSTTableOpen2 As System.Windows.Forms.ComboBox
    Friend WithEvents TBBillPrefix As JalroDex.TBNUmber
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TBBillPreFixEdit As JalroDex.TBNUmber
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LabelCompanyName As System.Windows.Forms.Label
    Friend WithEvents TBSAC As JalroDex.TBNUmber
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CBGLInHotelBooks As System.Windows.Forms.ComboBox
    Friend WithEvents CBGLRSDueinHotelBook3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxGLAccount As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TBSACnew As JalroDex.TBNUmber
    Friend WithEvents Label28 As System.Windows.Forms.Label
End Class
