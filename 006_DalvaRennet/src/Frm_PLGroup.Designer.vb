<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_PLGroup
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
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Flag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.subgrp = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.cgp_actno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TbNumber1 = New JalroDex.TBNUmber()
        Me.ButtonADD = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(892, 538)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(104, 33)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.title, Me.Flag, Me.subgrp, Me.cgp_actno})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(1008, 521)
        Me.DGV1.TabIndex = 1
        '
        'title
        '
        Me.title.HeaderText = "Title of the Account"
        Me.title.Name = "title"
        Me.title.ReadOnly = True
        Me.title.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.title.Width = 300
        '
        'Flag
        '
        Me.Flag.HeaderText = "Grouping"
        Me.Flag.Name = "Flag"
        Me.Flag.ReadOnly = True
        Me.Flag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Flag.Width = 200
        '
        'subgrp
        '
        Me.subgrp.HeaderText = "Sub-Group (PL)"
        Me.subgrp.Name = "subgrp"
        Me.subgrp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.subgrp.Width = 200
        '
        'cgp_actno
        '
        Me.cgp_actno.HeaderText = "cgp_actno"
        Me.cgp_actno.Name = "cgp_actno"
        Me.cgp_actno.ReadOnly = True
        Me.cgp_actno.Visible = False
        '
        'TbNumber1
        '
        Me.TbNumber1.DecLen = CType(0, Short)
        Me.TbNumber1.Location = New System.Drawing.Point(11, 538)
        Me.TbNumber1.MaxLength = 50
        Me.TbNumber1.Name = "TbNumber1"
        Me.TbNumber1.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumeric
        Me.TbNumber1.Onchanged = False
        Me.TbNumber1.Size = New System.Drawing.Size(234, 20)
        Me.TbNumber1.TabIndex = 2
        Me.TbNumber1.TextCase = JalroDex.TBNUmber.TextCase1.SameString
        '
        'ButtonADD
        '
        Me.ButtonADD.Location = New System.Drawing.Point(251, 533)
        Me.ButtonADD.Name = "ButtonADD"
        Me.ButtonADD.Size = New System.Drawing.Size(71, 30)
        Me.ButtonADD.TabIndex = 3
        Me.ButtonADD.Text = "&Add"
        Me.ButtonADD.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(782, 538)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(104, 33)
        Me.ButtonRefresh.TabIndex = 4
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(341, 537)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(288, 21)
        Me.ComboBox1.TabIndex = 5
        '
        'Frm_PLGroup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonADD)
        Me.Controls.Add(Me.TbNumber1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Name = "Frm_PLGroup"
        Me.Text = "Frm_PBGroup"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents TbNumber1 As JalroDex.TBNUmber
    Friend WithEvents ButtonADD As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Flag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents subgrp As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents cgp_actno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
End Class
