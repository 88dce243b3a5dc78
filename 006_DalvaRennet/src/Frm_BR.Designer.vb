<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_BR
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
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.CName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cgp_actno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.linkid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonRetreive = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PBCBCompany = New JalroDex.PBCombobox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(905, 550)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(91, 39)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CName, Me.Email, Me.cgp_actno, Me.linkid, Me.fy})
        Me.DGV1.Location = New System.Drawing.Point(68, 92)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV1.Size = New System.Drawing.Size(698, 342)
        Me.DGV1.TabIndex = 1
        '
        'CName
        '
        Me.CName.HeaderText = "Customer Name"
        Me.CName.Name = "CName"
        Me.CName.ReadOnly = True
        Me.CName.Width = 250
        '
        'Email
        '
        Me.Email.HeaderText = "Email"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        Me.Email.Width = 200
        '
        'cgp_actno
        '
        Me.cgp_actno.HeaderText = "cgp_actno"
        Me.cgp_actno.Name = "cgp_actno"
        Me.cgp_actno.ReadOnly = True
        Me.cgp_actno.Visible = False
        '
        'linkid
        '
        Me.linkid.HeaderText = "linkid"
        Me.linkid.Name = "linkid"
        Me.linkid.Visible = False
        '
        'fy
        '
        Me.fy.HeaderText = "fy"
        Me.fy.Name = "fy"
        Me.fy.Visible = False
        '
        'ButtonRetreive
        '
        Me.ButtonRetreive.Location = New System.Drawing.Point(68, 440)
        Me.ButtonRetreive.Name = "ButtonRetreive"
        Me.ButtonRetreive.Size = New System.Drawing.Size(91, 39)
        Me.ButtonRetreive.TabIndex = 7
        Me.ButtonRetreive.Text = "&Retrieve"
        Me.ButtonRetreive.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(789, 395)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(207, 39)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "&Print (Consolidated Due) NEW"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(68, 12)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(262, 20)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = "Consolidated Dues as oer Linked List"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'PBCBCompany
        '
        Me.PBCBCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCBCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCBCompany.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCBCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCBCompany.FormattingEnabled = True
        Me.PBCBCompany.Location = New System.Drawing.Point(362, 10)
        Me.PBCBCompany.Name = "PBCBCompany"
        Me.PBCBCompany.Size = New System.Drawing.Size(243, 24)
        Me.PBCBCompany.TabIndex = 11
        Me.PBCBCompany.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SlateGray
        Me.Label2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(68, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(699, 43)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "C O N S O L I D A T E D"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(775, 157)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(94, 20)
        Me.CheckBox2.TabIndex = 13
        Me.CheckBox2.Text = "Periodwise"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.MistyRose
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Location = New System.Drawing.Point(772, 183)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 82)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(1, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(227, 36)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Enter the DATE upto which the bills are to be included in the letter"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(4, 49)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(146, 23)
        Me.DateTimePicker1.TabIndex = 5
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Silver
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(776, 271)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(210, 52)
        Me.ActiveDPNet1.TabIndex = 15
        Me.ActiveDPNet1.Visible = False
        '
        'Frm_BR
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PBCBCompany)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ButtonRetreive)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_BR"
        Me.Text = "Frm_BR"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonRetreive As System.Windows.Forms.Button
    Friend WithEvents CName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cgp_actno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents linkid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents PBCBCompany As JalroDex.PBCombobox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
End Class
