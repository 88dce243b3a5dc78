<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_KOT_Pymt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_KOT_Pymt))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboPaymentMode = New System.Windows.Forms.ComboBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Check = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxCo = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditThisItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteThisItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintThisKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.KitPayment1 = New JalroDex.KITPayment()
        Me.TbnUmber1 = New JalroDex.TBNUmber()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TPCash = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPRS = New System.Windows.Forms.TabPage()
        Me.LabelCo = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TBGSTINRoom = New JalroDex.TBNUmber()
        Me.CheckBoxFreeFood = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RoomCombo = New System.Windows.Forms.ComboBox()
        Me.TPBR = New System.Windows.Forms.TabPage()
        Me.BillRecText = New JalroDex.TBNUmber()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TPGL = New System.Windows.Forms.TabPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TBGSTINGLAC = New JalroDex.TBNUmber()
        Me.Btn_Refresh = New System.Windows.Forms.Button()
        Me.Btn_New = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GLACCombo = New System.Windows.Forms.ComboBox()
        Me.TPCrCard = New System.Windows.Forms.TabPage()
        Me.CrCardType = New System.Windows.Forms.ComboBox()
        Me.CrCardHolder = New System.Windows.Forms.TextBox()
        Me.CrCardNo = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBComp = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TBCompName = New JalroDex.TBNUmber()
        Me.ButtonHidePanel7 = New System.Windows.Forms.Button()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Btn_Del = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComParty = New System.Windows.Forms.ComboBox()
        Me.ButtonBack = New System.Windows.Forms.Button()
        Me.ButtonGenerate = New System.Windows.Forms.Button()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TPCash.SuspendLayout()
        Me.TPRS.SuspendLayout()
        Me.TPBR.SuspendLayout()
        Me.TPGL.SuspendLayout()
        Me.TPCrCard.SuspendLayout()
        Me.TBComp.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(635, 574)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(119, 46)
        Me.ButtonUpdate.TabIndex = 91
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Image = CType(resources.GetObject("ButtonRefresh.Image"), System.Drawing.Image)
        Me.ButtonRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonRefresh.Location = New System.Drawing.Point(760, 574)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(119, 46)
        Me.ButtonRefresh.TabIndex = 90
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonClose.Location = New System.Drawing.Point(885, 574)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(119, 46)
        Me.ButtonClose.TabIndex = 89
        Me.ButtonClose.Text = "&Exit"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 14)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Select The Mode of Payment (F3)"
        '
        'ComboPaymentMode
        '
        Me.ComboPaymentMode.BackColor = System.Drawing.Color.SpringGreen
        Me.ComboPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaymentMode.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboPaymentMode.FormattingEnabled = True
        Me.ComboPaymentMode.Items.AddRange(New Object() {"Cash Payment", "Room Account", "Bill Receivable", "GL Accounts", "Credit Cards", "Complementary"})
        Me.ComboPaymentMode.Location = New System.Drawing.Point(50, 73)
        Me.ComboPaymentMode.Name = "ComboPaymentMode"
        Me.ComboPaymentMode.Size = New System.Drawing.Size(210, 24)
        Me.ComboPaymentMode.TabIndex = 92
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Check})
        Me.Grid1.Location = New System.Drawing.Point(50, 144)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(378, 312)
        Me.Grid1.TabIndex = 94
        '
        'Check
        '
        Me.Check.HeaderText = "Select"
        Me.Check.Name = "Check"
        Me.Check.ReadOnly = True
        Me.Check.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Check.Text = "Select"
        Me.Check.Width = 50
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(51, 461)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(140, 25)
        Me.ButtonDelete.TabIndex = 96
        Me.ButtonDelete.Text = "Delete Selected"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Location = New System.Drawing.Point(197, 462)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(140, 25)
        Me.ButtonPrint.TabIndex = 97
        Me.ButtonPrint.Text = "Print Duplicate"
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(764, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 14)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = "Select Company"
        '
        'ComboBoxCo
        '
        Me.ComboBoxCo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxCo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCo.FormattingEnabled = True
        Me.ComboBoxCo.Location = New System.Drawing.Point(767, 27)
        Me.ComboBoxCo.Name = "ComboBoxCo"
        Me.ComboBoxCo.Size = New System.Drawing.Size(235, 22)
        Me.ComboBoxCo.TabIndex = 98
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV1.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV1.Location = New System.Drawing.Point(442, 94)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(562, 313)
        Me.DGV1.TabIndex = 100
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditThisItemToolStripMenuItem, Me.DeleteThisItemToolStripMenuItem, Me.PrintThisKToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(170, 70)
        '
        'EditThisItemToolStripMenuItem
        '
        Me.EditThisItemToolStripMenuItem.Name = "EditThisItemToolStripMenuItem"
        Me.EditThisItemToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.EditThisItemToolStripMenuItem.Text = "1-Edit This Item"
        '
        'DeleteThisItemToolStripMenuItem
        '
        Me.DeleteThisItemToolStripMenuItem.Name = "DeleteThisItemToolStripMenuItem"
        Me.DeleteThisItemToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.DeleteThisItemToolStripMenuItem.Text = "2-Delete This Item"
        '
        'PrintThisKToolStripMenuItem
        '
        Me.PrintThisKToolStripMenuItem.Name = "PrintThisKToolStripMenuItem"
        Me.PrintThisKToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.PrintThisKToolStripMenuItem.Text = "3-Print This KOT"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToResizeColumns = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.ColumnHeadersVisible = False
        Me.DGV2.Enabled = False
        Me.DGV2.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV2.Location = New System.Drawing.Point(442, 406)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(562, 101)
        Me.DGV2.TabIndex = 101
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(343, 465)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(102, 18)
        Me.CheckBox1.TabIndex = 102
        Me.CheckBox1.Text = "Print KOTS Also"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Ivory
        Me.GroupBox1.Controls.Add(Me.SplitContainer1)
        Me.GroupBox1.Location = New System.Drawing.Point(-11, 137)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(765, 308)
        Me.GroupBox1.TabIndex = 103
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Running Order Bill Settlement"
        Me.GroupBox1.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.OliveDrab
        Me.SplitContainer1.Panel1.Controls.Add(Me.KitPayment1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TbnUmber1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label19)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonBack)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonGenerate)
        Me.SplitContainer1.Size = New System.Drawing.Size(759, 289)
        Me.SplitContainer1.SplitterDistance = 377
        Me.SplitContainer1.TabIndex = 90
        '
        'KitPayment1
        '
        Me.KitPayment1.BTN = Nothing
        Me.KitPayment1.CNSTRKP = Nothing
        Me.KitPayment1.CRName = Nothing
        Me.KitPayment1.CRNum = Nothing
        Me.KitPayment1.CRType = Nothing
        Me.KitPayment1.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KitPayment1.GLACTNO = 0
        Me.KitPayment1.GLForm = Nothing
        Me.KitPayment1.Location = New System.Drawing.Point(12, 51)
        Me.KitPayment1.mAMT = New Decimal(New Integer() {0, 0, 0, 0})
        Me.KitPayment1.Margin = New System.Windows.Forms.Padding(4)
        Me.KitPayment1.mFY = 0
        Me.KitPayment1.mGNO = 0
        Me.KitPayment1.MOP = 0
        Me.KitPayment1.mRNo = 0
        Me.KitPayment1.Name = "KitPayment1"
        Me.KitPayment1.OBJ = Nothing
        Me.KitPayment1.Size = New System.Drawing.Size(356, 251)
        Me.KitPayment1.TabIndex = 87
        Me.KitPayment1.Visible = False
        '
        'TbnUmber1
        '
        Me.TbnUmber1.DecLen = CType(2, Short)
        Me.TbnUmber1.Location = New System.Drawing.Point(288, 23)
        Me.TbnUmber1.Name = "TbnUmber1"
        Me.TbnUmber1.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TbnUmber1.Onchanged = False
        Me.TbnUmber1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbnUmber1.Size = New System.Drawing.Size(80, 20)
        Me.TbnUmber1.TabIndex = 89
        Me.TbnUmber1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(169, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 14)
        Me.Label19.TabIndex = 88
        Me.Label19.Text = "Part Payment (if any)"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TPCash)
        Me.TabControl1.Controls.Add(Me.TPRS)
        Me.TabControl1.Controls.Add(Me.TPBR)
        Me.TabControl1.Controls.Add(Me.TPGL)
        Me.TabControl1.Controls.Add(Me.TPCrCard)
        Me.TabControl1.Controls.Add(Me.TBComp)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.TabControl1.ItemSize = New System.Drawing.Size(110, 19)
        Me.TabControl1.Location = New System.Drawing.Point(11, 18)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(3, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(350, 230)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 84
        '
        'TPCash
        '
        Me.TPCash.BackgroundImage = CType(resources.GetObject("TPCash.BackgroundImage"), System.Drawing.Image)
        Me.TPCash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPCash.Controls.Add(Me.Label4)
        Me.TPCash.Location = New System.Drawing.Point(4, 42)
        Me.TPCash.Name = "TPCash"
        Me.TPCash.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCash.Size = New System.Drawing.Size(342, 184)
        Me.TPCash.TabIndex = 0
        Me.TPCash.Text = "Cash"
        Me.TPCash.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(138, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 26)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "C a s h"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TPRS
        '
        Me.TPRS.BackgroundImage = CType(resources.GetObject("TPRS.BackgroundImage"), System.Drawing.Image)
        Me.TPRS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPRS.Controls.Add(Me.LabelCo)
        Me.TPRS.Controls.Add(Me.Label20)
        Me.TPRS.Controls.Add(Me.TBGSTINRoom)
        Me.TPRS.Controls.Add(Me.CheckBoxFreeFood)
        Me.TPRS.Controls.Add(Me.Label7)
        Me.TPRS.Controls.Add(Me.Label6)
        Me.TPRS.Controls.Add(Me.RoomCombo)
        Me.TPRS.Location = New System.Drawing.Point(4, 23)
        Me.TPRS.Name = "TPRS"
        Me.TPRS.Padding = New System.Windows.Forms.Padding(3)
        Me.TPRS.Size = New System.Drawing.Size(342, 203)
        Me.TPRS.TabIndex = 1
        Me.TPRS.Text = "Room Service"
        Me.TPRS.UseVisualStyleBackColor = True
        '
        'LabelCo
        '
        Me.LabelCo.AutoSize = True
        Me.LabelCo.ForeColor = System.Drawing.Color.Red
        Me.LabelCo.Location = New System.Drawing.Point(94, 108)
        Me.LabelCo.Name = "LabelCo"
        Me.LabelCo.Size = New System.Drawing.Size(39, 14)
        Me.LabelCo.TabIndex = 16
        Me.LabelCo.Text = "Label2"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(94, 148)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 14)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "GSTIN"
        '
        'TBGSTINRoom
        '
        Me.TBGSTINRoom.DecLen = CType(0, Short)
        Me.TBGSTINRoom.Location = New System.Drawing.Point(145, 145)
        Me.TBGSTINRoom.Name = "TBGSTINRoom"
        Me.TBGSTINRoom.NumOnly = JalroDex.TBNUmber.Numonly1.Neither
        Me.TBGSTINRoom.Onchanged = False
        Me.TBGSTINRoom.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTINRoom.Size = New System.Drawing.Size(123, 20)
        Me.TBGSTINRoom.TabIndex = 14
        Me.TBGSTINRoom.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'CheckBoxFreeFood
        '
        Me.CheckBoxFreeFood.AutoSize = True
        Me.CheckBoxFreeFood.Location = New System.Drawing.Point(97, 125)
        Me.CheckBoxFreeFood.Name = "CheckBoxFreeFood"
        Me.CheckBoxFreeFood.Size = New System.Drawing.Size(151, 18)
        Me.CheckBoxFreeFood.TabIndex = 7
        Me.CheckBoxFreeFood.Text = "Free Food Under Package"
        Me.CheckBoxFreeFood.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(94, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Room Account"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(94, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Label6"
        '
        'RoomCombo
        '
        Me.RoomCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.RoomCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RoomCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RoomCombo.FormattingEnabled = True
        Me.RoomCombo.Location = New System.Drawing.Point(97, 69)
        Me.RoomCombo.Name = "RoomCombo"
        Me.RoomCombo.Size = New System.Drawing.Size(121, 22)
        Me.RoomCombo.TabIndex = 4
        '
        'TPBR
        '
        Me.TPBR.BackgroundImage = CType(resources.GetObject("TPBR.BackgroundImage"), System.Drawing.Image)
        Me.TPBR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPBR.Controls.Add(Me.BillRecText)
        Me.TPBR.Controls.Add(Me.Label9)
        Me.TPBR.Location = New System.Drawing.Point(4, 23)
        Me.TPBR.Name = "TPBR"
        Me.TPBR.Padding = New System.Windows.Forms.Padding(3)
        Me.TPBR.Size = New System.Drawing.Size(342, 203)
        Me.TPBR.TabIndex = 2
        Me.TPBR.Text = "Bill Receivable"
        Me.TPBR.UseVisualStyleBackColor = True
        '
        'BillRecText
        '
        Me.BillRecText.BackColor = System.Drawing.Color.White
        Me.BillRecText.DecLen = CType(0, Short)
        Me.BillRecText.Location = New System.Drawing.Point(80, 75)
        Me.BillRecText.MaxLength = 50
        Me.BillRecText.Name = "BillRecText"
        Me.BillRecText.NumOnly = JalroDex.TBNUmber.Numonly1.Neither
        Me.BillRecText.Onchanged = False
        Me.BillRecText.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.BillRecText.Size = New System.Drawing.Size(231, 20)
        Me.BillRecText.TabIndex = 35
        Me.BillRecText.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(77, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 14)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Bills Receivable A/C"
        '
        'TPGL
        '
        Me.TPGL.BackgroundImage = CType(resources.GetObject("TPGL.BackgroundImage"), System.Drawing.Image)
        Me.TPGL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPGL.Controls.Add(Me.Label18)
        Me.TPGL.Controls.Add(Me.TBGSTINGLAC)
        Me.TPGL.Controls.Add(Me.Btn_Refresh)
        Me.TPGL.Controls.Add(Me.Btn_New)
        Me.TPGL.Controls.Add(Me.Label8)
        Me.TPGL.Controls.Add(Me.GLACCombo)
        Me.TPGL.Location = New System.Drawing.Point(4, 42)
        Me.TPGL.Name = "TPGL"
        Me.TPGL.Padding = New System.Windows.Forms.Padding(3)
        Me.TPGL.Size = New System.Drawing.Size(342, 184)
        Me.TPGL.TabIndex = 4
        Me.TPGL.Text = "GL A/C"
        Me.TPGL.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(146, 85)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 14)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "GSTIN"
        '
        'TBGSTINGLAC
        '
        Me.TBGSTINGLAC.DecLen = CType(0, Short)
        Me.TBGSTINGLAC.Location = New System.Drawing.Point(189, 82)
        Me.TBGSTINGLAC.Name = "TBGSTINGLAC"
        Me.TBGSTINGLAC.NumOnly = JalroDex.TBNUmber.Numonly1.Neither
        Me.TBGSTINGLAC.Onchanged = False
        Me.TBGSTINGLAC.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTINGLAC.Size = New System.Drawing.Size(123, 20)
        Me.TBGSTINGLAC.TabIndex = 12
        Me.TBGSTINGLAC.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Btn_Refresh
        '
        Me.Btn_Refresh.Location = New System.Drawing.Point(154, 126)
        Me.Btn_Refresh.Name = "Btn_Refresh"
        Me.Btn_Refresh.Size = New System.Drawing.Size(75, 44)
        Me.Btn_Refresh.TabIndex = 9
        Me.Btn_Refresh.Text = "Refresh" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "List" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Btn_Refresh.UseVisualStyleBackColor = True
        '
        'Btn_New
        '
        Me.Btn_New.Location = New System.Drawing.Point(235, 126)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(75, 44)
        Me.Btn_New.TabIndex = 8
        Me.Btn_New.Text = "Open" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "New A/C"
        Me.Btn_New.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(33, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "GL Account"
        '
        'GLACCombo
        '
        Me.GLACCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.GLACCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.GLACCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GLACCombo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GLACCombo.FormattingEnabled = True
        Me.GLACCombo.Location = New System.Drawing.Point(36, 54)
        Me.GLACCombo.Name = "GLACCombo"
        Me.GLACCombo.Size = New System.Drawing.Size(276, 24)
        Me.GLACCombo.TabIndex = 6
        '
        'TPCrCard
        '
        Me.TPCrCard.BackgroundImage = CType(resources.GetObject("TPCrCard.BackgroundImage"), System.Drawing.Image)
        Me.TPCrCard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPCrCard.Controls.Add(Me.CrCardType)
        Me.TPCrCard.Controls.Add(Me.CrCardHolder)
        Me.TPCrCard.Controls.Add(Me.CrCardNo)
        Me.TPCrCard.Controls.Add(Me.Label13)
        Me.TPCrCard.Controls.Add(Me.Label12)
        Me.TPCrCard.Controls.Add(Me.Label11)
        Me.TPCrCard.Controls.Add(Me.Label10)
        Me.TPCrCard.Location = New System.Drawing.Point(4, 42)
        Me.TPCrCard.Name = "TPCrCard"
        Me.TPCrCard.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCrCard.Size = New System.Drawing.Size(342, 184)
        Me.TPCrCard.TabIndex = 3
        Me.TPCrCard.Text = "Cr.Card"
        Me.TPCrCard.UseVisualStyleBackColor = True
        '
        'CrCardType
        '
        Me.CrCardType.FormattingEnabled = True
        Me.CrCardType.Location = New System.Drawing.Point(143, 138)
        Me.CrCardType.Name = "CrCardType"
        Me.CrCardType.Size = New System.Drawing.Size(162, 22)
        Me.CrCardType.TabIndex = 9
        '
        'CrCardHolder
        '
        Me.CrCardHolder.Location = New System.Drawing.Point(143, 100)
        Me.CrCardHolder.Name = "CrCardHolder"
        Me.CrCardHolder.Size = New System.Drawing.Size(162, 20)
        Me.CrCardHolder.TabIndex = 8
        '
        'CrCardNo
        '
        Me.CrCardNo.Location = New System.Drawing.Point(143, 60)
        Me.CrCardNo.Mask = "0000 0000 0000 0000"
        Me.CrCardNo.Name = "CrCardNo"
        Me.CrCardNo.Size = New System.Drawing.Size(162, 20)
        Me.CrCardNo.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(52, 146)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 14)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Card Bank"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(52, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 14)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Card Holder"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(52, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 14)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Card Number"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(37, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 14)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Credit Card"
        '
        'TBComp
        '
        Me.TBComp.BackgroundImage = CType(resources.GetObject("TBComp.BackgroundImage"), System.Drawing.Image)
        Me.TBComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TBComp.Controls.Add(Me.Panel7)
        Me.TBComp.Controls.Add(Me.Button1)
        Me.TBComp.Controls.Add(Me.Btn_Del)
        Me.TBComp.Controls.Add(Me.Label14)
        Me.TBComp.Controls.Add(Me.ComParty)
        Me.TBComp.Location = New System.Drawing.Point(4, 42)
        Me.TBComp.Name = "TBComp"
        Me.TBComp.Padding = New System.Windows.Forms.Padding(3)
        Me.TBComp.Size = New System.Drawing.Size(342, 184)
        Me.TBComp.TabIndex = 5
        Me.TBComp.Text = "Complementary"
        Me.TBComp.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.TBCompName)
        Me.Panel7.Controls.Add(Me.ButtonHidePanel7)
        Me.Panel7.Controls.Add(Me.ButtonAdd)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(3, 138)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(336, 43)
        Me.Panel7.TabIndex = 33
        Me.Panel7.Visible = False
        '
        'TBCompName
        '
        Me.TBCompName.DecLen = CType(0, Short)
        Me.TBCompName.Location = New System.Drawing.Point(20, 10)
        Me.TBCompName.MaxLength = 50
        Me.TBCompName.Name = "TBCompName"
        Me.TBCompName.NumOnly = JalroDex.TBNUmber.Numonly1.Neither
        Me.TBCompName.Onchanged = False
        Me.TBCompName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCompName.Size = New System.Drawing.Size(181, 20)
        Me.TBCompName.TabIndex = 38
        Me.TBCompName.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ButtonHidePanel7
        '
        Me.ButtonHidePanel7.Location = New System.Drawing.Point(263, 12)
        Me.ButtonHidePanel7.Name = "ButtonHidePanel7"
        Me.ButtonHidePanel7.Size = New System.Drawing.Size(54, 21)
        Me.ButtonHidePanel7.TabIndex = 37
        Me.ButtonHidePanel7.Text = "Hide"
        Me.ButtonHidePanel7.UseVisualStyleBackColor = True
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(205, 12)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(54, 21)
        Me.ButtonAdd.TabIndex = 36
        Me.ButtonAdd.Text = "&Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(130, 109)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "&New"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Btn_Del
        '
        Me.Btn_Del.Location = New System.Drawing.Point(211, 109)
        Me.Btn_Del.Name = "Btn_Del"
        Me.Btn_Del.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Del.TabIndex = 31
        Me.Btn_Del.Text = "&Delete"
        Me.Btn_Del.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 14)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Complementary"
        '
        'ComParty
        '
        Me.ComParty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComParty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComParty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComParty.FormattingEnabled = True
        Me.ComParty.Location = New System.Drawing.Point(20, 38)
        Me.ComParty.Name = "ComParty"
        Me.ComParty.Size = New System.Drawing.Size(266, 22)
        Me.ComParty.TabIndex = 29
        '
        'ButtonBack
        '
        Me.ButtonBack.Location = New System.Drawing.Point(168, 254)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(88, 28)
        Me.ButtonBack.TabIndex = 86
        Me.ButtonBack.Text = "&Back"
        Me.ButtonBack.UseVisualStyleBackColor = True
        '
        'ButtonGenerate
        '
        Me.ButtonGenerate.Location = New System.Drawing.Point(262, 254)
        Me.ButtonGenerate.Name = "ButtonGenerate"
        Me.ButtonGenerate.Size = New System.Drawing.Size(94, 28)
        Me.ButtonGenerate.TabIndex = 85
        Me.ButtonGenerate.Text = "&Generate Bill"
        Me.ButtonGenerate.UseVisualStyleBackColor = True
        '
        'Frm_KOT_Pymt
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBoxCo)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboPaymentMode)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonClose)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_KOT_Pymt"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Running Order - Final Bill (Settlement)"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TPCash.ResumeLayout(False)
        Me.TPCash.PerformLayout()
        Me.TPRS.ResumeLayout(False)
        Me.TPRS.PerformLayout()
        Me.TPBR.ResumeLayout(False)
        Me.TPBR.PerformLayout()
        Me.TPGL.ResumeLayout(False)
        Me.TPGL.PerformLayout()
        Me.TPCrCard.ResumeLayout(False)
        Me.TPCrCard.PerformLayout()
        Me.TBComp.ResumeLayout(False)
        Me.TBComp.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboPaymentMode As System.Windows.Forms.ComboBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCo As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditThisItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteThisItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintThisKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents KitPayment1 As JalroDex.KITPayment
    Friend WithEvents TbnUmber1 As JalroDex.TBNUmber
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TPCash As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TPRS As System.Windows.Forms.TabPage
    Friend WithEvents CheckBoxFreeFood As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RoomCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TPBR As System.Windows.Forms.TabPage
    Friend WithEvents BillRecText As JalroDex.TBNUmber
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TPGL As System.Windows.Forms.TabPage
    Friend WithEvents Btn_Refresh As System.Windows.Forms.Button
    Friend WithEvents Btn_New As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GLACCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TPCrCard As System.Windows.Forms.TabPage
    Friend WithEvents CrCardType As System.Windows.Forms.ComboBox
    Friend WithEvents CrCardHolder As System.Windows.Forms.TextBox
    Friend WithEvents CrCardNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TBComp As System.Windows.Forms.TabPage
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TBCompName As JalroDex.TBNUmber
    Friend WithEvents ButtonHidePanel7 As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Btn_Del As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComParty As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonBack As System.Windows.Forms.Button
    Friend WithEvents ButtonGenerate As System.Windows.Forms.Button
    Friend WithEvents Check As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TBGSTINGLAC As JalroDex.TBNUmber
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TBGSTINRoom As JalroDex.TBNUmber
    Friend WithEvents LabelCo As System.Windows.Forms.Label
End Class
