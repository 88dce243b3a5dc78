<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TA_RentSetting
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
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CB_City = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ctrlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sdt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.edt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CB_Hotel = New System.Windows.Forms.ComboBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_Foodplan = New System.Windows.Forms.ComboBox()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.TBRateSingle = New JalroDex.TBNUmber()
        Me.TBRateDouble = New JalroDex.TBNUmber()
        Me.TBExBed = New JalroDex.TBNUmber()
        Me.CB_RoomType = New System.Windows.Forms.ComboBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TBExBed1 = New JalroDex.TBNUmber()
        Me.TBRateDouble1 = New JalroDex.TBNUmber()
        Me.TBRateSingle1 = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxTA = New System.Windows.Forms.ComboBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(901, 572)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(91, 37)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(28, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 152
        Me.Label8.Text = "City Name"
        '
        'CB_City
        '
        Me.CB_City.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.CB_City.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_City.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_City.FormattingEnabled = True
        Me.CB_City.Location = New System.Drawing.Point(163, 126)
        Me.CB_City.Name = "CB_City"
        Me.CB_City.Size = New System.Drawing.Size(177, 21)
        Me.CB_City.TabIndex = 153
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(28, 64)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(116, 13)
        Me.Label37.TabIndex = 154
        Me.Label37.Text = "Select the Travel Desk"
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxOutlet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(163, 61)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(177, 21)
        Me.ComboBoxOutlet.TabIndex = 151
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ctrlno, Me.sdt, Me.edt})
        Me.DGV1.Location = New System.Drawing.Point(371, 61)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(309, 180)
        Me.DGV1.TabIndex = 150
        '
        'ctrlno
        '
        Me.ctrlno.HeaderText = "ctrlno"
        Me.ctrlno.Name = "ctrlno"
        Me.ctrlno.ReadOnly = True
        Me.ctrlno.Visible = False
        '
        'sdt
        '
        Me.sdt.HeaderText = "Starting Date"
        Me.sdt.Name = "sdt"
        Me.sdt.ReadOnly = True
        Me.sdt.Width = 150
        '
        'edt
        '
        Me.edt.HeaderText = "End Date"
        Me.edt.Name = "edt"
        Me.edt.ReadOnly = True
        Me.edt.Width = 150
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(30, 156)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 148
        Me.Label10.Text = "Hotel Name"
        '
        'CB_Hotel
        '
        Me.CB_Hotel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.CB_Hotel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_Hotel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Hotel.FormattingEnabled = True
        Me.CB_Hotel.Location = New System.Drawing.Point(163, 153)
        Me.CB_Hotel.Name = "CB_Hotel"
        Me.CB_Hotel.Size = New System.Drawing.Size(177, 21)
        Me.CB_Hotel.TabIndex = 149
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToResizeColumns = False
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Location = New System.Drawing.Point(31, 290)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.Size = New System.Drawing.Size(938, 180)
        Me.DGV2.TabIndex = 155
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(28, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "Food Plan"
        '
        'CB_Foodplan
        '
        Me.CB_Foodplan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.CB_Foodplan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_Foodplan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Foodplan.FormattingEnabled = True
        Me.CB_Foodplan.Location = New System.Drawing.Point(163, 222)
        Me.CB_Foodplan.Name = "CB_Foodplan"
        Me.CB_Foodplan.Size = New System.Drawing.Size(177, 21)
        Me.CB_Foodplan.TabIndex = 157
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(366, 495)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(66, 29)
        Me.ButtonRefresh.TabIndex = 163
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.Location = New System.Drawing.Point(299, 495)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(66, 29)
        Me.ButtonCancel.TabIndex = 162
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(232, 495)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(66, 29)
        Me.ButtonSave.TabIndex = 161
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(165, 495)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(66, 29)
        Me.ButtonNew.TabIndex = 160
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(98, 495)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(66, 29)
        Me.ButtonUpdate.TabIndex = 159
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(31, 495)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(66, 30)
        Me.ButtonEdit.TabIndex = 158
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'TBRateSingle
        '
        Me.TBRateSingle.DecLen = CType(2, Short)
        Me.TBRateSingle.Enabled = False
        Me.TBRateSingle.Location = New System.Drawing.Point(158, 472)
        Me.TBRateSingle.Name = "TBRateSingle"
        Me.TBRateSingle.NumOnly = JalroDex.TBNUmber.Numonly1.onlyNumber
        Me.TBRateSingle.Onchanged = False
        Me.TBRateSingle.Size = New System.Drawing.Size(91, 20)
        Me.TBRateSingle.TabIndex = 164
        Me.TBRateSingle.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBRateDouble
        '
        Me.TBRateDouble.DecLen = CType(2, Short)
        Me.TBRateDouble.Enabled = False
        Me.TBRateDouble.Location = New System.Drawing.Point(249, 472)
        Me.TBRateDouble.Name = "TBRateDouble"
        Me.TBRateDouble.NumOnly = JalroDex.TBNUmber.Numonly1.onlyNumber
        Me.TBRateDouble.Onchanged = False
        Me.TBRateDouble.Size = New System.Drawing.Size(91, 20)
        Me.TBRateDouble.TabIndex = 165
        Me.TBRateDouble.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBExBed
        '
        Me.TBExBed.DecLen = CType(2, Short)
        Me.TBExBed.Enabled = False
        Me.TBExBed.Location = New System.Drawing.Point(340, 472)
        Me.TBExBed.Name = "TBExBed"
        Me.TBExBed.NumOnly = JalroDex.TBNUmber.Numonly1.onlyNumber
        Me.TBExBed.Onchanged = False
        Me.TBExBed.Size = New System.Drawing.Size(91, 20)
        Me.TBExBed.TabIndex = 166
        Me.TBExBed.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'CB_RoomType
        '
        Me.CB_RoomType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.CB_RoomType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_RoomType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_RoomType.Enabled = False
        Me.CB_RoomType.FormattingEnabled = True
        Me.CB_RoomType.Location = New System.Drawing.Point(31, 472)
        Me.CB_RoomType.Name = "CB_RoomType"
        Me.CB_RoomType.Size = New System.Drawing.Size(126, 21)
        Me.CB_RoomType.TabIndex = 167
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ctrlno"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Starting Date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "End Date"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 150
        '
        'TBExBed1
        '
        Me.TBExBed1.DecLen = CType(2, Short)
        Me.TBExBed1.Enabled = False
        Me.TBExBed1.Location = New System.Drawing.Point(606, 472)
        Me.TBExBed1.Name = "TBExBed1"
        Me.TBExBed1.NumOnly = JalroDex.TBNUmber.Numonly1.onlyNumber
        Me.TBExBed1.Onchanged = False
        Me.TBExBed1.Size = New System.Drawing.Size(91, 20)
        Me.TBExBed1.TabIndex = 170
        Me.TBExBed1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBRateDouble1
        '
        Me.TBRateDouble1.DecLen = CType(2, Short)
        Me.TBRateDouble1.Enabled = False
        Me.TBRateDouble1.Location = New System.Drawing.Point(515, 472)
        Me.TBRateDouble1.Name = "TBRateDouble1"
        Me.TBRateDouble1.NumOnly = JalroDex.TBNUmber.Numonly1.onlyNumber
        Me.TBRateDouble1.Onchanged = False
        Me.TBRateDouble1.Size = New System.Drawing.Size(91, 20)
        Me.TBRateDouble1.TabIndex = 169
        Me.TBRateDouble1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TBRateSingle1
        '
        Me.TBRateSingle1.DecLen = CType(2, Short)
        Me.TBRateSingle1.Enabled = False
        Me.TBRateSingle1.Location = New System.Drawing.Point(430, 472)
        Me.TBRateSingle1.Name = "TBRateSingle1"
        Me.TBRateSingle1.NumOnly = JalroDex.TBNUmber.Numonly1.onlyNumber
        Me.TBRateSingle1.Onchanged = False
        Me.TBRateSingle1.Size = New System.Drawing.Size(91, 20)
        Me.TBRateSingle1.TabIndex = 168
        Me.TBRateSingle1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.Location = New System.Drawing.Point(155, 274)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 13)
        Me.Label2.TabIndex = 171
        Me.Label2.Text = "Rent to Be Charged to Guest"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(444, 274)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(188, 13)
        Me.Label3.TabIndex = 172
        Me.Label3.Text = "Rent to Be Payable to the Hotel"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(32, 98)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox1.TabIndex = 173
        Me.CheckBox1.Text = "Through Travel Agent"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ComboBoxTA
        '
        Me.ComboBoxTA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxTA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTA.FormattingEnabled = True
        Me.ComboBoxTA.Location = New System.Drawing.Point(163, 94)
        Me.ComboBoxTA.Name = "ComboBoxTA"
        Me.ComboBoxTA.Size = New System.Drawing.Size(177, 21)
        Me.ComboBoxTA.TabIndex = 174
        Me.ComboBoxTA.Visible = False
        '
        'Frm_TA_RentSetting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1014, 714)
        Me.Controls.Add(Me.ComboBoxTA)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBExBed1)
        Me.Controls.Add(Me.TBRateDouble1)
        Me.Controls.Add(Me.TBRateSingle1)
        Me.Controls.Add(Me.CB_RoomType)
        Me.Controls.Add(Me.TBExBed)
        Me.Controls.Add(Me.TBRateDouble)
        Me.Controls.Add(Me.TBRateSingle)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CB_Foodplan)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CB_City)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CB_Hotel)
        Me.Controls.Add(Me.ButtonClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_TA_RentSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_TA_RentSetting"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CB_City As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ctrlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sdt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents edt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CB_Hotel As System.Windows.Forms.ComboBox
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_Foodplan As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents TBRateSingle As JalroDex.TBNUmber
    Friend WithEvents TBRateDouble As JalroDex.TBNUmber
    Friend WithEvents TBExBed As JalroDex.TBNUmber
    Friend WithEvents CB_RoomType As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TBExBed1 As JalroDex.TBNUmber
    Friend WithEvents TBRateDouble1 As JalroDex.TBNUmber
    Friend WithEvents TBRateSingle1 As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxTA As System.Windows.Forms.ComboBox

End Class
