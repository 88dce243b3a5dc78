<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TAADvanceDetails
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
        Me.LabelTour = New System.Windows.Forms.Label
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrintDuplicateReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteThisReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelTour
        '
        Me.LabelTour.Location = New System.Drawing.Point(12, 12)
        Me.LabelTour.Name = "LabelTour"
        Me.LabelTour.Size = New System.Drawing.Size(570, 13)
        Me.LabelTour.Text = ""
        Me.LabelTour.AutoSize = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.MultiSelect = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV1.Location = New System.Drawing.Point(12, 35)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(576, 310)
        Me.DGV1.TabIndex = 0
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(509, 355)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 33)
        Me.ButtonExit.TabIndex = 1
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        Me.ButtonExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintDuplicateReceiptToolStripMenuItem, Me.DeleteThisReceiptToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(220, 48)
        '
        'PrintDuplicateReceiptToolStripMenuItem
        '
        Me.PrintDuplicateReceiptToolStripMenuItem.Name = "PrintDuplicateReceiptToolStripMenuItem"
        Me.PrintDuplicateReceiptToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.PrintDuplicateReceiptToolStripMenuItem.Text = "Print Duplicate Receipt"
        '
        'DeleteThisReceiptToolStripMenuItem
        '
        Me.DeleteThisReceiptToolStripMenuItem.Name = "DeleteThisReceiptToolStripMenuItem"
        Me.DeleteThisReceiptToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.DeleteThisReceiptToolStripMenuItem.Text = "Delete This Receipt"
        '
        'Frm_TAADvanceDetails
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.LabelTour)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TAADvanceDetails"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tour Advance Details"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelTour As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrintDuplicateReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteThisReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
