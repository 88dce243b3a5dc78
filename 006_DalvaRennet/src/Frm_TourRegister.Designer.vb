<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TourRegister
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
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteThisEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClosePackageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PaxDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintItineraryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdvanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ButtonRefresh = New System.Windows.Forms.Button
        Me.RBSingleDate = New System.Windows.Forms.RadioButton
        Me.RBPeriod = New System.Windows.Forms.RadioButton
        Me.RBAll = New System.Windows.Forms.RadioButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.RBTourStartDate = New System.Windows.Forms.RadioButton
        Me.RBTxndt = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.CB_Closed = New System.Windows.Forms.CheckBox
        Me.CB_Cancelled = New System.Windows.Forms.CheckBox
        Me.CB_ShowAddress = New System.Windows.Forms.CheckBox
        Me.DGV2 = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrintVoucherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ReceveiceAdvanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdvanceDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DGV1.Location = New System.Drawing.Point(0, 48)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(1008, 234)
        Me.DGV1.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteThisEntryToolStripMenuItem, Me.ToolStripMenuItem2, Me.MakeBillToolStripMenuItem, Me.ClosePackageToolStripMenuItem, Me.PrintBillToolStripMenuItem, Me.DeleteBillToolStripMenuItem, Me.PaxDetailsToolStripMenuItem, Me.PrintItineraryToolStripMenuItem, Me.AdvanceToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(177, 224)
        '
        'DeleteThisEntryToolStripMenuItem
        '
        Me.DeleteThisEntryToolStripMenuItem.Name = "DeleteThisEntryToolStripMenuItem"
        Me.DeleteThisEntryToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.DeleteThisEntryToolStripMenuItem.Text = "1 - Delete this Entry"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuItem2.Text = "2 - Edit This Entry"
        '
        'MakeBillToolStripMenuItem
        '
        Me.MakeBillToolStripMenuItem.Name = "MakeBillToolStripMenuItem"
        Me.MakeBillToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.MakeBillToolStripMenuItem.Text = "3 - Make Bill"
        '
        'ClosePackageToolStripMenuItem
        '
        Me.ClosePackageToolStripMenuItem.Name = "ClosePackageToolStripMenuItem"
        Me.ClosePackageToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ClosePackageToolStripMenuItem.Text = "4 - Close Package"
        '
        'PrintBillToolStripMenuItem
        '
        Me.PrintBillToolStripMenuItem.Name = "PrintBillToolStripMenuItem"
        Me.PrintBillToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.PrintBillToolStripMenuItem.Text = "5 - Print Bill"
        '
        'DeleteBillToolStripMenuItem
        '
        Me.DeleteBillToolStripMenuItem.Name = "DeleteBillToolStripMenuItem"
        Me.DeleteBillToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.DeleteBillToolStripMenuItem.Text = "6 - Delete Bill"
        '
        'PaxDetailsToolStripMenuItem
        '
        Me.PaxDetailsToolStripMenuItem.Name = "PaxDetailsToolStripMenuItem"
        Me.PaxDetailsToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.PaxDetailsToolStripMenuItem.Text = "7 - Pax Details"
        '
        'PrintItineraryToolStripMenuItem
        '
        Me.PrintItineraryToolStripMenuItem.Name = "PrintItineraryToolStripMenuItem"
        Me.PrintItineraryToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.PrintItineraryToolStripMenuItem.Text = "8 - Print Itinerary"
        '
        'AdvanceToolStripMenuItem
        '
        Me.AdvanceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReceveiceAdvanceToolStripMenuItem, Me.AdvanceDetailsToolStripMenuItem})
        Me.AdvanceToolStripMenuItem.Name = "AdvanceToolStripMenuItem"
        Me.AdvanceToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AdvanceToolStripMenuItem.Text = "9 - Advance "
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(905, 523)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(103, 31)
        Me.ButtonExit.TabIndex = 1
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(796, 523)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(103, 31)
        Me.ButtonRefresh.TabIndex = 2
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'RBSingleDate
        '
        Me.RBSingleDate.AutoSize = True
        Me.RBSingleDate.Location = New System.Drawing.Point(3, 57)
        Me.RBSingleDate.Name = "RBSingleDate"
        Me.RBSingleDate.Size = New System.Drawing.Size(80, 17)
        Me.RBSingleDate.TabIndex = 2
        Me.RBSingleDate.Text = "Single Date"
        Me.RBSingleDate.UseVisualStyleBackColor = True
        '
        'RBPeriod
        '
        Me.RBPeriod.AutoSize = True
        Me.RBPeriod.Checked = True
        Me.RBPeriod.Location = New System.Drawing.Point(3, 38)
        Me.RBPeriod.Name = "RBPeriod"
        Me.RBPeriod.Size = New System.Drawing.Size(55, 17)
        Me.RBPeriod.TabIndex = 1
        Me.RBPeriod.TabStop = True
        Me.RBPeriod.Text = "Period"
        Me.RBPeriod.UseVisualStyleBackColor = True
        '
        'RBAll
        '
        Me.RBAll.AutoSize = True
        Me.RBAll.Location = New System.Drawing.Point(3, 15)
        Me.RBAll.Name = "RBAll"
        Me.RBAll.Size = New System.Drawing.Size(101, 17)
        Me.RBAll.TabIndex = 0
        Me.RBAll.Text = "Show All Entries"
        Me.RBAll.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(96, 18)
        Me.TabControl1.Location = New System.Drawing.Point(193, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(203, 81)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ActiveDPNet1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(195, 55)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Period"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DateTimePicker1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(195, 55)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Single Date"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(28, 14)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(139, 20)
        Me.DateTimePicker1.TabIndex = 0
        '
        'RBTourStartDate
        '
        Me.RBTourStartDate.AutoSize = True
        Me.RBTourStartDate.Location = New System.Drawing.Point(19, 28)
        Me.RBTourStartDate.Name = "RBTourStartDate"
        Me.RBTourStartDate.Size = New System.Drawing.Size(125, 17)
        Me.RBTourStartDate.TabIndex = 5
        Me.RBTourStartDate.Text = "Tour Start Date-Wise"
        Me.RBTourStartDate.UseVisualStyleBackColor = True
        '
        'RBTxndt
        '
        Me.RBTxndt.AutoSize = True
        Me.RBTxndt.Checked = True
        Me.RBTxndt.Location = New System.Drawing.Point(19, 9)
        Me.RBTxndt.Name = "RBTxndt"
        Me.RBTxndt.Size = New System.Drawing.Size(99, 17)
        Me.RBTxndt.TabIndex = 4
        Me.RBTxndt.TabStop = True
        Me.RBTxndt.Text = "Entry Date-wise"
        Me.RBTxndt.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RBTxndt)
        Me.Panel1.Controls.Add(Me.RBTourStartDate)
        Me.Panel1.Location = New System.Drawing.Point(16, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(171, 55)
        Me.Panel1.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Location = New System.Drawing.Point(133, 453)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(403, 101)
        Me.Panel2.TabIndex = 5
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.RBSingleDate)
        Me.Panel3.Controls.Add(Me.RBAll)
        Me.Panel3.Controls.Add(Me.RBPeriod)
        Me.Panel3.Location = New System.Drawing.Point(0, 453)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(130, 101)
        Me.Panel3.TabIndex = 6
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.CB_Closed)
        Me.Panel4.Controls.Add(Me.CB_Cancelled)
        Me.Panel4.Location = New System.Drawing.Point(542, 453)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(183, 101)
        Me.Panel4.TabIndex = 7
        '
        'CB_Closed
        '
        Me.CB_Closed.AutoSize = True
        Me.CB_Closed.Location = New System.Drawing.Point(17, 32)
        Me.CB_Closed.Name = "CB_Closed"
        Me.CB_Closed.Size = New System.Drawing.Size(146, 17)
        Me.CB_Closed.TabIndex = 1
        Me.CB_Closed.Text = "Show Closed Entries Also"
        Me.CB_Closed.UseVisualStyleBackColor = True
        '
        'CB_Cancelled
        '
        Me.CB_Cancelled.AutoSize = True
        Me.CB_Cancelled.Location = New System.Drawing.Point(17, 14)
        Me.CB_Cancelled.Name = "CB_Cancelled"
        Me.CB_Cancelled.Size = New System.Drawing.Size(161, 17)
        Me.CB_Cancelled.TabIndex = 0
        Me.CB_Cancelled.Text = "Show Cancelled Entries Also"
        Me.CB_Cancelled.UseVisualStyleBackColor = True
        '
        'CB_ShowAddress
        '
        Me.CB_ShowAddress.AutoSize = True
        Me.CB_ShowAddress.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_ShowAddress.Location = New System.Drawing.Point(905, 453)
        Me.CB_ShowAddress.Name = "CB_ShowAddress"
        Me.CB_ShowAddress.Size = New System.Drawing.Size(94, 17)
        Me.CB_ShowAddress.TabIndex = 8
        Me.CB_ShowAddress.Text = "Show Address"
        Me.CB_ShowAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_ShowAddress.UseVisualStyleBackColor = True
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.DGV2.Location = New System.Drawing.Point(0, 287)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.Size = New System.Drawing.Size(1008, 159)
        Me.DGV2.TabIndex = 2
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintVoucherToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(164, 26)
        '
        'PrintVoucherToolStripMenuItem
        '
        Me.PrintVoucherToolStripMenuItem.Name = "PrintVoucherToolStripMenuItem"
        Me.PrintVoucherToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.PrintVoucherToolStripMenuItem.Text = "1 - Print Voucher"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.ComboBox1)
        Me.Panel5.Controls.Add(Me.DGV1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1008, 282)
        Me.Panel5.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(737, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(247, 21)
        Me.ComboBox1.TabIndex = 90
        '
        'ReceveiceAdvanceToolStripMenuItem
        '
        Me.ReceveiceAdvanceToolStripMenuItem.Name = "ReceveiceAdvanceToolStripMenuItem"
        Me.ReceveiceAdvanceToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ReceveiceAdvanceToolStripMenuItem.Text = "1 - Receive Advance"
        '
        'AdvanceDetailsToolStripMenuItem
        '
        Me.AdvanceDetailsToolStripMenuItem.Name = "AdvanceDetailsToolStripMenuItem"
        Me.AdvanceDetailsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AdvanceDetailsToolStripMenuItem.Text = "2 - Advance Details"
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(-1, 2)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(193, 50)
        Me.ActiveDPNet1.TabIndex = 0
        '
        'Frm_TourRegister
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Honeydew
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.CB_ShowAddress)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TourRegister"
        Me.Text = "Frm_TourRegister"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents RBSingleDate As System.Windows.Forms.RadioButton
    Friend WithEvents RBAll As System.Windows.Forms.RadioButton
    Friend WithEvents RBPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents RBTourStartDate As System.Windows.Forms.RadioButton
    Friend WithEvents RBTxndt As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents CB_Closed As System.Windows.Forms.CheckBox
    Friend WithEvents CB_Cancelled As System.Windows.Forms.CheckBox
    Friend WithEvents CB_ShowAddress As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteThisEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents MakeBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClosePackageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents PaxDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintItineraryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrintVoucherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceveiceAdvanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvanceDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
