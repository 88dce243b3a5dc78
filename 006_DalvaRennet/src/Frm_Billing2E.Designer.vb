Partial Class Frm_Billing2E
    Inherits System.Windows.Forms.Form


    Friend WithEvents TBSplDiscount As JalroDex.TBNUmber
    Friend WithEvents TBMOP As JalroDex.TBNUmber
    Friend WithEvents TBAdvance As JalroDex.TBNUmber
    Friend WithEvents TBChild As JalroDex.TBNUmber
    Friend WithEvents TBFemale As JalroDex.TBNUmber
    Friend WithEvents TBMale As JalroDex.TBNUmber
    Friend WithEvents TBEno As JalroDex.TBNUmber

    Friend WithEvents TBRNo As JalroDex.TBNUmber
    Friend WithEvents TBBNo As JalroDex.TBNUmber
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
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
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents TBAdd3 As JalroDex.TBNUmber
    Friend WithEvents TBAdd2 As JalroDex.TBNUmber
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents ComboBoxAddress As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonInsert As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents TBItem10 As JalroDex.TBNUmber
    Friend WithEvents TBItem8 As JalroDex.TBNUmber
    Friend WithEvents TBItem7 As JalroDex.TBNUmber
    Friend WithEvents TBItem6 As JalroDex.TBNUmber
    Friend WithEvents TBItem5 As JalroDex.TBNUmber
    Friend WithEvents TBItem4 As JalroDex.TBNUmber
    Friend WithEvents TBItem3 As JalroDex.TBNUmber
    Friend WithEvents TBItem2 As JalroDex.TBNUmber
    Friend WithEvents TBItem1 As JalroDex.TBNUmber
    Friend WithEvents TBSC As JalroDex.TBNUmber
    Friend WithEvents TBLT As JalroDex.TBNUmber
    Friend WithEvents TBDiscount As JalroDex.TBNUmber

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBBNo = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBRNo = New JalroDex.TBNUmber()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBEno = New JalroDex.TBNUmber()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBoxAddress = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBName = New JalroDex.TBNUmber()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBAdd1 = New JalroDex.TBNUmber()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBAdd2 = New JalroDex.TBNUmber()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBAdd3 = New JalroDex.TBNUmber()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBCity = New JalroDex.TBNUmber()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TBClientCo = New JalroDex.TBNUmber()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DTP1 = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DTP2 = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBMale = New JalroDex.TBNUmber()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TBFemale = New JalroDex.TBNUmber()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TBChild = New JalroDex.TBNUmber()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TBAdvance = New JalroDex.TBNUmber()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TBSplDiscount = New JalroDex.TBNUmber()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TBMOP = New JalroDex.TBNUmber()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DTPBillDAte = New System.Windows.Forms.DateTimePicker()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TBFPName = New JalroDex.TBNUmber()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TBLRate = New JalroDex.TBNUmber()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TbGID = New JalroDex.TBNUmber()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TbNumber1 = New JalroDex.TBNUmber()
        Me.TbNumber2 = New JalroDex.TBNUmber()
        Me.TbNumber3 = New JalroDex.TBNUmber()
        Me.TbNumber4 = New JalroDex.TBNUmber()
        Me.TbNumber5 = New JalroDex.TBNUmber()
        Me.TbNumber6 = New JalroDex.TBNUmber()
        Me.TbNumber7 = New JalroDex.TBNUmber()
        Me.TbNumber8 = New JalroDex.TBNUmber()
        Me.TbNumber9 = New JalroDex.TBNUmber()
        Me.TbNumber10 = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TBRent = New JalroDex.TBNUmber()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TBDiscount = New JalroDex.TBNUmber()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TBLT = New JalroDex.TBNUmber()
        Me.TBSC = New JalroDex.TBNUmber()
        Me.TBST = New JalroDex.TBNUmber()
        Me.Labelcess = New System.Windows.Forms.Label()
        Me.TBCESS = New JalroDex.TBNUmber()
        Me.Labelcess2 = New System.Windows.Forms.Label()
        Me.TBCEss2 = New JalroDex.TBNUmber()
        Me.LabelItem1 = New System.Windows.Forms.Label()
        Me.TBItem1 = New JalroDex.TBNUmber()
        Me.LabelItem2 = New System.Windows.Forms.Label()
        Me.TBItem2 = New JalroDex.TBNUmber()
        Me.LabelItem3 = New System.Windows.Forms.Label()
        Me.TBItem3 = New JalroDex.TBNUmber()
        Me.LabelItem4 = New System.Windows.Forms.Label()
        Me.TBItem4 = New JalroDex.TBNUmber()
        Me.LabelItem5 = New System.Windows.Forms.Label()
        Me.TBItem5 = New JalroDex.TBNUmber()
        Me.LabelItem6 = New System.Windows.Forms.Label()
        Me.TBItem6 = New JalroDex.TBNUmber()
        Me.LabelItem7 = New System.Windows.Forms.Label()
        Me.TBItem7 = New JalroDex.TBNUmber()
        Me.LabelItem8 = New System.Windows.Forms.Label()
        Me.TBItem8 = New JalroDex.TBNUmber()
        Me.LabelItem9 = New System.Windows.Forms.Label()
        Me.TBItem9 = New JalroDex.TBNUmber()
        Me.LabelItem10 = New System.Windows.Forms.Label()
        Me.TBItem10 = New JalroDex.TBNUmber()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonInsert = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Grid1 = New JalroDex.MyDGV()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Servicetax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cess = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cess2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bill No."
        '
        'TBBNo
        '
        Me.TBBNo.Location = New System.Drawing.Point(100, 8)
        Me.TBBNo.Name = "TBBNo"
        Me.TBBNo.Size = New System.Drawing.Size(250, 20)
        Me.TBBNo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Room No."
        '
        'TBRNo
        '
        Me.TBRNo.Location = New System.Drawing.Point(100, 32)
        Me.TBRNo.Name = "TBRNo"
        Me.TBRNo.Size = New System.Drawing.Size(250, 20)
        Me.TBRNo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Entry No."
        '
        'TBEno
        '
        Me.TBEno.Location = New System.Drawing.Point(100, 56)
        Me.TBEno.Name = "TBEno"
        Me.TBEno.Size = New System.Drawing.Size(250, 20)
        Me.TBEno.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Address"
        '
        'ComboBoxAddress
        '
        Me.ComboBoxAddress.Location = New System.Drawing.Point(100, 80)
        Me.ComboBoxAddress.Name = "ComboBoxAddress"
        Me.ComboBoxAddress.Size = New System.Drawing.Size(250, 20)
        Me.ComboBoxAddress.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Name"
        '
        'TBName
        '
        Me.TBName.Location = New System.Drawing.Point(100, 104)
        Me.TBName.Name = "TBName"
        Me.TBName.Size = New System.Drawing.Size(250, 20)
        Me.TBName.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Address 1"
        '
        'TBAdd1
        '
        Me.TBAdd1.Location = New System.Drawing.Point(100, 128)
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.Size = New System.Drawing.Size(250, 20)
        Me.TBAdd1.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Address 2"
        '
        'TBAdd2
        '
        Me.TBAdd2.Location = New System.Drawing.Point(100, 152)
        Me.TBAdd2.Name = "TBAdd2"
        Me.TBAdd2.Size = New System.Drawing.Size(250, 20)
        Me.TBAdd2.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 179)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Address 3"
        '
        'TBAdd3
        '
        Me.TBAdd3.Location = New System.Drawing.Point(100, 176)
        Me.TBAdd3.Name = "TBAdd3"
        Me.TBAdd3.Size = New System.Drawing.Size(250, 20)
        Me.TBAdd3.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 203)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "City"
        '
        'TBCity
        '
        Me.TBCity.Location = New System.Drawing.Point(100, 200)
        Me.TBCity.Name = "TBCity"
        Me.TBCity.Size = New System.Drawing.Size(250, 20)
        Me.TBCity.TabIndex = 17
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 227)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 18
        Me.Label27.Text = "GSTIN"
        '
        'TBGSTIN
        '
        Me.TBGSTIN.Location = New System.Drawing.Point(100, 224)
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.Size = New System.Drawing.Size(250, 20)
        Me.TBGSTIN.TabIndex = 19
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 251)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "Client Company"
        '
        'TBClientCo
        '
        Me.TBClientCo.Location = New System.Drawing.Point(100, 248)
        Me.TBClientCo.Name = "TBClientCo"
        Me.TBClientCo.Size = New System.Drawing.Size(250, 20)
        Me.TBClientCo.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(370, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Check In"
        '
        'DTP1
        '
        Me.DTP1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1.CustomFormat = "dd MMM yyyy HH:mm"
        Me.DTP1.Location = New System.Drawing.Point(475, 8)
        Me.DTP1.Name = "DTP1"
        Me.DTP1.Size = New System.Drawing.Size(150, 20)
        Me.DTP1.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(370, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Check Out"
        '
        'DTP2
        '
        Me.DTP2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP2.CustomFormat = "dd MMM yyyy HH:mm"
        Me.DTP2.Location = New System.Drawing.Point(475, 32)
        Me.DTP2.Name = "DTP2"
        Me.DTP2.Size = New System.Drawing.Size(150, 20)
        Me.DTP2.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(370, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Male"
        '
        'TBMale
        '
        Me.TBMale.Location = New System.Drawing.Point(475, 56)
        Me.TBMale.Name = "TBMale"
        Me.TBMale.Size = New System.Drawing.Size(150, 20)
        Me.TBMale.TabIndex = 27
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(370, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Female"
        '
        'TBFemale
        '
        Me.TBFemale.Location = New System.Drawing.Point(475, 80)
        Me.TBFemale.Name = "TBFemale"
        Me.TBFemale.Size = New System.Drawing.Size(150, 20)
        Me.TBFemale.TabIndex = 29
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(370, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Child"
        '
        'TBChild
        '
        Me.TBChild.Location = New System.Drawing.Point(475, 104)
        Me.TBChild.Name = "TBChild"
        Me.TBChild.Size = New System.Drawing.Size(150, 20)
        Me.TBChild.TabIndex = 31
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(370, 131)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Advance"
        '
        'TBAdvance
        '
        Me.TBAdvance.Location = New System.Drawing.Point(475, 128)
        Me.TBAdvance.Name = "TBAdvance"
        Me.TBAdvance.Size = New System.Drawing.Size(150, 20)
        Me.TBAdvance.TabIndex = 33
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(370, 155)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Spl. Discount"
        '
        'TBSplDiscount
        '
        Me.TBSplDiscount.Location = New System.Drawing.Point(475, 152)
        Me.TBSplDiscount.Name = "TBSplDiscount"
        Me.TBSplDiscount.Size = New System.Drawing.Size(150, 20)
        Me.TBSplDiscount.TabIndex = 35
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(370, 179)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "Mode of Payment"
        '
        'TBMOP
        '
        Me.TBMOP.Location = New System.Drawing.Point(475, 176)
        Me.TBMOP.Name = "TBMOP"
        Me.TBMOP.Size = New System.Drawing.Size(150, 20)
        Me.TBMOP.TabIndex = 37
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(370, 203)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 38
        Me.Label26.Text = "Bill Date"
        '
        'DTPBillDAte
        '
        Me.DTPBillDAte.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPBillDAte.CustomFormat = "dd MMM yyyy"
        Me.DTPBillDAte.Location = New System.Drawing.Point(475, 200)
        Me.DTPBillDAte.Name = "DTPBillDAte"
        Me.DTPBillDAte.Size = New System.Drawing.Size(150, 20)
        Me.DTPBillDAte.TabIndex = 39
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(370, 227)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 40
        Me.Label28.Text = "Food Plan"
        '
        'TBFPName
        '
        Me.TBFPName.Location = New System.Drawing.Point(475, 224)
        Me.TBFPName.Name = "TBFPName"
        Me.TBFPName.Size = New System.Drawing.Size(150, 20)
        Me.TBFPName.TabIndex = 41
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(370, 251)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Rate"
        '
        'TBLRate
        '
        Me.TBLRate.Location = New System.Drawing.Point(475, 248)
        Me.TBLRate.Name = "TBLRate"
        Me.TBLRate.Size = New System.Drawing.Size(150, 20)
        Me.TBLRate.TabIndex = 43
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(370, 275)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "Additional Text"
        '
        'TbGID
        '
        Me.TbGID.Location = New System.Drawing.Point(475, 272)
        Me.TbGID.Name = "TbGID"
        Me.TbGID.Size = New System.Drawing.Size(150, 20)
        Me.TbGID.TabIndex = 45
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(645, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "Item Headers"
        '
        'TbNumber1
        '
        Me.TbNumber1.Location = New System.Drawing.Point(645, 32)
        Me.TbNumber1.Name = "TbNumber1"
        Me.TbNumber1.Size = New System.Drawing.Size(150, 20)
        Me.TbNumber1.TabIndex = 47
        '
        'TbNumber2
        '
        Me.TbNumber2.Location = New System.Drawing.Point(645, 56)
        Me.TbNumber2.Name = "TbNumber2"
        Me.TbNumber2.Size = New System.Drawing.Size(150, 20)
        Me.TbNumber2.TabIndex = 48
        '
        'TbNumber3
        '
        Me.TbNumber3.Location = New System.Drawing.Point(645, 80)
        Me.TbNumber3.Name = "TbNumber3"
        Me.TbNumber3.Size = New System.Drawing.Size(150, 20)
        Me.TbNumber3.TabIndex = 49
        '
        'TbNumber4
        '
        Me.TbNumber4.Location = New System.Drawing.Point(645, 104)
        Me.TbNumber4.Name = "TbNumber4"
        Me.TbNumber4.Size = New System.Drawing.Size(150, 20)
        Me.TbNumber4.TabIndex = 50
        '
        'TbNumber5
        '
        Me.TbNumber5.Location = New System.Drawing.Point(645, 128)
        Me.TbNumber5.Name = "TbNumber5"
        Me.TbNumber5.Size = New System.Drawing.Size(150, 20)
        Me.TbNumber5.TabIndex = 51
        '
        'TbNumber6
        '
        Me.TbNumber6.Location = New System.Drawing.Point(645, 152)
        Me.TbNumber6.Name = "TbNumber6"
        Me.TbNumber6.Size = New System.Drawing.Size(150, 20)
        Me.TbNumber6.TabIndex = 52
        '
        'TbNumber7
        '
        Me.TbNumber7.Location = New System.Drawing.Point(645, 176)
        Me.TbNumber7.Name = "TbNumber7"
        Me.TbNumber7.Size = New System.Drawing.Size(150, 20)
        Me.TbNumber7.TabIndex = 53
        '
        'TbNumber8
        '
        Me.TbNumber8.Location = New System.Drawing.Point(645, 200)
        Me.TbNumber8.Name = "TbNumber8"
        Me.TbNumber8.Size = New System.Drawing.Size(150, 20)
        Me.TbNumber8.TabIndex = 54
        '
        'TbNumber9
        '
        Me.TbNumber9.Location = New System.Drawing.Point(645, 224)
        Me.TbNumber9.Name = "TbNumber9"
        Me.TbNumber9.Size = New System.Drawing.Size(150, 20)
        Me.TbNumber9.TabIndex = 55
        '
        'TbNumber10
        '
        Me.TbNumber10.Location = New System.Drawing.Point(645, 248)
        Me.TbNumber10.Name = "TbNumber10"
        Me.TbNumber10.Size = New System.Drawing.Size(150, 20)
        Me.TbNumber10.TabIndex = 56
        '
        'Button1
        '
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Location = New System.Drawing.Point(645, 272)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 25)
        Me.Button1.TabIndex = 57
        Me.Button1.Text = "Default Headers"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 310)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 58
        Me.Label19.Text = "Date"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Location = New System.Drawing.Point(8, 328)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker1.TabIndex = 59
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(110, 310)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 60
        Me.Label20.Text = "Rent"
        '
        'TBRent
        '
        Me.TBRent.Enabled = False
        Me.TBRent.Location = New System.Drawing.Point(110, 328)
        Me.TBRent.Name = "TBRent"
        Me.TBRent.Size = New System.Drawing.Size(62, 20)
        Me.TBRent.TabIndex = 61
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(174, 310)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 62
        Me.Label21.Text = "Discount"
        '
        'TBDiscount
        '
        Me.TBDiscount.Enabled = False
        Me.TBDiscount.Location = New System.Drawing.Point(174, 328)
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.Size = New System.Drawing.Size(62, 20)
        Me.TBDiscount.TabIndex = 63
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(238, 310)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 64
        Me.Label22.Text = "L.Tax"
        '
        'TBLT
        '
        Me.TBLT.Enabled = False
        Me.TBLT.Location = New System.Drawing.Point(238, 328)
        Me.TBLT.Name = "TBLT"
        Me.TBLT.Size = New System.Drawing.Size(62, 20)
        Me.TBLT.TabIndex = 65
        '
        'TBSC
        '
        Me.TBSC.Enabled = False
        Me.TBSC.Location = New System.Drawing.Point(302, 328)
        Me.TBSC.Name = "TBSC"
        Me.TBSC.Size = New System.Drawing.Size(62, 20)
        Me.TBSC.TabIndex = 66
        '
        'TBST
        '
        Me.TBST.Enabled = False
        Me.TBST.Location = New System.Drawing.Point(366, 328)
        Me.TBST.Name = "TBST"
        Me.TBST.Size = New System.Drawing.Size(62, 20)
        Me.TBST.TabIndex = 67
        '
        'Labelcess
        '
        Me.Labelcess.AutoSize = True
        Me.Labelcess.Location = New System.Drawing.Point(430, 310)
        Me.Labelcess.Name = "Labelcess"
        Me.Labelcess.TabIndex = 68
        Me.Labelcess.Text = "Cess"
        '
        'TBCESS
        '
        Me.TBCESS.Enabled = False
        Me.TBCESS.Location = New System.Drawing.Point(430, 328)
        Me.TBCESS.Name = "TBCESS"
        Me.TBCESS.Size = New System.Drawing.Size(62, 20)
        Me.TBCESS.TabIndex = 69
        '
        'Labelcess2
        '
        Me.Labelcess2.AutoSize = True
        Me.Labelcess2.Location = New System.Drawing.Point(494, 310)
        Me.Labelcess2.Name = "Labelcess2"
        Me.Labelcess2.TabIndex = 70
        Me.Labelcess2.Text = "Cess 2"
        '
        'TBCEss2
        '
        Me.TBCEss2.Enabled = False
        Me.TBCEss2.Location = New System.Drawing.Point(494, 328)
        Me.TBCEss2.Name = "TBCEss2"
        Me.TBCEss2.Size = New System.Drawing.Size(62, 20)
        Me.TBCEss2.TabIndex = 71
        '
        'LabelItem1
        '
        Me.LabelItem1.AutoSize = True
        Me.LabelItem1.Location = New System.Drawing.Point(558, 310)
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.TabIndex = 72
        Me.LabelItem1.Text = "Item 1"
        '
        'TBItem1
        '
        Me.TBItem1.Enabled = False
        Me.TBItem1.Location = New System.Drawing.Point(558, 328)
        Me.TBItem1.Name = "TBItem1"
        Me.TBItem1.Size = New System.Drawing.Size(62, 20)
        Me.TBItem1.TabIndex = 73
        '
        'LabelItem2
        '
        Me.LabelItem2.AutoSize = True
        Me.LabelItem2.Location = New System.Drawing.Point(622, 310)
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.TabIndex = 74
        Me.LabelItem2.Text = "Item 2"
        '
        'TBItem2
        '
        Me.TBItem2.Enabled = False
        Me.TBItem2.Location = New System.Drawing.Point(622, 328)
        Me.TBItem2.Name = "TBItem2"
        Me.TBItem2.Size = New System.Drawing.Size(62, 20)
        Me.TBItem2.TabIndex = 75
        '
        'LabelItem3
        '
        Me.LabelItem3.AutoSize = True
        Me.LabelItem3.Location = New System.Drawing.Point(686, 310)
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.TabIndex = 76
        Me.LabelItem3.Text = "Item 3"
        '
        'TBItem3
        '
        Me.TBItem3.Enabled = False
        Me.TBItem3.Location = New System.Drawing.Point(686, 328)
        Me.TBItem3.Name = "TBItem3"
        Me.TBItem3.Size = New System.Drawing.Size(62, 20)
        Me.TBItem3.TabIndex = 77
        '
        'LabelItem4
        '
        Me.LabelItem4.AutoSize = True
        Me.LabelItem4.Location = New System.Drawing.Point(750, 310)
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem4.TabIndex = 78
        Me.LabelItem4.Text = "Item 4"
        '
        'TBItem4
        '
        Me.TBItem4.Enabled = False
        Me.TBItem4.Location = New System.Drawing.Point(750, 328)
        Me.TBItem4.Name = "TBItem4"
        Me.TBItem4.Size = New System.Drawing.Size(62, 20)
        Me.TBItem4.TabIndex = 79
        '
        'LabelItem5
        '
        Me.LabelItem5.AutoSize = True
        Me.LabelItem5.Location = New System.Drawing.Point(814, 310)
        Me.LabelItem5.Name = "LabelItem5"
        Me.LabelItem5.TabIndex = 80
        Me.LabelItem5.Text = "Item 5"
        '
        'TBItem5
        '
        Me.TBItem5.Enabled = False
        Me.TBItem5.Location = New System.Drawing.Point(814, 328)
        Me.TBItem5.Name = "TBItem5"
        Me.TBItem5.Size = New System.Drawing.Size(62, 20)
        Me.TBItem5.TabIndex = 81
        '
        'LabelItem6
        '
        Me.LabelItem6.AutoSize = True
        Me.LabelItem6.Location = New System.Drawing.Point(878, 310)
        Me.LabelItem6.Name = "LabelItem6"
        Me.LabelItem6.TabIndex = 82
        Me.LabelItem6.Text = "Item 6"
        '
        'TBItem6
        '
        Me.TBItem6.Enabled = False
        Me.TBItem6.Location = New System.Drawing.Point(878, 328)
        Me.TBItem6.Name = "TBItem6"
        Me.TBItem6.Size = New System.Drawing.Size(62, 20)
        Me.TBItem6.TabIndex = 83
        '
        'LabelItem7
        '
        Me.LabelItem7.AutoSize = True
        Me.LabelItem7.Location = New System.Drawing.Point(942, 310)
        Me.LabelItem7.Name = "LabelItem7"
        Me.LabelItem7.TabIndex = 84
        Me.LabelItem7.Text = "Item 7"
        '
        'TBItem7
        '
        Me.TBItem7.Enabled = False
        Me.TBItem7.Location = New System.Drawing.Point(942, 328)
        Me.TBItem7.Name = "TBItem7"
        Me.TBItem7.Size = New System.Drawing.Size(62, 20)
        Me.TBItem7.TabIndex = 85
        '
        'LabelItem8
        '
        Me.LabelItem8.AutoSize = True
        Me.LabelItem8.Location = New System.Drawing.Point(1006, 310)
        Me.LabelItem8.Name = "LabelItem8"
        Me.LabelItem8.TabIndex = 86
        Me.LabelItem8.Text = "Item 8"
        '
        'TBItem8
        '
        Me.TBItem8.Enabled = False
        Me.TBItem8.Location = New System.Drawing.Point(1006, 328)
        Me.TBItem8.Name = "TBItem8"
        Me.TBItem8.Size = New System.Drawing.Size(62, 20)
        Me.TBItem8.TabIndex = 87
        '
        'LabelItem9
        '
        Me.LabelItem9.AutoSize = True
        Me.LabelItem9.Location = New System.Drawing.Point(1070, 310)
        Me.LabelItem9.Name = "LabelItem9"
        Me.LabelItem9.TabIndex = 88
        Me.LabelItem9.Text = "Item 9"
        '
        'TBItem9
        '
        Me.TBItem9.Enabled = False
        Me.TBItem9.Location = New System.Drawing.Point(1070, 328)
        Me.TBItem9.Name = "TBItem9"
        Me.TBItem9.Size = New System.Drawing.Size(62, 20)
        Me.TBItem9.TabIndex = 89
        '
        'LabelItem10
        '
        Me.LabelItem10.AutoSize = True
        Me.LabelItem10.Location = New System.Drawing.Point(1134, 310)
        Me.LabelItem10.Name = "LabelItem10"
        Me.LabelItem10.TabIndex = 90
        Me.LabelItem10.Text = "Item 10"
        '
        'TBItem10
        '
        Me.TBItem10.Enabled = False
        Me.TBItem10.Location = New System.Drawing.Point(1134, 328)
        Me.TBItem10.Name = "TBItem10"
        Me.TBItem10.Size = New System.Drawing.Size(62, 20)
        Me.TBItem10.TabIndex = 91
        '
        'ButtonNew
        '
        Me.ButtonNew.UseVisualStyleBackColor = True
        Me.ButtonNew.Location = New System.Drawing.Point(8, 356)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(80, 27)
        Me.ButtonNew.TabIndex = 92
        Me.ButtonNew.Text = "&New"
        '
        'ButtonEdit
        '
        Me.ButtonEdit.UseVisualStyleBackColor = True
        Me.ButtonEdit.Location = New System.Drawing.Point(92, 356)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(80, 27)
        Me.ButtonEdit.TabIndex = 93
        Me.ButtonEdit.Text = "&Edit"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.UseVisualStyleBackColor = True
        Me.ButtonCancel.Location = New System.Drawing.Point(176, 356)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(80, 27)
        Me.ButtonCancel.TabIndex = 94
        Me.ButtonCancel.Text = "&Cancel"
        '
        'ButtonDelete
        '
        Me.ButtonDelete.UseVisualStyleBackColor = True
        Me.ButtonDelete.Location = New System.Drawing.Point(260, 356)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(80, 27)
        Me.ButtonDelete.TabIndex = 95
        Me.ButtonDelete.Text = "&Delete"
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.UseVisualStyleBackColor = True
        Me.ButtonSave.Location = New System.Drawing.Point(344, 356)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(80, 27)
        Me.ButtonSave.TabIndex = 96
        Me.ButtonSave.Text = "&Save"
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        Me.ButtonUpdate.Location = New System.Drawing.Point(428, 356)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(80, 27)
        Me.ButtonUpdate.TabIndex = 97
        Me.ButtonUpdate.Text = "&Update"
        '
        'ButtonInsert
        '
        Me.ButtonInsert.UseVisualStyleBackColor = True
        Me.ButtonInsert.Location = New System.Drawing.Point(512, 356)
        Me.ButtonInsert.Name = "ButtonInsert"
        Me.ButtonInsert.Size = New System.Drawing.Size(80, 27)
        Me.ButtonInsert.TabIndex = 98
        Me.ButtonInsert.Text = "&Insert"
        '
        'ButtonExit
        '
        Me.ButtonExit.UseVisualStyleBackColor = True
        Me.ButtonExit.Location = New System.Drawing.Point(596, 356)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(80, 27)
        Me.ButtonExit.TabIndex = 99
        Me.ButtonExit.Text = "E&xit"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Servicetax, Me.cess, Me.cess2, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15})
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Location = New System.Drawing.Point(8, 390)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(1000, 260)
        Me.Grid1.TabIndex = 100
        '
        'Column1
        '
        Me.Column1.HeaderText = "Date"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Rent"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Discount"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "L.Tax"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "S.C."
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Servicetax
        '
        Me.Servicetax.HeaderText = "Service Tax"
        Me.Servicetax.Name = "Servicetax"
        Me.Servicetax.ReadOnly = True
        '
        'cess
        '
        Me.cess.HeaderText = "Cess"
        Me.cess.Name = "cess"
        Me.cess.ReadOnly = True
        '
        'cess2
        '
        Me.cess2.HeaderText = "Cess 2"
        Me.cess2.Name = "cess2"
        Me.cess2.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "Item 1"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.HeaderText = "Item 2"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.HeaderText = "Item 3"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.HeaderText = "Item 4"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.HeaderText = "Item 5"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.HeaderText = "Item 6"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.HeaderText = "Item 7"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.HeaderText = "Item 8"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column14
        '
        Me.Column14.HeaderText = "Item 9"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.HeaderText = "Item 10"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'Frm_Billing2E
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 660)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBBNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBRNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBEno)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBoxAddress)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TBAdd1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TBAdd2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TBAdd3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TBCity)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.TBGSTIN)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TBClientCo)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.DTP1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.DTP2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TBMale)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TBFemale)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TBChild)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TBAdvance)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TBSplDiscount)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TBMOP)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.DTPBillDAte)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TBFPName)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.TBLRate)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TbGID)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TbNumber1)
        Me.Controls.Add(Me.TbNumber2)
        Me.Controls.Add(Me.TbNumber3)
        Me.Controls.Add(Me.TbNumber4)
        Me.Controls.Add(Me.TbNumber5)
        Me.Controls.Add(Me.TbNumber6)
        Me.Controls.Add(Me.TbNumber7)
        Me.Controls.Add(Me.TbNumber8)
        Me.Controls.Add(Me.TbNumber9)
        Me.Controls.Add(Me.TbNumber10)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TBRent)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TBDiscount)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TBLT)
        Me.Controls.Add(Me.TBSC)
        Me.Controls.Add(Me.TBST)
        Me.Controls.Add(Me.Labelcess)
        Me.Controls.Add(Me.TBCESS)
        Me.Controls.Add(Me.Labelcess2)
        Me.Controls.Add(Me.TBCEss2)
        Me.Controls.Add(Me.LabelItem1)
        Me.Controls.Add(Me.TBItem1)
        Me.Controls.Add(Me.LabelItem2)
        Me.Controls.Add(Me.TBItem2)
        Me.Controls.Add(Me.LabelItem3)
        Me.Controls.Add(Me.TBItem3)
        Me.Controls.Add(Me.LabelItem4)
        Me.Controls.Add(Me.TBItem4)
        Me.Controls.Add(Me.LabelItem5)
        Me.Controls.Add(Me.TBItem5)
        Me.Controls.Add(Me.LabelItem6)
        Me.Controls.Add(Me.TBItem6)
        Me.Controls.Add(Me.LabelItem7)
        Me.Controls.Add(Me.TBItem7)
        Me.Controls.Add(Me.LabelItem8)
        Me.Controls.Add(Me.TBItem8)
        Me.Controls.Add(Me.LabelItem9)
        Me.Controls.Add(Me.TBItem9)
        Me.Controls.Add(Me.LabelItem10)
        Me.Controls.Add(Me.TBItem10)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonInsert)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.Grid1)
        Me.KeyPreview = True
        Me.Name = "Frm_Billing2E"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bill Edit"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
