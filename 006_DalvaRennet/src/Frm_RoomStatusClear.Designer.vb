<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_RoomStatusClear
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.RadioButtoncleanstatus = New System.Windows.Forms.RadioButton()
        Me.RadioButtonunclean = New System.Windows.Forms.RadioButton()
        Me.RadioButtonunderrepair = New System.Windows.Forms.RadioButton()
        Me.RadioButtonacrepair = New System.Windows.Forms.RadioButton()
        Me.RadioButtonplumbing = New System.Windows.Forms.RadioButton()
        Me.RadioButtonelectrical = New System.Windows.Forms.RadioButton()
        Me.RadioButtonfridge = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(396, 411)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(301, 411)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "&Mark Selected"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 395)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(121, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Check/UnCheck All"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Check, Me.Status})
        Me.Grid1.Location = New System.Drawing.Point(12, 12)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(451, 271)
        Me.Grid1.TabIndex = 4
        '
        'Check
        '
        Me.Check.Frozen = True
        Me.Check.HeaderText = "Select"
        Me.Check.Name = "Check"
        '
        'Status
        '
        Me.Status.Frozen = True
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(220, 411)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "&Refresh"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'RadioButtoncleanstatus
        '
        Me.RadioButtoncleanstatus.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.RadioButtoncleanstatus.Location = New System.Drawing.Point(6, 19)
        Me.RadioButtoncleanstatus.Name = "RadioButtoncleanstatus"
        Me.RadioButtoncleanstatus.Size = New System.Drawing.Size(90, 16)
        Me.RadioButtoncleanstatus.TabIndex = 6
        Me.RadioButtoncleanstatus.TabStop = True
        Me.RadioButtoncleanstatus.Text = "Clean Status"
        Me.RadioButtoncleanstatus.UseVisualStyleBackColor = False
        '
        'RadioButtonunclean
        '
        Me.RadioButtonunclean.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButtonunclean.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.RadioButtonunclean.Location = New System.Drawing.Point(6, 42)
        Me.RadioButtonunclean.Name = "RadioButtonunclean"
        Me.RadioButtonunclean.Size = New System.Drawing.Size(90, 16)
        Me.RadioButtonunclean.TabIndex = 7
        Me.RadioButtonunclean.TabStop = True
        Me.RadioButtonunclean.Text = "Unclean"
        Me.RadioButtonunclean.UseVisualStyleBackColor = False
        '
        'RadioButtonunderrepair
        '
        Me.RadioButtonunderrepair.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButtonunderrepair.Location = New System.Drawing.Point(6, 65)
        Me.RadioButtonunderrepair.Name = "RadioButtonunderrepair"
        Me.RadioButtonunderrepair.Size = New System.Drawing.Size(90, 16)
        Me.RadioButtonunderrepair.TabIndex = 8
        Me.RadioButtonunderrepair.TabStop = True
        Me.RadioButtonunderrepair.Text = "Under Repair"
        Me.RadioButtonunderrepair.UseVisualStyleBackColor = False
        '
        'RadioButtonacrepair
        '
        Me.RadioButtonacrepair.BackColor = System.Drawing.Color.Yellow
        Me.RadioButtonacrepair.Location = New System.Drawing.Point(6, 88)
        Me.RadioButtonacrepair.Name = "RadioButtonacrepair"
        Me.RadioButtonacrepair.Size = New System.Drawing.Size(90, 16)
        Me.RadioButtonacrepair.TabIndex = 9
        Me.RadioButtonacrepair.TabStop = True
        Me.RadioButtonacrepair.Text = "AC Repair"
        Me.RadioButtonacrepair.UseVisualStyleBackColor = False
        '
        'RadioButtonplumbing
        '
        Me.RadioButtonplumbing.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadioButtonplumbing.Location = New System.Drawing.Point(97, 19)
        Me.RadioButtonplumbing.Name = "RadioButtonplumbing"
        Me.RadioButtonplumbing.Size = New System.Drawing.Size(90, 16)
        Me.RadioButtonplumbing.TabIndex = 10
        Me.RadioButtonplumbing.TabStop = True
        Me.RadioButtonplumbing.Text = "Plumbing"
        Me.RadioButtonplumbing.UseVisualStyleBackColor = False
        '
        'RadioButtonelectrical
        '
        Me.RadioButtonelectrical.BackColor = System.Drawing.Color.Red
        Me.RadioButtonelectrical.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.RadioButtonelectrical.Location = New System.Drawing.Point(97, 42)
        Me.RadioButtonelectrical.Name = "RadioButtonelectrical"
        Me.RadioButtonelectrical.Size = New System.Drawing.Size(90, 16)
        Me.RadioButtonelectrical.TabIndex = 11
        Me.RadioButtonelectrical.TabStop = True
        Me.RadioButtonelectrical.Text = "Electrical"
        Me.RadioButtonelectrical.UseVisualStyleBackColor = False
        '
        'RadioButtonfridge
        '
        Me.RadioButtonfridge.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.RadioButtonfridge.Location = New System.Drawing.Point(97, 65)
        Me.RadioButtonfridge.Name = "RadioButtonfridge"
        Me.RadioButtonfridge.Size = New System.Drawing.Size(90, 16)
        Me.RadioButtonfridge.TabIndex = 12
        Me.RadioButtonfridge.TabStop = True
        Me.RadioButtonfridge.Text = "Fridge "
        Me.RadioButtonfridge.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.YellowGreen
        Me.GroupBox1.Controls.Add(Me.RadioButtoncleanstatus)
        Me.GroupBox1.Controls.Add(Me.RadioButtonfridge)
        Me.GroupBox1.Controls.Add(Me.RadioButtonunclean)
        Me.GroupBox1.Controls.Add(Me.RadioButtonelectrical)
        Me.GroupBox1.Controls.Add(Me.RadioButtonunderrepair)
        Me.GroupBox1.Controls.Add(Me.RadioButtonplumbing)
        Me.GroupBox1.Controls.Add(Me.RadioButtonacrepair)
        Me.GroupBox1.Location = New System.Drawing.Point(267, 289)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(196, 116)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select the Status to Mark"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(114, 328)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(103, 20)
        Me.DateTimePicker1.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(111, 299)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 26)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Enter the Date upto which " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the new status will remain"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(220, 326)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(13, 21)
        Me.Button4.TabIndex = 16
        Me.Button4.Text = ">"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(101, 328)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(13, 21)
        Me.Button5.TabIndex = 17
        Me.Button5.Text = "<"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Frm_RoomStatusClear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.YellowGreen
        Me.ClientSize = New System.Drawing.Size(475, 447)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_RoomStatusClear"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Room Status Marking"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents RadioButtoncleanstatus As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonunclean As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonunderrepair As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonacrepair As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonplumbing As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonelectrical As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonfridge As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
