<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FFMaster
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.TBName = New JalroDex.TBNUmber()
        Me.TBQty1 = New JalroDex.TBNUmber()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TBCValue2 = New JalroDex.TBNUmber()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBPvalue2 = New JalroDex.TBNUmber()
        Me.LabelItemName = New System.Windows.Forms.Label()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.TBRate2 = New JalroDex.TBNUmber()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DP2 = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBQty2 = New JalroDex.TBNUmber()
        Me.DP1 = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBRate1 = New JalroDex.TBNUmber()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBPValue1 = New JalroDex.TBNUmber()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBCValue1 = New JalroDex.TBNUmber()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(900, 549)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(96, 40)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(239, 41)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(540, 362)
        Me.DGV1.TabIndex = 1
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(239, 409)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(68, 32)
        Me.ButtonNew.TabIndex = 2
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(318, 409)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(68, 32)
        Me.ButtonSave.TabIndex = 3
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(397, 409)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(68, 32)
        Me.ButtonEdit.TabIndex = 4
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(476, 409)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(68, 32)
        Me.ButtonUpdate.TabIndex = 5
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.Location = New System.Drawing.Point(555, 409)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(68, 32)
        Me.ButtonCancel.TabIndex = 6
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(634, 409)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(68, 32)
        Me.ButtonRefresh.TabIndex = 7
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Enabled = False
        Me.ButtonDelete.Location = New System.Drawing.Point(713, 409)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(68, 32)
        Me.ButtonDelete.TabIndex = 8
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'TBName
        '
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Enabled = False
        Me.TBName.Location = New System.Drawing.Point(273, 448)
        Me.TBName.MaxLength = 150
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.TEXTBOX_ALLOWS_ALL_CHARACTERS
        Me.TBName.Onchanged = False
        Me.TBName.Size = New System.Drawing.Size(241, 20)
        Me.TBName.TabIndex = 9
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.UPPER_CASE
        '
        'TBQty1
        '
        Me.TBQty1.DecLen = CType(0, Short)
        Me.TBQty1.Location = New System.Drawing.Point(163, 17)
        Me.TBQty1.Name = "TBQty1"
        Me.TBQty1.NumOnly = JalroDex.TBNUmber.Numonly1.NUMBER_ONLY
        Me.TBQty1.Onchanged = False
        Me.TBQty1.Size = New System.Drawing.Size(93, 20)
        Me.TBQty1.TabIndex = 10
        Me.TBQty1.TextCase = JalroDex.TBNUmber.TextCase1.ANY_CASE
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(238, 450)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(67, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Initial Quantity"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TBCValue2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TBPvalue2)
        Me.GroupBox1.Controls.Add(Me.LabelItemName)
        Me.GroupBox1.Controls.Add(Me.ButtonAdd)
        Me.GroupBox1.Controls.Add(Me.TBRate2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.DP2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TBQty2)
        Me.GroupBox1.Location = New System.Drawing.Point(785, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(211, 278)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add New Items for the Selected Master Item"
        Me.GroupBox1.Visible = False
        '
        'TBCValue2
        '
        Me.TBCValue2.DecLen = CType(2, Short)
        Me.TBCValue2.Location = New System.Drawing.Point(116, 190)
        Me.TBCValue2.Name = "TBCValue2"
        Me.TBCValue2.NumOnly = JalroDex.TBNUmber.Numonly1.NUMBER_ONLY
        Me.TBCValue2.Onchanged = False
        Me.TBCValue2.Size = New System.Drawing.Size(93, 20)
        Me.TBCValue2.TabIndex = 28
        Me.TBCValue2.TextCase = JalroDex.TBNUmber.TextCase1.ANY_CASE
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 33)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Purchase Value for Each Item"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(17, 181)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 37)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Current Value for each Item"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBPvalue2
        '
        Me.TBPvalue2.DecLen = CType(2, Short)
        Me.TBPvalue2.Location = New System.Drawing.Point(116, 148)
        Me.TBPvalue2.Name = "TBPvalue2"
        Me.TBPvalue2.NumOnly = JalroDex.TBNUmber.Numonly1.NUMBER_ONLY
        Me.TBPvalue2.Onchanged = False
        Me.TBPvalue2.Size = New System.Drawing.Size(93, 20)
        Me.TBPvalue2.TabIndex = 26
        Me.TBPvalue2.TextCase = JalroDex.TBNUmber.TextCase1.ANY_CASE
        '
        'LabelItemName
        '
        Me.LabelItemName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemName.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelItemName.Location = New System.Drawing.Point(15, 36)
        Me.LabelItemName.Name = "LabelItemName"
        Me.LabelItemName.Size = New System.Drawing.Size(182, 17)
        Me.LabelItemName.TabIndex = 20
        Me.LabelItemName.Text = "Selected Item"
        Me.LabelItemName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(137, 234)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(68, 32)
        Me.ButtonAdd.TabIndex = 19
        Me.ButtonAdd.Text = "&Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'TBRate2
        '
        Me.TBRate2.DecLen = CType(2, Short)
        Me.TBRate2.Location = New System.Drawing.Point(116, 110)
        Me.TBRate2.Name = "TBRate2"
        Me.TBRate2.NumOnly = JalroDex.TBNUmber.Numonly1.NUMBER_ONLY
        Me.TBRate2.Onchanged = False
        Me.TBRate2.Size = New System.Drawing.Size(93, 20)
        Me.TBRate2.TabIndex = 18
        Me.TBRate2.TextCase = JalroDex.TBNUmber.TextCase1.ANY_CASE
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(14, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 17)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Depreciation Rate"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DP2
        '
        Me.DP2.CustomFormat = "dd MMM yyyy"
        Me.DP2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DP2.Location = New System.Drawing.Point(113, 83)
        Me.DP2.Name = "DP2"
        Me.DP2.Size = New System.Drawing.Size(96, 20)
        Me.DP2.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(14, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 17)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Date of Purchase"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(14, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Quantity to Add"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBQty2
        '
        Me.TBQty2.DecLen = CType(0, Short)
        Me.TBQty2.Location = New System.Drawing.Point(116, 56)
        Me.TBQty2.Name = "TBQty2"
        Me.TBQty2.NumOnly = JalroDex.TBNUmber.Numonly1.NUMBER_ONLY
        Me.TBQty2.Onchanged = False
        Me.TBQty2.Size = New System.Drawing.Size(93, 20)
        Me.TBQty2.TabIndex = 13
        Me.TBQty2.TextCase = JalroDex.TBNUmber.TextCase1.ANY_CASE
        '
        'DP1
        '
        Me.DP1.CustomFormat = "dd MMM yyyy"
        Me.DP1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DP1.Location = New System.Drawing.Point(160, 41)
        Me.DP1.Name = "DP1"
        Me.DP1.Size = New System.Drawing.Size(108, 20)
        Me.DP1.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(68, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 17)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Date of Purchase"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBRate1
        '
        Me.TBRate1.DecLen = CType(2, Short)
        Me.TBRate1.Location = New System.Drawing.Point(163, 65)
        Me.TBRate1.Name = "TBRate1"
        Me.TBRate1.NumOnly = JalroDex.TBNUmber.Numonly1.NUMBER_ONLY
        Me.TBRate1.Onchanged = False
        Me.TBRate1.Size = New System.Drawing.Size(93, 20)
        Me.TBRate1.TabIndex = 20
        Me.TBRate1.TextCase = JalroDex.TBNUmber.TextCase1.ANY_CASE
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(62, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 17)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Depreciation Rate"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBPValue1
        '
        Me.TBPValue1.DecLen = CType(2, Short)
        Me.TBPValue1.Location = New System.Drawing.Point(163, 89)
        Me.TBPValue1.Name = "TBPValue1"
        Me.TBPValue1.NumOnly = JalroDex.TBNUmber.Numonly1.NUMBER_ONLY
        Me.TBPValue1.Onchanged = False
        Me.TBPValue1.Size = New System.Drawing.Size(93, 20)
        Me.TBPValue1.TabIndex = 22
        Me.TBPValue1.TextCase = JalroDex.TBNUmber.TextCase1.ANY_CASE
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(4, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(153, 17)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Purchase Value for Each Item"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBCValue1
        '
        Me.TBCValue1.DecLen = CType(2, Short)
        Me.TBCValue1.Location = New System.Drawing.Point(163, 113)
        Me.TBCValue1.Name = "TBCValue1"
        Me.TBCValue1.NumOnly = JalroDex.TBNUmber.Numonly1.NUMBER_ONLY
        Me.TBCValue1.Onchanged = False
        Me.TBCValue1.Size = New System.Drawing.Size(93, 20)
        Me.TBCValue1.TabIndex = 24
        Me.TBCValue1.TextCase = JalroDex.TBNUmber.TextCase1.ANY_CASE
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(18, 114)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(140, 17)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Current Value for each Item"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox2.Controls.Add(Me.TBCValue1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TBPValue1)
        Me.GroupBox2.Controls.Add(Me.TBRate1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.DP1)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TBQty1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DarkRed
        Me.GroupBox2.Location = New System.Drawing.Point(534, 447)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(268, 139)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Record will be created for each Item"
        Me.GroupBox2.Visible = False
        '
        'Frm_FFMaster
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_FFMaster"
        Me.Text = "Frm_FFMaster"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents TBQty1 As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBQty2 As JalroDex.TBNUmber
    Friend WithEvents TBCValue2 As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TBPvalue2 As JalroDex.TBNUmber
    Friend WithEvents LabelItemName As System.Windows.Forms.Label
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents TBRate2 As JalroDex.TBNUmber
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBRate1 As JalroDex.TBNUmber
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TBPValue1 As JalroDex.TBNUmber
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBCValue1 As JalroDex.TBNUmber
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
