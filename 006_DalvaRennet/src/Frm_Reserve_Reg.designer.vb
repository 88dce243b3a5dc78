Partial Class Frm_Reserve_Reg
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonTentative As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOnlyConfirmed As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonBothConfirmed As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonShowBoth As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonShowCancelled As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonShowLive As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxInterNet As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxShowOnlytoArrive As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePeriod As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSingleDate As System.Windows.Forms.TabPage
    Friend WithEvents ButtonGoForward As System.Windows.Forms.Button
    Friend WithEvents ButtonGoBack As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabPageTACompany As System.Windows.Forms.TabPage
    Friend WithEvents TabPageGuestName As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBBookingDateWise As System.Windows.Forms.RadioButton
    Friend WithEvents RBArrivalDateWise As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBGuestName As System.Windows.Forms.RadioButton
    Friend WithEvents RBTACompany As System.Windows.Forms.RadioButton
    Friend WithEvents RBSingleDate As System.Windows.Forms.RadioButton
    Friend WithEvents RBSpecificPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents RBShowAll As System.Windows.Forms.RadioButton
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonMatrix As System.Windows.Forms.Button
    Friend WithEvents ButtonPrintWin As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ReceiveAdvanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvanceDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoShowChargesListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CancelRoomsORPartOfRoomsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReviveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BlockRoomsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlockedRoomDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArrivedRooomDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvanceRefundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Reserve_Reg))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBShowAll = New System.Windows.Forms.RadioButton()
        Me.RBSpecificPeriod = New System.Windows.Forms.RadioButton()
        Me.RBSingleDate = New System.Windows.Forms.RadioButton()
        Me.RBTACompany = New System.Windows.Forms.RadioButton()
        Me.RBGuestName = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBArrivalDateWise = New System.Windows.Forms.RadioButton()
        Me.RBBookingDateWise = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonShowLive = New System.Windows.Forms.RadioButton()
        Me.RadioButtonShowCancelled = New System.Windows.Forms.RadioButton()
        Me.RadioButtonShowBoth = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonBothConfirmed = New System.Windows.Forms.RadioButton()
        Me.RadioButtonOnlyConfirmed = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTentative = New System.Windows.Forms.RadioButton()
        Me.CheckBoxInterNet = New System.Windows.Forms.CheckBox()
        Me.CheckBoxShowOnlytoArrive = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RBInHouseInet = New System.Windows.Forms.RadioButton()
        Me.RBOnlineInet = New System.Windows.Forms.RadioButton()
        Me.RBPublicINet = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPagePeriod = New System.Windows.Forms.TabPage()
        Me.ActiveDPNetPeriod = New JalroDex.ActiveDPNet()
        Me.TabPageSingleDate = New System.Windows.Forms.TabPage()
        Me.ButtonGoBack = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonGoForward = New System.Windows.Forms.Button()
        Me.TabPageTACompany = New System.Windows.Forms.TabPage()
        Me.ComboBoxTA = New System.Windows.Forms.ComboBox()
        Me.ActiveDPNetTA = New JalroDex.ActiveDPNet()
        Me.TabPageGuestName = New System.Windows.Forms.TabPage()
        Me.TbNumberGuestName = New JalroDex.TBNUmber()
        Me.ActiveDPNetGuestName = New JalroDex.ActiveDPNet()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.ComboBoxMktMGR = New System.Windows.Forms.ComboBox()
        Me.TbNumber1 = New JalroDex.TBNUmber()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonDefault = New System.Windows.Forms.Button()
        Me.ButtonMatrix = New System.Windows.Forms.Button()
        Me.ButtonPrintWin = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelBlocked = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditNameAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfirmTentativeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeTAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_OTACommisionEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReceiveAdvanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvanceDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvanceRefundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefundOfAdvanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefundDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelRoomsORPartOfRoomsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReviveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoShowChargesListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MAkeNoShowChargesDebitNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfNoShowChargesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BlockRoomsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlockedRoomDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarkArrivedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrivedRooomDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CrcardHoldEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrcardholdlistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMS20_1_SMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMS_20_3_SMS1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMS_20_2_Email = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPagePeriod.SuspendLayout()
        Me.TabPageSingleDate.SuspendLayout()
        Me.TabPageTACompany.SuspendLayout()
        Me.TabPageGuestName.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.CheckBoxInterNet)
        Me.Panel1.Controls.Add(Me.CheckBoxShowOnlytoArrive)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.Label67)
        Me.Panel1.Controls.Add(Me.ComboBoxMktMGR)
        Me.Panel1.Controls.Add(Me.TbNumber1)
        Me.Panel1.Controls.Add(Me.ButtonRefresh)
        Me.Panel1.Controls.Add(Me.ButtonDefault)
        Me.Panel1.Controls.Add(Me.ButtonMatrix)
        Me.Panel1.Controls.Add(Me.ButtonPrintWin)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.ButtonExit)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.LabelBlocked)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 160)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBShowAll)
        Me.GroupBox1.Controls.Add(Me.RBSpecificPeriod)
        Me.GroupBox1.Controls.Add(Me.RBSingleDate)
        Me.GroupBox1.Controls.Add(Me.RBTACompany)
        Me.GroupBox1.Controls.Add(Me.RBGuestName)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(150, 118)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Show"
        '
        'RBShowAll
        '
        Me.RBShowAll.Location = New System.Drawing.Point(8, 16)
        Me.RBShowAll.Name = "RBShowAll"
        Me.RBShowAll.Size = New System.Drawing.Size(136, 19)
        Me.RBShowAll.TabIndex = 0
        Me.RBShowAll.Text = "Show All"
        '
        'RBSpecificPeriod
        '
        Me.RBSpecificPeriod.Location = New System.Drawing.Point(8, 35)
        Me.RBSpecificPeriod.Name = "RBSpecificPeriod"
        Me.RBSpecificPeriod.Size = New System.Drawing.Size(136, 19)
        Me.RBSpecificPeriod.TabIndex = 1
        Me.RBSpecificPeriod.Text = "Specific Period"
        '
        'RBSingleDate
        '
        Me.RBSingleDate.Location = New System.Drawing.Point(8, 54)
        Me.RBSingleDate.Name = "RBSingleDate"
        Me.RBSingleDate.Size = New System.Drawing.Size(136, 19)
        Me.RBSingleDate.TabIndex = 2
        Me.RBSingleDate.Text = "Single Date"
        '
        'RBTACompany
        '
        Me.RBTACompany.Location = New System.Drawing.Point(8, 73)
        Me.RBTACompany.Name = "RBTACompany"
        Me.RBTACompany.Size = New System.Drawing.Size(136, 19)
        Me.RBTACompany.TabIndex = 3
        Me.RBTACompany.Text = "Company / Travel Agent"
        '
        'RBGuestName
        '
        Me.RBGuestName.Location = New System.Drawing.Point(8, 92)
        Me.RBGuestName.Name = "RBGuestName"
        Me.RBGuestName.Size = New System.Drawing.Size(136, 19)
        Me.RBGuestName.TabIndex = 4
        Me.RBGuestName.Text = "Guest Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RBArrivalDateWise)
        Me.GroupBox2.Controls.Add(Me.RBBookingDateWise)
        Me.GroupBox2.Location = New System.Drawing.Point(162, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(140, 58)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Date"
        '
        'RBArrivalDateWise
        '
        Me.RBArrivalDateWise.Location = New System.Drawing.Point(8, 16)
        Me.RBArrivalDateWise.Name = "RBArrivalDateWise"
        Me.RBArrivalDateWise.Size = New System.Drawing.Size(126, 19)
        Me.RBArrivalDateWise.TabIndex = 0
        Me.RBArrivalDateWise.Text = "Arrival Date wise"
        '
        'RBBookingDateWise
        '
        Me.RBBookingDateWise.Location = New System.Drawing.Point(8, 35)
        Me.RBBookingDateWise.Name = "RBBookingDateWise"
        Me.RBBookingDateWise.Size = New System.Drawing.Size(126, 19)
        Me.RBBookingDateWise.TabIndex = 1
        Me.RBBookingDateWise.Text = "Booking Date wise"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButtonShowLive)
        Me.GroupBox3.Controls.Add(Me.RadioButtonShowCancelled)
        Me.GroupBox3.Controls.Add(Me.RadioButtonShowBoth)
        Me.GroupBox3.Location = New System.Drawing.Point(308, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(130, 77)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Entries"
        '
        'RadioButtonShowLive
        '
        Me.RadioButtonShowLive.Location = New System.Drawing.Point(8, 16)
        Me.RadioButtonShowLive.Name = "RadioButtonShowLive"
        Me.RadioButtonShowLive.Size = New System.Drawing.Size(116, 19)
        Me.RadioButtonShowLive.TabIndex = 0
        Me.RadioButtonShowLive.Text = "Active only"
        '
        'RadioButtonShowCancelled
        '
        Me.RadioButtonShowCancelled.Location = New System.Drawing.Point(8, 35)
        Me.RadioButtonShowCancelled.Name = "RadioButtonShowCancelled"
        Me.RadioButtonShowCancelled.Size = New System.Drawing.Size(116, 19)
        Me.RadioButtonShowCancelled.TabIndex = 1
        Me.RadioButtonShowCancelled.Text = "Cancelled only"
        '
        'RadioButtonShowBoth
        '
        Me.RadioButtonShowBoth.Checked = True
        Me.RadioButtonShowBoth.Location = New System.Drawing.Point(8, 54)
        Me.RadioButtonShowBoth.Name = "RadioButtonShowBoth"
        Me.RadioButtonShowBoth.Size = New System.Drawing.Size(116, 19)
        Me.RadioButtonShowBoth.TabIndex = 2
        Me.RadioButtonShowBoth.TabStop = True
        Me.RadioButtonShowBoth.Text = "Both"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButtonBothConfirmed)
        Me.GroupBox4.Controls.Add(Me.RadioButtonOnlyConfirmed)
        Me.GroupBox4.Controls.Add(Me.RadioButtonTentative)
        Me.GroupBox4.Location = New System.Drawing.Point(444, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 77)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Confirmation"
        '
        'RadioButtonBothConfirmed
        '
        Me.RadioButtonBothConfirmed.Checked = True
        Me.RadioButtonBothConfirmed.Location = New System.Drawing.Point(8, 16)
        Me.RadioButtonBothConfirmed.Name = "RadioButtonBothConfirmed"
        Me.RadioButtonBothConfirmed.Size = New System.Drawing.Size(146, 19)
        Me.RadioButtonBothConfirmed.TabIndex = 0
        Me.RadioButtonBothConfirmed.TabStop = True
        Me.RadioButtonBothConfirmed.Text = "Tentative and Confirmed"
        '
        'RadioButtonOnlyConfirmed
        '
        Me.RadioButtonOnlyConfirmed.Location = New System.Drawing.Point(8, 35)
        Me.RadioButtonOnlyConfirmed.Name = "RadioButtonOnlyConfirmed"
        Me.RadioButtonOnlyConfirmed.Size = New System.Drawing.Size(146, 19)
        Me.RadioButtonOnlyConfirmed.TabIndex = 1
        Me.RadioButtonOnlyConfirmed.Text = "Confirmed only"
        '
        'RadioButtonTentative
        '
        Me.RadioButtonTentative.Location = New System.Drawing.Point(8, 54)
        Me.RadioButtonTentative.Name = "RadioButtonTentative"
        Me.RadioButtonTentative.Size = New System.Drawing.Size(146, 19)
        Me.RadioButtonTentative.TabIndex = 2
        Me.RadioButtonTentative.Text = "Tentative only"
        '
        'CheckBoxInterNet
        '
        Me.CheckBoxInterNet.Location = New System.Drawing.Point(162, 64)
        Me.CheckBoxInterNet.Name = "CheckBoxInterNet"
        Me.CheckBoxInterNet.Size = New System.Drawing.Size(140, 19)
        Me.CheckBoxInterNet.TabIndex = 4
        Me.CheckBoxInterNet.Text = "Internet Bookings only"
        '
        'CheckBoxShowOnlytoArrive
        '
        Me.CheckBoxShowOnlytoArrive.Location = New System.Drawing.Point(162, 84)
        Me.CheckBoxShowOnlytoArrive.Name = "CheckBoxShowOnlytoArrive"
        Me.CheckBoxShowOnlytoArrive.Size = New System.Drawing.Size(140, 19)
        Me.CheckBoxShowOnlytoArrive.TabIndex = 5
        Me.CheckBoxShowOnlytoArrive.Text = "Only Rooms to Arrive"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RBInHouseInet)
        Me.GroupBox5.Controls.Add(Me.RBOnlineInet)
        Me.GroupBox5.Controls.Add(Me.RBPublicINet)
        Me.GroupBox5.Location = New System.Drawing.Point(308, 82)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(296, 40)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Internet Booking"
        Me.GroupBox5.Visible = False
        '
        'RBInHouseInet
        '
        Me.RBInHouseInet.Checked = True
        Me.RBInHouseInet.Location = New System.Drawing.Point(8, 16)
        Me.RBInHouseInet.Name = "RBInHouseInet"
        Me.RBInHouseInet.Size = New System.Drawing.Size(80, 19)
        Me.RBInHouseInet.TabIndex = 0
        Me.RBInHouseInet.TabStop = True
        Me.RBInHouseInet.Text = "In House"
        '
        'RBOnlineInet
        '
        Me.RBOnlineInet.Location = New System.Drawing.Point(90, 16)
        Me.RBOnlineInet.Name = "RBOnlineInet"
        Me.RBOnlineInet.Size = New System.Drawing.Size(70, 19)
        Me.RBOnlineInet.TabIndex = 1
        Me.RBOnlineInet.Text = "Online"
        '
        'RBPublicINet
        '
        Me.RBPublicINet.Location = New System.Drawing.Point(162, 16)
        Me.RBPublicINet.Name = "RBPublicINet"
        Me.RBPublicINet.Size = New System.Drawing.Size(128, 19)
        Me.RBPublicINet.TabIndex = 2
        Me.RBPublicINet.Text = "Channel Manager"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPagePeriod)
        Me.TabControl1.Controls.Add(Me.TabPageSingleDate)
        Me.TabControl1.Controls.Add(Me.TabPageTACompany)
        Me.TabControl1.Controls.Add(Me.TabPageGuestName)
        Me.TabControl1.Location = New System.Drawing.Point(610, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(380, 90)
        Me.TabControl1.TabIndex = 7
        '
        'TabPagePeriod
        '
        Me.TabPagePeriod.Controls.Add(Me.ActiveDPNetPeriod)
        Me.TabPagePeriod.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePeriod.Name = "TabPagePeriod"
        Me.TabPagePeriod.Size = New System.Drawing.Size(372, 64)
        Me.TabPagePeriod.TabIndex = 0
        Me.TabPagePeriod.Text = "Period"
        Me.TabPagePeriod.UseVisualStyleBackColor = True
        '
        'ActiveDPNetPeriod
        '
        Me.ActiveDPNetPeriod.Location = New System.Drawing.Point(3, 3)
        Me.ActiveDPNetPeriod.Name = "ActiveDPNetPeriod"
        Me.ActiveDPNetPeriod.TabIndex = 0
        '
        'TabPageSingleDate
        '
        Me.TabPageSingleDate.Controls.Add(Me.ButtonGoBack)
        Me.TabPageSingleDate.Controls.Add(Me.DateTimePicker1)
        Me.TabPageSingleDate.Controls.Add(Me.ButtonGoForward)
        Me.TabPageSingleDate.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSingleDate.Name = "TabPageSingleDate"
        Me.TabPageSingleDate.Size = New System.Drawing.Size(372, 64)
        Me.TabPageSingleDate.TabIndex = 1
        Me.TabPageSingleDate.Text = "Single Date"
        Me.TabPageSingleDate.UseVisualStyleBackColor = True
        '
        'ButtonGoBack
        '
        Me.ButtonGoBack.Location = New System.Drawing.Point(6, 10)
        Me.ButtonGoBack.Name = "ButtonGoBack"
        Me.ButtonGoBack.Size = New System.Drawing.Size(30, 23)
        Me.ButtonGoBack.TabIndex = 0
        Me.ButtonGoBack.Text = "<"
        Me.ButtonGoBack.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(40, 11)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePicker1.TabIndex = 1
        '
        'ButtonGoForward
        '
        Me.ButtonGoForward.Location = New System.Drawing.Point(154, 10)
        Me.ButtonGoForward.Name = "ButtonGoForward"
        Me.ButtonGoForward.Size = New System.Drawing.Size(30, 23)
        Me.ButtonGoForward.TabIndex = 2
        Me.ButtonGoForward.Text = ">"
        Me.ButtonGoForward.UseVisualStyleBackColor = True
        '
        'TabPageTACompany
        '
        Me.TabPageTACompany.Controls.Add(Me.ComboBoxTA)
        Me.TabPageTACompany.Controls.Add(Me.ActiveDPNetTA)
        Me.TabPageTACompany.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTACompany.Name = "TabPageTACompany"
        Me.TabPageTACompany.Size = New System.Drawing.Size(372, 64)
        Me.TabPageTACompany.TabIndex = 2
        Me.TabPageTACompany.Text = "Company / TA"
        Me.TabPageTACompany.UseVisualStyleBackColor = True
        '
        'ComboBoxTA
        '
        Me.ComboBoxTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTA.Location = New System.Drawing.Point(3, 3)
        Me.ComboBoxTA.Name = "ComboBoxTA"
        Me.ComboBoxTA.Size = New System.Drawing.Size(250, 21)
        Me.ComboBoxTA.TabIndex = 0
        '
        'ActiveDPNetTA
        '
        Me.ActiveDPNetTA.Location = New System.Drawing.Point(3, 28)
        Me.ActiveDPNetTA.Name = "ActiveDPNetTA"
        Me.ActiveDPNetTA.TabIndex = 1
        '
        'TabPageGuestName
        '
        Me.TabPageGuestName.Controls.Add(Me.TbNumberGuestName)
        Me.TabPageGuestName.Controls.Add(Me.ActiveDPNetGuestName)
        Me.TabPageGuestName.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGuestName.Name = "TabPageGuestName"
        Me.TabPageGuestName.Size = New System.Drawing.Size(372, 64)
        Me.TabPageGuestName.TabIndex = 3
        Me.TabPageGuestName.Text = "Guest Name"
        Me.TabPageGuestName.UseVisualStyleBackColor = True
        '
        'TbNumberGuestName
        '
        Me.TbNumberGuestName.Location = New System.Drawing.Point(3, 3)
        Me.TbNumberGuestName.Name = "TbNumberGuestName"
        Me.TbNumberGuestName.Size = New System.Drawing.Size(250, 20)
        Me.TbNumberGuestName.TabIndex = 0
        '
        'ActiveDPNetGuestName
        '
        Me.ActiveDPNetGuestName.Location = New System.Drawing.Point(3, 28)
        Me.ActiveDPNetGuestName.Name = "ActiveDPNetGuestName"
        Me.ActiveDPNetGuestName.TabIndex = 1
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(8, 130)
        Me.Label67.Name = "Label67"
        Me.Label67.TabIndex = 8
        Me.Label67.Text = "Mktg. Manager"
        '
        'ComboBoxMktMGR
        '
        Me.ComboBoxMktMGR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMktMGR.Location = New System.Drawing.Point(90, 127)
        Me.ComboBoxMktMGR.Name = "ComboBoxMktMGR"
        Me.ComboBoxMktMGR.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxMktMGR.TabIndex = 9
        '
        'TbNumber1
        '
        Me.TbNumber1.Location = New System.Drawing.Point(276, 127)
        Me.TbNumber1.Name = "TbNumber1"
        Me.TbNumber1.Size = New System.Drawing.Size(26, 20)
        Me.TbNumber1.TabIndex = 10
        Me.TbNumber1.Visible = False
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(610, 98)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(60, 25)
        Me.ButtonRefresh.TabIndex = 11
        Me.ButtonRefresh.Text = "Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonDefault
        '
        Me.ButtonDefault.Location = New System.Drawing.Point(674, 98)
        Me.ButtonDefault.Name = "ButtonDefault"
        Me.ButtonDefault.Size = New System.Drawing.Size(60, 25)
        Me.ButtonDefault.TabIndex = 12
        Me.ButtonDefault.Text = "Default"
        Me.ButtonDefault.UseVisualStyleBackColor = True
        '
        'ButtonMatrix
        '
        Me.ButtonMatrix.Location = New System.Drawing.Point(738, 98)
        Me.ButtonMatrix.Name = "ButtonMatrix"
        Me.ButtonMatrix.Size = New System.Drawing.Size(60, 25)
        Me.ButtonMatrix.TabIndex = 13
        Me.ButtonMatrix.Text = "Matrix"
        Me.ButtonMatrix.UseVisualStyleBackColor = True
        '
        'ButtonPrintWin
        '
        Me.ButtonPrintWin.Location = New System.Drawing.Point(802, 98)
        Me.ButtonPrintWin.Name = "ButtonPrintWin"
        Me.ButtonPrintWin.Size = New System.Drawing.Size(60, 25)
        Me.ButtonPrintWin.TabIndex = 14
        Me.ButtonPrintWin.Text = "Print"
        Me.ButtonPrintWin.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(866, 98)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 25)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Colour"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(930, 98)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(60, 25)
        Me.ButtonExit.TabIndex = 16
        Me.ButtonExit.Text = "Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(308, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "No.of Records Retrieved : 0"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(500, 126)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(528, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(700, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Rooms Blocked"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(800, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Right click a row for options"
        '
        'LabelBlocked
        '
        Me.LabelBlocked.AutoSize = True
        Me.LabelBlocked.ForeColor = System.Drawing.Color.Red
        Me.LabelBlocked.Location = New System.Drawing.Point(610, 130)
        Me.LabelBlocked.Name = "LabelBlocked"
        Me.LabelBlocked.TabIndex = 22
        Me.LabelBlocked.Text = "Blocked"
        Me.LabelBlocked.Visible = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 160)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(1000, 440)
        Me.DGV1.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditDetailsToolStripMenuItem, Me.EditNameAddressToolStripMenuItem, Me.ConfirmTentativeToolStripMenuItem, Me.ChangeTAToolStripMenuItem, Me.ToolStripMenuItem2, Me.TSM_OTACommisionEdit, Me.DeleteToolStripMenuItem, Me.ToolStripSeparator1, Me.ReceiveAdvanceToolStripMenuItem, Me.AdvanceDetailsToolStripMenuItem, Me.AdvanceRefundToolStripMenuItem, Me.RefundOfAdvanceToolStripMenuItem, Me.RefundDetailsToolStripMenuItem, Me.ToolStripSeparator2, Me.CancelRoomsORPartOfRoomsToolStripMenuItem, Me.ReviveToolStripMenuItem, Me.NoShowChargesListToolStripMenuItem, Me.MAkeNoShowChargesDebitNoteToolStripMenuItem, Me.ListOfNoShowChargesToolStripMenuItem, Me.ToolStripSeparator3, Me.BlockRoomsToolStripMenuItem, Me.BlockedRoomDetailsToolStripMenuItem, Me.ToolStripSeparator4, Me.MarkArrivedToolStripMenuItem, Me.ToolStripMenuItem3, Me.ArrivedRooomDetailsToolStripMenuItem, Me.ToolStripSeparator5, Me.CrcardHoldEntryToolStripMenuItem, Me.CrcardholdlistToolStripMenuItem, Me.ToolStripSeparator6, Me.PrintCardToolStripMenuItem, Me.TSM20})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.EditDetailsToolStripMenuItem.Name = "EditDetailsToolStripMenuItem"
        Me.EditDetailsToolStripMenuItem.Text = "Edit Details"
        Me.EditNameAddressToolStripMenuItem.Name = "EditNameAddressToolStripMenuItem"
        Me.EditNameAddressToolStripMenuItem.Text = "Edit Name / Address"
        Me.ConfirmTentativeToolStripMenuItem.Name = "ConfirmTentativeToolStripMenuItem"
        Me.ConfirmTentativeToolStripMenuItem.Text = "Confirm Tentative"
        Me.ChangeTAToolStripMenuItem.Name = "ChangeTAToolStripMenuItem"
        Me.ChangeTAToolStripMenuItem.Text = "Change TA / Company"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Change Mktg. Manager"
        Me.TSM_OTACommisionEdit.Name = "TSM_OTACommisionEdit"
        Me.TSM_OTACommisionEdit.Text = "Edit OTA Commission"
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "Delete"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ReceiveAdvanceToolStripMenuItem.Name = "ReceiveAdvanceToolStripMenuItem"
        Me.ReceiveAdvanceToolStripMenuItem.Text = "Receive Advance"
        Me.AdvanceDetailsToolStripMenuItem.Name = "AdvanceDetailsToolStripMenuItem"
        Me.AdvanceDetailsToolStripMenuItem.Text = "Advance Details"
        Me.AdvanceRefundToolStripMenuItem.Name = "AdvanceRefundToolStripMenuItem"
        Me.AdvanceRefundToolStripMenuItem.Text = "Advance Refund"
        Me.RefundOfAdvanceToolStripMenuItem.Name = "RefundOfAdvanceToolStripMenuItem"
        Me.RefundOfAdvanceToolStripMenuItem.Text = "Refund of Advance"
        Me.RefundDetailsToolStripMenuItem.Name = "RefundDetailsToolStripMenuItem"
        Me.RefundDetailsToolStripMenuItem.Text = "Refund Details"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.CancelRoomsORPartOfRoomsToolStripMenuItem.Name = "CancelRoomsORPartOfRoomsToolStripMenuItem"
        Me.CancelRoomsORPartOfRoomsToolStripMenuItem.Text = "Cancel Rooms or Part of Rooms"
        Me.ReviveToolStripMenuItem.Name = "ReviveToolStripMenuItem"
        Me.ReviveToolStripMenuItem.Text = "Revive"
        Me.NoShowChargesListToolStripMenuItem.Name = "NoShowChargesListToolStripMenuItem"
        Me.NoShowChargesListToolStripMenuItem.Text = "No Show Charges"
        Me.MAkeNoShowChargesDebitNoteToolStripMenuItem.Name = "MAkeNoShowChargesDebitNoteToolStripMenuItem"
        Me.MAkeNoShowChargesDebitNoteToolStripMenuItem.Text = "Make No Show Charges Debit Note"
        Me.ListOfNoShowChargesToolStripMenuItem.Name = "ListOfNoShowChargesToolStripMenuItem"
        Me.ListOfNoShowChargesToolStripMenuItem.Text = "List of No Show Charges"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.BlockRoomsToolStripMenuItem.Name = "BlockRoomsToolStripMenuItem"
        Me.BlockRoomsToolStripMenuItem.Text = "Block Rooms"
        Me.BlockedRoomDetailsToolStripMenuItem.Name = "BlockedRoomDetailsToolStripMenuItem"
        Me.BlockedRoomDetailsToolStripMenuItem.Text = "Blocked Room Details"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.MarkArrivedToolStripMenuItem.Name = "MarkArrivedToolStripMenuItem"
        Me.MarkArrivedToolStripMenuItem.Text = "Mark Arrived"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Print Reservation Confirmation"
        Me.ArrivedRooomDetailsToolStripMenuItem.Name = "ArrivedRooomDetailsToolStripMenuItem"
        Me.ArrivedRooomDetailsToolStripMenuItem.Text = "Arrived Room Details"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.CrcardHoldEntryToolStripMenuItem.Name = "CrcardHoldEntryToolStripMenuItem"
        Me.CrcardHoldEntryToolStripMenuItem.Text = "Cr.Card Hold Entry"
        Me.CrcardholdlistToolStripMenuItem.Name = "CrcardholdlistToolStripMenuItem"
        Me.CrcardholdlistToolStripMenuItem.Text = "Cr.Card Hold List"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.PrintCardToolStripMenuItem.Name = "PrintCardToolStripMenuItem"
        Me.PrintCardToolStripMenuItem.Text = "Print Card"
        Me.TSM20.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMS20_1_SMS, Me.TMS_20_3_SMS1, Me.TMS_20_2_Email})
        Me.TSM20.Name = "TSM20"
        Me.TSM20.Text = "Resend"
        Me.TMS20_1_SMS.Name = "TMS20_1_SMS"
        Me.TMS20_1_SMS.Text = "SMS"
        Me.TMS_20_3_SMS1.Name = "TMS_20_3_SMS1"
        Me.TMS_20_3_SMS1.Text = "Second SMS"
        Me.TMS_20_2_Email.Name = "TMS_20_2_Email"
        Me.TMS_20_2_Email.Text = "E-Mail"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cancelled.ico")
        Me.ImageList1.Images.SetKeyName(1, "arrived.ico")
        Me.ImageList1.Images.SetKeyName(2, "outstanding.ico")
        Me.ImageList1.Images.SetKeyName(3, "partcancelled.ico")
        Me.ImageList1.Images.SetKeyName(4, "partcancelledarrived.ico")
        '
        'Frm_Reserve_Reg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_Reserve_Reg"
        Me.Text = "Reservation Register"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPagePeriod.ResumeLayout(False)
        Me.TabPageSingleDate.ResumeLayout(False)
        Me.TabPageTACompany.ResumeLayout(False)
        Me.TabPageGuestName.ResumeLayout(False)
        Me.TabPageGuestName.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
