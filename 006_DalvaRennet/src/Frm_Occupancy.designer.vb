Partial Class Frm_Occupancy
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Occupancy))
        Me.TabOccofAnyDay = New System.Windows.Forms.TabPage()
        Me.ButtonPrintOld = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Grid5 = New System.Windows.Forms.DataGridView()
        Me.Grid4 = New System.Windows.Forms.DataGridView()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TabVacantRooms = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.ComboBoxRoomSection = New System.Windows.Forms.ComboBox()
        Me.Grid3 = New System.Windows.Forms.DataGridView()
        Me.TabOCCTable = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ButtonRefreshGrid2 = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteTheCheckInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuickCheckInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickCheckInCompletionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickCheckInTheReservedGuestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckInFromReservationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMCheckout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusMarkingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShift = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReservationDetailsForThisEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoBillingDetailsUpdateEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvanceDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiveAdvanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvanceDetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MemorandumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChannelBillSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtrasGroupRoomsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreeFoodLimitModificationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EPBXMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeroDialingOpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeroDialingCloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.STDOpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.STDDialingCloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ISDOpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ISDDialingCloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WakeUpCallSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WakeUpCallCancellationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditNameAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditHeadsAndGRNOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditRentDiscountEtcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeInRentDuringTheStayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeTheCheckInDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncludeExcludeChangeGroupIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeExpectedCheckOutDateTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDefaultSplitBillSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AEditSTOPSERVICEBILLSSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGuestsLikesAndDislikesOrAnyInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DEditCommissionDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerateSafeLockKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestCardIssueCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OneTmeCardONITYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearCardContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreditCardHoldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HoldCreditCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfCreditCardHoldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestPhotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaptureWebCamPhotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowPhotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendInternetAccessInfoSMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendSMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendLoginMessageTo24OnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccessLogDetailsForThisAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintResCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGuestServiceBillsDue = New System.Windows.Forms.ToolStripMenuItem()
        Me.KAVACHIncreaseNoOfUsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogIn24OnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabOCCMatrix = New System.Windows.Forms.TabPage()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.BTNCoDue = New System.Windows.Forms.Button()
        Me.BTNPrintDMP = New System.Windows.Forms.Button()
        Me.BTNHKReport = New System.Windows.Forms.Button()
        Me.Btn_Exit = New System.Windows.Forms.Button()
        Me.Btn_Refresh = New System.Windows.Forms.Button()
        Me.BTNPrintWIN = New System.Windows.Forms.Button()
        Me.LabelAvailable = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.Tab_Details = New System.Windows.Forms.TabPage()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Tab_Photo = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonGuestCount = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LogInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabOccofAnyDay.SuspendLayout()
        CType(Me.Grid5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabVacantRooms.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOCCTable.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabOCCMatrix.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.Tab_Details.SuspendLayout()
        Me.Tab_Photo.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabOccofAnyDay
        '
        Me.TabOccofAnyDay.BackColor = System.Drawing.Color.MistyRose
        Me.TabOccofAnyDay.Controls.Add(Me.ButtonPrintOld)
        Me.TabOccofAnyDay.Controls.Add(Me.Label47)
        Me.TabOccofAnyDay.Controls.Add(Me.Label46)
        Me.TabOccofAnyDay.Controls.Add(Me.Label44)
        Me.TabOccofAnyDay.Controls.Add(Me.Label43)
        Me.TabOccofAnyDay.Controls.Add(Me.Grid5)
        Me.TabOccofAnyDay.Controls.Add(Me.Grid4)
        Me.TabOccofAnyDay.Controls.Add(Me.Button5)
        Me.TabOccofAnyDay.Controls.Add(Me.Button4)
        Me.TabOccofAnyDay.Controls.Add(Me.DateTimePicker1)
        Me.TabOccofAnyDay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabOccofAnyDay.ImageIndex = 3
        Me.TabOccofAnyDay.Location = New System.Drawing.Point(4, 49)
        Me.TabOccofAnyDay.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabOccofAnyDay.Name = "TabOccofAnyDay"
        Me.TabOccofAnyDay.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabOccofAnyDay.Size = New System.Drawing.Size(1196, 660)
        Me.TabOccofAnyDay.TabIndex = 3
        Me.TabOccofAnyDay.Text = "Occupancy Of Any Day"
        '
        'ButtonPrintOld
        '
        Me.ButtonPrintOld.Location = New System.Drawing.Point(632, 505)
        Me.ButtonPrintOld.Name = "ButtonPrintOld"
        Me.ButtonPrintOld.Size = New System.Drawing.Size(104, 34)
        Me.ButtonPrintOld.TabIndex = 10
        Me.ButtonPrintOld.Text = "&Print (WIN)"
        Me.ButtonPrintOld.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(700, 54)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(36, 19)
        Me.Label47.TabIndex = 9
        Me.Label47.Text = "000"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(278, 53)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(36, 19)
        Me.Label46.TabIndex = 8
        Me.Label46.Text = "000"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(320, 53)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(107, 18)
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "Vacant Rooms"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(6, 54)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(129, 18)
        Me.Label43.TabIndex = 5
        Me.Label43.Text = "Occupied Rooms"
        '
        'Grid5
        '
        Me.Grid5.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid5.Location = New System.Drawing.Point(414, 81)
        Me.Grid5.MultiSelect = False
        Me.Grid5.Name = "Grid5"
        Me.Grid5.ReadOnly = True
        Me.Grid5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid5.Size = New System.Drawing.Size(344, 418)
        Me.Grid5.TabIndex = 4
        '
        'Grid4
        '
        Me.Grid4.AllowUserToAddRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid4.Location = New System.Drawing.Point(9, 81)
        Me.Grid4.MultiSelect = False
        Me.Grid4.Name = "Grid4"
        Me.Grid4.ReadOnly = True
        Me.Grid4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid4.Size = New System.Drawing.Size(399, 469)
        Me.Grid4.TabIndex = 3
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(699, 10)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(36, 26)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = ">"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(449, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(36, 26)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "<"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DateTimePicker1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(491, 10)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(213, 26)
        Me.DateTimePicker1.TabIndex = 0
        '
        'TabVacantRooms
        '
        Me.TabVacantRooms.BackColor = System.Drawing.Color.Khaki
        Me.TabVacantRooms.Controls.Add(Me.GroupBox2)
        Me.TabVacantRooms.Controls.Add(Me.Grid3)
        Me.TabVacantRooms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabVacantRooms.ImageIndex = 2
        Me.TabVacantRooms.Location = New System.Drawing.Point(4, 49)
        Me.TabVacantRooms.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabVacantRooms.Name = "TabVacantRooms"
        Me.TabVacantRooms.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabVacantRooms.Size = New System.Drawing.Size(1196, 660)
        Me.TabVacantRooms.TabIndex = 2
        Me.TabVacantRooms.Text = "Vacant Rooms"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.OrangeRed
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.ComboBoxRoomSection)
        Me.GroupBox2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Location = New System.Drawing.Point(380, 460)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(356, 63)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sectionwise Occupancy Chart"
        Me.GroupBox2.Visible = False
        '
        'Button7
        '
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(265, 22)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(85, 23)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "&Chart"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'ComboBoxRoomSection
        '
        Me.ComboBoxRoomSection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRoomSection.FormattingEnabled = True
        Me.ComboBoxRoomSection.Location = New System.Drawing.Point(11, 22)
        Me.ComboBoxRoomSection.Name = "ComboBoxRoomSection"
        Me.ComboBoxRoomSection.Size = New System.Drawing.Size(248, 23)
        Me.ComboBoxRoomSection.TabIndex = 0
        '
        'Grid3
        '
        Me.Grid3.AllowUserToAddRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid3.Location = New System.Drawing.Point(100, 19)
        Me.Grid3.MultiSelect = False
        Me.Grid3.Name = "Grid3"
        Me.Grid3.ReadOnly = True
        Me.Grid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid3.Size = New System.Drawing.Size(501, 430)
        Me.Grid3.TabIndex = 0
        '
        'TabOCCTable
        '
        Me.TabOCCTable.BackColor = System.Drawing.Color.Thistle
        Me.TabOCCTable.Controls.Add(Me.Panel1)
        Me.TabOCCTable.Controls.Add(Me.ButtonRefreshGrid2)
        Me.TabOCCTable.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabOCCTable.Controls.Add(Me.Grid2)
        Me.TabOCCTable.ImageIndex = 5
        Me.TabOCCTable.Location = New System.Drawing.Point(4, 49)
        Me.TabOCCTable.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabOCCTable.Name = "TabOCCTable"
        Me.TabOCCTable.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabOCCTable.Size = New System.Drawing.Size(1196, 660)
        Me.TabOCCTable.TabIndex = 1
        Me.TabOCCTable.Text = "Occupancy Chart"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LawnGreen
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Location = New System.Drawing.Point(377, 320)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(368, 237)
        Me.Panel1.TabIndex = 40
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.LawnGreen
        Me.Label31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(32, 174)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(319, 20)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = " "
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LawnGreen
        Me.Label27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(32, 94)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(319, 20)
        Me.Label27.TabIndex = 18
        Me.Label27.Text = "Label27"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.PaleGreen
        Me.Label28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label28.Location = New System.Drawing.Point(32, 114)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(319, 20)
        Me.Label28.TabIndex = 19
        Me.Label28.Text = "Label28"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LawnGreen
        Me.Label29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(32, 134)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(319, 20)
        Me.Label29.TabIndex = 20
        Me.Label29.Text = " "
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LawnGreen
        Me.Label30.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(32, 154)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(319, 20)
        Me.Label30.TabIndex = 21
        Me.Label30.Text = " "
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LawnGreen
        Me.Label23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(32, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(319, 20)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Label23"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LawnGreen
        Me.Label24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(32, 34)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(319, 20)
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "Label24"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.LawnGreen
        Me.Label25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(32, 54)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(319, 20)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "Label25"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.LawnGreen
        Me.Label26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(32, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(319, 20)
        Me.Label26.TabIndex = 17
        Me.Label26.Text = "Label26"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LawnGreen
        Me.Label32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(32, 194)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(319, 20)
        Me.Label32.TabIndex = 19
        Me.Label32.Text = " "
        '
        'ButtonRefreshGrid2
        '
        Me.ButtonRefreshGrid2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonRefreshGrid2.Location = New System.Drawing.Point(1060, 721)
        Me.ButtonRefreshGrid2.Name = "ButtonRefreshGrid2"
        Me.ButtonRefreshGrid2.Size = New System.Drawing.Size(115, 45)
        Me.ButtonRefreshGrid2.TabIndex = 2
        Me.ButtonRefreshGrid2.Text = "&Refresh"
        Me.ButtonRefreshGrid2.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.FlowLayoutPanel1.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label14)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label15)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label16)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label17)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label18)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label19)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label20)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label21)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label22)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 320)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(368, 224)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(319, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Label12"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(319, 20)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Label14"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(319, 20)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Label15"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 60)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(319, 20)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Label16"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(319, 20)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Label17"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Green
        Me.Label18.Location = New System.Drawing.Point(3, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(319, 20)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Label18"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Green
        Me.Label19.Location = New System.Drawing.Point(3, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(319, 20)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Label19"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Green
        Me.Label20.Location = New System.Drawing.Point(3, 140)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(319, 20)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Label20"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Label21.Location = New System.Drawing.Point(3, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(319, 20)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Label21"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Purple
        Me.Label22.Location = New System.Drawing.Point(3, 180)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(319, 20)
        Me.Label22.TabIndex = 9
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid2.Location = New System.Drawing.Point(3, 4)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid2.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid2.Size = New System.Drawing.Size(1190, 307)
        Me.Grid2.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteTheCheckInToolStripMenuItem, Me.ToolStripSeparator1, Me.QuickCheckInToolStripMenuItem, Me.QuickCheckInCompletionToolStripMenuItem, Me.QuickCheckInTheReservedGuestToolStripMenuItem, Me.CheckInFromReservationToolStripMenuItem, Me.ToolStripSeparator2, Me.TSMCheckout, Me.ToolStripSeparator6, Me.StatusMarkingToolStripMenuItem, Me.ToolStripMenuShift, Me.ToolStripSeparator3, Me.ReservationDetailsForThisEntryToolStripMenuItem, Me.AutoBillingDetailsUpdateEditToolStripMenuItem, Me.AdvanceDetailsToolStripMenuItem, Me.MemorandumToolStripMenuItem, Me.ChannelBillSummaryToolStripMenuItem, Me.ExtrasGroupRoomsToolStripMenuItem, Me.FreeFoodLimitModificationsToolStripMenuItem, Me.EPBXMenuToolStripMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItem3, Me.ToolStripSeparator5, Me.GenerateSafeLockKeyToolStripMenuItem, Me.CreditCardHoldToolStripMenuItem, Me.GuestPhotoToolStripMenuItem, Me.SendInternetAccessInfoSMSToolStripMenuItem, Me.AccessLogDetailsForThisAccountToolStripMenuItem, Me.PrintResCardToolStripMenuItem, Me.TSMGuestServiceBillsDue, Me.KAVACHIncreaseNoOfUsersToolStripMenuItem, Me.LogIn24OnlineToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(279, 634)
        '
        'DeleteTheCheckInToolStripMenuItem
        '
        Me.DeleteTheCheckInToolStripMenuItem.Name = "DeleteTheCheckInToolStripMenuItem"
        Me.DeleteTheCheckInToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.DeleteTheCheckInToolStripMenuItem.Text = "1 - Delete the Check-In"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(275, 6)
        '
        'QuickCheckInToolStripMenuItem
        '
        Me.QuickCheckInToolStripMenuItem.Name = "QuickCheckInToolStripMenuItem"
        Me.QuickCheckInToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.QuickCheckInToolStripMenuItem.Text = "2 - Quick Check-In"
        '
        'QuickCheckInCompletionToolStripMenuItem
        '
        Me.QuickCheckInCompletionToolStripMenuItem.Name = "QuickCheckInCompletionToolStripMenuItem"
        Me.QuickCheckInCompletionToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.QuickCheckInCompletionToolStripMenuItem.Text = "3 - Quick Check-In Completion"
        '
        'QuickCheckInTheReservedGuestToolStripMenuItem
        '
        Me.QuickCheckInTheReservedGuestToolStripMenuItem.Name = "QuickCheckInTheReservedGuestToolStripMenuItem"
        Me.QuickCheckInTheReservedGuestToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.QuickCheckInTheReservedGuestToolStripMenuItem.Text = "4 - Quick Check-In The Reserved Guest"
        '
        'CheckInFromReservationToolStripMenuItem
        '
        Me.CheckInFromReservationToolStripMenuItem.Name = "CheckInFromReservationToolStripMenuItem"
        Me.CheckInFromReservationToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.CheckInFromReservationToolStripMenuItem.Text = "5 - Check-In From Reservation"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(275, 6)
        '
        'TSMCheckout
        '
        Me.TSMCheckout.Name = "TSMCheckout"
        Me.TSMCheckout.Size = New System.Drawing.Size(278, 22)
        Me.TSMCheckout.Text = "6 - Check Out"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(275, 6)
        '
        'StatusMarkingToolStripMenuItem
        '
        Me.StatusMarkingToolStripMenuItem.Name = "StatusMarkingToolStripMenuItem"
        Me.StatusMarkingToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.StatusMarkingToolStripMenuItem.Text = "7 - Status Marking / Clear"
        '
        'ToolStripMenuShift
        '
        Me.ToolStripMenuShift.Name = "ToolStripMenuShift"
        Me.ToolStripMenuShift.Size = New System.Drawing.Size(278, 22)
        Me.ToolStripMenuShift.Text = "8 - Shift This Guest to Other Room"
        Me.ToolStripMenuShift.ToolTipText = "You can shift the room by Drag and Dropping of an Occupied Room on any Vacant Roo" & _
    "m"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(275, 6)
        '
        'ReservationDetailsForThisEntryToolStripMenuItem
        '
        Me.ReservationDetailsForThisEntryToolStripMenuItem.Name = "ReservationDetailsForThisEntryToolStripMenuItem"
        Me.ReservationDetailsForThisEntryToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.ReservationDetailsForThisEntryToolStripMenuItem.Text = "9 - Reservation Details for This Entry"
        '
        'AutoBillingDetailsUpdateEditToolStripMenuItem
        '
        Me.AutoBillingDetailsUpdateEditToolStripMenuItem.Name = "AutoBillingDetailsUpdateEditToolStripMenuItem"
        Me.AutoBillingDetailsUpdateEditToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.AutoBillingDetailsUpdateEditToolStripMenuItem.Text = "10 - Auto Billing Details Update/Edit"
        '
        'AdvanceDetailsToolStripMenuItem
        '
        Me.AdvanceDetailsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReceiveAdvanceToolStripMenuItem, Me.AdvanceDetailsToolStripMenuItem1})
        Me.AdvanceDetailsToolStripMenuItem.Name = "AdvanceDetailsToolStripMenuItem"
        Me.AdvanceDetailsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.AdvanceDetailsToolStripMenuItem.Text = "11 - Advance"
        '
        'ReceiveAdvanceToolStripMenuItem
        '
        Me.ReceiveAdvanceToolStripMenuItem.Name = "ReceiveAdvanceToolStripMenuItem"
        Me.ReceiveAdvanceToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ReceiveAdvanceToolStripMenuItem.Text = "Receive Advance"
        '
        'AdvanceDetailsToolStripMenuItem1
        '
        Me.AdvanceDetailsToolStripMenuItem1.Name = "AdvanceDetailsToolStripMenuItem1"
        Me.AdvanceDetailsToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.AdvanceDetailsToolStripMenuItem1.Text = "Advance Details"
        '
        'MemorandumToolStripMenuItem
        '
        Me.MemorandumToolStripMenuItem.Name = "MemorandumToolStripMenuItem"
        Me.MemorandumToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.MemorandumToolStripMenuItem.Text = "12 - Memorandum"
        '
        'ChannelBillSummaryToolStripMenuItem
        '
        Me.ChannelBillSummaryToolStripMenuItem.Name = "ChannelBillSummaryToolStripMenuItem"
        Me.ChannelBillSummaryToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.ChannelBillSummaryToolStripMenuItem.Text = "13 - Channel Bill Summary"
        '
        'ExtrasGroupRoomsToolStripMenuItem
        '
        Me.ExtrasGroupRoomsToolStripMenuItem.Name = "ExtrasGroupRoomsToolStripMenuItem"
        Me.ExtrasGroupRoomsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.ExtrasGroupRoomsToolStripMenuItem.Text = "14 - Extras - Group Rooms"
        '
        'FreeFoodLimitModificationsToolStripMenuItem
        '
        Me.FreeFoodLimitModificationsToolStripMenuItem.Name = "FreeFoodLimitModificationsToolStripMenuItem"
        Me.FreeFoodLimitModificationsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.FreeFoodLimitModificationsToolStripMenuItem.Text = "15 - Free Food Limit Modifications"
        '
        'EPBXMenuToolStripMenuItem
        '
        Me.EPBXMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZeroDialingOpenToolStripMenuItem, Me.ZeroDialingCloseToolStripMenuItem, Me.STDOpenToolStripMenuItem, Me.STDDialingCloseToolStripMenuItem, Me.ISDOpenToolStripMenuItem, Me.ISDDialingCloseToolStripMenuItem, Me.WakeUpCallSettingToolStripMenuItem, Me.WakeUpCallCancellationToolStripMenuItem})
        Me.EPBXMenuToolStripMenuItem.Name = "EPBXMenuToolStripMenuItem"
        Me.EPBXMenuToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.EPBXMenuToolStripMenuItem.Text = "16 - EPBX Menu"
        '
        'ZeroDialingOpenToolStripMenuItem
        '
        Me.ZeroDialingOpenToolStripMenuItem.Name = "ZeroDialingOpenToolStripMenuItem"
        Me.ZeroDialingOpenToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ZeroDialingOpenToolStripMenuItem.Text = "1 - Zero Dialing Open"
        '
        'ZeroDialingCloseToolStripMenuItem
        '
        Me.ZeroDialingCloseToolStripMenuItem.Name = "ZeroDialingCloseToolStripMenuItem"
        Me.ZeroDialingCloseToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ZeroDialingCloseToolStripMenuItem.Text = "2 - Zero Dialing Close"
        '
        'STDOpenToolStripMenuItem
        '
        Me.STDOpenToolStripMenuItem.Name = "STDOpenToolStripMenuItem"
        Me.STDOpenToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.STDOpenToolStripMenuItem.Text = "3 - STD Dialing Open"
        '
        'STDDialingCloseToolStripMenuItem
        '
        Me.STDDialingCloseToolStripMenuItem.Name = "STDDialingCloseToolStripMenuItem"
        Me.STDDialingCloseToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.STDDialingCloseToolStripMenuItem.Text = "4 - STD Dialing Close"
        '
        'ISDOpenToolStripMenuItem
        '
        Me.ISDOpenToolStripMenuItem.Name = "ISDOpenToolStripMenuItem"
        Me.ISDOpenToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ISDOpenToolStripMenuItem.Text = "5 - ISD Dialing Open"
        '
        'ISDDialingCloseToolStripMenuItem
        '
        Me.ISDDialingCloseToolStripMenuItem.Name = "ISDDialingCloseToolStripMenuItem"
        Me.ISDDialingCloseToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ISDDialingCloseToolStripMenuItem.Text = "6 - ISD Dialing Close"
        '
        'WakeUpCallSettingToolStripMenuItem
        '
        Me.WakeUpCallSettingToolStripMenuItem.Name = "WakeUpCallSettingToolStripMenuItem"
        Me.WakeUpCallSettingToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.WakeUpCallSettingToolStripMenuItem.Text = "7 - Wake-Up Call Setting"
        '
        'WakeUpCallCancellationToolStripMenuItem
        '
        Me.WakeUpCallCancellationToolStripMenuItem.Name = "WakeUpCallCancellationToolStripMenuItem"
        Me.WakeUpCallCancellationToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.WakeUpCallCancellationToolStripMenuItem.Text = "8 - Wake-Up Call Cancellation"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(275, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditNameAddressToolStripMenuItem, Me.EditHeadsAndGRNOToolStripMenuItem, Me.EditRentDiscountEtcToolStripMenuItem, Me.ChangeInRentDuringTheStayToolStripMenuItem, Me.ChangeTheCheckInDateToolStripMenuItem, Me.IncludeExcludeChangeGroupIDToolStripMenuItem, Me.ChangeExpectedCheckOutDateTimeToolStripMenuItem, Me.EditDefaultSplitBillSettingToolStripMenuItem, Me.ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem, Me.AEditSTOPSERVICEBILLSSettingToolStripMenuItem, Me.BGuestsLikesAndDislikesOrAnyInfoToolStripMenuItem, Me.CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem, Me.DEditCommissionDetailsToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(278, 22)
        Me.ToolStripMenuItem3.Text = "17 - Edit Details"
        '
        'EditNameAddressToolStripMenuItem
        '
        Me.EditNameAddressToolStripMenuItem.Name = "EditNameAddressToolStripMenuItem"
        Me.EditNameAddressToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.EditNameAddressToolStripMenuItem.Text = "1 - Edit Name && Address"
        '
        'EditHeadsAndGRNOToolStripMenuItem
        '
        Me.EditHeadsAndGRNOToolStripMenuItem.Name = "EditHeadsAndGRNOToolStripMenuItem"
        Me.EditHeadsAndGRNOToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.EditHeadsAndGRNOToolStripMenuItem.Text = "2 - Edit Heads and GRNO"
        '
        'EditRentDiscountEtcToolStripMenuItem
        '
        Me.EditRentDiscountEtcToolStripMenuItem.Name = "EditRentDiscountEtcToolStripMenuItem"
        Me.EditRentDiscountEtcToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.EditRentDiscountEtcToolStripMenuItem.Text = "3 - Edit Rent, Discount etc."
        '
        'ChangeInRentDuringTheStayToolStripMenuItem
        '
        Me.ChangeInRentDuringTheStayToolStripMenuItem.Name = "ChangeInRentDuringTheStayToolStripMenuItem"
        Me.ChangeInRentDuringTheStayToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.ChangeInRentDuringTheStayToolStripMenuItem.Text = "4 - Change In Rent During the Stay"
        '
        'ChangeTheCheckInDateToolStripMenuItem
        '
        Me.ChangeTheCheckInDateToolStripMenuItem.Name = "ChangeTheCheckInDateToolStripMenuItem"
        Me.ChangeTheCheckInDateToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.ChangeTheCheckInDateToolStripMenuItem.Text = "5 - Change the Check-In Date/Time"
        '
        'IncludeExcludeChangeGroupIDToolStripMenuItem
        '
        Me.IncludeExcludeChangeGroupIDToolStripMenuItem.Name = "IncludeExcludeChangeGroupIDToolStripMenuItem"
        Me.IncludeExcludeChangeGroupIDToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.IncludeExcludeChangeGroupIDToolStripMenuItem.Text = "6 - Include/Exclude/Change Group ID"
        '
        'ChangeExpectedCheckOutDateTimeToolStripMenuItem
        '
        Me.ChangeExpectedCheckOutDateTimeToolStripMenuItem.Name = "ChangeExpectedCheckOutDateTimeToolStripMenuItem"
        Me.ChangeExpectedCheckOutDateTimeToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.ChangeExpectedCheckOutDateTimeToolStripMenuItem.Text = "7 - Change Expected Check-Out Date/Time"
        '
        'EditDefaultSplitBillSettingToolStripMenuItem
        '
        Me.EditDefaultSplitBillSettingToolStripMenuItem.Name = "EditDefaultSplitBillSettingToolStripMenuItem"
        Me.EditDefaultSplitBillSettingToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.EditDefaultSplitBillSettingToolStripMenuItem.Text = "8 - Edit Default Split Bill Setting"
        '
        'ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem
        '
        Me.ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem.Name = "ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem"
        Me.ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem.Text = "9 - Extra Bed (Composit Supply) ADD/EDIT/DELELETE"
        '
        'AEditSTOPSERVICEBILLSSettingToolStripMenuItem
        '
        Me.AEditSTOPSERVICEBILLSSettingToolStripMenuItem.Name = "AEditSTOPSERVICEBILLSSettingToolStripMenuItem"
        Me.AEditSTOPSERVICEBILLSSettingToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.AEditSTOPSERVICEBILLSSettingToolStripMenuItem.Text = "a - Edit ""STOP SERVICE BILLS"" setting"
        '
        'BGuestsLikesAndDislikesOrAnyInfoToolStripMenuItem
        '
        Me.BGuestsLikesAndDislikesOrAnyInfoToolStripMenuItem.Name = "BGuestsLikesAndDislikesOrAnyInfoToolStripMenuItem"
        Me.BGuestsLikesAndDislikesOrAnyInfoToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.BGuestsLikesAndDislikesOrAnyInfoToolStripMenuItem.Text = "b - Guest's Likes and Dislikes or Any info"
        '
        'CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem
        '
        Me.CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem.Name = "CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem"
        Me.CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem.Text = "c - Convert this guest to ""REGULAR GUEST"" category"
        '
        'DEditCommissionDetailsToolStripMenuItem
        '
        Me.DEditCommissionDetailsToolStripMenuItem.Name = "DEditCommissionDetailsToolStripMenuItem"
        Me.DEditCommissionDetailsToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.DEditCommissionDetailsToolStripMenuItem.Text = "d - Edit Commission Details"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(275, 6)
        '
        'GenerateSafeLockKeyToolStripMenuItem
        '
        Me.GenerateSafeLockKeyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuestCardIssueCard, Me.GuestCardToolStripMenuItem, Me.OneTmeCardONITYToolStripMenuItem, Me.ReadCardToolStripMenuItem, Me.ClearCardContentsToolStripMenuItem})
        Me.GenerateSafeLockKeyToolStripMenuItem.Name = "GenerateSafeLockKeyToolStripMenuItem"
        Me.GenerateSafeLockKeyToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.GenerateSafeLockKeyToolStripMenuItem.Text = "18 -Guest Card Lock Key"
        '
        'GuestCardIssueCard
        '
        Me.GuestCardIssueCard.Name = "GuestCardIssueCard"
        Me.GuestCardIssueCard.Size = New System.Drawing.Size(213, 22)
        Me.GuestCardIssueCard.Text = "1 - Guest Card  Generate"
        '
        'GuestCardToolStripMenuItem
        '
        Me.GuestCardToolStripMenuItem.Name = "GuestCardToolStripMenuItem"
        Me.GuestCardToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.GuestCardToolStripMenuItem.Text = "2 - Guest Card (Duplicate)"
        '
        'OneTmeCardONITYToolStripMenuItem
        '
        Me.OneTmeCardONITYToolStripMenuItem.Name = "OneTmeCardONITYToolStripMenuItem"
        Me.OneTmeCardONITYToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.OneTmeCardONITYToolStripMenuItem.Text = "3 - One-Tme Card (ONITY)"
        '
        'ReadCardToolStripMenuItem
        '
        Me.ReadCardToolStripMenuItem.Name = "ReadCardToolStripMenuItem"
        Me.ReadCardToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ReadCardToolStripMenuItem.Text = "4 - Read Card"
        '
        'ClearCardContentsToolStripMenuItem
        '
        Me.ClearCardContentsToolStripMenuItem.Name = "ClearCardContentsToolStripMenuItem"
        Me.ClearCardContentsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ClearCardContentsToolStripMenuItem.Text = "5 - Clear Card Contents"
        '
        'CreditCardHoldToolStripMenuItem
        '
        Me.CreditCardHoldToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HoldCreditCardToolStripMenuItem, Me.ListOfCreditCardHoldToolStripMenuItem})
        Me.CreditCardHoldToolStripMenuItem.Name = "CreditCardHoldToolStripMenuItem"
        Me.CreditCardHoldToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.CreditCardHoldToolStripMenuItem.Text = "19 - Credit Card Hold"
        '
        'HoldCreditCardToolStripMenuItem
        '
        Me.HoldCreditCardToolStripMenuItem.Name = "HoldCreditCardToolStripMenuItem"
        Me.HoldCreditCardToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.HoldCreditCardToolStripMenuItem.Text = "1 - hold Credit Card"
        '
        'ListOfCreditCardHoldToolStripMenuItem
        '
        Me.ListOfCreditCardHoldToolStripMenuItem.Name = "ListOfCreditCardHoldToolStripMenuItem"
        Me.ListOfCreditCardHoldToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ListOfCreditCardHoldToolStripMenuItem.Text = "2 - List of Credit Card Hold"
        '
        'GuestPhotoToolStripMenuItem
        '
        Me.GuestPhotoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaptureWebCamPhotoToolStripMenuItem, Me.ShowPhotoToolStripMenuItem})
        Me.GuestPhotoToolStripMenuItem.Name = "GuestPhotoToolStripMenuItem"
        Me.GuestPhotoToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.GuestPhotoToolStripMenuItem.Text = "20 - Guest PHoto"
        '
        'CaptureWebCamPhotoToolStripMenuItem
        '
        Me.CaptureWebCamPhotoToolStripMenuItem.Name = "CaptureWebCamPhotoToolStripMenuItem"
        Me.CaptureWebCamPhotoToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CaptureWebCamPhotoToolStripMenuItem.Text = "1 - Capture WebCam Photo"
        '
        'ShowPhotoToolStripMenuItem
        '
        Me.ShowPhotoToolStripMenuItem.Name = "ShowPhotoToolStripMenuItem"
        Me.ShowPhotoToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ShowPhotoToolStripMenuItem.Text = "2 - Show Photo"
        '
        'SendInternetAccessInfoSMSToolStripMenuItem
        '
        Me.SendInternetAccessInfoSMSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendSMSToolStripMenuItem, Me.SendEmailToolStripMenuItem, Me.SendLoginMessageTo24OnlineToolStripMenuItem})
        Me.SendInternetAccessInfoSMSToolStripMenuItem.Name = "SendInternetAccessInfoSMSToolStripMenuItem"
        Me.SendInternetAccessInfoSMSToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.SendInternetAccessInfoSMSToolStripMenuItem.Text = "21 - Send Internet Access Info"
        '
        'SendSMSToolStripMenuItem
        '
        Me.SendSMSToolStripMenuItem.Name = "SendSMSToolStripMenuItem"
        Me.SendSMSToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.SendSMSToolStripMenuItem.Text = "1 - Send SMS"
        '
        'SendEmailToolStripMenuItem
        '
        Me.SendEmailToolStripMenuItem.Name = "SendEmailToolStripMenuItem"
        Me.SendEmailToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.SendEmailToolStripMenuItem.Text = "2 - Send Email"
        '
        'SendLoginMessageTo24OnlineToolStripMenuItem
        '
        Me.SendLoginMessageTo24OnlineToolStripMenuItem.Name = "SendLoginMessageTo24OnlineToolStripMenuItem"
        Me.SendLoginMessageTo24OnlineToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.SendLoginMessageTo24OnlineToolStripMenuItem.Text = "3 - Send Login Message to 24 Online"
        '
        'AccessLogDetailsForThisAccountToolStripMenuItem
        '
        Me.AccessLogDetailsForThisAccountToolStripMenuItem.Name = "AccessLogDetailsForThisAccountToolStripMenuItem"
        Me.AccessLogDetailsForThisAccountToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.AccessLogDetailsForThisAccountToolStripMenuItem.Text = "22 - Acclog Entry for this Account"
        '
        'PrintResCardToolStripMenuItem
        '
        Me.PrintResCardToolStripMenuItem.Name = "PrintResCardToolStripMenuItem"
        Me.PrintResCardToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.PrintResCardToolStripMenuItem.Text = "23 - Print Reservation Guest Card"
        '
        'TSMGuestServiceBillsDue
        '
        Me.TSMGuestServiceBillsDue.Name = "TSMGuestServiceBillsDue"
        Me.TSMGuestServiceBillsDue.Size = New System.Drawing.Size(278, 22)
        Me.TSMGuestServiceBillsDue.Text = "24 - Guest Dues (Service Bills)"
        '
        'KAVACHIncreaseNoOfUsersToolStripMenuItem
        '
        Me.KAVACHIncreaseNoOfUsersToolStripMenuItem.Name = "KAVACHIncreaseNoOfUsersToolStripMenuItem"
        Me.KAVACHIncreaseNoOfUsersToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.KAVACHIncreaseNoOfUsersToolStripMenuItem.Text = "25 -  KAVACH- Increase no. of users"
        '
        'LogIn24OnlineToolStripMenuItem
        '
        Me.LogIn24OnlineToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogInToolStripMenuItem, Me.LogOutToolStripMenuItem})
        Me.LogIn24OnlineToolStripMenuItem.Name = "LogIn24OnlineToolStripMenuItem"
        Me.LogIn24OnlineToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.LogIn24OnlineToolStripMenuItem.Text = "26 - Log in 24 Online"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabOCCMatrix)
        Me.TabControl1.Controls.Add(Me.TabOCCTable)
        Me.TabControl1.Controls.Add(Me.TabVacantRooms)
        Me.TabControl1.Controls.Add(Me.TabOccofAnyDay)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.ItemSize = New System.Drawing.Size(185, 45)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1204, 713)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabOCCMatrix
        '
        Me.TabOCCMatrix.BackColor = System.Drawing.Color.MediumAquamarine
        Me.TabOCCMatrix.Controls.Add(Me.Grid1)
        Me.TabOCCMatrix.ImageIndex = 4
        Me.TabOCCMatrix.Location = New System.Drawing.Point(4, 49)
        Me.TabOCCMatrix.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabOCCMatrix.Name = "TabOCCMatrix"
        Me.TabOCCMatrix.Padding = New System.Windows.Forms.Padding(5)
        Me.TabOCCMatrix.Size = New System.Drawing.Size(1196, 660)
        Me.TabOCCMatrix.TabIndex = 0
        Me.TabOCCMatrix.Text = "Occupancy Matrix"
        '
        'Grid1
        '
        Me.Grid1.AllowDrop = True
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.BackgroundColor = System.Drawing.Color.White
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid1.ColumnHeadersVisible = False
        Me.Grid1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Grid1.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.DefaultCellStyle = DataGridViewCellStyle6
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.GridColor = System.Drawing.Color.DarkRed
        Me.Grid1.Location = New System.Drawing.Point(5, 5)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.ShowCellToolTips = False
        Me.Grid1.Size = New System.Drawing.Size(1186, 650)
        Me.Grid1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Grid1, "This is a test")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Green-On.gif")
        Me.ImageList1.Images.SetKeyName(1, "Green-Off.gif")
        Me.ImageList1.Images.SetKeyName(2, "duck.gif")
        Me.ImageList1.Images.SetKeyName(3, "zebra.gif")
        Me.ImageList1.Images.SetKeyName(4, "Camel.gif")
        Me.ImageList1.Images.SetKeyName(5, "elephant.gif")
        Me.ImageList1.Images.SetKeyName(6, "BankMyna.jpg")
        Me.ImageList1.Images.SetKeyName(7, "butterfly.jpg")
        Me.ImageList1.Images.SetKeyName(8, "dave_bear.jpg")
        Me.ImageList1.Images.SetKeyName(9, "kangaroo.jpg")
        Me.ImageList1.Images.SetKeyName(10, "lion.jpg")
        Me.ImageList1.Images.SetKeyName(11, "normal_tiger2.jpg")
        Me.ImageList1.Images.SetKeyName(12, "parrot.jpg")
        Me.ImageList1.Images.SetKeyName(13, "peacocking.jpg")
        Me.ImageList1.Images.SetKeyName(14, "pigeon.jpg")
        Me.ImageList1.Images.SetKeyName(15, "rabbit-wallpapers_9740_1024x768.jpg")
        Me.ImageList1.Images.SetKeyName(16, "small-squirrel.jpg")
        Me.ImageList1.Images.SetKeyName(17, "vervet-monkey-05a09077.jpg")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Yellow
        Me.Label13.ForeColor = System.Drawing.Color.Crimson
        Me.Label13.Location = New System.Drawing.Point(609, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 15)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Label13"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.BTNCoDue)
        Me.GroupBox1.Controls.Add(Me.BTNPrintDMP)
        Me.GroupBox1.Controls.Add(Me.BTNHKReport)
        Me.GroupBox1.Controls.Add(Me.Btn_Exit)
        Me.GroupBox1.Controls.Add(Me.Btn_Refresh)
        Me.GroupBox1.Controls.Add(Me.BTNPrintWIN)
        Me.GroupBox1.Controls.Add(Me.LabelAvailable)
        Me.GroupBox1.Controls.Add(Me.TabControl2)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TabControl3)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(385, 713)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(15, 564)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 47)
        Me.Button2.TabIndex = 27
        Me.Button2.Text = "Spl. Search"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(80, 586)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(192, 26)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "&Exp.Departure Report"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkOrange
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Orange
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ImageIndex = 0
        Me.Button3.ImageList = Me.ImageList1
        Me.Button3.Location = New System.Drawing.Point(23, 521)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(51, 40)
        Me.Button3.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.Button3, "Reservation Matrix")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(23, 663)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(22, 23)
        Me.Button6.TabIndex = 13
        Me.Button6.Text = "..."
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'BTNCoDue
        '
        Me.BTNCoDue.BackColor = System.Drawing.Color.Transparent
        Me.BTNCoDue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNCoDue.Location = New System.Drawing.Point(179, 515)
        Me.BTNCoDue.Name = "BTNCoDue"
        Me.BTNCoDue.Size = New System.Drawing.Size(93, 22)
        Me.BTNCoDue.TabIndex = 24
        Me.BTNCoDue.Text = "&CO Due"
        Me.BTNCoDue.UseVisualStyleBackColor = False
        '
        'BTNPrintDMP
        '
        Me.BTNPrintDMP.BackColor = System.Drawing.Color.Transparent
        Me.BTNPrintDMP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNPrintDMP.Location = New System.Drawing.Point(179, 538)
        Me.BTNPrintDMP.Name = "BTNPrintDMP"
        Me.BTNPrintDMP.Size = New System.Drawing.Size(93, 22)
        Me.BTNPrintDMP.TabIndex = 22
        Me.BTNPrintDMP.Text = "Sectionwise"
        Me.BTNPrintDMP.UseVisualStyleBackColor = False
        '
        'BTNHKReport
        '
        Me.BTNHKReport.BackColor = System.Drawing.Color.Transparent
        Me.BTNHKReport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNHKReport.Location = New System.Drawing.Point(80, 515)
        Me.BTNHKReport.Name = "BTNHKReport"
        Me.BTNHKReport.Size = New System.Drawing.Size(93, 22)
        Me.BTNHKReport.TabIndex = 23
        Me.BTNHKReport.Text = "&HK Report"
        Me.BTNHKReport.UseVisualStyleBackColor = False
        '
        'Btn_Exit
        '
        Me.Btn_Exit.BackColor = System.Drawing.Color.Transparent
        Me.Btn_Exit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Exit.Location = New System.Drawing.Point(179, 561)
        Me.Btn_Exit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Btn_Exit.Name = "Btn_Exit"
        Me.Btn_Exit.Size = New System.Drawing.Size(93, 22)
        Me.Btn_Exit.TabIndex = 19
        Me.Btn_Exit.Text = "&Exit"
        Me.Btn_Exit.UseVisualStyleBackColor = False
        '
        'Btn_Refresh
        '
        Me.Btn_Refresh.BackColor = System.Drawing.Color.Transparent
        Me.Btn_Refresh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Refresh.Location = New System.Drawing.Point(80, 561)
        Me.Btn_Refresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Btn_Refresh.Name = "Btn_Refresh"
        Me.Btn_Refresh.Size = New System.Drawing.Size(93, 22)
        Me.Btn_Refresh.TabIndex = 20
        Me.Btn_Refresh.Text = "&Refresh"
        Me.Btn_Refresh.UseVisualStyleBackColor = False
        '
        'BTNPrintWIN
        '
        Me.BTNPrintWIN.BackColor = System.Drawing.Color.Transparent
        Me.BTNPrintWIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNPrintWIN.Location = New System.Drawing.Point(80, 538)
        Me.BTNPrintWIN.Name = "BTNPrintWIN"
        Me.BTNPrintWIN.Size = New System.Drawing.Size(93, 22)
        Me.BTNPrintWIN.TabIndex = 21
        Me.BTNPrintWIN.Text = "Print (&Win)"
        Me.BTNPrintWIN.UseVisualStyleBackColor = False
        '
        'LabelAvailable
        '
        Me.LabelAvailable.BackColor = System.Drawing.SystemColors.HighlightText
        Me.LabelAvailable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelAvailable.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAvailable.ForeColor = System.Drawing.Color.Red
        Me.LabelAvailable.Location = New System.Drawing.Point(29, 186)
        Me.LabelAvailable.Name = "LabelAvailable"
        Me.LabelAvailable.Size = New System.Drawing.Size(57, 28)
        Me.LabelAvailable.TabIndex = 18
        Me.LabelAvailable.Text = "999"
        Me.LabelAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.Tab_Details)
        Me.TabControl2.Controls.Add(Me.Tab_Photo)
        Me.TabControl2.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(6, 237)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(260, 276)
        Me.TabControl2.TabIndex = 9
        '
        'Tab_Details
        '
        Me.Tab_Details.Controls.Add(Me.RichTextBox1)
        Me.Tab_Details.Location = New System.Drawing.Point(4, 28)
        Me.Tab_Details.Name = "Tab_Details"
        Me.Tab_Details.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Details.Size = New System.Drawing.Size(252, 244)
        Me.Tab_Details.TabIndex = 0
        Me.Tab_Details.Text = "Guest Details"
        Me.Tab_Details.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 3)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(246, 238)
        Me.RichTextBox1.TabIndex = 10
        Me.RichTextBox1.Text = ""
        '
        'Tab_Photo
        '
        Me.Tab_Photo.Controls.Add(Me.PictureBox2)
        Me.Tab_Photo.Location = New System.Drawing.Point(4, 28)
        Me.Tab_Photo.Name = "Tab_Photo"
        Me.Tab_Photo.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Photo.Size = New System.Drawing.Size(252, 244)
        Me.Tab_Photo.TabIndex = 1
        Me.Tab_Photo.Text = "Guest Photo"
        Me.Tab_Photo.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(246, 238)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(6, 186)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 28)
        Me.Label36.TabIndex = 17
        Me.Label36.Text = "A"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label36, "Room under Quick Check-In")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(29, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "999"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage1)
        Me.TabControl3.Controls.Add(Me.TabPage2)
        Me.TabControl3.ItemSize = New System.Drawing.Size(80, 40)
        Me.TabControl3.Location = New System.Drawing.Point(92, 3)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(168, 213)
        Me.TabControl3.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl3.TabIndex = 16
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 44)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(160, 165)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Color Legend"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 147)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ListBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 44)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(160, 165)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Category Legend"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(12, 10)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(142, 139)
        Me.ListBox1.TabIndex = 3
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Red
        Me.Label48.Location = New System.Drawing.Point(29, 123)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(57, 28)
        Me.Label48.TabIndex = 15
        Me.Label48.Text = "999"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Red
        Me.Label49.Location = New System.Drawing.Point(6, 123)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(23, 28)
        Me.Label49.TabIndex = 14
        Me.Label49.Text = "R"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label49, "Reserved Rooms")
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(6, 217)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(211, 19)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Label11"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(29, 157)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 28)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "999"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(6, 157)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 28)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Q"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label9, "Room under Quick Check-In")
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(6, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 19)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "M"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label8, "Under Maintanence out of Vacant Rooms")
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(6, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 18)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "U"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label7, "Uncleaned out of Vacant Rooms")
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(6, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 28)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "V"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label6, "Vacant Rooms")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Label5.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(6, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 28)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "O"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label5, "Occupied Rooms")
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(29, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 19)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "999"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(29, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "999"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(29, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 28)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "999"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "DalvaRen.net"
        '
        'ButtonGuestCount
        '
        Me.ButtonGuestCount.Location = New System.Drawing.Point(8, 9)
        Me.ButtonGuestCount.Name = "ButtonGuestCount"
        Me.ButtonGuestCount.Size = New System.Drawing.Size(208, 25)
        Me.ButtonGuestCount.TabIndex = 15
        Me.ButtonGuestCount.Text = "FoodPlan Guest Count"
        Me.ButtonGuestCount.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.ButtonGuestCount)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 713)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1593, 36)
        Me.Panel2.TabIndex = 16
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Red
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label34.Location = New System.Drawing.Point(216, 12)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(35, 15)
        Me.Label34.TabIndex = 16
        Me.Label34.Text = "NEW"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(257, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(346, 15)
        Me.Label33.TabIndex = 15
        Me.Label33.Text = "Press <Shift KEY> to change the mouse to Room SHIFT Mode"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.ForestGreen
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1593, 713)
        Me.SplitContainer1.SplitterDistance = 1204
        Me.SplitContainer1.TabIndex = 17
        '
        'LogInToolStripMenuItem
        '
        Me.LogInToolStripMenuItem.Name = "LogInToolStripMenuItem"
        Me.LogInToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LogInToolStripMenuItem.Text = "1 - Log-In"
        '
        'LogOutToolStripMenuItem
        '
        Me.LogOutToolStripMenuItem.Name = "LogOutToolStripMenuItem"
        Me.LogOutToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LogOutToolStripMenuItem.Text = "2 - Log Out"
        '
        'Frm_Occupancy
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1593, 749)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Occupancy"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Occupancy Chart"
        Me.TabOccofAnyDay.ResumeLayout(False)
        Me.TabOccofAnyDay.PerformLayout()
        CType(Me.Grid5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabVacantRooms.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOCCTable.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabOCCMatrix.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.Tab_Details.ResumeLayout(False)
        Me.Tab_Photo.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
