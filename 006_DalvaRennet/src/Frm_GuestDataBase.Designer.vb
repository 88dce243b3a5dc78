<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GuestDataBase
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.ComboBoxAlpha = New System.Windows.Forms.ComboBox()
        Me.ButtonRetrieve = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(934, 568)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(70, 33)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.AllowUserToResizeColumns = False
        Me.dgv1.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        Me.dgv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgv1.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgv1.Location = New System.Drawing.Point(0, 0)
        Me.dgv1.MultiSelect = False
        Me.dgv1.Name = "dgv1"
        Me.dgv1.ReadOnly = True
        Me.dgv1.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.PaleGoldenrod
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        Me.dgv1.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv1.Size = New System.Drawing.Size(1016, 562)
        Me.dgv1.TabIndex = 1
        '
        'ComboBoxAlpha
        '
        Me.ComboBoxAlpha.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxAlpha.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxAlpha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAlpha.FormattingEnabled = True
        Me.ComboBoxAlpha.Items.AddRange(New Object() {"All", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.ComboBoxAlpha.Location = New System.Drawing.Point(12, 575)
        Me.ComboBoxAlpha.Name = "ComboBoxAlpha"
        Me.ComboBoxAlpha.Size = New System.Drawing.Size(74, 21)
        Me.ComboBoxAlpha.TabIndex = 2
        '
        'ButtonRetrieve
        '
        Me.ButtonRetrieve.Location = New System.Drawing.Point(858, 568)
        Me.ButtonRetrieve.Name = "ButtonRetrieve"
        Me.ButtonRetrieve.Size = New System.Drawing.Size(70, 33)
        Me.ButtonRetrieve.TabIndex = 3
        Me.ButtonRetrieve.Text = "&Retrieve"
        Me.ButtonRetrieve.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditDetailsToolStripMenuItem, Me.VisitStatisticsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(163, 48)
        '
        'EditDetailsToolStripMenuItem
        '
        Me.EditDetailsToolStripMenuItem.Name = "EditDetailsToolStripMenuItem"
        Me.EditDetailsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.EditDetailsToolStripMenuItem.Text = "1 - Edit Details"
        '
        'VisitStatisticsToolStripMenuItem
        '
        Me.VisitStatisticsToolStripMenuItem.Name = "VisitStatisticsToolStripMenuItem"
        Me.VisitStatisticsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.VisitStatisticsToolStripMenuItem.Text = "2 - Visit Statistics"
        '
        'Frm_GuestDataBase
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 666)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonRetrieve)
        Me.Controls.Add(Me.ComboBoxAlpha)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.ButtonClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_GuestDataBase"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Guest Archive - DataBase Maintanence"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBoxAlpha As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonRetrieve As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
