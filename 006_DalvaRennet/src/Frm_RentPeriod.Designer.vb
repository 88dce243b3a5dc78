<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_RentPeriod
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_RentPeriod))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.CB1 = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.ButtonCancel2 = New System.Windows.Forms.Button()
        Me.ButtonUpdate2 = New System.Windows.Forms.Button()
        Me.ButtonEdit2 = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.TBRenti2 = New JalroDex.TBNUmber()
        Me.TBRenti1 = New JalroDex.TBNUmber()
        Me.TBRent2 = New JalroDex.TBNUmber()
        Me.TBRent1 = New JalroDex.TBNUmber()
        Me.DGV1 = New JalroDex.MyDGV()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button5 = New System.Windows.Forms.Button()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(897, 554)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 40)
        Me.ButtonExit.TabIndex = 84
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'CB1
        '
        Me.CB1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CB1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB1.FormattingEnabled = True
        Me.CB1.Items.AddRange(New Object() {"Yes", "No"})
        Me.CB1.Location = New System.Drawing.Point(722, 25)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(220, 21)
        Me.CB1.TabIndex = 113
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker2.Enabled = False
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(163, 93)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(129, 20)
        Me.DateTimePicker2.TabIndex = 106
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(24, 93)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(129, 20)
        Me.DateTimePicker1.TabIndex = 105
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.Image = CType(resources.GetObject("ButtonCancel.Image"), System.Drawing.Image)
        Me.ButtonCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonCancel.Location = New System.Drawing.Point(280, 477)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(73, 40)
        Me.ButtonCancel.TabIndex = 104
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(209, 477)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(71, 40)
        Me.ButtonUpdate.TabIndex = 103
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Image = CType(resources.GetObject("ButtonEdit.Image"), System.Drawing.Image)
        Me.ButtonEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonEdit.Location = New System.Drawing.Point(153, 477)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(56, 40)
        Me.ButtonEdit.TabIndex = 102
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Image = CType(resources.GetObject("ButtonSave.Image"), System.Drawing.Image)
        Me.ButtonSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonSave.Location = New System.Drawing.Point(86, 477)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(67, 40)
        Me.ButtonSave.TabIndex = 101
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Image = CType(resources.GetObject("ButtonNew.Image"), System.Drawing.Image)
        Me.ButtonNew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonNew.Location = New System.Drawing.Point(24, 477)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(62, 40)
        Me.ButtonNew.TabIndex = 100
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(885, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Rent Type"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToOrderColumns = True
        Me.DGV2.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Khaki
        Me.DGV2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Location = New System.Drawing.Point(496, 126)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.YellowGreen
        Me.DGV2.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(476, 345)
        Me.DGV2.TabIndex = 115
        '
        'ButtonCancel2
        '
        Me.ButtonCancel2.Enabled = False
        Me.ButtonCancel2.Image = CType(resources.GetObject("ButtonCancel2.Image"), System.Drawing.Image)
        Me.ButtonCancel2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonCancel2.Location = New System.Drawing.Point(897, 477)
        Me.ButtonCancel2.Name = "ButtonCancel2"
        Me.ButtonCancel2.Size = New System.Drawing.Size(75, 40)
        Me.ButtonCancel2.TabIndex = 118
        Me.ButtonCancel2.Text = "&Cancel"
        Me.ButtonCancel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonCancel2.UseVisualStyleBackColor = True
        '
        'ButtonUpdate2
        '
        Me.ButtonUpdate2.Enabled = False
        Me.ButtonUpdate2.Image = CType(resources.GetObject("ButtonUpdate2.Image"), System.Drawing.Image)
        Me.ButtonUpdate2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate2.Location = New System.Drawing.Point(822, 477)
        Me.ButtonUpdate2.Name = "ButtonUpdate2"
        Me.ButtonUpdate2.Size = New System.Drawing.Size(75, 40)
        Me.ButtonUpdate2.TabIndex = 117
        Me.ButtonUpdate2.Text = "&Update"
        Me.ButtonUpdate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate2.UseVisualStyleBackColor = True
        '
        'ButtonEdit2
        '
        Me.ButtonEdit2.Image = CType(resources.GetObject("ButtonEdit2.Image"), System.Drawing.Image)
        Me.ButtonEdit2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonEdit2.Location = New System.Drawing.Point(747, 477)
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Size = New System.Drawing.Size(75, 40)
        Me.ButtonEdit2.TabIndex = 116
        Me.ButtonEdit2.Text = "&Edit"
        Me.ButtonEdit2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonEdit2.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Image = CType(resources.GetObject("ButtonRefresh.Image"), System.Drawing.Image)
        Me.ButtonRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonRefresh.Location = New System.Drawing.Point(672, 477)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(75, 40)
        Me.ButtonRefresh.TabIndex = 123
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'TBRenti2
        '
        Me.TBRenti2.DecLen = CType(2, Short)
        Me.TBRenti2.Location = New System.Drawing.Point(777, 100)
        Me.TBRenti2.Name = "TBRenti2"
        Me.TBRenti2.NumOnly = JalroDex.TBNUmber.Numonly1.BothSign
        Me.TBRenti2.Onchanged = False
        Me.TBRenti2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRenti2.Size = New System.Drawing.Size(70, 20)
        Me.TBRenti2.TabIndex = 122
        Me.TBRenti2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBRenti1
        '
        Me.TBRenti1.DecLen = CType(2, Short)
        Me.TBRenti1.Location = New System.Drawing.Point(707, 100)
        Me.TBRenti1.Name = "TBRenti1"
        Me.TBRenti1.NumOnly = JalroDex.TBNUmber.Numonly1.BothSign
        Me.TBRenti1.Onchanged = False
        Me.TBRenti1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRenti1.Size = New System.Drawing.Size(70, 20)
        Me.TBRenti1.TabIndex = 121
        Me.TBRenti1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBRent2
        '
        Me.TBRent2.DecLen = CType(2, Short)
        Me.TBRent2.Location = New System.Drawing.Point(637, 100)
        Me.TBRent2.Name = "TBRent2"
        Me.TBRent2.NumOnly = JalroDex.TBNUmber.Numonly1.BothSign
        Me.TBRent2.Onchanged = False
        Me.TBRent2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRent2.Size = New System.Drawing.Size(70, 20)
        Me.TBRent2.TabIndex = 120
        Me.TBRent2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBRent1
        '
        Me.TBRent1.DecLen = CType(2, Short)
        Me.TBRent1.Location = New System.Drawing.Point(567, 100)
        Me.TBRent1.Name = "TBRent1"
        Me.TBRent1.NumOnly = JalroDex.TBNUmber.Numonly1.BothSign
        Me.TBRent1.Onchanged = False
        Me.TBRent1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRent1.Size = New System.Drawing.Size(70, 20)
        Me.TBRent1.TabIndex = 119
        Me.TBRent1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.DecLen = CType(0, Short)
        Me.DGV1.Location = New System.Drawing.Point(24, 126)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.NumOnly = CType(0, Short)
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(298, 345)
        Me.DGV1.TabIndex = 99
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(838, 49)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(104, 13)
        Me.LinkLabel1.TabIndex = 124
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Add New Rent Type"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(193, 523)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(160, 38)
        Me.Button1.TabIndex = 125
        Me.Button1.Text = "&Populate with LeftOut Rooms"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(591, 477)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 40)
        Me.Button2.TabIndex = 126
        Me.Button2.Text = "&Print"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(752, 77)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(220, 17)
        Me.CheckBox1.TabIndex = 127
        Me.CheckBox1.Text = "Update Rent for ALL Similar Type Rooms"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(433, 519)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(458, 75)
        Me.GroupBox1.TabIndex = 128
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(6, 35)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 23)
        Me.Button4.TabIndex = 119
        Me.Button4.Text = "Hide"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(90, 33)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(362, 31)
        Me.Button3.TabIndex = 118
        Me.Button3.Text = "&Post the Rates in Table 2 to the Rent Type && Period selected here"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Yes", "No"})
        Me.ComboBox2.Location = New System.Drawing.Point(232, 10)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(220, 21)
        Me.ComboBox2.TabIndex = 115
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Yes", "No"})
        Me.ComboBox1.Location = New System.Drawing.Point(6, 11)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(220, 21)
        Me.ComboBox1.TabIndex = 114
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(473, 477)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(117, 40)
        Me.Button5.TabIndex = 129
        Me.Button5.Text = "Post these Rates to Other Rent Type"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Frm_RentPeriod
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.TBRenti2)
        Me.Controls.Add(Me.TBRenti1)
        Me.Controls.Add(Me.TBRent2)
        Me.Controls.Add(Me.TBRent1)
        Me.Controls.Add(Me.ButtonCancel2)
        Me.Controls.Add(Me.ButtonUpdate2)
        Me.Controls.Add(Me.ButtonEdit2)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CB1)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_RentPeriod"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Period for Rent Tables Setting"
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents CB1 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents DGV1 As JalroDex.MyDGV
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonCancel2 As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate2 As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit2 As System.Windows.Forms.Button
    Friend WithEvents TBRent1 As JalroDex.TBNUmber
    Friend WithEvents TBRent2 As JalroDex.TBNUmber
    Friend WithEvents TBRenti1 As JalroDex.TBNUmber
    Friend WithEvents TBRenti2 As JalroDex.TBNUmber
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
