<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AdvRegister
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AdvRegister))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.RBShowAll = New System.Windows.Forms.RadioButton()
        Me.RBPeriod = New System.Windows.Forms.RadioButton()
        Me.RBSpecific = New System.Windows.Forms.RadioButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrintDuplicateReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteThisReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditThisReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.RBOS = New System.Windows.Forms.RadioButton()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonClose.Location = New System.Drawing.Point(943, 554)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(61, 65)
        Me.ButtonClose.TabIndex = 7
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'RBShowAll
        '
        Me.RBShowAll.AutoSize = True
        Me.RBShowAll.BackColor = System.Drawing.Color.Transparent
        Me.RBShowAll.Location = New System.Drawing.Point(30, 25)
        Me.RBShowAll.Name = "RBShowAll"
        Me.RBShowAll.Size = New System.Drawing.Size(66, 17)
        Me.RBShowAll.TabIndex = 8
        Me.RBShowAll.Text = "Show All"
        Me.RBShowAll.UseVisualStyleBackColor = False
        '
        'RBPeriod
        '
        Me.RBPeriod.AutoSize = True
        Me.RBPeriod.BackColor = System.Drawing.Color.Transparent
        Me.RBPeriod.Location = New System.Drawing.Point(30, 42)
        Me.RBPeriod.Name = "RBPeriod"
        Me.RBPeriod.Size = New System.Drawing.Size(82, 17)
        Me.RBPeriod.TabIndex = 9
        Me.RBPeriod.Text = "Period-Wise"
        Me.RBPeriod.UseVisualStyleBackColor = False
        '
        'RBSpecific
        '
        Me.RBSpecific.AutoSize = True
        Me.RBSpecific.BackColor = System.Drawing.Color.Transparent
        Me.RBSpecific.Location = New System.Drawing.Point(30, 59)
        Me.RBSpecific.Name = "RBSpecific"
        Me.RBSpecific.Size = New System.Drawing.Size(89, 17)
        Me.RBSpecific.TabIndex = 10
        Me.RBSpecific.Text = "Specific Date"
        Me.RBSpecific.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Show All", "Cash", "Credit Cards", "DD/Cheque", "GL Accounts"})
        Me.ComboBox1.Location = New System.Drawing.Point(349, 55)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(168, 21)
        Me.ComboBox1.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(346, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Filter mode of Payment"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Ivory
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV1.Location = New System.Drawing.Point(36, 109)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightYellow
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(945, 422)
        Me.DGV1.TabIndex = 14
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintDuplicateReceiptToolStripMenuItem, Me.DeleteThisReceiptToolStripMenuItem, Me.EditThisReceiptToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(195, 70)
        '
        'PrintDuplicateReceiptToolStripMenuItem
        '
        Me.PrintDuplicateReceiptToolStripMenuItem.Name = "PrintDuplicateReceiptToolStripMenuItem"
        Me.PrintDuplicateReceiptToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.PrintDuplicateReceiptToolStripMenuItem.Text = "Print Duplicate Receipt"
        '
        'DeleteThisReceiptToolStripMenuItem
        '
        Me.DeleteThisReceiptToolStripMenuItem.Name = "DeleteThisReceiptToolStripMenuItem"
        Me.DeleteThisReceiptToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DeleteThisReceiptToolStripMenuItem.Text = "Delete This Receipt"
        '
        'EditThisReceiptToolStripMenuItem
        '
        Me.EditThisReceiptToolStripMenuItem.Name = "EditThisReceiptToolStripMenuItem"
        Me.EditThisReceiptToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.EditThisReceiptToolStripMenuItem.Text = "Edit This Receipt"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(24, 12)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(94, 20)
        Me.DateTimePicker1.TabIndex = 15
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(5, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 20)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "<"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(118, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 20)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = ">"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Location = New System.Drawing.Point(136, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(145, 39)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Image = CType(resources.GetObject("ButtonRefresh.Image"), System.Drawing.Image)
        Me.ButtonRefresh.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonRefresh.Location = New System.Drawing.Point(876, 554)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(61, 65)
        Me.ButtonRefresh.TabIndex = 19
        Me.ButtonRefresh.Text = "&Retrieve"
        Me.ButtonRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(716, 538)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Label2"
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(136, 42)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(196, 51)
        Me.ActiveDPNet1.TabIndex = 11
        Me.ActiveDPNet1.Visible = False
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Enabled = False
        Me.ButtonPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonPrint.Image = CType(resources.GetObject("ButtonPrint.Image"), System.Drawing.Image)
        Me.ButtonPrint.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonPrint.Location = New System.Drawing.Point(809, 554)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(61, 65)
        Me.ButtonPrint.TabIndex = 21
        Me.ButtonPrint.Text = "&Print"
        Me.ButtonPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'RBOS
        '
        Me.RBOS.AutoSize = True
        Me.RBOS.BackColor = System.Drawing.Color.Transparent
        Me.RBOS.Checked = True
        Me.RBOS.Location = New System.Drawing.Point(30, 86)
        Me.RBOS.Name = "RBOS"
        Me.RBOS.Size = New System.Drawing.Size(118, 17)
        Me.RBOS.TabIndex = 22
        Me.RBOS.TabStop = True
        Me.RBOS.Text = "Outstanding Guests"
        Me.RBOS.UseVisualStyleBackColor = False
        '
        'Frm_AdvRegister
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.RBOS)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.RBSpecific)
        Me.Controls.Add(Me.RBPeriod)
        Me.Controls.Add(Me.RBShowAll)
        Me.Controls.Add(Me.ButtonClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_AdvRegister"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Advance Register"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents RBShowAll As System.Windows.Forms.RadioButton
    Friend WithEvents RBPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents RBSpecific As System.Windows.Forms.RadioButton
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrintDuplicateReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteThisReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditThisReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents RBOS As System.Windows.Forms.RadioButton
End Class
