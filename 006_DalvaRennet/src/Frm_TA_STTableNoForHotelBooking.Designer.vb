<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TA_STTableNoForHotelBooking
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
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox()
        Me.CB_ServiceName = New System.Windows.Forms.ComboBox()
        Me.CB_STTableNo = New System.Windows.Forms.ComboBox()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.CB_Method = New System.Windows.Forms.ComboBox()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(40, 55)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(116, 13)
        Me.Label37.TabIndex = 120
        Me.Label37.Text = "Select the Travel Desk"
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxOutlet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(167, 52)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(232, 21)
        Me.ComboBoxOutlet.TabIndex = 119
        '
        'CB_ServiceName
        '
        Me.CB_ServiceName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.CB_ServiceName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_ServiceName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ServiceName.Enabled = False
        Me.CB_ServiceName.FormattingEnabled = True
        Me.CB_ServiceName.Items.AddRange(New Object() {"1 - Cab Rental", "2 - Ticketing - Rly", "3 - Ticketing - Air", "4 - Bus Tickets", "5 - Other Tickets", "6 - Hotel Booking", "7 - Tour Package"})
        Me.CB_ServiceName.Location = New System.Drawing.Point(167, 300)
        Me.CB_ServiceName.Name = "CB_ServiceName"
        Me.CB_ServiceName.Size = New System.Drawing.Size(166, 21)
        Me.CB_ServiceName.TabIndex = 122
        '
        'CB_STTableNo
        '
        Me.CB_STTableNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.CB_STTableNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_STTableNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_STTableNo.FormattingEnabled = True
        Me.CB_STTableNo.Location = New System.Drawing.Point(339, 300)
        Me.CB_STTableNo.Name = "CB_STTableNo"
        Me.CB_STTableNo.Size = New System.Drawing.Size(165, 21)
        Me.CB_STTableNo.TabIndex = 123
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(877, 609)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(99, 45)
        Me.ButtonClose.TabIndex = 126
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(167, 112)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(459, 182)
        Me.DGV1.TabIndex = 127
        '
        'CB_Method
        '
        Me.CB_Method.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.CB_Method.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_Method.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Method.Enabled = False
        Me.CB_Method.FormattingEnabled = True
        Me.CB_Method.Items.AddRange(New Object() {"On Full Amount", "on Difference"})
        Me.CB_Method.Location = New System.Drawing.Point(510, 300)
        Me.CB_Method.Name = "CB_Method"
        Me.CB_Method.Size = New System.Drawing.Size(116, 21)
        Me.CB_Method.TabIndex = 128
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(557, 328)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(66, 29)
        Me.ButtonRefresh.TabIndex = 147
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.Location = New System.Drawing.Point(479, 327)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(66, 29)
        Me.ButtonCancel.TabIndex = 146
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(401, 327)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(66, 29)
        Me.ButtonSave.TabIndex = 145
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(323, 327)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(66, 29)
        Me.ButtonNew.TabIndex = 144
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(245, 327)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(66, 29)
        Me.ButtonUpdate.TabIndex = 143
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(167, 327)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(66, 30)
        Me.ButtonEdit.TabIndex = 142
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'Frm_TA_STTableNoForHotelBooking
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.CB_Method)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.CB_STTableNo)
        Me.Controls.Add(Me.CB_ServiceName)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TA_STTableNoForHotelBooking"
        Me.Text = "Service Tax Table No. Selection"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents CB_ServiceName As System.Windows.Forms.ComboBox
    Friend WithEvents CB_STTableNo As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents CB_Method As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
End Class
