<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_StoreConnect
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBoxOutletItem = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBoxStoreItem = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TBQty = New JalroDex.TBNUmber
        Me.ButtonAdd = New System.Windows.Forms.Button
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteThisLinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.Text = "Outlet"
        Me.Label1.AutoSize = True
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(110, 12)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(300, 21)
        Me.ComboBoxOutlet.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.Text = "Outlet Item"
        Me.Label2.AutoSize = True
        '
        'ComboBoxOutletItem
        '
        Me.ComboBoxOutletItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutletItem.FormattingEnabled = True
        Me.ComboBoxOutletItem.Location = New System.Drawing.Point(110, 40)
        Me.ComboBoxOutletItem.Name = "ComboBoxOutletItem"
        Me.ComboBoxOutletItem.Size = New System.Drawing.Size(300, 21)
        Me.ComboBoxOutletItem.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.Text = "Store Item"
        Me.Label3.AutoSize = True
        '
        'ComboBoxStoreItem
        '
        Me.ComboBoxStoreItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStoreItem.FormattingEnabled = True
        Me.ComboBoxStoreItem.Location = New System.Drawing.Point(110, 68)
        Me.ComboBoxStoreItem.Name = "ComboBoxStoreItem"
        Me.ComboBoxStoreItem.Size = New System.Drawing.Size(300, 21)
        Me.ComboBoxStoreItem.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(420, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.Text = "Qty"
        Me.Label4.AutoSize = True
        '
        'TBQty
        '
        Me.TBQty.DecLen = CType(3, Short)
        Me.TBQty.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TBQty.MaxLength = 12
        Me.TBQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBQty.Location = New System.Drawing.Point(460, 68)
        Me.TBQty.Name = "TBQty"
        Me.TBQty.Size = New System.Drawing.Size(70, 20)
        Me.TBQty.TabIndex = 3
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(540, 64)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(79, 28)
        Me.ButtonAdd.TabIndex = 4
        Me.ButtonAdd.Text = "&Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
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
        Me.DGV1.Location = New System.Drawing.Point(12, 100)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(616, 370)
        Me.DGV1.TabIndex = 5
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(549, 477)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 33)
        Me.ButtonExit.TabIndex = 6
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        Me.ButtonExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteThisLinkToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(220, 26)
        '
        'DeleteThisLinkToolStripMenuItem
        '
        Me.DeleteThisLinkToolStripMenuItem.Name = "DeleteThisLinkToolStripMenuItem"
        Me.DeleteThisLinkToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.DeleteThisLinkToolStripMenuItem.Text = "Delete This Link"
        '
        'Frm_StoreConnect
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 520)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.TBQty)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBoxStoreItem)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxOutletItem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_StoreConnect"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connecting Store Items to Outlet Items"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutletItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxStoreItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBQty As JalroDex.TBNUmber
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteThisLinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
