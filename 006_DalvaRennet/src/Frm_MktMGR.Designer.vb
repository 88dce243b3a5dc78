<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_MktMGR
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ButtonNew = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonEdit = New System.Windows.Forms.Button
        Me.ButtonUpdate = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonRefresh = New System.Windows.Forms.Button
        Me.MyDGV1 = New JalroDex.MyDGV
        Me.MGRName = New JalroDex.NumericDGVColumn
        Me.doj = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ctrlno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TBName = New JalroDex.TBNUmber
        Me.DTP1 = New System.Windows.Forms.DateTimePicker
        Me.CBStatus = New System.Windows.Forms.ComboBox
        CType(Me.MyDGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(912, 578)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(92, 37)
        Me.ButtonExit.TabIndex = 1
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(278, 448)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(63, 34)
        Me.ButtonNew.TabIndex = 2
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(347, 448)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(63, 34)
        Me.ButtonSave.TabIndex = 3
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(416, 448)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(63, 34)
        Me.ButtonEdit.TabIndex = 4
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(485, 448)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(63, 34)
        Me.ButtonUpdate.TabIndex = 5
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.Location = New System.Drawing.Point(554, 448)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(63, 34)
        Me.ButtonCancel.TabIndex = 6
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(623, 448)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(63, 34)
        Me.ButtonRefresh.TabIndex = 7
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'MyDGV1
        '
        Me.MyDGV1.AllowUserToAddRows = False
        Me.MyDGV1.AllowUserToDeleteRows = False
        Me.MyDGV1.AllowUserToResizeColumns = False
        Me.MyDGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyDGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.MyDGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MyDGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MGRName, Me.doj, Me.Status, Me.ctrlno})
        Me.MyDGV1.DecLen = CType(0, Short)
        Me.MyDGV1.Location = New System.Drawing.Point(278, 175)
        Me.MyDGV1.Name = "MyDGV1"
        Me.MyDGV1.NumOnly = CType(0, Short)
        Me.MyDGV1.ReadOnly = True
        Me.MyDGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.MyDGV1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyDGV1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.MyDGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MyDGV1.Size = New System.Drawing.Size(519, 267)
        Me.MyDGV1.TabIndex = 8
        '
        'MGRName
        '
        Me.MGRName.HeaderText = "Name"
        Me.MGRName.Name = "MGRName"
        Me.MGRName.ReadOnly = True
        Me.MGRName.Width = 250
        '
        'doj
        '
        Me.doj.HeaderText = "Date of Join"
        Me.doj.Name = "doj"
        Me.doj.ReadOnly = True
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Status.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ctrlno
        '
        Me.ctrlno.HeaderText = "ctrlno"
        Me.ctrlno.Name = "ctrlno"
        Me.ctrlno.ReadOnly = True
        Me.ctrlno.Visible = False
        '
        'TBName
        '
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Enabled = False
        Me.TBName.Location = New System.Drawing.Point(278, 149)
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBName.Onchanged = False
        Me.TBName.Size = New System.Drawing.Size(252, 20)
        Me.TBName.TabIndex = 9
        Me.TBName.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'DTP1
        '
        Me.DTP1.CustomFormat = "dd MMM yyyy"
        Me.DTP1.Enabled = False
        Me.DTP1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1.Location = New System.Drawing.Point(530, 149)
        Me.DTP1.Name = "DTP1"
        Me.DTP1.Size = New System.Drawing.Size(96, 20)
        Me.DTP1.TabIndex = 10
        '
        'CBStatus
        '
        Me.CBStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBStatus.Enabled = False
        Me.CBStatus.FormattingEnabled = True
        Me.CBStatus.Items.AddRange(New Object() {"Active", "Closed"})
        Me.CBStatus.Location = New System.Drawing.Point(627, 148)
        Me.CBStatus.Name = "CBStatus"
        Me.CBStatus.Size = New System.Drawing.Size(108, 21)
        Me.CBStatus.TabIndex = 11
        '
        'Frm_MktMGR
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.CBStatus)
        Me.Controls.Add(Me.DTP1)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.MyDGV1)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_MktMGR"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Marketing Manager - Master"
        CType(Me.MyDGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents MyDGV1 As JalroDex.MyDGV
    Friend WithEvents MGRName As JalroDex.NumericDGVColumn
    Friend WithEvents doj As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ctrlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CBStatus As System.Windows.Forms.ComboBox
End Class
