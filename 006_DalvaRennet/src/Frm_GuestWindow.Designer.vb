<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GuestWindow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_GuestWindow))
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxName = New System.Windows.Forms.ComboBox()
        Me.ButtonSearch = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.LabelAdd1 = New System.Windows.Forms.Label()
        Me.LabelAdd2 = New System.Windows.Forms.Label()
        Me.LabelAdd3 = New System.Windows.Forms.Label()
        Me.LabelCity = New System.Windows.Forms.Label()
        Me.LabelState = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LabelPIN = New System.Windows.Forms.Label()
        Me.LabelPhone = New System.Windows.Forms.Label()
        Me.LabelCompany = New System.Windows.Forms.Label()
        Me.LabelCID = New System.Windows.Forms.Label()
        Me.LabelCOD = New System.Windows.Forms.Label()
        Me.LabelRent = New System.Windows.Forms.Label()
        Me.LabelDiscount = New System.Windows.Forms.Label()
        Me.LabelSC = New System.Windows.Forms.Label()
        Me.LabelFoodPlan = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LabelMAle = New System.Windows.Forms.Label()
        Me.LabelFemale = New System.Windows.Forms.Label()
        Me.LabelChild = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LabelNAtionality = New System.Windows.Forms.Label()
        Me.LabelGrpName = New System.Windows.Forms.Label()
        Me.LabelCIBy = New System.Windows.Forms.Label()
        Me.LabelCOBy = New System.Windows.Forms.Label()
        Me.LabelRNo = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TbNumber1 = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(916, 567)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(88, 29)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(771, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Guest - Information Window"
        '
        'ComboBoxName
        '
        Me.ComboBoxName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboBoxName.FormattingEnabled = True
        Me.ComboBoxName.Location = New System.Drawing.Point(37, 26)
        Me.ComboBoxName.Name = "ComboBoxName"
        Me.ComboBoxName.Size = New System.Drawing.Size(230, 536)
        Me.ComboBoxName.TabIndex = 2
        '
        'ButtonSearch
        '
        Me.ButtonSearch.Location = New System.Drawing.Point(207, 567)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(60, 22)
        Me.ButtonSearch.TabIndex = 4
        Me.ButtonSearch.Text = "&Search"
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(298, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 19)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(298, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Address"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelName
        '
        Me.LabelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelName.Location = New System.Drawing.Point(408, 44)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(128, 19)
        Me.LabelName.TabIndex = 7
        Me.LabelName.Text = "Name"
        Me.LabelName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAdd1
        '
        Me.LabelAdd1.BackColor = System.Drawing.Color.Transparent
        Me.LabelAdd1.Location = New System.Drawing.Point(408, 63)
        Me.LabelAdd1.Name = "LabelAdd1"
        Me.LabelAdd1.Size = New System.Drawing.Size(128, 19)
        Me.LabelAdd1.TabIndex = 8
        Me.LabelAdd1.Text = "Name"
        Me.LabelAdd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAdd2
        '
        Me.LabelAdd2.BackColor = System.Drawing.Color.Transparent
        Me.LabelAdd2.Location = New System.Drawing.Point(408, 82)
        Me.LabelAdd2.Name = "LabelAdd2"
        Me.LabelAdd2.Size = New System.Drawing.Size(128, 19)
        Me.LabelAdd2.TabIndex = 9
        Me.LabelAdd2.Text = "Name"
        Me.LabelAdd2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAdd3
        '
        Me.LabelAdd3.BackColor = System.Drawing.Color.Transparent
        Me.LabelAdd3.Location = New System.Drawing.Point(408, 101)
        Me.LabelAdd3.Name = "LabelAdd3"
        Me.LabelAdd3.Size = New System.Drawing.Size(128, 19)
        Me.LabelAdd3.TabIndex = 10
        Me.LabelAdd3.Text = "Name"
        Me.LabelAdd3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCity
        '
        Me.LabelCity.BackColor = System.Drawing.Color.Transparent
        Me.LabelCity.Location = New System.Drawing.Point(408, 120)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(128, 19)
        Me.LabelCity.TabIndex = 11
        Me.LabelCity.Text = "Name"
        Me.LabelCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelState
        '
        Me.LabelState.BackColor = System.Drawing.Color.Transparent
        Me.LabelState.Location = New System.Drawing.Point(408, 139)
        Me.LabelState.Name = "LabelState"
        Me.LabelState.Size = New System.Drawing.Size(128, 19)
        Me.LabelState.TabIndex = 12
        Me.LabelState.Text = "Name"
        Me.LabelState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(298, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 19)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "City"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPIN
        '
        Me.LabelPIN.BackColor = System.Drawing.Color.Transparent
        Me.LabelPIN.Location = New System.Drawing.Point(408, 158)
        Me.LabelPIN.Name = "LabelPIN"
        Me.LabelPIN.Size = New System.Drawing.Size(128, 19)
        Me.LabelPIN.TabIndex = 14
        Me.LabelPIN.Text = "Name"
        Me.LabelPIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPhone
        '
        Me.LabelPhone.BackColor = System.Drawing.Color.Transparent
        Me.LabelPhone.Location = New System.Drawing.Point(408, 177)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(128, 19)
        Me.LabelPhone.TabIndex = 15
        Me.LabelPhone.Text = "Name"
        Me.LabelPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCompany
        '
        Me.LabelCompany.BackColor = System.Drawing.Color.Transparent
        Me.LabelCompany.Location = New System.Drawing.Point(408, 196)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(128, 19)
        Me.LabelCompany.TabIndex = 16
        Me.LabelCompany.Text = "Name"
        Me.LabelCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCID
        '
        Me.LabelCID.BackColor = System.Drawing.Color.Transparent
        Me.LabelCID.Location = New System.Drawing.Point(408, 215)
        Me.LabelCID.Name = "LabelCID"
        Me.LabelCID.Size = New System.Drawing.Size(128, 19)
        Me.LabelCID.TabIndex = 17
        Me.LabelCID.Text = "Name"
        Me.LabelCID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOD
        '
        Me.LabelCOD.BackColor = System.Drawing.Color.Transparent
        Me.LabelCOD.Location = New System.Drawing.Point(408, 234)
        Me.LabelCOD.Name = "LabelCOD"
        Me.LabelCOD.Size = New System.Drawing.Size(128, 19)
        Me.LabelCOD.TabIndex = 18
        Me.LabelCOD.Text = "Name"
        Me.LabelCOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRent
        '
        Me.LabelRent.BackColor = System.Drawing.Color.Transparent
        Me.LabelRent.Location = New System.Drawing.Point(408, 253)
        Me.LabelRent.Name = "LabelRent"
        Me.LabelRent.Size = New System.Drawing.Size(128, 19)
        Me.LabelRent.TabIndex = 19
        Me.LabelRent.Text = "Name"
        Me.LabelRent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDiscount
        '
        Me.LabelDiscount.BackColor = System.Drawing.Color.Transparent
        Me.LabelDiscount.Location = New System.Drawing.Point(408, 272)
        Me.LabelDiscount.Name = "LabelDiscount"
        Me.LabelDiscount.Size = New System.Drawing.Size(128, 19)
        Me.LabelDiscount.TabIndex = 20
        Me.LabelDiscount.Text = "Name"
        Me.LabelDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelSC
        '
        Me.LabelSC.BackColor = System.Drawing.Color.Transparent
        Me.LabelSC.Location = New System.Drawing.Point(408, 291)
        Me.LabelSC.Name = "LabelSC"
        Me.LabelSC.Size = New System.Drawing.Size(128, 19)
        Me.LabelSC.TabIndex = 21
        Me.LabelSC.Text = "Name"
        Me.LabelSC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelFoodPlan
        '
        Me.LabelFoodPlan.BackColor = System.Drawing.Color.Transparent
        Me.LabelFoodPlan.Location = New System.Drawing.Point(408, 310)
        Me.LabelFoodPlan.Name = "LabelFoodPlan"
        Me.LabelFoodPlan.Size = New System.Drawing.Size(128, 19)
        Me.LabelFoodPlan.TabIndex = 22
        Me.LabelFoodPlan.Text = "Name"
        Me.LabelFoodPlan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(298, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 19)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "State"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(298, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 19)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Pin"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(298, 177)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 19)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Phone"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(298, 196)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 19)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Company (if any)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(298, 215)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 19)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Check-In Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(298, 234)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 19)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Check-Out Date"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(298, 253)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 19)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Rent"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(298, 272)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 19)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Discount"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(298, 291)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 19)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Service Charges"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(298, 310)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 19)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Food Plan"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(343, 350)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 19)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Male"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(343, 369)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 19)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Female"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(343, 388)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 19)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Child"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelMAle
        '
        Me.LabelMAle.BackColor = System.Drawing.Color.Transparent
        Me.LabelMAle.Location = New System.Drawing.Point(408, 350)
        Me.LabelMAle.Name = "LabelMAle"
        Me.LabelMAle.Size = New System.Drawing.Size(128, 19)
        Me.LabelMAle.TabIndex = 36
        Me.LabelMAle.Text = "Name"
        Me.LabelMAle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelFemale
        '
        Me.LabelFemale.BackColor = System.Drawing.Color.Transparent
        Me.LabelFemale.Location = New System.Drawing.Point(408, 369)
        Me.LabelFemale.Name = "LabelFemale"
        Me.LabelFemale.Size = New System.Drawing.Size(128, 19)
        Me.LabelFemale.TabIndex = 37
        Me.LabelFemale.Text = "Name"
        Me.LabelFemale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelChild
        '
        Me.LabelChild.BackColor = System.Drawing.Color.Transparent
        Me.LabelChild.Location = New System.Drawing.Point(408, 388)
        Me.LabelChild.Name = "LabelChild"
        Me.LabelChild.Size = New System.Drawing.Size(128, 19)
        Me.LabelChild.TabIndex = 38
        Me.LabelChild.Text = "v"
        Me.LabelChild.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(343, 420)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 19)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "Nationality"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(293, 439)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(109, 19)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Group Name"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(301, 468)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(101, 19)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "Check-In By"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(304, 496)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 19)
        Me.Label24.TabIndex = 42
        Me.Label24.Text = "Chk-Out By"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(301, 528)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(101, 19)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "Room No."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNAtionality
        '
        Me.LabelNAtionality.BackColor = System.Drawing.Color.Transparent
        Me.LabelNAtionality.Location = New System.Drawing.Point(408, 420)
        Me.LabelNAtionality.Name = "LabelNAtionality"
        Me.LabelNAtionality.Size = New System.Drawing.Size(128, 19)
        Me.LabelNAtionality.TabIndex = 44
        Me.LabelNAtionality.Text = "v"
        Me.LabelNAtionality.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelGrpName
        '
        Me.LabelGrpName.BackColor = System.Drawing.Color.Transparent
        Me.LabelGrpName.Location = New System.Drawing.Point(408, 439)
        Me.LabelGrpName.Name = "LabelGrpName"
        Me.LabelGrpName.Size = New System.Drawing.Size(128, 19)
        Me.LabelGrpName.TabIndex = 45
        Me.LabelGrpName.Text = "v"
        Me.LabelGrpName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCIBy
        '
        Me.LabelCIBy.BackColor = System.Drawing.Color.Transparent
        Me.LabelCIBy.Location = New System.Drawing.Point(408, 468)
        Me.LabelCIBy.Name = "LabelCIBy"
        Me.LabelCIBy.Size = New System.Drawing.Size(128, 19)
        Me.LabelCIBy.TabIndex = 46
        Me.LabelCIBy.Text = "v"
        Me.LabelCIBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCOBy
        '
        Me.LabelCOBy.BackColor = System.Drawing.Color.Transparent
        Me.LabelCOBy.Location = New System.Drawing.Point(408, 496)
        Me.LabelCOBy.Name = "LabelCOBy"
        Me.LabelCOBy.Size = New System.Drawing.Size(128, 19)
        Me.LabelCOBy.TabIndex = 47
        Me.LabelCOBy.Text = "v"
        Me.LabelCOBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRNo
        '
        Me.LabelRNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelRNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRNo.Location = New System.Drawing.Point(408, 528)
        Me.LabelRNo.Name = "LabelRNo"
        Me.LabelRNo.Size = New System.Drawing.Size(128, 19)
        Me.LabelRNo.TabIndex = 48
        Me.LabelRNo.Text = "v"
        Me.LabelRNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(663, 399)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(252, 197)
        Me.DGV1.TabIndex = 49
        '
        'TbNumber1
        '
        Me.TbNumber1.DecLen = CType(0, Short)
        Me.TbNumber1.Location = New System.Drawing.Point(37, 567)
        Me.TbNumber1.Name = "TbNumber1"
        Me.TbNumber1.NumOnly = JalroDex.TBNUmber.Numonly1.Null
        Me.TbNumber1.Onchanged = False
        Me.TbNumber1.Size = New System.Drawing.Size(159, 20)
        Me.TbNumber1.TabIndex = 3
        Me.TbNumber1.TextCase = JalroDex.TBNUmber.TextCase1.Null
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(273, 567)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 22)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "&Reset"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Frm_GuestWindow
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.LabelRNo)
        Me.Controls.Add(Me.LabelCOBy)
        Me.Controls.Add(Me.LabelCIBy)
        Me.Controls.Add(Me.LabelGrpName)
        Me.Controls.Add(Me.LabelNAtionality)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.LabelChild)
        Me.Controls.Add(Me.LabelFemale)
        Me.Controls.Add(Me.LabelMAle)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LabelFoodPlan)
        Me.Controls.Add(Me.LabelSC)
        Me.Controls.Add(Me.LabelDiscount)
        Me.Controls.Add(Me.LabelRent)
        Me.Controls.Add(Me.LabelCOD)
        Me.Controls.Add(Me.LabelCID)
        Me.Controls.Add(Me.LabelCompany)
        Me.Controls.Add(Me.LabelPhone)
        Me.Controls.Add(Me.LabelPIN)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LabelState)
        Me.Controls.Add(Me.LabelCity)
        Me.Controls.Add(Me.LabelAdd3)
        Me.Controls.Add(Me.LabelAdd2)
        Me.Controls.Add(Me.LabelAdd1)
        Me.Controls.Add(Me.LabelName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonSearch)
        Me.Controls.Add(Me.TbNumber1)
        Me.Controls.Add(Me.ComboBoxName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_GuestWindow"
        Me.ShowInTaskbar = False
        Me.Text = "Guest Information Window"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxName As System.Windows.Forms.ComboBox
    Friend WithEvents TbNumber1 As JalroDex.TBNUmber
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents LabelAdd1 As System.Windows.Forms.Label
    Friend WithEvents LabelAdd2 As System.Windows.Forms.Label
    Friend WithEvents LabelAdd3 As System.Windows.Forms.Label
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents LabelState As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelPIN As System.Windows.Forms.Label
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents LabelCID As System.Windows.Forms.Label
    Friend WithEvents LabelCOD As System.Windows.Forms.Label
    Friend WithEvents LabelRent As System.Windows.Forms.Label
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Friend WithEvents LabelSC As System.Windows.Forms.Label
    Friend WithEvents LabelFoodPlan As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LabelMAle As System.Windows.Forms.Label
    Friend WithEvents LabelFemale As System.Windows.Forms.Label
    Friend WithEvents LabelChild As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LabelNAtionality As System.Windows.Forms.Label
    Friend WithEvents LabelGrpName As System.Windows.Forms.Label
    Friend WithEvents LabelCIBy As System.Windows.Forms.Label
    Friend WithEvents LabelCOBy As System.Windows.Forms.Label
    Friend WithEvents LabelRNo As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
