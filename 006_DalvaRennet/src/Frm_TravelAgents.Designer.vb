<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TravelAgents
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
        Me.LabelOutlet = New System.Windows.Forms.Label
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox
        Me.LabelName = New System.Windows.Forms.Label
        Me.TBName = New JalroDex.TBNUmber
        Me.ButtonNew = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.DGV1 = New System.Windows.Forms.DataGridView
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelOutlet
        '
        Me.LabelOutlet.AutoSize = True
        Me.LabelOutlet.Location = New System.Drawing.Point(12, 15)
        Me.LabelOutlet.Name = "LabelOutlet"
        Me.LabelOutlet.Size = New System.Drawing.Size(90, 13)
        Me.LabelOutlet.Text = "Outlet"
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
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Location = New System.Drawing.Point(12, 43)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(90, 13)
        Me.LabelName.Text = "Travel Agent"
        '
        'TBName
        '
        Me.TBName.Location = New System.Drawing.Point(110, 40)
        Me.TBName.MaxLength = 100
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBName.Size = New System.Drawing.Size(300, 20)
        Me.TBName.TabIndex = 1
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.CAPSOnly
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(110, 68)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(79, 30)
        Me.ButtonNew.TabIndex = 2
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(195, 68)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(79, 30)
        Me.ButtonSave.TabIndex = 3
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(280, 68)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(79, 30)
        Me.ButtonDelete.TabIndex = 4
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(365, 68)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 30)
        Me.ButtonExit.TabIndex = 5
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(12, 108)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(460, 360)
        Me.DGV1.TabIndex = 6
        '
        'Frm_TravelAgents
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(484, 480)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.LabelName)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.LabelOutlet)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TravelAgents"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Travel Agents"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelOutlet As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
End Class
