<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GSTR2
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
        Me.components = New System.ComponentModel.Container
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.LabelTitle = New System.Windows.Forms.Label
        Me.PBCBCompany = New JalroDex.PBCombobox(Me.components)
        Me.PBCBFY = New JalroDex.PBCombobox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.DP1 = New System.Windows.Forms.DateTimePicker
        Me.DP2 = New System.Windows.Forms.DateTimePicker
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.PbCombobox1 = New JalroDex.PBCombobox(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(833, 491)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(124, 47)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(703, 491)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(124, 47)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "&Generate"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LabelTitle
        '
        Me.LabelTitle.Font = New System.Drawing.Font("Impact", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitle.Location = New System.Drawing.Point(431, 35)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(552, 56)
        Me.LabelTitle.TabIndex = 3
        Me.LabelTitle.Text = "ITC Credits (Purchase)  - GSTR2"
        Me.LabelTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PBCBCompany
        '
        Me.PBCBCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCBCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCBCompany.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCBCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCBCompany.FormattingEnabled = True
        Me.PBCBCompany.Location = New System.Drawing.Point(687, 142)
        Me.PBCBCompany.Name = "PBCBCompany"
        Me.PBCBCompany.Size = New System.Drawing.Size(260, 24)
        Me.PBCBCompany.TabIndex = 4
        '
        'PBCBFY
        '
        Me.PBCBFY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCBFY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCBFY.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCBFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCBFY.FormattingEnabled = True
        Me.PBCBFY.Location = New System.Drawing.Point(687, 199)
        Me.PBCBFY.Name = "PBCBFY"
        Me.PBCBFY.Size = New System.Drawing.Size(260, 24)
        Me.PBCBFY.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(630, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Select Company"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(630, 179)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Select Fin. Year"
        '
        'DP1
        '
        Me.DP1.CustomFormat = "dd MMM  yyyy"
        Me.DP1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DP1.Location = New System.Drawing.Point(747, 326)
        Me.DP1.Name = "DP1"
        Me.DP1.Size = New System.Drawing.Size(200, 23)
        Me.DP1.TabIndex = 8
        '
        'DP2
        '
        Me.DP2.CustomFormat = "dd MMM  yyyy"
        Me.DP2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DP2.Location = New System.Drawing.Point(747, 371)
        Me.DP2.Name = "DP2"
        Me.DP2.Size = New System.Drawing.Size(200, 23)
        Me.DP2.TabIndex = 9
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(37, 14)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(105, 21)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = "Accountwise"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'PbCombobox1
        '
        Me.PbCombobox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PbCombobox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PbCombobox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PbCombobox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PbCombobox1.FormattingEnabled = True
        Me.PbCombobox1.Location = New System.Drawing.Point(37, 41)
        Me.PbCombobox1.Name = "PbCombobox1"
        Me.PbCombobox1.Size = New System.Drawing.Size(320, 24)
        Me.PbCombobox1.TabIndex = 11
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PbCombobox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(590, 229)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 75)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'Frm_GSTR2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(998, 651)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DP2)
        Me.Controls.Add(Me.DP1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PBCBFY)
        Me.Controls.Add(Me.PBCBCompany)
        Me.Controls.Add(Me.LabelTitle)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Frm_GSTR2"
        Me.Text = "Frm_GSTR2"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents PBCBCompany As JalroDex.PBCombobox
    Friend WithEvents PBCBFY As JalroDex.PBCombobox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents PbCombobox1 As JalroDex.PBCombobox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
