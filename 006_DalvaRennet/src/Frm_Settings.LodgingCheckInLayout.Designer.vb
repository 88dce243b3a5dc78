Partial Class Frm_Settings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.Panel4.Controls.Add(Me.Chk_KotMerge)
        Me.Panel4.Controls.Add(Me.GroupBoxEX6)
        Me.Panel4.Controls.Add(Me.GroupBoxEX5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(3, 4)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(305, 524)
        Me.Panel4.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GroupBox8.Controls.Add(Me.Label110)
        Me.GroupBox8.Controls.Add(Me.LabelHeaderFontSize)
        Me.GroupBox8.Controls.Add(Me.LabelHeaderFontName)
        Me.GroupBox8.Controls.Add(Me.Button11)
        Me.GroupBox8.Controls.Add(Me.TBGSpace)
        Me.GroupBox8.Controls.Add(Me.Label100)
        Me.GroupBox8.Controls.Add(Me.ButtonDefaultPrinterSettingA5)
        Me.GroupBox8.Controls.Add(Me.TB_LM)
        Me.GroupBox8.Controls.Add(Me.Label98)
        Me.GroupBox8.Controls.Add(Me.TBItemChars)
        Me.GroupBox8.Controls.Add(Me.Label78)
        Me.GroupBox8.Controls.Add(Me.ButtonSetToJalleLinDefault)
        Me.GroupBox8.Controls.Add(Me.TBAmountMargin)
        Me.GroupBox8.Controls.Add(Me.TBRateMargin)
        Me.GroupBox8.Controls.Add(Me.TBQTYMargin)
        Me.GroupBox8.Controls.Add(Me.TBItemMargin)
        Me.GroupBox8.Controls.Add(Me.TBPaperWidth)
        Me.GroupBox8.Controls.Add(Me.Label77)
        Me.GroupBox8.Controls.Add(Me.Label76)
        Me.GroupBox8.Controls.Add(Me.Label75)
        Me.GroupBox8.Controls.Add(Me.Label74)
        Me.GroupBox8.Controls.Add(Me.Label73)
        Me.GroupBox8.Controls.Add(Me.Label72)
        Me.GroupBox8.Controls.Add(Me.Label71)
        Me.GroupBox8.Controls.Add(Me.Button8)
        Me.GroupBox8.Controls.Add(Me.LabelFontSize)
        Me.GroupBox8.Controls.Add(Me.LabelFontName)
        Me.GroupBox8.Controls.Add(Me.Label70)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Black
        Me.GroupBox8.Location = New System.Drawing.Point(13, 260)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(283, 261)
        Me.GroupBox8.TabIndex = 86
        Me.GroupBox8.TabStop = False
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Black
        Me.Label110.Location = New System.Drawing.Point(214, 66)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(61, 31)
        Me.Label110.TabIndex = 98
        Me.Label110.Text = "Header Font"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelHeaderFontSize
        '
        Me.LabelHeaderFontSize.ForeColor = System.Drawing.Color.Black
        Me.LabelHeaderFontSize.Location = New System.Drawing.Point(218, 116)
        Me.LabelHeaderFontSize.Name = "LabelHeaderFontSize"
        Me.LabelHeaderFontSize.Size = New System.Drawing.Size(39, 20)
        Me.LabelHeaderFontSize.TabIndex = 97
        Me.LabelHeaderFontSize.Text = "9"
        '
        'LabelHeaderFontName
        '
        Me.LabelHeaderFontName.ForeColor = System.Drawing.Color.Black
        Me.LabelHeaderFontName.Location = New System.Drawing.Point(218, 97)
        Me.LabelHeaderFontName.Name = "LabelHeaderFontName"
        Me.LabelHeaderFontName.Size = New System.Drawing.Size(61, 20)
        Me.LabelHeaderFontName.TabIndex = 96
        Me.LabelHeaderFontName.Text = "Arial"
        '
        'Button11
        '
        Me.Button11.ForeColor = System.Drawing.Color.Black
        Me.Button11.Location = New System.Drawing.Point(213, 137)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(70, 22)
        Me.Button11.TabIndex = 95
        Me.Button11.Text = "Change"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'TBGSpace
        '
        Me.TBGSpace.DecLen = CType(0, Short)
        Me.TBGSpace.ForeColor = System.Drawing.Color.Black
        Me.TBGSpace.Location = New System.Drawing.Point(239, 189)
        Me.TBGSpace.Name = "TBGSpace"
        Me.TBGSpace.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBGSpace.Onchanged = False
        Me.TBGSpace.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSpace.Size = New System.Drawing.Size(41, 21)
        Me.TBGSpace.TabIndex = 92
        Me.TBGSpace.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(214, 173)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(69, 15)
        Me.Label100.TabIndex = 91
        Me.Label100.Text = "Line Space"
        '
        'ButtonDefaultPrinterSettingA5
        '
        Me.ButtonDefaultPrinterSettingA5.ForeColor = System.Drawing.Color.Black
        Me.ButtonDefaultPrinterSettingA5.Location = New System.Drawing.Point(9, 243)
        Me.ButtonDefaultPrinterSettingA5.Name = "ButtonDefaultPrinterSettingA5"
        Me.ButtonDefaultPrinterSettingA5.Size = New System.Drawing.Size(270, 25)
        Me.ButtonDefaultPrinterSettingA5.TabIndex = 90
        Me.ButtonDefaultPrinterSettingA5.Text = "Restore Default (A5 Portrait)"
        Me.ButtonDefaultPrinterSettingA5.UseVisualStyleBackColor = True
        '
        'TB_LM
        '
        Me.TB_LM.DecLen = CType(0, Short)
        Me.TB_LM.ForeColor = System.Drawing.Color.Black
        Me.TB_LM.Location = New System.Drawing.Point(135, 194)
        Me.TB_LM.Name = "TB_LM"
        Me.TB_LM.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TB_LM.Onchanged = False
        Me.TB_LM.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB_LM.Size = New System.Drawing.Size(76, 21)
        Me.TB_LM.TabIndex = 89
        Me.TB_LM.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Black
        Me.Label98.Location = New System.Drawing.Point(6, 197)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(72, 15)
        Me.Label98.TabIndex = 88
        Me.Label98.Text = "Left Margin"
        '
        'TBItemChars
        '
        Me.TBItemChars.DecLen = CType(0, Short)
        Me.TBItemChars.ForeColor = System.Drawing.Color.Black
        Me.TBItemChars.Location = New System.Drawing.Point(135, 63)
        Me.TBItemChars.Name = "TBItemChars"
        Me.TBItemChars.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBItemChars.Onchanged = False
        Me.TBItemChars.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBItemChars.Size = New System.Drawing.Size(76, 21)
        Me.TBItemChars.TabIndex = 87
        Me.TBItemChars.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(7, 66)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(120, 15)
        Me.Label78.TabIndex = 86
        Me.Label78.Text = "Item Length (Chars)"
        '
        'ButtonSetToJalleLinDefault
        '
        Me.ButtonSetToJalleLinDefault.ForeColor = System.Drawing.Color.Black
        Me.ButtonSetToJalleLinDefault.Location = New System.Drawing.Point(10, 216)
        Me.ButtonSetToJalleLinDefault.Name = "ButtonSetToJalleLinDefault"
        Me.ButtonSetToJalleLinDefault.Size = New System.Drawing.Size(270, 25)
        Me.ButtonSetToJalleLinDefault.TabIndex = 85
        Me.ButtonSetToJalleLinDefault.Text = "Restore Default (Thermal Printer 3"")"
        Me.ButtonSetToJalleLinDefault.UseVisualStyleBackColor = True
        '
        'TBAmountMargin
        '
        Me.TBAmountMargin.DecLen = CType(0, Short)
        Me.TBAmountMargin.ForeColor = System.Drawing.Color.Black
        Me.TBAmountMargin.Location = New System.Drawing.Point(135, 173)
        Me.TBAmountMargin.Name = "TBAmountMargin"
        Me.TBAmountMargin.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBAmountMargin.Onchanged = False
        Me.TBAmountMargin.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAmountMargin.Size = New System.Drawing.Size(76, 21)
        Me.TBAmountMargin.TabIndex = 84
        Me.TBAmountMargin.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBRateMargin
        '
        Me.TBRateMargin.DecLen = CType(0, Short)
        Me.TBRateMargin.ForeColor = System.Drawing.Color.Black
        Me.TBRateMargin.Location = New System.Drawing.Point(135, 151)
        Me.TBRateMargin.Name = "TBRateMargin"
        Me.TBRateMargin.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBRateMargin.Onchanged = False
        Me.TBRateMargin.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRateMargin.Size = New System.Drawing.Size(76, 21)
        Me.TBRateMargin.TabIndex = 83
        Me.TBRateMargin.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBQTYMargin
        '
        Me.TBQTYMargin.DecLen = CType(0, Short)
        Me.TBQTYMargin.ForeColor = System.Drawing.Color.Black
        Me.TBQTYMargin.Location = New System.Drawing.Point(135, 129)
        Me.TBQTYMargin.Name = "TBQTYMargin"
        Me.TBQTYMargin.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBQTYMargin.Onchanged = False
        Me.TBQTYMargin.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBQTYMargin.Size = New System.Drawing.Size(76, 21)
        Me.TBQTYMargin.TabIndex = 82
        Me.TBQTYMargin.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBItemMargin
        '
        Me.TBItemMargin.DecLen = CType(0, Short)
        Me.TBItemMargin.ForeColor = System.Drawing.Color.Black
        Me.TBItemMargin.Location = New System.Drawing.Point(135, 107)
        Me.TBItemMargin.Name = "TBItemMargin"
        Me.TBItemMargin.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBItemMargin.Onchanged = False
        Me.TBItemMargin.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBItemMargin.Size = New System.Drawing.Size(76, 21)
        Me.TBItemMargin.TabIndex = 81
        Me.TBItemMargin.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBPaperWidth
        '
        Me.TBPaperWidth.DecLen = CType(0, Short)
        Me.TBPaperWidth.ForeColor = System.Drawing.Color.Black
        Me.TBPaperWidth.Location = New System.Drawing.Point(135, 85)
        Me.TBPaperWidth.Name = "TBPaperWidth"
        Me.TBPaperWidth.NumOnly = JalroDex.TBNUmber.Numonly1.YES
        Me.TBPaperWidth.Onchanged = False
        Me.TBPaperWidth.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPaperWidth.Size = New System.Drawing.Size(76, 21)
        Me.TBPaperWidth.TabIndex = 80
        Me.TBPaperWidth.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(6, 176)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(128, 15)
        Me.Label77.TabIndex = 79
        Me.Label77.Text = "Amount Right Margin"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(7, 154)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(110, 15)
        Me.Label76.TabIndex = 78
        Me.Label76.Text = "Rate Right Margin"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(7, 132)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(103, 15)
        Me.Label75.TabIndex = 77
        Me.Label75.Text = "Qty Right Margin"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(7, 110)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(108, 15)
        Me.Label74.TabIndex = 76
        Me.Label74.Text = "Item Right Margin"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(7, 90)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(72, 15)
        Me.Label73.TabIndex = 75
        Me.Label73.Text = "Page Width"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(145, 24)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(59, 15)
        Me.Label72.TabIndex = 74
        Me.Label72.Text = "Font Size"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(9, 24)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(69, 15)
        Me.Label71.TabIndex = 73
        Me.Label71.Text = "Font Name"
        '
        'Button8
        '
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Location = New System.Drawing.Point(207, 41)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(70, 22)
        Me.Button8.TabIndex = 72
        Me.Button8.Text = "Change"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'LabelFontSize
        '
        Me.LabelFontSize.ForeColor = System.Drawing.Color.Black
        Me.LabelFontSize.Location = New System.Drawing.Point(145, 45)
        Me.LabelFontSize.Name = "LabelFontSize"
        Me.LabelFontSize.Size = New System.Drawing.Size(39, 20)
        Me.LabelFontSize.TabIndex = 71
        Me.LabelFontSize.Text = "9"
        '
        'LabelFontName
        '
        Me.LabelFontName.ForeColor = System.Drawing.Color.Black
        Me.LabelFontName.Location = New System.Drawing.Point(9, 44)
        Me.LabelFontName.Name = "LabelFontName"
        Me.LabelFontName.Size = New System.Drawing.Size(132, 20)
        Me.LabelFontName.TabIndex = 70
        Me.LabelFontName.Text = "Arial"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(9, 6)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(101, 15)
        Me.Label70.TabIndex = 69
        Me.Label70.Text = "KOT Font Setting"
        '
        'CBChequePrinter
        '
        Me.CBChequePrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBChequePrinter.FormattingEnabled = True
        Me.CBChequePrinter.Location = New System.Drawing.Point(107, 233)
        Me.CBChequePrinter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBChequePrinter.Name = "CBChequePrinter"
        Me.CBChequePrinter.Size = New System.Drawing.Size(189, 23)
        Me.CBChequePrinter.TabIndex = 50
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(18, 236)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(90, 15)
        Me.Label37.TabIndex = 49
        Me.Label37.Text = "Cheque Printer"
        '
        'Chk_KotMerge
        '
        Me.Chk_KotMerge.Location = New System.Drawing.Point(17, 199)
        Me.Chk_KotMerge.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_KotMerge.Name = "Chk_KotMerge"
        Me.Chk_KotMerge.Size = New System.Drawing.Size(226, 35)
        Me.Chk_KotMerge.TabIndex = 48
        Me.Chk_KotMerge.Text = "Print Single Bill for Multi Outlet Billing (NO Consolidation)"
        Me.Chk_KotMerge.UseVisualStyleBackColor = True
        '
        'GroupBoxEX6
        '
        Me.GroupBoxEX6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX6.Controls.Add(Me.RBKIT32)
        Me.GroupBoxEX6.Controls.Add(Me.RBKIT40)
        Me.GroupBoxEX6.Location = New System.Drawing.Point(17, 112)
        Me.GroupBoxEX6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX6.Name = "GroupBoxEX6"
        Me.GroupBoxEX6.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX6.Size = New System.Drawing.Size(218, 79)
        Me.GroupBoxEX6.TabIndex = 47
        Me.GroupBoxEX6.TabStop = False
        Me.GroupBoxEX6.Text = "Coupon Printers"
        '
        'RBKIT32
        '
        Me.RBKIT32.AutoSize = True
        Me.RBKIT32.Location = New System.Drawing.Point(15, 45)
        Me.RBKIT32.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBKIT32.Name = "RBKIT32"
        Me.RBKIT32.Size = New System.Drawing.Size(125, 19)
        Me.RBKIT32.TabIndex = 1
        Me.RBKIT32.TabStop = True
        Me.RBKIT32.Text = "32 Column Printer"
        Me.RBKIT32.UseVisualStyleBackColor = True
        '
        'RBKIT40
        '
        Me.RBKIT40.AutoSize = True
        Me.RBKIT40.Location = New System.Drawing.Point(15, 20)
        Me.RBKIT40.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBKIT40.Name = "RBKIT40"
        Me.RBKIT40.Size = New System.Drawing.Size(125, 19)
        Me.RBKIT40.TabIndex = 0
        Me.RBKIT40.TabStop = True
        Me.RBKIT40.Text = "40 Column Printer"
        Me.RBKIT40.UseVisualStyleBackColor = True
        '
        'GroupBoxEX5
        '
        Me.GroupBoxEX5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX5.Controls.Add(Me.RBPaperType6)
        Me.GroupBoxEX5.Controls.Add(Me.RBPaperType12)
        Me.GroupBoxEX5.Location = New System.Drawing.Point(17, 26)
        Me.GroupBoxEX5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX5.Name = "GroupBoxEX5"
        Me.GroupBoxEX5.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX5.Size = New System.Drawing.Size(279, 79)
        Me.GroupBoxEX5.TabIndex = 46
        Me.GroupBoxEX5.TabStop = False
        Me.GroupBoxEX5.Text = "DMP Printer Paper Size"
        Me.GroupBoxEX5.Visible = False
        '
        'RBPaperType6
        '
        Me.RBPaperType6.AutoSize = True
        Me.RBPaperType6.Location = New System.Drawing.Point(15, 45)
        Me.RBPaperType6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBPaperType6.Name = "RBPaperType6"
        Me.RBPaperType6.Size = New System.Drawing.Size(243, 19)
        Me.RBPaperType6.TabIndex = 1
        Me.RBPaperType6.TabStop = True
        Me.RBPaperType6.Text = "6 Inches 80 Column for KOT &  Final Bills"
        Me.RBPaperType6.UseVisualStyleBackColor = True
        '
        'RBPaperType12
        '
        Me.RBPaperType12.AutoSize = True
        Me.RBPaperType12.Checked = True
        Me.RBPaperType12.Location = New System.Drawing.Point(15, 20)
        Me.RBPaperType12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBPaperType12.Name = "RBPaperType12"
        Me.RBPaperType12.Size = New System.Drawing.Size(261, 19)
        Me.RBPaperType12.TabIndex = 0
        Me.RBPaperType12.TabStop = True
        Me.RBPaperType12.Text = "JalleLins Default (80 col/40 col 12 Inch)"
        Me.RBPaperType12.UseVisualStyleBackColor = True
        '
        'TBUsers
        '
        Me.TBUsers.Controls.Add(Me.TabPageLodging)
        Me.TBUsers.Controls.Add(Me.TabPageServiceA)
        Me.TBUsers.Controls.Add(Me.TabPageTravelDesk)
        Me.TBUsers.Controls.Add(Me.TabPageEPBX)
        Me.TBUsers.Controls.Add(Me.TabPagePrinter)
        Me.TBUsers.Controls.Add(Me.TabPageStore)
        Me.TBUsers.Controls.Add(Me.TabPageComputers)
        Me.TBUsers.Controls.Add(Me.TabPageMisc)
        Me.TBUsers.Controls.Add(Me.TabPage4)
        Me.TBUsers.ItemSize = New System.Drawing.Size(110, 40)
        Me.TBUsers.Location = New System.Drawing.Point(1, 0)
        Me.TBUsers.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBUsers.Multiline = True
        Me.TBUsers.Name = "TBUsers"
        Me.TBUsers.SelectedIndex = 0
        Me.TBUsers.Size = New System.Drawing.Size(1008, 580)
        Me.TBUsers.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TBUsers.TabIndex = 2
        '
        'TabPageLodging
        '
        Me.TabPageLodging.BackColor = System.Drawing.Color.Khaki
        Me.TabPageLodging.Controls.Add(Me.TabControlEx2)
        Me.TabPageLodging.Location = New System.Drawing.Point(4, 44)
        Me.TabPageLodging.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageLodging.Name = "TabPageLodging"
        Me.TabPageLodging.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageLodging.Size = New System.Drawing.Size(1000, 532)
        Me.TabPageLodging.TabIndex = 0
        Me.TabPageLodging.Text = "1-Lodging"
        '
        'TabControlEx2
        '
        Me.TabControlEx2.Controls.Add(Me.TabPage1)
        Me.TabControlEx2.Controls.Add(Me.TabPage2)
        Me.TabControlEx2.Controls.Add(Me.TabPage3)
        Me.TabControlEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlEx2.Location = New System.Drawing.Point(3, 4)
        Me.TabControlEx2.Name = "TabControlEx2"
        Me.TabControlEx2.SelectedIndex = 0
        Me.TabControlEx2.Size = New System.Drawing.Size(994, 524)
        Me.TabControlEx2.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(986, 496)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Check-In Related"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.CB_ReserveEmail)
        Me.Panel1.Controls.Add(Me.CBOccLine)
        Me.Panel1.Controls.Add(Me.CBAUTOBUNDLEEXBED)
        Me.Panel1.Controls.Add(Me.CB_RoomSection)
        Me.Panel1.Controls.Add(Me.CB_EMAILPHONE)
        Me.Panel1.Controls.Add(Me.CBNoShowGST)
        Me.Panel1.Controls.Add(Me.Label96)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.CBinbuiltSMS)
        Me.Panel1.Controls.Add(Me.CBG_FPCheck)
        Me.Panel1.Controls.Add(Me.Chk_G_FoodPlanToPrintInBill)
        Me.Panel1.Controls.Add(Me.CHK_G_TimeControledQCheck)
        Me.Panel1.Controls.Add(Me.Label68)
        Me.Panel1.Controls.Add(Me.TBLTNameSH)
        Me.Panel1.Controls.Add(Me.TBLTName)
        Me.Panel1.Controls.Add(Me.Label67)
        Me.Panel1.Controls.Add(Me.Text_Shortcurrency)
        Me.Panel1.Controls.Add(Me.Text_Paise)
        Me.Panel1.Controls.Add(Me.Text_Rupees)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Dc_NatiOnality)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.chk_strictlt)
        Me.Panel1.Controls.Add(Me.Chk_BnoisEno)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Chk_G_DisableSplDiscount)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TB_SC)
        Me.Panel1.Controls.Add(Me.Chk_AllowDiscount)
        Me.Panel1.Controls.Add(Me.Chk_G_Guest_Card)
        Me.Panel1.Controls.Add(Me.Chk_SCEnabled)
        Me.Panel1.Controls.Add(Me.Chk_LTInclusive)
        Me.Panel1.Controls.Add(Me.Chk_SC)
        Me.Panel1.Controls.Add(Me.Chk_Passport)
        Me.Panel1.Controls.Add(Me.Chk_Quick)
        Me.Panel1.Controls.Add(Me.Chk_GuestDetails)
        Me.Panel1.Controls.Add(Me.Chk_G_donChangeReservationRent)
        Me.Panel1.Controls.Add(Me.Chk_Auto_Rent)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(980, 490)
        Me.Panel1.TabIndex = 3
        '
        'CB_ReserveEmail
        '
        Me.CB_ReserveEmail.AutoSize = True
        Me.CB_ReserveEmail.BackColor = System.Drawing.Color.Transparent
        Me.CB_ReserveEmail.Location = New System.Drawing.Point(10, 426)
        Me.CB_ReserveEmail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CB_ReserveEmail.Name = "CB_ReserveEmail"
        Me.CB_ReserveEmail.Size = New System.Drawing.Size(338, 19)
        Me.CB_ReserveEmail.TabIndex = 67
        Me.CB_ReserveEmail.Text = "15B-EMAIL and Phone Number Mandatory at Reservation"
        Me.CB_ReserveEmail.UseVisualStyleBackColor = False
        '
        'CBOccLine
        '
        Me.CBOccLine.AutoSize = True
        Me.CBOccLine.BackColor = System.Drawing.Color.Transparent
        Me.CBOccLine.Location = New System.Drawing.Point(407, 465)
        Me.CBOccLine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBOccLine.Name = "CBOccLine"
        Me.CBOccLine.Size = New System.Drawing.Size(155, 19)
        Me.CBOccLine.TabIndex = 66
        Me.CBOccLine.Text = "Occupancy Chart Ruled"
        Me.CBOccLine.UseVisualStyleBackColor = False
        '
        'CBAUTOBUNDLEEXBED
        '
        Me.CBAUTOBUNDLEEXBED.AutoSize = True
        Me.CBAUTOBUNDLEEXBED.BackColor = System.Drawing.Color.Transparent
        Me.CBAUTOBUNDLEEXBED.Location = New System.Drawing.Point(407, 438)
        Me.CBAUTOBUNDLEEXBED.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBAUTOBUNDLEEXBED.Name = "CBAUTOBUNDLEEXBED"
        Me.CBAUTOBUNDLEEXBED.Size = New System.Drawing.Size(213, 19)
        Me.CBAUTOBUNDLEEXBED.TabIndex = 65
        Me.CBAUTOBUNDLEEXBED.Text = "29 - Auto ExBed for Bundle Service"
        Me.CBAUTOBUNDLEEXBED.UseVisualStyleBackColor = False
        '
        'CB_RoomSection
        '
        Me.CB_RoomSection.AutoSize = True
        Me.CB_RoomSection.BackColor = System.Drawing.Color.Transparent
        Me.CB_RoomSection.Location = New System.Drawing.Point(407, 411)
        Me.CB_RoomSection.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CB_RoomSection.Name = "CB_RoomSection"
        Me.CB_RoomSection.Size = New System.Drawing.Size(209, 19)
        Me.CB_RoomSection.TabIndex = 64
        Me.CB_RoomSection.Text = "28-Enable Room Section Feature"
        Me.CB_RoomSection.UseVisualStyleBackColor = False
        '
        'CB_EMAILPHONE
        '
        Me.CB_EMAILPHONE.AutoSize = True
        Me.CB_EMAILPHONE.BackColor = System.Drawing.Color.Transparent
        Me.CB_EMAILPHONE.Location = New System.Drawing.Point(10, 399)
        Me.CB_EMAILPHONE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CB_EMAILPHONE.Name = "CB_EMAILPHONE"
        Me.CB_EMAILPHONE.Size = New System.Drawing.Size(320, 19)
        Me.CB_EMAILPHONE.TabIndex = 63
        Me.CB_EMAILPHONE.Text = "15A-EMAIL and Phone Number Mandatory at Check-In"
        Me.CB_EMAILPHONE.UseVisualStyleBackColor = False
        '
        'CBNoShowGST
        '
        Me.CBNoShowGST.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBNoShowGST.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBNoShowGST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBNoShowGST.FormattingEnabled = True
        Me.CBNoShowGST.Location = New System.Drawing.Point(611, 374)
        Me.CBNoShowGST.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBNoShowGST.Name = "CBNoShowGST"
        Me.CBNoShowGST.Size = New System.Drawing.Size(189, 23)
        Me.CBNoShowGST.TabIndex = 62
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Location = New System.Drawing.Point(416, 377)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(189, 15)
        Me.Label96.TabIndex = 61
        Me.Label96.Text = "27-No Show Charges GST Table "
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.GroupBox4.Controls.Add(Me.ComboBoxLT)
        Me.GroupBox4.Location = New System.Drawing.Point(223, 193)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(177, 50)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Default LT Setting"
        Me.GroupBox4.Visible = False
        '
        'ComboBoxLT
        '
        Me.ComboBoxLT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxLT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxLT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLT.FormattingEnabled = True
        Me.ComboBoxLT.Items.AddRange(New Object() {"1-LT Extra", "2-LT Inclusive", "3-Rent+Other.Chgs"})
        Me.ComboBoxLT.Location = New System.Drawing.Point(11, 16)
        Me.ComboBoxLT.Name = "ComboBoxLT"
        Me.ComboBoxLT.Size = New System.Drawing.Size(155, 23)
        Me.ComboBoxLT.TabIndex = 90
        '
        'CBinbuiltSMS
        '
        Me.CBinbuiltSMS.AutoSize = True
        Me.CBinbuiltSMS.BackColor = System.Drawing.Color.Transparent
        Me.CBinbuiltSMS.Location = New System.Drawing.Point(411, 337)
        Me.CBinbuiltSMS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBinbuiltSMS.Name = "CBinbuiltSMS"
        Me.CBinbuiltSMS.Size = New System.Drawing.Size(149, 19)
        Me.CBinbuiltSMS.TabIndex = 58
        Me.CBinbuiltSMS.Text = "26-InBuilt SMS Module"
        Me.CBinbuiltSMS.UseVisualStyleBackColor = False
        '
        'CBG_FPCheck
        '
        Me.CBG_FPCheck.AutoSize = True
        Me.CBG_FPCheck.BackColor = System.Drawing.Color.Transparent
        Me.CBG_FPCheck.Location = New System.Drawing.Point(411, 310)
        Me.CBG_FPCheck.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBG_FPCheck.Name = "CBG_FPCheck"
        Me.CBG_FPCheck.Size = New System.Drawing.Size(212, 19)
        Me.CBG_FPCheck.TabIndex = 57
        Me.CBG_FPCheck.Text = "25-Guests Finger Print Verification"
        Me.CBG_FPCheck.UseVisualStyleBackColor = False
        '
        'Chk_G_FoodPlanToPrintInBill
        '
        Me.Chk_G_FoodPlanToPrintInBill.AutoSize = True
        Me.Chk_G_FoodPlanToPrintInBill.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_FoodPlanToPrintInBill.Location = New System.Drawing.Point(411, 283)
        Me.Chk_G_FoodPlanToPrintInBill.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_FoodPlanToPrintInBill.Name = "Chk_G_FoodPlanToPrintInBill"
        Me.Chk_G_FoodPlanToPrintInBill.Size = New System.Drawing.Size(217, 19)
        Me.Chk_G_FoodPlanToPrintInBill.TabIndex = 56
        Me.Chk_G_FoodPlanToPrintInBill.Text = "24-Print [Food Plan] in the Final Bill"
        Me.Chk_G_FoodPlanToPrintInBill.UseVisualStyleBackColor = False
        '
        'CHK_G_TimeControledQCheck
        '
        Me.CHK_G_TimeControledQCheck.AutoSize = True
        Me.CHK_G_TimeControledQCheck.BackColor = System.Drawing.Color.Transparent
        Me.CHK_G_TimeControledQCheck.Location = New System.Drawing.Point(411, 256)
        Me.CHK_G_TimeControledQCheck.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CHK_G_TimeControledQCheck.Name = "CHK_G_TimeControledQCheck"
        Me.CHK_G_TimeControledQCheck.Size = New System.Drawing.Size(275, 19)
        Me.CHK_G_TimeControledQCheck.TabIndex = 55
        Me.CHK_G_TimeControledQCheck.Text = "23-Time Control for Quick Chk-In  Completion"
        Me.CHK_G_TimeControledQCheck.UseVisualStyleBackColor = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Location = New System.Drawing.Point(409, 218)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(131, 15)
        Me.Label68.TabIndex = 54
        Me.Label68.Text = "22 - Short Name of Tax"
        '
        'TBLTNameSH
        '
        Me.TBLTNameSH.DecLen = CType(0, Short)
        Me.TBLTNameSH.Location = New System.Drawing.Point(582, 215)
        Me.TBLTNameSH.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBLTNameSH.MaxLength = 50
        Me.TBLTNameSH.Name = "TBLTNameSH"
        Me.TBLTNameSH.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBLTNameSH.Onchanged = False
        Me.TBLTNameSH.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLTNameSH.Size = New System.Drawing.Size(143, 21)
        Me.TBLTNameSH.TabIndex = 53
        Me.TBLTNameSH.Text = "Lt"
        Me.TBLTNameSH.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'TBLTName
        '
        Me.TBLTName.DecLen = CType(0, Short)
        Me.TBLTName.Location = New System.Drawing.Point(582, 186)
        Me.TBLTName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBLTName.MaxLength = 50
        Me.TBLTName.Name = "TBLTName"
        Me.TBLTName.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBLTName.Onchanged = False
        Me.TBLTName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLTName.Size = New System.Drawing.Size(143, 21)
        Me.TBLTName.TabIndex = 52
        Me.TBLTName.Text = "Luxury Tax"
        Me.TBLTName.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Location = New System.Drawing.Point(409, 189)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(147, 15)
        Me.Label67.TabIndex = 51
        Me.Label67.Text = "21 - Name of Primary Tax "
        '
        'Text_Shortcurrency
        '
        Me.Text_Shortcurrency.DecLen = CType(0, Short)
        Me.Text_Shortcurrency.Location = New System.Drawing.Point(582, 77)
        Me.Text_Shortcurrency.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Text_Shortcurrency.MaxLength = 50
        Me.Text_Shortcurrency.Name = "Text_Shortcurrency"
        Me.Text_Shortcurrency.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.Text_Shortcurrency.Onchanged = False
        Me.Text_Shortcurrency.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Text_Shortcurrency.Size = New System.Drawing.Size(143, 21)
        Me.Text_Shortcurrency.TabIndex = 48
        Me.Text_Shortcurrency.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Text_Paise
        '
        Me.Text_Paise.DecLen = CType(0, Short)
        Me.Text_Paise.Location = New System.Drawing.Point(582, 54)
        Me.Text_Paise.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Text_Paise.MaxLength = 50
        Me.Text_Paise.Name = "Text_Paise"
        Me.Text_Paise.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.Text_Paise.Onchanged = False
        Me.Text_Paise.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Text_Paise.Size = New System.Drawing.Size(143, 21)
        Me.Text_Paise.TabIndex = 47
        Me.Text_Paise.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Text_Rupees
        '
        Me.Text_Rupees.DecLen = CType(0, Short)
        Me.Text_Rupees.Location = New System.Drawing.Point(582, 31)
        Me.Text_Rupees.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Text_Rupees.MaxLength = 50
        Me.Text_Rupees.Name = "Text_Rupees"
        Me.Text_Rupees.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.Text_Rupees.Onchanged = False
        Me.Text_Rupees.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Text_Rupees.Size = New System.Drawing.Size(143, 21)
        Me.Text_Rupees.TabIndex = 46
        Me.Text_Rupees.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(409, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 15)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "19-Short Currency Name"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(409, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(173, 15)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "18-Currency Lower Unit Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(409, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(156, 15)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "17-Primary Currency Name"
        '
        'Dc_NatiOnality
        '
        Me.Dc_NatiOnality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Dc_NatiOnality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Dc_NatiOnality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Dc_NatiOnality.FormattingEnabled = True
        Me.Dc_NatiOnality.Location = New System.Drawing.Point(582, 6)
        Me.Dc_NatiOnality.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Dc_NatiOnality.Name = "Dc_NatiOnality"
        Me.Dc_NatiOnality.Size = New System.Drawing.Size(189, 23)
        Me.Dc_NatiOnality.TabIndex = 42
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(408, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 15)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "16-Default Nationality"
        '
        'chk_strictlt
        '
        Me.chk_strictlt.AutoSize = True
        Me.chk_strictlt.BackColor = System.Drawing.Color.Transparent
        Me.chk_strictlt.Location = New System.Drawing.Point(10, 361)
        Me.chk_strictlt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chk_strictlt.Name = "chk_strictlt"
        Me.chk_strictlt.Size = New System.Drawing.Size(231, 19)
        Me.chk_strictlt.TabIndex = 40
        Me.chk_strictlt.Text = "15-Comply to Luxury Tax Rules strictly"
        Me.chk_strictlt.UseVisualStyleBackColor = False
        '
        'Chk_BnoisEno
        '
        Me.Chk_BnoisEno.AutoSize = True
        Me.Chk_BnoisEno.BackColor = System.Drawing.Color.Transparent
        Me.Chk_BnoisEno.Location = New System.Drawing.Point(10, 264)
        Me.Chk_BnoisEno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_BnoisEno.Name = "Chk_BnoisEno"
        Me.Chk_BnoisEno.Size = New System.Drawing.Size(160, 19)
        Me.Chk_BnoisEno.TabIndex = 39
        Me.Chk_BnoisEno.Text = "12-Bill No. from Entry No"
        Me.Chk_BnoisEno.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.RBBillGenerationatCheckout)
        Me.GroupBox1.Controls.Add(Me.RBBillGenerationatCheckin)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 291)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(214, 62)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "13-Bill Number Generation"
        '
        'RBBillGenerationatCheckout
        '
        Me.RBBillGenerationatCheckout.Location = New System.Drawing.Point(6, 18)
        Me.RBBillGenerationatCheckout.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBBillGenerationatCheckout.Name = "RBBillGenerationatCheckout"
        Me.RBBillGenerationatCheckout.Size = New System.Drawing.Size(198, 17)
        Me.RBBillGenerationatCheckout.TabIndex = 1
        Me.RBBillGenerationatCheckout.TabStop = True
        Me.RBBillGenerationatCheckout.Text = "at the time of Check-Out"
        Me.RBBillGenerationatCheckout.UseVisualStyleBackColor = True
        '
        'RBBillGenerationatCheckin
        '
        Me.RBBillGenerationatCheckin.Location = New System.Drawing.Point(6, 37)
        Me.RBBillGenerationatCheckin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBBillGenerationatCheckin.Name = "RBBillGenerationatCheckin"
        Me.RBBillGenerationatCheckin.Size = New System.Drawing.Size(187, 17)
        Me.RBBillGenerationatCheckin.TabIndex = 0
        Me.RBBillGenerationatCheckin.TabStop = True
        Me.RBBillGenerationatCheckin.Text = "at the time of Check-In"
        Me.RBBillGenerationatCheckin.UseVisualStyleBackColor = True
        '
        'Chk_G_DisableSplDiscount
        '
        Me.Chk_G_DisableSplDiscount.AutoSize = True
        Me.Chk_G_DisableSplDiscount.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_DisableSplDiscount.Location = New System.Drawing.Point(10, 244)
        Me.Chk_G_DisableSplDiscount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_DisableSplDiscount.Name = "Chk_G_DisableSplDiscount"
        Me.Chk_G_DisableSplDiscount.Size = New System.Drawing.Size(212, 19)
        Me.Chk_G_DisableSplDiscount.TabIndex = 37
        Me.Chk_G_DisableSplDiscount.Text = "11-Disable Special Discount Field"
        Me.Chk_G_DisableSplDiscount.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(101, 169)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 15)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "SC Default Rate (%)"
        '
        'TB_SC
        '
        Me.TB_SC.DecLen = CType(2, Short)
        Me.TB_SC.Location = New System.Drawing.Point(219, 167)
        Me.TB_SC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TB_SC.MaxLength = 5
        Me.TB_SC.Name = "TB_SC"
        Me.TB_SC.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_SC.Onchanged = False
        Me.TB_SC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB_SC.Size = New System.Drawing.Size(54, 21)
        Me.TB_SC.TabIndex = 35
        Me.TB_SC.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Chk_AllowDiscount
        '
        Me.Chk_AllowDiscount.AutoSize = True
        Me.Chk_AllowDiscount.BackColor = System.Drawing.Color.Transparent
        Me.Chk_AllowDiscount.Location = New System.Drawing.Point(10, 74)
        Me.Chk_AllowDiscount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_AllowDiscount.Name = "Chk_AllowDiscount"
        Me.Chk_AllowDiscount.Size = New System.Drawing.Size(269, 19)
        Me.Chk_AllowDiscount.TabIndex = 10
        Me.Chk_AllowDiscount.Text = "3-Allow Discount Box at the time of Checking"
        Me.Chk_AllowDiscount.UseVisualStyleBackColor = False
        '
        'Chk_G_Guest_Card
        '
        Me.Chk_G_Guest_Card.AutoSize = True
        Me.Chk_G_Guest_Card.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_Guest_Card.Location = New System.Drawing.Point(10, 225)
        Me.Chk_G_Guest_Card.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_Guest_Card.Name = "Chk_G_Guest_Card"
        Me.Chk_G_Guest_Card.Size = New System.Drawing.Size(201, 19)
        Me.Chk_G_Guest_Card.TabIndex = 9
        Me.Chk_G_Guest_Card.Text = "10-Guest Card Printing Enabled"
        Me.Chk_G_Guest_Card.UseVisualStyleBackColor = False
        '
        'Chk_SCEnabled
        '
        Me.Chk_SCEnabled.AutoSize = True
        Me.Chk_SCEnabled.BackColor = System.Drawing.Color.Transparent
        Me.Chk_SCEnabled.Location = New System.Drawing.Point(10, 206)
        Me.Chk_SCEnabled.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_SCEnabled.Name = "Chk_SCEnabled"
        Me.Chk_SCEnabled.Size = New System.Drawing.Size(207, 19)
        Me.Chk_SCEnabled.TabIndex = 8
        Me.Chk_SCEnabled.Text = "9-Service Charges Field Enabled"
        Me.Chk_SCEnabled.UseVisualStyleBackColor = False
        '
        'Chk_LTInclusive
        '
        Me.Chk_LTInclusive.AutoSize = True
        Me.Chk_LTInclusive.BackColor = System.Drawing.Color.Transparent
        Me.Chk_LTInclusive.Location = New System.Drawing.Point(10, 186)
        Me.Chk_LTInclusive.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_LTInclusive.Name = "Chk_LTInclusive"
        Me.Chk_LTInclusive.Size = New System.Drawing.Size(219, 19)
        Me.Chk_LTInclusive.TabIndex = 7
        Me.Chk_LTInclusive.Text = "8-LT Include/Exclude Option enable"
        Me.Chk_LTInclusive.UseVisualStyleBackColor = False
        '
        'Chk_SC
        '
        Me.Chk_SC.AutoSize = True
        Me.Chk_SC.BackColor = System.Drawing.Color.Transparent
        Me.Chk_SC.Location = New System.Drawing.Point(10, 151)
        Me.Chk_SC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_SC.Name = "Chk_SC"
        Me.Chk_SC.Size = New System.Drawing.Size(208, 19)
        Me.Chk_SC.TabIndex = 6
        Me.Chk_SC.Text = "7-Service Charges default setting"
        Me.Chk_SC.UseVisualStyleBackColor = False
        '
        'Chk_Passport
        '
        Me.Chk_Passport.AutoSize = True
        Me.Chk_Passport.BackColor = System.Drawing.Color.Transparent
        Me.Chk_Passport.Location = New System.Drawing.Point(10, 131)
        Me.Chk_Passport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_Passport.Name = "Chk_Passport"
        Me.Chk_Passport.Size = New System.Drawing.Size(188, 19)
        Me.Chk_Passport.TabIndex = 5
        Me.Chk_Passport.Text = "6-Passport Details Mandatory"
        Me.Chk_Passport.UseVisualStyleBackColor = False
        '
        'Chk_Quick
        '
        Me.Chk_Quick.AutoSize = True
        Me.Chk_Quick.BackColor = System.Drawing.Color.Transparent
        Me.Chk_Quick.Location = New System.Drawing.Point(10, 112)
        Me.Chk_Quick.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_Quick.Name = "Chk_Quick"
        Me.Chk_Quick.Size = New System.Drawing.Size(162, 19)
        Me.Chk_Quick.TabIndex = 4
        Me.Chk_Quick.Text = "5-Enable Quick Check-In"
        Me.Chk_Quick.UseVisualStyleBackColor = False
        '
        'Chk_GuestDetails
        '
        Me.Chk_GuestDetails.AutoSize = True
        Me.Chk_GuestDetails.BackColor = System.Drawing.Color.Transparent
        Me.Chk_GuestDetails.Location = New System.Drawing.Point(10, 94)
        Me.Chk_GuestDetails.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_GuestDetails.Name = "Chk_GuestDetails"
        Me.Chk_GuestDetails.Size = New System.Drawing.Size(319, 19)
        Me.Chk_GuestDetails.TabIndex = 3
        Me.Chk_GuestDetails.Text = "4-Guests CO-Room Occupants details to be obtained"
        Me.Chk_GuestDetails.UseVisualStyleBackColor = False
        '
        'Chk_G_donChangeReservationRent
        '
        Me.Chk_G_donChangeReservationRent.AutoSize = True
        Me.Chk_G_donChangeReservationRent.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_donChangeReservationRent.Location = New System.Drawing.Point(10, 55)
        Me.Chk_G_donChangeReservationRent.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_donChangeReservationRent.Name = "Chk_G_donChangeReservationRent"
        Me.Chk_G_donChangeReservationRent.Size = New System.Drawing.Size(359, 19)
        Me.Chk_G_donChangeReservationRent.TabIndex = 2
        Me.Chk_G_donChangeReservationRent.Text = "2-Reserved Entry Rent Can not be modified at Check-In Time"
        Me.Chk_G_donChangeReservationRent.UseVisualStyleBackColor = False
        '
        'Chk_Auto_Rent
        '
        Me.Chk_Auto_Rent.AutoSize = True
        Me.Chk_Auto_Rent.BackColor = System.Drawing.Color.Transparent
        Me.Chk_Auto_Rent.Location = New System.Drawing.Point(10, 35)
        Me.Chk_Auto_Rent.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_Auto_Rent.Name = "Chk_Auto_Rent"
        Me.Chk_Auto_Rent.Size = New System.Drawing.Size(193, 19)
        Me.Chk_Auto_Rent.TabIndex = 1
        Me.Chk_Auto_Rent.Text = "1-Tariff Rent can not be Edited "
        Me.Chk_Auto_Rent.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Check-In Related"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(986, 496)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Miscellinous Items"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.CBShowRent)
        Me.Panel2.Controls.Add(Me.TB_G_RedAlert)
        Me.Panel2.Controls.Add(Me.CheckBox2)
        Me.Panel2.Controls.Add(Me.CBAutoEno)
        Me.Panel2.Controls.Add(Me.TBAdvanceName)
        Me.Panel2.Controls.Add(Me.Label94)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.Label81)
        Me.Panel2.Controls.Add(Me.Label80)
        Me.Panel2.Controls.Add(Me.TBNetWidth)
        Me.Panel2.Controls.Add(Me.TBNetHeight)
        Me.Panel2.Controls.Add(Me.Chk_G_BlockRooms)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.TBOCCWidth)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.TBOCCHeight)
        Me.Panel2.Controls.Add(Me.TBOCCCols)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.TextG_SecondHalfCutOffTime)
        Me.Panel2.Controls.Add(Me.TextG_FirstHalfCutOffTime)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.txt_Exbed)
        Me.Panel2.Controls.Add(Me.DC_ExBed)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.ComboG_FoodCoupon)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Controls.Add(Me.Chk24Hours)
        Me.Panel2.Controls.Add(Me.Check12Noon)
        Me.Panel2.Controls.Add(Me.Chk_Wings)
        Me.Panel2.Controls.Add(Me.Chk_ExpShow)
        Me.Panel2.Controls.Add(Me.Chk_AutoGuestSet)
        Me.Panel2.Controls.Add(Me.Chk_AutoGuestad)
        Me.Panel2.Controls.Add(Me.Chk_AllowCredit)
        Me.Panel2.Controls.Add(Me.Chk_G_LTonSC)
        Me.Panel2.Controls.Add(Me.Chk_MisENo)
        Me.Panel2.Controls.Add(Me.FreeLimit)
        Me.Panel2.Controls.Add(Me.Check_scforall)
        Me.Panel2.Controls.Add(Me.Chk_g_closeimmediate)
        Me.Panel2.Controls.Add(Me.chk_timestamp)
        Me.Panel2.Controls.Add(Me.Check1)
        Me.Panel2.Controls.Add(Me.Chk_OccNew)
        Me.Panel2.Controls.Add(Me.CHK_ShowAuto)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(980, 490)
        Me.Panel2.TabIndex = 4
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Wheat
        Me.GroupBox3.Controls.Add(Me.CBFullRent)
        Me.GroupBox3.Location = New System.Drawing.Point(697, 356)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(269, 39)
        Me.GroupBox3.TabIndex = 75
        Me.GroupBox3.TabStop = False
        '
        'CBFullRent
        '
        Me.CBFullRent.AutoSize = True
        Me.CBFullRent.Location = New System.Drawing.Point(64, 12)
        Me.CBFullRent.Name = "CBFullRent"
        Me.CBFullRent.Size = New System.Drawing.Size(174, 19)
        Me.CBFullRent.TabIndex = 0
        Me.CBFullRent.Text = "Pick Full Rent in Occ. Chart"
        Me.CBFullRent.UseVisualStyleBackColor = True
        '
        'CBShowRent
        '
        Me.CBShowRent.AutoSize = True
    End Sub

End Class
