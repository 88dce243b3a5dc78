<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Journal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Journal))
        Me.ComboBoxFY = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCompany = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBSales = New System.Windows.Forms.RadioButton()
        Me.RBPC = New System.Windows.Forms.RadioButton()
        Me.RBCB = New System.Windows.Forms.RadioButton()
        Me.RBJC = New System.Windows.Forms.RadioButton()
        Me.ComboBoxSelect = New System.Windows.Forms.ComboBox()
        Me.ButtonGenerate = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxFY
        '
        Me.ComboBoxFY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxFY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFY.FormattingEnabled = True
        Me.ComboBoxFY.Location = New System.Drawing.Point(364, 119)
        Me.ComboBoxFY.Name = "ComboBoxFY"
        Me.ComboBoxFY.Size = New System.Drawing.Size(226, 23)
        Me.ComboBoxFY.TabIndex = 52
        '
        'ComboBoxCompany
        '
        Me.ComboBoxCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompany.FormattingEnabled = True
        Me.ComboBoxCompany.Location = New System.Drawing.Point(70, 119)
        Me.ComboBoxCompany.Name = "ComboBoxCompany"
        Me.ComboBoxCompany.Size = New System.Drawing.Size(288, 23)
        Me.ComboBoxCompany.TabIndex = 51
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(301, 184)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(161, 19)
        Me.CheckBox1.TabIndex = 54
        Me.CheckBox1.Text = "New Page for Every Date"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBSales)
        Me.GroupBox1.Controls.Add(Me.RBPC)
        Me.GroupBox1.Controls.Add(Me.RBCB)
        Me.GroupBox1.Controls.Add(Me.RBJC)
        Me.GroupBox1.Location = New System.Drawing.Point(301, 219)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Voucher Type"
        '
        'RBSales
        '
        Me.RBSales.AutoSize = True
        Me.RBSales.Location = New System.Drawing.Point(7, 74)
        Me.RBSales.Name = "RBSales"
        Me.RBSales.Size = New System.Drawing.Size(81, 17)
        Me.RBSales.TabIndex = 3
        Me.RBSales.TabStop = True
        Me.RBSales.Text = "Sale Entries"
        Me.RBSales.UseVisualStyleBackColor = True
        '
        'RBPC
        '
        Me.RBPC.AutoSize = True
        Me.RBPC.Location = New System.Drawing.Point(7, 56)
        Me.RBPC.Name = "RBPC"
        Me.RBPC.Size = New System.Drawing.Size(139, 17)
        Me.RBPC.TabIndex = 2
        Me.RBPC.TabStop = True
        Me.RBPC.Text = "Petty Cash Book Entries"
        Me.RBPC.UseVisualStyleBackColor = True
        '
        'RBCB
        '
        Me.RBCB.AutoSize = True
        Me.RBCB.Location = New System.Drawing.Point(7, 38)
        Me.RBCB.Name = "RBCB"
        Me.RBCB.Size = New System.Drawing.Size(112, 17)
        Me.RBCB.TabIndex = 1
        Me.RBCB.TabStop = True
        Me.RBCB.Text = "Cash Book Entries"
        Me.RBCB.UseVisualStyleBackColor = True
        '
        'RBJC
        '
        Me.RBJC.AutoSize = True
        Me.RBJC.Location = New System.Drawing.Point(7, 21)
        Me.RBJC.Name = "RBJC"
        Me.RBJC.Size = New System.Drawing.Size(130, 17)
        Me.RBJC.TabIndex = 0
        Me.RBJC.TabStop = True
        Me.RBJC.Text = "Journal/Contro Entries"
        Me.RBJC.UseVisualStyleBackColor = True
        '
        'ComboBoxSelect
        '
        Me.ComboBoxSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSelect.FormattingEnabled = True
        Me.ComboBoxSelect.Items.AddRange(New Object() {"Vouchers", "Journal Entries"})
        Me.ComboBoxSelect.Location = New System.Drawing.Point(70, 219)
        Me.ComboBoxSelect.Name = "ComboBoxSelect"
        Me.ComboBoxSelect.Size = New System.Drawing.Size(195, 23)
        Me.ComboBoxSelect.TabIndex = 56
        '
        'ButtonGenerate
        '
        Me.ButtonGenerate.Image = CType(resources.GetObject("ButtonGenerate.Image"), System.Drawing.Image)
        Me.ButtonGenerate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonGenerate.Location = New System.Drawing.Point(814, 547)
        Me.ButtonGenerate.Name = "ButtonGenerate"
        Me.ButtonGenerate.Size = New System.Drawing.Size(96, 40)
        Me.ButtonGenerate.TabIndex = 57
        Me.ButtonGenerate.Text = "&Generate"
        Me.ButtonGenerate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGenerate.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(916, 547)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(88, 40)
        Me.ButtonExit.TabIndex = 58
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(70, 148)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(195, 51)
        Me.ActiveDPNet1.TabIndex = 53
        '
        'Frm_Journal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonGenerate)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ComboBoxSelect)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ComboBoxFY)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Journal"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Display/Print Journal/Vouchers"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxFY As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBSales As System.Windows.Forms.RadioButton
    Friend WithEvents RBPC As System.Windows.Forms.RadioButton
    Friend WithEvents RBCB As System.Windows.Forms.RadioButton
    Friend WithEvents RBJC As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxSelect As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonGenerate As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
