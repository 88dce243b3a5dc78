<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CouponPrePaidNewAccount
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBName = New JalroDex.TBNUmber()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBAdd1 = New JalroDex.TBNUmber()
        Me.TBAdd2 = New JalroDex.TBNUmber()
        Me.TBCity = New JalroDex.TBNUmber()
        Me.TBPhone = New JalroDex.TBNUmber()
        Me.TBContactPerson = New JalroDex.TBNUmber()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.TBMaxLimit = New JalroDex.TBNUmber()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ButtonRegister = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TBEmail = New JalroDex.TBNUmber()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBoxCompany = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(917, 545)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 40)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(187, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter the Client Company Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(485, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(511, 31)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Pre Paid Post Paid Coupon A/C Opening "
        '
        'TBName
        '
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Location = New System.Drawing.Point(369, 129)
        Me.TBName.MaxLength = 100
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TBName.Onchanged = False
        Me.TBName.Size = New System.Drawing.Size(355, 20)
        Me.TBName.TabIndex = 3
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(187, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Address Line1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(187, 196)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 20)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Address Line 2"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(187, 224)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(176, 20)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "City"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(187, 252)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 20)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Phone Number(s)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(187, 280)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 20)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Contact Person"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBAdd1
        '
        Me.TBAdd1.DecLen = CType(0, Short)
        Me.TBAdd1.Location = New System.Drawing.Point(369, 169)
        Me.TBAdd1.MaxLength = 50
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TBAdd1.Onchanged = False
        Me.TBAdd1.Size = New System.Drawing.Size(250, 20)
        Me.TBAdd1.TabIndex = 11
        Me.TBAdd1.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase
        '
        'TBAdd2
        '
        Me.TBAdd2.DecLen = CType(0, Short)
        Me.TBAdd2.Location = New System.Drawing.Point(369, 197)
        Me.TBAdd2.MaxLength = 50
        Me.TBAdd2.Name = "TBAdd2"
        Me.TBAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TBAdd2.Onchanged = False
        Me.TBAdd2.Size = New System.Drawing.Size(250, 20)
        Me.TBAdd2.TabIndex = 12
        Me.TBAdd2.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase
        '
        'TBCity
        '
        Me.TBCity.DecLen = CType(0, Short)
        Me.TBCity.Location = New System.Drawing.Point(369, 225)
        Me.TBCity.MaxLength = 50
        Me.TBCity.Name = "TBCity"
        Me.TBCity.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TBCity.Onchanged = False
        Me.TBCity.Size = New System.Drawing.Size(250, 20)
        Me.TBCity.TabIndex = 13
        Me.TBCity.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase
        '
        'TBPhone
        '
        Me.TBPhone.DecLen = CType(0, Short)
        Me.TBPhone.Location = New System.Drawing.Point(369, 253)
        Me.TBPhone.MaxLength = 50
        Me.TBPhone.Name = "TBPhone"
        Me.TBPhone.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TBPhone.Onchanged = False
        Me.TBPhone.Size = New System.Drawing.Size(250, 20)
        Me.TBPhone.TabIndex = 14
        Me.TBPhone.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase
        '
        'TBContactPerson
        '
        Me.TBContactPerson.DecLen = CType(0, Short)
        Me.TBContactPerson.Location = New System.Drawing.Point(369, 281)
        Me.TBContactPerson.MaxLength = 50
        Me.TBContactPerson.Name = "TBContactPerson"
        Me.TBContactPerson.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TBContactPerson.Onchanged = False
        Me.TBContactPerson.Size = New System.Drawing.Size(250, 20)
        Me.TBContactPerson.TabIndex = 15
        Me.TBContactPerson.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Yellow
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(371, 356)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(110, 17)
        Me.RadioButton1.TabIndex = 16
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Pre Paid Coupons"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(504, 356)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(177, 17)
        Me.RadioButton2.TabIndex = 17
        Me.RadioButton2.Text = "Post Paid Coupons (With Stock)"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'TBMaxLimit
        '
        Me.TBMaxLimit.DecLen = CType(2, Short)
        Me.TBMaxLimit.Location = New System.Drawing.Point(188, 18)
        Me.TBMaxLimit.MaxLength = 50
        Me.TBMaxLimit.Name = "TBMaxLimit"
        Me.TBMaxLimit.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBMaxLimit.Onchanged = False
        Me.TBMaxLimit.Size = New System.Drawing.Size(250, 20)
        Me.TBMaxLimit.TabIndex = 19
        Me.TBMaxLimit.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 22)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Post Paid Maximum Limt "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonRegister
        '
        Me.ButtonRegister.Location = New System.Drawing.Point(445, 456)
        Me.ButtonRegister.Name = "ButtonRegister"
        Me.ButtonRegister.Size = New System.Drawing.Size(173, 40)
        Me.ButtonRegister.TabIndex = 20
        Me.ButtonRegister.Text = "&Register New Account"
        Me.ButtonRegister.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TBMaxLimit)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(180, 379)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(458, 53)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'TBEmail
        '
        Me.TBEmail.DecLen = CType(0, Short)
        Me.TBEmail.Location = New System.Drawing.Point(369, 309)
        Me.TBEmail.MaxLength = 50
        Me.TBEmail.Name = "TBEmail"
        Me.TBEmail.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TBEmail.Onchanged = False
        Me.TBEmail.Size = New System.Drawing.Size(250, 20)
        Me.TBEmail.TabIndex = 23
        Me.TBEmail.TextCase = JalroDex.TBNUmber.TextCase1.Uppercase
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(186, 308)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(176, 20)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "E-Mail Address"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxCompany
        '
        Me.ComboBoxCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompany.FormattingEnabled = True
        Me.ComboBoxCompany.Location = New System.Drawing.Point(369, 80)
        Me.ComboBoxCompany.Name = "ComboBoxCompany"
        Me.ComboBoxCompany.Size = New System.Drawing.Size(250, 21)
        Me.ComboBoxCompany.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(149, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(213, 22)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Select Your Account for Coupon Business"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(687, 356)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(197, 17)
        Me.RadioButton3.TabIndex = 26
        Me.RadioButton3.Text = "Post Paid Coupons (With Out Stock)"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Frm_CouponPrePaidNewAccount
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.Controls.Add(Me.TBEmail)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonRegister)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.TBContactPerson)
        Me.Controls.Add(Me.TBPhone)
        Me.Controls.Add(Me.TBCity)
        Me.Controls.Add(Me.TBAdd2)
        Me.Controls.Add(Me.TBAdd1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_CouponPrePaidNewAccount"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Pre Paid / Post Paid Coupon Account Opening"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents TBAdd2 As JalroDex.TBNUmber
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents TBPhone As JalroDex.TBNUmber
    Friend WithEvents TBContactPerson As JalroDex.TBNUmber
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents TBMaxLimit As JalroDex.TBNUmber
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtonRegister As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TBEmail As JalroDex.TBNUmber
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
End Class
