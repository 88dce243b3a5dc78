<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CashBook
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CashBook))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonPrintWin = New System.Windows.Forms.Button()
        Me.ButtonGenerate = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBoxFY = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCompany = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label_OB = New System.Windows.Forms.Label()
        Me.Label_CR = New System.Windows.Forms.Label()
        Me.Label_DR = New System.Windows.Forms.Label()
        Me.Label_CB = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label_OBDR = New System.Windows.Forms.Label()
        Me.Label_CBDR = New System.Windows.Forms.Label()
        Me.LabelBalanceALL = New System.Windows.Forms.Label()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonPrintWin
        '
        Me.ButtonPrintWin.Enabled = False
        Me.ButtonPrintWin.Image = CType(resources.GetObject("ButtonPrintWin.Image"), System.Drawing.Image)
        Me.ButtonPrintWin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPrintWin.Location = New System.Drawing.Point(662, 563)
        Me.ButtonPrintWin.Name = "ButtonPrintWin"
        Me.ButtonPrintWin.Size = New System.Drawing.Size(110, 40)
        Me.ButtonPrintWin.TabIndex = 54
        Me.ButtonPrintWin.Text = "&Print"
        Me.ButtonPrintWin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPrintWin.UseVisualStyleBackColor = True
        '
        'ButtonGenerate
        '
        Me.ButtonGenerate.Image = CType(resources.GetObject("ButtonGenerate.Image"), System.Drawing.Image)
        Me.ButtonGenerate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonGenerate.Location = New System.Drawing.Point(778, 563)
        Me.ButtonGenerate.Name = "ButtonGenerate"
        Me.ButtonGenerate.Size = New System.Drawing.Size(110, 40)
        Me.ButtonGenerate.TabIndex = 52
        Me.ButtonGenerate.Text = "&Generate"
        Me.ButtonGenerate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGenerate.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(894, 563)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(110, 40)
        Me.ButtonExit.TabIndex = 53
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(923, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "<Ctrl+D>"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(701, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 15)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Txn. Date"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(778, 23)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(132, 21)
        Me.DateTimePicker1.TabIndex = 57
        '
        'ComboBoxFY
        '
        Me.ComboBoxFY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxFY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFY.FormattingEnabled = True
        Me.ComboBoxFY.Location = New System.Drawing.Point(314, 28)
        Me.ComboBoxFY.Name = "ComboBoxFY"
        Me.ComboBoxFY.Size = New System.Drawing.Size(220, 23)
        Me.ComboBoxFY.TabIndex = 56
        '
        'ComboBoxCompany
        '
        Me.ComboBoxCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompany.FormattingEnabled = True
        Me.ComboBoxCompany.Location = New System.Drawing.Point(20, 28)
        Me.ComboBoxCompany.Name = "ComboBoxCompany"
        Me.ComboBoxCompany.Size = New System.Drawing.Size(288, 23)
        Me.ComboBoxCompany.TabIndex = 55
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(765, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(15, 20)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "<"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(910, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(15, 20)
        Me.Button2.TabIndex = 61
        Me.Button2.Text = ">"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Green
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(111, 78)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Honeydew
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(793, 381)
        Me.DGV1.TabIndex = 62
        '
        'Label_OB
        '
        Me.Label_OB.BackColor = System.Drawing.Color.Transparent
        Me.Label_OB.Location = New System.Drawing.Point(765, 462)
        Me.Label_OB.Name = "Label_OB"
        Me.Label_OB.Size = New System.Drawing.Size(139, 19)
        Me.Label_OB.TabIndex = 63
        Me.Label_OB.Text = "Opg.Balance"
        Me.Label_OB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_CR
        '
        Me.Label_CR.BackColor = System.Drawing.Color.Transparent
        Me.Label_CR.Location = New System.Drawing.Point(765, 483)
        Me.Label_CR.Name = "Label_CR"
        Me.Label_CR.Size = New System.Drawing.Size(139, 19)
        Me.Label_CR.TabIndex = 64
        Me.Label_CR.Text = "Opg.Balance"
        Me.Label_CR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_DR
        '
        Me.Label_DR.BackColor = System.Drawing.Color.Transparent
        Me.Label_DR.Location = New System.Drawing.Point(765, 504)
        Me.Label_DR.Name = "Label_DR"
        Me.Label_DR.Size = New System.Drawing.Size(139, 19)
        Me.Label_DR.TabIndex = 65
        Me.Label_DR.Text = "Opg.Balance"
        Me.Label_DR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_CB
        '
        Me.Label_CB.BackColor = System.Drawing.Color.Transparent
        Me.Label_CB.Location = New System.Drawing.Point(765, 525)
        Me.Label_CB.Name = "Label_CB"
        Me.Label_CB.Size = New System.Drawing.Size(139, 19)
        Me.Label_CB.TabIndex = 66
        Me.Label_CB.Text = "Opg.Balance"
        Me.Label_CB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(620, 525)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(139, 19)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Closing Balance"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(620, 504)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 19)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "Payments"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(620, 483)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(139, 19)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "Receipts"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(620, 462)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(139, 19)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "Opening Balance"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_OBDR
        '
        Me.Label_OBDR.BackColor = System.Drawing.Color.Transparent
        Me.Label_OBDR.Location = New System.Drawing.Point(907, 462)
        Me.Label_OBDR.Name = "Label_OBDR"
        Me.Label_OBDR.Size = New System.Drawing.Size(26, 19)
        Me.Label_OBDR.TabIndex = 71
        Me.Label_OBDR.Text = "Dr"
        Me.Label_OBDR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_CBDR
        '
        Me.Label_CBDR.BackColor = System.Drawing.Color.Transparent
        Me.Label_CBDR.Location = New System.Drawing.Point(907, 525)
        Me.Label_CBDR.Name = "Label_CBDR"
        Me.Label_CBDR.Size = New System.Drawing.Size(26, 19)
        Me.Label_CBDR.TabIndex = 72
        Me.Label_CBDR.Text = "Dr"
        Me.Label_CBDR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBalanceALL
        '
        Me.LabelBalanceALL.AutoSize = True
        Me.LabelBalanceALL.BackColor = System.Drawing.Color.Transparent
        Me.LabelBalanceALL.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LabelBalanceALL.Location = New System.Drawing.Point(39, 491)
        Me.LabelBalanceALL.Name = "LabelBalanceALL"
        Me.LabelBalanceALL.Size = New System.Drawing.Size(104, 15)
        Me.LabelBalanceALL.TabIndex = 73
        Me.LabelBalanceALL.Text = "LabelBalanceALL"
        '
        'Frm_CashBook
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelBalanceALL)
        Me.Controls.Add(Me.Label_CBDR)
        Me.Controls.Add(Me.Label_OBDR)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label_CB)
        Me.Controls.Add(Me.Label_DR)
        Me.Controls.Add(Me.Label_CR)
        Me.Controls.Add(Me.Label_OB)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.ComboBoxFY)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.Controls.Add(Me.ButtonPrintWin)
        Me.Controls.Add(Me.ButtonGenerate)
        Me.Controls.Add(Me.ButtonExit)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_CashBook"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Cash Book"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonPrintWin As System.Windows.Forms.Button
    Friend WithEvents ButtonGenerate As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBoxFY As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label_OB As System.Windows.Forms.Label
    Friend WithEvents Label_CR As System.Windows.Forms.Label
    Friend WithEvents Label_DR As System.Windows.Forms.Label
    Friend WithEvents Label_CB As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label_OBDR As System.Windows.Forms.Label
    Friend WithEvents Label_CBDR As System.Windows.Forms.Label
    Friend WithEvents LabelBalanceALL As System.Windows.Forms.Label
End Class
