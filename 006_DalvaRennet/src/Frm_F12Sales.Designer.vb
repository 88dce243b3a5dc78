<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_F12Sales
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_F12Sales))
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMCM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPRint2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGuestDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenBRNOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoucherPostingWODeletionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeKOTDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GENERATEEINVOICEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EDITNAMEANDADDRESSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EINVOICEDETAILSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BTNPrintDMP = New System.Windows.Forms.Button()
        Me.Btn_PrintWIN = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(271, 588)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(126, 20)
        Me.DateTimePicker1.TabIndex = 2
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(6, 588)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(241, 21)
        Me.ComboBox1.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(253, 588)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(17, 21)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "<<"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(381, 587)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(16, 21)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = ">>"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Location = New System.Drawing.Point(854, 584)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(72, 24)
        Me.BtnRefresh.TabIndex = 6
        Me.BtnRefresh.Text = "&Refresh"
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"All Services", "Table Service", "Room Service", "Door Delivary"})
        Me.ComboBox2.Location = New System.Drawing.Point(403, 588)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox2.TabIndex = 7
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(751, 552)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(253, 17)
        Me.CheckBox1.TabIndex = 8
        Me.CheckBox1.Text = "Room Complementary in Complementary Column"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Grid1.Location = New System.Drawing.Point(0, 0)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(1016, 546)
        Me.Grid1.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMDelete, Me.TSMEdit, Me.TSMCM, Me.ToolStripSeparator1, Me.TSMPrint, Me.ToolStripMenuItem1, Me.TSMPRint2, Me.TSMGuestDetails, Me.GenBRNOToolStripMenuItem, Me.VoucherPostingWODeletionToolStripMenuItem, Me.ChangeKOTDateToolStripMenuItem, Me.GENERATEEINVOICEToolStripMenuItem, Me.EDITNAMEANDADDRESSToolStripMenuItem, Me.EINVOICEDETAILSToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(248, 448)
        '
        'TSMDelete
        '
        Me.TSMDelete.Image = CType(resources.GetObject("TSMDelete.Image"), System.Drawing.Image)
        Me.TSMDelete.Name = "TSMDelete"
        Me.TSMDelete.Size = New System.Drawing.Size(247, 32)
        Me.TSMDelete.Text = "Delete"
        '
        'TSMEdit
        '
        Me.TSMEdit.Image = CType(resources.GetObject("TSMEdit.Image"), System.Drawing.Image)
        Me.TSMEdit.Name = "TSMEdit"
        Me.TSMEdit.Size = New System.Drawing.Size(247, 32)
        Me.TSMEdit.Text = "Edit"
        '
        'TSMCM
        '
        Me.TSMCM.Image = CType(resources.GetObject("TSMCM.Image"), System.Drawing.Image)
        Me.TSMCM.Name = "TSMCM"
        Me.TSMCM.Size = New System.Drawing.Size(247, 32)
        Me.TSMCM.Text = "Change Payment Mode"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(244, 6)
        '
        'TSMPrint
        '
        Me.TSMPrint.Image = CType(resources.GetObject("TSMPrint.Image"), System.Drawing.Image)
        Me.TSMPrint.Name = "TSMPrint"
        Me.TSMPrint.Size = New System.Drawing.Size(247, 32)
        Me.TSMPrint.Text = "Print"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(247, 32)
        Me.ToolStripMenuItem1.Text = "Print Dialog,EMail Bill"
        '
        'TSMPRint2
        '
        Me.TSMPRint2.Name = "TSMPRint2"
        Me.TSMPRint2.Size = New System.Drawing.Size(247, 32)
        Me.TSMPRint2.Text = "Print Merged Bill"
        '
        'TSMGuestDetails
        '
        Me.TSMGuestDetails.Name = "TSMGuestDetails"
        Me.TSMGuestDetails.Size = New System.Drawing.Size(247, 32)
        Me.TSMGuestDetails.Text = "Guest Details"
        '
        'GenBRNOToolStripMenuItem
        '
        Me.GenBRNOToolStripMenuItem.Name = "GenBRNOToolStripMenuItem"
        Me.GenBRNOToolStripMenuItem.Size = New System.Drawing.Size(247, 32)
        Me.GenBRNOToolStripMenuItem.Text = "Gen.BRNO"
        '
        'VoucherPostingWODeletionToolStripMenuItem
        '
        Me.VoucherPostingWODeletionToolStripMenuItem.Name = "VoucherPostingWODeletionToolStripMenuItem"
        Me.VoucherPostingWODeletionToolStripMenuItem.Size = New System.Drawing.Size(247, 32)
        Me.VoucherPostingWODeletionToolStripMenuItem.Text = "Voucher Posting (WO Deletion)"
        '
        'ChangeKOTDateToolStripMenuItem
        '
        Me.ChangeKOTDateToolStripMenuItem.Name = "ChangeKOTDateToolStripMenuItem"
        Me.ChangeKOTDateToolStripMenuItem.Size = New System.Drawing.Size(247, 32)
        Me.ChangeKOTDateToolStripMenuItem.Text = "Change KOT Date"
        '
        'GENERATEEINVOICEToolStripMenuItem
        '
        Me.GENERATEEINVOICEToolStripMenuItem.Name = "GENERATEEINVOICEToolStripMenuItem"
        Me.GENERATEEINVOICEToolStripMenuItem.Size = New System.Drawing.Size(247, 32)
        Me.GENERATEEINVOICEToolStripMenuItem.Text = "GENERATE E-INVOICE"
        '
        'EDITNAMEANDADDRESSToolStripMenuItem
        '
        Me.EDITNAMEANDADDRESSToolStripMenuItem.Name = "EDITNAMEANDADDRESSToolStripMenuItem"
        Me.EDITNAMEANDADDRESSToolStripMenuItem.Size = New System.Drawing.Size(247, 32)
        Me.EDITNAMEANDADDRESSToolStripMenuItem.Text = "EDIT NAME AND ADDRESS"
        '
        'EINVOICEDETAILSToolStripMenuItem
        '
        Me.EINVOICEDETAILSToolStripMenuItem.Name = "EINVOICEDETAILSToolStripMenuItem"
        Me.EINVOICEDETAILSToolStripMenuItem.Size = New System.Drawing.Size(247, 32)
        Me.EINVOICEDETAILSToolStripMenuItem.Text = "E-INVOICE DETAILS"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(106, 549)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 18)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(186, 549)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 18)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(266, 549)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 18)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Label3"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(346, 549)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 18)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Label4"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(426, 549)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 18)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Label5"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(506, 549)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 18)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Label6"
        '
        'BTNPrintDMP
        '
        Me.BTNPrintDMP.Location = New System.Drawing.Point(776, 584)
        Me.BTNPrintDMP.Name = "BTNPrintDMP"
        Me.BTNPrintDMP.Size = New System.Drawing.Size(72, 24)
        Me.BTNPrintDMP.TabIndex = 15
        Me.BTNPrintDMP.Text = "&Print (DMP)"
        Me.BTNPrintDMP.UseVisualStyleBackColor = True
        '
        'Btn_PrintWIN
        '
        Me.Btn_PrintWIN.Location = New System.Drawing.Point(698, 584)
        Me.Btn_PrintWIN.Name = "Btn_PrintWIN"
        Me.Btn_PrintWIN.Size = New System.Drawing.Size(72, 24)
        Me.Btn_PrintWIN.TabIndex = 16
        Me.Btn_PrintWIN.Text = "&Print(WIN)"
        Me.Btn_PrintWIN.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(586, 549)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 18)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Label7"
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(932, 582)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(74, 36)
        Me.ButtonClose.TabIndex = 18
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(580, 591)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 27)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "0.00"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(577, 579)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Selection Total"
        '
        'Frm_F12Sales
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(974, 638)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Btn_PrintWIN)
        Me.Controls.Add(Me.BTNPrintDMP)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnRefresh)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_F12Sales"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Service A - Sales Report (F12)"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMCM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BTNPrintDMP As System.Windows.Forms.Button
    Friend WithEvents Btn_PrintWIN As System.Windows.Forms.Button
    Friend WithEvents TSMPRint2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMGuestDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GenBRNOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VoucherPostingWODeletionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChangeKOTDateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GENERATEEINVOICEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EDITNAMEANDADDRESSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EINVOICEDETAILSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
End Class
