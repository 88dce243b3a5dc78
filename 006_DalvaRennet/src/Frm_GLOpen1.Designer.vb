<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GLOpen1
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBName = New JalroDex.TBNUmber()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBAdd1 = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBCity = New JalroDex.TBNUmber()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBPhone = New JalroDex.TBNUmber()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBEmail = New JalroDex.TBNUmber()
        Me.ButtonSave = New System.Windows.Forms.Button()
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
        Me.ComboBoxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompany.FormattingEnabled = True
        Me.ComboBoxCompany.Location = New System.Drawing.Point(75, 12)
        Me.ComboBoxCompany.Name = "ComboBoxCompany"
        Me.ComboBoxCompany.Size = New System.Drawing.Size(250, 21)
        Me.ComboBoxCompany.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Name"
        '
        'TBName
        '
        Me.TBName.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBName.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBName.Location = New System.Drawing.Point(75, 47)
        Me.TBName.Name = "TBName"
        Me.TBName.Size = New System.Drawing.Size(325, 20)
        Me.TBName.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Address"
        '
        'TBAdd1
        '
        Me.TBAdd1.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBAdd1.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBAdd1.Location = New System.Drawing.Point(75, 73)
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.Size = New System.Drawing.Size(325, 20)
        Me.TBAdd1.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "City"
        '
        'TBCity
        '
        Me.TBCity.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBCity.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBCity.Location = New System.Drawing.Point(75, 99)
        Me.TBCity.Name = "TBCity"
        Me.TBCity.Size = New System.Drawing.Size(325, 20)
        Me.TBCity.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Phone"
        '
        'TBPhone
        '
        Me.TBPhone.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBPhone.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBPhone.Location = New System.Drawing.Point(75, 125)
        Me.TBPhone.Name = "TBPhone"
        Me.TBPhone.Size = New System.Drawing.Size(325, 20)
        Me.TBPhone.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "E-Mail"
        '
        'TBEmail
        '
        Me.TBEmail.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBEmail.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBEmail.Location = New System.Drawing.Point(75, 151)
        Me.TBEmail.Name = "TBEmail"
        Me.TBEmail.Size = New System.Drawing.Size(325, 20)
        Me.TBEmail.TabIndex = 11
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(200, 210)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(95, 30)
        Me.ButtonSave.TabIndex = 12
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(300, 210)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(95, 30)
        Me.ButtonClose.TabIndex = 13
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_GLOpen1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 260)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.TBEmail)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TBPhone)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TBCity)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBAdd1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "Frm_GLOpen1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Client Account"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBPhone As JalroDex.TBNUmber
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBEmail As JalroDex.TBNUmber
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
