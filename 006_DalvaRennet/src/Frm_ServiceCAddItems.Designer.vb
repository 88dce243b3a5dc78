<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ServiceCAddItems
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
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TbnUmber1 = New JalroDex.TBNUmber()
        Me.TbnUmber2 = New JalroDex.TBNUmber()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(866, 549)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(88, 42)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(320, 167)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(357, 246)
        Me.DGV1.TabIndex = 1
        '
        'TbnUmber1
        '
        Me.TbnUmber1.DecLen = CType(0, Short)
        Me.TbnUmber1.Location = New System.Drawing.Point(319, 419)
        Me.TbnUmber1.Name = "TbnUmber1"
        Me.TbnUmber1.NumOnly = JalroDex.TBNUmber.Numonly1.NumCharAllowed
        Me.TbnUmber1.Onchanged = False
        Me.TbnUmber1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbnUmber1.Size = New System.Drawing.Size(255, 20)
        Me.TbnUmber1.TabIndex = 2
        Me.TbnUmber1.TextCase = JalroDex.TBNUmber.TextCase1.Sentence
        '
        'TbnUmber2
        '
        Me.TbnUmber2.DecLen = CType(2, Short)
        Me.TbnUmber2.Location = New System.Drawing.Point(575, 419)
        Me.TbnUmber2.Name = "TbnUmber2"
        Me.TbnUmber2.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TbnUmber2.Onchanged = False
        Me.TbnUmber2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbnUmber2.Size = New System.Drawing.Size(101, 20)
        Me.TbnUmber2.TabIndex = 3
        Me.TbnUmber2.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(288, 445)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(82, 39)
        Me.ButtonAdd.TabIndex = 4
        Me.ButtonAdd.Text = "&Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(373, 445)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(82, 39)
        Me.ButtonSave.TabIndex = 5
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(458, 445)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(82, 39)
        Me.ButtonEdit.TabIndex = 6
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(543, 445)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(82, 39)
        Me.ButtonUpdate.TabIndex = 7
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(628, 445)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(82, 39)
        Me.ButtonCancel.TabIndex = 8
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(716, 445)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(82, 39)
        Me.ButtonRefresh.TabIndex = 9
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'Frm_ServiceCAddItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 651)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.TbnUmber2)
        Me.Controls.Add(Me.TbnUmber1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_ServiceCAddItems"
        Me.Text = "Frm_ServiceCAddItems"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TbnUmber1 As JalroDex.TBNUmber
    Friend WithEvents TbnUmber2 As JalroDex.TBNUmber
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
End Class
