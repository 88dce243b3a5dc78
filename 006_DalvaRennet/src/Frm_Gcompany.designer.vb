<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GCompany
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_GCompany))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ComboBoxCategory = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCategories = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LTType1 = New System.Windows.Forms.RadioButton()
        Me.LTType2 = New System.Windows.Forms.RadioButton()
        Me.RentType2 = New System.Windows.Forms.RadioButton()
        Me.RentType1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New JalroDex.MyDGV()
        Me.ButtonCancelEdit = New System.Windows.Forms.Button()
        Me.ButtonSaveToDatabase = New System.Windows.Forms.Button()
        Me.ComboBoxFoodPlan = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.LabelCount = New System.Windows.Forms.Label()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonCancel1 = New System.Windows.Forms.Button()
        Me.ButtonEditRentSetting = New System.Windows.Forms.Button()
        Me.TBTerms = New JalroDex.TBNUmber()
        Me.TBEMail = New JalroDex.TBNUmber()
        Me.TBFax = New JalroDex.TBNUmber()
        Me.TBPhone = New JalroDex.TBNUmber()
        Me.TBContactPerson = New JalroDex.TBNUmber()
        Me.TBPin = New JalroDex.TBNUmber()
        Me.TBCity = New JalroDex.TBNUmber()
        Me.TBAdd3 = New JalroDex.TBNUmber()
        Me.TBAdd2 = New JalroDex.TBNUmber()
        Me.TBAdd1 = New JalroDex.TBNUmber()
        Me.TBName = New JalroDex.TBNUmber()
        Me.ComboBoxRentType = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CBGateWay = New System.Windows.Forms.CheckBox()
        Me.CBOnlineAllowed = New System.Windows.Forms.CheckBox()
        Me.ButtonGEnPw = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TBState = New JalroDex.PBTBList()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PbName = New JalroDex.PBTBList()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.CBStopServices = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CBMKTMGR = New JalroDex.PBCombobox(Me.components)
        Me.RBName = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RBMKTMGR = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.PbComboboxGL = New JalroDex.PBCombobox(Me.components)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PbCBTDSRate = New JalroDex.PBCombobox(Me.components)
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PBCBTCSRate = New JalroDex.PBCombobox(Me.components)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PBCBGSTRate = New JalroDex.PBCombobox(Me.components)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PBCBCommRate = New JalroDex.PBCombobox(Me.components)
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CheckBoxCommission = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(918, 568)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(80, 30)
        Me.ButtonExit.TabIndex = 100
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ComboBoxCategory
        '
        Me.ComboBoxCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCategory.FormattingEnabled = True
        Me.ComboBoxCategory.Items.AddRange(New Object() {"No Filter", "State", "City", "Address Line 3", "Address Line 2", "Address Line 1"})
        Me.ComboBoxCategory.Location = New System.Drawing.Point(26, 26)
        Me.ComboBoxCategory.Name = "ComboBoxCategory"
        Me.ComboBoxCategory.Size = New System.Drawing.Size(153, 21)
        Me.ComboBoxCategory.TabIndex = 0
        '
        'ComboBoxCategories
        '
        Me.ComboBoxCategories.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCategories.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCategories.FormattingEnabled = True
        Me.ComboBoxCategories.Location = New System.Drawing.Point(185, 26)
        Me.ComboBoxCategories.Name = "ComboBoxCategories"
        Me.ComboBoxCategories.Size = New System.Drawing.Size(195, 21)
        Me.ComboBoxCategories.TabIndex = 2
        Me.ComboBoxCategories.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(29, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 17)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(29, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 17)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(32, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 17)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "City"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(32, 229)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 17)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "State"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(32, 256)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 17)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "PIN"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(32, 282)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 17)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Contact Person"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(32, 308)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 17)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Phone No(s)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(32, 334)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 17)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Fax"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(32, 360)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 17)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "E-Mail"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(32, 388)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 17)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Terms And Conditions"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.LTType1)
        Me.GroupBox1.Controls.Add(Me.LTType2)
        Me.GroupBox1.Location = New System.Drawing.Point(35, 507)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 69)
        Me.GroupBox1.TabIndex = 26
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
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.RentType1)
        Me.GroupBox2.Controls.Add(Me.RentType2)
        Me.GroupBox2.Location = New System.Drawing.Point(215, 507)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(165, 69)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rent Type"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.DGV1)
        Me.GroupBox3.Controls.Add(Me.ButtonCancelEdit)
        Me.GroupBox3.Controls.Add(Me.ButtonSaveToDatabase)
        Me.GroupBox3.Controls.Add(Me.ComboBoxFoodPlan)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(408, 395)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(214, 64)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rent Setting"
        Me.GroupBox3.Visible = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Maroon
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.DecLen = CType(0, Short)
        Me.DGV1.Location = New System.Drawing.Point(21, 96)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.NumOnly = CType(0, Short)
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Maroon
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV1.Size = New System.Drawing.Size(383, 143)
        Me.DGV1.TabIndex = 36
        '
        'ButtonCancelEdit
        '
        Me.ButtonCancelEdit.Location = New System.Drawing.Point(216, 245)
        Me.ButtonCancelEdit.Name = "ButtonCancelEdit"
        Me.ButtonCancelEdit.Size = New System.Drawing.Size(71, 23)
        Me.ButtonCancelEdit.TabIndex = 35
        Me.ButtonCancelEdit.Text = "&Cancel"
        Me.ButtonCancelEdit.UseVisualStyleBackColor = True
        '
        'ButtonSaveToDatabase
        '
        Me.ButtonSaveToDatabase.Location = New System.Drawing.Point(293, 245)
        Me.ButtonSaveToDatabase.Name = "ButtonSaveToDatabase"
        Me.ButtonSaveToDatabase.Size = New System.Drawing.Size(111, 23)
        Me.ButtonSaveToDatabase.TabIndex = 34
        Me.ButtonSaveToDatabase.Text = "&Save to Dabase"
        Me.ButtonSaveToDatabase.UseVisualStyleBackColor = True
        '
        'ComboBoxFoodPlan
        '
        Me.ComboBoxFoodPlan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxFoodPlan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFoodPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFoodPlan.FormattingEnabled = True
        Me.ComboBoxFoodPlan.Location = New System.Drawing.Point(117, 58)
        Me.ComboBoxFoodPlan.Name = "ComboBoxFoodPlan"
        Me.ComboBoxFoodPlan.Size = New System.Drawing.Size(153, 21)
        Me.ComboBoxFoodPlan.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(19, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(251, 17)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Enter the Food Plan for which the Rent is being Set"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(413, 51)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(71, 23)
        Me.ButtonRefresh.TabIndex = 29
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(490, 51)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(71, 23)
        Me.ButtonNew.TabIndex = 30
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(567, 51)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(71, 23)
        Me.ButtonEdit.TabIndex = 31
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'LabelCount
        '
        Me.LabelCount.BackColor = System.Drawing.Color.Transparent
        Me.LabelCount.Location = New System.Drawing.Point(29, 65)
        Me.LabelCount.Name = "LabelCount"
        Me.LabelCount.Size = New System.Drawing.Size(112, 17)
        Me.LabelCount.TabIndex = 32
        Me.LabelCount.Text = "Name"
        Me.LabelCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(644, 51)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(71, 23)
        Me.ButtonSave.TabIndex = 33
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonCancel1
        '
        Me.ButtonCancel1.Enabled = False
        Me.ButtonCancel1.Location = New System.Drawing.Point(721, 51)
        Me.ButtonCancel1.Name = "ButtonCancel1"
        Me.ButtonCancel1.Size = New System.Drawing.Size(71, 23)
        Me.ButtonCancel1.TabIndex = 34
        Me.ButtonCancel1.Text = "&Cancel"
        Me.ButtonCancel1.UseVisualStyleBackColor = True
        '
        'ButtonEditRentSetting
        '
        Me.ButtonEditRentSetting.Location = New System.Drawing.Point(413, 491)
        Me.ButtonEditRentSetting.Name = "ButtonEditRentSetting"
        Me.ButtonEditRentSetting.Size = New System.Drawing.Size(111, 23)
        Me.ButtonEditRentSetting.TabIndex = 36
        Me.ButtonEditRentSetting.Text = "&Edit Rent Setting"
        Me.ButtonEditRentSetting.UseVisualStyleBackColor = True
        '
        'TBTerms
        '
        Me.TBTerms.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBTerms.DecLen = CType(0, Short)
        Me.TBTerms.Location = New System.Drawing.Point(150, 388)
        Me.TBTerms.MaxLength = 2000
        Me.TBTerms.Multiline = True
        Me.TBTerms.Name = "TBTerms"
        Me.TBTerms.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBTerms.Onchanged = False
        Me.TBTerms.ReadOnly = True
        Me.TBTerms.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTerms.Size = New System.Drawing.Size(230, 113)
        Me.TBTerms.TabIndex = 25
        Me.TBTerms.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'TBEMail
        '
        Me.TBEMail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBEMail.DecLen = CType(0, Short)
        Me.TBEMail.Location = New System.Drawing.Point(150, 360)
        Me.TBEMail.MaxLength = 200
        Me.TBEMail.Name = "TBEMail"
        Me.TBEMail.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBEMail.Onchanged = False
        Me.TBEMail.ReadOnly = True
        Me.TBEMail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEMail.Size = New System.Drawing.Size(230, 20)
        Me.TBEMail.TabIndex = 24
        Me.TBEMail.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'TBFax
        '
        Me.TBFax.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBFax.DecLen = CType(0, Short)
        Me.TBFax.Location = New System.Drawing.Point(150, 333)
        Me.TBFax.MaxLength = 50
        Me.TBFax.Name = "TBFax"
        Me.TBFax.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBFax.Onchanged = False
        Me.TBFax.ReadOnly = True
        Me.TBFax.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFax.Size = New System.Drawing.Size(230, 20)
        Me.TBFax.TabIndex = 13
        Me.TBFax.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'TBPhone
        '
        Me.TBPhone.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBPhone.DecLen = CType(0, Short)
        Me.TBPhone.Location = New System.Drawing.Point(150, 307)
        Me.TBPhone.MaxLength = 50
        Me.TBPhone.Name = "TBPhone"
        Me.TBPhone.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBPhone.Onchanged = False
        Me.TBPhone.ReadOnly = True
        Me.TBPhone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPhone.Size = New System.Drawing.Size(230, 20)
        Me.TBPhone.TabIndex = 12
        Me.TBPhone.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'TBContactPerson
        '
        Me.TBContactPerson.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBContactPerson.DecLen = CType(0, Short)
        Me.TBContactPerson.Location = New System.Drawing.Point(150, 281)
        Me.TBContactPerson.MaxLength = 50
        Me.TBContactPerson.Name = "TBContactPerson"
        Me.TBContactPerson.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBContactPerson.Onchanged = False
        Me.TBContactPerson.ReadOnly = True
        Me.TBContactPerson.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBContactPerson.Size = New System.Drawing.Size(230, 20)
        Me.TBContactPerson.TabIndex = 11
        Me.TBContactPerson.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'TBPin
        '
        Me.TBPin.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBPin.DecLen = CType(0, Short)
        Me.TBPin.Location = New System.Drawing.Point(150, 255)
        Me.TBPin.MaxLength = 10
        Me.TBPin.Name = "TBPin"
        Me.TBPin.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBPin.Onchanged = False
        Me.TBPin.ReadOnly = True
        Me.TBPin.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPin.Size = New System.Drawing.Size(230, 20)
        Me.TBPin.TabIndex = 10
        Me.TBPin.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'TBCity
        '
        Me.TBCity.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBCity.DecLen = CType(0, Short)
        Me.TBCity.Location = New System.Drawing.Point(150, 203)
        Me.TBCity.MaxLength = 20
        Me.TBCity.Name = "TBCity"
        Me.TBCity.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBCity.Onchanged = False
        Me.TBCity.ReadOnly = True
        Me.TBCity.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCity.Size = New System.Drawing.Size(230, 20)
        Me.TBCity.TabIndex = 8
        Me.TBCity.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'TBAdd3
        '
        Me.TBAdd3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd3.DecLen = CType(0, Short)
        Me.TBAdd3.Location = New System.Drawing.Point(150, 177)
        Me.TBAdd3.MaxLength = 50
        Me.TBAdd3.Name = "TBAdd3"
        Me.TBAdd3.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBAdd3.Onchanged = False
        Me.TBAdd3.ReadOnly = True
        Me.TBAdd3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd3.Size = New System.Drawing.Size(230, 20)
        Me.TBAdd3.TabIndex = 7
        Me.TBAdd3.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'TBAdd2
        '
        Me.TBAdd2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd2.DecLen = CType(0, Short)
        Me.TBAdd2.Location = New System.Drawing.Point(150, 151)
        Me.TBAdd2.MaxLength = 50
        Me.TBAdd2.Name = "TBAdd2"
        Me.TBAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBAdd2.Onchanged = False
        Me.TBAdd2.ReadOnly = True
        Me.TBAdd2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd2.Size = New System.Drawing.Size(230, 20)
        Me.TBAdd2.TabIndex = 6
        Me.TBAdd2.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'TBAdd1
        '
        Me.TBAdd1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd1.DecLen = CType(0, Short)
        Me.TBAdd1.Location = New System.Drawing.Point(150, 125)
        Me.TBAdd1.MaxLength = 50
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBAdd1.Onchanged = False
        Me.TBAdd1.ReadOnly = True
        Me.TBAdd1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd1.Size = New System.Drawing.Size(230, 20)
        Me.TBAdd1.TabIndex = 5
        Me.TBAdd1.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'TBName
        '
        Me.TBName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Location = New System.Drawing.Point(150, 99)
        Me.TBName.MaxLength = 50
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBName.Onchanged = False
        Me.TBName.ReadOnly = True
        Me.TBName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBName.Size = New System.Drawing.Size(230, 20)
        Me.TBName.TabIndex = 4
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'ComboBoxRentType
        '
        Me.ComboBoxRentType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRentType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRentType.FormattingEnabled = True
        Me.ComboBoxRentType.Location = New System.Drawing.Point(389, 544)
        Me.ComboBoxRentType.Name = "ComboBoxRentType"
        Me.ComboBoxRentType.Size = New System.Drawing.Size(294, 21)
        Me.ComboBoxRentType.TabIndex = 37
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(386, 525)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 17)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Rent Type"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CBGateWay
        '
        Me.CBGateWay.AutoSize = True
        Me.CBGateWay.Enabled = False
        Me.CBGateWay.Location = New System.Drawing.Point(413, 101)
        Me.CBGateWay.Name = "CBGateWay"
        Me.CBGateWay.Size = New System.Drawing.Size(157, 17)
        Me.CBGateWay.TabIndex = 38
        Me.CBGateWay.Text = "Online Payment Compulsory"
        Me.CBGateWay.UseVisualStyleBackColor = True
        '
        'CBOnlineAllowed
        '
        Me.CBOnlineAllowed.AutoSize = True
        Me.CBOnlineAllowed.Enabled = False
        Me.CBOnlineAllowed.Location = New System.Drawing.Point(601, 101)
        Me.CBOnlineAllowed.Name = "CBOnlineAllowed"
        Me.CBOnlineAllowed.Size = New System.Drawing.Size(96, 17)
        Me.CBOnlineAllowed.TabIndex = 39
        Me.CBOnlineAllowed.Text = "Online Allowed"
        Me.CBOnlineAllowed.UseVisualStyleBackColor = True
        '
        'ButtonGEnPw
        '
        Me.ButtonGEnPw.Location = New System.Drawing.Point(721, 91)
        Me.ButtonGEnPw.Name = "ButtonGEnPw"
        Me.ButtonGEnPw.Size = New System.Drawing.Size(239, 34)
        Me.ButtonGEnPw.TabIndex = 40
        Me.ButtonGEnPw.Text = "Generate Default Password for all"
        Me.ButtonGEnPw.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(603, 180)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(0, 13)
        Me.Label13.TabIndex = 41
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Location = New System.Drawing.Point(153, 14)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(80, 33)
        Me.ButtonPrint.TabIndex = 42
        Me.ButtonPrint.Text = "&Print List"
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'TBGSTIN
        '
        Me.TBGSTIN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(413, 158)
        Me.TBGSTIN.MaxLength = 50
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.Character
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnly = True
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(230, 20)
        Me.TBGSTIN.TabIndex = 43
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.Camel
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(412, 139)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 17)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "GSTIN"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBState
        '
        Me.TBState.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TBState.CNSTR = Nothing
        Me.TBState.DPMember = Nothing
        Me.TBState.Enabled = False
        Me.TBState.ListItemsCount = 0
        Me.TBState.Location = New System.Drawing.Point(150, 229)
        Me.TBState.Name = "TBState"
        Me.TBState.SHLSTBOX = False
        Me.TBState.Size = New System.Drawing.Size(228, 21)
        Me.TBState.SQL = Nothing
        Me.TBState.TabIndex = 45
        Me.TBState.VALMember = Nothing
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(413, 190)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(275, 199)
        Me.ListBox1.TabIndex = 46
        '
        'PbName
        '
        Me.PbName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PbName.CNSTR = Nothing
        Me.PbName.DPMember = Nothing
        Me.PbName.ListItemsCount = 0
        Me.PbName.Location = New System.Drawing.Point(150, 65)
        Me.PbName.Name = "PbName"
        Me.PbName.SHLSTBOX = False
        Me.PbName.Size = New System.Drawing.Size(230, 23)
        Me.PbName.SQL = Nothing
        Me.PbName.TabIndex = 3
        Me.PbName.VALMember = Nothing
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(-12, 80)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(38, 394)
        Me.ListBox2.TabIndex = 47
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Location = New System.Drawing.Point(702, 525)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(81, 41)
        Me.Panel1.TabIndex = 101
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Khaki
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Tomato
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Tan
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(41, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(36, 36)
        Me.Button7.TabIndex = 29
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Khaki
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Tomato
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Tan
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(3, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(36, 36)
        Me.Button6.TabIndex = 28
        Me.Button6.UseVisualStyleBackColor = False
        '
        'CBStopServices
        '
        Me.CBStopServices.AutoSize = True
        Me.CBStopServices.BackColor = System.Drawing.Color.Transparent
        Me.CBStopServices.Location = New System.Drawing.Point(415, 124)
        Me.CBStopServices.Name = "CBStopServices"
        Me.CBStopServices.Size = New System.Drawing.Size(240, 17)
        Me.CBStopServices.TabIndex = 102
        Me.CBStopServices.Text = "STOP Extra Service Billing on Room Account"
        Me.CBStopServices.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(720, 135)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(99, 13)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "Marketing Manager"
        '
        'CBMKTMGR
        '
        Me.CBMKTMGR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBMKTMGR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBMKTMGR.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBMKTMGR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBMKTMGR.FormattingEnabled = True
        Me.CBMKTMGR.Location = New System.Drawing.Point(719, 157)
        Me.CBMKTMGR.Name = "CBMKTMGR"
        Me.CBMKTMGR.Size = New System.Drawing.Size(241, 21)
        Me.CBMKTMGR.TabIndex = 105
        '
        'RBName
        '
        Me.RBName.AutoSize = True
        Me.RBName.Checked = True
        Me.RBName.Location = New System.Drawing.Point(6, 19)
        Me.RBName.Name = "RBName"
        Me.RBName.Size = New System.Drawing.Size(100, 17)
        Me.RBName.TabIndex = 106
        Me.RBName.TabStop = True
        Me.RBName.Text = "Company Name"
        Me.RBName.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.SeaShell
        Me.GroupBox4.Controls.Add(Me.RBMKTMGR)
        Me.GroupBox4.Controls.Add(Me.RBName)
        Me.GroupBox4.Controls.Add(Me.ButtonPrint)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Sienna
        Me.GroupBox4.Location = New System.Drawing.Point(765, 454)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(239, 60)
        Me.GroupBox4.TabIndex = 107
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Group the Print List by"
        '
        'RBMKTMGR
        '
        Me.RBMKTMGR.AutoSize = True
        Me.RBMKTMGR.Location = New System.Drawing.Point(6, 37)
        Me.RBMKTMGR.Name = "RBMKTMGR"
        Me.RBMKTMGR.Size = New System.Drawing.Size(117, 17)
        Me.RBMKTMGR.TabIndex = 107
        Me.RBMKTMGR.Text = "Marketing Manager"
        Me.RBMKTMGR.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.CheckBoxCommission)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Location = New System.Drawing.Point(689, 201)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(322, 247)
        Me.GroupBox5.TabIndex = 108
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Commission Payment Setting (NEW since July 2019)"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.PbComboboxGL)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.PbCBTDSRate)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.PBCBTCSRate)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.PBCBGSTRate)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.PBCBCommRate)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Location = New System.Drawing.Point(1, 49)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(318, 127)
        Me.GroupBox6.TabIndex = 58
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Visible = False
        '
        'PbComboboxGL
        '
        Me.PbComboboxGL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PbComboboxGL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PbComboboxGL.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PbComboboxGL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PbComboboxGL.FormattingEnabled = True
        Me.PbComboboxGL.Location = New System.Drawing.Point(127, 93)
        Me.PbComboboxGL.Name = "PbComboboxGL"
        Me.PbComboboxGL.Size = New System.Drawing.Size(186, 21)
        Me.PbComboboxGL.TabIndex = 57
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(1, 65)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(126, 17)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "TDS Rate Table"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PbCBTDSRate
        '
        Me.PbCBTDSRate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PbCBTDSRate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PbCBTDSRate.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PbCBTDSRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PbCBTDSRate.FormattingEnabled = True
        Me.PbCBTDSRate.Location = New System.Drawing.Point(127, 71)
        Me.PbCBTDSRate.Name = "PbCBTDSRate"
        Me.PbCBTDSRate.Size = New System.Drawing.Size(186, 21)
        Me.PbCBTDSRate.TabIndex = 56
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(1, 81)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(126, 34)
        Me.Label19.TabIndex = 48
        Me.Label19.Text = "Commission Credit " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "GL A/C No."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PBCBTCSRate
        '
        Me.PBCBTCSRate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCBTCSRate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCBTCSRate.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCBTCSRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCBTCSRate.FormattingEnabled = True
        Me.PBCBTCSRate.Location = New System.Drawing.Point(127, 51)
        Me.PBCBTCSRate.Name = "PBCBTCSRate"
        Me.PBCBTCSRate.Size = New System.Drawing.Size(186, 21)
        Me.PBCBTCSRate.TabIndex = 54
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(1, 44)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(126, 17)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "TCS Rate Table"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PBCBGSTRate
        '
        Me.PBCBGSTRate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCBGSTRate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCBGSTRate.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCBGSTRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCBGSTRate.FormattingEnabled = True
        Me.PBCBGSTRate.Location = New System.Drawing.Point(127, 34)
        Me.PBCBGSTRate.Name = "PBCBGSTRate"
        Me.PBCBGSTRate.Size = New System.Drawing.Size(186, 21)
        Me.PBCBGSTRate.TabIndex = 53
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(1, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(126, 17)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "GST Rate Table"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PBCBCommRate
        '
        Me.PBCBCommRate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCBCommRate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCBCommRate.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCBCommRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCBCommRate.FormattingEnabled = True
        Me.PBCBCommRate.Location = New System.Drawing.Point(127, 15)
        Me.PBCBCommRate.Name = "PBCBCommRate"
        Me.PBCBCommRate.Size = New System.Drawing.Size(186, 21)
        Me.PBCBCommRate.TabIndex = 52
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(1, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(126, 17)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "Commission Rate Table"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBoxCommission
        '
        Me.CheckBoxCommission.AutoSize = True
        Me.CheckBoxCommission.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxCommission.Location = New System.Drawing.Point(6, 19)
        Me.CheckBoxCommission.Name = "CheckBoxCommission"
        Me.CheckBoxCommission.Size = New System.Drawing.Size(207, 17)
        Me.CheckBoxCommission.TabIndex = 0
        Me.CheckBoxCommission.Text = "Is Eligible for Commission Calculation ?"
        Me.CheckBoxCommission.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(522, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(193, 13)
        Me.Label21.TabIndex = 109
        Me.Label21.Text = "First select company and then click edit"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1016, 676)
        Me.ShapeContainer1.TabIndex = 110
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 600
        Me.LineShape1.X2 = 608
        Me.LineShape1.Y1 = 26
        Me.LineShape1.Y2 = 51
        '
        'Frm_GCompany
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.PbName)
        Me.Controls.Add(Me.TBState)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TBGSTIN)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CBOnlineAllowed)
        Me.Controls.Add(Me.CBGateWay)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComboBoxRentType)
        Me.Controls.Add(Me.ButtonEditRentSetting)
        Me.Controls.Add(Me.ButtonCancel1)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.LabelCount)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TBTerms)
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
        Me.Controls.Add(Me.ComboBoxCategories)
        Me.Controls.Add(Me.ComboBoxCategory)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.CBStopServices)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.CBMKTMGR)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ButtonGEnPw)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_GCompany"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Client Company - Profile - Create/Edit"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ComboBoxCategory As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCategories As System.Windows.Forms.ComboBox
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents TBAdd2 As JalroDex.TBNUmber
    Friend WithEvents TBAdd3 As JalroDex.TBNUmber
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents TBPin As JalroDex.TBNUmber
    Friend WithEvents TBContactPerson As JalroDex.TBNUmber
    Friend WithEvents TBPhone As JalroDex.TBNUmber
    Friend WithEvents TBFax As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TBEMail As JalroDex.TBNUmber
    Friend WithEvents TBTerms As JalroDex.TBNUmber
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RentType2 As System.Windows.Forms.RadioButton
    Friend WithEvents RentType1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LTType2 As System.Windows.Forms.RadioButton
    Friend WithEvents LTType1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonCancelEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonSaveToDatabase As System.Windows.Forms.Button
    Friend WithEvents ComboBoxFoodPlan As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents LabelCount As System.Windows.Forms.Label
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel1 As System.Windows.Forms.Button
    Friend WithEvents ButtonEditRentSetting As System.Windows.Forms.Button
    Friend WithEvents DGV1 As JalroDex.MyDGV
    Friend WithEvents ComboBoxRentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CBGateWay As System.Windows.Forms.CheckBox
    Friend WithEvents CBOnlineAllowed As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonGEnPw As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents TBGSTIN As JalroDex.TBNUmber
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TBState As JalroDex.PBTBList
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PbName As JalroDex.PBTBList
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents CBStopServices As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CBMKTMGR As JalroDex.PBCombobox
    Friend WithEvents RBName As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RBMKTMGR As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PBCBTCSRate As JalroDex.PBCombobox
    Friend WithEvents PBCBGSTRate As JalroDex.PBCombobox
    Friend WithEvents PBCBCommRate As JalroDex.PBCombobox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents CheckBoxCommission As CheckBox
    Friend WithEvents PbCBTDSRate As JalroDex.PBCombobox
    Friend WithEvents Label20 As Label
    Friend WithEvents PbComboboxGL As JalroDex.PBCombobox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label21 As Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
