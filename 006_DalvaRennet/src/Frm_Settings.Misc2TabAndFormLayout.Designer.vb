Partial Class Frm_Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'Txt_Voucher_Eject
        '
        Me.Txt_Voucher_Eject.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Txt_Voucher_Eject.MaxLength = 3
        Me.Txt_Voucher_Eject.Name = "Txt_Voucher_Eject"
        Me.Txt_Voucher_Eject.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.Txt_Voucher_Eject.Onchanged = False
        Me.Txt_Voucher_Eject.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Txt_Voucher_Eject.Size = New System.Drawing.Size(49, 21)
        Me.Txt_Voucher_Eject.TabIndex = 48
        Me.Txt_Voucher_Eject.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(10, 82)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(234, 82)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "No.of Blank Lines to be printed after Printing Individual Vouchers after Voucher " &
    "Posting - 0 will eject the Paper. Other numbers will make the printer to print t" &
    "hat much of Blank Lines"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(13, 31)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(162, 29)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Cheque Leaf Linking"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(175, 31)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(183, 29)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Cheque Format Setting"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Chk_G_ShowAllAc
        '
        Me.Chk_G_ShowAllAc.BackColor = System.Drawing.Color.Transparent
        Me.Chk_G_ShowAllAc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_G_ShowAllAc.Location = New System.Drawing.Point(13, 490)
        Me.Chk_G_ShowAllAc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chk_G_ShowAllAc.Name = "Chk_G_ShowAllAc"
        Me.Chk_G_ShowAllAc.Size = New System.Drawing.Size(301, 38)
        Me.Chk_G_ShowAllAc.TabIndex = 53
        Me.Chk_G_ShowAllAc.Text = "Show all Accounts on Voucher Posting (Including System Accounts)"
        Me.Chk_G_ShowAllAc.UseVisualStyleBackColor = False
        '
        'Txt_AutoLogoutTime
        '
        Me.Txt_AutoLogoutTime.DecLen = CType(0, Short)
        Me.Txt_AutoLogoutTime.Location = New System.Drawing.Point(655, 198)
        Me.Txt_AutoLogoutTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Txt_AutoLogoutTime.MaxLength = 3
        Me.Txt_AutoLogoutTime.Name = "Txt_AutoLogoutTime"
        Me.Txt_AutoLogoutTime.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.Txt_AutoLogoutTime.Onchanged = False
        Me.Txt_AutoLogoutTime.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Txt_AutoLogoutTime.Size = New System.Drawing.Size(49, 21)
        Me.Txt_AutoLogoutTime.TabIndex = 58
        Me.Txt_AutoLogoutTime.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'txt_idletime
        '
        Me.txt_idletime.DecLen = CType(0, Short)
        Me.txt_idletime.Location = New System.Drawing.Point(655, 176)
        Me.txt_idletime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt_idletime.MaxLength = 3
        Me.txt_idletime.Name = "txt_idletime"
        Me.txt_idletime.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.txt_idletime.Onchanged = False
        Me.txt_idletime.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.txt_idletime.Size = New System.Drawing.Size(49, 21)
        Me.txt_idletime.TabIndex = 56
        Me.txt_idletime.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"25", "26", "465", "587"})
        Me.ComboBox1.Location = New System.Drawing.Point(823, 113)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(52, 23)
        Me.ComboBox1.TabIndex = 79
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label112)
        Me.TabPage4.Controls.Add(Me.CB_CheckoutValidation)
        Me.TabPage4.Controls.Add(Me.Button12)
        Me.TabPage4.Controls.Add(Me.Label111)
        Me.TabPage4.Controls.Add(Me.TBFoodLine)
        Me.TabPage4.Controls.Add(Me.Label108)
        Me.TabPage4.Controls.Add(Me.ManualGNO)
        Me.TabPage4.Controls.Add(Me.CB_GnomanualSetting)
        Me.TabPage4.Controls.Add(Me.TBExtraRentGraceTime)
        Me.TabPage4.Controls.Add(Me.Label107)
        Me.TabPage4.Controls.Add(Me.CBshiftrent)
        Me.TabPage4.Controls.Add(Me.CB_GSTCHECK)
        Me.TabPage4.Controls.Add(Me.TBMSME)
        Me.TabPage4.Controls.Add(Me.Label105)
        Me.TabPage4.Controls.Add(Me.CB_G_PrintDeleted)
        Me.TabPage4.Controls.Add(Me.cb_nohallcharges)
        Me.TabPage4.Controls.Add(Me.CB_BANQDifferent)
        Me.TabPage4.Controls.Add(Me.CBGLCheck)
        Me.TabPage4.Controls.Add(Me.LabelDueltter)
        Me.TabPage4.Controls.Add(Me.Label102)
        Me.TabPage4.Controls.Add(Me.TBTEXT)
        Me.TabPage4.Location = New System.Drawing.Point(4, 44)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1000, 532)
        Me.TabPage4.TabIndex = 8
        Me.TabPage4.Text = "Misc. 2"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(811, 366)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(44, 15)
        Me.Label112.TabIndex = 30
        Me.Label112.Text = "Earlier"
        '
        'CB_CheckoutValidation
        '
        Me.CB_CheckoutValidation.AutoSize = True
        Me.CB_CheckoutValidation.Location = New System.Drawing.Point(677, 365)
        Me.CB_CheckoutValidation.Name = "CB_CheckoutValidation"
        Me.CB_CheckoutValidation.Size = New System.Drawing.Size(134, 19)
        Me.CB_CheckoutValidation.TabIndex = 29
        Me.CB_CheckoutValidation.Text = "Checkout Validation"
        Me.CB_CheckoutValidation.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(764, 333)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(77, 26)
        Me.Button12.TabIndex = 28
        Me.Button12.Text = "Default"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(674, 315)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(173, 15)
        Me.Label111.TabIndex = 27
        Me.Label111.Text = "Narration for Food Line of Bills"
        '
        'TBFoodLine
        '
        Me.TBFoodLine.DecLen = CType(0, Short)
        Me.TBFoodLine.Location = New System.Drawing.Point(857, 312)
        Me.TBFoodLine.Name = "TBFoodLine"
        Me.TBFoodLine.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBFoodLine.Onchanged = False
        Me.TBFoodLine.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFoodLine.Size = New System.Drawing.Size(134, 21)
        Me.TBFoodLine.TabIndex = 26
        Me.TBFoodLine.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(674, 266)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(167, 15)
        Me.Label108.TabIndex = 25
        Me.Label108.Text = "Manual GNO starting number"
        '
        'ManualGNO
        '
        Me.ManualGNO.DecLen = CType(0, Short)
        Me.ManualGNO.Location = New System.Drawing.Point(857, 263)
        Me.ManualGNO.Name = "ManualGNO"
        Me.ManualGNO.NumOnly = JalroDex.TBNUmber.Numonly1.IntegerOnly
        Me.ManualGNO.Onchanged = False
        Me.ManualGNO.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.ManualGNO.Size = New System.Drawing.Size(81, 21)
        Me.ManualGNO.TabIndex = 24
        Me.ManualGNO.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'CB_GnomanualSetting
        '
        Me.CB_GnomanualSetting.AutoSize = True
        Me.CB_GnomanualSetting.Location = New System.Drawing.Point(675, 229)
        Me.CB_GnomanualSetting.Name = "CB_GnomanualSetting"
        Me.CB_GnomanualSetting.Size = New System.Drawing.Size(131, 19)
        Me.CB_GnomanualSetting.TabIndex = 23
        Me.CB_GnomanualSetting.Text = "GNOManualSetting"
        Me.CB_GnomanualSetting.UseVisualStyleBackColor = True
        '
        'TBExtraRentGraceTime
        '
        Me.TBExtraRentGraceTime.DecLen = CType(0, Short)
        Me.TBExtraRentGraceTime.Location = New System.Drawing.Point(921, 172)
        Me.TBExtraRentGraceTime.Name = "TBExtraRentGraceTime"
        Me.TBExtraRentGraceTime.NumOnly = JalroDex.TBNUmber.Numonly1.IntegerOnly
        Me.TBExtraRentGraceTime.Onchanged = False
        Me.TBExtraRentGraceTime.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBExtraRentGraceTime.Size = New System.Drawing.Size(70, 21)
        Me.TBExtraRentGraceTime.TabIndex = 22
        Me.TBExtraRentGraceTime.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(671, 177)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(235, 30)
        Me.Label107.TabIndex = 21
        Me.Label107.Text = "12 Noon Checkout Extra Rent Grace Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                              " &
    "                         (in min(s))"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBshiftrent
        '
        Me.CBshiftrent.AutoSize = True
        Me.CBshiftrent.Location = New System.Drawing.Point(672, 137)
        Me.CBshiftrent.Name = "CBshiftrent"
        Me.CBshiftrent.Size = New System.Drawing.Size(160, 19)
        Me.CBshiftrent.TabIndex = 20
        Me.CBshiftrent.Text = "Change Rent on Shifting"
        Me.CBshiftrent.UseVisualStyleBackColor = True
        '
        'CB_GSTCHECK
        '
        Me.CB_GSTCHECK.AutoSize = True
        Me.CB_GSTCHECK.Location = New System.Drawing.Point(671, 102)
        Me.CB_GSTCHECK.Name = "CB_GSTCHECK"
        Me.CB_GSTCHECK.Size = New System.Drawing.Size(235, 19)
        Me.CB_GSTCHECK.TabIndex = 19
        Me.CB_GSTCHECK.Text = "GST CHECK REPORT=DGV2.VISIBLE"
        Me.CB_GSTCHECK.UseVisualStyleBackColor = True
        '
        'TBMSME
        '
        Me.TBMSME.DecLen = CType(0, Short)
        Me.TBMSME.Location = New System.Drawing.Point(97, 250)
        Me.TBMSME.Name = "TBMSME"
        Me.TBMSME.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBMSME.Onchanged = False
        Me.TBMSME.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBMSME.Size = New System.Drawing.Size(230, 21)
        Me.TBMSME.TabIndex = 18
        Me.TBMSME.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(26, 256)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(65, 15)
        Me.Label105.TabIndex = 17
        Me.Label105.Text = "MSME NO."
        '
        'CB_G_PrintDeleted
        '
        Me.CB_G_PrintDeleted.AutoSize = True
        Me.CB_G_PrintDeleted.Location = New System.Drawing.Point(25, 217)
        Me.CB_G_PrintDeleted.Name = "CB_G_PrintDeleted"
        Me.CB_G_PrintDeleted.Size = New System.Drawing.Size(144, 19)
        Me.CB_G_PrintDeleted.TabIndex = 16
        Me.CB_G_PrintDeleted.Text = "Print KOT on Deletion"
        Me.CB_G_PrintDeleted.UseVisualStyleBackColor = True
        '
        'cb_nohallcharges
        '
        Me.cb_nohallcharges.AutoSize = True
        Me.cb_nohallcharges.Location = New System.Drawing.Point(26, 189)
        Me.cb_nohallcharges.Name = "cb_nohallcharges"
        Me.cb_nohallcharges.Size = New System.Drawing.Size(118, 19)
        Me.cb_nohallcharges.TabIndex = 15
        Me.cb_nohallcharges.Text = "No Hall Charges"
        Me.cb_nohallcharges.UseVisualStyleBackColor = True
        '
        'CB_BANQDifferent
        '
        Me.CB_BANQDifferent.AutoSize = True
        Me.CB_BANQDifferent.Location = New System.Drawing.Point(26, 164)
        Me.CB_BANQDifferent.Name = "CB_BANQDifferent"
        Me.CB_BANQDifferent.Size = New System.Drawing.Size(161, 19)
        Me.CB_BANQDifferent.TabIndex = 14
        Me.CB_BANQDifferent.Text = "Banquet Name  Different"
        Me.CB_BANQDifferent.UseVisualStyleBackColor = True
        '
        'CBGLCheck
        '
        Me.CBGLCheck.AutoSize = True
        Me.CBGLCheck.Location = New System.Drawing.Point(671, 67)
        Me.CBGLCheck.Name = "CBGLCheck"
        Me.CBGLCheck.Size = New System.Drawing.Size(287, 19)
        Me.CBGLCheck.TabIndex = 13
        Me.CBGLCheck.Text = "Trial Balance Daily Check (Machine Dependant)"
        Me.CBGLCheck.UseVisualStyleBackColor = True
        '
        'LabelDueltter
        '
        Me.LabelDueltter.Location = New System.Drawing.Point(373, 139)
        Me.LabelDueltter.Name = "LabelDueltter"
        Me.LabelDueltter.Size = New System.Drawing.Size(254, 17)
        Me.LabelDueltter.TabIndex = 12
        Me.LabelDueltter.Text = "Label103"
        Me.LabelDueltter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.ForeColor = System.Drawing.Color.DarkRed
        Me.Label102.Location = New System.Drawing.Point(23, 19)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(469, 15)
        Me.Label102.TabIndex = 11
        Me.Label102.Text = "FA- Due Letter Body Text   (xxxxx will be replaced by days) (Maximum 8000 charact" &
    "ers)"
        '
        'TBTEXT
        '
        Me.TBTEXT.BackColor = System.Drawing.Color.White
        Me.TBTEXT.DecLen = CType(0, Short)
        Me.TBTEXT.Location = New System.Drawing.Point(26, 37)
        Me.TBTEXT.MaxLength = 8000
        Me.TBTEXT.Multiline = True
        Me.TBTEXT.Name = "TBTEXT"
        Me.TBTEXT.NumOnly = JalroDex.TBNUmber.Numonly1.Numonly
        Me.TBTEXT.Onchanged = False
        Me.TBTEXT.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTEXT.Size = New System.Drawing.Size(601, 99)
        Me.TBTEXT.TabIndex = 10
        Me.TBTEXT.Text = "The following bills are outstanding unpaid in your account for more than XXXXX da" &
    "ys. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "We request you to look into the matter and make the payment at the earl" &
    "iest." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TBTEXT.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'DirectPosting
        '
        Me.DirectPosting.HeaderText = "Direct Posting"
        Me.DirectPosting.Name = "DirectPosting"
        Me.DirectPosting.Width = 50
        '
        'Check_AllowDelete
        '
        Me.Check_AllowDelete.Location = New System.Drawing.Point(257, 588)
        Me.Check_AllowDelete.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Check_AllowDelete.Name = "Check_AllowDelete"
        Me.Check_AllowDelete.Size = New System.Drawing.Size(426, 25)
        Me.Check_AllowDelete.TabIndex = 54
        Me.Check_AllowDelete.Text = "Allow deletion of Old BIlls Also (Beyond 48 hours)"
        Me.Check_AllowDelete.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(31, 584)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(220, 31)
        Me.Button5.TabIndex = 55
        Me.Button5.Text = "Retrieve the Previous Setting"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(31, 633)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(104, 23)
        Me.Button6.TabIndex = 56
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'NumericDGVColumn1
        '
        DataGridViewCellStyle98.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumericDGVColumn1.DefaultCellStyle = DataGridViewCellStyle98
        Me.NumericDGVColumn1.HeaderText = "Additional Copy"
        Me.NumericDGVColumn1.Name = "NumericDGVColumn1"
        Me.NumericDGVColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumericDGVColumn1.Width = 70
        '
        'ButtonViewSettings
        '
        Me.ButtonViewSettings.Location = New System.Drawing.Point(695, 583)
        Me.ButtonViewSettings.Name = "ButtonViewSettings"
        Me.ButtonViewSettings.Size = New System.Drawing.Size(127, 34)
        Me.ButtonViewSettings.TabIndex = 68
        Me.ButtonViewSettings.Text = "View/Hide Settings"
        Me.ButtonViewSettings.UseVisualStyleBackColor = True
        '
        'LV1
        '
        Me.LV1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.sno})
        Me.LV1.ForeColor = System.Drawing.SystemColors.Window
        Me.LV1.HideSelection = False
        Me.LV1.Location = New System.Drawing.Point(547, 583)
        Me.LV1.MultiSelect = False
        Me.LV1.Name = "LV1"
        Me.LV1.Size = New System.Drawing.Size(105, 62)
        Me.LV1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LV1.TabIndex = 69
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        Me.LV1.Visible = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Control Name"
        Me.ColumnHeader3.Width = 200
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Control Narration"
        Me.ColumnHeader4.Width = 250
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Previous Value"
        Me.ColumnHeader5.Width = 225
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "New Value"
        Me.ColumnHeader6.Width = 225
        '
        'sno
        '
        Me.sno.Width = 30
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Outlet Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "code"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "KOT Copies"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'CHK_BillConsolidationSplit
        '
        Me.CHK_BillConsolidationSplit.AutoSize = True
        Me.CHK_BillConsolidationSplit.BackColor = System.Drawing.Color.Transparent
        Me.CHK_BillConsolidationSplit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHK_BillConsolidationSplit.Location = New System.Drawing.Point(15, 50)
        Me.CHK_BillConsolidationSplit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CHK_BillConsolidationSplit.Name = "CHK_BillConsolidationSplit"
        Me.CHK_BillConsolidationSplit.Size = New System.Drawing.Size(224, 19)
        Me.CHK_BillConsolidationSplit.TabIndex = 92
        Me.CHK_BillConsolidationSplit.Text = "1a. Split Bill Consolidation Required"
        Me.CHK_BillConsolidationSplit.UseVisualStyleBackColor = False
        '
        'Frm_Settings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.ButtonViewSettings)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Check_AllowDelete)
        Me.Controls.Add(Me.TBUsers)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonExit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Settings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Configuration Settings"
        Me.TabPageStore.ResumeLayout(False)
        Me.TabPageStore.PerformLayout()
        Me.TabPagePrinter.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.DGV1Printers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBoxEX15.ResumeLayout(False)
        Me.GroupBoxEX15.PerformLayout()
        Me.GroupBoxEX14.ResumeLayout(False)
        Me.GroupBoxEX14.PerformLayout()
        Me.GroupBoxEX13.ResumeLayout(False)
        Me.GroupBoxEX13.PerformLayout()
        Me.GroupBoxEX12.ResumeLayout(False)
        Me.GroupBoxEX12.PerformLayout()
        Me.GroupBoxEX11.ResumeLayout(False)
        Me.GroupBoxEX11.PerformLayout()
        Me.GroupBoxEX10.ResumeLayout(False)
        Me.GroupBoxEX10.PerformLayout()
        Me.GroupBoxEX9.ResumeLayout(False)
        Me.GroupBoxEX9.PerformLayout()
        Me.GroupBoxEX8.ResumeLayout(False)
        Me.GroupBoxEX8.PerformLayout()
        Me.GroupBoxEX7.ResumeLayout(False)
        Me.GroupBoxEX7.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBoxEX6.ResumeLayout(False)
        Me.GroupBoxEX6.PerformLayout()
        Me.GroupBoxEX5.ResumeLayout(False)
        Me.GroupBoxEX5.PerformLayout()
        Me.TBUsers.ResumeLayout(False)
        Me.TabPageLodging.ResumeLayout(False)
        Me.TabControlEx2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBoxNEWFormat3.ResumeLayout(False)
        Me.GroupBoxNEWFormat3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPageServiceA.ResumeLayout(False)
        Me.TabPageServiceA.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxEX2.ResumeLayout(False)
        Me.GroupBoxEX2.PerformLayout()
        Me.GroupBoxEX1.ResumeLayout(False)
        Me.GroupBoxEX1.PerformLayout()
        Me.TabPageTravelDesk.ResumeLayout(False)
        Me.TabPageTravelDesk.PerformLayout()
        Me.GroupBoxEX19.ResumeLayout(False)
        Me.GroupBoxEX19.PerformLayout()
        Me.GroupBoxEX18.ResumeLayout(False)
        Me.GroupBoxEX18.PerformLayout()
        Me.GroupBoxEX3.ResumeLayout(False)
        Me.GroupBoxEX3.PerformLayout()
        Me.TabPageEPBX.ResumeLayout(False)
        Me.TabPageEPBX.PerformLayout()
        Me.TabControlEx1.ResumeLayout(False)
        Me.TBSTDRate1.ResumeLayout(False)
        Me.TBSTDRate1.PerformLayout()
        Me.TBSTDRate2.ResumeLayout(False)
        Me.TBSTDRate2.PerformLayout()
        Me.GroupBoxEX4.ResumeLayout(False)
        Me.GroupBoxEX4.PerformLayout()
        Me.TabPageComputers.ResumeLayout(False)
        Me.TabPageComputers.PerformLayout()
        Me.TabPageMisc.ResumeLayout(False)
        Me.TabPageMisc.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.GroupBox_PEmail.ResumeLayout(False)
        Me.GroupBox_PEmail.PerformLayout()
        Me.GroupBoxEX17.ResumeLayout(False)
        Me.GroupBoxEX17.PerformLayout()
        Me.GroupBoxEX16.ResumeLayout(False)
        Me.GroupBoxEX16.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
