<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Chart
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Chart))
        Me.ButtonRefresh = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonUpdate = New System.Windows.Forms.Button
        Me.ButtonEdit = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonNew = New System.Windows.Forms.Button
        Me.ComboBoxFlag = New System.Windows.Forms.ComboBox
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.TBFlag = New JalroDex.TBNUmber
        Me.ButtonChart = New System.Windows.Forms.Button
        Me.CheckBoxCB = New System.Windows.Forms.CheckBox
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(568, 481)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(64, 26)
        Me.ButtonRefresh.TabIndex = 74
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.Location = New System.Drawing.Point(505, 481)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(57, 26)
        Me.ButtonCancel.TabIndex = 73
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(442, 481)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(57, 26)
        Me.ButtonUpdate.TabIndex = 72
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(379, 481)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(57, 26)
        Me.ButtonEdit.TabIndex = 71
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(316, 481)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(57, 26)
        Me.ButtonSave.TabIndex = 70
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(253, 481)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(57, 26)
        Me.ButtonNew.TabIndex = 69
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ComboBoxFlag
        '
        Me.ComboBoxFlag.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxFlag.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFlag.Enabled = False
        Me.ComboBoxFlag.FormattingEnabled = True
        Me.ComboBoxFlag.Location = New System.Drawing.Point(512, 454)
        Me.ComboBoxFlag.Name = "ComboBoxFlag"
        Me.ComboBoxFlag.Size = New System.Drawing.Size(252, 21)
        Me.ComboBoxFlag.TabIndex = 68
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(253, 88)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(575, 360)
        Me.DGV1.TabIndex = 67
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(916, 580)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(88, 40)
        Me.ButtonExit.TabIndex = 66
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'TBFlag
        '
        Me.TBFlag.DecLen = CType(0, Short)
        Me.TBFlag.Location = New System.Drawing.Point(255, 456)
        Me.TBFlag.Name = "TBFlag"
        Me.TBFlag.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
        Me.TBFlag.Onchanged = False
        Me.TBFlag.Size = New System.Drawing.Size(250, 20)
        Me.TBFlag.TabIndex = 75
        Me.TBFlag.TextCase = JalroDex.TBNUmber.TextCase1.normal
        '
        'ButtonChart
        '
        Me.ButtonChart.Location = New System.Drawing.Point(855, 353)
        Me.ButtonChart.Name = "ButtonChart"
        Me.ButtonChart.Size = New System.Drawing.Size(89, 95)
        Me.ButtonChart.TabIndex = 76
        Me.ButtonChart.Text = "Update GL With Chart of Accounts"
        Me.ButtonChart.UseVisualStyleBackColor = True
        '
        'CheckBoxCB
        '
        Me.CheckBoxCB.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxCB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxCB.Checked = True
        Me.CheckBoxCB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxCB.Enabled = False
        Me.CheckBoxCB.Location = New System.Drawing.Point(712, 481)
        Me.CheckBoxCB.Name = "CheckBoxCB"
        Me.CheckBoxCB.Size = New System.Drawing.Size(232, 21)
        Me.CheckBoxCB.TabIndex = 77
        Me.CheckBoxCB.Text = "User Defined Account in Chart of Accounts"
        Me.CheckBoxCB.UseVisualStyleBackColor = False
        '
        'Frm_Chart
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBoxCB)
        Me.Controls.Add(Me.ButtonChart)
        Me.Controls.Add(Me.TBFlag)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.ComboBoxFlag)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Chart"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Chart of Accounts "
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TBFlag As JalroDex.TBNUmber
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ComboBoxFlag As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonChart As System.Windows.Forms.Button
    Friend WithEvents CheckBoxCB As System.Windows.Forms.CheckBox
End Class
