Partial Class Form1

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonConnect = New System.Windows.Forms.Button()
        Me.ButtonUpGrade = New System.Windows.Forms.Button()
        Me.ButtonVersion = New System.Windows.Forms.Button()
        Me.LabelMessage = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ButtonFolder = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBSerial = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.LabelCB1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBoxNewTable = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBoxCloudbased = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Server List"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(120, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(330, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Server"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(120, 39)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(200, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = "127.0.0.1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Database"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(120, 65)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(200, 20)
        Me.TextBox2.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Images Database"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(120, 91)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(200, 20)
        Me.TextBox3.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "User"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(120, 117)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(200, 20)
        Me.TextBox4.TabIndex = 9
        Me.TextBox4.Text = "sa"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Password"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(120, 143)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox6.Size = New System.Drawing.Size(200, 20)
        Me.TextBox6.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Folder"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(120, 169)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(290, 20)
        Me.TextBox5.TabIndex = 13
        '
        'ButtonFolder
        '
        Me.ButtonFolder.Location = New System.Drawing.Point(416, 167)
        Me.ButtonFolder.Name = "ButtonFolder"
        Me.ButtonFolder.Size = New System.Drawing.Size(34, 23)
        Me.ButtonFolder.TabIndex = 14
        Me.ButtonFolder.Text = "..."
        Me.ButtonFolder.UseVisualStyleBackColor = True
        '
        'LabelCB1
        '
        Me.LabelCB1.AutoSize = True
        Me.LabelCB1.Location = New System.Drawing.Point(12, 198)
        Me.LabelCB1.Name = "LabelCB1"
        Me.LabelCB1.Size = New System.Drawing.Size(95, 13)
        Me.LabelCB1.TabIndex = 15
        Me.LabelCB1.Text = "Create Databases"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(120, 198)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 16
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(160, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Skip Table Creation"
        '
        'CheckBoxNewTable
        '
        Me.CheckBoxNewTable.AutoSize = True
        Me.CheckBoxNewTable.Location = New System.Drawing.Point(270, 198)
        Me.CheckBoxNewTable.Name = "CheckBoxNewTable"
        Me.CheckBoxNewTable.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxNewTable.TabIndex = 18
        Me.CheckBoxNewTable.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(310, 198)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Cloud Based"
        '
        'CheckBoxCloudbased
        '
        Me.CheckBoxCloudbased.AutoSize = True
        Me.CheckBoxCloudbased.Location = New System.Drawing.Point(390, 198)
        Me.CheckBoxCloudbased.Name = "CheckBoxCloudbased"
        Me.CheckBoxCloudbased.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxCloudbased.TabIndex = 20
        Me.CheckBoxCloudbased.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 224)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Serial No"
        '
        'TBSerial
        '
        Me.TBSerial.Location = New System.Drawing.Point(120, 221)
        Me.TBSerial.Name = "TBSerial"
        Me.TBSerial.Size = New System.Drawing.Size(200, 20)
        Me.TBSerial.TabIndex = 22
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(330, 219)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(120, 23)
        Me.ButtonUpdate.TabIndex = 23
        Me.ButtonUpdate.Text = "Update Serial"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonConnect
        '
        Me.ButtonConnect.Location = New System.Drawing.Point(12, 252)
        Me.ButtonConnect.Name = "ButtonConnect"
        Me.ButtonConnect.Size = New System.Drawing.Size(100, 28)
        Me.ButtonConnect.TabIndex = 24
        Me.ButtonConnect.Text = "Connect"
        Me.ButtonConnect.UseVisualStyleBackColor = True
        '
        'ButtonVersion
        '
        Me.ButtonVersion.Location = New System.Drawing.Point(122, 252)
        Me.ButtonVersion.Name = "ButtonVersion"
        Me.ButtonVersion.Size = New System.Drawing.Size(100, 28)
        Me.ButtonVersion.TabIndex = 25
        Me.ButtonVersion.Text = "Version"
        Me.ButtonVersion.UseVisualStyleBackColor = True
        '
        'ButtonUpGrade
        '
        Me.ButtonUpGrade.Enabled = False
        Me.ButtonUpGrade.Location = New System.Drawing.Point(232, 252)
        Me.ButtonUpGrade.Name = "ButtonUpGrade"
        Me.ButtonUpGrade.Size = New System.Drawing.Size(100, 28)
        Me.ButtonUpGrade.TabIndex = 26
        Me.ButtonUpGrade.Text = "UpGrade"
        Me.ButtonUpGrade.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(350, 252)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Exit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LabelMessage
        '
        Me.LabelMessage.Location = New System.Drawing.Point(12, 288)
        Me.LabelMessage.Name = "LabelMessage"
        Me.LabelMessage.Size = New System.Drawing.Size(438, 20)
        Me.LabelMessage.TabIndex = 28
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.Location = New System.Drawing.Point(12, 312)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(438, 200)
        Me.ListView1.TabIndex = 29
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Log"
        Me.ColumnHeader1.Width = 415
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 524)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.LabelMessage)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonUpGrade)
        Me.Controls.Add(Me.ButtonVersion)
        Me.Controls.Add(Me.ButtonConnect)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.TBSerial)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CheckBoxCloudbased)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CheckBoxNewTable)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.LabelCB1)
        Me.Controls.Add(Me.ButtonFolder)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PhTopUP.net - Database Upgrade"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
