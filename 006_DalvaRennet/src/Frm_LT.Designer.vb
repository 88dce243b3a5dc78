<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_LT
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_LT))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBLTSHname = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBLTName = New JalroDex.TBNUmber()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonNewTable = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ButtonNameCancel = New System.Windows.Forms.Button()
        Me.ButtonNameUpdate = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBEditSHName = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBEditName = New JalroDex.TBNUmber()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PbCombobox1 = New JalroDex.PBCombobox(Me.components)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonExit.Location = New System.Drawing.Point(903, 539)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(101, 58)
        Me.ButtonExit.TabIndex = 19
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(62, 51)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(420, 198)
        Me.DGV1.TabIndex = 20
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(9, 67)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(91, 20)
        Me.DateTimePicker1.TabIndex = 21
        '
        'DGV2
        '
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Location = New System.Drawing.Point(120, 19)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.Size = New System.Drawing.Size(376, 198)
        Me.DGV2.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 48)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Enter the Date from which the New Rates be effected"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.ButtonCancel)
        Me.GroupBox1.Controls.Add(Me.ButtonUpdate)
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Location = New System.Drawing.Point(488, 22)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(516, 263)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Edit The Tax Rates"
        Me.GroupBox1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TBLTSHname)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TBLTName)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(109, 188)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Tax Short Name"
        '
        'TBLTSHname
        '
        Me.TBLTSHname.DecLen = CType(0, Short)
        Me.TBLTSHname.Location = New System.Drawing.Point(6, 155)
        Me.TBLTSHname.MaxLength = 10
        Me.TBLTSHname.Name = "TBLTSHname"
        Me.TBLTSHname.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBLTSHname.Onchanged = False
        Me.TBLTSHname.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLTSHname.Size = New System.Drawing.Size(97, 20)
        Me.TBLTSHname.TabIndex = 26
        Me.TBLTSHname.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Tax Name"
        '
        'TBLTName
        '
        Me.TBLTName.DecLen = CType(0, Short)
        Me.TBLTName.Location = New System.Drawing.Point(6, 116)
        Me.TBLTName.MaxLength = 100
        Me.TBLTName.Name = "TBLTName"
        Me.TBLTName.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBLTName.Onchanged = False
        Me.TBLTName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLTName.Size = New System.Drawing.Size(97, 20)
        Me.TBLTName.TabIndex = 24
        Me.TBLTName.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(415, 223)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(81, 25)
        Me.ButtonCancel.TabIndex = 25
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(328, 223)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(81, 25)
        Me.ButtonUpdate.TabIndex = 24
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(98, 255)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(90, 30)
        Me.ButtonRefresh.TabIndex = 25
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonNewTable
        '
        Me.ButtonNewTable.Location = New System.Drawing.Point(196, 255)
        Me.ButtonNewTable.Name = "ButtonNewTable"
        Me.ButtonNewTable.Size = New System.Drawing.Size(90, 30)
        Me.ButtonNewTable.TabIndex = 26
        Me.ButtonNewTable.Text = "&New Table"
        Me.ButtonNewTable.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(294, 255)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(90, 30)
        Me.ButtonEdit.TabIndex = 27
        Me.ButtonEdit.Text = "&Edit Table"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(392, 255)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(90, 30)
        Me.ButtonDelete.TabIndex = 28
        Me.ButtonDelete.Text = "ButtonDelete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(294, 291)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 30)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "&Edit Name"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.ButtonNameCancel)
        Me.GroupBox3.Controls.Add(Me.ButtonNameUpdate)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.TBEditSHName)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TBEditName)
        Me.GroupBox3.Location = New System.Drawing.Point(404, 294)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(294, 89)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'ButtonNameCancel
        '
        Me.ButtonNameCancel.Location = New System.Drawing.Point(114, 54)
        Me.ButtonNameCancel.Name = "ButtonNameCancel"
        Me.ButtonNameCancel.Size = New System.Drawing.Size(78, 22)
        Me.ButtonNameCancel.TabIndex = 33
        Me.ButtonNameCancel.Text = "&Cancel"
        Me.ButtonNameCancel.UseVisualStyleBackColor = True
        '
        'ButtonNameUpdate
        '
        Me.ButtonNameUpdate.Location = New System.Drawing.Point(192, 54)
        Me.ButtonNameUpdate.Name = "ButtonNameUpdate"
        Me.ButtonNameUpdate.Size = New System.Drawing.Size(78, 22)
        Me.ButtonNameUpdate.TabIndex = 32
        Me.ButtonNameUpdate.Text = "&Update"
        Me.ButtonNameUpdate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Tax Short Name"
        '
        'TBEditSHName
        '
        Me.TBEditSHName.DecLen = CType(0, Short)
        Me.TBEditSHName.Location = New System.Drawing.Point(6, 57)
        Me.TBEditSHName.MaxLength = 10
        Me.TBEditSHName.Name = "TBEditSHName"
        Me.TBEditSHName.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBEditSHName.Onchanged = False
        Me.TBEditSHName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEditSHName.Size = New System.Drawing.Size(96, 20)
        Me.TBEditSHName.TabIndex = 30
        Me.TBEditSHName.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Tax Name"
        '
        'TBEditName
        '
        Me.TBEditName.DecLen = CType(0, Short)
        Me.TBEditName.Location = New System.Drawing.Point(6, 18)
        Me.TBEditName.MaxLength = 100
        Me.TBEditName.Name = "TBEditName"
        Me.TBEditName.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBEditName.Onchanged = False
        Me.TBEditName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEditName.Size = New System.Drawing.Size(282, 20)
        Me.TBEditName.TabIndex = 28
        Me.TBEditName.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(98, 291)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(188, 30)
        Me.Button2.TabIndex = 31
        Me.Button2.Text = "&Edit GL A/C NUMBER"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox4.Controls.Add(Me.PbCombobox1)
        Me.GroupBox4.Controls.Add(Me.Button5)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Location = New System.Drawing.Point(100, 332)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(283, 233)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(9, 205)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(78, 22)
        Me.Button5.TabIndex = 38
        Me.Button5.Text = "&New GL"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(121, 205)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(78, 22)
        Me.Button3.TabIndex = 35
        Me.Button3.Text = "&Cancel"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(199, 205)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(78, 22)
        Me.Button4.TabIndex = 34
        Me.Button4.Text = "&Update"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'PbCombobox1
        '
        Me.PbCombobox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PbCombobox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PbCombobox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PbCombobox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PbCombobox1.FormattingEnabled = True
        Me.PbCombobox1.Location = New System.Drawing.Point(6, 3)
        Me.PbCombobox1.Name = "PbCombobox1"
        Me.PbCombobox1.Size = New System.Drawing.Size(272, 21)
        Me.PbCombobox1.TabIndex = 39
        '
        'Frm_LT
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonNewTable)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_LT"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Luxury Tax Rate Setting"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonNewTable As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBLTSHname As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBLTName As JalroDex.TBNUmber
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonNameCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonNameUpdate As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBEditSHName As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBEditName As JalroDex.TBNUmber
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents PbCombobox1 As JalroDex.PBCombobox
End Class
