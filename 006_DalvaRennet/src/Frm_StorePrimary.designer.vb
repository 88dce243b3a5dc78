<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_StorePrimary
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
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RewriteOpgBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RewriteForThisListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonRetrieve = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxStores = New System.Windows.Forms.ComboBox()
        Me.CBOpgbal = New System.Windows.Forms.CheckBox()
        Me.CBBalance = New System.Windows.Forms.CheckBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        'ButtonExit
        Me.ButtonExit.Location = New System.Drawing.Point(860, 523)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(96, 44)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        'DGV1
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV1.Location = New System.Drawing.Point(35, 98)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(702, 420)
        Me.DGV1.TabIndex = 2
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RewriteOpgBalanceToolStripMenuItem, Me.RewriteForThisListToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(214, 48)
        'RewriteOpgBalanceToolStripMenuItem
        Me.RewriteOpgBalanceToolStripMenuItem.Name = "RewriteOpgBalanceToolStripMenuItem"
        Me.RewriteOpgBalanceToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.RewriteOpgBalanceToolStripMenuItem.Text = "Rewrite For This Item Only"
        'RewriteForThisListToolStripMenuItem
        Me.RewriteForThisListToolStripMenuItem.Name = "RewriteForThisListToolStripMenuItem"
        Me.RewriteForThisListToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.RewriteForThisListToolStripMenuItem.Text = "Rewrite for This List"
        'ButtonRetrieve
        Me.ButtonRetrieve.Location = New System.Drawing.Point(758, 523)
        Me.ButtonRetrieve.Name = "ButtonRetrieve"
        Me.ButtonRetrieve.Size = New System.Drawing.Size(96, 44)
        Me.ButtonRetrieve.TabIndex = 3
        Me.ButtonRetrieve.Text = "&Retrieve"
        Me.ButtonRetrieve.UseVisualStyleBackColor = True
        'CheckBox1
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(758, 501)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(139, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Allow Negative Balance"
        Me.CheckBox1.UseVisualStyleBackColor = True
        'ComboBoxStores
        Me.ComboBoxStores.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxStores.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxStores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStores.FormattingEnabled = True
        Me.ComboBoxStores.Location = New System.Drawing.Point(35, 48)
        Me.ComboBoxStores.Name = "ComboBoxStores"
        Me.ComboBoxStores.Size = New System.Drawing.Size(363, 21)
        Me.ComboBoxStores.TabIndex = 1
        Me.ComboBoxStores.Visible = False
        'CBOpgbal
        Me.CBOpgbal.AutoSize = True
        Me.CBOpgbal.Location = New System.Drawing.Point(758, 333)
        Me.CBOpgbal.Name = "CBOpgbal"
        Me.CBOpgbal.Size = New System.Drawing.Size(64, 17)
        Me.CBOpgbal.TabIndex = 5
        Me.CBOpgbal.Text = "-OpgBal"
        Me.CBOpgbal.UseVisualStyleBackColor = True
        'CBBalance
        Me.CBBalance.AutoSize = True
        Me.CBBalance.Location = New System.Drawing.Point(758, 310)
        Me.CBBalance.Name = "CBBalance"
        Me.CBBalance.Size = New System.Drawing.Size(68, 17)
        Me.CBBalance.TabIndex = 6
        Me.CBBalance.Text = "-Balance"
        Me.CBBalance.UseVisualStyleBackColor = True
        'Frm_StorePrimary
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(998, 675)
        Me.Controls.Add(Me.CBBalance)
        Me.Controls.Add(Me.CBOpgbal)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ButtonRetrieve)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ComboBoxStores)
        Me.Controls.Add(Me.ButtonExit)
        Me.Name = "Frm_StorePrimary"
        Me.Text = "Frm_StorePrimary"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonRetrieve As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxStores As System.Windows.Forms.ComboBox
    Friend WithEvents CBOpgbal As System.Windows.Forms.CheckBox
    Friend WithEvents CBBalance As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RewriteOpgBalanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RewriteForThisListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
