Partial Class Frm_Settings
    Inherits System.Windows.Forms.Form

    'GHI CHÚ: nằm sai chỗ có thể làm chương trình sửa đổi phần lớn thủ tục bằng Windows Form Designer
    'Hãy sửa đổi nó bằng Windows Form Designer.  
    'Đừng chỉnh sửa nó trong trình biên tập thủ tục
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.CBShowRent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CBShowRent.Location = New System.Drawing.Point(711, 332)
        Me.CBShowRent.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBShowRent.Name = "CBShowRent"
        Me.CBShowRent.Size = New System.Drawing.Size(262, 19)
        Me.CBShowRent.TabIndex = 74
        Me.CBShowRent.Text = "27-Show Rent on Occupancy Chart Printout"
        Me.CBShowRent.UseVisualStyleBackColor = True
        '
        'TB_G_RedAlert
        '
        Me.TB_G_RedAlert.DecLen = CType(2, Short)
        Me.TB_G_RedAlert.Location = New System.Drawing.Point(829, 455)
        Me.TB_G_RedAlert.Name = "TB_G_RedAlert"
        Me.TB_G_RedAlert.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TB_G_RedAlert.Onchanged = False
        Me.TB_G_RedAlert.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TB_G_RedAlert.Size = New System.Drawing.Size(138, 21)
        Me.TB_G_RedAlert.TabIndex = 73
        Me.TB_G_RedAlert.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox2.Location = New System.Drawing.Point(619, 458)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(198, 19)
        Me.CheckBox2.TabIndex = 72
        Me.CheckBox2.Text = "26-Alert Amount for Guest Dues"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CBAutoEno
        '
        Me.CBAutoEno.AutoSize = True
        Me.CBAutoEno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CBAutoEno.Location = New System.Drawing.Point(467, 458)
        Me.CBAutoEno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBAutoEno.Name = "CBAutoEno"
        Me.CBAutoEno.Size = New System.Drawing.Size(146, 19)
        Me.CBAutoEno.TabIndex = 71
        Me.CBAutoEno.Text = "25-Auto Entry Number"
        Me.CBAutoEno.UseVisualStyleBackColor = True
        '
        'TBAdvanceName
        '
        Me.TBAdvanceName.DecLen = CType(0, Short)
        Me.TBAdvanceName.Location = New System.Drawing.Point(626, 430)
        Me.TBAdvanceName.MaxLength = 50
        Me.TBAdvanceName.Name = "TBAdvanceName"
        Me.TBAdvanceName.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TBAdvanceName.Onchanged = False
        Me.TBAdvanceName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdvanceName.Size = New System.Drawing.Size(192, 21)
        Me.TBAdvanceName.TabIndex = 70
        Me.TBAdvanceName.Text = "Advance Receipt"
        Me.TBAdvanceName.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label94.Location = New System.Drawing.Point(470, 434)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(159, 15)
        Me.Label94.TabIndex = 69
        Me.Label94.Text = "24-Advance Receipt Name  "
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.datetimepicker12Noon)
        Me.Panel8.Controls.Add(Me.Label83)
        Me.Panel8.Location = New System.Drawing.Point(761, 17)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(143, 63)
        Me.Panel8.TabIndex = 68
        '
        'datetimepicker12Noon
        '
        Me.datetimepicker12Noon.CustomFormat = "HH:mm tt"
        Me.datetimepicker12Noon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datetimepicker12Noon.Location = New System.Drawing.Point(6, 31)
        Me.datetimepicker12Noon.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.datetimepicker12Noon.Name = "datetimepicker12Noon"
        Me.datetimepicker12Noon.Size = New System.Drawing.Size(92, 21)
        Me.datetimepicker12Noon.TabIndex = 0
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(3, 12)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(125, 15)
        Me.Label83.TabIndex = 0
        Me.Label83.Text = "Default Check-In time"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(843, 254)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(42, 15)
        Me.Label81.TabIndex = 67
        Me.Label81.Text = "VB.net"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(789, 254)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(29, 15)
        Me.Label80.TabIndex = 66
        Me.Label80.Text = "VB6"
        '
        'TBNetWidth
        '
        Me.TBNetWidth.DecLen = CType(0, Short)
        Me.TBNetWidth.ForeColor = System.Drawing.Color.Blue
        Me.TBNetWidth.Location = New System.Drawing.Point(836, 294)
        Me.TBNetWidth.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBNetWidth.MaxLength = 4
        Me.TBNetWidth.Name = "TBNetWidth"
        Me.TBNetWidth.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TBNetWidth.Onchanged = False
        Me.TBNetWidth.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBNetWidth.Size = New System.Drawing.Size(49, 21)
        Me.TBNetWidth.TabIndex = 65
        Me.TBNetWidth.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBNetHeight
        '
        Me.TBNetHeight.DecLen = CType(0, Short)
        Me.TBNetHeight.ForeColor = System.Drawing.Color.Blue
        Me.TBNetHeight.Location = New System.Drawing.Point(836, 272)
        Me.TBNetHeight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBNetHeight.MaxLength = 4
        Me.TBNetHeight.Name = "TBNetHeight"
        Me.TBNetHeight.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TBNetHeight.Onchanged = False
        Me.TBNetHeight.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBNetHeight.Size = New System.Drawing.Size(49, 21)
        Me.TBNetHeight.TabIndex = 64
        Me.TBNetHeight.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Chk_G_BlockRooms
        '
        Me.Chk_G_BlockRooms.AutoSize = True
        Me.Chk_G_BlockRooms.ForeColor = System.Drawing.Color.Blue
        Me.Chk_G_BlockRooms.Location = New System.Drawing.Point(467, 404)
        Me.Chk_G_BlockRooms.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_BlockRooms.Name = "Chk_G_BlockRooms"
        Me.Chk_G_BlockRooms.Size = New System.Drawing.Size(265, 19)
        Me.Chk_G_BlockRooms.TabIndex = 63
        Me.Chk_G_BlockRooms.Text = "23-Reservation-RoomBlocking Compulsory"
        Me.Chk_G_BlockRooms.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.TEXTCOT)
        Me.GroupBox2.Controls.Add(Me.TextCIT)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(467, 332)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(203, 64)
        Me.GroupBox2.TabIndex = 62
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "22-Grace Time Setting"
        '
        'TEXTCOT
        '
        Me.TEXTCOT.DecLen = CType(0, Short)
        Me.TEXTCOT.Location = New System.Drawing.Point(130, 38)
        Me.TEXTCOT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TEXTCOT.MaxLength = 3
        Me.TEXTCOT.Name = "TEXTCOT"
        Me.TEXTCOT.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TEXTCOT.Onchanged = False
        Me.TEXTCOT.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TEXTCOT.Size = New System.Drawing.Size(49, 21)
        Me.TEXTCOT.TabIndex = 48
        Me.TEXTCOT.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TextCIT
        '
        Me.TextCIT.DecLen = CType(0, Short)
        Me.TextCIT.Location = New System.Drawing.Point(130, 15)
        Me.TextCIT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextCIT.MaxLength = 3
        Me.TextCIT.Name = "TextCIT"
        Me.TextCIT.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TextCIT.Onchanged = False
        Me.TextCIT.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TextCIT.Size = New System.Drawing.Size(49, 21)
        Me.TextCIT.TabIndex = 47
        Me.TextCIT.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 15)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Check-Out Time"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 15)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Check-In Time"
        '
        'TBOCCWidth
        '
        Me.TBOCCWidth.DecLen = CType(0, Short)
        Me.TBOCCWidth.ForeColor = System.Drawing.Color.Blue
        Me.TBOCCWidth.Location = New System.Drawing.Point(771, 294)
        Me.TBOCCWidth.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBOCCWidth.MaxLength = 4
        Me.TBOCCWidth.Name = "TBOCCWidth"
        Me.TBOCCWidth.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TBOCCWidth.Onchanged = False
        Me.TBOCCWidth.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBOCCWidth.Size = New System.Drawing.Size(49, 21)
        Me.TBOCCWidth.TabIndex = 61
        Me.TBOCCWidth.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(708, 298)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(61, 15)
        Me.Label22.TabIndex = 60
        Me.Label22.Text = "Box Width"
        '
        'TBOCCHeight
        '
        Me.TBOCCHeight.DecLen = CType(0, Short)
        Me.TBOCCHeight.ForeColor = System.Drawing.Color.Blue
        Me.TBOCCHeight.Location = New System.Drawing.Point(771, 272)
        Me.TBOCCHeight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBOCCHeight.MaxLength = 4
        Me.TBOCCHeight.Name = "TBOCCHeight"
        Me.TBOCCHeight.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TBOCCHeight.Onchanged = False
        Me.TBOCCHeight.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBOCCHeight.Size = New System.Drawing.Size(49, 21)
        Me.TBOCCHeight.TabIndex = 59
        Me.TBOCCHeight.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBOCCCols
        '
        Me.TBOCCCols.DecLen = CType(0, Short)
        Me.TBOCCCols.ForeColor = System.Drawing.Color.Blue
        Me.TBOCCCols.Location = New System.Drawing.Point(610, 291)
        Me.TBOCCCols.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBOCCCols.MaxLength = 3
        Me.TBOCCCols.Name = "TBOCCCols"
        Me.TBOCCCols.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBOCCCols.Onchanged = False
        Me.TBOCCCols.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBOCCCols.Size = New System.Drawing.Size(49, 21)
        Me.TBOCCCols.TabIndex = 58
        Me.TBOCCCols.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(702, 275)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 15)
        Me.Label20.TabIndex = 57
        Me.Label20.Text = "Box Height"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(475, 294)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(133, 15)
        Me.Label21.TabIndex = 56
        Me.Label21.Text = "No. of Columns (Min.5)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(475, 259)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(210, 15)
        Me.Label19.TabIndex = 55
        Me.Label19.Text = "21-Occupancy Chart Display Settings"
        '
        'TextG_SecondHalfCutOffTime
        '
        Me.TextG_SecondHalfCutOffTime.DecLen = CType(0, Short)
        Me.TextG_SecondHalfCutOffTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextG_SecondHalfCutOffTime.Location = New System.Drawing.Point(771, 232)
        Me.TextG_SecondHalfCutOffTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextG_SecondHalfCutOffTime.MaxLength = 3
        Me.TextG_SecondHalfCutOffTime.Name = "TextG_SecondHalfCutOffTime"
        Me.TextG_SecondHalfCutOffTime.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TextG_SecondHalfCutOffTime.Onchanged = False
        Me.TextG_SecondHalfCutOffTime.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TextG_SecondHalfCutOffTime.Size = New System.Drawing.Size(49, 21)
        Me.TextG_SecondHalfCutOffTime.TabIndex = 54
        Me.TextG_SecondHalfCutOffTime.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TextG_FirstHalfCutOffTime
        '
        Me.TextG_FirstHalfCutOffTime.DecLen = CType(0, Short)
        Me.TextG_FirstHalfCutOffTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextG_FirstHalfCutOffTime.Location = New System.Drawing.Point(530, 232)
        Me.TextG_FirstHalfCutOffTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextG_FirstHalfCutOffTime.MaxLength = 3
        Me.TextG_FirstHalfCutOffTime.Name = "TextG_FirstHalfCutOffTime"
        Me.TextG_FirstHalfCutOffTime.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TextG_FirstHalfCutOffTime.Onchanged = False
        Me.TextG_FirstHalfCutOffTime.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TextG_FirstHalfCutOffTime.Size = New System.Drawing.Size(49, 21)
        Me.TextG_FirstHalfCutOffTime.TabIndex = 53
        Me.TextG_FirstHalfCutOffTime.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(694, 235)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 15)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Second Half"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(475, 235)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 15)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "First Half"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(475, 215)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(322, 15)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "20-Cut-Off Time (in Minutes) for Half-Day Rent Calculation"
        '
        'txt_Exbed
        '
        Me.txt_Exbed.DecLen = CType(0, Short)
        Me.txt_Exbed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_Exbed.Location = New System.Drawing.Point(698, 185)
        Me.txt_Exbed.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt_Exbed.MaxLength = 50
        Me.txt_Exbed.Name = "txt_Exbed"
        Me.txt_Exbed.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.txt_Exbed.Onchanged = False
        Me.txt_Exbed.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.txt_Exbed.Size = New System.Drawing.Size(187, 21)
        Me.txt_Exbed.TabIndex = 49
        Me.txt_Exbed.Text = "Extra Bed Charges"
        Me.txt_Exbed.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'DC_ExBed
        '
        Me.DC_ExBed.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.DC_ExBed.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.DC_ExBed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DC_ExBed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DC_ExBed.FormattingEnabled = True
        Me.DC_ExBed.Items.AddRange(New Object() {"Food-Time-Wise Printing", "One Stroke Printing of All"})
        Me.DC_ExBed.Location = New System.Drawing.Point(698, 162)
        Me.DC_ExBed.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DC_ExBed.Name = "DC_ExBed"
        Me.DC_ExBed.Size = New System.Drawing.Size(193, 23)
        Me.DC_ExBed.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(475, 190)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(182, 15)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "19-Extra Bed Charges Narration"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(475, 170)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(163, 15)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "18-Extra Bed Charges Outlet"
        '
        'ComboG_FoodCoupon
        '
        Me.ComboG_FoodCoupon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboG_FoodCoupon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboG_FoodCoupon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboG_FoodCoupon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboG_FoodCoupon.FormattingEnabled = True
        Me.ComboG_FoodCoupon.Items.AddRange(New Object() {"Food-Time-Wise Printing", "One Stroke Printing of All"})
        Me.ComboG_FoodCoupon.Location = New System.Drawing.Point(698, 142)
        Me.ComboG_FoodCoupon.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboG_FoodCoupon.Name = "ComboG_FoodCoupon"
        Me.ComboG_FoodCoupon.Size = New System.Drawing.Size(193, 23)
        Me.ComboG_FoodCoupon.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(475, 145)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(216, 15)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "17-Free Food Coupon Printing Method"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.Text24End)
        Me.GroupBox5.Controls.Add(Me.Text24Start)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(635, 87)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(255, 54)
        Me.GroupBox5.TabIndex = 19
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "24 Hr. Auto-Select Timing in Minutes"
        Me.GroupBox5.Visible = False
        '
        'Text24End
        '
        Me.Text24End.DecLen = CType(0, Short)
        Me.Text24End.Location = New System.Drawing.Point(188, 20)
        Me.Text24End.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Text24End.MaxLength = 3
        Me.Text24End.Name = "Text24End"
        Me.Text24End.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.Text24End.Onchanged = False
        Me.Text24End.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Text24End.Size = New System.Drawing.Size(49, 21)
        Me.Text24End.TabIndex = 49
        Me.Text24End.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Text24Start
        '
        Me.Text24Start.DecLen = CType(0, Short)
        Me.Text24Start.Location = New System.Drawing.Point(71, 21)
        Me.Text24Start.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Text24Start.MaxLength = 3
        Me.Text24Start.Name = "Text24Start"
        Me.Text24Start.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.Text24Start.Onchanged = False
        Me.Text24Start.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Text24Start.Size = New System.Drawing.Size(49, 21)
        Me.Text24Start.TabIndex = 48
        Me.Text24Start.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(123, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 15)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "End Time"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Start Time"
        '
        'Chk24Hours
        '
        Me.Chk24Hours.AutoSize = True
        Me.Chk24Hours.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Chk24Hours.Location = New System.Drawing.Point(475, 68)
        Me.Chk24Hours.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk24Hours.Name = "Chk24Hours"
        Me.Chk24Hours.Size = New System.Drawing.Size(230, 19)
        Me.Chk24Hours.TabIndex = 17
        Me.Chk24Hours.Text = "16-24 Hours Checkout Auto Selection"
        Me.Chk24Hours.UseVisualStyleBackColor = True
        '
        'Check12Noon
        '
        Me.Check12Noon.AutoSize = True
        Me.Check12Noon.ForeColor = System.Drawing.Color.Blue
        Me.Check12Noon.Location = New System.Drawing.Point(475, 34)
        Me.Check12Noon.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Check12Noon.Name = "Check12Noon"
        Me.Check12Noon.Size = New System.Drawing.Size(275, 19)
        Me.Check12Noon.TabIndex = 16
        Me.Check12Noon.Text = "15-Check-Out Time Different from 12:00 noon"
        Me.Check12Noon.UseVisualStyleBackColor = True
        '
        'Chk_Wings
        '
        Me.Chk_Wings.AutoSize = True
        Me.Chk_Wings.ForeColor = System.Drawing.Color.Blue
        Me.Chk_Wings.Location = New System.Drawing.Point(17, 281)
        Me.Chk_Wings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_Wings.Name = "Chk_Wings"
        Me.Chk_Wings.Size = New System.Drawing.Size(225, 19)
        Me.Chk_Wings.TabIndex = 15
        Me.Chk_Wings.Text = "14-Indicate Room Wings in the chart"
        Me.Chk_Wings.UseVisualStyleBackColor = True
        '
        'Chk_ExpShow
        '
        Me.Chk_ExpShow.AutoSize = True
        Me.Chk_ExpShow.ForeColor = System.Drawing.Color.Blue
        Me.Chk_ExpShow.Location = New System.Drawing.Point(17, 262)
        Me.Chk_ExpShow.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_ExpShow.Name = "Chk_ExpShow"
        Me.Chk_ExpShow.Size = New System.Drawing.Size(257, 19)
        Me.Chk_ExpShow.TabIndex = 14
        Me.Chk_ExpShow.Text = "13-Display Check-Out Due Rooms in Gray"
        Me.Chk_ExpShow.UseVisualStyleBackColor = True
        '
        'Chk_AutoGuestSet
        '
        Me.Chk_AutoGuestSet.AutoSize = True
        Me.Chk_AutoGuestSet.ForeColor = System.Drawing.Color.Blue
        Me.Chk_AutoGuestSet.Location = New System.Drawing.Point(17, 244)
        Me.Chk_AutoGuestSet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_AutoGuestSet.Name = "Chk_AutoGuestSet"
        Me.Chk_AutoGuestSet.Size = New System.Drawing.Size(217, 19)
        Me.Chk_AutoGuestSet.TabIndex = 13
        Me.Chk_AutoGuestSet.Text = "12-Auto update Guet's Rate Setting"
        Me.Chk_AutoGuestSet.UseVisualStyleBackColor = True
        '
        'Chk_AutoGuestad
        '
        Me.Chk_AutoGuestad.AutoSize = True
        Me.Chk_AutoGuestad.ForeColor = System.Drawing.Color.Blue
        Me.Chk_AutoGuestad.Location = New System.Drawing.Point(17, 224)
        Me.Chk_AutoGuestad.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_AutoGuestad.Name = "Chk_AutoGuestad"
        Me.Chk_AutoGuestad.Size = New System.Drawing.Size(185, 19)
        Me.Chk_AutoGuestad.TabIndex = 12
        Me.Chk_AutoGuestad.Text = "11-Auto update Guest Archive"
        Me.Chk_AutoGuestad.UseVisualStyleBackColor = True
        '
        'Chk_AllowCredit
        '
        Me.Chk_AllowCredit.AutoSize = True
        Me.Chk_AllowCredit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Chk_AllowCredit.Location = New System.Drawing.Point(17, 205)
        Me.Chk_AllowCredit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_AllowCredit.Name = "Chk_AllowCredit"
        Me.Chk_AllowCredit.Size = New System.Drawing.Size(378, 19)
        Me.Chk_AllowCredit.TabIndex = 11
        Me.Chk_AllowCredit.Text = "10-Disable GL Checkout Control (Allow GL mode for all Debtors)"
        Me.Chk_AllowCredit.UseVisualStyleBackColor = True
        '
        'Chk_G_LTonSC
        '
        Me.Chk_G_LTonSC.AutoSize = True
        Me.Chk_G_LTonSC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Chk_G_LTonSC.Location = New System.Drawing.Point(17, 186)
        Me.Chk_G_LTonSC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_LTonSC.Name = "Chk_G_LTonSC"
        Me.Chk_G_LTonSC.Size = New System.Drawing.Size(188, 19)
        Me.Chk_G_LTonSC.TabIndex = 10
        Me.Chk_G_LTonSC.Text = "9-LT on Service Charges also"
        Me.Chk_G_LTonSC.UseVisualStyleBackColor = True
        '
        'Chk_MisENo
        '
        Me.Chk_MisENo.AutoSize = True
        Me.Chk_MisENo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Chk_MisENo.Location = New System.Drawing.Point(17, 168)
        Me.Chk_MisENo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_MisENo.Name = "Chk_MisENo"
        Me.Chk_MisENo.Size = New System.Drawing.Size(122, 19)
        Me.Chk_MisENo.TabIndex = 9
        Me.Chk_MisENo.Text = "8-Entry No. in MIS"
        Me.Chk_MisENo.UseVisualStyleBackColor = True
        '
        'FreeLimit
        '
        Me.FreeLimit.AutoSize = True
        Me.FreeLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FreeLimit.Location = New System.Drawing.Point(17, 148)
        Me.FreeLimit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.FreeLimit.Name = "FreeLimit"
        Me.FreeLimit.Size = New System.Drawing.Size(217, 19)
        Me.FreeLimit.TabIndex = 8
        Me.FreeLimit.Text = "7-Enable Free Food Limit Concept "
        Me.FreeLimit.UseVisualStyleBackColor = True
        '
        'Check_scforall
        '
        Me.Check_scforall.AutoSize = True
        Me.Check_scforall.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Check_scforall.Location = New System.Drawing.Point(17, 129)
        Me.Check_scforall.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Check_scforall.Name = "Check_scforall"
        Me.Check_scforall.Size = New System.Drawing.Size(219, 19)
        Me.Check_scforall.TabIndex = 7
        Me.Check_scforall.Text = "6-SC on all services along with rent"
        Me.Check_scforall.UseVisualStyleBackColor = True
        '
        'Chk_g_closeimmediate
        '
        Me.Chk_g_closeimmediate.AutoSize = True
        Me.Chk_g_closeimmediate.ForeColor = System.Drawing.Color.Teal
        Me.Chk_g_closeimmediate.Location = New System.Drawing.Point(17, 110)
        Me.Chk_g_closeimmediate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_g_closeimmediate.Name = "Chk_g_closeimmediate"
        Me.Chk_g_closeimmediate.Size = New System.Drawing.Size(226, 19)
        Me.Chk_g_closeimmediate.TabIndex = 6
        Me.Chk_g_closeimmediate.Text = "5-Close the KOT on finalising the bill"
        Me.Chk_g_closeimmediate.UseVisualStyleBackColor = True
        '
        'chk_timestamp
        '
        Me.chk_timestamp.AutoSize = True
        Me.chk_timestamp.ForeColor = System.Drawing.Color.Teal
        Me.chk_timestamp.Location = New System.Drawing.Point(17, 91)
        Me.chk_timestamp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chk_timestamp.Name = "chk_timestamp"
        Me.chk_timestamp.Size = New System.Drawing.Size(223, 19)
        Me.chk_timestamp.TabIndex = 5
        Me.chk_timestamp.Text = "4-No Timestamp in Restaurant Bills"
        Me.chk_timestamp.UseVisualStyleBackColor = True
        '
        'Check1
        '
        Me.Check1.AutoSize = True
        Me.Check1.ForeColor = System.Drawing.Color.Teal
        Me.Check1.Location = New System.Drawing.Point(17, 71)
        Me.Check1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(187, 19)
        Me.Check1.TabIndex = 4
        Me.Check1.Text = "3-Charting Manually 2 (Show)"
        Me.Check1.UseVisualStyleBackColor = True
        '
        'Chk_OccNew
        '
        Me.Chk_OccNew.AutoSize = True
        Me.Chk_OccNew.ForeColor = System.Drawing.Color.Teal
        Me.Chk_OccNew.Location = New System.Drawing.Point(17, 52)
        Me.Chk_OccNew.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_OccNew.Name = "Chk_OccNew"
        Me.Chk_OccNew.Size = New System.Drawing.Size(135, 19)
        Me.Chk_OccNew.TabIndex = 3
        Me.Chk_OccNew.Text = "2-Charting Manually"
        Me.Chk_OccNew.UseVisualStyleBackColor = True
        '
        'CHK_ShowAuto
        '
        Me.CHK_ShowAuto.AutoSize = True
        Me.CHK_ShowAuto.ForeColor = System.Drawing.Color.Teal
        Me.CHK_ShowAuto.Location = New System.Drawing.Point(17, 34)
        Me.CHK_ShowAuto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CHK_ShowAuto.Name = "CHK_ShowAuto"
        Me.CHK_ShowAuto.Size = New System.Drawing.Size(257, 19)
        Me.CHK_ShowAuto.TabIndex = 2
        Me.CHK_ShowAuto.Text = "1-Show AutoBills in Service Bills Summary"
        Me.CHK_ShowAuto.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Miscellineous"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(986, 496)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Checkout Related"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightPink
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.CHK_BillConsolidationSplit)
        Me.Panel3.Controls.Add(Me.Chk_prinolor)
        Me.Panel3.Controls.Add(Me.CB_G_Advance_With_Chkin)
        Me.Panel3.Controls.Add(Me.TBGSTPaidBills)
        Me.Panel3.Controls.Add(Me.CB_NewBillFormat3)
        Me.Panel3.Controls.Add(Me.Label101)
        Me.Panel3.Controls.Add(Me.CB_G_GSTBILLFormat)
        Me.Panel3.Controls.Add(Me.GroupBoxNEWFormat3)
        Me.Panel3.Controls.Add(Me.CBExbedSplit)
        Me.Panel3.Controls.Add(Me.CB_BillFormat)
        Me.Panel3.Controls.Add(Me.CBShowPhotoonBills)
        Me.Panel3.Controls.Add(Me.LabelCOName)
        Me.Panel3.Controls.Add(Me.CheckBoxItalics)
        Me.Panel3.Controls.Add(Me.CheckBoxBold)
        Me.Panel3.Controls.Add(Me.ButtonChangeColor)
        Me.Panel3.Controls.Add(Me.LabelFBFColor)
        Me.Panel3.Controls.Add(Me.Label92)
        Me.Panel3.Controls.Add(Me.ButtonChange)
        Me.Panel3.Controls.Add(Me.LabelFBFSize)
        Me.Panel3.Controls.Add(Me.LabelFBFName)
        Me.Panel3.Controls.Add(Me.Label89)
        Me.Panel3.Controls.Add(Me.Label88)
        Me.Panel3.Controls.Add(Me.Label87)
        Me.Panel3.Controls.Add(Me.TBBillPreFix)
        Me.Panel3.Controls.Add(Me.Label82)
        Me.Panel3.Controls.Add(Me.CHK_GuestSignature)
        Me.Panel3.Controls.Add(Me.CHK_G_ProformaTitle)
        Me.Panel3.Controls.Add(Me.ComboBox_G_12_14)
        Me.Panel3.Controls.Add(Me.CB_G_12_24)
        Me.Panel3.Controls.Add(Me.Chk_G_Early)
        Me.Panel3.Controls.Add(Me.GroupBox7)
        Me.Panel3.Controls.Add(Me.Chk_SupressRoomTypesInBills)
        Me.Panel3.Controls.Add(Me.ComboBoxItems)
        Me.Panel3.Controls.Add(Me.ComboBoxOutlets)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.TBFoodBill)
        Me.Panel3.Controls.Add(Me.TbCashier)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.GroupBox6)
        Me.Panel3.Controls.Add(Me.Chk_G_ScNettRent)
        Me.Panel3.Controls.Add(Me.Chk_AutoSplDisc)
        Me.Panel3.Controls.Add(Me.exbed)
        Me.Panel3.Controls.Add(Me.CHK_SC_AfterDISC)
        Me.Panel3.Controls.Add(Me.Chk_Disc_LTRULES)
        Me.Panel3.Controls.Add(Me.CHK_SC_LTRules)
        Me.Panel3.Controls.Add(Me.Chk_G_Footer2)
        Me.Panel3.Controls.Add(Me.Chk_ConRent)
        Me.Panel3.Controls.Add(Me.Chk_HalfDayPermit)
        Me.Panel3.Controls.Add(Me.Chk_Logo)
        Me.Panel3.Controls.Add(Me.Chk_Backcolor)
        Me.Panel3.Controls.Add(Me.Chk_ShRooms)
        Me.Panel3.Controls.Add(Me.Chk_LetterHead)
        Me.Panel3.Controls.Add(Me.Chk_Preprintedfinal)
        Me.Panel3.Controls.Add(Me.Chk_NewModelBill)
        Me.Panel3.Controls.Add(Me.Chk_Billconsolidation)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(980, 490)
        Me.Panel3.TabIndex = 5
        '
        'Chk_prinolor
        '
        Me.Chk_prinolor.AutoSize = True
        Me.Chk_prinolor.Location = New System.Drawing.Point(436, 464)
        Me.Chk_prinolor.Name = "Chk_prinolor"
        Me.Chk_prinolor.Size = New System.Drawing.Size(164, 19)
        Me.Chk_prinolor.TabIndex = 91
        Me.Chk_prinolor.Text = "31. Bill Setting for Torviza"
        Me.Chk_prinolor.UseVisualStyleBackColor = True
        '
        'CB_G_Advance_With_Chkin
        '
        Me.CB_G_Advance_With_Chkin.AutoSize = True
        Me.CB_G_Advance_With_Chkin.BackColor = System.Drawing.Color.Transparent
        Me.CB_G_Advance_With_Chkin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_G_Advance_With_Chkin.Location = New System.Drawing.Point(15, 440)
        Me.CB_G_Advance_With_Chkin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CB_G_Advance_With_Chkin.Name = "CB_G_Advance_With_Chkin"
        Me.CB_G_Advance_With_Chkin.Size = New System.Drawing.Size(228, 19)
        Me.CB_G_Advance_With_Chkin.TabIndex = 90
        Me.CB_G_Advance_With_Chkin.Text = "20 A. Receive Advance Wtih Check In "
        Me.CB_G_Advance_With_Chkin.UseVisualStyleBackColor = False
        '
        'TBGSTPaidBills
        '
        Me.TBGSTPaidBills.DecLen = CType(0, Short)
        Me.TBGSTPaidBills.Location = New System.Drawing.Point(453, 428)
        Me.TBGSTPaidBills.MaxLength = 50
        Me.TBGSTPaidBills.Name = "TBGSTPaidBills"
        Me.TBGSTPaidBills.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TBGSTPaidBills.Onchanged = False
        Me.TBGSTPaidBills.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTPaidBills.Size = New System.Drawing.Size(251, 21)
        Me.TBGSTPaidBills.TabIndex = 89
        Me.TBGSTPaidBills.TextCase = JalroDex.TBNUmber.TextCase1.Words
        '
        'CB_NewBillFormat3
        '
        Me.CB_NewBillFormat3.AutoSize = True
        Me.CB_NewBillFormat3.BackColor = System.Drawing.Color.Transparent
        Me.CB_NewBillFormat3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_NewBillFormat3.Location = New System.Drawing.Point(434, 357)
        Me.CB_NewBillFormat3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CB_NewBillFormat3.Name = "CB_NewBillFormat3"
        Me.CB_NewBillFormat3.Size = New System.Drawing.Size(236, 19)
        Me.CB_NewBillFormat3.TabIndex = 83
        Me.CB_NewBillFormat3.Text = "28 (a). New Bill Format (Consolidated)"
        Me.CB_NewBillFormat3.UseVisualStyleBackColor = False
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(430, 410)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(185, 15)
        Me.Label101.TabIndex = 88
        Me.Label101.Text = "30. GST Paid Bills Title in the Bill"
        '
        'CB_G_GSTBILLFormat
        '
        Me.CB_G_GSTBILLFormat.AutoSize = True
        Me.CB_G_GSTBILLFormat.BackColor = System.Drawing.Color.Transparent
        Me.CB_G_GSTBILLFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_G_GSTBILLFormat.Location = New System.Drawing.Point(434, 384)
        Me.CB_G_GSTBILLFormat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CB_G_GSTBILLFormat.Name = "CB_G_GSTBILLFormat"
        Me.CB_G_GSTBILLFormat.Size = New System.Drawing.Size(135, 19)
        Me.CB_G_GSTBILLFormat.TabIndex = 87
        Me.CB_G_GSTBILLFormat.Text = "29 . GST Bill Format"
        Me.CB_G_GSTBILLFormat.UseVisualStyleBackColor = False
        '
        'GroupBoxNEWFormat3
        '
        Me.GroupBoxNEWFormat3.Controls.Add(Me.LabelPaperSize)
        Me.GroupBoxNEWFormat3.Controls.Add(Me.TBPaperHeight)
        Me.GroupBoxNEWFormat3.Location = New System.Drawing.Point(572, 322)
        Me.GroupBoxNEWFormat3.Name = "GroupBoxNEWFormat3"
        Me.GroupBoxNEWFormat3.Size = New System.Drawing.Size(151, 32)
        Me.GroupBoxNEWFormat3.TabIndex = 86
        Me.GroupBoxNEWFormat3.TabStop = False
        Me.GroupBoxNEWFormat3.Visible = False
        '
        'LabelPaperSize
        '
        Me.LabelPaperSize.AutoSize = True
        Me.LabelPaperSize.Location = New System.Drawing.Point(5, 11)
        Me.LabelPaperSize.Name = "LabelPaperSize"
        Me.LabelPaperSize.Size = New System.Drawing.Size(72, 15)
        Me.LabelPaperSize.TabIndex = 85
        Me.LabelPaperSize.Text = "Paper Hight"
        '
        'TBPaperHeight
        '
        Me.TBPaperHeight.DecLen = CType(0, Short)
        Me.TBPaperHeight.Location = New System.Drawing.Point(80, 8)
        Me.TBPaperHeight.MaxLength = 4
        Me.TBPaperHeight.Name = "TBPaperHeight"
        Me.TBPaperHeight.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBPaperHeight.Onchanged = False
        Me.TBPaperHeight.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPaperHeight.Size = New System.Drawing.Size(55, 21)
        Me.TBPaperHeight.TabIndex = 84
        Me.TBPaperHeight.Text = "700"
        Me.TBPaperHeight.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'CBExbedSplit
        '
        Me.CBExbedSplit.AutoSize = True
        Me.CBExbedSplit.BackColor = System.Drawing.Color.Cyan
        Me.CBExbedSplit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBExbedSplit.Location = New System.Drawing.Point(321, 313)
        Me.CBExbedSplit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBExbedSplit.Name = "CBExbedSplit"
        Me.CBExbedSplit.Size = New System.Drawing.Size(59, 19)
        Me.CBExbedSplit.TabIndex = 82
        Me.CBExbedSplit.Text = "SPLIT"
        Me.ToolTip1.SetToolTip(Me.CBExbedSplit, "Select your option for Auto Charging to bein Split Bill or Main Bill")
        Me.CBExbedSplit.UseVisualStyleBackColor = False
        Me.CBExbedSplit.Visible = False
        '
        'CB_BillFormat
        '
        Me.CB_BillFormat.AutoSize = True
        Me.CB_BillFormat.BackColor = System.Drawing.Color.Transparent
        Me.CB_BillFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_BillFormat.Location = New System.Drawing.Point(433, 331)
        Me.CB_BillFormat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CB_BillFormat.Name = "CB_BillFormat"
        Me.CB_BillFormat.Size = New System.Drawing.Size(133, 19)
        Me.CB_BillFormat.TabIndex = 81
        Me.CB_BillFormat.Text = "28. New Bill Format"
        Me.CB_BillFormat.UseVisualStyleBackColor = False
        '
        'CBShowPhotoonBills
        '
        Me.CBShowPhotoonBills.AutoSize = True
        Me.CBShowPhotoonBills.BackColor = System.Drawing.Color.Transparent
        Me.CBShowPhotoonBills.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBShowPhotoonBills.Location = New System.Drawing.Point(433, 304)
        Me.CBShowPhotoonBills.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBShowPhotoonBills.Name = "CBShowPhotoonBills"
        Me.CBShowPhotoonBills.Size = New System.Drawing.Size(161, 19)
        Me.CBShowPhotoonBills.TabIndex = 80
        Me.CBShowPhotoonBills.Text = "27. Show  Photo On Bills"
        Me.CBShowPhotoonBills.UseVisualStyleBackColor = False
        '
        'LabelCOName
        '
        Me.LabelCOName.AutoSize = True
        Me.LabelCOName.Location = New System.Drawing.Point(710, 242)
        Me.LabelCOName.Name = "LabelCOName"
        Me.LabelCOName.Size = New System.Drawing.Size(68, 15)
        Me.LabelCOName.TabIndex = 79
        Me.LabelCOName.Text = "Font Name"
        '
        'CheckBoxItalics
        '
        Me.CheckBoxItalics.AutoSize = True
        Me.CheckBoxItalics.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxItalics.Location = New System.Drawing.Point(808, 322)
        Me.CheckBoxItalics.Name = "CheckBoxItalics"
        Me.CheckBoxItalics.Size = New System.Drawing.Size(58, 19)
        Me.CheckBoxItalics.TabIndex = 78
        Me.CheckBoxItalics.Text = "Italics"
        Me.CheckBoxItalics.UseVisualStyleBackColor = True
        '
        'CheckBoxBold
        '
        Me.CheckBoxBold.AutoSize = True
        Me.CheckBoxBold.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxBold.Location = New System.Drawing.Point(808, 298)
        Me.CheckBoxBold.Name = "CheckBoxBold"
        Me.CheckBoxBold.Size = New System.Drawing.Size(51, 19)
        Me.CheckBoxBold.TabIndex = 77
        Me.CheckBoxBold.Text = "Bold"
        Me.CheckBoxBold.UseVisualStyleBackColor = True
        '
        'ButtonChangeColor
        '
        Me.ButtonChangeColor.Location = New System.Drawing.Point(899, 359)
        Me.ButtonChangeColor.Name = "ButtonChangeColor"
        Me.ButtonChangeColor.Size = New System.Drawing.Size(68, 31)
        Me.ButtonChangeColor.TabIndex = 76
        Me.ButtonChangeColor.Text = "Change"
        Me.ButtonChangeColor.UseVisualStyleBackColor = True
        '
        'LabelFBFColor
        '
        Me.LabelFBFColor.AutoSize = True
        Me.LabelFBFColor.Location = New System.Drawing.Point(807, 367)
        Me.LabelFBFColor.Name = "LabelFBFColor"
        Me.LabelFBFColor.Size = New System.Drawing.Size(52, 15)
        Me.LabelFBFColor.TabIndex = 75
        Me.LabelFBFColor.Text = "Label91"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(707, 367)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(64, 15)
        Me.Label92.TabIndex = 74
        Me.Label92.Text = "Font Color"
        '
        'ButtonChange
        '
        Me.ButtonChange.Location = New System.Drawing.Point(899, 315)
        Me.ButtonChange.Name = "ButtonChange"
        Me.ButtonChange.Size = New System.Drawing.Size(68, 31)
        Me.ButtonChange.TabIndex = 71
        Me.ButtonChange.Text = "Change"
        Me.ButtonChange.UseVisualStyleBackColor = True
        '
        'LabelFBFSize
        '
        Me.LabelFBFSize.AutoSize = True
        Me.LabelFBFSize.Location = New System.Drawing.Point(807, 280)
        Me.LabelFBFSize.Name = "LabelFBFSize"
        Me.LabelFBFSize.Size = New System.Drawing.Size(52, 15)
        Me.LabelFBFSize.TabIndex = 69
        Me.LabelFBFSize.Text = "Label92"
        '
        'LabelFBFName
        '
        Me.LabelFBFName.AutoSize = True
        Me.LabelFBFName.Location = New System.Drawing.Point(807, 261)
        Me.LabelFBFName.Name = "LabelFBFName"
        Me.LabelFBFName.Size = New System.Drawing.Size(52, 15)
        Me.LabelFBFName.TabIndex = 68
        Me.LabelFBFName.Text = "Label91"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(710, 280)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(57, 15)
        Me.Label89.TabIndex = 66
        Me.Label89.Text = "Font Size"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(710, 261)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(68, 15)
        Me.Label88.TabIndex = 65
        Me.Label88.Text = "Font Name"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(710, 220)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(103, 15)
        Me.Label87.TabIndex = 64
        Me.Label87.Text = "Final Bill Settings"
        '
        'TBBillPreFix
        '
        Me.TBBillPreFix.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TBBillPreFix.DecLen = CType(0, Short)
        Me.TBBillPreFix.Location = New System.Drawing.Point(626, 282)
        Me.TBBillPreFix.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBBillPreFix.MaxLength = 3
        Me.TBBillPreFix.Name = "TBBillPreFix"
        Me.TBBillPreFix.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TBBillPreFix.Onchanged = False
        Me.TBBillPreFix.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBillPreFix.Size = New System.Drawing.Size(52, 21)
        Me.TBBillPreFix.TabIndex = 63
        Me.TBBillPreFix.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Location = New System.Drawing.Point(430, 285)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(190, 15)
        Me.Label82.TabIndex = 62
        Me.Label82.Text = "26.Bill Prefix (if any) (3 chars only)"
        '
        'CHK_GuestSignature
        '
        Me.CHK_GuestSignature.AutoSize = True
        Me.CHK_GuestSignature.BackColor = System.Drawing.Color.Transparent
        Me.CHK_GuestSignature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHK_GuestSignature.Location = New System.Drawing.Point(434, 251)
        Me.CHK_GuestSignature.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CHK_GuestSignature.Name = "CHK_GuestSignature"
        Me.CHK_GuestSignature.Size = New System.Drawing.Size(176, 19)
        Me.CHK_GuestSignature.TabIndex = 61
        Me.CHK_GuestSignature.Text = "25.Guest Signature on Bills"
        Me.CHK_GuestSignature.UseVisualStyleBackColor = False
        '
        'CHK_G_ProformaTitle
        '
        Me.CHK_G_ProformaTitle.AutoSize = True
        Me.CHK_G_ProformaTitle.BackColor = System.Drawing.Color.Transparent
        Me.CHK_G_ProformaTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHK_G_ProformaTitle.Location = New System.Drawing.Point(434, 224)
        Me.CHK_G_ProformaTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CHK_G_ProformaTitle.Name = "CHK_G_ProformaTitle"
        Me.CHK_G_ProformaTitle.Size = New System.Drawing.Size(201, 19)
        Me.CHK_G_ProformaTitle.TabIndex = 60
        Me.CHK_G_ProformaTitle.Text = "24.Proforma-Title as ""Estimate"" "
        Me.CHK_G_ProformaTitle.UseVisualStyleBackColor = False
        '
        'ComboBox_G_12_14
        '
        Me.ComboBox_G_12_14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox_G_12_14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox_G_12_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_G_12_14.FormattingEnabled = True
        Me.ComboBox_G_12_14.Items.AddRange(New Object() {"12 Noon Checkout", "24 Hours Checkout"})
        Me.ComboBox_G_12_14.Location = New System.Drawing.Point(142, 410)
        Me.ComboBox_G_12_14.Name = "ComboBox_G_12_14"
        Me.ComboBox_G_12_14.Size = New System.Drawing.Size(196, 23)
        Me.ComboBox_G_12_14.TabIndex = 59
        Me.ComboBox_G_12_14.Visible = False
        '
        'CB_G_12_24
        '
        Me.CB_G_12_24.AutoSize = True
        Me.CB_G_12_24.BackColor = System.Drawing.Color.Transparent
        Me.CB_G_12_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_G_12_24.Location = New System.Drawing.Point(15, 387)
        Me.CB_G_12_24.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CB_G_12_24.Name = "CB_G_12_24"
        Me.CB_G_12_24.Size = New System.Drawing.Size(280, 19)
        Me.CB_G_12_24.TabIndex = 58
        Me.CB_G_12_24.Text = "19.Freeze Checkout Method with only one Type"
        Me.CB_G_12_24.UseVisualStyleBackColor = False
        '
        'Chk_G_Early
        '
        Me.Chk_G_Early.AutoSize = True
        Me.Chk_G_Early.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_Early.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_G_Early.Location = New System.Drawing.Point(15, 180)
        Me.Chk_G_Early.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_Early.Name = "Chk_G_Early"
        Me.Chk_G_Early.Size = New System.Drawing.Size(320, 19)
        Me.Chk_G_Early.TabIndex = 57
        Me.Chk_G_Early.Text = "8. Don't Show Early Check-In (With Chk-In Date Twice)"
        Me.Chk_G_Early.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TitleOtherChgs)
        Me.GroupBox7.Controls.Add(Me.HeadOtherChgs)
        Me.GroupBox7.Controls.Add(Me.Label66)
        Me.GroupBox7.Controls.Add(Me.Label65)
        Me.GroupBox7.Location = New System.Drawing.Point(434, 160)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(341, 70)
        Me.GroupBox7.TabIndex = 56
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "23.Other Charges in Bills"
        '
        'TitleOtherChgs
        '
        Me.TitleOtherChgs.DecLen = CType(0, Short)
        Me.TitleOtherChgs.Location = New System.Drawing.Point(179, 36)
        Me.TitleOtherChgs.MaxLength = 50
        Me.TitleOtherChgs.Name = "TitleOtherChgs"
        Me.TitleOtherChgs.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.TitleOtherChgs.Onchanged = False
        Me.TitleOtherChgs.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TitleOtherChgs.Size = New System.Drawing.Size(159, 21)
        Me.TitleOtherChgs.TabIndex = 41
        Me.TitleOtherChgs.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'HeadOtherChgs
        '
        Me.HeadOtherChgs.DecLen = CType(0, Short)
        Me.HeadOtherChgs.Location = New System.Drawing.Point(179, 11)
        Me.HeadOtherChgs.MaxLength = 10
        Me.HeadOtherChgs.Name = "HeadOtherChgs"
        Me.HeadOtherChgs.NumOnly = JalroDex.TBNUmber.Numonly1.Normal
        Me.HeadOtherChgs.Onchanged = False
        Me.HeadOtherChgs.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.HeadOtherChgs.Size = New System.Drawing.Size(121, 21)
        Me.HeadOtherChgs.TabIndex = 40
        Me.HeadOtherChgs.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Location = New System.Drawing.Point(6, 41)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(155, 15)
        Me.Label66.TabIndex = 39
        Me.Label66.Text = "Title of the A/C in Fin.Books"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Location = New System.Drawing.Point(6, 17)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(72, 15)
        Me.Label65.TabIndex = 38
        Me.Label65.Text = "Header Text"
        '
        'Chk_SupressRoomTypesInBills
        '
        Me.Chk_SupressRoomTypesInBills.AutoSize = True
        Me.Chk_SupressRoomTypesInBills.BackColor = System.Drawing.Color.Transparent
        Me.Chk_SupressRoomTypesInBills.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_SupressRoomTypesInBills.Location = New System.Drawing.Point(15, 370)
        Me.Chk_SupressRoomTypesInBills.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_SupressRoomTypesInBills.Name = "Chk_SupressRoomTypesInBills"
        Me.Chk_SupressRoomTypesInBills.Size = New System.Drawing.Size(239, 19)
        Me.Chk_SupressRoomTypesInBills.TabIndex = 55
        Me.Chk_SupressRoomTypesInBills.Text = "18.Display Room Types in the Final Bill"
        Me.Chk_SupressRoomTypesInBills.UseVisualStyleBackColor = False
        '
        'ComboBoxItems
        '
        Me.ComboBoxItems.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxItems.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxItems.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ComboBoxItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxItems.FormattingEnabled = True
        Me.ComboBoxItems.Location = New System.Drawing.Point(582, 130)
        Me.ComboBoxItems.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxItems.Name = "ComboBoxItems"
        Me.ComboBoxItems.Size = New System.Drawing.Size(193, 23)
        Me.ComboBoxItems.TabIndex = 54
        '
        'ComboBoxOutlets
        '
        Me.ComboBoxOutlets.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxOutlets.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlets.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ComboBoxOutlets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    End Sub

End Class
