<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SaleTimeWise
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTimeWise))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonPrintWin = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ButtonGenerate = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxChannel = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBItem = New System.Windows.Forms.RadioButton()
        Me.RBGroup = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBAmount = New System.Windows.Forms.RadioButton()
        Me.RBQty = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TbNumber10 = New JalroDex.TBNUmber()
        Me.TbNumber9 = New JalroDex.TBNUmber()
        Me.TbNumber8 = New JalroDex.TBNUmber()
        Me.TbNumber7 = New JalroDex.TBNUmber()
        Me.TbNumber6 = New JalroDex.TBNUmber()
        Me.TbNumber5 = New JalroDex.TBNUmber()
        Me.TbNumber4 = New JalroDex.TBNUmber()
        Me.TbNumber3 = New JalroDex.TBNUmber()
        Me.TbNumber2 = New JalroDex.TBNUmber()
        Me.TbNumber1 = New JalroDex.TBNUmber()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonPrintWin
        '
        Me.ButtonPrintWin.Image = CType(resources.GetObject("ButtonPrintWin.Image"), System.Drawing.Image)
        Me.ButtonPrintWin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPrintWin.Location = New System.Drawing.Point(692, 565)
        Me.ButtonPrintWin.Name = "ButtonPrintWin"
        Me.ButtonPrintWin.Size = New System.Drawing.Size(106, 46)
        Me.ButtonPrintWin.TabIndex = 16
        Me.ButtonPrintWin.Text = "&Print (WIN)"
        Me.ButtonPrintWin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPrintWin.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Image = CType(resources.GetObject("ButtonPrint.Image"), System.Drawing.Image)
        Me.ButtonPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPrint.Location = New System.Drawing.Point(546, 565)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(106, 46)
        Me.ButtonPrint.TabIndex = 15
        Me.ButtonPrint.Text = "&Print (DMP)"
        Me.ButtonPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPrint.UseVisualStyleBackColor = True
        Me.ButtonPrint.Visible = False
        '
        'ButtonGenerate
        '
        Me.ButtonGenerate.Image = CType(resources.GetObject("ButtonGenerate.Image"), System.Drawing.Image)
        Me.ButtonGenerate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonGenerate.Location = New System.Drawing.Point(804, 565)
        Me.ButtonGenerate.Name = "ButtonGenerate"
        Me.ButtonGenerate.Size = New System.Drawing.Size(107, 46)
        Me.ButtonGenerate.TabIndex = 14
        Me.ButtonGenerate.Text = "&Generate"
        Me.ButtonGenerate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGenerate.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(917, 565)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(87, 46)
        Me.ButtonExit.TabIndex = 13
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(14, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 15)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Select The Channel"
        '
        'ComboBoxChannel
        '
        Me.ComboBoxChannel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxChannel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxChannel.FormattingEnabled = True
        Me.ComboBoxChannel.Location = New System.Drawing.Point(17, 30)
        Me.ComboBoxChannel.Name = "ComboBoxChannel"
        Me.ComboBoxChannel.Size = New System.Drawing.Size(258, 23)
        Me.ComboBoxChannel.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(322, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 15)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Select The Outlets"
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Location = New System.Drawing.Point(324, 31)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(266, 81)
        Me.ListView1.TabIndex = 20
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(17, 131)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.Size = New System.Drawing.Size(987, 428)
        Me.DGV1.TabIndex = 22
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.RBItem)
        Me.GroupBox1.Controls.Add(Me.RBGroup)
        Me.GroupBox1.Location = New System.Drawing.Point(610, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(114, 82)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        '
        'RBItem
        '
        Me.RBItem.AutoSize = True
        Me.RBItem.Location = New System.Drawing.Point(19, 45)
        Me.RBItem.Name = "RBItem"
        Me.RBItem.Size = New System.Drawing.Size(66, 17)
        Me.RBItem.TabIndex = 1
        Me.RBItem.Text = "Itemwise"
        Me.RBItem.UseVisualStyleBackColor = True
        '
        'RBGroup
        '
        Me.RBGroup.AutoSize = True
        Me.RBGroup.Checked = True
        Me.RBGroup.Location = New System.Drawing.Point(19, 20)
        Me.RBGroup.Name = "RBGroup"
        Me.RBGroup.Size = New System.Drawing.Size(75, 17)
        Me.RBGroup.TabIndex = 0
        Me.RBGroup.TabStop = True
        Me.RBGroup.Text = "Groupwise"
        Me.RBGroup.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.RBAmount)
        Me.GroupBox2.Controls.Add(Me.RBQty)
        Me.GroupBox2.Location = New System.Drawing.Point(730, 30)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(114, 82)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'RBAmount
        '
        Me.RBAmount.AutoSize = True
        Me.RBAmount.Location = New System.Drawing.Point(19, 45)
        Me.RBAmount.Name = "RBAmount"
        Me.RBAmount.Size = New System.Drawing.Size(61, 17)
        Me.RBAmount.TabIndex = 1
        Me.RBAmount.Text = "Amount"
        Me.RBAmount.UseVisualStyleBackColor = True
        '
        'RBQty
        '
        Me.RBQty.AutoSize = True
        Me.RBQty.Checked = True
        Me.RBQty.Location = New System.Drawing.Point(19, 20)
        Me.RBQty.Name = "RBQty"
        Me.RBQty.Size = New System.Drawing.Size(64, 17)
        Me.RBQty.TabIndex = 0
        Me.RBQty.TabStop = True
        Me.RBQty.Text = "Quantity"
        Me.RBQty.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Wheat
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.TbNumber10)
        Me.GroupBox3.Controls.Add(Me.TbNumber9)
        Me.GroupBox3.Controls.Add(Me.TbNumber8)
        Me.GroupBox3.Controls.Add(Me.TbNumber7)
        Me.GroupBox3.Controls.Add(Me.TbNumber6)
        Me.GroupBox3.Controls.Add(Me.TbNumber5)
        Me.GroupBox3.Controls.Add(Me.TbNumber4)
        Me.GroupBox3.Controls.Add(Me.TbNumber3)
        Me.GroupBox3.Controls.Add(Me.TbNumber2)
        Me.GroupBox3.Controls.Add(Me.TbNumber1)
        Me.GroupBox3.Location = New System.Drawing.Point(859, 31)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(133, 198)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Time Slot Setting"
        Me.GroupBox3.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(70, 166)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(51, 26)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "&Set"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TbNumber10
        '
        Me.TbNumber10.DecLen = CType(0, Short)
        Me.TbNumber10.Enabled = False
        Me.TbNumber10.Location = New System.Drawing.Point(70, 136)
        Me.TbNumber10.MaxLength = 2
        Me.TbNumber10.Name = "TbNumber10"
        Me.TbNumber10.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TbNumber10.Onchanged = False
        Me.TbNumber10.Size = New System.Drawing.Size(52, 21)
        Me.TbNumber10.TabIndex = 9
        Me.TbNumber10.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber9
        '
        Me.TbNumber9.DecLen = CType(0, Short)
        Me.TbNumber9.Enabled = False
        Me.TbNumber9.Location = New System.Drawing.Point(12, 136)
        Me.TbNumber9.MaxLength = 2
        Me.TbNumber9.Name = "TbNumber9"
        Me.TbNumber9.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TbNumber9.Onchanged = False
        Me.TbNumber9.Size = New System.Drawing.Size(52, 21)
        Me.TbNumber9.TabIndex = 8
        Me.TbNumber9.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber8
        '
        Me.TbNumber8.DecLen = CType(0, Short)
        Me.TbNumber8.Location = New System.Drawing.Point(70, 109)
        Me.TbNumber8.MaxLength = 2
        Me.TbNumber8.Name = "TbNumber8"
        Me.TbNumber8.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TbNumber8.Onchanged = False
        Me.TbNumber8.Size = New System.Drawing.Size(52, 21)
        Me.TbNumber8.TabIndex = 7
        Me.TbNumber8.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber7
        '
        Me.TbNumber7.DecLen = CType(0, Short)
        Me.TbNumber7.Enabled = False
        Me.TbNumber7.Location = New System.Drawing.Point(12, 109)
        Me.TbNumber7.MaxLength = 2
        Me.TbNumber7.Name = "TbNumber7"
        Me.TbNumber7.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TbNumber7.Onchanged = False
        Me.TbNumber7.Size = New System.Drawing.Size(52, 21)
        Me.TbNumber7.TabIndex = 6
        Me.TbNumber7.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber6
        '
        Me.TbNumber6.DecLen = CType(0, Short)
        Me.TbNumber6.Location = New System.Drawing.Point(70, 82)
        Me.TbNumber6.MaxLength = 2
        Me.TbNumber6.Name = "TbNumber6"
        Me.TbNumber6.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TbNumber6.Onchanged = False
        Me.TbNumber6.Size = New System.Drawing.Size(52, 21)
        Me.TbNumber6.TabIndex = 5
        Me.TbNumber6.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber5
        '
        Me.TbNumber5.DecLen = CType(0, Short)
        Me.TbNumber5.Enabled = False
        Me.TbNumber5.Location = New System.Drawing.Point(12, 82)
        Me.TbNumber5.MaxLength = 2
        Me.TbNumber5.Name = "TbNumber5"
        Me.TbNumber5.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TbNumber5.Onchanged = False
        Me.TbNumber5.Size = New System.Drawing.Size(52, 21)
        Me.TbNumber5.TabIndex = 4
        Me.TbNumber5.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber4
        '
        Me.TbNumber4.DecLen = CType(0, Short)
        Me.TbNumber4.Location = New System.Drawing.Point(70, 55)
        Me.TbNumber4.MaxLength = 2
        Me.TbNumber4.Name = "TbNumber4"
        Me.TbNumber4.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TbNumber4.Onchanged = False
        Me.TbNumber4.Size = New System.Drawing.Size(52, 21)
        Me.TbNumber4.TabIndex = 3
        Me.TbNumber4.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber3
        '
        Me.TbNumber3.DecLen = CType(0, Short)
        Me.TbNumber3.Enabled = False
        Me.TbNumber3.Location = New System.Drawing.Point(12, 55)
        Me.TbNumber3.MaxLength = 2
        Me.TbNumber3.Name = "TbNumber3"
        Me.TbNumber3.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TbNumber3.Onchanged = False
        Me.TbNumber3.Size = New System.Drawing.Size(52, 21)
        Me.TbNumber3.TabIndex = 2
        Me.TbNumber3.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber2
        '
        Me.TbNumber2.DecLen = CType(0, Short)
        Me.TbNumber2.Location = New System.Drawing.Point(70, 28)
        Me.TbNumber2.MaxLength = 2
        Me.TbNumber2.Name = "TbNumber2"
        Me.TbNumber2.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TbNumber2.Onchanged = False
        Me.TbNumber2.Size = New System.Drawing.Size(52, 21)
        Me.TbNumber2.TabIndex = 1
        Me.TbNumber2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber1
        '
        Me.TbNumber1.DecLen = CType(0, Short)
        Me.TbNumber1.Location = New System.Drawing.Point(12, 28)
        Me.TbNumber1.MaxLength = 2
        Me.TbNumber1.Name = "TbNumber1"
        Me.TbNumber1.NumOnly = JalroDex.TBNUmber.Numonly1.All
        Me.TbNumber1.Onchanged = False
        Me.TbNumber1.Size = New System.Drawing.Size(52, 21)
        Me.TbNumber1.TabIndex = 0
        Me.TbNumber1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(859, -1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(128, 29)
        Me.Button3.TabIndex = 26
        Me.Button3.Text = "Set Time slot"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.ActiveDPNet1)
        Me.GroupBox4.Location = New System.Drawing.Point(17, 50)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(234, 69)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(3, 13)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(227, 65)
        Me.ActiveDPNet1.TabIndex = 19
        '
        'Frm_SaleTimeWise
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.ComboBoxChannel)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonPrintWin)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.ButtonGenerate)
        Me.Controls.Add(Me.ButtonExit)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleTimeWise"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Service A - Sales Report - TimeWise"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonPrintWin As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ButtonGenerate As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxChannel As System.Windows.Forms.ComboBox
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBItem As System.Windows.Forms.RadioButton
    Friend WithEvents RBGroup As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBAmount As System.Windows.Forms.RadioButton
    Friend WithEvents RBQty As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TbNumber10 As JalroDex.TBNUmber
    Friend WithEvents TbNumber9 As JalroDex.TBNUmber
    Friend WithEvents TbNumber8 As JalroDex.TBNUmber
    Friend WithEvents TbNumber7 As JalroDex.TBNUmber
    Friend WithEvents TbNumber6 As JalroDex.TBNUmber
    Friend WithEvents TbNumber5 As JalroDex.TBNUmber
    Friend WithEvents TbNumber4 As JalroDex.TBNUmber
    Friend WithEvents TbNumber3 As JalroDex.TBNUmber
    Friend WithEvents TbNumber2 As JalroDex.TBNUmber
    Friend WithEvents TbNumber1 As JalroDex.TBNUmber
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
End Class
