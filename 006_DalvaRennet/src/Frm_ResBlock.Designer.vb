<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ResBlock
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
        Me.LabelGuest = New System.Windows.Forms.Label()
        Me.CLB1 = New System.Windows.Forms.CheckedListBox()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelGuest
        '
        Me.LabelGuest.AutoSize = True
        Me.LabelGuest.Location = New System.Drawing.Point(12, 12)
        Me.LabelGuest.Name = "LabelGuest"
        Me.LabelGuest.AutoSize = False
        Me.LabelGuest.Size = New System.Drawing.Size(420, 20)
        Me.LabelGuest.TabIndex = 0
        Me.LabelGuest.Text = ""
        '
        'CLB1
        '
        Me.CLB1.Location = New System.Drawing.Point(12, 40)
        Me.CLB1.Name = "CLB1"
        Me.CLB1.CheckOnClick = True
        Me.CLB1.MultiColumn = True
        Me.CLB1.ColumnWidth = 80
        Me.CLB1.Size = New System.Drawing.Size(420, 220)
        Me.CLB1.TabIndex = 1
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(266, 268)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUpdate.Size = New System.Drawing.Size(80, 25)
        Me.ButtonUpdate.TabIndex = 2
        Me.ButtonUpdate.Text = "&Block"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(352, 268)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 3
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_ResBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 303)
        Me.Controls.Add(Me.LabelGuest)
        Me.Controls.Add(Me.CLB1)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_ResBlock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Block Rooms"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelGuest As System.Windows.Forms.Label
    Friend WithEvents CLB1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
