<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SaleAdjust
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ButtonRetrieve = New System.Windows.Forms.Button()
        Me.ButtonStimulate = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LBTaxBefore = New System.Windows.Forms.Label()
        Me.LBTaxAfter = New System.Windows.Forms.Label()
        Me.LBTaxDifference = New System.Windows.Forms.Label()
        Me.LBAMTTAX1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBAMTTAX2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GRID2 = New System.Windows.Forms.DataGridView()
        Me.name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rate1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tax1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.code1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GRID3 = New System.Windows.Forms.DataGridView()
        Me.check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rate2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tax2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qty2 = New JalroDex.NumericDGVColumn()
        Me.code2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumericDGVColumn1 = New JalroDex.NumericDGVColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TBPerCent = New JalroDex.TBNUmber()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GRID2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GRID3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(912, 573)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(84, 33)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(40, 28)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(247, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.DarkMagenta
        Me.Grid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(40, 75)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.DarkMagenta
        Me.Grid1.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(514, 433)
        Me.Grid1.TabIndex = 7
        '
        'ButtonRetrieve
        '
        Me.ButtonRetrieve.Location = New System.Drawing.Point(41, 510)
        Me.ButtonRetrieve.Name = "ButtonRetrieve"
        Me.ButtonRetrieve.Size = New System.Drawing.Size(72, 26)
        Me.ButtonRetrieve.TabIndex = 11
        Me.ButtonRetrieve.Text = "&Retrieve"
        Me.ButtonRetrieve.UseVisualStyleBackColor = True
        '
        'ButtonStimulate
        '
        Me.ButtonStimulate.Location = New System.Drawing.Point(41, 542)
        Me.ButtonStimulate.Name = "ButtonStimulate"
        Me.ButtonStimulate.Size = New System.Drawing.Size(72, 26)
        Me.ButtonStimulate.TabIndex = 12
        Me.ButtonStimulate.Text = "&Stimulate"
        Me.ButtonStimulate.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(129, 512)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 18)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Tax Before"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(218, 512)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 18)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Tax After"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(330, 512)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 18)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Difference"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBTaxBefore
        '
        Me.LBTaxBefore.Location = New System.Drawing.Point(129, 532)
        Me.LBTaxBefore.Name = "LBTaxBefore"
        Me.LBTaxBefore.Size = New System.Drawing.Size(90, 18)
        Me.LBTaxBefore.TabIndex = 16
        Me.LBTaxBefore.Text = "0"
        Me.LBTaxBefore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBTaxAfter
        '
        Me.LBTaxAfter.Location = New System.Drawing.Point(218, 532)
        Me.LBTaxAfter.Name = "LBTaxAfter"
        Me.LBTaxAfter.Size = New System.Drawing.Size(90, 18)
        Me.LBTaxAfter.TabIndex = 17
        Me.LBTaxAfter.Text = "0"
        Me.LBTaxAfter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBTaxDifference
        '
        Me.LBTaxDifference.Location = New System.Drawing.Point(330, 532)
        Me.LBTaxDifference.Name = "LBTaxDifference"
        Me.LBTaxDifference.Size = New System.Drawing.Size(90, 18)
        Me.LBTaxDifference.TabIndex = 18
        Me.LBTaxDifference.Text = "0"
        Me.LBTaxDifference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBAMTTAX1
        '
        Me.LBAMTTAX1.Location = New System.Drawing.Point(129, 550)
        Me.LBAMTTAX1.Name = "LBAMTTAX1"
        Me.LBAMTTAX1.Size = New System.Drawing.Size(90, 18)
        Me.LBAMTTAX1.TabIndex = 19
        Me.LBAMTTAX1.Text = "0"
        Me.LBAMTTAX1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(218, 550)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 18)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Amount+Tax"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBAMTTAX2
        '
        Me.LBAMTTAX2.Location = New System.Drawing.Point(330, 550)
        Me.LBAMTTAX2.Name = "LBAMTTAX2"
        Me.LBAMTTAX2.Size = New System.Drawing.Size(90, 18)
        Me.LBAMTTAX2.TabIndex = 21
        Me.LBAMTTAX2.Text = "0"
        Me.LBAMTTAX2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(912, 514)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 53)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "&Update Chnages"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(464, 516)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 18)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "% To Change (Qty)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(755, 510)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(109, 29)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "&Unselect All"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GRID2
        '
        Me.GRID2.AllowUserToAddRows = False
        Me.GRID2.AllowUserToDeleteRows = False
        Me.GRID2.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.DarkMagenta
        Me.GRID2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.GRID2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GRID2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.name1, Me.rate1, Me.tax1, Me.code1})
        Me.GRID2.Location = New System.Drawing.Point(560, 75)
        Me.GRID2.MultiSelect = False
        Me.GRID2.Name = "GRID2"
        Me.GRID2.ReadOnly = True
        Me.GRID2.RowHeadersVisible = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.DarkMagenta
        Me.GRID2.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.GRID2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GRID2.Size = New System.Drawing.Size(436, 216)
        Me.GRID2.TabIndex = 26
        '
        'name1
        '
        Me.name1.HeaderText = "Name"
        Me.name1.Name = "name1"
        Me.name1.ReadOnly = True
        Me.name1.Width = 220
        '
        'rate1
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#0.00"
        Me.rate1.DefaultCellStyle = DataGridViewCellStyle15
        Me.rate1.HeaderText = "Rate"
        Me.rate1.Name = "rate1"
        Me.rate1.ReadOnly = True
        Me.rate1.Width = 60
        '
        'tax1
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "#0.00"
        Me.tax1.DefaultCellStyle = DataGridViewCellStyle16
        Me.tax1.HeaderText = "Tax"
        Me.tax1.Name = "tax1"
        Me.tax1.ReadOnly = True
        Me.tax1.Width = 60
        '
        'code1
        '
        Me.code1.HeaderText = "Code"
        Me.code1.Name = "code1"
        Me.code1.ReadOnly = True
        Me.code1.Visible = False
        '
        'GRID3
        '
        Me.GRID3.AllowUserToAddRows = False
        Me.GRID3.AllowUserToDeleteRows = False
        Me.GRID3.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.DarkMagenta
        Me.GRID3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.GRID3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GRID3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.check, Me.name2, Me.rate2, Me.tax2, Me.qty2, Me.code2})
        Me.GRID3.Location = New System.Drawing.Point(560, 292)
        Me.GRID3.MultiSelect = False
        Me.GRID3.Name = "GRID3"
        Me.GRID3.RowHeadersVisible = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.DarkMagenta
        Me.GRID3.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.GRID3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GRID3.Size = New System.Drawing.Size(436, 216)
        Me.GRID3.TabIndex = 27
        '
        'check
        '
        Me.check.HeaderText = "Select"
        Me.check.Name = "check"
        Me.check.Width = 30
        '
        'name2
        '
        Me.name2.HeaderText = "Item Name"
        Me.name2.Name = "name2"
        Me.name2.ReadOnly = True
        Me.name2.Width = 200
        '
        'rate2
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "#0.00"
        Me.rate2.DefaultCellStyle = DataGridViewCellStyle19
        Me.rate2.HeaderText = "Rate"
        Me.rate2.Name = "rate2"
        Me.rate2.ReadOnly = True
        Me.rate2.Width = 60
        '
        'tax2
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "#0.00"
        Me.tax2.DefaultCellStyle = DataGridViewCellStyle20
        Me.tax2.HeaderText = "Tax"
        Me.tax2.Name = "tax2"
        Me.tax2.ReadOnly = True
        Me.tax2.Width = 60
        '
        'qty2
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "#0.00"
        Me.qty2.DefaultCellStyle = DataGridViewCellStyle21
        Me.qty2.HeaderText = "Quantity"
        Me.qty2.Name = "qty2"
        Me.qty2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qty2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.qty2.Width = 60
        '
        'code2
        '
        Me.code2.HeaderText = "Code"
        Me.code2.Name = "code2"
        Me.code2.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 220
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "#0.00"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn2.HeaderText = "Rate"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "#0.00"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn3.HeaderText = "Tax"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Item Name"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "#0.00"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn6.HeaderText = "Rate"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "#0.00"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn7.HeaderText = "Tax"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'NumericDGVColumn1
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "#0.00"
        Me.NumericDGVColumn1.DefaultCellStyle = DataGridViewCellStyle26
        Me.NumericDGVColumn1.HeaderText = "Quantity"
        Me.NumericDGVColumn1.Name = "NumericDGVColumn1"
        Me.NumericDGVColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumericDGVColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.NumericDGVColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'TBPerCent
        '
        Me.TBPerCent.DecLen = CType(0, Short)
        Me.TBPerCent.Location = New System.Drawing.Point(560, 514)
        Me.TBPerCent.MaxLength = 2
        Me.TBPerCent.Name = "TBPerCent"
        Me.TBPerCent.NumOnly = JalroDex.TBNUmber.Numonly1.YesNumOnly
        Me.TBPerCent.Onchanged = False
        Me.TBPerCent.Size = New System.Drawing.Size(50, 20)
        Me.TBPerCent.TabIndex = 24
        Me.TBPerCent.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(317, 16)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(197, 53)
        Me.ActiveDPNet1.TabIndex = 2
        '
        'Frm_SaleAdjust
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightSalmon
        Me.ClientSize = New System.Drawing.Size(1008, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.GRID3)
        Me.Controls.Add(Me.GRID2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TBPerCent)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LBAMTTAX2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LBAMTTAX1)
        Me.Controls.Add(Me.LBTaxDifference)
        Me.Controls.Add(Me.LBTaxAfter)
        Me.Controls.Add(Me.LBTaxBefore)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonStimulate)
        Me.Controls.Add(Me.ButtonRetrieve)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleAdjust"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Channel Sales - 2"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GRID2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GRID3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonRetrieve As System.Windows.Forms.Button
    Friend WithEvents ButtonStimulate As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LBTaxBefore As System.Windows.Forms.Label
    Friend WithEvents LBTaxAfter As System.Windows.Forms.Label
    Friend WithEvents LBTaxDifference As System.Windows.Forms.Label
    Friend WithEvents LBAMTTAX1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LBAMTTAX2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBPerCent As JalroDex.TBNUmber
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GRID2 As System.Windows.Forms.DataGridView
    Friend WithEvents GRID3 As System.Windows.Forms.DataGridView
    Friend WithEvents name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rate1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tax1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents code1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qty2 As JalroDex.NumericDGVColumn
    Friend WithEvents code2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tax2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumericDGVColumn1 As JalroDex.NumericDGVColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
