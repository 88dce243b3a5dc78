<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_EditCo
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxCompany = New System.Windows.Forms.ComboBox()
        Me.Label_name = New System.Windows.Forms.Label()
        Me.TB_name = New JalroDex.TBNUmber()
        Me.Label_add1 = New System.Windows.Forms.Label()
        Me.TB_add1 = New JalroDex.TBNUmber()
        Me.Label_add2 = New System.Windows.Forms.Label()
        Me.TB_add2 = New JalroDex.TBNUmber()
        Me.Label_add3 = New System.Windows.Forms.Label()
        Me.TB_add3 = New JalroDex.TBNUmber()
        Me.Label_city = New System.Windows.Forms.Label()
        Me.TB_city = New JalroDex.TBNUmber()
        Me.Label_phone = New System.Windows.Forms.Label()
        Me.TB_phone = New JalroDex.TBNUmber()
        Me.Label_fax = New System.Windows.Forms.Label()
        Me.TB_fax = New JalroDex.TBNUmber()
        Me.Label_email = New System.Windows.Forms.Label()
        Me.TB_email = New JalroDex.TBNUmber()
        Me.Label_website = New System.Windows.Forms.Label()
        Me.TB_website = New JalroDex.TBNUmber()
        Me.Label_gstin = New System.Windows.Forms.Label()
        Me.TB_gstin = New JalroDex.TBNUmber()
        Me.Label_billprefix = New System.Windows.Forms.Label()
        Me.TB_billprefix = New JalroDex.TBNUmber()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company"
        '
        'ComboBoxCompany
        '
        Me.ComboBoxCompany.Location = New System.Drawing.Point(130, 12)
        Me.ComboBoxCompany.Name = "ComboBoxCompany"
        Me.ComboBoxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompany.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxCompany.TabIndex = 1
        '
        'Label_name
        '
        Me.Label_name.AutoSize = True
        Me.Label_name.Location = New System.Drawing.Point(12, 45)
        Me.Label_name.Name = "Label_name"
        Me.Label_name.TabIndex = 2
        Me.Label_name.Text = "Company Name"
        '
        'TB_name
        '
        Me.TB_name.DecLen = CType(0, Short)
        Me.TB_name.Location = New System.Drawing.Point(130, 42)
        Me.TB_name.Name = "TB_name"
        Me.TB_name.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_name.Onchanged = False
        Me.TB_name.MaxLength = 60
        Me.TB_name.Size = New System.Drawing.Size(300, 20)
        Me.TB_name.TabIndex = 3
        Me.TB_name.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_add1
        '
        Me.Label_add1.AutoSize = True
        Me.Label_add1.Location = New System.Drawing.Point(12, 73)
        Me.Label_add1.Name = "Label_add1"
        Me.Label_add1.TabIndex = 4
        Me.Label_add1.Text = "Address Line 1"
        '
        'TB_add1
        '
        Me.TB_add1.DecLen = CType(0, Short)
        Me.TB_add1.Location = New System.Drawing.Point(130, 70)
        Me.TB_add1.Name = "TB_add1"
        Me.TB_add1.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_add1.Onchanged = False
        Me.TB_add1.MaxLength = 60
        Me.TB_add1.Size = New System.Drawing.Size(300, 20)
        Me.TB_add1.TabIndex = 5
        Me.TB_add1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_add2
        '
        Me.Label_add2.AutoSize = True
        Me.Label_add2.Location = New System.Drawing.Point(12, 101)
        Me.Label_add2.Name = "Label_add2"
        Me.Label_add2.TabIndex = 6
        Me.Label_add2.Text = "Address Line 2"
        '
        'TB_add2
        '
        Me.TB_add2.DecLen = CType(0, Short)
        Me.TB_add2.Location = New System.Drawing.Point(130, 98)
        Me.TB_add2.Name = "TB_add2"
        Me.TB_add2.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_add2.Onchanged = False
        Me.TB_add2.MaxLength = 60
        Me.TB_add2.Size = New System.Drawing.Size(300, 20)
        Me.TB_add2.TabIndex = 7
        Me.TB_add2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_add3
        '
        Me.Label_add3.AutoSize = True
        Me.Label_add3.Location = New System.Drawing.Point(12, 129)
        Me.Label_add3.Name = "Label_add3"
        Me.Label_add3.TabIndex = 8
        Me.Label_add3.Text = "Address Line 3"
        '
        'TB_add3
        '
        Me.TB_add3.DecLen = CType(0, Short)
        Me.TB_add3.Location = New System.Drawing.Point(130, 126)
        Me.TB_add3.Name = "TB_add3"
        Me.TB_add3.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_add3.Onchanged = False
        Me.TB_add3.MaxLength = 60
        Me.TB_add3.Size = New System.Drawing.Size(300, 20)
        Me.TB_add3.TabIndex = 9
        Me.TB_add3.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_city
        '
        Me.Label_city.AutoSize = True
        Me.Label_city.Location = New System.Drawing.Point(12, 157)
        Me.Label_city.Name = "Label_city"
        Me.Label_city.TabIndex = 10
        Me.Label_city.Text = "City"
        '
        'TB_city
        '
        Me.TB_city.DecLen = CType(0, Short)
        Me.TB_city.Location = New System.Drawing.Point(130, 154)
        Me.TB_city.Name = "TB_city"
        Me.TB_city.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_city.Onchanged = False
        Me.TB_city.MaxLength = 60
        Me.TB_city.Size = New System.Drawing.Size(300, 20)
        Me.TB_city.TabIndex = 11
        Me.TB_city.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_phone
        '
        Me.Label_phone.AutoSize = True
        Me.Label_phone.Location = New System.Drawing.Point(12, 185)
        Me.Label_phone.Name = "Label_phone"
        Me.Label_phone.TabIndex = 12
        Me.Label_phone.Text = "Phone"
        '
        'TB_phone
        '
        Me.TB_phone.DecLen = CType(0, Short)
        Me.TB_phone.Location = New System.Drawing.Point(130, 182)
        Me.TB_phone.Name = "TB_phone"
        Me.TB_phone.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_phone.Onchanged = False
        Me.TB_phone.MaxLength = 60
        Me.TB_phone.Size = New System.Drawing.Size(300, 20)
        Me.TB_phone.TabIndex = 13
        Me.TB_phone.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_fax
        '
        Me.Label_fax.AutoSize = True
        Me.Label_fax.Location = New System.Drawing.Point(12, 213)
        Me.Label_fax.Name = "Label_fax"
        Me.Label_fax.TabIndex = 14
        Me.Label_fax.Text = "Fax"
        '
        'TB_fax
        '
        Me.TB_fax.DecLen = CType(0, Short)
        Me.TB_fax.Location = New System.Drawing.Point(130, 210)
        Me.TB_fax.Name = "TB_fax"
        Me.TB_fax.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_fax.Onchanged = False
        Me.TB_fax.MaxLength = 60
        Me.TB_fax.Size = New System.Drawing.Size(300, 20)
        Me.TB_fax.TabIndex = 15
        Me.TB_fax.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_email
        '
        Me.Label_email.AutoSize = True
        Me.Label_email.Location = New System.Drawing.Point(12, 241)
        Me.Label_email.Name = "Label_email"
        Me.Label_email.TabIndex = 16
        Me.Label_email.Text = "E-Mail"
        '
        'TB_email
        '
        Me.TB_email.DecLen = CType(0, Short)
        Me.TB_email.Location = New System.Drawing.Point(130, 238)
        Me.TB_email.Name = "TB_email"
        Me.TB_email.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_email.Onchanged = False
        Me.TB_email.MaxLength = 60
        Me.TB_email.Size = New System.Drawing.Size(300, 20)
        Me.TB_email.TabIndex = 17
        Me.TB_email.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_website
        '
        Me.Label_website.AutoSize = True
        Me.Label_website.Location = New System.Drawing.Point(12, 269)
        Me.Label_website.Name = "Label_website"
        Me.Label_website.TabIndex = 18
        Me.Label_website.Text = "Website"
        '
        'TB_website
        '
        Me.TB_website.DecLen = CType(0, Short)
        Me.TB_website.Location = New System.Drawing.Point(130, 266)
        Me.TB_website.Name = "TB_website"
        Me.TB_website.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_website.Onchanged = False
        Me.TB_website.MaxLength = 60
        Me.TB_website.Size = New System.Drawing.Size(300, 20)
        Me.TB_website.TabIndex = 19
        Me.TB_website.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_gstin
        '
        Me.Label_gstin.AutoSize = True
        Me.Label_gstin.Location = New System.Drawing.Point(12, 297)
        Me.Label_gstin.Name = "Label_gstin"
        Me.Label_gstin.TabIndex = 20
        Me.Label_gstin.Text = "GSTIN"
        '
        'TB_gstin
        '
        Me.TB_gstin.DecLen = CType(0, Short)
        Me.TB_gstin.Location = New System.Drawing.Point(130, 294)
        Me.TB_gstin.Name = "TB_gstin"
        Me.TB_gstin.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_gstin.Onchanged = False
        Me.TB_gstin.MaxLength = 60
        Me.TB_gstin.Size = New System.Drawing.Size(300, 20)
        Me.TB_gstin.TabIndex = 21
        Me.TB_gstin.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_billprefix
        '
        Me.Label_billprefix.AutoSize = True
        Me.Label_billprefix.Location = New System.Drawing.Point(12, 325)
        Me.Label_billprefix.Name = "Label_billprefix"
        Me.Label_billprefix.TabIndex = 22
        Me.Label_billprefix.Text = "Bill Prefix"
        '
        'TB_billprefix
        '
        Me.TB_billprefix.DecLen = CType(0, Short)
        Me.TB_billprefix.Location = New System.Drawing.Point(130, 322)
        Me.TB_billprefix.Name = "TB_billprefix"
        Me.TB_billprefix.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_billprefix.Onchanged = False
        Me.TB_billprefix.MaxLength = 60
        Me.TB_billprefix.Size = New System.Drawing.Size(300, 20)
        Me.TB_billprefix.TabIndex = 23
        Me.TB_billprefix.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(264, 360)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(80, 25)
        Me.ButtonUpdate.TabIndex = 24
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(350, 360)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 25
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_EditCo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 397)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.Controls.Add(Me.Label_name)
        Me.Controls.Add(Me.TB_name)
        Me.Controls.Add(Me.Label_add1)
        Me.Controls.Add(Me.TB_add1)
        Me.Controls.Add(Me.Label_add2)
        Me.Controls.Add(Me.TB_add2)
        Me.Controls.Add(Me.Label_add3)
        Me.Controls.Add(Me.TB_add3)
        Me.Controls.Add(Me.Label_city)
        Me.Controls.Add(Me.TB_city)
        Me.Controls.Add(Me.Label_phone)
        Me.Controls.Add(Me.TB_phone)
        Me.Controls.Add(Me.Label_fax)
        Me.Controls.Add(Me.TB_fax)
        Me.Controls.Add(Me.Label_email)
        Me.Controls.Add(Me.TB_email)
        Me.Controls.Add(Me.Label_website)
        Me.Controls.Add(Me.TB_website)
        Me.Controls.Add(Me.Label_gstin)
        Me.Controls.Add(Me.TB_gstin)
        Me.Controls.Add(Me.Label_billprefix)
        Me.Controls.Add(Me.TB_billprefix)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_EditCo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Company Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label_name As System.Windows.Forms.Label
    Friend WithEvents TB_name As JalroDex.TBNUmber
    Friend WithEvents Label_add1 As System.Windows.Forms.Label
    Friend WithEvents TB_add1 As JalroDex.TBNUmber
    Friend WithEvents Label_add2 As System.Windows.Forms.Label
    Friend WithEvents TB_add2 As JalroDex.TBNUmber
    Friend WithEvents Label_add3 As System.Windows.Forms.Label
    Friend WithEvents TB_add3 As JalroDex.TBNUmber
    Friend WithEvents Label_city As System.Windows.Forms.Label
    Friend WithEvents TB_city As JalroDex.TBNUmber
    Friend WithEvents Label_phone As System.Windows.Forms.Label
    Friend WithEvents TB_phone As JalroDex.TBNUmber
    Friend WithEvents Label_fax As System.Windows.Forms.Label
    Friend WithEvents TB_fax As JalroDex.TBNUmber
    Friend WithEvents Label_email As System.Windows.Forms.Label
    Friend WithEvents TB_email As JalroDex.TBNUmber
    Friend WithEvents Label_website As System.Windows.Forms.Label
    Friend WithEvents TB_website As JalroDex.TBNUmber
    Friend WithEvents Label_gstin As System.Windows.Forms.Label
    Friend WithEvents TB_gstin As JalroDex.TBNUmber
    Friend WithEvents Label_billprefix As System.Windows.Forms.Label
    Friend WithEvents TB_billprefix As JalroDex.TBNUmber
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
