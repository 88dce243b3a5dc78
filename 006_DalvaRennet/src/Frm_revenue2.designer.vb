<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_revenue2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_revenue2))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Cash Bills")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Credit Card Bills")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("DD/Cheque Bills")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("GL Account Bills")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Room Accounts")
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBAllCompanies = New System.Windows.Forms.RadioButton()
        Me.RBSingleCompany = New System.Windows.Forms.RadioButton()
        Me.ComboBoxCompany = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBMainSplit = New System.Windows.Forms.RadioButton()
        Me.RBMain = New System.Windows.Forms.RadioButton()
        Me.RBSplits = New System.Windows.Forms.RadioButton()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CBXClientCo = New System.Windows.Forms.CheckBox()
        Me.CBClientCo = New System.Windows.Forms.ComboBox()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.CBMKTMGR = New System.Windows.Forms.ComboBox()
        Me.CHKMKTMGR = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Image = CType(resources.GetObject("ButtonRefresh.Image"), System.Drawing.Image)
        Me.ButtonRefresh.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonRefresh.Location = New System.Drawing.Point(805, 541)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(61, 65)
        Me.ButtonRefresh.TabIndex = 5
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Enabled = False
        Me.ButtonPrint.Image = CType(resources.GetObject("ButtonPrint.Image"), System.Drawing.Image)
        Me.ButtonPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPrint.Location = New System.Drawing.Point(874, 541)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(61, 65)
        Me.ButtonPrint.TabIndex = 4
        Me.ButtonPrint.Text = "&Print"
        Me.ButtonPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonClose.Location = New System.Drawing.Point(943, 541)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(61, 65)
        Me.ButtonClose.TabIndex = 3
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBAllCompanies)
        Me.GroupBox1.Controls.Add(Me.RBSingleCompany)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 61)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(111, 47)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'RBAllCompanies
        '
        Me.RBAllCompanies.AutoSize = True
        Me.RBAllCompanies.Location = New System.Drawing.Point(6, 25)
        Me.RBAllCompanies.Name = "RBAllCompanies"
        Me.RBAllCompanies.Size = New System.Drawing.Size(91, 17)
        Me.RBAllCompanies.TabIndex = 1
        Me.RBAllCompanies.Text = "All Companies"
        Me.RBAllCompanies.UseVisualStyleBackColor = True
        '
        'RBSingleCompany
        '
        Me.RBSingleCompany.AutoSize = True
        Me.RBSingleCompany.Checked = True
        Me.RBSingleCompany.Location = New System.Drawing.Point(6, 8)
        Me.RBSingleCompany.Name = "RBSingleCompany"
        Me.RBSingleCompany.Size = New System.Drawing.Size(101, 17)
        Me.RBSingleCompany.TabIndex = 0
        Me.RBSingleCompany.TabStop = True
        Me.RBSingleCompany.Text = "Single Company"
        Me.RBSingleCompany.UseVisualStyleBackColor = True
        '
        'ComboBoxCompany
        '
        Me.ComboBoxCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompany.FormattingEnabled = True
        Me.ComboBoxCompany.Location = New System.Drawing.Point(218, 14)
        Me.ComboBoxCompany.Name = "ComboBoxCompany"
        Me.ComboBoxCompany.Size = New System.Drawing.Size(226, 21)
        Me.ComboBoxCompany.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RBMainSplit)
        Me.GroupBox2.Controls.Add(Me.RBMain)
        Me.GroupBox2.Controls.Add(Me.RBSplits)
        Me.GroupBox2.Location = New System.Drawing.Point(218, 41)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 54)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        '
        'RBMainSplit
        '
        Me.RBMainSplit.AutoSize = True
        Me.RBMainSplit.Checked = True
        Me.RBMainSplit.Location = New System.Drawing.Point(6, 34)
        Me.RBMainSplit.Name = "RBMainSplit"
        Me.RBMainSplit.Size = New System.Drawing.Size(126, 17)
        Me.RBMainSplit.TabIndex = 2
        Me.RBMainSplit.TabStop = True
        Me.RBMainSplit.Text = "Both Main && Split Bills"
        Me.RBMainSplit.UseVisualStyleBackColor = True
        '
        'RBMain
        '
        Me.RBMain.AutoSize = True
        Me.RBMain.Location = New System.Drawing.Point(6, 19)
        Me.RBMain.Name = "RBMain"
        Me.RBMain.Size = New System.Drawing.Size(69, 17)
        Me.RBMain.TabIndex = 1
        Me.RBMain.Text = "Main Bills"
        Me.RBMain.UseVisualStyleBackColor = True
        '
        'RBSplits
        '
        Me.RBSplits.AutoSize = True
        Me.RBSplits.Location = New System.Drawing.Point(6, 4)
        Me.RBSplits.Name = "RBSplits"
        Me.RBSplits.Size = New System.Drawing.Size(90, 17)
        Me.RBSplits.TabIndex = 0
        Me.RBSplits.Text = "Only Split Bills"
        Me.RBSplits.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        ListViewItem1.Checked = True
        ListViewItem1.StateImageIndex = 1
        ListViewItem2.Checked = True
        ListViewItem2.StateImageIndex = 1
        ListViewItem3.Checked = True
        ListViewItem3.StateImageIndex = 1
        ListViewItem4.Checked = True
        ListViewItem4.StateImageIndex = 1
        ListViewItem5.Checked = True
        ListViewItem5.StateImageIndex = 1
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5})
        Me.ListView1.Location = New System.Drawing.Point(462, 13)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(162, 113)
        Me.ListView1.TabIndex = 10
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Mode of Payment"
        Me.ColumnHeader1.Width = 200
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(12, 132)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(992, 394)
        Me.DGV1.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 542)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 64)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Trace Diff."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CBXClientCo
        '
        Me.CBXClientCo.AutoSize = True
        Me.CBXClientCo.Location = New System.Drawing.Point(651, 14)
        Me.CBXClientCo.Name = "CBXClientCo"
        Me.CBXClientCo.Size = New System.Drawing.Size(144, 17)
        Me.CBXClientCo.TabIndex = 13
        Me.CBXClientCo.Text = "Client Company Business"
        Me.CBXClientCo.UseVisualStyleBackColor = True
        '
        'CBClientCo
        '
        Me.CBClientCo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBClientCo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBClientCo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBClientCo.FormattingEnabled = True
        Me.CBClientCo.Location = New System.Drawing.Point(651, 37)
        Me.CBClientCo.Name = "CBClientCo"
        Me.CBClientCo.Size = New System.Drawing.Size(226, 21)
        Me.CBClientCo.TabIndex = 14
        Me.CBClientCo.Visible = False
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(12, 12)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(191, 51)
        Me.ActiveDPNet1.TabIndex = 6
        '
        'CBMKTMGR
        '
        Me.CBMKTMGR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBMKTMGR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBMKTMGR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBMKTMGR.FormattingEnabled = True
        Me.CBMKTMGR.Location = New System.Drawing.Point(651, 99)
        Me.CBMKTMGR.Name = "CBMKTMGR"
        Me.CBMKTMGR.Size = New System.Drawing.Size(226, 21)
        Me.CBMKTMGR.TabIndex = 16
        Me.CBMKTMGR.Visible = False
        '
        'CHKMKTMGR
        '
        Me.CHKMKTMGR.AutoSize = True
        Me.CHKMKTMGR.Location = New System.Drawing.Point(651, 76)
        Me.CHKMKTMGR.Name = "CHKMKTMGR"
        Me.CHKMKTMGR.Size = New System.Drawing.Size(145, 17)
        Me.CHKMKTMGR.TabIndex = 15
        Me.CHKMKTMGR.Text = "Marketing Manager Wise"
        Me.CHKMKTMGR.UseVisualStyleBackColor = True
        '
        'Frm_revenue2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.CBMKTMGR)
        Me.Controls.Add(Me.CHKMKTMGR)
        Me.Controls.Add(Me.CBClientCo)
        Me.Controls.Add(Me.CBXClientCo)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.ButtonClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_revenue2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Revenue Report 2"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBAllCompanies As System.Windows.Forms.RadioButton
    Friend WithEvents RBSingleCompany As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBMainSplit As System.Windows.Forms.RadioButton
    Friend WithEvents RBMain As System.Windows.Forms.RadioButton
    Friend WithEvents RBSplits As System.Windows.Forms.RadioButton
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CBXClientCo As System.Windows.Forms.CheckBox
    Friend WithEvents CBClientCo As System.Windows.Forms.ComboBox
    Friend WithEvents CBMKTMGR As System.Windows.Forms.ComboBox
    Friend WithEvents CHKMKTMGR As System.Windows.Forms.CheckBox
End Class
