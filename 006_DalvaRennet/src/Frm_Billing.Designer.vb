<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Billing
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonGenerate = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Check_AMC = New System.Windows.Forms.CheckBox()
        Me.RBService = New System.Windows.Forms.RadioButton()
        Me.RBSales = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RBPRint = New System.Windows.Forms.RadioButton()
        Me.RBEmail = New System.Windows.Forms.RadioButton()
        Me.RBGenerateOnly = New System.Windows.Forms.RadioButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TBFinal = New JalroDex.TBNUmber()
        Me.MyDGV1 = New JalroDex.MyDGV()
        Me.sno = New JalroDex.NumericDGVColumn()
        Me.desc = New JalroDex.NumericDGVColumn()
        Me.amttyp = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.amt = New JalroDex.NumericDGVColumn()
        Me.TBTotal = New JalroDex.TBNUmber()
        Me.TBST = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBCESS2 = New JalroDex.TBNUmber()
        Me.TBCESS = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CBBcc = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.MyDGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(25, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(186, 24)
        Me.ComboBox1.TabIndex = 0
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(27, 56)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(371, 513)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Client Name"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Period"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Ctrlno"
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Amount"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "EMail"
        Me.ColumnHeader5.Width = 0
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(907, 586)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(89, 30)
        Me.ButtonClose.TabIndex = 2
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonGenerate
        '
        Me.ButtonGenerate.Enabled = False
        Me.ButtonGenerate.Location = New System.Drawing.Point(784, 586)
        Me.ButtonGenerate.Name = "ButtonGenerate"
        Me.ButtonGenerate.Size = New System.Drawing.Size(117, 30)
        Me.ButtonGenerate.TabIndex = 3
        Me.ButtonGenerate.Text = "&Generate Bill"
        Me.ButtonGenerate.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(307, 572)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(761, 12)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(129, 22)
        Me.DateTimePicker1.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(677, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 22)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Bill Date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(27, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 22)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Period From Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(159, 17)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(129, 22)
        Me.DateTimePicker2.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(30, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 22)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Period To Date"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(159, 45)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(129, 22)
        Me.DateTimePicker3.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Location = New System.Drawing.Point(404, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 82)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'Check_AMC
        '
        Me.Check_AMC.AutoSize = True
        Me.Check_AMC.Checked = True
        Me.Check_AMC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_AMC.Location = New System.Drawing.Point(904, 13)
        Me.Check_AMC.Name = "Check_AMC"
        Me.Check_AMC.Size = New System.Drawing.Size(85, 20)
        Me.Check_AMC.TabIndex = 12
        Me.Check_AMC.Text = "AMC Bills"
        Me.Check_AMC.UseVisualStyleBackColor = True
        '
        'RBService
        '
        Me.RBService.AutoSize = True
        Me.RBService.Checked = True
        Me.RBService.Location = New System.Drawing.Point(6, 21)
        Me.RBService.Name = "RBService"
        Me.RBService.Size = New System.Drawing.Size(90, 20)
        Me.RBService.TabIndex = 14
        Me.RBService.TabStop = True
        Me.RBService.Text = "Service Bill"
        Me.RBService.UseVisualStyleBackColor = True
        '
        'RBSales
        '
        Me.RBSales.AutoSize = True
        Me.RBSales.Location = New System.Drawing.Point(6, 39)
        Me.RBSales.Name = "RBSales"
        Me.RBSales.Size = New System.Drawing.Size(81, 20)
        Me.RBSales.TabIndex = 15
        Me.RBSales.Text = "Sales Bill"
        Me.RBSales.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RBSales)
        Me.GroupBox3.Controls.Add(Me.RBService)
        Me.GroupBox3.Location = New System.Drawing.Point(411, 504)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(102, 65)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bill Type"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RBPRint)
        Me.GroupBox4.Controls.Add(Me.RBEmail)
        Me.GroupBox4.Controls.Add(Me.RBGenerateOnly)
        Me.GroupBox4.Location = New System.Drawing.Point(519, 504)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(176, 74)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Output Type"
        '
        'RBPRint
        '
        Me.RBPRint.AutoSize = True
        Me.RBPRint.Location = New System.Drawing.Point(6, 56)
        Me.RBPRint.Name = "RBPRint"
        Me.RBPRint.Size = New System.Drawing.Size(82, 20)
        Me.RBPRint.TabIndex = 16
        Me.RBPRint.Text = "Print Bills"
        Me.RBPRint.UseVisualStyleBackColor = True
        '
        'RBEmail
        '
        Me.RBEmail.AutoSize = True
        Me.RBEmail.Location = New System.Drawing.Point(6, 39)
        Me.RBEmail.Name = "RBEmail"
        Me.RBEmail.Size = New System.Drawing.Size(172, 20)
        Me.RBEmail.TabIndex = 15
        Me.RBEmail.Text = "EMail The Bills to Clients"
        Me.RBEmail.UseVisualStyleBackColor = True
        '
        'RBGenerateOnly
        '
        Me.RBGenerateOnly.AutoSize = True
        Me.RBGenerateOnly.Checked = True
        Me.RBGenerateOnly.Location = New System.Drawing.Point(6, 21)
        Me.RBGenerateOnly.Name = "RBGenerateOnly"
        Me.RBGenerateOnly.Size = New System.Drawing.Size(136, 20)
        Me.RBGenerateOnly.TabIndex = 14
        Me.RBGenerateOnly.TabStop = True
        Me.RBGenerateOnly.Text = "Just Generate Bills"
        Me.RBGenerateOnly.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"})
        Me.ComboBox2.Location = New System.Drawing.Point(217, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(93, 24)
        Me.ComboBox2.TabIndex = 18
        Me.ComboBox2.Visible = False
        '
        'TBFinal
        '
        Me.TBFinal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBFinal.DecLen = CType(2, Short)
        Me.TBFinal.Location = New System.Drawing.Point(855, 464)
        Me.TBFinal.Name = "TBFinal"
        Me.TBFinal.NumOnly = JalroDex.TBNUmber.Numonly1.SetDecimal
        Me.TBFinal.Onchanged = False
        Me.TBFinal.ReadOnly = True
        Me.TBFinal.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFinal.Size = New System.Drawing.Size(134, 22)
        Me.TBFinal.TabIndex = 21
        Me.TBFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBFinal.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'MyDGV1
        '
        Me.MyDGV1.AllowUserToDeleteRows = False
        Me.MyDGV1.AllowUserToResizeColumns = False
        Me.MyDGV1.AllowUserToResizeRows = False
        Me.MyDGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MyDGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sno, Me.desc, Me.amttyp, Me.amt})
        Me.MyDGV1.DecLen = CType(0, Short)
        Me.MyDGV1.Location = New System.Drawing.Point(411, 109)
        Me.MyDGV1.Name = "MyDGV1"
        Me.MyDGV1.NumOnly = CType(0, Short)
        Me.MyDGV1.RowHeadersVisible = False
        Me.MyDGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.MyDGV1.Size = New System.Drawing.Size(585, 261)
        Me.MyDGV1.TabIndex = 20
        '
        'sno
        '
        Me.sno.HeaderText = "S.No"
        Me.sno.Name = "sno"
        Me.sno.Width = 50
        '
        'desc
        '
        Me.desc.HeaderText = "Narration"
        Me.desc.Name = "desc"
        Me.desc.Width = 380
        '
        'amttyp
        '
        Me.amttyp.HeaderText = "Dr/Cr"
        Me.amttyp.Name = "amttyp"
        Me.amttyp.Width = 50
        '
        'amt
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "#0.00"
        DataGridViewCellStyle1.NullValue = "0.00"
        Me.amt.DefaultCellStyle = DataGridViewCellStyle1
        Me.amt.HeaderText = "Amount"
        Me.amt.Name = "amt"
        '
        'TBTotal
        '
        Me.TBTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBTotal.DecLen = CType(2, Short)
        Me.TBTotal.Location = New System.Drawing.Point(855, 376)
        Me.TBTotal.Name = "TBTotal"
        Me.TBTotal.NumOnly = JalroDex.TBNUmber.Numonly1.SetDecimal
        Me.TBTotal.Onchanged = False
        Me.TBTotal.ReadOnly = True
        Me.TBTotal.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTotal.Size = New System.Drawing.Size(134, 22)
        Me.TBTotal.TabIndex = 22
        Me.TBTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBTotal.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'TBST
        '
        Me.TBST.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBST.DecLen = CType(2, Short)
        Me.TBST.Location = New System.Drawing.Point(855, 398)
        Me.TBST.Name = "TBST"
        Me.TBST.NumOnly = JalroDex.TBNUmber.Numonly1.SetDecimal
        Me.TBST.Onchanged = False
        Me.TBST.ReadOnly = True
        Me.TBST.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBST.Size = New System.Drawing.Size(134, 22)
        Me.TBST.TabIndex = 23
        Me.TBST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBST.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(746, 377)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 20)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Total"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(746, 399)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 20)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Service Tax"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(746, 465)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 20)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Final Total"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(726, 421)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 20)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Education CESS"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(545, 443)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(303, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Secondary && Higher Education CESS"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBCESS2
        '
        Me.TBCESS2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBCESS2.DecLen = CType(2, Short)
        Me.TBCESS2.Location = New System.Drawing.Point(855, 442)
        Me.TBCESS2.Name = "TBCESS2"
        Me.TBCESS2.NumOnly = JalroDex.TBNUmber.Numonly1.SetDecimal
        Me.TBCESS2.Onchanged = False
        Me.TBCESS2.ReadOnly = True
        Me.TBCESS2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCESS2.Size = New System.Drawing.Size(134, 22)
        Me.TBCESS2.TabIndex = 25
        Me.TBCESS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBCESS2.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'TBCESS
        '
        Me.TBCESS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBCESS.DecLen = CType(2, Short)
        Me.TBCESS.Location = New System.Drawing.Point(855, 420)
        Me.TBCESS.Name = "TBCESS"
        Me.TBCESS.NumOnly = JalroDex.TBNUmber.Numonly1.SetDecimal
        Me.TBCESS.Onchanged = False
        Me.TBCESS.ReadOnly = True
        Me.TBCESS.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCESS.Size = New System.Drawing.Size(134, 22)
        Me.TBCESS.TabIndex = 24
        Me.TBCESS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBCESS.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(414, 421)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 41)
        Me.Button1.TabIndex = 31
        Me.Button1.Text = "Mailer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CBBcc
        '
        Me.CBBcc.AutoSize = True
        Me.CBBcc.Location = New System.Drawing.Point(740, 558)
        Me.CBBcc.Name = "CBBcc"
        Me.CBBcc.Size = New System.Drawing.Size(256, 20)
        Me.CBBcc.TabIndex = 32
        Me.CBBcc.Text = "BCC to sales@vendor.example"
        Me.CBBcc.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(661, 584)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(117, 30)
        Me.Button2.TabIndex = 33
        Me.Button2.Text = "&Generate Invoice"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(432, 590)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox1.TabIndex = 34
        Me.CheckBox1.Text = "Show Bills Button"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(325, 18)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 31)
        Me.Button3.TabIndex = 35
        Me.Button3.Text = "&Refresh"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Frm_Billing
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CBBcc)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBCESS2)
        Me.Controls.Add(Me.TBCESS)
        Me.Controls.Add(Me.TBST)
        Me.Controls.Add(Me.TBTotal)
        Me.Controls.Add(Me.TBFinal)
        Me.Controls.Add(Me.MyDGV1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Check_AMC)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonGenerate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Billing"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Example Vendor (India) - Billing "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.MyDGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonGenerate As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Check_AMC As System.Windows.Forms.CheckBox
    Friend WithEvents RBService As System.Windows.Forms.RadioButton
    Friend WithEvents RBSales As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RBPRint As System.Windows.Forms.RadioButton
    Friend WithEvents RBEmail As System.Windows.Forms.RadioButton
    Friend WithEvents RBGenerateOnly As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents MyDGV1 As JalroDex.MyDGV
    Friend WithEvents TBFinal As JalroDex.TBNUmber
    Friend WithEvents sno As JalroDex.NumericDGVColumn
    Friend WithEvents desc As JalroDex.NumericDGVColumn
    Friend WithEvents amttyp As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents amt As JalroDex.NumericDGVColumn
    Friend WithEvents TBTotal As JalroDex.TBNUmber
    Friend WithEvents TBST As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TBCESS2 As JalroDex.TBNUmber
    Friend WithEvents TBCESS As JalroDex.TBNUmber
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CBBcc As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
