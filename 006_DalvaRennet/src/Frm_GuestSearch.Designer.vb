<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GuestSearch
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteThisGuestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LikesDislikesAndMemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBoxRGFields = New System.Windows.Forms.ComboBox()
        Me.TbnUmber1 = New JalroDex.TBNUmber()
        Me.ButtonSearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonSaveANDExit = New System.Windows.Forms.Button()
        Me.CBDelete = New System.Windows.Forms.CheckBox()
        Me.ButtonDuplicate = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV1.Location = New System.Drawing.Point(12, 55)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(866, 448)
        Me.DGV1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditDetailsToolStripMenuItem, Me.VisitDetailsToolStripMenuItem, Me.DeleteThisGuestToolStripMenuItem, Me.LikesDislikesAndMemoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(223, 92)
        '
        'EditDetailsToolStripMenuItem
        '
        Me.EditDetailsToolStripMenuItem.Name = "EditDetailsToolStripMenuItem"
        Me.EditDetailsToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.EditDetailsToolStripMenuItem.Text = "1 - Edit Details"
        '
        'VisitDetailsToolStripMenuItem
        '
        Me.VisitDetailsToolStripMenuItem.Name = "VisitDetailsToolStripMenuItem"
        Me.VisitDetailsToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.VisitDetailsToolStripMenuItem.Text = "2 - Visit Details"
        '
        'DeleteThisGuestToolStripMenuItem
        '
        Me.DeleteThisGuestToolStripMenuItem.Name = "DeleteThisGuestToolStripMenuItem"
        Me.DeleteThisGuestToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.DeleteThisGuestToolStripMenuItem.Text = "3 - Delete this Guest"
        '
        'LikesDislikesAndMemoToolStripMenuItem
        '
        Me.LikesDislikesAndMemoToolStripMenuItem.Name = "LikesDislikesAndMemoToolStripMenuItem"
        Me.LikesDislikesAndMemoToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.LikesDislikesAndMemoToolStripMenuItem.Text = "4 - Likes/Dislikes and Memo"
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(766, 509)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(112, 40)
        Me.ButtonExit.TabIndex = 1
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(9, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 13)
        Me.Label21.TabIndex = 46
        Me.Label21.Text = "Selection Field"
        '
        'ComboBoxRGFields
        '
        Me.ComboBoxRGFields.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxRGFields.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRGFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRGFields.FormattingEnabled = True
        Me.ComboBoxRGFields.Items.AddRange(New Object() {"Name", "Phone", "Add1", "Add2", "City"})
        Me.ComboBoxRGFields.Location = New System.Drawing.Point(12, 28)
        Me.ComboBoxRGFields.Name = "ComboBoxRGFields"
        Me.ComboBoxRGFields.Size = New System.Drawing.Size(133, 21)
        Me.ComboBoxRGFields.TabIndex = 45
        '
        'TbnUmber1
        '
        Me.TbnUmber1.DecLen = CType(0, Short)
        Me.TbnUmber1.Location = New System.Drawing.Point(178, 29)
        Me.TbnUmber1.Name = "TbnUmber1"
        Me.TbnUmber1.NumOnly = JalroDex.TBNUmber.Numonly1.NumericAllChars
        Me.TbnUmber1.Onchanged = False
        Me.TbnUmber1.Size = New System.Drawing.Size(354, 20)
        Me.TbnUmber1.TabIndex = 47
        Me.TbnUmber1.TextCase = JalroDex.TBNUmber.TextCase1.NC
        '
        'ButtonSearch
        '
        Me.ButtonSearch.Location = New System.Drawing.Point(538, 26)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(111, 23)
        Me.ButtonSearch.TabIndex = 48
        Me.ButtonSearch.Text = "&Search"
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(175, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Search String"
        '
        'ButtonSaveANDExit
        '
        Me.ButtonSaveANDExit.Location = New System.Drawing.Point(619, 509)
        Me.ButtonSaveANDExit.Name = "ButtonSaveANDExit"
        Me.ButtonSaveANDExit.Size = New System.Drawing.Size(141, 40)
        Me.ButtonSaveANDExit.TabIndex = 50
        Me.ButtonSaveANDExit.Text = "&Save Selected Guest Details and Exit"
        Me.ButtonSaveANDExit.UseVisualStyleBackColor = True
        '
        'CBDelete
        '
        Me.CBDelete.AutoSize = True
        Me.CBDelete.Location = New System.Drawing.Point(17, 515)
        Me.CBDelete.Name = "CBDelete"
        Me.CBDelete.Size = New System.Drawing.Size(158, 17)
        Me.CBDelete.TabIndex = 51
        Me.CBDelete.Text = "Delete Without Confirmation"
        Me.CBDelete.UseVisualStyleBackColor = True
        '
        'ButtonDuplicate
        '
        Me.ButtonDuplicate.Location = New System.Drawing.Point(355, 509)
        Me.ButtonDuplicate.Name = "ButtonDuplicate"
        Me.ButtonDuplicate.Size = New System.Drawing.Size(141, 40)
        Me.ButtonDuplicate.TabIndex = 52
        Me.ButtonDuplicate.Text = "&Show Duplicates"
        Me.ButtonDuplicate.UseVisualStyleBackColor = True
        '
        'Frm_GuestSearch
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ClientSize = New System.Drawing.Size(884, 561)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonDuplicate)
        Me.Controls.Add(Me.CBDelete)
        Me.Controls.Add(Me.ButtonSaveANDExit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonSearch)
        Me.Controls.Add(Me.TbnUmber1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.ComboBoxRGFields)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.DGV1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frm_GuestSearch"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_GuestSearch"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxRGFields As System.Windows.Forms.ComboBox
    Friend WithEvents TbnUmber1 As JalroDex.TBNUmber
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonSaveANDExit As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CBDelete As System.Windows.Forms.CheckBox
    Friend WithEvents DeleteThisGuestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LikesDislikesAndMemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonDuplicate As System.Windows.Forms.Button
End Class
