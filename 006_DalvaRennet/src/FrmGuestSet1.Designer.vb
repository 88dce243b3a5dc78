<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGuestSet1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGuestSet1))
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonEditRentSetting = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxRentType = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New JalroDex.MyDGV()
        Me.ButtonCancelEdit = New System.Windows.Forms.Button()
        Me.ButtonSaveToDatabase = New System.Windows.Forms.Button()
        Me.ComboBoxFoodPlan = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PbList1 = New JalroDex.PBList()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(917, 578)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(79, 31)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonEditRentSetting
        '
        Me.ButtonEditRentSetting.Location = New System.Drawing.Point(307, 504)
        Me.ButtonEditRentSetting.Name = "ButtonEditRentSetting"
        Me.ButtonEditRentSetting.Size = New System.Drawing.Size(111, 23)
        Me.ButtonEditRentSetting.TabIndex = 38
        Me.ButtonEditRentSetting.Text = "&Edit Rent Setting"
        Me.ButtonEditRentSetting.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.ComboBoxRentType)
        Me.GroupBox3.Controls.Add(Me.DGV1)
        Me.GroupBox3.Controls.Add(Me.ButtonCancelEdit)
        Me.GroupBox3.Controls.Add(Me.ButtonSaveToDatabase)
        Me.GroupBox3.Controls.Add(Me.ComboBoxFoodPlan)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(307, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(492, 489)
        Me.GroupBox3.TabIndex = 37
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rent Setting"
        Me.GroupBox3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(177, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "Label4"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 15)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "Previous Setting was there?"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(413, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 15)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Nett Rent Type"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"LT Extra", "LT Inclusive"})
        Me.ComboBox1.Location = New System.Drawing.Point(313, 40)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(162, 21)
        Me.ComboBox1.TabIndex = 90
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(413, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "Rent Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxRentType
        '
        Me.ComboBoxRentType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxRentType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRentType.FormattingEnabled = True
        Me.ComboBoxRentType.Location = New System.Drawing.Point(313, 82)
        Me.ComboBoxRentType.Name = "ComboBoxRentType"
        Me.ComboBoxRentType.Size = New System.Drawing.Size(162, 21)
        Me.ComboBoxRentType.TabIndex = 88
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.Maroon
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.DecLen = CType(0, Short)
        Me.DGV1.Location = New System.Drawing.Point(19, 120)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.NumOnly = CType(0, Short)
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.Maroon
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle32
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV1.Size = New System.Drawing.Size(456, 334)
        Me.DGV1.TabIndex = 36
        '
        'ButtonCancelEdit
        '
        Me.ButtonCancelEdit.Location = New System.Drawing.Point(287, 460)
        Me.ButtonCancelEdit.Name = "ButtonCancelEdit"
        Me.ButtonCancelEdit.Size = New System.Drawing.Size(71, 23)
        Me.ButtonCancelEdit.TabIndex = 35
        Me.ButtonCancelEdit.Text = "&Cancel"
        Me.ButtonCancelEdit.UseVisualStyleBackColor = True
        '
        'ButtonSaveToDatabase
        '
        Me.ButtonSaveToDatabase.Location = New System.Drawing.Point(364, 460)
        Me.ButtonSaveToDatabase.Name = "ButtonSaveToDatabase"
        Me.ButtonSaveToDatabase.Size = New System.Drawing.Size(111, 23)
        Me.ButtonSaveToDatabase.TabIndex = 34
        Me.ButtonSaveToDatabase.Text = "&Save to Dabase"
        Me.ButtonSaveToDatabase.UseVisualStyleBackColor = True
        '
        'ComboBoxFoodPlan
        '
        Me.ComboBoxFoodPlan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxFoodPlan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFoodPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFoodPlan.FormattingEnabled = True
        Me.ComboBoxFoodPlan.Location = New System.Drawing.Point(43, 82)
        Me.ComboBoxFoodPlan.Name = "ComboBoxFoodPlan"
        Me.ComboBoxFoodPlan.Size = New System.Drawing.Size(153, 21)
        Me.ComboBoxFoodPlan.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(17, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(179, 39)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Enter the Food Plan for which the Rent is being Set"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PbList1
        '
        Me.PbList1.BackColor = System.Drawing.Color.Maroon
        Me.PbList1.CNSTR = Nothing
        Me.PbList1.DPMember = Nothing
        Me.PbList1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PbList1.ListItemsCount = 30
        Me.PbList1.Location = New System.Drawing.Point(2, 6)
        Me.PbList1.Name = "PbList1"
        Me.PbList1.Size = New System.Drawing.Size(299, 521)
        Me.PbList1.SQL = Nothing
        Me.PbList1.TabIndex = 39
        Me.PbList1.VALMember = Nothing
        '
        'FrmGuestSet1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.PbList1)
        Me.Controls.Add(Me.ButtonEditRentSetting)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ButtonClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGuestSet1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Regular Guest - Rate Setting"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonEditRentSetting As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As JalroDex.MyDGV
    Friend WithEvents ButtonCancelEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonSaveToDatabase As System.Windows.Forms.Button
    Friend WithEvents ComboBoxFoodPlan As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxRentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PbList1 As JalroDex.PBList
End Class
