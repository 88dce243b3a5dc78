<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_VCH_Edit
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_VCH_Edit))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.ButtonRepost = New System.Windows.Forms.Button
        Me.ButtonDeleteCurrent = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ButtonUpDate = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.ButtonRefresh = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Grid1 = New JalroDex.MyDGV
        Me.drcr = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.partic = New JalroDex.NumericDGVColumn
        Me.AMOUNT = New JalroDex.NumericDGVColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditGSTDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditTDSDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PBList1 = New JalroDex.PBTBList
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonGL = New System.Windows.Forms.Button
        Me.ButtonCC = New System.Windows.Forms.Button
        Me.ButtonBR = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ButtonBRNO = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.UpdateTDSDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateGSTDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cgp_desc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.actnum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fdrsno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.amt1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tdno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.asset = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.onac = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.balance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.flag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.usernm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txnno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.payee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txnno2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ltxndt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SELLER = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BILLNO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BILLDATE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TOTAMT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PERCENTAGE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ACTNO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SELLERNAME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CASHPURCHASE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GSTIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.totamt_balance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.chlno_rtxnno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.taxtype = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(645, 7)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(173, 22)
        Me.DateTimePicker1.TabIndex = 1
        '
        'ButtonRepost
        '
        Me.ButtonRepost.Location = New System.Drawing.Point(16, 356)
        Me.ButtonRepost.Name = "ButtonRepost"
        Me.ButtonRepost.Size = New System.Drawing.Size(144, 27)
        Me.ButtonRepost.TabIndex = 2
        Me.ButtonRepost.Text = "Repost Current Entry"
        Me.ButtonRepost.UseVisualStyleBackColor = True
        Me.ButtonRepost.Visible = False
        '
        'ButtonDeleteCurrent
        '
        Me.ButtonDeleteCurrent.Location = New System.Drawing.Point(168, 357)
        Me.ButtonDeleteCurrent.Name = "ButtonDeleteCurrent"
        Me.ButtonDeleteCurrent.Size = New System.Drawing.Size(146, 25)
        Me.ButtonDeleteCurrent.TabIndex = 3
        Me.ButtonDeleteCurrent.Text = "Delete Current Entry"
        Me.ButtonDeleteCurrent.UseVisualStyleBackColor = True
        Me.ButtonDeleteCurrent.Visible = False
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(820, 346)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(72, 28)
        Me.ButtonExit.TabIndex = 4
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ButtonUpDate
        '
        Me.ButtonUpDate.Location = New System.Drawing.Point(743, 346)
        Me.ButtonUpDate.Name = "ButtonUpDate"
        Me.ButtonUpDate.Size = New System.Drawing.Size(72, 28)
        Me.ButtonUpDate.TabIndex = 5
        Me.ButtonUpDate.Text = "&Update"
        Me.ButtonUpDate.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(666, 346)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(72, 28)
        Me.ButtonDelete.TabIndex = 6
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(589, 346)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(72, 28)
        Me.ButtonRefresh.TabIndex = 7
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(96, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Label1"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.drcr, Me.cgp_desc, Me.actnum, Me.partic, Me.AMOUNT, Me.fdrsno, Me.amt1, Me.tdno, Me.asset, Me.onac, Me.balance, Me.flag, Me.usernm, Me.txnno, Me.payee, Me.txnno2, Me.ltxndt, Me.SELLER, Me.BILLNO, Me.BILLDATE, Me.TOTAMT, Me.PERCENTAGE, Me.ACTNO, Me.SELLERNAME, Me.CASHPURCHASE, Me.GSTIN, Me.totamt_balance, Me.chlno_rtxnno, Me.taxtype})
        Me.Grid1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Grid1.DecLen = CType(0, Short)
        Me.Grid1.Location = New System.Drawing.Point(0, 40)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.NumOnly = CType(0, Short)
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(981, 288)
        Me.Grid1.TabIndex = 0
        '
        'drcr
        '
        Me.drcr.HeaderText = "DRCR"
        Me.drcr.Items.AddRange(New Object() {"Credit", "Debit"})
        Me.drcr.Name = "drcr"
        Me.drcr.Width = 60
        '
        'partic
        '
        Me.partic.HeaderText = "Narration"
        Me.partic.Name = "partic"
        Me.partic.Width = 340
        '
        'AMOUNT
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = "0"
        Me.AMOUNT.DefaultCellStyle = DataGridViewCellStyle1
        Me.AMOUNT.HeaderText = "Amount"
        Me.AMOUNT.Name = "AMOUNT"
        Me.AMOUNT.Width = 80
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditGSTDetailsToolStripMenuItem, Me.EditTDSDetailsToolStripMenuItem, Me.UpdateTDSDetailsToolStripMenuItem, Me.UpdateGSTDetailsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(191, 114)
        '
        'EditGSTDetailsToolStripMenuItem
        '
        Me.EditGSTDetailsToolStripMenuItem.Name = "EditGSTDetailsToolStripMenuItem"
        Me.EditGSTDetailsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.EditGSTDetailsToolStripMenuItem.Text = "1 - Edit GST Details"
        '
        'EditTDSDetailsToolStripMenuItem
        '
        Me.EditTDSDetailsToolStripMenuItem.Name = "EditTDSDetailsToolStripMenuItem"
        Me.EditTDSDetailsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.EditTDSDetailsToolStripMenuItem.Text = "2 - Edit TDS Details"
        '
        'PBList1
        '
        Me.PBList1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PBList1.CNSTR = Nothing
        Me.PBList1.DPMember = Nothing
        Me.PBList1.ListItemsCount = 18
        Me.PBList1.Location = New System.Drawing.Point(223, 726)
        Me.PBList1.LSTWords = Me.ListBox1
        Me.PBList1.Margin = New System.Windows.Forms.Padding(3, 32, 3, 32)
        Me.PBList1.Name = "PBList1"
        Me.PBList1.SHLSTBOX = True
        Me.PBList1.Size = New System.Drawing.Size(1030, 180)
        Me.PBList1.SQL = Nothing
        Me.PBList1.TabIndex = 16
        Me.PBList1.VALMember = Nothing
        Me.PBList1.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(405, 40)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(256, 292)
        Me.ListBox1.TabIndex = 17
        Me.ListBox1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 92)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 23)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(-3, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Label2"
        '
        'ButtonGL
        '
        Me.ButtonGL.Location = New System.Drawing.Point(349, 358)
        Me.ButtonGL.Name = "ButtonGL"
        Me.ButtonGL.Size = New System.Drawing.Size(46, 25)
        Me.ButtonGL.TabIndex = 19
        Me.ButtonGL.Text = "GL"
        Me.ButtonGL.UseVisualStyleBackColor = True
        Me.ButtonGL.Visible = False
        '
        'ButtonCC
        '
        Me.ButtonCC.Location = New System.Drawing.Point(401, 358)
        Me.ButtonCC.Name = "ButtonCC"
        Me.ButtonCC.Size = New System.Drawing.Size(46, 25)
        Me.ButtonCC.TabIndex = 20
        Me.ButtonCC.Text = "CC"
        Me.ButtonCC.UseVisualStyleBackColor = True
        Me.ButtonCC.Visible = False
        '
        'ButtonBR
        '
        Me.ButtonBR.Location = New System.Drawing.Point(453, 358)
        Me.ButtonBR.Name = "ButtonBR"
        Me.ButtonBR.Size = New System.Drawing.Size(46, 25)
        Me.ButtonBR.TabIndex = 21
        Me.ButtonBR.Text = "BR"
        Me.ButtonBR.UseVisualStyleBackColor = True
        Me.ButtonBR.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(349, 334)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(183, 24)
        Me.ComboBox1.TabIndex = 22
        Me.ComboBox1.Visible = False
        '
        'ButtonBRNO
        '
        Me.ButtonBRNO.Location = New System.Drawing.Point(16, 330)
        Me.ButtonBRNO.Name = "ButtonBRNO"
        Me.ButtonBRNO.Size = New System.Drawing.Size(85, 25)
        Me.ButtonBRNO.TabIndex = 23
        Me.ButtonBRNO.Text = "BRNO"
        Me.ButtonBRNO.UseVisualStyleBackColor = True
        Me.ButtonBRNO.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(111, 336)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "F4 - To repeat Previous Narration "
        '
        'UpdateTDSDetailsToolStripMenuItem
        '
        Me.UpdateTDSDetailsToolStripMenuItem.Name = "UpdateTDSDetailsToolStripMenuItem"
        Me.UpdateTDSDetailsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.UpdateTDSDetailsToolStripMenuItem.Text = "3 - Update TDS Details"
        '
        'UpdateGSTDetailsToolStripMenuItem
        '
        Me.UpdateGSTDetailsToolStripMenuItem.Name = "UpdateGSTDetailsToolStripMenuItem"
        Me.UpdateGSTDetailsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.UpdateGSTDetailsToolStripMenuItem.Text = "4 - Update GST Details"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Title of Account"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 250
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "actnum"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 5
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "fdrsno"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 5
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "amt1"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "tdno"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "asset"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "onac"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = "0"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn8.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn9.HeaderText = "flag"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "User"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.DataGridViewTextBoxColumn10.Width = 50
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "txnno"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = 50
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "payee"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "txnno2"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial Narrow", 7.0!)
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn14.HeaderText = "txnno2"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial Narrow", 7.0!)
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn15.HeaderText = "PostingDate"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "SELLER"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "BILLNO"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "BILLDATE"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Visible = False
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "TOTAMT"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "PERCENTAGE"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "ACTNO"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "CASHPURCHASE"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Visible = False
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "GSTIN"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Visible = False
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "totamt_balance"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "chlno_rtxnno"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Visible = False
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "TAXTYPE"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Visible = False
        '
        'cgp_desc
        '
        Me.cgp_desc.HeaderText = "Title of Account"
        Me.cgp_desc.Name = "cgp_desc"
        Me.cgp_desc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cgp_desc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cgp_desc.Width = 250
        '
        'actnum
        '
        Me.actnum.HeaderText = "actnum"
        Me.actnum.Name = "actnum"
        Me.actnum.Visible = False
        Me.actnum.Width = 5
        '
        'fdrsno
        '
        Me.fdrsno.HeaderText = "fdrsno"
        Me.fdrsno.Name = "fdrsno"
        Me.fdrsno.Visible = False
        '
        'amt1
        '
        Me.amt1.HeaderText = "amt1"
        Me.amt1.Name = "amt1"
        Me.amt1.Visible = False
        '
        'tdno
        '
        Me.tdno.HeaderText = "tdno"
        Me.tdno.Name = "tdno"
        Me.tdno.Visible = False
        '
        'asset
        '
        Me.asset.HeaderText = "asset"
        Me.asset.Name = "asset"
        Me.asset.Visible = False
        '
        'onac
        '
        Me.onac.HeaderText = "onac"
        Me.onac.Name = "onac"
        Me.onac.Visible = False
        '
        'balance
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.balance.DefaultCellStyle = DataGridViewCellStyle6
        Me.balance.HeaderText = "Balance"
        Me.balance.Name = "balance"
        Me.balance.ReadOnly = True
        '
        'flag
        '
        Me.flag.HeaderText = "flag"
        Me.flag.Name = "flag"
        Me.flag.Visible = False
        '
        'usernm
        '
        Me.usernm.HeaderText = "User"
        Me.usernm.Name = "usernm"
        Me.usernm.ReadOnly = True
        Me.usernm.Width = 50
        '
        'txnno
        '
        Me.txnno.HeaderText = "txnno"
        Me.txnno.Name = "txnno"
        Me.txnno.Visible = False
        '
        'payee
        '
        Me.payee.HeaderText = "payee"
        Me.payee.Name = "payee"
        Me.payee.Visible = False
        '
        'txnno2
        '
        Me.txnno2.HeaderText = "txnno2"
        Me.txnno2.Name = "txnno2"
        Me.txnno2.Visible = False
        '
        'ltxndt
        '
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial Narrow", 7.0!)
        Me.ltxndt.DefaultCellStyle = DataGridViewCellStyle7
        Me.ltxndt.HeaderText = "PostingDate"
        Me.ltxndt.Name = "ltxndt"
        Me.ltxndt.ReadOnly = True
        '
        'SELLER
        '
        Me.SELLER.HeaderText = "SELLER"
        Me.SELLER.Name = "SELLER"
        Me.SELLER.Visible = False
        '
        'BILLNO
        '
        Me.BILLNO.HeaderText = "BILLNO"
        Me.BILLNO.Name = "BILLNO"
        Me.BILLNO.Visible = False
        '
        'BILLDATE
        '
        Me.BILLDATE.HeaderText = "BILLDATE"
        Me.BILLDATE.Name = "BILLDATE"
        Me.BILLDATE.Visible = False
        '
        'TOTAMT
        '
        Me.TOTAMT.HeaderText = "TOTAMT"
        Me.TOTAMT.Name = "TOTAMT"
        Me.TOTAMT.Visible = False
        '
        'PERCENTAGE
        '
        Me.PERCENTAGE.HeaderText = "PERCENTAGE"
        Me.PERCENTAGE.Name = "PERCENTAGE"
        Me.PERCENTAGE.Visible = False
        '
        'ACTNO
        '
        Me.ACTNO.HeaderText = "ACTNO"
        Me.ACTNO.Name = "ACTNO"
        Me.ACTNO.Visible = False
        '
        'SELLERNAME
        '
        Me.SELLERNAME.HeaderText = "SELLERNAME"
        Me.SELLERNAME.Name = "SELLERNAME"
        Me.SELLERNAME.Visible = False
        '
        'CASHPURCHASE
        '
        Me.CASHPURCHASE.HeaderText = "CASHPURCHASE"
        Me.CASHPURCHASE.Name = "CASHPURCHASE"
        Me.CASHPURCHASE.Visible = False
        '
        'GSTIN
        '
        Me.GSTIN.HeaderText = "GSTIN"
        Me.GSTIN.Name = "GSTIN"
        Me.GSTIN.Visible = False
        '
        'totamt_balance
        '
        Me.totamt_balance.HeaderText = "totamt_balance"
        Me.totamt_balance.Name = "totamt_balance"
        Me.totamt_balance.Visible = False
        '
        'chlno_rtxnno
        '
        Me.chlno_rtxnno.HeaderText = "chlno_rtxnno"
        Me.chlno_rtxnno.Name = "chlno_rtxnno"
        Me.chlno_rtxnno.Visible = False
        '
        'taxtype
        '
        Me.taxtype.HeaderText = "TAXTYPE"
        Me.taxtype.Name = "taxtype"
        Me.taxtype.Visible = False
        '
        'Frm_VCH_Edit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightPink
        Me.ClientSize = New System.Drawing.Size(981, 383)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonBRNO)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ButtonBR)
        Me.Controls.Add(Me.ButtonCC)
        Me.Controls.Add(Me.ButtonGL)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PBList1)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonUpDate)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonDeleteCurrent)
        Me.Controls.Add(Me.ButtonRepost)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_VCH_Edit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Editing Vouchers"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonRepost As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteCurrent As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonUpDate As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Grid1 As JalroDex.MyDGV
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Public WithEvents PBList1 As JalroDex.PBTBList
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonGL As System.Windows.Forms.Button
    Friend WithEvents ButtonCC As System.Windows.Forms.Button
    Friend WithEvents ButtonBR As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonBRNO As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditGSTDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTDSDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents drcr As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents cgp_desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents actnum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents partic As JalroDex.NumericDGVColumn
    Friend WithEvents AMOUNT As JalroDex.NumericDGVColumn
    Friend WithEvents fdrsno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents amt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tdno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents asset As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents onac As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents balance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents flag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents usernm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txnno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents payee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txnno2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ltxndt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SELLER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BILLNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BILLDATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAMT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PERCENTAGE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ACTNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SELLERNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CASHPURCHASE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GSTIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents totamt_balance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chlno_rtxnno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents taxtype As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UpdateTDSDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateGSTDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
