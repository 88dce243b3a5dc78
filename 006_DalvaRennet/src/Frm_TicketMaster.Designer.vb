<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TicketMaster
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
        Me.LabelName = New System.Windows.Forms.Label
        Me.TBName = New JalroDex.TBNUmber
        Me.LabelTaxRate = New System.Windows.Forms.Label
        Me.TBTaxRate = New JalroDex.TBNUmber
        Me.CBOnDifference = New System.Windows.Forms.CheckBox
        Me.LabelServiceType = New System.Windows.Forms.Label
        Me.CBServiceType = New System.Windows.Forms.ComboBox
        Me.ButtonNew = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.DGV1 = New System.Windows.Forms.DataGridView
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Location = New System.Drawing.Point(12, 15)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(90, 13)
        Me.LabelName.Text = "Ticket Name"
        '
        'TBName
        '
        Me.TBName.Location = New System.Drawing.Point(110, 12)
        Me.TBName.MaxLength = 500
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBName.Size = New System.Drawing.Size(300, 20)
        Me.TBName.TabIndex = 0
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        '
        'LabelTaxRate
        '
        Me.LabelTaxRate.AutoSize = True
        Me.LabelTaxRate.Location = New System.Drawing.Point(12, 41)
        Me.LabelTaxRate.Name = "LabelTaxRate"
        Me.LabelTaxRate.Size = New System.Drawing.Size(90, 13)
        Me.LabelTaxRate.Text = "Tax Rate %"
        '
        'TBTaxRate
        '
        Me.TBTaxRate.DecLen = CType(2, Short)
        Me.TBTaxRate.Location = New System.Drawing.Point(110, 38)
        Me.TBTaxRate.MaxLength = 6
        Me.TBTaxRate.Name = "TBTaxRate"
        Me.TBTaxRate.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBTaxRate.Size = New System.Drawing.Size(80, 20)
        Me.TBTaxRate.TabIndex = 1
        Me.TBTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBTaxRate.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'CBOnDifference
        '
        Me.CBOnDifference.AutoSize = True
        Me.CBOnDifference.Location = New System.Drawing.Point(210, 40)
        Me.CBOnDifference.Name = "CBOnDifference"
        Me.CBOnDifference.Size = New System.Drawing.Size(120, 17)
        Me.CBOnDifference.TabIndex = 2
        Me.CBOnDifference.Text = "Tax on Difference"
        Me.CBOnDifference.UseVisualStyleBackColor = True
        '
        'LabelServiceType
        '
        Me.LabelServiceType.AutoSize = True
        Me.LabelServiceType.Location = New System.Drawing.Point(12, 67)
        Me.LabelServiceType.Name = "LabelServiceType"
        Me.LabelServiceType.Size = New System.Drawing.Size(90, 13)
        Me.LabelServiceType.Text = "Service Type"
        '
        'CBServiceType
        '
        Me.CBServiceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBServiceType.FormattingEnabled = True
        Me.CBServiceType.Items.AddRange(New Object() {"1 - Cab Rental", "2 - Ticketing - Rly", "3 - Ticketing - Air", "4 - Bus Tickets", "5 - Other Tickets", "6 - Hotel Booking", "7 - Tour Package"})
        Me.CBServiceType.Location = New System.Drawing.Point(110, 64)
        Me.CBServiceType.Name = "CBServiceType"
        Me.CBServiceType.Size = New System.Drawing.Size(300, 21)
        Me.CBServiceType.TabIndex = 3
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(110, 94)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(79, 30)
        Me.ButtonNew.TabIndex = 4
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(195, 94)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(79, 30)
        Me.ButtonSave.TabIndex = 5
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(280, 94)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(79, 30)
        Me.ButtonDelete.TabIndex = 6
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(365, 94)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 30)
        Me.ButtonExit.TabIndex = 7
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(12, 134)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(460, 360)
        Me.DGV1.TabIndex = 8
        '
        'Frm_TicketMaster
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(484, 506)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.CBServiceType)
        Me.Controls.Add(Me.LabelServiceType)
        Me.Controls.Add(Me.CBOnDifference)
        Me.Controls.Add(Me.TBTaxRate)
        Me.Controls.Add(Me.LabelTaxRate)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.LabelName)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TicketMaster"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ticket Master"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents LabelTaxRate As System.Windows.Forms.Label
    Friend WithEvents TBTaxRate As JalroDex.TBNUmber
    Friend WithEvents CBOnDifference As System.Windows.Forms.CheckBox
    Friend WithEvents LabelServiceType As System.Windows.Forms.Label
    Friend WithEvents CBServiceType As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
End Class
