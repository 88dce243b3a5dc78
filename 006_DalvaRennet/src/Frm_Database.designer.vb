Partial Class Frm_Database
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Database))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TbnUmber1 = New JalroDex.TBNUmber()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TB2 = New System.Windows.Forms.TextBox()
        Me.TB1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonSelect = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonQuit = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBDBPassWord = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBDBUser = New JalroDex.TBNUmber()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonBack = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonFBD = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBPath = New JalroDex.TBNUmber()
        Me.TBDatabase2 = New JalroDex.TBNUmber()
        Me.TBDatabase1 = New JalroDex.TBNUmber()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBServer = New JalroDex.TBNUmber()
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TBEDBPassWord = New JalroDex.TBNUmber()
        Me.TBEDBUser = New JalroDex.TBNUmber()
        Me.ButtonEDelete = New System.Windows.Forms.Button()
        Me.ButtonBrowse = New System.Windows.Forms.Button()
        Me.ButtonEBack = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ButtonEWrite = New System.Windows.Forms.Button()
        Me.ButtonECancel = New System.Windows.Forms.Button()
        Me.ButtonEUpdate = New System.Windows.Forms.Button()
        Me.ButtonEEdit = New System.Windows.Forms.Button()
        Me.ButtonESave = New System.Windows.Forms.Button()
        Me.ButtonENew = New System.Windows.Forms.Button()
        Me.TBEPath = New JalroDex.TBNUmber()
        Me.TBEImageDatabase = New JalroDex.TBNUmber()
        Me.TBEDatabase = New JalroDex.TBNUmber()
        Me.TBEServer = New JalroDex.TBNUmber()
        Me.TBEID = New JalroDex.TBNUmber()
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TBSetupPath = New JalroDex.TBNUmber()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RTB = New System.Windows.Forms.RichTextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TBSQLPW = New JalroDex.TBNUmber()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBServerName = New JalroDex.TBNUmber()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.ButtonEdit)
        Me.Panel1.Controls.Add(Me.ButtonSelect)
        Me.Panel1.Controls.Add(Me.ButtonCancel)
        Me.Panel1.Controls.Add(Me.ButtonQuit)
        Me.Panel1.Location = New System.Drawing.Point(283, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(729, 254)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(73, 34)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 15)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "VS 2002"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(42, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 22)
        Me.Label22.TabIndex = 37
        Me.Label22.Visible = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(15, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 22)
        Me.Label17.TabIndex = 36
        Me.Label17.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Orange
        Me.GroupBox2.Controls.Add(Me.TbnUmber1)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(368, 99)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(182, 44)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Enter Your Computer Name"
        '
        'TbnUmber1
        '
        Me.TbnUmber1.DecLen = CType(0, Short)
        Me.TbnUmber1.Location = New System.Drawing.Point(10, 19)
        Me.TbnUmber1.Name = "TbnUmber1"
        Me.TbnUmber1.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TbnUmber1.Onchanged = False
        Me.TbnUmber1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbnUmber1.Size = New System.Drawing.Size(151, 21)
        Me.TbnUmber1.TabIndex = 0
        Me.TbnUmber1.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.TB2)
        Me.GroupBox1.Controls.Add(Me.TB1)
        Me.GroupBox1.Location = New System.Drawing.Point(584, 99)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(90, 54)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Visible = False
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(19, 105)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(182, 50)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Project Properties-> Compile-> Option Compare must be binary" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(94, 89)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 15)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Label19"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(22, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 15)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "Label18"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(25, 60)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(65, 24)
        Me.Button6.TabIndex = 31
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(97, 59)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(77, 27)
        Me.Button5.TabIndex = 30
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TB2
        '
        Me.TB2.Location = New System.Drawing.Point(53, 40)
        Me.TB2.Name = "TB2"
        Me.TB2.Size = New System.Drawing.Size(110, 21)
        Me.TB2.TabIndex = 29
        Me.TB2.Text = "power"
        '
        'TB1
        '
        Me.TB1.Location = New System.Drawing.Point(53, 20)
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(111, 21)
        Me.TB1.TabIndex = 28
        Me.TB1.Text = "power"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(429, 55)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(215, 42)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "PRO Version"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(64, 204)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(608, 36)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = " "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(74, 119)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(131, 19)
        Me.CheckBox1.TabIndex = 12
        Me.CheckBox1.Text = "Agree and Proceed"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(71, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(273, 36)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "This SOFTWARE is not sold, and instead is only licensed for use "
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(461, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(183, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(74, 144)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(476, 23)
        Me.ComboBox1.TabIndex = 5
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(170, 173)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(114, 23)
        Me.ButtonEdit.TabIndex = 9
        Me.ButtonEdit.Text = "Edit Databse List"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonSelect
        '
        Me.ButtonSelect.Enabled = False
        Me.ButtonSelect.Location = New System.Drawing.Point(413, 173)
        Me.ButtonSelect.Name = "ButtonSelect"
        Me.ButtonSelect.Size = New System.Drawing.Size(137, 23)
        Me.ButtonSelect.TabIndex = 6
        Me.ButtonSelect.Text = "&Select and Proceed"
        Me.ButtonSelect.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(290, 173)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(63, 23)
        Me.ButtonCancel.TabIndex = 8
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonQuit
        '
        Me.ButtonQuit.Location = New System.Drawing.Point(359, 173)
        Me.ButtonQuit.Name = "ButtonQuit"
        Me.ButtonQuit.Size = New System.Drawing.Size(48, 23)
        Me.ButtonQuit.TabIndex = 7
        Me.ButtonQuit.Text = "&Quit"
        Me.ButtonQuit.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.TBDBPassWord)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TBDBUser)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.ButtonBack)
        Me.Panel2.Controls.Add(Me.ButtonUpdate)
        Me.Panel2.Controls.Add(Me.ButtonFBD)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TBPath)
        Me.Panel2.Controls.Add(Me.TBDatabase2)
        Me.Panel2.Controls.Add(Me.TBDatabase1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.TBServer)
        Me.Panel2.Location = New System.Drawing.Point(12, 418)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(422, 263)
        Me.Panel2.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(43, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 22)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Database Password"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBDBPassWord
        '
        Me.TBDBPassWord.DecLen = CType(0, Short)
        Me.TBDBPassWord.Location = New System.Drawing.Point(188, 172)
        Me.TBDBPassWord.Name = "TBDBPassWord"
        Me.TBDBPassWord.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBDBPassWord.Onchanged = False
        Me.TBDBPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBDBPassWord.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDBPassWord.Size = New System.Drawing.Size(235, 21)
        Me.TBDBPassWord.TabIndex = 14
        Me.TBDBPassWord.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(33, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(149, 22)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Database User Name"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBDBUser
        '
        Me.TBDBUser.DecLen = CType(0, Short)
        Me.TBDBUser.Location = New System.Drawing.Point(188, 145)
        Me.TBDBUser.Name = "TBDBUser"
        Me.TBDBUser.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBDBUser.Onchanged = False
        Me.TBDBUser.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDBUser.Size = New System.Drawing.Size(235, 21)
        Me.TBDBUser.TabIndex = 12
        Me.TBDBUser.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(456, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(191, 52)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'ButtonBack
        '
        Me.ButtonBack.Image = CType(resources.GetObject("ButtonBack.Image"), System.Drawing.Image)
        Me.ButtonBack.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonBack.Location = New System.Drawing.Point(219, 199)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(99, 35)
        Me.ButtonBack.TabIndex = 10
        Me.ButtonBack.Text = "&Quit"
        Me.ButtonBack.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(324, 199)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(99, 35)
        Me.ButtonUpdate.TabIndex = 9
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonFBD
        '
        Me.ButtonFBD.Image = CType(resources.GetObject("ButtonFBD.Image"), System.Drawing.Image)
        Me.ButtonFBD.Location = New System.Drawing.Point(429, 112)
        Me.ButtonFBD.Name = "ButtonFBD"
        Me.ButtonFBD.Size = New System.Drawing.Size(29, 33)
        Me.ButtonFBD.TabIndex = 8
        Me.ButtonFBD.Text = "..."
        Me.ButtonFBD.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(33, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 22)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Enter License File  Path "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(-2, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 22)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Enter Images Database Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(-5, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(187, 22)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Enter Primary Database Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBPath
        '
        Me.TBPath.DecLen = CType(0, Short)
        Me.TBPath.Location = New System.Drawing.Point(188, 118)
        Me.TBPath.Name = "TBPath"
        Me.TBPath.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBPath.Onchanged = False
        Me.TBPath.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPath.Size = New System.Drawing.Size(235, 21)
        Me.TBPath.TabIndex = 4
        Me.TBPath.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'TBDatabase2
        '
        Me.TBDatabase2.DecLen = CType(0, Short)
        Me.TBDatabase2.Location = New System.Drawing.Point(188, 91)
        Me.TBDatabase2.Name = "TBDatabase2"
        Me.TBDatabase2.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBDatabase2.Onchanged = False
        Me.TBDatabase2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDatabase2.Size = New System.Drawing.Size(235, 21)
        Me.TBDatabase2.TabIndex = 3
        Me.TBDatabase2.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'TBDatabase1
        '
        Me.TBDatabase1.DecLen = CType(0, Short)
        Me.TBDatabase1.Location = New System.Drawing.Point(188, 65)
        Me.TBDatabase1.Name = "TBDatabase1"
        Me.TBDatabase1.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBDatabase1.Onchanged = False
        Me.TBDatabase1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDatabase1.Size = New System.Drawing.Size(235, 21)
        Me.TBDatabase1.TabIndex = 2
        Me.TBDatabase1.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(33, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter Server Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBServer
        '
        Me.TBServer.DecLen = CType(0, Short)
        Me.TBServer.Location = New System.Drawing.Point(188, 39)
        Me.TBServer.Name = "TBServer"
        Me.TBServer.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBServer.Onchanged = False
        Me.TBServer.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBServer.Size = New System.Drawing.Size(235, 21)
        Me.TBServer.TabIndex = 0
        Me.TBServer.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'FBD1
        '
        Me.FBD1.ShowNewFolderButton = False
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.TBEDBPassWord)
        Me.Panel3.Controls.Add(Me.TBEDBUser)
        Me.Panel3.Controls.Add(Me.ButtonEDelete)
        Me.Panel3.Controls.Add(Me.ButtonBrowse)
        Me.Panel3.Controls.Add(Me.ButtonEBack)
        Me.Panel3.Controls.Add(Me.DGV1)
        Me.Panel3.Controls.Add(Me.ButtonEWrite)
        Me.Panel3.Controls.Add(Me.ButtonECancel)
        Me.Panel3.Controls.Add(Me.ButtonEUpdate)
        Me.Panel3.Controls.Add(Me.ButtonEEdit)
        Me.Panel3.Controls.Add(Me.ButtonESave)
        Me.Panel3.Controls.Add(Me.ButtonENew)
        Me.Panel3.Controls.Add(Me.TBEPath)
        Me.Panel3.Controls.Add(Me.TBEImageDatabase)
        Me.Panel3.Controls.Add(Me.TBEDatabase)
        Me.Panel3.Controls.Add(Me.TBEServer)
        Me.Panel3.Controls.Add(Me.TBEID)
        Me.Panel3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(453, 289)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(519, 247)
        Me.Panel3.TabIndex = 2
        Me.Panel3.Visible = False
        '
        'TBEDBPassWord
        '
        Me.TBEDBPassWord.DecLen = CType(0, Short)
        Me.TBEDBPassWord.Enabled = False
        Me.TBEDBPassWord.Location = New System.Drawing.Point(563, 190)
        Me.TBEDBPassWord.Name = "TBEDBPassWord"
        Me.TBEDBPassWord.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBEDBPassWord.Onchanged = False
        Me.TBEDBPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBEDBPassWord.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEDBPassWord.Size = New System.Drawing.Size(90, 20)
        Me.TBEDBPassWord.TabIndex = 16
        Me.TBEDBPassWord.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBEDBUser
        '
        Me.TBEDBUser.DecLen = CType(0, Short)
        Me.TBEDBUser.Enabled = False
        Me.TBEDBUser.Location = New System.Drawing.Point(473, 190)
        Me.TBEDBUser.Name = "TBEDBUser"
        Me.TBEDBUser.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBEDBUser.Onchanged = False
        Me.TBEDBUser.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEDBUser.Size = New System.Drawing.Size(90, 20)
        Me.TBEDBUser.TabIndex = 15
        Me.TBEDBUser.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'ButtonEDelete
        '
        Me.ButtonEDelete.Location = New System.Drawing.Point(567, 215)
        Me.ButtonEDelete.Name = "ButtonEDelete"
        Me.ButtonEDelete.Size = New System.Drawing.Size(81, 25)
        Me.ButtonEDelete.TabIndex = 14
        Me.ButtonEDelete.Text = "&Delete"
        Me.ButtonEDelete.UseVisualStyleBackColor = True
        '
        'ButtonBrowse
        '
        Me.ButtonBrowse.Enabled = False
        Me.ButtonBrowse.Location = New System.Drawing.Point(450, 188)
        Me.ButtonBrowse.Name = "ButtonBrowse"
        Me.ButtonBrowse.Size = New System.Drawing.Size(23, 24)
        Me.ButtonBrowse.TabIndex = 13
        Me.ButtonBrowse.Text = "....."
        Me.ButtonBrowse.UseVisualStyleBackColor = True
        '
        'ButtonEBack
        '
        Me.ButtonEBack.Location = New System.Drawing.Point(486, 215)
        Me.ButtonEBack.Name = "ButtonEBack"
        Me.ButtonEBack.Size = New System.Drawing.Size(81, 25)
        Me.ButtonEBack.TabIndex = 12
        Me.ButtonEBack.Text = "&Back"
        Me.ButtonEBack.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.Yellow
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.GridColor = System.Drawing.Color.DarkOrange
        Me.DGV1.Location = New System.Drawing.Point(52, -18)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Yellow
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(52, 187)
        Me.DGV1.TabIndex = 0
        '
        'ButtonEWrite
        '
        Me.ButtonEWrite.Location = New System.Drawing.Point(405, 215)
        Me.ButtonEWrite.Name = "ButtonEWrite"
        Me.ButtonEWrite.Size = New System.Drawing.Size(81, 25)
        Me.ButtonEWrite.TabIndex = 11
        Me.ButtonEWrite.Text = "&Write"
        Me.ButtonEWrite.UseVisualStyleBackColor = True
        '
        'ButtonECancel
        '
        Me.ButtonECancel.Enabled = False
        Me.ButtonECancel.Location = New System.Drawing.Point(324, 215)
        Me.ButtonECancel.Name = "ButtonECancel"
        Me.ButtonECancel.Size = New System.Drawing.Size(81, 25)
        Me.ButtonECancel.TabIndex = 10
        Me.ButtonECancel.Text = "&Cancel"
        Me.ButtonECancel.UseVisualStyleBackColor = True
        '
        'ButtonEUpdate
        '
        Me.ButtonEUpdate.Enabled = False
        Me.ButtonEUpdate.Location = New System.Drawing.Point(243, 215)
        Me.ButtonEUpdate.Name = "ButtonEUpdate"
        Me.ButtonEUpdate.Size = New System.Drawing.Size(81, 25)
        Me.ButtonEUpdate.TabIndex = 9
        Me.ButtonEUpdate.Text = "&Update"
        Me.ButtonEUpdate.UseVisualStyleBackColor = True
        '
        'ButtonEEdit
        '
        Me.ButtonEEdit.Location = New System.Drawing.Point(162, 215)
        Me.ButtonEEdit.Name = "ButtonEEdit"
        Me.ButtonEEdit.Size = New System.Drawing.Size(81, 25)
        Me.ButtonEEdit.TabIndex = 8
        Me.ButtonEEdit.Text = "&Edit"
        Me.ButtonEEdit.UseVisualStyleBackColor = True
        '
        'ButtonESave
        '
        Me.ButtonESave.Enabled = False
        Me.ButtonESave.Location = New System.Drawing.Point(81, 215)
        Me.ButtonESave.Name = "ButtonESave"
        Me.ButtonESave.Size = New System.Drawing.Size(81, 25)
        Me.ButtonESave.TabIndex = 7
        Me.ButtonESave.Text = "&Save"
        Me.ButtonESave.UseVisualStyleBackColor = True
        '
        'ButtonENew
        '
        Me.ButtonENew.Location = New System.Drawing.Point(0, 215)
        Me.ButtonENew.Name = "ButtonENew"
        Me.ButtonENew.Size = New System.Drawing.Size(81, 25)
        Me.ButtonENew.TabIndex = 6
        Me.ButtonENew.Text = "&New"
        Me.ButtonENew.UseVisualStyleBackColor = True
        '
        'TBEPath
        '
        Me.TBEPath.DecLen = CType(0, Short)
        Me.TBEPath.Enabled = False
        Me.TBEPath.Location = New System.Drawing.Point(330, 190)
        Me.TBEPath.Name = "TBEPath"
        Me.TBEPath.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBEPath.Onchanged = False
        Me.TBEPath.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEPath.Size = New System.Drawing.Size(120, 20)
        Me.TBEPath.TabIndex = 5
        Me.TBEPath.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'TBEImageDatabase
        '
        Me.TBEImageDatabase.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBEImageDatabase.DecLen = CType(0, Short)
        Me.TBEImageDatabase.Enabled = False
        Me.TBEImageDatabase.Location = New System.Drawing.Point(240, 190)
        Me.TBEImageDatabase.Name = "TBEImageDatabase"
        Me.TBEImageDatabase.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBEImageDatabase.Onchanged = False
        Me.TBEImageDatabase.ReadOnly = True
        Me.TBEImageDatabase.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEImageDatabase.Size = New System.Drawing.Size(90, 20)
        Me.TBEImageDatabase.TabIndex = 4
        Me.TBEImageDatabase.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'TBEDatabase
        '
        Me.TBEDatabase.DecLen = CType(0, Short)
        Me.TBEDatabase.Enabled = False
        Me.TBEDatabase.Location = New System.Drawing.Point(150, 190)
        Me.TBEDatabase.Name = "TBEDatabase"
        Me.TBEDatabase.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBEDatabase.Onchanged = False
        Me.TBEDatabase.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEDatabase.Size = New System.Drawing.Size(90, 20)
        Me.TBEDatabase.TabIndex = 3
        Me.TBEDatabase.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'TBEServer
        '
        Me.TBEServer.DecLen = CType(0, Short)
        Me.TBEServer.Enabled = False
        Me.TBEServer.Location = New System.Drawing.Point(60, 190)
        Me.TBEServer.Name = "TBEServer"
        Me.TBEServer.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBEServer.Onchanged = False
        Me.TBEServer.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEServer.Size = New System.Drawing.Size(90, 20)
        Me.TBEServer.TabIndex = 2
        Me.TBEServer.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'TBEID
        '
        Me.TBEID.DecLen = CType(0, Short)
        Me.TBEID.Enabled = False
        Me.TBEID.Location = New System.Drawing.Point(0, 190)
        Me.TBEID.Name = "TBEID"
        Me.TBEID.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBEID.Onchanged = False
        Me.TBEID.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEID.Size = New System.Drawing.Size(60, 20)
        Me.TBEID.TabIndex = 1
        Me.TBEID.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Yellow
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkRed
        Me.Label8.Location = New System.Drawing.Point(97, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 209)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Please Wait....Fin.Year is being updated" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This may take several minutes..Do not res" & _
            "tart the system" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkRed
        Me.Label10.Location = New System.Drawing.Point(109, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(443, 41)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Welcome to DalvaRen.net Demo Version"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label10.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Yellow
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Button7)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.TBSetupPath)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Location = New System.Drawing.Point(20, 148)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(257, 247)
        Me.Panel4.TabIndex = 5
        Me.Panel4.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(545, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(178, 110)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "For Windows XP:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Before proceeding ensure that your system is installed w" & _
            "ith DOTNET FrameWork 3.5 as it will not be installed by our installer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(509, 168)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(23, 24)
        Me.Button7.TabIndex = 28
        Me.Button7.Text = "....."
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkRed
        Me.Label21.Location = New System.Drawing.Point(45, 171)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(127, 21)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "Setup Files Path"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSetupPath
        '
        Me.TBSetupPath.DecLen = CType(0, Short)
        Me.TBSetupPath.Location = New System.Drawing.Point(179, 171)
        Me.TBSetupPath.Name = "TBSetupPath"
        Me.TBSetupPath.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBSetupPath.Onchanged = False
        Me.TBSetupPath.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSetupPath.Size = New System.Drawing.Size(327, 21)
        Me.TBSetupPath.TabIndex = 26
        Me.TBSetupPath.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(373, 200)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(114, 34)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(493, 200)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(114, 34)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Click to Proceed"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(3, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(209, 59)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 11
        Me.PictureBox3.TabStop = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkRed
        Me.Label11.Location = New System.Drawing.Point(212, 103)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(236, 68)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "The World Class Software for Hotels " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in Uptodate Technology " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "By JalleLin Softwa" & _
            "re (India) "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Yellow
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.RTB)
        Me.Panel5.Controls.Add(Me.ProgressBar1)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.TBSQLPW)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.TBServerName)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Location = New System.Drawing.Point(490, 617)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(626, 215)
        Me.Panel5.TabIndex = 6
        Me.Panel5.Visible = False
        '
        'RTB
        '
        Me.RTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB.Location = New System.Drawing.Point(30, 71)
        Me.RTB.Name = "RTB"
        Me.RTB.Size = New System.Drawing.Size(566, 113)
        Me.RTB.TabIndex = 23
        Me.RTB.Text = ""
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 198)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(626, 17)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 22
        Me.ProgressBar1.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(346, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(271, 23)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Trial Version"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBSQLPW
        '
        Me.TBSQLPW.DecLen = CType(0, Short)
        Me.TBSQLPW.Location = New System.Drawing.Point(155, 44)
        Me.TBSQLPW.Name = "TBSQLPW"
        Me.TBSQLPW.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBSQLPW.Onchanged = False
        Me.TBSQLPW.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSQLPW.Size = New System.Drawing.Size(185, 21)
        Me.TBSQLPW.TabIndex = 17
        Me.TBSQLPW.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkRed
        Me.Label12.Location = New System.Drawing.Point(22, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(127, 21)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Enter SA Password"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBServerName
        '
        Me.TBServerName.DecLen = CType(0, Short)
        Me.TBServerName.Location = New System.Drawing.Point(155, 16)
        Me.TBServerName.Name = "TBServerName"
        Me.TBServerName.NumOnly = JalroDex.TBNUmber.Numonly1.AsText
        Me.TBServerName.Onchanged = False
        Me.TBServerName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBServerName.Size = New System.Drawing.Size(185, 21)
        Me.TBServerName.TabIndex = 15
        Me.TBServerName.TextCase = JalroDex.TBNUmber.TextCase1.LowerCase
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(426, 190)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(71, 34)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(503, 190)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(114, 34)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = "Click to Proceed"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DarkRed
        Me.Label13.Location = New System.Drawing.Point(22, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(127, 21)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Enter Server Name"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_Database
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1028, 759)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Database"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Database"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
