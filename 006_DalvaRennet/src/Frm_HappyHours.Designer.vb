<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HappyHours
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_HappyHours))
        Me.ComboBoxOutlets = New System.Windows.Forms.ComboBox()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.DTPS = New System.Windows.Forms.DateTimePicker()
        Me.DTPE = New System.Windows.Forms.DateTimePicker()
        Me.Time1 = New System.Windows.Forms.DateTimePicker()
        Me.Time2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.TBDRate = New JalroDex.TBNUmber()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBoxOutlets
        '
        Me.ComboBoxOutlets.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxOutlets.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlets.FormattingEnabled = True
        Me.ComboBoxOutlets.Location = New System.Drawing.Point(44, 44)
        Me.ComboBoxOutlets.Name = "ComboBoxOutlets"
        Me.ComboBoxOutlets.Size = New System.Drawing.Size(235, 23)
        Me.ComboBoxOutlets.TabIndex = 0
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonClose.Location = New System.Drawing.Point(484, 375)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(91, 40)
        Me.ButtonClose.TabIndex = 135
        Me.ButtonClose.Text = "&Exit"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(44, 77)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.Size = New System.Drawing.Size(487, 230)
        Me.DGV1.TabIndex = 137
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(43, 342)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(70, 25)
        Me.ButtonNew.TabIndex = 138
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(119, 342)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(70, 25)
        Me.ButtonSave.TabIndex = 139
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(195, 342)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(70, 25)
        Me.ButtonEdit.TabIndex = 140
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(271, 342)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(70, 25)
        Me.ButtonUpdate.TabIndex = 141
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.Location = New System.Drawing.Point(347, 342)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(70, 25)
        Me.ButtonCancel.TabIndex = 142
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'DTPS
        '
        Me.DTPS.CustomFormat = "dd MMM yyyy"
        Me.DTPS.Enabled = False
        Me.DTPS.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPS.Location = New System.Drawing.Point(44, 313)
        Me.DTPS.Name = "DTPS"
        Me.DTPS.Size = New System.Drawing.Size(109, 21)
        Me.DTPS.TabIndex = 144
        '
        'DTPE
        '
        Me.DTPE.CustomFormat = "dd MMM yyyy"
        Me.DTPE.Enabled = False
        Me.DTPE.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPE.Location = New System.Drawing.Point(156, 313)
        Me.DTPE.Name = "DTPE"
        Me.DTPE.Size = New System.Drawing.Size(109, 21)
        Me.DTPE.TabIndex = 145
        '
        'Time1
        '
        Me.Time1.CustomFormat = "HH:mm"
        Me.Time1.Enabled = False
        Me.Time1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.Time1.Location = New System.Drawing.Point(268, 313)
        Me.Time1.Name = "Time1"
        Me.Time1.Size = New System.Drawing.Size(94, 21)
        Me.Time1.TabIndex = 146
        '
        'Time2
        '
        Me.Time2.CustomFormat = "HH:mm"
        Me.Time2.Enabled = False
        Me.Time2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.Time2.Location = New System.Drawing.Point(365, 313)
        Me.Time2.Name = "Time2"
        Me.Time2.Size = New System.Drawing.Size(96, 21)
        Me.Time2.TabIndex = 147
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(43, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 15)
        Me.Label1.TabIndex = 148
        Me.Label1.Text = "Select Outlet for Hapoy Hours Setting"
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(423, 342)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(70, 25)
        Me.ButtonDelete.TabIndex = 149
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'TBDRate
        '
        Me.TBDRate.DecLen = CType(2, Short)
        Me.TBDRate.Enabled = False
        Me.TBDRate.Location = New System.Drawing.Point(467, 313)
        Me.TBDRate.Name = "TBDRate"
        Me.TBDRate.NumOnly = JalroDex.TBNUmber.Numonly1.NonZeroPositive
        Me.TBDRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBDRate.Size = New System.Drawing.Size(65, 21)
        Me.TBDRate.TabIndex = 143
        Me.TBDRate.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Frm_HappyHours
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(581, 417)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Time2)
        Me.Controls.Add(Me.Time1)
        Me.Controls.Add(Me.DTPE)
        Me.Controls.Add(Me.DTPS)
        Me.Controls.Add(Me.TBDRate)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ComboBoxOutlets)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_HappyHours"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Happy Hours Setting for Restaurants and Bars"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxOutlets As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents TBDRate As JalroDex.TBNUmber
    Friend WithEvents DTPS As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPE As System.Windows.Forms.DateTimePicker
    Friend WithEvents Time1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Time2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
End Class
