<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SUBGL_Reversal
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.PBCBCompany = New JalroDex.PBCombobox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PbtbList1 = New JalroDex.PBTBList()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBBal = New JalroDex.TBNUmber()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.txnno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TXNDT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Narration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AMT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BALANCE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reverseamt = New JalroDex.NumericDGVColumn()
        Me.billdate_closedate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonAutoFill = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonRetrieve = New System.Windows.Forms.Button()
        Me.TBADJAMT = New JalroDex.TBNUmber()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.CHK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CTXNDT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BALANCEC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTXNNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TBBalance = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBGLBAL = New JalroDex.TBNUmber()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TBCNT = New JalroDex.TBNUmber()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(871, 562)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(115, 47)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'PBCBCompany
        '
        Me.PBCBCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCBCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCBCompany.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCBCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCBCompany.FormattingEnabled = True
        Me.PBCBCompany.Location = New System.Drawing.Point(4, 26)
        Me.PBCBCompany.Name = "PBCBCompany"
        Me.PBCBCompany.Size = New System.Drawing.Size(253, 21)
        Me.PBCBCompany.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Company"
        '
        'PbtbList1
        '
        Me.PbtbList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PbtbList1.CNSTR = Nothing
        Me.PbtbList1.DPMember = Nothing
        Me.PbtbList1.ListItemsCount = 0
        Me.PbtbList1.Location = New System.Drawing.Point(4, 68)
        Me.PbtbList1.Name = "PbtbList1"
        Me.PbtbList1.SHLSTBOX = False
        Me.PbtbList1.Size = New System.Drawing.Size(253, 20)
        Me.PbtbList1.SQL = Nothing
        Me.PbtbList1.TabIndex = 3
        Me.PbtbList1.VALMember = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Select Account  (only Sub-GL Accounts shown)"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(4, 94)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(253, 186)
        Me.ListBox1.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 288)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Outstanding On Account Balance"
        '
        'TBBal
        '
        Me.TBBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBBal.DecLen = CType(2, Short)
        Me.TBBal.Location = New System.Drawing.Point(127, 472)
        Me.TBBal.Name = "TBBal"
        Me.TBBal.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBBal.Onchanged = False
        Me.TBBal.ReadOnly = True
        Me.TBBal.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBal.Size = New System.Drawing.Size(138, 20)
        Me.TBBal.TabIndex = 7
        Me.TBBal.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'DGV1
        '
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.txnno, Me.TXNDT, Me.Narration, Me.AMT, Me.BALANCE, Me.reverseamt, Me.billdate_closedate})
        Me.DGV1.Location = New System.Drawing.Point(272, 58)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(714, 436)
        Me.DGV1.TabIndex = 8
        '
        'txnno
        '
        Me.txnno.HeaderText = "txnno"
        Me.txnno.Name = "txnno"
        Me.txnno.Visible = False
        Me.txnno.Width = 75
        '
        'TXNDT
        '
        DataGridViewCellStyle1.Format = "dd MMM yyyy"
        Me.TXNDT.DefaultCellStyle = DataGridViewCellStyle1
        Me.TXNDT.HeaderText = "TXNDT"
        Me.TXNDT.Name = "TXNDT"
        Me.TXNDT.ReadOnly = True
        '
        'Narration
        '
        Me.Narration.HeaderText = "Narration"
        Me.Narration.Name = "Narration"
        Me.Narration.ReadOnly = True
        Me.Narration.Width = 300
        '
        'AMT
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AMT.DefaultCellStyle = DataGridViewCellStyle2
        Me.AMT.HeaderText = "AMT"
        Me.AMT.Name = "AMT"
        Me.AMT.ReadOnly = True
        Me.AMT.Width = 80
        '
        'BALANCE
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BALANCE.DefaultCellStyle = DataGridViewCellStyle3
        Me.BALANCE.HeaderText = "BALANCE"
        Me.BALANCE.Name = "BALANCE"
        Me.BALANCE.ReadOnly = True
        Me.BALANCE.Width = 80
        '
        'reverseamt
        '
        Me.reverseamt.HeaderText = "ReverseAMt"
        Me.reverseamt.Name = "reverseamt"
        '
        'billdate_closedate
        '
        Me.billdate_closedate.HeaderText = "close date"
        Me.billdate_closedate.Name = "billdate_closedate"
        '
        'ButtonAutoFill
        '
        Me.ButtonAutoFill.Location = New System.Drawing.Point(274, 506)
        Me.ButtonAutoFill.Name = "ButtonAutoFill"
        Me.ButtonAutoFill.Size = New System.Drawing.Size(117, 28)
        Me.ButtonAutoFill.TabIndex = 9
        Me.ButtonAutoFill.Text = "&Auto Fill"
        Me.ButtonAutoFill.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(871, 528)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(115, 28)
        Me.ButtonUpdate.TabIndex = 10
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonRetrieve
        '
        Me.ButtonRetrieve.Location = New System.Drawing.Point(188, 494)
        Me.ButtonRetrieve.Name = "ButtonRetrieve"
        Me.ButtonRetrieve.Size = New System.Drawing.Size(77, 40)
        Me.ButtonRetrieve.TabIndex = 11
        Me.ButtonRetrieve.Text = "&Retrieve"
        Me.ButtonRetrieve.UseVisualStyleBackColor = True
        '
        'TBADJAMT
        '
        Me.TBADJAMT.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBADJAMT.DecLen = CType(2, Short)
        Me.TBADJAMT.Location = New System.Drawing.Point(480, 508)
        Me.TBADJAMT.Name = "TBADJAMT"
        Me.TBADJAMT.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBADJAMT.Onchanged = False
        Me.TBADJAMT.ReadOnly = True
        Me.TBADJAMT.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBADJAMT.Size = New System.Drawing.Size(160, 20)
        Me.TBADJAMT.TabIndex = 12
        Me.TBADJAMT.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(405, 512)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Adjusted Amt"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHK, Me.CTXNDT, Me.BALANCEC, Me.CTXNNO})
        Me.DGV2.Location = New System.Drawing.Point(12, 304)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(253, 164)
        Me.DGV2.TabIndex = 14
        '
        'CHK
        '
        Me.CHK.FalseValue = "0"
        Me.CHK.HeaderText = "CHK"
        Me.CHK.Name = "CHK"
        Me.CHK.TrueValue = "1"
        Me.CHK.Width = 30
        '
        'CTXNDT
        '
        DataGridViewCellStyle4.Format = "dd MMM yyyy"
        Me.CTXNDT.DefaultCellStyle = DataGridViewCellStyle4
        Me.CTXNDT.HeaderText = "TXNDT"
        Me.CTXNDT.Name = "CTXNDT"
        Me.CTXNDT.ReadOnly = True
        Me.CTXNDT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CTXNDT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CTXNDT.Width = 80
        '
        'BALANCEC
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "#0.00"
        Me.BALANCEC.DefaultCellStyle = DataGridViewCellStyle5
        Me.BALANCEC.HeaderText = "Balance"
        Me.BALANCEC.Name = "BALANCEC"
        Me.BALANCEC.ReadOnly = True
        Me.BALANCEC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BALANCEC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BALANCEC.Width = 80
        '
        'CTXNNO
        '
        Me.CTXNNO.HeaderText = "TXNNO"
        Me.CTXNNO.Name = "CTXNNO"
        Me.CTXNNO.Width = 80
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 475)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox1.TabIndex = 15
        Me.CheckBox1.Text = "Check"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TBBalance
        '
        Me.TBBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBBalance.DecLen = CType(2, Short)
        Me.TBBalance.Location = New System.Drawing.Point(826, 502)
        Me.TBBalance.Name = "TBBalance"
        Me.TBBalance.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBBalance.Onchanged = False
        Me.TBBalance.ReadOnly = True
        Me.TBBalance.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBalance.Size = New System.Drawing.Size(160, 20)
        Me.TBBalance.TabIndex = 16
        Me.TBBalance.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 498)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "GL Balance"
        '
        'TBGLBAL
        '
        Me.TBGLBAL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBGLBAL.DecLen = CType(2, Short)
        Me.TBGLBAL.Location = New System.Drawing.Point(12, 514)
        Me.TBGLBAL.Name = "TBGLBAL"
        Me.TBGLBAL.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBGLBAL.Onchanged = False
        Me.TBGLBAL.ReadOnly = True
        Me.TBGLBAL.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGLBAL.Size = New System.Drawing.Size(160, 20)
        Me.TBGLBAL.TabIndex = 18
        Me.TBGLBAL.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SeaGreen
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label6.Location = New System.Drawing.Point(731, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(255, 39)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "SUBGL - REVERSAL"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.PbtbList1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.PBCBCompany)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 283)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        '
        'TBCNT
        '
        Me.TBCNT.DecLen = CType(0, Short)
        Me.TBCNT.Location = New System.Drawing.Point(64, 472)
        Me.TBCNT.Name = "TBCNT"
        Me.TBCNT.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBCNT.Onchanged = False
        Me.TBCNT.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCNT.Size = New System.Drawing.Size(39, 20)
        Me.TBCNT.TabIndex = 21
        Me.TBCNT.Text = "20"
        Me.TBCNT.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "txnno"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 75
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle6.Format = """dd MMM yyyy"""
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn2.HeaderText = "TXNDT"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Narration"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 300
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn4.HeaderText = "AMT"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn5.HeaderText = "BALANCE"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle9.Format = "dd MMM yyyy"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn6.HeaderText = "TXNDT"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "#0.00"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn7.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#0.00"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn8.HeaderText = "TXNNO"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "TXNNO"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'Frm_SUBGL_Reversal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(998, 651)
        Me.Controls.Add(Me.TBCNT)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TBGLBAL)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBBalance)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBADJAMT)
        Me.Controls.Add(Me.ButtonRetrieve)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonAutoFill)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.TBBal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonExit)
        Me.Name = "Frm_SUBGL_Reversal"
        Me.Text = "Frm_SUBGL_Reversal"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents PBCBCompany As JalroDex.PBCombobox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PbtbList1 As JalroDex.PBTBList
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBBal As JalroDex.TBNUmber
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonAutoFill As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonRetrieve As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TBADJAMT As JalroDex.TBNUmber
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TBBalance As JalroDex.TBNUmber
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBGLBAL As JalroDex.TBNUmber
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TBCNT As JalroDex.TBNUmber
    Friend WithEvents txnno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TXNDT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Narration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AMT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BALANCE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents reverseamt As JalroDex.NumericDGVColumn
    Friend WithEvents billdate_closedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CTXNDT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BALANCEC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CTXNNO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
