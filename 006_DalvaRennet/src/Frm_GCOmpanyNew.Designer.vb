<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GCOmpanyNew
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
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ComboBoxCategories = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCategory = New System.Windows.Forms.ComboBox()
        Me.LabelCount = New System.Windows.Forms.Label()
        Me.TBState = New JalroDex.PBTBList()
        Me.TBTerms = New JalroDex.TBNUmber()
        Me.TBEMail = New JalroDex.TBNUmber()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBFax = New JalroDex.TBNUmber()
        Me.TBPhone = New JalroDex.TBNUmber()
        Me.TBContactPerson = New JalroDex.TBNUmber()
        Me.TBPin = New JalroDex.TBNUmber()
        Me.TBCity = New JalroDex.TBNUmber()
        Me.TBAdd3 = New JalroDex.TBNUmber()
        Me.TBAdd2 = New JalroDex.TBNUmber()
        Me.TBAdd1 = New JalroDex.TBNUmber()
        Me.TBName = New JalroDex.TBNUmber()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.ButtonGEnPw = New System.Windows.Forms.Button()
        Me.CBOnlineAllowed = New System.Windows.Forms.CheckBox()
        Me.CBGateWay = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonCancel1 = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBoxRentType = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RentType1 = New System.Windows.Forms.RadioButton()
        Me.RentType2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LTType1 = New System.Windows.Forms.RadioButton()
        Me.LTType2 = New System.Windows.Forms.RadioButton()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.PBName = New JalroDex.PBTBList()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(882, 550)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(71, 23)
        Me.ButtonExit.TabIndex = 1
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ComboBoxCategories
        '
        Me.ComboBoxCategories.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCategories.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCategories.FormattingEnabled = True
        Me.ComboBoxCategories.Location = New System.Drawing.Point(12, 39)
        Me.ComboBoxCategories.Name = "ComboBoxCategories"
        Me.ComboBoxCategories.Size = New System.Drawing.Size(195, 21)
        Me.ComboBoxCategories.TabIndex = 4
        Me.ComboBoxCategories.Visible = False
        '
        'ComboBoxCategory
        '
        Me.ComboBoxCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCategory.FormattingEnabled = True
        Me.ComboBoxCategory.Items.AddRange(New Object() {"No Filter", "State", "City", "Address Line 3", "Address Line 2", "Address Line 1"})
        Me.ComboBoxCategory.Location = New System.Drawing.Point(12, 12)
        Me.ComboBoxCategory.Name = "ComboBoxCategory"
        Me.ComboBoxCategory.Size = New System.Drawing.Size(153, 21)
        Me.ComboBoxCategory.TabIndex = 3
        '
        'LabelCount
        '
        Me.LabelCount.BackColor = System.Drawing.Color.Transparent
        Me.LabelCount.Location = New System.Drawing.Point(12, 63)
        Me.LabelCount.Name = "LabelCount"
        Me.LabelCount.Size = New System.Drawing.Size(112, 17)
        Me.LabelCount.TabIndex = 50
        Me.LabelCount.Text = "Name"
        Me.LabelCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBState
        '
        Me.TBState.CNSTR = Nothing
        Me.TBState.DPMember = Nothing
        Me.TBState.Enabled = False
        Me.TBState.ListItemsCount = 0
        Me.TBState.Location = New System.Drawing.Point(423, 187)
        Me.TBState.Name = "TBState"
        Me.TBState.SHLSTBOX = False
        Me.TBState.Size = New System.Drawing.Size(228, 21)
        Me.TBState.SQL = Nothing
        Me.TBState.TabIndex = 72
        Me.TBState.VALMember = Nothing
        '
        'TBTerms
        '
        Me.TBTerms.BackColor = System.Drawing.Color.Gainsboro
        Me.TBTerms.DecLen = CType(0, Short)
        Me.TBTerms.Location = New System.Drawing.Point(423, 346)
        Me.TBTerms.MaxLength = 2000
        Me.TBTerms.Multiline = True
        Me.TBTerms.Name = "TBTerms"
        Me.TBTerms.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBTerms.Onchanged = False
        Me.TBTerms.ReadOnly = True
        Me.TBTerms.Size = New System.Drawing.Size(533, 69)
        Me.TBTerms.TabIndex = 71
        Me.TBTerms.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBEMail
        '
        Me.TBEMail.BackColor = System.Drawing.Color.Gainsboro
        Me.TBEMail.DecLen = CType(0, Short)
        Me.TBEMail.Location = New System.Drawing.Point(423, 318)
        Me.TBEMail.MaxLength = 50
        Me.TBEMail.Name = "TBEMail"
        Me.TBEMail.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBEMail.Onchanged = False
        Me.TBEMail.ReadOnly = True
        Me.TBEMail.Size = New System.Drawing.Size(230, 20)
        Me.TBEMail.TabIndex = 70
        Me.TBEMail.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(305, 346)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 17)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "Terms And Conditions"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(305, 318)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 17)
        Me.Label9.TabIndex = 68
        Me.Label9.Text = "E-Mail"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(305, 292)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 17)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "Fax"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(305, 266)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 17)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Phone No(s)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(305, 240)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 17)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "Contact Person"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(305, 214)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 17)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "PIN"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(305, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 17)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "State"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(305, 162)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 17)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "City"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(302, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 17)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(302, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 17)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBFax
        '
        Me.TBFax.BackColor = System.Drawing.Color.Gainsboro
        Me.TBFax.DecLen = CType(0, Short)
        Me.TBFax.Location = New System.Drawing.Point(423, 291)
        Me.TBFax.MaxLength = 50
        Me.TBFax.Name = "TBFax"
        Me.TBFax.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBFax.Onchanged = False
        Me.TBFax.ReadOnly = True
        Me.TBFax.Size = New System.Drawing.Size(230, 20)
        Me.TBFax.TabIndex = 59
        Me.TBFax.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBPhone
        '
        Me.TBPhone.BackColor = System.Drawing.Color.Gainsboro
        Me.TBPhone.DecLen = CType(0, Short)
        Me.TBPhone.Location = New System.Drawing.Point(423, 265)
        Me.TBPhone.MaxLength = 50
        Me.TBPhone.Name = "TBPhone"
        Me.TBPhone.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBPhone.Onchanged = False
        Me.TBPhone.ReadOnly = True
        Me.TBPhone.Size = New System.Drawing.Size(230, 20)
        Me.TBPhone.TabIndex = 58
        Me.TBPhone.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBContactPerson
        '
        Me.TBContactPerson.BackColor = System.Drawing.Color.Gainsboro
        Me.TBContactPerson.DecLen = CType(0, Short)
        Me.TBContactPerson.Location = New System.Drawing.Point(423, 239)
        Me.TBContactPerson.MaxLength = 50
        Me.TBContactPerson.Name = "TBContactPerson"
        Me.TBContactPerson.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBContactPerson.Onchanged = False
        Me.TBContactPerson.ReadOnly = True
        Me.TBContactPerson.Size = New System.Drawing.Size(230, 20)
        Me.TBContactPerson.TabIndex = 57
        Me.TBContactPerson.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBPin
        '
        Me.TBPin.BackColor = System.Drawing.Color.Gainsboro
        Me.TBPin.DecLen = CType(0, Short)
        Me.TBPin.Location = New System.Drawing.Point(423, 213)
        Me.TBPin.MaxLength = 10
        Me.TBPin.Name = "TBPin"
        Me.TBPin.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBPin.Onchanged = False
        Me.TBPin.ReadOnly = True
        Me.TBPin.Size = New System.Drawing.Size(230, 20)
        Me.TBPin.TabIndex = 56
        Me.TBPin.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBCity
        '
        Me.TBCity.BackColor = System.Drawing.Color.Gainsboro
        Me.TBCity.DecLen = CType(0, Short)
        Me.TBCity.Location = New System.Drawing.Point(423, 161)
        Me.TBCity.MaxLength = 20
        Me.TBCity.Name = "TBCity"
        Me.TBCity.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBCity.Onchanged = False
        Me.TBCity.ReadOnly = True
        Me.TBCity.Size = New System.Drawing.Size(230, 20)
        Me.TBCity.TabIndex = 55
        Me.TBCity.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBAdd3
        '
        Me.TBAdd3.BackColor = System.Drawing.Color.Gainsboro
        Me.TBAdd3.DecLen = CType(0, Short)
        Me.TBAdd3.Location = New System.Drawing.Point(423, 135)
        Me.TBAdd3.MaxLength = 50
        Me.TBAdd3.Name = "TBAdd3"
        Me.TBAdd3.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBAdd3.Onchanged = False
        Me.TBAdd3.ReadOnly = True
        Me.TBAdd3.Size = New System.Drawing.Size(230, 20)
        Me.TBAdd3.TabIndex = 54
        Me.TBAdd3.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBAdd2
        '
        Me.TBAdd2.BackColor = System.Drawing.Color.Gainsboro
        Me.TBAdd2.DecLen = CType(0, Short)
        Me.TBAdd2.Location = New System.Drawing.Point(423, 109)
        Me.TBAdd2.MaxLength = 50
        Me.TBAdd2.Name = "TBAdd2"
        Me.TBAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBAdd2.Onchanged = False
        Me.TBAdd2.ReadOnly = True
        Me.TBAdd2.Size = New System.Drawing.Size(230, 20)
        Me.TBAdd2.TabIndex = 53
        Me.TBAdd2.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBAdd1
        '
        Me.TBAdd1.BackColor = System.Drawing.Color.Gainsboro
        Me.TBAdd1.DecLen = CType(0, Short)
        Me.TBAdd1.Location = New System.Drawing.Point(423, 83)
        Me.TBAdd1.MaxLength = 50
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBAdd1.Onchanged = False
        Me.TBAdd1.ReadOnly = True
        Me.TBAdd1.Size = New System.Drawing.Size(230, 20)
        Me.TBAdd1.TabIndex = 52
        Me.TBAdd1.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBName
        '
        Me.TBName.BackColor = System.Drawing.Color.Gainsboro
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Location = New System.Drawing.Point(423, 57)
        Me.TBName.MaxLength = 50
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBName.Onchanged = False
        Me.TBName.ReadOnly = True
        Me.TBName.Size = New System.Drawing.Size(230, 20)
        Me.TBName.TabIndex = 51
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(659, 139)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(275, 199)
        Me.ListBox1.TabIndex = 73
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(364, 424)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 17)
        Me.Label14.TabIndex = 75
        Me.Label14.Text = "GSTIN"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBGSTIN
        '
        Me.TBGSTIN.BackColor = System.Drawing.Color.Gainsboro
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(423, 424)
        Me.TBGSTIN.MaxLength = 50
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.NOTNumeric
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnly = True
        Me.TBGSTIN.Size = New System.Drawing.Size(230, 20)
        Me.TBGSTIN.TabIndex = 74
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'ButtonGEnPw
        '
        Me.ButtonGEnPw.Location = New System.Drawing.Point(588, 465)
        Me.ButtonGEnPw.Name = "ButtonGEnPw"
        Me.ButtonGEnPw.Size = New System.Drawing.Size(239, 34)
        Me.ButtonGEnPw.TabIndex = 78
        Me.ButtonGEnPw.Text = "Generate Default Password for all"
        Me.ButtonGEnPw.UseVisualStyleBackColor = True
        '
        'CBOnlineAllowed
        '
        Me.CBOnlineAllowed.AutoSize = True
        Me.CBOnlineAllowed.Enabled = False
        Me.CBOnlineAllowed.Location = New System.Drawing.Point(486, 475)
        Me.CBOnlineAllowed.Name = "CBOnlineAllowed"
        Me.CBOnlineAllowed.Size = New System.Drawing.Size(96, 17)
        Me.CBOnlineAllowed.TabIndex = 77
        Me.CBOnlineAllowed.Text = "Online Allowed"
        Me.CBOnlineAllowed.UseVisualStyleBackColor = True
        '
        'CBGateWay
        '
        Me.CBGateWay.AutoSize = True
        Me.CBGateWay.Enabled = False
        Me.CBGateWay.Location = New System.Drawing.Point(298, 475)
        Me.CBGateWay.Name = "CBGateWay"
        Me.CBGateWay.Size = New System.Drawing.Size(157, 17)
        Me.CBGateWay.TabIndex = 76
        Me.CBGateWay.Text = "Online Payment Compulsory"
        Me.CBGateWay.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(848, 517)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 79
        Me.Label13.Text = "password"
        '
        'ButtonCancel1
        '
        Me.ButtonCancel1.Enabled = False
        Me.ButtonCancel1.Location = New System.Drawing.Point(811, 550)
        Me.ButtonCancel1.Name = "ButtonCancel1"
        Me.ButtonCancel1.Size = New System.Drawing.Size(71, 23)
        Me.ButtonCancel1.TabIndex = 84
        Me.ButtonCancel1.Text = "&Cancel"
        Me.ButtonCancel1.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(740, 550)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(71, 23)
        Me.ButtonSave.TabIndex = 83
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(669, 550)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(71, 23)
        Me.ButtonEdit.TabIndex = 82
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(598, 550)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(71, 23)
        Me.ButtonNew.TabIndex = 81
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(527, 550)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(71, 23)
        Me.ButtonRefresh.TabIndex = 80
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Location = New System.Drawing.Point(873, 433)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(80, 33)
        Me.ButtonPrint.TabIndex = 85
        Me.ButtonPrint.Text = "&Print"
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(527, 504)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 17)
        Me.Label12.TabIndex = 86
        Me.Label12.Text = "Rent Type"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxRentType
        '
        Me.ComboBoxRentType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRentType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRentType.FormattingEnabled = True
        Me.ComboBoxRentType.Location = New System.Drawing.Point(530, 523)
        Me.ComboBoxRentType.Name = "ComboBoxRentType"
        Me.ComboBoxRentType.Size = New System.Drawing.Size(294, 21)
        Me.ComboBoxRentType.TabIndex = 89
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.RentType1)
        Me.GroupBox2.Controls.Add(Me.RentType2)
        Me.GroupBox2.Location = New System.Drawing.Point(356, 504)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(165, 69)
        Me.GroupBox2.TabIndex = 88
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rent Type"
        '
        'RentType1
        '
        Me.RentType1.AutoSize = True
        Me.RentType1.Checked = True
        Me.RentType1.Location = New System.Drawing.Point(27, 18)
        Me.RentType1.Name = "RentType1"
        Me.RentType1.Size = New System.Drawing.Size(77, 17)
        Me.RentType1.TabIndex = 0
        Me.RentType1.TabStop = True
        Me.RentType1.Text = "Rack Rate"
        Me.RentType1.UseVisualStyleBackColor = True
        '
        'RentType2
        '
        Me.RentType2.AutoSize = True
        Me.RentType2.Location = New System.Drawing.Point(27, 41)
        Me.RentType2.Name = "RentType2"
        Me.RentType2.Size = New System.Drawing.Size(103, 17)
        Me.RentType2.TabIndex = 1
        Me.RentType2.Text = "Negotiated Rate"
        Me.RentType2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.LTType1)
        Me.GroupBox1.Controls.Add(Me.LTType2)
        Me.GroupBox1.Location = New System.Drawing.Point(176, 504)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 69)
        Me.GroupBox1.TabIndex = 87
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "LT Charging Method"
        '
        'LTType1
        '
        Me.LTType1.AutoSize = True
        Me.LTType1.Checked = True
        Me.LTType1.Location = New System.Drawing.Point(16, 18)
        Me.LTType1.Name = "LTType1"
        Me.LTType1.Size = New System.Drawing.Size(65, 17)
        Me.LTType1.TabIndex = 0
        Me.LTType1.TabStop = True
        Me.LTType1.Text = "LT Extra"
        Me.LTType1.UseVisualStyleBackColor = True
        '
        'LTType2
        '
        Me.LTType2.AutoSize = True
        Me.LTType2.Location = New System.Drawing.Point(16, 41)
        Me.LTType2.Name = "LTType2"
        Me.LTType2.Size = New System.Drawing.Size(138, 17)
        Me.LTType2.TabIndex = 1
        Me.LTType2.Text = "LT Inclusive (Nett Rent)"
        Me.LTType2.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(657, 57)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(275, 199)
        Me.ListBox2.TabIndex = 90
        '
        'PBName
        '
        Me.PBName.CNSTR = Nothing
        Me.PBName.DPMember = Nothing
        Me.PBName.ListItemsCount = 0
        Me.PBName.Location = New System.Drawing.Point(421, 25)
        Me.PBName.Name = "PBName"
        Me.PBName.SHLSTBOX = False
        Me.PBName.Size = New System.Drawing.Size(229, 26)
        Me.PBName.SQL = Nothing
        Me.PBName.TabIndex = 91
        Me.PBName.VALMember = Nothing
        '
        'Frm_GCOmpanyNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.Controls.Add(Me.PBName)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComboBoxRentType)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.ButtonCancel1)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CBOnlineAllowed)
        Me.Controls.Add(Me.CBGateWay)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TBGSTIN)
        Me.Controls.Add(Me.TBState)
        Me.Controls.Add(Me.TBEMail)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBFax)
        Me.Controls.Add(Me.TBPhone)
        Me.Controls.Add(Me.TBContactPerson)
        Me.Controls.Add(Me.TBPin)
        Me.Controls.Add(Me.TBCity)
        Me.Controls.Add(Me.TBAdd3)
        Me.Controls.Add(Me.TBAdd2)
        Me.Controls.Add(Me.TBAdd1)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.LabelCount)
        Me.Controls.Add(Me.ComboBoxCategories)
        Me.Controls.Add(Me.ComboBoxCategory)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.TBTerms)
        Me.Controls.Add(Me.ButtonGEnPw)
        Me.Name = "Frm_GCOmpanyNew"
        Me.Text = "Frm_GCOmpanyNew"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ComboBoxCategories As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCategory As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCount As System.Windows.Forms.Label
    Friend WithEvents TBState As JalroDex.PBTBList
    Friend WithEvents TBTerms As JalroDex.TBNUmber
    Friend WithEvents TBEMail As JalroDex.TBNUmber
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBFax As JalroDex.TBNUmber
    Friend WithEvents TBPhone As JalroDex.TBNUmber
    Friend WithEvents TBContactPerson As JalroDex.TBNUmber
    Friend WithEvents TBPin As JalroDex.TBNUmber
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents TBAdd3 As JalroDex.TBNUmber
    Friend WithEvents TBAdd2 As JalroDex.TBNUmber
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TBGSTIN As JalroDex.TBNUmber
    Friend WithEvents ButtonGEnPw As System.Windows.Forms.Button
    Friend WithEvents CBOnlineAllowed As System.Windows.Forms.CheckBox
    Friend WithEvents CBGateWay As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel1 As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxRentType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RentType1 As System.Windows.Forms.RadioButton
    Friend WithEvents RentType2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LTType1 As System.Windows.Forms.RadioButton
    Friend WithEvents LTType2 As System.Windows.Forms.RadioButton
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents PBName As JalroDex.PBTBList
End Class
