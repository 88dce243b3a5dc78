Partial Class Frm_Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Settings))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ComboBoxOutlets.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxOutlets.FormattingEnabled = True
        Me.ComboBoxOutlets.Items.AddRange(New Object() {"Food-Time-Wise Printing", "One Stroke Printing of All"})
        Me.ComboBoxOutlets.Location = New System.Drawing.Point(582, 101)
        Me.ComboBoxOutlets.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxOutlets.Name = "ComboBoxOutlets"
        Me.ComboBoxOutlets.Size = New System.Drawing.Size(193, 23)
        Me.ComboBoxOutlets.TabIndex = 53
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(430, 83)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(341, 36)
        Me.Label25.TabIndex = 52
        Me.Label25.Text = "22.Select the Outlet through which the auto billing has to be made"
        '
        'TBFoodBill
        '
        Me.TBFoodBill.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TBFoodBill.DecLen = 0
        Me.TBFoodBill.Location = New System.Drawing.Point(531, 55)
        Me.TBFoodBill.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBFoodBill.MaxLength = 50
        Me.TBFoodBill.Name = "TBFoodBill"
        Me.TBFoodBill.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBFoodBill.Onchanged = False
        Me.TBFoodBill.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFoodBill.Size = New System.Drawing.Size(245, 21)
        Me.TBFoodBill.TabIndex = 51
        Me.TBFoodBill.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'TbCashier
        '
        Me.TbCashier.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TbCashier.DecLen = 0
        Me.TbCashier.Location = New System.Drawing.Point(652, 8)
        Me.TbCashier.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TbCashier.MaxLength = 20
        Me.TbCashier.Name = "TbCashier"
        Me.TbCashier.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TbCashier.Onchanged = False
        Me.TbCashier.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbCashier.Size = New System.Drawing.Size(161, 21)
        Me.TbCashier.TabIndex = 50
        Me.TbCashier.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(430, 38)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(248, 15)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "21.Narration for Extra Charges made in Bills"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(430, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(197, 15)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "20.Narration for Bill Cashier Space"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.Txt_HeaderHeight)
        Me.GroupBox6.Location = New System.Drawing.Point(300, 81)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox6.Size = New System.Drawing.Size(107, 56)
        Me.GroupBox6.TabIndex = 19
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Header Height"
        Me.GroupBox6.Visible = False
        '
        'Txt_HeaderHeight
        '
        Me.Txt_HeaderHeight.DecLen = 0
        Me.Txt_HeaderHeight.Location = New System.Drawing.Point(6, 22)
        Me.Txt_HeaderHeight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Txt_HeaderHeight.MaxLength = 5
        Me.Txt_HeaderHeight.Name = "Txt_HeaderHeight"
        Me.Txt_HeaderHeight.NumOnly = JalroDex.TBNUmber.Numonly1.NumericTrue
        Me.Txt_HeaderHeight.Onchanged = False
        Me.Txt_HeaderHeight.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Txt_HeaderHeight.Size = New System.Drawing.Size(95, 21)
        Me.Txt_HeaderHeight.TabIndex = 50
        Me.Txt_HeaderHeight.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'Chk_G_ScNettRent
        '
        Me.Chk_G_ScNettRent.AutoSize = True
        Me.Chk_G_ScNettRent.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_ScNettRent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_G_ScNettRent.Location = New System.Drawing.Point(15, 351)
        Me.Chk_G_ScNettRent.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_ScNettRent.Name = "Chk_G_ScNettRent"
        Me.Chk_G_ScNettRent.Size = New System.Drawing.Size(167, 19)
        Me.Chk_G_ScNettRent.TabIndex = 18
        Me.Chk_G_ScNettRent.Text = "17.Nett Rent including SC"
        Me.Chk_G_ScNettRent.UseVisualStyleBackColor = False
        '
        'Chk_AutoSplDisc
        '
        Me.Chk_AutoSplDisc.AutoSize = True
        Me.Chk_AutoSplDisc.BackColor = System.Drawing.Color.Transparent
        Me.Chk_AutoSplDisc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_AutoSplDisc.Location = New System.Drawing.Point(15, 332)
        Me.Chk_AutoSplDisc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_AutoSplDisc.Name = "Chk_AutoSplDisc"
        Me.Chk_AutoSplDisc.Size = New System.Drawing.Size(213, 19)
        Me.Chk_AutoSplDisc.TabIndex = 17
        Me.Chk_AutoSplDisc.Text = "16.Pick Spl.Discount Automatically"
        Me.Chk_AutoSplDisc.UseVisualStyleBackColor = False
        '
        'exbed
        '
        Me.exbed.AutoSize = True
        Me.exbed.BackColor = System.Drawing.Color.Transparent
        Me.exbed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.exbed.Location = New System.Drawing.Point(15, 313)
        Me.exbed.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.exbed.Name = "exbed"
        Me.exbed.Size = New System.Drawing.Size(299, 19)
        Me.exbed.TabIndex = 16
        Me.exbed.Text = "15.Charge ||| EXTRABED ||| Charges Automatically"
        Me.exbed.UseVisualStyleBackColor = False
        '
        'CHK_SC_AfterDISC
        '
        Me.CHK_SC_AfterDISC.AutoSize = True
        Me.CHK_SC_AfterDISC.BackColor = System.Drawing.Color.Transparent
        Me.CHK_SC_AfterDISC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHK_SC_AfterDISC.Location = New System.Drawing.Point(15, 294)
        Me.CHK_SC_AfterDISC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CHK_SC_AfterDISC.Name = "CHK_SC_AfterDISC"
        Me.CHK_SC_AfterDISC.Size = New System.Drawing.Size(217, 19)
        Me.CHK_SC_AfterDISC.TabIndex = 15
        Me.CHK_SC_AfterDISC.Text = "14.Ser.Chgs on Rent after discount"
        Me.CHK_SC_AfterDISC.UseVisualStyleBackColor = False
        '
        'Chk_Disc_LTRULES
        '
        Me.Chk_Disc_LTRULES.AutoSize = True
        Me.Chk_Disc_LTRULES.BackColor = System.Drawing.Color.Transparent
        Me.Chk_Disc_LTRULES.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_Disc_LTRULES.Location = New System.Drawing.Point(15, 275)
        Me.Chk_Disc_LTRULES.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_Disc_LTRULES.Name = "Chk_Disc_LTRULES"
        Me.Chk_Disc_LTRULES.Size = New System.Drawing.Size(204, 19)
        Me.Chk_Disc_LTRULES.TabIndex = 14
        Me.Chk_Disc_LTRULES.Text = "13.LT on Full Rent (No Discount)"
        Me.Chk_Disc_LTRULES.UseVisualStyleBackColor = False
        '
        'CHK_SC_LTRules
        '
        Me.CHK_SC_LTRules.AutoSize = True
        Me.CHK_SC_LTRules.BackColor = System.Drawing.Color.Transparent
        Me.CHK_SC_LTRules.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHK_SC_LTRules.Location = New System.Drawing.Point(15, 256)
        Me.CHK_SC_LTRules.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CHK_SC_LTRules.Name = "CHK_SC_LTRules"
        Me.CHK_SC_LTRules.Size = New System.Drawing.Size(233, 19)
        Me.CHK_SC_LTRules.TabIndex = 13
        Me.CHK_SC_LTRules.Text = "12.Ser.Chgs on Rent as per LT Rules "
        Me.CHK_SC_LTRules.UseVisualStyleBackColor = False
        '
        'Chk_G_Footer2
        '
        Me.Chk_G_Footer2.AutoSize = True
        Me.Chk_G_Footer2.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_Footer2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_G_Footer2.Location = New System.Drawing.Point(15, 218)
        Me.Chk_G_Footer2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_Footer2.Name = "Chk_G_Footer2"
        Me.Chk_G_Footer2.Size = New System.Drawing.Size(135, 19)
        Me.Chk_G_Footer2.TabIndex = 12
        Me.Chk_G_Footer2.Text = "10.Show Bill Footer "
        Me.Chk_G_Footer2.UseVisualStyleBackColor = False
        '
        'Chk_ConRent
        '
        Me.Chk_ConRent.AutoSize = True
        Me.Chk_ConRent.BackColor = System.Drawing.Color.Transparent
        Me.Chk_ConRent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_ConRent.Location = New System.Drawing.Point(15, 199)
        Me.Chk_ConRent.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_ConRent.Name = "Chk_ConRent"
        Me.Chk_ConRent.Size = New System.Drawing.Size(301, 19)
        Me.Chk_ConRent.TabIndex = 11
        Me.Chk_ConRent.Text = "9. Consolidated Rent+LT+SC (only for Jet Printers)"
        Me.Chk_ConRent.UseVisualStyleBackColor = False
        '
        'Chk_HalfDayPermit
        '
        Me.Chk_HalfDayPermit.AutoSize = True
        Me.Chk_HalfDayPermit.BackColor = System.Drawing.Color.Transparent
        Me.Chk_HalfDayPermit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_HalfDayPermit.Location = New System.Drawing.Point(15, 237)
        Me.Chk_HalfDayPermit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_HalfDayPermit.Name = "Chk_HalfDayPermit"
        Me.Chk_HalfDayPermit.Size = New System.Drawing.Size(117, 19)
        Me.Chk_HalfDayPermit.TabIndex = 10
        Me.Chk_HalfDayPermit.Text = "11.Half Day Rent"
        Me.Chk_HalfDayPermit.UseVisualStyleBackColor = False
        '
        'Chk_Logo
        '
        Me.Chk_Logo.AutoSize = True
        Me.Chk_Logo.BackColor = System.Drawing.Color.Transparent
        Me.Chk_Logo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_Logo.Location = New System.Drawing.Point(15, 161)
        Me.Chk_Logo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_Logo.Name = "Chk_Logo"
        Me.Chk_Logo.Size = New System.Drawing.Size(93, 19)
        Me.Chk_Logo.TabIndex = 9
        Me.Chk_Logo.Text = "7. Use Logo"
        Me.Chk_Logo.UseVisualStyleBackColor = False
        '
        'Chk_Backcolor
        '
        Me.Chk_Backcolor.AutoSize = True
        Me.Chk_Backcolor.BackColor = System.Drawing.Color.Transparent
        Me.Chk_Backcolor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_Backcolor.Location = New System.Drawing.Point(15, 142)
        Me.Chk_Backcolor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_Backcolor.Name = "Chk_Backcolor"
        Me.Chk_Backcolor.Size = New System.Drawing.Size(118, 19)
        Me.Chk_Backcolor.TabIndex = 8
        Me.Chk_Backcolor.Text = "6. No Back Color"
        Me.Chk_Backcolor.UseVisualStyleBackColor = False
        '
        'Chk_ShRooms
        '
        Me.Chk_ShRooms.AutoSize = True
        Me.Chk_ShRooms.BackColor = System.Drawing.Color.Transparent
        Me.Chk_ShRooms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_ShRooms.Location = New System.Drawing.Point(15, 123)
        Me.Chk_ShRooms.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_ShRooms.Name = "Chk_ShRooms"
        Me.Chk_ShRooms.Size = New System.Drawing.Size(237, 19)
        Me.Chk_ShRooms.TabIndex = 7
        Me.Chk_ShRooms.Text = "5. Print Shifted Room Details in the Bill"
        Me.Chk_ShRooms.UseVisualStyleBackColor = False
        '
        'Chk_LetterHead
        '
        Me.Chk_LetterHead.AutoSize = True
        Me.Chk_LetterHead.BackColor = System.Drawing.Color.Transparent
        Me.Chk_LetterHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_LetterHead.Location = New System.Drawing.Point(15, 104)
        Me.Chk_LetterHead.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_LetterHead.Name = "Chk_LetterHead"
        Me.Chk_LetterHead.Size = New System.Drawing.Size(274, 19)
        Me.Chk_LetterHead.TabIndex = 6
        Me.Chk_LetterHead.Text = "4. Letter Head Final Bill Paper for Jet Printers "
        Me.Chk_LetterHead.UseVisualStyleBackColor = False
        '
        'Chk_Preprintedfinal
        '
        Me.Chk_Preprintedfinal.AutoSize = True
        Me.Chk_Preprintedfinal.BackColor = System.Drawing.Color.Transparent
        Me.Chk_Preprintedfinal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_Preprintedfinal.Location = New System.Drawing.Point(15, 85)
        Me.Chk_Preprintedfinal.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_Preprintedfinal.Name = "Chk_Preprintedfinal"
        Me.Chk_Preprintedfinal.Size = New System.Drawing.Size(201, 19)
        Me.Chk_Preprintedfinal.TabIndex = 5
        Me.Chk_Preprintedfinal.Text = "3. Pre Printed Final Bills (80 col)"
        Me.Chk_Preprintedfinal.UseVisualStyleBackColor = False
        '
        'Chk_NewModelBill
        '
        Me.Chk_NewModelBill.AutoSize = True
        Me.Chk_NewModelBill.BackColor = System.Drawing.Color.Transparent
        Me.Chk_NewModelBill.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_NewModelBill.Location = New System.Drawing.Point(15, 66)
        Me.Chk_NewModelBill.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_NewModelBill.Name = "Chk_NewModelBill"
        Me.Chk_NewModelBill.Size = New System.Drawing.Size(162, 19)
        Me.Chk_NewModelBill.TabIndex = 4
        Me.Chk_NewModelBill.Text = "2. DMP Bill - New Formet"
        Me.Chk_NewModelBill.UseVisualStyleBackColor = False
        '
        'Chk_Billconsolidation
        '
        Me.Chk_Billconsolidation.AutoSize = True
        Me.Chk_Billconsolidation.BackColor = System.Drawing.Color.Transparent
        Me.Chk_Billconsolidation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_Billconsolidation.Location = New System.Drawing.Point(15, 34)
        Me.Chk_Billconsolidation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_Billconsolidation.Name = "Chk_Billconsolidation"
        Me.Chk_Billconsolidation.Size = New System.Drawing.Size(220, 19)
        Me.Chk_Billconsolidation.TabIndex = 3
        Me.Chk_Billconsolidation.Text = "1. Final Bill Consolidation Required"
        Me.Chk_Billconsolidation.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Check-Out && Final Bill Related"
        '
        'TabPageServiceA
        '
        Me.TabPageServiceA.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.TabPageServiceA.BackgroundImage = CType(resources.GetObject("TabPageServiceA.BackgroundImage"), System.Drawing.Image)
        Me.TabPageServiceA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageServiceA.Controls.Add(Me.x1space)
        Me.TabPageServiceA.Controls.Add(Me.Label113)
        Me.TabPageServiceA.Controls.Add(Me.TBServicechgs)
        Me.TabPageServiceA.Controls.Add(Me.Label106)
        Me.TabPageServiceA.Controls.Add(Me.DuplicatePrint)
        Me.TabPageServiceA.Controls.Add(Me.CB_STOP_ROUNDOFF_AUTOBILLING)
        Me.TabPageServiceA.Controls.Add(Me.CB_KOTSettlementBill)
        Me.TabPageServiceA.Controls.Add(Me.BuzzerIP)
        Me.TabPageServiceA.Controls.Add(Me.Label95)
        Me.TabPageServiceA.Controls.Add(Me.ButtonTestBuzzer)
        Me.TabPageServiceA.Controls.Add(Me.CBEtherNetBuzzer)
        Me.TabPageServiceA.Controls.Add(Me.Button10)
        Me.TabPageServiceA.Controls.Add(Me.CBManualCode)
        Me.TabPageServiceA.Controls.Add(Me.CBConfirmKOTPrinting)
        Me.TabPageServiceA.Controls.Add(Me.Label69)
        Me.TabPageServiceA.Controls.Add(Me.CHK_G_STONSC)
        Me.TabPageServiceA.Controls.Add(Me.DGV1)
        Me.TabPageServiceA.Controls.Add(Me.CHK_G_SCVAT)
        Me.TabPageServiceA.Controls.Add(Me.Chk_G_KOT_GuestSIgn)
        Me.TabPageServiceA.Controls.Add(Me.Label27)
        Me.TabPageServiceA.Controls.Add(Me.Label26)
        Me.TabPageServiceA.Controls.Add(Me.GroupBoxEX2)
        Me.TabPageServiceA.Controls.Add(Me.GroupBoxEX1)
        Me.TabPageServiceA.Controls.Add(Me.Txt_Juri)
        Me.TabPageServiceA.Controls.Add(Me.text9)
        Me.TabPageServiceA.ForeColor = System.Drawing.Color.Black
        Me.TabPageServiceA.Location = New System.Drawing.Point(4, 44)
        Me.TabPageServiceA.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageServiceA.Name = "TabPageServiceA"
        Me.TabPageServiceA.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageServiceA.Size = New System.Drawing.Size(1000, 532)
        Me.TabPageServiceA.TabIndex = 1
        Me.TabPageServiceA.Text = "2-Services ""A"""
        '
        'x1space
        '
        Me.x1space.DecLen = 0
        Me.x1space.Location = New System.Drawing.Point(933, 425)
        Me.x1space.Name = "x1space"
        Me.x1space.NumOnly = JalroDex.TBNUmber.Numonly1.NumericTrue
        Me.x1space.Onchanged = False
        Me.x1space.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.x1space.Size = New System.Drawing.Size(20, 21)
        Me.x1space.TabIndex = 88
        Me.x1space.Text = "0"
        Me.x1space.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(699, 431)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(233, 15)
        Me.Label113.TabIndex = 87
        Me.Label113.Text = "X1space-Space between lines in KITBILL"
        '
        'TBServicechgs
        '
        Me.TBServicechgs.DecLen = 0
        Me.TBServicechgs.Location = New System.Drawing.Point(561, 509)
        Me.TBServicechgs.Name = "TBServicechgs"
        Me.TBServicechgs.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBServicechgs.Onchanged = False
        Me.TBServicechgs.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBServicechgs.Size = New System.Drawing.Size(166, 21)
        Me.TBServicechgs.TabIndex = 85
        Me.TBServicechgs.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(558, 492)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(135, 15)
        Me.Label106.TabIndex = 84
        Me.Label106.Text = "Service Charges Name"
        '
        'DuplicatePrint
        '
        Me.DuplicatePrint.AutoSize = True
        Me.DuplicatePrint.BackColor = System.Drawing.Color.Transparent
        Me.DuplicatePrint.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DuplicatePrint.Location = New System.Drawing.Point(402, 494)
        Me.DuplicatePrint.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DuplicatePrint.Name = "DuplicatePrint"
        Me.DuplicatePrint.Size = New System.Drawing.Size(143, 19)
        Me.DuplicatePrint.TabIndex = 83
        Me.DuplicatePrint.Text = "Duplicate Word in Bill"
        Me.DuplicatePrint.UseVisualStyleBackColor = False
        '
        'CB_STOP_ROUNDOFF_AUTOBILLING
        '
        Me.CB_STOP_ROUNDOFF_AUTOBILLING.AutoSize = True
        Me.CB_STOP_ROUNDOFF_AUTOBILLING.Location = New System.Drawing.Point(651, 355)
        Me.CB_STOP_ROUNDOFF_AUTOBILLING.Name = "CB_STOP_ROUNDOFF_AUTOBILLING"
        Me.CB_STOP_ROUNDOFF_AUTOBILLING.Size = New System.Drawing.Size(216, 19)
        Me.CB_STOP_ROUNDOFF_AUTOBILLING.TabIndex = 82
        Me.CB_STOP_ROUNDOFF_AUTOBILLING.Text = "Disable rounding off in Auto Billing "
        Me.CB_STOP_ROUNDOFF_AUTOBILLING.UseVisualStyleBackColor = True
        '
        'CB_KOTSettlementBill
        '
        Me.CB_KOTSettlementBill.AutoSize = True
        Me.CB_KOTSettlementBill.Location = New System.Drawing.Point(702, 409)
        Me.CB_KOTSettlementBill.Name = "CB_KOTSettlementBill"
        Me.CB_KOTSettlementBill.Size = New System.Drawing.Size(219, 19)
        Me.CB_KOTSettlementBill.TabIndex = 81
        Me.CB_KOTSettlementBill.Text = "Enable Bill Printing after Settlement"
        Me.CB_KOTSettlementBill.UseVisualStyleBackColor = True
        '
        'BuzzerIP
        '
        Me.BuzzerIP.DecLen = 0
        Me.BuzzerIP.Location = New System.Drawing.Point(867, 470)
        Me.BuzzerIP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BuzzerIP.MaxLength = 200
        Me.BuzzerIP.Name = "BuzzerIP"
        Me.BuzzerIP.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.BuzzerIP.Onchanged = False
        Me.BuzzerIP.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.BuzzerIP.Size = New System.Drawing.Size(130, 21)
        Me.BuzzerIP.TabIndex = 80
        Me.BuzzerIP.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(866, 456)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(105, 15)
        Me.Label95.TabIndex = 79
        Me.Label95.Text = "Buzzer IP Address"
        '
        'ButtonTestBuzzer
        '
        Me.ButtonTestBuzzer.Location = New System.Drawing.Point(780, 465)
        Me.ButtonTestBuzzer.Name = "ButtonTestBuzzer"
        Me.ButtonTestBuzzer.Size = New System.Drawing.Size(83, 30)
        Me.ButtonTestBuzzer.TabIndex = 77
        Me.ButtonTestBuzzer.Text = "Test Buzzer"
        Me.ButtonTestBuzzer.UseVisualStyleBackColor = True
        Me.ButtonTestBuzzer.Visible = False
        '
        'CBEtherNetBuzzer
        '
        Me.CBEtherNetBuzzer.AutoSize = True
        Me.CBEtherNetBuzzer.Location = New System.Drawing.Point(651, 470)
        Me.CBEtherNetBuzzer.Name = "CBEtherNetBuzzer"
        Me.CBEtherNetBuzzer.Size = New System.Drawing.Size(123, 19)
        Me.CBEtherNetBuzzer.TabIndex = 76
        Me.CBEtherNetBuzzer.Text = "KOT Buzzer Alarm"
        Me.CBEtherNetBuzzer.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(804, 506)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(185, 25)
        Me.Button10.TabIndex = 75
        Me.Button10.Text = "DMP Settings"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'CBManualCode
        '
        Me.CBManualCode.AutoSize = True
        Me.CBManualCode.Location = New System.Drawing.Point(651, 449)
        Me.CBManualCode.Name = "CBManualCode"
        Me.CBManualCode.Size = New System.Drawing.Size(163, 19)
        Me.CBManualCode.TabIndex = 67
        Me.CBManualCode.Text = "Item Code (Set Manually)"
        Me.CBManualCode.UseVisualStyleBackColor = True
        '
        'CBConfirmKOTPrinting
        '
        Me.CBConfirmKOTPrinting.AutoSize = True
        Me.CBConfirmKOTPrinting.Location = New System.Drawing.Point(651, 380)
        Me.CBConfirmKOTPrinting.Name = "CBConfirmKOTPrinting"
        Me.CBConfirmKOTPrinting.Size = New System.Drawing.Size(289, 19)
        Me.CBConfirmKOTPrinting.TabIndex = 66
        Me.CBConfirmKOTPrinting.Text = "Enable Confirmation For KOT Printing (Thermal)"
        Me.CBConfirmKOTPrinting.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Arial Black", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(18, 340)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(150, 30)
        Me.Label69.TabIndex = 1
        Me.Label69.Text = "*  Computer Dependant"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CHK_G_STONSC
        '
        Me.CHK_G_STONSC.AutoSize = True
        Me.CHK_G_STONSC.BackColor = System.Drawing.Color.Transparent
        Me.CHK_G_STONSC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CHK_G_STONSC.Location = New System.Drawing.Point(306, 472)
        Me.CHK_G_STONSC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CHK_G_STONSC.Name = "CHK_G_STONSC"
        Me.CHK_G_STONSC.Size = New System.Drawing.Size(239, 19)
        Me.CHK_G_STONSC.TabIndex = 65
        Me.CHK_G_STONSC.Text = "GST on Service Charges to be charged"
        Me.CHK_G_STONSC.UseVisualStyleBackColor = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGV1.BackgroundColor = System.Drawing.Color.DarkSeaGreen
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.outlet, Me.duplicate, Me.inclusiveofvat, Me.roundoff, Me.vatafterdiscount, Me.scafterdiscount, Me.enableautocut, Me.attractServiceTax, Me.fractionalqty, Me.code, Me.guestdetails, Me.directtokitchen, Me.STTABLENO, Me.VATONST, Me.kottimes, Me.company})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV1.Location = New System.Drawing.Point(3, 4)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV1.Size = New System.Drawing.Size(994, 351)
        Me.DGV1.TabIndex = 64
        '
        'outlet
        '
        Me.outlet.Frozen = True
        Me.outlet.HeaderText = "Outlet Name"
        Me.outlet.Name = "outlet"
        Me.outlet.ReadOnly = True
        Me.outlet.Width = 150
        '
        'duplicate
        '
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.duplicate.DefaultCellStyle = DataGridViewCellStyle13
        Me.duplicate.Frozen = True
        Me.duplicate.HeaderText = "Additional Copy*"
        Me.duplicate.Name = "duplicate"
        Me.duplicate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.duplicate.Width = 70
        '
        'inclusiveofvat
        '
        Me.inclusiveofvat.Frozen = True
        Me.inclusiveofvat.HeaderText = "Rate inclusive of Sale Tax"
        Me.inclusiveofvat.Name = "inclusiveofvat"
        Me.inclusiveofvat.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.inclusiveofvat.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.inclusiveofvat.Width = 70
        '
        'roundoff
        '
        Me.roundoff.HeaderText = "Enable Round Off"
        Me.roundoff.Name = "roundoff"
        Me.roundoff.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.roundoff.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.roundoff.Width = 70
        '
        'vatafterdiscount
        '
        Me.vatafterdiscount.HeaderText = "Calculate VAT after Discount"
        Me.vatafterdiscount.Name = "vatafterdiscount"
        Me.vatafterdiscount.Width = 70
        '
        'scafterdiscount
        '
        Me.scafterdiscount.HeaderText = "Calculate Ser.Chgs after Disocunt"
        Me.scafterdiscount.Name = "scafterdiscount"
        Me.scafterdiscount.Width = 70
        '
        'enableautocut
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle14.NullValue = False
        Me.enableautocut.DefaultCellStyle = DataGridViewCellStyle14
        Me.enableautocut.HeaderText = "CUT-KOT Print *"
        Me.enableautocut.Name = "enableautocut"
        Me.enableautocut.Width = 70
        '
        'attractServiceTax
        '
        Me.attractServiceTax.HeaderText = "Attracts Service Tax"
        Me.attractServiceTax.Name = "attractservicetax"
        Me.attractServiceTax.Width = 70
        '
        'fractionalqty
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle15.NullValue = False
        Me.fractionalqty.DefaultCellStyle = DataGridViewCellStyle15
        Me.fractionalqty.HeaderText = "Qty. in Fraction*"
        Me.fractionalqty.Name = "fractionalqty"
        Me.fractionalqty.Width = 70
        '
        'code
        '
        Me.code.HeaderText = "code"
        Me.code.Name = "code"
        Me.code.Visible = False
        Me.code.Width = 60
        '
        'guestdetails
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle16.NullValue = False
        Me.guestdetails.DefaultCellStyle = DataGridViewCellStyle16
        Me.guestdetails.HeaderText = "Guest Details*"
        Me.guestdetails.Name = "guestdetails"
        Me.guestdetails.Width = 60
        '
        'directtokitchen
        '
        Me.directtokitchen.HeaderText = "KOT Direct To Kitchen*"
        Me.directtokitchen.Name = "directtokitchen"
        Me.directtokitchen.Width = 60
        '
        'STTABLENO
        '
        Me.STTABLENO.HeaderText = "Service Tax Table No."
        Me.STTABLENO.Name = "sttableno"
        Me.STTABLENO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STTABLENO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.STTABLENO.Width = 150
        '
        'VATONST
        '
        Me.VATONST.HeaderText = "VAT on Service Tax"
        Me.VATONST.Name = "vatonst"
        Me.VATONST.Width = 60
        '
        'kottimes
        '
        Me.kottimes.HeaderText = "KOT Copies"
        Me.kottimes.Name = "kottimes"
        Me.kottimes.Width = 50
        '
        'company
        '
        Me.company.HeaderText = "company"
        Me.company.Name = "company"
        Me.company.Visible = False
        '
        'CHK_G_SCVAT
        '
        Me.CHK_G_SCVAT.AutoSize = True
        Me.CHK_G_SCVAT.BackColor = System.Drawing.Color.Transparent
        Me.CHK_G_SCVAT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CHK_G_SCVAT.Location = New System.Drawing.Point(311, 456)
        Me.CHK_G_SCVAT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CHK_G_SCVAT.Name = "CHK_G_SCVAT"
        Me.CHK_G_SCVAT.Size = New System.Drawing.Size(234, 19)
        Me.CHK_G_SCVAT.TabIndex = 51
        Me.CHK_G_SCVAT.Text = "VAT on Service Charges to be charged"
        Me.CHK_G_SCVAT.UseVisualStyleBackColor = False
        '
        'Chk_G_KOT_GuestSIgn
        '
        Me.Chk_G_KOT_GuestSIgn.AutoSize = True
        Me.Chk_G_KOT_GuestSIgn.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_KOT_GuestSIgn.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Chk_G_KOT_GuestSIgn.Location = New System.Drawing.Point(264, 438)
        Me.Chk_G_KOT_GuestSIgn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_KOT_GuestSIgn.Name = "Chk_G_KOT_GuestSIgn"
        Me.Chk_G_KOT_GuestSIgn.Size = New System.Drawing.Size(281, 19)
        Me.Chk_G_KOT_GuestSIgn.TabIndex = 50
        Me.Chk_G_KOT_GuestSIgn.Text = "Guest Signature Field should appear in the Bill"
        Me.Chk_G_KOT_GuestSIgn.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(262, 415)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(107, 15)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Billing Jurisdiction"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(278, 369)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(212, 30)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "KOT/Billing Closing Time (In Minutes)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Valid upto 180" &
    " Minutes only"
        '
        'GroupBoxEX2
        '
        Me.GroupBoxEX2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX2.Controls.Add(Me.RBDaily)
        Me.GroupBoxEX2.Controls.Add(Me.RBYearly)
        Me.GroupBoxEX2.Location = New System.Drawing.Point(3, 449)
        Me.GroupBoxEX2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX2.Name = "GroupBoxEX2"
        Me.GroupBoxEX2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX2.Size = New System.Drawing.Size(209, 72)
        Me.GroupBoxEX2.TabIndex = 13
        Me.GroupBoxEX2.TabStop = False
        Me.GroupBoxEX2.Text = "Bill numbering for Service 'a"" Bills"
        '
        'RBDaily
        '
        Me.RBDaily.AutoSize = True
        Me.RBDaily.Location = New System.Drawing.Point(18, 45)
        Me.RBDaily.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBDaily.Name = "RBDaily"
        Me.RBDaily.Size = New System.Drawing.Size(117, 19)
        Me.RBDaily.TabIndex = 16
        Me.RBDaily.TabStop = True
        Me.RBDaily.Text = "Daily Numbering"
        Me.RBDaily.UseVisualStyleBackColor = True
        '
        'RBYearly
        '
        Me.RBYearly.AutoSize = True
        Me.RBYearly.Location = New System.Drawing.Point(18, 20)
        Me.RBYearly.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBYearly.Name = "RBYearly"
        Me.RBYearly.Size = New System.Drawing.Size(122, 19)
        Me.RBYearly.TabIndex = 15
        Me.RBYearly.TabStop = True
        Me.RBYearly.Text = "Yearly Numbering"
        Me.RBYearly.UseVisualStyleBackColor = True
        '
        'GroupBoxEX1
        '
        Me.GroupBoxEX1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX1.Controls.Add(Me.RBPaise)
        Me.GroupBoxEX1.Controls.Add(Me.RBRupees)
        Me.GroupBoxEX1.Location = New System.Drawing.Point(3, 374)
        Me.GroupBoxEX1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX1.Name = "GroupBoxEX1"
        Me.GroupBoxEX1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX1.Size = New System.Drawing.Size(191, 74)
        Me.GroupBoxEX1.TabIndex = 12
        Me.GroupBoxEX1.TabStop = False
        Me.GroupBoxEX1.Text = "Round Off"
        '
        'RBPaise
        '
        Me.RBPaise.AutoSize = True
        Me.RBPaise.Location = New System.Drawing.Point(18, 45)
        Me.RBPaise.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBPaise.Name = "RBPaise"
        Me.RBPaise.Size = New System.Drawing.Size(161, 19)
        Me.RBPaise.TabIndex = 14
        Me.RBPaise.TabStop = True
        Me.RBPaise.Text = "To nerest .50 of Currency"
        Me.RBPaise.UseVisualStyleBackColor = True
        '
        'RBRupees
        '
        Me.RBRupees.AutoSize = True
        Me.RBRupees.Location = New System.Drawing.Point(18, 20)
        Me.RBRupees.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBRupees.Name = "RBRupees"
        Me.RBRupees.Size = New System.Drawing.Size(135, 19)
        Me.RBRupees.TabIndex = 13
        Me.RBRupees.TabStop = True
        Me.RBRupees.Text = "To nearest Currency"
        Me.RBRupees.UseVisualStyleBackColor = True
        '
        'Txt_Juri
        '
        Me.Txt_Juri.DecLen = 0
        Me.Txt_Juri.Location = New System.Drawing.Point(386, 409)
        Me.Txt_Juri.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Txt_Juri.MaxLength = 200
        Me.Txt_Juri.Name = "Txt_Juri"
        Me.Txt_Juri.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.Txt_Juri.Onchanged = False
        Me.Txt_Juri.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Txt_Juri.Size = New System.Drawing.Size(307, 21)
        Me.Txt_Juri.TabIndex = 49
        Me.Txt_Juri.Text = "Under Delhi Jurisdiction"
        Me.Txt_Juri.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'text9
        '
        Me.text9.BackColor = System.Drawing.Color.White
        Me.text9.DecLen = 0
        Me.text9.Location = New System.Drawing.Point(496, 369)
        Me.text9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.text9.MaxLength = 3
        Me.text9.Name = "text9"
        Me.text9.NumOnly = JalroDex.TBNUmber.Numonly1.NumericTrue
        Me.text9.Onchanged = False
        Me.text9.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.text9.Size = New System.Drawing.Size(49, 21)
        Me.text9.TabIndex = 48
        Me.text9.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'TabPageTravelDesk
        '
        Me.TabPageTravelDesk.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.TabPageTravelDesk.BackgroundImage = CType(resources.GetObject("TabPageTravelDesk.BackgroundImage"), System.Drawing.Image)
        Me.TabPageTravelDesk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageTravelDesk.Controls.Add(Me.GroupBoxEX19)
        Me.TabPageTravelDesk.Controls.Add(Me.CB_HotelRateDisplay)
        Me.TabPageTravelDesk.Controls.Add(Me.GroupBoxEX18)
        Me.TabPageTravelDesk.Controls.Add(Me.GroupBoxEX3)
        Me.TabPageTravelDesk.Location = New System.Drawing.Point(4, 44)
        Me.TabPageTravelDesk.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageTravelDesk.Name = "TabPageTravelDesk"
        Me.TabPageTravelDesk.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageTravelDesk.Size = New System.Drawing.Size(1000, 532)
        Me.TabPageTravelDesk.TabIndex = 2
        Me.TabPageTravelDesk.Text = "3-Travel Desk"
        '
        'GroupBoxEX19
        '
        Me.GroupBoxEX19.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX19.Controls.Add(Me.RBA5)
        Me.GroupBoxEX19.Controls.Add(Me.RBA4)
        Me.GroupBoxEX19.Location = New System.Drawing.Point(327, 20)
        Me.GroupBoxEX19.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX19.Name = "GroupBoxEX19"
        Me.GroupBoxEX19.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX19.Size = New System.Drawing.Size(225, 72)
        Me.GroupBoxEX19.TabIndex = 3
        Me.GroupBoxEX19.TabStop = False
        Me.GroupBoxEX19.Text = "Travel Chalan Paper Size"
        '
        'RBA5
        '
        Me.RBA5.AutoSize = True
        Me.RBA5.Location = New System.Drawing.Point(6, 45)
        Me.RBA5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBA5.Name = "RBA5"
        Me.RBA5.Size = New System.Drawing.Size(99, 19)
        Me.RBA5.TabIndex = 1
        Me.RBA5.TabStop = True
        Me.RBA5.Text = "A5 (half of A4)"
        Me.RBA5.UseVisualStyleBackColor = True
        '
        'RBA4
        '
        Me.RBA4.AutoSize = True
        Me.RBA4.Location = New System.Drawing.Point(6, 20)
        Me.RBA4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBA4.Name = "RBA4"
        Me.RBA4.Size = New System.Drawing.Size(39, 19)
        Me.RBA4.TabIndex = 0
        Me.RBA4.TabStop = True
        Me.RBA4.Text = "A4"
        Me.RBA4.UseVisualStyleBackColor = True
        '
        'CB_HotelRateDisplay
        '
        Me.CB_HotelRateDisplay.AutoSize = True
        Me.CB_HotelRateDisplay.Location = New System.Drawing.Point(14, 221)
        Me.CB_HotelRateDisplay.Name = "CB_HotelRateDisplay"
        Me.CB_HotelRateDisplay.Size = New System.Drawing.Size(147, 19)
        Me.CB_HotelRateDisplay.TabIndex = 2
        Me.CB_HotelRateDisplay.Text = "Hotel Rate Display On"
        Me.CB_HotelRateDisplay.UseVisualStyleBackColor = True
        '
        'GroupBoxEX18
        '
        Me.GroupBoxEX18.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX18.Controls.Add(Me.RBHotelPreDefined)
        Me.GroupBoxEX18.Controls.Add(Me.RBHotelUserEntered)
        Me.GroupBoxEX18.Location = New System.Drawing.Point(8, 121)
        Me.GroupBoxEX18.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX18.Name = "GroupBoxEX18"
        Me.GroupBoxEX18.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX18.Size = New System.Drawing.Size(225, 72)
        Me.GroupBoxEX18.TabIndex = 1
        Me.GroupBoxEX18.TabStop = False
        Me.GroupBoxEX18.Text = "Tour Package - Hotel Rates Setting"
        '
        'RBHotelPreDefined
        '
        Me.RBHotelPreDefined.AutoSize = True
        Me.RBHotelPreDefined.Location = New System.Drawing.Point(6, 45)
        Me.RBHotelPreDefined.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBHotelPreDefined.Name = "RBHotelPreDefined"
        Me.RBHotelPreDefined.Size = New System.Drawing.Size(213, 19)
        Me.RBHotelPreDefined.TabIndex = 1
        Me.RBHotelPreDefined.TabStop = True
        Me.RBHotelPreDefined.Text = "Through Pre-Defined Master Table"
        Me.RBHotelPreDefined.UseVisualStyleBackColor = True
        '
        'RBHotelUserEntered
        '
        Me.RBHotelUserEntered.AutoSize = True
        Me.RBHotelUserEntered.Location = New System.Drawing.Point(6, 20)
        Me.RBHotelUserEntered.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBHotelUserEntered.Name = "RBHotelUserEntered"
        Me.RBHotelUserEntered.Size = New System.Drawing.Size(197, 19)
        Me.RBHotelUserEntered.TabIndex = 0
        Me.RBHotelUserEntered.TabStop = True
        Me.RBHotelUserEntered.Text = "Updated through User Interface"
        Me.RBHotelUserEntered.UseVisualStyleBackColor = True
        '
        'GroupBoxEX3
        '
        Me.GroupBoxEX3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX3.Controls.Add(Me.RBTTPreDefined)
        Me.GroupBoxEX3.Controls.Add(Me.RBTTUserEntered)
        Me.GroupBoxEX3.Location = New System.Drawing.Point(8, 20)
        Me.GroupBoxEX3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX3.Name = "GroupBoxEX3"
        Me.GroupBoxEX3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX3.Size = New System.Drawing.Size(225, 72)
        Me.GroupBoxEX3.TabIndex = 0
        Me.GroupBoxEX3.TabStop = False
        Me.GroupBoxEX3.Text = "Travel Desk CAB Rates"
        '
        'RBTTPreDefined
        '
        Me.RBTTPreDefined.AutoSize = True
        Me.RBTTPreDefined.Location = New System.Drawing.Point(6, 45)
        Me.RBTTPreDefined.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBTTPreDefined.Name = "RBTTPreDefined"
        Me.RBTTPreDefined.Size = New System.Drawing.Size(213, 19)
        Me.RBTTPreDefined.TabIndex = 1
        Me.RBTTPreDefined.TabStop = True
        Me.RBTTPreDefined.Text = "Through Pre-Defined Master Table"
        Me.RBTTPreDefined.UseVisualStyleBackColor = True
        '
        'RBTTUserEntered
        '
        Me.RBTTUserEntered.AutoSize = True
        Me.RBTTUserEntered.Location = New System.Drawing.Point(6, 20)
        Me.RBTTUserEntered.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RBTTUserEntered.Name = "RBTTUserEntered"
        Me.RBTTUserEntered.Size = New System.Drawing.Size(197, 19)
        Me.RBTTUserEntered.TabIndex = 0
        Me.RBTTUserEntered.TabStop = True
        Me.RBTTUserEntered.Text = "Updated through User Interface"
        Me.RBTTUserEntered.UseVisualStyleBackColor = True
        '
        'TabPageEPBX
        '
        Me.TabPageEPBX.BackColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.TabPageEPBX.BackgroundImage = CType(resources.GetObject("TabPageEPBX.BackgroundImage"), System.Drawing.Image)
        Me.TabPageEPBX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageEPBX.Controls.Add(Me.TabControlEx1)
        Me.TabPageEPBX.Controls.Add(Me.TBLocalCallRate)
        Me.TabPageEPBX.Controls.Add(Me.Label58)
        Me.TabPageEPBX.Controls.Add(Me.GroupBoxEX4)
        Me.TabPageEPBX.Controls.Add(Me.Chk_EPBX)
        Me.TabPageEPBX.Controls.Add(Me.Label29)
        Me.TabPageEPBX.Controls.Add(Me.ComboBoxEPBX)
        Me.TabPageEPBX.Location = New System.Drawing.Point(4, 44)
        Me.TabPageEPBX.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageEPBX.Name = "TabPageEPBX"
        Me.TabPageEPBX.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPageEPBX.Size = New System.Drawing.Size(1000, 532)
        Me.TabPageEPBX.TabIndex = 3
        Me.TabPageEPBX.Text = "4-EPBX"
        '
        'TabControlEx1
        '
        Me.TabControlEx1.Controls.Add(Me.TBSTDRate1)
        Me.TabControlEx1.Controls.Add(Me.TBSTDRate2)
        Me.TabControlEx1.Location = New System.Drawing.Point(42, 298)
        Me.TabControlEx1.Name = "TabControlEx1"
        Me.TabControlEx1.SelectedIndex = 0
        Me.TabControlEx1.Size = New System.Drawing.Size(304, 185)
        Me.TabControlEx1.TabIndex = 59
        '
        'TBSTDRate1
        '
        Me.TBSTDRate1.BackColor = System.Drawing.Color.Khaki
        Me.TBSTDRate1.Controls.Add(Me.TBRulesHC)
        Me.TBSTDRate1.Controls.Add(Me.TBRulesSTRate)
        Me.TBSTDRate1.Controls.Add(Me.TBRulesPulseRate)
        Me.TBSTDRate1.Controls.Add(Me.Label32)
        Me.TBSTDRate1.Controls.Add(Me.Label31)
        Me.TBSTDRate1.Controls.Add(Me.Label30)
        Me.TBSTDRate1.Location = New System.Drawing.Point(4, 24)
        Me.TBSTDRate1.Name = "TBSTDRate1"
        Me.TBSTDRate1.Padding = New System.Windows.Forms.Padding(3)
        Me.TBSTDRate1.Size = New System.Drawing.Size(296, 157)
        Me.TBSTDRate1.TabIndex = 0
        Me.TBSTDRate1.Text = "AS Per Rules"
        '
        'TBRulesHC
        '
        Me.TBRulesHC.DecLen = 2
        Me.TBRulesHC.Location = New System.Drawing.Point(206, 96)
        Me.TBRulesHC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBRulesHC.MaxLength = 7
        Me.TBRulesHC.Name = "TBRulesHC"
        Me.TBRulesHC.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBRulesHC.Onchanged = False
        Me.TBRulesHC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRulesHC.Size = New System.Drawing.Size(61, 21)
        Me.TBRulesHC.TabIndex = 59
        Me.TBRulesHC.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'TBRulesSTRate
        '
        Me.TBRulesSTRate.DecLen = 2
        Me.TBRulesSTRate.Location = New System.Drawing.Point(206, 69)
        Me.TBRulesSTRate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBRulesSTRate.MaxLength = 7
        Me.TBRulesSTRate.Name = "TBRulesSTRate"
        Me.TBRulesSTRate.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBRulesSTRate.Onchanged = False
        Me.TBRulesSTRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRulesSTRate.Size = New System.Drawing.Size(61, 21)
        Me.TBRulesSTRate.TabIndex = 58
        Me.TBRulesSTRate.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'TBRulesPulseRate
        '
        Me.TBRulesPulseRate.BackColor = System.Drawing.Color.White
        Me.TBRulesPulseRate.DecLen = 2
        Me.TBRulesPulseRate.Location = New System.Drawing.Point(206, 39)
        Me.TBRulesPulseRate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBRulesPulseRate.MaxLength = 7
        Me.TBRulesPulseRate.Name = "TBRulesPulseRate"
        Me.TBRulesPulseRate.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBRulesPulseRate.Onchanged = False
        Me.TBRulesPulseRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRulesPulseRate.Size = New System.Drawing.Size(61, 21)
        Me.TBRulesPulseRate.TabIndex = 57
        Me.TBRulesPulseRate.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(29, 99)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(138, 15)
        Me.Label32.TabIndex = 56
        Me.Label32.Text = "Handling Chgs By Hotel"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(73, 72)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(97, 15)
        Me.Label31.TabIndex = 55
        Me.Label31.Text = "Service Tax Rate"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(88, 42)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(90, 15)
        Me.Label30.TabIndex = 54
        Me.Label30.Text = "Rate Per Pulse"
        '
        'TBSTDRate2
        '
        Me.TBSTDRate2.BackColor = System.Drawing.Color.PaleGreen
        Me.TBSTDRate2.Controls.Add(Me.TBHotelISDRate)
        Me.TBSTDRate2.Controls.Add(Me.Label36)
        Me.TBSTDRate2.Controls.Add(Me.Label33)
        Me.TBSTDRate2.Controls.Add(Me.Label34)
        Me.TBSTDRate2.Controls.Add(Me.Label35)
        Me.TBSTDRate2.Controls.Add(Me.TBHotelISDPulse)
        Me.TBSTDRate2.Controls.Add(Me.TBHotelSTDRate)
        Me.TBSTDRate2.Controls.Add(Me.TBHotelSTDPulse)
        Me.TBSTDRate2.Location = New System.Drawing.Point(4, 22)
        Me.TBSTDRate2.Name = "TBSTDRate2"
        Me.TBSTDRate2.Padding = New System.Windows.Forms.Padding(3)
        Me.TBSTDRate2.Size = New System.Drawing.Size(296, 159)
        Me.TBSTDRate2.TabIndex = 1
        Me.TBSTDRate2.Text = "AS Per Hotel"
        '
        'TBHotelISDRate
        '
        Me.TBHotelISDRate.DecLen = 2
        Me.TBHotelISDRate.Location = New System.Drawing.Point(187, 111)
        Me.TBHotelISDRate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBHotelISDRate.MaxLength = 7
        Me.TBHotelISDRate.Name = "TBHotelISDRate"
        Me.TBHotelISDRate.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBHotelISDRate.Onchanged = False
        Me.TBHotelISDRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBHotelISDRate.Size = New System.Drawing.Size(61, 21)
        Me.TBHotelISDRate.TabIndex = 69
        Me.TBHotelISDRate.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(54, 114)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(113, 15)
        Me.Label36.TabIndex = 68
        Me.Label36.Text = "ISD Rate Per Pulse"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(115, 87)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(62, 15)
        Me.Label33.TabIndex = 64
        Me.Label33.Text = "ISD Pulse"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(48, 59)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(117, 15)
        Me.Label34.TabIndex = 63
        Me.Label34.Text = "STD Rate Per Pulse"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(110, 29)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(66, 15)
        Me.Label35.TabIndex = 62
        Me.Label35.Text = "STD Pulse"
        '
        'TBHotelISDPulse
        '
        Me.TBHotelISDPulse.DecLen = 0
        Me.TBHotelISDPulse.Location = New System.Drawing.Point(187, 83)
        Me.TBHotelISDPulse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBHotelISDPulse.MaxLength = 3
        Me.TBHotelISDPulse.Name = "TBHotelISDPulse"
        Me.TBHotelISDPulse.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBHotelISDPulse.Onchanged = False
        Me.TBHotelISDPulse.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBHotelISDPulse.Size = New System.Drawing.Size(61, 21)
        Me.TBHotelISDPulse.TabIndex = 67
        Me.TBHotelISDPulse.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'TBHotelSTDRate
        '
        Me.TBHotelSTDRate.DecLen = 2
        Me.TBHotelSTDRate.Location = New System.Drawing.Point(187, 55)
        Me.TBHotelSTDRate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBHotelSTDRate.MaxLength = 7
        Me.TBHotelSTDRate.Name = "TBHotelSTDRate"
        Me.TBHotelSTDRate.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBHotelSTDRate.Onchanged = False
        Me.TBHotelSTDRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBHotelSTDRate.Size = New System.Drawing.Size(61, 21)
        Me.TBHotelSTDRate.TabIndex = 66
        Me.TBHotelSTDRate.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'TBHotelSTDPulse
        '
        Me.TBHotelSTDPulse.BackColor = System.Drawing.Color.White
        Me.TBHotelSTDPulse.DecLen = 0
        Me.TBHotelSTDPulse.Location = New System.Drawing.Point(187, 25)
        Me.TBHotelSTDPulse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBHotelSTDPulse.MaxLength = 3
        Me.TBHotelSTDPulse.Name = "TBHotelSTDPulse"
        Me.TBHotelSTDPulse.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBHotelSTDPulse.Onchanged = False
        Me.TBHotelSTDPulse.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBHotelSTDPulse.Size = New System.Drawing.Size(61, 21)
        Me.TBHotelSTDPulse.TabIndex = 65
        Me.TBHotelSTDPulse.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'TBLocalCallRate
        '
        Me.TBLocalCallRate.BackColor = System.Drawing.Color.White
        Me.TBLocalCallRate.DecLen = 0
        Me.TBLocalCallRate.Location = New System.Drawing.Point(344, 154)
        Me.TBLocalCallRate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TBLocalCallRate.MaxLength = 3
        Me.TBLocalCallRate.Name = "TBLocalCallRate"
        Me.TBLocalCallRate.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBLocalCallRate.Onchanged = False
        Me.TBLocalCallRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLocalCallRate.Size = New System.Drawing.Size(61, 21)
        Me.TBLocalCallRate.TabIndex = 58
        Me.TBLocalCallRate.TextCase = JalroDex.TBNUmber.TextCase1.NONE
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Location = New System.Drawing.Point(210, 160)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(91, 15)
        Me.Label58.TabIndex = 55
        Me.Label58.Text = "Local Call Rate"
        '
        'GroupBoxEX4
        '
        Me.GroupBoxEX4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxEX4.Controls.Add(Me.RBSTDNORules)
        Me.GroupBoxEX4.Controls.Add(Me.RBSTDRules)
        Me.GroupBoxEX4.Location = New System.Drawing.Point(36, 199)
        Me.GroupBoxEX4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX4.Name = "GroupBoxEX4"
        Me.GroupBoxEX4.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxEX4.Size = New System.Drawing.Size(371, 74)
        Me.GroupBoxEX4.TabIndex = 51
        Me.GroupBoxEX4.TabStop = False

    End Sub

End Class
