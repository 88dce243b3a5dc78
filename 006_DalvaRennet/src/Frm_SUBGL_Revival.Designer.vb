<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SUBGL_Revival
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TBGLBAL = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBBalance = New JalroDex.TBNUmber()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.CHK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CTXNDT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OAMT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BALANCEC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTXNNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBADJAMT = New JalroDex.TBNUmber()
        Me.ButtonRetrieve = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.txnno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TXNDT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Narration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AMT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BALANCE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reverseamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.billdate_closedate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonAutoFill = New System.Windows.Forms.Button()
        Me.TBBal = New JalroDex.TBNUmber()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PbtbList1 = New JalroDex.PBTBList()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PBCBCompany = New JalroDex.PBCombobox(Me.components)
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBGLBAL
        '
        Me.TBGLBAL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBGLBAL.DecLen = CType(2, Short)
        Me.TBGLBAL.Location = New System.Drawing.Point(14, 527)
        Me.TBGLBAL.Name = "TBGLBAL"
        Me.TBGLBAL.NumOnly = JalroDex.TBNUmber.Numonly1.NumMinusPoint
        Me.TBGLBAL.Onchanged = False
        Me.TBGLBAL.ReadOnly = True
        Me.TBGLBAL.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGLBAL.Size = New System.Drawing.Size(160, 20)
        Me.TBGLBAL.TabIndex = 10
        Me.TBGLBAL.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 511)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "GL Balance"
        '
        'TBBalance
        '
        Me.TBBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBBalance.DecLen = CType(2, Short)
        Me.TBBalance.Location = New System.Drawing.Point(828, 515)
        Me.TBBalance.Name = "TBBalance"
        Me.TBBalance.NumOnly = JalroDex.TBNUmber.Numonly1.NumMinusPoint
        Me.TBBalance.Onchanged = False
        Me.TBBalance.ReadOnly = True
        Me.TBBalance.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBalance.Size = New System.Drawing.Size(160, 20)
        Me.TBBalance.TabIndex = 16
        Me.TBBalance.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(14, 488)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Check All"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHK, Me.CTXNDT, Me.OAMT, Me.BALANCEC, Me.CTXNNO})
        Me.DGV2.Location = New System.Drawing.Point(14, 317)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(253, 164)
        Me.DGV2.TabIndex = 6
        '
        'CHK
        '
        Me.CHK.FalseValue = "0"
        Me.CHK.HeaderText = "CHK"
        Me.CHK.Name = "CHK"
        Me.CHK.TrueValue = "1"
        Me.CHK.Width = 50
        '
        'CTXNDT
        '
        DataGridViewCellStyle13.Format = "dd MMM yyyy"
        Me.CTXNDT.DefaultCellStyle = DataGridViewCellStyle13
        Me.CTXNDT.HeaderText = "TXNDT"
        Me.CTXNDT.Name = "CTXNDT"
        Me.CTXNDT.ReadOnly = True
        Me.CTXNDT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CTXNDT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'OAMT
        '
        Me.OAMT.HeaderText = "OAMT"
        Me.OAMT.Name = "OAMT"
        Me.OAMT.ReadOnly = True
        '
        'BALANCEC
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#0.00"
        Me.BALANCEC.DefaultCellStyle = DataGridViewCellStyle14
        Me.BALANCEC.HeaderText = "Balance"
        Me.BALANCEC.Name = "BALANCEC"
        Me.BALANCEC.ReadOnly = True
        Me.BALANCEC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BALANCEC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CTXNNO
        '
        Me.CTXNNO.HeaderText = "TXNNO"
        Me.CTXNNO.Name = "CTXNNO"
        Me.CTXNNO.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(407, 525)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Adjusted Amt"
        '
        'TBADJAMT
        '
        Me.TBADJAMT.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBADJAMT.DecLen = CType(2, Short)
        Me.TBADJAMT.Location = New System.Drawing.Point(482, 521)
        Me.TBADJAMT.Name = "TBADJAMT"
        Me.TBADJAMT.NumOnly = JalroDex.TBNUmber.Numonly1.NumMinusPoint
        Me.TBADJAMT.Onchanged = False
        Me.TBADJAMT.ReadOnly = True
        Me.TBADJAMT.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBADJAMT.Size = New System.Drawing.Size(160, 20)
        Me.TBADJAMT.TabIndex = 15
        Me.TBADJAMT.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ButtonRetrieve
        '
        Me.ButtonRetrieve.Location = New System.Drawing.Point(190, 507)
        Me.ButtonRetrieve.Name = "ButtonRetrieve"
        Me.ButtonRetrieve.Size = New System.Drawing.Size(77, 40)
        Me.ButtonRetrieve.TabIndex = 11
        Me.ButtonRetrieve.Text = "&Retrieve"
        Me.ButtonRetrieve.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.txnno, Me.TXNDT, Me.Narration, Me.AMT, Me.BALANCE, Me.reverseamt, Me.billdate_closedate})
        Me.DGV1.Location = New System.Drawing.Point(274, 71)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(714, 436)
        Me.DGV1.TabIndex = 12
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
        DataGridViewCellStyle15.Format = "dd MMM yyyy"
        Me.TXNDT.DefaultCellStyle = DataGridViewCellStyle15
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AMT.DefaultCellStyle = DataGridViewCellStyle16
        Me.AMT.HeaderText = "AMT"
        Me.AMT.Name = "AMT"
        Me.AMT.ReadOnly = True
        Me.AMT.Width = 80
        '
        'BALANCE
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BALANCE.DefaultCellStyle = DataGridViewCellStyle17
        Me.BALANCE.HeaderText = "BALANCE"
        Me.BALANCE.Name = "BALANCE"
        Me.BALANCE.ReadOnly = True
        Me.BALANCE.Width = 80
        '
        'reverseamt
        '
        Me.reverseamt.HeaderText = "Reverse Amount"
        Me.reverseamt.Name = "reverseamt"
        '
        'billdate_closedate
        '
        Me.billdate_closedate.HeaderText = "close date"
        Me.billdate_closedate.Name = "billdate_closedate"
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(873, 541)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(115, 28)
        Me.ButtonUpdate.TabIndex = 17
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonAutoFill
        '
        Me.ButtonAutoFill.Location = New System.Drawing.Point(276, 519)
        Me.ButtonAutoFill.Name = "ButtonAutoFill"
        Me.ButtonAutoFill.Size = New System.Drawing.Size(117, 28)
        Me.ButtonAutoFill.TabIndex = 13
        Me.ButtonAutoFill.Text = "&Auto Fill"
        Me.ButtonAutoFill.UseVisualStyleBackColor = True
        '
        'TBBal
        '
        Me.TBBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBBal.DecLen = CType(2, Short)
        Me.TBBal.Location = New System.Drawing.Point(107, 485)
        Me.TBBal.Name = "TBBal"
        Me.TBBal.NumOnly = JalroDex.TBNUmber.Numonly1.NumMinusPoint
        Me.TBBal.Onchanged = False
        Me.TBBal.ReadOnly = True
        Me.TBBal.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBBal.Size = New System.Drawing.Size(160, 20)
        Me.TBBal.TabIndex = 8
        Me.TBBal.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 301)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Outstanding On Account Balance"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(14, 112)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(253, 186)
        Me.ListBox1.TabIndex = 4
        '
        'PbtbList1
        '
        Me.PbtbList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PbtbList1.CNSTR = Nothing
        Me.PbtbList1.DPMember = Nothing
        Me.PbtbList1.ListItemsCount = 0
        Me.PbtbList1.Location = New System.Drawing.Point(14, 86)
        Me.PbtbList1.Name = "PbtbList1"
        Me.PbtbList1.SHLSTBOX = False
        Me.PbtbList1.Size = New System.Drawing.Size(253, 20)
        Me.PbtbList1.SQL = Nothing
        Me.PbtbList1.TabIndex = 3
        Me.PbtbList1.VALMember = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Company"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Select Account  (only Sub-GL Accounts shown)"
        '
        'PBCBCompany
        '
        Me.PBCBCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCBCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCBCompany.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCBCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCBCompany.FormattingEnabled = True
        Me.PBCBCompany.Location = New System.Drawing.Point(14, 44)
        Me.PBCBCompany.Name = "PBCBCompany"
        Me.PBCBCompany.Size = New System.Drawing.Size(253, 21)
        Me.PBCBCompany.TabIndex = 1
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(873, 575)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(115, 47)
        Me.ButtonExit.TabIndex = 18
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Red
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label6.Location = New System.Drawing.Point(733, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(255, 39)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "SUBGL - REVIVAL"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        DataGridViewCellStyle18.Format = """dd MMM yyyy"""
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle18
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
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn4.HeaderText = "AMT"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn5.HeaderText = "BALANCE"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle21.Format = "dd MMM yyyy"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn6.HeaderText = "TXNDT"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "#0.00"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn7.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "#0.00"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn8.HeaderText = "TXNNO"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "#0.00"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn9.HeaderText = "TXNNO"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "TXNNO"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'Frm_SUBGL_Revival
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(998, 651)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TBGLBAL)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBBalance)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBADJAMT)
        Me.Controls.Add(Me.ButtonRetrieve)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonAutoFill)
        Me.Controls.Add(Me.TBBal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PbtbList1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PBCBCompany)
        Me.Controls.Add(Me.ButtonExit)
        Me.Name = "Frm_SUBGL_Revival"
        Me.Text = "Frm_SUBGL_Revival"
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TBGLBAL As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBBalance As JalroDex.TBNUmber
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBADJAMT As JalroDex.TBNUmber
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonRetrieve As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonAutoFill As System.Windows.Forms.Button
    Friend WithEvents TBBal As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PbtbList1 As JalroDex.PBTBList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PBCBCompany As JalroDex.PBCombobox
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CHK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CTXNDT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OAMT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BALANCEC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CTXNNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txnno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TXNDT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Narration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AMT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BALANCE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents reverseamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents billdate_closedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
