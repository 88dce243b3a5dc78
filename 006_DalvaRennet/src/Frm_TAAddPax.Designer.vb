<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TAAddPax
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TBName = New JalroDex.TBNUmber
        Me.Label2 = New System.Windows.Forms.Label
        Me.TBAge = New JalroDex.TBNUmber
        Me.ButtonAdd = New System.Windows.Forms.Button
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteThisPaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelTour
        '
        Me.LabelTour.Location = New System.Drawing.Point(12, 12)
        Me.LabelTour.Name = "LabelTour"
        Me.LabelTour.Size = New System.Drawing.Size(530, 13)
        Me.LabelTour.Text = ""
        Me.LabelTour.AutoSize = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.Text = "Name"
        Me.Label1.AutoSize = True
        '
        'TBName
        '
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBName.MaxLength = 100
        Me.TBName.Location = New System.Drawing.Point(80, 37)
        Me.TBName.Name = "TBName"
        Me.TBName.Size = New System.Drawing.Size(250, 20)
        Me.TBName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(340, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.Text = "Age"
        Me.Label2.AutoSize = True
        '
        'TBAge
        '
        Me.TBAge.DecLen = CType(0, Short)
        Me.TBAge.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TBAge.MaxLength = 12
        Me.TBAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBAge.Location = New System.Drawing.Point(380, 37)
        Me.TBAge.Name = "TBAge"
        Me.TBAge.Size = New System.Drawing.Size(50, 20)
        Me.TBAge.TabIndex = 1
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(440, 33)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(79, 28)
        Me.ButtonAdd.TabIndex = 2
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
        Me.DGV1.Location = New System.Drawing.Point(12, 68)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(536, 300)
        Me.DGV1.TabIndex = 3
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(469, 377)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 33)
        Me.ButtonExit.TabIndex = 4
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        Me.ButtonExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteThisPaxToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(220, 26)
        '
        'DeleteThisPaxToolStripMenuItem
        '
        Me.DeleteThisPaxToolStripMenuItem.Name = "DeleteThisPaxToolStripMenuItem"
        Me.DeleteThisPaxToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.DeleteThisPaxToolStripMenuItem.Text = "Delete This Pax"
        '
        'Frm_TAAddPax
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(560, 420)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.TBAge)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelTour)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TAAddPax"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pax Details"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelTour As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBAge As JalroDex.TBNUmber
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteThisPaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
