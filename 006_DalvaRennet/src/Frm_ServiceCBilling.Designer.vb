<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ServiceCBilling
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.CM_DGV1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DELETEToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintChalanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV3 = New System.Windows.Forms.DataGridView()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonCreate = New System.Windows.Forms.Button()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.CM_Delete = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Labeltotal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelGST = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelFinal = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBRate = New System.Windows.Forms.Label()
        Me.TBSplitGSTIN = New JalroDex.TBNUmber()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonClose = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CM_DGV1.SuspendLayout()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CM_Delete.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ContextMenuStrip = Me.CM_DGV1
        Me.DGV1.Location = New System.Drawing.Point(117, 45)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(382, 322)
        Me.DGV1.TabIndex = 1
        '
        'CM_DGV1
        '
        Me.CM_DGV1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DELETEToolStripMenuItem1, Me.PrintChalanToolStripMenuItem})
        Me.CM_DGV1.Name = "CM_DGV1"
        Me.CM_DGV1.Size = New System.Drawing.Size(157, 48)
        '
        'DELETEToolStripMenuItem1
        '
        Me.DELETEToolStripMenuItem1.Name = "DELETEToolStripMenuItem1"
        Me.DELETEToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.DELETEToolStripMenuItem1.Text = "1 - DELETE"
        '
        'PrintChalanToolStripMenuItem
        '
        Me.PrintChalanToolStripMenuItem.Name = "PrintChalanToolStripMenuItem"
        Me.PrintChalanToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.PrintChalanToolStripMenuItem.Text = "2 - Print Chalan"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(839, 19)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(125, 20)
        Me.DateTimePicker1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(836, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Txn.Date"
        '
        'DGV3
        '
        Me.DGV3.AllowUserToAddRows = False
        Me.DGV3.AllowUserToDeleteRows = False
        Me.DGV3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Description, Me.Amount})
        Me.DGV3.Location = New System.Drawing.Point(505, 45)
        Me.DGV3.Name = "DGV3"
        Me.DGV3.ReadOnly = True
        Me.DGV3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV3.Size = New System.Drawing.Size(459, 242)
        Me.DGV3.TabIndex = 4
        '
        'Description
        '
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.Width = 305
        '
        'Amount
        '
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        '
        'ButtonCreate
        '
        Me.ButtonCreate.Location = New System.Drawing.Point(860, 447)
        Me.ButtonCreate.Name = "ButtonCreate"
        Me.ButtonCreate.Size = New System.Drawing.Size(104, 36)
        Me.ButtonCreate.TabIndex = 5
        Me.ButtonCreate.Text = "Create Bill"
        Me.ButtonCreate.UseVisualStyleBackColor = True
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.ContextMenuStrip = Me.CM_Delete
        Me.DGV2.Location = New System.Drawing.Point(202, 373)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(297, 215)
        Me.DGV2.TabIndex = 6
        '
        'CM_Delete
        '
        Me.CM_Delete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.CM_Delete.Name = "CM_Delete"
        Me.CM_Delete.Size = New System.Drawing.Size(122, 26)
        Me.CM_Delete.Text = "1-Delete"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.DeleteToolStripMenuItem.Text = "1- Delete"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(411, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 31)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "&Refresh"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(787, 295)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Total"
        '
        'Labeltotal
        '
        Me.Labeltotal.Location = New System.Drawing.Point(847, 295)
        Me.Labeltotal.Name = "Labeltotal"
        Me.Labeltotal.Size = New System.Drawing.Size(107, 21)
        Me.Labeltotal.TabIndex = 9
        Me.Labeltotal.Text = "Label3"
        Me.Labeltotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(789, 316)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "GST"
        '
        'LabelGST
        '
        Me.LabelGST.Location = New System.Drawing.Point(847, 316)
        Me.LabelGST.Name = "LabelGST"
        Me.LabelGST.Size = New System.Drawing.Size(107, 21)
        Me.LabelGST.TabIndex = 11
        Me.LabelGST.Text = "Label3"
        Me.LabelGST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(847, 337)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 21)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "---------------------------------"
        '
        'LabelFinal
        '
        Me.LabelFinal.Location = New System.Drawing.Point(847, 358)
        Me.LabelFinal.Name = "LabelFinal"
        Me.LabelFinal.Size = New System.Drawing.Size(107, 25)
        Me.LabelFinal.TabIndex = 13
        Me.LabelFinal.Text = "Label3"
        Me.LabelFinal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(759, 358)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Bill Amount"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 200
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'TBGSTIN
        '
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(765, 394)
        Me.TBGSTIN.MaxLength = 15
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.NoLimit
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(199, 20)
        Me.TBGSTIN.TabIndex = 104
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.NormalCase
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(644, 396)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 23)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "GSTIN"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBRate
        '
        Me.TBRate.AutoSize = True
        Me.TBRate.Location = New System.Drawing.Point(824, 316)
        Me.TBRate.Name = "TBRate"
        Me.TBRate.Size = New System.Drawing.Size(29, 13)
        Me.TBRate.TabIndex = 105
        Me.TBRate.Text = "GST"
        '
        'TBSplitGSTIN
        '
        Me.TBSplitGSTIN.DecLen = CType(0, Short)
        Me.TBSplitGSTIN.Location = New System.Drawing.Point(765, 420)
        Me.TBSplitGSTIN.MaxLength = 15
        Me.TBSplitGSTIN.Name = "TBSplitGSTIN"
        Me.TBSplitGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.NoLimit
        Me.TBSplitGSTIN.Onchanged = False
        Me.TBSplitGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSplitGSTIN.Size = New System.Drawing.Size(199, 20)
        Me.TBSplitGSTIN.TabIndex = 107
        Me.TBSplitGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.NormalCase
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(644, 422)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(122, 23)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "GSTIN Split"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(854, 564)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(110, 52)
        Me.ButtonClose.TabIndex = 108
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_ServiceCBilling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.TBSplitGSTIN)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TBRate)
        Me.Controls.Add(Me.TBGSTIN)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LabelFinal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LabelGST)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Labeltotal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.ButtonCreate)
        Me.Controls.Add(Me.DGV3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.DGV1)
        Me.Name = "Frm_ServiceCBilling"
        Me.Text = "Frm_ServiceCBilling"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CM_DGV1.ResumeLayout(False)
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CM_Delete.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV3 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonCreate As System.Windows.Forms.Button
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Labeltotal As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelGST As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelFinal As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CM_Delete As ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Description As DataGridViewTextBoxColumn
    Friend WithEvents Amount As DataGridViewTextBoxColumn
    Friend WithEvents TBGSTIN As JalroDex.TBNUmber
    Friend WithEvents Label8 As Label
    Friend WithEvents TBRate As Label
    Friend WithEvents TBSplitGSTIN As JalroDex.TBNUmber
    Friend WithEvents Label6 As Label
    Friend WithEvents ButtonClose As Button
    Friend WithEvents CM_DGV1 As ContextMenuStrip
    Friend WithEvents DELETEToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PrintChalanToolStripMenuItem As ToolStripMenuItem
End Class
