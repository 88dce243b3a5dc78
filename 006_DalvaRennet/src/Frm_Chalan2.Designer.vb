<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Chalan2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Chalan2))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LabelGuestName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxRoom = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboBoxRG = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TB1Phone = New JalroDex.TBNUmber()
        Me.TB1City = New JalroDex.TBNUmber()
        Me.TB1Add3 = New JalroDex.TBNUmber()
        Me.TB1Add2 = New JalroDex.TBNUmber()
        Me.TB1Add1 = New JalroDex.TBNUmber()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Tb2Name = New JalroDex.TBNUmber()
        Me.Tb2Phone = New JalroDex.TBNUmber()
        Me.Tb2City = New JalroDex.TBNUmber()
        Me.Tb2Add3 = New JalroDex.TBNUmber()
        Me.TB2Add2 = New JalroDex.TBNUmber()
        Me.Tb2Add1 = New JalroDex.TBNUmber()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TBINo = New JalroDex.TBNUmber()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox()
        Me.ComboBoxTicketType = New System.Windows.Forms.ComboBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBoxTA = New System.Windows.Forms.ComboBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBoxGL = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBTKTDetails = New JalroDex.TBNUmber()
        Me.DTP1 = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBTktAmount = New JalroDex.TBNUmber()
        Me.TBserviceTax = New JalroDex.TBNUmber()
        Me.TBServiceChgs = New JalroDex.TBNUmber()
        Me.TBDiscount = New JalroDex.TBNUmber()
        Me.TBGuestDue = New JalroDex.TBNUmber()
        Me.TBPurchaseAmt = New JalroDex.TBNUmber()
        Me.TBChalanNo = New JalroDex.TBNUmber()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TBCESS = New JalroDex.TBNUmber()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(46, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 13)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "Enter the Customer Details "
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(105, 30)
        Me.TabControl1.Location = New System.Drawing.Point(49, 79)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(427, 260)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LabelGuestName)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ComboBoxRoom)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(419, 222)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Room Guest"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LabelGuestName
        '
        Me.LabelGuestName.AutoSize = True
        Me.LabelGuestName.ForeColor = System.Drawing.Color.Red
        Me.LabelGuestName.Location = New System.Drawing.Point(48, 111)
        Me.LabelGuestName.Name = "LabelGuestName"
        Me.LabelGuestName.Size = New System.Drawing.Size(126, 15)
        Me.LabelGuestName.TabIndex = 87
        Me.LabelGuestName.Text = "Select Room Number"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 15)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Select Room Number"
        '
        'ComboBoxRoom
        '
        Me.ComboBoxRoom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRoom.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRoom.FormattingEnabled = True
        Me.ComboBoxRoom.Location = New System.Drawing.Point(51, 67)
        Me.ComboBoxRoom.Name = "ComboBoxRoom"
        Me.ComboBoxRoom.Size = New System.Drawing.Size(109, 23)
        Me.ComboBoxRoom.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ComboBoxRG)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.TB1Phone)
        Me.TabPage2.Controls.Add(Me.TB1City)
        Me.TabPage2.Controls.Add(Me.TB1Add3)
        Me.TabPage2.Controls.Add(Me.TB1Add2)
        Me.TabPage2.Controls.Add(Me.TB1Add1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(419, 222)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "From Guest Database"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ComboBoxRG
        '
        Me.ComboBoxRG.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRG.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRG.FormattingEnabled = True
        Me.ComboBoxRG.Location = New System.Drawing.Point(30, 28)
        Me.ComboBoxRG.Name = "ComboBoxRG"
        Me.ComboBoxRG.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxRG.TabIndex = 93
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 15)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Select the Guest"
        '
        'TB1Phone
        '
        Me.TB1Phone.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB1Phone.DecLen = CType(0, Short)
        Me.TB1Phone.Location = New System.Drawing.Point(30, 165)
        Me.TB1Phone.MaxLength = 50
        Me.TB1Phone.Name = "TB1Phone"
        Me.TB1Phone.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TB1Phone.Onchanged = False
        Me.TB1Phone.ReadOnly = True
        Me.TB1Phone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB1Phone.Size = New System.Drawing.Size(280, 21)
        Me.TB1Phone.TabIndex = 92
        Me.TB1Phone.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TB1City
        '
        Me.TB1City.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB1City.DecLen = CType(0, Short)
        Me.TB1City.Location = New System.Drawing.Point(30, 138)
        Me.TB1City.MaxLength = 50
        Me.TB1City.Name = "TB1City"
        Me.TB1City.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TB1City.Onchanged = False
        Me.TB1City.ReadOnly = True
        Me.TB1City.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB1City.Size = New System.Drawing.Size(280, 21)
        Me.TB1City.TabIndex = 91
        Me.TB1City.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TB1Add3
        '
        Me.TB1Add3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add3.DecLen = CType(0, Short)
        Me.TB1Add3.Location = New System.Drawing.Point(30, 111)
        Me.TB1Add3.MaxLength = 50
        Me.TB1Add3.Name = "TB1Add3"
        Me.TB1Add3.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TB1Add3.Onchanged = False
        Me.TB1Add3.ReadOnly = True
        Me.TB1Add3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add3.Size = New System.Drawing.Size(280, 21)
        Me.TB1Add3.TabIndex = 90
        Me.TB1Add3.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TB1Add2
        '
        Me.TB1Add2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add2.DecLen = CType(0, Short)
        Me.TB1Add2.Location = New System.Drawing.Point(30, 84)
        Me.TB1Add2.MaxLength = 50
        Me.TB1Add2.Name = "TB1Add2"
        Me.TB1Add2.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TB1Add2.Onchanged = False
        Me.TB1Add2.ReadOnly = True
        Me.TB1Add2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add2.Size = New System.Drawing.Size(280, 21)
        Me.TB1Add2.TabIndex = 89
        Me.TB1Add2.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TB1Add1
        '
        Me.TB1Add1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add1.DecLen = CType(0, Short)
        Me.TB1Add1.Location = New System.Drawing.Point(30, 57)
        Me.TB1Add1.MaxLength = 50
        Me.TB1Add1.Name = "TB1Add1"
        Me.TB1Add1.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TB1Add1.Onchanged = False
        Me.TB1Add1.ReadOnly = True
        Me.TB1Add1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB1Add1.Size = New System.Drawing.Size(280, 21)
        Me.TB1Add1.TabIndex = 88
        Me.TB1Add1.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Tb2Name)
        Me.TabPage3.Controls.Add(Me.Tb2Phone)
        Me.TabPage3.Controls.Add(Me.Tb2City)
        Me.TabPage3.Controls.Add(Me.Tb2Add3)
        Me.TabPage3.Controls.Add(Me.TB2Add2)
        Me.TabPage3.Controls.Add(Me.Tb2Add1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(419, 222)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "General Customer"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 15)
        Me.Label7.TabIndex = 102
        Me.Label7.Text = "Phone Number"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 15)
        Me.Label6.TabIndex = 101
        Me.Label6.Text = "City"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 15)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "Address"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Name"
        '
        'Tb2Name
        '
        Me.Tb2Name.BackColor = System.Drawing.Color.White
        Me.Tb2Name.DecLen = CType(0, Short)
        Me.Tb2Name.Location = New System.Drawing.Point(127, 29)
        Me.Tb2Name.MaxLength = 50
        Me.Tb2Name.Name = "Tb2Name"
        Me.Tb2Name.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.Tb2Name.Onchanged = False
        Me.Tb2Name.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Tb2Name.Size = New System.Drawing.Size(252, 21)
        Me.Tb2Name.TabIndex = 0
        Me.Tb2Name.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Tb2Phone
        '
        Me.Tb2Phone.DecLen = CType(0, Short)
        Me.Tb2Phone.Location = New System.Drawing.Point(127, 164)
        Me.Tb2Phone.MaxLength = 50
        Me.Tb2Phone.Name = "Tb2Phone"
        Me.Tb2Phone.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.Tb2Phone.Onchanged = False
        Me.Tb2Phone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Tb2Phone.Size = New System.Drawing.Size(252, 21)
        Me.Tb2Phone.TabIndex = 5
        Me.Tb2Phone.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Tb2City
        '
        Me.Tb2City.DecLen = CType(0, Short)
        Me.Tb2City.Location = New System.Drawing.Point(127, 137)
        Me.Tb2City.MaxLength = 50
        Me.Tb2City.Name = "Tb2City"
        Me.Tb2City.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.Tb2City.Onchanged = False
        Me.Tb2City.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Tb2City.Size = New System.Drawing.Size(252, 21)
        Me.Tb2City.TabIndex = 4
        Me.Tb2City.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Tb2Add3
        '
        Me.Tb2Add3.DecLen = CType(0, Short)
        Me.Tb2Add3.Location = New System.Drawing.Point(127, 110)
        Me.Tb2Add3.MaxLength = 50
        Me.Tb2Add3.Name = "Tb2Add3"
        Me.Tb2Add3.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.Tb2Add3.Onchanged = False
        Me.Tb2Add3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Tb2Add3.Size = New System.Drawing.Size(252, 21)
        Me.Tb2Add3.TabIndex = 3
        Me.Tb2Add3.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TB2Add2
        '
        Me.TB2Add2.DecLen = CType(0, Short)
        Me.TB2Add2.Location = New System.Drawing.Point(127, 83)
        Me.TB2Add2.MaxLength = 50
        Me.TB2Add2.Name = "TB2Add2"
        Me.TB2Add2.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TB2Add2.Onchanged = False
        Me.TB2Add2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB2Add2.Size = New System.Drawing.Size(252, 21)
        Me.TB2Add2.TabIndex = 2
        Me.TB2Add2.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Tb2Add1
        '
        Me.Tb2Add1.BackColor = System.Drawing.Color.White
        Me.Tb2Add1.DecLen = CType(0, Short)
        Me.Tb2Add1.Location = New System.Drawing.Point(127, 56)
        Me.Tb2Add1.MaxLength = 50
        Me.Tb2Add1.Name = "Tb2Add1"
        Me.Tb2Add1.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.Tb2Add1.Onchanged = False
        Me.Tb2Add1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Tb2Add1.Size = New System.Drawing.Size(252, 21)
        Me.Tb2Add1.TabIndex = 1
        Me.Tb2Add1.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 34)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(419, 222)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "Tour Package"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.TBINo)
        Me.Panel1.Location = New System.Drawing.Point(54, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(310, 103)
        Me.Panel1.TabIndex = 3
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(142, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(119, 29)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Search Itinerary"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(16, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(102, 15)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "Entry Itinerary No."
        '
        'TBINo
        '
        Me.TBINo.DecLen = CType(0, Short)
        Me.TBINo.Location = New System.Drawing.Point(142, 19)
        Me.TBINo.Name = "TBINo"
        Me.TBINo.NumOnly = JalroDex.TBNUmber.Numonly1.Decimal2
        Me.TBINo.Onchanged = False
        Me.TBINo.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBINo.Size = New System.Drawing.Size(119, 21)
        Me.TBINo.TabIndex = 0
        Me.TBINo.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(804, 546)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(97, 40)
        Me.ButtonUpdate.TabIndex = 13
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        AddHandler Me.ButtonUpdate.Click, AddressOf Me.ButtonUpdate_Click_1
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(907, 546)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(97, 40)
        Me.ButtonExit.TabIndex = 14
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(637, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(116, 13)
        Me.Label37.TabIndex = 116
        Me.Label37.Text = "Select the Travel Desk"
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxOutlet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(772, 12)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(232, 21)
        Me.ComboBoxOutlet.TabIndex = 0
        '
        'ComboBoxTicketType
        '
        Me.ComboBoxTicketType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxTicketType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxTicketType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTicketType.FormattingEnabled = True
        Me.ComboBoxTicketType.Location = New System.Drawing.Point(482, 58)
        Me.ComboBoxTicketType.Name = "ComboBoxTicketType"
        Me.ComboBoxTicketType.Size = New System.Drawing.Size(168, 21)
        Me.ComboBoxTicketType.TabIndex = 2
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.ItemSize = New System.Drawing.Size(105, 30)
        Me.TabControl2.Location = New System.Drawing.Point(482, 85)
        Me.TabControl2.Multiline = True
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(321, 130)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl2.TabIndex = 3
        '
        'TabPage4
        '
        Me.TabPage4.BackgroundImage = CType(resources.GetObject("TabPage4.BackgroundImage"), System.Drawing.Image)
        Me.TabPage4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(313, 92)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Cash (F6)"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(101, 29)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 23)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "Cash Purchase"
        '
        'TabPage5
        '
        Me.TabPage5.BackgroundImage = CType(resources.GetObject("TabPage5.BackgroundImage"), System.Drawing.Image)
        Me.TabPage5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.ComboBoxTA)
        Me.TabPage5.Location = New System.Drawing.Point(4, 34)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(313, 92)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Travel Agent (F6)"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(47, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 13)
        Me.Label9.TabIndex = 120
        Me.Label9.Text = "Select the Travel Agent"
        '
        'ComboBoxTA
        '
        Me.ComboBoxTA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxTA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTA.FormattingEnabled = True
        Me.ComboBoxTA.Location = New System.Drawing.Point(50, 41)
        Me.ComboBoxTA.Name = "ComboBoxTA"
        Me.ComboBoxTA.Size = New System.Drawing.Size(234, 21)
        Me.ComboBoxTA.TabIndex = 119
        '
        'TabPage6
        '
        Me.TabPage6.BackgroundImage = CType(resources.GetObject("TabPage6.BackgroundImage"), System.Drawing.Image)
        Me.TabPage6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage6.Controls.Add(Me.Label10)
        Me.TabPage6.Controls.Add(Me.ComboBoxGL)
        Me.TabPage6.Location = New System.Drawing.Point(4, 34)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(313, 92)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "General Ledger (GL)"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(47, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(174, 13)
        Me.Label10.TabIndex = 122
        Me.Label10.Text = "Select the General Ledger Account"
        '
        'ComboBoxGL
        '
        Me.ComboBoxGL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxGL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGL.FormattingEnabled = True
        Me.ComboBoxGL.Location = New System.Drawing.Point(50, 41)
        Me.ComboBoxGL.Name = "ComboBoxGL"
        Me.ComboBoxGL.Size = New System.Drawing.Size(234, 21)
        Me.ComboBoxGL.TabIndex = 121
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(483, 225)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 120
        Me.Label11.Text = "Ticket Details"
        '
        'TBTKTDetails
        '
        Me.TBTKTDetails.DecLen = CType(0, Short)
        Me.TBTKTDetails.Location = New System.Drawing.Point(486, 240)
        Me.TBTKTDetails.MaxLength = 200
        Me.TBTKTDetails.Multiline = True
        Me.TBTKTDetails.Name = "TBTKTDetails"
        Me.TBTKTDetails.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBTKTDetails.Onchanged = False
        Me.TBTKTDetails.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTKTDetails.Size = New System.Drawing.Size(500, 51)
        Me.TBTKTDetails.TabIndex = 4
        Me.TBTKTDetails.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'DTP1
        '
        Me.DTP1.CustomFormat = "dd MMM yyyy"
        Me.DTP1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1.Location = New System.Drawing.Point(486, 319)
        Me.DTP1.Name = "DTP1"
        Me.DTP1.Size = New System.Drawing.Size(107, 20)
        Me.DTP1.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(483, 303)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 123
        Me.Label12.Text = "Txn. Date"
        '
        'TBTktAmount
        '
        Me.TBTktAmount.DecLen = CType(2, Short)
        Me.TBTktAmount.Location = New System.Drawing.Point(889, 311)
        Me.TBTktAmount.MaxLength = 16
        Me.TBTktAmount.Name = "TBTktAmount"
        Me.TBTktAmount.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBTktAmount.Onchanged = False
        Me.TBTktAmount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTktAmount.Size = New System.Drawing.Size(97, 20)
        Me.TBTktAmount.TabIndex = 6
        Me.TBTktAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBTktAmount.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBserviceTax
        '
        Me.TBserviceTax.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBserviceTax.DecLen = CType(2, Short)
        Me.TBserviceTax.ForeColor = System.Drawing.SystemColors.MenuText
        Me.TBserviceTax.Location = New System.Drawing.Point(889, 339)
        Me.TBserviceTax.MaxLength = 16
        Me.TBserviceTax.Name = "TBserviceTax"
        Me.TBserviceTax.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBserviceTax.Onchanged = False
        Me.TBserviceTax.ReadOnly = True
        Me.TBserviceTax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBserviceTax.Size = New System.Drawing.Size(97, 20)
        Me.TBserviceTax.TabIndex = 7
        Me.TBserviceTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBserviceTax.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBServiceChgs
        '
        Me.TBServiceChgs.DecLen = CType(2, Short)
        Me.TBServiceChgs.Location = New System.Drawing.Point(889, 398)
        Me.TBServiceChgs.MaxLength = 16
        Me.TBServiceChgs.Name = "TBServiceChgs"
        Me.TBServiceChgs.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBServiceChgs.Onchanged = False
        Me.TBServiceChgs.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBServiceChgs.Size = New System.Drawing.Size(97, 20)
        Me.TBServiceChgs.TabIndex = 8
        Me.TBServiceChgs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBServiceChgs.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBDiscount
        '
        Me.TBDiscount.DecLen = CType(2, Short)
        Me.TBDiscount.Location = New System.Drawing.Point(889, 426)
        Me.TBDiscount.MaxLength = 16
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBDiscount.Onchanged = False
        Me.TBDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscount.Size = New System.Drawing.Size(97, 20)
        Me.TBDiscount.TabIndex = 9
        Me.TBDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBDiscount.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBGuestDue
        '
        Me.TBGuestDue.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBGuestDue.DecLen = CType(2, Short)
        Me.TBGuestDue.Location = New System.Drawing.Point(889, 454)
        Me.TBGuestDue.MaxLength = 16
        Me.TBGuestDue.Name = "TBGuestDue"
        Me.TBGuestDue.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBGuestDue.Onchanged = False
        Me.TBGuestDue.ReadOnly = True
        Me.TBGuestDue.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGuestDue.Size = New System.Drawing.Size(97, 20)
        Me.TBGuestDue.TabIndex = 10
        Me.TBGuestDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBGuestDue.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBPurchaseAmt
        '
        Me.TBPurchaseAmt.DecLen = CType(2, Short)
        Me.TBPurchaseAmt.Location = New System.Drawing.Point(889, 482)
        Me.TBPurchaseAmt.MaxLength = 16
        Me.TBPurchaseAmt.Name = "TBPurchaseAmt"
        Me.TBPurchaseAmt.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBPurchaseAmt.Onchanged = False
        Me.TBPurchaseAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPurchaseAmt.Size = New System.Drawing.Size(97, 20)
        Me.TBPurchaseAmt.TabIndex = 11
        Me.TBPurchaseAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBPurchaseAmt.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBChalanNo
        '
        Me.TBChalanNo.DecLen = CType(2, Short)
        Me.TBChalanNo.Location = New System.Drawing.Point(889, 520)
        Me.TBChalanNo.MaxLength = 16
        Me.TBChalanNo.Name = "TBChalanNo"
        Me.TBChalanNo.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBChalanNo.Onchanged = False
        Me.TBChalanNo.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBChalanNo.Size = New System.Drawing.Size(97, 20)
        Me.TBChalanNo.TabIndex = 12
        Me.TBChalanNo.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(801, 314)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 13)
        Me.Label13.TabIndex = 131
        Me.Label13.Text = "Ticket Amount"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(813, 342)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 13)
        Me.Label14.TabIndex = 132
        Me.Label14.Text = "Service Tax"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(792, 401)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 13)
        Me.Label15.TabIndex = 133
        Me.Label15.Text = "Service Charges"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(828, 429)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 134
        Me.Label16.Text = "Discount"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(762, 457)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(115, 13)
        Me.Label17.TabIndex = 135
        Me.Label17.Text = "Total Due of the Guest"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(786, 485)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 13)
        Me.Label18.TabIndex = 136
        Me.Label18.Text = "Purchase Amount"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(820, 523)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 137
        Me.Label19.Text = "Chalan No"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(656, 62)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(128, 13)
        Me.Label20.TabIndex = 138
        Me.Label20.Text = "non visible  label absolete"
        Me.Label20.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(475, 445)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox1.TabIndex = 139
        Me.CheckBox1.Text = "New Method"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(601, 319)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 140
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(813, 368)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(61, 13)
        Me.Label21.TabIndex = 142
        Me.Label21.Text = "SBC/CESS"
        '
        'TBCESS
        '
        Me.TBCESS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBCESS.DecLen = CType(2, Short)
        Me.TBCESS.ForeColor = System.Drawing.SystemColors.MenuText
        Me.TBCESS.Location = New System.Drawing.Point(889, 365)
        Me.TBCESS.MaxLength = 16
        Me.TBCESS.Name = "TBCESS"
        Me.TBCESS.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TBCESS.Onchanged = False
        Me.TBCESS.ReadOnly = True
        Me.TBCESS.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCESS.Size = New System.Drawing.Size(97, 20)
        Me.TBCESS.TabIndex = 141
        Me.TBCESS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBCESS.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Frm_Chalan2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TBCESS)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TBChalanNo)
        Me.Controls.Add(Me.TBPurchaseAmt)
        Me.Controls.Add(Me.TBGuestDue)
        Me.Controls.Add(Me.TBDiscount)
        Me.Controls.Add(Me.TBServiceChgs)
        Me.Controls.Add(Me.TBserviceTax)
        Me.Controls.Add(Me.TBTktAmount)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.DTP1)
        Me.Controls.Add(Me.TBTKTDetails)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.ComboBoxTicketType)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Chalan2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Ticket Chalan - Opening"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LabelGuestName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxRoom As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ComboBoxRG As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TB1Phone As JalroDex.TBNUmber
    Friend WithEvents TB1City As JalroDex.TBNUmber
    Friend WithEvents TB1Add3 As JalroDex.TBNUmber
    Friend WithEvents TB1Add2 As JalroDex.TBNUmber
    Friend WithEvents TB1Add1 As JalroDex.TBNUmber
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Tb2Name As JalroDex.TBNUmber
    Friend WithEvents Tb2Phone As JalroDex.TBNUmber
    Friend WithEvents Tb2City As JalroDex.TBNUmber
    Friend WithEvents Tb2Add3 As JalroDex.TBNUmber
    Friend WithEvents TB2Add2 As JalroDex.TBNUmber
    Friend WithEvents Tb2Add1 As JalroDex.TBNUmber
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxTicketType As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTA As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxGL As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TBTKTDetails As JalroDex.TBNUmber
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TBTktAmount As JalroDex.TBNUmber
    Friend WithEvents TBserviceTax As JalroDex.TBNUmber
    Friend WithEvents TBServiceChgs As JalroDex.TBNUmber
    Friend WithEvents TBDiscount As JalroDex.TBNUmber
    Friend WithEvents TBGuestDue As JalroDex.TBNUmber
    Friend WithEvents TBPurchaseAmt As JalroDex.TBNUmber
    Friend WithEvents TBChalanNo As JalroDex.TBNUmber
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TBINo As JalroDex.TBNUmber
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TBCESS As JalroDex.TBNUmber
End Class
