<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TallyNew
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TallyNew))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ComboBoxFY = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCompany = New System.Windows.Forms.ComboBox()
        Me.ButtonGenerate = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxFY
        '
        Me.ComboBoxFY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxFY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFY.FormattingEnabled = True
        Me.ComboBoxFY.Location = New System.Drawing.Point(77, 46)
        Me.ComboBoxFY.Name = "ComboBoxFY"
        Me.ComboBoxFY.Size = New System.Drawing.Size(223, 21)
        Me.ComboBoxFY.TabIndex = 53
        '
        'ComboBoxCompany
        '
        Me.ComboBoxCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompany.FormattingEnabled = True
        Me.ComboBoxCompany.Location = New System.Drawing.Point(12, 19)
        Me.ComboBoxCompany.Name = "ComboBoxCompany"
        Me.ComboBoxCompany.Size = New System.Drawing.Size(288, 21)
        Me.ComboBoxCompany.TabIndex = 52
        '
        'ButtonGenerate
        '
        Me.ButtonGenerate.Image = CType(resources.GetObject("ButtonGenerate.Image"), System.Drawing.Image)
        Me.ButtonGenerate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonGenerate.Location = New System.Drawing.Point(814, 576)
        Me.ButtonGenerate.Name = "ButtonGenerate"
        Me.ButtonGenerate.Size = New System.Drawing.Size(96, 40)
        Me.ButtonGenerate.TabIndex = 55
        Me.ButtonGenerate.Text = "&Generate"
        Me.ButtonGenerate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGenerate.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(916, 576)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(88, 40)
        Me.ButtonExit.TabIndex = 56
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV1.Location = New System.Drawing.Point(12, 73)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.Size = New System.Drawing.Size(481, 470)
        Me.DGV1.TabIndex = 57
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(306, 15)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(197, 52)
        Me.ActiveDPNet1.TabIndex = 54
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(161, 70)
        Me.ContextMenuStrip1.Text = "Service A Repost"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenuItem1.Text = "Service A Report"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenuItem2.Text = "Service B Report"
        '
        'Frm_TallyNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonGenerate)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ComboBoxFY)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TallyNew"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Untallied Journal Entries"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents ComboBoxFY As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonGenerate As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
End Class
