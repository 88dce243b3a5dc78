<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GCompanyFoodDiscount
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
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBoxOL = New System.Windows.Forms.ComboBox
        Me.TbNumber1 = New JalroDex.TBNUmber
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonUpdate = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PbtbList1 = New JalroDex.PBTBList
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(905, 542)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(82, 53)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(59, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Select Client Company"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(538, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Select Outlet"
        '
        'ComboBoxOL
        '
        Me.ComboBoxOL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOL.BackColor = System.Drawing.Color.Gold
        Me.ComboBoxOL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboBoxOL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBoxOL.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ComboBoxOL.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxOL.Location = New System.Drawing.Point(541, 56)
        Me.ComboBoxOL.MaxDropDownItems = 15
        Me.ComboBoxOL.Name = "ComboBoxOL"
        Me.ComboBoxOL.Size = New System.Drawing.Size(461, 184)
        Me.ComboBoxOL.Sorted = True
        Me.ComboBoxOL.TabIndex = 8
        '
        'TbNumber1
        '
        Me.TbNumber1.DecLen = CType(2, Short)
        Me.TbNumber1.Location = New System.Drawing.Point(719, 270)
        Me.TbNumber1.Name = "TbNumber1"
        Me.TbNumber1.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TbNumber1.Onchanged = False
        Me.TbNumber1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber1.Size = New System.Drawing.Size(106, 20)
        Me.TbNumber1.TabIndex = 10
        Me.TbNumber1.Text = "0"
        Me.TbNumber1.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(831, 273)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Percentage"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(579, 273)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Modify Discount Amount"
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(756, 325)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(125, 32)
        Me.ButtonUpdate.TabIndex = 13
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(579, 243)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Current Discount "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(704, 243)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "0.00"
        '
        'PbtbList1
        '
        Me.PbtbList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PbtbList1.CNSTR = Nothing
        Me.PbtbList1.DPMember = Nothing
        Me.PbtbList1.ListItemsCount = 0
        Me.PbtbList1.Location = New System.Drawing.Point(62, 56)
        Me.PbtbList1.Name = "PbtbList1"
        Me.PbtbList1.SHLSTBOX = False
        Me.PbtbList1.Size = New System.Drawing.Size(414, 21)
        Me.PbtbList1.SQL = Nothing
        Me.PbtbList1.TabIndex = 16
        Me.PbtbList1.VALMember = Nothing
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(64, 88)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(412, 485)
        Me.ListBox1.TabIndex = 17
        '
        'Frm_GCompanyFoodDiscount
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PbtbList1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TbNumber1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxOL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Name = "Frm_GCompanyFoodDiscount"
        Me.Text = "Client Company - Food Discount Setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOL As System.Windows.Forms.ComboBox
    Friend WithEvents TbNumber1 As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PbtbList1 As JalroDex.PBTBList
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
End Class
