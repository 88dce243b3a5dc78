<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SMSReminders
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
        Me.LabelMatter = New System.Windows.Forms.Label
        Me.TBMatter = New JalroDex.TBNUmber
        Me.LabelPhone = New System.Windows.Forms.Label
        Me.TBPhone = New JalroDex.TBNUmber
        Me.LabelDate = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.LabelType = New System.Windows.Forms.Label
        Me.ComboBoxType = New System.Windows.Forms.ComboBox
        Me.CheckBoxStopped = New System.Windows.Forms.CheckBox
        Me.ButtonNew = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.DGV1 = New System.Windows.Forms.DataGridView
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelMatter
        '
        Me.LabelMatter.Location = New System.Drawing.Point(12, 15)
        Me.LabelMatter.Name = "LabelMatter"
        Me.LabelMatter.Size = New System.Drawing.Size(90, 13)
        Me.LabelMatter.Text = "Matter"
        Me.LabelMatter.AutoSize = True
        '
        'TBMatter
        '
        Me.TBMatter.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBMatter.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBMatter.MaxLength = 100
        Me.TBMatter.Location = New System.Drawing.Point(110, 12)
        Me.TBMatter.Name = "TBMatter"
        Me.TBMatter.Size = New System.Drawing.Size(480, 20)
        Me.TBMatter.TabIndex = 0
        '
        'LabelPhone
        '
        Me.LabelPhone.Location = New System.Drawing.Point(12, 43)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(90, 13)
        Me.LabelPhone.Text = "Phone Number"
        Me.LabelPhone.AutoSize = True
        '
        'TBPhone
        '
        Me.TBPhone.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBPhone.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBPhone.MaxLength = 100
        Me.TBPhone.Location = New System.Drawing.Point(110, 40)
        Me.TBPhone.Name = "TBPhone"
        Me.TBPhone.Size = New System.Drawing.Size(300, 20)
        Me.TBPhone.TabIndex = 1
        '
        'LabelDate
        '
        Me.LabelDate.Location = New System.Drawing.Point(12, 71)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(90, 13)
        Me.LabelDate.Text = "Date to Send"
        Me.LabelDate.AutoSize = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(110, 68)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 2
        '
        'LabelType
        '
        Me.LabelType.Location = New System.Drawing.Point(12, 99)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.Size = New System.Drawing.Size(90, 13)
        Me.LabelType.Text = "Reminder Type"
        Me.LabelType.AutoSize = True
        '
        'ComboBoxType
        '
        Me.ComboBoxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxType.FormattingEnabled = True
        Me.ComboBoxType.Items.AddRange(New Object() {"One Time", "Daily", "Yearly"})
        Me.ComboBoxType.Location = New System.Drawing.Point(110, 96)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(150, 21)
        Me.ComboBoxType.TabIndex = 3
        '
        'CheckBoxStopped
        '
        Me.CheckBoxStopped.AutoSize = True
        Me.CheckBoxStopped.Location = New System.Drawing.Point(280, 98)
        Me.CheckBoxStopped.Name = "CheckBoxStopped"
        Me.CheckBoxStopped.Size = New System.Drawing.Size(66, 17)
        Me.CheckBoxStopped.TabIndex = 4
        Me.CheckBoxStopped.Text = "Stopped"
        Me.CheckBoxStopped.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(110, 124)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(79, 30)
        Me.ButtonNew.TabIndex = 5
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(195, 124)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(79, 30)
        Me.ButtonSave.TabIndex = 6
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(280, 124)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(79, 30)
        Me.ButtonDelete.TabIndex = 7
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(365, 124)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 30)
        Me.ButtonExit.TabIndex = 8
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.MultiSelect = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(12, 164)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(760, 360)
        Me.DGV1.TabIndex = 9
        '
        'Frm_SMSReminders
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(784, 536)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.CheckBoxStopped)
        Me.Controls.Add(Me.ComboBoxType)
        Me.Controls.Add(Me.LabelType)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.LabelDate)
        Me.Controls.Add(Me.TBPhone)
        Me.Controls.Add(Me.LabelPhone)
        Me.Controls.Add(Me.TBMatter)
        Me.Controls.Add(Me.LabelMatter)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SMSReminders"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS - Reminders"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelMatter As System.Windows.Forms.Label
    Friend WithEvents TBMatter As JalroDex.TBNUmber
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Friend WithEvents TBPhone As JalroDex.TBNUmber
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxType As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxStopped As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
End Class
