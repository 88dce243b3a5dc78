Partial Class Frm_Settings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Settings))
        Me.GroupBoxEX4.Text = "STD/ISD Rate Setting"
        Me.RBSTDNORules.AutoSize = True
        Me.RBSTDNORules.Location = New System.Drawing.Point(6, 45)
        Me.RBSTDNORules.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBSTDNORules.Name = "RBSTDNORules"
        Me.RBSTDNORules.Size = New System.Drawing.Size(248, 19)
        Me.RBSTDNORules.TabIndex = 1
        Me.RBSTDNORules.Text = "STD/ISD charging as as per Hotel's Rate"
        Me.RBSTDNORules.UseVisualStyleBackColor = True
        Me.RBSTDRules.AutoSize = True
        Me.RBSTDRules.Checked = True
        Me.RBSTDRules.Location = New System.Drawing.Point(6, 20)
        Me.RBSTDRules.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBSTDRules.Name = "RBSTDRules"
        Me.RBSTDRules.Size = New System.Drawing.Size(284, 19)
        Me.RBSTDRules.TabIndex = 0
        Me.RBSTDRules.TabStop = True
        Me.RBSTDRules.Text = "STD/ISD charging as as per Government Rates"
        Me.RBSTDRules.UseVisualStyleBackColor = True
        Me.Chk_EPBX.AutoSize = True
        Me.Chk_EPBX.BackColor = System.Drawing.Color.Transparent
        Me.Chk_EPBX.Location = New System.Drawing.Point(34, 160)
        Me.Chk_EPBX.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_EPBX.Name = "Chk_EPBX"
        Me.Chk_EPBX.Size = New System.Drawing.Size(115, 19)
        Me.Chk_EPBX.TabIndex = 46
        Me.Chk_EPBX.Text = "Interactive EPBX"
        Me.Chk_EPBX.UseVisualStyleBackColor = False
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(31, 98)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 15)
        Me.Label29.TabIndex = 45
        Me.Label29.Text = "EPBX-Model"
        Me.ComboBoxEPBX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEPBX.FormattingEnabled = True
        Me.ComboBoxEPBX.Location = New System.Drawing.Point(32, 115)
        Me.ComboBoxEPBX.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxEPBX.Name = "ComboBoxEPBX"
        Me.ComboBoxEPBX.Size = New System.Drawing.Size(189, 23)
        Me.ComboBoxEPBX.TabIndex = 44
        Me.TabPageComputers.BackColor = System.Drawing.Color.Gold
        Me.TabPageComputers.BackgroundImage = CType(resources.GetObject("TabPageComputers.BackgroundImage"), System.Drawing.Image)
        Me.TabPageComputers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageComputers.Controls.Add(Me.TBGLChecker)
        Me.TabPageComputers.Controls.Add(Me.Label109)
        Me.TabPageComputers.Controls.Add(Me.TBTempTablesComputer)
        Me.TabPageComputers.Controls.Add(Me.Label104)
        Me.TabPageComputers.Controls.Add(Me.TBEXBEDWatcher)
        Me.TabPageComputers.Controls.Add(Me.Label103)
        Me.TabPageComputers.Controls.Add(Me.TBMiniBarPrinter)
        Me.TabPageComputers.Controls.Add(Me.Label99)
        Me.TabPageComputers.Controls.Add(Me.Label79)
        Me.TabPageComputers.Controls.Add(Me.Label64)
        Me.TabPageComputers.Controls.Add(Me.TBSMS)
        Me.TabPageComputers.Controls.Add(Me.Label63)
        Me.TabPageComputers.Controls.Add(Me.TBCODUE)
        Me.TabPageComputers.Controls.Add(Me.TBCMakeMyRoom)
        Me.TabPageComputers.Controls.Add(Me.TBCBackup)
        Me.TabPageComputers.Controls.Add(Me.TBCPDA)
        Me.TabPageComputers.Controls.Add(Me.TBCEPBX)
        Me.TabPageComputers.Controls.Add(Me.TBCTentative)
        Me.TabPageComputers.Controls.Add(Me.TBCPickup)
        Me.TabPageComputers.Controls.Add(Me.TBCWakeup)
        Me.TabPageComputers.Controls.Add(Me.Label44)
        Me.TabPageComputers.Controls.Add(Me.Label43)
        Me.TabPageComputers.Controls.Add(Me.Label42)
        Me.TabPageComputers.Controls.Add(Me.Label41)
        Me.TabPageComputers.Controls.Add(Me.Label40)
        Me.TabPageComputers.Controls.Add(Me.Label39)
        Me.TabPageComputers.Controls.Add(Me.Label38)
        Me.TabPageComputers.Location = New System.Drawing.Point(4, 44)
        Me.TabPageComputers.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageComputers.Name = "TabPageComputers"
        Me.TabPageComputers.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageComputers.Size = New System.Drawing.Size(1000, 532)
        Me.TabPageComputers.TabIndex = 6
        Me.TabPageComputers.Text = "7-Computer Assignment"
        Me.TBGLChecker.DecLen = CType(0, Short)
        Me.TBGLChecker.Location = New System.Drawing.Point(265, 395)
        Me.TBGLChecker.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBGLChecker.MaxLength = 50
        Me.TBGLChecker.Name = "TBGLChecker"
        Me.TBGLChecker.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBGLChecker.Onchanged = False
        Me.TBGLChecker.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGLChecker.Size = New System.Drawing.Size(143, 21)
        Me.TBGLChecker.TabIndex = 72
        Me.TBGLChecker.TextCase = JalroDex.TBNUmber.TextCase1.CAPS
        Me.Label109.AutoSize = True
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.Location = New System.Drawing.Point(42, 398)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(72, 15)
        Me.Label109.TabIndex = 73
        Me.Label109.Text = "GL Checker"
        Me.TBTempTablesComputer.DecLen = CType(0, Short)
        Me.TBTempTablesComputer.Location = New System.Drawing.Point(265, 366)
        Me.TBTempTablesComputer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBTempTablesComputer.MaxLength = 50
        Me.TBTempTablesComputer.Name = "TBTempTablesComputer"
        Me.TBTempTablesComputer.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBTempTablesComputer.Onchanged = False
        Me.TBTempTablesComputer.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTempTablesComputer.Size = New System.Drawing.Size(143, 21)
        Me.TBTempTablesComputer.TabIndex = 70
        Me.TBTempTablesComputer.TextCase = JalroDex.TBNUmber.TextCase1.CAPS
        Me.Label104.AutoSize = True
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.Location = New System.Drawing.Point(42, 369)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(167, 15)
        Me.Label104.TabIndex = 71
        Me.Label104.Text = "Deletion of Temporary Tables"
        Me.TBEXBEDWatcher.DecLen = CType(0, Short)
        Me.TBEXBEDWatcher.Location = New System.Drawing.Point(265, 336)
        Me.TBEXBEDWatcher.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBEXBEDWatcher.MaxLength = 50
        Me.TBEXBEDWatcher.Name = "TBEXBEDWatcher"
        Me.TBEXBEDWatcher.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBEXBEDWatcher.Onchanged = False
        Me.TBEXBEDWatcher.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEXBEDWatcher.Size = New System.Drawing.Size(143, 21)
        Me.TBEXBEDWatcher.TabIndex = 68
        Me.TBEXBEDWatcher.TextCase = JalroDex.TBNUmber.TextCase1.CAPS
        Me.Label103.AutoSize = True
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Location = New System.Drawing.Point(42, 339)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(217, 15)
        Me.Label103.TabIndex = 69
        Me.Label103.Text = "Auto Food Bill, Exbed Billing Computer"
        Me.TBMiniBarPrinter.DecLen = CType(0, Short)
        Me.TBMiniBarPrinter.Location = New System.Drawing.Point(265, 307)
        Me.TBMiniBarPrinter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBMiniBarPrinter.MaxLength = 50
        Me.TBMiniBarPrinter.Name = "TBMiniBarPrinter"
        Me.TBMiniBarPrinter.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBMiniBarPrinter.Onchanged = False
        Me.TBMiniBarPrinter.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBMiniBarPrinter.Size = New System.Drawing.Size(143, 21)
        Me.TBMiniBarPrinter.TabIndex = 66
        Me.TBMiniBarPrinter.TextCase = JalroDex.TBNUmber.TextCase1.CAPS
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Location = New System.Drawing.Point(42, 310)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(147, 15)
        Me.Label99.TabIndex = 67
        Me.Label99.Text = "MiniBar EPBX Bill Printing"
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Location = New System.Drawing.Point(557, 265)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(313, 48)
        Me.Label79.TabIndex = 65
        Me.Label79.Text = "Enter multiple computer names seperated by Commas. The first name must be the ser" & _
    "ver (or permanently running system)"
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Location = New System.Drawing.Point(42, 280)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(80, 15)
        Me.Label64.TabIndex = 64
        Me.Label64.Text = "SMS Watcher"
        Me.TBSMS.DecLen = CType(0, Short)
        Me.TBSMS.Location = New System.Drawing.Point(265, 278)
        Me.TBSMS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBSMS.MaxLength = 50
        Me.TBSMS.Name = "TBSMS"
        Me.TBSMS.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBSMS.Onchanged = False
        Me.TBSMS.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSMS.Size = New System.Drawing.Size(286, 21)
        Me.TBSMS.TabIndex = 63
        Me.TBSMS.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Location = New System.Drawing.Point(42, 253)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(154, 15)
        Me.Label63.TabIndex = 62
        Me.Label63.Text = "Check-Out Due Room Alert"
        Me.TBCODUE.DecLen = CType(0, Short)
        Me.TBCODUE.Location = New System.Drawing.Point(265, 251)
        Me.TBCODUE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBCODUE.MaxLength = 50
        Me.TBCODUE.Name = "TBCODUE"
        Me.TBCODUE.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBCODUE.Onchanged = False
        Me.TBCODUE.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCODUE.Size = New System.Drawing.Size(143, 21)
        Me.TBCODUE.TabIndex = 61
        Me.TBCODUE.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.TBCMakeMyRoom.DecLen = CType(0, Short)
        Me.TBCMakeMyRoom.Location = New System.Drawing.Point(265, 226)
        Me.TBCMakeMyRoom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBCMakeMyRoom.MaxLength = 50
        Me.TBCMakeMyRoom.Name = "TBCMakeMyRoom"
        Me.TBCMakeMyRoom.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBCMakeMyRoom.Onchanged = False
        Me.TBCMakeMyRoom.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCMakeMyRoom.Size = New System.Drawing.Size(143, 21)
        Me.TBCMakeMyRoom.TabIndex = 60
        Me.TBCMakeMyRoom.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.TBCBackup.DecLen = CType(0, Short)
        Me.TBCBackup.Location = New System.Drawing.Point(265, 201)
        Me.TBCBackup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBCBackup.MaxLength = 50
        Me.TBCBackup.Name = "TBCBackup"
        Me.TBCBackup.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBCBackup.Onchanged = False
        Me.TBCBackup.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCBackup.Size = New System.Drawing.Size(143, 21)
        Me.TBCBackup.TabIndex = 52
        Me.TBCBackup.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.TBCPDA.DecLen = CType(0, Short)
        Me.TBCPDA.Location = New System.Drawing.Point(265, 176)
        Me.TBCPDA.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBCPDA.MaxLength = 50
        Me.TBCPDA.Name = "TBCPDA"
        Me.TBCPDA.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBCPDA.Onchanged = False
        Me.TBCPDA.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCPDA.Size = New System.Drawing.Size(143, 21)
        Me.TBCPDA.TabIndex = 51
        Me.TBCPDA.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.TBCEPBX.DecLen = CType(0, Short)
        Me.TBCEPBX.Location = New System.Drawing.Point(265, 151)
        Me.TBCEPBX.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBCEPBX.MaxLength = 50
        Me.TBCEPBX.Name = "TBCEPBX"
        Me.TBCEPBX.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBCEPBX.Onchanged = False
        Me.TBCEPBX.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCEPBX.Size = New System.Drawing.Size(143, 21)
        Me.TBCEPBX.TabIndex = 50
        Me.TBCEPBX.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.TBCTentative.DecLen = CType(0, Short)
        Me.TBCTentative.Location = New System.Drawing.Point(265, 126)
        Me.TBCTentative.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBCTentative.MaxLength = 50
        Me.TBCTentative.Name = "TBCTentative"
        Me.TBCTentative.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBCTentative.Onchanged = False
        Me.TBCTentative.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCTentative.Size = New System.Drawing.Size(143, 21)
        Me.TBCTentative.TabIndex = 49
        Me.TBCTentative.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.TBCPickup.DecLen = CType(0, Short)
        Me.TBCPickup.Location = New System.Drawing.Point(265, 101)
        Me.TBCPickup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBCPickup.MaxLength = 50
        Me.TBCPickup.Name = "TBCPickup"
        Me.TBCPickup.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBCPickup.Onchanged = False
        Me.TBCPickup.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCPickup.Size = New System.Drawing.Size(143, 21)
        Me.TBCPickup.TabIndex = 48
        Me.TBCPickup.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.TBCWakeup.BackColor = System.Drawing.Color.White
        Me.TBCWakeup.DecLen = CType(0, Short)
        Me.TBCWakeup.Location = New System.Drawing.Point(265, 76)
        Me.TBCWakeup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBCWakeup.MaxLength = 50
        Me.TBCWakeup.Name = "TBCWakeup"
        Me.TBCWakeup.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBCWakeup.Onchanged = False
        Me.TBCWakeup.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCWakeup.Size = New System.Drawing.Size(143, 21)
        Me.TBCWakeup.TabIndex = 47
        Me.TBCWakeup.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(42, 229)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(142, 15)
        Me.Label44.TabIndex = 59
        Me.Label44.Text = "MakeMyRoom Computer"
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(42, 204)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(74, 15)
        Me.Label43.TabIndex = 58
        Me.Label43.Text = "Backup Alert"
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(42, 179)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(121, 15)
        Me.Label42.TabIndex = 57
        Me.Label42.Text = "PDA Communication"
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(42, 154)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(86, 15)
        Me.Label41.TabIndex = 56
        Me.Label41.Text = "EPBX Watcher"
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(42, 129)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(123, 15)
        Me.Label40.TabIndex = 55
        Me.Label40.Text = "Tentative Auto Cancel"
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(42, 104)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(108, 15)
        Me.Label39.TabIndex = 54
        Me.Label39.Text = "Pick-Up Reminder"
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(42, 79)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(141, 15)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "Wake-Up Call Reminder"
        Me.TabPageMisc.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.TabPageMisc.BackgroundImage = CType(resources.GetObject("TabPageMisc.BackgroundImage"), System.Drawing.Image)
        Me.TabPageMisc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageMisc.Controls.Add(Me.CBdoubleyear)
        Me.TabPageMisc.Controls.Add(Me.CBSSL)
        Me.TabPageMisc.Controls.Add(Me.Panel9)
        Me.TabPageMisc.Controls.Add(Me.LabelJalleLinPW)
        Me.TabPageMisc.Controls.Add(Me.LabelJalleLinEmail)
        Me.TabPageMisc.Controls.Add(Me.CBBillYear)
        Me.TabPageMisc.Controls.Add(Me.Label97)
        Me.TabPageMisc.Controls.Add(Me.TBGSTState)
        Me.TabPageMisc.Controls.Add(Me.ButtonSMSSettings)
        Me.TabPageMisc.Controls.Add(Me.CBKeyCard)
        Me.TabPageMisc.Controls.Add(Me.Label91)
        Me.TabPageMisc.Controls.Add(Me.CBPostingDate)
        Me.TabPageMisc.Controls.Add(Me.TBSecretMail)
        Me.TabPageMisc.Controls.Add(Me.Label90)
        Me.TabPageMisc.Controls.Add(Me.GroupBox_PEmail)
        Me.TabPageMisc.Controls.Add(Me.CB_EmailOption)
        Me.TabPageMisc.Controls.Add(Me.GroupBoxEX17)
        Me.TabPageMisc.Controls.Add(Me.ComboAlpha)
        Me.TabPageMisc.Controls.Add(Me.Label51)
        Me.TabPageMisc.Controls.Add(Me.Chk_G_IndicateServiceNo)
        Me.TabPageMisc.Controls.Add(Me.Check_CashEntries)
        Me.TabPageMisc.Controls.Add(Me.Chk_GPDesignationwise)
        Me.TabPageMisc.Controls.Add(Me.Chk_CashBox)
        Me.TabPageMisc.Controls.Add(Me.Label50)
        Me.TabPageMisc.Controls.Add(Me.Label49)
        Me.TabPageMisc.Controls.Add(Me.GroupBoxEX16)
        Me.TabPageMisc.Controls.Add(Me.Panel7)
        Me.TabPageMisc.Controls.Add(Me.Txt_AutoLogoutTime)
        Me.TabPageMisc.Controls.Add(Me.txt_idletime)
        Me.TabPageMisc.Controls.Add(Me.ComboBox1)
        Me.TabPageMisc.Location = New System.Drawing.Point(4, 44)
        Me.TabPageMisc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageMisc.Name = "TabPageMisc"
        Me.TabPageMisc.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageMisc.Size = New System.Drawing.Size(1000, 532)
        Me.TabPageMisc.TabIndex = 7
        Me.TabPageMisc.Text = "8-Miscellienous"
        Me.CBdoubleyear.BackColor = System.Drawing.Color.Transparent
        Me.CBdoubleyear.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBdoubleyear.Location = New System.Drawing.Point(869, 393)
        Me.CBdoubleyear.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBdoubleyear.Name = "CBdoubleyear"
        Me.CBdoubleyear.Size = New System.Drawing.Size(119, 35)
        Me.CBdoubleyear.TabIndex = 78
        Me.CBdoubleyear.Text = "Year On Bill Double"
        Me.CBdoubleyear.UseVisualStyleBackColor = False
        Me.CBSSL.AutoSize = True
        Me.CBSSL.BackColor = System.Drawing.Color.Transparent
        Me.CBSSL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBSSL.Location = New System.Drawing.Point(912, 34)
        Me.CBSSL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBSSL.Name = "CBSSL"
        Me.CBSSL.Size = New System.Drawing.Size(49, 19)
        Me.CBSSL.TabIndex = 72
        Me.CBSSL.Text = "SSL"
        Me.CBSSL.UseVisualStyleBackColor = False
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel9.Controls.Add(Me.Label86)
        Me.Panel9.Controls.Add(Me.Button9)
        Me.Panel9.Controls.Add(Me.Label85)
        Me.Panel9.Controls.Add(Me.TBTestEmail)
        Me.Panel9.Controls.Add(Me.TBTestEmailErrorMsg)
        Me.Panel9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel9.Location = New System.Drawing.Point(719, 185)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(269, 139)
        Me.Panel9.TabIndex = 71
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(2, 6)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(142, 15)
        Me.Label86.TabIndex = 75
        Me.Label86.Text = "Test Your EMail Settings"
        Me.Button9.Location = New System.Drawing.Point(159, 65)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(107, 29)
        Me.Button9.TabIndex = 71
        Me.Button9.Text = "Send Test Mail"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Location = New System.Drawing.Point(3, 28)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(213, 15)
        Me.Label85.TabIndex = 74
        Me.Label85.Text = "Enter an Email ID to Receive Text Msg"
        Me.TBTestEmail.DecLen = CType(0, Short)
        Me.TBTestEmail.Location = New System.Drawing.Point(3, 44)
        Me.TBTestEmail.MaxLength = 100
        Me.TBTestEmail.Name = "TBTestEmail"
        Me.TBTestEmail.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBTestEmail.Onchanged = False
        Me.TBTestEmail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTestEmail.Size = New System.Drawing.Size(263, 21)
        Me.TBTestEmail.TabIndex = 73
        Me.TBTestEmail.TextCase = JalroDex.TBNUmber.TextCase1.Smalence
        Me.TBTestEmailErrorMsg.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBTestEmailErrorMsg.DecLen = CType(0, Short)
        Me.TBTestEmailErrorMsg.Location = New System.Drawing.Point(3, 95)
        Me.TBTestEmailErrorMsg.Multiline = True
        Me.TBTestEmailErrorMsg.Name = "TBTestEmailErrorMsg"
        Me.TBTestEmailErrorMsg.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBTestEmailErrorMsg.Onchanged = False
        Me.TBTestEmailErrorMsg.ReadOnly = True
        Me.TBTestEmailErrorMsg.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTestEmailErrorMsg.Size = New System.Drawing.Size(263, 41)
        Me.TBTestEmailErrorMsg.TabIndex = 72
        Me.TBTestEmailErrorMsg.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.LabelJalleLinPW.AutoSize = True
        Me.LabelJalleLinPW.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelJalleLinPW.Location = New System.Drawing.Point(716, 16)
        Me.LabelJalleLinPW.Name = "LabelJalleLinPW"
        Me.LabelJalleLinPW.Size = New System.Drawing.Size(35, 10)
        Me.LabelJalleLinPW.TabIndex = 77
        Me.LabelJalleLinPW.Text = "Label102"
        Me.LabelJalleLinEmail.AutoSize = True
        Me.LabelJalleLinEmail.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelJalleLinEmail.Location = New System.Drawing.Point(717, 0)
        Me.LabelJalleLinEmail.Name = "LabelJalleLinEmail"
        Me.LabelJalleLinEmail.Size = New System.Drawing.Size(35, 10)
        Me.LabelJalleLinEmail.TabIndex = 76
        Me.LabelJalleLinEmail.Text = "Label102"
        Me.CBBillYear.BackColor = System.Drawing.Color.Transparent
        Me.CBBillYear.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBBillYear.Location = New System.Drawing.Point(869, 360)
        Me.CBBillYear.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBBillYear.Name = "CBBillYear"
        Me.CBBillYear.Size = New System.Drawing.Size(119, 35)
        Me.CBBillYear.TabIndex = 75
        Me.CBBillYear.Text = "Year On Bill Prefix"
        Me.CBBillYear.UseVisualStyleBackColor = False
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Location = New System.Drawing.Point(650, 507)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(134, 15)
        Me.Label97.TabIndex = 73
        Me.Label97.Text = "Hotels GST State Code"
        Me.TBGSTState.DecLen = CType(0, Short)
        Me.TBGSTState.Location = New System.Drawing.Point(792, 504)
        Me.TBGSTState.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBGSTState.MaxLength = 50
        Me.TBGSTState.Name = "TBGSTState"
        Me.TBGSTState.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBGSTState.Onchanged = False
        Me.TBGSTState.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTState.Size = New System.Drawing.Size(196, 21)
        Me.TBGSTState.TabIndex = 74
        Me.TBGSTState.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.ButtonSMSSettings.Location = New System.Drawing.Point(880, 442)
        Me.ButtonSMSSettings.Name = "ButtonSMSSettings"
        Me.ButtonSMSSettings.Size = New System.Drawing.Size(111, 39)
        Me.ButtonSMSSettings.TabIndex = 72
        Me.ButtonSMSSettings.Text = "SMS Settings"
        Me.ButtonSMSSettings.UseVisualStyleBackColor = True
        Me.CBKeyCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBKeyCard.FormattingEnabled = True
        Me.CBKeyCard.Location = New System.Drawing.Point(497, 16)
        Me.CBKeyCard.Name = "CBKeyCard"
        Me.CBKeyCard.Size = New System.Drawing.Size(193, 23)
        Me.CBKeyCard.TabIndex = 71
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(389, 22)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(102, 15)
        Me.Label91.TabIndex = 70
        Me.Label91.Text = "Card Lock Model "
        Me.CBPostingDate.BackColor = System.Drawing.Color.Transparent
        Me.CBPostingDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBPostingDate.Location = New System.Drawing.Point(420, 498)
        Me.CBPostingDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBPostingDate.Name = "CBPostingDate"
        Me.CBPostingDate.Size = New System.Drawing.Size(100, 26)
        Me.CBPostingDate.TabIndex = 69
        Me.CBPostingDate.Text = "Posting Date"
        Me.CBPostingDate.UseVisualStyleBackColor = False
        Me.TBSecretMail.DecLen = CType(0, Short)
        Me.TBSecretMail.Location = New System.Drawing.Point(792, 330)
        Me.TBSecretMail.MaxLength = 100
        Me.TBSecretMail.Name = "TBSecretMail"
        Me.TBSecretMail.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBSecretMail.Onchanged = False
        Me.TBSecretMail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSecretMail.Size = New System.Drawing.Size(188, 21)
        Me.TBSecretMail.TabIndex = 68
        Me.TBSecretMail.TextCase = JalroDex.TBNUmber.TextCase1.Smalence
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Location = New System.Drawing.Point(717, 333)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(67, 15)
        Me.Label90.TabIndex = 67
        Me.Label90.Text = "Secret Mail"
        Me.GroupBox_PEmail.Controls.Add(Me.CheckBox1)
        Me.GroupBox_PEmail.Controls.Add(Me.Label84)
        Me.GroupBox_PEmail.Controls.Add(Me.TB_PEmailPort)
        Me.GroupBox_PEmail.Controls.Add(Me.TB_PEmailSMTP)
        Me.GroupBox_PEmail.Controls.Add(Me.TB_PEMailPW)
        Me.GroupBox_PEmail.Controls.Add(Me.TB_PEmail)
        Me.GroupBox_PEmail.Controls.Add(Me.Label62)
        Me.GroupBox_PEmail.Controls.Add(Me.Label61)
        Me.GroupBox_PEmail.Controls.Add(Me.Label60)
        Me.GroupBox_PEmail.Controls.Add(Me.Label28)
        Me.GroupBox_PEmail.Location = New System.Drawing.Point(711, 60)
        Me.GroupBox_PEmail.Name = "GroupBox_PEmail"
        Me.GroupBox_PEmail.Size = New System.Drawing.Size(280, 110)
        Me.GroupBox_PEmail.TabIndex = 66
        Me.GroupBox_PEmail.TabStop = False
        Me.GroupBox_PEmail.Text = "Enter Your Email Details"
        Me.GroupBox_PEmail.Visible = False
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(155, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(116, 19)
        Me.CheckBox1.TabIndex = 70
        Me.CheckBox1.Text = "Show Password"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Location = New System.Drawing.Point(127, 95)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(94, 15)
        Me.Label84.TabIndex = 66
        Me.Label84.Text = "(587,465,25,26)"
        Me.TB_PEmailPort.DecLen = CType(0, Short)
        Me.TB_PEmailPort.Location = New System.Drawing.Point(81, 92)
        Me.TB_PEmailPort.MaxLength = 5
        Me.TB_PEmailPort.Name = "TB_PEmailPort"
        Me.TB_PEmailPort.NumOnly = JalroDex.TBNUmber.Numonly1.NJustNumbers
        Me.TB_PEmailPort.Onchanged = False
        Me.TB_PEmailPort.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB_PEmailPort.Size = New System.Drawing.Size(44, 21)
        Me.TB_PEmailPort.TabIndex = 65
        Me.TB_PEmailPort.TextCase = JalroDex.TBNUmber.TextCase1.Smalence
        Me.TB_PEmailSMTP.DecLen = CType(0, Short)
        Me.TB_PEmailSMTP.Location = New System.Drawing.Point(81, 65)
        Me.TB_PEmailSMTP.MaxLength = 100
        Me.TB_PEmailSMTP.Name = "TB_PEmailSMTP"
        Me.TB_PEmailSMTP.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TB_PEmailSMTP.Onchanged = False
        Me.TB_PEmailSMTP.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB_PEmailSMTP.Size = New System.Drawing.Size(188, 21)
        Me.TB_PEmailSMTP.TabIndex = 64
        Me.TB_PEmailSMTP.TextCase = JalroDex.TBNUmber.TextCase1.Smalence
        Me.TB_PEMailPW.DecLen = CType(0, Short)
        Me.TB_PEMailPW.Location = New System.Drawing.Point(81, 40)
        Me.TB_PEMailPW.MaxLength = 50
        Me.TB_PEMailPW.Name = "TB_PEMailPW"
        Me.TB_PEMailPW.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TB_PEMailPW.Onchanged = False
        Me.TB_PEMailPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TB_PEMailPW.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB_PEMailPW.Size = New System.Drawing.Size(188, 21)
        Me.TB_PEMailPW.TabIndex = 63
        Me.TB_PEMailPW.TextCase = JalroDex.TBNUmber.TextCase1.Smalence
        Me.TB_PEmail.DecLen = CType(0, Short)
        Me.TB_PEmail.Location = New System.Drawing.Point(81, 15)
        Me.TB_PEmail.MaxLength = 100
        Me.TB_PEmail.Name = "TB_PEmail"
        Me.TB_PEmail.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TB_PEmail.Onchanged = False
        Me.TB_PEmail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB_PEmail.Size = New System.Drawing.Size(188, 21)
        Me.TB_PEmail.TabIndex = 62
        Me.TB_PEmail.TextCase = JalroDex.TBNUmber.TextCase1.Smalence
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Location = New System.Drawing.Point(8, 95)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(51, 15)
        Me.Label62.TabIndex = 61
        Me.Label62.Text = "Port No."
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Location = New System.Drawing.Point(6, 68)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(76, 15)
        Me.Label61.TabIndex = 60
        Me.Label61.Text = "SMTP server"
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Location = New System.Drawing.Point(8, 43)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(63, 15)
        Me.Label60.TabIndex = 59
        Me.Label60.Text = "Password"
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(6, 18)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 15)
        Me.Label28.TabIndex = 58
        Me.Label28.Text = "Address"
        Me.CB_EmailOption.Location = New System.Drawing.Point(710, 22)
        Me.CB_EmailOption.Name = "CB_EmailOption"
        Me.CB_EmailOption.Size = New System.Drawing.Size(212, 44)
        Me.CB_EmailOption.TabIndex = 65
        Me.CB_EmailOption.Text = "Reports to be Send through Hotels Email Account"
        Me.CB_EmailOption.UseVisualStyleBackColor = True
        Me.GroupBoxEX17.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX17.Controls.Add(Me.Text125)
        Me.GroupBoxEX17.Controls.Add(Me.Text124)
        Me.GroupBoxEX17.Controls.Add(Me.Text123)
        Me.GroupBoxEX17.Controls.Add(Me.Text122)
        Me.GroupBoxEX17.Controls.Add(Me.Label56)
        Me.GroupBoxEX17.Controls.Add(Me.Label55)
        Me.GroupBoxEX17.Controls.Add(Me.Label54)
        Me.GroupBoxEX17.Controls.Add(Me.Label53)
        Me.GroupBoxEX17.Controls.Add(Me.Label52)
        Me.GroupBoxEX17.Controls.Add(Me.Text121)
        Me.GroupBoxEX17.Location = New System.Drawing.Point(392, 358)
        Me.GroupBoxEX17.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX17.Name = "GroupBoxEX17"
        Me.GroupBoxEX17.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX17.Size = New System.Drawing.Size(489, 146)
        Me.GroupBoxEX17.TabIndex = 64
        Me.GroupBoxEX17.TabStop = False
        Me.GroupBoxEX17.Text = "Guest Card Narrations"
        Me.Text125.DecLen = CType(0, Short)
        Me.Text125.Location = New System.Drawing.Point(28, 104)
        Me.Text125.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Text125.MaxLength = 100
        Me.Text125.Name = "Text125"
        Me.Text125.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.Text125.Onchanged = False
        Me.Text125.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Text125.Size = New System.Drawing.Size(446, 21)
        Me.Text125.TabIndex = 63
        Me.Text125.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.Text124.DecLen = CType(0, Short)
        Me.Text124.Location = New System.Drawing.Point(28, 82)
        Me.Text124.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Text124.MaxLength = 100
        Me.Text124.Name = "Text124"
        Me.Text124.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.Text124.Onchanged = False
        Me.Text124.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Text124.Size = New System.Drawing.Size(446, 21)
        Me.Text124.TabIndex = 62
        Me.Text124.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.Text123.DecLen = CType(0, Short)
        Me.Text123.Location = New System.Drawing.Point(28, 62)
        Me.Text123.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Text123.MaxLength = 100
        Me.Text123.Name = "Text123"
        Me.Text123.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.Text123.Onchanged = False
        Me.Text123.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Text123.Size = New System.Drawing.Size(446, 21)
        Me.Text123.TabIndex = 61
        Me.Text123.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.Text122.DecLen = CType(0, Short)
        Me.Text122.Location = New System.Drawing.Point(28, 41)
        Me.Text122.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Text122.MaxLength = 100
        Me.Text122.Name = "Text122"
        Me.Text122.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.Text122.Onchanged = False
        Me.Text122.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Text122.Size = New System.Drawing.Size(446, 21)
        Me.Text122.TabIndex = 60
        Me.Text122.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(6, 108)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(14, 15)
        Me.Label56.TabIndex = 59
        Me.Label56.Text = "5"
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 86)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(14, 15)
        Me.Label55.TabIndex = 58
        Me.Label55.Text = "4"
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(6, 65)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(14, 15)
        Me.Label54.TabIndex = 57
        Me.Label54.Text = "3"
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 44)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(14, 15)
        Me.Label53.TabIndex = 56
        Me.Label53.Text = "2"
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(6, 22)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(14, 15)
        Me.Label52.TabIndex = 55
        Me.Label52.Text = "1"
        Me.Text121.DecLen = CType(0, Short)
        Me.Text121.Location = New System.Drawing.Point(28, 20)
        Me.Text121.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Text121.MaxLength = 100
        Me.Text121.Name = "Text121"
        Me.Text121.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.Text121.Onchanged = False
        Me.Text121.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Text121.Size = New System.Drawing.Size(446, 21)
        Me.Text121.TabIndex = 54
        Me.Text121.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.ComboAlpha.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboAlpha.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboAlpha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAlpha.FormattingEnabled = True
        Me.ComboAlpha.Items.AddRange(New Object() {"Convert to Mixed-Mode", "Convert to Capitals", "Keep As Typed"})
        Me.ComboAlpha.Location = New System.Drawing.Point(557, 327)
        Me.ComboAlpha.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboAlpha.Name = "ComboAlpha"
        Me.ComboAlpha.Size = New System.Drawing.Size(147, 23)
        Me.ComboAlpha.TabIndex = 55
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(375, 330)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(179, 15)
        Me.Label51.TabIndex = 63
        Me.Label51.Text = "Alphabets Conversion (Textbox)"
        Me.Chk_G_IndicateServiceNo.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_IndicateServiceNo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Chk_G_IndicateServiceNo.Location = New System.Drawing.Point(378, 293)
        Me.Chk_G_IndicateServiceNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_IndicateServiceNo.Name = "Chk_G_IndicateServiceNo"
        Me.Chk_G_IndicateServiceNo.Size = New System.Drawing.Size(326, 26)
        Me.Chk_G_IndicateServiceNo.TabIndex = 62
        Me.Chk_G_IndicateServiceNo.Text = "Display Service Details while denying Permissions"
        Me.Chk_G_IndicateServiceNo.UseVisualStyleBackColor = False
        Me.Check_CashEntries.AutoSize = True
        Me.Check_CashEntries.BackColor = System.Drawing.Color.Transparent
        Me.Check_CashEntries.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check_CashEntries.Location = New System.Drawing.Point(498, 271)
        Me.Check_CashEntries.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Check_CashEntries.Name = "Check_CashEntries"
        Me.Check_CashEntries.Size = New System.Drawing.Size(206, 19)
        Me.Check_CashEntries.TabIndex = 61
        Me.Check_CashEntries.Text = "Cash Entries Allowed to All users"
        Me.Check_CashEntries.UseVisualStyleBackColor = False
        Me.Chk_GPDesignationwise.AutoSize = True
        Me.Chk_GPDesignationwise.BackColor = System.Drawing.Color.Transparent
        Me.Chk_GPDesignationwise.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Chk_GPDesignationwise.Location = New System.Drawing.Point(436, 250)
        Me.Chk_GPDesignationwise.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_GPDesignationwise.Name = "Chk_GPDesignationwise"
        Me.Chk_GPDesignationwise.Size = New System.Drawing.Size(268, 19)
        Me.Chk_GPDesignationwise.TabIndex = 60
        Me.Chk_GPDesignationwise.Text = "Auto Granting Permission Designation Wise"
        Me.Chk_GPDesignationwise.UseVisualStyleBackColor = False
        Me.Chk_CashBox.AutoSize = True
        Me.Chk_CashBox.BackColor = System.Drawing.Color.Transparent
        Me.Chk_CashBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Chk_CashBox.Location = New System.Drawing.Point(576, 229)
        Me.Chk_CashBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_CashBox.Name = "Chk_CashBox"
        Me.Chk_CashBox.Size = New System.Drawing.Size(128, 19)
        Me.Chk_CashBox.TabIndex = 59
        Me.Chk_CashBox.Text = "Cash Box Enabled"
        Me.Chk_CashBox.UseVisualStyleBackColor = False
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(517, 202)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(126, 15)
        Me.Label50.TabIndex = 57
        Me.Label50.Text = "Auto Logout Idle Time"
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(452, 178)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(191, 15)
        Me.Label49.TabIndex = 55
        Me.Label49.Text = "System Idle Time for Exit (in Mins)"
        Me.GroupBoxEX16.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.GroupBoxEX16.Controls.Add(Me.TBDai)
        Me.GroupBoxEX16.Controls.Add(Me.Label93)
        Me.GroupBoxEX16.Controls.Add(Me.Label48)
        Me.GroupBoxEX16.Controls.Add(Me.TBSLAmt)
        Me.GroupBoxEX16.Controls.Add(Me.Label47)
        Me.GroupBoxEX16.Controls.Add(Me.DCSLOutlet)
        Me.GroupBoxEX16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBoxEX16.Location = New System.Drawing.Point(381, 51)
        Me.GroupBoxEX16.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX16.Name = "GroupBoxEX16"
        Me.GroupBoxEX16.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX16.Size = New System.Drawing.Size(321, 119)
        Me.GroupBoxEX16.TabIndex = 5
        Me.GroupBoxEX16.TabStop = False
        Me.GroupBoxEX16.Text = ">>> Safe Lock Configuration<<<"
        Me.TBDai.DecLen = CType(0, Short)
        Me.TBDai.Location = New System.Drawing.Point(233, 88)
        Me.TBDai.Name = "TBDai"
        Me.TBDai.NumOnly = JalroDex.TBNUmber.Numonly1.NJustNumbers
        Me.TBDai.Onchanged = False
        Me.TBDai.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDai.Size = New System.Drawing.Size(34, 21)
        Me.TBDai.TabIndex = 56
        Me.TBDai.Text = "10"
        Me.TBDai.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(6, 94)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(219, 15)
        Me.Label93.TabIndex = 55
        Me.Label93.Text = "Safe Lock One Time Period  in Minutes"
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(6, 62)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(123, 15)
        Me.Label48.TabIndex = 54
        Me.Label48.Text = "POS for Key Charges"
        Me.TBSLAmt.DecLen = CType(2, Short)
        Me.TBSLAmt.Location = New System.Drawing.Point(207, 29)
        Me.TBSLAmt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBSLAmt.MaxLength = 7
        Me.TBSLAmt.Name = "TBSLAmt"
        Me.TBSLAmt.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.TBSLAmt.Onchanged = False
        Me.TBSLAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSLAmt.Size = New System.Drawing.Size(60, 21)
        Me.TBSLAmt.TabIndex = 53
        Me.TBSLAmt.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 32)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(165, 15)
        Me.Label47.TabIndex = 52
        Me.Label47.Text = "Safe Lock Extra Key Charges"
        Me.DCSLOutlet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.DCSLOutlet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.DCSLOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DCSLOutlet.FormattingEnabled = True
        Me.DCSLOutlet.Location = New System.Drawing.Point(132, 59)
        Me.DCSLOutlet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DCSLOutlet.Name = "DCSLOutlet"
        Me.DCSLOutlet.Size = New System.Drawing.Size(176, 23)
        Me.DCSLOutlet.TabIndex = 43
        Me.Panel7.BackgroundImage = CType(resources.GetObject("Panel7.BackgroundImage"), System.Drawing.Image)
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.Label57)
        Me.Panel7.Controls.Add(Me.ListView9)
        Me.Panel7.Controls.Add(Me.Label46)
        Me.Panel7.Controls.Add(Me.Txt_G_PWDays)
        Me.Panel7.Controls.Add(Me.Chk_G_PWControl)
        Me.Panel7.Controls.Add(Me.Txt_Voucher_Eject)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.Button4)
        Me.Panel7.Controls.Add(Me.Button3)
        Me.Panel7.Controls.Add(Me.Chk_G_ShowAllAc)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(3, 4)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(372, 524)
        Me.Panel7.TabIndex = 3
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Location = New System.Drawing.Point(10, 225)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(255, 15)
        Me.Label57.TabIndex = 54
        Me.Label57.Text = "Password Date Validity Control not applied to:"
        Me.ListView9.CheckBoxes = True
        Me.ListView9.HideSelection = False
        Me.ListView9.Location = New System.Drawing.Point(13, 245)
        Me.ListView9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ListView9.Name = "ListView9"
        Me.ListView9.Size = New System.Drawing.Size(356, 246)
        Me.ListView9.TabIndex = 52
        Me.ListView9.UseCompatibleStateImageBehavior = False
        Me.ListView9.View = System.Windows.Forms.View.List
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(319, 194)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(33, 15)
        Me.Label46.TabIndex = 51
        Me.Label46.Text = "days"
        Me.Txt_G_PWDays.DecLen = CType(0, Short)
        Me.Txt_G_PWDays.Location = New System.Drawing.Point(263, 195)
        Me.Txt_G_PWDays.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Txt_G_PWDays.MaxLength = 3
        Me.Txt_G_PWDays.Name = "Txt_G_PWDays"
        Me.Txt_G_PWDays.NumOnly = JalroDex.TBNUmber.Numonly1.NBoth
        Me.Txt_G_PWDays.Onchanged = False
        Me.Txt_G_PWDays.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Txt_G_PWDays.Size = New System.Drawing.Size(49, 21)
        Me.Txt_G_PWDays.TabIndex = 50
        Me.Txt_G_PWDays.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        Me.Chk_G_PWControl.AutoSize = True
        Me.Chk_G_PWControl.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_PWControl.Location = New System.Drawing.Point(13, 174)
        Me.Chk_G_PWControl.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_PWControl.Name = "Chk_G_PWControl"
        Me.Chk_G_PWControl.Size = New System.Drawing.Size(251, 19)
        Me.Chk_G_PWControl.TabIndex = 49
        Me.Chk_G_PWControl.Text = "Paswords Should Expire Automatically in "
        Me.Chk_G_PWControl.UseVisualStyleBackColor = False
        Me.Txt_Voucher_Eject.DecLen = CType(0, Short)
        Me.Txt_Voucher_Eject.Location = New System.Drawing.Point(256, 101)
    End Sub
End Class
